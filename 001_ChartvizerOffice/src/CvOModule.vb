' Toggles and edits TeeChart chart settings from Add-in Express task panes in Excel. Each method
' fetches the pane instances it needs by casting the TaskPaneInstance of a numbered
' AddinModule.CurrentInstance collection item to ChartPane, WorkplacePane, PropertyPane or
' GraphenPane. It then reads a list box selection or an axis name and flips or sets one property
' of TChart1's legend, series or axes. The series methods take the ChartListBox1 position as the
' TChart1.Series position, so both lists must stay in the same order. Every method wraps its work
' in Try and hands any exception to CvO_ErrorLog, so callers never see a failure. Option Strict
' Off lets the code assign InputBox text and Excel cell values straight to numeric chart
' properties through implicit conversion.
Option Strict Off
Option Explicit On

Imports System.Reflection
Imports Steema.TeeChart.Tools
Imports Steema.TeeChart.Styles
Imports Steema.TeeChart
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Word
Imports System.Drawing.Printing
Imports Telerik.WinControls.UI

Partial Module CvO

#Region " Series Übersicht"

    'Ausblenden von Series über Kontextmenü
    Public Function CvO_Series_Legende_Visible() As Boolean
        Try
            ' The property pane and the chart pane come from different numbered task pane items,
            ' so these casts fail if an item holds another pane type.
            Dim FRMPROPS As PropertyPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
            Dim FRMCHART As ChartPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            ' SelectedIndex is -1 when no legend entry is picked in ListBox31. In that case the
            ' property pane is opened on the legend group and the Legend info box is shown instead
            ' of any toggle.
            If FRMPROPS.ListBox31.SelectedIndex = -1 Then

                ' A collapsed pane is docked first so that the activation and group switch below
                ' are visible.
                If FRMPROPS.RegionState = AddinExpress.XL.ADXRegionState.Collapsed Then FRMPROPS.RegionState = AddinExpress.XL.ADXRegionState.Docked
                If Not FRMPROPS.Active Then
                    FRMPROPS.Activate()
                    ' Group 1 is set first so that the assignment to 3 is always a change, even
                    ' when group 3 is already current.
                    FRMPROPS.OutBar1.Group = 1
                    FRMPROPS.OutBar1.Group = 3
                End If

                Call CvO_ShowInfoBoxen("Legend")

            Else

                ' Entry 0 stands for the chart's own legend, so only its Visible flag is flipped.
                If FRMPROPS.ListBox31.SelectedIndex = 0 Then
                    If FRMCHART.TChart1.Legend.Visible = True Then
                        FRMCHART.TChart1.Legend.Visible = False
                    Else
                        FRMCHART.TChart1.Legend.Visible = True
                    End If
                End If

                'Legend 2nd
                If FRMPROPS.ListBox31.SelectedIndex > 0 Then
                    ' Later entries are the Extra Legend tools in their order in Tools.
                    Dim Index As Integer = CvO_ExtraLegendIndex(FRMPROPS.ListBox31.SelectedIndex)

                    ' Only the pass where x equals Index can act, so the tool at Index is toggled
                    ' at most once. It is toggled only if its ToString text is "Extra Legend";
                    ' otherwise the click changes nothing.
                    For x As Integer = 0 To FRMCHART.TChart1.Tools.Count - 1
                        If FRMCHART.TChart1.Tools(Index).ToString = "Extra Legend" AndAlso x = Index Then
                            If FRMCHART.TChart1.Tools(Index).Active = False Then
                                FRMCHART.TChart1.Tools(Index).Active = True
                            Else
                                FRMCHART.TChart1.Tools(Index).Active = False
                            End If
                        End If
                    Next
                End If
            End If

        Catch ex As Exception
            ' Failures, such as an index beyond Tools.Count, end here and are only logged.
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function CvO_Series_Style_Color() As Boolean
        Try
            Dim FRMWP As WorkplacePane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            Dim FRMCHART As ChartPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            ' SelectedIndex is used unchanged as the position in TChart1.Series. For example, the
            ' third list entry (index 2) recolours Series(2).
            Dim Index As Integer = CType(FRMWP.ChartListBox1, System.Windows.Forms.ListBox).SelectedIndex

            ' With no series in the chart nothing happens and no message appears. The NoSeries box
            ' is only shown when the chart has series but the list box is empty.
            If FRMCHART.TChart1.Series.Count <> 0 Then

                If FRMWP.ChartListBox1.Items.Count = 0 Then
                    Call CvO_ShowInfoBoxen("NoSeries")
                Else

                    ' The colour is applied only when the dialog returns OK. Cancelling leaves the
                    ' series colour as it was.
                    If FRMCHART.ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        FRMCHART.TChart1.Series(Index).Color = FRMCHART.ColorDialog1.Color
                    End If

                End If
            End If

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function CvO_Series_Style_LineMode() As Boolean
        Try
            Dim FRMWP As WorkplacePane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            Dim FRMCHART As ChartPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim Index As Integer = CType(FRMWP.ChartListBox1, System.Windows.Forms.ListBox).SelectedIndex

            If FRMCHART.TChart1.Series.Count <> 0 Then

                If FRMWP.ChartListBox1.Items.Count = 0 Then Call CvO_ShowInfoBoxen("NoSeries")

            End If

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function CvO_Series_Style_Marker() As Boolean
        Try
            Dim FRMWP As WorkplacePane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            Dim FRMCHART As ChartPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim Index As Integer = CType(FRMWP.ChartListBox1, System.Windows.Forms.ListBox).SelectedIndex

            If FRMCHART.TChart1.Series.Count <> 0 Then

                If FRMWP.ChartListBox1.Items.Count = 0 Then
                    Call CvO_ShowInfoBoxen("NoSeries")

                Else
                    ' Flips the point marks of the selected series, so each call reverses the
                    ' previous one.
                    If FRMCHART.TChart1.Series(Index).Marks.Visible = False Then
                        FRMCHART.TChart1.Series(Index).Marks.Visible = True
                    Else
                        FRMCHART.TChart1.Series(Index).Marks.Visible = False
                    End If
                End If
            End If

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function CvO_Series_Style_Show(ByVal Typ As String) As Boolean
        Try
            Dim FRMWP As WorkplacePane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            Dim FRMCHART As ChartPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim Index As Integer = CType(FRMWP.ChartListBox1, System.Windows.Forms.ListBox).SelectedIndex

            If FRMCHART.TChart1.Series.Count <> 0 Then

                If FRMWP.ChartListBox1.Items.Count = 0 Then
                    Call CvO_ShowInfoBoxen("NoSeries")
                Else

                    ' Only the exact strings "Ja" and "Nein" change visibility. Any other Typ
                    ' leaves the series as it is.
                    If Typ = "Ja" Then FRMCHART.TChart1.Series(Index).[Visible] = True
                    If Typ = "Nein" Then FRMCHART.TChart1.Series(Index).[Visible] = False
                End If
            End If

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    'DataSource Aktualisieren
    ''' <summary>
    ''' SeriesSource_Column0 is added to the point index to form the row number. The three field
    ''' strings are prefixed to that number to build a cell address. For example, "B" with row 5
    ''' gives "B5".
    ''' </summary>

    Public Function CvO_SeriesDataSourceUpdate() As Boolean
        Try
            Dim FRMWP As WorkplacePane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            Dim Index As Integer = CType(FRMWP.ChartListBox1, System.Windows.Forms.ListBox).SelectedIndex
            Dim FRMCHART As ChartPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim zelle, zaehler As Integer
            ' Cells are read from whichever sheet is active when the method runs, not from a
            ' stored sheet reference.
            Dim Tabelle As Worksheet = CvO.ExcelApp.ActiveSheet
            Dim Feldname As String

            ' The refresh runs only when SeriesSource_ZeileSpalte is True. Otherwise the series
            ' keeps its current values.
            If SeriesSource_ZeileSpalte = True Or SeriesSource_ZeileSpalte = True Then

                ' The With block is evaluated once, so all three loops write into the series
                ' selected when the method started.
                With FRMCHART.TChart1.Series(Index)

                    Dim C0 As Microsoft.Office.Interop.Excel.Range

                    'Aktualisiere XValues
                    For zaehler = 0 To .Count - 1
                        ' The point index is offset by SeriesSource_Column0 to get the row. For
                        ' example, with SeriesSource_Column0 = 3, point 0 reads row 3 and point 4
                        ' reads row 7.
                        zelle = zaehler + SeriesSource_Column0
                        Feldname = SeriesSource_ValueFeld1 & zelle
                        C0 = Tabelle.Range(Feldname)
                        ' Selecting each cell moves Excel's selection as a side effect. After the
                        ' method ends, the last caption cell is left selected.
                        C0.Select()
                        ' Value2 gives the raw cell value, which is converted implicitly to the X
                        ' value. A cell holding text that isn't a number throws here and ends in
                        ' the Catch, leaving earlier points already updated.
                        .XValues(zaehler) = C0.Value2
                    Next

                    'Aktualisiere YValues
                    For zaehler = 0 To .Count - 1
                        zelle = zaehler + SeriesSource_Column0
                        Feldname = SeriesSource_ValueFeld2 & zelle
                        C0 = Tabelle.Range(Feldname)
                        C0.Select()
                        .YValues(zaehler) = C0.Value2
                    Next

                    'Aktualisiere Labels
                    For zaehler = 0 To .Count - 1
                        zelle = zaehler + SeriesSource_Column0
                        Feldname = SeriesSource_CaptionFeld & zelle
                        C0 = Tabelle.Range(Feldname)
                        C0.Select()
                        .Labels(zaehler) = C0.Value2
                    Next
                End With

                ' One Refresh after all three passes redraws the chart once instead of once per
                ' point.
                FRMCHART.TChart1.Refresh()

            End If

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function CvO_SetAxisLabelAlignment(ByVal Axis As Object, ByVal Title As String) As Boolean
        Try
            Dim Zaehler As Integer
            Dim chp As ChartPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            With chp.TChart1.Axes
                For Zaehler = 0 To .Count - 1
                    ' Every axis whose TitleOrName equals Axis is changed, so two axes with the
                    ' same name are both toggled.
                    If (.Item(Zaehler).TitleOrName = Axis) Then
                        ' Any Align value other than 1 becomes 1, and 1 becomes 0, so repeated
                        ' calls switch between these two values.
                        If .Item(Zaehler).Labels.Align = 1 Then
                            .Item(Zaehler).Labels.Align = 0
                        Else
                            .Item(Zaehler).Labels.Align = 1
                        End If
                    End If
                Next Zaehler
            End With

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function CvO_SetAxisLabelAlternate(ByVal Axis As Object, ByVal Title As String) As Boolean
        Try
            Dim Zaehler As Integer
            Dim chp As ChartPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            With chp.TChart1.Axes
                For Zaehler = 0 To .Count - 1
                    If (.Item(Zaehler).TitleOrName = Axis) Then
                        ' Alternate is flipped on each call.
                        If .Item(Zaehler).Labels.Alternate = False Then
                            .Item(Zaehler).Labels.Alternate = True
                        Else
                            .Item(Zaehler).Labels.Alternate = False
                        End If
                    End If
                Next Zaehler
            End With

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function CvO_SetAxisLabelExponentiell(ByVal Axis As Object, ByVal Title As String) As Boolean
        Try
            Dim Zaehler As Integer
            Dim chp As ChartPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            With chp.TChart1.Axes
                For Zaehler = 0 To .Count - 1
                    If (.Item(Zaehler).TitleOrName = Axis) Then
                        ' Exponent and ValueFormat are switched together, so the format string
                        ' always matches the mode. Leaving exponent mode sets "0", which shows
                        ' whole numbers, so 3.7 is drawn as 4.
                        If .Item(Zaehler).Labels.Exponent = True Then
                            .Item(Zaehler).Labels.Exponent = False
                            .Item(Zaehler).Labels.ValueFormat = "0"
                        Else
                            .Item(Zaehler).Labels.Exponent = True
                            .Item(Zaehler).Labels.ValueFormat = "#.0 x10 E+0"
                        End If
                    End If
                Next Zaehler
            End With

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function CvO_SetAxisMaxOffSet(ByVal Axis As Object, ByVal Title As String) As Boolean
        Try
            Dim Zaehler As Integer
            Dim chp As ChartPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            With chp.TChart1.Axes
                For Zaehler = 0 To .Count - 1
                    If (.Item(Zaehler).TitleOrName() = Axis) Then
                        ' The prompt language follows the UI culture name. Any name containing
                        ' "de", such as "de-DE" or "de-CH", gets the German resource, and all
                        ' others get the English one.
                        If System.Globalization.CultureInfo.CurrentUICulture.ToString.Contains("de") = True Then
                            ' The typed text is converted implicitly to the offset. Text that
                            ' isn't a number fails the conversion and goes to the Catch, leaving
                            ' the offset unchanged.
                            .Item(Zaehler).MaximumOffset = InputBox(My.Resources.CvO_Strings.MaxOffset, "Typ: " & Title)
                        Else
                            .Item(Zaehler).MaximumOffset = InputBox(My.Resources.CvO_Strings_en.MaxOffset, "Typ: " & Title)
                        End If
                    End If
                Next Zaehler
            End With

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function CvO_SetAxisMaxRound(ByVal Axis As Object, ByVal Title As String) As Boolean
        Try
            Dim Zaehler As Integer
            Dim chp As ChartPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            With chp.TChart1.Axes
                For Zaehler = 0 To .Count - 1
                    If (.Item(Zaehler).TitleOrName = Axis) Then
                        ' MaximumRound is flipped, and each matching axis is handled on its own.
                        If .Item(Zaehler).MaximumRound = False Then
                            .Item(Zaehler).MaximumRound = True
                        Else
                            .Item(Zaehler).MaximumRound = False
                        End If
                    End If
                Next Zaehler
            End With

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function CvO_SetAxisMinOffSet(ByVal Axis As Object, ByVal Title As String) As Boolean
        Try
            Dim Zaehler As Integer
            Dim chp As ChartPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            With chp.TChart1.Axes
                For Zaehler = 0 To .Count - 1
                    If (.Item(Zaehler).TitleOrName() = Axis) Then
                        ' This prompt is a fixed German text whatever the UI culture is. Input
                        ' that isn't a number fails conversion the same way as in
                        ' CvO_SetAxisMaxOffSet.
                        .Item(Zaehler).MinimumOffset = InputBox("Geben den minimalen Offset an:", "Typ: " & Title)
                    End If
                Next Zaehler
            End With

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function CvO_SetAxisMinRound(ByVal Axis As Object, ByVal Title As String) As Boolean
        Try
            Dim Zaehler As Integer
            Dim chp As ChartPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            With chp.TChart1.Axes

                For Zaehler = 0 To .Count - 1
                    If (.Item(Zaehler).TitleOrName = Axis) Then
                        ' MinimumRound is flipped in the same way as MaximumRound above.
                        If .Item(Zaehler).MinimumRound = False Then
                            .Item(Zaehler).MinimumRound = True
                        Else
                            .Item(Zaehler).MinimumRound = False
                        End If
                    End If
                Next Zaehler

            End With

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    ' Set Axis Onjects Selected
    Public Function CvO_SetAxisSelected(ByVal Axis As String) As Boolean
        Try
            Dim FRMPROPS As PropertyPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)

            ' A collapsed pane is docked so that the axis group can be seen.
            If FRMPROPS.RegionState = AddinExpress.XL.ADXRegionState.Collapsed Then FRMPROPS.RegionState = AddinExpress.XL.ADXRegionState.Docked
            If Not FRMPROPS.Active Then
                FRMPROPS.Activate()
                ' Setting group 1 before 2 makes the switch to group 2 a change even when group 2
                ' is already current.
                FRMPROPS.OutBar1.Group = 1
                FRMPROPS.OutBar1.Group = 2
                ' Only "Bottom" changes the ListBox2 selection, to entry 3. Any other axis name
                ' opens the group but leaves the selection where it was.
                If Axis = "Bottom" Then
                    FRMPROPS.ListBox2.SelectedIndex = 3
                End If
            Else
                FRMPROPS.OutBar1.Group = 1
                FRMPROPS.OutBar1.Group = 2
                If Axis = "Bottom" Then
                    FRMPROPS.ListBox2.SelectedIndex = 3
                End If
            End If

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    Public Sub CvO_Show_Editor()
        Try
            Dim FRMEDIT As ChartPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            ' ShowModal blocks until the user closes the editor, so code after a call to this
            ' method runs only once the editor is gone.
            FRMEDIT.Editor1.ShowModal()

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Sub

    Public Function CvO_Show_LegendToolbox() As Boolean
        Try
            Dim FRMPROPS As PropertyPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)

            If FRMPROPS.RegionState = AddinExpress.XL.ADXRegionState.Collapsed Then FRMPROPS.RegionState = AddinExpress.XL.ADXRegionState.Docked
            ' The group is switched only when the pane wasn't active. An active pane keeps
            ' whatever group it already shows.
            If Not FRMPROPS.Active Then
                FRMPROPS.Activate()
                FRMPROPS.OutBar1.Group = 1
                FRMPROPS.OutBar1.Group = 3
            End If

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    ' Set PropGrid 
    Public Function CvO_Show_PropertysChart(ByVal Typ As String)
        Try
            Dim FRMPROPS As PropertyPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
            Dim PropertyPane2 As WorkplacePane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            Dim FRMCHART As ChartPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            ' Typ picks which chart part the property grid edits, and the first group caption is
            ' set to match.
            Select Case Typ
                Case "panel"
                    FRMPROPS.PropGrid1.SelectedObject = FRMCHART.TChart1.Panel
                    FRMPROPS.OutBar1.GroupItems.Item(0).Text = "Einstellungen: Panel "
                Case "zoom"
                    FRMPROPS.PropGrid1.SelectedObject = FRMCHART.TChart1.Zoom
                    FRMPROPS.OutBar1.GroupItems.Item(0).Text = "Einstellungen: Zoom"
                Case "header"
                    FRMPROPS.PropGrid1.SelectedObject = FRMCHART.TChart1.Header
                    FRMPROPS.OutBar1.GroupItems.Item(0).Text = "Einstellungen: Kopfzeile"
                Case "footer"
                    FRMPROPS.PropGrid1.SelectedObject = FRMCHART.TChart1.Footer
                    FRMPROPS.OutBar1.GroupItems.Item(0).Text = "Einstellungen: Fußzeile"
                ' "all" puts the whole chart object in the grid but reuses the Panel caption.
                Case "all"
                    FRMPROPS.PropGrid1.SelectedObject = FRMCHART.TChart1.Chart
                    FRMPROPS.OutBar1.GroupItems.Item(0).Text = "Einstellungen: Panel "
                ' Any Typ not listed above, including unknown strings, shows the walls.
                Case Else
                    'walls
                    FRMPROPS.PropGrid1.SelectedObject = FRMCHART.TChart1.Walls
                    FRMPROPS.OutBar1.GroupItems.Item(0).Text = "Einstellungen: Wände"
            End Select

            ' Setting group 2 then 1 makes the switch to the property grid group a change when the
            ' pane is opened.
            If Not FRMPROPS.Active Then
                FRMPROPS.Activate()
                FRMPROPS.OutBar1.Group = 2
                FRMPROPS.OutBar1.Group = 1
            End If

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function CvO_Show_PropertysDetail() As Boolean
        Try
            Dim FRMPROPS As PropertyPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)

            If FRMPROPS.RegionState = AddinExpress.XL.ADXRegionState.Collapsed Then FRMPROPS.RegionState = AddinExpress.XL.ADXRegionState.Docked
            If Not FRMPROPS.Active Then
                FRMPROPS.Activate()
                FRMPROPS.OutBar1.Group = 2
                FRMPROPS.OutBar1.Group = 1
            End If

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function CvO_Show_PropertysDetailAxen(ByVal Achse As Object) As Boolean
        Try
            Dim FRMPROPS As PropertyPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
            Dim FRMCHART As ChartPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim Zaehler As Integer

            ' A Nothing argument only shows the Axis info box, and the grid is not touched.
            If Achse = Nothing Then
                Call CvO_ShowInfoBoxen("Axis")
            Else
                For Zaehler = 0 To FRMCHART.TChart1.Axes.Count - 1
                    ' Achse is compared by its ToString text. If several axes match, each match
                    ' overwrites the grid, so the last matching axis is the one shown.
                    If FRMCHART.TChart1.Axes(Zaehler).TitleOrName = Achse.ToString Then
                        FRMPROPS.PropGrid1.SelectedObject = FRMCHART.TChart1.Axes(Zaehler)
                        FRMPROPS.OutBar1.GroupItems.Item(0).Text = "Einstellungen: " & Achse.ToString
                        ' Group 2 is set before 1 so that selecting group 1 is always a change.
                        ' SetGroup(1) then sets the same group again through the method.
                        FRMPROPS.OutBar1.Group = 2
                        FRMPROPS.OutBar1.Group = 1
                        FRMPROPS.OutBar1.SetGroup(1)
                        ' CvO_ShowAxisSelectedPropertys runs once for each matching axis, after
                        ' the grid already holds that axis.
                        Call CvO_ShowAxisSelectedPropertys()
                    End If
                Next Zaehler

                ' An inactive pane is brought to the front rather than activated, and then moved
                ' to group 1 the same way as above.
                If Not FRMPROPS.Active Then
                    FRMPROPS.BringToFront()
                    FRMPROPS.OutBar1.Group = 2
                    FRMPROPS.OutBar1.Group = 1
                End If
            End If

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function CvO_ShowAddSeriesTyps(ByVal Show As Boolean) As Boolean
        Try
            Dim FRMPTT As GraphenPane = CType(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
            ' Hiding covers group items 1 to 9 and Panel1. Item 0 is never touched, so it stays
            ' the only visible group.
            If Show = False Then
                FRMPTT.OutBar1.GroupItems.Item(1).Visible = False
                FRMPTT.OutBar1.GroupItems.Item(2).Visible = False
                FRMPTT.OutBar1.GroupItems.Item(3).Visible = False
                FRMPTT.OutBar1.GroupItems.Item(4).Visible = False
                FRMPTT.OutBar1.GroupItems.Item(5).Visible = False
                FRMPTT.OutBar1.GroupItems.Item(6).Visible = False
                FRMPTT.OutBar1.GroupItems.Item(7).Visible = False
                FRMPTT.OutBar1.GroupItems.Item(8).Visible = False
                FRMPTT.OutBar1.GroupItems.Item(9).Visible = False
                FRMPTT.Panel1.Visible = False
            Else
                If Show = True Then
                    FRMPTT.OutBar1.GroupItems.Item(1).Visible = True
                    FRMPTT.OutBar1.GroupItems.Item(2).Visible = True
                    FRMPTT.OutBar1.GroupItems.Item(3).Visible = True
                    FRMPTT.OutBar1.GroupItems.Item(4).Visible = True
                    FRMPTT.OutBar1.GroupItems.Item(5).Visible = True
                    FRMPTT.OutBar1.GroupItems.Item(6).Visible = True
                    FRMPTT.OutBar1.GroupItems.Item(7).Visible = True
                    FRMPTT.OutBar1.GroupItems.Item(8).Visible = True
                    ' Showing makes items 1 to 8 visible but keeps item 9 hidden. Panel1 is not
                    ' made visible again here.
                    FRMPTT.OutBar1.GroupItems.Item(9).Visible = False
                End If
            End If
        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    ' Show Axis Onjects Selected
    Public Function CvO_ShowAxisSelected(ByVal Axis As Object, ByVal Title As String) As Boolean
        Try
            ' Only Title is used: it is copied into the ribbon edit box so that the selected axis
            ' name appears there.
            AddinModule.CurrentInstance.AdxRibbonEditBox3.AsRibbonEditBox.Text = Title

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function CvO_ShowContextmenue(ByVal Pane As String) As Boolean
        Try
            If Pane = "Workspace" Then
            End If

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

#End Region

End Module
