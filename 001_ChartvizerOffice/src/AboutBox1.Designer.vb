<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AboutBox1
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LabelProductName = New System.Windows.Forms.Label()
        Me.LabelVersion = New System.Windows.Forms.Label()
        Me.LabelCopyright = New System.Windows.Forms.Label()
        Me.LabelCompanyName = New System.Windows.Forms.Label()
        Me.RadTextBoxControl2 = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.RadTextBoxControl1 = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.RadTextBoxControl3 = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.RadTextBoxControl5 = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.RadTextBoxControl4 = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.RadTextBoxControl6 = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.TextBoxDescription = New System.Windows.Forms.TextBox()
        Me.RadWaitingBar1 = New Telerik.WinControls.UI.RadWaitingBar()
        Me.FadingRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.FadingRingWaitingBarIndicatorElement()
        Me.OKButton = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadWaitingBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel
        '
        Me.TableLayoutPanel.ColumnCount = 2
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 67.0!))
        Me.TableLayoutPanel.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel.Controls.Add(Me.LabelProductName, 1, 0)
        Me.TableLayoutPanel.Controls.Add(Me.LabelVersion, 1, 1)
        Me.TableLayoutPanel.Controls.Add(Me.LabelCopyright, 1, 2)
        Me.TableLayoutPanel.Controls.Add(Me.LabelCompanyName, 1, 3)
        Me.TableLayoutPanel.Controls.Add(Me.RadTextBoxControl2, 0, 4)
        Me.TableLayoutPanel.Controls.Add(Me.RadTextBoxControl1, 1, 4)
        Me.TableLayoutPanel.Controls.Add(Me.RadTextBoxControl3, 0, 5)
        Me.TableLayoutPanel.Controls.Add(Me.RadTextBoxControl5, 1, 5)
        Me.TableLayoutPanel.Controls.Add(Me.RadTextBoxControl4, 0, 6)
        Me.TableLayoutPanel.Controls.Add(Me.RadTextBoxControl6, 1, 6)
        Me.TableLayoutPanel.Controls.Add(Me.TextBoxDescription, 0, 7)
        Me.TableLayoutPanel.Controls.Add(Me.RadWaitingBar1, 0, 8)
        Me.TableLayoutPanel.Controls.Add(Me.OKButton, 1, 8)
        Me.TableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel.Location = New System.Drawing.Point(9, 9)
        Me.TableLayoutPanel.Name = "TableLayoutPanel"
        Me.TableLayoutPanel.RowCount = 9
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel.Size = New System.Drawing.Size(416, 300)
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Name = "PictureBox1"
        Me.TableLayoutPanel.SetRowSpan(Me.PictureBox1, 4)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabStop = False
        '
        'LabelProductName
        '
        Me.LabelProductName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelProductName.Name = "LabelProductName"
        Me.LabelProductName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelVersion
        '
        Me.LabelVersion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCopyright
        '
        Me.LabelCopyright.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelCopyright.Name = "LabelCopyright"
        Me.LabelCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCompanyName
        '
        Me.LabelCompanyName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelCompanyName.Name = "LabelCompanyName"
        Me.LabelCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadTextBoxControl1
        '
        Me.RadTextBoxControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadTextBoxControl1.Name = "RadTextBoxControl1"
        Me.RadTextBoxControl1.TabStop = False
        '
        'RadTextBoxControl2
        '
        Me.RadTextBoxControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadTextBoxControl2.Name = "RadTextBoxControl2"
        Me.RadTextBoxControl2.TabStop = False
        Me.RadTextBoxControl2.Text = "Lizenz:"
        '
        'RadTextBoxControl3
        '
        Me.RadTextBoxControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadTextBoxControl3.Name = "RadTextBoxControl3"
        Me.RadTextBoxControl3.TabStop = False
        Me.RadTextBoxControl3.Text = "Testzeitraum:"
        '
        'RadTextBoxControl4
        '
        Me.RadTextBoxControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadTextBoxControl4.Name = "RadTextBoxControl4"
        Me.RadTextBoxControl4.TabStop = False
        Me.RadTextBoxControl4.Text = "MAC-Adresse:"
        '
        'RadTextBoxControl5
        '
        Me.RadTextBoxControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadTextBoxControl5.Name = "RadTextBoxControl5"
        Me.RadTextBoxControl5.TabStop = False
        '
        'RadTextBoxControl6
        '
        Me.RadTextBoxControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadTextBoxControl6.Name = "RadTextBoxControl6"
        Me.RadTextBoxControl6.TabStop = False
        '
        'TextBoxDescription
        '
        Me.TableLayoutPanel.SetColumnSpan(Me.TextBoxDescription, 2)
        Me.TextBoxDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxDescription.Multiline = True
        Me.TextBoxDescription.Name = "TextBoxDescription"
        Me.TextBoxDescription.ReadOnly = True
        Me.TextBoxDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBoxDescription.TabStop = False
        '
        'RadWaitingBar1
        '
        Me.RadWaitingBar1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadWaitingBar1.Name = "RadWaitingBar1"
        Me.RadWaitingBar1.WaitingIndicators.Add(Me.FadingRingWaitingBarIndicatorElement1)
        Me.RadWaitingBar1.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.FadingRing
        '
        'FadingRingWaitingBarIndicatorElement1
        '
        Me.FadingRingWaitingBarIndicatorElement1.Name = "FadingRingWaitingBarIndicatorElement1"
        Me.FadingRingWaitingBarIndicatorElement1.StretchHorizontally = True
        Me.FadingRingWaitingBarIndicatorElement1.StretchVertically = True
        '
        'OKButton
        '
        Me.OKButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(130, 25)
        Me.OKButton.TabIndex = 0
        Me.OKButton.Text = "Lizenz eingeben..."
        '
        'Timer1
        '
        Me.Timer1.Interval = 15000
        '
        'AboutBox1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(434, 318)
        Me.Controls.Add(Me.TableLayoutPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox1"
        Me.Padding = New System.Windows.Forms.Padding(9)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TableLayoutPanel.ResumeLayout(False)
        Me.TableLayoutPanel.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadWaitingBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents TableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelProductName As System.Windows.Forms.Label
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents LabelCompanyName As System.Windows.Forms.Label
    Friend WithEvents TextBoxDescription As System.Windows.Forms.TextBox
    Friend WithEvents LabelCopyright As System.Windows.Forms.Label
    Private WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents RadWaitingBar1 As Telerik.WinControls.UI.RadWaitingBar
    Private WithEvents RadTextBoxControl6 As Telerik.WinControls.UI.RadTextBoxControl
    Private WithEvents RadTextBoxControl5 As Telerik.WinControls.UI.RadTextBoxControl
    Private WithEvents RadTextBoxControl4 As Telerik.WinControls.UI.RadTextBoxControl
    Private WithEvents RadTextBoxControl3 As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents RadTextBoxControl2 As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents RadTextBoxControl1 As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents FadingRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.FadingRingWaitingBarIndicatorElement
    Friend WithEvents OKButton As System.Windows.Forms.Button
End Class
