Imports AddinExpress.MSO
Imports AddinExpress.XL

Partial Class GraphenPane
    Inherits AddinExpress.XL.ADXExcelTaskPane

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents OutBar1 As sevSoft.OutBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents galleryPanel1 As Steema.TeeChart.GalleryPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents GalleryPanel2 As Steema.TeeChart.GalleryPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Private WithEvents GalleryPanel3 As Steema.TeeChart.GalleryPanel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Private WithEvents GalleryPanel4 As Steema.TeeChart.GalleryPanel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Private WithEvents GalleryPanel5 As Steema.TeeChart.GalleryPanel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Private WithEvents GalleryPanel6 As Steema.TeeChart.GalleryPanel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Private WithEvents GalleryPanel7 As Steema.TeeChart.GalleryPanel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Private WithEvents GalleryPanel8 As Steema.TeeChart.GalleryPanel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Private WithEvents GalleryPanel9 As Steema.TeeChart.GalleryPanel
    Friend WithEvents HelpProviderHG As System.Windows.Forms.HelpProvider


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents RadMainContext As Telerik.WinControls.UI.RadContextMenu
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GroupItem1 As sevSoft.OutBar.GroupItem = New sevSoft.OutBar.GroupItem
        Dim MenuItem1 As sevSoft.OutBar.MenuItem = New sevSoft.OutBar.MenuItem
        Dim MenuItem2 As sevSoft.OutBar.MenuItem = New sevSoft.OutBar.MenuItem
        Dim MenuItem3 As sevSoft.OutBar.MenuItem = New sevSoft.OutBar.MenuItem
        Dim MenuItem4 As sevSoft.OutBar.MenuItem = New sevSoft.OutBar.MenuItem
        Dim GroupItem2 As sevSoft.OutBar.GroupItem = New sevSoft.OutBar.GroupItem
        Dim GroupItem3 As sevSoft.OutBar.GroupItem = New sevSoft.OutBar.GroupItem
        Dim GroupItem4 As sevSoft.OutBar.GroupItem = New sevSoft.OutBar.GroupItem
        Dim GroupItem5 As sevSoft.OutBar.GroupItem = New sevSoft.OutBar.GroupItem
        Dim GroupItem6 As sevSoft.OutBar.GroupItem = New sevSoft.OutBar.GroupItem
        Dim GroupItem7 As sevSoft.OutBar.GroupItem = New sevSoft.OutBar.GroupItem
        Dim GroupItem8 As sevSoft.OutBar.GroupItem = New sevSoft.OutBar.GroupItem
        Dim GroupItem9 As sevSoft.OutBar.GroupItem = New sevSoft.OutBar.GroupItem
        Dim GroupItem10 As sevSoft.OutBar.GroupItem = New sevSoft.OutBar.GroupItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GraphenPane))
        Me.OutBar1 = New sevSoft.OutBar
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.galleryPanel1 = New Steema.TeeChart.GalleryPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GalleryPanel2 = New Steema.TeeChart.GalleryPanel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.GalleryPanel3 = New Steema.TeeChart.GalleryPanel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.GalleryPanel4 = New Steema.TeeChart.GalleryPanel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.GalleryPanel5 = New Steema.TeeChart.GalleryPanel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.GalleryPanel6 = New Steema.TeeChart.GalleryPanel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.GalleryPanel7 = New Steema.TeeChart.GalleryPanel
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.GalleryPanel8 = New Steema.TeeChart.GalleryPanel
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.GalleryPanel9 = New Steema.TeeChart.GalleryPanel
        Me.HelpProviderHG = New System.Windows.Forms.HelpProvider
        Me.RadMainContext = New Telerik.WinControls.UI.RadContextMenu(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'OutBar1
        '
        Me.OutBar1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OutBar1.Group = 1
        Me.OutBar1.GroupBackColorDisabledTo = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.OutBar1.GroupBackColorFrom = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.OutBar1.GroupBackColorTo = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.OutBar1.GroupBorderColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.OutBar1.GroupDownColorFrom = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.OutBar1.GroupDownColorTo = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.OutBar1.GroupFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutBar1.GroupHeight = 30
        Me.OutBar1.GroupHoverColorFrom = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.OutBar1.GroupHoverColorTo = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(28, Byte), Integer))
        GroupItem1.BackColorFrom = System.Drawing.Color.White
        GroupItem1.BackColorTo = System.Drawing.Color.Empty
        GroupItem1.ForeColor = System.Drawing.Color.Empty
        GroupItem1.Image = My.Resources.Resources.view_right_new
        MenuItem1.FontBold = True
        MenuItem1.ForeColor = System.Drawing.Color.Empty
        MenuItem1.Image = My.Resources.Resources.TableProperties_32x32
        MenuItem1.Text = "1.  Datenprüfung"
        MenuItem1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        MenuItem1.ToolTipText = "Prüfen Sie Ihre Daten -  keine leeren Zellen! - keine Texte!"
        MenuItem1.ToolTipTitle = "Daten vorbereiten"
        MenuItem1.Visible = False
        MenuItem2.FontBold = True
        MenuItem2.ForeColor = System.Drawing.Color.Empty
        MenuItem2.Image = My.Resources.Resources.Import
        MenuItem2.Text = "2. Datenauswahl"
        MenuItem2.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        MenuItem2.ToolTipText = "Selektieren Sie die Daten, die Sie darstellen wollen!"
        MenuItem2.ToolTipTitle = "Datenauswahl"
        MenuItem2.Visible = False
        MenuItem3.FontBold = True
        MenuItem3.ForeColor = System.Drawing.Color.Empty
        MenuItem3.Image = My.Resources.Resources.arrow_right_3
        MenuItem3.Key = "mnuSelectData"
        MenuItem3.Text = "Graphen anlegen"
        MenuItem3.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        MenuItem3.ToolTipText = "Selektieren Sie ihre Daten"
        MenuItem3.ToolTipTitle = "Stellen Sie Ihre Daten als Graphen dar!"
        MenuItem4.ForeColor = System.Drawing.Color.Empty
        MenuItem4.Image = My.Resources.Resources.Import
        MenuItem4.Key = "mnuImportData"
        MenuItem4.Text = "Datenimport"
        MenuItem4.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        MenuItem4.ToolTipText = "Wählen Sie eine Importquelle!"
        MenuItem4.Visible = False
        GroupItem1.MenuItems.Add(MenuItem1)
        GroupItem1.MenuItems.Add(MenuItem2)
        GroupItem1.MenuItems.Add(MenuItem3)
        GroupItem1.MenuItems.Add(MenuItem4)
        GroupItem1.Text = "Start"
        GroupItem1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        GroupItem1.ToolTipText = "Beginnen Sie hier!"
        GroupItem2.BackColorFrom = System.Drawing.Color.White
        GroupItem2.BackColorTo = System.Drawing.Color.Empty
        GroupItem2.ForeColor = System.Drawing.Color.Empty
        GroupItem2.Image = My.Resources.Resources.Line
        GroupItem2.Text = "Linien"
        GroupItem3.BackColorFrom = System.Drawing.Color.White
        GroupItem3.BackColorTo = System.Drawing.Color.Empty
        GroupItem3.ForeColor = System.Drawing.Color.Empty
        GroupItem3.Image = My.Resources.Resources.Area
        GroupItem3.Text = "Flächen"
        GroupItem4.BackColorFrom = System.Drawing.Color.White
        GroupItem4.BackColorTo = System.Drawing.Color.Empty
        GroupItem4.ForeColor = System.Drawing.Color.Empty
        GroupItem4.Image = My.Resources.Resources.Donut
        GroupItem4.Text = "Kreise"
        GroupItem5.BackColorFrom = System.Drawing.Color.White
        GroupItem5.BackColorTo = System.Drawing.Color.Empty
        GroupItem5.ForeColor = System.Drawing.Color.Empty
        GroupItem5.Image = My.Resources.Resources.Bar
        GroupItem5.Text = "Balken"
        GroupItem6.BackColorFrom = System.Drawing.Color.White
        GroupItem6.BackColorTo = System.Drawing.Color.Empty
        GroupItem6.ForeColor = System.Drawing.Color.Empty
        GroupItem6.Image = My.Resources.Resources.Smith
        GroupItem6.Text = "Netze"
        GroupItem7.BackColorFrom = System.Drawing.Color.White
        GroupItem7.BackColorTo = System.Drawing.Color.Empty
        GroupItem7.ForeColor = System.Drawing.Color.Empty
        GroupItem7.Image = My.Resources.Resources.OrgSeries
        GroupItem7.Text = "Organigramme"
        GroupItem8.BackColorFrom = System.Drawing.Color.White
        GroupItem8.BackColorTo = System.Drawing.Color.Empty
        GroupItem8.ForeColor = System.Drawing.Color.Empty
        GroupItem8.Image = My.Resources.Resources.TriSurface
        GroupItem8.Text = "3 D"
        GroupItem9.BackColorFrom = System.Drawing.Color.White
        GroupItem9.BackColorTo = System.Drawing.Color.Empty
        GroupItem9.ForeColor = System.Drawing.Color.Empty
        GroupItem9.Image = My.Resources.Resources.HighLow
        GroupItem9.Text = "Statistik"
        GroupItem10.BackColorFrom = System.Drawing.Color.White
        GroupItem10.BackColorTo = System.Drawing.Color.Empty
        GroupItem10.ForeColor = System.Drawing.Color.Empty
        GroupItem10.Text = "Finanz"
        GroupItem10.Visible = False
        Me.OutBar1.GroupItems.Add(GroupItem1)
        Me.OutBar1.GroupItems.Add(GroupItem2)
        Me.OutBar1.GroupItems.Add(GroupItem3)
        Me.OutBar1.GroupItems.Add(GroupItem4)
        Me.OutBar1.GroupItems.Add(GroupItem5)
        Me.OutBar1.GroupItems.Add(GroupItem6)
        Me.OutBar1.GroupItems.Add(GroupItem7)
        Me.OutBar1.GroupItems.Add(GroupItem8)
        Me.OutBar1.GroupItems.Add(GroupItem9)
        Me.OutBar1.GroupItems.Add(GroupItem10)
        Me.OutBar1.GroupSelectedColorFrom = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.OutBar1.GroupSelectedColorTo = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.OutBar1.GroupStartUp = 1
        Me.OutBar1.GroupTextAlignment = CType(0, sevSoft.OutBar.GroupItem.TextAlignment)
        Me.HelpProviderHG.SetHelpKeyword(Me.OutBar1, "ADXExcelTaskPane5.htm#OutBar1")
        Me.HelpProviderHG.SetHelpNavigator(Me.OutBar1, System.Windows.Forms.HelpNavigator.Topic)
        Me.OutBar1.ItemBackColorHoverTo = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.OutBar1.ItemSize = New System.Drawing.Size(40, 40)
        Me.OutBar1.LoadDefaults = False
        Me.OutBar1.Location = New System.Drawing.Point(0, 0)
        Me.OutBar1.Name = "OutBar1"
        Me.HelpProviderHG.SetShowHelp(Me.OutBar1, True)
        Me.OutBar1.Size = New System.Drawing.Size(263, 780)
        Me.OutBar1.TabIndex = 0
        Me.OutBar1.ToolTipIsBalloon = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.galleryPanel1)
        Me.Panel1.Location = New System.Drawing.Point(6, 31)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(251, 77)
        Me.Panel1.TabIndex = 1
        '
        'galleryPanel1
        '
        Me.galleryPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.galleryPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.galleryPanel1.Location = New System.Drawing.Point(0, 0)
        Me.galleryPanel1.Name = "galleryPanel1"
        Me.galleryPanel1.NumCols = 2
        Me.galleryPanel1.NumRows = 6
        Me.galleryPanel1.Size = New System.Drawing.Size(251, 77)
        Me.galleryPanel1.Smooth = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.galleryPanel1.TabIndex = 0
        Me.galleryPanel1.View3D = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GalleryPanel2)
        Me.Panel2.Location = New System.Drawing.Point(6, 114)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(251, 76)
        Me.Panel2.TabIndex = 2
        '
        'GalleryPanel2
        '
        Me.GalleryPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GalleryPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GalleryPanel2.Location = New System.Drawing.Point(0, 0)
        Me.GalleryPanel2.Name = "GalleryPanel2"
        Me.GalleryPanel2.NumCols = 2
        Me.GalleryPanel2.NumRows = 6
        Me.GalleryPanel2.Size = New System.Drawing.Size(251, 76)
        Me.GalleryPanel2.Smooth = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.GalleryPanel2.TabIndex = 0
        Me.GalleryPanel2.View3D = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GalleryPanel3)
        Me.Panel3.Location = New System.Drawing.Point(6, 196)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(251, 72)
        Me.Panel3.TabIndex = 3
        '
        'GalleryPanel3
        '
        Me.GalleryPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GalleryPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GalleryPanel3.Location = New System.Drawing.Point(0, 0)
        Me.GalleryPanel3.Name = "GalleryPanel3"
        Me.GalleryPanel3.NumCols = 2
        Me.GalleryPanel3.NumRows = 6
        Me.GalleryPanel3.Size = New System.Drawing.Size(251, 72)
        Me.GalleryPanel3.Smooth = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.GalleryPanel3.TabIndex = 0
        Me.GalleryPanel3.View3D = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.GalleryPanel4)
        Me.Panel4.Location = New System.Drawing.Point(6, 274)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(251, 69)
        Me.Panel4.TabIndex = 4
        '
        'GalleryPanel4
        '
        Me.GalleryPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GalleryPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GalleryPanel4.Location = New System.Drawing.Point(0, 0)
        Me.GalleryPanel4.Name = "GalleryPanel4"
        Me.GalleryPanel4.NumCols = 2
        Me.GalleryPanel4.NumRows = 6
        Me.GalleryPanel4.Size = New System.Drawing.Size(251, 69)
        Me.GalleryPanel4.Smooth = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.GalleryPanel4.TabIndex = 0
        Me.GalleryPanel4.View3D = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GalleryPanel5)
        Me.Panel5.Location = New System.Drawing.Point(6, 349)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(251, 82)
        Me.Panel5.TabIndex = 5
        '
        'GalleryPanel5
        '
        Me.GalleryPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GalleryPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GalleryPanel5.Location = New System.Drawing.Point(0, 0)
        Me.GalleryPanel5.Name = "GalleryPanel5"
        Me.GalleryPanel5.NumCols = 2
        Me.GalleryPanel5.NumRows = 6
        Me.GalleryPanel5.Size = New System.Drawing.Size(251, 82)
        Me.GalleryPanel5.Smooth = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.GalleryPanel5.TabIndex = 0
        Me.GalleryPanel5.View3D = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.GalleryPanel6)
        Me.Panel6.Location = New System.Drawing.Point(6, 437)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(251, 111)
        Me.Panel6.TabIndex = 6
        '
        'GalleryPanel6
        '
        Me.GalleryPanel6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GalleryPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GalleryPanel6.Location = New System.Drawing.Point(0, 0)
        Me.GalleryPanel6.Name = "GalleryPanel6"
        Me.GalleryPanel6.NumCols = 2
        Me.GalleryPanel6.NumRows = 6
        Me.GalleryPanel6.Size = New System.Drawing.Size(251, 111)
        Me.GalleryPanel6.Smooth = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.GalleryPanel6.TabIndex = 0
        Me.GalleryPanel6.View3D = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.GalleryPanel7)
        Me.Panel7.Location = New System.Drawing.Point(6, 480)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(251, 111)
        Me.Panel7.TabIndex = 7
        '
        'GalleryPanel7
        '
        Me.GalleryPanel7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GalleryPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GalleryPanel7.Location = New System.Drawing.Point(0, 0)
        Me.GalleryPanel7.Name = "GalleryPanel7"
        Me.GalleryPanel7.NumCols = 2
        Me.GalleryPanel7.NumRows = 6
        Me.GalleryPanel7.Size = New System.Drawing.Size(251, 111)
        Me.GalleryPanel7.Smooth = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.GalleryPanel7.TabIndex = 0
        Me.GalleryPanel7.View3D = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.GalleryPanel8)
        Me.Panel8.Location = New System.Drawing.Point(6, 607)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(251, 111)
        Me.Panel8.TabIndex = 8
        '
        'GalleryPanel8
        '
        Me.GalleryPanel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GalleryPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GalleryPanel8.Location = New System.Drawing.Point(0, 0)
        Me.GalleryPanel8.Name = "GalleryPanel8"
        Me.GalleryPanel8.NumCols = 2
        Me.GalleryPanel8.NumRows = 6
        Me.GalleryPanel8.Size = New System.Drawing.Size(251, 111)
        Me.GalleryPanel8.Smooth = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.GalleryPanel8.TabIndex = 0
        Me.GalleryPanel8.View3D = False
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.GalleryPanel9)
        Me.Panel9.Location = New System.Drawing.Point(6, 634)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(251, 111)
        Me.Panel9.TabIndex = 9
        '
        'GalleryPanel9
        '
        Me.GalleryPanel9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GalleryPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GalleryPanel9.Location = New System.Drawing.Point(0, 0)
        Me.GalleryPanel9.Name = "GalleryPanel9"
        Me.GalleryPanel9.NumCols = 2
        Me.GalleryPanel9.NumRows = 6
        Me.GalleryPanel9.Size = New System.Drawing.Size(251, 111)
        Me.GalleryPanel9.Smooth = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.GalleryPanel9.TabIndex = 0
        Me.GalleryPanel9.View3D = False
        '
        'HelpProviderHG
        '
        Me.HelpProviderHG.HelpNamespace = "ChartvizerOffice.chm"
        '
        'GraphenPane
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(263, 780)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.OutBar1)
        Me.HelpProviderHG.SetHelpKeyword(Me, "ADXExcelTaskPane5.htm")
        Me.HelpProviderHG.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "GraphenPane"
        Me.HelpProviderHG.SetShowHelp(Me, True)
        Me.Text = "Graphen Typen "
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
