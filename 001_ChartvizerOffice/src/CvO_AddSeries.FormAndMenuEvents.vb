' These event handlers let the user pick a series type and data columns from the table imported
' into the chart pane, then pass the choices to CvO_AddSeriesToChart. Choices flow through
' ChangeSeriesOffer (which types are offered), the shared ImportSeriesTyp field set by the
' gallery, and combo boxes filled from the chart pane's DataSet1. CvO_AddSeriesReady decides
' whether the create button is visible. Loading binds the pane's first table to the grid. Closing
' the form, or clicking RadButton5, turns the pane's ImportMode off and sets
' CvO_AddSeries_FirstOpen back to True. Most handlers catch exceptions and pass them to
' CvO_ErrorLog.
Imports System.Threading
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Partial Public Class CvO_AddSeries
    Inherits System.Windows.Forms.Form


#Region "Eigenentwickelte Funktionen für Combobox SeriesTyp"
    ''' <summary>
    ''' Offers the same series choice as RadButton3Variablen_Click, but has no Handles clause of its
    ''' own.
    ''' </summary>
    Private Sub SevButton6_Click(sender As Object, e As EventArgs)

        Try

            ChangeSeriesOffer("Flaeche3")

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try


    End Sub

    Private Sub SevButton5_Click(sender As Object, e As EventArgs)

        Try

            ChangeSeriesOffer("5V")

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try


    End Sub

    ''' <summary>
    ''' ComboBox7 is the fourth extra value box, so it is visible only when the chosen type needs
    ''' four values (index 6 \ 2 = 3 &lt; count). For the type "Vector3D", the create button is
    ''' shown directly, without the CvO_AddSeriesReady check.
    ''' </summary>
    Private Sub ComboBox7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox7.SelectedIndexChanged

        Try

            CvO_AddSeriesChecks("SeriesValues", ComboBox7.Text, CheckBox1.CheckState)

            If ImportSeriesTyp = "Vector3D" Then

                RadButton3GraphenErstellen.Visible = True

            End If

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try


    End Sub

    ''' <summary>
    ''' Resets the shared state the form set up, so the next opening starts fresh: the ribbon icon
    ''' goes back to the off state, FirstOpen is set to True and the chart pane leaves import mode.
    ''' </summary>
    Private Sub CvO_AddSeries_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        Try

            Dim DeactivateFirstPane As ChartPane

            DeactivateFirstPane = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance

            AddinModule.CurrentInstance.CvO_ChangeRibbonIcon("DataSelectionModeOff")

            CvO_AddSeries_FirstOpen = True

            DeactivateFirstPane.ImportMode = False

            ' Disposing releases the form and its controls, so this instance cannot be shown again
            ' and a new one is needed.
            MyBase.Dispose()


        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

    End Sub

    Private Sub CvO_AddSeries_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try

            ' Culture names such as "de-DE" or "de-AT" contain "de" and select the German resource
            ' strings; names such as "en-US" select the English ones.
            If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") = True Then

                RadDropDownButton2Variablen.Text = My.Resources.CvO_Strings.Variablen2
                RadMenuButtonItem1.Text = My.Resources.CvO_Strings.Balken
                RadMenuButtonItem2.Text = My.Resources.CvO_Strings.Linie
                RadMenuButtonItem3.Text = My.Resources.CvO_Strings.Netz
                RadMenuButtonItem4.Text = My.Resources.CvO_Strings.Flaeche
                RadMenuButtonItem5.Text = My.Resources.CvO_Strings.Kreis

            Else

                RadDropDownButton2Variablen.Text = My.Resources.CvO_Strings_en.Variablen2
                RadMenuButtonItem1.Text = My.Resources.CvO_Strings_en.Balken
                RadMenuButtonItem2.Text = My.Resources.CvO_Strings_en.Linie
                RadMenuButtonItem3.Text = My.Resources.CvO_Strings_en.Netz
                RadMenuButtonItem4.Text = My.Resources.CvO_Strings_en.Flaeche
                RadMenuButtonItem5.Text = My.Resources.CvO_Strings_en.Kreis


            End If


            Dim DeactivateFirstPane As ChartPane

            DeactivateFirstPane = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance

            Me.ChartListBox1.Chart = DeactivateFirstPane.TChart1


            Me.ChartListBox1.Chart = Me.TChart1

            Dim SourceData As DataSet
            ' Table 0 of the pane's data set is the data source for this form; if the set has no
            ' table, the exception is caught and logged and the grid stays empty.
            SourceData = DeactivateFirstPane.DataSet1
            GalleryPanel5.View3D = False

            For i = 0 To SourceData.Tables(0).Rows.Count - 1

                Dim row As DataRow
                row = SourceData.Tables(0).Rows(i)

                If SourceData.Tables(0).Rows(i)(0).GetType.FullName <> "System.String" Then

                    i = i + 1

                    If i > 0 Then

                        Exit For

                    End If
                End If
            Next


            ' The grid is bound to the pane's own DataTable, so edits made in the grid change the
            ' same table that the chart pane holds.
            DataGridView1.DataSource = SourceData.Tables(0)
            DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells


        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

    End Sub


    Private Sub PaintGridView()

        DataGridView1.Visible = True


    End Sub

    ''' <summary>
    ''' Runs for every cell painted, so the chart stays hidden while the grid draws. When Tag is 1,
    ''' the row numbers 0, 1, 2, … are drawn at x = 12, starting 4 pixels below the first row's
    ''' height. With rows 22 high, the numbers sit at y = 26, 48, 70, and so on.
    ''' </summary>
    Private Sub DataGridView1_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles DataGridView1.CellPainting

        TChart1.Visible = False

        If DataGridView1.Tag = 1 Then


            Dim X As Integer
            Dim Y As Integer

            X = 0
            Y = DataGridView1.Rows(0).Height + 4

            For Each row As DataGridViewRow In DataGridView1.Rows

                e.Graphics.DrawString(X.ToString(), Me.Font _
           , Brushes.Black, New Point(12, Y))
                Y += row.Height
                X = X + 1


            Next

        End If


    End Sub


#End Region

#Region "ChartListBox"

    Private Sub ChartListBox1_DisplayMemberChanged(sender As Object, e As EventArgs) Handles ChartListBox1.DisplayMemberChanged


    End Sub

    Private Sub ChartListBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ChartListBox1.SelectedValueChanged

    End Sub

    Private Sub ChartListBox1_ValueMemberChanged(sender As Object, e As EventArgs) Handles ChartListBox1.ValueMemberChanged


    End Sub

    ''' <summary>
    ''' Maps the selected entry to the workplace list by assuming this list holds the last entries
    ''' of that list. With 5 workplace items, 2 here and index 1 selected: 5 − 2 + 1 = 4, so the
    ''' workplace item at index 4 gets this item's title. With nothing selected, SelectedItem is
    ''' Nothing and the exception is logged.
    ''' </summary>
    Private Sub ChartListBox1_Leave(sender As Object, e As EventArgs) Handles ChartListBox1.Leave

        Try
            Dim PaneWorkplace As WorkplacePane

            PaneWorkplace = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance

            Dim CLBCountWorkplace As Int16 = PaneWorkplace.ChartListBox1.Items.Count

            Dim CLBCount As Int16 = ChartListBox1.Items.Count

            Dim CLBFullIndex As Int16 = CShort(CLBCountWorkplace - CLBCount) + ChartListBox1.GetItemText(ChartListBox1.SelectedIndex)

            PaneWorkplace.ChartListBox1(CLBFullIndex).Title = ChartListBox1.SelectedItem.ToString



        Catch ex As Exception


            CvO_ErrorLog(ex)

        End Try


    End Sub

#End Region

#Region "Button Click"

    ''' <summary>
    ''' Offers the same series choice as RadButton1_Click.
    ''' </summary>
    Private Sub SevButton7_Click(sender As Object, e As EventArgs)

        Try

            ChangeSeriesOffer("4V")

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

    End Sub

#End Region

#Region "PageView"

    Private Sub RadPageView1_SelectedPageChanged(sender As Object, e As EventArgs) Handles RadPageView1.SelectedPageChanged

        Try

            ' Only a page whose text contains "Daten" hides the chart; every other page shows it
            ' again.
            If RadPageView1.SelectedPage.ToString.Contains("Daten") Then

                Me.TChart1.Visible = False
                'wichtig, ich warte, warum weiß ich selbst nicht
                Threading.Thread.Sleep(100)
            Else

                Me.TChart1.Visible = True

            End If


        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

    End Sub

#End Region

#Region "Series Add"

    Private Sub RadMenuButtonItem1_Click(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Each of the five menu items follows this pattern: it offers its type group, then sets Tag to
    ''' "AddBack" so the next click on the drop-down button goes back. The button text becomes the
    ''' localized "back" string.
    ''' </summary>
    Private Sub RadMenuButtonItem1_Click_1(sender As Object, e As EventArgs) Handles RadMenuButtonItem1.Click

        Try

            ChangeSeriesOffer("Balken")

            RadDropDownButton2Variablen.Tag = "AddBack"

            If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") = True Then

                RadDropDownButton2Variablen.Text = My.Resources.CvO_Strings.Zurueck

            Else

                RadDropDownButton2Variablen.Text = My.Resources.CvO_Strings_en.Zurueck

            End If

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

    End Sub

    Private Sub RadMenuButtonItem2_Click(sender As Object, e As EventArgs) Handles RadMenuButtonItem2.Click

        Try

            ChangeSeriesOffer("Linie")

            RadDropDownButton2Variablen.Tag = "AddBack"

            If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") = True Then

                RadDropDownButton2Variablen.Text = My.Resources.CvO_Strings.Zurueck

            Else

                RadDropDownButton2Variablen.Text = My.Resources.CvO_Strings_en.Zurueck

            End If

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try


    End Sub

    Private Sub RadMenuButtonItem3_Click(sender As Object, e As EventArgs) Handles RadMenuButtonItem3.Click

        Try

            ChangeSeriesOffer("Netz")

            RadDropDownButton2Variablen.Tag = "AddBack"

            If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") = True Then

                RadDropDownButton2Variablen.Text = My.Resources.CvO_Strings.Zurueck

            Else

                RadDropDownButton2Variablen.Text = My.Resources.CvO_Strings_en.Zurueck

            End If

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try


    End Sub

    ''' <summary>
    ''' When Tag is "AddBack", the offer is reset and the text set to the fixed German "2
    ''' Variablen", whatever the culture. Tag keeps "AddBack", so every later click goes back again.
    ''' </summary>
    Private Sub RadDropDownButton2Variablen_Click(sender As Object, e As EventArgs) Handles RadDropDownButton2Variablen.Click

        Try

            If RadDropDownButton2Variablen.Tag = "AddBack" Then


                ChangeSeriesOffer("Back")

                RadDropDownButton2Variablen.Text = "2 Variablen"

            Else


            End If

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try


    End Sub

    Private Sub RadMenuButtonItem4_Click(sender As Object, e As EventArgs) Handles RadMenuButtonItem4.Click

        Try

            ChangeSeriesOffer("Flaeche")

            RadDropDownButton2Variablen.Tag = "AddBack"

            If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") = True Then

                RadDropDownButton2Variablen.Text = My.Resources.CvO_Strings.Zurueck

            Else

                RadDropDownButton2Variablen.Text = My.Resources.CvO_Strings_en.Zurueck

            End If

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try


    End Sub

    Private Sub RadMenuButtonItem5_Click(sender As Object, e As EventArgs) Handles RadMenuButtonItem5.Click

        Try

            ChangeSeriesOffer("Kreis")

            RadDropDownButton2Variablen.Tag = "AddBack"

            If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") = True Then

                RadDropDownButton2Variablen.Text = My.Resources.CvO_Strings.Zurueck

            Else

                RadDropDownButton2Variablen.Text = My.Resources.CvO_Strings_en.Zurueck

            End If

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try


    End Sub

    Private Sub RadButton3Variablen_Click(sender As Object, e As EventArgs) Handles RadButton3Variablen.Click

        Try

            ChangeSeriesOffer("Flaeche3")

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try


    End Sub

    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click

        Try

            ChangeSeriesOffer("4V")

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

    End Sub

    Private Sub RadButton2_Click(sender As Object, e As EventArgs) Handles RadButton2.Click

        Try

            ChangeSeriesOffer("5V")

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

    End Sub

    Private Sub RadButton3_Click(sender As Object, e As EventArgs) Handles RadButton3.Click

        Try

            ChangeSeriesOffer("Netz")

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try


    End Sub

    Private Sub RadButton4_Click(sender As Object, e As EventArgs) Handles RadButton4.Click

        Try

            ChangeSeriesOffer("3D")

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Gathers the column choices and creates the series. ComboBox1 "auto", or an empty ComboBox2
    ''' or ComboBox3, becomes −1, and a hidden extra box becomes 0. For example, "auto", "", "2"
    ''' give −1, −1, 2. Text in the visible boxes is converted implicitly, so non-numeric text
    ''' throws and is logged.
    ''' </summary>
    Private Sub RadButton3GraphenErstellen_Click(sender As Object, e As EventArgs) Handles RadButton3GraphenErstellen.Click

        Try

            Dim TMP1 As Double
            If ComboBox1.Text = "auto" Then
                TMP1 = -1
            Else : TMP1 = CInt(ComboBox1.Text)
            End If

            Dim TMP2 As Double
            If ComboBox2.Text = Nothing Then
                TMP2 = -1
            Else : TMP2 = CInt(ComboBox2.Text)
            End If

            Dim TMP3 As Double
            If ComboBox3.Text = Nothing Then
                TMP3 = -1
            Else : TMP3 = CInt(ComboBox3.Text)
            End If

            Dim TMP4 As Double
            If ComboBox4.Visible = True Then
                TMP4 = ComboBox4.Text
            Else : TMP4 = 0
            End If

            Dim TMP5 As Double
            If ComboBox5.Visible = True Then
                TMP5 = ComboBox5.Text
            Else : TMP5 = 0
            End If

            Dim TMP6 As Double
            If ComboBox6.Visible = True Then
                TMP6 = ComboBox6.Text
            Else : TMP6 = 0
            End If

            Dim TMP7 As Double
            If ComboBox7.Visible = True Then
                TMP7 = ComboBox7.Text
            Else : TMP7 = 0
            End If

            Dim TMP8 As Boolean
            If RadioButton1.Checked = True Then
                TMP8 = True
            Else : TMP8 = False
            End If

            ' The direction flag is passed as the text "True" or "False", not as a Boolean.
            CvO_AddSeriesToChart(TMP8.ToString, ImportSeriesTyp.ToString, TMP1, CheckBox1.Checked, TMP2, TMP3, TMP4, TMP5, TMP6, TMP7)

            ' After a series is created, the button stays visible with new text, so further series
            ' can be added without leaving the form.
            RadButton3GraphenErstellen.Text = "Weiteren Graphen erstellen"
            RadButton3GraphenErstellen.Visible = True
            PictureBox2.Visible = False
            PictureBox3.Visible = False
            PictureBox4.Visible = False

            TextBox4.Visible = True


            Dim Paneactive As ChartPane

            Paneactive = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance

            ' Copies the 3D setting of the pane's chart to this form's preview chart, so the
            ' preview matches the chart the series went into.
            If Paneactive.TChart1.Aspect.View3D = True Then

                Me.TChart1.Aspect.View3D = True

            End If

            If Paneactive.TChart1.Aspect.View3D = False Then

                Me.TChart1.Aspect.View3D = False

            End If

            'Nachdem ein Graph erzeugt wurde muss der andere Pageview erzeugt werden

            RadPageView1.SelectedPage = RadPageView1.Pages(1)


        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Returns to the series type list and takes the ribbon button image from ImageList3 at index
    ''' 46. It opens both task panes again, ends import mode and disposes the form. Errors are shown
    ''' in a message box as well as logged.
    ''' </summary>
    Private Sub RadButton5_Click(sender As Object, e As EventArgs) Handles RadButton5.Click

        Try

            CvO_ShowAddSeriesTyps(True)

            Dim ChartPaneInstance As ChartPane
            ChartPaneInstance = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance

            Dim WorkplacePaneInstance As WorkplacePane
            WorkplacePaneInstance = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance

            With AddinModule.CurrentInstance

                .AdxRibbonButton51.ImageList = ImageList3
                .AdxRibbonButton51.Image = 46
                .AdxRibbonButton51.Visible = False
                .AdxRibbonButton51.Visible = True

            End With

            CvO_AddSeries_FirstOpen = True

            ChartPaneInstance.ImportMode = False

            ChartPaneInstance.RegionState = AddinExpress.XL.ADXRegionState.DisplayedOpen

            WorkplacePaneInstance.RegionState = AddinExpress.XL.ADXRegionState.DisplayedOpen

            MyBase.Dispose()

        Catch ex As Exception

            MessageBox.Show(ex.ToString)

            CvO_ErrorLog(ex)

        End Try


    End Sub

#Region "Graphentyp und Spalten"

    ' A click on a preview of the gallery chooses the type of the series to create; Line is
    ' called "Linie" as the column checks expect. The boxes 4 to 7 show as many further values
    ' as the type needs.
    Private Sub GalleryPanel5_OnChangeChart(sender As Object, e As EventArgs) Handles GalleryPanel5.OnChangeChart
        Try
            ' The type name of the first series in the chosen preview is the type id. "Line" is
            ' renamed, and other names such as "Bar" are kept as they are.
            Dim Typ As String = GalleryPanel5.SelectedChart(0).GetType.Name
            ImportSeriesTyp = If(Typ = "Line", "Linie", Typ)
            CvO_AddSeriesShowValues()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub CvO_AddSeriesShowValues()
        ' The eight controls form four pairs of box and label, shown pair by pair. With a count of
        ' 2, indices 0–3 (ComboBox4, Label10, ComboBox5, Label11) are visible and the rest hidden;
        ' with 0, all are hidden.
        Dim Anzahl As Integer = CvO_AddSeriesValueCount(ImportSeriesTyp)
        Dim Felder() As Control = {ComboBox4, Label10, ComboBox5, Label11, ComboBox6, Label12, ComboBox7, lbl1}
        For i = 0 To Felder.Length - 1
            Felder(i).Visible = i \ 2 < Anzahl
        Next
        ' Visibility changes which boxes must be filled, so readiness is checked again.
        CvO_AddSeriesReady()
    End Sub

    ' Series by rows (RadioButton1) or by columns (RadioButton2).
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        Try
            CvO_AddSeriesFillColumns()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    ' Fills the boxes with the numbers (0, 1, ...) of the columns of the imported data, or of its
    ' rows when the series run along rows; ComboBox1 offers "auto" (no captions) as well.
    Private Sub CvO_AddSeriesFillColumns()
        ' If the pane is not a ChartPane or holds no table, the boxes keep their old items and
        ' readiness is not rechecked.
        Dim CPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
        If CPane Is Nothing OrElse CPane.DataSet1.Tables.Count = 0 Then Exit Sub
        Dim Tabelle As DataTable = CPane.DataSet1.Tables(0)
        ' With 3 rows and 5 columns, series by columns give the items "0" to "4", and series by
        ' rows give "0" to "2".
        Dim Anzahl As Integer = If(RadioButton1.Checked, Tabelle.Rows.Count, Tabelle.Columns.Count)
        For Each Box As ComboBox In New ComboBox() {ComboBox1, ComboBox2, ComboBox3, ComboBox4, ComboBox5, ComboBox6, ComboBox7}
            ' The previous choice is kept when it is still among the new items. Otherwise
            ' ComboBox1 falls back to "auto" and the other boxes are cleared, which hides the
            ' create button until they are chosen again.
            Dim Wahl As String = Box.Text
            Box.Items.Clear()
            If Box Is ComboBox1 Then Box.Items.Add("auto")
            For i = 0 To Anzahl - 1
                Box.Items.Add(CStr(i))
            Next
            Box.Text = If(Box.Items.Contains(Wahl), Wahl, If(Box Is ComboBox1, "auto", ""))
        Next
        CvO_AddSeriesReady()
    End Sub

    ' The create button shows once a type is chosen and every visible value box holds a number.
    Private Sub CvO_AddSeriesReady()
        ' ComboBox3 is always required, while ComboBox1 and ComboBox2 are not checked. For
        ' example, with a type chosen, ComboBox3 at "1" and ComboBox4 visible but empty, the
        ' button stays hidden.
        Dim Bereit As Boolean = ImportSeriesTyp <> "" AndAlso ComboBox3.Text <> ""
        For Each Box As ComboBox In New ComboBox() {ComboBox4, ComboBox5, ComboBox6, ComboBox7}
            If Box.Visible AndAlso Box.Text = "" Then Bereit = False
        Next
        RadButton3GraphenErstellen.Visible = Bereit
    End Sub

#End Region

End Class
