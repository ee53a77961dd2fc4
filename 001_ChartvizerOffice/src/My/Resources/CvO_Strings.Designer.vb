Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class CvO_Strings

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ChartvizerOffice.CvO_Strings", GetType(CvO_Strings).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property _1Achsentyp() As String
            Get
                Return ResourceManager.GetString("_1Achsentyp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _2Eigenschaften() As String
            Get
                Return ResourceManager.GetString("_2Eigenschaften", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _3Achsendimension() As String
            Get
                Return ResourceManager.GetString("_3Achsendimension", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Achsenskalierung() As String
            Get
                Return ResourceManager.GetString("Achsenskalierung", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddLizensCaption() As String
            Get
                Return ResourceManager.GetString("AddLizensCaption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddSeriesFormatError() As String
            Get
                Return ResourceManager.GetString("AddSeriesFormatError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddSeriesToolTipHeader() As String
            Get
                Return ResourceManager.GetString("AddSeriesToolTipHeader", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddSeriesToolTipText() As String
            Get
                Return ResourceManager.GetString("AddSeriesToolTipText", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ApplyComplex_PointCorell_Caption() As String
            Get
                Return ResourceManager.GetString("ApplyComplex_PointCorell_Caption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ApplyComplex_PointCorell_Combox2_1() As String
            Get
                Return ResourceManager.GetString("ApplyComplex_PointCorell_Combox2_1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ApplyComplex_PointCorell_Combox2_2() As String
            Get
                Return ResourceManager.GetString("ApplyComplex_PointCorell_Combox2_2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ApplyComplex_PointCorell_Combox3_1() As String
            Get
                Return ResourceManager.GetString("ApplyComplex_PointCorell_Combox3_1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ApplyComplex_PointCorell_Combox3_2() As String
            Get
                Return ResourceManager.GetString("ApplyComplex_PointCorell_Combox3_2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ApplyComplex_PointCorell_Combox5_1() As String
            Get
                Return ResourceManager.GetString("ApplyComplex_PointCorell_Combox5_1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ApplyComplex_PointCorell_Combox5_2() As String
            Get
                Return ResourceManager.GetString("ApplyComplex_PointCorell_Combox5_2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ApplyComplex_PointCorell_Combox5_3() As String
            Get
                Return ResourceManager.GetString("ApplyComplex_PointCorell_Combox5_3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ApplyComplex_PointCorell_frmApplay() As String
            Get
                Return ResourceManager.GetString("ApplyComplex_PointCorell_frmApplay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ApplyComplex_PointCorell_Label3() As String
            Get
                Return ResourceManager.GetString("ApplyComplex_PointCorell_Label3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ApplyComplex_PointCorell_Label4() As String
            Get
                Return ResourceManager.GetString("ApplyComplex_PointCorell_Label4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ApplyComplex_PointCorell_Label5() As String
            Get
                Return ResourceManager.GetString("ApplyComplex_PointCorell_Label5", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ApplyComplex_PointCumulation_Caption() As String
            Get
                Return ResourceManager.GetString("ApplyComplex_PointCumulation_Caption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ApplyComplex_PointCumulation_SeriesCaption() As String
            Get
                Return ResourceManager.GetString("ApplyComplex_PointCumulation_SeriesCaption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ApplyComplex_PointTrend_SeriesCaption() As String
            Get
                Return ResourceManager.GetString("ApplyComplex_PointTrend_SeriesCaption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ApplyComplex_SeriesPointExpTrend_Caption() As String
            Get
                Return ResourceManager.GetString("ApplyComplex_SeriesPointExpTrend_Caption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ApplyComplex_SeriesPointTrend_Caption() As String
            Get
                Return ResourceManager.GetString("ApplyComplex_SeriesPointTrend_Caption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AskForAxesEnd() As String
            Get
                Return ResourceManager.GetString("AskForAxesEnd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AskForAxesEndProz() As String
            Get
                Return ResourceManager.GetString("AskForAxesEndProz", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AskForAxesEndProzDef() As String
            Get
                Return ResourceManager.GetString("AskForAxesEndProzDef", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AskForAxesPosInProz() As String
            Get
                Return ResourceManager.GetString("AskForAxesPosInProz", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AskForAxesPosInProzDef() As String
            Get
                Return ResourceManager.GetString("AskForAxesPosInProzDef", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AskForAxesStart() As String
            Get
                Return ResourceManager.GetString("AskForAxesStart", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AskForColor() As String
            Get
                Return ResourceManager.GetString("AskForColor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AskForCustomLocation() As String
            Get
                Return ResourceManager.GetString("AskForCustomLocation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AskForCustomPartner() As String
            Get
                Return ResourceManager.GetString("AskForCustomPartner", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AskForCustomPosition() As String
            Get
                Return ResourceManager.GetString("AskForCustomPosition", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AskForCustomRigth() As String
            Get
                Return ResourceManager.GetString("AskForCustomRigth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AskForDigitizerExit() As String
            Get
                Return ResourceManager.GetString("AskForDigitizerExit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AskForFullVersion() As String
            Get
                Return ResourceManager.GetString("AskForFullVersion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AskForNetworkProject() As String
            Get
                Return ResourceManager.GetString("AskForNetworkProject", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AskForNewSelection() As String
            Get
                Return ResourceManager.GetString("AskForNewSelection", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AskForProjectName() As String
            Get
                Return ResourceManager.GetString("AskForProjectName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AskForSave() As String
            Get
                Return ResourceManager.GetString("AskForSave", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AxisMax() As String
            Get
                Return ResourceManager.GetString("AxisMax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AxisMaxReminder() As String
            Get
                Return ResourceManager.GetString("AxisMaxReminder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AxisMin() As String
            Get
                Return ResourceManager.GetString("AxisMin", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AxisMinReminder() As String
            Get
                Return ResourceManager.GetString("AxisMinReminder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Balken() As String
            Get
                Return ResourceManager.GetString("Balken", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextActiveAxis() As String
            Get
                Return ResourceManager.GetString("ContextActiveAxis", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextAdvanced() As String
            Get
                Return ResourceManager.GetString("ContextAdvanced", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextAllgemein() As String
            Get
                Return ResourceManager.GetString("ContextAllgemein", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextAlternate() As String
            Get
                Return ResourceManager.GetString("ContextAlternate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextAnzeigen() As String
            Get
                Return ResourceManager.GetString("ContextAnzeigen", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextAutomatic() As String
            Get
                Return ResourceManager.GetString("ContextAutomatic", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextAverage() As String
            Get
                Return ResourceManager.GetString("ContextAverage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextAxis() As String
            Get
                Return ResourceManager.GetString("ContextAxis", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextBalken() As String
            Get
                Return ResourceManager.GetString("ContextBalken", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextBeschriftung() As String
            Get
                Return ResourceManager.GetString("ContextBeschriftung", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextBezeichnung() As String
            Get
                Return ResourceManager.GetString("ContextBezeichnung", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextBothAxis() As String
            Get
                Return ResourceManager.GetString("ContextBothAxis", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextBottom() As String
            Get
                Return ResourceManager.GetString("ContextBottom", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextBreaks() As String
            Get
                Return ResourceManager.GetString("ContextBreaks", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextCount() As String
            Get
                Return ResourceManager.GetString("ContextCount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextCrossingPoints() As String
            Get
                Return ResourceManager.GetString("ContextCrossingPoints", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextCustom() As String
            Get
                Return ResourceManager.GetString("ContextCustom", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextCutGraphs() As String
            Get
                Return ResourceManager.GetString("ContextCutGraphs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextData() As String
            Get
                Return ResourceManager.GetString("ContextData", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextDatenquelle() As String
            Get
                Return ResourceManager.GetString("ContextDatenquelle", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextDelete() As String
            Get
                Return ResourceManager.GetString("ContextDelete", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextDepth() As String
            Get
                Return ResourceManager.GetString("ContextDepth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextDetails() As String
            Get
                Return ResourceManager.GetString("ContextDetails", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextDiagramm() As String
            Get
                Return ResourceManager.GetString("ContextDiagramm", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextDirection() As String
            Get
                Return ResourceManager.GetString("ContextDirection", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextEnd() As String
            Get
                Return ResourceManager.GetString("ContextEnd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextErweitert() As String
            Get
                Return ResourceManager.GetString("ContextErweitert", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextExpAverage() As String
            Get
                Return ResourceManager.GetString("ContextExpAverage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextExponentiell() As String
            Get
                Return ResourceManager.GetString("ContextExponentiell", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextExtraieren() As String
            Get
                Return ResourceManager.GetString("ContextExtraieren", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextExtraLegend() As String
            Get
                Return ResourceManager.GetString("ContextExtraLegend", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextFile() As String
            Get
                Return ResourceManager.GetString("ContextFile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextFlaeche() As String
            Get
                Return ResourceManager.GetString("ContextFlaeche", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextFooter() As String
            Get
                Return ResourceManager.GetString("ContextFooter", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextFullView() As String
            Get
                Return ResourceManager.GetString("ContextFullView", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextFunctions() As String
            Get
                Return ResourceManager.GetString("ContextFunctions", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextGrafic() As String
            Get
                Return ResourceManager.GetString("ContextGrafic", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextGraph() As String
            Get
                Return ResourceManager.GetString("ContextGraph", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextGraphenTyp() As String
            Get
                Return ResourceManager.GetString("ContextGraphenTyp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextHeader() As String
            Get
                Return ResourceManager.GetString("ContextHeader", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextHelp() As String
            Get
                Return ResourceManager.GetString("ContextHelp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextHighValue() As String
            Get
                Return ResourceManager.GetString("ContextHighValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextHisto() As String
            Get
                Return ResourceManager.GetString("ContextHisto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextHochFormat() As String
            Get
                Return ResourceManager.GetString("ContextHochFormat", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextHoriz() As String
            Get
                Return ResourceManager.GetString("ContextHoriz", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextIncrement() As String
            Get
                Return ResourceManager.GetString("ContextIncrement", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextInvert() As String
            Get
                Return ResourceManager.GetString("ContextInvert", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextKalkulation() As String
            Get
                Return ResourceManager.GetString("ContextKalkulation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextKorrelation() As String
            Get
                Return ResourceManager.GetString("ContextKorrelation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextKreis() As String
            Get
                Return ResourceManager.GetString("ContextKreis", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextKumulation() As String
            Get
                Return ResourceManager.GetString("ContextKumulation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextLastValues() As String
            Get
                Return ResourceManager.GetString("ContextLastValues", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextLeftAxis() As String
            Get
                Return ResourceManager.GetString("ContextLeftAxis", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextLegende() As String
            Get
                Return ResourceManager.GetString("ContextLegende", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextLinie() As String
            Get
                Return ResourceManager.GetString("ContextLinie", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextLinRegress() As String
            Get
                Return ResourceManager.GetString("ContextLinRegress", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextLog() As String
            Get
                Return ResourceManager.GetString("ContextLog", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextLowestValue() As String
            Get
                Return ResourceManager.GetString("ContextLowestValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextMagnify() As String
            Get
                Return ResourceManager.GetString("ContextMagnify", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextMoveDatapoint() As String
            Get
                Return ResourceManager.GetString("ContextMoveDatapoint", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextMoveGantt() As String
            Get
                Return ResourceManager.GetString("ContextMoveGantt", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextName() As String
            Get
                Return ResourceManager.GetString("ContextName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextNetz() As String
            Get
                Return ResourceManager.GetString("ContextNetz", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextNew() As String
            Get
                Return ResourceManager.GetString("ContextNew", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextnextValue() As String
            Get
                Return ResourceManager.GetString("ContextnextValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextOeffnen() As String
            Get
                Return ResourceManager.GetString("ContextOeffnen", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextOrg() As String
            Get
                Return ResourceManager.GetString("ContextOrg", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextPrint() As String
            Get
                Return ResourceManager.GetString("ContextPrint", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextProgress() As String
            Get
                Return ResourceManager.GetString("ContextProgress", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextProjectNew() As String
            Get
                Return ResourceManager.GetString("ContextProjectNew", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextProjectRename() As String
            Get
                Return ResourceManager.GetString("ContextProjectRename", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextProjektRecover() As String
            Get
                Return ResourceManager.GetString("ContextProjektRecover", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextProportional() As String
            Get
                Return ResourceManager.GetString("ContextProportional", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextPruefen() As String
            Get
                Return ResourceManager.GetString("ContextPruefen", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextQuerFormat() As String
            Get
                Return ResourceManager.GetString("ContextQuerFormat", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextRegionBtwGraph() As String
            Get
                Return ResourceManager.GetString("ContextRegionBtwGraph", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextRightAxis() As String
            Get
                Return ResourceManager.GetString("ContextRightAxis", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextRound() As String
            Get
                Return ResourceManager.GetString("ContextRound", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextSave() As String
            Get
                Return ResourceManager.GetString("ContextSave", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextScale() As String
            Get
                Return ResourceManager.GetString("ContextScale", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextSelectRegion() As String
            Get
                Return ResourceManager.GetString("ContextSelectRegion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextSend() As String
            Get
                Return ResourceManager.GetString("ContextSend", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextSet() As String
            Get
                Return ResourceManager.GetString("ContextSet", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextSichtbar() As String
            Get
                Return ResourceManager.GetString("ContextSichtbar", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextSmooth() As String
            Get
                Return ResourceManager.GetString("ContextSmooth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextStandAbw() As String
            Get
                Return ResourceManager.GetString("ContextStandAbw", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextStandard() As String
            Get
                Return ResourceManager.GetString("ContextStandard", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextStart() As String
            Get
                Return ResourceManager.GetString("ContextStart", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextStatistik() As String
            Get
                Return ResourceManager.GetString("ContextStatistik", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextTitle() As String
            Get
                Return ResourceManager.GetString("ContextTitle", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextTop() As String
            Get
                Return ResourceManager.GetString("ContextTop", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextTranspose() As String
            Get
                Return ResourceManager.GetString("ContextTranspose", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextTranspose3d() As String
            Get
                Return ResourceManager.GetString("ContextTranspose3d", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextTrend() As String
            Get
                Return ResourceManager.GetString("ContextTrend", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextTyps() As String
            Get
                Return ResourceManager.GetString("ContextTyps", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextUpdate() As String
            Get
                Return ResourceManager.GetString("ContextUpdate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextValues() As String
            Get
                Return ResourceManager.GetString("ContextValues", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextVariance() As String
            Get
                Return ResourceManager.GetString("ContextVariance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextVertAxis() As String
            Get
                Return ResourceManager.GetString("ContextVertAxis", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextView() As String
            Get
                Return ResourceManager.GetString("ContextView", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextViewGrid() As String
            Get
                Return ResourceManager.GetString("ContextViewGrid", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextViewInLegende() As String
            Get
                Return ResourceManager.GetString("ContextViewInLegende", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContextWalls() As String
            Get
                Return ResourceManager.GetString("ContextWalls", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CvO_SaveBeforeOpen() As String
            Get
                Return ResourceManager.GetString("CvO_SaveBeforeOpen", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DatumZeit() As String
            Get
                Return ResourceManager.GetString("DatumZeit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Dezimalstellen() As String
            Get
                Return ResourceManager.GetString("Dezimalstellen", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DigiAchsenString() As String
            Get
                Return ResourceManager.GetString("DigiAchsenString", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DigiFinishString() As String
            Get
                Return ResourceManager.GetString("DigiFinishString", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DigiGraphenString() As String
            Get
                Return ResourceManager.GetString("DigiGraphenString", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DigiScaleTxt() As String
            Get
                Return ResourceManager.GetString("DigiScaleTxt", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DigiScaleTxt2() As String
            Get
                Return ResourceManager.GetString("DigiScaleTxt2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DigiScaleTxt3() As String
            Get
                Return ResourceManager.GetString("DigiScaleTxt3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DigiScaleTxt4() As String
            Get
                Return ResourceManager.GetString("DigiScaleTxt4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DigitizerAchsen() As String
            Get
                Return ResourceManager.GetString("DigitizerAchsen", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DigitizerCreateNewSheet() As String
            Get
                Return ResourceManager.GetString("DigitizerCreateNewSheet", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DigitizerSaveBeforWork() As String
            Get
                Return ResourceManager.GetString("DigitizerSaveBeforWork", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DigitizerSelectAxis() As String
            Get
                Return ResourceManager.GetString("DigitizerSelectAxis", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DigitizerWorkbook() As String
            Get
                Return ResourceManager.GetString("DigitizerWorkbook", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DigiWorkString() As String
            Get
                Return ResourceManager.GetString("DigiWorkString", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Flaeche() As String
            Get
                Return ResourceManager.GetString("Flaeche", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property InfoBoxen_CustomerLogin() As String
            Get
                Return ResourceManager.GetString("InfoBoxen_CustomerLogin", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property InfoBoxen_Less2Series() As String
            Get
                Return ResourceManager.GetString("InfoBoxen_Less2Series", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property InfoBoxen_Less5Series() As String
            Get
                Return ResourceManager.GetString("InfoBoxen_Less5Series", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property InfoBoxen_NoCorrectDatasource() As String
            Get
                Return ResourceManager.GetString("InfoBoxen_NoCorrectDatasource", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property InfoBoxen_NoDataSelectMode() As String
            Get
                Return ResourceManager.GetString("InfoBoxen_NoDataSelectMode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property InfoBoxen_NoDatasource() As String
            Get
                Return ResourceManager.GetString("InfoBoxen_NoDatasource", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property InfoBoxen_NoSeriesSelected() As String
            Get
                Return ResourceManager.GetString("InfoBoxen_NoSeriesSelected", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property InfoBoxen_NowSeries() As String
            Get
                Return ResourceManager.GetString("InfoBoxen_NowSeries", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property InstallLizenz() As String
            Get
                Return ResourceManager.GetString("InstallLizenz", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Kreis() As String
            Get
                Return ResourceManager.GetString("Kreis", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Linie() As String
            Get
                Return ResourceManager.GetString("Linie", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property LizensTestDays() As String
            Get
                Return ResourceManager.GetString("LizensTestDays", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Lizenznr() As String
            Get
                Return ResourceManager.GetString("Lizenznr", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Logarithmisch() As String
            Get
                Return ResourceManager.GetString("Logarithmisch", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MailAdressFormat() As String
            Get
                Return ResourceManager.GetString("MailAdressFormat", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MaxOffset() As String
            Get
                Return ResourceManager.GetString("MaxOffset", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Netz() As String
            Get
                Return ResourceManager.GetString("Netz", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NewAxes() As String
            Get
                Return ResourceManager.GetString("NewAxes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NotAgreeLizenz() As String
            Get
                Return ResourceManager.GetString("NotAgreeLizenz", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Nummerisch() As String
            Get
                Return ResourceManager.GetString("Nummerisch", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PopUpDigitizeSelect() As String
            Get
                Return ResourceManager.GetString("PopUpDigitizeSelect", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReminderAxesSkalierung() As String
            Get
                Return ResourceManager.GetString("ReminderAxesSkalierung", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReminderErrorLogSend() As String
            Get
                Return ResourceManager.GetString("ReminderErrorLogSend", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReminderForAlpha() As String
            Get
                Return ResourceManager.GetString("ReminderForAlpha", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReminderForFullVersion() As String
            Get
                Return ResourceManager.GetString("ReminderForFullVersion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReminderForSave() As String
            Get
                Return ResourceManager.GetString("ReminderForSave", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReminderLizensQuestion() As String
            Get
                Return ResourceManager.GetString("ReminderLizensQuestion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReminderNegativeValueLog() As String
            Get
                Return ResourceManager.GetString("ReminderNegativeValueLog", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReminderNoDataSource() As String
            Get
                Return ResourceManager.GetString("ReminderNoDataSource", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReminderNoPicture() As String
            Get
                Return ResourceManager.GetString("ReminderNoPicture", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReminderNoSavedDataSource() As String
            Get
                Return ResourceManager.GetString("ReminderNoSavedDataSource", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReminderTechPreviewEnd() As String
            Get
                Return ResourceManager.GetString("ReminderTechPreviewEnd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReminderTechPreviewNewVersion() As String
            Get
                Return ResourceManager.GetString("ReminderTechPreviewNewVersion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReminderTestVersion() As String
            Get
                Return ResourceManager.GetString("ReminderTestVersion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReminderWorkTogether() As String
            Get
                Return ResourceManager.GetString("ReminderWorkTogether", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SaveExcel() As String
            Get
                Return ResourceManager.GetString("SaveExcel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SaveExcelText() As String
            Get
                Return ResourceManager.GetString("SaveExcelText", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ShowSourceNoSource() As String
            Get
                Return ResourceManager.GetString("ShowSourceNoSource", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Username() As String
            Get
                Return ResourceManager.GetString("Username", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Variablen2() As String
            Get
                Return ResourceManager.GetString("Variablen2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Wissenschaftlich() As String
            Get
                Return ResourceManager.GetString("Wissenschaftlich", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property WizConclusion() As String
            Get
                Return ResourceManager.GetString("WizConclusion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property WizFeedBackHeader() As String
            Get
                Return ResourceManager.GetString("WizFeedBackHeader", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property WizFeedbackTitle() As String
            Get
                Return ResourceManager.GetString("WizFeedbackTitle", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property WizHelpHeader() As String
            Get
                Return ResourceManager.GetString("WizHelpHeader", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property WizHelpTitle() As String
            Get
                Return ResourceManager.GetString("WizHelpTitle", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property WizWelcomeTitle() As String
            Get
                Return ResourceManager.GetString("WizWelcomeTitle", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property XAchse() As String
            Get
                Return ResourceManager.GetString("XAchse", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property YAchse() As String
            Get
                Return ResourceManager.GetString("YAchse", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property YourLizenznr() As String
            Get
                Return ResourceManager.GetString("YourLizenznr", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property YourUsername() As String
            Get
                Return ResourceManager.GetString("YourUsername", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Zurueck() As String
            Get
                Return ResourceManager.GetString("Zurueck", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
