' Holds chart and folder helpers for an Excel add-in. They build hidden statistic series from the
' series picked in a workplace list, resolve and create per-user data folders, fill a custom-axis
' picker, add axis breaks, switch the thread culture, and rename or create project folders. The
' chart routines reach the chart through the add-in's first task pane, cast to ChartPane. The
' series list comes from the second pane, cast to WorkplacePane, so those panes must exist before
' the routines run. Each routine catches any exception and passes it to CvO_ErrorLog, and the
' function then returns its type's default value (False or Nothing).
Imports Microsoft.Office.Interop
Imports Steema.TeeChart
Imports sev.Controls.Syncfusion.Office
Imports System.Windows.Forms
Imports System.Drawing.Color
Imports Steema.TeeChart.Styles
Imports sev.OutBar
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports AddinExpress.XL
Imports System.Threading.Thread

Partial Module CvO

#Region "Multi-Series"


    Public Function CvO_ApplyCustomPalette(ByVal CustomTarget As Object) As Boolean

       Try


        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function

    ''' <summary>
    ''' Builds one derived series from the series picked in the workplace list, then may refresh the
    ''' workplace pane. Function_Typ picks the TeeChart function. An unmatched value adds nothing,
    ''' and the method returns the Boolean default, False.
    ''' </summary>
    Public Function CvO_ApplySeriesFunction(ByVal Function_Typ As String) As Boolean
        Try

            ' Both casts use TryCast, so a pane of another type yields Nothing and the next member
            ' access throws into the Catch below.
            Dim WorkplacePane As WorkplacePane = _
                TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            Dim OriChartPane As ChartPane = _
                TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            ' The list count and the chart series count are taken here, before any series is
            ' added, and are compared at the end of the method.
            Dim OriListBoxSeries As Integer = WorkplacePane.ChartListBox1.Items.Count
            ' The selected list index is used directly as an index into TChart1.Series. The list
            ' order must therefore match the chart's series order.
            Dim OriCbIndex As Integer = WorkplacePane.ChartListBox1.SelectedIndex
            Dim OriSeriesCounts As Integer = OriChartPane.TChart1.Series.Count

            ' With no list selection (index -1), only the info box is shown and no series is
            ' built.
            If OriCbIndex = -1 Then
                CvO_ShowInfoBoxen("NoSeries")
            Else

                Select Case Function_Typ
                    Case "SeriesPointCount"
                        ' Each case follows the same pattern: a Line series on the same chart gets
                        ' a statistic function, uses the selected series as its data source, gets
                        ' a German title prefix plus the source title, and is made inactive.
                        Dim Series As New Line(OriChartPane.TChart1.Chart)
                        '== Add count function to the generated series
                        Dim CountFunc As New Functions.Count()
                        ' Count fills the new series with the number of points of its data source.
                        Series.Function = CountFunc
                        '== Set datasource to fill
                        Series.DataSource = OriChartPane.TChart1.Series(OriCbIndex)
                        '== Set series properties for visual handling
                        Series.Title = "Anzahl: " & OriChartPane.TChart1.Series(OriCbIndex).Title
                        ' Inactive keeps the derived series off the plot. Its values are still
                        ' available to the workbench display called below.
                        Series.Active = False
                        ' y is the last index of the chart's series collection, and that series'
                        ' YValues.Maximum is what the workbench receives. For example, with three
                        ' series before the call and the new one appended, y would be 3.
                        Dim y As Integer = OriChartPane.TChart1.Series.Count - 1

                        ' The first argument selects the workbench section, the second is the
                        ' function label, then the series title and its maximum Y value.
                        CvO_Workbench_ShowFunctions("Functions", "Anzahl", Series.Title, OriChartPane.TChart1.Series(y).YValues.Maximum)
                    ' Average gives the mean of the source values.
                    Case "SeriesPointAverage"
                        Dim Series As New Line(OriChartPane.TChart1.Chart)
                        '== Add average function to the generated series
                        Dim AvFunc As New Functions.Average()
                        Series.Function = AvFunc
                        '== Set datasource to fill
                        Series.DataSource = OriChartPane.TChart1.Series(OriCbIndex)
                        '== Set series properties for visual handling
                        Series.Title = "Durchschnitt: " & OriChartPane.TChart1.Series(OriCbIndex).Title
                        Series.Active = False
                        Dim y As Integer = OriChartPane.TChart1.Series.Count - 1

                        CvO_Workbench_ShowFunctions("Functions", "Durchschnitt", Series.Title, OriChartPane.TChart1.Series(y).YValues.Maximum)
                    ' High is used for the maximum case, so the derived series carries the highest
                    ' source value.
                    Case "SeriesPointMax"
                        Dim Series As New Line(OriChartPane.TChart1.Chart)
                        '== Add maximum function to the generated series
                        Dim MaxFunc As New Functions.High()
                        Series.Function = MaxFunc
                        '== Set datasource to fill
                        Series.DataSource = OriChartPane.TChart1.Series(OriCbIndex)
                        '== Set series properties for visual handling
                        Series.Title = "Maximum: " & OriChartPane.TChart1.Series(OriCbIndex).Title
                        Series.Active = False
                        Dim y As Integer = OriChartPane.TChart1.Series.Count - 1

                        CvO_Workbench_ShowFunctions("Functions", "Maximum", Series.Title, OriChartPane.TChart1.Series(y).YValues.Maximum)
                    ' Low is used for the minimum case.
                    Case "SeriesPointMin"
                        Dim Series As New Line(OriChartPane.TChart1.Chart)
                        '== Add minimum function to the generated series
                        Dim MinFunc As New Functions.Low()
                        Series.Function = MinFunc
                        '== Set datasource to fill
                        Series.DataSource = OriChartPane.TChart1.Series(OriCbIndex)
                        '== Set series properties for visual handling
                        Series.Title = "Minimum: " & OriChartPane.TChart1.Series(OriCbIndex).Title
                        Series.Active = False
                        Dim y As Integer = OriChartPane.TChart1.Series.Count - 1

                        CvO_Workbench_ShowFunctions("Functions", "Minimum", Series.Title, OriChartPane.TChart1.Series(y).YValues.Maximum)
                    ' MedianFunction gives the middle value of the source points.
                    Case "SeriesPointMedian"
                        Dim Series As New Line(OriChartPane.TChart1.Chart)
                        '== Add median function to the generated series
                        Dim MedFunc As New Functions.MedianFunction()
                        Series.Function = MedFunc
                        '== Set datasource to fill
                        Series.DataSource = OriChartPane.TChart1.Series(OriCbIndex)
                        '== Set series properties for visual handling
                        Series.Title = "Median: " & OriChartPane.TChart1.Series(OriCbIndex).Title
                        Series.Active = False
                        Dim y As Integer = OriChartPane.TChart1.Series.Count - 1

                        CvO_Workbench_ShowFunctions("Functions", "Median", Series.Title, OriChartPane.TChart1.Series(y).YValues.Maximum)
                    Case "SeriesPointExpAverage", "SeriesPointExpAverage"
                        ' The two exponential cases only add the hidden series. They do not pass a
                        ' value on to CvO_Workbench_ShowFunctions.
                        Dim Series As Series = New Line(OriChartPane.TChart1.Chart)
                        '== Add exponential average function to the generated series
                        Dim ExpAvarageFunc As New Functions.ExpAverage()
                        Series.Function = ExpAvarageFunc
                        '== Set datasource to fill
                        Series.DataSource = OriChartPane.TChart1.Series(OriCbIndex)
                        '== Set series properties for visual handling
                        Series.Title = "Exp. Durchschnitt: " & OriChartPane.TChart1.Series(OriCbIndex).Title
                        Series.Active = False
                        Dim y As Integer = OriChartPane.TChart1.Series.Count - 1
                    ' ExpMovAverage produces an exponential moving average over the source points,
                    ' rather than the single ExpAverage result above.
                    Case "SeriesPointExpMovAverage"
                        Dim Series As Series = New Line(OriChartPane.TChart1.Chart)
                        '== Add exponential moving average function to the generated series
                        Dim ExpMovAverage As New Functions.ExpMovAverage()
                        Series.Function = ExpMovAverage
                        '== Set datasource to fill
                        Series.DataSource = OriChartPane.TChart1.Series(OriCbIndex)
                        '== Set series properties for visual handling
                        Series.Title = "gleitender Exp. Durchschnitt: " & OriChartPane.TChart1.Series(OriCbIndex).Title
                        Series.Active = False
                        Dim y As Integer = OriChartPane.TChart1.Series.Count - 1
                    Case "SeriesPointCorrelation"

                End Select
            End If

            ' Refresh runs only when the list count and the series count differed at entry. For
            ' example, 4 list items against 5 chart series triggers it.
            If OriListBoxSeries <> OriSeriesCounts Then

                WorkplacePane.Refresh()

            End If

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function

    ''' <summary>
    ''' Maps a folder key to a path under the roaming ApplicationData folder and creates that folder
    ''' if needed. Unknown keys get the Daten folder. On an exception, the function returns Nothing.
    ''' </summary>
    Public Function CvO_AppPath(ByVal Typ As String) As String

        ' TmpPath starts as Nothing, and Len(Nothing) is 0, so every "Len(TmpPath) = 0" guard
        ' below is true on entry.
        Dim TmpPath As String = Nothing

        Try
            ' The keys are compared as exact strings, so "Excel" with a capital letter falls to
            ' Case Else and still yields the Daten folder.
            Select Case Typ
                Case "excel"
                    If Len(TmpPath) = 0 Then
                        ' CreateDirectory from the VB FileSystem module also creates missing
                        ' parent folders, so Chartvizer itself need not exist first.
                        If Not DirectoryExists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer\Daten") Then
                            CreateDirectory(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer\Daten")
                        End If
                        TmpPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & _
                                 "\Chartvizer\Daten"

                    End If
                    Return TmpPath
                Case "template"
                    If Len(TmpPath) = 0 Then
                        If Not DirectoryExists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer\Templates") Then
                            CreateDirectory(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer\Templates")
                        End If
                        TmpPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer\Templates"
                    End If
                    Return TmpPath
                ' "files" resolves to a Daten folder nested inside the Daten folder that "excel"
                ' returns.
                Case "files"
                    If Len(TmpPath) = 0 Then
                        If Not DirectoryExists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer\Daten\Daten") Then
                            CreateDirectory(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer\Daten\Daten")
                        End If
                        TmpPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & _
                                    "\Chartvizer\Daten\Daten"
                    End If
                    Return TmpPath
                Case "tmp"
                    If Len(TmpPath) = 0 Then
                        If Not DirectoryExists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer\tmp") Then
                            CreateDirectory(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer\tmp")
                        End If
                        TmpPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\Chartvizer\tmp"
                    End If
                    Return TmpPath
                ' "Liztmp" and "InstallFolder" both resolve to the Chartvizer root folder.
                Case "Liztmp"
                    If Len(TmpPath) = 0 Then
                        If Not DirectoryExists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer") Then
                            CreateDirectory(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer")
                        End If
                        TmpPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer"
                    End If
                    Return TmpPath
                ' Only the Pics case reads MyPictures. It creates no folder.
                Case "Pics"
                    If Len(TmpPath) = 0 Then
                        TmpPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyPictures)
                    End If
                    Return TmpPath
                Case "InstallFolder"
                    If Len(TmpPath) = 0 Then
                        If Not DirectoryExists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer") Then
                            CreateDirectory(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer")
                        End If
                        TmpPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\Chartvizer"
                    End If
                    Return TmpPath
                Case "SourceFile"

                ' Connector sets the path but does not return inside the case. Control reaches the
                ' check after End Select, where the non-empty path is returned unchanged.
                Case "Connector"
                    If Len(TmpPath) = 0 Then
                        If Not DirectoryExists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer\Connector") Then
                            CreateDirectory(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer\Connector")
                        End If
                        TmpPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\Chartvizer\Connector"
                    End If
                ' "Inklinometer" gives the same Daten folder as "excel" and Case Else.
                Case "Inklinometer"
                    If Len(TmpPath) = 0 Then
                        If Not DirectoryExists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer\Daten") Then
                            CreateDirectory(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer\Daten")
                        End If
                        TmpPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer\Daten"
                    End If
                    Return TmpPath
                Case Else
                    If Len(TmpPath) = 0 Then
                        If Not DirectoryExists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer\Daten") Then
                            CreateDirectory(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer\Daten")
                        End If
                        TmpPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer\Daten"
                    End If
                    Return TmpPath
            End Select

            ' Only "SourceFile" arrives here with an empty path, because that case is empty, so it
            ' gets the Desktop folder. Connector passes through with its path already set.
            If Len(TmpPath) = 0 Then
                TmpPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)
            End If
            Return TmpPath

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Function

    ''' <summary>
    ''' Fills a CvO_CustomAxisSelector combo with the titles of the chart's custom axes of one
    ''' orientation and shows the selector. It returns True when it completes or when there are no
    ''' custom axes, and False after an exception.
    ''' </summary>
    Public Function CvO_AssignCustomAxis(ByVal AxisOrientation As String) As Boolean
        Try

            Dim OriChartPane As ChartPane = _
            TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            ' With no custom axes, the method returns early and no selector is created.
            If OriChartPane.TChart1.Axes.Custom.Count = 0 Then Return True

            ' A new selector is created on every call, so repeated calls show separate selector
            ' instances.
            Dim tmpCustomAxisSelector As New CvO_CustomAxisSelector

            'Assigning Custom Axes
            If AxisOrientation = "horizontal" OrElse AxisOrientation <> "vertical" Then
                ' Any AxisOrientation other than exactly "vertical" takes this horizontal branch.
                ' For example, "Horizontal" or an empty string both list the horizontal custom
                ' axes.
                With tmpCustomAxisSelector
                    .CustomAxisMode = "horizontal"
                    ' The loop walks all chart axes, both standard and custom. IsCustom filters
                    ' out the standard ones, and Horizontal picks the orientation.
                    For y As Integer = 0 To OriChartPane.TChart1.Axes.Count - 1
                        If OriChartPane.TChart1.Axes(y).IsCustom AndAlso OriChartPane.TChart1.Axes(y).Horizontal = True Then
                            ' TitleOrName is the text added to the combo, so axes that share a
                            ' title show up as duplicate entries.
                            tmpCustomAxisSelector.ComboBox1.Items.Add(OriChartPane.TChart1.Axes(y).TitleOrName.ToString)
                        End If
                    Next
                    .Visible = True
                    .BringToFront()
                End With
            Else
                With tmpCustomAxisSelector
                    .CustomAxisMode = "vertical"
                    ' The same scan as above, keeping only the custom axes whose Horizontal is
                    ' False.
                    For y As Integer = 0 To OriChartPane.TChart1.Axes.Count - 1
                        If OriChartPane.TChart1.Axes(y).IsCustom = True AndAlso OriChartPane.TChart1.Axes(y).Horizontal = False Then
                            tmpCustomAxisSelector.ComboBox1.Items.Add(OriChartPane.TChart1.Axes(y).TitleOrName.ToString)
                        End If
                    Next
                    .Visible = True
                    .BringToFront()
                End With
            End If

            Return True
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function

    ''' <summary>
    ''' Adds a line-style break to every axis whose TitleOrName equals Title. The start and end
    ''' values are asked for by input box. The method returns the Boolean default, False.
    ''' </summary>
    Public Function Cvo_BreakAxis(ByVal Axis As Object, ByVal Title As String) As Boolean
        Try

            Dim OriChartPane As ChartPane = _
                   TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            ' A single AxisBreaksTool is created up front, even when no axis matches, and all
            ' matching axes share it.
            Dim Breaker As New Tools.AxisBreaksTool(OriChartPane.TChart1.Chart)

            For a As Integer = 0 To OriChartPane.TChart1.Axes.Count - 1
                ' Select Case with one Case acts as an equality test against Title for each axis.
                Select Case OriChartPane.TChart1.Axes(a).TitleOrName
                    Case Title
                        Dim MyBreak As New Tools.AxisBreak(Breaker)

                        ' The break is added to the shared tool, and the tool is then pointed at
                        ' the current axis. When several axes match, the tool ends up on the last
                        ' one, holding all the breaks.
                        Breaker.Breaks.Add(MyBreak)

                        Breaker.Axis = OriChartPane.TChart1.Axes(a)

                        ' The gap is 20, with a black pen and a white fill for the break band.
                        Breaker.GapSize = 20

                        Breaker.Pen.Color = System.Drawing.Color.Black
                        Breaker.Brush.Color = System.Drawing.Color.White

                        Dim StartValue As Object
                        Dim EndValue As Object

                        ' InputBox returns a string. IsNumeric checks it can be converted before
                        ' it is assigned to the numeric break property.
                        StartValue = InputBox("Geben den Startwert an:", "Unterbrechung: " & Title)
                        If Not IsNumeric(StartValue) Then
                            ' On a non-numeric first answer, the user is asked once more, and the
                            ' caption uses the Axis argument instead of Title. If the second
                            ' answer is not numeric either, StartValue on the break stays at its
                            ' default.
                            StartValue = InputBox("Geben den Startwert als ZAHL an:", "Unterbrechung: " & Axis)
                            If IsNumeric(StartValue) Then MyBreak.StartValue = StartValue
                        Else
                            MyBreak.StartValue = StartValue
                            ' After a valid first answer, the local variable is reset to vbEmpty.
                            ' The break keeps the value already assigned.
                            StartValue = vbEmpty
                        End If

                        ' The end value follows the same two-attempt pattern as the start value.
                        EndValue = InputBox("Geben den Endwert an:", "Unterbrechung: " & Title)

                        If Not IsNumeric(EndValue) Then
                            EndValue = InputBox("Geben den Endwert als ZAHL an:", "Unterbrechung: " & Axis)
                            If IsNumeric(EndValue) Then MyBreak.EndValue = EndValue
                        Else
                            MyBreak.EndValue = EndValue
                            EndValue = vbEmpty
                        End If

                        ' Style and Enabled are set after both prompts, whether or not a numeric
                        ' start and end were obtained.
                        MyBreak.Style = Tools.AxisBreakStyle.Line
                        MyBreak.Enabled = True

                End Select
            Next

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function

    ''' <summary>
    ''' Sets both culture properties of the calling thread from a language code. Only "EN" selects
    ''' en-US, and any other code, including Nothing, selects de-DE. It returns the Boolean default,
    ''' False.
    ''' </summary>
    Public Function CvO_ChangeGUILanguages(ByVal Lang As String) As Boolean

        Try

            ' Only the current thread is changed, so other threads keep their own culture.
            If Lang = "DE" Then
                '' default for CvO
                CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("de-DE")
                CurrentThread.CurrentUICulture = CurrentThread.CurrentCulture

            ElseIf Lang = "EN" Then
                ' This thread's CurrentCulture governs formatting and which strings the messages
                ' take; CurrentUICulture governs resource lookup.
                CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
                CurrentThread.CurrentUICulture = CurrentThread.CurrentCulture
            Else
                '' also DE for unsupported Lang Codes
                CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("de-DE")
                CurrentThread.CurrentUICulture = CurrentThread.CurrentCulture
            End If

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Function

    ''' <summary>
    ''' Renames a project folder or creates a new one under Daten, depending on Typ, and then
    ''' reloads the file list with CvO_LoadPreparedFiles("Files").
    ''' </summary>
    Public Function CvO_ChanceOutsbars(ByVal Typ As String, ByVal obj As Object) As Boolean

        Try
            ' Only the exact value "CreateNewProjectFolderEigeneOut" reaches the create branch.
            ' Every other Typ, including "UpdateProjectEigenOut", renames.
            If Typ = "UpdateProjectEigenOut" OrElse Typ <> "CreateNewProjectFolderEigeneOut" Then

                ' obj.ToString() must be a full directory path. RenameDirectory takes only the new
                ' folder name, so the renamed folder stays in the same parent. A cancelled
                ' InputBox gives an empty name, which throws into the Catch before the reload.
                RenameDirectory(obj.ToString(), InputBox("Geben Sie die neue Bezeichung ein:", "Chartvizer Office"))
                CvO_LoadPreparedFiles("Files")

            Else

                ' The new folder path is the Daten folder under roaming ApplicationData plus a
                ' backslash and the name the user entered. For example, entering "Projekt1" gives
                ' ...\Chartvizer\Daten\Projekt1.
                Dim path As String = New System.IO.DirectoryInfo(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Chartvizer\Daten").ToString() + "\" + InputBox(My.Resources.CvO_Strings.AskForProjectName, "Chartvizer Office")
                ' CreateDirectory also creates the Daten folder if it is still missing.
                CreateDirectory(path)
                CvO_LoadPreparedFiles("Files")
            End If

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Function

#End Region

End Module
