Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports AddinExpress.MSO
Imports AddinExpress.XL
Imports ADODB
Imports sev.mshtml
Imports sev.util
Imports sev.util.xml
Imports ChartvizerOfficeCore
Imports System.Net.WebUtility
Imports sev.mail
Imports sev.util.JSON
Imports Rebex.Net
Imports System.Web
Imports sev.office
Imports Rebex.Security.Certificates
Imports Rebex.IO.Compression

Partial Public Class AddinModule
    Inherits ADXAddinModule

#Region "Add-in Express automatic code"

#End Region

End Class
