' Handles the add-in's ribbon button clicks and the Excel events that feed chart data. Almost
' every button handler makes one call into the core routines with a fixed string key and sends any
' exception to CvO_ErrorLog, so a failing command is logged and does not reach the host. On each
' selection change, SheetSelectionChange writes a source-path string into the chart task pane. If
' the selection passes the area check, it also stores the worksheet, workbook and range address in
' three private properties, and CvO_GenerateDatasetFromExcelRange later hands those to
' CvO_GenerateDataSet, so a valid selection must come first. After a workbook save, the user is
' asked whether to also save the chart held by the chart pane, and CvO_AutoSave is set when they
' agree.
Imports System.Threading
Imports System.IO
Imports System.Drawing
Imports ChartvizerOfficeCore.CvO_Core
Imports ChartvizerOfficeCore.CvO_Helper
Imports ChartvizerOfficeCore.CvO_Logging


Imports System.Windows.Forms 'provides use of some functions
Imports System.Drawing.Imaging 'used for working with images
Imports System.Diagnostics 'used for processing
Imports System.Net.Mail 'used for mail
Imports System.Xml 'used for reading and writing XML
Imports System.Data 'used for general database connectivity services
Imports Microsoft.Win32 'for registry reading
Imports Telerik.WinControls
Imports Telerik.WinControls.Commands
Imports Telerik.WinControls.UI
Imports ADODB 'for Database connection

Imports AddinExpress.MSO
Imports AddinExpress.XL
Imports AddinExpress.WD
Imports AddinExpress.XL.ADXPivotTableEventsSinkHelper

Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices

Imports System.Resources
Imports BugzScoutDotNet

Partial Public Class AddinModule
    Inherits AddinExpress.MSO.ADXAddinModule

#Region "RibbonExport"
    ''' <summary>
    ''' Each handler in this region passes a fixed format key to CvO_Export. The key is the only
    ''' thing that differs between them, and errors are logged rather than shown to the user.
    ''' </summary>
    Private Sub AdxRibbonButton169_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton169.OnClick
        Try

            'Call CvO Function to Export current Chart
            CvO_Export("SVGExportDummy")

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton173_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton173.OnClick
        Try

            'Call CvO Function to Export current Chart
            CvO_Export("VMLExportDummy")

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton174_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton174.OnClick
        Try

            'Call CvO Function to Export current Chart
            CvO_Export("XAMLExportDummy")

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton175_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton175.OnClick
        Try

            'Call CvO Function to Export current Chart
            CvO_Export("FlexExportDummy")

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub AdxRibbonButton45_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton45.OnClick
        Try

            'Call CvO Function to Export current Chart
            CvO_Export("ThemeExportDummy")

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
#End Region

    'Checks host Application and returns active app
    Friend Function CvO_CheckHostApp() As String
        ' If reading HostType throws, the exception is logged and the function returns Nothing, so
        ' callers that compare the result see no match.
        Dim ret As String
        Try
            Dim host As AddinExpress.MSO.HostAppType
            host = Me.HostType
            ' The HostAppType enum name is returned as text, which is why callers compare against
            ' the literal "ohaExcel" instead of the enum value.
            ret = host.ToString
            Return ret

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function

    Private Sub AdxRibbonButton53_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean)
        Try
            CvO_CheckHostApp()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Sub

    Public Function CvO_DeliverTasksPane(Typ As String) As Object
        Try
            Select Case Typ
                Case "ChartPane"

            End Select

            ' The chart pane is only returned under Excel. Under any other host, or after a logged
            ' exception, the function returns Nothing, and the Typ argument does not change the
            ' outcome.
            If CvO_CheckHostApp() = "ohaExcel" Then
                ' TryCast yields Nothing rather than throwing when the pane instance is missing or
                ' is not a ChartPane.
                Return TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            End If


        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function

    ' Returns activ cell Range
    Private Function GetSelectedRange() As Range
        ' Late-bound Excel Selection is returned as a Range, so the caller gets whatever the user
        ' currently has selected in the active window.
        Return CType(Me.HostApplication, Microsoft.Office.Interop.Excel._Application).Selection
    End Function

    ' Returns active Workbook
    Private Function GetActiveWorkbook() As Workbook
        ' Reads the workbook that is active at call time, so the result depends on window focus
        ' when the method runs.
        Return CType(Me.HostApplication, Microsoft.Office.Interop.Excel._Application).ActiveWorkbook
    End Function

    'Returns active Worksheet
    Private Function GetActiveWorksheet() As Worksheet
        Return CType(Me.HostApplication, Microsoft.Office.Interop.Excel._Application).ActiveSheet
    End Function

    Private Function SetWorksheetActive() As Boolean
        Dim xlSheet As _Worksheet = CType(Me.HostApplication, _Worksheet)
        Call CObj(Me.ExcelApp).Activate()
    End Function


    Private Sub AdxRibbonButton53_OnClick_1(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton53.OnClick
        Try
            ' Builds a new chart book using the "Standart" template key.
            CvO_AddChartBook("Standart")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton64_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton64.OnClick
        Try
            CvO_Workbench_ShowFunctions("Collection", "n", "n", 1D)
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton170_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRibbonButton170.OnClick
        Try
            ' A new Digitizer form is created on every click and shown modelessly, so repeated
            ' clicks open several independent windows.
            Dim Digitizer As New Digitizer

            Digitizer.Show()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton129_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton129.OnClick
        Try
            ' The simple series handlers differ only in the key passed to CvO_ApplySeriesFunction.
            ' Choosing which statistic to compute is left to that routine.
            CvO_ApplySeriesFunction("SeriesPointCount")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Sub

    Private Sub AdxRibbonButton80_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton80.OnClick
        Try
            ' Switches the chart to the "Selector" tool through the core tool activation routine.
            CvO_ActivateTool("Selector")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Sub

    Private Sub AdxRibbonButton130_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton130.OnClick
        Try
            CvO_ApplySeriesFunction("SeriesPointAverage")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton131_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton131.OnClick
        Try
            CvO_ApplySeriesFunction("SeriesPointMax")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton132_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton132.OnClick
        Try
            CvO_ApplySeriesFunction("SeriesPointMin")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton133_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton133.OnClick
        Try
            CvO_ApplySeriesFunction("SeriesPointMedian")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton141_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton141.OnClick
        Try
            CvO_ApplySeriesFunction("SeriesPointExpAverage")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton142_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton142.OnClick
        Try
            CvO_ApplySeriesFunction("SeriesPointExpMovAverage")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton151_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton151.OnClick
        Try
            ' From here on, several handlers pass their key to CvO_ApplyComplexSeriesFunction
            ' instead, again differing only in that string.
            CvO_ApplyComplexSeriesFunction("SeriesPointCorrelation")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton152_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton152.OnClick
        Try
            CvO_ApplyComplexSeriesFunction("SeriesPointCumulation")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton176_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton176.OnClick
        Try
            CvO_ApplyComplexSeriesFunction("SeriesPointTrend")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton154_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton154.OnClick
        Try
            CvO_ApplyComplexSeriesFunction("SeriesPointExpTrend")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Sub

    Private Sub AdxRibbonButton160_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton160.OnClick
        Try
            CvO_ApplyComplexSeriesFunction("SeriesPointStdDeviation")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton161_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton161.OnClick
        Try
            CvO_ApplyComplexSeriesFunction("SeriesPointVarianz")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton178_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton178.OnClick
        Try
            ' The web handlers pass a page key ("Doku", "Video", "Fragen") to CvO_OpenWeb, which
            ' resolves the key to what is opened.
            CvO_OpenWeb("Doku")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton177_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean)
        Try
            CvO_OpenWeb("Fragen")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton179_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton179.OnClick
        Try
            CvO_OpenWeb("Video")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton143_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton143.OnClick
        Try
            CvO_ApplyComplexSeriesFunction("SeriesPointCrossPoint")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub


    Private Sub AdxRibbonButton144_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton144.OnClick
        Try
            CvO_ApplyComplexSeriesFunction("SeriesPointDownsample")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton145_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton145.OnClick
        Try
            CvO_ApplyComplexSeriesFunction("SeriesPointGlaetten")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton162_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton162.OnClick
        Try
            CvO_ApplyComplexSeriesFunction("SeriesPointHistogramm")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton180_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton180.OnClick
        Try
            ' The licence form is created fresh on each click and shown modelessly.
            Dim LizensForm As New CvO_LizensCheck

            LizensForm.Show()
        Catch ex As Exception
            ' Unlike the other handlers, a failure here is shown to the user in a message box with
            ' the full exception text, as well as being logged.
            System.Windows.Forms.MessageBox.Show(ex.ToString)
            CvO_ErrorLog(ex)

        End Try
    End Sub

    Private Sub AdxRibbonButton155_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton155.OnClick
        Try
            CvO_ApplyComplexSeriesFunction("SeriesPointRegression")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Swaps the icon of AdxRibbonButton51 within ImageList3 to reflect the data selection mode:
    ''' index 46 for "DataSelectionModeOff", and index 47 both for "DataSelectionModeOn" and for any
    ''' unrecognised typ.
    ''' </summary>
    Public Sub CvO_ChangeRibbonIcon(typ As String)
        Try
            Select Case typ
                Case "DataSelectionModeOn"
                    AdxRibbonButton51.ImageList = ImageList3
                    AdxRibbonButton51.Image = 47

                Case "DataSelectionModeOff"
                    AdxRibbonButton51.ImageList = ImageList3
                    AdxRibbonButton51.Image = 46

                Case Else
                    AdxRibbonButton51.ImageList = ImageList3
                    AdxRibbonButton51.Image = 47
            End Select

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Public Function CvO_GenerateDatasetFromExcelRange() As Boolean
        Try
            ' Uses the worksheet, workbook and address stored by the last accepted selection
            ' change. If no selection has been accepted yet, the three values are still Nothing
            ' when passed on.
            CvO_GenerateDataSet(DataSourceSender, DataSourceSheet, DataSourceRange)
            ' The result is True only when dataset generation completes. After a logged exception
            ' the function ends without a Return and yields the Boolean default False.
            Return True
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try


    End Function

    Private Sub adxExcelEvents_SheetSelectionChange(ByVal sender As System.Object, ByVal sheet As System.Object, ByVal range As System.Object) Handles adxExcelEvents.SheetSelectionChange
        Try
            Dim DataSourceWorksheet As Microsoft.Office.Interop.Excel.Worksheet
            Dim DataSourceWorkbook As Microsoft.Office.Interop.Excel.Workbook
            Dim DataSourceChartPane As ChartPane
            ' The active sheet and workbook are read from ExcelApp rather than from the sheet
            ' argument of the event, which is not used. Only the range argument comes from the
            ' event itself.
            DataSourceWorksheet = ExcelApp.ActiveSheet
            DataSourceWorkbook = ExcelApp.ActiveWorkbook
            DataSourceChartPane = CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance

            'Check for maxcount of ranges
            Dim cnt As Integer = 0

            ' Hier kommt eine Abfrage ob im Pfad des Sourcechart ein Username vorkommt. Wenn das der Fall ist, dann soll  
            'er diesen durch einen Platzhalter austauschen, so dass bei jedem Rechner in Zukunft der korrekte Pfad genommen wird. 
            If DataSourceWorkbook.Path.Contains("Users") And DataSourceWorkbook.Path.Contains("App") Then
                Dim readmeString As String
                Dim firstTag As String
                Dim secondTag As String
                Dim firstPosition As Integer
                Dim secondPosition As Integer
                readmeString = DataSourceWorkbook.Path
                firstTag = "Users"
                secondTag = "App"
                firstPosition = readmeString.IndexOf(firstTag)
                secondPosition = readmeString.IndexOf(secondTag)
                Dim ValueToReplace As String
                Dim NewString As String

                If firstPosition > -1 AndAlso secondPosition > -1 Then
                    ' Cuts the text between "Users" and "App", including both backslashes, for
                    ' example "C:\Users\abc\AppData". Here firstPosition 3 and secondPosition 13
                    ' give Mid(start 3+5+1=9, length 13-3-5=5) = "\abc\", which the next line
                    ' turns into "C:\Users\%username%\AppData".
                    ValueToReplace = Mid(readmeString, firstPosition + firstTag.Length + 1, secondPosition - firstPosition - firstTag.Length)
                    ' Replace starts at character 1 with count -1, so every occurrence of the
                    ' extracted segment in the path is replaced, not just the first.
                    NewString = Replace(readmeString, ValueToReplace, "\%username%\", 1, -1)
                    ' Produces a string such as "<path>\Book1.xlsx\Sheet:Data\Range:$A$1:$B$5".
                    ' The pane receives this before the area check below, so even a rejected
                    ' selection updates ImportPathString.
                    DataSourceChartPane.ImportPathString = NewString & "\" & DataSourceWorkbook.Name & "\" & "Sheet:" & DataSourceWorksheet.Name & "\Range:" & range.Address

                End If
            Else
                ' Paths without both markers are written unchanged, with no username placeholder.
                DataSourceChartPane.ImportPathString = DataSourceWorkbook.Path & "\" & DataSourceWorkbook.Name & "\" & "Sheet:" & DataSourceWorksheet.Name & "\Range:" & range.Address
            End If

            cnt = 0
            ' Counts the dollar signs in the absolute address. One rectangular area contributes at
            ' most four, as in "$A$1:$B$5", so five or more means at least two areas. Two single
            ' cells such as "$A$1,$C$3" give four and still pass.
            For Each AddressChar As Char In range.Address().ToString
                If AddressChar = "$" Then
                    cnt += 1
                End If
            Next
            If cnt >= 5 Then
                ' A rejected selection shows the "SelectDataExact" info box and leaves the
                ' previously stored data source untouched.
                CvO_ShowInfoBoxen("SelectDataExact")
                Exit Sub
            End If

            ' The three stored values are only overwritten after the area check passes, and they
            ' persist until the next accepted selection.
            DataSourceSender = DataSourceWorksheet
            ' DataSourceSheet receives the workbook, not the worksheet, and
            ' CvO_GenerateDatasetFromExcelRange passes it on in that position.
            DataSourceSheet = DataSourceWorkbook
            DataSourceRange = range.Address

        Catch ex As Exception
            ' Null reference failures are dropped without logging, for example when no chart pane
            ' instance exists yet and setting ImportPathString fails. All other exceptions are
            ' logged.
            If ex.ToString.Contains("System.NullReferenceException") Then
                Exit Sub
            Else
                CvO_ErrorLog(ex)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Holds the active Worksheet from the last accepted selection. The next two properties hold
    ''' the Workbook and the range address string respectively.
    ''' </summary>
    Private Property DataSourceSender As Object

    Private Property DataSourceSheet As Object

    Private Property DataSourceRange As Object

    Private Sub adxExcelEvents_WorkbookAfterSave(ByVal sender As System.Object, ByVal workbook As System.Object, ByVal success As System.Boolean) Handles adxExcelEvents.WorkbookAfterSave
        Try

            'Check if Save is because of Chartsource 
            Dim DataSourceChartPane As ChartPane
            ' The prompt below relies on the chart pane instance. A null pane raises an exception,
            ' which is then logged.
            DataSourceChartPane = CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance

            ' When the pane's SaveOnSourceCheck flag is set, the save prompt is skipped entirely.
            If DataSourceChartPane.SaveOnSourceCheck Then
                Exit Sub
            End If

            ' The user is only asked about saving when the chart contains at least one series. An
            ' empty chart lets the workbook save pass silently.
            If DataSourceChartPane.TChart1.Series.Count > 0 Then 'check if workbook has a Teechart if not switch to no

                Dim CvO_SaveMsg As String

                ' Culture names containing "de", such as "de-DE" or "de-AT", select the German
                ' resource text. Every other culture gets the English resource.
                If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                    CvO_SaveMsg = My.Resources.CvO_Strings.AskForSave
                Else
                    CvO_SaveMsg = My.Resources.CvO_Strings_en.AskForSave
                End If


                Select Case MessageBox.Show(CvO_SaveMsg, "Chartvizer", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
                    Case System.Windows.Forms.DialogResult.Yes
                        ' Yes saves the chart through the pane and then sets CvO_AutoSave. No
                        ' leaves both the chart and the flag unchanged.
                        DataSourceChartPane.CvO_SaveFile("CvO_File")
                        CvO_AutoSave = True

                    Case System.Windows.Forms.DialogResult.No

                End Select
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Set to True once the user has agreed to save the chart after a workbook save. It is not
    ''' reset anywhere here.
    ''' </summary>
    Public Property CvO_AutoSave As Boolean

    Private Sub adxExcelEvents_WorkbookBeforeClose(ByVal sender As System.Object, ByVal e As AddinExpress.MSO.ADXHostBeforeActionEventArgs) Handles adxExcelEvents.WorkbookBeforeClose
        Try
            If CvO_AutoSave Then
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Sub

    Private Sub AdxRibbonButton181_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRibbonButton181.OnClick
        Try
            CvO_CreateNewWorkbook()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton182_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRibbonButton182.OnClick
        'This Code pulls the Seriesname from the chartcollection an lets the user switch through them
        'and shows the selected one in propertygrid
        Try
            ' The text typed into ribbon edit box 4 is treated as a series title to look up in the
            ' chart.
            Dim AdxEditBox As ADXRibbonEditBox = CType(CurrentInstance.AdxRibbonEditBox4, ADXRibbonCustomControl).AsRibbonEditBox()

            If AdxEditBox.Text <> "" Then

                Dim CurrentPropertiesTaskpane As PropertyPane = CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance
                Dim CurrentChartTaskpane As ChartPane = CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance

                ' The loop does not stop at the first match, so when several series share the same
                ' title, the last one ends up in the property grid and the group label.
                For cnt As Integer = 0 To CurrentChartTaskpane.TChart1.Series.Count - 1
                    If CurrentChartTaskpane.TChart1.Series(cnt).Title.ToString = AdxEditBox.Text Then
                        CurrentPropertiesTaskpane.PropGrid1.SelectedObject = CurrentChartTaskpane.TChart1.Series(cnt)
                        ' The group caption becomes "Einstellungen: " followed by the typed title.
                        ' It is only set when a matching series is found.
                        CurrentPropertiesTaskpane.OutBar1.GroupItems(0).Text = "Einstellungen: " & AdxEditBox.Text.ToString
                    End If
                Next

                ' Whether or not the pane was active, it ends up showing group 1 and is redrawn,
                ' so the grid with the selected series becomes visible.
                If CurrentPropertiesTaskpane.Active = False Then
                    CurrentPropertiesTaskpane.Activate()
                    ' Setting group 2 before 1 makes the assignment to 1 an actual change of group
                    ' on a freshly activated pane.
                    CurrentPropertiesTaskpane.OutBar1.Group = 2
                    CurrentPropertiesTaskpane.OutBar1.Group = 1
                    CurrentPropertiesTaskpane.OutBar1.Refresh()
                Else
                    CurrentPropertiesTaskpane.OutBar1.Group = 1
                    CurrentPropertiesTaskpane.OutBar1.Refresh()
                End If
            Else
                ' An empty edit box selects nothing and instead shows the "Axis" info box.
                CvO_ShowInfoBoxen("Axis")
            End If


        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub


    Private Sub AdxRibbonButton183_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRibbonButton183.OnClick
        Try
            ' The property handlers pass a chart section key ("walls", "panel", "zoom", "all",
            ' "header") to CvO_Show_PropertysChart, which decides what the property pane displays.
            CvO_Show_PropertysChart("walls")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton184_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRibbonButton184.OnClick
        Try
            CvO_Show_PropertysChart("panel")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton185_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRibbonButton185.OnClick
        Try
            CvO_Show_PropertysChart("zoom")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton186_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRibbonButton186.OnClick
        Try
            CvO_Show_PropertysChart("all")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton187_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRibbonButton187.OnClick
        Try
            CvO_Show_PropertysChart("header")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
End Class
