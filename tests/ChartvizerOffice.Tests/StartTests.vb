''' <summary>J1: the start through the module's own events.</summary>
Public Class StartTests
    <Test>
    Public Sub StartWritesEncryptedTrialFileAndShowsPanes()
        Dim licence = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Chartvizer", "CvO_License.xts")
        Assert.That(File.Exists(licence), "licence file written at the first start")
        Assert.That(File.ReadAllText(licence), Does.Not.Contain("LizensTyp"), "the file is encrypted")
        Assert.That(ChartvizerOffice.CvO.CvO_Rbx_LizensTyp, [Is].EqualTo("Test"))
        Assert.That(AddinHost.Chart, [Is].Not.Null)
        Assert.That(AddinHost.Module1.AdxRibbonTab2.Visible, [Is].False)
    End Sub
End Class
