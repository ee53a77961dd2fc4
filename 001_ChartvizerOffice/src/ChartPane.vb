' Hosts the TeeChart control TChart1 inside an Excel task pane and connects its menu items, mouse
' events and context-menu entries to routines of module CvO. The constructor runs InitializeChart,
' which sets the header text and chart language, compares the installed version with the online
' one and attaches the RadMenuItem click handlers. Most handlers wrap one CvO call in Try/Catch
' and send failures to CvO_ErrorLog. The other panes are reached through
' AddinModule.CurrentInstance: axis and legend clicks select entries in PropertyPane lists before
' a popup opens, and every redraw keeps the WorkplacePane series list in step with the chart.
' TChart1.Tag carries the current file path between opening and saving, and the two file dialogs
' carry the chosen name from CvO_OpenFile and CvO_SaveFile to the template load and save routines.
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports Steema.TeeChart
Imports Steema.TeeChart.Styles

Imports Telerik.WinControls

Public Class ChartPane

    ''' <summary>
    ''' Backing fields of the public properties at the end of the class; inside this class they are
    ''' only read and written through those properties, so any behaviour tied to them lives in the
    ''' callers.
    ''' </summary>
    Private _saveOnSourceCheck As Boolean = False
    Private _importMode As Boolean = False
    Private _pivotModus As Boolean = False
    Private _importRangeString As String

    ''' <summary>
    ''' InitializeChart works on TChart1 and the RadMenuItem controls, so it has to run after
    ''' InitializeComponent, which creates the form's controls.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        InitializeChart()
    End Sub

    Private m_ImportPathString As String

    ''' <summary>
    ''' Stores the path as given, with no check that it exists; nothing in this class reads it back.
    ''' </summary>
    Public Property ImportPathString As String
        Get
            Return Me.m_ImportPathString
        End Get
        Set(value As String)
            Me.m_ImportPathString = value
        End Set
    End Property

    Private Sub radMenuItem1_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Public Property ImportMode As Boolean
        Get
            Return _importMode
        End Get
        Set(value As Boolean)
            _importMode = value
        End Set
    End Property



    ''' <summary>
    ''' Attached to RadMenuItem2 in InitializeChart; starts a new chart through CvO_NewChart.
    ''' </summary>
    Private Sub radMenuItem2_Click(sender As System.Object, e As System.EventArgs)
        Try
            CvO_NewChart()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub radMenuItem3_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub radMenuItem4_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Attached to RadMenuItem5 and also reachable from outside because it is Public; the
    ''' "CvO_File" key makes CvO_OpenFile show the chart-file dialog and load the chosen template.
    ''' </summary>
    Public Sub Button19_Click(sender As System.Object, e As System.EventArgs)
        Try
            CvO_OpenFile("CvO_File")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub radMenuItem6_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub radMenuItem7_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Attached to RadMenuItem8; the key string tells CvO_Printing which preview to build, and
    ''' RadMenuItem9 below passes the other one.
    ''' </summary>
    Public Sub radMenuItem8_Click(sender As System.Object, e As System.EventArgs)
        Try
            CvO_Printing("PreviewHoch")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Public Sub radMenuItem9_Click(sender As System.Object, e As System.EventArgs)
        Try
            CvO_Printing("PreviewQuer")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Attached to RadMenuItem10; the key picks the PDF export inside CvO_Export, while
    ''' RadMenuItem15 passes "Postscript" to the same routine.
    ''' </summary>
    Public Sub Button123_Click(sender As System.Object, e As System.EventArgs)
        Try
            CvO_Export("mnuDruckPDF")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Public Sub Button219_Click(sender As System.Object, e As System.EventArgs)
        Try
            CvO_Export("Postscript")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub radMenuItem16_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Attached to RadMenuItem17; adds a picture for the digitizer, which TChart1_Click later uses
    ''' when CvO_ToolMode is "Tool_Digitizer".
    ''' </summary>
    Public Sub Button34_Click(sender As System.Object, e As System.EventArgs)
        Try
            CvO_Digitzer_AddPicture()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub radMenuItem18_Click(sender As System.Object, e As System.EventArgs)
        Try
            CvO_Show_Editor()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub


    Private Sub radMenuItem19_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Attached to RadMenuItem20; this and the next four handlers differ only in the key ("walls",
    ''' "panel", "zoom", "header", "footer") that tells CvO_Show_PropertysChart which part of the
    ''' chart to show properties for.
    ''' </summary>
    Public Sub btn_AdxRibbonDropDown_Click(sender As System.Object, e As System.EventArgs)
        Try
            CvO_Show_PropertysChart("walls")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Public Sub Button121_Click(sender As System.Object, e As System.EventArgs)
        Try
            CvO_Show_PropertysChart("panel")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Public Sub SchaubildauszoomenToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs)
        Try
            CvO_Show_PropertysChart("zoom")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Public Sub radMenuItem23_Click(sender As System.Object, e As System.EventArgs)
        Try
            CvO_Show_PropertysChart("header")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Public Sub radMenuItem24_Click(sender As System.Object, e As System.EventArgs)
        Try
            CvO_Show_PropertysChart("footer")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub radMenuItem25_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Toggles the data table under the chart: a click while one exists removes it, and the next
    ''' click creates a new one with default settings and black grid pens.
    ''' </summary>
    Public Sub radMenuItem26_Click(sender As System.Object, e As System.EventArgs)
        Try
            ' The tool is found by its Description text, so a tool whose description differs from
            ' "Data Table" is not seen and a second table would be added.
            For i As Integer = 0 To TChart1.Tools.Count - 1
                If TChart1.Tools.Item(i).Description.ToString = "Data Table" Then
                    ' RemoveAt shifts the later tools down, which is harmless here only because
                    ' the method leaves straight after removing.
                    TChart1.Tools.RemoveAt(i)
                    TChart1.Refresh()
                    Exit Sub
                End If
            Next i
            Dim dt As Tools.DataTableTool
            ' Passing TChart1.Chart to the constructor is what places the tool on the chart; it is
            ' never added to Tools by hand.
            dt = New Tools.DataTableTool(TChart1.Chart)
            dt.RowPen.Color = Color.Black
            dt.ColumnPen.Color = Color.Black

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same toggle pattern as the data table: an existing "Transpose Series" tool is removed,
    ''' otherwise a new one is created and applied once.
    ''' </summary>
    Public Sub radMenuItem27_Click(sender As System.Object, e As System.EventArgs)
        Try
            For i As Integer = 0 To TChart1.Tools.Count - 1
                If TChart1.Tools.Item(i).Description.ToString = "Transpose Series" Then
                    TChart1.Tools.RemoveAt(i)
                    TChart1.Refresh()
                    Exit Sub
                End If
            Next i
            Dim dt As New Tools.SeriesTranspose(TChart1.Chart)

            ' Transpose runs once at creation; later data changes are not transposed again by this
            ' handler.
            dt.Transpose()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub radMenuItem28_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Attached to RadMenuItem29 to 31 together with the next two handlers; each passes a key
    ''' ("Doku", "Fragen", "Video") that CvO_OpenWeb turns into the page to open.
    ''' </summary>
    Public Sub Button26_Click(sender As System.Object, e As System.EventArgs)
        Try
            CvO_OpenWeb("Doku")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Public Sub Button27_Click(sender As System.Object, e As System.EventArgs)
        Try
            CvO_OpenWeb("Fragen")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Public Sub Button28_Click(sender As System.Object, e As System.EventArgs)
        Try
            CvO_OpenWeb("Video")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Public Sub btn_AdxRibbonDropDown_Click2(sender As System.Object, e As System.EventArgs)
        Try
            ' Attached to RadMenuItem11; the assignment is skipped when the chart already fills
            ' the pane, so repeated clicks change nothing.
            If TChart1.Dock <> DockStyle.Fill Then
                TChart1.Dock = DockStyle.Fill
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Public Sub Button127_Click(sender As System.Object, e As System.EventArgs)
        Try
            ' Attached to RadMenuItem12; acts only from the filled state and docks the chart to
            ' the left as a square, e.g. a chart 600 pixels high becomes 600 wide. Clicking again
            ' while docked left does nothing.
            If TChart1.Dock = DockStyle.Fill Then
                TChart1.Dock = DockStyle.Left
                TChart1.Width = TChart1.Height
                TChart1.Refresh()
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Attached to RadMenuItem13; toggles a magnifying lens in the same way as the data table,
    ''' found by the description "Magnify Tool".
    ''' </summary>
    Public Sub Button125_Click(sender As System.Object, e As System.EventArgs)
        Try
            For i As Integer = 0 To TChart1.Tools.Count - 1
                If TChart1.Tools.Item(i).Description.ToString = "Magnify Tool" Then
                    TChart1.Tools.RemoveAt(i)
                    TChart1.Refresh()
                    Exit Sub
                End If
            Next i
            Dim mg As Tools.Magnify

            mg = New Tools.Magnify(TChart1.Chart)
            mg.FollowMouse = True
            ' The lens edge is a quarter of the chart height, rounded by CInt to the nearest even
            ' integer on a tie: 402 pixels gives 100.5 and so 100, 406 gives 101.5 and so 102.
            mg.Height = CInt(TChart1.Height / 4)
            ' Width copies Height, so the lens is square whatever the chart's width.
            mg.Width = mg.Height
            mg.WheelZoom = 10

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Attached to RadMenuItem14; switching 3D on also shows both depth axes, while switching it
    ''' off leaves their Visible flags as they were, so they reappear with the next switch to 3D.
    ''' </summary>
    Public Sub Button130_Click(sender As System.Object, e As System.EventArgs)
        Try
            If TChart1.Aspect.View3D = False Then
                TChart1.Aspect.View3D = True
                TChart1.Axes.Depth.Visible = True
                TChart1.Axes.DepthTop.Visible = True
            Else
                TChart1.Aspect.View3D = False
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs CvO_ApplyUpdate; InitializeChart shows RadDesktopAlert1 when the online version is
    ''' newer than the installed one.
    ''' </summary>
    Private Sub RadButtonElement1_Click(sender As Object, e As System.EventArgs) Handles RadButtonElement1.Click
        Try
            CvO_ApplyUpdate()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each tick stores an undo state through CvO_SaveUndo; a failure is only logged, so the timer
    ''' goes on and the next tick tries again.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As System.EventArgs) Handles Timer1.Tick
        Try
            CvO_SaveUndo()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Sub

#Region "ChartPaneEvents"

    ''' <summary>
    ''' Called once from the constructor; any exception skips the rest of the setup, including the
    ''' menu wiring at the end, and is only logged.
    ''' </summary>
    Private Sub InitializeChart()
        Try

            ' TChart1_MouseClick also handles MouseClick through its Handles clause, so each click
            ' runs both handlers: one activates the Selector tool, this one deals with axes,
            ' digitizer points and the chart popup.
            AddHandler TChart1.MouseClick, AddressOf TChart1_Click
            ' A licence type of "Test" marks the header and pane text as a test version. Any
            ' other type leaves both empty, while the header stays visible.
            If CvO.CvO_Rbx_LizensTyp = "Test" Then
                TChart1.Header.Text = "Chartvizer Office Testversion"
                TChart1.Header.Visible = True
                Me.Text = "Chartvizer Office Testversion"
            Else
                TChart1.Header.Text = ""
                TChart1.Header.Visible = True
                Me.Text = ""
            End If

            If CvO.CvO_GetMac() = "00005E005300" Then
            End If


            ' Only the exact culture name "de-DE" selects the German texts; "de-AT" or "de-CH" get
            ' English.
            If System.Globalization.CultureInfo.CurrentCulture.Name = "de-DE" Then

                Steema.TeeChart.Languages.German.Activate()
            Else
                Steema.TeeChart.Languages.English.Activate()
            End If
            ' Until a file is opened or saved, this path is what CvO_SaveFile cuts at its last
            ' separator to find the save dialog's start folder.
            TChart1.Tag = CvO.CvO_AppPath("files")

            '*************************** Update Test

            Dim NewVersionString As String = CvO_CheckCurrentVersion()
            ' Despite the names, NewVersionString holds the installed version and OldVersionString
            ' the one reported online; the comparison below treats them that way.
            Dim OldVersionString As String = CvO_CheckOnlineVersion()

            Dim VerIndex As Integer = NewVersionString.IndexOf(".")
            Dim VerOnIndex As Integer = OldVersionString.IndexOf(".")
            Dim CurrentVersionString As String = NewVersionString.Replace(".", "")
            Dim CurrentOldVersionString As String = OldVersionString.Replace(".", "")
            ' Compared part by part, so "1.0.10.0" is newer than "1.0.9.0".
            Dim CurrentNewVersion As New Version(NewVersionString)
            ' A string that is not two to four dot-separated numbers, such as an empty online
            ' result, makes New Version throw; the Catch then logs it and none of the AddHandler
            ' calls below run.
            Dim CurrentOldVersion As New Version(OldVersionString)
            ' The alert shows only when the online version is strictly newer; an equal or older
            ' one stays silent.
            If CurrentOldVersion > CurrentNewVersion Then

                ' Only shows the alert; no update is started until RadButtonElement1 is clicked.
                RadDesktopAlert1.Show()
            End If

            ' This block is the only place that connects the RadMenuItems to their handlers; the
            ' Button… and btn_… handlers are reached through menu items with other numbers, e.g.
            ' RadMenuItem5 opens a file through Button19_Click.
            AddHandler RadMenuItem1.Click, AddressOf radMenuItem1_Click
            AddHandler RadMenuItem2.Click, AddressOf radMenuItem2_Click
            AddHandler RadMenuItem3.Click, AddressOf radMenuItem3_Click
            AddHandler RadMenuItem4.Click, AddressOf radMenuItem4_Click
            AddHandler RadMenuItem5.Click, AddressOf Button19_Click
            AddHandler RadMenuItem6.Click, AddressOf radMenuItem6_Click
            AddHandler RadMenuItem7.Click, AddressOf radMenuItem7_Click
            AddHandler RadMenuItem8.Click, AddressOf radMenuItem8_Click
            AddHandler RadMenuItem9.Click, AddressOf radMenuItem9_Click
            AddHandler RadMenuItem10.Click, AddressOf Button123_Click
            AddHandler RadMenuItem11.Click, AddressOf btn_AdxRibbonDropDown_Click2
            AddHandler RadMenuItem12.Click, AddressOf Button127_Click
            AddHandler RadMenuItem13.Click, AddressOf Button125_Click
            AddHandler RadMenuItem14.Click, AddressOf Button130_Click
            AddHandler RadMenuItem15.Click, AddressOf Button219_Click
            AddHandler RadMenuItem16.Click, AddressOf radMenuItem16_Click
            AddHandler RadMenuItem17.Click, AddressOf Button34_Click
            AddHandler RadMenuItem18.Click, AddressOf radMenuItem18_Click
            AddHandler RadMenuItem19.Click, AddressOf radMenuItem19_Click
            AddHandler RadMenuItem20.Click, AddressOf btn_AdxRibbonDropDown_Click
            AddHandler RadMenuItem21.Click, AddressOf Button121_Click
            AddHandler RadMenuItem22.Click, AddressOf SchaubildauszoomenToolStripMenuItem1_Click
            AddHandler RadMenuItem23.Click, AddressOf radMenuItem23_Click
            AddHandler RadMenuItem24.Click, AddressOf radMenuItem24_Click
            AddHandler RadMenuItem25.Click, AddressOf radMenuItem25_Click
            AddHandler RadMenuItem26.Click, AddressOf radMenuItem26_Click
            AddHandler RadMenuItem27.Click, AddressOf radMenuItem27_Click
            AddHandler RadMenuItem28.Click, AddressOf radMenuItem28_Click
            AddHandler RadMenuItem29.Click, AddressOf Button26_Click
            AddHandler RadMenuItem30.Click, AddressOf Button27_Click
            AddHandler RadMenuItem31.Click, AddressOf Button28_Click

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Runs after every redraw and keeps WorkplacePane.ChartListBox1 in step with the chart's
    ''' series.
    ''' </summary>
    Private Sub TChart1_AfterDraw(sender As Object, g As Steema.TeeChart.Drawing.Graphics3D) Handles TChart1.AfterDraw
        Try

            ' Nothing converted to Integer is 0, so this branch only skips charts without any
            ' series.
            If TChart1.Series.Count = Nothing Then
            Else

                Dim WorkplaneCol As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
                Dim ChatlistCount As Integer = WorkplaneCol.ChartListBox1.Items.Count
                Dim SerienCount As Integer = TChart1.Series.Count
                ' The workplace pane is refreshed only when the number of list items differs from
                ' the number of series, e.g. right after a series is added or deleted; a redraw
                ' with matching counts costs nothing more.
                If ChatlistCount <> SerienCount Then
                    WorkplaneCol.Refresh()
                End If

            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub


    Private Sub TChart1_BeforeDrawSeries(sender As Object, g As Steema.TeeChart.Drawing.Graphics3D) Handles TChart1.BeforeDrawSeries
    End Sub

    ''' <summary>
    ''' Acts only on clicks other than the left button, so right and middle clicks select the axis
    ''' and only a right click also opens its menu.
    ''' </summary>
    Private Sub TChart1_ClickAxis(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TChart1.ClickAxis
        Try

            If e.Button <> MouseButtons.Left Then

                Dim PropertyPane As PropertyPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)

                ' A hidden property pane is shown and then activated before its axis list is used.
                If PropertyPane.RegionState = AddinExpress.XL.ADXRegionState.Hidden Then
                    PropertyPane.RegionState = AddinExpress.XL.ADXRegionState.Normal
                End If

                If PropertyPane.Active = False Then
                    PropertyPane.Activate()
                    ' Switching OutBar1 to group 1 and then to group 2 leaves group 2 open after
                    ' activation even when it already was the open one.
                    PropertyPane.OutBar1.Group = 1
                    PropertyPane.OutBar1.Group = 2

                End If

                ' ListBox2 indices must follow this order: Left 0, Top 1, Right 2, Bottom 3, Depth
                ' 4, DepthTop 5.
                ' The list is filled only when its group is opened; an empty one is filled first.
                If PropertyPane.ListBox2.Items.Count = 0 Then CvO_CountAxis()
                ' sender is the clicked axis object; each check compares it with one of the six
                ' standard axes and selects its fixed entry in ListBox2. A custom axis matches
                ' none of them and leaves the selection unchanged.
                If sender.Equals(TChart1.Axes.Bottom) Then
                    PropertyPane.ListBox2.SelectedIndex = 3
                End If
                If sender.Equals(TChart1.Axes.Left) Then
                    PropertyPane.ListBox2.SelectedIndex = 0
                End If

                If sender.Equals(TChart1.Axes.Right) Then
                    PropertyPane.ListBox2.SelectedIndex = 2
                End If
                If sender.Equals(TChart1.Axes.Depth) Then
                    PropertyPane.ListBox2.SelectedIndex = 4
                End If

                If sender.Equals(TChart1.Axes.Top) Then
                    PropertyPane.ListBox2.SelectedIndex = 1
                End If

                If sender.Equals(TChart1.Axes.DepthTop) Then
                    PropertyPane.ListBox2.SelectedIndex = 5
                End If


                ' The pane is fetched again for the popup; the "Axen" menu then acts on the
                ' ListBox2 entry selected above, which CvO_AxisJob reads back.
                If e.Button = MouseButtons.Right Then
                    Dim PropertyPane2 As PropertyPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
                    CvO_ShowPopUp("Axen", PropertyPane2.ListBox2.SelectedItem, 0, 0)
                End If
            End If
        Catch ex As Exception
            ' An index beyond the list, e.g. clicking the Depth axis (index 4) while ListBox2
            ' holds only four entries, throws ArgumentOutOfRangeException; such clicks end
            ' silently without a log entry.
            If ex.ToString().Contains("System.ArgumentOutOfRangeException") Then
                Exit Sub
            End If
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub TChart1_ClickLegend(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TChart1.ClickLegend
        Try
            ' The tooltip is first switched off, so a right or middle click on the legend leaves
            ' it inactive and only a left click turns it on again with the hint text.
            If ToolTip2.Active = True Then
                ToolTip2.Active = False
            End If

            If e.Button = MouseButtons.Left Then
                With ToolTip2
                    .SetToolTip(TChart1, "Für Einstellungen drücken Sie die rechte Maustaste!")
                    .ToolTipTitle = "Legende"
                    .Active = True
                End With
            ElseIf e.Button = MouseButtons.Right Then
                ' The legend menu acts on the entry selected in PropertyPane.ListBox31, and the
                ' chart's own legend is its first entry, "Standard Legende".
                Dim PropPane As PropertyPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
                If PropPane.ListBox31.Items.Count = 0 Then CvO_Count_Legendes()
                PropPane.ListBox31.SelectedIndex = 0
                ' The selected legend's object and its display text are handed to
                ' CvO_ShowLegendSelected before the popup opens, so the legend menu entries below
                ' act on the standard legend.
                CvO_ShowLegendSelected(PropPane.ListBox31.SelectedItem, PropPane.ListBox31.SelectedItem.ToString)
                CvO_ShowPopUp("Legend", sender, 0, 0)

            End If

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try


    End Sub
    ''' <summary>
    ''' The property grid shows the series selected in the Workplace list, not the clicked series s;
    ''' valueIndex is not used. With no list selection, Item(-1) throws and the error is logged.
    ''' </summary>
    Private Sub TChart1_ClickSeries(sender As Object, s As Series, valueIndex As Integer, e As MouseEventArgs) Handles TChart1.ClickSeries

        Try
            If e.Button = MouseButtons.Right Then
                Dim PropPane As PropertyPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
                Dim WorkPlane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
                PropPane.PropGrid1.SelectedObject = TChart1.Series.Item(WorkPlane.ChartListBox1.SelectedIndex)
                ' The group caption in the property pane repeats the title of the series now shown
                ' in the grid.
                PropPane.OutBar1.GroupItems(0).Text = "Einstellungen: " & TChart1.Series.Item(WorkPlane.ChartListBox1.SelectedIndex).Title
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Closing the editor disposes Editor1, so the editor component is not used again after it is
    ''' closed.
    ''' </summary>
    Private Sub ChartEditor_CloseEditor(sender As Object, e As System.EventArgs) Handles Editor1.CloseEditor
        Try
            Editor1.Dispose()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Binds the data grid of DataplacePane to the table built by CvO_GetData, but only while the
    ''' registered chart pane has at least one series; any exception here ends the method without a
    ''' log entry.
    ''' </summary>
    Public Sub CvO_Create_Datagrid()
        Try
            Dim DataPane As DataplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem3.TaskPaneInstance, DataplacePane)

            If TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane).TChart1.Series.Count > 0 Then
                With DataPane.dataGrid1
                    .Dock = DockStyle.Fill
                    ' The member name "TeeDataTable" must match the table name created in
                    ' CvO_GetData, or the grid has nothing to show.
                    .SetDataBinding(CvO_GetData(), "TeeDataTable")

                End With
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds one table from all series of the registered chart pane, two columns per series and
    ''' one row per point index. With no series the function returns Nothing.
    ''' </summary>
    Public Function CvO_GetData() As DataSet


        Dim WorkPlane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
        Dim DataPane As DataplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem3.TaskPaneInstance, DataplacePane)
        Dim ChartPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
        ' The chart is taken from the task pane registered in AddinModule, not from Me, so the
        ' data comes from whichever ChartPane instance that registry holds.
        If ChartPane.TChart1.Series.Count > 0 Then

            Dim index As Integer = WorkPlane.ChartListBox1.SelectedIndex
            Dim ActualSerie As String = WorkPlane.ChartListBox1.SelectedSeries
            Dim Grid As Object = DataPane.dataGrid1
            Dim ds As New DataSet()


            Dim dt As New DataTable("TeeDataTable")
            Dim dr As DataRow
            'Daten hinzufügen
            For i = 0 To ChartPane.TChart1.Series.Count - 1
                Dim dct As New DataColumn("X" & i, GetType(Object))
                Dim dcty As New DataColumn("Y" & i, GetType(Object))
                ' Columns are named from the series index, e.g. "0xval"/"0yval" for the first
                ' series and "1xval"/"1yval" for the second. Columns.Add with only a name creates
                ' String columns, so the values are stored as text.
                dt.Columns.Add(i & "xval")
                dt.Columns.Add(i & "yval")
                For j = 0 To ChartPane.TChart1.Series(i).Count - 1

                    ' Only the first series sees exactly two columns, so only it creates rows, one
                    ' per point.
                    If dt.Columns.Count = 2 Then
                        dr = dt.NewRow
                        dr.Item(i & "xval") = ChartPane.TChart1.Series(i).XValues(j)
                        dr.Item(i & "yval") = ChartPane.TChart1.Series(i).YValues(j)
                        dt.Rows.Add(dr)
                    ElseIf dt.Columns.Count > 2 Then
                        ' A later series with no more points than there are rows writes into the
                        ' existing rows at the same index.
                        If ChartPane.TChart1.Series(i).Count <= dt.Rows.Count Then
                            ' Example: series 0 with 3 points makes 3 rows; series 1 with 2 points
                            ' fills rows 0 and 1, and row 2 keeps DBNull in "1xval" and "1yval".
                            dt.Rows.Item(j).Item(i & "xval") = ChartPane.TChart1.Series(i).XValues(j)
                            dt.Rows.Item(j).Item(i & "yval") = ChartPane.TChart1.Series(i).YValues(j)
                            ' AcceptChanges marks the rows as unchanged, so the grid starts
                            ' without pending edits.
                            dt.AcceptChanges()

                        ElseIf ChartPane.TChart1.Series(i).Count > dt.Rows.Count Then
                            For k = 0 To dt.Rows.Count
                                dt.Rows.Item(j).Item(i & "xval") = ChartPane.TChart1.Series(i).XValues(j)
                                dt.Rows.Item(j).Item(i & "yval") = ChartPane.TChart1.Series(i).YValues(j)
                                dt.AcceptChanges()
                            Next k
                            For l = dt.Rows.Count To ChartPane.TChart1.Series(i).Count - 1
                                dr = dt.NewRow
                                dr.Item(i & "xval") = ChartPane.TChart1.Series(i).XValues(j)
                                dr.Item(i & "yval") = ChartPane.TChart1.Series(i).YValues(j)
                                dt.Rows.Add(dr)
                            Next l

                        End If
                    End If
                Next


            Next
            ' The table is returned inside a new DataSet on each call; edits in the grid do not
            ' flow back to the chart through this method.
            ds.Tables.Add(dt)
            CvO_GetData = ds
        End If
    End Function


    Private Sub ChartPane_ADXBeforeTaskPaneShow(sender As Object, e As AddinExpress.XL.ADXBeforeTaskPaneShowEventArgs)
    End Sub

    ''' <summary>
    ''' Runs on every click on TChart1, attached in InitializeChart. Clicks inside any of the six
    ''' standard axis rectangles are left to TChart1_ClickAxis.
    ''' </summary>
    Private Sub TChart1_Click(sender As Object, e As MouseEventArgs)
        Try
            If TChart1.Axes.Bottom.AxisRect.Contains(e.X, e.Y) = False Then
                If TChart1.Axes.Left.AxisRect.Contains(e.X, e.Y) = False Then
                    If TChart1.Axes.Right.AxisRect.Contains(e.X, e.Y) = False Then
                        If TChart1.Axes.Top.AxisRect.Contains(e.X, e.Y) = False Then
                            If TChart1.Axes.Depth.AxisRect.Contains(e.X, e.Y) = False Then
                                If TChart1.Axes.DepthTop.AxisRect.Contains(e.X, e.Y) = False Then
                                    ' A right click outside the axes goes to the Else branch and
                                    ' opens the general chart menu at the screen position of the
                                    ' mouse; other buttons continue here.
                                    If sender.Equals(TChart1.Series) OrElse e.Button <> MouseButtons.Right Then
                                        If e.Button = MouseButtons.Left Then
                                            ' Legend clicks get the same hint tooltip as in
                                            ' TChart1_ClickLegend; every other left click is a
                                            ' digitizer point when the digitizer tool mode is
                                            ' active.
                                            If sender.Equals(TChart1.Legend) Then
                                                With ToolTip1
                                                    .SetToolTip(TChart1, "Für Einstellungen drücken Sie die rechte Maustaste!")
                                                    .ToolTipTitle = "Legende"
                                                    .Active = True
                                                End With
                                            Else
                                                If CvO_ToolMode = "Tool_Digitizer" Then
                                                    ' CvO_DigiCounterRuns toggles: a click that records
                                                    ' a point sets it to True, so the next click only
                                                    ' resets it to False and records nothing.
                                                    If CvO_DigiCounterRuns = False Then
                                                        For i As Integer = 0 To TChart1.Tools.Count - 1
                                                            ' A point is written only while the chart has a tool
                                                            ' whose text is "Cursor"; without one the click
                                                            ' records nothing and leaves the flag unchanged.
                                                            If TChart1.Tools(i).ToString = "Cursor" Then
                                                                ' The two digits of CvO_DigiDecimals (form Digitizer)
                                                                ' give the decimal places for X and Y. With "23", a
                                                                ' click at 12.34567 / 8.765432 is stored as 12.35
                                                                ' and 8.765.
                                                                Dim Xreplace As Integer = CInt(CvO_DigiDecimals.Substring(0, 1))
                                                                ' CvO_DigiDecimals needs at least two digit
                                                                ' characters; a shorter or non-numeric value makes
                                                                ' Substring or CInt throw, and the click is only
                                                                ' logged.
                                                                Dim Yreplace As Integer = CInt(CvO_DigiDecimals.Substring(1, 1))
                                                                ' CalcPosPoint turns the pixel position into an axis
                                                                ' value: the bottom axis gives X from e.X and the
                                                                ' left axis gives Y from e.Y, so points always refer
                                                                ' to these two axes.
                                                                Dim XX As Double = Math.Round(TChart1.Axes.Bottom.CalcPosPoint(e.X), Xreplace)
                                                                Dim YY As Double = Math.Round(TChart1.Axes.Left.CalcPosPoint(e.Y), Yreplace)
                                                                Dim oapp As Microsoft.Office.Interop.Excel.Window = ExcelApp.ActiveWindow
                                                                ' With no active Excel window nothing is written and
                                                                ' the flag stays False, so the next click tries
                                                                ' again.
                                                                If oapp Is Nothing Then
                                                                Else

                                                                    Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet = oapp.ActiveSheet

                                                                    ' Points go to columns A and B of the active sheet
                                                                    ' one row below the last one written: with
                                                                    ' CvO_DigiCounter at 4, the point lands in A5 and B5
                                                                    ' and the counter becomes 5.
                                                                    Dim Counter As Integer = CvO_DigiCounter + 1
                                                                    Dim oResizeRange As Microsoft.Office.Interop.Excel.Range = oSheet.Range("A:B")
                                                                    Dim ser = TChart1.Series.Count - 1
                                                                    Dim serie = TChart1.Series(ser).ToString()
                                                                    ' The sheet is renamed to the text of the last
                                                                    ' series, which is also the series that receives the
                                                                    ' point.
                                                                    If oSheet.Name <> serie Then
                                                                        oSheet.Name = serie
                                                                    End If

                                                                    ' On a date-time axis the value is an OLE automation
                                                                    ' date, so Date.FromOADate hands Excel a real date
                                                                    ' instead of the raw number.
                                                                    If TChart1.Axes.Bottom.IsDateTime = True Then
                                                                        oResizeRange.Cells(Counter, 1).Value = Date.FromOADate(XX)
                                                                    Else
                                                                        oResizeRange.Cells(Counter, 1).Value = XX
                                                                    End If

                                                                    If TChart1.Axes.Left.IsDateTime = True Then
                                                                        oResizeRange.Cells(Counter, 2).Value = Date.FromOADate(YY)
                                                                    Else
                                                                        oResizeRange.Cells(Counter, 2).Value = YY
                                                                    End If
                                                                    ' The point is also added to the last series, so
                                                                    ' chart and sheet grow together.
                                                                    TChart1.Series(ser).Add(XX, YY, XX)

                                                                    CvO_DigiCounter = Counter
                                                                    ' The range and window COM objects are released once
                                                                    ' the values are written.
                                                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(oResizeRange)
                                                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(oapp)
                                                                    CvO_DigiCounterRuns = True
                                                                End If
                                                            End If
                                                        Next i
                                                    Else
                                                        CvO_DigiCounterRuns = False
                                                    End If
                                                End If
                                            End If

                                        End If
                                    Else
                                        CvO_ShowPopUp("ChartAllgemein", e, MousePosition.X, MousePosition.Y)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the chart as a TeeChart template to SaveFileDialog1.FileName; the File argument is not
    ''' used for the path, so the dialog must hold the target name before this is called.
    ''' </summary>
    Public Sub CvO_EncrypteFile(File As String, Typ As String)
        Try
            ' "Vorlage" saves the layout without data; "Datei" and any other value save it with
            ' data.
            If Typ = "Datei" Then
                TChart1.Export.Template.IncludeData = True
                TChart1.Export.Template.Save(SaveFileDialog1.FileName)
            ElseIf Typ = "Vorlage" Then
                TChart1.Export.Template.IncludeData = False
                TChart1.Export.Template.Save(SaveFileDialog1.FileName)
            Else
                TChart1.Export.Template.IncludeData = True
                TChart1.Export.Template.Save(SaveFileDialog1.FileName)
            End If
            ' The dialog is disposed after every save, so each caller sets up its title, filter
            ' and name again before showing it.
            SaveFileDialog1.Dispose()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub



    ''' <summary>
    ''' Loads a template from OpenFileDialog1.FileName, so the dialog must hold a chosen name; the
    ''' File argument is not used for the path.
    ''' </summary>
    Public Sub Cvo_DecrypteFile(File As String, Typ As String)

        Try
            Dim ChartPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim WorkPlane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            Dim ListboxCountOld As Integer = WorkPlane.ChartListBox1.Items.Count
            Dim ListboxCount As Integer = TChart1.Series.Count
            ' Any type other than "Vorlage" takes this branch; the only difference to the other
            ' branch is the caption, which here lacks the "Datei: " prefix.
            If Typ = "Datei" OrElse Typ <> "Vorlage" Then
                If OpenFileDialog1.FileName <> "" Then
                    TChart1.Import.Template.Load(OpenFileDialog1.FileName)
                    ' The caption shows "..." plus the last 30 characters of the path; a path of
                    ' 20 characters is shown whole after the dots, one of 45 loses its first 15.
                    ChartPane.Text = "..." & Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 30)
                    TChart1.Refresh()
                    If ListboxCountOld <> ListboxCount Then
                        WorkPlane.Refresh()
                    End If

                End If
            Else
                If OpenFileDialog1.FileName <> "" Then
                    TChart1.Import.Template.Load(OpenFileDialog1.FileName)
                    ChartPane.Text = "Datei: " & "..." & Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 30)
                    TChart1.Refresh()
                    If ListboxCountOld <> ListboxCount Then
                        WorkPlane.Refresh()
                    End If
                End If
            End If
            OpenFileDialog1.Dispose()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows OpenFileDialog1 for the kind of file named by Typ. Only chart files are loaded here
    ''' and templates through Cvo_DecrypteFile; for text, licence and source files the chosen name
    ''' stays in OpenFileDialog1.FileName for the caller.
    ''' </summary>
    Public Sub CvO_OpenFile(Typ As String, Optional FileNameString As String = "")
        Try

            Dim WorkPlane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            Dim ChartPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            If Typ = "CvO_File" Then
                With OpenFileDialog1
                    .Title = ""
                    .Filter = ""
                    .Title = "Chartvizer Datei öffnen"
                    ' The filter offered depends on the value CvO_GetMac returns; either way the
                    ' load below accepts only names containing ".cvo".
                    If CvO_GetMac() = "00005E005300" Then
                        .Filter = "Chartvizer Datei(*.cvo; *.ten)|*.cvo; *.ten"
                    Else
                        .Filter = "Chartvizer Datei(*.cvo)|*.cvo"
                    End If

                    .Multiselect = False
                    .InitialDirectory = CvO_AppPath("excel")
                    ' Cleared, so cancelling does not take the file chosen last time.
                    .FileName = ""
                    .ShowDialog()
                    ' In VB, "" = Nothing is True, so an empty name after Cancel counts as no
                    ' selection.
                    If .FileName = Nothing Then
                        CvO_ShowInfoBoxen("NoFileSelected")
                    Else
                        ' The test is Contains, not an extension check: "a.cvo.bak" passes, while
                        ' "a.ten" is refused with the info box.
                        If Not .FileName.Contains(".cvo") Then
                            CvO_ShowInfoBoxen("NoFileSelected")
                        Else
                            ' After loading, the caption, the workplace list binding, the undo
                            ' history and Tag all follow the new file; Tag becomes the start
                            ' folder for the next save.
                            TChart1.Import.Template.Load(.FileName)
                            ChartPane.Text = "Datei: " & "..." & Microsoft.VisualBasic.Right(.FileName, 30)
                            ' The Workplace list is bound again to the chart so it shows the
                            ' series of the loaded file.
                            WorkPlane.ChartListBox1.Chart = ChartPane.TChart1
                            ' The undo history of the previous chart is cleared, so undo cannot
                            ' step back into it.
                            CvO_SaveUndoCleanUp()
                            TChart1.Tag = .FileName
                        End If
                    End If
                End With
            ElseIf Typ = "CvO_Template" Then
                With OpenFileDialog1
                    .Title = ""
                    .Filter = ""
                    .Title = "Chartvizer Vorlage öffnen"
                    .Filter = "Chartvizer Vorlage (*.cvt)|*.cvt"
                    .Multiselect = False
                    .InitialDirectory = CvO_AppPath("template")
                    .ShowDialog()
                    ' The chosen template is loaded through Cvo_DecrypteFile with the "Datei" key,
                    ' which reads OpenFileDialog1.FileName and disposes the dialog afterwards.
                    If .FileName.Contains(".cvt") Then
                        Cvo_DecrypteFile(.FileName, "Datei")
                    Else
                        CvO_ShowInfoBoxen("NoFileSelected")
                    End If
                End With
            ElseIf Typ = "CvO_Text" Then
                With OpenFileDialog1
                    .Title = ""
                    .Filter = ""
                    .Title = "Chartvizer Datei öffnen"
                    .Filter = "Chartvizer Datei (*.txt *.csv)|*.txt *.csv"
                    .Multiselect = False
                    .InitialDirectory = CvO_AppPath("excel")
                    .FileName = ""
                    .ShowDialog()
                    ' The caller (CvO_ReadFile) reads the chosen file from FileName.
                    If .FileName = "" Then
                        CvO_ShowInfoBoxen("NoFileSelected")
                    End If
                End With
            ElseIf Typ = "CvO_Lizens" OrElse Typ <> "CvO_SourceFile" Then
                With OpenFileDialog1
                    .Title = ""
                    .Filter = ""
                    .Title = "Chartvizer Lizens installieren"
                    .Filter = "Chartvizer Datei(*.key)|*.key"
                    .Multiselect = False
                    .InitialDirectory = CvO_AppPath("excel")
                    .ShowDialog()
                    If Not .FileName.Contains(".key") Then
                        CvO_ShowInfoBoxen("NoFileSelected")
                    End If
                End With
            ElseIf Typ = "CvO_SourceFile" Then
                With OpenFileDialog1
                    .Title = ""
                    .Filter = ""
                    .Title = "Datenquelle öffnen"
                    ' The dialog starts with the name passed in FileNameString selected; an empty
                    ' string leaves the name field empty.
                    .FileName = FileNameString
                    .Filter = "Excel Datei (*.xls *.xlsx)|*.xls *xlsx"
                    .Multiselect = False
                    .InitialDirectory = CvO_AppPath("SourceFile")
                    .ShowDialog()
                End With
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows SaveFileDialog1 for the kind of file named by Typ and writes it; any Typ other than
    ''' "CvO_Template" and "CvO_SourceFile" saves a chart file.
    ''' </summary>
    Public Sub CvO_SaveFile(Typ As String)
        Try
            Dim KMn As String = ""
            Dim PositionSuche As Integer
            Dim ChartPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            If Typ = "CvO_File" OrElse (Typ <> "CvO_Template" AndAlso Typ <> "CvO_SourceFile") Then
                With SaveFileDialog1
                    .FileName = ""
                    .Title = "Chartvizer Datei speichern"
                    .Filter = "Chartvizer Datei   (*.cvo)|*.cvo"
                    Dim ActualPath As String = TChart1.Tag
                    ' TChart1.Tag must hold a path. The start folder is the text before the last
                    ' separator ("\", or "/" in paths the file system gives under Mono), so
                    ' "...\files\a.cvo" gives "...\files". Without one, Left throws, and the error
                    ' is logged before the dialog opens.
                    PositionSuche = ActualPath.LastIndexOfAny("\/".ToCharArray())
                    ' Left with the index of the last separator keeps everything before it; with
                    ' an index of -1 (no separator) Left throws.
                    KMn = Microsoft.VisualBasic.Left(ActualPath, PositionSuche)
                    .InitialDirectory = KMn
                    .ShowDialog()
                    ' A chosen name becomes the new Tag of chart and pane, so the next save starts
                    ' in the same folder. Cancel leaves the method at once and skips
                    ' CvO_LoadPreparedFiles.
                    If .FileName <> "" Then
                        ChartPane.TChart1.Tag = .FileName
                        ' The chart is written with its data ("Datei"), from the name still held
                        ' in SaveFileDialog1.
                        CvO_EncrypteFile(.FileName, "Datei")
                        ChartPane.Tag = .FileName
                    Else
                        Exit Sub
                    End If
                End With
                ' Runs only after a successful save; the "Files" key is passed to
                ' CvO_LoadPreparedFiles.
                CvO_LoadPreparedFiles("Files")
            ElseIf Typ = "CvO_Template" Then
                With SaveFileDialog1
                    ' Cleared as for a chart file, so cancelling saves nothing.
                    .FileName = ""
                    .Title = "Chartvizer Vorlage speichern"
                    .Filter = "Chartvizer Vorlage  (*.cvt)|*.cvt"
                    .InitialDirectory = CvO_AppPath("template")
                    .ShowDialog()
                    If .FileName <> "" Then
                        ' Templates are saved without data ("Vorlage").
                        CvO_EncrypteFile(.FileName, "Vorlage")
                    Else
                        CvO_ShowInfoBoxen("NoFileSelected")
                    End If
                End With
                ' Runs even when the dialog was cancelled, after the info box, with the
                ' "Templates" key.
                CvO_LoadPreparedFiles("Templates")
            ElseIf Typ = "CvO_SourceFile" Then
                With SaveFileDialog1

                    .Title = ""
                    .Filter = ""

                    With SaveFileDialog1
                        .Title = "Datenquelle speichern"
                        .FileName = ""
                        .AddExtension = True
                        .Filter = "Excel Datei (*.xls *.xlsx)|*.xls *xlsx"
                        .InitialDirectory = CvO_AppPath("SourceFile")
                        .ShowDialog()
                        If .FileName <> "" Then
                            ' Saves the active workbook under the chosen name; with no name
                            ' nothing is saved and no message is shown.
                            ExcelApp.ActiveWorkbook.SaveAs(.FileName)
                        End If
                    End With
                End With
            End If


        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The Excel application hosting the add-in, fetched from AddinModule on every access; the
    ''' digitizer uses its active window and the source-file save its active workbook.
    ''' </summary>
    Public ReadOnly Property ExcelApp() As Microsoft.Office.Interop.Excel._Application
        Get
            Return AddinModule.CurrentInstance.HostApplication
        End Get
    End Property
#End Region

    Private Sub Selector1_Selected(sender As Object, e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Runs on every click on TChart1 together with TChart1_Click, so each click, including
    ''' digitizer clicks, also activates the "Selector" tool.
    ''' </summary>
    Private Sub TChart1_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TChart1.MouseClick
        Try
            CvO_ActivateTool("Selector")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub TChart1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TChart1.MouseMove

    End Sub

    ''' <summary>
    ''' Stores the value as given; nothing in this class reads it back, the same as
    ''' SaveOnSourceCheck and PivotModus below.
    ''' </summary>
    Public Property ImportRangeString As String
        Get
            Return _importRangeString
        End Get
        Set(value As String)
            _importRangeString = value
        End Set
    End Property

    Public Property SaveOnSourceCheck As Boolean
        Get
            Return _saveOnSourceCheck
        End Get
        Set(value As Boolean)
            _saveOnSourceCheck = value
        End Set
    End Property


    Public Property PivotModus As Boolean
        Get
            Return _pivotModus
        End Get
        Set(value As Boolean)
            _pivotModus = value
        End Set
    End Property

    Private Sub RadDesktopAlert1_Opened(sender As Object, args As System.EventArgs) Handles RadDesktopAlert1.Opened
    End Sub

    ''' <summary>
    ''' CvO_StartAddinFinish runs once the pane's Load event fires, after the constructor has
    ''' already set up the chart and menus.
    ''' </summary>
    Private Sub ChartPane_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            CvO_StartAddinFinish()

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
#Region "Context menu targets"

    ' Click targets of the chart, axis and legend menus built by CvO_ShowPopUp (CvO.Handler.vb).
    ' The chart menu's other entries run the radMenuItemN handlers above under their menu names.

    Public Sub Button20_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Saves the current chart as a chart file with its data, the same path as the "CvO_File"
        ' key elsewhere.
        CvO_SaveFile("CvO_File")
    End Sub

    ''' <summary>
    ''' Runs an axis function of module CvO on the axis the axis menu was opened for: both callers
    ''' of CvO_ShowPopUp("Axen") pass the entry selected in PropertyPane.ListBox2, which
    ''' CvO_GetActiveAxis2 reads back. Some of those functions match the axis by their Axis
    ''' argument and some by Title, so the axis name is passed as both.
    ''' </summary>
    Public Sub CvO_AxisJob(ByVal Job As Func(Of Object, String, Boolean))
        Try
            Dim AxisName As String = CvO_GetActiveAxis2()
            ' With no axis selected the job is skipped and the chart is not refreshed.
            If AxisName IsNot Nothing Then
                Job(AxisName, AxisName)
                ' The Boolean returned by the job is ignored; the chart is refreshed after every
                ' job that ran, even one that returned False.
                TChart1.Refresh()
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Public Sub schbildeinstellungen(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Shows the properties of the axis selected in the property pane; it does not go through
        ' CvO_AxisJob.
        CvO_ShowAxisSelectedPropertys()
    End Sub

    Public Sub vertikaleAchsenEinstellungen(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Adds a new vertical axis; the next handler adds a horizontal one, both through
        ' CvO_AddNewAxis.
        CvO_AddNewAxis("Vertikal")
    End Sub

    Public Sub horizontaleAchsenEinstellungen(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_AddNewAxis("Horizontal")
    End Sub

    ' Axis menu "Löschen": only custom axes (index above 5) can be deleted.
    Public Sub IfChart_Then_ResizeChart(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The arguments a and t are not used; CvO_DeleteAxis gets the axis from CvO_GetActiveAxis
        ' instead of the name passed in.
        CvO_AxisJob(Function(a, t) CvO_DeleteAxis(CvO_GetActiveAxis()))
    End Sub

    ' Axis menu "Sichtbar": shows or hides the axis.
    Public Sub Show_Axis(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_AxisJob(Function(a, t)
                        For i As Integer = 0 To TChart1.Axes.Count - 1
                            ' Every axis whose TitleOrName equals the name is toggled, so two axes
                            ' sharing a title are both shown or hidden together.
                            If TChart1.Axes(i).TitleOrName = t Then TChart1.Axes(i).Visible = Not TChart1.Axes(i).Visible
                        Next
                        Return True
                    End Function)
    End Sub

    ' Axis menu "Position": start (Ende False) or end of the axis in percent of the chart.
    Public Sub CvO_AxisPosition(ByVal Ende As Boolean)
        CvO_AxisJob(Function(a, t)
                        ' Cancel returns "", which IsNumeric rejects, so the axis stays as it was.
                        Dim Wert As String = InputBox(If(Ende, "Ende", "Anfang") & " der Achse in % (0 - 100):", "Chartvizer: " & t)
                        If Not IsNumeric(Wert) Then Return False
                        For i As Integer = 0 To TChart1.Axes.Count - 1
                            If TChart1.Axes(i).TitleOrName = t Then
                                ' Any numeric text is assigned as typed; IsNumeric and CDbl follow
                                ' the current culture, so on de-DE "12,5" puts the start or end at
                                ' 12.5 %.
                                If Ende Then TChart1.Axes(i).EndPosition = CDbl(Wert) Else TChart1.Axes(i).StartPosition = CDbl(Wert)
                            End If
                        Next
                        Return True
                    End Function)
    End Sub

    ' Axis menu "Titel > Bezeichnung": asks for the axis title. Cancel keeps the old one.
    Public Sub Change_AxisTitle(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_AxisJob(Function(a, t)
                        Dim Titel As String = InputBox("Geben Sie den Titel an:", "Chartvizer: " & t, t)
                        ' AndAlso stops at an empty title, so CvO_ChangeAxisTitle is not called;
                        ' OK with the proposed text passes the same title through it unchanged.
                        Return Titel <> "" AndAlso CvO_ChangeAxisTitle(a, Titel)
                    End Function)
    End Sub

    ''' <summary>
    ''' Each handler from here to Toolbar_Format_ON hands one CvO routine to CvO_AxisJob; the
    ''' routine receives the selected axis name both as its Object and its String argument and must
    ''' return a Boolean.
    ''' </summary>
    Public Sub Change_WorksheetCell(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_AxisJob(AddressOf CvO_SetAxisLabelAlternate)
    End Sub

    Public Sub change_ifchartr(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_AxisJob(AddressOf CvO_SetAxisLabelExponentiell)
    End Sub

    Public Sub Label_Differ2_ON(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_AxisJob(AddressOf CvO_SetAxisLabelAlignment)
    End Sub

    Public Sub Draw_Axis_Xvalue(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_AxisJob(AddressOf CvO_LogAxis)
    End Sub

    Public Sub Change_Direction(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_AxisJob(AddressOf CvO_InvertAxis)
    End Sub

    ' Axis menu "Skala > Automatisch": a key other than Maximum, Minimum or Custom toggles Automatic.
    Public Sub ChartAreaChange(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_AxisJob(Function(a, t) CvO_ChangeAxisScale("Automatic", a, t))
    End Sub

    Public Sub Switch_Max_ScaleOn(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Same routine as ChartAreaChange with the "Maximum" key; the next handler passes
        ' "Minimum".
        CvO_AxisJob(Function(a, t) CvO_ChangeAxisScale("Maximum", a, t))
    End Sub

    Public Sub Switch_Min_ScaleOn(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_AxisJob(Function(a, t) CvO_ChangeAxisScale("Minimum", a, t))
    End Sub

    Public Sub Change_Max_Scale_Offset(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_AxisJob(AddressOf CvO_SetAxisMaxOffSet)
    End Sub

    Public Sub Change_Max_Scale_Round(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_AxisJob(AddressOf CvO_SetAxisMaxRound)
    End Sub

    Public Sub Change_Min_Scale_Offset(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_AxisJob(AddressOf CvO_SetAxisMinOffSet)
    End Sub

    Public Sub Change_Min_Scale_Round(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_AxisJob(AddressOf CvO_SetAxisMinRound)
    End Sub

    Public Sub Draw_Axis_Breaks(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_AxisJob(AddressOf Cvo_BreakAxis)
    End Sub

    Public Sub Toolbar_Format_ON(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_AxisJob(AddressOf CvO_ScrollAxis)
    End Sub

    ' Legend menu: these act on the legend selected in PropertyPane.ListBox31 (TChart1_ClickLegend
    ' selects the chart's standard legend before the menu opens).
    Public Sub Show_Legends(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Shows or hides the legend selected in ListBox31, which is the standard legend after a
        ' right click on it.
        CvO_Series_Legende_Visible()
    End Sub

    Public Sub Legend_To_Left(ByVal sender As Object, ByVal e As System.EventArgs)
        ' This handler and the next three pass "Left", "Right", "Bottom" or "Top" to
        ' CvO_Series_Legend_Position for the selected legend.
        CvO_Series_Legend_Position("Left")
    End Sub

    Public Sub Legend_To_Right(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_Series_Legend_Position("Right")
    End Sub

    Public Sub Legend_To_Bottom(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_Series_Legend_Position("Bottom")
    End Sub

    Public Sub Legend_To_Top(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_Series_Legend_Position("Top")
    End Sub

    ' Legend menu "Extra Legende": an extra legend for the series selected in the Workplace list.
    Public Sub extendedLegend(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The extra legend is built by CvO_Series_Legend_AddExtra from the Workplace selection,
        ' not from the legend that was clicked.
        CvO_Series_Legend_AddExtra()
    End Sub

    ' Legend menu "Beschriftung > Titel": the legend lists the series titles.
    Public Sub UseTitles(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The "Titel" key makes CvO_Series_Legend_Typ label the legend with the series titles.
        CvO_Series_Legend_Typ("Titel")
    End Sub

#End Region
End Class
