''' <summary>
''' Digitizer tool window: the steps of the digitizer (picture on the back wall, axes, points,
''' end), as WorkplacePane's digitizer menu runs them; clicks into the chart then write the points
''' into columns A:B of the active sheet and the last series (ChartPane, "Tool_Digitizer").
''' </summary>
Public Class Digitizer

    Private Sub Digitizer_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Top-most in the screen's lower right corner, clear of the centred message boxes it raises.
        Location = New Point(Screen.PrimaryScreen.WorkingArea.Right - Width, Screen.PrimaryScreen.WorkingArea.Bottom - Height)
        Dim Stellen As String = CvO_DigiDecimals
        NumericUpDown1.Value = CInt(Stellen.Substring(0, 1))
        NumericUpDown2.Value = CInt(Stellen.Substring(1, 1))
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            CvO_Digitzer_AddPicture()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            CvO_SetAxisSelected("Bottom")
            CvO_Digitizer_DefineAchsen()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            CvO_DigiCounter = 0
            CvO_Digitizer_DigiWork()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Try
            CvO_Digitizer_EndWork()
            Close()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    ' Decimal places of X and Y, one digit each, read by ChartPane's digitizer click.
    Private Sub NumericUpDown_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged, NumericUpDown2.ValueChanged
        CvO_DigiDecimals = CStr(NumericUpDown1.Value) & CStr(NumericUpDown2.Value)
    End Sub

End Class
