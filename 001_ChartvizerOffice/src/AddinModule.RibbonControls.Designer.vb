Imports AddinExpress.MSO

Partial Public Class AddinModule
    Inherits AddinExpress.MSO.ADXAddinModule

#Region "Friend properties & local variables"
    #Region "Ribbons"
    Friend WithEvents AdxRibbonButton81 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton78 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton79 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton80 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton82 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton83 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton84 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonBox8 As AddinExpress.MSO.ADXRibbonBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents AdxRibbonBox10 As AddinExpress.MSO.ADXRibbonBox
    Friend WithEvents AdxRibbonLabel1 As AddinExpress.MSO.ADXRibbonLabel
    Friend WithEvents AdxRibbonBox12 As AddinExpress.MSO.ADXRibbonBox
    Friend WithEvents AdxRibbonButton1 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonSplitButton1 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu40 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton2 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton3 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton4 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton5 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton6 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonSplitButton37 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu39 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonSplitButton38 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu41 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton89 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton90 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton91 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton92 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton93 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonSplitButton27 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu29 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonSplitButton28 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu30 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonSplitButton39 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu42 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonSplitButton40 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu43 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton40 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton41 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton42 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonCheckBox20 As AddinExpress.MSO.ADXRibbonCheckBox
    Friend WithEvents AdxRibbonSplitButton41 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu44 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton43 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton44 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonCheckBox21 As AddinExpress.MSO.ADXRibbonCheckBox
    Friend WithEvents AdxRibbonSplitButton42 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu45 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonSplitButton43 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu46 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonSplitButton44 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu47 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonSplitButton46 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu49 As AddinExpress.MSO.ADXRibbonMenu
    #End Region ' Ribbons

#End Region ' Friend properties & local variables
End Class
