''' <summary>
''' Excel task pane that, each time before it is shown, makes the current add-in module's
''' AdxRibbonTab2 visible if it is hidden. Double-clicking the pane shows the event arguments' text
''' in a message box. Exceptions in both handlers are passed to CvO_ErrorLog instead of escaping the
''' event, and the Enter handler does nothing.
''' </summary>
Public Class InklinometerPane

    Sub New()
        InitializeComponent()

    End Sub

    Private Sub TelerikTestPane_ADXBeforeTaskPaneShow(ByVal sender As System.Object, ByVal e As AddinExpress.XL.ADXBeforeTaskPaneShowEventArgs) Handles Me.ADXBeforeTaskPaneShow
        Try
            Dim addinModule As AddinModule = AddinModule.CurrentInstance
            If Not addinModule.AdxRibbonTab2.Visible Then
                addinModule.AdxRibbonTab2.Visible = True
            End If

        Catch ex As Exception
            CvO_ErrorLog(ex)

        End Try
    End Sub

    Private Sub TelerikTestPane_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        Try
            MsgBox(e.ToString())

        Catch ex As Exception
            CvO_ErrorLog(ex)

        End Try

    End Sub

    Private Sub InklinometerPane_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Enter

    End Sub

End Class
