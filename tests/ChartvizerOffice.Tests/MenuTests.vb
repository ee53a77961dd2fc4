Imports System.Globalization
Imports System.Threading
Imports System.Windows.Forms
Imports Steema.TeeChart
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports ChartvizerOffice

''' <summary>The right-click menus that CvO_ShowPopUp builds and what their items do.</summary>
Public Class MenuTests
    ''' <summary>
    ''' One shared German culture is set as both culture and UI culture before each test.
    ''' </summary>
    Private Shared ReadOnly De As New CultureInfo("de-DE")

    ''' <summary>
    ''' Captions are followed level by level; First throws when a caption is missing, so a renamed
    ''' item stops the test.
    ''' </summary>
    Private Shared Function Item(items As List(Of RadItem), ParamArray path() As String) As RadMenuItem
        Dim found As RadMenuItem = Nothing
        For Each caption In path
            found = items.OfType(Of RadMenuItem)().First(Function(i) i.Text = caption)
            items = found.Items
        Next
        Return found
    End Function

    Private Shared Sub RightClick(pane As Object, handler As String, sender As Object)
        ' The handler is found by name, public or not, and called with a right-button click at
        ' (10, 10).
        pane.GetType().GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).
            Invoke(pane, New Object() {sender, New MouseEventArgs(MouseButtons.Right, 1, 10, 10, 0)})
    End Sub

    <SetUp>
    Public Sub German()
        Thread.CurrentThread.CurrentCulture = De
        Thread.CurrentThread.CurrentUICulture = De
    End Sub

    <TearDown>
    Public Sub Invariant()
        ' Both cultures go to the invariant culture, not to those held before the test.
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        Thread.CurrentThread.CurrentUICulture = CultureInfo.InvariantCulture
    End Sub

    <Test>
    Public Sub ChartMenuSwitches3DAndDataTable()
        Dim pane = AddinHost.TwoSeries()
        Dim view3D = pane.TChart1.Aspect.View3D
        ' The menu is rebuilt before each click, because each pick works on a freshly built
        ' RadMainContext.
        CvO.CvO_ShowPopUp("ChartAllgemein", Nothing)
        Item(pane.RadMainContext.Items, ChartvizerOffice.My.Resources.CvO_Strings.ContextView, "3D").PerformClick()
        ' The 3D item toggles the view; the start value is restored at the end.
        Assert.That(pane.TChart1.Aspect.View3D, [Is].Not.EqualTo(view3D))

        Dim tools = pane.TChart1.Tools.Count
        CvO.CvO_ShowPopUp("ChartAllgemein", Nothing)
        Item(pane.RadMainContext.Items, ChartvizerOffice.My.Resources.CvO_Strings.ContextData, ChartvizerOffice.My.Resources.CvO_Strings.ContextViewGrid).PerformClick()
        Assert.That(pane.TChart1.Tools.OfType(Of Tools.DataTableTool)().Count(), [Is].EqualTo(1), "data table added")
        CvO.CvO_ShowPopUp("ChartAllgemein", Nothing)
        Item(pane.RadMainContext.Items, ChartvizerOffice.My.Resources.CvO_Strings.ContextData, ChartvizerOffice.My.Resources.CvO_Strings.ContextViewGrid).PerformClick()
        Assert.That(pane.TChart1.Tools.Count, [Is].EqualTo(tools), "a second click removes it again")
        pane.TChart1.Aspect.View3D = view3D
    End Sub

    <Test>
    Public Sub LegendMenuSetsPositionAndStyle()
        Dim pane = AddinHost.TwoSeries()
        ' Invoking the legend's click handler builds the legend menu as a right click would.
        RightClick(pane, "TChart1_ClickLegend", pane.TChart1)
        Item(pane.RadMainContext.Items, ChartvizerOffice.My.Resources.CvO_Strings.ContextAllgemein, "Position", ChartvizerOffice.My.Resources.CvO_Strings.ContextLeftAxis).PerformClick()
        Assert.That(pane.TChart1.Legend.Alignment, [Is].EqualTo(LegendAlignments.Left))

        RightClick(pane, "TChart1_ClickLegend", pane.TChart1)
        Item(pane.RadMainContext.Items, ChartvizerOffice.My.Resources.CvO_Strings.ContextTyps, ChartvizerOffice.My.Resources.CvO_Strings.ContextValues).PerformClick()
        Assert.That(pane.TChart1.Legend.LegendStyle, [Is].EqualTo(LegendStyles.Values))
        ' The alignment is set back to Bottom for later tests.
        pane.TChart1.Legend.Alignment = LegendAlignments.Bottom
    End Sub

    <Test>
    Public Sub ExtraLegendEntryActsOnItsOwnTool()
        Dim pane = AddinHost.TwoSeries()
        Dim work = CType(AddinHost.Module1.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
        Dim props = CType(AddinHost.Module1.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
        ' The chart's own tools come before the extra legends in the Tools list.
        Assert.That(pane.TChart1.Tools(0), [Is].Not.InstanceOf(Of Tools.ExtraLegend), "the chart's own tools come first")
        For i = 0 To 1
            work.ChartListBox1.SelectedIndex = i
            ' One extra legend is added for each selected series.
            CvO.CvO_Series_Legend_AddExtra()
        Next
        work.ChartListBox1.SelectedIndex = -1
        CvO.CvO_Series_Legend_AddExtra()
        Dim legends = pane.TChart1.Tools.OfType(Of Tools.ExtraLegend)().ToList()
        Assert.That(legends.Count, [Is].EqualTo(2), "no legend without a selected series")
        ' ListBox31 lists one entry before the legends, so entry 2 is legends(1) and entry 1 is
        ' legends(0).
        props.ListBox31.SelectedIndex = 2
        CvO.CvO_ShowLegendSelectedPropertys()
        Assert.That(props.PropGrid1.SelectedObject, [Is].SameAs(legends(1)), "Details finds the listed legend")
        ' This acts on the legend picked above, switching it off.
        CvO.CvO_Series_Legende_Visible()
        Assert.That({legends(0).Active, legends(1).Active}, [Is].EqualTo({True, False}))
        props.ListBox31.SelectedIndex = 1
        CvO.CvO_Series_Legend_Delete()
        Assert.That(pane.TChart1.Tools.OfType(Of Tools.ExtraLegend)(), [Is].EqualTo({legends(1)}))
        pane.TChart1.Tools.Remove(legends(1))
    End Sub

    <Test>
    Public Sub SeriesListMenuDeletesTheSelectedSeries()
        Dim pane = AddinHost.TwoSeries()
        Dim work = CType(AddinHost.Module1.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
        work.ChartListBox1.SelectedIndex = 1
        CvO.CvO_ShowPopUp("Series_List", work.ChartListBox1)
        ' Delete is the last item of the series-list menu.
        Dim delete = work.RadMainContext.Items.OfType(Of RadMenuItem)().Last()
        delete.PerformClick()
        Assert.That(pane.TChart1.Series.Count, [Is].EqualTo(1))
        ' Deleting index 1 leaves the first series, titled "Reihe 1".
        Assert.That(pane.TChart1.Series(0).Title, [Is].EqualTo("Reihe 1"))
    End Sub

    <Test>
    Public Sub RibbonViewAndToolButtons()
        Dim pane = AddinHost.TwoSeries()
        Dim m = AddinHost.Module1
        ' Dock starts at None so that the change to Fill is seen.
        pane.TChart1.Dock = DockStyle.None
        m.AdxRibbonButton110.PerformClick()
        Assert.That(pane.TChart1.Dock, [Is].EqualTo(DockStyle.Fill), "fills the pane")
        m.AdxRibbonButton111.PerformClick()
        Assert.That(pane.TChart1.Dock, [Is].EqualTo(DockStyle.Left), "square")
        ' The square view keeps width and height equal.
        Assert.That(pane.TChart1.Width, [Is].EqualTo(pane.TChart1.Height))

        m.AdxRibbonButton114.PerformClick()
        ' Transposing 2 series of 3 points gives 3 series of 2; the second click transposes back.
        Assert.That(pane.TChart1.Series.Count, [Is].EqualTo(3), "2 series of 3 points transposed")
        m.AdxRibbonButton114.PerformClick()
        m.AdxRibbonButton113.PerformClick()
        Assert.That(pane.TChart1.Tools.OfType(Of Tools.Magnify)().Count(), [Is].EqualTo(1), "magnify on")
        m.AdxRibbonButton113.PerformClick()
        Assert.That(pane.TChart1.Tools.OfType(Of Tools.Magnify)().Count(), [Is].EqualTo(0), "magnify off again")
        m.AdxRibbonButton80.PerformClick()
        Assert.That(pane.TChart1.Tools.OfType(Of Tools.Selector)().Count(), [Is].GreaterThanOrEqualTo(1), "selector")
        ' Dock is set back to Fill for later tests.
        pane.TChart1.Dock = DockStyle.Fill
    End Sub
End Class
