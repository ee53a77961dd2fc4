Partial Class AddinModule
    Inherits AddinExpress.MSO.ADXAddinModule
    
    Friend WithEvents AdxRibbonButton209 As AddinExpress.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRibbonButton210 As AddinExpress.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRibbonButton211 As AddinExpress.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRibbonButton212 As AddinExpress.MSO.ADXRibbonButton
End Class
