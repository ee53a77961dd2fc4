''' <summary>
''' Declares two empty classes, one holding only an empty named region.
''' </summary>
Public Class CvO_Inklino_Bohrung

#Region "Grid_CtxMenu_Messstellen"

#End Region


End Class

Public Class CvO_Inklino_Projekt

End Class
