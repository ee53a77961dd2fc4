Imports System.Windows.Forms
Imports Excel = Microsoft.Office.Interop.Excel

''' <summary>
''' Starts the add-in once for all tests the way the host does: an Excel stand-in application with
''' one workbook, the module's own New, HostApplication, AddinInitialize and AddinStartupComplete.
''' Modal dialogs that the add-in opens are answered by a timer that closes them.
''' </summary>
<SetUpFixture>
Public Class AddinHost
    Public Shared Xl As Excel.Application
    Public Shared Module1 As ChartvizerOffice.AddinModule
    Public Shared Closed As New List(Of String)
    Public Shared Answer As DialogResult = DialogResult.No
    Public Shared WithEvents Closer As Timer

    <OneTimeSetUp>
    Public Sub StartAddin()
        Closer = New Timer With {.Interval = 300, .Enabled = True}
        Xl = New Excel.Application()
        Xl.Workbooks.Add()
        AddHandler Xl.SelectionChanged, Sub(ws, r) Module1.adxExcelEvents.RaiseSheetSelectionChange(ws, r)
        Module1 = New ChartvizerOffice.AddinModule()
        Module1.HostApplication = Xl
        Module1.RaiseAddinInitialize()
        For Each item In Module1.AdxExcelTaskPanesManager1.Items.Where(Function(i) i.Enabled)
            item.TaskPaneInstance.ShowPane()
        Next
        Module1.RaiseAddinStartupComplete()
    End Sub

    Private Shared Sub Closer_Tick(sender As Object, e As EventArgs) Handles Closer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal Then
                Dim message = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                Closed.Add(f.Text & If(message Is Nothing, "", ": " & CStr(message.GetValue(f))))
                f.DialogResult = Answer
            End If
        Next
    End Sub

    ' Runs act while the add-in's dialogs are answered here: a file dialog (Mono's: the editable
    ' combo box and its Save/Open button) or an input box gets the next text; any other modal form
    ' Answer. The closer waits meanwhile.
    Public Shared Sub Answering(texts As String(), act As Action)
        Dim q As New Queue(Of String)(texts)
        Dim t As New Timer With {.Interval = 30}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If Not f.Modal OrElse f.Tag Is q Then Continue For
                                   Dim all = AllControls(f).ToList()
                                   Dim name = all.OfType(Of ComboBox).FirstOrDefault(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                                   Dim box = all.OfType(Of TextBox).FirstOrDefault()
                                   Closed.Add(f.Text)
                                   If name IsNot Nothing AndAlso q.Count > 0 Then
                                       name.Text = q.Dequeue()
                                       f.Tag = q
                                       Dim ok = all.OfType(Of Button).First(Function(b) b.Text = "Save" OrElse b.Text = "Open")
                                       f.BeginInvoke(New Action(AddressOf ok.PerformClick))
                                   ElseIf box IsNot Nothing AndAlso q.Count > 0 Then
                                       box.Text = q.Dequeue()
                                       f.DialogResult = DialogResult.OK
                                   Else
                                       f.DialogResult = If(name Is Nothing AndAlso box Is Nothing, Answer, DialogResult.Cancel)
                                   End If
                               Next
                           End Sub
        Closer.Enabled = False
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
            Closer.Enabled = True
        End Try
        Assert.That(q, [Is].Empty, "every answer was asked for")
    End Sub

    Public Shared Function AllControls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    Public Shared ReadOnly Property Chart As ChartvizerOffice.ChartPane
        Get
            Return CType(Module1.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartvizerOffice.ChartPane)
        End Get
    End Property

    ' A chart of two line series, as a chart from the selected range leaves it.
    Public Shared Function TwoSeries() As ChartvizerOffice.ChartPane
        Dim pane = Chart
        pane.TChart1.Series.RemoveAllSeries()
        pane.TChart1.Tag = ChartvizerOffice.CvO.CvO_AppPath("files")
        For n = 1 To 2
            Dim s As New Steema.TeeChart.Styles.Line(pane.TChart1.Chart) With {.Title = "Reihe " & n}
            s.Add(1.0, 2.0 * n) : s.Add(2.0, 3.0 * n) : s.Add(3.0, 5.0 * n)
        Next
        Return pane
    End Function

    ''' <summary>Fills the active sheet from rows of values, starting at A1.</summary>
    Public Shared Function Sheet(ParamArray rows()() As Object) As Excel.Worksheet
        Dim ws As Excel.Worksheet = CType(Xl.ActiveWorkbook.Worksheets.Add(), Excel.Worksheet)
        For r = 0 To rows.Length - 1
            For c = 0 To rows(r).Length - 1
                ws.SetValue(r + 1, c + 1, rows(r)(c))
            Next
        Next
        Return ws
    End Function
End Class
