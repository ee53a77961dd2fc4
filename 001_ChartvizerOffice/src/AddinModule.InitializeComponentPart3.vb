Imports System.ComponentModel

Partial Public Class AddinModule
    Inherits AddinExpress.MSO.ADXAddinModule

    Private Sub InitializeComponentPart3()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(AddinModule))
        'AdxRibbonCheckBox16
        resources.ApplyResources(Me.AdxRibbonCheckBox16, "AdxRibbonCheckBox16")
        Me.AdxRibbonCheckBox16.Id = "adxRibbonCheckBox_daea88d72de1480aa742b115bebec2bc"
        Me.AdxRibbonCheckBox16.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonBox12
        Me.AdxRibbonBox12.BoxStyle = AddinExpress.MSO.ADXRibbonXBoxStyle.Vertical
        Me.AdxRibbonBox12.Controls.Add(Me.AdxRibbonSplitButton27)
        Me.AdxRibbonBox12.Id = "adxRibbonBox_20b2bbf6325a42e095e8cf0c0dedb07a"
        Me.AdxRibbonBox12.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonSplitButton27
        resources.ApplyResources(Me.AdxRibbonSplitButton27, "AdxRibbonSplitButton27")
        Me.AdxRibbonSplitButton27.Controls.Add(Me.AdxRibbonMenu29)
        Me.AdxRibbonSplitButton27.Id = "adxRibbonSplitButton_f47e4ae7af8a4ede998ed485c1bb6eac"
        Me.AdxRibbonSplitButton27.Image = 9
        Me.AdxRibbonSplitButton27.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton27.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton27.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonSplitButton27.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        Me.AdxRibbonSplitButton27.Visible = False
        'AdxRibbonMenu29
        resources.ApplyResources(Me.AdxRibbonMenu29, "AdxRibbonMenu29")
        Me.AdxRibbonMenu29.Controls.Add(Me.AdxRibbonSplitButton39)
        Me.AdxRibbonMenu29.Controls.Add(Me.AdxRibbonSplitButton28)
        Me.AdxRibbonMenu29.Controls.Add(Me.AdxRibbonSplitButton40)
        Me.AdxRibbonMenu29.Id = "adxRibbonMenu_e662be65fb43406caab66043e471aa87"
        Me.AdxRibbonMenu29.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu29.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonSplitButton39
        resources.ApplyResources(Me.AdxRibbonSplitButton39, "AdxRibbonSplitButton39")
        Me.AdxRibbonSplitButton39.Controls.Add(Me.AdxRibbonMenu42)
        Me.AdxRibbonSplitButton39.Id = "adxRibbonSplitButton_a75a54b92abc43c2a6199a7877fd0660"
        Me.AdxRibbonSplitButton39.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton39.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonMenu42
        resources.ApplyResources(Me.AdxRibbonMenu42, "AdxRibbonMenu42")
        Me.AdxRibbonMenu42.Controls.Add(Me.AdxRibbonButton40)
        Me.AdxRibbonMenu42.Controls.Add(Me.AdxRibbonButton41)
        Me.AdxRibbonMenu42.Controls.Add(Me.AdxRibbonButton42)
        Me.AdxRibbonMenu42.Id = "adxRibbonMenu_62ca88e6690e4a989868cba4ed2940b9"
        Me.AdxRibbonMenu42.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu42.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton40
        resources.ApplyResources(Me.AdxRibbonButton40, "AdxRibbonButton40")
        Me.AdxRibbonButton40.Id = "adxRibbonButton_57ded2d686f740d794b263ca814a1955"
        Me.AdxRibbonButton40.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton40.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton41
        resources.ApplyResources(Me.AdxRibbonButton41, "AdxRibbonButton41")
        Me.AdxRibbonButton41.Id = "adxRibbonButton_11943250de454038a75be653fdbd052d"
        Me.AdxRibbonButton41.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton41.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton42
        resources.ApplyResources(Me.AdxRibbonButton42, "AdxRibbonButton42")
        Me.AdxRibbonButton42.Id = "adxRibbonButton_43a7426db4884f0e9d54d04f1e3e22cb"
        Me.AdxRibbonButton42.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton42.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonSplitButton28
        resources.ApplyResources(Me.AdxRibbonSplitButton28, "AdxRibbonSplitButton28")
        Me.AdxRibbonSplitButton28.Controls.Add(Me.AdxRibbonMenu30)
        Me.AdxRibbonSplitButton28.Id = "adxRibbonSplitButton_2766be37239745ec98cbd0bb105aabab"
        Me.AdxRibbonSplitButton28.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton28.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonMenu30
        resources.ApplyResources(Me.AdxRibbonMenu30, "AdxRibbonMenu30")
        Me.AdxRibbonMenu30.Controls.Add(Me.AdxRibbonCheckBox20)
        Me.AdxRibbonMenu30.Controls.Add(Me.AdxRibbonSplitButton41)
        Me.AdxRibbonMenu30.Controls.Add(Me.AdxRibbonButton43)
        Me.AdxRibbonMenu30.Controls.Add(Me.AdxRibbonButton44)
        Me.AdxRibbonMenu30.Id = "adxRibbonMenu_e465cc35909441079f1015a48a64967a"
        Me.AdxRibbonMenu30.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu30.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonCheckBox20
        resources.ApplyResources(Me.AdxRibbonCheckBox20, "AdxRibbonCheckBox20")
        Me.AdxRibbonCheckBox20.Id = "adxRibbonCheckBox_c521b694956e4430bc45ae4feeb332ff"
        Me.AdxRibbonCheckBox20.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonSplitButton41
        resources.ApplyResources(Me.AdxRibbonSplitButton41, "AdxRibbonSplitButton41")
        Me.AdxRibbonSplitButton41.Controls.Add(Me.AdxRibbonMenu44)
        Me.AdxRibbonSplitButton41.Id = "adxRibbonSplitButton_26e3b3da82ce441592589e9c5be14fff"
        Me.AdxRibbonSplitButton41.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton41.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonMenu44
        resources.ApplyResources(Me.AdxRibbonMenu44, "AdxRibbonMenu44")
        Me.AdxRibbonMenu44.Id = "adxRibbonMenu_3fed9c5563b04f0689a4ef204a613d6e"
        Me.AdxRibbonMenu44.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu44.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton43
        resources.ApplyResources(Me.AdxRibbonButton43, "AdxRibbonButton43")
        Me.AdxRibbonButton43.Id = "adxRibbonButton_3e24ec0aced74b5597e0b87befeac403"
        Me.AdxRibbonButton43.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton43.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton44
        resources.ApplyResources(Me.AdxRibbonButton44, "AdxRibbonButton44")
        Me.AdxRibbonButton44.Id = "adxRibbonButton_23fec9e72bad4969b994628c912136ba"
        Me.AdxRibbonButton44.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton44.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonSplitButton40
        resources.ApplyResources(Me.AdxRibbonSplitButton40, "AdxRibbonSplitButton40")
        Me.AdxRibbonSplitButton40.Controls.Add(Me.AdxRibbonMenu43)
        Me.AdxRibbonSplitButton40.Id = "adxRibbonSplitButton_6de86a42c8944f4eb5f523b789bf1eca"
        Me.AdxRibbonSplitButton40.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton40.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonMenu43
        resources.ApplyResources(Me.AdxRibbonMenu43, "AdxRibbonMenu43")
        Me.AdxRibbonMenu43.Controls.Add(Me.AdxRibbonCheckBox21)
        Me.AdxRibbonMenu43.Controls.Add(Me.AdxRibbonSplitButton42)
        Me.AdxRibbonMenu43.Id = "adxRibbonMenu_6f9ca16964a940fca3f88c0dbe982737"
        Me.AdxRibbonMenu43.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu43.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonCheckBox21
        resources.ApplyResources(Me.AdxRibbonCheckBox21, "AdxRibbonCheckBox21")
        Me.AdxRibbonCheckBox21.Id = "adxRibbonCheckBox_43834981360b4410a00dec7e3d1267d9"
        Me.AdxRibbonCheckBox21.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonSplitButton42
        resources.ApplyResources(Me.AdxRibbonSplitButton42, "AdxRibbonSplitButton42")
        Me.AdxRibbonSplitButton42.Controls.Add(Me.AdxRibbonMenu45)
        Me.AdxRibbonSplitButton42.Id = "adxRibbonSplitButton_ff62fe88dcb44d67a75b7e0dcfdcae9a"
        Me.AdxRibbonSplitButton42.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton42.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonMenu45
        resources.ApplyResources(Me.AdxRibbonMenu45, "AdxRibbonMenu45")
        Me.AdxRibbonMenu45.Id = "adxRibbonMenu_03425f4b93d5429c9ac9442bad125969"
        Me.AdxRibbonMenu45.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu45.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonGroup3
        resources.ApplyResources(Me.AdxRibbonGroup3, "AdxRibbonGroup3")
        Me.AdxRibbonGroup3.Controls.Add(Me.AdxRibbonBox2)
        Me.AdxRibbonGroup3.Id = "adxRibbonGroup_2c1bd2535c8e425c930d39b7792f1de2"
        Me.AdxRibbonGroup3.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonGroup3.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonBox2
        Me.AdxRibbonBox2.BoxStyle = AddinExpress.MSO.ADXRibbonXBoxStyle.Vertical
        Me.AdxRibbonBox2.Controls.Add(Me.AdxRibbonButton14)
        Me.AdxRibbonBox2.Controls.Add(Me.AdxRibbonEditBox3)
        Me.AdxRibbonBox2.Controls.Add(Me.AdxRibbonButton13)
        Me.AdxRibbonBox2.Controls.Add(Me.AdxRibbonButton15)
        Me.AdxRibbonBox2.Controls.Add(Me.AdxRibbonSplitButton3)
        Me.AdxRibbonBox2.Id = "adxRibbonBox_1288e9a539e543f1ac3bd60767962c6b"
        Me.AdxRibbonBox2.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton14
        resources.ApplyResources(Me.AdxRibbonButton14, "AdxRibbonButton14")
        Me.AdxRibbonButton14.Id = "adxRibbonButton_b3e8d79601a541adb1c259296dc92381"
        Me.AdxRibbonButton14.Image = 27
        Me.AdxRibbonButton14.ImageList = Me.ImageList3
        Me.AdxRibbonButton14.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonButton14.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonEditBox3
        resources.ApplyResources(Me.AdxRibbonEditBox3, "AdxRibbonEditBox3")
        Me.AdxRibbonEditBox3.Id = "adxRibbonEditBox_1737817bf1ba4b5ea405dca9a28eff2d"
        Me.AdxRibbonEditBox3.ImageList = Me.ImageList3
        Me.AdxRibbonEditBox3.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonEditBox3.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonEditBox3.ShowCaption = False
        'AdxRibbonButton13
        resources.ApplyResources(Me.AdxRibbonButton13, "AdxRibbonButton13")
        Me.AdxRibbonButton13.Id = "adxRibbonButton_215570e6569e4aff845ea0cf7738e4ee"
        Me.AdxRibbonButton13.Image = 9
        Me.AdxRibbonButton13.ImageList = Me.ImageList3
        Me.AdxRibbonButton13.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton13.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonButton13.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        Me.AdxRibbonButton13.Visible = False
        'AdxRibbonButton15
        resources.ApplyResources(Me.AdxRibbonButton15, "AdxRibbonButton15")
        Me.AdxRibbonButton15.Id = "adxRibbonButton_96f854d7e6324cdbacfffdf366431ec6"
        Me.AdxRibbonButton15.Image = 23
        Me.AdxRibbonButton15.ImageList = Me.ImageList3
        Me.AdxRibbonButton15.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonButton15.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonButton15.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        'AdxRibbonSplitButton3
        resources.ApplyResources(Me.AdxRibbonSplitButton3, "AdxRibbonSplitButton3")
        Me.AdxRibbonSplitButton3.Controls.Add(Me.AdxRibbonMenu2)
        Me.AdxRibbonSplitButton3.Id = "adxRibbonSplitButton_f10b079915af4470b70b928de463c648"
        Me.AdxRibbonSplitButton3.Image = 13
        Me.AdxRibbonSplitButton3.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton3.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonSplitButton3.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonSplitButton3.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        'AdxRibbonMenu2
        resources.ApplyResources(Me.AdxRibbonMenu2, "AdxRibbonMenu2")
        Me.AdxRibbonMenu2.Controls.Add(Me.AdxRibbonButton16)
        Me.AdxRibbonMenu2.Controls.Add(Me.AdxRibbonButton115)
        Me.AdxRibbonMenu2.Controls.Add(Me.AdxRibbonButton116)
        Me.AdxRibbonMenu2.Id = "adxRibbonMenu_9887220e0ce64eaab83fabcfd7903384"
        Me.AdxRibbonMenu2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu2.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton16
        resources.ApplyResources(Me.AdxRibbonButton16, "AdxRibbonButton16")
        Me.AdxRibbonButton16.Id = "adxRibbonButton_945e0197c8c4479e906346d3fafd3226"
        Me.AdxRibbonButton16.Image = 15
        Me.AdxRibbonButton16.ImageList = Me.ImageList1
        Me.AdxRibbonButton16.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton16.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton115
        resources.ApplyResources(Me.AdxRibbonButton115, "AdxRibbonButton115")
        Me.AdxRibbonButton115.Id = "adxRibbonButton_d2de38b960b146178597f00dce227533"
        Me.AdxRibbonButton115.Image = 14
        Me.AdxRibbonButton115.ImageList = Me.ImageList1
        Me.AdxRibbonButton115.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton115.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton116
        resources.ApplyResources(Me.AdxRibbonButton116, "AdxRibbonButton116")
        Me.AdxRibbonButton116.Id = "adxRibbonButton_77f8e73f93314835b92422e1a0b5ef68"
        Me.AdxRibbonButton116.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton116.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonGroup11
        resources.ApplyResources(Me.AdxRibbonGroup11, "AdxRibbonGroup11")
        Me.AdxRibbonGroup11.Controls.Add(Me.AdxRibbonBox1)
        Me.AdxRibbonGroup11.Id = "adxRibbonGroup_3b70e6cffd644724b4877a043c4ee343"
        Me.AdxRibbonGroup11.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonGroup11.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonBox1
        Me.AdxRibbonBox1.BoxStyle = AddinExpress.MSO.ADXRibbonXBoxStyle.Vertical
        Me.AdxRibbonBox1.Controls.Add(Me.AdxRibbonButton117)
        Me.AdxRibbonBox1.Controls.Add(Me.AdxRibbonEditBox1)
        Me.AdxRibbonBox1.Controls.Add(Me.AdxRibbonButton118)
        Me.AdxRibbonBox1.Controls.Add(Me.AdxRibbonButton189)
        Me.AdxRibbonBox1.Id = "adxRibbonBox_37d232a3d867470e89fdb1253b9b4ca8"
        Me.AdxRibbonBox1.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton117
        resources.ApplyResources(Me.AdxRibbonButton117, "AdxRibbonButton117")
        Me.AdxRibbonButton117.Id = "adxRibbonButton_b7ef3900585241aab86a74c7185acd72"
        Me.AdxRibbonButton117.Image = 7
        Me.AdxRibbonButton117.ImageList = Me.ImageList3
        Me.AdxRibbonButton117.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonButton117.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonEditBox1
        Me.AdxRibbonEditBox1.Id = "adxRibbonEditBox_47afb8ccc8b64617a3986f3b24a79f6b"
        Me.AdxRibbonEditBox1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonEditBox1.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonEditBox1.ShowCaption = False
        resources.ApplyResources(Me.AdxRibbonEditBox1, "AdxRibbonEditBox1")
        'AdxRibbonButton118
        resources.ApplyResources(Me.AdxRibbonButton118, "AdxRibbonButton118")
        Me.AdxRibbonButton118.Id = "adxRibbonButton_5dd6b6f003a844558ab6d0a00b8717fa"
        Me.AdxRibbonButton118.Image = 23
        Me.AdxRibbonButton118.ImageList = Me.ImageList3
        Me.AdxRibbonButton118.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonButton118.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonButton118.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        'AdxRibbonButton189
        resources.ApplyResources(Me.AdxRibbonButton189, "AdxRibbonButton189")
        Me.AdxRibbonButton189.Id = "adxRibbonButton_cdebe00a7df04e41b4c4b4385c6a241e"
        Me.AdxRibbonButton189.Image = 13
        Me.AdxRibbonButton189.ImageList = Me.ImageList3
        Me.AdxRibbonButton189.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonButton189.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonButton189.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        'AdxRibbonGroup4
        resources.ApplyResources(Me.AdxRibbonGroup4, "AdxRibbonGroup4")
        Me.AdxRibbonGroup4.Id = "adxRibbonGroup_67d613aab974487787b7e3815d1039df"
        Me.AdxRibbonGroup4.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonGroup4.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonGroup4.Visible = False
        'AdxRibbonGroup8
        resources.ApplyResources(Me.AdxRibbonGroup8, "AdxRibbonGroup8")
        Me.AdxRibbonGroup8.CenterVertically = True
        Me.AdxRibbonGroup8.Controls.Add(Me.AdxRibbonBox3)
        Me.AdxRibbonGroup8.Controls.Add(Me.AdxRibbonBox13)
        Me.AdxRibbonGroup8.Id = "adxRibbonGroup_bbec9bbc86c842b7b5ece5da8e5d00aa"
        Me.AdxRibbonGroup8.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonGroup8.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonBox3
        Me.AdxRibbonBox3.Controls.Add(Me.AdxRibbonSplitButton6)
        Me.AdxRibbonBox3.Controls.Add(Me.AdxRibbonSplitButton18)
        Me.AdxRibbonBox3.Id = "adxRibbonBox_fb1cc0ba875c4b6c94b40cb82b149937"
        Me.AdxRibbonBox3.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonSplitButton6
        resources.ApplyResources(Me.AdxRibbonSplitButton6, "AdxRibbonSplitButton6")
        Me.AdxRibbonSplitButton6.Controls.Add(Me.AdxRibbonMenu5)
        Me.AdxRibbonSplitButton6.Id = "adxRibbonSplitButton_7fede2d6b7454af583a3ae851a781279"
        Me.AdxRibbonSplitButton6.Image = 17
        Me.AdxRibbonSplitButton6.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton6.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton6.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonSplitButton6.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        'AdxRibbonMenu5
        resources.ApplyResources(Me.AdxRibbonMenu5, "AdxRibbonMenu5")
        Me.AdxRibbonMenu5.Controls.Add(Me.AdxRibbonSplitButton20)
        Me.AdxRibbonMenu5.Controls.Add(Me.AdxRibbonSplitButton21)
        Me.AdxRibbonMenu5.Controls.Add(Me.AdxRibbonSplitButton22)
        Me.AdxRibbonMenu5.Controls.Add(Me.AdxRibbonSplitButton23)
        Me.AdxRibbonMenu5.Controls.Add(Me.AdxRibbonButton153)
        Me.AdxRibbonMenu5.Id = "adxRibbonMenu_5e8937352a9e4336a7231e86fef2327b"
        Me.AdxRibbonMenu5.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu5.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonSplitButton20
        resources.ApplyResources(Me.AdxRibbonSplitButton20, "AdxRibbonSplitButton20")
        Me.AdxRibbonSplitButton20.Controls.Add(Me.AdxRibbonMenu8)
        Me.AdxRibbonSplitButton20.Id = "adxRibbonSplitButton_f8d3e574d97e43b490eec837381443cd"
        Me.AdxRibbonSplitButton20.Image = 26
        Me.AdxRibbonSplitButton20.ImageList = Me.ImageList1
        Me.AdxRibbonSplitButton20.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton20.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonMenu8
        resources.ApplyResources(Me.AdxRibbonMenu8, "AdxRibbonMenu8")
        Me.AdxRibbonMenu8.Controls.Add(Me.AdxRibbonButton129)
        Me.AdxRibbonMenu8.Controls.Add(Me.AdxRibbonButton130)
        Me.AdxRibbonMenu8.Controls.Add(Me.AdxRibbonButton131)
        Me.AdxRibbonMenu8.Controls.Add(Me.AdxRibbonButton132)
        Me.AdxRibbonMenu8.Controls.Add(Me.AdxRibbonButton133)
        Me.AdxRibbonMenu8.Id = "adxRibbonMenu_80f786b57f4242b3af6751697c1df630"
        Me.AdxRibbonMenu8.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu8.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton129
        resources.ApplyResources(Me.AdxRibbonButton129, "AdxRibbonButton129")
        Me.AdxRibbonButton129.Id = "adxRibbonButton_3ec1f454a1b64d96a0e2e64f2887db72"
        Me.AdxRibbonButton129.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton129.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton130
        resources.ApplyResources(Me.AdxRibbonButton130, "AdxRibbonButton130")
        Me.AdxRibbonButton130.Id = "adxRibbonButton_838a488ede594968b4872bf584712c29"
        Me.AdxRibbonButton130.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton130.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton131
        resources.ApplyResources(Me.AdxRibbonButton131, "AdxRibbonButton131")
        Me.AdxRibbonButton131.Id = "adxRibbonButton_1ed1bc2d9f2e45589115e3339f11c1f3"
        Me.AdxRibbonButton131.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton131.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton132
        resources.ApplyResources(Me.AdxRibbonButton132, "AdxRibbonButton132")
        Me.AdxRibbonButton132.Id = "adxRibbonButton_af2c0536d6f4423c81f0ab9d846ff9be"
        Me.AdxRibbonButton132.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton132.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton133
        resources.ApplyResources(Me.AdxRibbonButton133, "AdxRibbonButton133")
        Me.AdxRibbonButton133.Id = "adxRibbonButton_e418953c70994023a19618e22c4603e7"
        Me.AdxRibbonButton133.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton133.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonSplitButton21
        resources.ApplyResources(Me.AdxRibbonSplitButton21, "AdxRibbonSplitButton21")
        Me.AdxRibbonSplitButton21.Controls.Add(Me.AdxRibbonMenu20)
        Me.AdxRibbonSplitButton21.Id = "adxRibbonSplitButton_b4891a3a5c3e47dea78ed8bd33afd779"
        Me.AdxRibbonSplitButton21.Image = 26
        Me.AdxRibbonSplitButton21.ImageList = Me.ImageList1
        Me.AdxRibbonSplitButton21.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton21.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonMenu20
        resources.ApplyResources(Me.AdxRibbonMenu20, "AdxRibbonMenu20")
        Me.AdxRibbonMenu20.Controls.Add(Me.AdxRibbonButton141)
        Me.AdxRibbonMenu20.Controls.Add(Me.AdxRibbonButton142)
        Me.AdxRibbonMenu20.Controls.Add(Me.AdxRibbonButton151)
        Me.AdxRibbonMenu20.Controls.Add(Me.AdxRibbonButton152)
        Me.AdxRibbonMenu20.Controls.Add(Me.AdxRibbonButton176)
        Me.AdxRibbonMenu20.Controls.Add(Me.AdxRibbonButton154)
        Me.AdxRibbonMenu20.Controls.Add(Me.AdxRibbonButton160)
        Me.AdxRibbonMenu20.Controls.Add(Me.AdxRibbonButton161)
        Me.AdxRibbonMenu20.Id = "adxRibbonMenu_2d000f75b67a420da03c1b1dabb081fc"
        Me.AdxRibbonMenu20.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu20.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton141
        resources.ApplyResources(Me.AdxRibbonButton141, "AdxRibbonButton141")
        Me.AdxRibbonButton141.Id = "adxRibbonButton_ed30dfd137f6440eb7d25798f4e8a146"
        Me.AdxRibbonButton141.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton141.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton142
        resources.ApplyResources(Me.AdxRibbonButton142, "AdxRibbonButton142")
        Me.AdxRibbonButton142.Id = "adxRibbonButton_792a67e0a192413c8e1afaa1ad3f44cb"
        Me.AdxRibbonButton142.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton142.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton151
        resources.ApplyResources(Me.AdxRibbonButton151, "AdxRibbonButton151")
        Me.AdxRibbonButton151.Id = "adxRibbonButton_029edc45e786411ba325c19b865c5018"
        Me.AdxRibbonButton151.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton151.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonButton151.Visible = False
        'AdxRibbonButton152
        resources.ApplyResources(Me.AdxRibbonButton152, "AdxRibbonButton152")
        Me.AdxRibbonButton152.Id = "adxRibbonButton_439959c56d484ab0a8a123c6ca4b7875"
        Me.AdxRibbonButton152.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton152.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton176
        resources.ApplyResources(Me.AdxRibbonButton176, "AdxRibbonButton176")
        Me.AdxRibbonButton176.Id = "adxRibbonButton_6dcc84b3a3b84ef183c2ee93bc790ad0"
        Me.AdxRibbonButton176.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton176.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton154
        resources.ApplyResources(Me.AdxRibbonButton154, "AdxRibbonButton154")
        Me.AdxRibbonButton154.Id = "adxRibbonButton_8b6db6bd52e744ec9d57dc327ee2206b"
        Me.AdxRibbonButton154.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton154.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton160
        resources.ApplyResources(Me.AdxRibbonButton160, "AdxRibbonButton160")
        Me.AdxRibbonButton160.Id = "adxRibbonButton_c2501c389f104379b0c2cf515181db6c"
        Me.AdxRibbonButton160.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton160.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton161
        resources.ApplyResources(Me.AdxRibbonButton161, "AdxRibbonButton161")
        Me.AdxRibbonButton161.Id = "adxRibbonButton_dfc7c230574b49ad830831017d7267b6"
        Me.AdxRibbonButton161.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton161.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonSplitButton22
        resources.ApplyResources(Me.AdxRibbonSplitButton22, "AdxRibbonSplitButton22")
        Me.AdxRibbonSplitButton22.Controls.Add(Me.AdxRibbonMenu21)
        Me.AdxRibbonSplitButton22.Id = "adxRibbonSplitButton_70175a9a6468473fb4234c135728aaae"
        Me.AdxRibbonSplitButton22.Image = 26
        Me.AdxRibbonSplitButton22.ImageList = Me.ImageList1
        Me.AdxRibbonSplitButton22.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton22.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonSplitButton22.Visible = False
        'AdxRibbonMenu21
        resources.ApplyResources(Me.AdxRibbonMenu21, "AdxRibbonMenu21")
        Me.AdxRibbonMenu21.Controls.Add(Me.AdxRibbonButton134)
        Me.AdxRibbonMenu21.Controls.Add(Me.AdxRibbonButton135)
        Me.AdxRibbonMenu21.Controls.Add(Me.AdxRibbonButton136)
        Me.AdxRibbonMenu21.Controls.Add(Me.AdxRibbonButton137)
        Me.AdxRibbonMenu21.Controls.Add(Me.AdxRibbonButton138)
        Me.AdxRibbonMenu21.Controls.Add(Me.AdxRibbonButton139)
        Me.AdxRibbonMenu21.Controls.Add(Me.AdxRibbonButton140)
        Me.AdxRibbonMenu21.Controls.Add(Me.AdxRibbonButton146)
        Me.AdxRibbonMenu21.Controls.Add(Me.AdxRibbonButton147)
        Me.AdxRibbonMenu21.Controls.Add(Me.AdxRibbonButton148)
        Me.AdxRibbonMenu21.Controls.Add(Me.AdxRibbonButton149)
        Me.AdxRibbonMenu21.Controls.Add(Me.AdxRibbonButton150)
        Me.AdxRibbonMenu21.Id = "adxRibbonMenu_49c415360eb64d56831ca5f868e147c6"
        Me.AdxRibbonMenu21.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu21.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton134
        resources.ApplyResources(Me.AdxRibbonButton134, "AdxRibbonButton134")
        Me.AdxRibbonButton134.Id = "adxRibbonButton_25b270b043a347cfb7629132c25b8977"
        Me.AdxRibbonButton134.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton134.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton135
        resources.ApplyResources(Me.AdxRibbonButton135, "AdxRibbonButton135")
        Me.AdxRibbonButton135.Id = "adxRibbonButton_5e22867e93084ef1897e098240c3a4e0"
        Me.AdxRibbonButton135.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton135.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton136
        resources.ApplyResources(Me.AdxRibbonButton136, "AdxRibbonButton136")
        Me.AdxRibbonButton136.Id = "adxRibbonButton_1d44e100af1640319797c18647b58ae4"
        Me.AdxRibbonButton136.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton136.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton137
        resources.ApplyResources(Me.AdxRibbonButton137, "AdxRibbonButton137")
        Me.AdxRibbonButton137.Id = "adxRibbonButton_c6d6b2c3fd704f1ebbcf209e252fcff0"
        Me.AdxRibbonButton137.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton137.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton138
        resources.ApplyResources(Me.AdxRibbonButton138, "AdxRibbonButton138")
        Me.AdxRibbonButton138.Id = "adxRibbonButton_f768c94468e44b8a8c9b8659d2035608"
        Me.AdxRibbonButton138.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton138.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton139
        resources.ApplyResources(Me.AdxRibbonButton139, "AdxRibbonButton139")
        Me.AdxRibbonButton139.Id = "adxRibbonButton_ae0d04af233548368c06817c03da70ca"
        Me.AdxRibbonButton139.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton139.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton140
        resources.ApplyResources(Me.AdxRibbonButton140, "AdxRibbonButton140")
        Me.AdxRibbonButton140.Id = "adxRibbonButton_3276398a719a4c19b0b74a0eee43ae1e"
        Me.AdxRibbonButton140.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton140.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton146
        resources.ApplyResources(Me.AdxRibbonButton146, "AdxRibbonButton146")
        Me.AdxRibbonButton146.Id = "adxRibbonButton_f4f54365409f4f2d868384baca4794e3"
        Me.AdxRibbonButton146.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton146.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton147
        resources.ApplyResources(Me.AdxRibbonButton147, "AdxRibbonButton147")
        Me.AdxRibbonButton147.Id = "adxRibbonButton_9526108179cf4754bd9e21f47f9005a4"
        Me.AdxRibbonButton147.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton147.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton148
        resources.ApplyResources(Me.AdxRibbonButton148, "AdxRibbonButton148")
        Me.AdxRibbonButton148.Id = "adxRibbonButton_38dce6eaf4ef4e2e9215f31144fe58d0"
        Me.AdxRibbonButton148.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton148.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton149
        resources.ApplyResources(Me.AdxRibbonButton149, "AdxRibbonButton149")
        Me.AdxRibbonButton149.Id = "adxRibbonButton_54487f8b7dd14f86b3379a1b25915f40"
        Me.AdxRibbonButton149.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton149.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton150
        resources.ApplyResources(Me.AdxRibbonButton150, "AdxRibbonButton150")
        Me.AdxRibbonButton150.Id = "adxRibbonButton_7e04750fa80a438d825c3ea715185323"
        Me.AdxRibbonButton150.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton150.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonSplitButton23
        resources.ApplyResources(Me.AdxRibbonSplitButton23, "AdxRibbonSplitButton23")
        Me.AdxRibbonSplitButton23.Controls.Add(Me.AdxRibbonMenu22)
        Me.AdxRibbonSplitButton23.Id = "adxRibbonSplitButton_9c998a73a31d4895a85f0104f8309689"
        Me.AdxRibbonSplitButton23.Image = 26
        Me.AdxRibbonSplitButton23.ImageList = Me.ImageList1
        Me.AdxRibbonSplitButton23.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton23.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonMenu22
        resources.ApplyResources(Me.AdxRibbonMenu22, "AdxRibbonMenu22")
        Me.AdxRibbonMenu22.Controls.Add(Me.AdxRibbonButton143)
        Me.AdxRibbonMenu22.Controls.Add(Me.AdxRibbonButton144)
        Me.AdxRibbonMenu22.Controls.Add(Me.AdxRibbonButton145)
        Me.AdxRibbonMenu22.Controls.Add(Me.AdxRibbonButton159)
        Me.AdxRibbonMenu22.Controls.Add(Me.AdxRibbonButton162)
        Me.AdxRibbonMenu22.Id = "adxRibbonMenu_f98bb63410fc45aa866ac0263b0bd7d2"
        Me.AdxRibbonMenu22.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu22.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton143
        resources.ApplyResources(Me.AdxRibbonButton143, "AdxRibbonButton143")
        Me.AdxRibbonButton143.Id = "adxRibbonButton_7ecb95f9a03f41d48bc91c8faa8ed326"
        Me.AdxRibbonButton143.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton143.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton144
        resources.ApplyResources(Me.AdxRibbonButton144, "AdxRibbonButton144")
        Me.AdxRibbonButton144.Id = "adxRibbonButton_d5ec1601fca84d43902b85fbec0fff31"
        Me.AdxRibbonButton144.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton144.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton145
        resources.ApplyResources(Me.AdxRibbonButton145, "AdxRibbonButton145")
        Me.AdxRibbonButton145.Id = "adxRibbonButton_dff22f0edcf54dc8a7302b5ef46b2671"
        Me.AdxRibbonButton145.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton145.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton159
        resources.ApplyResources(Me.AdxRibbonButton159, "AdxRibbonButton159")
        Me.AdxRibbonButton159.Id = "adxRibbonButton_70d662b44d1d4c6d8e9a099a52c7c451"
        Me.AdxRibbonButton159.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton159.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonButton159.Visible = False
        'AdxRibbonButton162
        resources.ApplyResources(Me.AdxRibbonButton162, "AdxRibbonButton162")
        Me.AdxRibbonButton162.Id = "adxRibbonButton_de57b2f0f8524a6d82e6f919cc445ff1"
        Me.AdxRibbonButton162.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton162.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton153
        resources.ApplyResources(Me.AdxRibbonButton153, "AdxRibbonButton153")
        Me.AdxRibbonButton153.Id = "adxRibbonButton_0d2188af9e854407bf3b6783dc03c945"
        Me.AdxRibbonButton153.Image = 26
        Me.AdxRibbonButton153.ImageList = Me.ImageList1
        Me.AdxRibbonButton153.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton153.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonButton153.Visible = False
        'AdxRibbonSplitButton18
        resources.ApplyResources(Me.AdxRibbonSplitButton18, "AdxRibbonSplitButton18")
        Me.AdxRibbonSplitButton18.Controls.Add(Me.AdxRibbonMenu6)
        Me.AdxRibbonSplitButton18.Id = "adxRibbonSplitButton_29c2d7bb2fe24c7c8b82df549be13db9"
        Me.AdxRibbonSplitButton18.Image = 18
        Me.AdxRibbonSplitButton18.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton18.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton18.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonSplitButton18.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        Me.AdxRibbonSplitButton18.ToggleButton = True
        Me.AdxRibbonSplitButton18.Visible = False
        'AdxRibbonMenu6
        resources.ApplyResources(Me.AdxRibbonMenu6, "AdxRibbonMenu6")
        Me.AdxRibbonMenu6.Controls.Add(Me.AdxRibbonSplitButton19)
        Me.AdxRibbonMenu6.Controls.Add(Me.AdxRibbonSplitButton24)
        Me.AdxRibbonMenu6.Id = "adxRibbonMenu_b9a82edc25f541dca12a4c02a0d88cde"
        Me.AdxRibbonMenu6.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu6.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonSplitButton19
        resources.ApplyResources(Me.AdxRibbonSplitButton19, "AdxRibbonSplitButton19")
        Me.AdxRibbonSplitButton19.Controls.Add(Me.AdxRibbonMenu7)
        Me.AdxRibbonSplitButton19.Id = "adxRibbonSplitButton_43b7bde2759640d4bee1368b4724a8f6"
        Me.AdxRibbonSplitButton19.Image = 26
        Me.AdxRibbonSplitButton19.ImageList = Me.ImageList1
        Me.AdxRibbonSplitButton19.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton19.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonSplitButton19.Visible = False
        'AdxRibbonMenu7
        resources.ApplyResources(Me.AdxRibbonMenu7, "AdxRibbonMenu7")
        Me.AdxRibbonMenu7.Controls.Add(Me.AdxRibbonButton122)
        Me.AdxRibbonMenu7.Controls.Add(Me.AdxRibbonButton126)
        Me.AdxRibbonMenu7.Controls.Add(Me.AdxRibbonButton127)
        Me.AdxRibbonMenu7.Controls.Add(Me.AdxRibbonButton128)
        Me.AdxRibbonMenu7.Id = "adxRibbonMenu_74211f83bf184c4aa2d9e8db630e9519"
        Me.AdxRibbonMenu7.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu7.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton122
        resources.ApplyResources(Me.AdxRibbonButton122, "AdxRibbonButton122")
        Me.AdxRibbonButton122.Id = "adxRibbonButton_9ec8ec414a3b439cb85e532b91f20741"
        Me.AdxRibbonButton122.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton122.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton126
        resources.ApplyResources(Me.AdxRibbonButton126, "AdxRibbonButton126")
        Me.AdxRibbonButton126.Id = "adxRibbonButton_6220b79616394c768df228a16095cb62"
        Me.AdxRibbonButton126.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton126.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton127
        resources.ApplyResources(Me.AdxRibbonButton127, "AdxRibbonButton127")
        Me.AdxRibbonButton127.Id = "adxRibbonButton_bf390a516c6540c8a8513b4cfbc1e582"
        Me.AdxRibbonButton127.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton127.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton128
        resources.ApplyResources(Me.AdxRibbonButton128, "AdxRibbonButton128")
        Me.AdxRibbonButton128.Id = "adxRibbonButton_434c332548354d48b11f564c8f288b6e"
        Me.AdxRibbonButton128.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton128.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonSplitButton24
        resources.ApplyResources(Me.AdxRibbonSplitButton24, "AdxRibbonSplitButton24")
        Me.AdxRibbonSplitButton24.Controls.Add(Me.AdxRibbonMenu23)
        Me.AdxRibbonSplitButton24.Id = "adxRibbonSplitButton_659bd3292a884c9eae276080dd869109"
        Me.AdxRibbonSplitButton24.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton24.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonMenu23
        resources.ApplyResources(Me.AdxRibbonMenu23, "AdxRibbonMenu23")
        Me.AdxRibbonMenu23.Controls.Add(Me.AdxRibbonButton155)
        Me.AdxRibbonMenu23.Controls.Add(Me.AdxRibbonButton156)
        Me.AdxRibbonMenu23.Controls.Add(Me.AdxRibbonButton157)
        Me.AdxRibbonMenu23.Controls.Add(Me.AdxRibbonButton158)
        Me.AdxRibbonMenu23.Id = "adxRibbonMenu_20e7fc18808e4caa91cd2ea2074fcd34"
        Me.AdxRibbonMenu23.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu23.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton155
        resources.ApplyResources(Me.AdxRibbonButton155, "AdxRibbonButton155")
        Me.AdxRibbonButton155.Id = "adxRibbonButton_1a8e5aac38e54a8aa87628926d61da0c"
        Me.AdxRibbonButton155.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton155.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton156
        resources.ApplyResources(Me.AdxRibbonButton156, "AdxRibbonButton156")
        Me.AdxRibbonButton156.Id = "adxRibbonButton_7434681bf2af42c5a58f28f2f7ec0f9f"
        Me.AdxRibbonButton156.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton156.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton157
        resources.ApplyResources(Me.AdxRibbonButton157, "AdxRibbonButton157")
        Me.AdxRibbonButton157.Id = "adxRibbonButton_aebb4df1e7f14c28b75fc316b500730b"
        Me.AdxRibbonButton157.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton157.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton158
        resources.ApplyResources(Me.AdxRibbonButton158, "AdxRibbonButton158")
        Me.AdxRibbonButton158.Id = "adxRibbonButton_2c8ddd8966f847e3b9c095a0bbed56d4"
        Me.AdxRibbonButton158.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton158.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonBox13
        Me.AdxRibbonBox13.Controls.Add(Me.AdxRibbonSplitButton31)
        Me.AdxRibbonBox13.Controls.Add(Me.AdxRibbonSplitButton32)
        Me.AdxRibbonBox13.Controls.Add(Me.AdxRibbonSplitButton33)
        Me.AdxRibbonBox13.Id = "adxRibbonBox_036662f6ca8548e0b7c59845a2ffc8fd"
        Me.AdxRibbonBox13.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonSplitButton31
        resources.ApplyResources(Me.AdxRibbonSplitButton31, "AdxRibbonSplitButton31")
        Me.AdxRibbonSplitButton31.Controls.Add(Me.AdxRibbonMenu33)
        Me.AdxRibbonSplitButton31.Id = "adxRibbonSplitButton_d690920472e644719af5a6100c6032f5"
        Me.AdxRibbonSplitButton31.Image = 14
        Me.AdxRibbonSplitButton31.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton31.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton31.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonSplitButton31.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        Me.AdxRibbonSplitButton31.Visible = False
        'AdxRibbonMenu33
        resources.ApplyResources(Me.AdxRibbonMenu33, "AdxRibbonMenu33")
        Me.AdxRibbonMenu33.Controls.Add(Me.AdxRibbonSplitButton34)
        Me.AdxRibbonMenu33.Controls.Add(Me.AdxRibbonSplitButton35)
        Me.AdxRibbonMenu33.Controls.Add(Me.AdxRibbonSplitButton36)
        Me.AdxRibbonMenu33.Id = "adxRibbonMenu_af585cddc32a42bcb68eb4ad75f98d0d"
        Me.AdxRibbonMenu33.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu33.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonSplitButton34
        resources.ApplyResources(Me.AdxRibbonSplitButton34, "AdxRibbonSplitButton34")
        Me.AdxRibbonSplitButton34.Controls.Add(Me.AdxRibbonMenu36)
        Me.AdxRibbonSplitButton34.Id = "adxRibbonSplitButton_440a6af17b2841eaa508a99dd9412805"
        Me.AdxRibbonSplitButton34.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton34.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonMenu36
        resources.ApplyResources(Me.AdxRibbonMenu36, "AdxRibbonMenu36")
        Me.AdxRibbonMenu36.Controls.Add(Me.AdxRibbonButton73)
        Me.AdxRibbonMenu36.Controls.Add(Me.AdxRibbonButton72)
        Me.AdxRibbonMenu36.Controls.Add(Me.AdxRibbonButton52)
        Me.AdxRibbonMenu36.Controls.Add(Me.AdxRibbonButton69)
        Me.AdxRibbonMenu36.Id = "adxRibbonMenu_e46d3c8299df4bc785e66380ac43ca67"
        Me.AdxRibbonMenu36.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu36.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton73
        resources.ApplyResources(Me.AdxRibbonButton73, "AdxRibbonButton73")
        Me.AdxRibbonButton73.Id = "adxRibbonButton_15c67ee21d2f48b1b255415786382a9f"
        Me.AdxRibbonButton73.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton73.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton72
        resources.ApplyResources(Me.AdxRibbonButton72, "AdxRibbonButton72")
        Me.AdxRibbonButton72.Id = "adxRibbonButton_010d6cc44f3c49159fa95f195bf3893c"
        Me.AdxRibbonButton72.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton72.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton52
        resources.ApplyResources(Me.AdxRibbonButton52, "AdxRibbonButton52")
        Me.AdxRibbonButton52.Id = "adxRibbonButton_e4eaf0ea7a5e4ec2baf18d0379e2d776"
        Me.AdxRibbonButton52.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton52.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton69
        resources.ApplyResources(Me.AdxRibbonButton69, "AdxRibbonButton69")
        Me.AdxRibbonButton69.Id = "adxRibbonButton_6266a6f4d7784808be3d7708ccc75c6a"
        Me.AdxRibbonButton69.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton69.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonSplitButton35
        resources.ApplyResources(Me.AdxRibbonSplitButton35, "AdxRibbonSplitButton35")
        Me.AdxRibbonSplitButton35.Controls.Add(Me.AdxRibbonMenu37)
        Me.AdxRibbonSplitButton35.Id = "adxRibbonSplitButton_19ac939e7de94bd2881eb5aca9cb5275"
        Me.AdxRibbonSplitButton35.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton35.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonMenu37
        resources.ApplyResources(Me.AdxRibbonMenu37, "AdxRibbonMenu37")
        Me.AdxRibbonMenu37.Controls.Add(Me.AdxRibbonButton67)
        Me.AdxRibbonMenu37.Controls.Add(Me.AdxRibbonButton66)
        Me.AdxRibbonMenu37.Controls.Add(Me.AdxRibbonButton75)
        Me.AdxRibbonMenu37.Controls.Add(Me.AdxRibbonButton81)
        Me.AdxRibbonMenu37.Id = "adxRibbonMenu_23ddf8b4f2d34c50b79c3ab6143916e5"
        Me.AdxRibbonMenu37.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu37.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton67
        resources.ApplyResources(Me.AdxRibbonButton67, "AdxRibbonButton67")
        Me.AdxRibbonButton67.Id = "adxRibbonButton_efc9dbc964e34adeac4c11ba90c9030f"
        Me.AdxRibbonButton67.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton67.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton66
        resources.ApplyResources(Me.AdxRibbonButton66, "AdxRibbonButton66")
        Me.AdxRibbonButton66.Id = "adxRibbonButton_00afa55879b24d6e94d758541e5270e7"
        Me.AdxRibbonButton66.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton66.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton75
        resources.ApplyResources(Me.AdxRibbonButton75, "AdxRibbonButton75")
        Me.AdxRibbonButton75.Id = "adxRibbonButton_ad30e001be8b411aac28e8e54ddbbbbc"
        Me.AdxRibbonButton75.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton75.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton81
        resources.ApplyResources(Me.AdxRibbonButton81, "AdxRibbonButton81")
        Me.AdxRibbonButton81.Id = "adxRibbonButton_41b05ce9a0fb4c078a1ba564cb3888a1"
        Me.AdxRibbonButton81.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton81.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonSplitButton36
        resources.ApplyResources(Me.AdxRibbonSplitButton36, "AdxRibbonSplitButton36")
        Me.AdxRibbonSplitButton36.Controls.Add(Me.AdxRibbonMenu38)
        Me.AdxRibbonSplitButton36.Id = "adxRibbonSplitButton_d054826b48cd4c44abf55e19b2fd8011"
        Me.AdxRibbonSplitButton36.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton36.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonMenu38
        resources.ApplyResources(Me.AdxRibbonMenu38, "AdxRibbonMenu38")
        Me.AdxRibbonMenu38.Controls.Add(Me.AdxRibbonButton71)
        Me.AdxRibbonMenu38.Controls.Add(Me.AdxRibbonButton70)
        Me.AdxRibbonMenu38.Controls.Add(Me.AdxRibbonButton68)
        Me.AdxRibbonMenu38.Controls.Add(Me.AdxRibbonButton59)
        Me.AdxRibbonMenu38.Controls.Add(Me.AdxRibbonButton58)
        Me.AdxRibbonMenu38.Controls.Add(Me.AdxRibbonButton74)
        Me.AdxRibbonMenu38.Controls.Add(Me.AdxRibbonCheckBox17)
        Me.AdxRibbonMenu38.Controls.Add(Me.AdxRibbonCheckBox18)
        Me.AdxRibbonMenu38.Controls.Add(Me.AdxRibbonButton76)
        Me.AdxRibbonMenu38.Controls.Add(Me.AdxRibbonButton78)
        Me.AdxRibbonMenu38.Controls.Add(Me.AdxRibbonButton79)
        Me.AdxRibbonMenu38.Controls.Add(Me.AdxRibbonButton80)
        Me.AdxRibbonMenu38.Controls.Add(Me.AdxRibbonButton82)
        Me.AdxRibbonMenu38.Controls.Add(Me.AdxRibbonButton83)
        Me.AdxRibbonMenu38.Controls.Add(Me.AdxRibbonButton84)
        Me.AdxRibbonMenu38.Id = "adxRibbonMenu_b81be87a0e7e4ef8b1d2a30ac20a32a7"
        Me.AdxRibbonMenu38.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu38.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton71
        resources.ApplyResources(Me.AdxRibbonButton71, "AdxRibbonButton71")
        Me.AdxRibbonButton71.Id = "adxRibbonButton_42a96300b0ea40d0ba488e7e592af6df"
        Me.AdxRibbonButton71.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton71.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton70
        resources.ApplyResources(Me.AdxRibbonButton70, "AdxRibbonButton70")
        Me.AdxRibbonButton70.Id = "adxRibbonButton_303e8cd9168145d39bd3c12726aee27f"
        Me.AdxRibbonButton70.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton70.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton68
        resources.ApplyResources(Me.AdxRibbonButton68, "AdxRibbonButton68")
        Me.AdxRibbonButton68.Id = "adxRibbonButton_0f1ddc1132fd487aba7c342e6a3ace37"
        Me.AdxRibbonButton68.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton68.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
        'AdxRibbonButton59
        resources.ApplyResources(Me.AdxRibbonButton59, "AdxRibbonButton59")
        Me.AdxRibbonButton59.Id = "adxRibbonButton_a902a99ba9194248ac1fb269b177904e"
        Me.AdxRibbonButton59.ImageTransparentColor = System.Drawing.Color.Transparent
    End Sub


End Class
