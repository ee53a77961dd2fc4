' Chart-pane actions for an Excel add-in: printing and previews, opening a chart template file, a
' save reminder, soft deletion and restoring of .cvo files, an axis scroll toggle, and adding,
' deleting, placing and styling extra legends. Each public function finds its task panes through
' AddinModule.CurrentInstance and works on the ChartPane's TChart1. Errors go to CvO_ErrorLog
' instead of the caller, and the Boolean result is never assigned, so it is False in every path.
' The legend functions share one rule for the PropertyPane's ListBox31: -1 means nothing is
' selected, 0 is the main legend, and n is mapped to a tool index by CvO_ExtraLegendIndex.
Imports System
Imports System.IO
Imports System.Data
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Win32
Imports System.ComponentModel.Design
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Threading
Imports ADODB

Imports Telerik
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Imports Steema.TeeChart
Imports Steema.TeeChart.Styles
Imports Steema.TeeChart.Tools
Imports Steema.TeeChart.Functions
Imports Steema.TeeChart.Editors
Imports Steema.TeeChart.Editors.Tabs

Imports Microsoft
Imports Microsoft.Office
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports System.Threading.Thread

Imports Excel = Microsoft.Office.Interop.Excel
Imports Word = Microsoft.Office.Interop.Word


Imports AddinExpress.XL

Partial Module CvO

    ''' <summary>
    ''' Typ chooses the output. "PreviewQuer" and "PreviewHoch" open the TeeChart print preview in
    ''' landscape or portrait, and "InsideExcel" pastes a cropped picture of the chart into a new
    ''' workbook. Any other value, including an empty string, opens the chart editor on its Print
    ''' tab.
    ''' </summary>
    Public Function CvO_Printing(Typ As String) As Boolean

        Dim result As Boolean

        Try

            Dim view = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim ws As Microsoft.Office.Interop.Excel.Worksheet = Nothing

            ' Unknown Typ values take the Else branch, so the editor dialog is the fallback for
            ' every value other than the four listed here.
            If Typ = "Preview" Or Typ = "PreviewQuer" Or Typ = "PreviewHoch" Or Typ = "InsideExcel" Then
                'nix
            Else

                ' All the other editor tabs are hidden and Print is the default tab, so the modal
                ' dialog shows only printing. Exit Function skips every later branch.
                With view.Editor1
                    .HighLightTabs = True
                    .HideTabs = New ChartEditorTabs() {ChartEditorTabs.DataSeries, ChartEditorTabs.General, ChartEditorTabs.Titles, ChartEditorTabs.Titles, ChartEditorTabs.Axes, ChartEditorTabs.Legend, ChartEditorTabs.Chart, ChartEditorTabs.Panel, ChartEditorTabs.Paging, ChartEditorTabs.Walls, ChartEditorTabs.Export, ChartEditorTabs.Tools}
                    .Options = New ChartEditorOptions(0) {}
                    .DefaultTab = ChartEditorTabs.Print
                    .Title = "Chartvizer Druckvorschau"
                    .ShowModal()
                End With
                Exit Function

            End If

            ' With margins in percent, 3 and 4 mean 3% at top and bottom and 4% at left and right
            ' of the page, whatever the paper size.
            If Typ = "PreviewQuer" Then

                With view.TChart1.Printer
                    .Landscape = True
                    .MarginUnits = PrintMarginUnits.Percent
                    With .Margins
                        .Bottom = 3
                        .Top = 3
                        .Left = 4
                        .Right = 4
                    End With
                    .Preview()
                End With

                Exit Function

            End If

            ' Same margins as the landscape preview, so the two previews differ only in
            ' orientation.
            If Typ = "PreviewHoch" Then

                With view.TChart1.Printer
                    .Landscape = False
                    .MarginUnits = PrintMarginUnits.Percent
                    With .Margins
                        .Bottom = 3
                        .Top = 3
                        .Left = 4
                        .Right = 4
                    End With
                    .Preview()
                End With

                Exit Function

            End If

            ' Builds a new workbook and names its active sheet. With gridlines and headings
            ' switched off, the sheet shows only the pasted picture.
            If Typ = "InsideExcel" Then

                Dim xlApp = DirectCast(ExcelApp, Excel.Application)
                Dim wb As Excel.Workbook = xlApp.Workbooks.Add()
                ws = wb.ActiveSheet

                ws.Name = "Chartvizer Druck"

                xlApp.ActiveWindow.DisplayGridlines = False
                xlApp.ActiveWindow.DisplayHeadings = False

                ws.DisplayPageBreaks = True


                ' The pane is set to Normal before the bitmap takes the chart's current size, and
                ' is maximized again once the image is on the clipboard.
                view.RegionState = ADXRegionState.Normal


                ' Both sizes are the chart size less 10 pixels, to match the 10-pixel offset of
                ' the crop rectangle below.
                Dim breite As Integer
                Dim hoehe As Integer

                With view.TChart1.Export.Image.Bitmap
                    .Height = view.TChart1.Height
                    .Width = view.TChart1.Width
                    breite = (view.TChart1.Width - 10)
                    hoehe = (view.TChart1.Height - 10)
                    ' This replaces whatever the user had on the clipboard. GetImage below reads
                    ' from it, and the cropped image is put back on it for Paste.
                    .CopyToClipboard()
                End With

                view.RegionState = ADXRegionState.Maximized

                ' The crop rectangle starts at (10,10). For an 800x600 chart it is 790x590 and
                ' covers source pixels 10 to 799 and 10 to 599, which drops a 10-pixel strip on
                ' the left and top.
                Dim imgSize As System.Drawing.Rectangle = New System.Drawing.Rectangle(10, 10, breite, hoehe)
                Dim imgClipped As System.Drawing.Image = Clipboard.GetImage()
                Using imgOutput As New Bitmap(imgSize.Width, imgSize.Height)

                    Using g As Graphics = Graphics.FromImage(imgOutput)
                        ' Copies that source rectangle to (0,0) of the output bitmap at the same
                        ' size, so no scaling takes place.
                        g.DrawImage(imgClipped, New Rectangle(0, 0, imgSize.Width, imgSize.Height), imgSize, GraphicsUnit.Pixel)
                    End Using

                    ' The cropped image must be on the clipboard before imgOutput is disposed at
                    ' End Using, because the Paste below reads it from there.
                    Clipboard.SetImage(imgOutput)
                End Using

                imgClipped.Dispose()

                ' Paste adds the picture as the newest shape, so the last item in Shapes is the
                ' picture. It is moved to the top-left corner of B3:H20.
                Dim rng = ws.Range("B3:H20")

                ws.Paste(rng)

                With ws.Shapes.Item(ws.Shapes.Count)
                    .Top = ws.Range(rng).Top
                    .Left = ws.Range(rng).Left
                End With


                ' Selecting A1 moves the selection off the pasted picture.
                ws.Range("A1").Select()
                ws.Range("A1").Value = "Test"


            End If


        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

        Return result

    End Function

    ''' <summary>
    ''' These three properties pass straight through to their backing fields, with no checks and no
    ''' notification.
    ''' </summary>
    Public Property X_Axis_IsDateTime() As Boolean
        Get
            Return _x_Axis_IsDateTime
        End Get
        Set(value As Boolean)
            _x_Axis_IsDateTime = value
        End Set
    End Property

    Public Property Y_Axis_IsDateTime() As Boolean
        Get
            Return _y_Axis_IsDateTime
        End Get
        Set(value As Boolean)
            _y_Axis_IsDateTime = value
        End Set
    End Property

    Public Property Z_Axis_IsDateTime() As Boolean
        Get
            Return _z_Axis_IsDateTime
        End Get
        Set(value As Boolean)
            _z_Axis_IsDateTime = value
        End Set
    End Property

    ''' <summary>
    ''' Returns False without using obj. No other work is done here.
    ''' </summary>
    Public Function CvO_ProjectCreateFolder(obj As Object) As Boolean

        Dim result As Boolean

        Return result

    End Function

    ''' <summary>
    ''' Loads the chart template at the path in obj into TChart1. If series are already present, the
    ''' user is first asked whether to save them. The workspace list is then bound to the chart and
    ''' the add-series types are shown.
    ''' </summary>
    Public Function CvO_ProjectOpenFile(obj As Object) As Boolean

        Dim result As Boolean

        Try


            ' Cleared before anything else, so it is False even if the load later fails.
            CvO_SelectorPresent = False

            Dim view = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim workspace = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            ' The pane's Tag holds the path in every branch, including when the user's answer
            ' leaves the chart unchanged.
            view.Tag = obj.ToString

            With view.TChart1
                ' With no series the file is loaded without offering to save.
                If .Series.Count > 0 Then

                    ' Yes saves the current chart before clearing. Clearing first would leave
                    ' nothing to save. No drops the series without saving.
                    Dim result1 = MessageBox.Show(My.Resources.CvO_Strings.CvO_SaveBeforeOpen, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning)

                    Select Case result1
                        Case DialogResult.Yes
                            view.CvO_SaveFile("CvO_File")
                            .Series.Clear()
                            .Import.Template.Load(obj)
                            .Tag = obj.ToString
                            ' Right returns the last 30 characters of the path, or the whole path
                            ' if it is shorter. In the empty-chart branch the window text is not
                            ' changed.
                            view.Text = "Datei: ... " & Right(obj.ToString, 30)
                        Case DialogResult.No
                            .Tag = obj.ToString
                            .Series.Clear()
                            .Import.Template.Load(obj)
                            view.Text = "Datei: ... " & Right(obj.ToString, 30)
                        Case Else
                    End Select
                Else
                    .Tag = obj.ToString
                    .Import.Template.Load(obj)

                End If

            End With

            ' Binding the list to TChart1 again makes it show the series the template has just
            ' loaded.
            workspace.ChartListBox1.Chart = view.TChart1

            CvO_ShowAddSeriesTyps(True)

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

        Return result

    End Function

    Public Function CvO_Pivot(obj As Object) As Boolean

        Dim result As Boolean

        Return result

    End Function

    ''' <summary>
    ''' Opens a text file through the pane's file dialog, then copies the chosen file name into
    ''' TextBox2 of a new CvO_AddFileData form.
    ''' </summary>
    Public Function CvO_ReadFile() As Boolean

        Dim result As Boolean


        Try

            Dim view = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            view.CvO_OpenFile("CvO_Text", "")

            Dim form = New CvO_AddFileData

            ' If the dialog was cancelled, FileName holds whatever the dialog last had.
            form.TextBox2.Text = view.OpenFileDialog1.FileName

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

        Return result

    End Function

    ''' <summary>
    ''' Asks in German or English whether to save, and on Yes saves the chart through the same
    ''' CvO_SaveFile call that CvO_ProjectOpenFile uses.
    ''' </summary>
    Public Function CvO_ReminderForSave() As Boolean

        Dim result As Boolean

        Try
            Dim Text As String
            Dim currentCulture As System.Globalization.CultureInfo = _
            System.Threading.Thread.CurrentThread.CurrentCulture
            ' Matches any culture name that contains "de", such as "de-DE" or "de-AT". Every other
            ' culture gets the English text.
            If currentCulture.ToString.Contains("de") Then
                Text = My.Resources.CvO_Strings.ReminderForSave
            Else
                Text = My.Resources.CvO_Strings_en.ReminderForSave
            End If
            Dim resultNew = MessageBox.Show(Text, "Chartvizer Office", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            Select Case resultNew
                Case DialogResult.Yes
                    Dim view = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
                    view.CvO_SaveFile("CvO_File")
                Case DialogResult.No

            End Select

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

        Return result

    End Function

    ''' <summary>
    ''' Marks a file as deleted by giving it the .cvo_del suffix, which CvO_RestoreFiles turns back
    ''' into .cvo. The file list is then reloaded.
    ''' </summary>
    Public Function CvO_RenamePreparedFiles(Typ As String, FileName As String, FilePath As String) As Boolean

        Dim result As Boolean

        Try

            ' The condition is true for every Typ except "Templates", so "Files" and any other
            ' value both rename.
            If Typ = "Files" Or Typ <> "Templates" Then
                Dim Path As String = FilePath & ".cvo_del"

                ' RenameFile leaves the file in its folder and takes the second argument as the
                ' new file name. If a file of that name already exists, the IOException goes to
                ' the error log.
                My.Computer.FileSystem.RenameFile( _
     FileName, Path)

                CvO_LoadPreparedFiles("Files")

            End If


        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

        Return result

    End Function

    ''' <summary>
    ''' ProjectName is used as a folder path. Every file in it with the .cvo_del extension gets a
    ''' .cvo name again, and the Files list is reloaded.
    ''' </summary>
    Public Function CvO_RestoreFiles(Typ As String, ProjectName As String) As Boolean

        Dim result As Boolean

        Try

            ' As in CvO_RenamePreparedFiles, any Typ except "Templates" restores.
            If Typ = "Files" Or Typ <> "Templates" Then


                Dim dir_info As New _
                DirectoryInfo(ProjectName)

                Dim pathName As String
                Dim PathNeuName As String

                For Each file_info As FileInfo In _
                dir_info.GetFiles()

                    ' A plain string compare, so it is case-sensitive. Only files whose extension
                    ' is exactly ".cvo_del" are restored.
                    If file_info.Extension = ".cvo_del" Then

                        pathName = file_info.FullName
                        ' Replace is binary by default. "Sales.cvo_del" becomes "Sales.cvo". If
                        ' that name already exists, the rename throws and the rest of the folder
                        ' is left as it is.
                        PathNeuName = Replace(file_info.Name, ".cvo_del", ".cvo")

                        My.Computer.FileSystem.RenameFile( _
         pathName, PathNeuName)
                    End If


                Next

            End If

            ' Runs outside the Typ check, so even "Templates" reloads the Files list.
            CvO_LoadPreparedFiles("Files")

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

        Return result

    End Function

    ''' <summary>
    ''' Toggles axis scrolling. If a scroll tool exists it is removed and the function returns.
    ''' Otherwise a new scroll tool is bound to the axis whose TitleOrName equals Title.
    ''' </summary>
    Public Function CvO_ScrollAxis(Axis As Object, Title As String) As Boolean

        Dim result As Boolean

        Try
            Dim view = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            ' Tools are recognised by their ToString text, so only a tool that reports "Axis
            ' Scroll Tool" counts.
            With view.TChart1.Tools
                Dim i As Integer = 0
                For i = 0 To .Count - 1 Step 1
                    If .Item(i).ToString = "Axis Scroll Tool" Then
                        ' The tool at i+1 is removed before the tool at i, so index i still points
                        ' to the scroll tool. Together they undo the scroll tool and the tool
                        ' added just after it.
                        .RemoveAt(i + 1)
                        .RemoveAt(i)
                        view.TChart1.Refresh()
                        Exit Function
                    End If

                Next

            End With

            With view.TChart1
                Dim scrollAxis As AxisScroll
                ' The tool is created for this chart before the axis is found, so it is made even
                ' if no axis has a matching title.
                scrollAxis = New AxisScroll(view.TChart1.Chart)

                Dim current As String = Title

                With view.TChart1.Axes
                    ' Called after the scroll tool is created, which puts its tool after the
                    ' scroll tool in the list. The removal branch above relies on that order.
                    CvO_Annotations_Add("Scroll")

                    For i As Integer = 0 To .Count - 1 Step 1

                        ' Every axis with a matching TitleOrName is assigned in turn, so the last
                        ' match is the one the tool keeps.
                        If .Item(i).TitleOrName = current Then
                            scrollAxis.Axis = .Item(i)
                            If Not scrollAxis.Active Then
                                scrollAxis.Active = True
                            End If

                        End If
                    Next
                End With


            End With

            view.TChart1.Refresh()
        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

        Return result

    End Function
    ''' <summary>
    ''' Shows the name and Tag of the series selected in the workspace list, then shows one message
    ''' box for each open workbook.
    ''' </summary>
    Public Function CvO_Series_DataSources() As Boolean

        Dim result As Boolean

        Try

            Dim workspace = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)


            Dim iIndex1 = workspace.ChartListBox1.SelectedIndex

            Dim view = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            ' With no selection, SelectedIndex is -1, Series(-1) throws, and the error is logged
            ' before any message box appears.
            MessageBox.Show("Datenreihe: " & view.TChart1.Series(iIndex1).TitleOrName & " Datensource: " & view.TChart1.Series(iIndex1).Tag, "Chartvizer", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            ' The Excel Workbooks collection starts at 1, so the loop runs from 1 to Count.
            For count = 1 To ExcelApp.Workbooks.Count
                MsgBox(ExcelApp.Workbooks(count).Path & "\" & ExcelApp.Workbooks(count).Name)

            Next

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

        Return result

    End Function

    '****************************
    '*** Extra Legende hinzufügen
    '****************************
    Public Function CvO_Series_Legend_AddExtra() As Boolean

        ' Adds an Extra Legend tool for the series selected in the workspace list.
        ' CvO_Count_Legendes runs on both branches, so it also runs after the no-series message.
        Dim result As Boolean


        Try

            Dim workspace = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)


            Dim view = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            Dim iIndex As Integer
            iIndex = workspace.ChartListBox1.SelectedIndex

            ' The empty-list check comes first. If the list has items but none is selected,
            ' SelectedIndex is -1, Series(-1) throws, and the error is logged.
            If workspace.ChartListBox1.Items.Count = 0 Then

                CvO_ShowInfoBoxen("NoSeries")

            Else
                Dim toolExtraLegend As String = "tool_extraLegend" & CStr(iIndex)

                With view.TChart1.Tools


                    ' The tool's Tag holds the series' TitleOrName.
                    Dim xExtraLegend As New ExtraLegend
                    xExtraLegend.Series = view.TChart1.Series(workspace.ChartListBox1.SelectedIndex)
                    xExtraLegend.Tag = view.TChart1.Series(workspace.ChartListBox1.SelectedIndex).TitleOrName
                    view.TChart1.Tools.Add(xExtraLegend)
                    With xExtraLegend.Legend

                        ' With CustomPosition off, the chart places the legend itself. Its right
                        ' edge is taken from the main legend, and ResizeChart makes room for it in
                        ' the chart area.
                        .CustomPosition = False
                        .Right = view.TChart1.Legend.Right
                        .Shadow.Visible = False
                        .LegendStyle = LegendStyles.Values
                        .ResizeChart = True

                    End With

                End With

            End If

            CvO_Count_Legendes()
        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

        Return result

    End Function

    '*******************************************************
    '*** Extra Legende löschen
    '*******************************************************

    Public Function CvO_Series_Legend_Delete() As Boolean

        ' Removes the Extra Legend tool that matches the ListBox31 selection. With no selection,
        ' it brings the property pane forward and shows the "Legend" info box.
        Dim result As Boolean


        Try

            Dim properties = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
            Dim view = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            ' A maximized pane is set back to Normal, and an inactive pane is activated before its
            ' OutBar1 group is set to 1 and then 3.
            If properties.ListBox31.SelectedIndex = -1 Then

                If properties.RegionState = ADXRegionState.Maximized Then _
             properties.RegionState = ADXRegionState.Normal

                If Not properties.Active Then
                    properties.Activate()
                    properties.OutBar1.Group = 1
                    properties.OutBar1.Group = 3
                End If

                CvO_ShowInfoBoxen("Legend")

            Else

                ' Entry 0 is the main chart legend, which cannot be deleted. Entry n from 1 up
                ' is the n-th Extra Legend tool.
                If properties.ListBox31.SelectedIndex = 0 Then CvO_ShowInfoBoxen("DeleteLegende")

                ' CvO_ExtraLegendIndex turns list entry n into a tool index. The loop acts only on
                ' the pass where i equals Index, so at most one tool is removed.
                If properties.ListBox31.SelectedIndex > 0 Then
                    Dim Index As Integer = CvO_ExtraLegendIndex(properties.ListBox31.SelectedIndex)
                    With view.TChart1.Tools
                        Dim i As Integer = 0
                        For i = 0 To .Count - 1 Step 1
                            If view.TChart1.Tools(Index).ToString = "Extra Legend" Then
                                If i = Index Then
                                    view.TChart1.Tools.RemoveAt(Index)

                                    view.TChart1.Refresh()

                                    CvO_Count_Legendes()

                                End If
                            End If

                        Next
                    End With
                End If
            End If

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

        Return result

    End Function
    '*****************************************************
    '*** Legendenposition festlegen
    '*****************************************************

    Public Function CvO_Series_Legend_Position(Typ As String) As Boolean

        ' Sets the alignment of the main legend (entry 0) or of the selected extra legend to Left,
        ' Right, Bottom or Top. Any other Typ changes nothing.
        Dim result As Boolean


        Try

            Dim properties = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
            Dim view = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            If properties.ListBox31.SelectedIndex = -1 Then

                If properties.RegionState = ADXRegionState.Maximized Then _
             properties.RegionState = ADXRegionState.Normal

                If Not properties.Active Then
                    properties.Activate()
                    properties.OutBar1.Group = 1
                    properties.OutBar1.Group = 3
                End If

                CvO_ShowInfoBoxen("Legend")

            Else
                ' Entry 0 sets the alignment on TChart1.Legend directly. No tool lookup is needed.
                If properties.ListBox31.SelectedIndex = 0 Then
                    If Typ = "Left" Then view.TChart1.Legend.Alignment = LegendAlignments.Left
                    If Typ = "Right" Then view.TChart1.Legend.Alignment = LegendAlignments.Right
                    If Typ = "Bottom" Then view.TChart1.Legend.Alignment = LegendAlignments.Bottom
                    If Typ = "Top" Then view.TChart1.Legend.Alignment = LegendAlignments.Top
                End If

                If properties.ListBox31.SelectedIndex > 0 Then
                    ' Entry n is the n-th Extra Legend tool, as in CvO_Series_Legend_Delete.
                    Dim Index As Integer = CvO_ExtraLegendIndex(properties.ListBox31.SelectedIndex)
                    With view.TChart1.Tools
                        Dim i As Integer = 0
                        For i = 0 To .Count - 1 Step 1
                            If view.TChart1.Tools(Index).ToString = "Extra Legend" Then
                                If i = Index Then

                                    Dim mLegend As New ExtraLegend
                                    ' The tool found at Index replaces the new ExtraLegend, so the
                                    ' alignment change goes to the legend already in the chart.
                                    mLegend = view.TChart1.Tools(Index)

                                    If Typ = "Left" Then mLegend.Legend.Alignment = LegendAlignments.Left
                                    If Typ = "Right" Then mLegend.Legend.Alignment = LegendAlignments.Right
                                    If Typ = "Bottom" Then mLegend.Legend.Alignment = LegendAlignments.Bottom
                                    If Typ = "Top" Then mLegend.Legend.Alignment = LegendAlignments.Top

                                End If
                            End If

                        Next
                    End With
                End If
            End If

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

        Return result

    End Function
    '*****************************************************
    '*** Legendentyp (Position) festlegen
    '*****************************************************

    Public Function CvO_Series_Legend_Typ(Typ As String) As Boolean

        ' Sets the legend style in the same way as CvO_Series_Legend_Position: "Titel", "Value",
        ' "LastValue" and "Palette" map to Series, Values, LastValues and Palette, and any other
        ' Typ changes nothing.
        Dim result As Boolean

        Try

            Dim properties = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
            Dim view = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            If properties.ListBox31.SelectedIndex = -1 Then

                If properties.RegionState = ADXRegionState.Maximized Then _
             properties.RegionState = ADXRegionState.Normal

                If Not properties.Active Then
                    properties.Activate()
                    properties.OutBar1.Group = 1
                    properties.OutBar1.Group = 3
                End If

                CvO_ShowInfoBoxen("Legend")

            Else

                If properties.ListBox31.SelectedIndex = 0 Then

                    ' Each If is checked on its own. Typ values are exact and case-sensitive, so
                    ' "titel" changes nothing.
                    If Typ = "Titel" Then view.TChart1.Legend.LegendStyle = LegendStyles.Series
                    If Typ = "Value" Then view.TChart1.Legend.LegendStyle = LegendStyles.Values
                    If Typ = "LastValue" Then view.TChart1.Legend.LegendStyle = LegendStyles.LastValues
                    If Typ = "Palette" Then view.TChart1.Legend.LegendStyle = LegendStyles.Palette

                End If

                If properties.ListBox31.SelectedIndex > 0 Then
                    ' Entry n is the n-th Extra Legend tool, and only a tool that reports
                    ' "Extra Legend" is changed.
                    Dim Index As Integer = CvO_ExtraLegendIndex(properties.ListBox31.SelectedIndex)
                    With view.TChart1.Tools
                        Dim i As Integer = 0
                        For i = 0 To .Count - 1 Step 1
                            If view.TChart1.Tools(Index).ToString = "Extra Legend" Then
                                If i = Index Then

                                    Dim mLegend As New ExtraLegend
                                    ' The assignment makes mLegend refer to the existing tool, so
                                    ' the style is set on the legend the chart draws.
                                    mLegend = view.TChart1.Tools(Index)

                                    If Typ = "Titel" Then mLegend.Legend.LegendStyle = LegendStyles.Series
                                    If Typ = "Value" Then mLegend.Legend.LegendStyle = LegendStyles.Values
                                    If Typ = "LastValue" Then mLegend.Legend.LegendStyle = LegendStyles.LastValues
                                    If Typ = "Palette" Then mLegend.Legend.LegendStyle = LegendStyles.Palette

                                End If
                            End If
                        Next
                    End With
                End If
            End If

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

            Return result

    End Function

End Module
