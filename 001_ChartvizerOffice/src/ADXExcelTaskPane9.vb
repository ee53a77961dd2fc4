''' <summary>
''' Task pane class whose constructor only calls InitializeComponent to build its controls.
''' </summary>
Public Class ADXExcelTaskPane9

    Public Sub New()
        InitializeComponent()

    End Sub
End Class
