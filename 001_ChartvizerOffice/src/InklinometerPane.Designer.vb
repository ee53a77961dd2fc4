<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InklinometerPane
    Inherits AddinExpress.XL.ADXExcelTaskPane

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InklinometerPane))
        Me.OutBar = New Telerik.WinControls.UI.RadPageView()
        Me.RadPageViewPage1 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadPageViewPage2 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadPageViewPage3 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadPageViewPage4 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadContextMenu = New Telerik.WinControls.UI.RadContextMenu(Me.components)
        Me.RadContextMenuManager = New Telerik.WinControls.UI.RadContextMenuManager()
        CType(Me.OutBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OutBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'OutBar
        '
        Me.OutBar.Controls.Add(Me.RadPageViewPage1)
        Me.OutBar.Controls.Add(Me.RadPageViewPage2)
        Me.OutBar.Controls.Add(Me.RadPageViewPage3)
        Me.OutBar.Controls.Add(Me.RadPageViewPage4)
        Me.OutBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OutBar.ItemSizeMode = Telerik.WinControls.UI.PageViewItemSizeMode.EqualSize
        Me.OutBar.Location = New System.Drawing.Point(0, 0)
        Me.OutBar.Name = "OutBar"
        Me.OutBar.SelectedPage = Me.RadPageViewPage4
        Me.OutBar.Size = New System.Drawing.Size(300, 300)
        Me.OutBar.TabIndex = 0
        Me.OutBar.ViewMode = Telerik.WinControls.UI.PageViewMode.Outlook
        '
        'RadPageViewPage1
        '
        Me.RadPageViewPage1.ItemSize = New System.Drawing.SizeF(302.0!, 32.0!)
        Me.RadPageViewPage1.Location = New System.Drawing.Point(5, 31)
        Me.RadPageViewPage1.Name = "RadPageViewPage1"
        Me.RadPageViewPage1.Size = New System.Drawing.Size(290, 96)
        Me.RadPageViewPage1.Text = "Projekte"
        '
        'RadPageViewPage2
        '
        Me.RadPageViewPage2.ItemSize = New System.Drawing.SizeF(302.0!, 32.0!)
        Me.RadPageViewPage2.Location = New System.Drawing.Point(4, 4)
        Me.RadPageViewPage2.Name = "RadPageViewPage2"
        Me.RadPageViewPage2.Size = New System.Drawing.Size(0, 0)
        Me.RadPageViewPage2.Text = "Messstellen"
        '
        'RadPageViewPage3
        '
        Me.RadPageViewPage3.ItemSize = New System.Drawing.SizeF(302.0!, 32.0!)
        Me.RadPageViewPage3.Location = New System.Drawing.Point(5, 31)
        Me.RadPageViewPage3.Name = "RadPageViewPage3"
        Me.RadPageViewPage3.Size = New System.Drawing.Size(290, 96)
        Me.RadPageViewPage3.Text = "Diagramme"
        '
        'RadPageViewPage4
        '
        Me.RadPageViewPage4.ItemSize = New System.Drawing.SizeF(302.0!, 32.0!)
        Me.RadPageViewPage4.Location = New System.Drawing.Point(5, 31)
        Me.RadPageViewPage4.Name = "RadPageViewPage4"
        Me.RadPageViewPage4.Size = New System.Drawing.Size(290, 96)
        Me.RadPageViewPage4.Text = "Berichte"
        '
        'InklinometerPane
        '
        Me.ClientSize = New System.Drawing.Size(300, 300)
        Me.Controls.Add(Me.OutBar)
        Me.Enabled = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "InklinometerPane"
        Me.Text = "Inklinometer"
        CType(Me.OutBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OutBar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents OutBar As Telerik.WinControls.UI.RadPageView
    Friend WithEvents RadPageViewPage1 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadPageViewPage2 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadPageViewPage3 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadPageViewPage4 As Telerik.WinControls.UI.RadPageViewPage
    Private WithEvents RadContextMenu As Telerik.WinControls.UI.RadContextMenu
    Private WithEvents RadContextMenuManager As Telerik.WinControls.UI.RadContextMenuManager
End Class
