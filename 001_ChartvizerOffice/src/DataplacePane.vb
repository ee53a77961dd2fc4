' Rebuilds the chart pane's data grid whenever this Excel task pane is activated or has just been
' shown, but only while the chart holds at least one series, and switches to a ribbon tab just
' before the pane appears. Each handler finds the chart pane through the add-in module's task-pane
' collection item; if that cast yields Nothing, the resulting exception falls into the handler's
' Catch.
Imports AddinExpress.XL
Imports Microsoft.Office.Interop

Public Class DataplacePane
    Private Sub DataplacePane_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Try
            Dim db As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            Dim scp As DataplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem3.TaskPaneInstance, DataplacePane)
            Dim Cp As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            ' An empty chart leaves the existing grid untouched.
            If Cp.TChart1.Series.Count > 0 Then
                Cp.CvO_Create_Datagrid()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataplacePane_ADXAfterTaskPaneShow(ByVal sender As System.Object, ByVal e As AddinExpress.XL.ADXAfterTaskPaneShowEventArgs) Handles MyBase.ADXAfterTaskPaneShow
        Try

            Dim db As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            Dim scp As DataplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem3.TaskPaneInstance, DataplacePane)
            Dim Cp As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            If Cp.TChart1.Series.Count > 0 Then
                Cp.CvO_Create_Datagrid()
            End If


        Catch ex As Exception
            ' Unlike the Activated handler, which discards errors silently, failures here are
            ' shown to the user.
            MessageBox.Show(ex.ToString() & ex.Message)
        End Try
    End Sub

    Private Sub DataplacePane_ADXBeforeTaskPaneShow(ByVal sender As System.Object, ByVal e As AddinExpress.XL.ADXBeforeTaskPaneShowEventArgs) Handles MyBase.ADXBeforeTaskPaneShow
        Try
            ' Runs before the pane becomes visible, so the tab is already active when it appears;
            ' errors go to the add-in's log instead of a dialog.
            AddinMOdule.currentInstance.AdxRibbonTab1.Activate()

        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)

        End Try
    End Sub

End Class
