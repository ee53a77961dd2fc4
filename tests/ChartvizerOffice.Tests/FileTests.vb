Imports System.Reflection
Imports System.Windows.Forms
Imports Steema.TeeChart
Imports ChartvizerOffice

''' <summary>Chart files and templates, the projects pane, undo, import, chart book.</summary>
Public Class FileTests

    ''' <summary>
    ''' The application's "excel" folder is the root for saved charts, project folders and import
    ''' files in these tests. Backslash paths are appended to it.
    ''' </summary>
    Private Shared ReadOnly Daten As String = CvO.CvO_AppPath("excel")

    ''' <summary>
    ''' Describes the chart as "Title:y1,y2|Title:..."; Take(s.Count) keeps only the Y values of
    ''' points the series actually holds.
    ''' </summary>
    Private Shared Function Values(pane As ChartPane) As String
        Return String.Join("|", pane.TChart1.Series.Cast(Of Styles.Series).Select(Function(s) s.Title & ":" & String.Join(",", s.YValues.Value.Take(s.Count))))
    End Function

    <Test>
    Public Sub ChartFileSavedClearedAndOpenedAgain()
        Dim m = AddinHost.Module1
        Dim pane = AddinHost.TwoSeries()
        Dim before = Values(pane)
        Dim file = Daten & "\Dateien\Umsatz.cvo"
        Directory.CreateDirectory(Daten & "\Dateien")
        ' Button 106 saves the chart; the dialog is given the path.
        AddinHost.Answering({file}, AddressOf m.AdxRibbonButton106.PerformClick)
        Assert.That(IO.File.Exists(file), "chart file written")
        ' After saving, the Tag holds the chart's file path.
        Assert.That(pane.TChart1.Tag, [Is].EqualTo(file))
        CvO.CvO_NewChart()
        Assert.That(pane.TChart1.Series.Count, [Is].EqualTo(0))
        ' Button 104 opens a chart file; the series and their values must be as before the reset.
        AddinHost.Answering({file}, AddressOf m.AdxRibbonButton104.PerformClick)
        Assert.That(Values(pane), [Is].EqualTo(before))
        Assert.That(pane.TChart1.Tag, [Is].EqualTo(file))
    End Sub

    <Test>
    Public Sub TemplateKeepsTheLookWithoutData()
        Dim m = AddinHost.Module1
        Dim pane = AddinHost.TwoSeries()
        ' Kept so Finally can give the shared chart its header back.
        Dim header = pane.TChart1.Header.Text
        Dim file = CvO.CvO_AppPath("template") & "\Dateien\Aussehen.cvt"
        Directory.CreateDirectory(CvO.CvO_AppPath("template") & "\Dateien")
        Try
            pane.TChart1.Header.Text = "Vorlage Aussehen"
            pane.TChart1.Series(1).Color = System.Drawing.Color.Red
            AddinHost.Answering({file}, AddressOf m.AdxRibbonButton107.PerformClick)
            Assert.That(IO.File.Exists(file), "template written")
            pane.TChart1.Header.Text = "Abgebrochen"
            ' The cancelled save after the header change must leave the template file with
            ' "Vorlage Aussehen", as the check after loading shows.
            AddinHost.Answering({}, AddressOf m.AdxRibbonButton107.PerformClick)
            CvO.CvO_NewChart()
            ' Cleared so the header checked after loading can only have come from the template.
            pane.TChart1.Header.Text = ""
            AddinHost.Answering({file}, AddressOf m.AdxRibbonButton105.PerformClick)
            Assert.That(pane.TChart1.Header.Text, [Is].EqualTo("Vorlage Aussehen"))
            Assert.That(pane.TChart1.Series.Count, [Is].EqualTo(2))
            Assert.That(pane.TChart1.Series(1).Color.ToArgb, [Is].EqualTo(System.Drawing.Color.Red.ToArgb))
            ' A template keeps the series and their look but no points.
            Assert.That(pane.TChart1.Series.Cast(Of Styles.Series).Sum(Function(s) s.Count), [Is].EqualTo(0), "no data in a template")
        Finally
            pane.TChart1.Header.Text = header
        End Try
    End Sub

    ' Excel's save and the shutdown reminder both ask, and Yes saves the chart through the dialog.
    <Test>
    Public Sub SaveQuestionsSaveTheChart()
        Dim pane = AddinHost.TwoSeries()
        Dim afterSave = Daten & "\Dateien\NachExcel.cvo", atEnd = Daten & "\Dateien\Beenden.cvo"
        Directory.CreateDirectory(Daten & "\Dateien")
        AddinHost.Answer = DialogResult.Yes
        Try
            ' Raises Excel's WorkbookAfterSave event directly; with Answer set to Yes, the save
            ' question leads into the dialog given afterSave.
            AddinHost.Answering({afterSave}, Sub() AddinHost.Module1.adxExcelEvents.RaiseWorkbookAfterSave(AddinHost.Xl.ActiveWorkbook, True))
            AddinHost.Answering({atEnd}, Sub() CvO.CvO_ReminderForSave())
        Finally
            ' Reset in Finally so later tests do not answer Yes to questions.
            AddinHost.Answer = DialogResult.No
        End Try
        Assert.That(IO.File.Exists(afterSave), "saved after Excel's save")
        Assert.That(IO.File.Exists(atEnd), "saved at the reminder")
    End Sub

    ' A cancelled save dialog must not take the chart's path away (the next save starts from it).
    <Test>
    Public Sub SaveAfterCancelledSaveStillWorks()
        Dim m = AddinHost.Module1
        AddinHost.TwoSeries()
        Dim first = Daten & "\Dateien\Erster.cvo", file = Daten & "\Dateien\Zweiter.cvo"
        Directory.CreateDirectory(Daten & "\Dateien")
        AddinHost.Answering({first}, AddressOf m.AdxRibbonButton106.PerformClick)
        ' The cancelled save in between must not clear the chart's path, or the third save would
        ' fail.
        AddinHost.Answering({}, AddressOf m.AdxRibbonButton106.PerformClick)
        AddinHost.Answering({file}, AddressOf m.AdxRibbonButton106.PerformClick)
        Assert.That(IO.File.Exists(file))
    End Sub

    ' Cancelling the open or import dialog must not take the file chosen the time before.
    <Test>
    Public Sub CancelledOpenAndImportLoadNothing()
        Dim m = AddinHost.Module1
        Dim pane = AddinHost.TwoSeries()
        Dim file = Daten & "\Dateien\Abbruch.cvo"
        Directory.CreateDirectory(Daten & "\Dateien")
        ' Saving and opening once gives both dialogs an earlier choice that a cancel must not
        ' reuse.
        AddinHost.Answering({file}, AddressOf m.AdxRibbonButton106.PerformClick)
        AddinHost.Answering({file}, AddressOf m.AdxRibbonButton104.PerformClick)
        CvO.CvO_NewChart()
        AddinHost.Answering({}, AddressOf m.AdxRibbonButton104.PerformClick)
        Assert.That(pane.TChart1.Series.Count, [Is].EqualTo(0), "no chart loaded")
        ' Button 86 is the import; cancelling it must not open the data form.
        AddinHost.Answering({}, AddressOf m.AdxRibbonButton86.PerformClick)
        Assert.That(Application.OpenForms.OfType(Of CvO_AddFileData), [Is].Empty, "no file read")
    End Sub

    <Test>
    Public Sub ProjectsPaneListsOpensDeletesRestoresRenamesAndSends()
        Dim m = AddinHost.Module1
        Dim eigene = CType(m.AdxExcelTaskPanesCollectionItem7.TaskPaneInstance, EigenePane)
        ' The project names are fixed, so folders left by an earlier run are deleted first.
        For Each old In {"Messreihe", "Messreihe neu"}
            If Directory.Exists(Daten & "\" & old) Then Directory.Delete(Daten & "\" & old, True)
        Next
        Using wizard As New CvO_StartWizard
            wizard.Show()
            eigene.Visible = False
            ' OnClick is protected, so it is called through reflection to run the button's Click
            ' handlers.
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(wizard.SevButton6, {EventArgs.Empty})
            Assert.That(eigene.Visible, "Beispiele shows the pane")
        End Using
        ' First throws if no group has the name, so a missing project fails the test here.
        Dim group = Function(name As String) eigene.OutBar1.GroupItems.First(Function(g) g.Text = name)
        Dim pick = Sub(name As String)
                       ' OutBar groups are numbered from 1, hence IndexOf + 1. ItemCur = 1 selects
                       ' the group's first item.
                       eigene.OutBar1.Group = eigene.OutBar1.GroupItems.IndexOf(group(name)) + 1
                       eigene.OutBar1.ItemCur = 1
                   End Sub

        AddinHost.Answering({"Messreihe"}, Sub() eigene.NewProject_Menu_Click(Nothing, EventArgs.Empty))
        Assert.That(Directory.Exists(Daten & "\Messreihe"), "project folder")
        Assert.That(group("Messreihe").MenuItems, [Is].Empty)

        Dim pane = AddinHost.TwoSeries()
        Dim before = Values(pane)
        Dim file = Daten & "\Messreihe\Umsatz.cvo"
        AddinHost.Answering({file}, AddressOf m.AdxRibbonButton106.PerformClick)
        Assert.That(group("Messreihe").MenuItems.Select(Function(i) i.Text), [Is].EqualTo({"Umsatz"}))

        CvO.CvO_NewChart()
        pick("Messreihe")
        Dim key = group("Messreihe").MenuItems(0).Key
        ' Calls the pane's private double-click handler with the item's key, as a mouse
        ' double-click would.
        Dim open = Sub() GetType(EigenePane).GetMethod("OutBar1_ItemDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(eigene, {eigene.OutBar1, New sevSoft.OutBar.ItemClickEventArgs(key, MouseButtons.Left)})
        open()
        Assert.That(Values(pane), [Is].EqualTo(before))
        ' With one series removed the chart differs from its file, so opening asks first. That
        ' question is the one extra closed dialog checked below.
        pane.TChart1.Series.Remove(pane.TChart1.Series(1))
        Dim asked = AddinHost.Closed.Count
        open()
        Assert.That(AddinHost.Closed.Count, [Is].EqualTo(asked + 1), "one series: asks to save first")
        Assert.That(Values(pane), [Is].EqualTo(before))

        Dim outbox = Environment.GetEnvironmentVariable("CVO_OUTBOX")
        ' The outbox may not exist before the first mail, hence the count of 0.
        Dim mails = If(Directory.Exists(outbox), Directory.GetFiles(outbox, "*.eml").Length, 0)
        pick("Messreihe")
        eigene.program_modus_senden(Nothing, EventArgs.Empty)
        Dim mail = Directory.GetFiles(outbox, "*.eml").OrderBy(Function(f) IO.File.GetLastWriteTime(f)).Last()
        Assert.That(Directory.GetFiles(outbox, "*.eml").Length, [Is].EqualTo(mails + 1))
        Assert.That(IO.File.ReadAllText(mail), Does.Contain("Umsatz.cvo"))

        pick("Messreihe")
        eigene.delete_Selected_Item(Nothing, EventArgs.Empty)
        ' Deleting renames the file with a "_del" suffix and removes it from the group.
        Assert.That(IO.File.Exists(file & "_del"), "deleted to .cvo_del")
        Assert.That(group("Messreihe").MenuItems, [Is].Empty)
        eigene.OutBar1.Group = eigene.OutBar1.GroupItems.IndexOf(group("Messreihe")) + 1
        ' ProjektReLoad brings back the renamed file of the current group.
        eigene.ProjektReLoad(Nothing, EventArgs.Empty)
        Assert.That(IO.File.Exists(file), "restored")
        Assert.That(group("Messreihe").MenuItems.Count, [Is].EqualTo(1))

        eigene.OutBar1.Group = eigene.OutBar1.GroupItems.IndexOf(group("Messreihe")) + 1
        AddinHost.Answering({"Messreihe neu"}, Sub() eigene.RenameProjekt_Menu_Click(Nothing, EventArgs.Empty))
        Assert.That(IO.File.Exists(Daten & "\Messreihe neu\Umsatz.cvo"), "project renamed")
        pick("Messreihe neu")
        eigene.program_modus(Nothing, EventArgs.Empty)
        ' The item key is the file path, since the opened chart's Tag must equal it.
        Assert.That(pane.TChart1.Tag, [Is].EqualTo(group("Messreihe neu").MenuItems(0).Key), "opened from the renamed project")
        ' Saving again starts in the folder of the file opened from the pane.
        AddinHost.Answering({Daten & "\Messreihe neu\Kopie.cvo"}, AddressOf m.AdxRibbonButton106.PerformClick)
        Assert.That(group("Messreihe neu").MenuItems.Select(Function(i) i.Text), Has.Member("Kopie"))
    End Sub

    <Test>
    Public Sub UndoStepBringsBackThePreviousChart()
        Dim m = AddinHost.Module1
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' An English date (12/15/2026) must not become folders of the snapshot's name.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            CvO.CvO_SaveUndoCleanUp()
            Dim pane = AddinHost.TwoSeries()
            Dim before = Values(pane)
            ' Timer1_Tick is private; calling it directly takes a snapshot without waiting for the
            ' timer.
            GetType(ChartPane).GetMethod("Timer1_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pane, {Nothing, EventArgs.Empty})
            Dim undo = m.AdxRibbonDropDown1.Items
            ' Waits past a second so the second snapshot would get its own name; it is then
            ' dropped only because the chart has not changed.
            Threading.Thread.Sleep(1100)
            GetType(ChartPane).GetMethod("Timer1_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pane, {Nothing, EventArgs.Empty})
            Assert.That(undo.Count, [Is].EqualTo(1), "one snapshot offered, the unchanged chart's second one dropped")
            Assert.That(IO.File.Exists(undo(0).Id))
            Dim third As New Styles.Bar(pane.TChart1.Chart) With {.Title = "Neu"}
            third.Add(1.0, 7.0)
            Threading.Thread.Sleep(1100) ' snapshots are named by the second
            ' Restores the first snapshot; the current chart with the third series is kept as a
            ' snapshot first.
            m.AdxRibbonDropDown1.PerformAction(0)
            Assert.That(Values(pane), [Is].EqualTo(before))
            Assert.That(undo.Count, [Is].EqualTo(2), "the chart before the undo is a snapshot too")
            CvO.CvO_SaveUndoCleanUp()
            Assert.That(undo, [Is].Empty)
            ' Cleaning up removes both the drop-down entries and the snapshot files in tmp.
            Assert.That(Directory.GetFiles(CvO.CvO_AppPath("tmp"), "*CvO_tmp*"), [Is].Empty)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Test>
    Public Sub TextFileColumnsBecomeSeries()
        Dim m = AddinHost.Module1
        Dim file = Daten & "\Import\Messung.csv"
        Directory.CreateDirectory(Daten & "\Import")
        ' Semicolon-separated with a decimal comma, so "11,5" must be read as 11.5.
        IO.File.WriteAllText(file, "Zeit;Druck;Temperatur" & vbLf & "1;10;20" & vbLf & "2;11,5;22" & vbLf & "3;15;21" & vbLf)
        Dim pane = AddinHost.Chart
        CvO.CvO_NewChart()
        Dim asked = AddinHost.Closed.Count
        AddinHost.Answering({file}, AddressOf m.AdxRibbonButton86.PerformClick)
        ' Skip(asked) keeps only the dialogs this click closed.
        Assert.That(AddinHost.Closed.Skip(asked), [Is].EqualTo({"Chartvizer Datei öffnen"}), "only the file dialog, no info box")
        Dim data = Application.OpenForms.OfType(Of CvO_AddFileData).Single()
        Assert.That(data.TextBox2.Text, [Is].EqualTo(file))
        ' Button1 reads the file into the chart's DataSet1 and opens the series form.
        data.Button1.PerformClick()
        Dim table = pane.DataSet1.Tables(0)
        Assert.That(table.Columns.Count, [Is].EqualTo(3))
        Assert.That(table.Rows(2)(1), [Is].EqualTo(11.5))
        Dim add = Application.OpenForms.OfType(Of CvO_AddSeries).Single()
        Dim commit = Sub(box As ComboBox, text As String)
                         box.SelectedItem = text
                         ' Setting SelectedItem in code does not raise SelectionChangeCommitted,
                         ' so the protected method is called through reflection.
                         GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
                     End Sub
        Try
            add.RadioButton2.Checked = True
            CvO.ImportSeriesTyp = "Linie"
            ' Column 0, Zeit, is chosen as X; columns 1 and 2 then each become a series of type
            ' "Linie".
            commit(add.ComboBox2, "0")
            For Each column In {"1", "2"}
                commit(add.ComboBox3, column)
                add.RadButton3GraphenErstellen.PerformClick()
            Next
        Finally
            ' Closed in Finally so a failed step does not leave the dialog open for later tests.
            add.Close()
        End Try
        Assert.That(Application.OpenForms.OfType(Of CvO_AddSeries), [Is].Empty, "dialog closed")
        Assert.That(Values(pane), [Is].EqualTo("Druck:10,11.5,15|Temperatur:20,22,21"))
        ' The X values 1, 2 and 3 come from the Zeit column.
        Assert.That(pane.TChart1.Series(0).XValues.Value.Take(3), [Is].EqualTo({1.0, 2.0, 3.0}))
        CvO.CvO_NewChart()
    End Sub

    <Test>
    Public Sub ChartBookAndFunctionCollection()
        Dim m = AddinHost.Module1
        Dim pane = AddinHost.Chart
        Dim work = CType(m.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
        ' Button 64 switches to the chart collection tool, whose single group lists four items.
        m.AdxRibbonButton64.PerformClick()
        Assert.That(CvO.CvO_ToolMode, [Is].EqualTo("Tool_Collection"))
        Assert.That(work.OutBar1.GroupItems.Single().Text, [Is].EqualTo("Chart Collection"))
        Assert.That(work.OutBar1.GroupItems(0).MenuItems.Count, [Is].EqualTo(4))
        ' Button 53 adds a ChartBook with one tab to the pane and hides the chart.
        m.AdxRibbonButton53.PerformClick()
        Dim book = pane.Controls.OfType(Of ChartBook).Single()
        Try
            Assert.That(pane.TChart1.Visible, [Is].False)
            Assert.That(book.TabPages.Count, [Is].EqualTo(1))
        Finally
            ' Removing the book, showing the chart and clearing the tool mode leave the shared
            ' pane as the other tests expect.
            pane.Controls.Remove(book)
            pane.TChart1.Visible = True
            CvO.CvO_ToolMode = ""
        End Try
    End Sub
End Class
