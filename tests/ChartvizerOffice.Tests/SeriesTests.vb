Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports Steema.TeeChart
Imports Steema.TeeChart.Styles
Imports ChartvizerOffice
Imports Excel = Microsoft.Office.Interop.Excel

''' <summary>A chart from the selected range (form CvO_AddSeries), new chart, chart data back into sheets.</summary>
Public Class SeriesTests
    ''' <summary>
    ''' The add-in chart's TeeChart control; every series assertion reads from it, and SetUp empties
    ''' it so counts start at zero.
    ''' </summary>
    Private Shared ReadOnly Property TChart As TChart
        Get
            Return AddinHost.Chart.TChart1
        End Get
    End Property
    ''' <summary>
    ''' Casts task pane item 2's instance to WorkplacePane, whose ChartListBox1 shows the listed
    ''' series and whose SelectedIndex picks the series that ribbon buttons 192 and 196 act on.
    ''' </summary>
    Private Shared ReadOnly Property Workplace As WorkplacePane
        Get
            Return CType(AddinHost.Module1.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
        End Get
    End Property

    <DllImport("libX11")> Private Shared Function XOpenDisplay(name As IntPtr) As IntPtr
    End Function
    <DllImport("libX11")> Private Shared Function XDefaultRootWindow(d As IntPtr) As IntPtr
    End Function
    <DllImport("libX11")> Private Shared Function XInternAtom(d As IntPtr, name As String, onlyIfExists As Boolean) As IntPtr
    End Function
    <DllImport("libX11")> Private Shared Function XChangeProperty(d As IntPtr, w As IntPtr, prop As IntPtr, type As IntPtr, format As Integer, mode As Integer, data As IntPtr(), n As Integer) As Integer
    End Function
    <DllImport("libX11")> Private Shared Function XDeleteProperty(d As IntPtr, w As IntPtr, prop As IntPtr) As Integer
    End Function
    <DllImport("libX11")> Private Shared Function XSetInputFocus(d As IntPtr, w As IntPtr, revert As Integer, time As IntPtr) As Integer
    End Function
    <DllImport("libX11")> Private Shared Function XSync(d As IntPtr, discard As Boolean) As Integer
    End Function
    ''' <summary>
    ''' Opened lazily by the first Activate call and kept for the rest of the run; TearDown touches
    ''' the root property only once it is non-zero, so tests that never activate a form open no X
    ''' connection.
    ''' </summary>
    Private Shared display As IntPtr

    ' Does what a window manager does when the user clicks into the form: the input focus and
    ' the root window's _NET_ACTIVE_WINDOW, so that Form.ActiveForm names it (Xvfb has no window
    ' manager, or a stale value from one that was stopped).
    Private Shared Sub Activate(f As Form)
        ' A null display name makes XOpenDisplay use the DISPLAY environment variable.
        If display = IntPtr.Zero Then display = XOpenDisplay(IntPtr.Zero)
        ' Writes one 32-bit item, the form's native handle, into the root window property, so a
        ' reader of the active window finds this form.
        XChangeProperty(display, XDefaultRootWindow(display), XInternAtom(display, "_NET_ACTIVE_WINDOW", False), New IntPtr(33), 32, 0, {f.Handle}, 1)
        XSetInputFocus(display, f.Handle, 2, IntPtr.Zero)
        ' XSync makes the server process the property and focus requests before DoEvents pumps the
        ' form's messages; without it they could still be buffered when the dialog's button is
        ' clicked.
        XSync(display, False)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Finds a non-public instance method on the control's runtime type taking exactly one
    ''' EventArgs and calls it with EventArgs.Empty, so the control raises its event as a user
    ''' action would. Setting SelectedItem in code does not raise SelectionChangeCommitted, which is
    ''' why CreateLine calls this after each assignment. If no such overload exists, GetMethod
    ''' returns Nothing and the call fails.
    ''' </summary>
    Private Shared Sub Raise(c As Control, method As String)
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Returns Nothing once no CvO_AddSeries is open, which the tests use to tell that the dialog
    ''' has closed.
    ''' </summary>
    Private Shared Function Dialog() As CvO_AddSeries
        Return Application.OpenForms.OfType(Of CvO_AddSeries)().FirstOrDefault()
    End Function

    ' Selects the range, then ribbon 51 and GraphenPane's "Graphen anlegen" (mnuSelectData) as a user does.
    Private Shared Function OpenFromGraphenPane(ws As Excel.Worksheet, address As String) As CvO_AddSeries
        ' The selection comes first so that the add-in has taken this range as its source (as
        ' SelectionReachesAddin shows for DataSourceRange) before the pane's command reads it.
        ws.Range(address).Select()
        AddinHost.Module1.AdxRibbonButton51.PerformClick()
        Dim graphen = CType(AddinHost.Module1.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
        ' OutBar1_ItemClick is private, so it is invoked by reflection with the pane's own OutBar1
        ' and a left-button click on the "mnuSelectData" item.
        GetType(GraphenPane).GetMethod("OutBar1_ItemClick", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(graphen, {graphen.OutBar1, New sevSoft.OutBar.ItemClickEventArgs("mnuSelectData", MouseButtons.Left)})
        ' Nothing here means the dialog did not open; the first test asserts on exactly that.
        Return Dialog()
    End Function

    ' In the dialog: the line preview of the gallery, X and Y by number, then "create".
    Private Shared Sub CreateLine(d As CvO_AddSeries, x As String, y As String)
        Dim gallery = AddinHost.AllControls(d).OfType(Of GalleryPanel)().First()
        ' OnMouseClick is protected on Control, so reflection calls it on the gallery chart whose
        ' first series is a Line, with one left click at 2,2.
        GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(gallery.Charts.First(Function(c) TypeOf c.Series(0) Is Line), {New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)})
        ' X and Y are picked by the column number as a string, counted from 0 in the selected
        ' block. For example, with A1:C4 the items are "0", "1" and "2", so "0" and "1" plot
        ' column A against column B.
        d.ComboBox2.SelectedItem = x
        Raise(d.ComboBox2, "OnSelectionChangeCommitted")
        d.ComboBox3.SelectedItem = y
        Raise(d.ComboBox3, "OnSelectionChangeCommitted")
        Assert.That(d.RadButton3GraphenErstellen.Visible, "create shows once type and Y are chosen")
        ' Activates the dialog before the click, so any code reading Form.ActiveForm while
        ' handling "create" finds this dialog.
        Activate(d)
        d.RadButton3GraphenErstellen.PerformClick()
    End Sub

    Private Shared Function Values(s As Series) As Double()
        Return s.YValues.Value
    End Function

    <SetUp>
    Public Sub Clean()
        ' Resets the message box answer so a Yes set by a previous test cannot carry over, then
        ' empties the chart.
        AddinHost.Answer = DialogResult.No
        TChart.Series.RemoveAllSeries()
    End Sub

    <TearDown>
    Public Sub CloseDialog()
        ' Also runs after a failed assertion: it closes any dialog left open and removes
        ' _NET_ACTIVE_WINDOW, so the next test inherits neither.
        AddinHost.Answer = DialogResult.No
        Dim d = Dialog()
        If d IsNot Nothing Then d.Close()
        If display <> IntPtr.Zero Then XDeleteProperty(display, XDefaultRootWindow(display), XInternAtom(display, "_NET_ACTIVE_WINDOW", False))
    End Sub

    <Test>
    Public Sub ColumnsWithHeaderGiveTwoSeriesAndMarkTextCell()
        ' A header row, then three rows; C4 holds the text "x", so series B has one unreadable
        ' cell.
        Dim ws = AddinHost.Sheet({"Jahr", "A", "B"}, {1, 10, 20}, {2, 11, 21}, {3, 12, "x"})
        Dim d = OpenFromGraphenPane(ws, "A1:C4")
        Assert.That(d, [Is].Not.Null, "the dialog opens")
        Assert.That(d.RadioButton2.Checked, "by columns at the start")
        Assert.That(d.ComboBox3.Items.Cast(Of String), [Is].EqualTo({"0", "1", "2"}), "the data's column numbers")

        ' The first series (column B, all numbers) is created with Answer still No from SetUp; Yes
        ' is set only for the second, whose column holds the text cell.
        CreateLine(d, "0", "1")
        AddinHost.Answer = DialogResult.Yes
        CreateLine(d, "0", "2")

        Assert.That(TChart.Series.Count, [Is].EqualTo(2))
        Assert.That(TChart.Series(0).Title, [Is].EqualTo("A"))
        ' X comes from column 0: 1, 2, 3. Each title comes from the header cell of the Y column.
        Assert.That(TChart.Series(0).XValues.Value, [Is].EqualTo({1, 2, 3}))
        Assert.That(Values(TChart.Series(0)), [Is].EqualTo({10, 11, 12}))
        Assert.That(TChart.Series(1).Title, [Is].EqualTo("B"))
        Assert.That(Values(TChart.Series(1)), [Is].EqualTo({20, 21, 0}), "the text cell counts as 0")
        Assert.That(Workplace.ChartListBox1.Items.Count, [Is].EqualTo(2), "listed in the workplace")

        ' Yes to "ValueFaile" marks C4 and closes the dialog
        Assert.That(CInt(ws.Range("C4").Interior.Color), [Is].EqualTo(System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.GreenYellow)))
        ' &HFFFFFF is white, which Excel reports for a cell with no fill.
        Assert.That(CInt(ws.Range("B4").Interior.Color), [Is].EqualTo(&HFFFFFF), "readable cells stay unmarked")
        Assert.That(Dialog(), [Is].Null, "the dialog is closed to show the cells")
    End Sub

    <Test>
    Public Sub RowsFromContextMenuNoLeavesCellsAndFinish()
        ' Laid out by rows: the first row holds the X values, and each later row is a series
        ' titled by its first cell. C3 holds the text "y".
        Dim ws = AddinHost.Sheet({"X", 1, 2}, {"A", 10, 11}, {"B", 20, "y"})
        ws.Range("A1:C3").Select()
        ' Context item 198 opens the dialog straight on the selection, without GraphenPane.
        AddinHost.Module1.AdxRibbonButton198.PerformClick()
        Dim d = Dialog()
        Assert.That(d, [Is].Not.Null, "context item 198 opens the dialog on the selection")
        ' Switches the dialog from columns (RadioButton2, the start state) to rows, so "1" and "2"
        ' now mean rows 2 and 3 (A and B), and "0" the X row (1, 2).
        d.RadioButton1.Checked = True
        CreateLine(d, "0", "1")
        CreateLine(d, "0", "2")
        Assert.That(TChart.Series.Cast(Of Series).Select(Function(s) s.Title), [Is].EqualTo({"A", "B"}))
        Assert.That(TChart.Series(1).XValues.Value, [Is].EqualTo({1, 2}))
        ' B's row reads 20 and the text "y", which counts as 0.
        Assert.That(Values(TChart.Series(1)), [Is].EqualTo({20, 0}))
        Assert.That(d.TChart1.Series.Count, [Is].EqualTo(2), "the preview shows them too")

        ' No to "ValueFaile" clears the collected cells and marks nothing
        Assert.That(AddinHost.Chart.DataSet2.Tables.Count, [Is].EqualTo(0))
        Assert.That(CInt(ws.Range("C3").Interior.Color), [Is].EqualTo(&HFFFFFF))
        ' With Answer No from SetUp, the dialog stays open after the question.
        Assert.That(d.IsDisposed, [Is].False)

        ' RadButton5 is "finish".
        d.RadButton5.PerformClick()
        Assert.That(d.IsDisposed, "finish closes the dialog")
        Assert.That(TChart.Series.Count, [Is].EqualTo(2), "the series stay in the chart")
    End Sub

    <Test>
    Public Sub NewChartEmptiesChartAndList()
        Dim ws = AddinHost.Sheet({"X", "A", "B"}, {1, 10, 20}, {2, 11, 21})
        Dim d = OpenFromGraphenPane(ws, "A1:C3")
        CreateLine(d, "0", "1")
        d.RadButton5.PerformClick()
        Assert.That(Workplace.ChartListBox1.Items.Count, [Is].EqualTo(1))
        ' The count of AddinHost.Closed is taken first, so exactly one new box must appear after
        ' 194 is pressed.
        Dim asked = AddinHost.Closed.Count
        AddinHost.Module1.AdxRibbonButton194.PerformClick()
        Assert.That(AddinHost.Closed.Count, [Is].EqualTo(asked + 1), "one series: asks to save first")
        Assert.That(TChart.Series.Count, [Is].EqualTo(0))
        Assert.That(Workplace.ChartListBox1.Items.Count, [Is].EqualTo(0))
    End Sub

    ' Ribbon 181 a new workbook, a chart from its data, 191/192 the data into new sheets, 199 the chart into the sheet.
    <Test>
    Public Sub ChartDataIntoNewSheetsAndChartIntoSheet()
        ' The first workbook is kept so the Finally block can reactivate it; 181 leaves the new
        ' workbook active, and later tests use ActiveWorkbook.
        Dim first = AddinHost.Xl.ActiveWorkbook
        Dim books = AddinHost.Xl.Workbooks.Count
        AddinHost.Module1.AdxRibbonButton181.PerformClick()
        Try
            Assert.That(AddinHost.Xl.Workbooks.Count, [Is].EqualTo(books + 1), "181 adds a workbook")
            Assert.That(AddinHost.Xl.ActiveWorkbook, [Is].Not.SameAs(first), "and activates it")
            Dim ws = AddinHost.Sheet({"X", "A", "B"}, {1, 10, 20}, {2, 11, 21}, {3, 12, 22})
            Dim d = OpenFromGraphenPane(ws, "A1:C4")
            CreateLine(d, "0", "1")
            CreateLine(d, "0", "2")
            d.RadButton5.PerformClick()

            AddinHost.Module1.AdxRibbonButton191.PerformClick()
            ' 191 gives each series an X and a Y column, headed X_Value_ and Y_Value_ plus the
            ' series title: A and B for series A, C and D for series B. D4 = 22 is B's third Y
            ' value, and A4 = 3 is A's third X value.
            Dim all = CType(AddinHost.Xl.ActiveWorkbook.Worksheets("Chartvizer_Office_Data"), Excel.Worksheet)
            Assert.That(all.Range("A1").Value, [Is].EqualTo("X_Value_A"))
            Assert.That(all.Range("B1").Value, [Is].EqualTo("Y_Value_A"))
            Assert.That(all.Range("D1").Value, [Is].EqualTo("Y_Value_B"))
            Assert.That({all.Range("B2").Value, all.Range("B3").Value, all.Range("B4").Value}, [Is].EqualTo({10, 11, 12}))
            Assert.That({all.Range("D2").Value, all.Range("D4").Value, all.Range("A4").Value}, [Is].EqualTo({20, 22, 3}))
            AddinHost.Module1.AdxRibbonButton191.PerformClick()
            ' A second export does not reuse the first sheet; it writes to a new one with the
            ' suffix "_2".
            Dim again = CType(AddinHost.Xl.ActiveWorkbook.Worksheets("Chartvizer_Office_Data_2"), Excel.Worksheet)
            Assert.That({again.Range("A1").Value, again.Range("D4").Value}, [Is].EqualTo({"X_Value_A", 22}), "a second export gets its own sheet")

            ' Index 1 selects series B, so 192 writes only B into "CvO_Data_B", with X in column A
            ' and Y in column B. A3 = 2 is B's second X value.
            Workplace.ChartListBox1.SelectedIndex = 1
            AddinHost.Module1.AdxRibbonButton192.PerformClick()
            Dim one = CType(AddinHost.Xl.ActiveWorkbook.Worksheets("CvO_Data_B"), Excel.Worksheet)
            Assert.That(one.Range("B1").Value, [Is].EqualTo("Y_Value_B"))
            Assert.That({one.Range("B2").Value, one.Range("B4").Value, one.Range("A3").Value}, [Is].EqualTo({20, 22, 2}))

            ' 199 (cell context menu) puts the chart's picture at the selected cell
            ws.Activate()
            ' The shape's left and top are compared with E2's, and its image width with the
            ' chart's width.
            ws.Range("E2").Select()
            AddinHost.Module1.AdxRibbonButton199.PerformClick()
            Assert.That(ws.Shapes.Count, [Is].EqualTo(1))
            Assert.That({ws.Shapes(1).Left, ws.Shapes(1).Top}, [Is].EqualTo({ws.Range("E2").Left, ws.Range("E2").Top}))
            Assert.That(ws.Shapes(1).Image.Width, [Is].EqualTo(TChart.Width))
        Finally
            ' Reactivates the first workbook even after a failed assertion.
            first.Activate()
        End Try
    End Sub

    ' Ribbon 196 selects a series' source cells, 197 reads them again after a change; also in
    ' columns of two letters.
    <TestCase("A", "B")>
    <TestCase("AA", "AB")>
    Public Sub SeriesSourceShownAndRefreshed(x As String, y As String)
        Dim ws = AddinHost.Sheet()
        ' The column number of x: 1 for "A", 27 for "AA". The data go into column c and c + 1, so
        ' the second case checks two-letter addresses.
        Dim c = ws.Range(x & "1").Column
        ' Each triple is the X cell, the Y cell and the row number, written into rows 1 to 4: the
        ' header X/A, then 1/10, 2/11 and 3/12.
        For Each row In {({"X", "A", 1}), ({1, 10, 2}), ({2, 11, 3}), ({3, 12, 4})}
            ws.SetValue(row(2), c, row(0))
            ws.SetValue(row(2), c + 1, row(1))
        Next
        ' Saving under a unique temp name gives the workbook a file path, which the stored import
        ' path includes (see SelectionReachesAddin). The file is deleted in Finally.
        Dim csv = Path.Combine(Path.GetTempPath(), "hseries_" & Guid.NewGuid().ToString("N") & ".csv")
        AddinHost.Xl.ActiveWorkbook.SaveAs(csv)
        Try
            Dim d = OpenFromGraphenPane(ws, x & "1:" & y & "4")
            CreateLine(d, "0", "1")
            d.RadButton5.PerformClick()
            Workplace.ChartListBox1.SelectedIndex = 0
            ' D1 lies outside the data in both cases, so the address check shows that 196 moved
            ' the selection.
            ws.Range("D1").Select()

            AddinHost.Module1.AdxRibbonButton196.PerformClick()
            ' The source excludes the header, e.g. $AB$2:$AB$4 for the second case.
            Assert.That(CType(AddinHost.Xl.Selection, Excel.Range).Address, Does.Contain("$" & y & "$2:$" & y & "$4"), "196 selects the source")

            ' Changes the middle Y value from 11 to 99, so a reread gives 10, 99, 12.
            ws.Range(y & "3").Value = 99
            AddinHost.Module1.AdxRibbonButton197.PerformClick()
            Assert.That(Values(TChart.Series(0)), [Is].EqualTo({10, 99, 12}), "197 reads the changed cell")
        Finally
            File.Delete(csv)
        End Try
    End Sub

End Class
