<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TemplatePane
    Inherits AddinExpress.XL.ADXExcelTaskPane

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GroupItem1 As sevSoft.OutBar.GroupItem = New sevSoft.OutBar.GroupItem
        Dim GroupItem2 As sevSoft.OutBar.GroupItem = New sevSoft.OutBar.GroupItem
        Dim GroupItem3 As sevSoft.OutBar.GroupItem = New sevSoft.OutBar.GroupItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TemplatePane))
        Me.OutBar1 = New sevSoft.OutBar
        Me.HelpProviderHG = New System.Windows.Forms.HelpProvider
        Me.RadMainContext = New Telerik.WinControls.UI.RadContextMenu(Me.components)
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
        GroupItem1.ItemDisplayStyle = sevSoft.OutBar.GroupItem.DisplayStyle.Icon
        GroupItem1.Text = "Geotechnik"
        GroupItem2.BackColorFrom = System.Drawing.Color.White
        GroupItem2.BackColorTo = System.Drawing.Color.Empty
        GroupItem2.ForeColor = System.Drawing.Color.Empty
        GroupItem2.Text = "Hydrologie"
        GroupItem3.BackColorFrom = System.Drawing.Color.White
        GroupItem3.BackColorTo = System.Drawing.Color.Empty
        GroupItem3.ForeColor = System.Drawing.Color.Empty
        GroupItem3.Text = "Statistik"
        Me.OutBar1.GroupItems.Add(GroupItem1)
        Me.OutBar1.GroupItems.Add(GroupItem2)
        Me.OutBar1.GroupItems.Add(GroupItem3)
        Me.OutBar1.GroupSelectedColorFrom = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.OutBar1.GroupSelectedColorTo = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.OutBar1.GroupStartUp = 1
        Me.OutBar1.GroupTextAlignment = sevSoft.OutBar.GroupItem.TextAlignment.Locked
        Me.HelpProviderHG.SetHelpKeyword(Me.OutBar1, "ADXExcelTaskPane6.htm#OutBar1")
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
        Me.OutBar1.Size = New System.Drawing.Size(300, 300)
        Me.OutBar1.TabIndex = 0
        '
        'HelpProviderHG
        '
        Me.HelpProviderHG.HelpNamespace = "ChartvizerOffice.chm"
        '
        'TemplatePane
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(300, 300)
        Me.Controls.Add(Me.OutBar1)
        Me.HelpProviderHG.SetHelpKeyword(Me, "ADXExcelTaskPane6.htm")
        Me.HelpProviderHG.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "TemplatePane"
        Me.HelpProviderHG.SetShowHelp(Me, True)
        Me.Text = "Vorlagen "
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OutBar1 As sevSoft.OutBar
    Friend WithEvents HelpProviderHG As System.Windows.Forms.HelpProvider
    Friend WithEvents RadMainContext As Telerik.WinControls.UI.RadContextMenu
    Private components As System.ComponentModel.IContainer
End Class
