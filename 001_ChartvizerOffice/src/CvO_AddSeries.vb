' A Windows Forms dialog that adds a series to the chart in the Excel task pane. The user's
' row/column choice and option combo boxes are read, and CvO_AddSeriesDataCheck checks the
' imported grid against the chosen direction. SevButton3_Click passes the options to
' CvO.CvO_AddSeriesToChart and switches the dialog to its next page. When the form is disposed,
' the pane leaves import mode, the ribbon icon is reset, and the series-type choices are shown
' again based on whether the pane chart already has series.
Imports ChartvizerOfficeCore
Imports Steema.TeeChart
Imports AddinExpress.XL
Imports Telerik.WinControls.UI
Imports Telerik.WinControls

Partial Public Class CvO_AddSeries
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores add-in state when the dialog goes away. If the task pane is not a ChartPane,
    ''' TryCast yields Nothing and the ImportMode access throws; the error is logged and the later
    ''' steps are skipped.
    ''' </summary>
    Private Sub CvO_AddSeries_Disposed(ByVal sender As Object, ByVal e As EventArgs)

        Try

        Dim pane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

        CvO_AddSeries_FirstOpen = True

        pane.ImportMode = False


        AddinModule.CurrentInstance.CvO_ChangeRibbonIcon("DataSelectionModeOff")


        ' The add-series type choices are enabled only when the pane chart already holds at least
        ' one series.
        If pane.TChart1.Series.Count > 0 Then
            CvO.CvO_ShowAddSeriesTyps(True)
        Else
            CvO.CvO_ShowAddSeriesTyps(False)
        End If

        MyBase.Dispose()


        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try


    End Sub

    ''' <summary>
    ''' For the line series type ("Linie"), checks that the grid has enough data for the chosen
    ''' direction and offers to pick new data or switch direction. MessageBox returns a
    ''' DialogResult, which is compared against MsgBoxResult members that share its values.
    ''' </summary>
    Function CvO_AddSeriesDataCheck(ByVal CheckResult As String) As Boolean
        Try

            ' "Zeile" is the by-row direction. An empty grid (RowCount below 1) triggers the
            ' warning.
            If CheckResult = "Zeile" Then

                If CvO.ImportSeriesTyp() = "Linie" Then
                If DataGridView1.RowCount < 1 Then
                    Select Case MessageBox.Show("Ihr Daten besitzen nicht genug Zeile um diesen Graphentyp zu erzeugen! Möchten Sie neue Daten auswählen?", "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                        Case MsgBoxResult.Yes
                            Close()
                            Exit Function
                        Case MsgBoxResult.No
                            ' ColumnCount - 1 leaves out the first column, so a switch to columns
                            ' is offered only with three or more columns. With two columns, 2 - 1
                            ' = 1 is not above 1, so neither Close nor a switch happens and the
                            ' form stays open.
                            If DataGridView1.ColumnCount - 1 > 1 Then
                                Select Case MessageBox.Show("Möchten Sie den Graphen nach Spalten erstellen?", "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                                    Case MsgBoxResult.Yes
                                        RadioButton2.Checked = True
                                        Exit Function
                                    Case MsgBoxResult.No
                                        Close()
                                        Exit Function
                                End Select
                            End If
                    End Select
                End If
                End If


                    
            End If

            ' "Spalte" is the by-column direction. It warns when at most one grid column exists
            ' (ColumnCount - 1 < 1), and offers rows only if more than one row exists.
            If CheckResult = "Spalte" Then

                If CvO.ImportSeriesTyp() = "Linie" Then
                    If DataGridView1.ColumnCount - 1 < 1 Then
                        Select Case MessageBox.Show("Ihr Daten besitzen nicht genug Spalten um diesen Graphentyp zu erzeugen! Möchten Sie neue Daten auswählen?", "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                            Case MsgBoxResult.Yes
                                Close()
                                Exit Function
                            Case MsgBoxResult.No

                                If DataGridView1.RowCount > 1 Then
                                    Select Case MessageBox.Show("Möchten Sie den Graphen nach Zeilen erstellen?", "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                                        Case MsgBoxResult.Yes
                                            RadioButton1.Checked = True
                                            Exit Function
                                        Case MsgBoxResult.No
                                            Close()
                                            Exit Function
                                    End Select
                                End If
                        End Select
                    End If
                End If

            End If


        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try

    End Function

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs)


    End Sub

    ''' <summary>
    ''' Closes the dialog; any exception while closing is logged instead of propagating.
    ''' </summary>
    Private Sub Cancel_Button_Click_1(ByVal sender As Object, ByVal e As EventArgs)
        Try

            Close()


        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try

    End Sub

    Private Sub Button2_Click_1(ByVal sender As Object, ByVal e As EventArgs)


    End Sub

    ''' <summary>
    ''' Collects the chart options and builds the series. -1 marks "auto" or an empty choice, and 0
    ''' is used for month combo boxes that are hidden. Non-numeric text in a visible box makes
    ''' CInt/CDbl throw; the error is logged and nothing is added.
    ''' </summary>
    Private Sub SevButton3_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim Seitenzahl As Double

            If (ComboBox1.Text = "auto") Then
                Seitenzahl = -1
            Else
                ' CInt rounds fractional text to an integer before it is stored in the Double.
                Seitenzahl = CInt(ComboBox1.Text)
            End If

            Dim Q2progressive As Double

            ' In VB, comparing a String with Nothing via = also matches an empty string, so a
            ' blank box gives -1.
            If (ComboBox2.Text = Nothing) Then
                Q2progressive = -1
            Else
                Q2progressive = CInt(ComboBox2.Text)
            End If

            Dim Q3projection As Double

            If (ComboBox3.Text = Nothing) Then
                Q3projection = -1
            Else
                Q3projection = CInt(ComboBox3.Text)
            End If

            Dim LastMonths As Double

            LastMonths = If(ComboBox4.Visible = True, CDbl(ComboBox4.Text), 0)

            Dim ForecastsMonths As Double

            ForecastsMonths = If(ComboBox5.Visible = True, CDbl(ComboBox5.Text), 0)

            Dim Monthsbyearly As Double

            Monthsbyearly = If(ComboBox6.Visible = True, CDbl(ComboBox6.Text), 0)

            Dim ByMonth As Double

            ByMonth = If(ComboBox7.Visible = True, CDbl(ComboBox7.Text), 0)


            Dim Direthorizont As Boolean

            If (RadioButton1.Checked = True) Then
                Direthorizont = True
            Else
                Direthorizont = False
            End If

            ' RadioButton1 selects the by-row direction; the boolean goes through ToString and
            ' CBool and comes back unchanged.
            CvO.CvO_AddSeriesToChart(CBool(Direthorizont.ToString), CvO.ImportSeriesTyp.ToString(), Seitenzahl, CheckBox1.Checked, Q2progressive, Q3projection, LastMonths, ForecastsMonths, Monthsbyearly, ByMonth)

            ' After a series is added, the button is relabelled to offer creating another graph,
            ' and the helper pictures give way to TextBox4.
            RadButton3GraphenErstellen.Text = "Weiteren Graphen erstellen"
            RadButton3GraphenErstellen.Visible = True
            PictureBox2.Visible = False
            PictureBox3.Visible = False
            PictureBox4.Visible = False
            TextBox4.Visible = True
            Dim pane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            ' Together these two checks make the dialog's preview chart match the pane chart's 3D
            ' setting.
            If pane.TChart1.Aspect.View3D = True Then
                TChart1.Aspect.View3D = True
            End If

            If pane.TChart1.Aspect.View3D = False Then
                TChart1.Aspect.View3D = False
            End If

            ' Moves to the second page (index 1) of the page view.
            RadPageView1.SelectedPage = RadPageView1.Pages.Item(1)

        Catch ex As Exception
        	CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub SevButton4_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try

            Me.Close()

        Catch ex As Exception
        	CvO.CvO_ErrorLog(ex)
        End Try


    End Sub

#Region "Declerations"

    ''' <summary>
    ''' DataGridView1 holds the imported data; its row and column counts drive
    ''' CvO_AddSeriesDataCheck.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' TChart1 is the dialog's own preview chart, separate from the task pane's TChart1.
    ''' </summary>
    Friend WithEvents TChart1 As Steema.TeeChart.TChart
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Private WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Private WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Private WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Private WithEvents RadPageView1 As Telerik.WinControls.UI.RadPageView


    Friend WithEvents RadButton3GraphenErstellen As Telerik.WinControls.UI.RadButton

#End Region

End Class
