Imports System.Reflection
Imports System.Runtime.InteropServices
Imports AddinExpress.MSO
Imports AddinExpress.XL
Imports ADODB
Imports Microsoft.Win32

Partial Public Class AddinModule
    Inherits AddinExpress.MSO.ADXAddinModule

#Region " ADX Add-in Module - Generated Code "

#End Region

End Class
