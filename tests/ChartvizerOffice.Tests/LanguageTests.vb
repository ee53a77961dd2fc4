Imports System.Threading

''' <summary>The language buttons switch which strings the messages show.</summary>
Public Class LanguageTests
    <Test>
    Public Sub RibbonLanguageButtonsSwitchMessageTexts()
        ' The buttons change both thread cultures, so both are put back in Finally from this one
        ' saved culture.
        Dim before = Thread.CurrentThread.CurrentCulture
        Try
            AddinHost.Module1.AdxRibbonButton203.PerformClick()
            Assert.That(Thread.CurrentThread.CurrentUICulture.Name, [Is].EqualTo("en-US"))
            ' Clearing first makes Has.Some look only at the boxes shown by the next call.
            AddinHost.Closed.Clear()
            ChartvizerOffice.CvO.CvO_ShowInfoBoxen("NoDataSource")
            Assert.That(AddinHost.Closed, Has.Some.Contains("No data source"))

            ' Ribbon 202 switches back to German; the same key then has to give the German text.
            AddinHost.Module1.AdxRibbonButton202.PerformClick()
            Assert.That(Thread.CurrentThread.CurrentUICulture.Name, [Is].EqualTo("de-DE"))
            AddinHost.Closed.Clear()
            ChartvizerOffice.CvO.CvO_ShowInfoBoxen("NoDataSource")
            Assert.That(AddinHost.Closed, Has.Some.Contains("keine Datenquelle"))
        Finally
            Thread.CurrentThread.CurrentCulture = before
            Thread.CurrentThread.CurrentUICulture = before
        End Try
    End Sub
End Class
