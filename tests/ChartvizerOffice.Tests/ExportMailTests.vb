Imports System.Drawing
Imports System.Windows.Forms
Imports ChartvizerOffice

''' <summary>Export, print, copy, mail, error log, update, help links.</summary>
<NonParallelizable>
Public Class ExportMailTests
    ' tests/run.sh starts the server stand-ins with their data under out/servers (next to out/config).
    Private Shared ReadOnly Srv As String = Path.GetFullPath(Path.Combine(Environment.GetEnvironmentVariable("XDG_CONFIG_HOME"), "..", "servers"))
    Private Shared ReadOnly Outbox As String = Environment.GetEnvironmentVariable("CVO_OUTBOX")
    ''' <summary>
    ''' Per-test scratch folder: TwoSeriesChart creates it under a fresh GUID name and Restore
    ''' deletes it recursively. ExportTo writes every export target here, so
    ''' PdfAndPostscriptAskForOneFileOnly can count exactly the files it made.
    ''' </summary>
    Private Dir As String
    ''' <summary>
    ''' Per-process folder holding the xdg-open script and its "opened" log. It is set once in
    ''' StandInBrowser and shared by all tests until RemoveBrowser deletes it.
    ''' </summary>
    Private Bin As String

    ''' <summary>
    ''' Runs once before any test of the class, so the PATH change and Bin stay in force for every
    ''' test, including HelpLinksOpenTheirPages.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub StandInBrowser()
        ' A browser stand-in first on PATH: Mono opens links and files through xdg-open.
        Bin = Path.Combine(Path.GetTempPath(), "hexport-bin-" & Process.GetCurrentProcess().Id)
        Directory.CreateDirectory(Bin)
        ' The script appends its first argument, the link or file to open, as one line to
        ' Bin/opened. HelpLinksOpenTheirPages reads those lines back in click order.
        File.WriteAllText(Path.Combine(Bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & Bin & "/opened""" & vbLf)
        ' Without the execute bit the shell cannot run the script. WaitForExit makes sure chmod
        ' has finished before any test clicks a link.
        Process.Start("chmod", "+x " & Path.Combine(Bin, "xdg-open")).WaitForExit()
        ' Prepending Bin makes this script win over any other xdg-open on PATH for this process
        ' and the processes it starts.
        Environment.SetEnvironmentVariable("PATH", Bin & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    <OneTimeTearDown>
    Public Sub RemoveBrowser()
        ' Recursive delete also removes the "opened" log left by the help-link test.
        Directory.Delete(Bin, True)
    End Sub

    <SetUp>
    Public Sub TwoSeriesChart()
        ' A GUID name gives each test an empty folder, so leftover files from an earlier test
        ' cannot satisfy or break the file-count checks.
        Dir = Path.Combine(Path.GetTempPath(), "hexport-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dir)
        ' Starts from an empty chart, then adds a bar Umsatz with 10, 20, 30, 40 and 50 and a line
        ' Kosten with 3.5 to 17.5, labelled M1 to M5. The export assertions are built from these
        ' numbers: the third point gives M3, 3*10 = 30 and 3*3.5 = 10.5, and the fifth gives 50
        ' and 17.5.
        CvO.CvO_NewChart()
        Dim c = AddinHost.Chart.TChart1
        Dim a As New Steema.TeeChart.Styles.Bar(c.Chart) With {.Title = "Umsatz"}
        Dim b As New Steema.TeeChart.Styles.Line(c.Chart) With {.Title = "Kosten"}
        For i = 1 To 5
            a.Add(i * 10.0, "M" & i)
            b.Add(i * 3.5, "M" & i)
        Next
        ' Emptied after setup so that each test's counts of closed dialogs start from zero.
        AddinHost.Closed.Clear()
    End Sub

    <TearDown>
    Public Sub Restore()
        ' Answer goes back to No before the chart is reset, so a question raised by CvO_NewChart
        ' is not answered Yes.
        AddinHost.Answer = DialogResult.No
        CvO.CvO_NewChart()
        Directory.Delete(Dir, True)
    End Sub

    ' Clicks a ribbon button whose SaveFileDialog, opened in the test's folder, is given the file name and saved.
    Private Function ExportTo(button As AddinExpress.MSO.ADXRibbonButton, name As String) As String
        ' The path is returned even when nothing was written, so callers must check that the file
        ' exists themselves.
        Dim target = Path.Combine(Dir, name)
        AddinHost.Chart.SaveFileDialog1.FileName = target
        ' Answering hands the target name to the dialog the click opens and closes it; setting
        ' FileName first also covers a dialog that takes its name from the control.
        AddinHost.Answering({target}, AddressOf button.PerformClick)
        Return target
    End Function

    ''' <summary>
    ''' Shorthand for the add-in module whose ribbon buttons the tests click.
    ''' </summary>
    Private Shared Function M() As AddinModule
        Return AddinHost.Module1
    End Function

    Private Shared Function NewFiles(folder As String, before As DateTime) As String()
        ' A folder that does not exist yet, such as an outbox no mail has reached, counts as no
        ' new files instead of throwing.
        If Not IO.Directory.Exists(folder) Then Return New String() {}
        ' Keeps files written at or after the given UTC time and sorts them by name. Callers that
        ' index the result, such as mails(0), rely on name order following the order of writing.
        Return IO.Directory.GetFiles(folder).Where(Function(f) File.GetLastWriteTimeUtc(f) >= before).OrderBy(Function(f) f).ToArray()
    End Function

    Private Shared Function Bugs(before As DateTime) As String()
        ' Lists the bug reports that arrived under Srv/bugs since the given time. An empty result
        ' is how the tests check that no error was reported.
        Return NewFiles(Path.Combine(Srv, "bugs"), before)
    End Function

    <Test>
    Public Sub EachExportKeyWritesTheChartOrItsData()
        ' The six raster and metafile export buttons, each with the file name its save dialog is
        ' given.
        Dim images = New Dictionary(Of AddinExpress.MSO.ADXRibbonButton, String) From {{M.AdxRibbonButton163, "c.bmp"}, {M.AdxRibbonButton164, "c.emf"},
            {M.AdxRibbonButton165, "c.jpg"}, {M.AdxRibbonButton166, "c.png"}, {M.AdxRibbonButton167, "c.gif"}, {M.AdxRibbonButton168, "c.tif"}}
        Dim t0 = DateTime.UtcNow
        For Each kv In images
            Dim f = ExportTo(kv.Key, kv.Value)
            Assert.That(File.Exists(f), kv.Value)
            ' The loaded image is copied into a Bitmap so GetPixel works for every format, EMF
            ' included. Disposing both releases the file before Restore deletes the folder.
            Using img = Image.FromFile(f), bmp As New Bitmap(img)
                Dim colours As New HashSet(Of Integer)
                ' Samples every fourth pixel in both directions. More than two distinct colours is
                ' taken as a drawn chart rather than a blank or flat image.
                For x = 0 To bmp.Width - 1 Step 4
                    For y = 0 To bmp.Height - 1 Step 4
                        colours.Add(bmp.GetPixel(x, y).ToArgb())
                    Next
                Next
                Assert.That(colours.Count, [Is].GreaterThan(2), kv.Value & " shows a drawn chart")
            End Using
        Next
        Assert.That(File.ReadAllText(ExportTo(M.AdxRibbonButton169, "c.svg")), Does.Contain("<svg").And.Contain("Umsatz"))
        Assert.That(File.ReadAllText(ExportTo(M.AdxRibbonButton173, "c.vml")), Does.Contain("Kosten"))
        Assert.That(File.ReadAllText(ExportTo(M.AdxRibbonButton174, "c.xaml")), Does.Contain("Umsatz"))
        Assert.That(New FileInfo(ExportTo(M.AdxRibbonButton175, "c.flx")).Length, [Is].GreaterThan(0))
        Assert.That(File.ReadAllText(ExportTo(M.AdxRibbonButton171, "c.pdf")), Does.StartWith("%PDF"))
        Assert.That(File.ReadAllText(ExportTo(M.AdxRibbonButton172, "c.eps")), Does.StartWith("%!PS"))
        Dim txt = File.ReadAllText(ExportTo(M.AdxRibbonButton46, "d.txt"))
        ' The header must name the series columns. In the third data row, label M3 is followed by
        ' Umsatz 30 and Kosten 10.5, each preceded by the X value 2.
        Assert.That(txt, Does.Contain("Umsatz Y;Kosten X;Kosten Y").And.Contain(";M3;2;30;2;10.5"))
        Dim xml = File.ReadAllText(ExportTo(M.AdxRibbonButton47, "d.xml"))
        ' "17.5" is Kosten's fifth point, 5 * 3.5.
        Assert.That(xml, Does.Contain("title=""Kosten""").And.Contain("""17.5"""))
        Dim html = File.ReadAllText(ExportTo(M.AdxRibbonButton48, "d.html"))
        ' "<td>50</td>" is Umsatz's fifth point, 5 * 10.
        Assert.That(html, Does.Contain("<table").And.Contain("<td>50</td>"))
        ' 6 image exports + 6 vector and document exports + 3 data exports = 15 clicks. Exactly 15
        ' closed dialogs shows that no click went on to a second save dialog.
        Assert.That(AddinHost.Closed.Count, [Is].EqualTo(15), "one save dialog per click")
        Assert.That(Bugs(t0), [Is].Empty, "no error reported")
    End Sub

    <Test>
    Public Sub PdfAndPostscriptAskForOneFileOnly()
        ' The export labels used to fall through: PDF went on to EPS, text, XML and HTML.
        Dim pdf = ExportTo(M.AdxRibbonButton171, "one.pdf")
        ' A single closed dialog after the PDF click shows that no other export's dialog followed
        ' it.
        Assert.That(AddinHost.Closed.Count, [Is].EqualTo(1))
        Assert.That(File.ReadAllText(pdf), Does.StartWith("%PDF"))
        Dim eps = ExportTo(M.AdxRibbonButton172, "one.eps")
        Assert.That(AddinHost.Closed.Count, [Is].EqualTo(2))
        Assert.That(File.ReadAllText(eps), Does.StartWith("%!PS"))
        ' Answering with no name cancels the dialog the PDF click opens.
        AddinHost.Answering({}, AddressOf M.AdxRibbonButton171.PerformClick)
        Assert.That(File.ReadAllText(eps), Does.StartWith("%!PS"), "a cancelled export writes nothing")
        ' Only one.pdf and one.eps exist, so the cancelled PDF export wrote nothing at all.
        Assert.That(IO.Directory.GetFiles(Dir).Length, [Is].EqualTo(2))
    End Sub

    <Test>
    Public Sub PreviewLandscapeAndPortrait()
        ' The host's closer is held while a closer here notes the page each modal preview shows.
        Dim closer = AddinHost.Closer
        Dim pages As New List(Of Size)
        closer.Stop()
        ' A WinForms timer ticks on the UI thread through the preview's modal message loop, so the
        ' handler runs while PerformClick is still blocked.
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                       ' The preview's page image is taken from its PictureBox
                                       ' controls; its size shows the page orientation.
                                       pages.AddRange(f.Controls.OfType(Of PictureBox)().Where(Function(x) x.Image IsNot Nothing).Select(Function(x) x.Image.Size))
                                       ' Records the title the way the host's closer does, so the
                                       ' title check at the end still works.
                                       AddinHost.Closed.Add(f.Text)
                                       ' Setting DialogResult ends the modal form and returns
                                       ' control to PerformClick.
                                       f.DialogResult = DialogResult.Cancel
                                   Next
                               End Sub
            t.Start()
            Try
                M.AdxRibbonButton124.PerformClick()
                Assert.That(AddinHost.Chart.TChart1.Printer.Landscape, [Is].True)
                M.AdxRibbonButton125.PerformClick()
                Assert.That(AddinHost.Chart.TChart1.Printer.Landscape, [Is].False)
            Finally
                ' Restarted in Finally so that a failed assertion does not leave later tests with
                ' dialogs nobody closes.
                closer.Start()
            End Try
        End Using
        ' Both previews must have been shown; the caption is German or English depending on the UI
        ' language.
        Assert.That(AddinHost.Closed, [Is].EqualTo({"Druckvorschau", "Druckvorschau"}).Or.EqualTo({"Print Preview", "Print Preview"}))
        Assert.That(pages.Count, [Is].EqualTo(2))
        Assert.That(pages(0).Width, [Is].GreaterThan(pages(0).Height), "landscape page")
        Assert.That(pages(1).Width, [Is].LessThan(pages(1).Height), "portrait page")
    End Sub

    <Test>
    Public Sub PrintInsideExcelPutsThePictureIntoANewWorkbook()
        ' Probed before the click, because the probe itself overwrites the clipboard.
        Dim images = ClipboardReturnsImages()
        Dim t0 = DateTime.UtcNow
        Dim books = AddinHost.Xl.Workbooks.Count
        M.AdxRibbonButton206.PerformClick()
        Assert.That(AddinHost.Xl.Workbooks.Count, [Is].EqualTo(books + 1))
        Dim ws = CType(AddinHost.Xl.ActiveWorkbook.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)
        Assert.That(ws.Name, [Is].EqualTo("Chartvizer Druck"))
        ' The workbook and sheet-name checks run before this Ignore, so they are still tested
        ' where the clipboard cannot return a picture.
        If Not images Then Assert.Ignore("Mono's X11 clipboard gives back text only; CvO_Printing(""InsideExcel"") reads the picture from it")
        Assert.That(ws.Shapes.Count, [Is].EqualTo(1))
        ' The pasted picture is 10 px narrower than the chart control, for example 590 for a
        ' 600-wide chart.
        Assert.That(ws.Shapes(1).Image.Width, [Is].EqualTo(AddinHost.Chart.TChart1.Width - 10), "the picture cropped by 10 px")
        Assert.That(ws.Shapes(1).Top, [Is].EqualTo(ws.Range("B3").Top))
        Assert.That(Bugs(t0), [Is].Empty, "no error reported")
    End Sub

    <Test>
    Public Sub CopyPutsTheChartPictureOnTheClipboard()
        Dim images = ClipboardReturnsImages()
        Dim t0 = DateTime.UtcNow
        ' Placing text first lets the ContainsText check show that the copy replaced the clipboard
        ' content.
        Clipboard.SetText("vorher")
        M.AdxRibbonButton108.PerformClick()
        Assert.That(Clipboard.ContainsImage(), [Is].True)
        Assert.That(Clipboard.ContainsText(), [Is].False)
        Assert.That(Bugs(t0), [Is].Empty, "no error reported")
        ' Mono's X11 clipboard gives back text only, so there the picture itself cannot be read back.
        If images Then
            Using img = Clipboard.GetImage()
                ' The copied picture has the same pixel size as the chart control.
                Assert.That(img.Size, [Is].EqualTo(AddinHost.Chart.TChart1.Size))
            End Using
        End If
    End Sub

    ' Mono's clipboard keeps only text readable in the same process (SetImage, then GetImage gives Nothing).
    Private Shared Function ClipboardReturnsImages() As Boolean
        ' A blank 3x2 bitmap is enough to find out whether an image comes back.
        Clipboard.SetImage(New Bitmap(3, 2))
        Dim img = Clipboard.GetImage()
        Return img IsNot Nothing
    End Function

    <Test>
    Public Sub SendOpenChartHandsTheCvoToAMailItem()
        Dim cvo = Path.Combine(Dir, "Umsatz.cvo")
        ' Saves a real chart file. The Tag then holds its path, which is how the send button finds
        ' the file to attach.
        AddinHost.Chart.TChart1.Export.Template.Save(cvo)
        AddinHost.Chart.TChart1.Tag = cvo
        Dim t0 = DateTime.UtcNow
        M.AdxRibbonButton195.PerformClick()
        ' The outbox is shared with other tests, so only mails carrying this subject are counted.
        Dim mails = NewFiles(Outbox, t0.AddSeconds(-1)).Where(Function(f) File.ReadAllText(f).Contains("Subject: ObnoTia Diagramm")).ToArray()
        Assert.That(mails.Length, [Is].EqualTo(1))
        Dim eml = File.ReadAllText(mails(0))
        Assert.That(eml, Does.Contain("filename=""Umsatz.cvo"""))
        ' The MIME body wraps its base64 lines, so CRLFs are removed before looking for the file's
        ' whole encoding.
        Assert.That(eml.Replace(vbCrLf, ""), Does.Contain(Convert.ToBase64String(File.ReadAllBytes(cvo))))
    End Sub

    <Test>
    Public Sub UnsavedChartIsNotMailed()
        ' The Tag points at the application's files folder, not a saved chart file, so the chart
        ' counts as unsaved.
        AddinHost.Chart.TChart1.Tag = CvO.CvO_AppPath("files")
        Dim t0 = DateTime.UtcNow
        M.AdxRibbonButton195.PerformClick()
        ' The click ends with a single closed dialog and no mail.
        Assert.That(AddinHost.Closed, Has.Count.EqualTo(1))
        Assert.That(NewFiles(Outbox, t0.AddSeconds(-1)).Where(Function(f) File.ReadAllText(f).Contains("ObnoTia Diagramm")), [Is].Empty)
    End Sub

    <Test>
    Public Sub ErrorLogDraftAttachesTheWrittenLog()
        Dim t0 = DateTime.UtcNow
        ' Writes the text into CvOErrorLog.txt under ApplicationData\Chartvizer and drafts a mail
        ' with that log attached; both are checked below.
        CvO.CvO_Mail_SendPerClient("ErrorMessages", "Fehlertext 4711")
        Dim log = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Chartvizer", "CvOErrorLog.txt")
        Assert.That(File.ReadAllText(log), Does.Contain("Fehlertext 4711"))
        Dim mails = NewFiles(Outbox, t0.AddSeconds(-1)).Where(Function(f) File.ReadAllText(f).Contains("ObnoTia Error Log")).ToArray()
        Assert.That(mails.Length, [Is].EqualTo(1))
        Assert.That(File.ReadAllText(mails(0)), Does.Contain("To: service@vendor.example").And.Contain("filename=""CvOErrorLog.txt"""))
        Assert.That(Bugs(t0), [Is].Empty, "no error reported")
    End Sub

    <Test>
    Public Sub SmtpMailsErrorLogAndZippedLicenceRequest()
        Dim t0 = DateTime.UtcNow
        CvO.Cvo_Mail_Send("ErrorLog", "Fehlerbericht 0815")
        CvO.CvO_WriteFile("LizenzRequest", "Anfrage 4242")
        Dim liz = Path.Combine(CvO.CvO_AppPath("Liztmp"), "CvOLiz.txt")
        ' Zipping puts CvOLiz.zip into the tmp folder and removes the request text, as the two
        ' assertions below show.
        CvO.CvO_Zip_File(liz)
        Dim zip = Path.Combine(CvO.CvO_AppPath("tmp"), "CvOLiz.zip")
        Assert.That(File.Exists(zip), "zipped")
        Assert.That(File.Exists(liz), [Is].False, "request text removed after zipping")
        CvO.Cvo_Mail_Send("LicenseRequest", "Anfrage 4242")
        ' The mail sink under Srv receives both messages. Sorting by name puts the error-log mail
        ' first and the licence request second.
        Dim mails = NewFiles(Path.Combine(Srv, "mail"), t0)
        Assert.That(mails.Length, [Is].EqualTo(2), "two mails in the sink " & Srv)
        Dim err = File.ReadAllText(mails(0)), req = File.ReadAllText(mails(1))
        Assert.That(err, Does.Contain("cases@bugtracker.example").And.Contain("Fehlerbericht 0815"))
        Assert.That(req, Does.Contain("license@vendor.example").And.Contain("CvOLiz.zip"))
        ' The licence mail must carry the zip's exact bytes; CRLFs are removed because MIME wraps
        ' base64 lines.
        Assert.That(req.Replace(vbCrLf, ""), Does.Contain(Convert.ToBase64String(File.ReadAllBytes(zip))))
        Assert.That(AddinHost.Closed.Count, [Is].EqualTo(2), "each sent mail is confirmed")
        Assert.That(Bugs(t0), [Is].Empty, "no error reported")
    End Sub

    <Test>
    Public Sub ErrorLogSubmitsTheBugReport()
        Dim t0 = DateTime.UtcNow
        Try
            ' Thrown rather than constructed, so the exception has a stack trace naming this
            ' method, which the report must contain.
            Throw New InvalidOperationException("Testfehler 1234")
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
        Dim reports = Bugs(t0)
        Assert.That(reports.Length, [Is].EqualTo(1), "one report at " & Srv)
        Dim r = File.ReadAllText(reports(0))
        Assert.That(r, Does.Contain("System.InvalidOperationException: Testfehler 1234").And.Contain("[ScoutProject]" & vbLf & "CvO"))
        Assert.That(r, Does.Contain("ErrorLogSubmitsTheBugReport"), "stack trace sent")
    End Sub

    <Test>
    Public Sub UpdateCheckDownloadsTheNewVersion()
        Dim downloads = Path.Combine(Srv, "downloads")
        ' 5000 known bytes, compared byte for byte with the downloaded copy.
        Dim payload = Enumerable.Range(0, 5000).Select(Function(i) CByte(i Mod 251)).ToArray()
        Dim served = Path.Combine(downloads, "version.txt")
        ' The served version file is saved and put back in Finally, so other tests see it
        ' unchanged.
        Dim before = If(File.Exists(served), File.ReadAllText(served), Nothing)
        File.WriteAllText(served, "99.0.0.0" & vbLf)
        File.WriteAllBytes(Path.Combine(downloads, "ChartvizerOffice.zip"), payload)
        Try
            Dim tmp = CvO.CvO_AppPath("tmp")
            Dim t0 = DateTime.UtcNow
            M.AdxRibbonButton204.PerformClick()
            ' The download goes on while the form is shown; it ends with the failed opening of the zip.
            For k = 1 To 100
                If Bugs(t0).Length > 0 Then Exit For
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            Next
            Assert.That(File.ReadAllText(Path.Combine(tmp, "version.txt")).Trim(), [Is].EqualTo("99.0.0.0"))
            Assert.That(File.ReadAllBytes(Path.Combine(tmp, "ChartvizerOffice.zip")), [Is].EqualTo(payload))
            ' The request log shows the zip was fetched over https.
            Assert.That(File.ReadAllText(Path.Combine(Srv, "servers.log")), Does.Contain("https GET www.update-host.example/downloads/ChartvizerOffice.zip"), "the update comes over https")
            Assert.That(AddinHost.Closed, Has.Count.EqualTo(1), "the download form")
            ' Opening the zip afterwards (Process.Start) is all that may fail: Mono cannot open files or links.
            Assert.That(Bugs(t0).Select(Function(f) File.ReadAllText(f)), Has.All.Contain("StartWithShellExecuteEx"))
        Finally
            ' Deletes the version file if it did not exist before, otherwise restores its old
            ' content.
            If before Is Nothing Then File.Delete(served) Else File.WriteAllText(served, before)
            File.Delete(Path.Combine(downloads, "ChartvizerOffice.zip"))
        End Try
    End Sub

    <Test>
    Public Sub ChartPaneAlertsANewerVersion()
        Dim served = Path.Combine(Srv, "downloads", "version.txt")
        Dim before = If(File.Exists(served), File.ReadAllText(served), Nothing)
        File.WriteAllText(served, "99.0.0.0" & vbLf)
        Try
            ' Creating a ChartPane runs the version check, which opens the alert while the served
            ' version is newer.
            Using pane As New ChartPane()
                Dim alert = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = "Chartvizer Office Update")
                Assert.That(alert, [Is].Not.Null, "update alert shown")
                ' Closed here so the checks below do not find this alert still open.
                alert.Close()
            End Using
            For Each older In {CvO.CvO_CheckCurrentVersion(), "0.9.10.0"}
                File.WriteAllText(served, older)
                Using pane As New ChartPane()
                    Assert.That(Application.OpenForms.Cast(Of Form).Any(Function(f) f.Text = "Chartvizer Office Update"), [Is].False, older & ": no alert")
                End Using
            Next
        Finally
            If before Is Nothing Then File.Delete(served) Else File.WriteAllText(served, before)
        End Try
    End Sub

    <Test>
    Public Sub HelpLinksOpenTheirPages()
        ' Under Mono 6.8 Process.Start(url) fails ("Cannot find the specified file") even with xdg-open on PATH.
        Try
            ' A link opened through Process.Start is the probe; if the runtime throws
            ' Win32Exception, the test is ignored.
            Process.Start("http://127.0.0.1/")
        Catch ex As System.ComponentModel.Win32Exception
            Assert.Ignore("this runtime cannot open links (Process.Start: " & ex.Message & ")")
        End Try
        Dim opened = Path.Combine(Bin, "opened")
        ' Removes lines from earlier runs, so only this test's four links are read.
        File.Delete(opened)
        Dim t0 = DateTime.UtcNow
        For Each b In {M.AdxRibbonButton177, M.AdxRibbonButton178, M.AdxRibbonButton179, M.AdxRibbonButton205}
            b.PerformClick()
        Next
        Dim deadline = DateTime.Now.AddSeconds(5)
        ' xdg-open runs in other processes, so the test waits up to 5 s until four lines have been
        ' written.
        While (Not File.Exists(opened) OrElse File.ReadAllLines(opened).Length < 4) AndAlso DateTime.Now < deadline
            Threading.Thread.Sleep(50)
        End While
        ' The lines must come in click order, one link per button.
        Assert.That(File.ReadAllLines(opened), [Is].EqualTo({
            "http://feedback.vendor.example/knowledgebase",
            "http://www.vendor.example/dokumentation/produkt/dokumentation",
            "http://www.vendor.example/videotutorials/howto/videotutorials",
            "https://feedback.vendor.example/forums/214841-general"}))
        Assert.That(Bugs(t0), [Is].Empty, "no error reported")
    End Sub
End Class
