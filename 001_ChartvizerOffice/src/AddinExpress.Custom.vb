' Ribbon and command-bar handlers for an Excel add-in built on the Add-in Express library, mostly
' forwarding each click to a CvO routine inside a Try block that sends any exception to
' CvO.CvO_ErrorLog instead of letting it reach Excel. Several handlers reach the chart task pane
' through CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance cast to ChartPane,
' whose TChart1, Editor1, DataSet1 and import strings form the state they share.
' CvO_GenerateDataSet copies an Excel range into DataSet1 and records ImportRangeString, which the
' button-200 handler later hands to CvO_AddxlsInternalChart. The file ends with cell-format enums
' and a small class holding one field.
Imports AddinExpress.MSO
Imports AddinExpress.WD
Imports AddinExpress.XL
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel


Partial Public Class AddinModule
    Inherits ADXAddinModule


#Region "Ribbon Events"

    ''' <summary>
    ''' Passes the "footer" key to the property-chart display; catching here keeps a failure inside
    ''' the add-in's error log rather than surfacing it through the ribbon callback.
    ''' </summary>
    Private Sub AdxRibbonButton188_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton188.OnClick
        Try
            CvO.CvO_Show_PropertysChart("footer")
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Has no Handles clause, so it runs only when a handler is attached at run time; it opens a
    ''' chart file ("CvO_File") through the task pane.
    ''' </summary>
    Private Sub AdxCommandBarButton2_Click(ByVal sender As Object)
        Try
            ' TryCast yields Nothing when the pane is not a ChartPane, and the member call then
            ' throws a NullReferenceException that the Catch below logs.
            TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane).CvO_OpenFile("CvO_File", "")
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try

    End Sub


    ''' <summary>
    ''' Same route as the file-open button, but with the "CvO_Template" key so the pane opens a
    ''' template instead of a chart file.
    ''' </summary>
    Private Sub AdxCommandBarButton7_Click(ByVal sender As Object)
        Try
            TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane).CvO_OpenFile("CvO_Template", "")
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try

    End Sub




    Private Sub AdxRibbonButton189_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton189.OnClick
        Try
            CvO.CvO_Series_Legend_AddExtra()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the licence check on demand from the ribbon.
    ''' </summary>
    Private Sub AdxRibbonButton119_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton119.OnClick
        Try
            CvO.CvO_Check_Licens()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonSplitButton33_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonSplitButton33.OnClick
        Try

        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' "Support" selects which web target CvO_OpenWeb opens; the feedback button uses the same
    ''' routine with "Feedback".
    ''' </summary>
    Private Sub AdxRibbonButton177_OnClick_1(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton177.OnClick
        Try
            CvO.CvO_OpenWeb("Support")
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub


    Private Sub AdxRibbonButton121_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton121.OnClick
        Try
            ' ShowModal blocks this handler until the chart editor window is closed.
            TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane).Editor1.ShowModal()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub


    ''' <summary>
    ''' AdxRibbonButton190.OnClick is also subscribed by AdxRibbonButton190_OnClick_1, so both
    ''' handlers run on each click.
    ''' </summary>
    Private Sub AdxRibbonButton190_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton190.OnClick
        Try
            CvO.CvO_GetActiveProject()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton191_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton191.OnClick
        Try
            ' This handler and the next share CvO_GetChartData and differ only in the integer
            ' argument, 0 here and 1 there.
            CvO.CvO_GetChartData(0)
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton192_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton192.OnClick
        Try
            CvO.CvO_GetChartData(1)
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub
    ''' <summary>
    ''' With an empty body the function returns the Boolean default False to every caller; its
    ''' prefix is spelled with a zero, so a search for "CvO" does not find it.
    ''' </summary>
    Public Function Cv0_DisableForStandby() As Boolean

    End Function

    Private Sub AdxRibbonButton193_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton193.OnClick
        Try
            ' The open mode is set and the user counter reset before the wizard form is built, so
            ' if either call throws, the Catch logs it and the wizard never opens.
            CvO.CvO_StartWizardOpenModus_Set()

            CvO.sevLock_ResetUserCounter(1)

            Dim StartWizard As New CvO_StartWizard
            ' The wizard is shown modeless with Visible and then raised with BringToFront, so the
            ' handler returns at once while the form stays open.
            StartWizard.Visible = True
            StartWizard.BringToFront()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton194_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton194.OnClick
        Try
            CvO.CvO_NewChart()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton195_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton195.OnClick

        Try
            ' The chart's Tag holds the title or path of the open chart; only a value containing
            ' ".cvo" counts as saved, so "Report.cvo" is mailed and an untitled chart gets the
            ' message below. String.Contains is case-sensitive, so ".CVO" does not match.
            Dim TitleString = CStr(TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane).TChart1.Tag)
            If TitleString.Contains(".cvo") = True Then
                CvO.CvO_Mail_SendPerClient("SendOpenChart", TitleString)
            Else
                ' This German prompt asks the user to save the chart before sending; it is shown
                ' whatever the interface language is.
                MsgBox("Bitte speichern Sie Ihren Graph, bevor Sie ihn versenden.")
            End If
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton196_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton196.OnClick
        Try
            CvO.CvO_Check_SeriesSource(0)
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try

    End Sub

    Private Sub AdxRibbonButton197_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton197.OnClick
        Try

            ' The series source is checked first, so the update runs only if the check returns
            ' without throwing.
            CvO.CvO_Check_SeriesSource(0)
            CvO.CvO_SeriesDataSourceUpdate()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton198_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton198.OnClick
        Try
            ' The dataset is built from the Excel range before the add-series dialog opens; an
            ' exception here skips the dialog.
            CvO_GenerateDatasetFromExcelRange()
            CvO.CvO_AddSeriesDialog()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try

    End Sub

    Private Sub AdxRibbonButton190_OnClick_1(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton190.OnClick

    End Sub

    Private Sub AdxRibbonButton199_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton199.OnClick
        Try
            ' Charts the current Excel selection by its address, whereas the next handler charts
            ' the range last stored by CvO_GenerateDataSet.
            CvO.CvO_AddxlsInternalChart(ExcelApp.Selection.Address)
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try

    End Sub

    Private Sub AdxRibbonButton200_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton200.OnClick
        Try
            ' ImportRangeString is set in CvO_GenerateDataSet, so this charts the most recently
            ' imported range.
            CvO.CvO_AddxlsInternalChart(TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane).ImportRangeString)
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton201_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton201.OnClick

    End Sub


    Private Sub AdxRibbonButton202_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton202.OnClick
        Try
            ' "DE" and "EN" are the two interface language codes the ribbon offers, one per
            ' button.
            CvO.CvO_ChangeGUILanguages("DE")
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try

    End Sub

    Private Sub AdxRibbonButton203_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton203.OnClick
        Try
            CvO.CvO_ChangeGUILanguages("EN")
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton204_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton204.OnClick
        Try
            CvO.CvO_CheckForUpdates()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton205_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton205.OnClick
        Try
            CvO.CvO_OpenWeb("Feedback")
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonDropDown1_OnAction(ByVal sender As System.Object, ByVal Control As AddinExpress.MSO.IRibbonControl, ByVal selectedId As String, ByVal selectedIndex As Integer) Handles AdxRibbonDropDown1.OnAction

        Try
            ' Saving the undo state before loading the template lets the earlier chart look be
            ' restored after the template overwrites it.
            CvO.CvO_SaveUndo()
            Dim dp As AddinExpress.MSO.ADXRibbonDropDown = CurrentInstance.AdxRibbonDropDown1.AsRibbonDropDown
            Dim chart As ChartPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            ' The selected item is looked up by selectedIndex in the drop-down's Items, and that
            ' item's Id is used as the template to load.
            Dim sid As String = dp.Items(selectedIndex).AsRibbonItem.Id
            chart.TChart1.Import.Template.Load(sid)
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton206_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton206.OnClick
        Try
            ' "InsideExcel" selects the printing mode passed to CvO_Printing.
            CvO.CvO_Printing("InsideExcel")
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton207_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton207.OnClick
        Try
            CvO.CvO_Check_Rbx_File()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton208_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton208.OnClick

    End Sub

    Private Sub AdxRibbonButton209_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton209.OnClick

    End Sub
#End Region

#Region "XL Toolbar Buttonevent"
    ''' <summary>
    ''' Rebuilds ChartPane.DataSet1 from an Excel range: it offers to save an unsaved workbook,
    ''' stops on a whole-sheet selection, records the import path and range on the pane, clears
    ''' every table, and fills a new "SeriesData" table with one Object column per range column and
    ''' one row per range row.
    ''' </summary>
    Private Sub CvO_GenerateDataSet(ByVal sender As Object, ByVal sheet As Object, ByVal rangeX As Object)


        Try

            ' TryCast gives Nothing when the active sheet is not a worksheet, such as a chart
            ' sheet; the next Range call then throws a NullReferenceException, which the Catch
            ' ends silently.
            Dim xlWorksheet As Worksheet = TryCast(ExcelApp.ActiveSheet, Worksheet)

            Dim xlWorkbook As Workbook = ExcelApp.ActiveWorkbook

            Dim ChartPane_ As ChartPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            Dim DataSend_range As Range
            DataSend_range = xlWorksheet.Range(rangeX)

            ' Only a workbook with unsaved changes triggers the prompt; answering No, or
            ' cancelling the file dialog, still lets the import continue with the unsaved data.
            If ExcelApp.ActiveWorkbook.Saved = False Then
                ' A culture name containing "de", such as "de-DE" or "de-CH", selects the German
                ' resource text; any other culture gets the English text.
                If System.Threading.Thread.CurrentThread.CurrentCulture.ToString.Contains("de") = True Then
                    Dim Einstellung1 As DialogResult = MessageBox.Show(My.Resources.CvO_Strings.SaveExcelText, "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    Select Case Einstellung1
                        Case Windows.Forms.DialogResult.Yes
                            Using fd As New SaveFileDialog
                                ' A workbook that has never been saved has an empty Path, so it
                                ' needs a file name from the dialog. Otherwise the workbook is
                                ' saved in place.
                                If ExcelApp.ActiveWorkbook.Path = "" Then
                                    fd.Filter = "Excel-Datei | *xlsx"
                                    If fd.ShowDialog = DialogResult.OK Then
                                        ExcelApp.ActiveWorkbook.SaveAs(fd.FileName)
                                    End If
                                Else
                                    ExcelApp.ActiveWorkbook.Save()
                                End If
                            End Using
                        Case Windows.Forms.DialogResult.No

                    End Select
                Else
                    Dim Einstellung1 As DialogResult = MessageBox.Show(My.Resources.CvO_Strings_en.SaveExceltext, "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    Select Case Einstellung1
                        Case Windows.Forms.DialogResult.Yes
                            Using fd As New SaveFileDialog
                                ' As in the German branch, an unsaved new workbook needs a file
                                ' name from the dialog, while a saved one is saved in place.
                                If ExcelApp.ActiveWorkbook.Path = "" Then
                                    fd.Filter = "Excel-Datei | *xlsx"
                                    If fd.ShowDialog = DialogResult.OK Then
                                        ExcelApp.ActiveWorkbook.SaveAs(fd.FileName)
                                    End If
                                Else
                                    ExcelApp.ActiveWorkbook.Save()
                                End If
                            End Using
                        Case Windows.Forms.DialogResult.No

                    End Select
                End If
            End If

            Dim test11 As DataSet = ChartPane_.DataSet1


            ' "$1:$1048576" is the address of all rows of the sheet, so selecting the whole
            ' worksheet returns before the dataset is touched.
            If DataSend_range.Address.ToString = "$1:$1048576" Then
                Exit Sub
            End If
            If DataSend_range.ToString = "$*$*:$*$*" Then
                CvO.CvO_ShowInfoBoxen("SelectDataExact")
                Exit Sub
            End If
            ' The path joins folder, workbook name, sheet and range, e.g. "C:\Data", "Book.xlsx",
            ' sheet "S1" and range "$A$1:$B$3" give "C:\Data\Book.xlsx\Sheet:S1\Range:$A$1:$B$3";
            ' it uses DataSourceRange, not the rangeX argument.
            ChartPane_.ImportPathString = xlWorkbook.Path & "\" & xlWorkbook.Name & "\Sheet:" & xlWorksheet.Name & "\Range:" & DataSourceRange

            ChartPane_.ImportRangeString = DataSourceRange

            Dim i As Integer
            Dim m As Integer
            ' Removing from the last index down keeps the remaining indexes valid; every table in
            ' DataSet1 is dropped, not only "SeriesData".
            For i = ChartPane_.DataSet1.Tables.Count - 1 To 0 Step -1
                ChartPane_.DataSet1.Tables.RemoveAt(i)
            Next
            ' neu counts the zero-filled cells of the current column; it starts at 1 and is reset
            ' after each column.
            Dim neu As Integer = 1
            ChartPane_.DataSet1.Tables.Add("SeriesData")
            Dim tabl As System.Data.DataTable = ChartPane_.DataSet1.Tables("SeriesData")

            ' Columns are named by position, so a three-column range gives "0", "1" and "2";
            ' typing them as Object keeps each cell value as Excel returns it.
            For i = 0 To DataSend_range.Columns.Count - 1


                ChartPane_.DataSet1.Tables("SeriesData").Columns.Add(CStr(i), GetType(Object))

            Next

            ' Rows are created only while the first column is copied: for a 3-row, 2-column range,
            ' column 0 appends rows 0 to 2 one by one, and column 1 finds the counts equal and
            ' writes into the existing rows.
            For i = 0 To ChartPane_.DataSet1.Tables("SeriesData").Columns.Count - 1

                For m = 0 To DataSend_range.Rows.Count - 1

                    ' Right after a row is appended the table holds m+1 rows, so Rows(m) below is
                    ' the row just added.
                    If DataSend_range.Rows.Count <> ChartPane_.DataSet1.Tables("SeriesData").Rows.Count Then
                        Dim InstanceDataRow As DataRow
                        InstanceDataRow = ChartPane_.DataSet1.Tables("SeriesData").NewRow()

                        ChartPane_.DataSet1.Tables("SeriesData").Rows.Add(InstanceDataRow)
                        ' Excel cells are one-based and the table is zero-based, hence Cells(m +
                        ' 1, i + 1) for Rows(m)(i); an empty cell is stored as 0, so the series
                        ' gets a zero value instead of a gap.
                        If DataSend_range.Cells(m + 1, i + 1).value = Nothing Then

                            ChartPane_.DataSet1.Tables("SeriesData").Rows(m)(i) = 0
                            neu += 1
                            If neu > 30 Then
                                '12er Problemfall
                            End If
                        Else
                            ChartPane_.DataSet1.Tables("SeriesData").Rows(m)(i) = DataSend_range.Cells(m + 1, i + 1).value
                        End If
                    Else

                        ' Later columns take this branch and only write into rows the first column
                        ' created.
                        If DataSend_range.Cells(m + 1, i + 1).value = Nothing Then

                            ChartPane_.DataSet1.Tables("SeriesData").Rows(m)(i) = 0
                            neu += 1
                            If neu > 30 Then

                            End If
                        Else
                            ChartPane_.DataSet1.Tables("SeriesData").Rows(m)(i) = DataSend_range.Cells(m + 1, i + 1).value
                        End If
                    End If


                Next
                neu = 1

            Next


        Catch ex As Exception
            ' A NullReferenceException, such as when there is no ChartPane or no active worksheet,
            ' ends the import without logging; any other exception is logged.
            If ex.ToString.Contains("System.NullReferenceException") Then
                Exit Sub
            Else
                CvO.CvO_ErrorLog(ex)
            End If

        End Try

    End Sub

    Private Sub AdxRibbonButton212_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton212.OnClick
        Try
            ' Each click creates and shows a new, modeless Digitizer window.
            Dim OpenDigitizer As New Digitizer()
            OpenDigitizer.Show()

        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try

    End Sub




#End Region
    Private Sub AdxExcelTaskPanesManager1_ADXError(ByVal sender As Object, ByVal e As AddinExpress.XL.ADXErrorEventArgs) Handles AdxExcelTaskPanesManager1.ADXError

    End Sub

    Private Sub AdxExcelTaskPanesManager1_ADXInitialize(ByVal sender As Object, ByVal e As AddinExpress.XL.ADXInitializeEventArgs) Handles AdxExcelTaskPanesManager1.ADXInitialize

    End Sub

    ''' <summary>
    ''' Has no Handles clause and no Try, so it runs only if attached at run time and any exception
    ''' goes back to its caller; it shows the chart's Tag as it is.
    ''' </summary>
    Private Sub AdxRibbonButton213_OnClick(ByVal sender As System.Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean)
        MessageBox.Show(CStr(TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane).TChart1.Tag))
    End Sub
    ''' <summary>
    ''' Values that specify the formatting of the return of a cell inside an Excel file.
    ''' </summary>
    Private Enum XldCellFormat
        cfWrapText
        cfShrinkToFit
        cfUnderlineNone
        cfUnderlineSingle
        cfUnderlineDouble
        cfUnderlineSingleAccounting
        cfUnderlineDoubleAccounting
    End Enum

    ''' <summary>
    ''' With no explicit values, members count up from 0 in declaration order, so mcTopDown is 0 and
    ''' mcCenter is 3.
    ''' </summary>
    Private Enum XldMergeCells
        mcTopDown
        mcTop
        mcBottom
        mcCenter
    End Enum

    ''' <summary>
    ''' Members count up from 0, from shZeros at 0 to shPageBreaks at 4.
    ''' </summary>
    Private Enum XldShowHide
        shZeros
        shComments
        shGridlines
        shFormulas
        shPageBreaks
    End Enum

    ''' <summary>
    ''' vaTop is 0, vaCenter 1 and vaBottom 2 by declaration order.
    ''' </summary>
    Private Enum XldVAlignment
        vaTop
        vaCenter
        vaBottom
    End Enum

End Class

Public Class CustomerOrderDataSet
    ''' <summary>
    ''' Declared without an As clause, the field is typed Object, and Friend makes it visible
    ''' throughout the assembly.
    ''' </summary>
    Friend tbl_CustomerOrderData


End Class
