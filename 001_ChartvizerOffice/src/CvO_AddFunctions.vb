''' <summary>
''' Options of a complex series function (CvO_ApplyComplexSeriesFunction): the user checks the
''' source series and picks the options; "Ausführen" runs the function's "...Run" case.
''' </summary>
Public Class CvO_AddFunctions

    Public Property CvO_SeriesKomplexFuntion_Typ As String
    ' Option texts: RunValue1 from ComboBox3 (Label3), RunValue2 from ComboBox2 (Label4), RunValue3 from ComboBox5 (Label5)
    Public Property CvO_SeriesKomplexFuntion_RunValue1 As String
    Public Property CvO_SeriesKomplexFuntion_RunValue2 As String
    Public Property CvO_SeriesKomplexFuntion_RunValue3 As String

    Private Sub CvO_AddFunctions_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim CP As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            ChartListBox1.Chart = CP.TChart1
            CheckedListBox1.Items.Clear()
            For i = 0 To CP.TChart1.Series.Count - 1
                CheckedListBox1.Items.Add(CP.TChart1.Series(i).Title)
            Next
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            CvO_SeriesKomplexFuntion_RunValue1 = ComboBox3.Text
            CvO_SeriesKomplexFuntion_RunValue2 = ComboBox2.Text
            CvO_SeriesKomplexFuntion_RunValue3 = ComboBox5.Text
            ' The Run cases take this dialog from Form.ActiveForm.
            Activate()
            CvO_ApplyComplexSeriesFunction(CvO_SeriesKomplexFuntion_Typ & "Run")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Close()
    End Sub

End Class
