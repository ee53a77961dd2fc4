Imports AddinExpress.MSO

Partial Public Class AddinModule
    Inherits ADXAddinModule

End Class
