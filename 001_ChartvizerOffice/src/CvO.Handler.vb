' Builds and shows the right-click context menus of the add-in's task panes, choosing one menu
' tree by the mode string passed to CvO_ShowPopUp. Each mode first picks German or English
' resource strings by the current UI culture. It then clears the target pane's RadMainContext,
' creates fresh Telerik menu items, nests them and attaches click handlers, and finally shows the
' menu at the current cursor position. Handlers mostly forward to methods of the pane, to ribbon
' buttons through PerformClick, or to module-level CvO routines. The chart, axis and legend modes
' share the ChartPane's single context menu, so each rebuild replaces whatever the previous mode
' left there; the three small handlers at the end route chart-menu clicks back into the module or
' into ChartPane.CvO_AxisJob.
Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.WinControls.UI

Partial Module CvO


    ''' <summary>
    ''' Modus selects the menu to build. "ChartAllgemein", "Axen" and "Legend" fill the ChartPane
    ''' menu, "Series_List" fills the WorkplacePane menu, and "EigeneFiles" and "EigeneFilesGroups"
    ''' fill the EigenePane menu. "Series_ListAdd", "Templates" and "AdxChartAllgemein" show
    ''' nothing, and because the Select has no Case Else, any other string also returns without
    ''' touching a menu. Modes are matched as whole strings, so a caller must pass exactly one of
    ''' these keys.
    ''' </summary>
    Public Function CvO_ShowPopUp(ByVal Modus As String, ByVal obj As Object, Optional ByVal X As Integer = 0, Optional ByVal Y As Integer = 0)

        ' The ChartPane is looked up once for every mode, including the modes that work on another
        ' pane and never read task. If the pane instance is missing or is not a ChartPane, TryCast
        ' gives Nothing instead of throwing. The first use of task in a chart mode then raises a
        ' NullReferenceException, which the Catch at the end passes to CvO_ErrorLog.
        Dim task As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

        ' Everything below runs inside this one Try: reading resources, wiring handlers and
        ' showing the menu. A failure after a Clear call therefore leaves that pane's menu empty
        ' or half filled, and it is not shown, because Show is always the last step of a mode.
        Try
            Select Case Modus

                ' General chart menu on the ChartPane. The top level reads header, New, File,
                ' View, Tools, Details, Data, Help, in the order the Items.Add calls on
                ' RadMainContext run. A submenu item can be added to its parent after the parent
                ' is already in the menu, so the display order of children follows their own Add
                ' calls.
                Case "ChartAllgemein"

                    Dim txtDiagramm As String
                    Dim txtNew As String
                    Dim txtFile As String
                    Dim txtOeffnen As String
                    Dim txtSave As String
                    Dim txtView As String
                    Dim txtFullView As String
                    Dim txtProportional As String
                    Dim txtMagnify As String
                    Dim txtPrint As String
                    Dim txtQuerFormat As String
                    Dim txtHochFormat As String
                    Dim txtDetails As String
                    Dim txtWalls As String
                    Dim txtFooter As String
                    Dim txtHeader As String
                    Dim txtData As String
                    Dim txtViewGrid As String
                    Dim txtHelp As String

                    ' The UI culture name is searched for the substring "de". "de-DE" or "de-CH"
                    ' therefore select CvO_Strings, while "en-US" or "fr-FR" select
                    ' CvO_Strings_en. Both branches assign the same nineteen variables, so every
                    ' constructor below receives an assigned string whichever branch runs. A new
                    ' entry needs its resource added and read in both branches.
                    If System.Globalization.CultureInfo.CurrentUICulture.ToString().Contains("de") Then
                        txtDiagramm = My.Resources.CvO_Strings.ContextDiagramm
                        txtNew = My.Resources.CvO_Strings.ContextNew
                        txtFile = My.Resources.CvO_Strings.ContextFile
                        txtFile = My.Resources.CvO_Strings.ContextFile
                        txtOeffnen = My.Resources.CvO_Strings.ContextOeffnen
                        txtSave = My.Resources.CvO_Strings.ContextSave
                        txtView = My.Resources.CvO_Strings.ContextView
                        txtFullView = My.Resources.CvO_Strings.ContextFullView
                        txtProportional = My.Resources.CvO_Strings.ContextProportional
                        txtMagnify = My.Resources.CvO_Strings.ContextMagnify
                        txtPrint = My.Resources.CvO_Strings.ContextPrint
                        txtQuerFormat = My.Resources.CvO_Strings.ContextQuerFormat
                        txtHochFormat = My.Resources.CvO_Strings.ContextHochFormat
                        txtDetails = My.Resources.CvO_Strings.ContextDetails
                        txtWalls = My.Resources.CvO_Strings.ContextWalls
                        txtFooter = My.Resources.CvO_Strings.ContextFooter
                        txtHeader = My.Resources.CvO_Strings.ContextHeader
                        txtData = My.Resources.CvO_Strings.ContextData
                        txtViewGrid = My.Resources.CvO_Strings.ContextViewGrid
                        txtHelp = My.Resources.CvO_Strings.ContextHelp
                    Else
                        txtDiagramm = My.Resources.CvO_Strings_en.ContextDiagramm
                        txtNew = My.Resources.CvO_Strings_en.ContextNew
                        txtFile = My.Resources.CvO_Strings_en.ContextFile
                        txtOeffnen = My.Resources.CvO_Strings_en.ContextOeffnen
                        txtSave = My.Resources.CvO_Strings_en.ContextSave
                        txtView = My.Resources.CvO_Strings_en.ContextView
                        txtFullView = My.Resources.CvO_Strings_en.ContextFullView
                        txtProportional = My.Resources.CvO_Strings_en.ContextProportional
                        txtMagnify = My.Resources.CvO_Strings_en.ContextMagnify
                        txtPrint = My.Resources.CvO_Strings_en.ContextPrint
                        txtQuerFormat = My.Resources.CvO_Strings_en.ContextQuerFormat
                        txtHochFormat = My.Resources.CvO_Strings_en.ContextHochFormat
                        txtDetails = My.Resources.CvO_Strings_en.ContextDetails
                        txtWalls = My.Resources.CvO_Strings_en.ContextWalls
                        txtFooter = My.Resources.CvO_Strings_en.ContextFooter
                        txtHeader = My.Resources.CvO_Strings_en.ContextHeader
                        txtData = My.Resources.CvO_Strings_en.ContextData
                        txtViewGrid = My.Resources.CvO_Strings_en.ContextViewGrid
                        txtHelp = My.Resources.CvO_Strings_en.ContextHelp
                    End If

                    ' Control.MousePosition is in screen coordinates, and these values are passed
                    ' unchanged to Show at the end. The menu therefore opens where the cursor was
                    ' when this mode started, not where it is after the rebuild.
                    Dim x3 As Integer = Control.MousePosition.X
                    Dim y3 As Integer = Control.MousePosition.Y
                    ' Clearing first is what lets the one ChartPane menu serve the chart, axis and
                    ' legend modes. Without it, the items from the previous popup would stay, and
                    ' the new ones would be appended beneath them.
                    task.RadMainContext.Items.Clear()

                    ' The header item only displays the chart title text and has no click handler.
                    Dim itm1 As New Telerik.WinControls.UI.RadMenuHeaderItem(txtDiagramm)

                    Dim itmz5 As New Telerik.WinControls.UI.RadMenuItem(txtNew)
                    Dim itm1_0 As New Telerik.WinControls.UI.RadMenuItem(txtFile)

                    Dim itmz6 As New Telerik.WinControls.UI.RadMenuItem(txtOeffnen)

                    Dim itmz7 As New Telerik.WinControls.UI.RadMenuItem(txtSave)

                    Dim itmz1 As New Telerik.WinControls.UI.RadMenuItem(txtView)

                    Dim itmz1_0 As New Telerik.WinControls.UI.RadMenuItem(txtFullView)

                    Dim itmz9_1 As New Telerik.WinControls.UI.RadMenuItem(txtProportional)
                    ' "3D" and the other literal texts in this mode ("PDF", "Postscript", "Tools",
                    ' "Panel", "Zoom", "Transponieren" and the help entries) do not come from the
                    ' resources. They read the same in German and English.
                    Dim itmz11 As New Telerik.WinControls.UI.RadMenuItem("3D")

                    Dim itmz9_0 As New Telerik.WinControls.UI.RadMenuItem(txtMagnify)

                    Dim itmz9 As New Telerik.WinControls.UI.RadMenuItem(txtPrint)
                    Dim ItmZ12 As New Telerik.WinControls.UI.RadMenuItem(txtQuerFormat)
                    Dim ItmZ13 As New Telerik.WinControls.UI.RadMenuItem(txtHochFormat)

                    Dim itmz10 As New Telerik.WinControls.UI.RadMenuItem("PDF")
                    Dim itmz11_0 As New Telerik.WinControls.UI.RadMenuItem("Postscript")
                    Dim itmz5_1 As New Telerik.WinControls.UI.RadMenuItem("Tools")


                    Dim itmz4_1 As New Telerik.WinControls.UI.RadMenuItem(txtDetails)
                    Dim itmz3_0 As New Telerik.WinControls.UI.RadMenuItem(txtWalls)
                    Dim itmz4_0 As New Telerik.WinControls.UI.RadMenuItem("Panel")

                    Dim itmz3 As New Telerik.WinControls.UI.RadMenuItem("Zoom")
                    Dim itmz7_0 As New Telerik.WinControls.UI.RadMenuItem(txtHeader)
                    Dim itmz7_1 As New Telerik.WinControls.UI.RadMenuItem(txtFooter)

                    Dim itmz6_1 As New Telerik.WinControls.UI.RadMenuItem(txtData)
                    Dim itmz6_0 As New Telerik.WinControls.UI.RadMenuItem(txtViewGrid)
                    Dim itmz6_2 As New Telerik.WinControls.UI.RadMenuItem("Transponieren")

                    Dim itmz8 As New Telerik.WinControls.UI.RadMenuItem(txtHelp)
                    Dim itmz8_0 As New Telerik.WinControls.UI.RadMenuItem("Dokumentation")
                    Dim itmz8_1 As New Telerik.WinControls.UI.RadMenuItem("Forum")
                    Dim itmz8_2 As New Telerik.WinControls.UI.RadMenuItem("Video")
                    Dim itmz8_3 As New Telerik.WinControls.UI.RadMenuItem("Lizenzanfrage")


                    Dim itmz8_6 As New Telerik.WinControls.UI.RadMenuItem("Digitizer")
                    Dim itmz8_7 As New Telerik.WinControls.UI.RadMenuItem("Editor")


                    task.RadMainContext.Items.Add(itm1)

                    ' New sits directly at the top level and goes to CvO_MenuItem_Click. That
                    ' handler starts a new chart for any sender whose text is not "Lizenzanfrage",
                    ' so the localized New label needs no special handling there.
                    task.RadMainContext.Items.Add(itmz5)


                    ' Handlers are attached only to the items created in this call. The items from
                    ' earlier popups were removed by Clear, so a click runs only the handler wired
                    ' here and not a leftover from an older build.
                    AddHandler itmz5.Click, AddressOf CvO_MenuItem_Click
                    ' File, View, Tools, Details, Data and Help get no Click handler of their own;
                    ' they serve only as containers that open their submenus.
                    task.RadMainContext.Items.Add(itm1_0)
                    itm1_0.Items.Add(itmz6)
                    ' Open and Save reuse the ChartPane methods Button19_Click and Button20_Click.
                    ' Any change to those methods also changes what these menu entries do.
                    AddHandler itmz6.Click, AddressOf task.Button19_Click
                    itm1_0.Items.Add(itmz7)
                    AddHandler itmz7.Click, AddressOf task.Button20_Click
                    task.RadMainContext.Items.Add(itmz1)
                    itmz1.Items.Add(itmz1_0)
                    ' Full view uses btn_AdxRibbonDropDown_Click2, and the Walls entry further
                    ' down uses btn_AdxRibbonDropDown_Click. They are two different ChartPane
                    ' methods, so the suffix decides which one runs.
                    AddHandler itmz1_0.Click, AddressOf task.btn_AdxRibbonDropDown_Click2
                    itmz1.Items.Add(itmz9_1)
                    ' Proportional, 3D and Magnify run Button127_Click, Button130_Click and
                    ' Button125_Click. The handler numbers do not follow the order of the entries.
                    AddHandler itmz9_1.Click, AddressOf task.Button127_Click

                    itmz1.Items.Add(itmz11)
                    AddHandler itmz11.Click, AddressOf task.Button130_Click

                    itmz1.Items.Add(itmz9_0)
                    AddHandler itmz9_0.Click, AddressOf task.Button125_Click

                    ' Print is nested inside View, not at the top level. It holds landscape,
                    ' portrait, PDF and Postscript.
                    itmz1.Items.Add(itmz9)
                    ' Landscape is wired to radMenuItem9_Click and portrait to radMenuItem8_Click,
                    ' so the handler numbers run opposite to the item order. PDF and Postscript
                    ' then go to Button123_Click and Button219_Click.
                    itmz9.Items.Add(ItmZ12)
                    AddHandler ItmZ12.Click, AddressOf task.radMenuItem9_Click
                    itmz9.Items.Add(ItmZ13)
                    AddHandler ItmZ13.Click, AddressOf task.radMenuItem8_Click
                    itmz9.Items.Add(itmz10)
                    AddHandler itmz10.Click, AddressOf task.Button123_Click
                    itmz9.Items.Add(itmz11_0)
                    AddHandler itmz11_0.Click, AddressOf task.Button219_Click

                    ' Tools is placed at the top level here, but its only child, Digitizer, is
                    ' added further down. Its position among the top-level items is fixed by this
                    ' line, not by when the child is attached.
                    task.RadMainContext.Items.Add(itmz5_1)
                    task.RadMainContext.Items.Add(itmz4_1)
                    ' Details holds walls, panel, zoom, header and footer. They run
                    ' btn_AdxRibbonDropDown_Click, Button121_Click,
                    ' SchaubildauszoomenToolStripMenuItem1_Click, radMenuItem23_Click and
                    ' radMenuItem24_Click on the ChartPane.
                    itmz4_1.Items.Add(itmz3_0)
                    AddHandler itmz3_0.Click, AddressOf task.btn_AdxRibbonDropDown_Click
                    itmz4_1.Items.Add(itmz4_0)
                    AddHandler itmz4_0.Click, AddressOf task.Button121_Click
                    itmz4_1.Items.Add(itmz3)
                    AddHandler itmz3.Click, AddressOf task.SchaubildauszoomenToolStripMenuItem1_Click
                    itmz4_1.Items.Add(itmz7_0)
                    AddHandler itmz7_0.Click, AddressOf task.radMenuItem23_Click
                    itmz4_1.Items.Add(itmz7_1)
                    AddHandler itmz7_1.Click, AddressOf task.radMenuItem24_Click

                    itmz5_1.Items.Add(itmz8_6)
                    AddHandler itmz8_6.Click, AddressOf task.Button34_Click

                    ' Data holds grid view and transposition, wired to radMenuItem26_Click and
                    ' radMenuItem27_Click.
                    task.RadMainContext.Items.Add(itmz6_1)
                    itmz6_1.Items.Add(itmz6_0)
                    AddHandler itmz6_0.Click, AddressOf task.radMenuItem26_Click

                    itmz6_1.Items.Add(itmz6_2)
                    AddHandler itmz6_2.Click, AddressOf task.radMenuItem27_Click

                    task.RadMainContext.Items.Add(itmz8)
                    ' Documentation, forum and video go to ChartPane Button26_Click,
                    ' Button27_Click and Button28_Click, in that order.
                    itmz8.Items.Add(itmz8_0)
                    AddHandler itmz8_0.Click, AddressOf task.Button26_Click
                    itmz8.Items.Add(itmz8_1)
                    AddHandler itmz8_1.Click, AddressOf task.Button27_Click
                    itmz8.Items.Add(itmz8_2)
                    AddHandler itmz8_2.Click, AddressOf task.Button28_Click
                    itmz8.Items.Add(itmz8_3)
                    ' Lizenzanfrage goes to the module's CvO_MenuItem_Click. That handler tells it
                    ' apart from New only by this exact literal text, so the literal here and the
                    ' comparison there have to change together.
                    AddHandler itmz8_3.Click, AddressOf CvO_MenuItem_Click

                    ' The menu is shown only after every item and handler is in place. An
                    ' exception earlier in this mode skips the call, so no menu appears.
                    task.RadMainContext.Show(x3, y3)


                ' Per-series menu of the WorkplacePane, which is task pane item 2 and has its own
                ' RadMainContext, separate from the ChartPane menu. Entries go to WorkplacePane
                ' button handlers, to ribbon buttons through PerformClick, or to module routines.
                ' Its texts follow the same culture rule as the chart menu.
                Case "Series_List"

                    ' If this TryCast gives Nothing, the Clear call below raises a
                    ' NullReferenceException, which the Catch logs; no series menu then appears.
                    Dim wpTask As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
                    Dim img As ImageList = AddinModule.CurrentInstance.ImageList3

                    Dim txtGraph As String
                    Dim txtBezeichnung As String
                    Dim txtDetails As String
                    Dim txtDatenquelle As String
                    Dim txtAnzeigen As String
                    Dim txtExtraieren As String
                    Dim txtGraphenTyp As String
                    Dim txtLinie As String
                    Dim txtFlaeche As String
                    Dim txtKreis As String
                    Dim txtBalken As String
                    Dim txtNetz As String
                    Dim txtOrg As String
                    Dim txtStatistik As String
                    Dim txtActiveAxis As String
                    Dim txtVertAxis As String
                    Dim txtLeftAxis As String
                    Dim txtRightAxis As String
                    Dim txtBothAxis As String
                    Dim txtCustom As String
                    Dim txtHoriz As String
                    Dim txtBottom As String
                    Dim txtTop As String
                    Dim txtFunctions As String
                    Dim txtDepth As String
                    Dim txtCount As String
                    Dim txtAverage As String
                    Dim txtHighValue As String
                    Dim txtLowestValue As String
                    Dim txtAdvanced As String
                    Dim txtExpAverage As String
                    Dim txtKorrelation As String
                    Dim txtKumulation As String
                    Dim txtStandAbw As String
                    Dim txtVariance As String

                    Dim txtGrafic As String
                    Dim txtCrossingPoints As String
                    Dim txtSmooth As String
                    Dim txtHisto As String
                    Dim txtKalkulation As String
                    Dim txtErweitert As String
                    Dim txtLinRegress As String
                    Dim txtView As String
                    Dim txtRegionBtwGraph As String
                    Dim txtCutGraphs As String
                    Dim txtTranspose3d As String
                    Dim txtTranspose As String
                    Dim txtNextValue As String
                    Dim txtMoveDatapoint As String
                    Dim txtMoveGantt As String
                    Dim txtSelectRegion As String
                    Dim txtLegende As String
                    Dim txtViewInLegende As String
                    Dim txtExtraLegend As String
                    Dim txtDelete As String
                    Dim txtUpdate As String

                    ' Same rule as the chart menu: "de" anywhere in the culture name selects the
                    ' German resources. Every txt variable used by an item below is assigned in
                    ' both branches, so an entry added to only one branch would leave a variable
                    ' unassigned in the other culture.
                    If System.Globalization.CultureInfo.CurrentUICulture.ToString().Contains("de") Then
                        txtGraph = My.Resources.CvO_Strings.ContextGraph
                        txtBezeichnung = My.Resources.CvO_Strings.ContextBezeichnung
                        txtDetails = My.Resources.CvO_Strings.ContextDetails
                        txtDatenquelle = My.Resources.CvO_Strings.ContextDatenquelle
                        txtAnzeigen = My.Resources.CvO_Strings.ContextAnzeigen
                        Dim testen As String = My.Resources.CvO_Strings.ContextPruefen
                        txtUpdate = My.Resources.CvO_Strings.ContextUpdate
                        txtExtraieren = My.Resources.CvO_Strings.ContextExtraieren
                        Dim oeffnenText As String = My.Resources.CvO_Strings.ContextOeffnen
                        txtGraphenTyp = My.Resources.CvO_Strings.ContextGraphenTyp
                        txtLinie = My.Resources.CvO_Strings.ContextLinie
                        txtFlaeche = My.Resources.CvO_Strings.ContextFlaeche
                        txtKreis = My.Resources.CvO_Strings.ContextKreis
                        txtBalken = My.Resources.CvO_Strings.ContextBalken
                        txtNetz = My.Resources.CvO_Strings.ContextNetz
                        txtOrg = My.Resources.CvO_Strings.ContextOrg
                        txtStatistik = My.Resources.CvO_Strings.ContextStatistik

                        txtActiveAxis = My.Resources.CvO_Strings.ContextActiveAxis
                        txtVertAxis = My.Resources.CvO_Strings.ContextVertAxis
                        txtLeftAxis = My.Resources.CvO_Strings.ContextLeftAxis
                        txtRightAxis = My.Resources.CvO_Strings.ContextRightAxis
                        txtBothAxis = My.Resources.CvO_Strings.ContextBothAxis
                        txtCustom = My.Resources.CvO_Strings.ContextCustom
                        txtHoriz = My.Resources.CvO_Strings.ContextHoriz
                        txtBottom = My.Resources.CvO_Strings.ContextBottom
                        txtTop = My.Resources.CvO_Strings.ContextTop

                        txtFunctions = My.Resources.CvO_Strings.ContextFunctions
                        txtDepth = My.Resources.CvO_Strings.ContextDepth
                        txtCount = My.Resources.CvO_Strings.ContextCount
                        txtAverage = My.Resources.CvO_Strings.ContextAverage
                        txtHighValue = My.Resources.CvO_Strings.ContextHighValue
                        txtLowestValue = My.Resources.CvO_Strings.ContextLowestValue

                        txtAdvanced = My.Resources.CvO_Strings.ContextAdvanced
                        txtExpAverage = My.Resources.CvO_Strings.ContextExpAverage
                        txtKorrelation = My.Resources.CvO_Strings.ContextKorrelation
                        txtKumulation = My.Resources.CvO_Strings.ContextKumulation
                        txtStandAbw = My.Resources.CvO_Strings.ContextStandAbw
                        txtVariance = My.Resources.CvO_Strings.ContextVariance
                        txtGrafic = My.Resources.CvO_Strings.ContextGrafic
                        txtCrossingPoints = My.Resources.CvO_Strings.ContextCrossingPoints
                        txtSmooth = My.Resources.CvO_Strings.ContextSmooth
                        txtHisto = My.Resources.CvO_Strings.ContextHisto
                        txtKalkulation = My.Resources.CvO_Strings.ContextKalkulation
                        txtErweitert = My.Resources.CvO_Strings.ContextErweitert
                        txtLinRegress = My.Resources.CvO_Strings.ContextLinRegress
                        txtView = My.Resources.CvO_Strings.ContextView
                        txtRegionBtwGraph = My.Resources.CvO_Strings.ContextRegionBtwGraph
                        txtCutGraphs = My.Resources.CvO_Strings.ContextCutGraphs
                        txtTranspose3d = My.Resources.CvO_Strings.ContextTranspose3d
                        txtTranspose = My.Resources.CvO_Strings.ContextTranspose
                        txtNextValue = My.Resources.CvO_Strings.ContextnextValue
                        txtMoveDatapoint = My.Resources.CvO_Strings.ContextMoveDatapoint
                        txtMoveGantt = My.Resources.CvO_Strings.ContextMoveGantt
                        txtSelectRegion = My.Resources.CvO_Strings.ContextSelectRegion
                        txtLegende = My.Resources.CvO_Strings.ContextLegende
                        txtViewInLegende = My.Resources.CvO_Strings.ContextViewInLegende
                        txtExtraLegend = My.Resources.CvO_Strings.ContextExtraLegend
                        txtDelete = My.Resources.CvO_Strings.ContextDelete
                    Else
                        txtGraph = My.Resources.CvO_Strings_en.ContextGraph
                        txtBezeichnung = My.Resources.CvO_Strings_en.ContextBezeichnung
                        txtDetails = My.Resources.CvO_Strings_en.ContextDetails
                        txtDatenquelle = My.Resources.CvO_Strings_en.ContextDatenquelle
                        txtAnzeigen = My.Resources.CvO_Strings_en.ContextAnzeigen
                        Dim testen As String = My.Resources.CvO_Strings_en.ContextPruefen
                        txtExtraieren = My.Resources.CvO_Strings_en.ContextExtraieren
                        txtUpdate = My.Resources.CvO_Strings_en.ContextUpdate
                        Dim oeffnenText As String = My.Resources.CvO_Strings_en.ContextOeffnen
                        txtGraphenTyp = My.Resources.CvO_Strings_en.ContextGraphenTyp
                        txtLinie = My.Resources.CvO_Strings_en.ContextLinie
                        txtFlaeche = My.Resources.CvO_Strings_en.ContextFlaeche
                        txtKreis = My.Resources.CvO_Strings_en.ContextKreis
                        txtBalken = My.Resources.CvO_Strings_en.ContextBalken
                        txtNetz = My.Resources.CvO_Strings_en.ContextNetz
                        txtOrg = My.Resources.CvO_Strings_en.ContextOrg
                        txtStatistik = My.Resources.CvO_Strings_en.ContextStatistik

                        txtActiveAxis = My.Resources.CvO_Strings_en.ContextActiveAxis
                        txtVertAxis = My.Resources.CvO_Strings_en.ContextVertAxis
                        txtLeftAxis = My.Resources.CvO_Strings_en.ContextLeftAxis
                        txtRightAxis = My.Resources.CvO_Strings_en.ContextRightAxis
                        txtBothAxis = My.Resources.CvO_Strings_en.ContextBothAxis
                        txtCustom = My.Resources.CvO_Strings_en.ContextCustom
                        txtHoriz = My.Resources.CvO_Strings_en.ContextHoriz
                        txtBottom = My.Resources.CvO_Strings_en.ContextBottom
                        txtTop = My.Resources.CvO_Strings_en.ContextTop

                        txtFunctions = My.Resources.CvO_Strings_en.ContextFunctions
                        txtDepth = My.Resources.CvO_Strings_en.ContextDepth
                        txtCount = My.Resources.CvO_Strings_en.ContextCount
                        txtAverage = My.Resources.CvO_Strings_en.ContextAverage
                        txtHighValue = My.Resources.CvO_Strings_en.ContextHighValue
                        txtLowestValue = My.Resources.CvO_Strings_en.ContextLowestValue

                        txtAdvanced = My.Resources.CvO_Strings_en.ContextAdvanced
                        txtExpAverage = My.Resources.CvO_Strings_en.ContextExpAverage
                        txtKorrelation = My.Resources.CvO_Strings_en.ContextKorrelation
                        txtKumulation = My.Resources.CvO_Strings_en.ContextKumulation
                        txtStandAbw = My.Resources.CvO_Strings_en.ContextStandAbw
                        txtVariance = My.Resources.CvO_Strings_en.ContextVariance
                        txtGrafic = My.Resources.CvO_Strings_en.ContextGrafic
                        txtCrossingPoints = My.Resources.CvO_Strings_en.ContextCrossingPoints
                        txtSmooth = My.Resources.CvO_Strings_en.ContextSmooth
                        txtHisto = My.Resources.CvO_Strings_en.ContextHisto
                        txtKalkulation = My.Resources.CvO_Strings_en.ContextKalkulation
                        txtErweitert = My.Resources.CvO_Strings_en.ContextErweitert
                        txtLinRegress = My.Resources.CvO_Strings_en.ContextLinRegress
                        txtView = My.Resources.CvO_Strings_en.ContextView
                        txtRegionBtwGraph = My.Resources.CvO_Strings_en.ContextRegionBtwGraph
                        txtCutGraphs = My.Resources.CvO_Strings_en.ContextCutGraphs
                        txtTranspose3d = My.Resources.CvO_Strings_en.ContextTranspose3d
                        txtTranspose = My.Resources.CvO_Strings_en.ContextTranspose
                        txtNextValue = My.Resources.CvO_Strings_en.ContextnextValue
                        txtMoveDatapoint = My.Resources.CvO_Strings_en.ContextMoveDatapoint
                        txtMoveGantt = My.Resources.CvO_Strings_en.ContextMoveGantt
                        txtSelectRegion = My.Resources.CvO_Strings_en.ContextSelectRegion
                        txtLegende = My.Resources.CvO_Strings_en.ContextLegende
                        txtViewInLegende = My.Resources.CvO_Strings_en.ContextViewInLegende
                        txtExtraLegend = My.Resources.CvO_Strings_en.ContextExtraLegend
                        txtDelete = My.Resources.CvO_Strings_en.ContextDelete
                    End If
                    ' Cursor position in screen coordinates, read before the rebuild and passed
                    ' unchanged to Show at the end of this mode.
                    Dim x1 As Integer = Control.MousePosition.X
                    Dim y2 As Integer = Control.MousePosition.Y
                    ' Only the WorkplacePane's menu is cleared; the ChartPane menu keeps whatever
                    ' items it last had.
                    wpTask.RadMainContext.Items.Clear()

                    Dim itm1 As New Telerik.WinControls.UI.RadMenuHeaderItem(txtGraph)

                    Dim Dat As New Telerik.WinControls.UI.RadMenuItem(txtBezeichnung)
                    Dim Dat2 As New Telerik.WinControls.UI.RadMenuItem(txtDetails)
                    Dim Dat3 As New Telerik.WinControls.UI.RadMenuItem(txtDatenquelle)
                    Dim Dat4 As New Telerik.WinControls.UI.RadMenuItem(txtAnzeigen)
                    Dim Dat8 As New Telerik.WinControls.UI.RadMenuItem(txtUpdate)
                    Dim Dat5 As New Telerik.WinControls.UI.RadMenuItem(txtExtraieren)
                    Dim Dat6 As New Telerik.WinControls.UI.RadMenuItem("Daten updaten")
                    Dim Dat7 As New Telerik.WinControls.UI.RadMenuItem("Allgemein")
                    Dim Dat9 As New Telerik.WinControls.UI.RadMenuItem("Ansicht")
                    Dim Dat10 As New Telerik.WinControls.UI.RadMenuItem("Darstellung")
                    Dim Dat11 As New Telerik.WinControls.UI.RadMenuItem("Farbe")
                    Dim Dat12 As New Telerik.WinControls.UI.RadMenuItem("Marker")
                    Dim Dat13 As New Telerik.WinControls.UI.RadMenuItem("Stairs")

                    Dim Dat14 As New Telerik.WinControls.UI.RadMenuItem(txtGraphenTyp)
                    Dim Dat15 As New Telerik.WinControls.UI.RadMenuItem(txtLinie)
                    Dim Dat16 As New Telerik.WinControls.UI.RadMenuItem(txtFlaeche)
                    Dim Dat17 As New Telerik.WinControls.UI.RadMenuItem(txtKreis)
                    Dim Dat18 As New Telerik.WinControls.UI.RadMenuItem(txtBalken)
                    Dim Dat19 As New Telerik.WinControls.UI.RadMenuItem(txtNetz)
                    Dim Dat20 As New Telerik.WinControls.UI.RadMenuItem(txtOrg)
                    Dim Dat21 As New Telerik.WinControls.UI.RadMenuItem("3D")

                    Dim Dat24 As New Telerik.WinControls.UI.RadMenuItem(txtStatistik)
                    Dim cba6 As New Telerik.WinControls.UI.RadMenuItem(txtActiveAxis)
                    Dim cba6_1 As New Telerik.WinControls.UI.RadMenuItem(txtVertAxis)
                    Dim cba6_2 As New Telerik.WinControls.UI.RadMenuItem(txtLeftAxis)
                    Dim cba6_3 As New Telerik.WinControls.UI.RadMenuItem(txtRightAxis)
                    Dim cba6_4 As New Telerik.WinControls.UI.RadMenuItem(txtBothAxis)
                    Dim cba6_5 As New Telerik.WinControls.UI.RadMenuItem(txtCustom)
                    Dim cba7 As New Telerik.WinControls.UI.RadMenuItem(txtHoriz)
                    Dim cba7_1 As New Telerik.WinControls.UI.RadMenuItem(txtBottom)
                    Dim cba7_2 As New Telerik.WinControls.UI.RadMenuItem(txtTop)
                    Dim cba7_3 As New Telerik.WinControls.UI.RadMenuItem(txtBothAxis)
                    Dim cba7_4 As New Telerik.WinControls.UI.RadMenuItem(txtCustom)
                    Dim cba8 As New Telerik.WinControls.UI.RadMenuItem(txtFunctions)
                    Dim cba8_0_0 As New Telerik.WinControls.UI.RadMenuItem(txtDepth)
                    Dim cba8_0_1 As New Telerik.WinControls.UI.RadMenuItem(txtBottom)
                    Dim cba8_0_2 As New Telerik.WinControls.UI.RadMenuItem(txtTop)
                    Dim cba8_0_3 As New Telerik.WinControls.UI.RadMenuItem(txtBothAxis)

                    Dim cba8_1 As New Telerik.WinControls.UI.RadMenuItem("Analyse")
                    Dim cba9 As New Telerik.WinControls.UI.RadMenuItem("Standard")
                    Dim cba9_1 As New Telerik.WinControls.UI.RadMenuItem(txtCount)
                    Dim cba9_2 As New Telerik.WinControls.UI.RadMenuItem(txtAverage)
                    Dim cba9_3 As New Telerik.WinControls.UI.RadMenuItem(txtHighValue)
                    Dim cba9_4 As New Telerik.WinControls.UI.RadMenuItem(txtLowestValue)
                    Dim cba9_5 As New Telerik.WinControls.UI.RadMenuItem("Median")
                    Dim cba10 As New Telerik.WinControls.UI.RadMenuItem(txtAdvanced)
                    Dim cba10_1 As New Telerik.WinControls.UI.RadMenuItem(txtExpAverage)
                    Dim cba10_2 As New Telerik.WinControls.UI.RadMenuItem(txtAverage)
                    Dim cba10_3 As New Telerik.WinControls.UI.RadMenuItem(txtKorrelation)
                    Dim cba10_4 As New Telerik.WinControls.UI.RadMenuItem(txtKumulation)
                    Dim cba10_5 As New Telerik.WinControls.UI.RadMenuItem("Trend")
                    Dim cba10_6 As New Telerik.WinControls.UI.RadMenuItem("Exp. Trend")
                    Dim cba10_7 As New Telerik.WinControls.UI.RadMenuItem(txtStandAbw)
                    Dim cba10_8 As New Telerik.WinControls.UI.RadMenuItem(txtVariance)
                    Dim cba11 As New Telerik.WinControls.UI.RadMenuItem(txtGrafic)
                    Dim cba11_1 As New Telerik.WinControls.UI.RadMenuItem(txtCrossingPoints)
                    Dim cba11_2 As New Telerik.WinControls.UI.RadMenuItem("Downsampling")
                    Dim cba11_3 As New Telerik.WinControls.UI.RadMenuItem(txtSmooth)
                    Dim cba11_4 As New Telerik.WinControls.UI.RadMenuItem("Trend")
                    Dim cba12 As New Telerik.WinControls.UI.RadMenuItem(txtHisto)
                    Dim cba12_1 As New Telerik.WinControls.UI.RadMenuItem(txtCustom)
                    Dim cba13 As New Telerik.WinControls.UI.RadMenuItem(txtKalkulation)
                    Dim cba13_1 As New Telerik.WinControls.UI.RadMenuItem(txtErweitert)
                    Dim cba13_1_1 As New Telerik.WinControls.UI.RadMenuItem(txtLinRegress)
                    Dim CbaV5 As New Telerik.WinControls.UI.RadMenuItem("Polynomial Fitt")
                    Dim CbaV6 As New Telerik.WinControls.UI.RadMenuItem("Performance")
                    Dim CbaV7 As New Telerik.WinControls.UI.RadMenuItem("RMS")
                    Dim cba14 As New Telerik.WinControls.UI.RadMenuItem("Tools")


                    Dim CbaE1 As New Telerik.WinControls.UI.RadMenuItem(txtView)
                    Dim CbaE1_1 As New Telerik.WinControls.UI.RadMenuItem(txtGraph)
                    Dim CbaE1_2 As New Telerik.WinControls.UI.RadMenuItem(txtRegionBtwGraph)
                    Dim CbaE1_3 As New Telerik.WinControls.UI.RadMenuItem(txtCutGraphs)
                    Dim CbaE1_4 As New Telerik.WinControls.UI.RadMenuItem(txtTranspose3d)
                    Dim CbaE1_5 As New Telerik.WinControls.UI.RadMenuItem(txtTranspose)


                    Dim CbaE2 As New Telerik.WinControls.UI.RadMenuItem("Analyse")
                    Dim CbaE2_2 As New Telerik.WinControls.UI.RadMenuItem("Tip-Marker")
                    Dim CbaE2_3 As New Telerik.WinControls.UI.RadMenuItem(txtNextValue)
                    Dim CbaE2_4 As New Telerik.WinControls.UI.RadMenuItem("Cursor")
                    Dim CbaE2_5 As New Telerik.WinControls.UI.RadMenuItem(txtMoveDatapoint)
                    Dim CbaE2_6 As New Telerik.WinControls.UI.RadMenuItem(txtMoveGantt)
                    Dim CbaE2_7 As New Telerik.WinControls.UI.RadMenuItem("Fibonacci")
                    Dim CbaE2_9 As New Telerik.WinControls.UI.RadMenuItem(txtSelectRegion)


                    Dim cb18_2 As New Telerik.WinControls.UI.RadMenuItem(txtCustom)

                    Dim cb18_6 As New Telerik.WinControls.UI.RadMenuItem(txtCustom)

                    Dim cb21 As New Telerik.WinControls.UI.RadMenuItem(txtLegende)
                    Dim cb21_1 As New Telerik.WinControls.UI.RadMenuItem(txtViewInLegende)

                    Dim cb23_0 As New Telerik.WinControls.UI.RadMenuItem(txtExtraLegend)

                    Dim cb23 As New Telerik.WinControls.UI.RadMenuItem(txtDelete)

                    ' Top-level order of the series menu: header, label, details, data source,
                    ' graph type, active axis, functions, legend, delete. It follows the sequence
                    ' of Add calls on wpTask.RadMainContext.
                    wpTask.RadMainContext.Items.Add(itm1)
                    wpTask.RadMainContext.Items.Add(Dat)
                    ' Label runs Button65_Click and Details runs Button111_Click. Button111_Click
                    ' is also the target of both custom axis entries further down, so a change to
                    ' it affects all three entries.
                    AddHandler Dat.Click, AddressOf wpTask.Button65_Click
                    wpTask.RadMainContext.Items.Add(Dat2)
                    AddHandler Dat2.Click, AddressOf wpTask.Button111_Click
                    wpTask.RadMainContext.Items.Add(Dat3)
                    ' Data source holds show, update and extract, wired to Button107_Click,
                    ' Button108_Click and Button110_Click.
                    Dat3.Items.Add(Dat4)
                    AddHandler Dat4.Click, AddressOf wpTask.Button107_Click

                    Dat3.Items.Add(Dat8)
                    AddHandler Dat8.Click, AddressOf wpTask.Button108_Click

                    Dat3.Items.Add(Dat5)
                    AddHandler Dat5.Click, AddressOf wpTask.Button110_Click

                    Dat3.Items.Add(Dat4)
                    AddHandler Dat4.Click, AddressOf wpTask.Button105_Click

                    AddHandler Dat10.Click, AddressOf wpTask.Button111_Click

                    ' Graph type carries its own Click handler, Button39_Click, besides its
                    ' submenu of chart kinds. Line, pie, bar, net, org, 3D and statistics then run
                    ' Button41, Button43, Button44, Button45, Button46, Button49 and Button97.
                    wpTask.RadMainContext.Items.Add(Dat14)
                    AddHandler Dat14.Click, AddressOf wpTask.Button39_Click

                    Dat14.Items.Add(Dat15)
                    AddHandler Dat15.Click, AddressOf wpTask.Button41_Click

                    Dat14.Items.Add(Dat16)
                    ' Area calls no WorkplacePane method. It clicks AdxRibbonButton3 through
                    ' PerformClick, so the ribbon button's own handler runs, and this entry
                    ' follows any change made to that button.
                    AddHandler Dat16.Click, Sub(s, e) AddinModule.CurrentInstance.AdxRibbonButton3.PerformClick()

                    Dat14.Items.Add(Dat17)
                    AddHandler Dat17.Click, AddressOf wpTask.Button43_Click


                    Dat14.Items.Add((Dat18))
                    AddHandler Dat18.Click, AddressOf wpTask.Button44_Click
                    Dat14.Items.Add(Dat19)
                    AddHandler Dat19.Click, AddressOf wpTask.Button45_Click
                    Dat14.Items.Add(Dat20)
                    AddHandler Dat20.Click, AddressOf wpTask.Button46_Click
                    Dat14.Items.Add(Dat21)
                    AddHandler Dat21.Click, AddressOf wpTask.Button49_Click

                    Dat14.Items.Add(Dat24)
                    AddHandler Dat24.Click, AddressOf wpTask.Button97_Click

                    ' Active axis holds vertical (left, right, both, custom), horizontal (bottom,
                    ' top, both, custom), depth (bottom, top, both, custom) and a final custom
                    ' entry. The order comes from the sequence of Items.Add calls, including the
                    ' two custom entries appended near the end of this mode.
                    wpTask.RadMainContext.Items.Add(cba6)
                    cba6.Items.Add(cba6_1)

                    cba6_1.Items.Add(cba6_2)
                    ' Left vertical axis runs Button57_Click, and custom vertical runs
                    ' Button53_Click.
                    AddHandler cba6_2.Click, AddressOf wpTask.Button57_Click
                    cba6_1.Items.Add(cba6_3)
                    ' The "both axes" entries: Button56_Click for vertical, a lambda for horizontal.
                    AddHandler cba6_3.Click, AddressOf wpTask.Button58_Click
                    cba6_1.Items.Add(cba6_4)
                    AddHandler cba6_4.Click, AddressOf wpTask.Button56_Click
                    cba6_1.Items.Add(cba6_5)
                    AddHandler cba6_5.Click, AddressOf wpTask.Button53_Click

                    cba6.Items.Add(cba7)
                    cba7.Items.Add(cba7_1)
                    ' Horizontal bottom runs Button60_Click and top runs Button59_Click, so bottom
                    ' maps to the higher number. Custom runs Button68_Click.
                    AddHandler cba7_1.Click, AddressOf wpTask.Button60_Click

                    cba7.Items.Add(cba7_2)
                    AddHandler cba7_2.Click, AddressOf wpTask.Button59_Click

                    cba7.Items.Add(cba7_3)
                    ' Horizontal "both" is the only horizontal entry handled through a ribbon
                    ' button. It clicks AdxRibbonButton97 instead of calling a WorkplacePane
                    ' method.
                    AddHandler cba7_3.Click, Sub(s, e) AddinModule.CurrentInstance.AdxRibbonButton97.PerformClick()
                    cba7.Items.Add(cba7_4)
                    AddHandler cba7_4.Click, AddressOf wpTask.Button68_Click

                    ' The depth submenu sits inside Active axis. Its bottom, top and both entries
                    ' click ribbon buttons 100, 101 and 102 through PerformClick rather than
                    ' calling pane methods.
                    cba6.Items.Add(cba8_0_0)
                    cba8_0_0.Items.Add(cba8_0_1)
                    AddHandler cba8_0_1.Click, Sub(s, e) AddinModule.CurrentInstance.AdxRibbonButton100.PerformClick()
                    cba8_0_0.Items.Add(cba8_0_2)
                    AddHandler cba8_0_2.Click, Sub(s, e) AddinModule.CurrentInstance.AdxRibbonButton101.PerformClick()
                    cba8_0_0.Items.Add(cba8_0_3)
                    AddHandler cba8_0_3.Click, Sub(s, e) AddinModule.CurrentInstance.AdxRibbonButton102.PerformClick()

                    ' Functions holds an Analyse submenu, a Standard submenu and a Calculation
                    ' submenu. Analyse is added first, so it appears above Standard.
                    wpTask.RadMainContext.Items.Add(cba8)
                    cba8.Items.Add(cba8_1)
                    cba8.Items.Add(cba9)
                    cba9.Items.Add(cba9_1)
                    ' Standard maps count, average, highest, lowest and median to Button69,
                    ' Button70, Button72, Button71 and Button77. Highest goes to 72 and lowest to
                    ' 71, opposite to their item order.
                    AddHandler cba9_1.Click, AddressOf wpTask.Button69_Click
                    cba9.Items.Add(cba9_2)
                    AddHandler cba9_2.Click, AddressOf wpTask.Button70_Click
                    cba9.Items.Add(cba9_3)
                    AddHandler cba9_3.Click, AddressOf wpTask.Button72_Click
                    cba9.Items.Add(cba9_4)
                    AddHandler cba9_4.Click, AddressOf wpTask.Button71_Click
                    cba9.Items.Add(cba9_5)
                    AddHandler cba9_5.Click, AddressOf wpTask.Button77_Click
                    ' Advanced goes under Analyse, not under Standard. Exponential average,
                    ' correlation, cumulation, trend, exponential trend, standard deviation and
                    ' variance run Button80, Button85, Button81, Button78, Button79, Button86 and
                    ' Button84.
                    cba8_1.Items.Add(cba10)
                    cba10.Items.Add(cba10_1)
                    AddHandler cba10_1.Click, AddressOf wpTask.Button80_Click

                    cba10.Items.Add(cba10_3)
                    AddHandler cba10_3.Click, AddressOf wpTask.Button85_Click

                    cba10.Items.Add(cba10_4)
                    AddHandler cba10_4.Click, AddressOf wpTask.Button81_Click

                    cba10.Items.Add(cba10_5)
                    AddHandler cba10_5.Click, AddressOf wpTask.Button78_Click

                    cba10.Items.Add(cba10_6)
                    AddHandler cba10_6.Click, AddressOf wpTask.Button79_Click

                    cba10.Items.Add(cba10_7)
                    AddHandler cba10_7.Click, AddressOf wpTask.Button86_Click

                    cba10.Items.Add(cba10_8)
                    AddHandler cba10_8.Click, AddressOf wpTask.Button84_Click

                    ' Graphic also sits under Analyse and holds crossing points, downsampling,
                    ' smoothing and trend, wired to Button67, Button93, Button159 and Button78.
                    ' Its trend entry reuses Button78_Click, the same handler as the trend entry
                    ' under Advanced, so both run identical code.
                    cba8_1.Items.Add(cba11)

                    cba11.Items.Add(cba11_1)
                    AddHandler cba11_1.Click, AddressOf wpTask.Button67_Click

                    cba11.Items.Add(cba11_2)
                    AddHandler cba11_2.Click, AddressOf wpTask.Button93_Click

                    cba11.Items.Add(cba11_3)
                    AddHandler cba11_3.Click, AddressOf wpTask.Button159_Click

                    cba11.Items.Add(cba11_4)
                    AddHandler cba11_4.Click, AddressOf wpTask.Button78_Click

                    ' Histogram is nested inside Graphic and runs Button82_Click. The custom entry
                    ' after it is attached directly under Analyse.
                    cba11.Items.Add(cba12)
                    AddHandler cba12.Click, AddressOf wpTask.Button82_Click
                    cba8_1.Items.Add(cba12_1)

                    ' Calculation holds an Extended submenu with linear regression, polynomial
                    ' fit, performance and RMS.
                    cba8.Items.Add(cba13)
                    cba13.Items.Add(cba13_1)
                    cba13_1.Items.Add(cba13_1_1)
                    ' Linear regression calls the module routine CvO_ApplyComplexSeriesFunction
                    ' with the key "SeriesPointRegression". The key is a fixed string, independent
                    ' of the localized label, so renaming the resource text does not affect which
                    ' function runs.
                    AddHandler cba13_1_1.Click, Sub(s, e) CvO_ApplyComplexSeriesFunction("SeriesPointRegression")

                    cba13_1.Items.Add(CbaV5)
                    cba13_1.Items.Add(CbaV6)
                    cba13_1.Items.Add(CbaV7)

                    cba14.Items.Add(CbaE1)
                    CbaE1.Items.Add(CbaE1_1)
                    CbaE1_1.Items.Add(CbaE1_2)
                    CbaE1_1.Items.Add(CbaE1_3)
                    CbaE1_1.Items.Add(CbaE1_4)
                    CbaE1_1.Items.Add(CbaE1_5)

                    cba14.Items.Add(CbaE2)
                    CbaE2.Items.Add(CbaE2_2)
                    CbaE2.Items.Add(CbaE2_3)
                    CbaE2.Items.Add(CbaE2_4)
                    CbaE2.Items.Add(CbaE2_5)
                    CbaE2.Items.Add(CbaE2_6)
                    CbaE2.Items.Add(CbaE2_7)
                    CbaE2.Items.Add(CbaE2_9)

                    ' Both custom entries show the series in the property grid, where choosing a Custom
                    ' axis opens the axis selector.
                    cba8_0_0.Items.Add(cb18_2)
                    AddHandler cb18_2.Click, AddressOf wpTask.Button111_Click

                    ' This custom entry is appended to Active axis after the depth submenu, so it
                    ' is the last item there. The custom entry added just before goes to the end
                    ' of the depth submenu, after "both".
                    cba6.Items.Add(cb18_6)
                    AddHandler cb18_6.Click, AddressOf wpTask.Button111_Click

                    ' Legend holds show in legend, wired to Button47_Click, and extended legend.
                    ' The extended legend entry calls the WorkplacePane's own extendedLegend
                    ' method, not the ChartPane method of that name used by the Legend mode.
                    wpTask.RadMainContext.Items.Add(cb21)
                    cb21.Items.Add(cb21_1)
                    AddHandler cb21_1.Click, AddressOf wpTask.Button47_Click

                    cb21.Items.Add(cb23_0)
                    AddHandler cb23_0.Click, AddressOf wpTask.extendedLegend

                    ' Delete is the last top-level entry of the series menu and runs
                    ' Button215_Click.
                    wpTask.RadMainContext.Items.Add(cb23)
                    AddHandler cb23.Click, AddressOf wpTask.Button215_Click

                    wpTask.RadMainContext.Show(x1, y2)

                ' Series_ListAdd, Templates and AdxChartAllgemein leave the Select at once. No
                ' menu is cleared or shown, so whatever a previous call built stays as it was.
                Case "Series_ListAdd"
                    Exit Select

                ' Axis menu on the shared ChartPane context menu. Most entries call ChartPane
                ' methods directly. Show title and increment go through module handlers that pass
                ' a module routine to ChartPane.CvO_AxisJob, and a new depth axis goes to
                ' CvO_AddNewAxis.
                Case "Axen"

                    Dim achsenlabel As String
                    Dim allgemein As String
                    Dim details As String
                    Dim sichtbar As String
                    Dim neu As String
                    Dim titel As String
                    Dim tiefe As String
                    Dim start As String
                    Dim ende As String
                    Dim delete As String
                    Dim beschriftung As String
                    Dim bezeichnung As String
                    Dim anzeigen As String
                    Dim Ticklabels As String
                    Dim alternate As String
                    Dim Exponentiell As String
                    Dim richtung As String
                    Dim typen As String
                    Dim log As String
                    Dim invert As String
                    Dim increment As String
                    Dim scale As String
                    Dim auto As String
                    Dim [set] As String
                    Dim round As String
                    Dim breaks As String

                    ' Both branches assign the same twenty-six strings. The header text comes from
                    ' ContextActiveAxis, the same resource the series menu uses for its
                    ' active-axis entry, and the values label comes from ContextValues.
                    If System.Globalization.CultureInfo.CurrentUICulture.ToString().Contains("de") Then
                        achsenlabel = My.Resources.CvO_Strings.ContextActiveAxis
                        allgemein = My.Resources.CvO_Strings.ContextAllgemein
                        details = My.Resources.CvO_Strings.ContextDetails
                        sichtbar = My.Resources.CvO_Strings.ContextSichtbar
                        neu = My.Resources.CvO_Strings.ContextNew
                        tiefe = My.Resources.CvO_Strings.ContextDepth
                        start = My.Resources.CvO_Strings.ContextStart
                        ende = My.Resources.CvO_Strings.ContextEnd
                        delete = My.Resources.CvO_Strings.ContextDelete
                        beschriftung = My.Resources.CvO_Strings.ContextBeschriftung
                        titel = My.Resources.CvO_Strings.ContextTitle
                        bezeichnung = My.Resources.CvO_Strings.ContextBezeichnung
                        anzeigen = My.Resources.CvO_Strings.ContextAnzeigen
                        Ticklabels = My.Resources.CvO_Strings.ContextValues
                        alternate = My.Resources.CvO_Strings.ContextAlternate
                        Exponentiell = My.Resources.CvO_Strings.ContextExponentiell
                        richtung = My.Resources.CvO_Strings.ContextDirection
                        typen = My.Resources.CvO_Strings.ContextTyps
                        log = My.Resources.CvO_Strings.ContextLog
                        invert = My.Resources.CvO_Strings.ContextInvert
                        increment = My.Resources.CvO_Strings.ContextIncrement
                        scale = My.Resources.CvO_Strings.ContextScale
                        auto = My.Resources.CvO_Strings.ContextAutomatic
                        [set] = My.Resources.CvO_Strings.ContextSet
                        round = My.Resources.CvO_Strings.ContextRound
                        breaks = My.Resources.CvO_Strings.ContextBreaks
                    Else
                        achsenlabel = My.Resources.CvO_Strings_en.ContextActiveAxis
                        allgemein = My.Resources.CvO_Strings_en.ContextAllgemein
                        details = My.Resources.CvO_Strings_en.ContextDetails
                        sichtbar = My.Resources.CvO_Strings_en.ContextSichtbar
                        neu = My.Resources.CvO_Strings_en.ContextNew
                        tiefe = My.Resources.CvO_Strings_en.ContextDepth
                        start = My.Resources.CvO_Strings_en.ContextStart
                        ende = My.Resources.CvO_Strings_en.ContextEnd
                        delete = My.Resources.CvO_Strings_en.ContextDelete
                        beschriftung = My.Resources.CvO_Strings_en.ContextBeschriftung
                        titel = My.Resources.CvO_Strings_en.ContextTitle
                        bezeichnung = My.Resources.CvO_Strings_en.ContextBezeichnung
                        anzeigen = My.Resources.CvO_Strings_en.ContextAnzeigen
                        Ticklabels = My.Resources.CvO_Strings_en.ContextValues
                        alternate = My.Resources.CvO_Strings_en.ContextAlternate
                        Exponentiell = My.Resources.CvO_Strings_en.ContextExponentiell
                        richtung = My.Resources.CvO_Strings_en.ContextDirection
                        typen = My.Resources.CvO_Strings_en.ContextTyps
                        log = My.Resources.CvO_Strings_en.ContextLog
                        invert = My.Resources.CvO_Strings_en.ContextInvert
                        increment = My.Resources.CvO_Strings_en.ContextIncrement
                        scale = My.Resources.CvO_Strings_en.ContextScale
                        auto = My.Resources.CvO_Strings_en.ContextAutomatic
                        [set] = My.Resources.CvO_Strings_en.ContextSet
                        round = My.Resources.CvO_Strings_en.ContextRound
                        breaks = My.Resources.CvO_Strings_en.ContextBreaks
                    End If


                    ' Screen coordinates of the cursor, read before the menu is rebuilt.
                    Dim x4 As Integer = Control.MousePosition.X
                    Dim y4 As Integer = Control.MousePosition.Y
                    ' Clearing replaces any chart or legend items left in the shared ChartPane
                    ' menu by the other chart modes.
                    task.RadMainContext.Items.Clear()


                    Dim cmheader As New Telerik.WinControls.UI.RadMenuHeaderItem(achsenlabel)
                    Dim _1chs As New RadMenuItem(allgemein)
                    Dim _3chs As New RadMenuItem(details)
                    Dim _4chs As New RadMenuItem(sichtbar)
                    Dim _5chs As New RadMenuItem(neu)
                    Dim _5ch1 As New RadMenuItem(neu)
                    Dim _6chs As New RadMenuItem("Vertikal")
                    Dim _6ch1s As New RadMenuItem("Horizontal")
                    Dim _6ch2s As New RadMenuItem(tiefe)
                    Dim _6ch3s As New RadMenuItem("Position")
                    Dim _7chs1s As New RadMenuItem(start)
                    Dim _7chs2s As New RadMenuItem(ende)
                    Dim _8chs As New RadMenuItem(delete)
                    Dim _10chs As New RadMenuItem(beschriftung)

                    Dim sep1 As New RadMenuSeparatorItem

                    Dim _9chs As New RadMenuItem(titel)
                    Dim _13chs As New RadMenuItem(bezeichnung)
                    Dim _12ch1 As New RadMenuItem(anzeigen)
                    Dim _12chs As New RadMenuItem(Ticklabels)
                    Dim _12ch3 As New RadMenuItem(alternate)
                    Dim _12ch4 As New RadMenuItem(Exponentiell)
                    Dim _12ch5 As New RadMenuItem(richtung)
                    Dim _12ch6 As New RadMenuItem(typen)
                    Dim _12sub4 As New RadMenuItem(log)
                    Dim _14chs As New RadMenuItem(invert)
                    Dim _17chs As New RadMenuItem(increment)
                    Dim _18chs As New RadMenuItem(scale)
                    Dim _19chs As New RadMenuItem(auto)
                    Dim _29chs As New RadMenuItem("Maximum")
                    Dim _30chs As New RadMenuItem([set])
                    Dim _21chs As New RadMenuItem("Offset")
                    Dim _22chs As New RadMenuItem(round)
                    Dim _24chs As New RadMenuItem("Minimum")
                    Dim _25chs As New RadMenuItem([set])
                    Dim _26chs As New RadMenuItem("Offset")
                    Dim _27chs As New RadMenuItem(round)
                    Dim _28chs As New RadMenuItem("Benutzerdefiniert")
                    Dim _13schs As New RadMenuItem("Tools")
                    Dim _15chs As New RadMenuItem(breaks)
                    Dim _16chs As New RadMenuItem("Scroll")

                    task.RadMainContext.Items.Add(cmheader)
                    task.RadMainContext.Items.Add(sep1)

                    ' After the header and separator, the top level reads General, Details,
                    ' Labels, Types, Scale, Tools, in the order of these Add calls on
                    ' task.RadMainContext.
                    task.RadMainContext.Items.Add(_1chs)
                    task.RadMainContext.Items.Add(_3chs)
                    ' Details opens schbildeinstellungen directly and has no submenu.
                    AddHandler _3chs.Click, AddressOf task.schbildeinstellungen
                    ' General holds visibility (Show_Axis), the New submenu, the Position submenu
                    ' and delete.
                    _1chs.Items.Add(_4chs)
                    AddHandler _4chs.Click, AddressOf task.Show_Axis
                    _1chs.Items.Add(_5chs)
                    _5chs.Items.Add(_6chs)
                    ' Vertical and horizontal new axes open ChartPane settings methods.
                    AddHandler _6chs.Click, AddressOf task.vertikaleAchsenEinstellungen
                    _5chs.Items.Add(_6ch1s)
                    AddHandler _6ch1s.Click, AddressOf task.horizontaleAchsenEinstellungen
                    _5chs.Items.Add(_6ch2s)
                    ' A new depth axis is created by the module routine CvO_AddNewAxis with the
                    ' key "Tiefe". The key stays German whatever the UI culture, because only the
                    ' label comes from the resources.
                    AddHandler _6ch2s.Click, Sub(s, e) CvO_AddNewAxis("Tiefe")
                    _1chs.Items.Add(_6ch3s)
                    _6ch3s.Items.Add(_7chs1s)
                    ' Start and end share one ChartPane method, CvO_AxisPosition: False gives
                    ' start and True gives end.
                    AddHandler _7chs1s.Click, Sub(s, e) task.CvO_AxisPosition(False)
                    _6ch3s.Items.Add(_7chs2s)
                    AddHandler _7chs2s.Click, Sub(s, e) task.CvO_AxisPosition(True)
                    _1chs.Items.Add(sep1)
                    _1chs.Items.Add(_8chs)
                    ' The delete entry is wired to IfChart_Then_ResizeChart, so changing what
                    ' deleting an axis does means changing that method.
                    AddHandler _8chs.Click, AddressOf task.IfChart_Then_ResizeChart
                    task.RadMainContext.Items.Add(sep1)
                    task.RadMainContext.Items.Add(_10chs)
                    ' Labels holds Title, with name going to Change_AxisTitle and show going to
                    ' CvO_Label_ON, and Values, with alternate, exponential and direction going to
                    ' Change_WorksheetCell, change_ifchartr and Label_Differ2_ON.
                    _10chs.Items.Add(_9chs)
                    _9chs.Items.Add(_13chs)
                    AddHandler _13chs.Click, AddressOf task.Change_AxisTitle
                    _9chs.Items.Add(_12ch1)
                    AddHandler _12ch1.Click, AddressOf CvO_Label_ON
                    _10chs.Items.Add(_12chs)
                    _12chs.Items.Add(_12ch3)
                    AddHandler _12ch3.Click, AddressOf task.Change_WorksheetCell
                    _12chs.Items.Add(_12ch4)
                    AddHandler _12ch4.Click, AddressOf task.change_ifchartr
                    _12chs.Items.Add(_12ch5)
                    AddHandler _12ch5.Click, AddressOf task.Label_Differ2_ON
                    ' Types is added at the top level, not under Labels. Log runs
                    ' Draw_Axis_Xvalue, invert runs Change_Direction, and increment runs
                    ' CvO_Change_Increment in this module.
                    task.RadMainContext.Items.Add(_12ch6)
                    _12ch6.Items.Add(_12sub4)
                    AddHandler _12sub4.Click, AddressOf task.Draw_Axis_Xvalue
                    _12ch6.Items.Add(_14chs)
                    AddHandler _14chs.Click, AddressOf task.Change_Direction
                    _12ch6.Items.Add(_17chs)

                    AddHandler _17chs.Click, AddressOf CvO_Change_Increment

                    ' Scale holds automatic (ChartAreaChange), then Maximum and Minimum, each with
                    ' set, offset and round. Maximum and minimum call separate methods with
                    ' matching names: Set under Maximum runs Switch_Max_ScaleOn and Set under
                    ' Minimum runs Switch_Min_ScaleOn, and the same holds for offset and round.
                    task.RadMainContext.Items.Add(_18chs)

                    _18chs.Items.Add(_19chs)
                    AddHandler _19chs.Click, AddressOf task.ChartAreaChange
                    _18chs.Items.Add(sep1)

                    _18chs.Items.Add(_29chs)
                    _29chs.Items.Add(_30chs)
                    AddHandler _30chs.Click, AddressOf task.Switch_Max_ScaleOn
                    _29chs.Items.Add(_21chs)
                    AddHandler _21chs.Click, AddressOf task.Change_Max_Scale_Offset
                    _29chs.Items.Add(_22chs)
                    AddHandler _22chs.Click, AddressOf task.Change_Max_Scale_Round
                    _18chs.Items.Add(_24chs)
                    _24chs.Items.Add(_25chs)
                    AddHandler _25chs.Click, AddressOf task.Switch_Min_ScaleOn
                    _24chs.Items.Add(_26chs)
                    AddHandler _26chs.Click, AddressOf task.Change_Min_Scale_Offset
                    _24chs.Items.Add(_27chs)
                    AddHandler _27chs.Click, AddressOf task.Change_Min_Scale_Round
                    _18chs.Items.Add(sep1)

                    ' Tools holds breaks, wired to Draw_Axis_Breaks, and scroll, wired to
                    ' Toolbar_Format_ON.
                    task.RadMainContext.Items.Add(_13schs)
                    _13schs.Items.Add(_15chs)
                    AddHandler _15chs.Click, AddressOf task.Draw_Axis_Breaks

                    _13schs.Items.Add(_16chs)
                    AddHandler _16chs.Click, AddressOf task.Toolbar_Format_ON

                    ' Besides the context menu, the pane's own RadMenuHeaderItem1 is retitled with
                    ' the axis label and centered, with its image before the text. This is a
                    ' separate pane member, not the cmheader added to the menu above.
                    task.RadMenuHeaderItem1.Text = achsenlabel
                    task.RadMenuHeaderItem1.TextAlignment = ContentAlignment.MiddleCenter
                    task.RadMenuHeaderItem1.TextImageRelation = TextImageRelation.ImageBeforeText

                    task.RadMainContext.Show(x4, y4)

                ' Legend menu on the shared ChartPane context menu, with no header item. The top
                ' level reads General (visible, extra legend, Position), Details, Types (values,
                ' last values, progress) and Labels (title, delete).
                Case "Legend"
                    Dim cmLegend As String
                    Dim allgemein As String
                    Dim sichtbar As String
                    Dim neu As String
                    Dim extra As String
                    Dim linksaxis As String
                    Dim rechteaxis As String
                    Dim bottom As String
                    Dim top As String
                    Dim custom As String
                    Dim delete As String
                    Dim details As String
                    Dim typen As String
                    Dim werte As String
                    Dim lastvalues As String
                    Dim progress As String
                    Dim beschriftung As String
                    Dim title As String

                    If System.Globalization.CultureInfo.CurrentUICulture.ToString().Contains("de") Then
                        cmLegend = My.Resources.CvO_Strings.ContextLegende
                        allgemein = My.Resources.CvO_Strings.ContextAllgemein
                        sichtbar = My.Resources.CvO_Strings.ContextSichtbar
                        neu = My.Resources.CvO_Strings.ContextNew
                        extra = My.Resources.CvO_Strings.ContextExtraLegend
                        linksaxis = My.Resources.CvO_Strings.ContextLeftAxis
                        rechteaxis = My.Resources.CvO_Strings.ContextRightAxis
                        bottom = My.Resources.CvO_Strings.ContextBottom
                        top = My.Resources.CvO_Strings.ContextTop
                        custom = My.Resources.CvO_Strings.ContextCustom
                        details = My.Resources.CvO_Strings.ContextDetails
                        typen = My.Resources.CvO_Strings.ContextTyps
                        werte = My.Resources.CvO_Strings.ContextValues
                        lastvalues = My.Resources.CvO_Strings.ContextLastValues
                        progress = My.Resources.CvO_Strings.ContextProgress
                        beschriftung = My.Resources.CvO_Strings.ContextBeschriftung
                        title = My.Resources.CvO_Strings.ContextTitle
                        delete = My.Resources.CvO_Strings.ContextDelete

                    Else
                        cmLegend = My.Resources.CvO_Strings_en.ContextLegende
                        allgemein = My.Resources.CvO_Strings_en.ContextAllgemein
                        sichtbar = My.Resources.CvO_Strings_en.ContextSichtbar
                        neu = My.Resources.CvO_Strings_en.ContextNew
                        extra = My.Resources.CvO_Strings_en.ContextExtraLegend
                        linksaxis = My.Resources.CvO_Strings_en.ContextLeftAxis
                        rechteaxis = My.Resources.CvO_Strings_en.ContextRightAxis
                        bottom = My.Resources.CvO_Strings_en.ContextBottom
                        top = My.Resources.CvO_Strings_en.ContextTop
                        custom = My.Resources.CvO_Strings_en.ContextCustom
                        details = My.Resources.CvO_Strings_en.ContextDetails
                        typen = My.Resources.CvO_Strings_en.ContextTyps
                        werte = My.Resources.CvO_Strings_en.ContextValues
                        lastvalues = My.Resources.CvO_Strings_en.ContextLastValues
                        progress = My.Resources.CvO_Strings_en.ContextProgress
                        beschriftung = My.Resources.CvO_Strings_en.ContextBeschriftung
                        title = My.Resources.CvO_Strings_en.ContextTitle
                        delete = My.Resources.CvO_Strings_en.ContextDelete
                    End If

                    ' Clear runs before the cursor is read here. The order does not matter, since
                    ' clearing the menu does not move the cursor.
                    task.RadMainContext.Items.Clear()
                    Dim x5 As Integer = Control.MousePosition.X
                    Dim y5 As Integer = Control.MousePosition.Y

                    Dim LegendenText1 As New Telerik.WinControls.UI.RadMenuItem(cmLegend)
                    Dim LegendenText As New Telerik.WinControls.UI.RadMenuItem(allgemein)
                    Dim LegendenText0 As New Telerik.WinControls.UI.RadMenuItem(sichtbar)
                    Dim LegendenText1_1 As New Telerik.WinControls.UI.RadMenuItem(neu)
                    Dim cba7 As New Telerik.WinControls.UI.RadMenuItem(extra)

                    Dim LegendenText1_2 As New Telerik.WinControls.UI.RadMenuItem("Position")
                    Dim LegendenText1_2_0 As New Telerik.WinControls.UI.RadMenuItem(linksaxis)
                    Dim LegendenText1_2_1 As New Telerik.WinControls.UI.RadMenuItem(rechteaxis)
                    Dim LegendenText1_2_3 As New Telerik.WinControls.UI.RadMenuItem(bottom)
                    Dim LegendenText1_2_4 As New Telerik.WinControls.UI.RadMenuItem(top)
                    Dim LegendenText1_2_5 As New Telerik.WinControls.UI.RadMenuItem(custom)

                    Dim LegendenText2 As New Telerik.WinControls.UI.RadMenuItem(details)
                    Dim LegendenText2_1 As New Telerik.WinControls.UI.RadMenuItem(typen)
                    Dim LegendenText2_1_0 As New Telerik.WinControls.UI.RadMenuItem("Name")
                    Dim LegendenText2_1_1 As New Telerik.WinControls.UI.RadMenuItem(werte)
                    Dim LegendenText2_1_2 As New Telerik.WinControls.UI.RadMenuItem(lastvalues)
                    Dim LegendenText2_1_3 As New Telerik.WinControls.UI.RadMenuItem(progress)
                    Dim LegendenText3 As New Telerik.WinControls.UI.RadMenuItem(beschriftung)
                    Dim LegendenText3_1 As New Telerik.WinControls.UI.RadMenuItem(title)
                    Dim LegendenText4 As New Telerik.WinControls.UI.RadMenuItem(delete)

                    ' In this mode all items are attached first and the handlers afterwards.
                    ' AddHandler works the same either way, as long as both steps finish before
                    ' Show.
                    task.RadMainContext.Items.Add(LegendenText)
                    LegendenText.Items.Add(LegendenText0)
                    LegendenText.Items.Add(cba7)
                    LegendenText.Items.Add(LegendenText1_2)
                    LegendenText1_2.Items.Add(LegendenText1_2_0)
                    LegendenText1_2.Items.Add(LegendenText1_2_1)
                    LegendenText1_2.Items.Add(LegendenText1_2_3)
                    LegendenText1_2.Items.Add(LegendenText1_2_4)
                    LegendenText1_2.Items.Add(LegendenText1_2_5)

                    task.RadMainContext.Items.Add(LegendenText2)
                    task.RadMainContext.Items.Add(LegendenText2_1)
                    LegendenText2_1.Items.Add(LegendenText2_1_1)
                    LegendenText2_1.Items.Add(LegendenText2_1_2)
                    LegendenText2_1.Items.Add(LegendenText2_1_3)
                    task.RadMainContext.Items.Add(LegendenText3)
                    LegendenText3.Items.Add(LegendenText3_1)
                    LegendenText3.Items.Add(LegendenText4)

                    ' Visibility, the four position sides and extra legend call ChartPane methods:
                    ' Show_Legends, Legend_To_Left, Legend_To_Right, Legend_To_Bottom,
                    ' Legend_To_Top and extendedLegend.
                    AddHandler LegendenText0.Click, AddressOf task.Show_Legends
                    AddHandler LegendenText1_2_0.Click, AddressOf task.Legend_To_Left
                    AddHandler LegendenText1_2_1.Click, AddressOf task.Legend_To_Right
                    AddHandler LegendenText1_2_3.Click, AddressOf task.Legend_To_Bottom
                    AddHandler LegendenText1_2_4.Click, AddressOf task.Legend_To_Top
                    AddHandler cba7.Click, AddressOf task.extendedLegend
                    ' Custom position and Details both open the module routine
                    ' CvO_ShowLegendSelectedPropertys, so the two entries behave the same.
                    AddHandler LegendenText1_2_5.Click, Sub(s, e) CvO_ShowLegendSelectedPropertys()
                    AddHandler LegendenText2.Click, Sub(s, e) CvO_ShowLegendSelectedPropertys()
                    ' The legend type keys "Value", "LastValue" and "Palette" are fixed strings
                    ' passed to CvO_Series_Legend_Typ. The localized label "progress" maps to the
                    ' key "Palette".
                    AddHandler LegendenText2_1_1.Click, Sub(s, e) CvO_Series_Legend_Typ("Value")
                    AddHandler LegendenText2_1_2.Click, Sub(s, e) CvO_Series_Legend_Typ("LastValue")
                    AddHandler LegendenText2_1_3.Click, Sub(s, e) CvO_Series_Legend_Typ("Palette")
                    ' Delete in this menu calls the module routine CvO_Series_Legend_Delete, not a
                    ' pane method, while the title entry runs the pane's UseTitles.
                    AddHandler LegendenText4.Click, Sub(s, e) CvO_Series_Legend_Delete()
                    AddHandler LegendenText3_1.Click, AddressOf task.UseTitles

                    task.RadMainContext.Show(x5, y5)


                ' Menu for items in the EigenePane outbar, which is task pane item 7. It offers
                ' open, send and delete, each forwarded to an EigenePane method.
                Case "EigeneFiles"
                    Dim eigTask As EigenePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem7.TaskPaneInstance, EigenePane)

                    Dim Oeffnen As String
                    Dim senden As String
                    Dim delete As String
                    ' Only three strings are needed here, and they follow the same "de" substring
                    ' rule as the other modes.
                    If System.Globalization.CultureInfo.CurrentUICulture.ToString().Contains("de") Then
                        Oeffnen = My.Resources.CvO_Strings.ContextOeffnen
                        senden = My.Resources.CvO_Strings.ContextSend
                        delete = My.Resources.CvO_Strings.ContextDelete
                    Else
                        Oeffnen = My.Resources.CvO_Strings_en.ContextOeffnen
                        senden = My.Resources.CvO_Strings_en.ContextSend
                        delete = My.Resources.CvO_Strings_en.ContextDelete
                    End If

                    ' This clears the EigenePane's own context menu, which both EigenePane modes
                    ' share.
                    eigTask.RadMainContext.Items.Clear()

                    Dim itmz_1 As New Telerik.WinControls.UI.RadMenuItem(Oeffnen)
                    Dim itmz_2 As New Telerik.WinControls.UI.RadMenuItem(senden)
                    Dim itmz_3 As New Telerik.WinControls.UI.RadMenuItem(delete)
                    eigTask.RadMainContext.Items.Add(itmz_1)
                    eigTask.RadMainContext.Items.Add(itmz_2)
                    eigTask.RadMainContext.Items.Add(itmz_3)
                    ' Open runs program_modus and send runs program_modus_senden on the pane.
                    AddHandler itmz_1.Click, AddressOf eigTask.program_modus
                    AddHandler itmz_2.Click, AddressOf eigTask.program_modus_senden
                    ' The selected item's Key and Text are read before the menu is shown. Any
                    ' exception while reading the selection ends this mode before Show, so no menu
                    ' appears and the Catch handles it.
                    Dim File As String = eigTask.OutBar1.SelectedGroup.SelectedItem.Key
                    Dim FilePath As String = eigTask.OutBar1.SelectedGroup.SelectedItem.Text
                    ' Delete runs delete_Selected_Item on the pane.
                    AddHandler itmz_3.Click, AddressOf eigTask.delete_Selected_Item

                    ' Screen coordinates of the cursor for Show.
                    Dim x7 As Integer = Control.MousePosition.X
                    Dim y7 As Integer = Control.MousePosition.Y

                    eigTask.RadMainContext.Show(x7, y7)

                    ' Setting eigTask to Nothing only drops the local variable. The pane and its
                    ' open menu are unaffected, and the delegates attached above keep their own
                    ' reference to the pane.
                    eigTask = Nothing

                ' Menu for outbar groups on the same EigenePane menu. It offers new project,
                ' rename and recover, and it reads the cursor before building.
                Case "EigeneFilesGroups"
                    Dim groupTask As EigenePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem7.TaskPaneInstance, EigenePane)
                    Dim x8 As Integer = Control.MousePosition.X
                    Dim y8 As Integer = Control.MousePosition.Y
                    Dim NeuesProjekt As String
                    Dim Umbenennen As String
                    Dim Recover As String
                    If System.Globalization.CultureInfo.CurrentUICulture.ToString().Contains("de") Then
                        NeuesProjekt = My.Resources.CvO_Strings.ContextProjectNew
                        Umbenennen = My.Resources.CvO_Strings.ContextProjectRename

                        Recover = My.Resources.CvO_Strings.ContextProjektRecover
                    Else
                        NeuesProjekt = My.Resources.CvO_Strings_en.ContextProjectNew
                        Umbenennen = My.Resources.CvO_Strings_en.ContextProjectRename

                        Recover = My.Resources.CvO_Strings_en.ContextProjektRecover
                    End If
                    ' Clear replaces any file-item menu left by the EigeneFiles mode, since both
                    ' modes use the same RadMainContext.
                    groupTask.RadMainContext.Items.Clear()
                    Dim itmG_1 As New Telerik.WinControls.UI.RadMenuItem(NeuesProjekt)
                    Dim itmG_2 As New Telerik.WinControls.UI.RadMenuItem(Umbenennen)

                    Dim itmG_5 As New Telerik.WinControls.UI.RadMenuItem(Recover)

                    groupTask.RadMainContext.Items.Add(itmG_1)
                    groupTask.RadMainContext.Items.Add(itmG_2)
                    groupTask.RadMainContext.Items.Add(itmG_5)

                    ' New project, rename and recover go to NewProject_Menu_Click,
                    ' RenameProjekt_Menu_Click and ProjektReLoad on the pane.
                    AddHandler itmG_1.Click, AddressOf groupTask.NewProject_Menu_Click
                    AddHandler itmG_2.Click, AddressOf groupTask.RenameProjekt_Menu_Click

                    AddHandler itmG_5.Click, AddressOf groupTask.ProjektReLoad

                    groupTask.RadMainContext.Show(x8, y8)
                Case "Templates"
                    Exit Select
                Case "AdxChartAllgemein"

                    Exit Select
            End Select

        Catch ex As Exception
            ' Exception.ToString starts with the exception's full type name. An
            ' InvalidCastException, whose text begins "System.InvalidCastException: ...", is
            ' therefore dropped without logging, while a NullReferenceException from a missing
            ' pane or any other error goes to CvO_ErrorLog. A class derived from
            ' InvalidCastException has another name at the start and would be logged.
            If ex.ToString.StartsWith("System.InvalidCastException") Then

            Else
                ' Every exception not dropped above is logged, and the function then returns
                ' without showing a menu.
                CvO_ErrorLog(ex)
            End If
        End Try

    End Function

    ''' <summary>
    ''' Chart menu entries that module CvO serves itself: "Lizenzanfrage" opens the licence form
    ''' (as ribbon button 180 does); the other entry wired here, "Neu", starts an empty chart (as
    ''' ribbon button 194 does).
    ''' </summary>
    Private Sub CvO_MenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The whole click path is guarded, so a failure while creating the form or the chart is
        ' logged rather than passed back to the menu.
        Try
            ' CType throws an InvalidCastException if sender is not a RadMenuItem, and that also
            ' ends in the Catch. The comparison is against the literal "Lizenzanfrage", which
            ' CvO_ShowPopUp sets without localization, and any other sender, such as the localized
            ' New entry, falls through to CvO_NewChart.
            If CType(sender, RadMenuItem).Text = "Lizenzanfrage" Then
                ' A new form instance is created on every click, and Show opens it modeless, so
                ' Excel and the pane stay usable while it is open.
                Dim LizensForm As New CvO_LizensCheck
                LizensForm.Show()
            Else
                CvO_NewChart()
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    ' Axis menu "Titel > Anzeigen": shows or hides the title of the menu's axis.
    Private Sub CvO_Label_ON(ByVal sender As Object, ByVal e As EventArgs)
        ' The module routine CvO_ViewAxisTitle is handed to the pane's CvO_AxisJob as a delegate.
        ' No Try surrounds this call, so if the pane is missing or not a ChartPane, the
        ' NullReferenceException goes to whatever raised the click.
        TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane).CvO_AxisJob(AddressOf CvO_ViewAxisTitle)
    End Sub

    ' Axis menu "Typen > Inkrement": asks for the step between the labels of the menu's axis.
    Private Sub CvO_Change_Increment(ByVal sender As Object, ByVal e As EventArgs)
        ' This follows the same shape as CvO_Label_ON, passing CvO_IncrementAxis to CvO_AxisJob.
        ' Another axis-menu entry that needs a module routine can be added the same way: a small
        ' handler that forwards the routine to CvO_AxisJob.
        TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane).CvO_AxisJob(AddressOf CvO_IncrementAxis)
    End Sub

End Module
