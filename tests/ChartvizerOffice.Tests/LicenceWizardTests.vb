Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports ChartvizerOffice

''' <summary>Licence form and trial rule, start wizard, digitizer, Word pane.</summary>
Public Class LicenceWizardTests

    ' The last open form of a type (Mono keeps a form that disposes itself in Load in OpenForms).
    Private Shared Function Opened(Of T As Form)() As T
        ' Nothing is returned when no visible, undisposed form of the type is open.
        Return Application.OpenForms.OfType(Of T)().LastOrDefault(Function(f) Not f.IsDisposed AndAlso f.Visible)
    End Function

    Private Shared Sub CloseAll(Of T As Form)()
        ' ToList takes a snapshot, because each Close removes the form from OpenForms.
        For Each f In Application.OpenForms.OfType(Of T)().ToList()
            f.Close()
        Next
    End Sub

    ' A click on a sevButton, as the mouse gives it.
    Private Shared Sub Press(c As Control)
        ' OnClick is protected on Control, so it is reached by reflection; it raises Click for any
        ' control type, where PerformClick exists only on buttons.
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
    End Sub

    <Test>
    Public Sub LicenceFormRefusedKeyLeavesTrial()
        AddinHost.Module1.AdxRibbonButton180.PerformClick()
        Dim form = Opened(Of CvO_LizensCheck)()
        Assert.That(form, [Is].Not.Null, "ribbon 180 opens the licence form")
        form.TextBox1.Text = "Erika Muster"
        ' A key the licence server refuses; the name and key are sent when Button1 is clicked
        ' below.
        form.TextBox2.Text = "CVO-F-4711-0815"
        AddinHost.Closed.Clear()
        ' The refusal comes back as a message box, recorded in AddinHost.Closed.
        form.Button1.PerformClick()
        form.Close()

        Assert.That(AddinHost.Closed, Has.Some.StartsWith("Chartvizer Office: Der Lizenzserver"), "the refusal is told")
        ' The request's query string is read back from the clipboard, where the run leaves it.
        Assert.That(Clipboard.GetText(), Does.Contain("task=check&hikaserial[serial]=CVO-F-4711-0815"), "the server was asked")
        ' Reading the file again makes the fields reflect what is stored, not what was held in
        ' memory.
        CvO.CvO_Read_Rbx_File()
        Assert.That(CvO.CvO_Rbx_LizensTyp, [Is].EqualTo("Test"), "the licence file still holds the trial")
        Assert.That(CvO.CvO_Rbx_LizensKey, [Is].EqualTo("0"))
    End Sub

    ' The trial rule: day 5 after the first use runs (the About box tells 25 days left), day 6
    ' blocks the module (ribbon tab and task panes disposed) and offers the licence form. A second
    ' module takes the block, so the shared one stays whole.
    <Test>
    Public Sub TrialDayFiveRunsDaySixBlocks()
        ' CurrentInstance is a shared property of the module base class; building a second module
        ' can take it, so it is set back to Module1 in Finally.
        Dim currentInstance = GetType(AddinExpress.MSO.ADXAddinModule).GetProperty("CurrentInstance")
        Dim disposed As New List(Of String)
        Try
            Dim second As New AddinModule()
            ' The second module's tab and task-pane manager report disposal into the list, which
            ' shows whether the block hit this module.
            AddHandler second.AdxRibbonTab1.Disposed, Sub() disposed.Add("tab")
            AddHandler second.AdxExcelTaskPanesManager1.Disposed, Sub() disposed.Add("panes")
            For Each day In {5, 6}
                ' Moving the first use back gives 30 − day trial days left: 25 on day 5 and 24 on
                ' day 6.
                CvO.CvO_Rbx_DayOfFirstUse = Today.AddDays(-day)
                CvO.CvO_Rbx_WriteUpdate = True
                ' The keys are written with WriteUpdate set, then the check reads them back and
                ' recomputes CvO_Rbx_DaysOfTest.
                CvO.CvO_Rbx_WriteUpdateKeys()
                CvO.CvO_Check_Rbx_Licens_Sytem()
                Assert.That(CvO.CvO_Rbx_DaysOfTest, [Is].EqualTo(30 - day))
                AddinHost.Closed.Clear()
                ' Yes answers the prompt shown on a block, which opens the licence form checked on
                ' day 6.
                AddinHost.Answer = DialogResult.Yes
                CvO.CvO_Check_Licens()
                If day = 5 Then
                    Assert.That(disposed, [Is].Empty, "day 5 still runs")
                    Dim about = Opened(Of AboutBox1)()
                    Assert.That(about, [Is].Not.Null, "the About box shows")
                    Assert.That(about.Controls.Find("RadTextBoxControl5", True)(0).Text, Does.EndWith(" 25"))
                    Assert.That(about.RadTextBoxControl1.Text, [Is].EqualTo("Demoversion"))
                    ' A missing MAC address is compared as an empty text.
                    Assert.That(about.Controls.Find("RadTextBoxControl6", True)(0).Text, [Is].EqualTo(If(CvO.CvO_GetMac(), "")))
                    CloseAll(Of AboutBox1)()
                Else
                    Assert.That(disposed, [Is].EquivalentTo({"tab", "panes"}), "day 6 blocks")
                    Assert.That(AddinHost.Closed, Has.Some.StartsWith("Chartvizer Office Testversion: "))
                    Assert.That(Opened(Of CvO_LizensCheck)(), [Is].Not.Null, "the licence form is offered")
                    Assert.That(Opened(Of AboutBox1)(), [Is].Null)
                End If
            Next
            ' The shared module's chart pane must still be usable after the block.
            Assert.That(AddinHost.Chart.IsDisposed, [Is].False, "the shared module keeps its panes")
        Finally
            AddinHost.Answer = DialogResult.No
            CloseAll(Of CvO_LizensCheck)()
            ' Later tests go through Module1, so it becomes the current instance again.
            currentInstance.SetValue(Nothing, AddinHost.Module1)
            ' First use today gives the full 30 days back, checked after the Try.
            CvO.CvO_Rbx_DayOfFirstUse = Today
            CvO.CvO_Rbx_WriteUpdate = True
            CvO.CvO_Rbx_WriteUpdateKeys()
            CvO.CvO_Check_Rbx_Licens_Sytem()
        End Try
        Assert.That(CvO.CvO_Rbx_DaysOfTest, [Is].EqualTo(30))
    End Sub

    <Test>
    Public Sub StartWizardChoiceHoldsAcrossStarts()
        CloseAll(Of CvO_StartWizard)()
        AddinHost.Module1.AdxRibbonButton193.PerformClick()
        Dim wizard = Opened(Of CvO_StartWizard)()
        Assert.That(wizard, [Is].Not.Null, "ribbon 193 opens the wizard")
        Assert.That(wizard.Visible, [Is].True)
        ' SevButton6 is the Beispiele choice.
        Press(wizard.SevButton6)
        Dim eigene = CType(AddinHost.Module1.AdxExcelTaskPanesCollectionItem7.TaskPaneInstance, EigenePane)
        Assert.That(eigene.Visible, [Is].True, "Beispiele shows the own-charts pane")
        Assert.That(eigene.OutBar1.Group, [Is].EqualTo(1))
        Assert.That(Opened(Of CvO_StartWizard)(), [Is].Null, "Beispiele closes the wizard")

        ' A start with nothing stored shows the wizard; "don't show again" holds at the next start.
        AddinHost.Module1.RaiseAddinStartupComplete()
        wizard = Opened(Of CvO_StartWizard)()
        Assert.That(wizard, [Is].Not.Null, "the start opens the wizard")
        wizard.CheckBox1.Checked = True
        ' Only the final state of the box counts: ticked and unticked again stores nothing.
        wizard.CheckBox1.Checked = False
        wizard.OK_Button.PerformClick()
        AddinHost.Module1.RaiseAddinStartupComplete()
        wizard = Opened(Of CvO_StartWizard)()
        Assert.That(wizard, [Is].Not.Null, "ticked and unticked again, the next start opens it")
        wizard.CheckBox1.Checked = True
        wizard.OK_Button.PerformClick()
        ' User counter 1 holds the stored choice: 1 after closing with the box ticked.
        Assert.That(CvO.sevLock_GetUserCounter(1), [Is].EqualTo(1))
        AddinHost.Module1.RaiseAddinStartupComplete()
        Assert.That(Opened(Of CvO_StartWizard)(), [Is].Null, "the next start keeps it closed")

        AddinHost.Module1.AdxRibbonButton193.PerformClick()
        Assert.That(Opened(Of CvO_StartWizard)(), [Is].Not.Null, "ribbon 193 opens it anyway")
        ' Opening from the ribbon sets the counter back to 0, so the next start shows the wizard
        ' again.
        Assert.That(CvO.sevLock_GetUserCounter(1), [Is].EqualTo(0))
        CloseAll(Of CvO_StartWizard)()
    End Sub

    <Test>
    Public Sub DigitizerPutsClickedPointsIntoSheetAndSeries()
        ' A blank 120×90 bitmap in the temp folder serves as the picture to digitize.
        Dim picture = Path.Combine(Path.GetTempPath(), "hlic_digitizer.bmp")
        Using b As New Bitmap(120, 90)
            b.Save(picture, Imaging.ImageFormat.Bmp)
        End Using
        Dim chart = AddinHost.Chart
        ' A new chart and its sheet receive the clicked points.
        CvO.CvO_NewChart()
        Dim ws = AddinHost.Sheet()
        AddinHost.Module1.AdxRibbonButton170.PerformClick()
        Using digitizer = Opened(Of Digitizer)()
            Assert.That(digitizer, [Is].Not.Null, "ribbon 170 opens the digitizer")
            digitizer.NumericUpDown1.Value = 1
            digitizer.NumericUpDown2.Value = 2
            ' Answering gives the picture's path to the file prompt that Button1 raises.
            AddinHost.Answering({picture}, AddressOf digitizer.Button1.PerformClick)
            Assert.That(CvO.CvO_ToolMode, [Is].EqualTo("Tool_Digitizer"), "the picture is on the back wall")
            Dim steps = CType(AddinHost.Module1.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane).OutBar1.GroupItems(0).MenuItems
            Assert.That(steps.Count, [Is].EqualTo(4), "the workplace shows the digitizer's four steps")
            Assert.That({steps(0).Visible, steps(1).Visible}, [Is].EqualTo({True, False}))
            ' The axes: maximum and minimum of the bottom, then of the left axis.
            AddinHost.Answering({"100", "0", "50", "0"}, AddressOf digitizer.Button2.PerformClick)
            Dim t = chart.TChart1
            Assert.That({t.Axes.Bottom.Minimum, t.Axes.Bottom.Maximum, t.Axes.Left.Minimum, t.Axes.Left.Maximum}, [Is].EqualTo({0, 100, 0, 50}))
            digitizer.Button3.PerformClick()
            Assert.That({steps(1).Visible, steps(2).Visible, steps(3).Visible}, [Is].EqualTo({False, True, True}), "the last two steps follow")
            ' The chart is sized and drawn once so its axes have pixel positions; CalcPosPoint
            ' needs them to turn a click into a value.
            t.Size = New Size(400, 300)
            t.Chart.Bitmap(t.Width, t.Height).Dispose()
            Dim clicks = {New Point(150, 120), New Point(200, 100), New Point(250, 160)}
            Dim onClick = GetType(Control).GetMethod("OnMouseClick", BindingFlags.Instance Or BindingFlags.NonPublic)
            Dim expected As New List(Of Double())
            For Each p In clicks
                ' The expected values use the same axis conversion, X rounded to 1 and Y to 2
                ' decimals.
                expected.Add({Math.Round(t.Axes.Bottom.CalcPosPoint(p.X), 1), Math.Round(t.Axes.Left.CalcPosPoint(p.Y), 2)})
                ' OnMouseClick is protected, so the click is raised by reflection as a left click
                ' at the point.
                onClick.Invoke(t, {New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0)})
            Next
            Dim series = t.Series(t.Series.Count - 1)
            Assert.That(series.Title, Does.StartWith("Digitizer Graph_"))
            Assert.That(series.Count, [Is].EqualTo(3))
            For i = 0 To 2
                Dim x = expected(i)(0), y = expected(i)(1)
                ' Point i lands in row i+1, X in column 1 and Y in column 2.
                Assert.That(ws.Cells(i + 1, 1).Value, [Is].EqualTo(x))
                Assert.That(ws.Cells(i + 1, 2).Value, [Is].EqualTo(y))
                Assert.That(series.YValues(i), [Is].EqualTo(y))
            Next
            Assert.That(ws.Name, [Is].EqualTo(series.Title))
            ' Button4 ends digitizing; the Using block then disposes the form.
            digitizer.Button4.PerformClick()
        End Using
        Assert.That(chart.TChart1.Tools.Cast(Of Object).Where(Function(x) x.ToString() = "Cursor"), [Is].Empty, "4. Beenden removes the cursor")
        ' Tool mode and chart are reset so later tests start without the digitizer.
        CvO.CvO_ToolMode = ""
        CvO.CvO_NewChart()
    End Sub

    <Test>
    Public Sub WordPaneShowsChartWithTrialHeader()
        ' Single also asserts that exactly one Word task pane item exists.
        Dim item = AddinHost.Module1.AdxWordTaskPanesManager1.Items.Single()
        Dim pane = TryCast(item.TaskPaneInstance, ChartPaneWord)
        Assert.That(pane, [Is].Not.Null, "the Word item creates ChartPaneWord")
        Try
            pane.ShowPane()
            Assert.That(pane.Visible, [Is].True)
            Assert.That(pane.TChart1.Parent, [Is].SameAs(pane))
            Assert.That(pane.TChart1.Header.Visible, [Is].True)
            Assert.That(pane.TChart1.Header.Text, [Is].EqualTo("Chartvizer Office Testversion"))
        Finally
            ' The pane is disposed even when an assertion fails.
            pane.Dispose()
        End Try
    End Sub
End Class
