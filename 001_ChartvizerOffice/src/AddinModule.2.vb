Partial Public Class AddinModule
    Inherits AddinExpress.MSO.ADXAddinModule

End Class
