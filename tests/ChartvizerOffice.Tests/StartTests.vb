Imports System.Windows.Forms

''' <summary>The start through the module's own events.</summary>
Public Class StartTests
    ''' <summary>
    ''' The licence file under roaming AppData; SecondStartReadsLicenceFileOfFirst changes it and
    ''' writes the original bytes back.
    ''' </summary>
    Private Shared ReadOnly Licence As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Chartvizer", "CvO_License.xts")

    <Test>
    Public Sub StartWritesEncryptedTrialFileAndShowsPanes()
        ' The file already exists when this runs, so the first start happens in the test host
        ' before any test.
        Assert.That(File.Exists(Licence), "licence file written at the first start")
        Assert.That(File.ReadAllText(Licence), Does.Not.Contain("LizensTyp"), "the file is encrypted")
        Assert.That(ChartvizerOffice.CvO.CvO_Rbx_LizensTyp, [Is].EqualTo("Test"))
        Assert.That(AddinHost.Chart, [Is].Not.Null)
        Assert.That(AddinHost.Module1.AdxRibbonTab2.Visible, [Is].False)
    End Sub

    ' SheetSelectionChange remembers one block; a workbook under ...\Users\<name>\App... is stored with a
    ' %username% placeholder, one elsewhere with its path; a selection of two blocks is refused with a box and the last source kept.
    <Test>
    Public Sub SelectionReachesAddin()
        ' A unique temp folder whose path ends in Users\tester\AppData, so the workbook path has
        ' the shape that is stored with a placeholder.
        Dim dir = Path.Combine(Path.GetTempPath(), "hstart-" & Guid.NewGuid().ToString("N"), "Users", "tester", "AppData")
        Directory.CreateDirectory(dir)
        File.WriteAllText(Path.Combine(dir, "Messwerte.csv"), "Monat;Umsatz;Kosten" & vbLf & "1;12,5;8" & vbLf & "2;14;9,5" & vbLf)
        Dim before = AddinHost.Xl.ActiveWorkbook
        Dim wb = AddinHost.Xl.Workbooks.Open(Path.Combine(dir, "Messwerte.csv"))
        Try
            Dim ws = CType(wb.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)
            ws.Range("A1:C7").Select()
            ' DataSourceRange is non-public, so it is read by reflection.
            Dim source = GetType(ChartvizerOffice.AddinModule).GetProperty("DataSourceRange", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            Assert.That(source.GetValue(AddinHost.Module1), [Is].EqualTo("$A$1:$C$7"))
            ' The user folder name "tester" is replaced by %username%, followed by the file, sheet
            ' and range.
            Assert.That(AddinHost.Chart.ImportPathString, Does.EndWith("Users\%username%\AppData\Messwerte.csv\Sheet:" & ws.Name & "\Range:$A$1:$C$7"))
            Assert.That(AddinHost.Chart.ImportPathString, Does.Not.Contain("tester"))

            Dim boxes = AddinHost.Closed.Count
            ' A selection of two areas; Skip(boxes).Single() requires exactly one new box.
            ws.Range("A1:B2,D1:D3").Select()
            Assert.That(AddinHost.Closed.Skip(boxes).Single(), Does.Contain("exakter"), "a box asks for one block")
            Assert.That(source.GetValue(AddinHost.Module1), [Is].EqualTo("$A$1:$C$7"))
        Finally
            ' Closes without saving and returns to the earlier workbook, so the later selection
            ' runs on it.
            wb.Close(False)
            before.Activate()
        End Try
        Dim sheet = CType(before.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)
        sheet.Range("B2:C3").Select()
        ' The earlier workbook's folder does not match the Users\<name>\App pattern, so its path
        ' is stored as it is.
        Assert.That(AddinHost.Chart.ImportPathString, [Is].EqualTo(before.Path & "\" & before.Name & "\Sheet:" & sheet.Name & "\Range:$B$2:$C$3"), "any other folder is stored as it is")
    End Sub

    ' A second start reads the licence file of the first: the same day leaves it as it is; days since
    ' the first use are counted from the file and written back.
    <Test>
    Public Sub SecondStartReadsLicenceFileOfFirst()
        ' The original bytes are written back in Finally, so later tests see the first start's
        ' file.
        Dim first = File.ReadAllBytes(Licence)
        Dim ui = Threading.Thread.CurrentThread.CurrentUICulture
        Try
            ' Blanks the values so the assertions can only pass if the start reads them from the
            ' file again.
            ChartvizerOffice.CvO.CvO_Rbx_LizensTyp = ""
            ChartvizerOffice.CvO.CvO_Rbx_DayOfFirstUse = Date.MinValue
            AddinHost.Module1.RaiseAddinInitialize()
            Assert.That(ChartvizerOffice.CvO.CvO_Rbx_LizensTyp, [Is].EqualTo("Test"))
            Assert.That(ChartvizerOffice.CvO.CvO_Rbx_DayOfFirstUse, [Is].EqualTo(Date.Today))
            Assert.That(ChartvizerOffice.CvO.CvO_Rbx_DaysOfTest, [Is].EqualTo(30))
            Assert.That(File.ReadAllBytes(Licence), [Is].EqualTo(first), "same day: file unchanged")

            ' A file whose first use was three days ago.
            ChartvizerOffice.CvO.CvO_Rbx_DayOfFirstUse = Date.Today.AddDays(-3)
            ' Writes a file whose first use lies three days back, with zero days of use recorded.
            ChartvizerOffice.CvO.CvO_Rbx_DaysOfUse = 0
            ChartvizerOffice.CvO.CvO_Rbx_WriteUpdate = True
            ChartvizerOffice.CvO.CvO_Rbx_WriteUpdateKeys()
            AddinHost.Module1.RaiseAddinInitialize()
            ' 30 test days minus 3 used leaves 27.
            Assert.That(ChartvizerOffice.CvO.CvO_Rbx_DaysOfTest, [Is].EqualTo(27))
            ChartvizerOffice.CvO.CvO_Rbx_DaysOfUse = 0
            ' Days of use are zeroed before rereading, so the 3 must come from the file that the
            ' start wrote.
            ChartvizerOffice.CvO.CvO_Read_Rbx_File()
            Assert.That(ChartvizerOffice.CvO.CvO_Rbx_DaysOfUse, [Is].EqualTo(3), "days of use written back")
            Assert.That(ChartvizerOffice.CvO.CvO_Rbx_LizensTyp, [Is].EqualTo("Test"))
        Finally
            ' Restores the file, runs the licence check again on it, resets the UI culture, and
            ' closes any AboutBox1 forms left open.
            File.WriteAllBytes(Licence, first)
            ChartvizerOffice.CvO.CvO_Check_Rbx_Licens_Sytem()
            Threading.Thread.CurrentThread.CurrentUICulture = ui
            For Each f In Application.OpenForms.OfType(Of ChartvizerOffice.AboutBox1)().ToList()
                f.Close()
            Next
        End Try
    End Sub

    ' Shutdown asks whether to save the chart (answered No) and removes the undo snapshots.
    <Test>
    Public Sub ShutdownRemindsToSaveAndRemovesUndoFiles()
        ' SaveUndo must leave at least one *CvO_tmp* file, so the empty check after shutdown shows
        ' the files were removed.
        Dim tmp = ChartvizerOffice.CvO.CvO_AppPath("tmp")
        ChartvizerOffice.CvO.CvO_SaveUndo()
        Assert.That(Directory.GetFiles(tmp, "*CvO_tmp*"), [Is].Not.Empty)
        Dim boxes = AddinHost.Closed.Count
        AddinHost.Answer = DialogResult.No
        AddinHost.Module1.RaiseAddinBeginShutdown()
        ' Exactly one box appears during shutdown, and its text starts with the product name.
        Assert.That(AddinHost.Closed.Skip(boxes).Single(), Does.StartWith("Chartvizer Office"))
        Assert.That(Directory.GetFiles(tmp, "*CvO_tmp*"), [Is].Empty)
        Assert.That(AddinHost.Module1.AdxRibbonDropDown1.Items.Count, [Is].EqualTo(0))
    End Sub
End Class
