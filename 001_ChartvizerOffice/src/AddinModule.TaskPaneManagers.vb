' Holds the add-in module's Excel and Word task pane manager fields, declared WithEvents so
' Handles clauses in this partial class can receive their events.
Imports AddinExpress.MSO
Imports AddinExpress.XL
Imports AddinExpress.WD

Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices

Partial Public Class AddinModule
    Inherits AddinExpress.MSO.ADXAddinModule

#Region "Add-in Express automatic code"

#Region "Add-in Express menus and toolbars"

  ''' <summary>
  ''' Protected Friend, unlike the Word fields, so derived classes can also reach it.
  ''' </summary>
  Protected Friend WithEvents AdxExcelTaskPanesManager1 As ADXExcelTaskPanesManager
  Friend WithEvents AdxWordTaskPanesManager1 As AddinExpress.WD.ADXWordTaskPanesManager
  Friend WithEvents AdxWordTaskPanesCollectionItem1 As AddinExpress.WD.ADXWordTaskPanesCollectionItem
#End Region

#End Region
End Class
