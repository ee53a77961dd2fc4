''' <summary>
''' Once the pane is shown, it activates the add-in's ribbon tab and fills OutBar1 with the
''' "Templates" list, logging any exception; its group and item click handlers are empty, so clicks
''' do nothing.
''' </summary>
Public Class TemplatePane
    Private Sub OutBar1_GroupClick(ByVal sender As Object, ByVal e As sevSoft.OutBar.GroupClickEventArgs) Handles OutBar1.GroupClick

    End Sub
    Private Sub OutBar1_ItemClick(ByVal sender As Object, ByVal e As sevSoft.OutBar.ItemClickEventArgs) Handles OutBar1.ItemClick


    End Sub

    Private Sub TemplatePane_ADXAfterTaskPaneShow(ByVal sender As Object, ByVal e As AddinExpress.XL.ADXAfterTaskPaneShowEventArgs) Handles Me.ADXAfterTaskPaneShow

        Try
            AddinModule.CurrentInstance.AdxRibbonTab1.Activate()
            ' If the tab activation throws, the template list is not loaded, since both calls
            ' share one Try block.
            CvO.CvO_LoadPreparedFiles("Templates")
        Catch errExc As Exception
            CvO.CvO_ErrorLog(errExc)
        End Try
    End Sub
End Class
