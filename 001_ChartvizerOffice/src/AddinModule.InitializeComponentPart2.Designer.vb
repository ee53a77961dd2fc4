Imports AddinExpress.MSO

Partial Public Class AddinModule
    Inherits AddinExpress.MSO.ADXAddinModule

#Region " Add-in Express Automation "
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddinModule))
        '
        'AdxRibbonSplitButton56
        '
        Me.AdxRibbonSplitButton56.Controls.Add(Me.AdxRibbonMenu58)
        Me.AdxRibbonSplitButton56.Id = "adxRibbonSplitButton_f1eb07b941c146d3b69bf018f8b49477"
        Me.AdxRibbonSplitButton56.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton56.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonSplitButton56.Visible = False
        '
        'AdxRibbonMenu58
        '
        resources.ApplyResources(Me.AdxRibbonMenu58, "AdxRibbonMenu58")
        Me.AdxRibbonMenu58.Controls.Add(Me.AdxRibbonButton202)
        Me.AdxRibbonMenu58.Controls.Add(Me.AdxRibbonButton203)
        Me.AdxRibbonMenu58.Id = "adxRibbonMenu_49101f5cdac04b39827ae0fe82e706c8"
        Me.AdxRibbonMenu58.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu58.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton202
        '
        resources.ApplyResources(Me.AdxRibbonButton202, "AdxRibbonButton202")
        Me.AdxRibbonButton202.Id = "adxRibbonButton_24e6cdfe915b4be49d83853f6e1aa996"
        Me.AdxRibbonButton202.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton202.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton203
        '
        resources.ApplyResources(Me.AdxRibbonButton203, "AdxRibbonButton203")
        Me.AdxRibbonButton203.Id = "adxRibbonButton_599441bb755648e7a16776cea3a456a0"
        Me.AdxRibbonButton203.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton203.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonSplitButton25
        '
        resources.ApplyResources(Me.AdxRibbonSplitButton25, "AdxRibbonSplitButton25")
        Me.AdxRibbonSplitButton25.Controls.Add(Me.AdxRibbonMenu24)
        Me.AdxRibbonSplitButton25.Id = "adxRibbonSplitButton_26ef00bb253043b7be06b85c1e9160fc"
        Me.AdxRibbonSplitButton25.Image = 19
        Me.AdxRibbonSplitButton25.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton25.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonSplitButton25.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonSplitButton25.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        '
        'AdxRibbonMenu24
        '
        resources.ApplyResources(Me.AdxRibbonMenu24, "AdxRibbonMenu24")
        Me.AdxRibbonMenu24.Controls.Add(Me.AdxRibbonSplitButton29)
        Me.AdxRibbonMenu24.Controls.Add(Me.AdxRibbonSplitButton49)
        Me.AdxRibbonMenu24.Controls.Add(Me.AdxRibbonSplitButton50)
        Me.AdxRibbonMenu24.Controls.Add(Me.AdxRibbonSplitButton51)
        Me.AdxRibbonMenu24.Id = "adxRibbonMenu_abe1fc44777c40a9b5b57f71622a0a2b"
        Me.AdxRibbonMenu24.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu24.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonSplitButton29
        '
        resources.ApplyResources(Me.AdxRibbonSplitButton29, "AdxRibbonSplitButton29")
        Me.AdxRibbonSplitButton29.Controls.Add(Me.AdxRibbonMenu25)
        Me.AdxRibbonSplitButton29.Id = "adxRibbonSplitButton_f779e4fa286049ab9fd1008cf80091bf"
        Me.AdxRibbonSplitButton29.Image = 4
        Me.AdxRibbonSplitButton29.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton29.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton29.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonSplitButton29.Visible = False
        '
        'AdxRibbonMenu25
        '
        resources.ApplyResources(Me.AdxRibbonMenu25, "AdxRibbonMenu25")
        Me.AdxRibbonMenu25.Controls.Add(Me.AdxRibbonButton46)
        Me.AdxRibbonMenu25.Controls.Add(Me.AdxRibbonButton47)
        Me.AdxRibbonMenu25.Controls.Add(Me.AdxRibbonButton48)
        Me.AdxRibbonMenu25.Controls.Add(Me.AdxRibbonButton77)
        Me.AdxRibbonMenu25.Id = "adxRibbonMenu_5f2ce720c090427d9f2f6748269bfea9"
        Me.AdxRibbonMenu25.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu25.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton46
        '
        resources.ApplyResources(Me.AdxRibbonButton46, "AdxRibbonButton46")
        Me.AdxRibbonButton46.Id = "adxRibbonButton_f648872fb61d451c8379ff723671c53e"
        Me.AdxRibbonButton46.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton46.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton47
        '
        resources.ApplyResources(Me.AdxRibbonButton47, "AdxRibbonButton47")
        Me.AdxRibbonButton47.Id = "adxRibbonButton_10b75b18613044e28bfcbdd8bc42ebc4"
        Me.AdxRibbonButton47.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton47.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton48
        '
        resources.ApplyResources(Me.AdxRibbonButton48, "AdxRibbonButton48")
        Me.AdxRibbonButton48.Id = "adxRibbonButton_a3e1f6a8fe5040ada59134942bb83b1d"
        Me.AdxRibbonButton48.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton48.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton77
        '
        resources.ApplyResources(Me.AdxRibbonButton77, "AdxRibbonButton77")
        Me.AdxRibbonButton77.Id = "adxRibbonButton_9b69c380ce6449248a2ffbb647540dcd"
        Me.AdxRibbonButton77.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton77.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonSplitButton49
        '
        resources.ApplyResources(Me.AdxRibbonSplitButton49, "AdxRibbonSplitButton49")
        Me.AdxRibbonSplitButton49.Controls.Add(Me.AdxRibbonMenu26)
        Me.AdxRibbonSplitButton49.Id = "adxRibbonSplitButton_f1dfaa683e204d10956610ea0762bcd6"
        Me.AdxRibbonSplitButton49.Image = 6
        Me.AdxRibbonSplitButton49.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton49.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton49.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonMenu26
        '
        resources.ApplyResources(Me.AdxRibbonMenu26, "AdxRibbonMenu26")
        Me.AdxRibbonMenu26.Controls.Add(Me.AdxRibbonButton163)
        Me.AdxRibbonMenu26.Controls.Add(Me.AdxRibbonButton164)
        Me.AdxRibbonMenu26.Controls.Add(Me.AdxRibbonButton165)
        Me.AdxRibbonMenu26.Controls.Add(Me.AdxRibbonButton166)
        Me.AdxRibbonMenu26.Controls.Add(Me.AdxRibbonButton167)
        Me.AdxRibbonMenu26.Controls.Add(Me.AdxRibbonButton168)
        Me.AdxRibbonMenu26.Controls.Add(Me.AdxRibbonButton169)
        Me.AdxRibbonMenu26.Id = "adxRibbonMenu_38d3397b1ba9441e947fb2afd4f4b928"
        Me.AdxRibbonMenu26.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu26.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton163
        '
        resources.ApplyResources(Me.AdxRibbonButton163, "AdxRibbonButton163")
        Me.AdxRibbonButton163.Id = "adxRibbonButton_2c0ab630a53b4be49adbf843180c1e28"
        Me.AdxRibbonButton163.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton163.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton164
        '
        resources.ApplyResources(Me.AdxRibbonButton164, "AdxRibbonButton164")
        Me.AdxRibbonButton164.Id = "adxRibbonButton_1bb9554d830644b781bf719290de7104"
        Me.AdxRibbonButton164.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton164.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton165
        '
        resources.ApplyResources(Me.AdxRibbonButton165, "AdxRibbonButton165")
        Me.AdxRibbonButton165.Id = "adxRibbonButton_bbc1a5a901524d69ae08d279af41b51e"
        Me.AdxRibbonButton165.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton165.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton166
        '
        resources.ApplyResources(Me.AdxRibbonButton166, "AdxRibbonButton166")
        Me.AdxRibbonButton166.Id = "adxRibbonButton_e20775ad3c6a454d9c552659411131ab"
        Me.AdxRibbonButton166.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton166.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton167
        '
        resources.ApplyResources(Me.AdxRibbonButton167, "AdxRibbonButton167")
        Me.AdxRibbonButton167.Id = "adxRibbonButton_feb0f9a0f2c54789a0faf8c16e9a6c21"
        Me.AdxRibbonButton167.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton167.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton168
        '
        resources.ApplyResources(Me.AdxRibbonButton168, "AdxRibbonButton168")
        Me.AdxRibbonButton168.Id = "adxRibbonButton_8e90303e115b4f938289259814b56913"
        Me.AdxRibbonButton168.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton168.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton169
        '
        resources.ApplyResources(Me.AdxRibbonButton169, "AdxRibbonButton169")
        Me.AdxRibbonButton169.Id = "adxRibbonButton_670bff3f63ad42e79b3e9abf5577da7d"
        Me.AdxRibbonButton169.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton169.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonSplitButton50
        '
        resources.ApplyResources(Me.AdxRibbonSplitButton50, "AdxRibbonSplitButton50")
        Me.AdxRibbonSplitButton50.Controls.Add(Me.AdxRibbonMenu27)
        Me.AdxRibbonSplitButton50.Id = "adxRibbonSplitButton_1e7f5f2b60c74a34b2c0e071a567b7d3"
        Me.AdxRibbonSplitButton50.Image = 5
        Me.AdxRibbonSplitButton50.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton50.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton50.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonMenu27
        '
        resources.ApplyResources(Me.AdxRibbonMenu27, "AdxRibbonMenu27")
        Me.AdxRibbonMenu27.Controls.Add(Me.AdxRibbonButton173)
        Me.AdxRibbonMenu27.Controls.Add(Me.AdxRibbonButton174)
        Me.AdxRibbonMenu27.Controls.Add(Me.AdxRibbonButton175)
        Me.AdxRibbonMenu27.Id = "adxRibbonMenu_6e2fff4d9b854687b87610dbb6f03ca3"
        Me.AdxRibbonMenu27.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu27.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton173
        '
        resources.ApplyResources(Me.AdxRibbonButton173, "AdxRibbonButton173")
        Me.AdxRibbonButton173.Id = "adxRibbonButton_32c4211c54fc424d85ce88f8b4c3d9f2"
        Me.AdxRibbonButton173.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton173.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton174
        '
        resources.ApplyResources(Me.AdxRibbonButton174, "AdxRibbonButton174")
        Me.AdxRibbonButton174.Id = "adxRibbonButton_2ad6a5b353954faebb9b98961f7575e1"
        Me.AdxRibbonButton174.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton174.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton175
        '
        resources.ApplyResources(Me.AdxRibbonButton175, "AdxRibbonButton175")
        Me.AdxRibbonButton175.Id = "adxRibbonButton_c2c180a8b74047f589055359750feb8c"
        Me.AdxRibbonButton175.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton175.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonSplitButton51
        '
        resources.ApplyResources(Me.AdxRibbonSplitButton51, "AdxRibbonSplitButton51")
        Me.AdxRibbonSplitButton51.Controls.Add(Me.AdxRibbonMenu31)
        Me.AdxRibbonSplitButton51.Id = "adxRibbonSplitButton_bdf5d1618d9f4a6b872f1e386c8cce98"
        Me.AdxRibbonSplitButton51.Image = 1
        Me.AdxRibbonSplitButton51.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton51.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton51.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonSplitButton51.Visible = False
        '
        'AdxRibbonMenu31
        '
        resources.ApplyResources(Me.AdxRibbonMenu31, "AdxRibbonMenu31")
        Me.AdxRibbonMenu31.Controls.Add(Me.AdxRibbonButton45)
        Me.AdxRibbonMenu31.Id = "adxRibbonMenu_bcee38c7cafd4d578650f1411a477d1a"
        Me.AdxRibbonMenu31.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu31.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton45
        '
        resources.ApplyResources(Me.AdxRibbonButton45, "AdxRibbonButton45")
        Me.AdxRibbonButton45.Id = "adxRibbonButton_abf20ef7e2ed4c02813417ddf373048a"
        Me.AdxRibbonButton45.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton45.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonSplitButton52
        '
        resources.ApplyResources(Me.AdxRibbonSplitButton52, "AdxRibbonSplitButton52")
        Me.AdxRibbonSplitButton52.Controls.Add(Me.AdxRibbonMenu52)
        Me.AdxRibbonSplitButton52.Id = "adxRibbonSplitButton_cfc2aeb1143e423a85d72c89fbdd2fbd"
        Me.AdxRibbonSplitButton52.Image = 23
        Me.AdxRibbonSplitButton52.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton52.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonSplitButton52.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonSplitButton52.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        '
        'AdxRibbonMenu52
        '
        resources.ApplyResources(Me.AdxRibbonMenu52, "AdxRibbonMenu52")
        Me.AdxRibbonMenu52.Controls.Add(Me.AdxRibbonButton183)
        Me.AdxRibbonMenu52.Controls.Add(Me.AdxRibbonButton184)
        Me.AdxRibbonMenu52.Controls.Add(Me.AdxRibbonButton185)
        Me.AdxRibbonMenu52.Controls.Add(Me.AdxRibbonButton186)
        Me.AdxRibbonMenu52.Controls.Add(Me.AdxRibbonButton187)
        Me.AdxRibbonMenu52.Controls.Add(Me.AdxRibbonButton188)
        Me.AdxRibbonMenu52.Id = "adxRibbonMenu_e276e9fd7d34454181a98cd7b38180a6"
        Me.AdxRibbonMenu52.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu52.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton183
        '
        resources.ApplyResources(Me.AdxRibbonButton183, "AdxRibbonButton183")
        Me.AdxRibbonButton183.Id = "adxRibbonButton_58c84d8acf4044f6973279fc4ae3ce9d"
        Me.AdxRibbonButton183.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton183.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonButton183.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        '
        'AdxRibbonButton184
        '
        resources.ApplyResources(Me.AdxRibbonButton184, "AdxRibbonButton184")
        Me.AdxRibbonButton184.Id = "adxRibbonButton_8d3327dfab2a4cc7998a1b81610ad050"
        Me.AdxRibbonButton184.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton184.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton185
        '
        resources.ApplyResources(Me.AdxRibbonButton185, "AdxRibbonButton185")
        Me.AdxRibbonButton185.Id = "adxRibbonButton_29176060026e44418ea5da5a8fb69e4a"
        Me.AdxRibbonButton185.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton185.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton186
        '
        resources.ApplyResources(Me.AdxRibbonButton186, "AdxRibbonButton186")
        Me.AdxRibbonButton186.Id = "adxRibbonButton_38a82dbf41bd4415a4227e3e798878e2"
        Me.AdxRibbonButton186.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton186.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonButton186.Visible = False
        '
        'AdxRibbonButton187
        '
        resources.ApplyResources(Me.AdxRibbonButton187, "AdxRibbonButton187")
        Me.AdxRibbonButton187.Id = "adxRibbonButton_dc7b208576c34de6a2e8032bb1199c12"
        Me.AdxRibbonButton187.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton187.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton188
        '
        resources.ApplyResources(Me.AdxRibbonButton188, "AdxRibbonButton188")
        Me.AdxRibbonButton188.Id = "adxRibbonButton_f80e62b7434840f1bc7cad52b4bba909"
        Me.AdxRibbonButton188.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton188.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonSplitButton5
        '
        resources.ApplyResources(Me.AdxRibbonSplitButton5, "AdxRibbonSplitButton5")
        Me.AdxRibbonSplitButton5.Controls.Add(Me.AdxRibbonMenu4)
        Me.AdxRibbonSplitButton5.Id = "adxRibbonSplitButton_caef07d2c09b414cbe72783f2dd773f1"
        Me.AdxRibbonSplitButton5.Image = 16
        Me.AdxRibbonSplitButton5.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton5.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonSplitButton5.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonSplitButton5.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        '
        'AdxRibbonMenu4
        '
        resources.ApplyResources(Me.AdxRibbonMenu4, "AdxRibbonMenu4")
        Me.AdxRibbonMenu4.Controls.Add(Me.AdxRibbonButton108)
        Me.AdxRibbonMenu4.Controls.Add(Me.AdxRibbonButton206)
        Me.AdxRibbonMenu4.Controls.Add(Me.AdxRibbonMenuSeparator7)
        Me.AdxRibbonMenu4.Controls.Add(Me.AdxRibbonButton123)
        Me.AdxRibbonMenu4.Controls.Add(Me.AdxRibbonButton124)
        Me.AdxRibbonMenu4.Controls.Add(Me.AdxRibbonButton125)
        Me.AdxRibbonMenu4.Controls.Add(Me.AdxRibbonButton171)
        Me.AdxRibbonMenu4.Controls.Add(Me.AdxRibbonButton172)
        Me.AdxRibbonMenu4.Id = "adxRibbonMenu_0d51400674ba477b998ed1911fee8726"
        Me.AdxRibbonMenu4.Image = 16
        Me.AdxRibbonMenu4.ImageList = Me.ImageList3
        Me.AdxRibbonMenu4.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu4.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton108
        '
        resources.ApplyResources(Me.AdxRibbonButton108, "AdxRibbonButton108")
        Me.AdxRibbonButton108.Id = "adxRibbonButton_4e2b69fad3e54adcbcbe11672b06551a"
        Me.AdxRibbonButton108.Image = 12
        Me.AdxRibbonButton108.ImageList = Me.ImageList3
        Me.AdxRibbonButton108.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonButton108.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonButton108.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        '
        'AdxRibbonButton206
        '
        resources.ApplyResources(Me.AdxRibbonButton206, "AdxRibbonButton206")
        Me.AdxRibbonButton206.Id = "adxRibbonButton_b563de996f2f4990a34865312fbba804"
        Me.AdxRibbonButton206.Image = 42
        Me.AdxRibbonButton206.ImageList = Me.ImageList3
        Me.AdxRibbonButton206.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton206.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonMenuSeparator7
        '
        resources.ApplyResources(Me.AdxRibbonMenuSeparator7, "AdxRibbonMenuSeparator7")
        Me.AdxRibbonMenuSeparator7.Id = "adxRibbonMenuSeparator_e6f2cbe06e124eeaaf727c2e721f3bfe"
        Me.AdxRibbonMenuSeparator7.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton123
        '
        resources.ApplyResources(Me.AdxRibbonButton123, "AdxRibbonButton123")
        Me.AdxRibbonButton123.Id = "adxRibbonButton_f0e7a5ba290f42d3baeb75d0e459b359"
        Me.AdxRibbonButton123.Image = 16
        Me.AdxRibbonButton123.ImageList = Me.ImageList3
        Me.AdxRibbonButton123.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton123.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonButton123.Visible = False
        '
        'AdxRibbonButton124
        '
        resources.ApplyResources(Me.AdxRibbonButton124, "AdxRibbonButton124")
        Me.AdxRibbonButton124.Id = "adxRibbonButton_4c9e06df05a943dca4912822fa11339d"
        Me.AdxRibbonButton124.Image = 25
        Me.AdxRibbonButton124.ImageList = Me.ImageList1
        Me.AdxRibbonButton124.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton124.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton125
        '
        resources.ApplyResources(Me.AdxRibbonButton125, "AdxRibbonButton125")
        Me.AdxRibbonButton125.Id = "adxRibbonButton_0bd08075a28b4033a5dc79e1cfe57f4a"
        Me.AdxRibbonButton125.Image = 25
        Me.AdxRibbonButton125.ImageList = Me.ImageList1
        Me.AdxRibbonButton125.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton125.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton171
        '
        resources.ApplyResources(Me.AdxRibbonButton171, "AdxRibbonButton171")
        Me.AdxRibbonButton171.Id = "adxRibbonButton_305a3a84e0204eaca316341d93d9cbd9"
        Me.AdxRibbonButton171.Image = 27
        Me.AdxRibbonButton171.ImageList = Me.ImageList1
        Me.AdxRibbonButton171.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton171.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton172
        '
        resources.ApplyResources(Me.AdxRibbonButton172, "AdxRibbonButton172")
        Me.AdxRibbonButton172.Id = "adxRibbonButton_f9b3597e194c4d318065c62c983ad622"
        Me.AdxRibbonButton172.Image = 28
        Me.AdxRibbonButton172.ImageList = Me.ImageList1
        Me.AdxRibbonButton172.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton172.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonGroup15
        '
        Me.AdxRibbonGroup15.AutoScale = True
        resources.ApplyResources(Me.AdxRibbonGroup15, "AdxRibbonGroup15")
        Me.AdxRibbonGroup15.CenterVertically = True
        Me.AdxRibbonGroup15.Controls.Add(Me.AdxRibbonBox4)
        Me.AdxRibbonGroup15.Id = "adxRibbonGroup_f0e0dabbc7d6410bb263bd34f2483313"
        Me.AdxRibbonGroup15.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonGroup15.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonGroup15.Visible = False
        '
        'AdxRibbonBox4
        '
        Me.AdxRibbonBox4.BoxStyle = AddinExpress.MSO.ADXRibbonXBoxStyle.Horizontal
        Me.AdxRibbonBox4.Controls.Add(Me.AdxRibbonLabel2)
        Me.AdxRibbonBox4.Controls.Add(Me.AdxRibbonDropDown1)
        Me.AdxRibbonBox4.Id = "adxRibbonBox_8dd652e4f5fb4fe08245638c172d324a"
        Me.AdxRibbonBox4.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonLabel2
        '
        resources.ApplyResources(Me.AdxRibbonLabel2, "AdxRibbonLabel2")
        Me.AdxRibbonLabel2.Id = "adxRibbonLabel_5f1af8977bf1449eb2b08e19159d81fd"
        Me.AdxRibbonLabel2.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonDropDown1
        '
        resources.ApplyResources(Me.AdxRibbonDropDown1, "AdxRibbonDropDown1")
        Me.AdxRibbonDropDown1.Id = "adxRibbonDropDown_f32d95d355af47448d36c6cfaf1d935c"
        Me.AdxRibbonDropDown1.Image = 41
        Me.AdxRibbonDropDown1.ImageList = Me.ImageList3
        Me.AdxRibbonDropDown1.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonDropDown1.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonGroup1
        '
        resources.ApplyResources(Me.AdxRibbonGroup1, "AdxRibbonGroup1")
        Me.AdxRibbonGroup1.Controls.Add(Me.AdxRibbonBox9)
        Me.AdxRibbonGroup1.Id = "adxRibbonGroup_a08411325b9c46b1a085f83c9237fc38"
        Me.AdxRibbonGroup1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonGroup1.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonBox9
        '
        Me.AdxRibbonBox9.Controls.Add(Me.AdxRibbonButton51)
        Me.AdxRibbonBox9.Controls.Add(Me.AdxRibbonSplitButton30)
        Me.AdxRibbonBox9.Controls.Add(Me.AdxRibbonButton181)
        Me.AdxRibbonBox9.Controls.Add(Me.AdxRibbonSplitButton4)
        Me.AdxRibbonBox9.Id = "adxRibbonBox_2e16c1cb2f2d41cdadda7df7360fa1ac"
        Me.AdxRibbonBox9.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton51
        '
        resources.ApplyResources(Me.AdxRibbonButton51, "AdxRibbonButton51")
        Me.AdxRibbonButton51.Id = "adxRibbonButton_f4821a57862b48bea9e8356e077b7981"
        Me.AdxRibbonButton51.Image = 46
        Me.AdxRibbonButton51.ImageList = Me.ImageList3
        Me.AdxRibbonButton51.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonButton51.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonButton51.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        Me.AdxRibbonButton51.ToggleButton = True
        '
        'AdxRibbonSplitButton30
        '
        resources.ApplyResources(Me.AdxRibbonSplitButton30, "AdxRibbonSplitButton30")
        Me.AdxRibbonSplitButton30.Controls.Add(Me.AdxRibbonMenu32)
        Me.AdxRibbonSplitButton30.Id = "adxRibbonSplitButton_c4b6b98d37e44af8b4eb3c256233a250"
        Me.AdxRibbonSplitButton30.Image = 1
        Me.AdxRibbonSplitButton30.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton30.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton30.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonSplitButton30.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        Me.AdxRibbonSplitButton30.Visible = False
        '
        'AdxRibbonMenu32
        '
        resources.ApplyResources(Me.AdxRibbonMenu32, "AdxRibbonMenu32")
        Me.AdxRibbonMenu32.Controls.Add(Me.AdxRibbonButton86)
        Me.AdxRibbonMenu32.Controls.Add(Me.AdxRibbonButton87)
        Me.AdxRibbonMenu32.Controls.Add(Me.AdxRibbonButton88)
        Me.AdxRibbonMenu32.Id = "adxRibbonMenu_0ec25fbac8d146fe82acff111eaab678"
        Me.AdxRibbonMenu32.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu32.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton86
        '
        resources.ApplyResources(Me.AdxRibbonButton86, "AdxRibbonButton86")
        Me.AdxRibbonButton86.Id = "adxRibbonButton_408b561d50e44263836df54b958d4cf5"
        Me.AdxRibbonButton86.Image = 4
        Me.AdxRibbonButton86.ImageList = Me.ImageList3
        Me.AdxRibbonButton86.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton86.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton87
        '
        resources.ApplyResources(Me.AdxRibbonButton87, "AdxRibbonButton87")
        Me.AdxRibbonButton87.Id = "adxRibbonButton_29934239cb434954b4da4ec6a42377e7"
        Me.AdxRibbonButton87.Image = 3
        Me.AdxRibbonButton87.ImageList = Me.ImageList3
        Me.AdxRibbonButton87.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton87.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton88
        '
        resources.ApplyResources(Me.AdxRibbonButton88, "AdxRibbonButton88")
        Me.AdxRibbonButton88.Id = "adxRibbonButton_76ee0378ab4042b08c3cf38a3d66c030"
        Me.AdxRibbonButton88.Image = 5
        Me.AdxRibbonButton88.ImageList = Me.ImageList3
        Me.AdxRibbonButton88.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton88.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton181
        '
        resources.ApplyResources(Me.AdxRibbonButton181, "AdxRibbonButton181")
        Me.AdxRibbonButton181.Id = "adxRibbonButton_c51134726f5e4244bc5cd809be9a407b"
        Me.AdxRibbonButton181.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton181.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonButton181.Visible = False
        '
        'AdxRibbonSplitButton4
        '
        resources.ApplyResources(Me.AdxRibbonSplitButton4, "AdxRibbonSplitButton4")
        Me.AdxRibbonSplitButton4.Controls.Add(Me.AdxRibbonMenu3)
        Me.AdxRibbonSplitButton4.Id = "adxRibbonSplitButton_115eb7013b3a46fc9ad44f019e7b0570"
        Me.AdxRibbonSplitButton4.Image = 9
        Me.AdxRibbonSplitButton4.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton4.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonSplitButton4.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonSplitButton4.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        '
        'AdxRibbonMenu3
        '
        resources.ApplyResources(Me.AdxRibbonMenu3, "AdxRibbonMenu3")
        Me.AdxRibbonMenu3.Controls.Add(Me.AdxRibbonButton191)
        Me.AdxRibbonMenu3.Controls.Add(Me.AdxRibbonButton192)
        Me.AdxRibbonMenu3.Id = "adxRibbonMenu_2677952da9974dd0a6c33fdca572ee0b"
        Me.AdxRibbonMenu3.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu3.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton191
        '
        resources.ApplyResources(Me.AdxRibbonButton191, "AdxRibbonButton191")
        Me.AdxRibbonButton191.Id = "adxRibbonButton_794a89769f88455d8663c59c30a4a964"
        Me.AdxRibbonButton191.Image = 24
        Me.AdxRibbonButton191.ImageList = Me.ImageList1
        Me.AdxRibbonButton191.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton191.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton192
        '
        resources.ApplyResources(Me.AdxRibbonButton192, "AdxRibbonButton192")
        Me.AdxRibbonButton192.Id = "adxRibbonButton_3ae5f8d227a94aca8477ab22929d8f10"
        Me.AdxRibbonButton192.Image = 1
        Me.AdxRibbonButton192.ImageList = Me.ImageList1
        Me.AdxRibbonButton192.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton192.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonGroup2
        '
        resources.ApplyResources(Me.AdxRibbonGroup2, "AdxRibbonGroup2")
        Me.AdxRibbonGroup2.CenterVertically = True
        Me.AdxRibbonGroup2.Controls.Add(Me.AdxRibbonBox10)
        Me.AdxRibbonGroup2.Controls.Add(Me.AdxRibbonBox11)
        Me.AdxRibbonGroup2.Controls.Add(Me.AdxRibbonBox8)
        Me.AdxRibbonGroup2.Controls.Add(Me.AdxRibbonBox12)
        Me.AdxRibbonGroup2.Id = "adxRibbonGroup_ecdb6e137b854149bb90d49aad34e409"
        Me.AdxRibbonGroup2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonGroup2.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonBox10
        '
        Me.AdxRibbonBox10.BoxStyle = AddinExpress.MSO.ADXRibbonXBoxStyle.Horizontal
        Me.AdxRibbonBox10.Controls.Add(Me.AdxRibbonBox14)
        Me.AdxRibbonBox10.Controls.Add(Me.AdxRibbonButton182)
        Me.AdxRibbonBox10.Controls.Add(Me.AdxRibbonSplitButton1)
        Me.AdxRibbonBox10.Controls.Add(Me.AdxRibbonSplitButton55)
        Me.AdxRibbonBox10.Id = "adxRibbonBox_8c5e0303802449698257dc9cfa3c8ead"
        Me.AdxRibbonBox10.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonBox14
        '
        Me.AdxRibbonBox14.BoxStyle = AddinExpress.MSO.ADXRibbonXBoxStyle.Horizontal
        Me.AdxRibbonBox14.Controls.Add(Me.AdxRibbonButton120)
        Me.AdxRibbonBox14.Controls.Add(Me.AdxRibbonEditBox4)
        Me.AdxRibbonBox14.Controls.Add(Me.AdxRibbonButton1)
        Me.AdxRibbonBox14.Id = "adxRibbonBox_ef745f0be8114348a0a34c2437ccc37d"
        Me.AdxRibbonBox14.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton120
        '
        resources.ApplyResources(Me.AdxRibbonButton120, "AdxRibbonButton120")
        Me.AdxRibbonButton120.Id = "adxRibbonButton_5513fa61854347cbbe3e90f0797e1022"
        Me.AdxRibbonButton120.Image = 1
        Me.AdxRibbonButton120.ImageList = Me.ImageList1
        Me.AdxRibbonButton120.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton120.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonEditBox4
        '
        Me.AdxRibbonEditBox4.Id = "adxRibbonEditBox_c22a9a30e61c41b6b5b3f834576f6608"
        Me.AdxRibbonEditBox4.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonEditBox4.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonEditBox4.ShowCaption = False
        resources.ApplyResources(Me.AdxRibbonEditBox4, "AdxRibbonEditBox4")
        '
        'AdxRibbonButton1
        '
        resources.ApplyResources(Me.AdxRibbonButton1, "AdxRibbonButton1")
        Me.AdxRibbonButton1.Id = "adxRibbonButton_eb824e93a97d447499ad0074e781e8ed"
        Me.AdxRibbonButton1.Image = 2
        Me.AdxRibbonButton1.ImageList = Me.ImageList3
        Me.AdxRibbonButton1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton1.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton182
        '
        resources.ApplyResources(Me.AdxRibbonButton182, "AdxRibbonButton182")
        Me.AdxRibbonButton182.Id = "adxRibbonButton_3910b335f410437797c78ee3e11b588f"
        Me.AdxRibbonButton182.Image = 23
        Me.AdxRibbonButton182.ImageList = Me.ImageList3
        Me.AdxRibbonButton182.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton182.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonButton182.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        '
        'AdxRibbonSplitButton1
        '
        resources.ApplyResources(Me.AdxRibbonSplitButton1, "AdxRibbonSplitButton1")
        Me.AdxRibbonSplitButton1.Controls.Add(Me.AdxRibbonMenu40)
        Me.AdxRibbonSplitButton1.Id = "adxRibbonSplitButton_047ab396ecba431981be7e8a55ad25b0"
        Me.AdxRibbonSplitButton1.Image = 6
        Me.AdxRibbonSplitButton1.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton1.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonSplitButton1.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        '
        'AdxRibbonMenu40
        '
        resources.ApplyResources(Me.AdxRibbonMenu40, "AdxRibbonMenu40")
        Me.AdxRibbonMenu40.Controls.Add(Me.AdxRibbonButton2)
        Me.AdxRibbonMenu40.Controls.Add(Me.AdxRibbonButton3)
        Me.AdxRibbonMenu40.Controls.Add(Me.AdxRibbonButton4)
        Me.AdxRibbonMenu40.Controls.Add(Me.AdxRibbonButton5)
        Me.AdxRibbonMenu40.Controls.Add(Me.AdxRibbonButton6)
        Me.AdxRibbonMenu40.Controls.Add(Me.AdxRibbonButton89)
        Me.AdxRibbonMenu40.Controls.Add(Me.AdxRibbonButton90)
        Me.AdxRibbonMenu40.Controls.Add(Me.AdxRibbonButton91)
        Me.AdxRibbonMenu40.Controls.Add(Me.AdxRibbonButton92)
        Me.AdxRibbonMenu40.Controls.Add(Me.AdxRibbonButton93)
        Me.AdxRibbonMenu40.Id = "adxRibbonMenu_a102283cd0be4f0b861b6009a3a0436a"
        Me.AdxRibbonMenu40.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu40.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton2
        '
        resources.ApplyResources(Me.AdxRibbonButton2, "AdxRibbonButton2")
        Me.AdxRibbonButton2.Id = "adxRibbonButton_486cab36cde94b7a946bdc251bb73a60"
        Me.AdxRibbonButton2.Image = 1
        Me.AdxRibbonButton2.ImageList = Me.ImageList1
        Me.AdxRibbonButton2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton2.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton3
        '
        resources.ApplyResources(Me.AdxRibbonButton3, "AdxRibbonButton3")
        Me.AdxRibbonButton3.Id = "adxRibbonButton_e2aab1623b7b454e87cfa08194a62f20"
        Me.AdxRibbonButton3.Image = 12
        Me.AdxRibbonButton3.ImageList = Me.ImageList1
        Me.AdxRibbonButton3.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton3.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton4
        '
        resources.ApplyResources(Me.AdxRibbonButton4, "AdxRibbonButton4")
        Me.AdxRibbonButton4.Id = "adxRibbonButton_37cc386c802842729b544d27636cc972"
        Me.AdxRibbonButton4.Image = 10
        Me.AdxRibbonButton4.ImageList = Me.ImageList1
        Me.AdxRibbonButton4.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton4.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton5
        '
        resources.ApplyResources(Me.AdxRibbonButton5, "AdxRibbonButton5")
        Me.AdxRibbonButton5.Id = "adxRibbonButton_23e8c370358644c5b882c162bd190dba"
        Me.AdxRibbonButton5.Image = 8
        Me.AdxRibbonButton5.ImageList = Me.ImageList1
        Me.AdxRibbonButton5.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton5.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton6
        '
        resources.ApplyResources(Me.AdxRibbonButton6, "AdxRibbonButton6")
        Me.AdxRibbonButton6.Id = "adxRibbonButton_df8a7f1f17b24e1e94c5bd31ad265822"
        Me.AdxRibbonButton6.Image = 0
        Me.AdxRibbonButton6.ImageList = Me.ImageList1
        Me.AdxRibbonButton6.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton6.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton89
        '
        resources.ApplyResources(Me.AdxRibbonButton89, "AdxRibbonButton89")
        Me.AdxRibbonButton89.Id = "adxRibbonButton_a0b9a38f4cc149bfaa55533982beb14f"
        Me.AdxRibbonButton89.Image = 11
        Me.AdxRibbonButton89.ImageList = Me.ImageList1
        Me.AdxRibbonButton89.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton89.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton90
        '
        resources.ApplyResources(Me.AdxRibbonButton90, "AdxRibbonButton90")
        Me.AdxRibbonButton90.Id = "adxRibbonButton_5ffd96f1718744c2a16fa00a14c37b5d"
        Me.AdxRibbonButton90.Image = 2
        Me.AdxRibbonButton90.ImageList = Me.ImageList1
        Me.AdxRibbonButton90.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton90.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton91
        '
        resources.ApplyResources(Me.AdxRibbonButton91, "AdxRibbonButton91")
        Me.AdxRibbonButton91.Id = "adxRibbonButton_2d42c8e1bee24cb9a3a9c601b9ce787e"
        Me.AdxRibbonButton91.Image = 6
        Me.AdxRibbonButton91.ImageList = Me.ImageList1
        Me.AdxRibbonButton91.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton91.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton92
        '
        resources.ApplyResources(Me.AdxRibbonButton92, "AdxRibbonButton92")
        Me.AdxRibbonButton92.Id = "adxRibbonButton_a89652b3e8364efb88ad1a2df080fe69"
        Me.AdxRibbonButton92.Image = 5
        Me.AdxRibbonButton92.ImageList = Me.ImageList1
        Me.AdxRibbonButton92.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton92.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton93
        '
        resources.ApplyResources(Me.AdxRibbonButton93, "AdxRibbonButton93")
        Me.AdxRibbonButton93.Id = "adxRibbonButton_a7f2523143814a74873b8ba4dd118434"
        Me.AdxRibbonButton93.Image = 13
        Me.AdxRibbonButton93.ImageList = Me.ImageList1
        Me.AdxRibbonButton93.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton93.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonButton93.Visible = False
        '
        'AdxRibbonSplitButton55
        '
        resources.ApplyResources(Me.AdxRibbonSplitButton55, "AdxRibbonSplitButton55")
        Me.AdxRibbonSplitButton55.Controls.Add(Me.AdxRibbonMenu56)
        Me.AdxRibbonSplitButton55.Id = "adxRibbonSplitButton_94197ce940d746aea4afd6225ccf6cd7"
        Me.AdxRibbonSplitButton55.Image = 29
        Me.AdxRibbonSplitButton55.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton55.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton55.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonSplitButton55.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        '
        'AdxRibbonMenu56
        '
        resources.ApplyResources(Me.AdxRibbonMenu56, "AdxRibbonMenu56")
        Me.AdxRibbonMenu56.Controls.Add(Me.AdxRibbonButton196)
        Me.AdxRibbonMenu56.Controls.Add(Me.AdxRibbonButton197)
        Me.AdxRibbonMenu56.Id = "adxRibbonMenu_b3041454cf2e43edba591f453786614d"
        Me.AdxRibbonMenu56.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu56.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton196
        '
        resources.ApplyResources(Me.AdxRibbonButton196, "AdxRibbonButton196")
        Me.AdxRibbonButton196.Id = "adxRibbonButton_8cb5126fc6704b42a4331bd806edfdd9"
        Me.AdxRibbonButton196.Image = 33
        Me.AdxRibbonButton196.ImageList = Me.ImageList3
        Me.AdxRibbonButton196.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton196.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton197
        '
        resources.ApplyResources(Me.AdxRibbonButton197, "AdxRibbonButton197")
        Me.AdxRibbonButton197.Id = "adxRibbonButton_251d390e0b964bc6b7ee17e0ee6ff899"
        Me.AdxRibbonButton197.Image = 34
        Me.AdxRibbonButton197.ImageList = Me.ImageList3
        Me.AdxRibbonButton197.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton197.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonBox11
        '
        Me.AdxRibbonBox11.BoxStyle = AddinExpress.MSO.ADXRibbonXBoxStyle.Horizontal
        Me.AdxRibbonBox11.Controls.Add(Me.AdxRibbonSplitButton38)
        Me.AdxRibbonBox11.Id = "adxRibbonBox_c7da103b309b469f891d059717816e66"
        Me.AdxRibbonBox11.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonSplitButton38
        '
        resources.ApplyResources(Me.AdxRibbonSplitButton38, "AdxRibbonSplitButton38")
        Me.AdxRibbonSplitButton38.Controls.Add(Me.AdxRibbonMenu41)
        Me.AdxRibbonSplitButton38.Id = "adxRibbonSplitButton_eac0ec8e56614a3c9b96e46bab3a3dd8"
        Me.AdxRibbonSplitButton38.Image = 27
        Me.AdxRibbonSplitButton38.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton38.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonSplitButton38.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonSplitButton38.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        '
        'AdxRibbonMenu41
        '
        resources.ApplyResources(Me.AdxRibbonMenu41, "AdxRibbonMenu41")
        Me.AdxRibbonMenu41.Controls.Add(Me.AdxRibbonSplitButton43)
        Me.AdxRibbonMenu41.Controls.Add(Me.AdxRibbonSplitButton44)
        Me.AdxRibbonMenu41.Controls.Add(Me.AdxRibbonSplitButton46)
        Me.AdxRibbonMenu41.Id = "adxRibbonMenu_bd57697058ee4a64b2f4ae4cbf759a8e"
        Me.AdxRibbonMenu41.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu41.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonSplitButton43
        '
        resources.ApplyResources(Me.AdxRibbonSplitButton43, "AdxRibbonSplitButton43")
        Me.AdxRibbonSplitButton43.Controls.Add(Me.AdxRibbonMenu46)
        Me.AdxRibbonSplitButton43.Id = "adxRibbonSplitButton_6af0eef82e0149e3aaa8cf635be56280"
        Me.AdxRibbonSplitButton43.Image = 15
        Me.AdxRibbonSplitButton43.ImageList = Me.ImageList1
        Me.AdxRibbonSplitButton43.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton43.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonMenu46
        '
        resources.ApplyResources(Me.AdxRibbonMenu46, "AdxRibbonMenu46")
        Me.AdxRibbonMenu46.Controls.Add(Me.AdxRibbonButton7)
        Me.AdxRibbonMenu46.Controls.Add(Me.AdxRibbonButton85)
        Me.AdxRibbonMenu46.Controls.Add(Me.AdxRibbonButton94)
        Me.AdxRibbonMenu46.Controls.Add(Me.AdxRibbonMenuSeparator1)
        Me.AdxRibbonMenu46.Controls.Add(Me.AdxRibbonButton99)
        Me.AdxRibbonMenu46.Id = "adxRibbonMenu_3e65bfa617ad46c99535984f4b1e7996"
        Me.AdxRibbonMenu46.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu46.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton7
        '
        resources.ApplyResources(Me.AdxRibbonButton7, "AdxRibbonButton7")
        Me.AdxRibbonButton7.Id = "adxRibbonButton_62d2a4405a8a48378d1737b2423efedc"
        Me.AdxRibbonButton7.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton7.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton85
        '
        resources.ApplyResources(Me.AdxRibbonButton85, "AdxRibbonButton85")
        Me.AdxRibbonButton85.Id = "adxRibbonButton_ad249ebbf079450291bc7b19b326e504"
        Me.AdxRibbonButton85.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton85.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton94
        '
        resources.ApplyResources(Me.AdxRibbonButton94, "AdxRibbonButton94")
        Me.AdxRibbonButton94.Id = "adxRibbonButton_6887d12a6e9d4cc1ac261bebb78d09ae"
        Me.AdxRibbonButton94.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton94.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonMenuSeparator1
        '
        Me.AdxRibbonMenuSeparator1.Id = "adxRibbonMenuSeparator_ec803ee7e3e542ccbb156f079d7554f0"
        Me.AdxRibbonMenuSeparator1.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton99
        '
        resources.ApplyResources(Me.AdxRibbonButton99, "AdxRibbonButton99")
        Me.AdxRibbonButton99.Id = "adxRibbonButton_2b208c297d6240c280e80770de2d7812"
        Me.AdxRibbonButton99.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton99.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonSplitButton44
        '
        resources.ApplyResources(Me.AdxRibbonSplitButton44, "AdxRibbonSplitButton44")
        Me.AdxRibbonSplitButton44.Controls.Add(Me.AdxRibbonMenu47)
        Me.AdxRibbonSplitButton44.Id = "adxRibbonSplitButton_3d7ca072bb2c44a4a51ec92f5c394444"
        Me.AdxRibbonSplitButton44.Image = 14
        Me.AdxRibbonSplitButton44.ImageList = Me.ImageList1
        Me.AdxRibbonSplitButton44.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton44.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonMenu47
        '
        resources.ApplyResources(Me.AdxRibbonMenu47, "AdxRibbonMenu47")
        Me.AdxRibbonMenu47.Controls.Add(Me.AdxRibbonButton96)
        Me.AdxRibbonMenu47.Controls.Add(Me.AdxRibbonButton95)
        Me.AdxRibbonMenu47.Controls.Add(Me.AdxRibbonButton97)
        Me.AdxRibbonMenu47.Controls.Add(Me.AdxRibbonMenuSeparator2)
        Me.AdxRibbonMenu47.Controls.Add(Me.AdxRibbonButton98)
        Me.AdxRibbonMenu47.Id = "adxRibbonMenu_43decfcbcb3649c3ba0dffece0824209"
        Me.AdxRibbonMenu47.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu47.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton96
        '
        resources.ApplyResources(Me.AdxRibbonButton96, "AdxRibbonButton96")
        Me.AdxRibbonButton96.Id = "adxRibbonButton_f0654c3dbf724fec9bab7507bd19643f"
        Me.AdxRibbonButton96.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton96.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton95
        '
        resources.ApplyResources(Me.AdxRibbonButton95, "AdxRibbonButton95")
        Me.AdxRibbonButton95.Id = "adxRibbonButton_43618da1a8a444c38431d4e2b63872a4"
        Me.AdxRibbonButton95.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton95.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton97
        '
        resources.ApplyResources(Me.AdxRibbonButton97, "AdxRibbonButton97")
        Me.AdxRibbonButton97.Id = "adxRibbonButton_8b6b39daf04c4a048d76a67bc8716cd1"
        Me.AdxRibbonButton97.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton97.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonMenuSeparator2
        '
        Me.AdxRibbonMenuSeparator2.Id = "adxRibbonMenuSeparator_f31e3408daf5441785ffff7a19abf3f7"
        Me.AdxRibbonMenuSeparator2.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton98
        '
        resources.ApplyResources(Me.AdxRibbonButton98, "AdxRibbonButton98")
        Me.AdxRibbonButton98.Id = "adxRibbonButton_e87e91226cad442dba852a9890720d7b"
        Me.AdxRibbonButton98.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton98.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonSplitButton46
        '
        resources.ApplyResources(Me.AdxRibbonSplitButton46, "AdxRibbonSplitButton46")
        Me.AdxRibbonSplitButton46.Controls.Add(Me.AdxRibbonMenu49)
        Me.AdxRibbonSplitButton46.Id = "adxRibbonSplitButton_e18c5b1afbb1469c90ab4d94e4375120"
        Me.AdxRibbonSplitButton46.Image = 17
        Me.AdxRibbonSplitButton46.ImageList = Me.ImageList1
        Me.AdxRibbonSplitButton46.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton46.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonMenu49
        '
        resources.ApplyResources(Me.AdxRibbonMenu49, "AdxRibbonMenu49")
        Me.AdxRibbonMenu49.Controls.Add(Me.AdxRibbonButton101)
        Me.AdxRibbonMenu49.Controls.Add(Me.AdxRibbonButton100)
        Me.AdxRibbonMenu49.Controls.Add(Me.AdxRibbonButton102)
        Me.AdxRibbonMenu49.Controls.Add(Me.AdxRibbonMenuSeparator3)
        Me.AdxRibbonMenu49.Controls.Add(Me.AdxRibbonButton103)
        Me.AdxRibbonMenu49.Id = "adxRibbonMenu_99bd68399a2f45d08d43c890a1563a38"
        Me.AdxRibbonMenu49.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu49.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton101
        '
        resources.ApplyResources(Me.AdxRibbonButton101, "AdxRibbonButton101")
        Me.AdxRibbonButton101.Id = "adxRibbonButton_8a045e0828084420820a7d7b3e4866f3"
        Me.AdxRibbonButton101.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton101.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton100
        '
        resources.ApplyResources(Me.AdxRibbonButton100, "AdxRibbonButton100")
        Me.AdxRibbonButton100.Id = "adxRibbonButton_a33aa2146c394dc8ab9176786bfba172"
        Me.AdxRibbonButton100.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton100.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton102
        '
        resources.ApplyResources(Me.AdxRibbonButton102, "AdxRibbonButton102")
        Me.AdxRibbonButton102.Id = "adxRibbonButton_1e40360cd1a44c46b0f58c0f311ce6b3"
        Me.AdxRibbonButton102.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton102.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonMenuSeparator3
        '
        resources.ApplyResources(Me.AdxRibbonMenuSeparator3, "AdxRibbonMenuSeparator3")
        Me.AdxRibbonMenuSeparator3.Id = "adxRibbonMenuSeparator_4a100e7f63bd4c58a77c5ef8b6d83c09"
        Me.AdxRibbonMenuSeparator3.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonButton103
        '
        resources.ApplyResources(Me.AdxRibbonButton103, "AdxRibbonButton103")
        Me.AdxRibbonButton103.Id = "adxRibbonButton_c5bdfa0b52d146adb83c4131a558169c"
        Me.AdxRibbonButton103.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton103.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonBox8
        '
        Me.AdxRibbonBox8.BoxStyle = AddinExpress.MSO.ADXRibbonXBoxStyle.Horizontal
        Me.AdxRibbonBox8.Controls.Add(Me.AdxRibbonSplitButton37)
        Me.AdxRibbonBox8.Id = "adxRibbonBox_1f85be69c778442fba8eff301f06b915"
        Me.AdxRibbonBox8.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        '
        'AdxRibbonSplitButton37
        '
        resources.ApplyResources(Me.AdxRibbonSplitButton37, "AdxRibbonSplitButton37")
        Me.AdxRibbonSplitButton37.Controls.Add(Me.AdxRibbonMenu39)
        Me.AdxRibbonSplitButton37.Id = "adxRibbonSplitButton_ecf7e39c35c24d3faaa630be2db930bf"
        Me.AdxRibbonSplitButton37.Image = 7
        Me.AdxRibbonSplitButton37.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton37.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton37.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
        Me.AdxRibbonSplitButton37.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        '
        'AdxRibbonMenu39
        '
        resources.ApplyResources(Me.AdxRibbonMenu39, "AdxRibbonMenu39")
        Me.AdxRibbonMenu39.Controls.Add(Me.AdxRibbonCheckBox16)
        Me.AdxRibbonMenu39.Id = "adxRibbonMenu_7557bb4c4a9a4790afead3cbf1795525"
        Me.AdxRibbonMenu39.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu39.Ribbons = AddinExpress.MSO.ADXRibbons.msrPowerPointPresentation
    End Sub

#End Region
End Class
