' Handles the events of the add-series form: the series list box, the value combo boxes, and the
' buttons and menus that fill GalleryPanel5 with chart types to choose from. Combo box handlers
' pass the chosen text to CvO.CvO_AddSeriesChecks. Then, depending on the series type held in
' CvO.ImportSeriesTyp, they reveal the create button, so which combo box unlocks it differs by
' type. Menu and button handlers route a key or click into ChangeSeriesOffer, which rebuilds the
' gallery. Task panes are looked up through AddinModule.CurrentInstance on each call, and the
' handlers with bodies catch exceptions and pass them to CvO_ErrorLog.
Imports AddinExpress.XL
Imports Steema.TeeChart.Styles
Imports Steema.TeeChart


Partial Public Class CvO_AddSeries
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' ChangeSeriesOffer clears and rebuilds the charts in this gallery. Its View3D, AutoScroll and
    ''' grid size carry over from one rebuild to the next wherever a case does not set them.
    ''' </summary>
    Private WithEvents GalleryPanel5 As Steema.TeeChart.GalleryPanel
    ''' <summary>
    ''' Also handed to ribbon button 51 in SevButton1_Click, so image index 46 there refers to this
    ''' list.
    ''' </summary>
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Public WithEvents ChartListBox1 As Steema.TeeChart.ChartListBox

    ''' <summary>
    ''' Set to True just before SevButton1_Click disposes the form; nothing in this file sets it
    ''' back to False.
    ''' </summary>
    Public Property CvO_AddSeries_FirstOpen As Boolean

#Region "Events"

#Region "ChartListBox"
    ''' <summary>
    ''' In Windows Forms, Click fires before DoubleClick, so ChartListBox1_Click hides the editor
    ''' first and this handler then opens it again. If the task pane instance is not a PropertyPane,
    ''' TryCast yields Nothing and the member access throws after ShowEditor has already run; the
    ''' exception lands in the Catch and is logged.
    ''' </summary>
    Private Sub ChartListBox1_DoubleClick(sender As Object, e As System.EventArgs) Handles ChartListBox1.DoubleClick
        Try
            '## Show the Chart Editor
            ChartListBox1.ShowEditor()

            '## Als Add-in Variable einbinden
            Dim CvO_PropertyPane As PropertyPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)

            '## Show the Editor
            If CvO_PropertyPane.Active = True And CvO_PropertyPane.OutBar1.Group = 3 Then
                ' And evaluates both operands, so OutBar1.Group is read even when the pane is
                ' inactive. Legends are recounted only while the property pane shows group 3.
                Call CvO.CvO_Count_Legendes()
            End If
        Catch ex As Exception
            Call CvO_ErrorLog(ex)
            Exit Sub
        End Try
    End Sub

    Private Sub ChartListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ChartListBox1.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Every single click hides the editor, including the first click of a double click.
    ''' </summary>
    Private Sub ChartListBox1_Click(sender As Object, e As EventArgs) Handles ChartListBox1.Click
        Try
            '## Hide the Editor
            ChartListBox1.HideEditor()
        Catch ex As Exception
            '## Einbinden der CvO Errorliste
            Call CvO_ErrorLog(ex)
            Exit Sub
        End Try
    End Sub

    'ChartListBox event triggered when ListBox is clicked to change the active state over the Series
    Private Sub ChartListBox1_ChangeActive(sender As Object, e As Steema.TeeChart.NotifySeriesEventArgs) Handles ChartListBox1.ChangeActive
        ' The chart pane is looked up again on every toggle, and its TChart1 is redrawn after the
        ' change. A pane that is missing or of another type leaves TryCast with Nothing, and the
        ' resulting exception is logged.
        Try

            '## Als Add-in Variable einbinden
            Dim CvO_ChartPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            '## Update szenario
            CvO_ChartPane.TChart1.Refresh()

        Catch ex As Exception
            '## Einbinden der CvO Errorliste
            Call CvO_ErrorLog(ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Reached through the list box's EditSeries event rather than a mouse gesture. As with the
    ''' double click, a pane that is not a PropertyPane ends in a logged exception.
    ''' </summary>
    Private Sub ChartListBox1_EditSeries(sender As ChartListBox, s As Styles.Series) Handles ChartListBox1.EditSeries
        Try
            '## Als Add-in Variable einbinden
            Dim CvO_PropertyPane As PropertyPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)

            '## Show the Editor
            If CvO_PropertyPane.Active = True And CvO_PropertyPane.OutBar1.Group = 3 Then
                ' Uses the same condition as the double click, so editing a series recounts
                ' legends only while group 3 of the active property pane is open.
                Call CvO.CvO_Count_Legendes()
            End If

        Catch ex As Exception
            '## Einbinden der CvO Errorliste
            Call CvO_ErrorLog(ex)
            Exit Sub
        End Try
    End Sub
#End Region

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Try
            ' Only a change to checked forwards the caption request, so the CheckState passed is
            ' always Checked here. Unchecking the box calls nothing in this handler.
            If CheckBox1.Checked = True Then
                '## Call From Module CvO_ImportSeries
                Call CvO.CvO_AddSeriesChecks("SeriesCaption", ComboBox1.Text, CheckBox1.CheckState)
            End If
        Catch ex As Exception
            '## Einbinden der CvO Errorliste
            Call CvO_ErrorLog(ex)
            Exit Sub
        End Try
    End Sub

    ' ===================
    ' X - Werte Achse
    ' ===================
    Private Sub ComboBox2_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboBox2.SelectionChangeCommitted
        ' SelectionChangeCommitted is raised only when the user commits a choice, not when code
        ' sets the text, so the value registrations in these handlers follow user picks only.
        Try
            '## Call From Module CvO_ImportSeries
            If CvO.ImportSeriesTyp = "Gantt" Then
                ' For Gantt the X column goes in as DateValues with a fixed True. Any other type
                ' goes in as SeriesValues with the caption check box's state; for example, a
                ' non-Gantt type with the box unchecked passes CheckState.Unchecked.
                Call CvO.CvO_AddSeriesChecks("DateValues", ComboBox2.Text, True)
            Else
                Call CvO.CvO_AddSeriesChecks("SeriesValues", ComboBox2.Text, CheckBox1.CheckState)
            End If
        Catch ex As Exception
            '## Einbinden der CvO Errorliste
            Call CvO_ErrorLog(ex)
            Exit Sub
        End Try
    End Sub

    ' ===================
    ' Y - Werte Achse
    ' ===================
    Private Sub ComboBox3_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboBox3.SelectionChangeCommitted
        Try
            ' An empty caption combo is filled with "auto" before the Y values are registered, so
            ' ComboBox1 carries a caption choice from this point on.
            If ComboBox1.Text = "" Then
                ComboBox1.Text = "auto"
            End If
            '## Call From Module CvO_ImportSeries
            If CvO.ImportSeriesTyp = "Gantt" Then
                ' Gantt again uses DateValues. Every other type passes False here instead of the
                ' check box state used for the X axis.
                Call CvO.CvO_AddSeriesChecks("DateValues", ComboBox3.Text, True)
            Else
                Call CvO.CvO_AddSeriesChecks("SeriesValues", ComboBox3.Text, False)
            End If

            ' The create button, and PictureBox4 for the first list, is only ever switched on
            ' here, never off. Types in neither case, such as Bubble or Candle, keep their current
            ' visibility and are unlocked by a later combo box. Example: "Pie" shows both
            ' controls, "WindRose" shows only the button.
            Select Case CvO.ImportSeriesTyp
                Case "Linie", "FastLine", "HorizLine", "LinePoint", "Bezier", "Area", "Donut", "Pie", "Bar", "BarJoin", "HorizBar", "Funnel", "Polar", "PolarBar", "Radar", "Smith", "OrgSeries", "PolarGrid", "HorizArea", "Pyramid", "VolumePipe"
                    Me.RadButton3GraphenErstellen.Visible = True
                    Me.PictureBox4.Visible = True
                Case "WindRose"
                    Me.RadButton3GraphenErstellen.Visible = True
            End Select

        Catch ex As Exception
            '## Einbinden der CvO Errorliste
            Call CvO_ErrorLog(ex)
            Exit Sub
        End Try
    End Sub

    ' ===================
    ' Y + Werte Achse
    ' ===================
    Private Sub ComboBox4_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboBox4.SelectionChangeCommitted
        ' Always registers SeriesValues, even for Gantt, where the X and Y combos sent DateValues.
        Try
            '## Call From Module CvO_ImportSeries
            Call CvO.CvO_AddSeriesChecks("SeriesValues", ComboBox4.Text, False)

            ' Each Select below tests the same single value, so at most one of them matches.
            ' Together they act as one Select over Bubble, Surface, Gantt, Error, ErrorBar,
            ' HighLow, Ternary, Bar3D, Points3D, IsoSurface, TriSurface, ColorGrid, Waterfall,
            ' Contour and Tower. A type not listed keeps the button as it was.
            Select Case CvO.ImportSeriesTyp
                Case "Bubble"
                    Me.RadButton3GraphenErstellen.Visible = True
            End Select

            Select Case CvO.ImportSeriesTyp
                Case "Surface"
                    Me.RadButton3GraphenErstellen.Visible = True
            End Select

            Select Case CvO.ImportSeriesTyp
                Case "Gantt"
                    Me.RadButton3GraphenErstellen.Visible = True
            End Select

            Select Case CvO.ImportSeriesTyp
                Case "Error"
                    Me.RadButton3GraphenErstellen.Visible = True
            End Select

            Select Case CvO.ImportSeriesTyp
                Case "ErrorBar"
                    Me.RadButton3GraphenErstellen.Visible = True
            End Select

            Select Case CvO.ImportSeriesTyp
                Case "HighLow"
                    Me.RadButton3GraphenErstellen.Visible = True
            End Select

            Select Case CvO.ImportSeriesTyp
                Case "Ternary"
                    Me.RadButton3GraphenErstellen.Visible = True
            End Select

            Select Case CvO.ImportSeriesTyp
                Case "Bar3D"
                    Me.RadButton3GraphenErstellen.Visible = True
            End Select

            Select Case CvO.ImportSeriesTyp
                Case "Points3D"
                    Me.RadButton3GraphenErstellen.Visible = True
            End Select

            Select Case CvO.ImportSeriesTyp
                Case "IsoSurface"
                    Me.RadButton3GraphenErstellen.Visible = True
            End Select

            Select Case CvO.ImportSeriesTyp
                Case "TriSurface"
                    Me.RadButton3GraphenErstellen.Visible = True
            End Select

            Select Case CvO.ImportSeriesTyp
                Case "ColorGrid"
                    Me.RadButton3GraphenErstellen.Visible = True
            End Select

            Select Case CvO.ImportSeriesTyp
                Case "Waterfall"
                    Me.RadButton3GraphenErstellen.Visible = True
            End Select

            Select Case CvO.ImportSeriesTyp
                Case "Contour", "Tower"
                    Me.RadButton3GraphenErstellen.Visible = True
            End Select

        Catch ex As Exception
            '## Einbinden der CvO Errorliste
            Call CvO_ErrorLog(ex)
            Exit Sub
        End Try
    End Sub

    ' ===================
    ' Y - Werte Achse
    ' ===================
    Private Sub ComboBox5_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboBox5.SelectionChangeCommitted
        ' Arrow is the only type this combo unlocks, and neither ComboBox3 nor ComboBox4 lists it.
        ' So for Arrow the create button appears only after this value is chosen.
        Try
            '## Call From Module CvO_ImportSeries
            Call CvO.CvO_AddSeriesChecks("SeriesValues", ComboBox5.Text, False)

            Select Case CvO.ImportSeriesTyp
                Case "Arrow"
                    Me.RadButton3GraphenErstellen.Visible = True
            End Select

        Catch ex As Exception
            '## Einbinden der CvO Errorliste
            Call CvO_ErrorLog(ex)
            Exit Sub
        End Try
    End Sub

    ' ===================
    ' Y + Werte Achse
    ' ===================
    Private Sub ComboBox6_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboBox6.SelectionChangeCommitted
        ' Candle appears in none of the earlier lists, so its create button waits for a choice in
        ' this combo.
        Try
            '## Call From Module CvO_ImportSeries
            Call CvO.CvO_AddSeriesChecks("SeriesValues", ComboBox6.Text, False)

            Select Case CvO.ImportSeriesTyp
                Case "Candle"
                    Me.RadButton3GraphenErstellen.Visible = True
            End Select

        Catch ex As Exception
            '## Einbinden der CvO Errorliste
            Call CvO_ErrorLog(ex)
            Exit Sub
        End Try
    End Sub

#End Region

#Region "Get Series Range for TChart"

    Private Sub SevButton3_MenuClick(sender As Object, e As sevSoft.sevButton.MenuClickEventArgs)
        Try
            ' Only the mnuExit key acts, and Dispose closes and releases the form. Any other key
            ' passes through the Select without effect.
            Select Case e.Key

                Case "mnuExit"
                    Me.Dispose()

            End Select

        Catch ex As Exception
            '## Einbinden der CvO Errorliste
            Call CvO_ErrorLog(ex)
            Exit Sub
        End Try
    End Sub

    ' ===================
    ' Series Typen
    ' ===================
    Private Sub SevButton1_Click(sender As Object, e As EventArgs)
        ' The steps run in a fixed order: show the series type choices, update ribbon button 51,
        ' set the flag, leave import mode, minimize both panes, then dispose the form. Nothing is
        ' rolled back. If the chart pane lookup returns Nothing, the ribbon change and the flag
        ' are already applied when ImportMode is set, the panes stay as they were, and the form is
        ' not disposed.
        Dim CvO_ChartPane As ChartPane
        Dim CvO_WorkplacePane As WorkplacePane

        Try

            Call CvO.CvO_ShowAddSeriesTyps(True)

            '## Als Add-in Variable einbinden
            CvO_ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            CvO_WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            '## Workplace aufrufen
            With AddinModule.CurrentInstance
                ' The image list is assigned before the index, so 46 is looked up in ImageList3.
                .AdxRibbonButton51.ImageList = Me.ImageList3
                .AdxRibbonButton51.Image = 46
                ' Switching Visible off and back on leaves the button visible, whatever its
                ' earlier state.
                .AdxRibbonButton51.Visible = False
                .AdxRibbonButton51.Visible = True
            End With

            '## Merker für die Anwahl des Workplace
            CvO_AddSeries_FirstOpen = True
            CvO_ChartPane.ImportMode = False

            '## Minimieren
            CvO_ChartPane.RegionState = ADXRegionState.Minimized

            '## Minimieren
            CvO_WorkplacePane.RegionState = ADXRegionState.Minimized
            ' Dispose comes last, after every use of this form's members.
            Me.Dispose()

        Catch ex As Exception
            ' Unlike the other handlers, this one also shows the full exception text to the user
            ' before logging it.
            MessageBox.Show(ex.ToString)
            '## Einbinden der CvO Errorliste
            Call CvO_ErrorLog(ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the gallery for one group key. Each case clears the charts, adds one sample per
    ''' series type, applies palette 17 and sets the back button: True for every group, False for
    ''' "Back". Keys not listed change nothing. Balken, Linie and Flaeche set neither View3D nor
    ''' AutoScroll, and Kreis sets no grid size, so these keep the previous call's values. Example:
    ''' Netz (View3D True, AutoScroll True, 7 columns) followed by Linie gives five line types in
    ''' six columns, still in 3D and scrolling.
    ''' </summary>
    Private Sub ChangeSeriesOffer(SeriesTyp As String)
        Try
            '## UserForm anpassen
            Select Case SeriesTyp

                Case "Balken"
                    '## Neuer View3D Style
                    GalleryPanel5.Charts.Clear()
                    GalleryPanel5.NumCols = 6
                    GalleryPanel5.NumRows = 1
                    GalleryPanel5.CreateGallerySeries(GetType(Bar))
                    GalleryPanel5.CreateGallerySeries(GetType(BarJoin))
                    GalleryPanel5.CreateGallerySeries(GetType(HorizBar))
                    GalleryPanel5.ApplyPalette(17)
                    '## Zurück Button aktiv setzen 
                    Call CvO_SeriesBackButton(True)

                Case "Linie"

                    GalleryPanel5.Charts.Clear()
                    GalleryPanel5.NumCols = 6
                    GalleryPanel5.NumRows = 1
                    GalleryPanel5.CreateGallerySeries(GetType(Line))
                    GalleryPanel5.CreateGallerySeries(GetType(HorizLine))
                    GalleryPanel5.CreateGallerySeries(GetType(FastLine))
                    GalleryPanel5.CreateGallerySeries(GetType(LinePoint))
                    GalleryPanel5.CreateGallerySeries(GetType(Bezier))
                    GalleryPanel5.ApplyPalette(17)
                    '## Zurück Button aktiv setzen 
                    Call CvO_SeriesBackButton(True)

                Case "Flaeche"

                    GalleryPanel5.Charts.Clear()
                    GalleryPanel5.NumCols = 6
                    GalleryPanel5.NumRows = 1
                    GalleryPanel5.CreateGallerySeries(GetType(Area))
                    GalleryPanel5.CreateGallerySeries(GetType(HorizArea))
                    GalleryPanel5.CreateGallerySeries(GetType(Map))
                    GalleryPanel5.CreateGallerySeries(GetType(Pyramid))
                    GalleryPanel5.ApplyPalette(17)
                    '## Zurück Button aktiv setzen 
                    Call CvO_SeriesBackButton(True)

                Case "Kreis"

                    GalleryPanel5.Charts.Clear()
                    ' No NumCols or NumRows here, so Donut, Pie and Bubble take the grid left by
                    ' the previous group.
                    GalleryPanel5.View3D = True
                    GalleryPanel5.AutoScroll = True
                    GalleryPanel5.CreateGallerySeries(GetType(Donut))
                    GalleryPanel5.CreateGallerySeries(GetType(Pie))
                    GalleryPanel5.CreateGallerySeries(GetType(Bubble))
                    GalleryPanel5.ApplyPalette(17)
                    '## Zurück Button aktiv setzen 
                    Call CvO_SeriesBackButton(True)

                Case "Netz"

                    '## Neuer View3D Style
                    GalleryPanel5.Charts.Clear()
                    GalleryPanel5.NumCols = 7
                    GalleryPanel5.NumRows = 1
                    GalleryPanel5.View3D = True
                    GalleryPanel5.AutoScroll = True
                    GalleryPanel5.CreateGallerySeries(GetType(Polar))
                    GalleryPanel5.CreateGallerySeries(GetType(PolarBar))
                    GalleryPanel5.CreateGallerySeries(GetType(PolarGrid))
                    GalleryPanel5.CreateGallerySeries(GetType(Radar))
                    GalleryPanel5.CreateGallerySeries(GetType(Smith))
                    GalleryPanel5.CreateGallerySeries(GetType(WindRose))
                    GalleryPanel5.ApplyPalette(17)
                    '## Zurück Button aktiv setzen 
                    Call CvO_SeriesBackButton(True)

                Case "Stats3"

                    '## Neuer View3D Style
                    GalleryPanel5.Charts.Clear()
                    GalleryPanel5.NumCols = 6
                    GalleryPanel5.NumRows = 1
                    GalleryPanel5.AutoScroll = True
                    GalleryPanel5.CreateGallerySeries(GetType([Error]))
                    GalleryPanel5.CreateGallerySeries(GetType(ErrorBar))
                    GalleryPanel5.CreateGallerySeries(GetType(HighLow))
                    GalleryPanel5.CreateGallerySeries(GetType(Funnel))
                    GalleryPanel5.CreateGallerySeries(GetType(VolumePipe))
                    GalleryPanel5.CreateGallerySeries(GetType(Ternary))
                    GalleryPanel5.ApplyPalette(17)
                    '## Zurück Button aktiv setzen 
                    Call CvO_SeriesBackButton(True)

                Case "Flaeche3"

                    '## Neuer View3D Style
                    GalleryPanel5.Charts.Clear()
                    GalleryPanel5.NumCols = 9
                    GalleryPanel5.NumRows = 1
                    ' View3D is switched off before the eight series types are added in nine
                    ' columns.
                    If GalleryPanel5.View3D Then GalleryPanel5.View3D = False
                    GalleryPanel5.CreateGallerySeries(GetType(Bubble))
                    GalleryPanel5.CreateGallerySeries(GetType(Gantt))
                    GalleryPanel5.CreateGallerySeries(GetType([Error]))
                    GalleryPanel5.CreateGallerySeries(GetType(ErrorBar))
                    GalleryPanel5.CreateGallerySeries(GetType(HighLow))
                    GalleryPanel5.CreateGallerySeries(GetType(Funnel))
                    GalleryPanel5.CreateGallerySeries(GetType(VolumePipe))
                    GalleryPanel5.CreateGallerySeries(GetType(Ternary))
                    GalleryPanel5.ApplyPalette(17)
                    GalleryPanel5.AutoScroll = True
                    '## Zurück Button aktiv setzen 
                    Call CvO_SeriesBackButton(True)

                Case "3D"

                    '## Neuer View3D Style
                    GalleryPanel5.Charts.Clear()
                    GalleryPanel5.NumCols = 9
                    GalleryPanel5.NumRows = 1
                    GalleryPanel5.CreateGallerySeries(GetType(Bar3D))
                    GalleryPanel5.CreateGallerySeries(GetType(Points3D))
                    GalleryPanel5.CreateGallerySeries(GetType(IsoSurface))
                    GalleryPanel5.CreateGallerySeries(GetType(Vector3D))
                    GalleryPanel5.CreateGallerySeries(GetType(ColorGrid))
                    GalleryPanel5.CreateGallerySeries(GetType(Surface))
                    GalleryPanel5.CreateGallerySeries(GetType(Waterfall))
                    GalleryPanel5.CreateGallerySeries(GetType(PolarGrid))
                    GalleryPanel5.CreateGallerySeries(GetType(Contour))
                    GalleryPanel5.ApplyPalette(17)
                    ' Here View3D is switched on only after the nine types and the palette are in
                    ' place.
                    GalleryPanel5.View3D = True
                    GalleryPanel5.AutoScroll = True
                    '## Zurück Button aktiv setzen 
                    Call CvO_SeriesBackButton(True)

                Case "4V"

                    '## Neuer View3D Style
                    GalleryPanel5.Charts.Clear()
                    GalleryPanel5.NumCols = 4
                    GalleryPanel5.NumRows = 1
                    ' A single Arrow sample in a four-column row, with View3D switched off first.
                    If GalleryPanel5.View3D Then GalleryPanel5.View3D = False
                    GalleryPanel5.CreateGallerySeries(GetType(Arrow))
                    GalleryPanel5.ApplyPalette(17)
                    GalleryPanel5.AutoScroll = True
                    '## Zurück Button aktiv setzen 
                    Call CvO_SeriesBackButton(True)

                Case "5V"

                    '## Neuer View3D Style
                    GalleryPanel5.Charts.Clear()
                    GalleryPanel5.NumCols = 4
                    GalleryPanel5.NumRows = 1
                    ' A single Candle sample in a four-column row, laid out the same way as the 4V
                    ' group.
                    If GalleryPanel5.View3D Then GalleryPanel5.View3D = False
                    GalleryPanel5.CreateGallerySeries(GetType(Candle))
                    GalleryPanel5.ApplyPalette(17)
                    GalleryPanel5.AutoScroll = True
                    '## Zurück Button aktiv setzen 
                    Call CvO_SeriesBackButton(True)

                Case "Back"

                    '## Neuer View3D Style
                    GalleryPanel5.Charts.Clear()
                    GalleryPanel5.NumCols = 6
                    GalleryPanel5.NumRows = 1
                    ' Back restores a six-type starting set and turns both View3D and AutoScroll
                    ' off.
                    GalleryPanel5.CreateGallerySeries(GetType(Line))
                    GalleryPanel5.CreateGallerySeries(GetType(Bubble))
                    GalleryPanel5.CreateGallerySeries(GetType(Arrow))
                    GalleryPanel5.CreateGallerySeries(GetType(Candle))
                    GalleryPanel5.CreateGallerySeries(GetType(WindRose))
                    GalleryPanel5.CreateGallerySeries(GetType(Tower))
                    GalleryPanel5.ApplyPalette(17)
                    GalleryPanel5.View3D = False
                    GalleryPanel5.AutoScroll = False
                    GalleryPanel5.ApplyPalette(17)
                    ' Besides the gallery, Back switches the form's own TChart1 to 3D and empties
                    ' the shared CvO_MoreSeriesTyps string. It is also the only case that sets the
                    ' back button to False.
                    TChart1.Aspect.View3D = True
                    CvO_MoreSeriesTyps = ""
                    '## Zurück Button aktiv setzen 
                    Call CvO_SeriesBackButton(False)

            End Select

        Catch ex As Exception
            '## Einbinden der CvO Errorliste
            Call CvO_ErrorLog(ex)
            Exit Sub
        End Try
    End Sub

    '## Öffnen der Series Menüs
    Private Sub SevButton2_MenuClick(sender As Object, e As sevSoft.sevButton.MenuClickEventArgs)
        Try
            ' Each menu key maps to the ChangeSeriesOffer group of the same name without the mnu
            ' prefix, and unknown keys do nothing. ChangeSeriesOffer catches and logs its own
            ' errors, so this Catch sees only what escapes that.
            Select Case e.Key
                Case "mnuBalken"

                    Call ChangeSeriesOffer("Balken")

                Case "mnuLinie"

                    Call ChangeSeriesOffer("Linie")

                Case "mnuNetz"

                    Call ChangeSeriesOffer("Netz")

                Case "mnuFlaeche"

                    Call ChangeSeriesOffer("Flaeche")

                Case "mnuKreis"

                    Call ChangeSeriesOffer("Kreis")

                Case "mnuBack"

                    Call ChangeSeriesOffer("Back")

            End Select

        Catch ex As Exception
            '## Einbinden der CvO Errorliste
            Call CvO_ErrorLog(ex)
            Exit Sub
        End Try
    End Sub

    '## Öffnen der Series Menüs
    Private Sub SevButton8_MenuClick(sender As Object, e As sevSoft.sevButton.MenuClickEventArgs)
        Try
            ' Same routing, limited to the Netz group, which SevButton8_Click also opens directly.
            Select Case e.Key
                Case "mnuNetz"

                    Call ChangeSeriesOffer("Netz")

            End Select

        Catch ex As Exception
            '## Einbinden der CvO Errorliste
            Call CvO_ErrorLog(ex)
            Exit Sub
        End Try
    End Sub

    '## Öffnen der Series Menüs
    Private Sub SevButton6_MenuClick(sender As Object, e As sevSoft.sevButton.MenuClickEventArgs)
        Try
            ' Both groups share Error, ErrorBar, HighLow, Funnel, VolumePipe and Ternary. Flaeche3
            ' adds Bubble and Gantt, switches View3D off and uses nine columns.
            Select Case e.Key
                Case "mnuStats3"

                    Call ChangeSeriesOffer("Stats3")

                Case "mnuFlaeche3"

                    Call ChangeSeriesOffer("Flaeche3")

            End Select

        Catch ex As Exception
            '## Einbinden der CvO Errorliste
            Call CvO_ErrorLog(ex)
            Exit Sub
        End Try
    End Sub

    ' ===================
    ' Back Button aktivieren
    ' ===================
    Private Sub CvO_SeriesBackButton(Modus As Boolean)
    End Sub

    Private Sub SevButton2_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub SevButton4_Click_1(sender As Object, e As EventArgs)
        Try
            ' Opens the nine-type 3D group, the only case that turns View3D on after creating its
            ' charts.
            Call ChangeSeriesOffer("3D")

        Catch ex As Exception
            '## Einbinden der CvO Errorliste
            Call CvO_ErrorLog(ex)
            Exit Sub
        End Try
    End Sub

    Private Sub SevButton8_Click(sender As Object, e As EventArgs)
        Try
            ' Same effect as picking mnuNetz from this button's menu.
            Call ChangeSeriesOffer("Netz")

        Catch ex As Exception
            '## Einbinden der CvO Errorliste
            Call CvO_ErrorLog(ex)
            Exit Sub
        End Try
    End Sub

#End Region

End Class
