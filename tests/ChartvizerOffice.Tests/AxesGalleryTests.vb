Imports System.Reflection
Imports System.Windows.Forms
Imports Steema.TeeChart
Imports Steema.TeeChart.Styles
Imports ChartvizerOffice

''' <summary>Series-type galleries, axes, property pane and chart editor, each kept through a .cvo save and load.</summary>
Public Class AxesGalleryTests
    ''' <summary>
    ''' Each test builds a chart through the add-in's own ribbon buttons, galleries and panes, then
    ''' writes it to a .cvo file and reads it back. The restored chart is checked against the
    ''' changes. All tests share the one add-in instance that AddinHost starts, so each test
    ''' rebuilds its chart and undoes the axis, tool, header and legend changes it makes. Dialogs
    ''' are answered through AddinHost.Answering, whose queued texts are used in the order the
    ''' add-in asks. Message boxes get AddinHost.Answer.
    ''' </summary>
    Private Shared ReadOnly Property TChart As TChart
        Get
            Return AddinHost.Chart.TChart1
        End Get
    End Property
    Private Shared ReadOnly Property Workplace As WorkplacePane
        Get
            Return CType(AddinHost.Module1.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
        End Get
    End Property
    Private Shared ReadOnly Property Props As PropertyPane
        Get
            Return CType(AddinHost.Module1.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
        End Get
    End Property

    ' A new chart with three line series of positive values, bound to the workplace list.
    Private Shared Sub ChartWithSeries()
        ' SaveAndLoad relies on this call leaving no series. Every test therefore starts from an
        ' empty chart, not from whatever an earlier test left.
        CvO.CvO_NewChart()
        For s = 0 To 2
            Dim l As New Line(TChart.Chart) With {.Title = "Reihe" & s}
            For i = 0 To 4
                ' Series s at point i gets y = 10·(s+1)+i. Series 2 thus runs 30 to 34, which is
                ' the 34 the gallery test expects after its type change.
                l.Add(i + 1, 10 * (s + 1) + i)
            Next
        Next
        ' The tests choose the series that a gallery click or ribbon button acts on by this list's
        ' SelectedIndex; -1 means none is selected.
        Workplace.ChartListBox1.Chart = TChart
    End Sub

    ' Saves the chart through ChartPane's own save and loads it back through its open.
    Private Shared Sub SaveAndLoad(Optional between As Action = Nothing)
        ' A fresh GUID in the name keeps runs apart. The file is deleted once it has been read
        ' back.
        Dim f = Path.Combine(Path.GetTempPath(), "haxes_" & Guid.NewGuid().ToString("N") & ".cvo")
        AddinHost.Chart.SaveFileDialog1.FileName = f
        AddinHost.Chart.CvO_EncrypteFile(f, "Datei")
        Assert.That(File.Exists(f), "chart file written")
        ' Clearing the chart between save and load means any value found afterwards came from the
        ' file.
        CvO.CvO_NewChart()
        Assert.That(TChart.Series.Count, [Is].EqualTo(0))
        ' The callback undoes state that a new chart keeps, such as axes, tools and header text,
        ' so the asserts cannot pass on leftovers.
        If between IsNot Nothing Then between()
        AddinHost.Chart.OpenFileDialog1.FileName = f
        AddinHost.Chart.Cvo_DecrypteFile(f, "Datei")
        File.Delete(f)
    End Sub

    ' A mouse click on a gallery preview; a double click follows its click as on screen.
    Private Shared Sub Click(c As Control, Optional doubleClick As Boolean = False)
        ' OnMouseClick and OnDoubleClick are protected members of Control, so they are reached
        ' through reflection with NonPublic and Instance flags.
        Dim m = Function(n As String) GetType(Control).GetMethod(n, BindingFlags.NonPublic Or BindingFlags.Instance)
        ' Left button, one click, at point (2,2), no wheel movement.
        m("OnMouseClick").Invoke(c, {New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)})
        If doubleClick Then m("OnDoubleClick").Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Function Gallery(panel As Panel) As GalleryPanel
        Return panel.Controls.OfType(Of GalleryPanel).First()
    End Function

    <Test>
    Public Sub GalleryPreviewChangesSelectedSeriesType()
        ChartWithSeries()
        Dim graphen = CType(AddinHost.Module1.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
        Dim unused = graphen.OutBar1.Handle ' on screen, so that setting a group raises GroupClick
        graphen.ShowPane() ' the host shows the pane
        Assert.That(graphen.OutBar1.GroupItems(1).Visible, "showing the pane keeps the galleries of a chart with series")

        AddinHost.Module1.AdxRibbonButton2.PerformClick()
        Assert.That(graphen.Panel1.Visible, "ribbon 2 opens the lines gallery")
        Dim lines = Gallery(graphen.Panel1)
        Workplace.ChartListBox1.SelectedIndex = 1
        Click(lines.Charts(2))
        Assert.That(TChart.Series(1), [Is].InstanceOf(Of FastLine), "the clicked preview's type")
        Workplace.ChartListBox1.SelectedIndex = 0
        Click(lines.Charts(5))
        Assert.That(TChart.Series(0), [Is].InstanceOf(Of Bezier), "the first series can be changed too")
        ' The same preview gets a click and then a double click, as a real double click delivers
        ' them.
        Click(lines.Charts(5), True)
        Assert.That(TChart.Series(0).Marks.Visible, "double click applies the sub-style")

        AddinHost.Module1.AdxRibbonButton5.PerformClick()
        Assert.That(graphen.Panel5.Visible, "ribbon 5 opens the bar gallery")
        Workplace.ChartListBox1.SelectedIndex = 2
        Click(Gallery(graphen.Panel5).Charts(0))
        Assert.That(TChart.Series(2), [Is].InstanceOf(Of Bar), "bar previews change the type")

        SaveAndLoad()
        ' The order Bezier, FastLine, Bar shows that each series kept its own type through the
        ' file.
        Assert.That(TChart.Series.Cast(Of Series).Select(Function(s) s.GetType()), [Is].EqualTo({GetType(Bezier), GetType(FastLine), GetType(Bar)}))
        Assert.That(TChart.Series(0).Marks.Visible)
        Assert.That(TChart.Series(2).YValues(4), [Is].EqualTo(34))
    End Sub

    <Test>
    Public Sub GalleryWithoutSelectionTellsAndChangesNothing()
        ChartWithSeries()
        Dim graphen = CType(AddinHost.Module1.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
        Dim unused = graphen.OutBar1.Handle
        AddinHost.Module1.AdxRibbonButton2.PerformClick()
        ' With no series selected, the click should only inform the user.
        Workplace.ChartListBox1.SelectedIndex = -1
        Dim shown = AddinHost.Closed.Count
        ' The empty queue means no file or input dialog is expected. Any message box gets Answer,
        ' and the closing assertion still holds.
        AddinHost.Answering({}, Sub() Click(Gallery(graphen.Panel1).Charts(2)))
        Assert.That(AddinHost.Closed.Count, [Is].GreaterThan(shown), "an info box is shown")
        Assert.That(TChart.Series.Cast(Of Series).All(Function(s) TypeOf s Is Line))
    End Sub

    <Test>
    Public Sub AxesAssignAddScaleLogInvertBreakScroll()
        ChartWithSeries()
        Dim m = AddinHost.Module1
        Workplace.ChartListBox1.SelectedIndex = 0
        ' These two buttons move the selected series to the right and top axes, as the next
        ' asserts check.
        m.AdxRibbonButton85.PerformClick()
        m.AdxRibbonButton96.PerformClick()
        Assert.That(TChart.Series(0).VertAxis, [Is].EqualTo(VerticalAxis.Right))
        Assert.That(TChart.Series(0).HorizAxis, [Is].EqualTo(HorizontalAxis.Top))

        ' Each custom axis is named by the one text its input box receives.
        AddinHost.Answering({"Druck"}, Sub() m.AdxRibbonButton16.PerformClick())
        AddinHost.Answering({"Zeit"}, Sub() m.AdxRibbonButton115.PerformClick())
        Assert.That(TChart.Axes.Custom.Count, [Is].EqualTo(2))
        Assert.That(TChart.Axes.Custom(1).Horizontal, "button 115 adds a horizontal axis")

        Workplace.ChartListBox1.SelectedIndex = 1
        CvO.CvO_AssignCustomAxis("vertical")
        ' The picker is not modal: it stays in OpenForms and is driven directly, outside
        ' Answering.
        Dim picker = Application.OpenForms.OfType(Of CvO_CustomAxisSelector).Single()
        picker.ComboBox1.SelectedIndex = picker.ComboBox1.Items.IndexOf("Druck")
        Assert.That(TChart.Series(1).CustomVertAxis, [Is].SameAs(TChart.Axes.Custom(0)))
        Assert.That(picker.Visible, [Is].False, "the picker closes once the axis is bound")

        Dim left = TChart.Axes.Left.TitleOrName, bottom = TChart.Axes.Bottom.TitleOrName
        ' The answers are read in order. Maximum 100 and minimum 5 go to the left axis, and 8 and
        ' 2 to the bottom axis. Log base 10 follows, then a break from 20 to 30. For the
        ' increment, "x" is refused and the question is asked again, so 4 ends up set.
        AddinHost.Answering({"100", "5", "8", "2", "10", "20", "30", "x", "4"},
                  Sub()
                      CvO.CvO_ChangeAxisScale("Maximum", left, left)
                      CvO.CvO_ChangeAxisScale("Minimum", left, left)
                      CvO.CvO_ChangeAxisScale("Custom", bottom, bottom)
                      CvO.CvO_LogAxis(left, left)
                      CvO.Cvo_BreakAxis(left, left)
                      CvO.CvO_IncrementAxis(bottom, bottom)
                  End Sub)
        Assert.That(TChart.Axes.Bottom.Increment, [Is].EqualTo(4.0), "the number given when asked again")
        ' Invert and scroll ask nothing, so they run outside Answering.
        CvO.CvO_InvertAxis(bottom, bottom)
        CvO.CvO_ScrollAxis(bottom, bottom)

        ' ResetAxes runs between save and load, so the restored scale, log, break and scroll
        ' settings must come from the file.
        SaveAndLoad(AddressOf ResetAxes)
        With TChart.Axes.Left
            Assert.That({ .Maximum, .Minimum, .Logarithmic, .LogarithmicBase}, [Is].EqualTo({100.0, 5.0, True, 10.0}))
        End With
        Assert.That({TChart.Axes.Bottom.Maximum, TChart.Axes.Bottom.Minimum}, [Is].EqualTo({8.0, 2.0}))
        Assert.That(TChart.Axes.Bottom.Inverted)
        Assert.That(TChart.Series(0).VertAxis, [Is].EqualTo(VerticalAxis.Right))
        Assert.That(TChart.Series(1).CustomVertAxis.TitleOrName, [Is].EqualTo("Druck"))
        Dim breaks = TChart.Tools.OfType(Of Tools.AxisBreaksTool).Single()
        Assert.That(breaks.Axis, [Is].SameAs(TChart.Axes.Left))
        Assert.That({breaks.Breaks(0).StartValue, breaks.Breaks(0).EndValue}, [Is].EqualTo({20.0, 30.0}))
        Assert.That(TChart.Tools.OfType(Of Tools.AxisScroll).Single().Axis, [Is].SameAs(TChart.Axes.Bottom))
        Dim tools = TChart.Tools.Count
        CvO.CvO_ScrollAxis(bottom, bottom)
        Assert.That(TChart.Tools.OfType(Of Tools.AxisScroll), [Is].Empty, "a second scroll call switches scrolling off")
        ' Switching scrolling off removes two tools, the AxisScroll and its note, while the axis
        ' break stays.
        Assert.That(TChart.Tools.Count, [Is].EqualTo(tools - 2), "with its note, leaving the break")

        ' Every question answered Yes: title, colour (its first box), then position left empty, start and end
        AddinHost.Answer = DialogResult.Yes
        ' Answer is shared by every test, so Finally restores No even when an assertion fails.
        Try
            ' The empty text goes into the position input box and is confirmed with OK, which lets
            ' the test see how an empty position is handled.
            AddinHost.Answering({"Temperatur", "0", "", "20", "80"}, Sub() m.AdxRibbonButton16.PerformClick())
        Finally
            AddinHost.Answer = DialogResult.No
        End Try
        With TChart.Axes.Custom(TChart.Axes.Custom.Count - 1)
            Assert.That({ .RelativePosition, .StartPosition, .EndPosition}, [Is].EqualTo({0.0, 20.0, 80.0}), "an empty position leaves it and the questions go on")
        End With
        ' Left as it is, the new axes, the log scale and the inverted bottom axis would carry into
        ' later tests.
        ResetAxes()
    End Sub

    Private Shared Sub ResetAxes()
        ' ToList copies the matches first, because the tools collection is changed while looping.
        ' The "Scroll" tag catches the note that comes with scrolling.
        For Each t In TChart.Tools.Cast(Of Tools.Tool).Where(Function(x) TypeOf x Is Tools.AxisBreaksTool OrElse TypeOf x Is Tools.AxisScroll OrElse "Scroll".Equals(x.Tag)).ToList()
            TChart.Tools.Remove(t)
        Next
        TChart.Axes.Custom.Clear()
        TChart.Axes.Left.Logarithmic = False
        TChart.Axes.Bottom.Inverted = False
        TChart.Axes.Bottom.Increment = 0
    End Sub

    <Test>
    Public Sub PropertyPaneShowsChosenPartAndEditorOpens()
        ChartWithSeries()
        Dim m = AddinHost.Module1
        Dim grid = Props.PropGrid1
        ' CObj on the first element gives every tuple the type (button, Object), so walls, panel,
        ' zoom and the others fit one array. Caption names the failing button.
        For Each c In {(m.AdxRibbonButton183, CObj(TChart.Walls)), (m.AdxRibbonButton184, TChart.Panel), (m.AdxRibbonButton185, TChart.Zoom),
                       (m.AdxRibbonButton186, TChart.Chart), (m.AdxRibbonButton187, TChart.Header), (m.AdxRibbonButton188, TChart.Footer)}
            c.Item1.PerformClick()
            Assert.That(grid.SelectedObject, [Is].SameAs(c.Item2), c.Item1.Caption)
        Next
        m.AdxRibbonButton187.PerformClick()
        ' The header text is set through its property descriptor, the way the property grid writes
        ' a value.
        System.ComponentModel.TypeDescriptor.GetProperties(grid.SelectedObject)("Text").SetValue(grid.SelectedObject, "Messung")

        Workplace.ChartListBox1.SelectedIndex = -1
        For Each depth In {m.AdxRibbonButton100, m.AdxRibbonButton101, m.AdxRibbonButton102}
            ' Setting group 2 before each click means a switch to group 0 can only come from the
            ' depth button.
            Props.OutBar1.Group = 2
            depth.PerformClick()
            Assert.That(Props.OutBar1.SelectedGroup, [Is].SameAs(Props.OutBar1.GroupItems(0)), "with no series selected the depth buttons still open the details group")
        Next

        Workplace.ChartListBox1.SelectedIndex = 2
        Assert.That(m.AdxRibbonEditBox4.Text, [Is].EqualTo("Reihe2"), "selecting a series names it in edit box 4")
        Props.OutBar1.Group = 2
        m.AdxRibbonButton182.PerformClick()
        Assert.That(grid.SelectedObject, [Is].SameAs(TChart.Series(2)))
        Assert.That(Props.OutBar1.SelectedGroup, [Is].SameAs(Props.OutBar1.GroupItems(0)), "182 from the Achsen group opens the details group")
        Assert.That(grid.Visible, [Is].True, "with the grid showing")
        System.ComponentModel.TypeDescriptor.GetProperties(grid.SelectedObject)("Color").SetValue(grid.SelectedObject, System.Drawing.Color.Olive)
        m.AdxRibbonButton14.PerformClick()
        Assert.That(Props.OutBar1.SelectedGroup, [Is].SameAs(Props.OutBar1.GroupItems(0)), "button 14 ends on the details group")

        ' Edit box 3 is given the left axis name, and button 15 then shows that axis in the grid.
        m.AdxRibbonEditBox3.PerformChange(TChart.Axes.Left.TitleOrName)
        m.AdxRibbonButton15.PerformClick()
        Assert.That(grid.SelectedObject, [Is].SameAs(TChart.Axes.Left))
        m.AdxRibbonEditBox1.Text = "Standard Legende"
        m.AdxRibbonButton118.PerformClick()
        Assert.That(grid.SelectedObject, [Is].SameAs(TChart.Legend))
        System.ComponentModel.TypeDescriptor.GetProperties(grid.SelectedObject)("Visible").SetValue(grid.SelectedObject, False)

        ' Only entries added after this count are searched. The modal editor is closed by
        ' AddinHost's timer, which records its title.
        Dim shown = AddinHost.Closed.Count
        m.AdxRibbonButton121.PerformClick()
        Assert.That(AddinHost.Closed.Skip(shown), Has.Some.Contains("Editor"), "ribbon 121 opens the chart editor")

        ' The reset runs before the load, so restored values come from the file. It runs again
        ' afterwards so later tests get a blank header and a visible legend.
        Dim reset = Sub()
                        TChart.Header.Text = ""
                        TChart.Legend.Visible = True
                    End Sub
        SaveAndLoad(reset)
        Assert.That(TChart.Header.Text, [Is].EqualTo("Messung"))
        Assert.That(TChart.Series(2).Color.ToArgb(), [Is].EqualTo(System.Drawing.Color.Olive.ToArgb()))
        Assert.That(TChart.Legend.Visible, [Is].False)
        reset()
    End Sub
End Class
