Partial Class AddinModule
    Inherits AddinExpress.MSO.ADXAddinModule

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddinModule))
        Me.adxExcelEvents = New AddinExpress.MSO.ADXExcelAppEvents(Me.components)
        Me.AdxRibbonTab1 = New AddinExpress.MSO.ADXRibbonTab(Me.components)
        Me.AdxRibbonGroup13 = New AddinExpress.MSO.ADXRibbonGroup(Me.components)
        Me.AdxRibbonMenu54 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonSplitButton45 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu48 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton194 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.AdxRibbonButton104 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton105 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.AdxRibbonSplitButton47 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu50 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton106 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton107 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton54 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu55 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton195 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton48 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu51 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton110 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton111 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton112 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonMenuSeparator4 = New AddinExpress.MSO.ADXRibbonMenuSeparator(Me.components)
        Me.AdxRibbonButton109 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton114 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonMenuSeparator5 = New AddinExpress.MSO.ADXRibbonMenuSeparator(Me.components)
        Me.AdxRibbonButton113 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton56 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu58 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton202 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton203 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton25 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu24 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonSplitButton29 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu25 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton46 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton47 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton48 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton77 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton49 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu26 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton163 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton164 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton165 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton166 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton167 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton168 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton169 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton50 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu27 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton173 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton174 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton175 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton51 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu31 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton45 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton52 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu52 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton183 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton184 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton185 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton186 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton187 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton188 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton5 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu4 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton108 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton206 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonMenuSeparator7 = New AddinExpress.MSO.ADXRibbonMenuSeparator(Me.components)
        Me.AdxRibbonButton123 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton124 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton125 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton171 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton172 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonGroup15 = New AddinExpress.MSO.ADXRibbonGroup(Me.components)
        Me.AdxRibbonBox4 = New AddinExpress.MSO.ADXRibbonBox(Me.components)
        Me.AdxRibbonLabel2 = New AddinExpress.MSO.ADXRibbonLabel(Me.components)
        Me.AdxRibbonDropDown1 = New AddinExpress.MSO.ADXRibbonDropDown(Me.components)
        Me.AdxRibbonGroup1 = New AddinExpress.MSO.ADXRibbonGroup(Me.components)
        Me.AdxRibbonBox9 = New AddinExpress.MSO.ADXRibbonBox(Me.components)
        Me.AdxRibbonButton51 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton30 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu32 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton86 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton87 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton88 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton181 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton4 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu3 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton191 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton192 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonGroup2 = New AddinExpress.MSO.ADXRibbonGroup(Me.components)
        Me.AdxRibbonBox10 = New AddinExpress.MSO.ADXRibbonBox(Me.components)
        Me.AdxRibbonBox14 = New AddinExpress.MSO.ADXRibbonBox(Me.components)
        Me.AdxRibbonButton120 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonEditBox4 = New AddinExpress.MSO.ADXRibbonEditBox(Me.components)
        Me.AdxRibbonButton1 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton182 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton1 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu40 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton2 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton3 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton4 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton5 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton6 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton89 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton90 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton91 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton92 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton93 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton55 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu56 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton196 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton197 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonBox11 = New AddinExpress.MSO.ADXRibbonBox(Me.components)
        Me.AdxRibbonSplitButton38 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu41 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonSplitButton43 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu46 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton7 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton85 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton94 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonMenuSeparator1 = New AddinExpress.MSO.ADXRibbonMenuSeparator(Me.components)
        Me.AdxRibbonButton99 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton44 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu47 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton96 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton95 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton97 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonMenuSeparator2 = New AddinExpress.MSO.ADXRibbonMenuSeparator(Me.components)
        Me.AdxRibbonButton98 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton46 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu49 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton101 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton100 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton102 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonMenuSeparator3 = New AddinExpress.MSO.ADXRibbonMenuSeparator(Me.components)
        Me.AdxRibbonButton103 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonBox8 = New AddinExpress.MSO.ADXRibbonBox(Me.components)
        Me.AdxRibbonSplitButton37 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu39 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonCheckBox16 = New AddinExpress.MSO.ADXRibbonCheckBox(Me.components)
        Me.AdxRibbonBox12 = New AddinExpress.MSO.ADXRibbonBox(Me.components)
        Me.AdxRibbonSplitButton27 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu29 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonSplitButton39 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu42 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton40 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton41 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton42 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton28 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu30 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonCheckBox20 = New AddinExpress.MSO.ADXRibbonCheckBox(Me.components)
        Me.AdxRibbonSplitButton41 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu44 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton43 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton44 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton40 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu43 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonCheckBox21 = New AddinExpress.MSO.ADXRibbonCheckBox(Me.components)
        Me.AdxRibbonSplitButton42 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu45 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonGroup3 = New AddinExpress.MSO.ADXRibbonGroup(Me.components)
        Me.AdxRibbonBox2 = New AddinExpress.MSO.ADXRibbonBox(Me.components)
        Me.AdxRibbonButton14 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonEditBox3 = New AddinExpress.MSO.ADXRibbonEditBox(Me.components)
        Me.AdxRibbonButton13 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton15 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton3 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu2 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton16 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton115 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton116 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonGroup11 = New AddinExpress.MSO.ADXRibbonGroup(Me.components)
        Me.AdxRibbonBox1 = New AddinExpress.MSO.ADXRibbonBox(Me.components)
        Me.AdxRibbonButton117 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonEditBox1 = New AddinExpress.MSO.ADXRibbonEditBox(Me.components)
        Me.AdxRibbonButton118 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton189 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonGroup4 = New AddinExpress.MSO.ADXRibbonGroup(Me.components)
        Me.AdxRibbonGroup8 = New AddinExpress.MSO.ADXRibbonGroup(Me.components)
        Me.AdxRibbonBox3 = New AddinExpress.MSO.ADXRibbonBox(Me.components)
        Me.AdxRibbonSplitButton6 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu5 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonSplitButton20 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu8 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton129 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton130 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton131 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton132 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton133 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton21 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu20 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton141 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton142 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton151 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton152 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton176 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton154 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton160 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton161 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton22 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu21 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton134 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton135 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton136 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton137 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton138 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton139 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton140 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton146 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton147 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton148 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton149 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton150 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton23 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu22 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton143 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton144 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton145 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton159 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton162 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton153 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton18 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu6 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonSplitButton19 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu7 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton122 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton126 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton127 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton128 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton24 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu23 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton155 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton156 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton157 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton158 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonBox13 = New AddinExpress.MSO.ADXRibbonBox(Me.components)
        Me.AdxRibbonSplitButton31 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu33 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonSplitButton34 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu36 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton73 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton72 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton52 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton69 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton35 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu37 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton67 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton66 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton75 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton81 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton36 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu38 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton71 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton70 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton68 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton59 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton58 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton74 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonCheckBox17 = New AddinExpress.MSO.ADXRibbonCheckBox(Me.components)
        Me.AdxRibbonCheckBox18 = New AddinExpress.MSO.ADXRibbonCheckBox(Me.components)
        Me.AdxRibbonButton76 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton78 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton79 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton80 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton82 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton83 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton84 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton32 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu34 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton54 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton55 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton57 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton60 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton61 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton62 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton63 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton65 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton33 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu35 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton53 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton64 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton170 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton121 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonMenu57 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton190 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton208 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton212 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonGroup7 = New AddinExpress.MSO.ADXRibbonGroup(Me.components)
        Me.AdxRibbonBox5 = New AddinExpress.MSO.ADXRibbonBox(Me.components)
        Me.AdxRibbonSplitButton2 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu1 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton8 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton9 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton10 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton11 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton12 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton8 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu10 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonCheckBox4 = New AddinExpress.MSO.ADXRibbonCheckBox(Me.components)
        Me.AdxRibbonCheckBox5 = New AddinExpress.MSO.ADXRibbonCheckBox(Me.components)
        Me.AdxRibbonSplitButton7 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu9 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonCheckBox6 = New AddinExpress.MSO.ADXRibbonCheckBox(Me.components)
        Me.AdxRibbonSplitButton10 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu12 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton17 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton18 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton19 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton11 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu13 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton20 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton21 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton22 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonSplitButton9 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu11 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonCheckBox7 = New AddinExpress.MSO.ADXRibbonCheckBox(Me.components)
        Me.AdxRibbonCheckBox8 = New AddinExpress.MSO.ADXRibbonCheckBox(Me.components)
        Me.AdxRibbonCheckBox9 = New AddinExpress.MSO.ADXRibbonCheckBox(Me.components)
        Me.AdxRibbonCheckBox10 = New AddinExpress.MSO.ADXRibbonCheckBox(Me.components)
        Me.AdxRibbonSplitButton12 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu14 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton23 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton24 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton25 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonBox7 = New AddinExpress.MSO.ADXRibbonBox(Me.components)
        Me.AdxRibbonSplitButton15 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu17 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonSplitButton16 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu18 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton36 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton37 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton38 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton39 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonCheckBox11 = New AddinExpress.MSO.ADXRibbonCheckBox(Me.components)
        Me.AdxRibbonSplitButton13 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu15 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonSplitButton14 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu16 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton30 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton31 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton32 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton33 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton26 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton27 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton28 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton29 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton34 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton35 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonComboBox1 = New AddinExpress.MSO.ADXRibbonComboBox(Me.components)
        Me.AdxRibbonBox6 = New AddinExpress.MSO.ADXRibbonBox(Me.components)
        Me.AdxRibbonEditBox2 = New AddinExpress.MSO.ADXRibbonEditBox(Me.components)
        Me.AdxRibbonSplitButton17 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu19 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonCheckBox12 = New AddinExpress.MSO.ADXRibbonCheckBox(Me.components)
        Me.AdxRibbonCheckBox13 = New AddinExpress.MSO.ADXRibbonCheckBox(Me.components)
        Me.AdxRibbonCheckBox14 = New AddinExpress.MSO.ADXRibbonCheckBox(Me.components)
        Me.AdxRibbonCheckBox15 = New AddinExpress.MSO.ADXRibbonCheckBox(Me.components)
        Me.AdxRibbonSplitButton26 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu28 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonGroup6 = New AddinExpress.MSO.ADXRibbonGroup(Me.components)
        Me.AdxRibbonButton49 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonGroup9 = New AddinExpress.MSO.ADXRibbonGroup(Me.components)
        Me.AdxRibbonButton56 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonGroup10 = New AddinExpress.MSO.ADXRibbonGroup(Me.components)
        Me.AdxRibbonButton50 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonGroup5 = New AddinExpress.MSO.ADXRibbonGroup(Me.components)
        Me.AdxRibbonSplitButton53 = New AddinExpress.MSO.ADXRibbonSplitButton(Me.components)
        Me.AdxRibbonMenu53 = New AddinExpress.MSO.ADXRibbonMenu(Me.components)
        Me.AdxRibbonButton177 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton179 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton178 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton193 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton204 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton205 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton119 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton180 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton207 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.AdxRibbonLabel1 = New AddinExpress.MSO.ADXRibbonLabel(Me.components)
        Me.AdxRibbonGroup12 = New AddinExpress.MSO.ADXRibbonGroup(Me.components)
        Me.AdxExcelTaskPanesCollectionItem7 = New AddinExpress.XL.ADXExcelTaskPanesCollectionItem(Me.components)
        Me.AdxExcelTaskPanesCollectionItem6 = New AddinExpress.XL.ADXExcelTaskPanesCollectionItem(Me.components)
        Me.AdxExcelTaskPanesCollectionItem4 = New AddinExpress.XL.ADXExcelTaskPanesCollectionItem(Me.components)
        Me.AdxExcelTaskPanesCollectionItem5 = New AddinExpress.XL.ADXExcelTaskPanesCollectionItem(Me.components)
        Me.AdxExcelTaskPanesCollectionItem3 = New AddinExpress.XL.ADXExcelTaskPanesCollectionItem(Me.components)
        Me.AdxExcelTaskPanesCollectionItem2 = New AddinExpress.XL.ADXExcelTaskPanesCollectionItem(Me.components)
        Me.AdxExcelTaskPanesCollectionItem1 = New AddinExpress.XL.ADXExcelTaskPanesCollectionItem(Me.components)
        Me.AdxExcelTaskPanesManager1 = New AddinExpress.XL.ADXExcelTaskPanesManager(Me.components)
        Me.AdxExcelTaskPanesCollectionItem8 = New AddinExpress.XL.ADXExcelTaskPanesCollectionItem(Me.components)
        Me.AdxExcelTaskPanesCollectionItem9 = New AddinExpress.XL.ADXExcelTaskPanesCollectionItem(Me.components)
        Me.AdxRibbonContextMenu1 = New AddinExpress.MSO.ADXRibbonContextMenu(Me.components)
        Me.AdxRibbonMenuSeparator6 = New AddinExpress.MSO.ADXRibbonMenuSeparator(Me.components)
        Me.AdxRibbonButton200 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton198 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonContextMenu2 = New AddinExpress.MSO.ADXRibbonContextMenu(Me.components)
        Me.AdxRibbonButton199 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonContextMenu3 = New AddinExpress.MSO.ADXRibbonContextMenu(Me.components)
        Me.AdxRibbonButton201 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonGroup14 = New AddinExpress.MSO.ADXRibbonGroup(Me.components)
        Me.AdxRibbonTab2 = New AddinExpress.MSO.ADXRibbonTab(Me.components)
        Me.AdxRibbonGroup16 = New AddinExpress.MSO.ADXRibbonGroup(Me.components)
        Me.AdxRibbonBox15 = New AddinExpress.MSO.ADXRibbonBox(Me.components)
        Me.AdxRibbonButton209 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton210 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonButton211 = New AddinExpress.MSO.ADXRibbonButton(Me.components)
        Me.AdxRibbonGroup17 = New AddinExpress.MSO.ADXRibbonGroup(Me.components)
        Me.AdxRibbonGroup18 = New AddinExpress.MSO.ADXRibbonGroup(Me.components)
        Me.AdxRibbonGroup19 = New AddinExpress.MSO.ADXRibbonGroup(Me.components)
        'AdxRibbonTab1
        resources.ApplyResources(Me.AdxRibbonTab1, "AdxRibbonTab1")
        Me.AdxRibbonTab1.Controls.Add(Me.AdxRibbonGroup13)
        Me.AdxRibbonTab1.Controls.Add(Me.AdxRibbonGroup15)
        Me.AdxRibbonTab1.Controls.Add(Me.AdxRibbonGroup1)
        Me.AdxRibbonTab1.Controls.Add(Me.AdxRibbonGroup2)
        Me.AdxRibbonTab1.Controls.Add(Me.AdxRibbonGroup3)
        Me.AdxRibbonTab1.Controls.Add(Me.AdxRibbonGroup11)
        Me.AdxRibbonTab1.Controls.Add(Me.AdxRibbonGroup4)
        Me.AdxRibbonTab1.Controls.Add(Me.AdxRibbonGroup8)
        Me.AdxRibbonTab1.Controls.Add(Me.AdxRibbonGroup7)
        Me.AdxRibbonTab1.Controls.Add(Me.AdxRibbonGroup6)
        Me.AdxRibbonTab1.Controls.Add(Me.AdxRibbonGroup9)
        Me.AdxRibbonTab1.Controls.Add(Me.AdxRibbonGroup10)
        Me.AdxRibbonTab1.Controls.Add(Me.AdxRibbonGroup5)
        Me.AdxRibbonTab1.Id = "adxRibbonTab_db0d2f11b621459889c95c0132e89e1d"
        Me.AdxRibbonTab1.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        'AdxRibbonGroup13
        resources.ApplyResources(Me.AdxRibbonGroup13, "AdxRibbonGroup13")
        Me.AdxRibbonGroup13.Controls.Add(Me.AdxRibbonMenu54)
        Me.AdxRibbonGroup13.Controls.Add(Me.AdxRibbonSplitButton25)
        Me.AdxRibbonGroup13.Controls.Add(Me.AdxRibbonSplitButton52)
        Me.AdxRibbonGroup13.Controls.Add(Me.AdxRibbonSplitButton5)
        Me.AdxRibbonGroup13.Id = "adxRibbonGroup_3249f26cc6074b378208173b596c17b1"
        Me.AdxRibbonGroup13.ImageTransparentColor = System.Drawing.Color.White
        Me.AdxRibbonGroup13.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        'AdxRibbonMenu54
        resources.ApplyResources(Me.AdxRibbonMenu54, "AdxRibbonMenu54")
        Me.AdxRibbonMenu54.Controls.Add(Me.AdxRibbonSplitButton45)
        Me.AdxRibbonMenu54.Controls.Add(Me.AdxRibbonSplitButton47)
        Me.AdxRibbonMenu54.Controls.Add(Me.AdxRibbonSplitButton54)
        Me.AdxRibbonMenu54.Controls.Add(Me.AdxRibbonSplitButton48)
        Me.AdxRibbonMenu54.Controls.Add(Me.AdxRibbonSplitButton56)
        Me.AdxRibbonMenu54.Id = "adxRibbonMenu_65c1ca21dc114be386139e5228f12260"
        Me.AdxRibbonMenu54.Image = 24
        Me.AdxRibbonMenu54.ImageList = Me.ImageList3
        Me.AdxRibbonMenu54.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu54.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRibbonMenu54.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        'AdxRibbonSplitButton45
        resources.ApplyResources(Me.AdxRibbonSplitButton45, "AdxRibbonSplitButton45")
        Me.AdxRibbonSplitButton45.Controls.Add(Me.AdxRibbonMenu48)
        Me.AdxRibbonSplitButton45.Id = "adxRibbonSplitButton_5ba6674a4eed474e875d8c19b79adc3f"
        Me.AdxRibbonSplitButton45.Image = 10
        Me.AdxRibbonSplitButton45.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton45.ImageTransparentColor = System.Drawing.Color.LightGray
        Me.AdxRibbonSplitButton45.Pressed = True
        Me.AdxRibbonSplitButton45.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRibbonSplitButton45.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        'AdxRibbonMenu48
        resources.ApplyResources(Me.AdxRibbonMenu48, "AdxRibbonMenu48")
        Me.AdxRibbonMenu48.Controls.Add(Me.AdxRibbonButton194)
        Me.AdxRibbonMenu48.Controls.Add(Me.AdxRibbonButton104)
        Me.AdxRibbonMenu48.Controls.Add(Me.AdxRibbonButton105)
        Me.AdxRibbonMenu48.Id = "adxRibbonMenu_15fe0b1f3b67423795141c5416aab121"
        Me.AdxRibbonMenu48.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu48.ItemSize = AddinExpress.MSO.ADXRibbonXItemSize.Large
        Me.AdxRibbonMenu48.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRibbonMenu48.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        'AdxRibbonButton194
        resources.ApplyResources(Me.AdxRibbonButton194, "AdxRibbonButton194")
        Me.AdxRibbonButton194.Id = "adxRibbonButton_45d928c5c18b4c4db990ed197a5ab500"
        Me.AdxRibbonButton194.Image = 26
        Me.AdxRibbonButton194.ImageList = Me.ImageList3
        Me.AdxRibbonButton194.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton194.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        'ImageList3
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "Datagrid.png")
        Me.ImageList3.Images.SetKeyName(1, "Import.png")
        Me.ImageList3.Images.SetKeyName(2, "TableProperties_32x32.png")
        Me.ImageList3.Images.SetKeyName(3, "dbs.ico")
        Me.ImageList3.Images.SetKeyName(4, "UtilityText.ico")
        Me.ImageList3.Images.SetKeyName(5, "Disco.ico")
        Me.ImageList3.Images.SetKeyName(6, "base_charts.png")
        Me.ImageList3.Images.SetKeyName(7, "IssueTracking_32x32.png")
        Me.ImageList3.Images.SetKeyName(8, "ShowAllGridlines.png")
        Me.ImageList3.Images.SetKeyName(9, "EntityDataModel_NewEntityModelService.png")
        Me.ImageList3.Images.SetKeyName(10, "OpenHH.png")
        Me.ImageList3.Images.SetKeyName(11, "SaveHH.png")
        Me.ImageList3.Images.SetKeyName(12, "CopyHH.png")
        Me.ImageList3.Images.SetKeyName(13, "AddTableHH.png")
        Me.ImageList3.Images.SetKeyName(14, "WebPagePreviewHH.png")
        Me.ImageList3.Images.SetKeyName(15, "IssueTracking_32x32.png")
        Me.ImageList3.Images.SetKeyName(16, "PrintHH.png")
        Me.ImageList3.Images.SetKeyName(17, "EntityDataModel_NewEntityModelService.png")
        Me.ImageList3.Images.SetKeyName(18, "Gear.ico")
        Me.ImageList3.Images.SetKeyName(19, "Eport.png")
        Me.ImageList3.Images.SetKeyName(20, "1565_QuestionMarkBlue.png")
        Me.ImageList3.Images.SetKeyName(21, "Book_Green_48x48.png")
        Me.ImageList3.Images.SetKeyName(22, "Connect.png")
        Me.ImageList3.Images.SetKeyName(23, "PropertiesHH.png")
        Me.ImageList3.Images.SetKeyName(24, "CvO_32x32_CV.ico")
        Me.ImageList3.Images.SetKeyName(25, "preferences-system-2.png")
        Me.ImageList3.Images.SetKeyName(26, "draw-line-2.png")
        Me.ImageList3.Images.SetKeyName(27, "toggleaxisdescr.png")
        Me.ImageList3.Images.SetKeyName(28, "arrow-right-3.png")
        Me.ImageList3.Images.SetKeyName(29, "view-calendar-timeline.png")
        Me.ImageList3.Images.SetKeyName(30, "mail-forward.png")
        Me.ImageList3.Images.SetKeyName(31, "mail-queue-2.png")
        Me.ImageList3.Images.SetKeyName(32, "mail-reply-all.png")
        Me.ImageList3.Images.SetKeyName(33, "zoom-fit-best-2.png")
        Me.ImageList3.Images.SetKeyName(34, "update-product.png")
        Me.ImageList3.Images.SetKeyName(35, "EntityDataModel_OtherModelService.png")
        Me.ImageList3.Images.SetKeyName(36, "help.png")
        Me.ImageList3.Images.SetKeyName(37, "dialog-information-3.png")
        Me.ImageList3.Images.SetKeyName(38, "update-product.png")
        Me.ImageList3.Images.SetKeyName(39, "update_drivers.png")
        Me.ImageList3.Images.SetKeyName(40, "edit-redo-7.png")
        Me.ImageList3.Images.SetKeyName(41, "edit-undo-7.png")
        Me.ImageList3.Images.SetKeyName(42, "document-quickprint-2.png")
        Me.ImageList3.Images.SetKeyName(43, "kgpg_key3.png")
        Me.ImageList3.Images.SetKeyName(44, "help.png")
        Me.ImageList3.Images.SetKeyName(45, "Icon_32x32.png")
        Me.ImageList3.Images.SetKeyName(46, "view-calendar-month-2.ico")
        Me.ImageList3.Images.SetKeyName(47, "view-calendar-tasks.ico")
        'AdxRibbonButton104
        resources.ApplyResources(Me.AdxRibbonButton104, "AdxRibbonButton104")
        Me.AdxRibbonButton104.Id = "adxRibbonButton_adefcc2017c541c7a27de7f5e8194ec6"
        Me.AdxRibbonButton104.Image = 4
        Me.AdxRibbonButton104.ImageList = Me.ImageList3
        Me.AdxRibbonButton104.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton104.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        'AdxRibbonButton105
        resources.ApplyResources(Me.AdxRibbonButton105, "AdxRibbonButton105")
        Me.AdxRibbonButton105.Id = "adxRibbonButton_daec72aa2ee743f4a5292dae1397e639"
        Me.AdxRibbonButton105.Image = 18
        Me.AdxRibbonButton105.ImageList = Me.ImageList1
        Me.AdxRibbonButton105.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton105.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRibbonButton105.Visible = False
        'ImageList1
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Smith.gif")
        Me.ImageList1.Images.SetKeyName(1, "Line.gif")
        Me.ImageList1.Images.SetKeyName(2, "IsoSurface.gif")
        Me.ImageList1.Images.SetKeyName(3, "Edit.gif")
        Me.ImageList1.Images.SetKeyName(4, "Depth.gif")
        Me.ImageList1.Images.SetKeyName(5, "Steema.TeeChart.Tools.ToolsIcons.FibonacciTool.bmp")
        Me.ImageList1.Images.SetKeyName(6, "Steema.TeeChart.Styles.Candle.bmp")
        Me.ImageList1.Images.SetKeyName(7, "Map.gif")
        Me.ImageList1.Images.SetKeyName(8, "Steema.TeeChart.Styles.SeriesIcons.VolumePipe.bmp")
        Me.ImageList1.Images.SetKeyName(9, "Datagrid.png")
        Me.ImageList1.Images.SetKeyName(10, "Donut.gif")
        Me.ImageList1.Images.SetKeyName(11, "Steema.TeeChart.Styles.OrgSeries.bmp")
        Me.ImageList1.Images.SetKeyName(12, "Waterfall.gif")
        Me.ImageList1.Images.SetKeyName(13, "Map.gif")
        Me.ImageList1.Images.SetKeyName(14, "Horiz_Axis.bmp")
        Me.ImageList1.Images.SetKeyName(15, "Vert_Axis.bmp")
        Me.ImageList1.Images.SetKeyName(16, "Steema.TeeChart.Images.Axis.bmp")
        Me.ImageList1.Images.SetKeyName(17, "View3D.gif")
        Me.ImageList1.Images.SetKeyName(18, "Web_XSLT.ico")
        Me.ImageList1.Images.SetKeyName(19, "ZoomTool.gif")
        Me.ImageList1.Images.SetKeyName(20, "View3D.gif")
        Me.ImageList1.Images.SetKeyName(21, "Zoom.gif")
        Me.ImageList1.Images.SetKeyName(22, "Steema.TeeChart.Tools.ToolsIcons.DataTableTool.bmp")
        Me.ImageList1.Images.SetKeyName(23, "Depth.gif")
        Me.ImageList1.Images.SetKeyName(24, "Steema.TeeChart.Tools.ToolsIcons.SeriesTranspose.bmp")
        Me.ImageList1.Images.SetKeyName(25, "Print.gif")
        Me.ImageList1.Images.SetKeyName(26, "Steema.TeeChart.Functions.Cumulative.bmp")
        Me.ImageList1.Images.SetKeyName(27, "postpdficon.png")
        Me.ImageList1.Images.SetKeyName(28, "postdateicon.png")
        Me.ImageList1.Images.SetKeyName(29, "Steema.TeeChart.Tools.ToolsIcons.SubChartTool.bmp")
        'AdxRibbonSplitButton47
        resources.ApplyResources(Me.AdxRibbonSplitButton47, "AdxRibbonSplitButton47")
        Me.AdxRibbonSplitButton47.Controls.Add(Me.AdxRibbonMenu50)
        Me.AdxRibbonSplitButton47.Id = "adxRibbonSplitButton_975c9334988241308986695a6ffd476a"
        Me.AdxRibbonSplitButton47.Image = 11
        Me.AdxRibbonSplitButton47.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton47.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton47.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRibbonSplitButton47.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        'AdxRibbonMenu50
        resources.ApplyResources(Me.AdxRibbonMenu50, "AdxRibbonMenu50")
        Me.AdxRibbonMenu50.Controls.Add(Me.AdxRibbonButton106)
        Me.AdxRibbonMenu50.Controls.Add(Me.AdxRibbonButton107)
        Me.AdxRibbonMenu50.Id = "adxRibbonMenu_afb4e5cad1ad4a5c9a8131574c3c8246"
        Me.AdxRibbonMenu50.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu50.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        'AdxRibbonButton106
        resources.ApplyResources(Me.AdxRibbonButton106, "AdxRibbonButton106")
        Me.AdxRibbonButton106.Id = "adxRibbonButton_164c7500b8fe47119359ed4ec2a7fbb1"
        Me.AdxRibbonButton106.Image = 4
        Me.AdxRibbonButton106.ImageList = Me.ImageList3
        Me.AdxRibbonButton106.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton106.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        'AdxRibbonButton107
        resources.ApplyResources(Me.AdxRibbonButton107, "AdxRibbonButton107")
        Me.AdxRibbonButton107.Id = "adxRibbonButton_37015b1bb19b45abb0b03aba6be0c222"
        Me.AdxRibbonButton107.Image = 9
        Me.AdxRibbonButton107.ImageList = Me.ImageList3
        Me.AdxRibbonButton107.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton107.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRibbonButton107.Visible = False
        'AdxRibbonSplitButton54
        resources.ApplyResources(Me.AdxRibbonSplitButton54, "AdxRibbonSplitButton54")
        Me.AdxRibbonSplitButton54.Controls.Add(Me.AdxRibbonMenu55)
        Me.AdxRibbonSplitButton54.Id = "adxRibbonSplitButton_0393c3af84894aa99f1ee30458f849ee"
        Me.AdxRibbonSplitButton54.Image = 31
        Me.AdxRibbonSplitButton54.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton54.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton54.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        'AdxRibbonMenu55
        resources.ApplyResources(Me.AdxRibbonMenu55, "AdxRibbonMenu55")
        Me.AdxRibbonMenu55.Controls.Add(Me.AdxRibbonButton195)
        Me.AdxRibbonMenu55.Id = "adxRibbonMenu_540488a237a14446a0bd47a71a3d8f74"
        Me.AdxRibbonMenu55.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu55.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        'AdxRibbonButton195
        resources.ApplyResources(Me.AdxRibbonButton195, "AdxRibbonButton195")
        Me.AdxRibbonButton195.Id = "adxRibbonButton_fa3417daa63a414dbc2f97c96b60b39c"
        Me.AdxRibbonButton195.Image = 32
        Me.AdxRibbonButton195.ImageList = Me.ImageList3
        Me.AdxRibbonButton195.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton195.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        'AdxRibbonSplitButton48
        resources.ApplyResources(Me.AdxRibbonSplitButton48, "AdxRibbonSplitButton48")
        Me.AdxRibbonSplitButton48.Controls.Add(Me.AdxRibbonMenu51)
        Me.AdxRibbonSplitButton48.Id = "adxRibbonSplitButton_e238338d323b41beabc7e36ea2792092"
        Me.AdxRibbonSplitButton48.Image = 14
        Me.AdxRibbonSplitButton48.ImageList = Me.ImageList3
        Me.AdxRibbonSplitButton48.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonSplitButton48.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRibbonSplitButton48.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        'AdxRibbonMenu51
        resources.ApplyResources(Me.AdxRibbonMenu51, "AdxRibbonMenu51")
        Me.AdxRibbonMenu51.Controls.Add(Me.AdxRibbonButton110)
        Me.AdxRibbonMenu51.Controls.Add(Me.AdxRibbonButton111)
        Me.AdxRibbonMenu51.Controls.Add(Me.AdxRibbonButton112)
        Me.AdxRibbonMenu51.Controls.Add(Me.AdxRibbonMenuSeparator4)
        Me.AdxRibbonMenu51.Controls.Add(Me.AdxRibbonButton109)
        Me.AdxRibbonMenu51.Controls.Add(Me.AdxRibbonButton114)
        Me.AdxRibbonMenu51.Controls.Add(Me.AdxRibbonMenuSeparator5)
        Me.AdxRibbonMenu51.Controls.Add(Me.AdxRibbonButton113)
        Me.AdxRibbonMenu51.Id = "adxRibbonMenu_cb10f75dc4164d23b3dea2403fddd069"
        Me.AdxRibbonMenu51.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonMenu51.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        'AdxRibbonButton110
        resources.ApplyResources(Me.AdxRibbonButton110, "AdxRibbonButton110")
        Me.AdxRibbonButton110.Id = "adxRibbonButton_e578686dbea1481ba23d87fa5f173cbe"
        Me.AdxRibbonButton110.Image = 23
        Me.AdxRibbonButton110.ImageList = Me.ImageList1
        Me.AdxRibbonButton110.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton110.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        'AdxRibbonButton111
        resources.ApplyResources(Me.AdxRibbonButton111, "AdxRibbonButton111")
        Me.AdxRibbonButton111.Id = "adxRibbonButton_68dcbb7fa726458fa98e9c541e2346f3"
        Me.AdxRibbonButton111.Image = 0
        Me.AdxRibbonButton111.ImageList = Me.ImageList1
        Me.AdxRibbonButton111.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton111.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        'AdxRibbonButton112
        resources.ApplyResources(Me.AdxRibbonButton112, "AdxRibbonButton112")
        Me.AdxRibbonButton112.Id = "adxRibbonButton_204851388753485f94c492847924669a"
        Me.AdxRibbonButton112.Image = 20
        Me.AdxRibbonButton112.ImageList = Me.ImageList1
        Me.AdxRibbonButton112.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton112.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        'AdxRibbonMenuSeparator4
        Me.AdxRibbonMenuSeparator4.Id = "adxRibbonMenuSeparator_61684df64d4d4947924abeed731b82fe"
        Me.AdxRibbonMenuSeparator4.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        'AdxRibbonButton109
        resources.ApplyResources(Me.AdxRibbonButton109, "AdxRibbonButton109")
        Me.AdxRibbonButton109.Id = "adxRibbonButton_55fcd450a82546ffbebd5533b4bbc21e"
        Me.AdxRibbonButton109.Image = 22
        Me.AdxRibbonButton109.ImageList = Me.ImageList1
        Me.AdxRibbonButton109.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton109.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRibbonButton109.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
        'AdxRibbonButton114
        resources.ApplyResources(Me.AdxRibbonButton114, "AdxRibbonButton114")
        Me.AdxRibbonButton114.Id = "adxRibbonButton_3f0fd033fed64a1bb60b9cab79260f77"
        Me.AdxRibbonButton114.Image = 24
        Me.AdxRibbonButton114.ImageList = Me.ImageList1
        Me.AdxRibbonButton114.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton114.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        'AdxRibbonMenuSeparator5
        Me.AdxRibbonMenuSeparator5.Id = "adxRibbonMenuSeparator_a3a58e97a9be4584bacb0efdcd7e8cca"
        Me.AdxRibbonMenuSeparator5.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        'AdxRibbonButton113
        resources.ApplyResources(Me.AdxRibbonButton113, "AdxRibbonButton113")
        Me.AdxRibbonButton113.Id = "adxRibbonButton_7c27bc336cc1423290c58ed8134128e5"
        Me.AdxRibbonButton113.Image = 19
        Me.AdxRibbonButton113.ImageList = Me.ImageList1
        Me.AdxRibbonButton113.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton113.Ribbons = AddinExpress.MSO.ADXRibbons.msrExcelWorkbook
        'AdxRibbonSplitButton56
        resources.ApplyResources(Me.AdxRibbonSplitButton56, "AdxRibbonSplitButton56")
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
