<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PropertyPane
    Inherits AddinExpress.XL.ADXExcelTaskPane

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents OutBar1 As sevSoft.OutBar
    Friend WithEvents Panel_Axen As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel_Legende As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel18 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ListBox31 As System.Windows.Forms.ListBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents PropGrid1 As System.Windows.Forms.PropertyGrid

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim GroupItem1 As sevSoft.OutBar.GroupItem = New sevSoft.OutBar.GroupItem
    Dim GroupItem2 As sevSoft.OutBar.GroupItem = New sevSoft.OutBar.GroupItem
    Dim GroupItem3 As sevSoft.OutBar.GroupItem = New sevSoft.OutBar.GroupItem
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PropertyPane))
    Me.OutBar1 = New sevSoft.OutBar
    Me.Panel_Axen = New System.Windows.Forms.Panel
    Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
    Me.ListBox2 = New System.Windows.Forms.ListBox
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
    Me.ListBox1 = New System.Windows.Forms.ListBox
    Me.Button1 = New System.Windows.Forms.Button
    Me.Button2 = New System.Windows.Forms.Button
    Me.Panel_Legende = New System.Windows.Forms.Panel
    Me.TableLayoutPanel18 = New System.Windows.Forms.TableLayoutPanel
    Me.ListBox31 = New System.Windows.Forms.ListBox
    Me.PropGrid1 = New System.Windows.Forms.PropertyGrid
    Me.HelpProviderHG = New System.Windows.Forms.HelpProvider
    Me.RadMainContext = New Telerik.WinControls.UI.RadContextMenu(Me.components)
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.Panel_Axen.SuspendLayout()
    Me.TableLayoutPanel2.SuspendLayout()
    Me.TableLayoutPanel1.SuspendLayout()
    Me.Panel_Legende.SuspendLayout()
    Me.TableLayoutPanel18.SuspendLayout()
    Me.SuspendLayout()
    '
    'OutBar1
    '
    Me.OutBar1.BackColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.OutBar1.BackColorTo = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(227, Byte), Integer))
    Me.OutBar1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.OutBar1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.OutBar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.OutBar1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.OutBar1.Group = 1
    Me.OutBar1.GroupBackColorDisabledFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.OutBar1.GroupBackColorDisabledTo = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(28, Byte), Integer))
    Me.OutBar1.GroupBackColorFrom = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(23, Byte), Integer))
    Me.OutBar1.GroupBackColorTo = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(28, Byte), Integer))
    Me.OutBar1.GroupBorderColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(23, Byte), Integer))
    Me.OutBar1.GroupDownColorFrom = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(24, Byte), Integer))
    Me.OutBar1.GroupDownColorTo = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(23, Byte), Integer))
    Me.OutBar1.GroupFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.OutBar1.GroupForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.OutBar1.GroupForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
    Me.OutBar1.GroupForeColorDown = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.OutBar1.GroupForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.OutBar1.GroupForeColorSelected = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.OutBar1.GroupHeight = 30
    Me.OutBar1.GroupHoverColorFrom = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(24, Byte), Integer))
    Me.OutBar1.GroupHoverColorTo = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(28, Byte), Integer))
    GroupItem1.BackColorFrom = System.Drawing.Color.White
    GroupItem1.BackColorTo = System.Drawing.Color.Empty
    GroupItem1.ForeColor = System.Drawing.Color.Empty
    GroupItem1.Image = Global.ChartvizerOffice.My.Resources.Resources.view_list_tree_2
    GroupItem1.Text = "Details"
    GroupItem2.BackColorFrom = System.Drawing.Color.White
    GroupItem2.BackColorTo = System.Drawing.Color.Empty
    GroupItem2.ForeColor = System.Drawing.Color.Empty
    GroupItem2.Image = Global.ChartvizerOffice.My.Resources.Resources.toggleaxisdescr
    GroupItem2.Text = "Achsen"
    GroupItem3.BackColorFrom = System.Drawing.Color.White
    GroupItem3.BackColorTo = System.Drawing.Color.Empty
    GroupItem3.ForeColor = System.Drawing.Color.Empty
    GroupItem3.Image = Global.ChartvizerOffice.My.Resources.Resources.togglelegend
    GroupItem3.Text = "Legende"
    Me.OutBar1.GroupItems.Add(GroupItem1)
    Me.OutBar1.GroupItems.Add(GroupItem2)
    Me.OutBar1.GroupItems.Add(GroupItem3)
    Me.OutBar1.GroupSelectedColorFrom = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(24, Byte), Integer))
    Me.OutBar1.GroupSelectedColorTo = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(23, Byte), Integer))
    Me.OutBar1.GroupStartUp = 1
    Me.OutBar1.GroupTextAlignment = sevSoft.OutBar.GroupItem.TextAlignment.Left
    Me.HelpProviderHG.SetHelpKeyword(Me.OutBar1, "ADXExcelTaskPane4.htm#OutBar1")
    Me.HelpProviderHG.SetHelpNavigator(Me.OutBar1, System.Windows.Forms.HelpNavigator.Topic)
    Me.OutBar1.ItemBackColorCheckedFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.OutBar1.ItemBackColorCheckedTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.OutBar1.ItemBackColorDownFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(181, Byte), Integer))
    Me.OutBar1.ItemBackColorDownTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.OutBar1.ItemBackColorHoverFrom = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(230, Byte), Integer))
    Me.OutBar1.ItemBackColorHoverTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.OutBar1.ItemBorderColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
    Me.OutBar1.ItemForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.OutBar1.ItemForeColorChecked = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.OutBar1.ItemForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
    Me.OutBar1.ItemForeColorDown = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.OutBar1.ItemForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.OutBar1.ItemSize = New System.Drawing.Size(40, 40)
    Me.OutBar1.LoadDefaults = False
    Me.OutBar1.Location = New System.Drawing.Point(0, 0)
    Me.OutBar1.Name = "OutBar1"
    Me.HelpProviderHG.SetShowHelp(Me.OutBar1, True)
    Me.OutBar1.Size = New System.Drawing.Size(712, 780)
    Me.OutBar1.TabIndex = 0
    '
    'Panel_Axen
    '
    Me.Panel_Axen.Controls.Add(Me.TableLayoutPanel2)
    Me.Panel_Axen.Location = New System.Drawing.Point(8, 371)
    Me.Panel_Axen.Name = "Panel_Axen"
    Me.Panel_Axen.Size = New System.Drawing.Size(605, 210)
    Me.Panel_Axen.TabIndex = 3
    '
    'TableLayoutPanel2
    '
    Me.TableLayoutPanel2.ColumnCount = 2
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.87218!))
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.12782!))
    Me.TableLayoutPanel2.Controls.Add(Me.ListBox2, 0, 0)
    Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
    Me.TableLayoutPanel2.RowCount = 1
    Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 210.0!))
    Me.TableLayoutPanel2.Size = New System.Drawing.Size(605, 210)
    Me.TableLayoutPanel2.TabIndex = 0
    '
    'ListBox2
    '
    Me.TableLayoutPanel2.SetColumnSpan(Me.ListBox2, 2)
    Me.ListBox2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.ListBox2.FormattingEnabled = True
    Me.HelpProviderHG.SetHelpKeyword(Me.ListBox2, "ADXExcelTaskPane4.htm#ListBox2")
    Me.HelpProviderHG.SetHelpNavigator(Me.ListBox2, System.Windows.Forms.HelpNavigator.Topic)
    Me.ListBox2.Location = New System.Drawing.Point(3, 3)
    Me.ListBox2.Name = "ListBox2"
    Me.HelpProviderHG.SetShowHelp(Me.ListBox2, True)
    Me.ListBox2.Size = New System.Drawing.Size(599, 204)
    Me.ListBox2.TabIndex = 0
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.ColumnCount = 2
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.87218!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.12782!))
    Me.TableLayoutPanel1.Controls.Add(Me.ListBox1, 0, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.Button1, 0, 1)
    Me.TableLayoutPanel1.Controls.Add(Me.Button2, 1, 1)
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 5)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 2
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 78.78788!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 21.21212!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(133, 167)
    Me.TableLayoutPanel1.TabIndex = 0
    '
    'ListBox1
    '
    Me.TableLayoutPanel1.SetColumnSpan(Me.ListBox1, 2)
    Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.ListBox1.FormattingEnabled = True
    Me.ListBox1.Location = New System.Drawing.Point(3, 3)
    Me.ListBox1.Name = "ListBox1"
    Me.ListBox1.Size = New System.Drawing.Size(127, 125)
    Me.ListBox1.TabIndex = 0
    '
    'Button1
    '
    Me.Button1.Location = New System.Drawing.Point(3, 134)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(29, 29)
    Me.Button1.TabIndex = 1
    Me.Button1.Text = "+"
    Me.Button1.UseVisualStyleBackColor = True
    '
    'Button2
    '
    Me.Button2.Location = New System.Drawing.Point(68, 134)
    Me.Button2.Name = "Button2"
    Me.Button2.Size = New System.Drawing.Size(29, 29)
    Me.Button2.TabIndex = 2
    Me.Button2.Text = "-"
    Me.Button2.UseVisualStyleBackColor = True
    '
    'Panel_Legende
    '
    Me.Panel_Legende.Controls.Add(Me.TableLayoutPanel18)
    Me.Panel_Legende.Location = New System.Drawing.Point(8, 43)
    Me.Panel_Legende.Name = "Panel_Legende"
    Me.Panel_Legende.Size = New System.Drawing.Size(605, 210)
    Me.Panel_Legende.TabIndex = 1
    '
    'TableLayoutPanel18
    '
    Me.TableLayoutPanel18.ColumnCount = 2
    Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.87218!))
    Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.12782!))
    Me.TableLayoutPanel18.Controls.Add(Me.ListBox31, 0, 0)
    Me.TableLayoutPanel18.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel18.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel18.Name = "TableLayoutPanel18"
    Me.TableLayoutPanel18.RowCount = 1
    Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 210.0!))
    Me.TableLayoutPanel18.Size = New System.Drawing.Size(605, 210)
    Me.TableLayoutPanel18.TabIndex = 0
    '
    'ListBox31
    '
    Me.TableLayoutPanel18.SetColumnSpan(Me.ListBox31, 2)
    Me.ListBox31.Dock = System.Windows.Forms.DockStyle.Fill
    Me.ListBox31.FormattingEnabled = True
    Me.HelpProviderHG.SetHelpKeyword(Me.ListBox31, "ADXExcelTaskPane4.htm#ListBox31")
    Me.HelpProviderHG.SetHelpNavigator(Me.ListBox31, System.Windows.Forms.HelpNavigator.Topic)
    Me.ListBox31.Location = New System.Drawing.Point(3, 3)
    Me.ListBox31.Name = "ListBox31"
    Me.HelpProviderHG.SetShowHelp(Me.ListBox31, True)
    Me.ListBox31.Size = New System.Drawing.Size(599, 204)
    Me.ListBox31.TabIndex = 0
    '
    'PropGrid1
    '
    Me.PropGrid1.Cursor = System.Windows.Forms.Cursors.Arrow
    Me.HelpProviderHG.SetHelpKeyword(Me.PropGrid1, "ADXExcelTaskPane4.htm#PropGrid1")
    Me.HelpProviderHG.SetHelpNavigator(Me.PropGrid1, System.Windows.Forms.HelpNavigator.Topic)
    Me.PropGrid1.LineColor = System.Drawing.SystemColors.ControlDark
    Me.PropGrid1.Location = New System.Drawing.Point(8, 258)
    Me.PropGrid1.Name = "PropGrid1"
    Me.PropGrid1.PropertySort = System.Windows.Forms.PropertySort.Categorized
    Me.HelpProviderHG.SetShowHelp(Me.PropGrid1, True)
    Me.PropGrid1.Size = New System.Drawing.Size(605, 162)
    Me.PropGrid1.TabIndex = 2
    '
    'HelpProviderHG
    '
    Me.HelpProviderHG.HelpNamespace = "ChartvizerOffice.chm"
    '
    'ToolTip1
    '
    Me.ToolTip1.IsBalloon = True
    Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
    '
    'PropertyPane
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(712, 780)
    Me.Controls.Add(Me.PropGrid1)
    Me.Controls.Add(Me.Panel_Legende)
    Me.Controls.Add(Me.Panel_Axen)
    Me.Controls.Add(Me.OutBar1)
    Me.HelpProviderHG.SetHelpKeyword(Me, "ADXExcelTaskPane4.htm")
    Me.HelpProviderHG.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Location = New System.Drawing.Point(0, 0)
    Me.Name = "PropertyPane"
    Me.HelpProviderHG.SetShowHelp(Me, True)
    Me.Text = "Einstellungen"
    Me.Panel_Axen.ResumeLayout(False)
    Me.TableLayoutPanel2.ResumeLayout(False)
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.Panel_Legende.ResumeLayout(False)
    Me.TableLayoutPanel18.ResumeLayout(False)
    Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProviderHG As System.Windows.Forms.HelpProvider
    Friend WithEvents RadMainContext As Telerik.WinControls.UI.RadContextMenu
    Private WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
