' Lets the user attach the series chosen in the workplace pane's chart list to a custom axis on
' the chart pane's TChart1, picked by title or name from ComboBox1. CustomAxisMode decides whether
' the series' horizontal or vertical custom axis is set. Once a choice is applied, the form closes
' itself.
Imports Steema.TeeChart

Public Class CvO_CustomAxisSelector

    Public Sub New()
        InitializeComponent()
    End Sub

    Private _customAxisMode As String
    ''' <summary>
    ''' Should be set before the user picks an item. Only the exact value "vertical" selects the
    ''' vertical branch.
    ''' </summary>
    Friend Property CustomAxisMode() As String
        Get
            Return _customAxisMode
        End Get
        Set(ByVal value As String)
            _customAxisMode = value
        End Set
    End Property

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            Dim wksCPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            ' This list index is used directly as the series index in TChart1.Series.
            Dim selectedChart As Integer = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane).ChartListBox1.SelectedIndex
            Dim comboBoxString As String = ComboBox1.SelectedItem.ToString()

            'If customAxis = Nothing ===> Horizontal axis
            Select Case CustomAxisMode
                ' Any value other than "vertical" lands here, including Nothing or "Vertical" in a
                ' different case.
                Case Is = "horizontal", Is <> "vertical"
                    ' The loop does not stop at the first match, so if several axes share a name,
                    ' the last one wins. With no match, the series is left unchanged.
                    For iCunt As Int32 = 0 To wksCPane.TChart1.Axes.Custom.Count - 1
                        If wksCPane.TChart1.Axes.Custom.Item(iCunt).TitleOrName = comboBoxString Then
                            wksCPane.TChart1.Series(selectedChart).HorizAxis = Styles.HorizontalAxis.Custom
                            wksCPane.TChart1.Series(selectedChart).CustomHorizAxis = wksCPane.TChart1.Axes.Custom.Item(iCunt)
                        End If
                    Next
                Case Else
                    For iCunt As Int32 = 0 To wksCPane.TChart1.Axes.Custom.Count - 1
                        If wksCPane.TChart1.Axes.Custom.Item(iCunt).TitleOrName = comboBoxString Then
                            wksCPane.TChart1.Series(selectedChart).VertAxis = Styles.VerticalAxis.Custom
                            wksCPane.TChart1.Series(selectedChart).CustomVertAxis = wksCPane.TChart1.Axes.Custom.Item(iCunt)
                        End If
                    Next
            End Select

            wksCPane = Nothing
            comboBoxString = Nothing
            selectedChart = Nothing
            ' Reached whether or not an axis matched.
            CloseCustomAxisTool()

        Catch ex As Exception
            ' On an exception the error is shown and logged, and the form stays open.
            MessageBox.Show(ex.ToString)
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub CloseCustomAxisTool()
        Try
            Me.Close()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

End Class
