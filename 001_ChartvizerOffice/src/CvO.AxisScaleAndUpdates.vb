Imports System.Threading

Imports System.Reflection
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.IO

Imports System.Text
Imports System.Net
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports Rebex.Security

Partial Module CvO
    ''' <summary>
    ''' Works on the chart pane's axis whose TitleOrName equals Axis. "Maximum" and "Minimum" prompt
    ''' for one bound, "Custom" prompts for both, and any other Modus toggles automatic scaling. No
    ''' path assigns the result, so the function returns False.
    ''' </summary>
    Public Function CvO_ChangeAxisScale(ByVal Modus As String, ByVal Axis As Object, ByVal Title As String) As Boolean
        Try
            Dim newscale As Object
            Dim inp As String
            Dim result As Double
            ' If the task pane is not a ChartPane, ch is Nothing and the first access in the loop
            ' throws, which the Catch block logs.
            Dim ch As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            For a As Integer = 0 To ch.TChart1.Axes.Count - 1
                ' The Maximum, Minimum and Else cases change only the first matching axis, because
                ' each one leaves the loop with Exit For.
                If ch.TChart1.Axes(a).TitleOrName = Axis Then
                    Select Case Modus
                        Case "Maximum"
                            ' Manual scaling is switched on before the prompt, so cancelling the
                            ' prompt still leaves the axis non-automatic.
                            ch.TChart1.Axes(a).Automatic = False
                            ' A culture name containing "de", such as "de-DE" or "de-AT", gets the
                            ' German prompt text; every other culture gets the English text.
                            If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                                inp = My.Resources.CvO_Strings.DigiScaleTxt
                            Else
                                inp = My.Resources.CvO_Strings_en.DigiScaleTxt
                            End If
                            newscale = InputBox(inp, "Chartvizer: " & Axis, "")
                            ' InputBox returns an empty string on Cancel or on an empty entry,
                            ' which ends the method without touching the bound.
                            If CStr(newscale) = "" Then
                                Exit Function
                            Else
                                ' TryParse follows the current culture, so under de-DE "1,5" reads
                                ' as 1.5. The string itself is then assigned and converted to
                                ' Double by the property.
                                If Double.TryParse(newscale, result) Then
                                    If newscale <> "" Then
                                        ch.TChart1.Axes(a).Maximum = newscale
                                    End If
                                Else
                                    ' A text that does not parse gets one more prompt with a
                                    ' second text. If that answer does not parse either, the
                                    ' maximum stays as it was.
                                    If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                                        inp = My.Resources.CvO_Strings.DigiScaleTxt2
                                    Else
                                        inp = My.Resources.CvO_Strings_en.DigiScaleTxt2
                                    End If
                                    newscale = InputBox(inp, "Chartvizer: " & Axis, "")
                                    If Double.TryParse(newscale, result) Then

                                        If newscale <> "" Then
                                            ch.TChart1.Axes(a).Maximum = newscale
                                        End If
                                    End If
                                End If
                            End If
                            Exit For
                        Case "Minimum"
                            ch.TChart1.Axes(a).Automatic = False
                            If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                                inp = My.Resources.CvO_Strings.DigiScaleTxt3
                            Else
                                inp = My.Resources.CvO_Strings_en.DigiScaleTxt3
                            End If
                            ' The Minimum branch follows the same first-prompt rules as the
                            ' Maximum branch above.
                            newscale = InputBox(inp, "Chartvizer: " & Axis, "")

                            If CStr(newscale) = "" Then
                                Exit Function
                            Else
                                If Double.TryParse(newscale, result) Then
                                    If newscale <> "" Then
                                        ch.TChart1.Axes(a).Minimum = newscale
                                    End If
                                Else
                                    If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                                        inp = My.Resources.CvO_Strings.DigiScaleTxt4
                                    Else
                                        inp = My.Resources.CvO_Strings_en.DigiScaleTxt4
                                    End If
                                    ' A non-empty second answer is assigned without a parse check.
                                    ' Text that cannot convert to Double throws, and the Catch
                                    ' block logs it.
                                    newscale = InputBox(inp, "Chartvizer: " & Axis, "")
                                    If newscale <> "" Then
                                        ch.TChart1.Axes(a).Minimum = newscale
                                    End If
                                End If
                            End If
                            Exit For
                        ' Custom asks for the maximum first, then the minimum. An empty answer at
                        ' either prompt ends the method, so cancelling the second prompt keeps the
                        ' new maximum.
                        Case "Custom"
                            ch.TChart1.Axes(a).Automatic = False
                            If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                                inp = My.Resources.CvO_Strings.DigiScaleTxt
                            Else
                                inp = My.Resources.CvO_Strings_en.DigiScaleTxt
                            End If
                            newscale = InputBox(inp, "Chartvizer: " & Axis, "")
                            If CStr(newscale) = "" Then
                                Exit Function
                            Else
                                ' The TryParse result is not consulted. A text that cannot convert
                                ' throws on the assignment, which skips the minimum prompt and is
                                ' logged.
                                Double.TryParse(newscale, result)
                                ch.TChart1.Axes(a).Maximum = newscale
                                If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                                    inp = My.Resources.CvO_Strings.DigiScaleTxt3
                                Else
                                    inp = My.Resources.CvO_Strings_en.DigiScaleTxt3
                                End If
                                newscale = InputBox(inp, "Chartvizer: " & Axis, "")
                                If CStr(newscale) = "" Then
                                    Exit Function
                                Else
                                    Double.TryParse(newscale, result)
                                    ch.TChart1.Axes(a).Minimum = newscale
                                End If
                            End If
                        ' Any other Modus is a toggle. A manual axis goes back to automatic on
                        ' both ends and the chart is redrawn; an automatic axis is set to manual.
                        Case Else
                            If ch.TChart1.Axes(a).Automatic = False Then
                                ch.TChart1.Axes(a).Automatic = True
                                ch.TChart1.Axes(a).AutomaticMaximum = True
                                ch.TChart1.Axes(a).AutomaticMinimum = True
                                ch.TChart1.Refresh()
                            Else
                                ch.TChart1.Axes(a).Automatic = False
                            End If
                            Exit For
                    End Select

                End If
            Next

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function
    ''' <summary>
    ''' Works like CvO_ChangeAxisScale, except that Maximum and Minimum take their value from
    ''' ValueAxis instead of a prompt. Custom still prompts for both bounds.
    ''' </summary>
    Public Function CvO_ChangeAxisScale2(ByVal Modus As String, ByVal Axis As Object, ByVal Title As String, ByVal ValueAxis As String) As Boolean
        Try
            Dim newscale As Object
            Dim inp As String
            Dim result As Double
            Dim ch As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            For a As Integer = 0 To ch.TChart1.Axes.Count - 1
                If ch.TChart1.Axes(a).TitleOrName = Axis Then
                    Select Case Modus
                        Case "Maximum"
                            ch.TChart1.Axes(a).Automatic = False
                            If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                                inp = My.Resources.CvO_Strings.DigiScaleTxt

                            Else
                                inp = My.Resources.CvO_Strings_en.DigiScaleTxt

                            End If
                            ' For example, ValueAxis "12.5" under en-US parses and becomes the
                            ' maximum. A non-number leaves the maximum unchanged, because the
                            ' second check tests the same ValueAxis again.
                            If Double.TryParse(ValueAxis, result) Then
                                If ValueAxis <> "" Then
                                    ch.TChart1.Axes(a).Maximum = ValueAxis
                                End If
                            Else
                                If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                                    Dim cvoagained As String = My.Resources.CvO_Strings.DigiScaleTxt2
                                Else
                                    Dim cvoagained As String = My.Resources.CvO_Strings_en.DigiScaleTxt2
                                End If
                                If Double.TryParse(ValueAxis, result) Then
                                    If newscale <> "" Then
                                        ch.TChart1.Axes(a).Maximum = ValueAxis
                                    End If
                                End If
                            End If
                            Exit For
                        Case "Minimum"
                            ch.TChart1.Axes(a).Automatic = False
                            If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                                inp = My.Resources.CvO_Strings.DigiScaleTxt3
                            Else
                                inp = My.Resources.CvO_Strings_en.DigiScaleTxt3
                            End If
                            ' newscale is never assigned in this branch. In a VB string comparison
                            ' Nothing equals "", so a ValueAxis that is not a number leaves the
                            ' minimum unchanged.
                            If Double.TryParse(ValueAxis, result) Then
                                If ValueAxis <> "" Then
                                    ch.TChart1.Axes(a).Minimum = ValueAxis
                                End If
                            Else
                                If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                                    Dim cvoagained As String = My.Resources.CvO_Strings.DigiScaleTxt4
                                Else
                                    Dim cvoagained As String = My.Resources.CvO_Strings_en.DigiScaleTxt4
                                End If
                                If newscale <> "" Then
                                    ch.TChart1.Axes(a).Minimum = ValueAxis
                                End If
                            End If
                            Exit For
                        Case "Custom"
                            ch.TChart1.Axes(a).Automatic = False
                            If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                                inp = My.Resources.CvO_Strings.DigiScaleTxt
                            Else
                                inp = My.Resources.CvO_Strings_en.DigiScaleTxt
                            End If
                            ' Only entries that parse are applied, and they are applied as the
                            ' parsed Double. An empty or invalid answer skips that bound without
                            ' ending the method, and the minimum prompt follows.
                            newscale = InputBox(inp, "Chartvizer: " & Axis, "")
                            If Double.TryParse(newscale, result) Then
                                ch.TChart1.Axes(a).Maximum = result
                            End If
                            If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                                inp = My.Resources.CvO_Strings.DigiScaleTxt3
                            Else
                                inp = My.Resources.CvO_Strings_en.DigiScaleTxt3
                            End If
                            newscale = InputBox(inp, "Chartvizer: " & Axis, "")
                            If Double.TryParse(newscale, result) Then
                                ch.TChart1.Axes(a).Minimum = result
                            End If
                        Case Else
                            ' This toggle is the same as the one in CvO_ChangeAxisScale: a manual
                            ' axis returns to automatic with both ends and is redrawn; otherwise
                            ' the axis becomes manual.
                            If ch.TChart1.Axes(a).Automatic = False Then
                                ch.TChart1.Axes(a).Automatic = True
                                ch.TChart1.Axes(a).AutomaticMaximum = True
                                ch.TChart1.Axes(a).AutomaticMinimum = True
                                ch.TChart1.Refresh()
                            Else
                                ch.TChart1.Axes(a).Automatic = False
                            End If
                            Exit For
                    End Select

                End If
            Next

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function
    ''' <summary>
    ''' Sets Title as the caption of every axis whose TitleOrName matches Axis. There is no Exit
    ''' For, so all matches are renamed.
    ''' </summary>
    Public Function CvO_ChangeAxisTitle(ByVal Axis As Object, ByVal Title As String) As Boolean
        Try
            Dim res As String
            Dim ch As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            res = Title
            For a As Integer = 0 To ch.TChart1.Axes.Count - 1
                If ch.TChart1.Axes(a).TitleOrName = Axis Then
                    ch.TChart1.Axes(a).Title.Visible = False
                    ch.TChart1.Axes(a).Title.Caption = ""
                    ch.TChart1.Axes(a).Title.Caption = res
                    ch.TChart1.Axes(a).Title.Visible = True
                End If
            Next
            ' CvO_CountAxis runs after every call, including calls where no axis matched.
            CvO_CountAxis()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Function
    ''' <summary>
    ''' Compares the running assembly's version with the version read online. It opens the update
    ''' dialog and returns True only when the online version is newer; otherwise, or on any error,
    ''' it returns False.
    ''' </summary>
    Public Function CvO_CheckForUpdates() As Boolean
        Try
            Dim Version As String = CvO_CheckCurrentVersion()
            Dim OnlineVersion As String = CvO_CheckOnlineVersion()
            Dim Position1 As Integer = Version.IndexOf(".")
            Dim Position2 As Integer = OnlineVersion.IndexOf(".")
            Dim VersionFine As String = Version.Replace(".", "")
            Dim verfine As New System.Version(Version)
            Dim onlverfine As New System.Version(OnlineVersion)
            If onlverfine > verfine Then
                ' The update dialog is modal, so True is returned only after the dialog has been
                ' closed.
                CvO_ApplyUpdate()
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function
    ''' <summary>
    ''' CvO_CheckCurrentExampleVersion and CvO_CheckOnlineExampleVersion deliver the same values as
    ''' the program version methods, so this check decides the same way as CvO_CheckForUpdates.
    ''' </summary>
    Public Function CvO_CheckForExampleUpdates() As Boolean
        Try
            Dim Version As String = CvO_CheckCurrentExampleVersion()
            Dim OnlineVersion As String = CvO_CheckOnlineExampleVersion()
            Dim Position1 As Integer = Version.IndexOf(".")
            Dim Position2 As Integer = OnlineVersion.IndexOf(".")
            Dim VersionFine As String = Version.Replace(".", "")
            Dim verfine As New System.Version(Version)
            Dim onlverfine As New System.Version(OnlineVersion)
            If onlverfine > verfine Then
                CvO_ApplyUpdate()
                ' The result is False after the update dialog, and also when no newer version
                ' exists, because False is the function's default value.
                Return False
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function
    Public Function CvO_CheckCurrentVersion() As String
        Try
            Dim assemblyVer As System.Version = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version
            Dim ver As String = assemblyVer.ToString
            Return ver
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function
    Public Function CvO_CheckCurrentExampleVersion() As String
        Try
            ' This returns the same assembly version as CvO_CheckCurrentVersion.
            Dim assemblyVer As System.Version = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version
            Dim ver As String = assemblyVer.ToString
            Return ver
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function
    ''' <summary>
    ''' Downloads the version text into "version.txt" under CvO_AppPath("tmp") and reads it back
    ''' from there. The result is the file's last line, or Nothing if the file is empty or anything
    ''' fails.
    ''' </summary>
    Public Function CvO_CheckOnlineVersion() As String
        Try
            Dim VersionWebRequest As System.Net.WebRequest = System.Net.WebRequest.Create("http://www.update-server.example/downloads/version.txt")
            Dim VersionWebresponse As System.Net.WebResponse = VersionWebRequest.GetResponse()
            Dim VersionStream As System.IO.Stream = VersionWebresponse.GetResponseStream()
            Dim Datei1 As String = CvO_AppPath("tmp") & "\version.txt"

            ' An existing copy is deleted first. Both branches then write a fresh file with
            ' FileMode.Create.
            If System.IO.File.Exists(Datei1) Then
                System.IO.File.Delete(Datei1)
                Dim VersionFileStrm As New System.IO.FileStream(Datei1, System.IO.FileMode.Create)
                VersionStream.CopyTo(VersionFileStrm)
                VersionFileStrm.Flush()
                VersionFileStrm.Close()

            Else
                Dim VersionFileStrm As New System.IO.FileStream(Datei1, System.IO.FileMode.Create)
                VersionStream.CopyTo(VersionFileStrm)
                VersionFileStrm.Flush()
                VersionFileStrm.Close()
            End If
            ' The response is closed only after its stream has been fully copied, because the
            ' stream belongs to the response.
            VersionWebresponse.Close()


            Dim VersionStreamReader As New System.IO.StreamReader(Datei1)

            While VersionStreamReader.EndOfStream <> True
                CvO_CheckOnlineVersion = VersionStreamReader.ReadLine.ToString
            End While

            VersionStreamReader.Close()

            ' Exit Function returns the value last assigned to the function name.
            Exit Function
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function
    Public Function CvO_CheckOnlineExampleVersion() As String
        Try
            ' This reads the same address and writes the same temporary file as
            ' CvO_CheckOnlineVersion, so each call replaces the file the other one wrote.
            Dim VersionWebRequest As System.Net.WebRequest = System.Net.WebRequest.Create("http://www.update-server.example/downloads/version.txt")
            Dim VersionWebresponse As System.Net.WebResponse = VersionWebRequest.GetResponse()
            Dim VersionStream As System.IO.Stream = VersionWebresponse.GetResponseStream()
            Dim Datei1 As String = CvO_AppPath("tmp") & "\version.txt"

            If System.IO.File.Exists(Datei1) Then
                System.IO.File.Delete(Datei1)
                Dim VersionFileStrm As New System.IO.FileStream(Datei1, System.IO.FileMode.Create)
                VersionStream.CopyTo(VersionFileStrm)
                VersionFileStrm.Flush()
                VersionFileStrm.Close()

            Else
                Dim VersionFileStrm As New System.IO.FileStream(Datei1, System.IO.FileMode.Create)
                VersionStream.CopyTo(VersionFileStrm)
                VersionFileStrm.Flush()
                VersionFileStrm.Close()
            End If
            VersionWebresponse.Close()


            Dim VersionStreamReader As New System.IO.StreamReader(Datei1)

            While VersionStreamReader.EndOfStream <> True
                CvO_CheckOnlineExampleVersion = VersionStreamReader.ReadLine.ToString
            End While

            VersionStreamReader.Close()

            Exit Function
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function
    Public Function CvO_ApplyUpdate() As Boolean
        Try
            ' The dialog is modal, so the call blocks until the update form is closed. The
            ' function returns False.
            Dim frm1 As CvO_DownloadUpdate = New CvO_DownloadUpdate
            frm1.ShowDialog()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function CvO_OpenUpdateForm() As Boolean
        Try
            ' Opens the same modal download form as CvO_ApplyUpdate, but without any version
            ' comparison before it.
            Dim frm1 As CvO_DownloadUpdate = New CvO_DownloadUpdate
            frm1.ShowDialog()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function
    ''' <summary>
    ''' Turns txt into a valid Excel worksheet name. Each of : \ / ? * [ ] becomes "_", and the text
    ''' is cut to Excel's 31-character limit, so "Q1/Q2 [Umsatz]" becomes "Q1_Q2 _Umsatz_".
    ''' </summary>
    Public Function CvO_CheckStrings(ByVal txt As String, ByVal Typ As Integer) As Object
        Try
            If txt.Contains(":") Then
                txt = txt.Replace(":", "_")
            End If
            If txt.Contains("\") Then
                txt = txt.Replace("\", "_")
            End If
            If txt.Contains("/") Then
                txt = txt.Replace("/", "_")
            End If
            If txt.Contains("?") Then
                txt = txt.Replace("?", "_")
            End If
            If txt.Contains("*") Then
                txt = txt.Replace("*", "_")
            End If
            If txt.Contains("[") Then
                txt = txt.Replace("[", "_")
            End If
            If txt.Contains("]") Then
                txt = txt.Replace("]", "_")
            End If
            ' For a 40-character text, b is 40 and ber is 9, so Remove(31, 9) keeps the first 31
            ' characters. A null txt throws at the first Contains, is logged, and the result is
            ' Nothing.
            If txt.Length > 31 Then
                Dim b As Integer = txt.Length
                Dim ber As Integer = b - 31
                txt = txt.Remove(31, ber)
            End If
            Return txt
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function

    ''' <summary>
    ''' A module-wide flag kept in a private field. Getting or setting it has no side effects.
    ''' </summary>
    Friend Property CvO_Rbx_WriteUpdate As Boolean
        Get
            Return _cvO_Rbx_WriteUpdate
        End Get
        Set(ByVal value As Boolean)
            _cvO_Rbx_WriteUpdate = value
        End Set
    End Property

    Public Function CvO_Check_Rbx_Licens_Sytem() As Boolean
        Try
            ' Nothing happens when CvO_Check_Rbx_File returns False. Otherwise the file is read
            ' into the CvO_Rbx_ fields before the keys are updated and then written.
            If CvO_Check_Rbx_File() = True Then
                CvO_Read_Rbx_File()
                CvO_Rbx_Update_Keys()
                CvO_Rbx_WriteUpdateKeys()
            End If

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function
    Public Function CvO_Read_Rbx_File() As Boolean

        Try
            Dim rbuioCounter As Integer = 0
            ' OpenOrCreate creates a missing file empty, so the first ReadLine returns Nothing and
            ' reading stops at once.
            Dim fileStreamrbx As FileStream = File.Open(CvO_AppPath("Liztmp") & "\CvO_License.xts", FileMode.OpenOrCreate)
            Dim cryptoStreamrbx As XtsStream = New XtsStream(fileStreamrbx, GetLicKey())
            Dim streamReaderrbx As StreamReader = New StreamReader(cryptoStreamrbx, System.Text.Encoding.UTF8)
            Dim lineiorbx As String
            While True
                lineiorbx = streamReaderrbx.ReadLine
                ' Reaching the end of the file is the only normal exit, so the result is False on
                ' every path.
                If lineiorbx Is Nothing Then
                    streamReaderrbx.Close()
                    CvO_Read_Rbx_File = False
                    Exit Function
                End If
                If rbuioCounter = 1 Then
                    ' Substring(13) keeps the text after the first 13 characters. A line shorter
                    ' than the offset throws ArgumentOutOfRangeException, which ends reading:
                    ' earlier fields keep their new values and later fields keep their old ones.
                    CvO_Rbx_MachineName = Trim(lineiorbx.Substring(13))
                End If

                If rbuioCounter = 2 Then
                    CvO_Rbx_Machinemmac = Trim(lineiorbx.Substring(12))
                End If
                If rbuioCounter = 3 Then
                    CvO_Rbx_CurrentTime = Trim(lineiorbx.Substring(16))

                End If
                If rbuioCounter = 4 Then
                    CvO_Rbx_DayOfFirstUse = Trim(lineiorbx.Substring(14))

                End If
                If rbuioCounter = 5 Then
                    ' In VB an empty string equals Nothing, so an empty value sets 0. Any other
                    ' text is converted implicitly, and a non-number throws and is logged.
                    If Trim(lineiorbx.Substring(10)) = Nothing Then
                        CvO_Rbx_DaysOfUse = 0
                    Else
                        CvO_Rbx_DaysOfUse = Trim(lineiorbx.Substring(10))
                    End If
                End If
                If rbuioCounter = 6 Then
                    If Trim(lineiorbx.Substring(11)) = Nothing Then
                        CvO_Rbx_DaysOfTest = 0
                    Else
                        CvO_Rbx_DaysOfTest = Trim(lineiorbx.Substring(11))
                    End If
                End If
                If rbuioCounter = 7 Then
                    CvO_Rbx_LizensKey = Trim(lineiorbx.Substring(10))

                End If

                If rbuioCounter = 8 Then
                    Dim tyt As String = Trim(lineiorbx.Substring(18))
                    ' IsDate checks the text against the current culture. A text that is not a
                    ' date stores DateTime.MinValue instead of throwing.
                    If IsDate(tyt) = True Then
                        CvO_Rbx_LizensInstallDate = Trim(lineiorbx.Substring(18))
                    Else
                        CvO_Rbx_LizensInstallDate = DateTime.MinValue
                    End If
                End If

                If rbuioCounter = 9 Then
                    CvO_Rbx_LizensTyp = Trim(lineiorbx.Substring(10))

                End If
                If rbuioCounter = 10 Then
                    If Trim(lineiorbx.Substring(15)) = Nothing Then
                        CvO_Rbx_LizensDayOfUse = 0
                    Else
                        CvO_Rbx_LizensDayOfUse = Trim(lineiorbx.Substring(15))
                    End If
                End If
                If rbuioCounter = 11 Then
                    CvO_Rbx_Modul1 = Trim(lineiorbx.Substring(7))
                End If
                If rbuioCounter = 12 Then
                    CvO_Rbx_Modul2 = Trim(lineiorbx.Substring(7))
                End If
                If rbuioCounter = 13 Then
                    CvO_Rbx_Modul3 = Trim(lineiorbx.Substring(7))
                End If
                If rbuioCounter = 14 Then
                    CvO_Rbx_Modul4 = Trim(lineiorbx.Substring(7))
                End If
                If rbuioCounter = 15 Then
                    CvO_Rbx_Modul5 = Trim(lineiorbx.Substring(7))
                End If
                If rbuioCounter = 16 Then
                    CvO_Rbx_Modul6 = Trim(lineiorbx.Substring(7))
                End If

                If rbuioCounter = 17 Then
                    CvO_Rbx_Modul7 = Trim(lineiorbx.Substring(7))
                End If
                If rbuioCounter = 18 Then
                    CvO_Rbx_Modul8 = Trim(lineiorbx.Substring(7))
                End If
                If rbuioCounter = 19 Then
                    CvO_Rbx_Modul9 = Trim(lineiorbx.Substring(7))
                End If
                If rbuioCounter = 20 Then
                    CvO_Rbx_Modul10 = Trim(lineiorbx.Substring(8))
                End If
                rbuioCounter = rbuioCounter + 1
            End While
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Function
End Module
