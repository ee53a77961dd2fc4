''' <summary>
''' Licence entry: user name and key. "Lizenz prüfen" asks the licence server (the key is already
''' used for today's install, or it is free and is now assigned to the user) and installs the
''' licence locally only when the server confirms it; "Lizenz anfordern" mails a request.
''' </summary>
Public Class CvO_LizensCheck

    Private Sub CvO_LizensCheck_Load(sender As Object, e As EventArgs) Handles Me.Load
        If CvO_Rbx_LizensTyp = "Test" Then
            Label3.Text = "Testversion: noch " & CStr(30 - CvO_Rbx_DaysOfUse) & " Tage. Bitte geben Sie Ihren Namen und Ihren Lizenzschlüssel ein."
        Else
            Label3.Text = "Installierte Lizenz: " & CvO_Rbx_LizensKey
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Benutzer As String = TextBox1.Text.Trim
        Dim Schluessel As String = TextBox2.Text.Trim
        Try
            If Benutzer = "" OrElse Not Schluessel.Contains("-") Then
                MessageBox.Show("Bitte geben Sie Ihren Namen und einen gültigen Lizenzschlüssel ein.", "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            If CvO_WebCheck_Licens(Today, Schluessel) OrElse CvO_Consume_Licens(Benutzer, Schluessel) Then
                CvO_InstallLicenseLocal(Benutzer, Schluessel, Today)
                MessageBox.Show("Die Lizenz wurde installiert. Vielen Dank!", "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Close()
            Else
                MessageBox.Show("Der Lizenzserver hat den Schlüssel nicht bestätigt. Chartvizer Office bleibt eine Testversion.", "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ' Licence request: text file, zipped into tmp\CvOLiz.zip, mailed (the MAC is appended there).
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Dim Anfrage As String = "Lizenzanfrage Chartvizer Office" & vbCrLf & "Name: " & TextBox1.Text & vbCrLf & "Schlüssel: " & TextBox2.Text & vbCrLf & "Rechner: " & Environment.MachineName & vbCrLf & "MAC: "
            CvO_WriteFile("LizenzRequest", Anfrage)
            CvO_Zip_File(CvO_AppPath("Liztmp") & "\CvOLiz.txt")
            Cvo_Mail_Send("LicenseRequest", Anfrage)
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Close()
    End Sub

End Class
