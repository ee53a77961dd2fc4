Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Windows.Forms
Imports System.Net
Imports System.Xml
Imports System.Threading

Partial Module CvO




    'Erstellt eine Lizenzformular für Shareware Online
    Function CvO_ShowLicenseInstaller() As Boolean

        Try

            Dim x_form As New CvO_LizensCheck
            ' The license dialog appears only when sevLock_IsRegistered returns 0 and
            ' sevLock_DaysUsed is above 30. A count of exactly 30 still exits silently, and any
            ' other registration result skips both checks.
            If sevLock_IsRegistered() = 0 Then
                If sevLock_DaysUsed() > 30 Then
                    ' ShowDialog is modal, so the caller waits here until the license form is
                    ' closed, unlike CvO_Apply_License, which opens the same form modelessly.
                    x_form.ShowDialog()
                Else
                    Exit Function
                End If
            End If

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Function

    'extrahiert aus dem eingegebenen Key den Lizenztyp und gibt ihn als String zurück
    Function CvO_ExtractLicenseTyp(ByVal CvOKey As String) As String

        Try
            Dim i As Integer

            ' IndexOf gives -1 when the key has no hyphen, and adding 1 then points at the first
            ' character. "AB-X12" gives 2, then 3, and returns "X". A key with no hyphen returns
            ' its first character.
            i = CvOKey.IndexOf("-")
            i = i + 1

            ' An empty key, or one ending in its first hyphen, makes Substring throw. The Catch
            ' logs it and the function returns Nothing.
            Return CvOKey.Substring(i, 1)

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Function

    Function CvO_ResetLicenseLocal() As Boolean

        Try
            ' The value returned by sevLock_ResetData for these two arguments is shown to the user
            ' as is.
            MsgBox(sevLock_ResetData(&H103, 100))

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Function

    Function CvO_Apply_License()
        Try

            Dim MyLizenz As New CvO_LizensCheck()
            ' Show returns at once and leaves the form open beside Excel. The function has no
            ' return type, so it yields Object and returns Nothing.
            MyLizenz.Show()

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Function
    'testet, ob eine brauchbare Netzwekverbindung besteht.
    Function CvO_WebConnectionCheck(ByVal WebZiel As String) As Boolean
        Try
            ' When Ping throws instead of answering, the Catch logs it and the function falls
            ' through with its default False. Every failure therefore counts as no connection.
            If My.Computer.Network.Ping(WebZiel) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Function

    Function CvO_WebCheck_Licens(ByVal AccoutActivationDate As System.DateTime, ByVal AccountSerial As String) As Boolean
        Try

            Dim Request As String
            Dim EntryStatus As Boolean

            ' The host is pinged before any request is built, so an unreachable server returns
            ' False without a WebException.
            If Not CvO_WebConnectionCheck("www.license-server.example") Then
                Return False
            End If

            Request = "http://www.license-server.example/index.php?option=com_hikaserial&ctrl=serial&task=check&hikaserial[serial]=" + AccountSerial + "&hikaserial[format]=xml"

            'Create a request using a URL that can receive a post.
            Dim wrq As WebRequest = Net.WebRequest.Create(Request)
            ' The posted body is the same request URL text, encoded as UTF-8. ContentLength must
            ' equal this byte count, or writing the stream fails.
            Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes(Request)
            'Set the Method property of the request to POST.
            wrq.Method = "POST"
            'Set the ContentType property of the WebRequest.
            wrq.ContentType = "application/x-www-form-urlencoded"
            'Set the ContentLength property of the WebRequest.
            wrq.ContentLength = byteArray.Length
            'Get the request stream.
            Dim dataStream As IO.Stream = wrq.GetRequestStream()
            ' EntryStatus is set only once, before parsing. A "date" attribute is accepted only
            ' after some earlier attribute, on this element or a previous one, had status "used".
            EntryStatus = False
            'Write the data to the request stream.

            dataStream.Write(byteArray, 0, byteArray.Length)
            'Close the Stream object.
            dataStream.Close()
            ' Get the response.
            Dim wrsp As HttpWebResponse = CType(wrq.GetResponse(), HttpWebResponse)

            Dim reader As New IO.StreamReader(wrsp.GetResponseStream())

            Dim xmlreader As New XmlTextReader(reader)
            ' With no resolver, external entities or DTDs named in the server's XML are not
            ' fetched while reading.
            xmlreader.XmlResolver = Nothing
            ' A new DateTime is DateTime.MinValue. If no accepted date is found, that value is
            ' what gets compared with the activation date.
            Dim ServerDate As New DateTime()

            With xmlreader
                Do While .Read()
                    Select Case .NodeType
                        Case XmlNodeType.Element
                            If .AttributeCount > 0 Then
                                ' Attributes are visited in document order, so within one element
                                ' "status" must come before "date" for the date to count.
                                Do While .MoveToNextAttribute
                                    Select Case .Name
                                        Case "status"
                                            If .Value = "used" Then
                                                EntryStatus = True
                                            End If
                                        Case "date"
                                            If EntryStatus = True Then
                                                ' The first date after a "used" status is converted
                                                ' by CvO_ConvertTimestamp. GoTo then leaves both
                                                ' loops at once, so later dates are ignored.
                                                ServerDate = CvO_ConvertTimestamp(.Value)
                                                GoTo NextStep
                                            End If

                                    End Select
                                Loop
                            End If
                        Case XmlNodeType.Text
                        Case XmlNodeType.Comment
                    End Select
                Loop
                ' This Close runs only when the whole response was read without finding a date.
                ' The jump target below closes the reader on both paths.
                .Close()
            End With
NextStep:
            xmlreader.Close()
            reader.Close()
            ' The comparison is exact, including the time of day. A server date that differs from
            ' the stored activation date by one second gives False.
            If ServerDate = AccoutActivationDate Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception

            ' Network, HTTP or parse failures are logged, and the function returns its default
            ' False.
            CvO_ErrorLog(ex)

        End Try
    End Function

    ''' <summary>
    ''' The exchange has two steps. A check request must report status "assigned", and only then is
    ''' a consume request sent that carries the serial and the account name.
    ''' </summary>
    Function CvO_Consume_Licens(ByVal Account As String, ByVal AccountSerial As String) As Boolean
        Try

            Dim Request As String
            Request = "http://www.license-server.example/index.php?option=com_hikaserial&ctrl=serial&task=check&hikaserial[serial]=" + AccountSerial + "&hikaserial[format]=xml"
            ' This overwrites whatever the user had on the clipboard with the check URL.
            Clipboard.SetText(Request)
            'Create a request using a URL that can receive a post.
            Dim wrq As WebRequest = Net.WebRequest.Create(Request)
            ' As in CvO_WebCheck_Licens, the body is the URL text itself, and ContentLength is its
            ' UTF-8 byte count.
            Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes(Request)
            'Set the Method property of the request to POST.
            wrq.Method = "POST"
            'Set the ContentType property of the WebRequest.
            wrq.ContentType = "application/x-www-form-urlencoded"
            'Set the ContentLength property of the WebRequest.
            wrq.ContentLength = byteArray.Length
            'Get the request stream.
            Dim dataStream As IO.Stream = wrq.GetRequestStream()
            'Write the data to the request stream.
            dataStream.Write(byteArray, 0, byteArray.Length)
            'Close the Stream object.
            dataStream.Close()
            ' Get the response.
            Dim wrsp As HttpWebResponse = CType(wrq.GetResponse(), HttpWebResponse)

            Dim reader As New IO.StreamReader(wrsp.GetResponseStream())

            Dim xmlreader As New XmlTextReader(reader)
            xmlreader.XmlResolver = Nothing

            With xmlreader
                Do While .Read()
                    Select Case .NodeType
                        Case XmlNodeType.Element
                            If .AttributeCount > 0 Then
                                Do While .MoveToNextAttribute
                                    Select Case .Name
                                        Case "status"
                                            ' Only the exact value "assigned" jumps to the consume
                                            ' step. Any other status, or a response without one,
                                            ' ends at Return False.
                                            If .Value = "assigned" Then
                                                GoTo NextStep
                                            End If

                                    End Select
                                Loop
                            End If
                        Case XmlNodeType.Text
                        Case XmlNodeType.Comment
                    End Select
                Loop
                .Close()
            End With
            xmlreader.Close()
            reader.Close()
            Return False
NextStep:

            ' Serial and account are concatenated into the query string unchanged, so characters
            ' such as "&" in them become part of the URL structure.
            Request = "http://www.license-server.example/index.php?option=com_hikaserial&ctrl=serial&task=consume&hikaserial[serial_data]=" + AccountSerial + "&hikaserial[serial_extra_data][myUser]=" + Account + "&hikaserial[format]=xml"

            'Create a request using a URL that can receive a post.
            Dim wrq2 As WebRequest = Net.WebRequest.Create(Request)
            byteArray = System.Text.Encoding.UTF8.GetBytes(Request)
            'Set the Method property of the request to POST.
            wrq2.Method = "POST"
            'Set the ContentType property of the WebRequest.
            wrq2.ContentType = "application/x-www-form-urlencoded"
            'Set the ContentLength property of the WebRequest.
            wrq2.ContentLength = byteArray.Length
            'Get the request stream.
            Dim dataStream2 As IO.Stream = wrq2.GetRequestStream()
            'Write the data to the request stream.
            dataStream2.Write(byteArray, 0, byteArray.Length)
            'Close the Stream object.
            dataStream2.Close()
            ' Get the response.
            Dim wrsp2 As HttpWebResponse = CType(wrq2.GetResponse(), HttpWebResponse)

            Dim reader2 As New IO.StreamReader(wrsp2.GetResponseStream())

            ' The consume response is opened and closed without being parsed. True means only that
            ' the server answered without an error that GetResponse turns into an exception.
            Dim xmlreader2 As New XmlTextReader(reader2)

            xmlreader2.Close()
            reader2.Close()

            Return True

        Catch ex As Exception
            ' A WebException from either request, or any other failure, lands here, and the
            ' function returns False.
            CvO_ErrorLog(ex)
        End Try
    End Function

    Function CvO_Check_Licens_System()
        Try
            ' The result of CvO_Check_Licens is discarded. This wrapper has no return type and
            ' yields Nothing.
            CvO_Check_Licens()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function

    Function CvO_Check_SeriesDataSet() As Boolean
        Try
            Dim MyDS As DataSet = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane).DataSet1
            For Each MyRow As DataRow In MyDS.Tables(0).Rows
            Next

        Catch ex As Exception

            CvO_ErrorLog(ex)
        End Try

    End Function

    Function CvO_Check_SeriesSource(Optional ByVal ActionMarker As Integer = 0) As Boolean
        Try

            Dim x_Workplace As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim SeriesIndex As Integer

            Dim Mypanel As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            ' SelectedIndex is -1 when no series is chosen in the workplace list. In that case
            ' only the hint is shown and nothing is opened.
            If x_Workplace.ChartListBox1.SelectedIndex >= 0 Then
                SeriesIndex = x_Workplace.ChartListBox1.SelectedIndex
            Else
                CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Function
            End If

            Dim Quelle As String = "Datenreihe: " & Mypanel.TChart1.Series(SeriesIndex).TitleOrName & " Datensource: " & (Mypanel.TChart1.Series(SeriesIndex).Tag)

            ' The shared SeriesSource_SeriesIndex is set before the source is validated, so it
            ' changes even when the checks below reject the Tag.
            SeriesSource_SeriesIndex = SeriesIndex

            If Quelle = "" Then
                If Mypanel.TChart1.Series(SeriesIndex).TitleOrName.Contains("Digitizer") Then

                Else
                    CvO_ShowInfoBoxen("NoDataSource")
                End If
                Exit Function
            End If

            If Mypanel.TChart1.Series(SeriesIndex).Tag = "" Then
                CvO_ShowInfoBoxen("NoDataSource")
                Exit Function
            End If

            Dim SSS As String = Mypanel.TChart1.Series(SeriesIndex).Tag

            Dim index_laenge As Integer
            Dim index_datei As Integer
            Dim index_sheet As Integer
            Dim index_sheet_laenge As Integer
            Dim index_bereich As Integer
            Dim index_bereich_laenge As Integer

            Dim mRange As String
            Dim mSheet As String
            Dim mFile As String
            Dim FileCount As Integer

            index_laenge = SSS.Length

            ' A Tag without "\Sheet:" is reported as an incorrect source, while one lacking
            ' "\Range:" is reported as having no source at all.
            If SSS.Contains("\Sheet:") Then
                index_bereich = SSS.IndexOf("\Sheet:")

            Else
                CvO_ShowInfoBoxen("NoCorrectDataSource")
                Exit Function
            End If

            If SSS.Contains("\Range:") Then
                index_bereich_laenge = "\Range:".Length
            Else
                CvO_ShowInfoBoxen("NoDataSource")
                Exit Function
            End If

            index_sheet = SSS.IndexOf("\Range:")
            mRange = SSS.Substring(index_bereich, index_laenge - index_bereich)
            ' The sheet name is cut out between "\Sheet:" and "\Range:". It starts 7 characters
            ' after the marker, and index_bereich_laenge is also 7. For
            ' "C:\D\B.xlsx\Sheet:T1\Range:A1:B5", the marker is at 11, "\Range:" is at 20, and
            ' Substring(18, 2) gives "T1".
            mSheet = SSS.Substring(index_bereich + 7, index_sheet - index_bereich - index_bereich_laenge)

            index_sheet_laenge = mRange.IndexOf("\Range:*:*;")
            index_sheet_laenge = mRange.LastIndexOf("\Range:*:*;")

            ' mRange starts at "\Sheet:" here. Cvo_StringExtract with 0 produces the text later
            ' passed to Range() as the address.
            mRange = Cvo_StringExtract(mRange, 0)


            ' Everything before "\Sheet:" is taken as the full workbook path, for example
            ' "C:\D\B.xlsx".
            mFile = SSS.Substring(0, index_bereich)
            If IO.File.Exists(mFile) Then
                Dim i As Integer
                ' Workbooks is 1-based. Passes 1 to Count look for an open workbook whose FullName
                ' matches, ignoring case. The extra pass Count+1 is reached only when none
                ' matched, and it opens the file.
                For i = 1 To ExcelApp.Workbooks.Count + 1
                    If IO.File.Exists(mFile) Then
                        If i <= ExcelApp.Workbooks.Count Then
                            If String.Equals(ExcelApp.Workbooks(i).FullName, mFile, StringComparison.OrdinalIgnoreCase) Then
                                ' Activation must come first, because Application.Worksheets and
                                ' ActiveSheet refer to the active workbook. Without it, the sheet
                                ' would be looked up in the wrong file.
                                CType(ExcelApp.Workbooks(i), Excel._Workbook).Activate()
                                ExcelApp.Worksheets(mSheet).select()
                                CType(ExcelApp.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet).Range(mRange).Select()
                                Exit For
                            End If
                        Else
                            ' Opening a workbook makes it active, so the following sheet and range
                            ' selection resolve inside it.
                            ExcelApp.Workbooks.Open(mFile)
                            ExcelApp.Worksheets(mSheet).select()
                            CType(ExcelApp.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet).Range(mRange).Select()
                            Exit For
                        End If
                    End If


                Next
            Else
                Dim message4 As String
                ' As in CvO_ShowInfoBoxen, any culture name containing "de" selects the German
                ' text.
                If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                    message4 = My.Resources.CvO_Strings.ShowSourceNoSource
                Else
                    message4 = My.Resources.CvO_Strings_en.ShowSourceNoSource
                End If
                MsgBox(message4)
            End If

        Catch ex As Exception

            CvO_ErrorLog(ex)
        End Try

    End Function

    Function CvO_Count_Legendes() As Boolean
        Try

            Dim MyPanel As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim PropertiPane As PropertyPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
            Dim WorkPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            ' Items are removed from the end until the list is empty, so the rebuild below starts
            ' from nothing.
            While PropertiPane.ListBox31.Items.Count <> 0
                PropertiPane.ListBox31.Items.RemoveAt(PropertiPane.ListBox31.Items.Count - 1)
            End While

            If PropertiPane.ListBox31.Items.Count = 0 Then
                ' After clearing, this check always passes. "Standard Legende" is therefore always
                ' entry 0, and the extra legends follow from entry 1.
                PropertiPane.ListBox31.Items.Add("Standard Legende")
            End If

            Dim I As Integer

            For I = 0 To MyPanel.TChart1.Tools.Count - 1
                If MyPanel.TChart1.Tools.Item(I).ToString = "Extra Legend" Then
                    ' Each extra legend is listed as "Extra Legend: <Tag>". A tool whose Tag is
                    ' Nothing throws here, and the remaining tools and the toolbox update are
                    ' skipped.
                    Dim LegendName As String = MyPanel.TChart1.Tools.Item(I).ToString & ": " & MyPanel.TChart1.Tools.Item(I).Tag.ToString
                    PropertiPane.ListBox31.Items.Add((LegendName))
                End If
            Next

            CvO_Show_LegendToolbox()

        Catch ex As Exception

            CvO_ErrorLog(ex)
        End Try
    End Function

    ' ListBox31 entry n (from 1) is the n-th Extra Legend tool, as CvO_Count_Legendes lists them.
    Function CvO_ExtraLegendIndex(ByVal Entry As Integer) As Integer
        ' The function has no Try, so a failure here reaches the caller. Entry counts down at each
        ' "Extra Legend" tool. For tools [Cursor, Extra Legend, Mark, Extra Legend] and Entry 2,
        ' it drops to 1 at I=1 and to 0 at I=3, and returns 3.
        Dim MyPanel As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
        For I As Integer = 0 To MyPanel.TChart1.Tools.Count - 1
            If MyPanel.TChart1.Tools.Item(I).ToString = "Extra Legend" Then Entry -= 1
            If Entry = 0 Then Return I
        Next
        ' An entry beyond the number of extra legends returns -1. An Entry of 0 returns 0 on the
        ' first pass, whatever that tool is.
        Return -1
    End Function

    Function CvO_CountAxis() As Boolean
        Try

            Dim Mypanel As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim PropertiPane As PropertyPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)

            ' ListBox2 is rebuilt so that list position i names Axes.Item(i). CvO_DeleteAxis takes
            ' an index in that same numbering.
            While PropertiPane.ListBox2.Items.Count <> 0
                PropertiPane.ListBox2.Items.RemoveAt(PropertiPane.ListBox2.Items.Count - 1)
            End While

            Dim i As Integer

            For i = 0 To Mypanel.TChart1.Axes.Count - 1
                PropertiPane.ListBox2.Items.Add((Mypanel.TChart1.Axes.Item(i).TitleOrName))
            Next

        Catch ex As Exception

            CvO_ErrorLog(ex)
        End Try
    End Function

    Function CvO_CreateExcelWorkbook() As Boolean
        Try

            ExcelApp.Workbooks.Add()

        Catch ex As Exception

            CvO_ErrorLog(ex)
        End Try
    End Function

    Function CvO_CreateNewWorkbook() As Boolean
        Try

            Dim objWindow As Excel.Window = ExcelApp.ActiveWindow
            Dim objWorkbook As Excel.Workbook = ExcelApp.Workbooks.Add()
            ' The new workbook gets one sheet added beyond its default sheets, and the workbook is
            ' then activated.
            objWorkbook.Worksheets.Add()
            CType(objWorkbook, Excel._Workbook).Activate()

        Catch ex As Exception

            CvO_ErrorLog(ex)
        End Try
    End Function

    Function CvO_CustomAxisSelection(ByVal AxisTyp As String) As Boolean

    End Function

    Function CvO_DB_Connect() As Boolean

    End Function

    Function CvO_DeleteAxis(ByVal Axis As Integer) As Boolean
        Try
            Dim result As DialogResult
            Dim Mypanel As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim x_Axis As Steema.TeeChart.Axes = Mypanel.TChart1.Axes
            ' Indices 0 to 5 are refused with the "Axis2" hint. Only indices above 5 are removed,
            ' from the custom axes list, after the user confirms.
            If Axis > 5 Then

                result = MessageBox.Show("Wollen Sie die ausgewählte Achse: " & _
                Mypanel.TChart1.Axes.Item(Axis).TitleOrName & " wirklich löschen?", _
                "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                Select Case result
                    Case DialogResult.Yes
                        Mypanel.TChart1.Axes.Custom.Remove(Mypanel.TChart1.Axes.Item(Axis))
                        ' Refreshing and then recounting keeps the chart and ListBox2 in step.
                        ' Without the recount, later list positions would point at the wrong axes.
                        Mypanel.TChart1.Refresh()
                        CvO_CountAxis()
                    Case DialogResult.No
                        Exit Function
                End Select

            Else
                CvO_ShowInfoBoxen("Axis2")
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function

    Function CvO_DeleteSeries(ByVal Series As Integer) As Boolean
        Try
            Dim x_Workplace As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            ' An empty series list shows the "NoSeries" hint. Otherwise the list box's own
            ' DeleteSeries decides which series goes.
            If x_Workplace.ChartListBox1.Items.Count = 0 Then
                CvO_ShowInfoBoxen("NoSeries")
                Exit Function
            End If
            x_Workplace.ChartListBox1.DeleteSeries()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function

    Function CvO_Digitizer_DigiWork() As Boolean
        Try

            Dim MyPanel As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim AktiveSheet As Microsoft.Office.Interop.Excel.Worksheet = TryCast(ExcelApp.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)

            ' When the active sheet is a digitizer sheet, a new sheet is added. It is re-read as
            ' the active sheet, so the new series points at that fresh sheet.
            If AktiveSheet.Name.Contains("Digitizer Graph_") Then
                AktiveSheet = ExcelApp.ActiveWorkbook.Sheets.Add
                AktiveSheet = ExcelApp.ActiveSheet
            End If

            Dim myworkbook As Workbook = ExcelApp.ActiveWorkbook

            ' Nothing below runs unless CvO_ToolMode is "Tool_Digitizer". The shared
            ' CvO_DigiCounter is reset to 0 for each new session.
            If CvO_ToolMode = "Tool_Digitizer" Then
                CvO_ShowInfoBoxen("Digitizer")
                CvO_DigiCounter = 0
                Dim nC As New Steema.TeeChart.Tools.CursorTool
                MyPanel.TChart1.Tools.Add(nC)
                ' The "DigiCursor" tag marks this crosshair scope cursor, which follows the mouse,
                ' as the digitizer's own tool.
                nC.Tag = "DigiCursor"

                nC.FastCursor = True
                nC.FollowMouse = True
                nC.Style = Steema.TeeChart.Tools.CursorToolStyles.Scope
                nC.ScopeStyle = Steema.TeeChart.Tools.ScopeCursorStyle.Crosshair
                nC.ScopeSize = 10
                nC.HorizSize = 5
                nC.VertSize = 5
                nC.Active = True
                ' The series count is read before the new line series is constructed. With 3
                ' existing series the title is "Digitizer Graph_3".
                Dim IndexNumber As Integer = MyPanel.TChart1.Series.Count
                Dim myseries As New Steema.TeeChart.Styles.Line(MyPanel.TChart1.Chart) With {.Title = "Digitizer Graph_" & CStr(IndexNumber)}
                ' The Tag uses the path\name\Sheet:\Range: layout parsed by
                ' CvO_Check_SeriesSource, with the range part still empty at this point.
                myseries.Tag = myworkbook.Path & "\" & myworkbook.Name & "\" & "Sheet:" & AktiveSheet.Name & "\" & "Range:"
                MyPanel.TChart1.Legend.Visible = False

                Dim x_Tweak As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
                ' In the first workplace group, menu items 0 and 1 are hidden and items 2 and 3
                ' are shown for digitizer mode.
                x_Tweak.OutBar1.GroupItems.Item(0).MenuItems.Item(0).Visible = False
                x_Tweak.OutBar1.GroupItems.Item(0).MenuItems.Item(1).Visible = False
                x_Tweak.OutBar1.GroupItems.Item(0).MenuItems.Item(2).Visible = True
                x_Tweak.OutBar1.GroupItems.Item(0).MenuItems.Item(3).Visible = True

            End If

        Catch ex As Exception

            CvO_ErrorLog(ex)
        End Try
    End Function

    Function CvO_Digitizer_EndWork() As Boolean
        Try
            Dim MyPanel As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim x_Workplace As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            ' The back wall image is cleared and the wall hidden before the tools are removed.
            Dim mywall As Steema.TeeChart.Walls.BackWall = MyPanel.TChart1.Walls.Back
            mywall.Brush.ClearImage()
            mywall.Visible = False
            Dim ChartTool As Steema.TeeChart.Tools.ToolsCollection = MyPanel.TChart1.Tools
            Dim i As Integer
            ' The loop runs backwards so RemoveAt does not shift the indices still to be visited.
            For i = ChartTool.Count - 1 To 0 Step -1
                If ChartTool(i).ToString = "Cursor" Then
                    ChartTool.RemoveAt(i)
                ElseIf ChartTool(i).Tag = "Digitizer" Then
                    ChartTool(i).Active = False
                    ChartTool.RemoveAt(i)
                    x_Workplace.OutBar1.Visible = False
                    x_Workplace.SplitContainer1.SplitterDistance = x_Workplace.SplitContainer1.Height
                    x_Workplace.SplitContainer1.SplitterWidth = 4
                    x_Workplace.Refresh()
                End If

            Next
            ChartTool = Nothing
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function

    Function CvO_Digitizer_ExpandSplitter() As Boolean
        Try

            Dim x_panel As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            Dim y_splitter As SplitContainer = CType(x_panel.SplitContainer1, SplitContainer)
            ' Both splitter panels are set to not collapsed, so whichever panel was collapsed
            ' becomes visible again.
            y_splitter.Panel1Collapsed = False
            y_splitter.Panel2Collapsed = False

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Function

End Module
