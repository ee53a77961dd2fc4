' Copies the value lists of the add-in's TeeChart series into new Excel worksheets, fills the
' task-pane outline bars with saved data files and templates from the user's application-data
' folder, and applies axis settings the user picks: increment, inversion and logarithmic scale.
' Each routine gets its pane from AddinModule.CurrentInstance; the chart pane (collection item 1)
' holds TChart1 and the ProgressBar1 used by the export. Every routine catches exceptions and
' passes them to CvO_ErrorLog, so callers see no exception. None of the Boolean functions assigns
' its result, so each returns False. The axis routines find their axis by comparing each axis's
' TitleOrName with the Title argument, so every axis with that text is affected.
Imports System.IO
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Reflection
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports AddinExpress.XL
Imports System.Collections.Generic
Imports AddinExpress.MSO
Imports AddinExpress.Smart.Tag
Imports AddinExpress.WD
Imports System.Windows.Forms
Imports System.Windows
Imports Steema.TeeChart
Imports Steema.TeeChart.Drawing
Imports Steema.TeeChart.Styles
Imports Steema.TeeChart.Editors
Imports Steema.TeeChart.Functions
Imports Steema.TeeChart.Tools
Imports Steema.TeeChart.Export
Imports ADODB
Imports System.Drawing
Imports System.Drawing.Printing
Imports Rebex.Net
Imports Rebex.Mail
Imports Rebex.Security.Certificates
Imports Microsoft.Office.Interop
Imports System.Net.NetworkInformation
Imports Microsoft.Win32
Imports BugzScout

Partial Module CvO

    ''' <summary>
    ''' ExtractMode 0 exports every series of the chart; 1 exports only the series at the index
    ''' selected in the workplace pane's list; any other value does nothing. Each value list becomes
    ''' one column, with a header in row 1 and its values from row 2 down. Example: two series, each
    ''' with X and Y lists of 10 points, fill columns A to D, rows 1 to 11, header
    ''' "X_Value_&lt;series title&gt;" and so on.
    ''' </summary>
    Function CvO_GetChartData(ByVal ExtractMode As Integer) As Boolean
        Try
            Dim TaskPane As ChartPane
            TaskPane = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance
            Dim x, y, a, b, c As Integer
            Dim XlWBase As Microsoft.Office.Interop.Excel.Workbook = Nothing
            Dim XlSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing

            ' False compares as zero with the Integer Count, so the export runs only when the
            ' chart has at least one series.
            If TaskPane.TChart1.Series.Count = False Then
            Else
                Select Case ExtractMode
                    Case 0

                        Dim CvO_ExcelWorkbook As Microsoft.Office.Interop.Excel.Workbooks
                        CvO_ExcelWorkbook = ExcelApp.Workbooks
                        XlSheet = ExcelApp.ActiveWorkbook.Sheets.Add
                        ' Excel sheet names must be unique in a workbook, so a later run on the
                        ' same workbook numbers its sheet: "Chartvizer_Office_Data_2" and on.
                        Dim XlName As String = "Chartvizer_Office_Data"
                        Dim XlCount As Integer = 1
                        ' The comparison ignores case because Excel treats sheet names that differ
                        ' only in case as the same. Example: with "Chartvizer_Office_Data" and
                        ' "Chartvizer_Office_Data_2" present, the loop stops at
                        ' "Chartvizer_Office_Data_3".
                        While ExcelApp.ActiveWorkbook.Sheets.Cast(Of Object).Any(Function(o) String.Equals(o.Name, XlName, StringComparison.OrdinalIgnoreCase))
                            XlCount = XlCount + 1
                            XlName = "Chartvizer_Office_Data_" & XlCount
                        End While
                        XlSheet.Name = XlName
                        ' Cells.Item(row, column) counts from the range's top-left cell A1 and may
                        ' go past column B, so column index 3 writes to C and every value list
                        ' gets its own column.
                        Dim Cells As Microsoft.Office.Interop.Excel.Range = XlSheet.Range("A:B")

                        ' y is the sheet row and b the sheet column, both starting at 1; b grows
                        ' by one for each value list across all series, so later series sit to the
                        ' right of earlier ones.
                        y = 1
                        b = 1
                        TaskPane.ProgressBar1.Visible = True
                        TaskPane.ProgressBar1.Enabled = True
                        TaskPane.ProgressBar1.Minimum = 0
                        Dim Series As String

                        For x = 0 To TaskPane.TChart1.Series.Count - 1
                            With TaskPane.TChart1.Series(x)
                                Dim s As System.Collections.Generic.List(Of Steema.TeeChart.Styles.ValueList) = TaskPane.TChart1.Series(x).ValuesLists
                                For a = 0 To s.Count - 1
                                    With s(a)
                                        Series = TaskPane.TChart1.Series(x).TitleOrName
                                        Cells.Cells.Item(y, b).Value = s(a).Name & "_Value_" & Series
                                        ' The bar's Maximum is reset for each value list, so the
                                        ' bar fills once per column rather than once for the whole
                                        ' export.
                                        TaskPane.ProgressBar1.Maximum = s(a).Count
                                        TaskPane.ProgressBar1.Value = y
                                        ' Value index y-1 goes to row y+1, which keeps row 1 for
                                        ' the header. The loop leaves y at Count+1, which is why y
                                        ' is set back to 1 before the next column.
                                        For y = 1 To s(a).Count
                                            Cells.Cells.Item(y + 1, b).Value = s(a).Item(y - 1)
                                            TaskPane.ProgressBar1.Value = y
                                        Next
                                        b = b + 1
                                        y = 1

                                    End With
                                Next
                            End With
                        Next

                        TaskPane.ProgressBar1.Visible = False
                        TaskPane.ProgressBar1.Enabled = False
                    Case 1
                        Dim TaskPane2 As WorkplacePane
                        TaskPane2 = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance
                        ' Mode 1 needs at least one entry in the workplace list; otherwise only
                        ' the "NoSeries" info box is shown.
                        If TaskPane2.ChartListBox1.Items.Count = 0 Then
                            CvO_ShowInfoBoxen("NoSeries")
                        Else

                            ' The list index is used directly as an index into the chart pane's
                            ' Series, so the list's order must match the chart's series order.
                            ' With nothing selected the index is -1, Series(-1) throws, and the
                            ' exception is logged.
                            Dim SerieID As Integer = TaskPane2.ChartListBox1.SelectedIndex

                            Dim CvO_ExcelWorkbook As Microsoft.Office.Interop.Excel.Workbooks

                            CvO_ExcelWorkbook = ExcelApp.Workbooks
                            XlSheet = ExcelApp.ActiveWorkbook.Sheets.Add
                            If XlSheet.Name.Contains("CvO_Data_") Then
                                MsgBox("")
                                XlSheet = XlWBase.Sheets.Add
                                XlSheet = XlWBase.ActiveSheet
                                XlSheet.Name = "CvO_Data_" & XlWBase.Sheets.Count & TaskPane.TChart1.Series(SerieID).TitleOrName
                            Else
                                ' Excel refuses a sheet name that already exists, is longer than
                                ' 31 characters or contains characters such as / or ?, so a long
                                ' or repeated series title raises a COM error. That error goes to
                                ' the log and the added sheet keeps its default name.
                                XlSheet.Name = "CvO_Data_" & TaskPane.TChart1.Series(SerieID).TitleOrName
                            End If



                            Dim Cells As Microsoft.Office.Interop.Excel.Range = XlSheet.Range("A:B")

                            y = 1
                            b = 1
                            TaskPane.ProgressBar1.Visible = True
                            TaskPane.ProgressBar1.Enabled = True
                            TaskPane.ProgressBar1.Minimum = 0

                            ' Same column layout as mode 0, but for the one selected series,
                            ' starting in column A.
                            Dim XlValues As System.Collections.Generic.List(Of Steema.TeeChart.Styles.ValueList) = TaskPane.TChart1.Series(SerieID).ValuesLists
                            For a = 0 To XlValues.Count - 1
                                Cells.Cells.Item(y, b).Value = XlValues(a).Name & "_Value_" & TaskPane.TChart1.Series(SerieID).TitleOrName
                                TaskPane.ProgressBar1.Maximum = XlValues(a).Count
                                TaskPane.ProgressBar1.Value = y
                                For y = 1 To XlValues(a).Count

                                    ' c holds the same value as y; the value index is c-1,
                                    ' matching the row offset used in mode 0.
                                    c = y

                                    Cells.Cells.Item(y + 1, b).Value = XlValues(a).Item(c - 1)
                                    TaskPane.ProgressBar1.Value = y
                                Next
                                b = b + 1
                                y = 1

                            Next
                            XlValues = Nothing

                            TaskPane.ProgressBar1.Visible = False
                            TaskPane.ProgressBar1.Enabled = False
                        End If
                End Select

            End If

        Catch ex As Exception
            CvO_ErrorLog(ex)


        End Try
    End Function
    ''' <summary>
    ''' Returns the address of the first interface whose status is Up, in the order the OS reports
    ''' them, written as hex digits with no separators. An interface without a hardware address
    ''' gives an empty string. If no interface is up, or an error is logged, the result is Nothing.
    ''' </summary>
    Function CvO_GetMac() As String
        Try
            Dim nics() As NetworkInterface
            Dim nic As NetworkInterface


            nics = NetworkInterface.GetAllNetworkInterfaces()

            For Each nic In nics
                If nic.OperationalStatus = OperationalStatus.Up Then
                    Return nic.GetPhysicalAddress.ToString
                End If
            Next
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function

    ''' <summary>
    ''' Typ is a menu item name. Data import and any unlisted name both go to CvO_ReadFile; the
    ''' database and web entries only show the "NotImplemented" info box.
    ''' </summary>
    Function CvO_Import(ByVal Typ As String) As Boolean

        Try
            Dim TaskPane = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance

            Select Case Typ
                Case "mnuImportDaten"
                    CvO_ReadFile()
                Case "mnuImportDatenbanken"
                    'Datenbankfunktion
                    Call CvO_ShowInfoBoxen("NotImplemented")
                Case "mnuImportWeb"
                    Call CvO_ShowInfoBoxen("NotImplemented")
                Case Else
                    CvO_ReadFile()
            End Select

        Catch ex As Exception
            CvO_ErrorLog(ex)


        End Try
    End Function
    ''' <summary>
    ''' Maps a series type name to 2, 3, 4 or 5 by the groups below, e.g. "Bubble" gives 3 and
    ''' "Candle" gives 5. A name in none of the groups, such as "Point", reaches the end with no
    ''' Return and yields the Integer default 0. A name must match exactly as written, including
    ''' "Linie".
    ''' </summary>
    Function CvO_DeliverSeriesVariablesNumber(ByVal SeriesTyp As String) As Integer
        Try
            If SeriesTyp = "Linie" Or SeriesTyp = "FastLine" Or SeriesTyp = "HorizLine" Or SeriesTyp = "LinePoint" Or SeriesTyp = "Bezier" Or SeriesTyp = "Area" Or SeriesTyp = "Donut" Or SeriesTyp = "Pie" Or SeriesTyp = "Bar" Or SeriesTyp = "BarJoin" Or SeriesTyp = "HorizBar" Or SeriesTyp = "Funnel" Or SeriesTyp = "Polar" Then
                Return 2
            End If
            If SeriesTyp = "Error" Or SeriesTyp = "Bubble" Or SeriesTyp = "Gantt" Or SeriesTyp = "ErrorBar" Or SeriesTyp = "HighLow" Then
                Return 3
            End If
            If SeriesTyp = "Arrow" Or SeriesTyp = "Shape" Then
                Return 4
            End If
            If SeriesTyp = "Candle" Then
                Return 5
            End If

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function
    ''' <summary>
    ''' Prompts once for each axis whose TitleOrName equals Title, so two axes with the same title
    ''' are asked about in turn. A blank or cancelled InputBox returns an empty string, which is not
    ''' numeric.
    ''' </summary>
    Function CvO_IncrementAxis(ByVal Axis As Object, ByVal Title As String) As Boolean
        Try
            Dim TaskPane As ChartPane
            TaskPane = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance

            Dim x As Integer
            Dim AxIn As String = Title
            Dim InputTitel As Object
            With TaskPane.TChart1.Axes
                For x = 0 To .Count - 1
                    If .Item(x).TitleOrName = AxIn Then
                        With .Item(x)

                            InputTitel = InputBox("Geben das Increment an:", "Typ: " & Title)

                            ' A non-numeric answer is asked for once more; Increment is set from the
                            ' numeric answer. Axis is used only in the caption of the second prompt.
                            If IsNumeric(InputTitel) = False Then
                                InputTitel = InputBox("Geben das Inkrement als ZAHL an:", "Chartvizer: " & Axis)
                            End If
                            If IsNumeric(InputTitel) Then
                                ' The numeric answer is converted by late binding using the
                                ' current culture, the same one IsNumeric used. Example: "0,5" on
                                ' a German system sets Increment to 0.5.
                                .Increment = InputTitel
                            End If

                        End With
                    End If
                Next
            End With
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function
    ''' <summary>
    ''' Puts the chart on the clipboard as a bitmap for the user to paste into the host document;
    ''' nothing is inserted into the workbook here.
    ''' </summary>
    Function CvO_InsertChart_toHostApp() As Boolean
        Try

            Dim TaskPane As ChartPane
            TaskPane = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance


            Dim pic As BitmapFormat
            pic = TaskPane.TChart1.Export.Image.Bitmap
            ' The size is set before CopyToClipboard so that the image is rendered at the
            ' control's current on-screen pixel size.
            pic.Height = TaskPane.TChart1.Height
            pic.Width = TaskPane.TChart1.Width
            pic.CopyToClipboard()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function

    ''' <summary>
    ''' Shows the pane's file dialog through CvO_OpenFile with the "CvO_Lizens" key, then places the
    ''' dialog's FileName into TextBox2 of a new CvO_AddFileData form.
    ''' </summary>
    Function CvO_InstallLicens() As Boolean
        Try
            Dim TaskPane As ChartPane
            TaskPane = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance
            TaskPane.CvO_OpenFile("CvO_Lizens", "")
            Dim Customerdata As New CvO_AddFileData
            ' FileName is read after CvO_OpenFile returns, so it holds whatever the dialog last
            ' recorded.
            Customerdata.TextBox2.Text = TaskPane.OpenFileDialog1.FileName


        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function
    ''' <summary>
    ''' Sets Inverted to True on every axis whose TitleOrName equals Title.
    ''' </summary>
    Function CvO_InvertAxis(ByVal Axis As Object, ByVal Title As String) As Boolean
        Try
            Dim TaskPane As ChartPane
            TaskPane = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance

            Dim x As Integer

            Dim AxIn As String = Title

            With TaskPane.TChart1.Axes
                For x = 0 To .Count - 1
                    If .Item(x).TitleOrName = AxIn Then
                        With .Item(x)

                            ' The flag is only ever set to True, so a second call leaves the axis
                            ' inverted rather than switching it back.
                            .Inverted = True

                        End With
                    End If
                Next
            End With
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function
    ''' <summary>
    ''' Scans one level of subfolders under %AppData%\Chartvizer: Daten for ".cvo" data files, or
    ''' Templates for ".cvt" templates. If the folder is missing, GetDirectories throws and the
    ''' error is logged.
    ''' </summary>
    Function CvO_LoadPreparedFilesTelerik(ByVal Typ As String) As Boolean
        Try
            'The Files Functions
            If Typ = "Files" Or Typ <> "Templates" Then
                Dim CvO_DataFolder As New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Chartvizer\Daten")


                Dim Dir_Dataname As DirectoryInfo
                Dim FileInfo As FileInfo
                Dim x As Integer = 0

                Dim listItem As ListViewDataItem
                For Each Dir_Dataname In CvO_DataFolder.GetDirectories
                    For Each FileInfo In Dir_Dataname.GetFiles
                        listItem = New ListViewDataItem()
                        If FileInfo.Extension = ".cvo" Then
                            ' Replace removes every ".cvo" in the name, not just the extension;
                            ' e.g. "Q1.cvo" is shown as "Q1".
                            listItem.Text = Replace(FileInfo.Name, ".cvo", "")
                            listItem.Key = FileInfo.FullName

                            listItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
                            listItem.Image = My.Resources.Resources.CvO

                        End If



                    Next
                    x = x + 1

                Next
                For Each FileInfo In CvO_DataFolder.GetFiles
                Next

            Else
                Dim CvO_DataFolder As New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Chartvizer\Templates")


                Dim EigeneTaskPane As TemplatePane
                EigeneTaskPane = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem6.TaskPaneInstance
                EigeneTaskPane.OutBar1.GroupItems.Clear()


                Dim Unterordner As DirectoryInfo
                Dim FileInfo As FileInfo
                Dim x As Integer = 0

                For Each Unterordner In CvO_DataFolder.GetDirectories

                    EigeneTaskPane.OutBar1.GroupItems.Add(Unterordner.Name()).ItemDisplayStyle = 1

                    EigeneTaskPane.OutBar1.GroupItems(x).Key = Unterordner.FullName

                    For Each FileInfo In Unterordner.GetFiles
                        Dim MenuItem As New sevSoft.OutBar.MenuItem

                        If FileInfo.Extension = ".cvt" Then
                            MenuItem.Text = Replace(FileInfo.Name, ".cvt", "")
                            MenuItem.Key = FileInfo.FullName
                            EigeneTaskPane.OutBar1.GroupItems(x).MenuItems.Add(MenuItem)
                            Dim y As Integer = EigeneTaskPane.OutBar1.GroupItems(x).MenuItems.Count - 1

                            EigeneTaskPane.OutBar1.GroupItems(x).MenuItems(y).Image = My.Resources.Resources.Import
                        End If

                    Next
                    x = x + 1
                Next
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Function
    ''' <summary>
    ''' Same folder scan as the Telerik variant, but the data branch fills the custom pane
    ''' (collection item 7) with one outline group per subfolder, each holding one menu item per
    ''' ".cvo" file. The menu item's Key keeps the file's full path and its Text keeps the name
    ''' without the extension.
    ''' </summary>
    Function CvO_LoadPreparedFiles(ByVal Typ As String) As Boolean
        Try
            'The Files Functions
            If Typ = "Files" Or Typ <> "Templates" Then
                Dim CvO_DataFolder As New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Chartvizer\Daten")


                Dim Dir_Dataname As DirectoryInfo
                Dim FileInfo As FileInfo

                Dim EigeneTaskPane As EigenePane
                EigeneTaskPane = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem7.TaskPaneInstance
                ' Clearing first keeps a repeated call from listing each folder twice.
                EigeneTaskPane.OutBar1.GroupItems.Clear()

                For Each Dir_Dataname In CvO_DataFolder.GetDirectories

                    EigeneTaskPane.OutBar1.GroupItems.Add(Dir_Dataname.Name).ItemDisplayStyle = 1
                    ' The new group's index is taken as Count - 1 right after Add, so it stays
                    ' correct without a separate counter.
                    Dim i As Integer = EigeneTaskPane.OutBar1.GroupItems.Count - 1
                    EigeneTaskPane.OutBar1.GroupItems(i).Key = Dir_Dataname.FullName
                    EigeneTaskPane.OutBar1.GroupItems(i).BackColorFrom = Color.White
                    EigeneTaskPane.OutBar1.GroupItems(i).Image = My.Resources.Resources.project_open_2

                    For Each FileInfo In Dir_Dataname.GetFiles
                        Dim MenuItem As New sevSoft.OutBar.MenuItem
                        ' A MenuItem is created for every file, but only ".cvo" files are added to
                        ' the group; other files are skipped, and files placed directly in Daten
                        ' get no menu item.
                        If FileInfo.Extension = ".cvo" Then
                            MenuItem.Text = Replace(FileInfo.Name, ".cvo", "")
                            MenuItem.Key = FileInfo.FullName
                            EigeneTaskPane.OutBar1.GroupItems(i).MenuItems.Add(MenuItem)
                            Dim y As Integer = EigeneTaskPane.OutBar1.GroupItems(i).MenuItems.Count - 1
                            EigeneTaskPane.OutBar1.GroupItems(i).MenuItems(y).Image = My.Resources.Resources.CvO
                        End If
                    Next
                Next

                For Each FileInfo In CvO_DataFolder.GetFiles
                    Dim MenuItem2 As New sevSoft.OutBar.MenuItem


                    If FileInfo.Extension = ".cvp" Then
                        Exit Function
                    End If
                Next

            Else
                ' Templates go to the template pane (collection item 6), with one group per
                ' subfolder and one item per ".cvt" file, each with the Import icon.
                Dim CvO_DataFolder As New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Chartvizer\Templates")


                Dim EigeneTaskPane As TemplatePane
                EigeneTaskPane = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem6.TaskPaneInstance
                EigeneTaskPane.OutBar1.GroupItems.Clear()


                Dim Unterordner As DirectoryInfo
                Dim FileInfo As FileInfo

                For Each Unterordner In CvO_DataFolder.GetDirectories

                    EigeneTaskPane.OutBar1.GroupItems.Add(Unterordner.Name).ItemDisplayStyle = 1
                    Dim i As Integer = EigeneTaskPane.OutBar1.GroupItems.Count - 1
                    EigeneTaskPane.OutBar1.GroupItems(i).Key = Unterordner.FullName

                    For Each FileInfo In Unterordner.GetFiles
                        Dim MenuItem As New sevSoft.OutBar.MenuItem

                        If FileInfo.Extension = ".cvt" Then
                            MenuItem.Text = Replace(FileInfo.Name, ".cvt", "")
                            MenuItem.Key = FileInfo.FullName
                            EigeneTaskPane.OutBar1.GroupItems(i).MenuItems.Add(MenuItem)
                            Dim y As Integer = EigeneTaskPane.OutBar1.GroupItems(i).MenuItems.Count - 1

                            EigeneTaskPane.OutBar1.GroupItems(i).MenuItems(y).Image = My.Resources.Resources.Import
                        End If

                    Next
                Next
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Function
    ''' <summary>
    ''' Switches each axis titled Title to a logarithmic scale and asks the user for the base.
    ''' </summary>
    Function CvO_LogAxis(ByVal Axis As Object, ByVal Title As String) As Boolean
        Try
            Dim TaskPane As ChartPane
            TaskPane = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance

            Dim x As Integer
            Dim AxIn As String = Title
            Dim InputTitel As Object
            With TaskPane.TChart1.Axes
                For x = 0 To .Count - 1
                    If .Item(x).TitleOrName = AxIn Then
                        With .Item(x)
                            ' A logarithm exists only for positive numbers, so the scale is
                            ' switched on only when both the axis minimum and maximum are above
                            ' zero; otherwise an error message box is shown.
                            If .Maximum > 0 And .Minimum > 0 Then
                                .Logarithmic = True
                                ' The answer is converted to the base by late binding. A blank or
                                ' non-numeric answer throws and is logged, and by then Logarithmic
                                ' is already True. Example: an axis from 1 to 1000 with base 10
                                ' spans three decades.
                                .LogarithmicBase = InputBox("Geben die Logarithmische Basis an:", "Typ: " & Title)
                            Else
                                MessageBox.Show(My.Resources.CvO_Strings.ReminderNegativeValueLog, "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If

                        End With
                    End If
                Next
            End With
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function


End Module
