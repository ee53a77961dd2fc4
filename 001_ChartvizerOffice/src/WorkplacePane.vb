' Shows the series of the chart pane's TChart in ChartListBox1 and an OutBar of tool items, and
' links both to the other task panes through AddinModule.CurrentInstance. Before the pane is
' shown, the list is bound to the chart. After it is shown, CvO_ToolMode decides whether the lower
' split panel is open. List events keep SelectedIndex in step with the selection, repaint the
' chart, open or close the in-place rename editor, show the right-click menu, and recount legends
' when the property pane is on group 3. The series menu targets at the end check for a selected
' series, then either call shared CvO_ routines or click the matching ribbon button, so the menu
' and the ribbon run the same code. TableLayoutPanel1 is laid over the OutBar's item area and
' moved again whenever the splitter moves.
Imports Steema.TeeChart.Styles
Imports ChartvizerOffice.CvO
Public Class WorkplacePane
    ''' <summary>
    ''' Backing field of SelectedIndex. It is written on every SelectedIndexChanged of the list.
    ''' </summary>
    Dim m_SelectedIndex As Integer
    ''' <summary>
    ''' Backing field of CvO_Selected_Series_Index. It is kept apart from m_SelectedIndex and is
    ''' never updated from the list.
    ''' </summary>
    Dim m_CvO_Selected_Series_Index As Integer
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Copy of ChartListBox1.SelectedIndex, so other code can read the selected series without the
    ''' list. It is negative when nothing is selected, which is the case CvO_SeriesSelected tests
    ''' for.
    ''' </summary>
    Public Property SelectedIndex() As Integer
        Get
            Return m_SelectedIndex
        End Get
        Set(ByVal value As Integer)
            m_SelectedIndex = value
        End Set
    End Property
    Private Sub ChartListBox1_ChangeActive(ByVal sender As Object, ByVal e As Steema.TeeChart.NotifySeriesEventArgs) Handles ChartListBox1.ChangeActive
        Try
            ' If the pane instance is not a ChartPane, TryCast gives Nothing and .TChart1 throws.
            ' That exception is caught and logged below, and the chart is not repainted.
            TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane).TChart1.Refresh()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub ChartListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChartListBox1.Click
        Try
            ' A single click closes the rename editor, so an open edit does not stay on screen
            ' while the selection moves.
            ChartListBox1.HideEditor()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub ChartListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChartListBox1.DoubleClick
        Try
            ChartListBox1.ShowEditor()
            Dim ch As PropertyPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
            ' VB's And does not short-circuit, so ch.Active is read even when the group test would
            ' fail. A missing property pane therefore throws and is logged instead of being
            ' skipped.
            If ch.Active And ch.OutBar1.Group = 3 Then
                Call CvO_Count_Legendes()
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub WorkplacePane_ADXAfterTaskPaneShow(ByVal sender As Object, ByVal e As AddinExpress.XL.ADXAfterTaskPaneShowEventArgs) Handles Me.ADXAfterTaskPaneShow
        Try
            If CvO_ToolMode = "Tool_Digitizer" Then
                SplitContainer1.Panel2Collapsed = False
                ' Height / 2 is a Double assigned to an Integer, so it rounds to even. A height of
                ' 600 gives 300, 601 gives 300 (from 300.5), and 603 gives 302 (from 301.5). The
                ' same holds for the two branches below.
                SplitContainer1.SplitterDistance = SplitContainer1.Height / 2
                SplitContainer1.Refresh()
            ElseIf CvO_ToolMode = "Funktionen" Then
                SplitContainer1.Panel2Collapsed = False
                SplitContainer1.SplitterDistance = SplitContainer1.Height / 2
                SplitContainer1.Refresh()
            ElseIf CvO_ToolMode = "Start" Then
                SplitContainer1.Panel2Collapsed = False
                SplitContainer1.SplitterDistance = SplitContainer1.Height / 2
                SplitContainer1.Refresh()
            ElseIf CvO_ToolMode = "" Then
                SplitContainer1.Panel2Collapsed = True
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub WorkplacePane_ADXBeforeTaskPaneShow(ByVal sender As Object, ByVal e As AddinExpress.XL.ADXBeforeTaskPaneShowEventArgs) Handles Me.ADXBeforeTaskPaneShow
        Try
            AddinModule.CurrentInstance.AdxRibbonTab1.Activate()
            Dim Ch As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            ' The list is rebound on every show, so it follows the current ChartPane instance. If
            ' that pane does not exist, the exception is logged and the list keeps its previous
            ' chart.
            ChartListBox1.Chart = Ch.TChart1
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub ChartListBox1_EditSeries(ByVal sender As Steema.TeeChart.ChartListBox, ByVal s As Steema.TeeChart.Styles.Series) Handles ChartListBox1.EditSeries
        Try
            Dim p As PropertyPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
            ' This is the same legend recount as after a double-click, run when the list raises
            ' EditSeries. It has the same non-short-circuit And.
            If p.Active And p.OutBar1.Group = 3 Then
                Call CvO_Count_Legendes()
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub ChartListBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChartListBox1.MouseDown
        Try
            ' Only the right button acts here. Left clicks are left to the Click and DoubleClick
            ' handlers.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ChartListBox1.HideEditor()
                ' The menu acts on the selected series, so the one under the mouse is selected.
                If ChartListBox1.IndexFromPoint(e.Location) >= 0 Then ChartListBox1.SelectedIndex = ChartListBox1.IndexFromPoint(e.Location)
                ' When the click falls on no row, IndexFromPoint returns -1. The previous
                ' selection, which may itself be -1, is then passed to the menu.
                CvO_ShowPopUp("Series_List", ChartListBox1.SelectedIndex, 0, 0)
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub OutBar1_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles OutBar1.ControlAdded
        Try
            ' Setting Visible to True below makes this run at most once while the panel stays
            ' visible. Later added controls do not move it again.
            If CvO_ToolMode = "Funktionen" And TableLayoutPanel1.Visible = False Then
                With OutBar1
                    ' ItemClientRect is relative to the OutBar, so the OutBar's Left and Top
                    ' convert it to the parent's coordinates. Example: an OutBar at (10, 40) with
                    ' an item rectangle at (0, 24), 200x300, puts the panel at (10, 64) with size
                    ' 200x300.
                    Dim pok As New Point(.Left + .ItemClientRect.X, .Top + .ItemClientRect.Y)
                    TableLayoutPanel1.Location = pok
                    TableLayoutPanel1.Size = New Size(.ItemClientRect.Width, .ItemClientRect.Height)
                    TableLayoutPanel1.Visible = True
                    TableLayoutPanel1.BringToFront()
                End With
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub OutBar1_ItemClick(ByVal sender As Object, ByVal e As sevSoft.OutBar.ItemClickEventArgs) Handles OutBar1.ItemClick
        Try
            Select Case e.Key
                Case "Digi_AchsenSelect"
                    CvO_SetAxisSelected("Bottom")
                Case "Digi_Achsen"
                    ' The bottom axis is selected first, so axis definition starts from it.
                    CvO_SetAxisSelected("Bottom")
                    CvO_Digitizer_DefineAchsen()
                Case "Digi_Graphen"
                    ' Resetting the counter to 0 starts digitizing again from the beginning.
                    ' Digi_DigiWork below continues with the current count.
                    CvO_DigiCounter = 0
                    CvO_Digitizer_DigiWork()
                Case "Digi_DigiWork"
                    CvO_Digitizer_DigiWork()
                Case "Digi_Finish"
                    CvO_Digitizer_EndWork()
                Case "Collection_Base"

                Case "Collection_Add"

                Case "Collection_Position"

                Case "Collection_Edit"

            End Select
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub SplitContainer1_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        Try
            ' Uses the same offsets as in OutBar1_ControlAdded. Only the position and size change;
            ' the panel's visibility and z-order are left as they are.
            If OutBar1.Visible Then
                With OutBar1
                    Dim pok As New Point(.Left + .ItemClientRect.X, .Top + .ItemClientRect.Y)
                    TableLayoutPanel1.Location = pok
                    TableLayoutPanel1.Size = New Size(.ItemClientRect.Width, .ItemClientRect.Height)
                End With
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub ChartListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChartListBox1.SelectedIndexChanged
        Try
            ' SelectedIndex is updated before CvO_ShowSeriesSelected runs, so that routine can
            ' already read the new index.
            Me.SelectedIndex = ChartListBox1.SelectedIndex
            ' e.ToString on a plain EventArgs returns its type name, not any data from the event.
            Call CvO_ShowSeriesSelected(sender, e.ToString)
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Public Property CvO_Selected_Series_Index() As Integer
        Get
            Return m_CvO_Selected_Series_Index
        End Get
        Set(ByVal value As Integer)
            m_CvO_Selected_Series_Index = value
        End Set
    End Property
    Private Sub radMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub radMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            MsgBox("*****")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
#Region "Series menu targets"

    ' Click targets of the series menu built by CvO_ShowPopUp("Series_List") (CvO.Handler.vb).
    ' They act on the series selected in ChartListBox1, like the ribbon's series buttons.

    Private ReadOnly Property CvO_Chart() As Steema.TeeChart.TChart
        Get
            ' The chart is looked up again on each access, so it follows the current pane
            ' instance. A missing pane throws to the caller.
            Return TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane).TChart1
        End Get
    End Property

    ' True when a series is selected; otherwise tells the user why nothing happens.
    Private Function CvO_SeriesSelected() As Boolean
        ' The empty list is tested first, so with no series the user gets "NoSeries" and not
        ' "NoSeriesSelected". Both info branches fall through to return False.
        If ChartListBox1.Items.Count = 0 Then
            CvO_ShowInfoBoxen("NoSeries")
        ElseIf ChartListBox1.SelectedIndex < 0 Then
            CvO_ShowInfoBoxen("NoSeriesSelected")
        Else
            Return True
        End If
        Return False
    End Function

    ' "Bezeichnung": rename the series in place.
    Public Sub Button65_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If CvO_SeriesSelected() Then ChartListBox1.ShowEditor()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    ' "Details": the series in the property pane's grid.
    Public Sub Button111_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If Not CvO_SeriesSelected() Then Exit Sub
            Dim pp As PropertyPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
            ' A hidden property pane is restored before it is filled, so the grid is visible.
            If pp.RegionState = AddinExpress.XL.ADXRegionState.Hidden Then pp.RegionState = AddinExpress.XL.ADXRegionState.Normal
            ' The grid receives the series object itself, so edits made in the grid apply directly
            ' to the chart's series.
            pp.PropGrid1.SelectedObject = CvO_Chart.Series(ChartListBox1.SelectedIndex)
            ' The series title is looked up again through CvO_Chart here. Renaming the series
            ' later does not update this caption.
            pp.OutBar1.GroupItems(0).Text = "Einstellungen: " & CvO_Chart.Series(ChartListBox1.SelectedIndex).Title
            CvO_Show_PropertysDetail()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    ' "Datenquelle > Anzeigen": opens the source workbook and selects the series' range, then
    ' names the source.
    Public Sub Button107_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Takes argument 0, the same value Button108 uses before its update.
        CvO_Check_SeriesSource(0)
    End Sub

    Public Sub Button105_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_Series_DataSources()
    End Sub

    ' "Datenquelle > Aktualisieren": reads the series' values again from its source range.
    Public Sub Button108_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The source check runs before the update, in this order, so the update works on the
        ' source just checked.
        CvO_Check_SeriesSource(0)
        CvO_SeriesDataSourceUpdate()
    End Sub

    ' "Datenquelle > Extrahieren": the series' data to a new sheet.
    Public Sub Button110_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Passes 1 to CvO_GetChartData. The other data-source buttons pass 0 to
        ' CvO_Check_SeriesSource.
        CvO_GetChartData(1)
    End Sub

    ' "Graphentyp" and its entries: the type galleries, as the ribbon buttons open them.
    Public Sub Button39_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' PerformClick raises the ribbon button's own click handler, so the menu and the ribbon
        ' share one code path. Button41 triggers the same ribbon button.
        AddinModule.CurrentInstance.AdxRibbonButton2.PerformClick()
    End Sub

    Public Sub Button41_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AddinModule.CurrentInstance.AdxRibbonButton2.PerformClick()
    End Sub

    Public Sub Button43_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AddinModule.CurrentInstance.AdxRibbonButton4.PerformClick()
    End Sub

    Public Sub Button44_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AddinModule.CurrentInstance.AdxRibbonButton5.PerformClick()
    End Sub

    Public Sub Button45_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AddinModule.CurrentInstance.AdxRibbonButton6.PerformClick()
    End Sub

    Public Sub Button46_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AddinModule.CurrentInstance.AdxRibbonButton89.PerformClick()
    End Sub

    Public Sub Button49_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AddinModule.CurrentInstance.AdxRibbonButton90.PerformClick()
    End Sub

    Public Sub Button97_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AddinModule.CurrentInstance.AdxRibbonButton91.PerformClick()
    End Sub

    ' "Aktive Achse": vertical left, right, both, custom; horizontal bottom, top, custom; each as
    ' its ribbon button does it.
    Public Sub Button57_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AddinModule.CurrentInstance.AdxRibbonButton7.PerformClick()
    End Sub

    Public Sub Button58_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AddinModule.CurrentInstance.AdxRibbonButton85.PerformClick()
    End Sub

    Public Sub Button56_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AddinModule.CurrentInstance.AdxRibbonButton94.PerformClick()
    End Sub

    Public Sub Button53_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Custom axes skip the ribbon and call CvO_AssignCustomAxis directly. The string chooses
        ' the direction; Button68 passes "horizontal".
        CvO_AssignCustomAxis("vertical")
    End Sub

    Public Sub Button60_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AddinModule.CurrentInstance.AdxRibbonButton95.PerformClick()
    End Sub

    Public Sub Button59_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AddinModule.CurrentInstance.AdxRibbonButton96.PerformClick()
    End Sub

    Public Sub Button68_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_AssignCustomAxis("horizontal")
    End Sub

    ' "Funktionen > Standard" (ribbon 129-133) and "Analyse" (ribbon 141-162).
    Public Sub Button69_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The "Standard" functions go through CvO_ApplySeriesFunction. The "Analyse" functions
        ' from Button85 onward use CvO_ApplyComplexSeriesFunction. In both cases the key string
        ' selects the function.
        CvO_ApplySeriesFunction("SeriesPointCount")
    End Sub

    Public Sub Button70_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_ApplySeriesFunction("SeriesPointAverage")
    End Sub

    Public Sub Button72_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_ApplySeriesFunction("SeriesPointMax")
    End Sub

    Public Sub Button71_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_ApplySeriesFunction("SeriesPointMin")
    End Sub

    Public Sub Button77_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_ApplySeriesFunction("SeriesPointMedian")
    End Sub

    Public Sub Button80_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_ApplySeriesFunction("SeriesPointExpAverage")
    End Sub

    Public Sub Button85_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_ApplyComplexSeriesFunction("SeriesPointCorrelation")
    End Sub

    Public Sub Button81_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_ApplyComplexSeriesFunction("SeriesPointCumulation")
    End Sub

    Public Sub Button78_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_ApplyComplexSeriesFunction("SeriesPointTrend")
    End Sub

    Public Sub Button79_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_ApplyComplexSeriesFunction("SeriesPointExpTrend")
    End Sub

    Public Sub Button86_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_ApplyComplexSeriesFunction("SeriesPointStdDeviation")
    End Sub

    Public Sub Button84_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_ApplyComplexSeriesFunction("SeriesPointVarianz")
    End Sub

    Public Sub Button67_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_ApplyComplexSeriesFunction("SeriesPointCrossPoint")
    End Sub

    Public Sub Button93_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_ApplyComplexSeriesFunction("SeriesPointDownsample")
    End Sub

    Public Sub Button159_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_ApplyComplexSeriesFunction("SeriesPointGlaetten")
    End Sub

    Public Sub Button82_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_ApplyComplexSeriesFunction("SeriesPointHistogramm")
    End Sub

    ' "Legende > In Legende anzeigen" (ribbon CheckBox16) and "Extra Legende" (ribbon 189).
    Public Sub Button47_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CvO_ShowSeriesInLegend()
    End Sub

    Public Sub extendedLegend(ByVal sender As Object, ByVal e As System.EventArgs)
        ' This handler's name does not follow the ButtonNN_Click pattern, but it is a click target
        ' like the others.
        CvO_Series_Legend_AddExtra()
    End Sub

    ' "Löschen": removes the selected series.
    Public Sub Button215_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' There is no Try block here, so an error from the deletion reaches whatever raised the
        ' click. The index is read from the list at the time of the click.
        If CvO_SeriesSelected() Then CvO_DeleteSeries(ChartListBox1.SelectedIndex)
    End Sub

#End Region
End Class
