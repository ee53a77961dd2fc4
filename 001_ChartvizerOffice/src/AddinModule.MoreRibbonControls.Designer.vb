Partial Public Class AddinModule
	Inherits AddinExpress.MSO.ADXAddinModule

	#Region " Add-in Express automatic code "

	Friend WithEvents AdxRibbonButton7 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonButton85 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonButton94 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonButton95 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonButton96 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonButton97 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonButton98 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonButton99 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonButton100 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonButton101 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonButton102 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonButton103 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonGroup12 As AddinExpress.MSO.ADXRibbonGroup

	Friend WithEvents AdxRibbonBox9 As AddinExpress.MSO.ADXRibbonBox

	Friend WithEvents AdxRibbonButton51 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonSplitButton30 As AddinExpress.MSO.ADXRibbonSplitButton

	Friend WithEvents AdxRibbonMenu32 As AddinExpress.MSO.ADXRibbonMenu

	Friend WithEvents AdxRibbonButton86 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonButton87 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonButton88 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonGroup13 As AddinExpress.MSO.ADXRibbonGroup

	Friend WithEvents AdxRibbonSplitButton45 As AddinExpress.MSO.ADXRibbonSplitButton

	Friend WithEvents AdxRibbonMenu48 As AddinExpress.MSO.ADXRibbonMenu

	Friend WithEvents AdxRibbonButton104 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonButton105 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonSplitButton47 As AddinExpress.MSO.ADXRibbonSplitButton

	Friend WithEvents AdxRibbonMenu50 As AddinExpress.MSO.ADXRibbonMenu

	Friend WithEvents AdxRibbonButton106 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonButton107 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonButton108 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonMenuSeparator1 As AddinExpress.MSO.ADXRibbonMenuSeparator

	Friend WithEvents AdxRibbonMenuSeparator2 As AddinExpress.MSO.ADXRibbonMenuSeparator

	Friend WithEvents AdxRibbonMenuSeparator3 As AddinExpress.MSO.ADXRibbonMenuSeparator

	Friend WithEvents AdxRibbonButton109 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonSplitButton48 As AddinExpress.MSO.ADXRibbonSplitButton

	Friend WithEvents AdxRibbonMenu51 As AddinExpress.MSO.ADXRibbonMenu

	Friend WithEvents AdxRibbonButton110 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonButton111 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonButton112 As AddinExpress.MSO.ADXRibbonButton

	Friend WithEvents AdxRibbonMenuSeparator4 As AddinExpress.MSO.ADXRibbonMenuSeparator

	Friend WithEvents AdxRibbonMenuSeparator5 As AddinExpress.MSO.ADXRibbonMenuSeparator

	Friend WithEvents AdxRibbonButton113 As AddinExpress.MSO.ADXRibbonButton

	#End Region

End Class
