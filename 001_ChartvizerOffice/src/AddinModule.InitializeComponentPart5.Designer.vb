Imports System.ComponentModel
Imports AddinExpress.MSO
Imports AddinExpress.XL

Partial Public Class AddinModule
    Inherits AddinExpress.MSO.ADXAddinModule

    Private Sub InitializeComponentPart5()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddinModule))
        Me.AdxExcelTaskPanesCollectionItem7.AllowedDropPositions = CType(14, AddinExpress.XL.ADXExcelAllowedDropPositions)
        Me.AdxExcelTaskPanesCollectionItem7.AlwaysShowHeader = True
        Me.AdxExcelTaskPanesCollectionItem7.DefaultRegionState = CType(3, AddinExpress.XL.ADXRegionState)
        Me.AdxExcelTaskPanesCollectionItem7.IsDragDropAllowed = True
        Me.AdxExcelTaskPanesCollectionItem7.Position = CType(6, AddinExpress.XL.ADXExcelTaskPanePosition)
        Me.AdxExcelTaskPanesCollectionItem7.TaskPaneClassName = "ChartvizerOffice.EigenePane"
        Me.AdxExcelTaskPanesCollectionItem6.AllowedDropPositions = CType(14, AddinExpress.XL.ADXExcelAllowedDropPositions)
        Me.AdxExcelTaskPanesCollectionItem6.AlwaysShowHeader = True
        Me.AdxExcelTaskPanesCollectionItem6.DefaultRegionState = CType(3, AddinExpress.XL.ADXRegionState)
        Me.AdxExcelTaskPanesCollectionItem6.Enabled = False
        Me.AdxExcelTaskPanesCollectionItem6.IsDragDropAllowed = True
        Me.AdxExcelTaskPanesCollectionItem6.Position = CType(6, AddinExpress.XL.ADXExcelTaskPanePosition)
        Me.AdxExcelTaskPanesCollectionItem6.TaskPaneClassName = "ChartvizerOffice.TemplatePane"
        Me.AdxExcelTaskPanesCollectionItem4.AllowedDropPositions = CType(14, AddinExpress.XL.ADXExcelAllowedDropPositions)
        Me.AdxExcelTaskPanesCollectionItem4.AlwaysShowHeader = True
        Me.AdxExcelTaskPanesCollectionItem4.DefaultRegionState = CType(3, AddinExpress.XL.ADXRegionState)
        Me.AdxExcelTaskPanesCollectionItem4.IsDragDropAllowed = True
        Me.AdxExcelTaskPanesCollectionItem4.Position = CType(6, AddinExpress.XL.ADXExcelTaskPanePosition)
        Me.AdxExcelTaskPanesCollectionItem4.TaskPaneClassName = "ChartvizerOffice.PropertyPane"
        Me.AdxExcelTaskPanesCollectionItem5.AllowedDropPositions = CType(14, AddinExpress.XL.ADXExcelAllowedDropPositions)
        Me.AdxExcelTaskPanesCollectionItem5.AlwaysShowHeader = True
        Me.AdxExcelTaskPanesCollectionItem5.DefaultRegionState = CType(3, AddinExpress.XL.ADXRegionState)
        Me.AdxExcelTaskPanesCollectionItem5.IsDragDropAllowed = True
        Me.AdxExcelTaskPanesCollectionItem5.Position = CType(6, AddinExpress.XL.ADXExcelTaskPanePosition)
        Me.AdxExcelTaskPanesCollectionItem5.TaskPaneClassName = "ChartvizerOffice.GraphenPane"
        Me.AdxExcelTaskPanesCollectionItem3.AllowedDropPositions = CType(15, AddinExpress.XL.ADXExcelAllowedDropPositions)
        Me.AdxExcelTaskPanesCollectionItem3.AlwaysShowHeader = True
        Me.AdxExcelTaskPanesCollectionItem3.DefaultRegionState = CType(3, AddinExpress.XL.ADXRegionState)
        Me.AdxExcelTaskPanesCollectionItem3.Enabled = False
        Me.AdxExcelTaskPanesCollectionItem3.Position = CType(3, AddinExpress.XL.ADXExcelTaskPanePosition)
        Me.AdxExcelTaskPanesCollectionItem3.TaskPaneClassName = "ChartvizerOffice.DataplacePane"
        Me.AdxExcelTaskPanesCollectionItem2.AllowedDropPositions = CType(14, AddinExpress.XL.ADXExcelAllowedDropPositions)
        Me.AdxExcelTaskPanesCollectionItem2.AlwaysShowHeader = True
        Me.AdxExcelTaskPanesCollectionItem2.DefaultRegionState = CType(3, AddinExpress.XL.ADXRegionState)
        Me.AdxExcelTaskPanesCollectionItem2.IsDragDropAllowed = True
        Me.AdxExcelTaskPanesCollectionItem2.Position = CType(3, AddinExpress.XL.ADXExcelTaskPanePosition)
        Me.AdxExcelTaskPanesCollectionItem2.TaskPaneClassName = "ChartvizerOffice.WorkplacePane"
        Me.AdxExcelTaskPanesCollectionItem1.AllowedDropPositions = CType(11, AddinExpress.XL.ADXExcelAllowedDropPositions)
        Me.AdxExcelTaskPanesCollectionItem1.AlwaysShowHeader = True
        Me.AdxExcelTaskPanesCollectionItem1.DefaultRegionState = CType(3, AddinExpress.XL.ADXRegionState)
        Me.AdxExcelTaskPanesCollectionItem1.Position = CType(1, AddinExpress.XL.ADXExcelTaskPanePosition)
        Me.AdxExcelTaskPanesCollectionItem1.TaskPaneClassName = "ChartvizerOffice.ChartPane"
        Me.AdxExcelTaskPanesManager1.Items.Add(Me.AdxExcelTaskPanesCollectionItem1)
        Me.AdxExcelTaskPanesManager1.Items.Add(Me.AdxExcelTaskPanesCollectionItem2)
        Me.AdxExcelTaskPanesManager1.Items.Add(Me.AdxExcelTaskPanesCollectionItem3)
        Me.AdxExcelTaskPanesManager1.Items.Add(Me.AdxExcelTaskPanesCollectionItem5)
        Me.AdxExcelTaskPanesManager1.Items.Add(Me.AdxExcelTaskPanesCollectionItem8)
        Me.AdxExcelTaskPanesManager1.Items.Add(Me.AdxExcelTaskPanesCollectionItem4)
        Me.AdxExcelTaskPanesManager1.Items.Add(Me.AdxExcelTaskPanesCollectionItem6)
        Me.AdxExcelTaskPanesManager1.Items.Add(Me.AdxExcelTaskPanesCollectionItem7)
        Me.AdxExcelTaskPanesManager1.Items.Add(Me.AdxExcelTaskPanesCollectionItem9)
        Me.AdxExcelTaskPanesManager1.SetOwner(Me)
        Me.AdxWordTaskPanesManager1 = New AddinExpress.WD.ADXWordTaskPanesManager(Me.components)
        Me.AdxWordTaskPanesCollectionItem1 = New AddinExpress.WD.ADXWordTaskPanesCollectionItem(Me.components)
        Me.AdxWordTaskPanesCollectionItem1.TaskPaneClassName = "ChartvizerOffice.ChartPaneWord"
        Me.AdxWordTaskPanesManager1.Items.Add(Me.AdxWordTaskPanesCollectionItem1)
        Me.AdxWordTaskPanesManager1.SetOwner(Me)
        Me.AdxExcelTaskPanesCollectionItem8.AllowedDropPositions = CType(14, AddinExpress.XL.ADXExcelAllowedDropPositions)
        Me.AdxExcelTaskPanesCollectionItem8.AlwaysShowHeader = True
        Me.AdxExcelTaskPanesCollectionItem8.DefaultRegionState = CType(3, AddinExpress.XL.ADXRegionState)
        Me.AdxExcelTaskPanesCollectionItem8.Enabled = False
        Me.AdxExcelTaskPanesCollectionItem8.IsDragDropAllowed = True
        Me.AdxExcelTaskPanesCollectionItem8.Position = CType(6, AddinExpress.XL.ADXExcelTaskPanePosition)
        Me.AdxExcelTaskPanesCollectionItem8.TaskPaneClassName = "ChartvizerOffice.FunktionenPane"
        Me.AdxExcelTaskPanesCollectionItem9.AllowedDropPositions = CType(12, AddinExpress.XL.ADXExcelAllowedDropPositions)
        Me.AdxExcelTaskPanesCollectionItem9.AlwaysShowHeader = True
        Me.AdxExcelTaskPanesCollectionItem9.Enabled = False
        Me.AdxExcelTaskPanesCollectionItem9.IsDragDropAllowed = True
        Me.AdxExcelTaskPanesCollectionItem9.Position = CType(6, AddinExpress.XL.ADXExcelTaskPanePosition)
        Me.AdxExcelTaskPanesCollectionItem9.TaskPaneClassName = "ChartvizerOffice.InklinometerPane"
        Me.AdxRibbonContextMenu1.ContextMenuNames.AddRange(New String() {"Excel.ContextMenuCell", "Excel.ContextMenuColumn", "Excel.ContextMenuRow"})
        Me.AdxRibbonContextMenu1.Controls.Add(Me.AdxRibbonMenuSeparator6)
        Me.AdxRibbonContextMenu1.Controls.Add(Me.AdxRibbonButton200)
        Me.AdxRibbonContextMenu1.Controls.Add(Me.AdxRibbonButton198)
        Me.AdxRibbonContextMenu1.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        resources.ApplyResources(Me.AdxRibbonMenuSeparator6, "AdxRibbonMenuSeparator6")
        Me.AdxRibbonMenuSeparator6.Id = "adxRibbonMenuSeparator_8f5f0cceb6ec4e17a3f45f71327a6aae"
        Me.AdxRibbonMenuSeparator6.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        resources.ApplyResources(Me.AdxRibbonButton200, "AdxRibbonButton200")
        Me.AdxRibbonButton200.Id = "adxRibbonButton_5ba5a86357404459ad1dd163828f6ab9"
        Me.AdxRibbonButton200.Image = 24
        Me.AdxRibbonButton200.ImageList = Me.ImageList3
        Me.AdxRibbonButton200.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton200.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRibbonButton200.Visible = False
        resources.ApplyResources(Me.AdxRibbonButton198, "AdxRibbonButton198")
        Me.AdxRibbonButton198.Id = "adxRibbonButton_6d209e9955ce458d95b96da715b2415e"
        Me.AdxRibbonButton198.Image = 28
        Me.AdxRibbonButton198.ImageList = Me.ImageList3
        Me.AdxRibbonButton198.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton198.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRibbonButton198.ToggleButton = True
        Me.AdxRibbonContextMenu2.ContextMenuNames.AddRange(New String() {"Excel.ContextMenuCell", "Excel.ContextMenuOleObject"})
        Me.AdxRibbonContextMenu2.Controls.Add(Me.AdxRibbonButton199)
        Me.AdxRibbonContextMenu2.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        resources.ApplyResources(Me.AdxRibbonButton199, "AdxRibbonButton199")
        Me.AdxRibbonButton199.Id = "adxRibbonButton_fb91bef19ac84017af1583958ed17f1f"
        Me.AdxRibbonButton199.Image = 6
        Me.AdxRibbonButton199.ImageList = Me.ImageList3
        Me.AdxRibbonButton199.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton199.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRibbonContextMenu3.ContextMenuNames.AddRange(New String() {"Excel.ContextMenuPivotTable"})
        Me.AdxRibbonContextMenu3.Controls.Add(Me.AdxRibbonButton201)
        Me.AdxRibbonContextMenu3.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        resources.ApplyResources(Me.AdxRibbonButton201, "AdxRibbonButton201")
        Me.AdxRibbonButton201.Id = "adxRibbonButton_d5b54883b2ee42b7ab66d9f069952a7e"
        Me.AdxRibbonButton201.Image = 24
        Me.AdxRibbonButton201.ImageList = Me.ImageList3
        Me.AdxRibbonButton201.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton201.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        resources.ApplyResources(Me.AdxRibbonGroup14, "AdxRibbonGroup14")
        Me.AdxRibbonGroup14.Id = "adxRibbonGroup_a00bf85c86544aa086dc05216b71a89e"
        Me.AdxRibbonGroup14.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonGroup14.Ribbons = CType(7864320L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonTab2, "AdxRibbonTab2")
        Me.AdxRibbonTab2.Controls.Add(Me.AdxRibbonGroup16)
        Me.AdxRibbonTab2.Controls.Add(Me.AdxRibbonGroup17)
        Me.AdxRibbonTab2.Controls.Add(Me.AdxRibbonGroup18)
        Me.AdxRibbonTab2.Controls.Add(Me.AdxRibbonGroup19)
        Me.AdxRibbonTab2.Id = "adxRibbonTab_b7b0b24e379c4c5d885e64350cae105c"
        Me.AdxRibbonTab2.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRibbonTab2.Visible = False
        resources.ApplyResources(Me.AdxRibbonGroup16, "AdxRibbonGroup16")
        Me.AdxRibbonGroup16.Controls.Add(Me.AdxRibbonBox15)
        Me.AdxRibbonGroup16.Id = "adxRibbonGroup_8a04c3275baa494f8455bb4bd3325923"
        Me.AdxRibbonGroup16.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonGroup16.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRibbonBox15.Controls.Add(Me.AdxRibbonButton209)
        Me.AdxRibbonBox15.Controls.Add(Me.AdxRibbonButton210)
        Me.AdxRibbonBox15.Controls.Add(Me.AdxRibbonButton211)
        Me.AdxRibbonBox15.Id = "adxRibbonBox_f79e95f1172f4600a90c3d8038b67b39"
        Me.AdxRibbonBox15.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        resources.ApplyResources(Me.AdxRibbonButton209, "AdxRibbonButton209")
        Me.AdxRibbonButton209.Id = "adxRibbonButton_010c70e0546f4b9da7e2f26e025eb4a3"
        Me.AdxRibbonButton209.Image = 45
        Me.AdxRibbonButton209.ImageList = Me.ImageList3
        Me.AdxRibbonButton209.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton209.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRibbonButton209.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        resources.ApplyResources(Me.AdxRibbonButton210, "AdxRibbonButton210")
        Me.AdxRibbonButton210.Id = "adxRibbonButton_32bed810450e46088eb592da3c89e131"
        Me.AdxRibbonButton210.Image = 10
        Me.AdxRibbonButton210.ImageList = Me.ImageList3
        Me.AdxRibbonButton210.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonButton210.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRibbonButton210.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        resources.ApplyResources(Me.AdxRibbonButton211, "AdxRibbonButton211")
        Me.AdxRibbonButton211.Id = "adxRibbonButton_7b6713ca750a49b69e6453e38319b5c7"
        Me.AdxRibbonButton211.Image = 23
        Me.AdxRibbonButton211.ImageList = Me.ImageList3
        Me.AdxRibbonButton211.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonButton211.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRibbonButton211.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        resources.ApplyResources(Me.AdxRibbonGroup17, "AdxRibbonGroup17")
        Me.AdxRibbonGroup17.Id = "adxRibbonGroup_46c39e9e8fac405489fd835fe16e96c7"
        Me.AdxRibbonGroup17.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonGroup17.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        resources.ApplyResources(Me.AdxRibbonGroup18, "AdxRibbonGroup18")
        Me.AdxRibbonGroup18.Id = "adxRibbonGroup_e2ae41fa72cc4400869769ca8c528f55"
        Me.AdxRibbonGroup18.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonGroup18.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        resources.ApplyResources(Me.AdxRibbonGroup19, "AdxRibbonGroup19")
        Me.AdxRibbonGroup19.Id = "adxRibbonGroup_2bb4ff9331254849be18dfe8b5e93636"
        Me.AdxRibbonGroup19.ImageList = Me.ImageList3
        Me.AdxRibbonGroup19.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonGroup19.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRibbonGroup19.Visible = False
        resources.ApplyResources(Me, "$this")
        Me.HandleShortcuts = True
        Me.SupportedApps = AddinExpress.MSO.ADXOfficeHostApp.ohaExcel

    End Sub

End Class
