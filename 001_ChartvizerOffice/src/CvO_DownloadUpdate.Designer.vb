<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CvO_DownloadUpdate
  Inherits System.Windows.Forms.Form

  'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub
  Friend WithEvents MainLayoutPanel As System.Windows.Forms.TableLayoutPanel

  'Wird vom Windows Form-Designer benötigt.
  Private components As System.ComponentModel.IContainer

  'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
  'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
  'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CvO_DownloadUpdate))
    Me.MainLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    Me.RadWaitingBar1 = New Telerik.WinControls.UI.RadWaitingBar()
    Me.FadingRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.FadingRingWaitingBarIndicatorElement()
    Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
    Me.MainLayoutPanel.SuspendLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadWaitingBar1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'MainLayoutPanel
    '
    Me.MainLayoutPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
    Me.MainLayoutPanel.ColumnCount = 1
    Me.MainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.MainLayoutPanel.Controls.Add(Me.PictureBox1, 0, 0)
    Me.MainLayoutPanel.Controls.Add(Me.RadWaitingBar1, 0, 1)
    Me.MainLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
    Me.MainLayoutPanel.Location = New System.Drawing.Point(0, 0)
    Me.MainLayoutPanel.Name = "MainLayoutPanel"
    Me.MainLayoutPanel.RowCount = 2
    Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 66.66666!))
    Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.MainLayoutPanel.Size = New System.Drawing.Size(345, 160)
    Me.MainLayoutPanel.TabIndex = 0
    '
    'PictureBox1
    '
    Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
    Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(339, 100)
    Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.PictureBox1.TabIndex = 1
    Me.PictureBox1.TabStop = False
    '
    'RadWaitingBar1
    '
    Me.RadWaitingBar1.BackColor = System.Drawing.SystemColors.Window
    Me.RadWaitingBar1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.RadWaitingBar1.Location = New System.Drawing.Point(3, 109)
    Me.RadWaitingBar1.Name = "RadWaitingBar1"
    Me.RadWaitingBar1.ShowText = True
    Me.RadWaitingBar1.Size = New System.Drawing.Size(339, 48)
    Me.RadWaitingBar1.TabIndex = 0
    Me.RadWaitingBar1.Text = "Download Update"
    Me.RadWaitingBar1.WaitingIndicators.Add(Me.FadingRingWaitingBarIndicatorElement1)
    Me.RadWaitingBar1.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.FadingRing
    '
    'FadingRingWaitingBarIndicatorElement1
    '
    Me.FadingRingWaitingBarIndicatorElement1.Name = "FadingRingWaitingBarIndicatorElement1"
    Me.FadingRingWaitingBarIndicatorElement1.StretchHorizontally = True
    Me.FadingRingWaitingBarIndicatorElement1.StretchVertically = True
    '
    'Timer1
    '
    Me.Timer1.Enabled = True
    '
    'CvO_DownloadUpdate
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
    Me.ClientSize = New System.Drawing.Size(345, 160)
    Me.ControlBox = False
    Me.Controls.Add(Me.MainLayoutPanel)
    Me.Cursor = System.Windows.Forms.Cursors.AppStarting
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "CvO_DownloadUpdate"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.TransparencyKey = System.Drawing.SystemColors.Desktop
    Me.MainLayoutPanel.ResumeLayout(False)
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadWaitingBar1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Private WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  Friend WithEvents RadWaitingBar1 As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents FadingRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.FadingRingWaitingBarIndicatorElement
    Private WithEvents Timer1 As System.Windows.Forms.Timer
End Class
