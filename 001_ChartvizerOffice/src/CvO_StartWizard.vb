' Shows a welcome dialog whose display at load depends on a start mode read through CvO, and whose
' checkbox stores that mode again. Ticking the box stores False and unticking stores True at once.
' OK and Cancel also store False when the box is ticked, then close with their dialog result.
' Three buttons load help pages into the embedded browser, one only closes the dialog, and one
' shows a task pane. Each handler passes any exception to CvO.CvO_ErrorLog instead of letting it
' escape.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports sev.Mail

''' <summary>
''' Welcome dialog. The stored start mode decides whether it shows, and the checkbox writes that
''' mode back as False when ticked and True when unticked.
''' </summary>
Public Class CvO_StartWizard

    Private Sub CvO_StartWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' A stored True keeps the dialog and brings it forward; any other value disposes the
            ' form while it is still loading.
            Dim CvO_StartOpenState As Boolean = CvO.CvO_StartWizardOpenModus_Get()
            If CvO_StartOpenState = True Then
                Me.BringToFront()
            Else
                Dispose()
            End If
            Me.BringToFront()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            ' Only a checked box writes False here. Unchecking it writes True back in its handler.
            If CheckBox1.Checked Then
                CvO.CvO_StartWizardOpenModus(False)
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Try
            ' This follows the same rule as OK, so a ticked box stores False whichever of the two
            ' buttons closes the dialog.
            If CheckBox1.Checked Then
                CvO.CvO_StartWizardOpenModus(False)
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub


    Private Sub SevButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SevButton1.Click
        Try
            ' This closes without writing the mode, so the stored value is whatever the checkbox
            ' handler last wrote.
            Me.Close()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub SevButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SevButton3.Click
        Try
            ' Each of these three buttons loads a fixed page into the embedded browser, and the
            ' dialog stays open.
            WebBrowser1.Navigate("http://www.product-site.example/dokumentation/produkt/dokumentation")
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub SevButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SevButton4.Click
        Try
            WebBrowser1.Navigate("http://www.product-site.example/forum")
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub SevButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SevButton5.Click
        Try
            WebBrowser1.Navigate("http://www.product-site.example/videotutorials/howto/videotutorials")
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' This keeps the dialog above other windows.
        Me.TopMost = True

    End Sub

    Private Sub SevButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SevButton6.Click
        Try
            Dim propForm As EigenePane
            ' If the cast or any later step throws, the error is logged and Close is skipped, so
            ' the dialog stays open.
            propForm = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem7.TaskPaneInstance, EigenePane)
            propForm.Visible = True
            propForm.OutBar1.Group = 1
            propForm.Select()
            Me.Close()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Try
            ' The mode is written on every change, so the stored value follows the box even when
            ' no button writes it.
            If CheckBox1.Checked = True Then
                CvO.CvO_StartWizardOpenModus(False)
            Else
                CvO.CvO_StartWizardOpenModus(True)
            End If
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub
End Class
