' Hosts a TeeChart chart in a Word task pane and passes user actions on it to the shared CvO
' helpers. Before the pane is shown, a registration check that returns zero turns on a
' red-bordered header that labels the chart as a test version. A left click opens the chart editor
' modally. A right click opens the "ChartAllgemein" popup menu, and a menu handler starts a new
' chart. Each handler with code catches exceptions and hands them to CvO_ErrorLog instead of
' letting them propagate.
Imports System.Windows.Forms
 Imports System.Text

Imports Steema.TeeChart
Imports Telerik.WinControls.UI
 Imports System.Drawing
 Imports Steema.TeeChart.TeeFunctions
 Imports Steema.TeeChart.Drawing
 Imports Steema.TeeChart.Styles
 Imports System.Drawing.Drawing2D
 Imports System.Collections.ObjectModel
 Imports System.Threading
 Imports System
 Imports System.IO
 Imports System.Net
 Imports System.Text.RegularExpressions

 Imports Microsoft.Win32
 Imports System.Data

Imports AddinExpress.XL
Imports AddinExpress.MSO
Imports AddinExpress.WD
Imports ChartvizerOfficeCore

Public Partial Class ChartPaneWord
    Inherits ADXWordTaskPane

    Public Sub New()
        InitializeComponent()
    End Sub

    ' this is what to do after the task pane was created
    Private Sub ChartPaneWord_ADXBeforeTaskPaneShow(sender As Object, e As ADXBeforeTaskPaneShowEventArgs) Handles Me.ADXBeforeTaskPaneShow
        Try
            ' Only a result of exactly zero shows the test-version header; any other value leaves
            ' the header as designed.
            If CvO.sevLock_IsRegistered() = 0 Then
                Dim nHeader As Steema.TeeChart.Header
                nHeader = TChart1.Header
                nHeader.Visible = True
                nHeader.Text = "Chartvizer Office Testversion"
                nHeader.TextAlign = StringAlignment.Center
                nHeader.TextFormat = Steema.TeeChart.Drawing.TextFormat.Normal
                nHeader.Pen.Color = Color.Red
            End If
        Catch ex As System.Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub


    ' if user clicks in chart window then the chart editor should appear
    ' right click opens context menu
    Private Sub TChart1_Click(sender As Object, e As MouseEventArgs) Handles TChart1.Click
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                CvO.CvO_ShowPopUp("ChartAllgemein", e, 0, 0)
            Else
                ' ShowModal blocks this handler until the editor is closed.
                Editor1.ShowModal()
            End If
        Catch ex As System.Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub radMenuItem1_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub radMenuItem2_Click(sender As Object, e As EventArgs)
        Try
            MsgBox("*****")
            ' MsgBox is modal, so the new chart is created only after the message is dismissed.
            CvO.CvO_NewChart()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try

    End Sub

End Class
