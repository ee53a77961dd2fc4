Imports ChartvizerOffice
Partial Public Class AddinModule
    Inherits AddinExpress.MSO.ADXAddinModule
    
    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer. 
    'Do not modify it using the code editor.
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddinModule))
        Me.AdxRibbonButton59.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton58, "AdxRibbonButton58")
        Me.AdxRibbonButton58.Id = "adxRibbonButton_cee1a42b86f0423495f5ee74518efba7"
        Me.AdxRibbonButton58.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton58.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton74, "AdxRibbonButton74")
        Me.AdxRibbonButton74.Id = "adxRibbonButton_23211c048b6f4f0e932108cdf31c8766"
        Me.AdxRibbonButton74.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton74.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonCheckBox17, "AdxRibbonCheckBox17")
        Me.AdxRibbonCheckBox17.Id = "adxRibbonCheckBox_85037db732ed466a93039b7839778347"
        Me.AdxRibbonCheckBox17.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonCheckBox18, "AdxRibbonCheckBox18")
        Me.AdxRibbonCheckBox18.Id = "adxRibbonCheckBox_58285e47b121409f8f4c6ee3c7155b1c"
        Me.AdxRibbonCheckBox18.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton76, "AdxRibbonButton76")
        Me.AdxRibbonButton76.Id = "adxRibbonButton_f2cb0f67f1ac4b979a7bbec0f44557ef"
        Me.AdxRibbonButton76.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton76.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton78, "AdxRibbonButton78")
        Me.AdxRibbonButton78.Id = "adxRibbonButton_655b7118c4b140a693c15b4c58f7dd42"
        Me.AdxRibbonButton78.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton78.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton79, "AdxRibbonButton79")
        Me.AdxRibbonButton79.Id = "adxRibbonButton_b5449a2af96c4ce19520ccbd0983285d"
        Me.AdxRibbonButton79.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton79.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton80, "AdxRibbonButton80")
        Me.AdxRibbonButton80.Id = "adxRibbonButton_6495a875cdce4f1dbeecb97c756d6032"
        Me.AdxRibbonButton80.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton80.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton82, "AdxRibbonButton82")
        Me.AdxRibbonButton82.Id = "adxRibbonButton_d57c11fe7f6b4e0f8ca28d4afe6bac3b"
        Me.AdxRibbonButton82.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton82.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton83, "AdxRibbonButton83")
        Me.AdxRibbonButton83.Id = "adxRibbonButton_a7b713c674d44c0789b02a8310ed33e9"
        Me.AdxRibbonButton83.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton83.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton84, "AdxRibbonButton84")
        Me.AdxRibbonButton84.Id = "adxRibbonButton_7f69da654a0f495bb4e3f9b8a6894f98"
        Me.AdxRibbonButton84.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton84.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonSplitButton32, "AdxRibbonSplitButton32")
        Me.AdxRibbonSplitButton32.Controls.Add(Me.AdxRibbonMenu34)
        Me.AdxRibbonSplitButton32.Id = "adxRibbonSplitButton_7e966521c69f4785a21445bab8077e68"
        Me.AdxRibbonSplitButton32.Image = 17
        Me.AdxRibbonSplitButton32.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton32.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton32.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonSplitButton32.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        Me.AdxRibbonSplitButton32.Visible = False
        resources.ApplyResources(Me.AdxRibbonMenu34, "AdxRibbonMenu34")
        Me.AdxRibbonMenu34.Controls.Add(Me.AdxRibbonButton54)
        Me.AdxRibbonMenu34.Controls.Add(Me.AdxRibbonButton55)
        Me.AdxRibbonMenu34.Controls.Add(Me.AdxRibbonButton57)
        Me.AdxRibbonMenu34.Controls.Add(Me.AdxRibbonButton60)
        Me.AdxRibbonMenu34.Controls.Add(Me.AdxRibbonButton61)
        Me.AdxRibbonMenu34.Controls.Add(Me.AdxRibbonButton62)
        Me.AdxRibbonMenu34.Controls.Add(Me.AdxRibbonButton63)
        Me.AdxRibbonMenu34.Controls.Add(Me.AdxRibbonButton65)
        Me.AdxRibbonMenu34.Id = "adxRibbonMenu_bd0c8bdcfd234cac94bd6ecd6711c699"
        Me.AdxRibbonMenu34.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu34.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton54, "AdxRibbonButton54")
        Me.AdxRibbonButton54.Id = "adxRibbonButton_a56e7f44a6524ebb88109eacb2ce7273"
        Me.AdxRibbonButton54.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton54.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton55, "AdxRibbonButton55")
        Me.AdxRibbonButton55.Id = "adxRibbonButton_ea515c218d94478381bac33deb66de51"
        Me.AdxRibbonButton55.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton55.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton57, "AdxRibbonButton57")
        Me.AdxRibbonButton57.Id = "adxRibbonButton_8a7f82ad57a247d7826abe39b2941c6b"
        Me.AdxRibbonButton57.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton57.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton60, "AdxRibbonButton60")
        Me.AdxRibbonButton60.Id = "adxRibbonButton_bd5bc444e98c4676960d9f5a20722503"
        Me.AdxRibbonButton60.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton60.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton61, "AdxRibbonButton61")
        Me.AdxRibbonButton61.Id = "adxRibbonButton_0ece0a8619f944c69d303645e48fcfc9"
        Me.AdxRibbonButton61.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton61.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton62, "AdxRibbonButton62")
        Me.AdxRibbonButton62.Id = "adxRibbonButton_206ea953b1a24cfb9fa15d6ae340e078"
        Me.AdxRibbonButton62.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton62.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton63, "AdxRibbonButton63")
        Me.AdxRibbonButton63.Id = "adxRibbonButton_7ebcb7e1d4bf4c66ba9b01650897d4ac"
        Me.AdxRibbonButton63.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton63.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton65, "AdxRibbonButton65")
        Me.AdxRibbonButton65.Id = "adxRibbonButton_5cd670628a4b4bc09b0cbf99c19aeaed"
        Me.AdxRibbonButton65.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton65.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonSplitButton33, "AdxRibbonSplitButton33")
        Me.AdxRibbonSplitButton33.Controls.Add(Me.AdxRibbonMenu35)
        Me.AdxRibbonSplitButton33.Id = "adxRibbonSplitButton_6568d33f83a641f6b2a89c1893444539"
        Me.AdxRibbonSplitButton33.Image = 18
        Me.AdxRibbonSplitButton33.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton33.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonSplitButton33.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonSplitButton33.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        resources.ApplyResources(Me.AdxRibbonMenu35, "AdxRibbonMenu35")
        Me.AdxRibbonMenu35.Controls.Add(Me.AdxRibbonButton53)
        Me.AdxRibbonMenu35.Controls.Add(Me.AdxRibbonButton64)
        Me.AdxRibbonMenu35.Controls.Add(Me.AdxRibbonButton170)
        Me.AdxRibbonMenu35.Controls.Add(Me.AdxRibbonButton121)
        Me.AdxRibbonMenu35.Controls.Add(Me.AdxRibbonMenu57)
        Me.AdxRibbonMenu35.Controls.Add(Me.AdxRibbonButton208)
        Me.AdxRibbonMenu35.Controls.Add(Me.AdxRibbonButton212)
        Me.AdxRibbonMenu35.Id = "adxRibbonMenu_e520403a99d4474eb7a09668752fd9ee"
        Me.AdxRibbonMenu35.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu35.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton53, "AdxRibbonButton53")
        Me.AdxRibbonButton53.Id = "adxRibbonButton_30f718fe7e464522914f8d24fde8d605"
        Me.AdxRibbonButton53.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton53.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonButton53.Visible = False
        resources.ApplyResources(Me.AdxRibbonButton64, "AdxRibbonButton64")
        Me.AdxRibbonButton64.Id = "adxRibbonButton_ddf178c3e24740f6b9445dea5f9773b9"
        Me.AdxRibbonButton64.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton64.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonButton64.Visible = False
        resources.ApplyResources(Me.AdxRibbonButton170, "AdxRibbonButton170")
        Me.AdxRibbonButton170.Id = "adxRibbonButton_81835d47ba034f048941a38267ecf4c5"
        Me.AdxRibbonButton170.Image = 26
        Me.AdxRibbonButton170.ImageList = Me.ImageList3
        Me.AdxRibbonButton170.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton170.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton121, "AdxRibbonButton121")
        Me.AdxRibbonButton121.Id = "adxRibbonButton_47e1d35219774c8288f10c0374fea96f"
        Me.AdxRibbonButton121.Image = 25
        Me.AdxRibbonButton121.ImageList = Me.ImageList3
        Me.AdxRibbonButton121.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton121.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonButton121.Visible = False
        resources.ApplyResources(Me.AdxRibbonMenu57, "AdxRibbonMenu57")
        Me.AdxRibbonMenu57.Controls.Add(Me.AdxRibbonButton190)
        Me.AdxRibbonMenu57.Id = "adxRibbonMenu_1a202ba53a47464db6485514b2b9486f"
        Me.AdxRibbonMenu57.Image = 35
        Me.AdxRibbonMenu57.ImageList = Me.ImageList3
        Me.AdxRibbonMenu57.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu57.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonMenu57.Visible = False
        resources.ApplyResources(Me.AdxRibbonButton190, "AdxRibbonButton190")
        Me.AdxRibbonButton190.Id = "adxRibbonButton_fbf6276cde5d4617af6eb7d1a168c13a"
        Me.AdxRibbonButton190.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton190.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton208, "AdxRibbonButton208")
        Me.AdxRibbonButton208.Id = "adxRibbonButton_6a0864ff0b4348dfa354eeb4121b283e"
        Me.AdxRibbonButton208.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton208.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonButton208.Visible = False
        resources.ApplyResources(Me.AdxRibbonButton212, "AdxRibbonButton212")
        Me.AdxRibbonButton212.Id = "adxRibbonButton_bf7cc07516484e44834ab138561d70c8"
        Me.AdxRibbonButton212.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton212.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonButton212.Visible = False
        resources.ApplyResources(Me.AdxRibbonGroup7, "AdxRibbonGroup7")
        Me.AdxRibbonGroup7.Controls.Add(Me.AdxRibbonBox5)
        Me.AdxRibbonGroup7.Controls.Add(Me.AdxRibbonBox7)
        Me.AdxRibbonGroup7.Controls.Add(Me.AdxRibbonBox6)
        Me.AdxRibbonGroup7.Id = "adxRibbonGroup_55ffa1647e864ac9882e1939a21c08fe"
        Me.AdxRibbonGroup7.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonGroup7.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonGroup7.Visible = False
        Me.AdxRibbonBox5.BoxStyle = CType(1, AddinExpress.MSO.ADXRibbonXBoxStyle)
        Me.AdxRibbonBox5.Controls.Add(Me.AdxRibbonSplitButton2)
        Me.AdxRibbonBox5.Controls.Add(Me.AdxRibbonSplitButton8)
        Me.AdxRibbonBox5.Controls.Add(Me.AdxRibbonSplitButton9)
        Me.AdxRibbonBox5.Id = "adxRibbonBox_213a82600baf4ca883cf1b4aeed8524c"
        Me.AdxRibbonBox5.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonSplitButton2, "AdxRibbonSplitButton2")
        Me.AdxRibbonSplitButton2.Controls.Add(Me.AdxRibbonMenu1)
        Me.AdxRibbonSplitButton2.Id = "adxRibbonSplitButton_fc1c6712ca1c410eb5042b0295de5fe0"
        Me.AdxRibbonSplitButton2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton2.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonMenu1, "AdxRibbonMenu1")
        Me.AdxRibbonMenu1.Controls.Add(Me.AdxRibbonButton8)
        Me.AdxRibbonMenu1.Controls.Add(Me.AdxRibbonButton9)
        Me.AdxRibbonMenu1.Controls.Add(Me.AdxRibbonButton10)
        Me.AdxRibbonMenu1.Controls.Add(Me.AdxRibbonButton11)
        Me.AdxRibbonMenu1.Controls.Add(Me.AdxRibbonButton12)
        Me.AdxRibbonMenu1.Id = "adxRibbonMenu_b07ca6ad1d344356929a8e56bd9d02c4"
        Me.AdxRibbonMenu1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu1.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton8, "AdxRibbonButton8")
        Me.AdxRibbonButton8.Id = "adxRibbonButton_c989bc02999c4cabbb3088ed085fb251"
        Me.AdxRibbonButton8.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton8.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton9, "AdxRibbonButton9")
        Me.AdxRibbonButton9.Id = "adxRibbonButton_fa95c0ca150a40848ecb488a4500f840"
        Me.AdxRibbonButton9.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton9.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton10, "AdxRibbonButton10")
        Me.AdxRibbonButton10.Id = "adxRibbonButton_a1f1c75c9ac24d7ab7bdd33ead2b9128"
        Me.AdxRibbonButton10.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton10.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton11, "AdxRibbonButton11")
        Me.AdxRibbonButton11.Id = "adxRibbonButton_ff8be0cffaab4887b55a85ee38f963cb"
        Me.AdxRibbonButton11.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton11.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton12, "AdxRibbonButton12")
        Me.AdxRibbonButton12.Id = "adxRibbonButton_f3935b864648411488baf03cf9e28b11"
        Me.AdxRibbonButton12.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton12.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonSplitButton8, "AdxRibbonSplitButton8")
        Me.AdxRibbonSplitButton8.Controls.Add(Me.AdxRibbonMenu10)
        Me.AdxRibbonSplitButton8.Id = "adxRibbonSplitButton_0adbebfc9dec4d09a8567620cd95ec06"
        Me.AdxRibbonSplitButton8.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton8.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonMenu10, "AdxRibbonMenu10")
        Me.AdxRibbonMenu10.Controls.Add(Me.AdxRibbonCheckBox4)
        Me.AdxRibbonMenu10.Controls.Add(Me.AdxRibbonCheckBox5)
        Me.AdxRibbonMenu10.Controls.Add(Me.AdxRibbonSplitButton7)
        Me.AdxRibbonMenu10.Controls.Add(Me.AdxRibbonSplitButton10)
        Me.AdxRibbonMenu10.Controls.Add(Me.AdxRibbonSplitButton11)
        Me.AdxRibbonMenu10.Id = "adxRibbonMenu_762dc95cea4946f1a4c14ddba4cb4aa6"
        Me.AdxRibbonMenu10.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu10.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonCheckBox4, "AdxRibbonCheckBox4")
        Me.AdxRibbonCheckBox4.Id = "adxRibbonCheckBox_ce41f79337654f65aad7660a9e59b60d"
        Me.AdxRibbonCheckBox4.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonCheckBox5, "AdxRibbonCheckBox5")
        Me.AdxRibbonCheckBox5.Id = "adxRibbonCheckBox_369ab745e8ae49ea9205efd943db7116"
        Me.AdxRibbonCheckBox5.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonSplitButton7, "AdxRibbonSplitButton7")
        Me.AdxRibbonSplitButton7.Controls.Add(Me.AdxRibbonMenu9)
        Me.AdxRibbonSplitButton7.Id = "adxRibbonSplitButton_19cdc452a5dc40c78eb384dff5ece1c3"
        Me.AdxRibbonSplitButton7.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton7.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonMenu9.Controls.Add(Me.AdxRibbonCheckBox6)
        Me.AdxRibbonMenu9.Id = "adxRibbonMenu_0148c7e8836a49748eed4d0f54a47483"
        Me.AdxRibbonMenu9.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu9.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonCheckBox6, "AdxRibbonCheckBox6")
        Me.AdxRibbonCheckBox6.Id = "adxRibbonCheckBox_d172f42e7c884ae9bffe53565bcb2f60"
        Me.AdxRibbonCheckBox6.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonSplitButton10, "AdxRibbonSplitButton10")
        Me.AdxRibbonSplitButton10.Controls.Add(Me.AdxRibbonMenu12)
        Me.AdxRibbonSplitButton10.Id = "adxRibbonSplitButton_787f33d100984a8ca53c39338046d593"
        Me.AdxRibbonSplitButton10.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton10.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonMenu12, "AdxRibbonMenu12")
        Me.AdxRibbonMenu12.Controls.Add(Me.AdxRibbonButton17)
        Me.AdxRibbonMenu12.Controls.Add(Me.AdxRibbonButton18)
        Me.AdxRibbonMenu12.Controls.Add(Me.AdxRibbonButton19)
        Me.AdxRibbonMenu12.Id = "adxRibbonMenu_dfbf7fe77f4442d1aa606cb88a177359"
        Me.AdxRibbonMenu12.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu12.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton17, "AdxRibbonButton17")
        Me.AdxRibbonButton17.Id = "adxRibbonButton_cc483028142a435aa58b35eec6313076"
        Me.AdxRibbonButton17.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton17.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton18, "AdxRibbonButton18")
        Me.AdxRibbonButton18.Id = "adxRibbonButton_c6130bf104444a5892bac15f29f6ced9"
        Me.AdxRibbonButton18.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton18.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton19, "AdxRibbonButton19")
        Me.AdxRibbonButton19.Id = "adxRibbonButton_f70a446e897f4e2aac8abb28ad45a3e5"
        Me.AdxRibbonButton19.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton19.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonSplitButton11, "AdxRibbonSplitButton11")
        Me.AdxRibbonSplitButton11.Controls.Add(Me.AdxRibbonMenu13)
        Me.AdxRibbonSplitButton11.Id = "adxRibbonSplitButton_13f45eec982044528ca211889c3307c2"
        Me.AdxRibbonSplitButton11.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton11.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonMenu13, "AdxRibbonMenu13")
        Me.AdxRibbonMenu13.Controls.Add(Me.AdxRibbonButton20)
        Me.AdxRibbonMenu13.Controls.Add(Me.AdxRibbonButton21)
        Me.AdxRibbonMenu13.Controls.Add(Me.AdxRibbonButton22)
        Me.AdxRibbonMenu13.Id = "adxRibbonMenu_6ed8e89fedff44e4bb96ffec57575e67"
        Me.AdxRibbonMenu13.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu13.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton20, "AdxRibbonButton20")
        Me.AdxRibbonButton20.Id = "adxRibbonButton_054bcfacc1f34942a9db9bc797206dd1"
        Me.AdxRibbonButton20.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton20.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton21, "AdxRibbonButton21")
        Me.AdxRibbonButton21.Id = "adxRibbonButton_9ad99cae61af42669150f192f787155b"
        Me.AdxRibbonButton21.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton21.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton22, "AdxRibbonButton22")
        Me.AdxRibbonButton22.Id = "adxRibbonButton_0b0b92fdf2914eb88f7f395456c7cf0b"
        Me.AdxRibbonButton22.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton22.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonSplitButton9, "AdxRibbonSplitButton9")
        Me.AdxRibbonSplitButton9.Controls.Add(Me.AdxRibbonMenu11)
        Me.AdxRibbonSplitButton9.Id = "adxRibbonSplitButton_0c33700904364100b6cc0845c66cd71e"
        Me.AdxRibbonSplitButton9.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton9.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonMenu11, "AdxRibbonMenu11")
        Me.AdxRibbonMenu11.Controls.Add(Me.AdxRibbonCheckBox7)
        Me.AdxRibbonMenu11.Controls.Add(Me.AdxRibbonCheckBox8)
        Me.AdxRibbonMenu11.Controls.Add(Me.AdxRibbonCheckBox9)
        Me.AdxRibbonMenu11.Controls.Add(Me.AdxRibbonCheckBox10)
        Me.AdxRibbonMenu11.Controls.Add(Me.AdxRibbonSplitButton12)
        Me.AdxRibbonMenu11.Id = "adxRibbonMenu_990b57622f30448aba36da43835bb42f"
        Me.AdxRibbonMenu11.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu11.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonCheckBox7, "AdxRibbonCheckBox7")
        Me.AdxRibbonCheckBox7.Id = "adxRibbonCheckBox_fff80de7887b4952a5280f3500cce1f9"
        Me.AdxRibbonCheckBox7.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonCheckBox8, "AdxRibbonCheckBox8")
        Me.AdxRibbonCheckBox8.Id = "adxRibbonCheckBox_e75f417ff668474a8744f857747a17d8"
        Me.AdxRibbonCheckBox8.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonCheckBox9, "AdxRibbonCheckBox9")
        Me.AdxRibbonCheckBox9.Id = "adxRibbonCheckBox_7000fd379b6f4b27bb3705767a8e6651"
        Me.AdxRibbonCheckBox9.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonCheckBox10, "AdxRibbonCheckBox10")
        Me.AdxRibbonCheckBox10.Id = "adxRibbonCheckBox_14b49cdadc464b08be1e44a25ed589e4"
        Me.AdxRibbonCheckBox10.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonSplitButton12, "AdxRibbonSplitButton12")
        Me.AdxRibbonSplitButton12.Controls.Add(Me.AdxRibbonMenu14)
        Me.AdxRibbonSplitButton12.Id = "adxRibbonSplitButton_f93f6d45850547d3951b9d5e08b9559b"
        Me.AdxRibbonSplitButton12.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton12.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonMenu14, "AdxRibbonMenu14")
        Me.AdxRibbonMenu14.Controls.Add(Me.AdxRibbonButton23)
        Me.AdxRibbonMenu14.Controls.Add(Me.AdxRibbonButton24)
        Me.AdxRibbonMenu14.Controls.Add(Me.AdxRibbonButton25)
        Me.AdxRibbonMenu14.Id = "adxRibbonMenu_cf56f0382d3a47358f8a2a58f82d2e2f"
        Me.AdxRibbonMenu14.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu14.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton23, "AdxRibbonButton23")
        Me.AdxRibbonButton23.Id = "adxRibbonButton_39a152b1faa64f4bafd856c2d2aeb6be"
        Me.AdxRibbonButton23.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton23.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton24, "AdxRibbonButton24")
        Me.AdxRibbonButton24.Id = "adxRibbonButton_886e8604e50d4315ac376c2d443e5b95"
        Me.AdxRibbonButton24.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton24.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton25, "AdxRibbonButton25")
        Me.AdxRibbonButton25.Id = "adxRibbonButton_f8e56734b57c4400a48ea2aee8e46ec1"
        Me.AdxRibbonButton25.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton25.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonBox7.BoxStyle = CType(1, AddinExpress.MSO.ADXRibbonXBoxStyle)
        Me.AdxRibbonBox7.Controls.Add(Me.AdxRibbonSplitButton15)
        Me.AdxRibbonBox7.Controls.Add(Me.AdxRibbonSplitButton13)
        Me.AdxRibbonBox7.Controls.Add(Me.AdxRibbonComboBox1)
        Me.AdxRibbonBox7.Id = "adxRibbonBox_b8d5ae556b004f90b6ee4b0a4ce01129"
        Me.AdxRibbonBox7.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonSplitButton15, "AdxRibbonSplitButton15")
        Me.AdxRibbonSplitButton15.Controls.Add(Me.AdxRibbonMenu17)
        Me.AdxRibbonSplitButton15.Id = "adxRibbonSplitButton_11755c740b8745f4b873a5edd698709f"
        Me.AdxRibbonSplitButton15.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton15.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonMenu17, "AdxRibbonMenu17")
        Me.AdxRibbonMenu17.Controls.Add(Me.AdxRibbonSplitButton16)
        Me.AdxRibbonMenu17.Controls.Add(Me.AdxRibbonCheckBox11)
        Me.AdxRibbonMenu17.Id = "adxRibbonMenu_3c22f2a4293f4ec49144d8df3185ef62"
        Me.AdxRibbonMenu17.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu17.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonSplitButton16, "AdxRibbonSplitButton16")
        Me.AdxRibbonSplitButton16.Controls.Add(Me.AdxRibbonMenu18)
        Me.AdxRibbonSplitButton16.Id = "adxRibbonSplitButton_518641bde1864a459048332e7081c4e8"
        Me.AdxRibbonSplitButton16.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton16.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonMenu18, "AdxRibbonMenu18")
        Me.AdxRibbonMenu18.Controls.Add(Me.AdxRibbonButton36)
        Me.AdxRibbonMenu18.Controls.Add(Me.AdxRibbonButton37)
        Me.AdxRibbonMenu18.Controls.Add(Me.AdxRibbonButton38)
        Me.AdxRibbonMenu18.Controls.Add(Me.AdxRibbonButton39)
        Me.AdxRibbonMenu18.Id = "adxRibbonMenu_474124bfd4654918af7bb37a5539cd5d"
        Me.AdxRibbonMenu18.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu18.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton36, "AdxRibbonButton36")
        Me.AdxRibbonButton36.Id = "adxRibbonButton_7c92c4172ace42ff865d0c316818fe59"
        Me.AdxRibbonButton36.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton36.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton37, "AdxRibbonButton37")
        Me.AdxRibbonButton37.Id = "adxRibbonButton_c46cec6400d648e394baef64db41c5e5"
        Me.AdxRibbonButton37.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton37.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton38, "AdxRibbonButton38")
        Me.AdxRibbonButton38.Id = "adxRibbonButton_2456e79f5fcc45828e40bd005dbe69da"
        Me.AdxRibbonButton38.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton38.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton39, "AdxRibbonButton39")
        Me.AdxRibbonButton39.Id = "adxRibbonButton_b0d5384b5fc1414681947e3bf75692bf"
        Me.AdxRibbonButton39.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton39.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonCheckBox11, "AdxRibbonCheckBox11")
        Me.AdxRibbonCheckBox11.Id = "adxRibbonCheckBox_f5204853d6ae405789dae367e36be6d7"
        Me.AdxRibbonCheckBox11.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonSplitButton13, "AdxRibbonSplitButton13")
        Me.AdxRibbonSplitButton13.Controls.Add(Me.AdxRibbonMenu15)
        Me.AdxRibbonSplitButton13.Id = "adxRibbonSplitButton_1e43149291c14e249dfe6fdc120514ec"
        Me.AdxRibbonSplitButton13.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton13.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonMenu15, "AdxRibbonMenu15")
        Me.AdxRibbonMenu15.Controls.Add(Me.AdxRibbonSplitButton14)
        Me.AdxRibbonMenu15.Controls.Add(Me.AdxRibbonButton26)
        Me.AdxRibbonMenu15.Controls.Add(Me.AdxRibbonButton27)
        Me.AdxRibbonMenu15.Controls.Add(Me.AdxRibbonButton28)
        Me.AdxRibbonMenu15.Controls.Add(Me.AdxRibbonButton29)
        Me.AdxRibbonMenu15.Controls.Add(Me.AdxRibbonButton34)
        Me.AdxRibbonMenu15.Controls.Add(Me.AdxRibbonButton35)
        Me.AdxRibbonMenu15.Id = "adxRibbonMenu_5f774bd7b2864d49af01a2352d4a46d9"
        Me.AdxRibbonMenu15.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu15.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonSplitButton14, "AdxRibbonSplitButton14")
        Me.AdxRibbonSplitButton14.Controls.Add(Me.AdxRibbonMenu16)
        Me.AdxRibbonSplitButton14.Id = "adxRibbonSplitButton_fe1c7d4bf9674dae9c86bebb7bc95133"
        Me.AdxRibbonSplitButton14.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton14.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonMenu16, "AdxRibbonMenu16")
        Me.AdxRibbonMenu16.Controls.Add(Me.AdxRibbonButton30)
        Me.AdxRibbonMenu16.Controls.Add(Me.AdxRibbonButton31)
        Me.AdxRibbonMenu16.Controls.Add(Me.AdxRibbonButton32)
        Me.AdxRibbonMenu16.Controls.Add(Me.AdxRibbonButton33)
        Me.AdxRibbonMenu16.Id = "adxRibbonMenu_43c65a1ed3504bbca11380d6e6fab9e1"
        Me.AdxRibbonMenu16.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu16.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton30, "AdxRibbonButton30")
        Me.AdxRibbonButton30.Id = "adxRibbonButton_3f7debdd7fa545139dacfe010860ed50"
        Me.AdxRibbonButton30.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton30.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton31, "AdxRibbonButton31")
        Me.AdxRibbonButton31.Id = "adxRibbonButton_f34b74c09aa24113bdb5d9159eb0af19"
        Me.AdxRibbonButton31.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton31.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton32, "AdxRibbonButton32")
        Me.AdxRibbonButton32.Id = "adxRibbonButton_aa1132d844074d94ae57bd3031c62cb1"
        Me.AdxRibbonButton32.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton32.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton33, "AdxRibbonButton33")
        Me.AdxRibbonButton33.Id = "adxRibbonButton_cac2127ccda647fe9784b5f03d4edae6"
        Me.AdxRibbonButton33.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton33.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton26, "AdxRibbonButton26")
        Me.AdxRibbonButton26.Id = "adxRibbonButton_8f9d1f0e95584853b09c11e2d2b32c51"
        Me.AdxRibbonButton26.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton26.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton27, "AdxRibbonButton27")
        Me.AdxRibbonButton27.Id = "adxRibbonButton_9090f71e681b4a019b4ac6d324912db8"
        Me.AdxRibbonButton27.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton27.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton28, "AdxRibbonButton28")
        Me.AdxRibbonButton28.Id = "adxRibbonButton_0c41608743884839b16bc7c9589af409"
        Me.AdxRibbonButton28.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton28.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton29, "AdxRibbonButton29")
        Me.AdxRibbonButton29.Id = "adxRibbonButton_39b40efaa9434a9897f06ecf2ffe976f"
        Me.AdxRibbonButton29.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton29.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton34, "AdxRibbonButton34")
        Me.AdxRibbonButton34.Id = "adxRibbonButton_6a8bc7e81fc24ffaa2ad13da5642929a"
        Me.AdxRibbonButton34.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton34.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton35, "AdxRibbonButton35")
        Me.AdxRibbonButton35.Id = "adxRibbonButton_ea87ab4840ef450e8d6a9587d570c88f"
        Me.AdxRibbonButton35.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton35.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonComboBox1, "AdxRibbonComboBox1")
        Me.AdxRibbonComboBox1.Id = "adxRibbonComboBox_c7eca09b69e44182b568c3f6256ee9cf"
        Me.AdxRibbonComboBox1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonComboBox1.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonBox6.BoxStyle = CType(1, AddinExpress.MSO.ADXRibbonXBoxStyle)
        Me.AdxRibbonBox6.Controls.Add(Me.AdxRibbonEditBox2)
        Me.AdxRibbonBox6.Controls.Add(Me.AdxRibbonSplitButton17)
        Me.AdxRibbonBox6.Controls.Add(Me.AdxRibbonSplitButton26)
        Me.AdxRibbonBox6.Id = "adxRibbonBox_bb387e5c2d9646fdae02bbbf5af41a2b"
        Me.AdxRibbonBox6.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonEditBox2, "AdxRibbonEditBox2")
        Me.AdxRibbonEditBox2.Id = "adxRibbonEditBox_c3e7c50e8b0c4bfca52abcb694bafb26"
        Me.AdxRibbonEditBox2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonEditBox2.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonSplitButton17, "AdxRibbonSplitButton17")
        Me.AdxRibbonSplitButton17.Controls.Add(Me.AdxRibbonMenu19)
        Me.AdxRibbonSplitButton17.Id = "adxRibbonSplitButton_7c6602e5e4c9492b9fd161595e2eaf9a"
        Me.AdxRibbonSplitButton17.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton17.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonMenu19, "AdxRibbonMenu19")
        Me.AdxRibbonMenu19.Controls.Add(Me.AdxRibbonCheckBox12)
        Me.AdxRibbonMenu19.Controls.Add(Me.AdxRibbonCheckBox13)
        Me.AdxRibbonMenu19.Controls.Add(Me.AdxRibbonCheckBox14)
        Me.AdxRibbonMenu19.Controls.Add(Me.AdxRibbonCheckBox15)
        Me.AdxRibbonMenu19.Id = "adxRibbonMenu_8b3585b0d9694cbebb72b90ec30845c9"
        Me.AdxRibbonMenu19.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu19.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonCheckBox12, "AdxRibbonCheckBox12")
        Me.AdxRibbonCheckBox12.Id = "adxRibbonCheckBox_8af7d80b9fa1408d9b21dd0ebda4d586"
        Me.AdxRibbonCheckBox12.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonCheckBox13, "AdxRibbonCheckBox13")
        Me.AdxRibbonCheckBox13.Id = "adxRibbonCheckBox_002083d57ddc49e5ad24aa1a2a92ae52"
        Me.AdxRibbonCheckBox13.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonCheckBox14, "AdxRibbonCheckBox14")
        Me.AdxRibbonCheckBox14.Id = "adxRibbonCheckBox_270f231bdb7b4751be7633bef5fdc3b8"
        Me.AdxRibbonCheckBox14.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonCheckBox15, "AdxRibbonCheckBox15")
        Me.AdxRibbonCheckBox15.Id = "adxRibbonCheckBox_16a86d7d694c4d5196022d917bcb964b"
        Me.AdxRibbonCheckBox15.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonSplitButton26, "AdxRibbonSplitButton26")
        Me.AdxRibbonSplitButton26.Controls.Add(Me.AdxRibbonMenu28)
        Me.AdxRibbonSplitButton26.Id = "adxRibbonSplitButton_fa2901d711fc44f6ae349314046b9fff"
        Me.AdxRibbonSplitButton26.Image = 4
        Me.AdxRibbonSplitButton26.ImageList = Me.ImageList1
        Me.AdxRibbonSplitButton26.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton26.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonMenu28, "AdxRibbonMenu28")
        Me.AdxRibbonMenu28.Id = "adxRibbonMenu_4259c762727147c295084d859084d86c"
        Me.AdxRibbonMenu28.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu28.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonGroup6, "AdxRibbonGroup6")
        Me.AdxRibbonGroup6.Controls.Add(Me.AdxRibbonButton49)
        Me.AdxRibbonGroup6.Id = "adxRibbonGroup_39c8151569a94d7eaef01324312fddf6"
        Me.AdxRibbonGroup6.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonGroup6.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonGroup6.Visible = False
        resources.ApplyResources(Me.AdxRibbonButton49, "AdxRibbonButton49")
        Me.AdxRibbonButton49.Id = "adxRibbonButton_a232f5ce4b1a4d319453edf9278921e1"
        Me.AdxRibbonButton49.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton49.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonGroup9, "AdxRibbonGroup9")
        Me.AdxRibbonGroup9.Controls.Add(Me.AdxRibbonButton56)
        Me.AdxRibbonGroup9.Id = "adxRibbonGroup_2f8eceef541945ee90119d5a7b32c006"
        Me.AdxRibbonGroup9.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonGroup9.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonGroup9.Visible = False
        resources.ApplyResources(Me.AdxRibbonButton56, "AdxRibbonButton56")
        Me.AdxRibbonButton56.Id = "adxRibbonButton_747e42e98b284994bc726a2ae80d2648"
        Me.AdxRibbonButton56.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton56.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonGroup10, "AdxRibbonGroup10")
        Me.AdxRibbonGroup10.Controls.Add(Me.AdxRibbonButton50)
        Me.AdxRibbonGroup10.Id = "adxRibbonGroup_63020ab8b6c245808a46d92389326b39"
        Me.AdxRibbonGroup10.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonGroup10.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonGroup10.Visible = False
        resources.ApplyResources(Me.AdxRibbonButton50, "AdxRibbonButton50")
        Me.AdxRibbonButton50.Id = "adxRibbonButton_7629294d6f884b8c9f2aec1bbed1eec2"
        Me.AdxRibbonButton50.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton50.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonGroup5, "AdxRibbonGroup5")
        Me.AdxRibbonGroup5.Controls.Add(Me.AdxRibbonSplitButton53)
        Me.AdxRibbonGroup5.Controls.Add(Me.AdxRibbonButton204)
        Me.AdxRibbonGroup5.Controls.Add(Me.AdxRibbonButton205)
        Me.AdxRibbonGroup5.Controls.Add(Me.AdxRibbonButton119)
        Me.AdxRibbonGroup5.Controls.Add(Me.AdxRibbonButton180)
        Me.AdxRibbonGroup5.Controls.Add(Me.AdxRibbonButton207)
        Me.AdxRibbonGroup5.Id = "adxRibbonGroup_7c9bf2ae3e934f8a9c4bba52cf46475d"
        Me.AdxRibbonGroup5.Image = 20
        Me.AdxRibbonGroup5.ImageList = Me.ImageList3
        Me.AdxRibbonGroup5.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonGroup5.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonSplitButton53, "AdxRibbonSplitButton53")
        Me.AdxRibbonSplitButton53.Controls.Add(Me.AdxRibbonMenu53)
        Me.AdxRibbonSplitButton53.Id = "adxRibbonSplitButton_614dd098e7cb4c958898126b08bbe722"
        Me.AdxRibbonSplitButton53.Image = 36
        Me.AdxRibbonSplitButton53.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton53.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonSplitButton53.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonSplitButton53.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        resources.ApplyResources(Me.AdxRibbonMenu53, "AdxRibbonMenu53")
        Me.AdxRibbonMenu53.Controls.Add(Me.AdxRibbonButton177)
        Me.AdxRibbonMenu53.Controls.Add(Me.AdxRibbonButton179)
        Me.AdxRibbonMenu53.Controls.Add(Me.AdxRibbonButton178)
        Me.AdxRibbonMenu53.Controls.Add(Me.AdxRibbonButton193)
        Me.AdxRibbonMenu53.Id = "adxRibbonMenu_daad59848bb34a76927e2f1e5e99f2b9"
        Me.AdxRibbonMenu53.Image = 24
        Me.AdxRibbonMenu53.ImageList = Me.ImageList3
        Me.AdxRibbonMenu53.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu53.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton177, "AdxRibbonButton177")
        Me.AdxRibbonButton177.Id = "adxRibbonButton_b3d45d9f6c9742f597aa385368e282dd"
        Me.AdxRibbonButton177.Image = 24
        Me.AdxRibbonButton177.ImageList = Me.ImageList3
        Me.AdxRibbonButton177.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton177.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton179, "AdxRibbonButton179")
        Me.AdxRibbonButton179.Id = "adxRibbonButton_90ce19ade199470887952e42f151648c"
        Me.AdxRibbonButton179.Image = 24
        Me.AdxRibbonButton179.ImageList = Me.ImageList3
        Me.AdxRibbonButton179.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton179.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton178, "AdxRibbonButton178")
        Me.AdxRibbonButton178.Id = "adxRibbonButton_763d3c8dc41d412a9e0262ccc7ebf428"
        Me.AdxRibbonButton178.Image = 24
        Me.AdxRibbonButton178.ImageList = Me.ImageList3
        Me.AdxRibbonButton178.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton178.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonButton193, "AdxRibbonButton193")
        Me.AdxRibbonButton193.Id = "adxRibbonButton_20bebac582814dceb5f5426885702492"
        Me.AdxRibbonButton193.Image = 24
        Me.AdxRibbonButton193.ImageList = Me.ImageList3
        Me.AdxRibbonButton193.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton193.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonButton193.Visible = False
        resources.ApplyResources(Me.AdxRibbonButton204, "AdxRibbonButton204")
        Me.AdxRibbonButton204.Id = "adxRibbonButton_220582bf4fc04655b68573f91747f62c"
        Me.AdxRibbonButton204.Image = 39
        Me.AdxRibbonButton204.ImageList = Me.ImageList3
        Me.AdxRibbonButton204.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonButton204.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonButton204.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        resources.ApplyResources(Me.AdxRibbonButton205, "AdxRibbonButton205")
        Me.AdxRibbonButton205.Id = "adxRibbonButton_939f967a5fdf47f6b1071790b2a9ec83"
        Me.AdxRibbonButton205.Image = 37
        Me.AdxRibbonButton205.ImageList = Me.ImageList3
        Me.AdxRibbonButton205.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonButton205.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonButton205.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        resources.ApplyResources(Me.AdxRibbonButton119, "AdxRibbonButton119")
        Me.AdxRibbonButton119.Id = "adxRibbonButton_13a1fa2acc7f4ff2a8cc87cc1bec4ca1"
        Me.AdxRibbonButton119.Image = 45
        Me.AdxRibbonButton119.ImageList = Me.ImageList3
        Me.AdxRibbonButton119.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton119.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonButton119.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        Me.AdxRibbonButton119.Visible = False
        resources.ApplyResources(Me.AdxRibbonButton180, "AdxRibbonButton180")
        Me.AdxRibbonButton180.Id = "adxRibbonButton_aca04687ca624171a2b4df75719696b2"
        Me.AdxRibbonButton180.Image = 43
        Me.AdxRibbonButton180.ImageList = Me.ImageList3
        Me.AdxRibbonButton180.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonButton180.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonButton180.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        resources.ApplyResources(Me.AdxRibbonButton207, "AdxRibbonButton207")
        Me.AdxRibbonButton207.Id = "adxRibbonButton_d01083cc16c143e4a0354d68d95d14c3"
        Me.AdxRibbonButton207.Image = 43
        Me.AdxRibbonButton207.ImageList = Me.ImageList3
        Me.AdxRibbonButton207.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonButton207.Ribbons = CType(524288L, AddinExpress.MSO.ADXRibbons)
        Me.AdxRibbonButton207.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        Me.AdxRibbonButton207.Visible = False
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "PropertiesHH.bmp")
        resources.ApplyResources(Me.AdxRibbonLabel1, "AdxRibbonLabel1")
        Me.AdxRibbonLabel1.Id = "adxRibbonLabel_fba2bac98f0547d59c7c48ed6fb717db"
        Me.AdxRibbonLabel1.Ribbons = CType(7864320L, AddinExpress.MSO.ADXRibbons)
        resources.ApplyResources(Me.AdxRibbonGroup12, "AdxRibbonGroup12")
        Me.AdxRibbonGroup12.Id = "adxRibbonGroup_5ea0d2b144f54e328545b72043c9571a"
        Me.AdxRibbonGroup12.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonGroup12.Ribbons = CType(7864320L, AddinExpress.MSO.ADXRibbons)
    End Sub

End Class
