Imports System.Globalization
Imports System.Threading
Imports System.Windows.Forms
Imports Steema.TeeChart
Imports ChartvizerOffice

''' <summary>Series functions from the ribbon, and the complex ones through the dialog CvO_AddFunctions.</summary>
Public Class FunctionTests
    ''' <summary>
    ''' Window manager process started by Desktop and shared by the whole fixture; it stays Nothing
    ''' when jwm is not installed, so NoDesktop then has nothing to stop.
    ''' </summary>
    Private Shared Wm As Process
    ''' <summary>
    ''' Culture of the thread before each test, saved by German and put back by Restore.
    ''' </summary>
    Private Culture As CultureInfo

    ' The Run cases find the dialog as Form.ActiveForm, which Mono takes from the window manager
    ' (_NET_ACTIVE_WINDOW): a bare Xvfb has none, so one is started as on a desktop, its focus moved
    ' by clicks and requests, not by the pointer (tests/jwmrc; tests/run.sh starts it so too). The
    ' top-most start wizard, still open from the start, is closed first as a user would.
    <OneTimeSetUp>
    Public Sub Desktop()
        ' ToList takes a snapshot first, because closing a form removes it from
        ' Application.OpenForms while the loop would still be walking that collection.
        For Each f In Application.OpenForms.OfType(Of CvO_StartWizard)().ToList()
            f.Close()
        Next
        ' Without jwm no manager runs, and the check in Activated then fails for every dialog
        ' case.
        If File.Exists("/usr/bin/jwm") Then
            ' The -f argument points at the config three folders above the test output directory;
            ' the manager's output is redirected so it does not reach the console.
            Wm = Process.Start(New ProcessStartInfo("/usr/bin/jwm", "-f " & TestContext.CurrentContext.TestDirectory & "/../../../jwmrc") With {.UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
            ' There is no readiness signal, so a fixed half second gives the manager time to take
            ' the display before the first dialog opens.
            Thread.Sleep(500)
        End If
    End Sub

    <OneTimeTearDown>
    Public Sub NoDesktop()
        ' HasExited is checked first so a manager that has already ended is not killed again.
        If Wm IsNot Nothing AndAlso Not Wm.HasExited Then Wm.Kill()
    End Sub

    <SetUp>
    Public Sub German()
        Culture = Thread.CurrentThread.CurrentCulture
        ' Titles and dialog options below are written against the German culture, so each test
        ' runs under de-DE whatever the machine has.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
    End Sub

    <TearDown>
    Public Sub Restore()
        Thread.CurrentThread.CurrentCulture = Culture
        ' A dialog can outlive its test, for example when it stays open after an info box or an
        ' assertion stops a case early; closing it keeps Dialog's Last() on the new one.
        For Each f In Application.OpenForms.OfType(Of CvO_AddFunctions)().ToList()
            f.Close()
        Next
    End Sub

    ' A chart with the series A (1, 2, 3, 6) and B (y = 2x + 1) at x = 0..3.
    Private Shared Function NewChart() As ChartPane
        ' The pane is shared, so every series is removed and each test starts with A at index 0
        ' and B at index 1.
        Dim pane = AddinHost.Chart
        pane.TChart1.Series.RemoveAllSeries()
        Reihe(pane, "A", 1, 2, 3, 6)
        Reihe(pane, "B", 1, 3, 5, 7)
        Return pane
    End Function

    Private Shared Sub Reihe(pane As ChartPane, title As String, ParamArray ys() As Double)
        ' Passing the chart to the constructor attaches the series to it, so nothing else has to
        ' add it.
        Dim s As New Styles.Line(pane.TChart1.Chart) With {.Title = title}
        For x = 0 To ys.Length - 1
            ' X is the point index, so a series of n values lies at X = 0 .. n-1.
            s.Add(CDbl(x), ys(x))
        Next
    End Sub

    Private Shared Function Last(pane As ChartPane) As Styles.Series
        ' Each function appends its result series, so the last series is the newest result.
        Return pane.TChart1.Series(pane.TChart1.Series.Count - 1)
    End Function

    ' Opens the dialog with the ribbon button, checks the series, picks the options and runs it.
    Private Shared Function Dialog(button As Object, titles() As String, Optional v1 As String = "", Optional v2 As String = "", Optional v3 As String = "") As CvO_AddFunctions
        ' The button is typed As Object, so PerformClick is bound late and any ribbon button can
        ' be passed.
        button.PerformClick()
        ' Last() takes the newest dialog in case an older one is still listed in OpenForms.
        Dim dlg = Application.OpenForms.OfType(Of CvO_AddFunctions)().Last()
        Activated(dlg)
        For Each t In titles
            ' A title that is not in the list gives IndexOf -1, and SetItemChecked then throws.
            dlg.CheckedListBox1.SetItemChecked(dlg.CheckedListBox1.Items.IndexOf(t), True)
        Next
        ' The meaning of each box depends on the function: here ComboBox3 takes the mode
        ' ("Linear", "Max", "Ja"), ComboBox2 a count ("5", "2") and ComboBox5 a further option
        ' ("Letzter Wert", "4"); an empty string leaves a box blank.
        dlg.ComboBox3.Text = v1
        dlg.ComboBox2.Text = v2
        dlg.ComboBox5.Text = v3
        ' The dialog is returned so callers can check whether it closed or stayed open.
        dlg.Button1.PerformClick()
        Return dlg
    End Function

    ' Waits until the window manager made the dialog the active window, as a user's click would.
    Private Shared Sub Activated(dlg As Form)
        ' Activate only asks for focus; the manager grants it later, so the loop pumps messages
        ' until Form.ActiveForm reports the dialog.
        dlg.Activate()
        ' At most 40 tries of 25 ms, about one second, before the assertion below decides.
        For k = 1 To 40
            Application.DoEvents()
            If Form.ActiveForm Is dlg Then Exit For
            Thread.Sleep(25)
        Next
        Assert.That(Form.ActiveForm, [Is].SameAs(dlg), "the dialog is the active window (needs a window manager)")
    End Sub

    <Test>
    Public Sub SimpleFunctionsAddResultOfSelectedSeries()
        Dim pane = NewChart()
        ' The function's source is the series selected in the workplace list, so the list is first
        ' bound to this chart.
        Dim list = CType(AddinHost.Module1.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane).ChartListBox1
        list.Chart = pane.TChart1
        ' With nothing selected, ribbon 130 shows one info box and adds no series;
        ' AddinHost.Closed counts the boxes shown.
        list.SelectedIndex = -1
        Dim boxes = AddinHost.Closed.Count
        AddinHost.Module1.AdxRibbonButton130.PerformClick()
        Assert.That(pane.TChart1.Series.Count, [Is].EqualTo(2), "no series selected: nothing added")
        Assert.That(AddinHost.Closed.Count, [Is].EqualTo(boxes + 1), "no series selected: info box")

        ' Index 0 selects A.
        list.SelectedIndex = 0
        ' For A = 1, 2, 3, 6: count 4, mean 12/4 = 3, median (2+3)/2 = 2.5. The exponential
        ' average uses weight 0.2: 1, 1+0.2·1 = 1.2, 1.2+0.2·1.8 = 1.56, 1.56+0.2·4.44 = 2.448.
        ' The moving one uses 2/11: 1, 13/11, then 13/11+2/11·(3−13/11) ≈ 1.5124, then ≈ 2.3283.
        ' Each single value is given as two points.
        Dim cases = New Object()() {
            New Object() {AddinHost.Module1.AdxRibbonButton129, "Anzahl: A", New Double() {4, 4}},
            New Object() {AddinHost.Module1.AdxRibbonButton130, "Durchschnitt: A", New Double() {3, 3}},
            New Object() {AddinHost.Module1.AdxRibbonButton131, "Maximum: A", New Double() {6, 6}},
            New Object() {AddinHost.Module1.AdxRibbonButton132, "Minimum: A", New Double() {1, 1}},
            New Object() {AddinHost.Module1.AdxRibbonButton133, "Median: A", New Double() {2.5, 2.5}},
            New Object() {AddinHost.Module1.AdxRibbonButton141, "Exp. Durchschnitt: A", New Double() {1, 1.2, 1.56, 2.448}},
            New Object() {AddinHost.Module1.AdxRibbonButton142, "gleitender Exp. Durchschnitt: A", New Double() {1, 13 / 11, 1.5123966942, 2.328324568}}}
        ' Each click appends one result, so count lands at index 2, average at 3, maximum at 4,
        ' minimum at 5 and median at 6.
        For Each c In cases
            c(0).PerformClick()
            Dim s = Last(pane)
            Assert.That(s.Title, [Is].EqualTo(c(1)))
            Assert.That(s.YValues.Value, [Is].EqualTo(c(2)).Within(0.000000001), CStr(c(1)))
            ' The result series are added inactive.
            Assert.That(s.Active, [Is].False, CStr(c(1)))
        Next
        ' Index 6 is the median's result, whose two points take the first and last X of A.
        Assert.That(pane.TChart1.Series(6).XValues.Value, [Is].EqualTo(New Double() {0, 3}), "a single value spans the source's X range")
        ' The two exponential averages run after the median but leave these shared fields at the
        ' median's type and value.
        Assert.That(CvO.FktTypPublic, [Is].EqualTo("Median"))
        Assert.That(CvO.ValuePublic, [Is].EqualTo(2.5))
    End Sub

    <Test>
    Public Sub TrendThroughDialogOfLineIsTheLine()
        Dim pane = NewChart()
        ' B lies exactly on y = 2x + 1, so its linear trend reproduces its own four points.
        Dim dlg = Dialog(AddinHost.Module1.AdxRibbonButton176, {"B"}, "Linear")
        Dim t = Last(pane)
        Assert.That(pane.TChart1.Series.Count, [Is].EqualTo(3))
        Assert.That(t.Title, [Is].EqualTo("Trend B"))
        ' The trend is bound to B (index 1) as its data source rather than holding copied points
        ' only.
        Assert.That(t.DataSource, [Is].SameAs(pane.TChart1.Series(1)))
        Assert.That(t.XValues.Value, [Is].EqualTo(New Double() {0, 1, 2, 3}))
        Assert.That(t.YValues.Value, [Is].EqualTo(New Double() {1, 3, 5, 7}).Within(0.000000001))
        Assert.That(dlg.IsDisposed, "the dialog closes after the run")
    End Sub

    <Test>
    Public Sub DialogStatisticsFollowTheirOptions()
        Dim pane = NewChart()
        Dim m = AddinHost.Module1
        Dialog(m.AdxRibbonButton152, {"A"})
        Assert.That(Last(pane).Title, [Is].EqualTo("Kumulation A"))
        ' Running totals of A: 1, 1+2 = 3, 3+3 = 6, 6+6 = 12.
        Assert.That(Last(pane).YValues.Value, [Is].EqualTo(New Double() {1, 3, 6, 12}))

        Dialog(m.AdxRibbonButton160, {"A"})
        ' Mean 3, squared deviations 4, 1, 0, 9 sum to 14; 14/4 = 3.5 gives sqrt(3.5), and the
        ' sample variance below is 14/3.
        Assert.That(Last(pane).YValues.Maximum, [Is].EqualTo(Math.Sqrt(3.5)).Within(0.000000001), "std. deviation of the whole population")
        Assert.That(CvO.FktTypPublic, [Is].EqualTo("Std. Abweichung"))
        Dialog(m.AdxRibbonButton161, {"A"})
        Assert.That(Last(pane).YValues.Maximum, [Is].EqualTo(14 / 3).Within(0.000000001), "variance of a sample")

        ' Correlation of X and Y per period of 5 values, the point at the period's last X
        Dialog(m.AdxRibbonButton151, {"A", "B"}, "Werteanzahl", "5", "Letzter Wert")
        ' Both checked series give a result each, named after their source.
        Dim r = pane.TChart1.Series.Cast(Of Styles.Series)().Where(Function(s) s.Title.StartsWith("Korrelation")).ToList()
        Assert.That(r.Select(Function(s) s.Title), [Is].EqualTo({"Korrelation A", "Korrelation B"}))
        Assert.That(r(0).XValues.Value, [Is].EqualTo(New Double() {3}))
        ' Against X = 0..3 (mean 1.5), A's deviations give Sxy = 8, Sxx = 5 and Syy = 14, so r =
        ' 8/sqrt(70); B is exactly linear, so r = 1. The four points form a single period, placed
        ' at X = 3.
        Assert.That(r(0).YValues.Value, [Is].EqualTo(New Double() {8 / Math.Sqrt(70)}).Within(0.000000001))
        Assert.That(r(1).YValues.Value, [Is].EqualTo(New Double() {1}).Within(0.000000001))
    End Sub

    <Test>
    Public Sub DialogCurveFunctions()
        Dim pane = NewChart()
        ' E = 2·e^(0.5x) is exactly exponential, so its exponential trend matches its own values;
        ' E is at index 2.
        Reihe(pane, "E", 2, 2 * Math.Exp(0.5), 2 * Math.Exp(1), 2 * Math.Exp(1.5))
        Dim m = AddinHost.Module1
        Dialog(m.AdxRibbonButton154, {"E"}, "Exp.")
        Assert.That(Last(pane).Title, [Is].EqualTo("Exp. Trend: E"))
        Assert.That(Last(pane).YValues.Value, [Is].EqualTo(pane.TChart1.Series(2).YValues.Value).Within(0.000000001))

        Dialog(m.AdxRibbonButton155, {"B"}, "y(x)=a+b*Ln[x]")
        Assert.That(Last(pane).Title, [Is].EqualTo("Lin. Regression: B"))
        ' The expected values are B's own points.
        Assert.That(Last(pane).YValues.Value, [Is].EqualTo(New Double() {1, 3, 5, 7}).Within(0.000000001))

        Dialog(m.AdxRibbonButton144, {"A"}, "Max")
        ' With no count given, A is taken in pairs: (1, 2) gives 2 at X 1 and (3, 6) gives 6 at X
        ' 3.
        Assert.That(Last(pane).XValues.Value, [Is].EqualTo(New Double() {1, 3}), "the highest of each 2 points")
        Assert.That(Last(pane).YValues.Value, [Is].EqualTo(New Double() {2, 6}))
        Dialog(m.AdxRibbonButton144, {"A"}, "Max", "", "4")
        Assert.That(Last(pane).YValues.Value, [Is].EqualTo(New Double() {6}), "the highest of each 4 points, the tolerance given")

        ' Interpolating with 2 steps per segment: 3 segments give 3·2 + 1 = 7 points, with the
        ' source points at the even indices.
        Dialog(m.AdxRibbonButton145, {"A"}, "Ja", "2")
        Dim g = Last(pane)
        Assert.That(g.Count, [Is].EqualTo(7), "2 steps per segment")
        Assert.That({g.YValues(0), g.YValues(2), g.YValues(4), g.YValues(6)}, [Is].EqualTo(New Double() {1, 2, 3, 6}).Within(0.000000001), "interpolating: through the points")

        Dialog(m.AdxRibbonButton162, {"A"}, "Nein")
        Assert.That(Last(pane).Title, [Is].EqualTo("Histogramm: A"))
        ' Range 1..6 in 10 bins of 0.5: value 1 falls in bin 0, 2 in bin 2, 3 in bin 4 and 6 in
        ' the last bin.
        Assert.That(Last(pane).YValues.Value, [Is].EqualTo(New Double() {1, 0, 1, 0, 1, 0, 0, 0, 0, 1}), "10 bins of 0.5 from 1 to 6")
    End Sub

    <Test>
    Public Sub CrossPointsNeedTwoSeries()
        Dim pane = NewChart()
        ' C is constant at 4, index 2, so it crosses A once.
        Reihe(pane, "C", 4, 4, 4, 4)
        Dim boxes = AddinHost.Closed.Count
        ' With only A checked, the dialog reports an info box and keeps its list.
        Dim dlg = Dialog(AddinHost.Module1.AdxRibbonButton143, {"A"})
        Assert.That(AddinHost.Closed.Count, [Is].EqualTo(boxes + 1), "one series: info box")
        Assert.That(pane.TChart1.Series.Count, [Is].EqualTo(3), "one series: nothing added")
        Assert.That(dlg.Visible, "the dialog stays open to choose again")
        ' C is added to the same dialog, which is activated again because the info box may have
        ' taken focus.
        dlg.CheckedListBox1.SetItemChecked(dlg.CheckedListBox1.Items.IndexOf("C"), True)
        Activated(dlg)
        dlg.Button1.PerformClick()
        Dim x = Last(pane)
        Assert.That(x.Title, [Is].EqualTo("Schnittpunkte: A"))
        ' A rises from 3 to 6 between X 2 and 3, so 3 + 3t = 4 gives t = 1/3 and the crossing at X
        ' = 2 + 1/3, Y = 4.
        Assert.That(x.XValues.Value, [Is].EqualTo(New Double() {2 + 1 / 3}).Within(0.000000001))
        Assert.That(x.YValues.Value, [Is].EqualTo(New Double() {4}).Within(0.000000001))
    End Sub
End Class
