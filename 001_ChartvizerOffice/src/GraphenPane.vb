' Shows TeeChart series styles as nine preview galleries in an Excel task pane, and applies a
' chosen style to a series of the chart held by another task pane. The constructor fills the
' galleries and hides their nine host panels. OutBar1_GroupClick then shows one panel at a time
' over the OutBar's item area. Clicking a preview changes the type of the series selected in the
' workplace pane's list box, and the OnSubSelected handlers pass that series and the preview's Tag
' to SetSubSelected. The list row number serves as the series position, and every exception goes
' to CvO.CvO_ErrorLog.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports AddinExpress.MSO
Imports AddinExpress.XL
Imports Steema.TeeChart
Imports Steema.TeeChart.Styles

''' <summary>
''' Unterklasse für ADXTaskPane "Graphentypen"
''' </summary>
''' <remarks></remarks>
Partial Public Class GraphenPane
    Inherits AddinExpress.XL.ADXExcelTaskPane

    ''' <summary>
    ''' Initialisierung der GraphenPane
    ''' </summary>
    ''' <remarks>
    ''' Initialisierung der TaskPane
    ''' </remarks>
    Public Sub New()

        ' MyBase.New has to be the first statement of a Visual Basic constructor, so it stands
        ' before the Try. An exception from the base task pane constructor is therefore not passed
        ' to the error log below; it goes to whoever creates the pane.
        MyBase.New()
        ' Everything after this point is guarded as one block. If one step throws, the remaining
        ' steps are skipped: galleries filled before the failing call keep their previews, later
        ' galleries stay empty, and the panels keep whatever visibility the designer gave them.
        Try


            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.



            'Create gallery series from classes
            ' Linienstile
            galleryPanel1.CreateGallerySeries(GetType(Styles.Line))
            ' Each call hands over a series class rather than an instance. The OnChangeChart
            ' handlers read the type back from the clicked preview with GetType, so the classes
            ' listed for a gallery here are the types a series can be switched to through that
            ' gallery.
            galleryPanel1.CreateGallerySeries(GetType(Styles.HorizLine))
            galleryPanel1.CreateGallerySeries(GetType(Styles.FastLine))
            galleryPanel1.CreateGallerySeries(GetType(Styles.Arrow))
            galleryPanel1.CreateGallerySeries(GetType(Styles.LinePoint))
            galleryPanel1.CreateGallerySeries(GetType(Styles.Bezier))

            ' Flächenstile
            GalleryPanel2.CreateGallerySeries(GetType(Styles.Area))
            GalleryPanel2.CreateGallerySeries(GetType(Styles.Candle))
            GalleryPanel2.CreateGallerySeries(GetType(Styles.HorizArea))
            GalleryPanel2.CreateGallerySeries(GetType(Styles.Map))
            GalleryPanel2.CreateGallerySeries(GetType(Styles.Pyramid))
            GalleryPanel2.CreateGallerySeries(GetType(Styles.Shape))
            ' Kreisstile
            GalleryPanel3.CreateGallerySeries(GetType(Styles.Donut))
            GalleryPanel3.CreateGallerySeries(GetType(Styles.Pie))
            GalleryPanel3.CreateGallerySeries(GetType(Styles.Bubble))
            ' Polarstile
            GalleryPanel4.CreateGallerySeries(GetType(Styles.Polar))
            GalleryPanel4.CreateGallerySeries(GetType(Styles.PolarBar))
            GalleryPanel4.CreateGallerySeries(GetType(Styles.PolarGrid))
            GalleryPanel4.CreateGallerySeries(GetType(Styles.Radar))
            GalleryPanel4.CreateGallerySeries(GetType(Styles.Smith))
            GalleryPanel4.CreateGallerySeries(GetType(Styles.Clock))
            GalleryPanel4.CreateGallerySeries(GetType(Styles.WindRose))

            ' Balkenstile
            GalleryPanel5.CreateGallerySeries(GetType(Styles.Bar))
            GalleryPanel5.CreateGallerySeries(GetType(Styles.Bar3D))
            GalleryPanel5.CreateGallerySeries(GetType(Styles.BarJoin))
            GalleryPanel5.CreateGallerySeries(GetType(Styles.HorizBar))

            ' Organgramme
            ' Gannstil
            GalleryPanel6.CreateGallerySeries(GetType(Styles.Gantt))
            GalleryPanel6.CreateGallerySeries(GetType(Styles.OrgSeries))

            ' beschreibende Statistik
            GalleryPanel7.CreateGallerySeries(GetType(Styles.Histogram))
            GalleryPanel7.CreateGallerySeries(GetType(Styles.HorizHistogram))
            GalleryPanel7.CreateGallerySeries(GetType(Styles.HighLow))
            ' HorizBar is also added to the bar gallery above, so the same target type can be
            ' reached from two groups. A click on either preview leads to a ChangeType call with
            ' the same class.
            GalleryPanel7.CreateGallerySeries(GetType(Styles.HorizBar))
            GalleryPanel7.CreateGallerySeries(GetType(Styles.Error))
            GalleryPanel7.CreateGallerySeries(GetType(Styles.ErrorBar))
            GalleryPanel7.CreateGallerySeries(GetType(Styles.Funnel))
            GalleryPanel7.CreateGallerySeries(GetType(Styles.Box))
            GalleryPanel7.CreateGallerySeries(GetType(Styles.HorizBox))
            GalleryPanel7.CreateGallerySeries(GetType(Styles.VolumePipe))
            GalleryPanel7.CreateGallerySeries(GetType(Styles.Ternary))

            'Dreidimensional Stile
            GalleryPanel8.CreateGallerySeries(GetType(Styles.Points3D))
            GalleryPanel8.CreateGallerySeries(GetType(Styles.Contour))
            GalleryPanel8.CreateGallerySeries(GetType(Styles.ColorGrid))
            GalleryPanel8.CreateGallerySeries(GetType(Styles.Waterfall))
            GalleryPanel8.CreateGallerySeries(GetType(Styles.Surface))
            GalleryPanel8.CreateGallerySeries(GetType(Styles.TriSurface))
            GalleryPanel8.CreateGallerySeries(GetType(Styles.Vector3D))
            GalleryPanel8.CreateGallerySeries(GetType(Styles.Tower))
            GalleryPanel8.CreateGallerySeries(GetType(Styles.IsoSurface))

            'Finanzstile

            GalleryPanel9.CreateGallerySeries(GetType(Styles.Kagi))
            GalleryPanel9.CreateGallerySeries(GetType(Styles.Renko))
            GalleryPanel9.CreateGallerySeries(GetType(Styles.Darvas))
            GalleryPanel9.CreateGallerySeries(GetType(Styles.PointFigure))
            GalleryPanel9.CreateGallerySeries(GetType(Styles.Volume))


            'Appearance
            galleryPanel1.ApplyPalette(17)
            ' The same palette argument goes to all nine galleries so their previews share one
            ' colour scheme; a gallery added later needs its own ApplyPalette call here to match
            ' the others.
            GalleryPanel2.ApplyPalette(17)
            GalleryPanel3.ApplyPalette(17)
            GalleryPanel4.ApplyPalette(17)
            GalleryPanel5.ApplyPalette(17)
            GalleryPanel6.ApplyPalette(17)
            GalleryPanel7.ApplyPalette(17)
            GalleryPanel8.ApplyPalette(17)
            GalleryPanel9.ApplyPalette(17)

            OutBar1.ItemCur = 1


            ' Diagramme verstecken
            Panel1.Visible = False
            ' All nine host panels start hidden. Only OutBar1_GroupClick makes one visible, and it
            ' also sets that panel's place and size, so the designer values for location and size
            ' matter only until the first group click.
            Panel2.Visible = False
            Panel3.Visible = False
            Panel4.Visible = False
            Panel5.Visible = False
            Panel6.Visible = False
            Panel7.Visible = False
            Panel8.Visible = False
            Panel9.Visible = False


        Catch ex As Exception

            ' The exception is only logged, so the constructor returns normally and callers get a
            ' pane object even when gallery setup stopped part way.
            CvO.CvO_ErrorLog(ex)

        End Try



    End Sub


    ''' <summary>
    ''' Outbar1_GroupClick - Handler
    ''' </summary>
    ''' <param name="sender">auslösendes Objekt</param>
    ''' <param name="e">Argurmente sevSoft.OutBar Click-Event</param>
    ''' <remarks></remarks>
    Private Sub OutBar1_GroupClick(ByVal sender As Object, ByVal e As sevSoft.OutBar.GroupClickEventArgs) Handles OutBar1.GroupClick
        ' Maps the clicked OutBar group to one panel. Index 1 hides all of them; 2 shows Panel1, 3
        ' Panel2, 4 Panel3, 5 Panel5, 6 Panel4, 7 Panel6, 8 Panel8, 9 Panel7 and 10 Panel9. From
        ' index 5 on, the group order therefore does not follow the panel numbers. An index
        ' outside 1 to 10 matches no branch and leaves every panel as it was.
        Try

            ' Group 1 is the only choice that hides everything without showing a replacement, so
            ' after it no gallery panel lies over the OutBar.
            If e.Index = 1 Then
                Panel1.Visible = False
                Panel2.Visible = False
                Panel3.Visible = False
                Panel4.Visible = False
                Panel5.Visible = False
                Panel6.Visible = False
                Panel7.Visible = False
                Panel8.Visible = False
                Panel9.Visible = False

            End If


            '----------------------------------
            ' Linien
            '----------------------------------/
            If e.Index = 2 Then

                ' Each showing branch first hides all nine panels so that at most one is visible
                ' after any click. Without this reset, the panel of the previous group would stay
                ' visible next to or beneath the new one.
                Panel1.Visible = False
                Panel2.Visible = False
                Panel3.Visible = False
                Panel4.Visible = False
                Panel5.Visible = False
                Panel6.Visible = False
                Panel7.Visible = False
                Panel8.Visible = False
                Panel9.Visible = False

                With OutBar1
                    ' The panel is laid over the OutBar's item area by adding that area's offset
                    ' to the OutBar's own position. Example: an OutBar at Left 10, Top 20 with
                    ' ItemClientRect at X 0, Y 120 puts the panel at (10, 140).
                    Panel1.Location = New System.Drawing.Point(.Left + .ItemClientRect.X, .Top + .ItemClientRect.Y)
                    ' Size is read from ItemClientRect at each click, so the panel matches the
                    ' item area as it is at that moment. With a rectangle of 200 by 300, the panel
                    ' becomes 200 wide and 300 high.
                    Panel1.Size = New System.Drawing.Size(.ItemClientRect.Width, .ItemClientRect.Height)
                    Panel1.Visible = True
                    ' The panel is placed on top of the OutBar's area, and BringToFront puts it
                    ' above the OutBar in drawing order so the galleries are not hidden behind it.
                    Panel1.BringToFront()
                End With

            End If
            '-----------------------------------/


            ' Flächenstile
            If e.Index = 3 Then
                Panel1.Visible = False
                Panel2.Visible = False
                Panel3.Visible = False
                Panel4.Visible = False
                Panel5.Visible = False
                Panel6.Visible = False
                Panel7.Visible = False
                Panel8.Visible = False
                Panel9.Visible = False

                With OutBar1
                    ' Same placement as for Panel1. Every group that shows a panel gives it the
                    ' identical rectangle, so all gallery panels occupy the same spot and only the
                    ' one made visible can be seen.
                    Panel2.Location = New System.Drawing.Point(.Left + .ItemClientRect.X, .Top + .ItemClientRect.Y)
                    Panel2.Size = New System.Drawing.Size(.ItemClientRect.Width, .ItemClientRect.Height)
                    Panel2.Visible = True
                    Panel2.BringToFront()
                End With

            End If
            ' Kreisstile
            If e.Index = 4 Then
                Panel1.Visible = False
                Panel2.Visible = False
                Panel3.Visible = False
                Panel4.Visible = False
                Panel5.Visible = False
                Panel6.Visible = False
                Panel7.Visible = False
                Panel8.Visible = False
                Panel9.Visible = False

                With OutBar1
                    ' Panel3 serves group 4; for groups 2 to 4 the group index is one above the
                    ' panel number.
                    Panel3.Location = New System.Drawing.Point(.Left + .ItemClientRect.X, .Top + .ItemClientRect.Y)
                    Panel3.Size = New System.Drawing.Size(.ItemClientRect.Width, .ItemClientRect.Height)
                    Panel3.Visible = True
                    Panel3.BringToFront()
                End With

            End If

            ' Balkenstile
            If e.Index = 5 Then
                Panel1.Visible = False
                Panel2.Visible = False
                Panel3.Visible = False
                Panel4.Visible = False
                Panel5.Visible = False
                Panel6.Visible = False
                Panel7.Visible = False
                Panel8.Visible = False
                Panel9.Visible = False

                With OutBar1
                    ' Group 5 shows Panel5 while group 6 below shows Panel4, so changing the order
                    ' of groups in the OutBar means rechecking each Index test here.
                    Panel5.Location = New System.Drawing.Point(.Left + .ItemClientRect.X, .Top + .ItemClientRect.Y)
                    Panel5.Size = New System.Drawing.Size(.ItemClientRect.Width, .ItemClientRect.Height)
                    Panel5.Visible = True
                    Panel5.BringToFront()
                End With

            End If
            ' Netze und Spinnendiagramme
            If e.Index = 6 Then
                Panel1.Visible = False
                Panel2.Visible = False
                Panel3.Visible = False
                Panel4.Visible = False
                Panel5.Visible = False
                Panel6.Visible = False
                Panel7.Visible = False
                Panel8.Visible = False
                Panel9.Visible = False

                With OutBar1
                    Panel4.Location = New System.Drawing.Point(.Left + .ItemClientRect.X, .Top + .ItemClientRect.Y)
                    Panel4.Size = New System.Drawing.Size(.ItemClientRect.Width, .ItemClientRect.Height)
                    Panel4.Visible = True
                    Panel4.BringToFront()
                End With

            End If

            'Organgramme
            If e.Index = 7 Then
                Panel1.Visible = False
                Panel2.Visible = False
                Panel3.Visible = False
                Panel4.Visible = False
                Panel5.Visible = False
                Panel6.Visible = False
                Panel7.Visible = False
                Panel8.Visible = False
                Panel9.Visible = False

                With OutBar1
                    Panel6.Location = New System.Drawing.Point(.Left + .ItemClientRect.X, .Top + .ItemClientRect.Y)
                    Panel6.Size = New System.Drawing.Size(.ItemClientRect.Width, .ItemClientRect.Height)
                    Panel6.Visible = True
                    Panel6.BringToFront()
                End With

            End If


            ' 3D styles
            If e.Index = 8 Then
                Panel1.Visible = False
                Panel2.Visible = False
                Panel3.Visible = False
                Panel4.Visible = False
                Panel5.Visible = False
                Panel6.Visible = False
                Panel7.Visible = False
                Panel8.Visible = False
                Panel9.Visible = False

                With OutBar1
                    ' Group 8 keeps its panel number, Panel8, while group 9 below uses Panel7.
                    Panel8.Location = New System.Drawing.Point(.Left + .ItemClientRect.X, .Top + .ItemClientRect.Y)
                    Panel8.Size = New System.Drawing.Size(.ItemClientRect.Width, .ItemClientRect.Height)
                    Panel8.Visible = True
                    Panel8.BringToFront()
                End With


            End If


            'statistische Diagramme
            If e.Index = 9 Then
                Panel1.Visible = False
                Panel2.Visible = False
                Panel3.Visible = False
                Panel4.Visible = False
                Panel5.Visible = False
                Panel6.Visible = False
                Panel7.Visible = False
                Panel8.Visible = False
                Panel9.Visible = False

                With OutBar1
                    ' Group 9 shows Panel7, one below the Panel8 used by group 8 above.
                    Panel7.Location = New System.Drawing.Point(.Left + .ItemClientRect.X, .Top + .ItemClientRect.Y)
                    Panel7.Size = New System.Drawing.Size(.ItemClientRect.Width, .ItemClientRect.Height)
                    Panel7.Visible = True
                    Panel7.BringToFront()
                End With

            End If

            '  finance styles
            If e.Index = 10 Then
                Panel1.Visible = False
                Panel2.Visible = False
                Panel3.Visible = False
                Panel4.Visible = False
                Panel5.Visible = False
                Panel6.Visible = False
                Panel7.Visible = False
                Panel8.Visible = False
                Panel9.Visible = False

                With OutBar1
                    Panel9.Location = New System.Drawing.Point(.Left + .ItemClientRect.X, .Top + .ItemClientRect.Y)
                    Panel9.Size = New System.Drawing.Size(.ItemClientRect.Width, .ItemClientRect.Height)
                    Panel9.Visible = True
                    Panel9.BringToFront()
                End With


            End If

        Catch ex As Exception

            ' A failure in any branch is logged, and the panels stay in whatever state they had
            ' reached, which may be all of them hidden.
            CvO.CvO_ErrorLog(ex)

        End Try


    End Sub

    ''' <summary>
    ''' OnChangeChart - Handler - Clicken : eine neue Form des gewünschten Graphen wird erzeugt
    ''' </summary>
    ''' <param name="sender">auslösendes Objekt</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub galleryPanel1_OnChangeChart(ByVal sender As Object, ByVal e As System.EventArgs) Handles galleryPanel1.OnChangeChart
        ' Runs when a preview in the line gallery is picked. It reads the current chart and
        ' workplace panes, checks that the chart has a series and that a list row is selected, and
        ' only then changes the type of that series in the chart pane.
        Try

            ' Both panes are fetched from task pane collection items 1 and 2 of the add-in module
            ' on every call rather than kept in fields. If an instance is of another type, TryCast
            ' yields Nothing and the next member access throws, which the Catch logs.
            Dim WorkPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim LBPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim Index As Integer
            Dim SelIndex As Integer

            ' Index is the series count, not a position. SelIndex is the selected list row and is
            ' later used unchanged as the position in TChart1.Series, so the list box rows and the
            ' chart's series have to stay in the same order.
            Index = WorkPane.TChart1.Series.Count
            SelIndex = LBPane.ChartListBox1.SelectedIndex

            ' The empty-chart check comes first: with 0 series the NoSeries message appears and
            ' the selection is not looked at.
            If Index < 1 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
                Exit Sub
            End If


            ' -1 stands for no selected row in a list box; here the hint is shown without calling
            ' CvO_ShowWorkspace.
            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub
            End If

            ' With -1 handled above, this branch is reached only by other negative values. It
            ' calls CvO_ShowWorkspace before showing the same hint.
            If SelIndex < 0 Then
                CvO.CvO_ShowWorkspace()
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If
            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If


            Dim ser As Steema.TeeChart.Styles.Series
            ' Example: with three series and the second list row selected, SelIndex is 1 and ser
            ' is the second series, whose type is replaced next.
            ser = WorkPane.TChart1.Series(SelIndex)
            ' The new type is that of the clicked preview's own series.
            Steema.TeeChart.Styles.Series.ChangeType(ser, galleryPanel1.SelectedChart(0).GetType())

        Catch ex As Exception

            ' Exceptions from the pane lookups or from ChangeType are passed to CvO_ErrorLog and
            ' not rethrown, so the code that raised the event never sees them.
            CvO.CvO_ErrorLog(ex)

        End Try
    End Sub

    ''' <summary>
    ''' OnSubSelected - Handler - Double Clicken : Optimierter Graph wird erzeugt
    ''' </summary>
    ''' <param name="sender">auslösendes Objekt</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub galleryPanel1_OnSubSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles galleryPanel1.OnSubSelected

        ' Raised by the first gallery's OnSubSelected event. After the same guards as the click
        ' handler, it hands the selected series and the preview's Tag to the gallery's
        ' SetSubSelected; ChangeType is not called here.
        Try

            Dim WorkPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim LBPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim Index As Integer
            Dim SelIndex As Integer

            ' Series count and list row are read at the moment of the event, not remembered from
            ' an earlier click in the same gallery.
            Index = WorkPane.TChart1.Series.Count
            SelIndex = LBPane.ChartListBox1.SelectedIndex


            ' A chart without series exits before the gallery is touched, so SelectedChart.Tag is
            ' not read in that case.
            If Index < 1 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
                Exit Sub
            End If


            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub
            End If

            If SelIndex < 0 Then
                CvO.CvO_ShowWorkspace()
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If
            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If



            ' TChart1(SelIndex) uses the chart's default indexer and reaches the same series that
            ' the click handlers get through Series(SelIndex). Fix cuts the Tag toward zero and
            ' CInt makes it an Integer: a Tag of 2.9 gives 2, and -2.9 gives -2.
            galleryPanel1.SetSubSelected(WorkPane.TChart1(SelIndex), CInt(Fix(galleryPanel1.SelectedChart.Tag)))


        Catch ex As Exception

            CvO.CvO_ErrorLog(ex)

        End Try



    End Sub

    ''' <summary>
    ''' OnChangeChart - Handler - Clicken : eine neue Form des gewünschten Graphen wird erzeugt
    ''' </summary>
    ''' <param name="sender">auslösendes Objekt</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub GalleryPanel2_OnChangeChart(ByVal sender As Object, ByVal e As System.EventArgs) Handles GalleryPanel2.OnChangeChart
        ' Same flow as the line gallery's click handler, but the new type comes from
        ' GalleryPanel2, which the constructor fills with Area, Candle, HorizArea, Map, Pyramid
        ' and Shape.
        Try

            Dim WorkPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim LBPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim Index As Integer
            Dim SelIndex As Integer

            Index = WorkPane.TChart1.Series.Count
            ' The row is taken from the workplace pane's list box at the time of the event; the
            ' series it points to lives in the chart pane, and the two panes are linked only
            ' through this row number.
            SelIndex = LBPane.ChartListBox1.SelectedIndex


            If Index < 1 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
                Exit Sub
            End If


            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub
            End If

            If SelIndex < 0 Then
                CvO.CvO_ShowWorkspace()
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If
            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If

            Dim ser As Steema.TeeChart.Styles.Series
            ser = WorkPane.TChart1.Series(SelIndex)
            ' GetType returns the run-time class of the preview's first series rather than a
            ' declared base type, so ChangeType receives the concrete class of that preview.
            Steema.TeeChart.Styles.Series.ChangeType(ser, GalleryPanel2.SelectedChart(0).GetType())


        Catch ex As Exception

            CvO.CvO_ErrorLog(ex)

        End Try

    End Sub

    ''' <summary>
    ''' OnChangeChart - Handler - Clicken : eine neue Form des gewünschten Graphen wird erzeugt
    ''' </summary>
    ''' <param name="sender">auslösendes Objekt</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub GalleryPanel3_OnChangeChart(ByVal sender As Object, ByVal e As System.EventArgs) Handles GalleryPanel3.OnChangeChart
        ' Switches the selected series to a circle-style type from GalleryPanel3: Donut, Pie or
        ' Bubble. Guards and error handling match the other click handlers.
        Try

            Dim WorkPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim LBPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim Index As Integer
            Dim SelIndex As Integer

            Index = WorkPane.TChart1.Series.Count
            ' Example: with no list row selected, SelIndex is -1 and the second guard below exits
            ' even though the chart has series.
            SelIndex = LBPane.ChartListBox1.SelectedIndex


            If Index < 1 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
                Exit Sub
            End If


            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub
            End If

            If SelIndex < 0 Then
                CvO.CvO_ShowWorkspace()
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If
            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If

            Dim ser As Steema.TeeChart.Styles.Series
            ser = WorkPane.TChart1.Series(SelIndex)
            Steema.TeeChart.Styles.Series.ChangeType(ser, GalleryPanel3.SelectedChart(0).GetType())


        Catch ex As Exception

            CvO.CvO_ErrorLog(ex)

        End Try

    End Sub
    ''' <summary>
    ''' OnSubSelected - Handler - Double Clicken : Optimierter Graph wird erzeugt
    ''' </summary>
    ''' <param name="sender">auslösendes Objekt</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub GalleryPanel2_OnSubSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles GalleryPanel2.OnSubSelected
        ' Sub-selection for the area gallery. It differs from the first gallery's handler only in
        ' the gallery whose SetSubSelected and SelectedChart are used.
        Try
            Dim WorkPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim LBPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim Index As Integer
            Dim SelIndex As Integer

            Index = WorkPane.TChart1.Series.Count
            SelIndex = LBPane.ChartListBox1.SelectedIndex


            If Index < 1 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
                Exit Sub
            End If


            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub
            End If

            If SelIndex < 0 Then
                CvO.CvO_ShowWorkspace()
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If
            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If


            ' Fix runs before CInt so that fractions are dropped instead of rounded: a Tag of 5.5
            ' gives 5, whereas CInt alone would give 6.
            GalleryPanel2.SetSubSelected(WorkPane.TChart1(SelIndex), CInt(Fix(GalleryPanel2.SelectedChart.Tag)))


        Catch ex As Exception

            CvO.CvO_ErrorLog(ex)

        End Try
    End Sub

    ''' <summary>
    ''' OnSubSelected - Handler - Double Clicken : Optimierter Graph wird erzeugt
    ''' </summary>
    ''' <param name="sender">auslösendes Objekt</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub GalleryPanel3_OnSubSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles GalleryPanel3.OnSubSelected
        ' Sub-selection for the circle gallery (Donut, Pie, Bubble). The series is found through
        ' the same chart pane and list box as everywhere else in this class.
        Try
            Dim WorkPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim LBPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim Index As Integer
            Dim SelIndex As Integer

            Index = WorkPane.TChart1.Series.Count
            SelIndex = LBPane.ChartListBox1.SelectedIndex


            If Index < 1 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
                Exit Sub
            End If


            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub
            End If

            If SelIndex < 0 Then
                CvO.CvO_ShowWorkspace()
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If
            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If


            ' If SelectedChart is Nothing, reading its Tag throws, the Catch logs it, and no
            ' sub-selection is made.
            GalleryPanel3.SetSubSelected(WorkPane.TChart1(SelIndex), CInt(Fix(GalleryPanel3.SelectedChart.Tag)))


        Catch ex As Exception

            CvO.CvO_ErrorLog(ex)

        End Try
    End Sub


    ''' <summary>
    ''' OutBar1_ItemClick - Handler
    ''' </summary>
    ''' <param name="sender">auslösendes Objekt</param>
    ''' <param name="e">Argurmente sevSoft.OutBar Click-Event</param>
    ''' <remarks></remarks>
    Private Sub OutBar1_ItemClick(ByVal sender As Object, ByVal e As sevSoft.OutBar.ItemClickEventArgs) Handles OutBar1.ItemClick
        ' Reacts to OutBar items by their Key string rather than their position, so items can be
        ' reordered without touching this code as long as their keys stay the same.
        Try

            Select Case e.Key

                ' Wechsel in den Dateimodus
                Case "mnuSelectData"

                    ' Only the chart pane is needed on this path, so it is declared inside the
                    ' Case and exists only there.
                    Dim WorkPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

                    ' ImportMode is set to True before CvO_GenerateDatasetFromExcelRange and read
                    ' back after it, so the flag acts as the result of that call. If it is still
                    ' True, the series dialog opens; if it is False, the user gets the
                    ' ActivateSelectRange hint.
                    WorkPane.ImportMode = True

                    With AddinModule.CurrentInstance

                        ' The call goes through the With block to the add-in module instance. The
                        ' only result of it used here is the ImportMode flag of the chart pane.
                        .CvO_GenerateDatasetFromExcelRange()

                        ' wenn Quelltabelle erzeugt wurde
                        If WorkPane.ImportMode = True Then

                            ' Reiter "Datamodifikation" wird eingeblendet
                            CvO.CvO_AddSeriesDialog()

                        Else

                            ' Keine Selection = Exit
                            ' Wahl des Imports unterbleiben
                            CvO.CvO_ShowInfoBoxen("ActivateSelectRange")


                            ' On this path the ribbon icon is also switched to its
                            ' data-selection-off state, so the ribbon and the cleared ImportMode
                            ' flag agree.
                            .CvO_ChangeRibbonIcon("DataSelectionModeOff")

                        End If

                    End With
                Case "mnuImportData"

                Case "mnuWriteData"

            End Select

        Catch ex As Exception

            ' If CvO_GenerateDatasetFromExcelRange throws, the flag set above is left at True and
            ' neither the dialog nor the ribbon change follows.
            CvO.CvO_ErrorLog(ex)

        End Try
    End Sub

    ''' <summary>
    ''' ExcelApp-Attribut
    ''' </summary>
    ''' <value>Microsoft.Office.Interop.Excel._Application</value>
    ''' <returns>Microsoft.Office.Interop.Excel._Application</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ExcelApp() As Microsoft.Office.Interop.Excel._Application
        Get
            ' Hands out the host application of the add-in module each time it is read; nothing is
            ' stored in the pane.
            Return AddinModule.CurrentInstance.HostApplication
        End Get
    End Property

    ''' <summary>
    ''' Anzeigen der gewünschten DropIcon bei Aktivieung der TaskPane
    ''' </summary>
    ''' <param name="sender">auslösendes Objekt</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks>
    ''' Wenn Tabpane angezeigt wird, gilt es sicherzustellen, dass entweder: der vorausgegangene Tab "Start" oder "Formatierung" aktiv ist
    ''' </remarks>
    Private Sub GraphenPane_ADXAfterTaskPaneShow(ByVal sender As Object, ByVal e As AddinExpress.XL.ADXAfterTaskPaneShowEventArgs) Handles Me.ADXAfterTaskPaneShow
        ' Runs each time the pane becomes visible. Activating the ribbon tab comes first, so it
        ' still happens when the series check after it fails.
        Try

            ' These steps run each time the pane is shown. The galleries are shown only while the
            ' chart holds a series, as CvO_AddSeries does.
            AddinModule.CurrentInstance.AdxRibbonTab1.Activate()
            ' The argument is True for one or more series and False for an empty chart. A chart
            ' pane that cannot be cast makes the member access throw, and the Catch below logs it.
            CvO.CvO_ShowAddSeriesTyps(TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane).TChart1.Series.Count > 0)


        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles clicks in the polar gallery, whose previews are Polar, PolarBar, PolarGrid, Radar,
    ''' Smith, Clock and WindRose. Like the other click handlers, it needs at least one series and a
    ''' selected list row before changing anything.
    ''' </summary>
    Private Sub GalleryPanel4_OnChangeChart(ByVal sender As Object, ByVal e As System.EventArgs) Handles GalleryPanel4.OnChangeChart
        Try

            Dim WorkPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim LBPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim Index As Integer
            Dim SelIndex As Integer

            Index = WorkPane.TChart1.Series.Count
            SelIndex = LBPane.ChartListBox1.SelectedIndex


            If Index < 1 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
                Exit Sub
            End If


            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub
            End If

            If SelIndex < 0 Then
                CvO.CvO_ShowWorkspace()
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If
            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If

            Dim ser As Steema.TeeChart.Styles.Series
            ser = WorkPane.TChart1.Series(SelIndex)
            ' The chosen class replaces the type of the series on the chart pane's TChart1, so the
            ' result appears in the chart pane, not in this one.
            Steema.TeeChart.Styles.Series.ChangeType(ser, GalleryPanel4.SelectedChart(0).GetType())


        Catch ex As Exception

            CvO.CvO_ErrorLog(ex)

        End Try
    End Sub

    ''' <summary>
    ''' OnSubSelected - Handler - Double Clicken : Optimierter Graph wird erzeugt
    ''' </summary>
    ''' <param name="sender">auslösendes Objekt</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub GalleryPanel4_OnSubSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles GalleryPanel4.OnSubSelected
        ' Sub-selection for the polar gallery; Tag conversion and guards match the handler for the
        ' first gallery.
        Try
            Dim WorkPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim LBPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim Index As Integer
            Dim SelIndex As Integer

            Index = WorkPane.TChart1.Series.Count
            SelIndex = LBPane.ChartListBox1.SelectedIndex


            If Index < 1 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
                Exit Sub
            End If


            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub
            End If

            If SelIndex < 0 Then
                CvO.CvO_ShowWorkspace()
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If
            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If


            GalleryPanel4.SetSubSelected(WorkPane.TChart1(SelIndex), CInt(Fix(GalleryPanel4.SelectedChart.Tag)))


        Catch ex As Exception

            CvO.CvO_ErrorLog(ex)

        End Try


    End Sub

    ''' <summary>
    ''' OnChangeChart - Handler - Clicken : eine neue Form des gewünschten Graphen wird erzeugt
    ''' </summary>
    ''' <param name="sender">auslösendes Objekt</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub GalleryPanel5_OnChangeChart(ByVal sender As Object, ByVal e As System.EventArgs) Handles GalleryPanel5.OnChangeChart
        ' Click handler for the bar gallery (Bar, Bar3D, BarJoin, HorizBar). Its guard sequence is
        ' shorter than in the other handlers.
        Try

            Dim WorkPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim LBPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim Index As Integer
            Dim SelIndex As Integer

            Index = WorkPane.TChart1.Series.Count
            SelIndex = LBPane.ChartListBox1.SelectedIndex


            If Index < 1 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
                Exit Sub
            End If


            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub
            End If

            ' Negative values other than -1 reach this branch, which calls CvO_ShowWorkspace and
            ' leaves without the NoSeriesSelected message that the other handlers show at this
            ' point.
            If SelIndex < 0 Then
                CvO.CvO_ShowWorkspace()
                Exit Sub

            End If
            ' Declares and assigns the series in one statement, with the same effect as the two
            ' separate lines used in the other click handlers.
            Dim ser As Steema.TeeChart.Styles.Series = WorkPane.TChart1.Series(SelIndex)
            Steema.TeeChart.Styles.Series.ChangeType(ser, GalleryPanel5.SelectedChart(0).GetType())


        Catch ex As Exception

            CvO.CvO_ErrorLog(ex)

        End Try
    End Sub

    ''' <summary>
    ''' OnSubSelected - Handler - Double Clicken : Optimierter Graph wird erzeugt
    ''' </summary>
    ''' <param name="sender">auslösendes Objekt</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub GalleryPanel5_OnSubSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles GalleryPanel5.OnSubSelected
        ' Sub-selection for the bar gallery. Unlike its click handler, it keeps the full guard
        ' sequence with the message on negative rows.
        Try
            Dim WorkPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim LBPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim Index As Integer
            Dim SelIndex As Integer

            Index = WorkPane.TChart1.Series.Count
            SelIndex = LBPane.ChartListBox1.SelectedIndex


            If Index < 1 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
                Exit Sub
            End If


            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub
            End If

            If SelIndex < 0 Then
                CvO.CvO_ShowWorkspace()
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If
            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If


            GalleryPanel5.SetSubSelected(WorkPane.TChart1(SelIndex), CInt(Fix(GalleryPanel5.SelectedChart.Tag)))


        Catch ex As Exception

            CvO.CvO_ErrorLog(ex)

        End Try
    End Sub
    ''' <summary>
    ''' OnChangeChart - Handler - Clicken : eine neue Form des gewünschten Graphen wird erzeugt
    ''' </summary>
    ''' <param name="sender">auslösendes Objekt</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub GalleryPanel6_OnChangeChart(ByVal sender As Object, ByVal e As System.EventArgs) Handles GalleryPanel6.OnChangeChart
        ' Click handler for the gallery holding Gantt and OrgSeries; the checks and the type
        ' change follow the same order as in the other galleries.
        Try

            Dim WorkPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim LBPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim Index As Integer
            Dim SelIndex As Integer

            Index = WorkPane.TChart1.Series.Count
            ' SelIndex comes from the workplace list box even though the series lives in the chart
            ' pane; the two panes are linked only through this shared row number.
            SelIndex = LBPane.ChartListBox1.SelectedIndex


            If Index < 1 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
                Exit Sub
            End If


            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub
            End If

            If SelIndex < 0 Then
                CvO.CvO_ShowWorkspace()
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If
            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If

            Dim ser As Steema.TeeChart.Styles.Series
            ser = WorkPane.TChart1.Series(SelIndex)
            Steema.TeeChart.Styles.Series.ChangeType(ser, GalleryPanel6.SelectedChart(0).GetType())


        Catch ex As Exception

            CvO.CvO_ErrorLog(ex)

        End Try
    End Sub

    ''' <summary>
    ''' OnSubSelected - Handler - Double Clicken : Optimierter Graph wird erzeugt
    ''' </summary>
    ''' <param name="sender">auslösendes Objekt</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub GalleryPanel6_OnSubSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles GalleryPanel6.OnSubSelected
        ' Sub-selection for the Gantt and organisation gallery, passing GalleryPanel6's Tag
        ' together with the selected series.
        Try
            Dim WorkPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim LBPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim Index As Integer
            Dim SelIndex As Integer

            Index = WorkPane.TChart1.Series.Count
            SelIndex = LBPane.ChartListBox1.SelectedIndex


            If Index < 1 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
                Exit Sub
            End If


            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub
            End If

            If SelIndex < 0 Then
                CvO.CvO_ShowWorkspace()
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If
            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If


            GalleryPanel6.SetSubSelected(WorkPane.TChart1(SelIndex), CInt(Fix(GalleryPanel6.SelectedChart.Tag)))


        Catch ex As Exception

            CvO.CvO_ErrorLog(ex)

        End Try
    End Sub
    ''' <summary>
    ''' OnChangeChart - Handler - Clicken : eine neue Form des gewünschten Graphen wird erzeugt
    ''' </summary>
    ''' <param name="sender">auslösendes Objekt</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub GalleryPanel7_OnChangeChart(ByVal sender As Object, ByVal e As System.EventArgs) Handles GalleryPanel7.OnChangeChart
        ' Click handler for the statistics gallery, the largest one with eleven previews from
        ' Histogram to Ternary; one of them is HorizBar, as in the bar gallery.
        Try

            Dim WorkPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim LBPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim Index As Integer
            Dim SelIndex As Integer

            Index = WorkPane.TChart1.Series.Count
            SelIndex = LBPane.ChartListBox1.SelectedIndex


            If Index < 1 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
                Exit Sub
            End If


            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub
            End If

            If SelIndex < 0 Then
                CvO.CvO_ShowWorkspace()
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If
            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If


            Dim ser As Steema.TeeChart.Styles.Series
            ser = WorkPane.TChart1.Series(SelIndex)
            ' Example: picking Box while the second of four series is selected gives SelIndex 1,
            ' and that series becomes a Box series.
            Steema.TeeChart.Styles.Series.ChangeType(ser, GalleryPanel7.SelectedChart(0).GetType())


        Catch ex As Exception

            CvO.CvO_ErrorLog(ex)

        End Try
    End Sub
    ''' <summary>
    ''' OnSubSelected - Handler - Double Clicken : Optimierter Graph wird erzeugt
    ''' </summary>
    ''' <param name="sender">auslösendes Objekt</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub GalleryPanel7_OnSubSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles GalleryPanel7.OnSubSelected
        ' Sub-selection for the statistics gallery; the Tag is read from GalleryPanel7's selected
        ' preview chart.
        Try
            Dim WorkPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim LBPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim Index As Integer
            Dim SelIndex As Integer

            Index = WorkPane.TChart1.Series.Count
            SelIndex = LBPane.ChartListBox1.SelectedIndex


            If Index < 1 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
                Exit Sub
            End If


            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub
            End If

            If SelIndex < 0 Then
                CvO.CvO_ShowWorkspace()
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If
            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If


            GalleryPanel7.SetSubSelected(WorkPane.TChart1(SelIndex), CInt(Fix(GalleryPanel7.SelectedChart.Tag)))


        Catch ex As Exception

            CvO.CvO_ErrorLog(ex)

        End Try
    End Sub
    ''' <summary>
    ''' OnChangeChart - Handler - Clicken : eine neue Form des gewünschten Graphen wird erzeugt
    ''' </summary>
    ''' <param name="sender">auslösendes Objekt</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub GalleryPanel8_OnChangeChart(ByVal sender As Object, ByVal e As System.EventArgs) Handles GalleryPanel8.OnChangeChart
        ' Click handler for the 3D gallery, with nine previews from Points3D to IsoSurface.
        Try

            Dim WorkPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim LBPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim Index As Integer
            Dim SelIndex As Integer

            Index = WorkPane.TChart1.Series.Count
            SelIndex = LBPane.ChartListBox1.SelectedIndex


            If Index < 1 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
                Exit Sub
            End If


            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub
            End If

            If SelIndex < 0 Then
                ' Order here: CvO_ShowWorkspace is called first, then the hint, and the handler
                ' leaves without changing the chart.
                CvO.CvO_ShowWorkspace()
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If
            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If

            Dim ser As Steema.TeeChart.Styles.Series
            ser = WorkPane.TChart1.Series(SelIndex)
            Steema.TeeChart.Styles.Series.ChangeType(ser, GalleryPanel8.SelectedChart(0).GetType())


        Catch ex As Exception

            CvO.CvO_ErrorLog(ex)

        End Try
    End Sub
    ''' <summary>
    ''' OnSubSelected - Handler - Double Clicken : Optimierter Graph wird erzeugt
    ''' </summary>
    ''' <param name="sender">auslösendes Objekt</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub GalleryPanel8_OnSubSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles GalleryPanel8.OnSubSelected
        ' Sub-selection for the 3D gallery, using GalleryPanel8 both for the call and for the Tag.
        Try
            Dim WorkPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim LBPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim Index As Integer
            Dim SelIndex As Integer

            Index = WorkPane.TChart1.Series.Count
            SelIndex = LBPane.ChartListBox1.SelectedIndex


            If Index < 1 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
                Exit Sub
            End If


            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub
            End If

            If SelIndex < 0 Then
                CvO.CvO_ShowWorkspace()
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If
            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If


            GalleryPanel8.SetSubSelected(WorkPane.TChart1(SelIndex), CInt(Fix(GalleryPanel8.SelectedChart.Tag)))


        Catch ex As Exception

            CvO.CvO_ErrorLog(ex)

        End Try

    End Sub
    ''' <summary>
    ''' OnChangeChart - Handler - Clicken : eine neue Form des gewünschten Graphen wird erzeugt
    ''' </summary>
    ''' <param name="sender">auslösendes Objekt</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub GalleryPanel9_OnChangeChart(ByVal sender As Object, ByVal e As System.EventArgs) Handles GalleryPanel9.OnChangeChart
        ' Click handler for the finance gallery: Kagi, Renko, Darvas, PointFigure and Volume.
        Try

            Dim WorkPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim LBPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim Index As Integer
            Dim SelIndex As Integer

            Index = WorkPane.TChart1.Series.Count
            SelIndex = LBPane.ChartListBox1.SelectedIndex


            If Index < 1 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
                Exit Sub
            End If


            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub
            End If

            If SelIndex < 0 Then
                CvO.CvO_ShowWorkspace()
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If
            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If

            Dim ser As Steema.TeeChart.Styles.Series
            ser = WorkPane.TChart1.Series(SelIndex)
            Steema.TeeChart.Styles.Series.ChangeType(ser, GalleryPanel9.SelectedChart(0).GetType())


        Catch ex As Exception

            CvO.CvO_ErrorLog(ex)

        End Try
    End Sub

    ''' <summary>
    ''' OnSubSelected - Handler - Double Clicken : Optimierter Graph wird erzeugt
    ''' </summary>
    ''' <param name="sender">auslösendes Objekt</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub GalleryPanel9_OnSubSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles GalleryPanel9.OnSubSelected
        ' Sub-selection for the finance gallery; guards and lookups repeat those of the other
        ' sub-selection handlers.
        Try
            Dim WorkPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim LBPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim Index As Integer
            Dim SelIndex As Integer

            Index = WorkPane.TChart1.Series.Count
            SelIndex = LBPane.ChartListBox1.SelectedIndex


            If Index < 1 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
                Exit Sub
            End If


            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub
            End If

            If SelIndex < 0 Then
                CvO.CvO_ShowWorkspace()
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If
            If SelIndex = -1 Then
                CvO.CvO_ShowInfoBoxen("NoSeriesSelected")
                Exit Sub

            End If


            ' The series is reached through the chart's default indexer, and the Tag is cut to an
            ' Integer by Fix and CInt, as in the other sub-selection handlers. Only GalleryPanel9
            ' is used, both for the call and for the Tag.
            GalleryPanel9.SetSubSelected(WorkPane.TChart1(SelIndex), CInt(Fix(GalleryPanel9.SelectedChart.Tag)))


        Catch ex As Exception

            ' As in every handler here, errors end in CvO_ErrorLog and are not rethrown, so the
            ' code that raised the event never sees them.
            CvO.CvO_ErrorLog(ex)

        End Try
    End Sub
End Class
