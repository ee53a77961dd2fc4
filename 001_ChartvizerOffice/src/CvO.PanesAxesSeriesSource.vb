' Drives the add-in's two task panes from ribbon commands: it opens the property pane on a chosen
' group, adds a Selector tool or a ChartBook to the TeeChart control, points the property grid at
' a legend or tool named in a ribbon edit box, mirrors the chart's axes into a list box, and walks
' the user through creating a new axis with message boxes and input prompts. Each method fetches
' the panes fresh from the AddinModule's task pane collection, with item 1 as the chart pane and
' item 4 as the property pane, instead of holding references. Every method with a Try block passes
' any exception to CvO_ErrorLog. CvO_AddNewAxis ends by calling CvO_ActivatePropsPane and
' CvO_CountAxis. CvO_ActivateTool keeps the module-level flag CvO_SelectorPresent so a Selector is
' added to the chart only once.
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic.Conversion

Imports ADODB

Imports AddinExpress.MSO
Imports AddinExpress.XL
Imports AddinExpress.WD

Imports Telerik
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Imports sev.OutBar

Partial Module CvO


#Region "Neue Benutzeroberflaeche"

#Region "Fenster Elemente aktivieren"
    ''' <summary>
    ''' Das Chartaufgabenfenster (Chartpane) aktivieren
    ''' </summary>
    ''' <param name="Typ"></param>
    ''' <remarks></remarks>
    Public Function CvO_ActivateChartPane(ByVal Typ As String) As Boolean
        Dim _result As Boolean = False

        Return _result

    End Function

    ''' <summary>
    ''' Das Eigenschaftsfenster (PropertyPane) aktivieren
    ''' </summary>
    ''' <param name="Typ"></param>
    ''' <remarks>
    ''' <para>Typ:String - Welche Eigenschaften sollen geoeffnet werden</para>
    ''' </remarks>
    Public Function CvO_ActivatePropsPane(ByVal Typ As String) As Boolean
        ' Shows the property pane from task pane collection item 4, undocking it first. For Typ
        ' "Axen" it switches the OutBar to group 2, and for "Legende" to group 3. Any other Typ
        ' only activates the pane.
        Dim _result As Boolean = False

        Try
            Dim aPropertyPane As PropertyPane = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance

            ' A docked pane is switched to floating before it is activated, so after this call the
            ' pane floats whatever its earlier state was.
            If aPropertyPane.RegionState = AddinExpress.XL.ADXRegionState.xlTaskPaneDock Then
                aPropertyPane.RegionState = AddinExpress.XL.ADXRegionState.xlTaskPaneFloat
            End If

            ' The group is changed only when the pane was not already active. If it is already
            ' showing, the OutBar keeps whichever group the user last picked, even for "Axen" or
            ' "Legende".
            If aPropertyPane.Active = False Then
                aPropertyPane.Activate()
                If Typ = "Axen" Then
                    ' Group 1 is set before group 2, so the assignment of group 2 is a change of
                    ' value even when group 2 was already selected.
                    aPropertyPane.OutBar1.Group = 1
                    aPropertyPane.OutBar1.Group = 2
                ElseIf Typ = "Legende" Then
                    ' This is the same two-step switch as for the axes: passing through group 1
                    ' makes the assignment of group 3 a change of value even when group 3 was
                    ' already selected.
                    aPropertyPane.OutBar1.Group = 1
                    aPropertyPane.OutBar1.Group = 3
                End If
            End If
        Catch ex As Exception
            ' Failures are logged and control falls through to the Return below.
            CvO_ErrorLog(ex)
        End Try

        Return _result

    End Function

#End Region

#Region "Funktionen"

#Region "Pane Funktionen"

    ''' <summary>
    ''' Ein vorhandenes Zusatzwerkzeug wie z.B Selector im ActiveChart aktivieren
    ''' </summary>
    ''' <param name="ToolTyp"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' <para>ToolTyp:String - Welches Werkzeug soll aktiviert werden</para>
    ''' </remarks>
    Function CvO_ActivateTool(ByVal ToolTyp As String) As Boolean
        Dim myreturn As Boolean

        Try
            ' Only ToolTyp "Selector" is handled; any other value leaves the chart's Tools
            ' collection untouched.
            Dim aChartPane As ChartPane = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance

            '#Selector...
            If ToolTyp = "Selector" Then

            ' A Selector is added only when the chart has at least one series. With no series
            ' nothing happens and CvO_SelectorPresent keeps its value, so a later call made after
            ' series exist can still add the tool.
            If aChartPane.TChart1.Series.Count > 0 Then
                ' CvO_SelectorPresent guards against a second Selector. Once it is True, later
                ' calls skip the creation and only assign True again.
                If CvO_SelectorPresent = False Then
                    Dim Selector1 As New Steema.TeeChart.Tools.Selector
                    aChartPane.TChart1.Tools.Add(Selector1)
                    Selector1.Active = True
                    ' The Selector is configured to select only: it neither drags series nor
                    ' resizes the chart, and its handles are drawn at size 3.
                    Selector1.AllowDrag = False
                    Selector1.AllowResizeChart = False
                    Selector1.HandleSize = 3
                    CvO_SelectorPresent = True
                Else
                    CvO_SelectorPresent = True
                End If

            End If
            End If

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

        Return myreturn
    End Function


    ''' <summary>
    ''' Zeigt die Details der Selectorauswahl der Legenden
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks>Zeigt die Details der Selectorauswahl der Legenden</remarks>
    Public Function CvO_ActiveLegendDetails() As Boolean
        ' Points the property grid at the legend or tool whose text is in ribbon edit box 1, then
        ' shows the property pane on its first OutBar group. Empty text in the edit box does
        ' nothing at all.
        Dim _return As Boolean = False


        Try
            Dim ComboAuswahl As ADXRibbonEditBox = AddinModule.CurrentInstance.AdxRibbonEditBox1.AsRibbonEditBox


            Dim ChartPane As ChartPane = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance


            Dim PropertyPane As PropertyPane = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance



            If ComboAuswahl.Text <> "" Then
                If ComboAuswahl.Text = "Standard Legende" Then
                    ' "Standard Legende" is matched literally and maps to the chart's built-in
                    ' Legend object rather than to any tool.
                    PropertyPane.PropGrid1.SelectedObject = ChartPane.TChart1.Legend
                    PropertyPane.OutBar1.GroupItems(0).Text = "Einstellungen: " + ComboAuswahl.Text.ToString
                Else

                    ' Entries are matched in the form "<tool text>: <series title>", with tool i
                    ' paired to series i. The chart therefore needs at least as many series as
                    ' tools; otherwise Series(i) throws and the catch below logs it. Example: if
                    ' tool 0's text is "T" and series 0 is titled "Umsatz", it matches the edit
                    ' box text "T: Umsatz".
                    For i As Integer = 0 To ChartPane.TChart1.Tools.Count - 1
                        Dim aSearch As String = ChartPane.TChart1.Tools(i).ToString + ": " + ChartPane.TChart1.Series(i).Title.ToString
                        ' The loop does not stop at a match, so if several entries match, the last
                        ' one wins. If none matches, the grid keeps its previous object and the
                        ' pane is still shown.
                        If aSearch = ComboAuswahl.Text.ToString Then
                            PropertyPane.PropGrid1.SelectedObject = ChartPane.TChart1.Tools(i)
                            PropertyPane.OutBar1.GroupItems(0).Text = "Einstellungen: " + aSearch.ToString
                        End If
                    Next
                End If
                If PropertyPane.Active = False Then
                    PropertyPane.Activate()

                End If
                ' Group 2 is set before group 1, so the assignment of group 1 is a change of value
                ' even when group 1 was already selected. This is the same two-step switch used in
                ' CvO_ActivatePropsPane.
                PropertyPane.OutBar1.Group = 2
                PropertyPane.OutBar1.Group = 1

            End If

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

        Return _return
    End Function


#End Region


#Region "Neue Werte in Listbox 3 hinzufuegen"

    Public Function CvO_AddAxis() As Boolean
        Dim _return As Boolean = False
        Try

            ' Rebuilds property pane ListBox2 from the chart's axes, one entry per axis in index
            ' order, each showing the axis title or name.
            Dim ChartPane As ChartPane = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance
            Dim PropertyPane As PropertyPane = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance

            ' The list is rebuilt only when the counts differ, so renaming an axis without adding
            ' or removing one leaves the old text. Example: 6 axes and 5 list items clears the
            ' list and adds 6 entries, while 6 axes and 6 items changes nothing.
            If ChartPane.TChart1.Axes.Count <> PropertyPane.ListBox2.Items.Count Then
                PropertyPane.ListBox2.Items.Clear()
                For j As Integer = 0 To ChartPane.TChart1.Axes.Count - 1
                    PropertyPane.ListBox2.Items.Add(ChartPane.TChart1.Axes(j).TitleOrName)
                Next
            End If

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
        Return _return

    End Function

#End Region

#Region "Benutzeroberflaeche Menu"

    ''' <summary>
    ''' Fügt eine neue ChartBook in das ActiveChart ein
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CvO_AddChartBook(ByVal ChartBookTyp As String) As Boolean
        Dim _return As Boolean = False
        Try

            ' A reminder with an error icon is shown on every call, before anything else. The
            ' ChartBook is still created after the user closes it.
            MessageBox.Show(My.Resources.CvO_Strings.ReminderForAlpha, "Chartvizer", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Dim ChartPane As ChartPane = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance

            If ChartBookTyp = "Standart" Then

            End If

            ' The existing TChart1 is hidden but kept. Nothing in this method shows it again, and
            ' each call adds another ChartBook to the chart pane's controls.
            ChartPane.TChart1.Visible = False
            Dim ChartBookX As Steema.TeeChart.ChartBook
            ChartBookX = New Steema.TeeChart.ChartBook()


            With ChartBookX
                ' The new ChartBook gets one chart and fills the whole chart pane through
                ' DockStyle.Fill.
                .AddChart()
                .Dock = DockStyle.Fill
            End With

            ChartPane.Controls.Add(ChartBookX)

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
        Return _return

    End Function


    ''' <summary>
    ''' Legt eine neue Achse im ActiveChart an.
    ''' Dabei können unterschiedliche Eigenschaften umgehend festgelegt werden.
    ''' </summary>
    ''' <param name="Typ">Welcher Achsentyp. Vertikal, Horizontal oder in Tiefe</param>
    ''' <returns>True/False</returns>
    ''' <remarks></remarks>
    Public Function CvO_AddNewAxis(Typ As String) As Boolean
        ' Typ selects one of three branches: "Vertikal", "Horizontal" or "Tiefe". Any other value
        ' creates no axis but still refreshes the chart, opens the property pane and calls
        ' CvO_CountAxis.
        Dim _return As Boolean = False
        Try
            Dim ChartPane As ChartPane = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance


            Select Case Typ
                Case Is = "Vertikal"
                    With ChartPane.TChart1.Axes

                        Dim _AxesCount As Integer = .Count
                        Dim newaxis = Steema.TeeChart.Axes.CreateNewAxis(ChartPane.TChart1.Chart)
                        ' The new axis is taken as the last entry of the Axes collection, so this
                        ' step relies on CreateNewAxis appending it there. The same lookup is used
                        ' in the other two branches.
                        Dim newY As Steema.TeeChart.Axis = .Item(.Count - 1)

                        With newY.Title
                            ' InputBox returns an empty string on Cancel, so cancelling gives an
                            ' axis with an empty title instead of aborting. An angle of 90 turns
                            ' the caption to run along the vertical axis.
                            .Caption = InputBox("Geben Sie den Titel an:", "Neue Achse", "")
                            .Angle = 90
                        End With

                        'Farbe waehlen**************
                        Dim AbfrageFarbe As DialogResult = MessageBox.Show(My.Resources.CvO_Strings.AskForColor, "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        ' The chosen colour goes to both the axis line and the title font so that
                        ' they match. Cancelling the colour dialog keeps the default colours.
                        Select Case AbfrageFarbe
                            Case DialogResult.Yes
                                If ChartPane.ColorDialog1.ShowDialog() = DialogResult.OK Then
                                    newY.AxisPen.Color = ChartPane.ColorDialog1.Color
                                    newY.Title.Font.Color = newY.AxisPen.Color
                                End If
                            Case DialogResult.No

                        End Select
                        ' Answering No here skips every placement question below: side, partner
                        ' axis, position, start and end.
                        Dim abfragelage As DialogResult = MessageBox.Show(My.Resources.CvO_Strings.AskForCustomPosition, "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        Select Case abfragelage
                            Case DialogResult.Yes
                                Dim abfrageRechts As DialogResult = MessageBox.Show(My.Resources.CvO_Strings.AskForCustomRigth, "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                Select Case abfrageRechts
                                    Case DialogResult.Yes
                                        ' Yes puts the axis on the opposite side of the chart, and
                                        ' No keeps it on the default side.
                                        newY.OtherSide = True
                                    Case DialogResult.No
                                        newY.OtherSide = False
                                End Select
                                Dim AbfragePartner As DialogResult = MessageBox.Show(My.Resources.CvO_Strings.AskForCustomPartner, "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                Select Case AbfragePartner
                                    Case DialogResult.Yes
                                        newY.UsePartnerAxis = True
                                    Case DialogResult.No
                                        newY.UsePartnerAxis = False
                                End Select
                                Dim AbfragePos As DialogResult = MessageBox.Show(My.Resources.CvO_Strings.AskForCustomLocation, "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                Select Case AbfragePos
                                    Case DialogResult.Yes
                                        ' An empty answer, Cancel or non-numeric text leaves the
                                        ' position as it is, here and in the prompts below.
                                        Dim AbfPos As String = InputBox(My.Resources.CvO_Strings.AskForAxesPosInProz, My.Resources.CvO_Strings.NewAxes, "")
                                        ' Val reads the leading number, so "150" or "150abc" both
                                        ' give 150 and bring up the stricter prompt once, while
                                        ' "abc" gives 0 and skips it. The second answer only has
                                        ' to pass IsNumeric: "80" is used, and "abc" leaves the
                                        ' setting unchanged. The same check is applied to the
                                        ' start and end values.
                                        If Val(AbfPos) > 100 Then
                                            AbfPos = InputBox(My.Resources.CvO_Strings.AskForAxesPosInProzDef, My.Resources.CvO_Strings.NewAxes, "")
                                        End If
                                        If IsNumeric(AbfPos) Then
                                            ' PositionUnits is set to Percent before the value is
                                            ' assigned, so the number counts as a percentage. The
                                            ' string is converted to a number implicitly on
                                            ' assignment.
                                            newY.PositionUnits = Steema.TeeChart.PositionUnits.Percent
                                            newY.RelativePosition = AbfPos
                                        End If
                                    Case DialogResult.No

                                End Select
                                Dim Anfang As DialogResult = MessageBox.Show(My.Resources.CvO_Strings.AskForAxesStart, "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                Select Case Anfang
                                    Case DialogResult.Yes
                                        Dim AbfAnfang As String = InputBox(My.Resources.CvO_Strings.AskForAxesPosInProz, My.Resources.CvO_Strings.NewAxes, "")
                                        If Val(AbfAnfang) > 100 Then
                                            AbfAnfang = InputBox(My.Resources.CvO_Strings.AskForAxesPosInProzDef, My.Resources.CvO_Strings.NewAxes, "")
                                        End If
                                        If IsNumeric(AbfAnfang) Then
                                            ' StartPosition and EndPosition share
                                            ' StartEndPositionUnits, so setting it here also makes
                                            ' a later end value count in percent, and the reverse.
                                            newY.StartEndPositionUnits = Steema.TeeChart.PositionUnits.Percent
                                            newY.StartPosition = AbfAnfang
                                        End If
                                    Case DialogResult.No
                                End Select
                                Dim Ende As DialogResult = MessageBox.Show(My.Resources.CvO_Strings.AskForAxesEnd, "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                Select Case Ende
                                    Case DialogResult.Yes
                                        Dim AbfEnde As String = InputBox(My.Resources.CvO_Strings.AskForAxesEndProz, My.Resources.CvO_Strings.NewAxes, "")
                                        If Val(AbfEnde) > 100 Then
                                            AbfEnde = InputBox(My.Resources.CvO_Strings.AskForAxesEndProzDef, My.Resources.CvO_Strings.NewAxes, "")
                                        End If
                                        If IsNumeric(AbfEnde) Then
                                            newY.StartEndPositionUnits = Steema.TeeChart.PositionUnits.Percent
                                            newY.EndPosition = AbfEnde
                                        End If
                                    Case DialogResult.No
                                End Select
                            Case DialogResult.No

                        End Select

                    End With

                Case Is = "Horizontal"
                    With ChartPane.TChart1.Axes
                        ' Horizontal is set right after the axis is taken, before its title and
                        ' colour, and an angle of 0 keeps the caption level. From here on the
                        ' prompts are literal German strings rather than resource strings.
                        Dim _AxesCount As Integer = .Count
                        Dim newaxis = Steema.TeeChart.Axes.CreateNewAxis(ChartPane.TChart1.Chart)
                        Dim newX As Steema.TeeChart.Axis = .Item(.Count - 1)
                        newX.Horizontal = True

                        With newX.Title
                            .Caption = InputBox("Geben Sie den Titel an:", "Neue Achse", "")
                            .Angle = 0
                        End With
                        'Farbe waehlen**************
                        Dim AbfrageFarbe As DialogResult = MessageBox.Show("Möchten Sie eine benutzerdefinierte Farbe festlegen?", "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        Select Case AbfrageFarbe
                            Case DialogResult.Yes
                                If ChartPane.ColorDialog1.ShowDialog() = DialogResult.OK Then
                                    newX.AxisPen.Color = ChartPane.ColorDialog1.Color
                                    newX.Title.Font.Color = newX.AxisPen.Color
                                End If
                            Case DialogResult.No

                        End Select

                        Dim abfragelage As DialogResult = MessageBox.Show("Möchten Sie eine benutzerdefinierte Lage festlegen?", "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        Select Case abfragelage
                            Case DialogResult.Yes
                                Dim AbfrageOben As DialogResult = MessageBox.Show("Soll die Achse oben angeordnet werden?", "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                Select Case AbfrageOben
                                    Case DialogResult.Yes
                                        ' For a horizontal axis, Yes places the axis at the top,
                                        ' as the prompt asks.
                                        newX.OtherSide = True
                                    Case DialogResult.No
                                        newX.OtherSide = False
                                End Select
                                Dim AbfragePartner As DialogResult = MessageBox.Show("Soll die Achse eine Partnerachse nutzen?", "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                Select Case AbfragePartner
                                    Case DialogResult.Yes
                                        newX.UsePartnerAxis = True
                                    Case DialogResult.No
                                        newX.UsePartnerAxis = False
                                End Select
                                Dim AbfragePos As DialogResult = MessageBox.Show("Möchten Sie die Position festlegen? ", "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                Select Case AbfragePos
                                    Case DialogResult.Yes
                                        ' Same rule as the vertical case: an answer that is no
                                        ' number leaves the position as it is.
                                        Dim AbfPos As String = InputBox("Geben Sie die Position der Achse in Prozent an:", "Neue Achse", "")
                                        If Val(AbfPos) > 100 Then
                                            AbfPos = InputBox("Geben Sie die Position der Achse in Prozent an; MAXIMAL 100", "Neue Achse", "")
                                        End If
                                        ' As in the vertical case, PositionUnits becomes Percent
                                        ' only when the answer is numeric, so an unusable answer
                                        ' leaves both the units and the position as they were.
                                        If IsNumeric(AbfPos) Then
                                            newX.PositionUnits = Steema.TeeChart.PositionUnits.Percent
                                            newX.RelativePosition = AbfPos
                                        End If
                                    Case DialogResult.No

                                End Select
                                Dim AbfrageAnfang As DialogResult = MessageBox.Show("Möchten Sie den Anfang festlegen? ", "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                Select Case AbfrageAnfang
                                    Case DialogResult.Yes
                                        ' Durchschnitt holds the start percentage here and the end
                                        ' percentage below, and it is checked the same way as the
                                        ' position.
                                        Dim Durchschnitt As String = InputBox("Geben Sie den Anfang der Achse in Prozent an:", "Neue Achse", "")
                                        If Val(Durchschnitt) > 100 Then
                                            Durchschnitt = InputBox("Geben Sie den Anfang der Achse in Prozent an; MAXIMAL 100", "Neue Achse", "")
                                        End If
                                        If IsNumeric(Durchschnitt) Then
                                            newX.StartEndPositionUnits = Steema.TeeChart.PositionUnits.Percent
                                            newX.StartPosition = Durchschnitt
                                        End If
                                    Case DialogResult.No
                                End Select
                                Dim abfragedesEndes As DialogResult = MessageBox.Show("Möchten Sie das Ende festlegen? ", "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                Select Case abfragedesEndes
                                    Case DialogResult.Yes
                                        Dim Durchschnitt As String = InputBox("Geben Sie das Ende der Achse in Prozent an:", "Neue Achse", "")
                                        If Val(Durchschnitt) > 100 Then
                                            Durchschnitt = InputBox("Geben Sie das Ende der Achse in Prozent an; MAXIMAL 100", "Neue Achse", "")
                                        End If
                                        If IsNumeric(Durchschnitt) Then
                                            newX.StartEndPositionUnits = Steema.TeeChart.PositionUnits.Percent
                                            newX.EndPosition = Durchschnitt
                                        End If
                                    Case DialogResult.No
                                End Select
                            Case DialogResult.No

                        End Select

                    End With

                Case Is = "Tiefe"
                    With ChartPane.TChart1.Axes
                        ' The depth branch differs from the horizontal one only in IsDepthAxis
                        ' being True. Its title, colour and placement questions follow the same
                        ' rules.
                        Dim _AxesCount As Integer = .Count
                        Dim newaxis = Steema.TeeChart.Axes.CreateNewAxis(ChartPane.TChart1.Chart)
                        Dim newY As Steema.TeeChart.Axis = .Item(.Count - 1)
                        newY.IsDepthAxis = True
                        With newY.Title
                            .Caption = InputBox("Geben Sie den Titel an:", "Neue Achse", "")
                            .Angle = 0
                        End With
                        'Farbe waehlen**************
                        Dim AbfrageFarbe As DialogResult = MessageBox.Show("Möchten Sie eine benutzerdefinierte Farbe festlegen?", "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        Select Case AbfrageFarbe
                            Case DialogResult.Yes
                                If ChartPane.ColorDialog1.ShowDialog() = DialogResult.OK Then
                                    newY.AxisPen.Color = ChartPane.ColorDialog1.Color
                                    newY.Title.Font.Color = newY.AxisPen.Color
                                End If
                            Case DialogResult.No

                        End Select

                        Dim abfragelage As DialogResult = MessageBox.Show("Möchten Sie eine benutzerdefinierte Lage festlegen?", "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        Select Case abfragelage
                            Case DialogResult.Yes
                                Dim AbfrageOben As DialogResult = MessageBox.Show("Soll die Achse oben angeordnet werden?", "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                Select Case AbfrageOben
                                    Case DialogResult.Yes
                                        ' The side question uses the same "oben" wording as the
                                        ' horizontal case, and Yes sets OtherSide.
                                        newY.OtherSide = True
                                    Case DialogResult.No
                                        newY.OtherSide = False
                                End Select
                                Dim AbfragePartner As DialogResult = MessageBox.Show("Soll die Achse eine Partnerachse nutzen?", "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                Select Case AbfragePartner
                                    Case DialogResult.Yes
                                        newY.UsePartnerAxis = True
                                    Case DialogResult.No
                                        newY.UsePartnerAxis = False
                                End Select
                                Dim AbfragePos As DialogResult = MessageBox.Show("Möchten Sie die Position festlegen? ", "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                Select Case AbfragePos
                                    Case DialogResult.Yes
                                        ' Same rule as above: an answer that is no number leaves
                                        ' the position as it is.
                                        Dim AbfPos As String = InputBox("Geben Sie die Position der Achse in Prozent an:", "Neue Achse", "")
                                        If Val(AbfPos) > 100 Then
                                            AbfPos = InputBox("Geben Sie die Position der Achse in Prozent an; MAXIMAL 100", "Neue Achse", "")
                                        End If
                                        If IsNumeric(AbfPos) Then
                                            newY.PositionUnits = Steema.TeeChart.PositionUnits.Percent
                                            newY.RelativePosition = AbfPos
                                        End If
                                    Case DialogResult.No

                                End Select
                                Dim AbfrageAnfang As DialogResult = MessageBox.Show("Möchten Sie den Anfang festlegen? ", "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                Select Case AbfrageAnfang
                                    Case DialogResult.Yes
                                        Dim Durchschnitt As String = InputBox("Geben Sie den Anfang der Achse in Prozent an:", "Neue Achse", "")
                                        If Val(Durchschnitt) > 100 Then
                                            Durchschnitt = InputBox("Geben Sie den Anfang der Achse in Prozent an; MAXIMAL 100", "Neue Achse", "")
                                        End If
                                        If IsNumeric(Durchschnitt) Then
                                            newY.StartEndPositionUnits = Steema.TeeChart.PositionUnits.Percent
                                            newY.StartPosition = Durchschnitt
                                        End If
                                    Case DialogResult.No
                                End Select
                                Dim abfragedesEndes As DialogResult = MessageBox.Show("Möchten Sie das Ende festlegen? ", "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                Select Case abfragedesEndes
                                    Case DialogResult.Yes
                                        Dim Durchschnitt As String = InputBox("Geben Sie das Ende der Achse in Prozent an:", "Neue Achse", "")
                                        If Val(Durchschnitt) > 100 Then
                                            Durchschnitt = InputBox("Geben Sie das Ende der Achse in Prozent an; MAXIMAL 100", "Neue Achse", "")
                                        End If
                                        If IsNumeric(Durchschnitt) Then
                                            newY.StartEndPositionUnits = Steema.TeeChart.PositionUnits.Percent
                                            newY.EndPosition = Durchschnitt
                                        End If
                                    Case DialogResult.No
                                End Select
                            Case DialogResult.No

                        End Select
                    End With
            End Select

            ' After any branch the chart is redrawn and the property pane is shown on the axes
            ' group, but only if it was not already active (see CvO_ActivatePropsPane).
            ' CvO_CountAxis is called after that.
            ChartPane.TChart1.Refresh()
            Call CvO_ActivatePropsPane("Axen")
            Call CvO_CountAxis()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
        Return _return

    End Function


#End Region

#End Region

#End Region

#Region "Neue Serien im ActiveChart anlegen"


    ''' <summary>
    ''' These are auto-implemented properties of the module, so each holds a single value shared by
    ''' every caller for the life of the add-in. The Private ones are reachable from every partial
    ''' part of CvO, and the Public ones from elsewhere in the assembly.
    ''' </summary>
    Private Property SeriesSource_CaptionFeld As String
    Public Property SeriesSource_Column0 As Integer
    Public Property SeriesSource_ColumnN As Integer
    Private Property SeriesSource_SeriesIndex As Integer
    Public Property SeriesSource_SeriesTyp As String
    Private Property SeriesSource_ValueFeld1 As String
    Private Property SeriesSource_ValueFeld2 As String
    Private Property SeriesSource_ValueFeld3 As String
    Private Property SeriesSource_ValueFeld4 As String
    Private Property SeriesSource_ValueFeld5 As String
    Private Property SeriesSource_ZeileSpalte As Boolean
#End Region

    ''' <summary>
    ''' CvO_ActivateTool sets this once a Selector exists on TChart1. It starts False, so the first
    ''' call made while the chart has series adds the tool.
    ''' </summary>
    Private Property CvO_SelectorPresent As Boolean


End Module
