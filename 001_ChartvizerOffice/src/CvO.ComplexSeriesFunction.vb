' Builds TeeChart function series from series already on the chart, in two steps for each kind of
' function. A call with a plain key, such as "SeriesPointTrend", opens a new CvO_AddFunctions
' dialog, sets its labels and combo boxes and stores that key in the dialog. A call with the key
' plus "Run" reads the active dialog, including its checked series titles and its
' CvO_SeriesKomplexFuntion_RunValue1 to RunValue3 fields. It then adds one derived Line series to
' CP.TChart1 for each chart series whose title matches a checked entry, and closes the dialog.
' Some run cases also report the new series through CvO_Workbench_ShowFunctions.
Imports System.Threading
Imports System.Data.OleDb
Imports System.Globalization.CultureInfo
Imports ADODB
Imports Steema.TeeChart
Imports Steema.TeeChart.Styles
Imports Steema.TeeChart.Drawing
Imports ChartvizerOfficeCore

Partial Module CvO

    'Funktion für die CvO_AddFunction Form.
    Public Function CvO_ApplyComplexSeriesFunction(ByVal SeriesKomplexFuntion_Typ As String) As Boolean
        ' One Try covers every case. Any exception, from a failed cast to a failed value
        ' conversion, goes to CvO_ErrorLog, and the method then ends without running the remaining
        ' steps of that case.
        Try


            ' These locals are shared by all cases. BoxCount and SeriesCount serve both as loop
            ' counters and as "last series index" holders. ComboBoxZähler1 ends up as the index of
            ' the matched source series, which every new function series reads.
            Dim Blatt As String
            Dim ZeileLast As Integer
            Dim i As Integer
            Dim SeriesCount As Integer
            Dim XCheckneu As String
            Dim XCheck As String
            Dim BoxCount As Integer
            Dim MeinBox As ComboBox
            Dim ComboBoxZähler1 As Integer
            ' The four Funktion slots and Funktion4Series are used only by the cross point run.
            ' There -1 marks a slot as still free, so the run case resets them to -1 before
            ' filling them.
            Dim Funktion1 As Integer = 0
            Dim Funktion2 As Integer = 0
            Dim Funktion3 As Integer = 0
            Dim Funktion4 As Integer = 0
            Dim Funktion1Series As Integer = 0
            Dim Funktion2Series As Integer = 0
            Dim Funktion3Series As Integer = 0
            Dim Funktion4Series As Integer = 0


            ' Both panes come from the add-in's task pane collection. CP supplies TChart1, which
            ' every run case scans and extends with new series. PW is used only by the regression
            ' run, to refresh the workplace pane at the end.
            Dim PW As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            Dim CP As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)


            ' The argument picks exactly one branch. A key that matches no Case does nothing and
            ' returns without opening or closing any form.
            Select Case SeriesKomplexFuntion_Typ

                ' Setup step for point correlation: all captions and combo box entries come from
                ' resource strings, so the dialog shows them in the UI language.
                Case "SeriesPointCorrelation"

                    Dim SeriesPointKorrelation As String

                    ' Any culture whose name contains "de" (for example "de-DE" or "de-AT") reads
                    ' CvO_Strings, and every other culture reads CvO_Strings_en. The same test is
                    ' repeated for every localized string in this method.
                    If (Thread.CurrentThread.CurrentCulture.ToString).Contains("de") Then
                        SeriesPointKorrelation = My.Resources.CvO_Strings.ApplyComplex_PointCorell_frmApplay
                    Else
                        SeriesPointKorrelation = My.Resources.CvO_Strings_en.ApplyComplex_PointCorell_frmApplay
                    End If

                    Dim SeriesPointKorrelation_Label3 As String

                    If (Thread.CurrentThread.CurrentCulture.ToString).Contains("de") Then
                        SeriesPointKorrelation_Label3 = My.Resources.CvO_Strings.ApplyComplex_PointCorell_Label3
                    Else
                        SeriesPointKorrelation_Label3 = My.Resources.CvO_Strings_en.ApplyComplex_PointCorell_Label3
                    End If

                    Dim SeriesPointKorrelation_Combox3_1 As String

                    If (Thread.CurrentThread.CurrentCulture.ToString).Contains("de") Then
                        SeriesPointKorrelation_Combox3_1 = My.Resources.CvO_Strings.ApplyComplex_PointCorell_Combox3_1
                    Else
                        SeriesPointKorrelation_Combox3_1 = My.Resources.CvO_Strings_en.ApplyComplex_PointCorell_Combox3_1
                    End If

                    Dim SeriesPointKorrelation_Combox3_2 As String

                    If (Thread.CurrentThread.CurrentCulture.ToString).Contains("de") Then
                        SeriesPointKorrelation_Combox3_2 = My.Resources.CvO_Strings.ApplyComplex_PointCorell_Combox3_2
                    Else
                        SeriesPointKorrelation_Combox3_2 = My.Resources.CvO_Strings_en.ApplyComplex_PointCorell_Combox3_2
                    End If

                    Dim SeriesPointKorrelation_Label4 As String

                    If (Thread.CurrentThread.CurrentCulture.ToString).Contains("de") Then
                        SeriesPointKorrelation_Label4 = My.Resources.CvO_Strings.ApplyComplex_PointCorell_Label4
                    Else
                        SeriesPointKorrelation_Label4 = My.Resources.CvO_Strings_en.ApplyComplex_PointCorell_Label4
                    End If

                    Dim SeriesPointKorrelation_Combox2_1 As String

                    If (Thread.CurrentThread.CurrentCulture.ToString).Contains("de") Then
                        SeriesPointKorrelation_Combox2_1 = My.Resources.CvO_Strings.ApplyComplex_PointCorell_Combox2_1
                    Else
                        SeriesPointKorrelation_Combox2_1 = My.Resources.CvO_Strings_en.ApplyComplex_PointCorell_Combox2_1
                    End If

                    Dim SeriesPointKorrelation_Combox2_2 As String

                    If (Thread.CurrentThread.CurrentCulture.ToString).Contains("de") Then
                        SeriesPointKorrelation_Combox2_2 = My.Resources.CvO_Strings.ApplyComplex_PointCorell_Combox2_2
                    Else
                        SeriesPointKorrelation_Combox2_2 = My.Resources.CvO_Strings_en.ApplyComplex_PointCorell_Combox2_2
                    End If

                    Dim SeriesPointKorrelation_Label5 As String

                    If (Thread.CurrentThread.CurrentCulture.ToString).Contains("de") Then
                        SeriesPointKorrelation_Label5 = My.Resources.CvO_Strings.ApplyComplex_PointCorell_Label5
                    Else
                        SeriesPointKorrelation_Label5 = My.Resources.CvO_Strings_en.ApplyComplex_PointCorell_Label5
                    End If

                    Dim SeriesPointKorrelation_Combox5_1 As String

                    If (Thread.CurrentThread.CurrentCulture.ToString).Contains("de") Then
                        SeriesPointKorrelation_Combox5_1 = My.Resources.CvO_Strings.ApplyComplex_PointCorell_Combox5_1
                    Else
                        SeriesPointKorrelation_Combox5_1 = My.Resources.CvO_Strings_en.ApplyComplex_PointCorell_Combox5_1
                    End If

                    Dim SeriesPointKorrelation_Combox5_2 As String

                    If (Thread.CurrentThread.CurrentCulture.ToString).Contains("de") Then
                        SeriesPointKorrelation_Combox5_2 = My.Resources.CvO_Strings.ApplyComplex_PointCorell_Combox5_2
                    Else
                        SeriesPointKorrelation_Combox5_2 = My.Resources.CvO_Strings_en.ApplyComplex_PointCorell_Combox5_2
                    End If

                    Dim SeriesPointKorrelation_Combox5_3 As String

                    If (Thread.CurrentThread.CurrentCulture.ToString).Contains("de") Then
                        SeriesPointKorrelation_Combox5_3 = My.Resources.CvO_Strings.ApplyComplex_PointCorell_Combox5_3
                    Else
                        SeriesPointKorrelation_Combox5_3 = My.Resources.CvO_Strings_en.ApplyComplex_PointCorell_Combox5_3
                    End If

                    ' The dialog shows three label and combo pairs: Label3 with ComboBox3 (two
                    ' entries), Label4 with ComboBox2 (two entries) and Label5 with ComboBox5
                    ' (three entries). The stored type key tells the dialog which run to request
                    ' later. Setting Visible before TopMost shows the form first and then keeps it
                    ' above Excel.
                    Dim PointMin As New CvO_AddFunctions
                    With PointMin
                        .Text = SeriesPointKorrelation
                        .CvO_SeriesKomplexFuntion_Typ = "SeriesPointCorrelation"
                        With .Label3
                            .Text = SeriesPointKorrelation_Label3
                            .Visible = True
                        End With
                        With .ComboBox3
                            .Visible = True
                            .Items.Add(SeriesPointKorrelation_Combox3_1)
                            .Items.Add(SeriesPointKorrelation_Combox3_2)
                        End With

                        With .Label4
                            .Text = SeriesPointKorrelation_Label4
                            .Visible = True
                        End With
                        With .ComboBox2
                            .Visible = True
                            .Items.Add(SeriesPointKorrelation_Combox2_1)
                            .Items.Add(SeriesPointKorrelation_Combox2_2)
                        End With
                        With .Label5
                            .Text = SeriesPointKorrelation_Label5
                            .Visible = True
                        End With
                        With .ComboBox5
                            .Visible = True
                            .Items.Add(SeriesPointKorrelation_Combox5_1)
                            .Items.Add(SeriesPointKorrelation_Combox5_2)
                            .Items.Add(SeriesPointKorrelation_Combox5_3)
                        End With
                        .Visible = True
                        .TopMost = True
                    End With

                ' Run step for correlation: one CorrelationFunction line is created for each chart
                ' series whose title matches a checked entry, and each line is titled with the
                ' localized caption plus the source title.
                Case "SeriesPointCorrelationRun"

                    Dim SeriesPointCorrelation_Untertitel As String
                    Dim SeriesPointCorrelation_Run_Farbe As Color

                    If (Thread.CurrentThread.CurrentCulture.ToString).Contains("de") Then
                        SeriesPointCorrelation_Untertitel = My.Resources.CvO_Strings.ApplyComplex_PointCorell_Caption
                    Else
                        SeriesPointCorrelation_Untertitel = My.Resources.CvO_Strings_en.ApplyComplex_PointCorell_Caption
                    End If

                    'Hole die Form CvO_AddFunktion
                    Dim MeineForm As CvO_AddFunctions = TryCast(System.Windows.Forms.Form.ActiveForm, CvO_AddFunctions)
                    ' The dialog is found through Form.ActiveForm, so this case works only while a
                    ' CvO_AddFunctions window is the active form at the time of the call.
                    MeineForm.TopMost = True


                    BoxCount = MeineForm.ChartListBox1.Items.Count

                    ' The selected list index is only a starting value. Each title match below
                    ' replaces it with the matched chart series index, and the new function series
                    ' takes its data source from that index.
                    ComboBoxZähler1 = MeineForm.ChartListBox1.SelectedIndex

                    SeriesCount = CP.TChart1.Series.Count - 1

                    ' Runs once per checked entry. The text compared is the i-th checked entry.
                    For i = 0 To MeineForm.CheckedListBox1.CheckedItems.Count - 1

                        ' VB evaluates the For upper bound once. Series added inside this loop are
                        ' therefore not scanned in the current pass, but they are scanned for the
                        ' next checked entry. Their titles carry a prefix, so they normally do not
                        ' match a plain checked title.
                        For BoxCount = 0 To CP.TChart1.Series.Count - 1

                            ' Titles are compared as exact strings. If two chart series share a
                            ' checked title, both match, and each gets its own function series.
                            If CP.TChart1.Series.Item(BoxCount).Title.ToString = MeineForm.CheckedListBox1.CheckedItems.Item(i).ToString Then
                                ComboBoxZähler1 = BoxCount


                                ' Passing the chart to the Line constructor adds the new series to
                                ' TChart1 right away, which raises Series.Count by one before the
                                ' function is attached.
                                Dim FuntionLine As New Styles.Line(CP.TChart1.Chart)
                                Dim Function31 As New Functions.CorrelationFunction
                                FuntionLine.Function = Function31


                                ' Both the German and the English wording are accepted, because
                                ' RunValue1 holds the text of the chosen entry. Text that matches
                                ' neither pair leaves the function's default PeriodStyle in place.
                                If MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "Wertebereich" Or MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "Value Range" Then
                                    FuntionLine.Function.PeriodStyle = Functions.PeriodStyles.Range
                                ElseIf MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "Werteanzahl" Or MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "Number of values" Then
                                    FuntionLine.Function.PeriodStyle = Functions.PeriodStyles.NumPoints
                                End If


                                ' With PeriodStyle Range, Period is measured in axis values. With
                                ' NumPoints it is a point count, so a period of 5 correlates over
                                ' blocks of five source points.
                                FuntionLine.Function.Period = MeineForm.CvO_SeriesKomplexFuntion_RunValue2

                                ' Alignment decides where each computed point sits inside its
                                ' period: at the first value, the center or the last value.
                                ' Unknown text keeps the default alignment.
                                If MeineForm.CvO_SeriesKomplexFuntion_RunValue3 = "Erster Wert" Or MeineForm.CvO_SeriesKomplexFuntion_RunValue3 = "First value" Then
                                    FuntionLine.Function.PeriodAlign = Functions.PeriodAligns.First
                                ElseIf MeineForm.CvO_SeriesKomplexFuntion_RunValue3 = "Mitte" Or MeineForm.CvO_SeriesKomplexFuntion_RunValue3 = "Center" Then
                                    FuntionLine.Function.PeriodAlign = Functions.PeriodAligns.Center
                                ElseIf MeineForm.CvO_SeriesKomplexFuntion_RunValue3 = "Letzter Wert" Or MeineForm.CvO_SeriesKomplexFuntion_RunValue3 = "Last value" Then
                                    FuntionLine.Function.PeriodAlign = Functions.PeriodAligns.Last
                                End If


                                ' Setting DataSource after Function and period settings makes the
                                ' line compute from the matched source series with those settings
                                ' already in place.
                                FuntionLine.DataSource = CP.TChart1.Series.Item(ComboBoxZähler1)
                                FuntionLine.Title = SeriesPointCorrelation_Untertitel & " " & CP.TChart1.Series.Item(ComboBoxZähler1).Title
                                FuntionLine.Brush.Style = System.Drawing.Drawing2D.HatchStyle.DottedDiamond
                                FuntionLine.Active = True

                                ' The new line was the last series added, so Count - 1 now indexes
                                ' it. Its YValues.Maximum is the largest computed correlation
                                ' value.
                                SeriesCount = CP.TChart1.Series.Count - 1

                                ' Registers the result with the workbench under group "Functions"
                                ' and label "Korrelation", passing the new series title and its
                                ' peak Y value.
                                CvO_Workbench_ShowFunctions("Functions", "Korrelation", FuntionLine.Title, CP.TChart1.Series.Item(SeriesCount).YValues.Maximum)

                            End If

                        Next


                    Next

                    'Schließt das Fenster
                    MeineForm.Close()

                ' Cumulation needs no options, so the dialog opens with only its caption and type
                ' key and no extra labels or combo boxes.
                Case "SeriesPointCumulation"

                    Dim SeriesPointCumulation_Caption As String

                    If (Thread.CurrentThread.CurrentCulture.ToString).Contains("de") Then
                        SeriesPointCumulation_Caption = My.Resources.CvO_Strings.ApplyComplex_PointCumulation_Caption
                    Else
                        SeriesPointCumulation_Caption = My.Resources.CvO_Strings_en.ApplyComplex_PointCumulation_Caption
                    End If

                    Dim PointMin As New CvO_AddFunctions
                    PointMin.Visible = True
                    PointMin.Text = SeriesPointCumulation_Caption
                    PointMin.CvO_SeriesKomplexFuntion_Typ = "SeriesPointCumulation"
                    PointMin.TopMost = True


                Case "SeriesPointCumulationRun"

                    'Hole die Form CvO_AddFunktion
                    Dim MeineForm As CvO_AddFunctions = TryCast(System.Windows.Forms.Form.ActiveForm, CvO_AddFunctions)

                    Dim SeriesCumulation_Untertitel As String
                    ' As in the other run cases, the matched chart series index replaces the
                    ' starting values of BoxCount and ComboBoxZähler1, and CP.TChart1 supplies the
                    ' series to scan.
                    BoxCount = MeineForm.ChartListBox1.Items.Count
                    ComboBoxZähler1 = MeineForm.ChartListBox1.SelectedIndex
                    SeriesCount = CP.TChart1.Series.Count - 1

                    If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                        SeriesCumulation_Untertitel = My.Resources.CvO_Strings.ApplyComplex_PointCumulation_SeriesCaption
                    Else
                        SeriesCumulation_Untertitel = My.Resources.CvO_Strings_en.ApplyComplex_PointCumulation_SeriesCaption
                    End If

                    For i = 0 To MeineForm.CheckedListBox1.CheckedItems.Count - 1

                        For BoxCount = 0 To CP.TChart1.Series.Count - 1
                            If CP.TChart1.Series.Item(BoxCount).Title.ToString = MeineForm.CheckedListBox1.CheckedItems.Item(i).ToString Then
                                ComboBoxZähler1 = BoxCount
                                Dim FuntionLine As New Styles.Line(CP.TChart1.Chart)
                                ' Cumulative produces a running total of the source Y values. For
                                ' a source with 2, 3 and 5, Period 1 gives one output point per
                                ' source point: 2, 5 and 10.
                                Dim Function31 As New Functions.Cumulative
                                FuntionLine.Function = Function31
                                With FuntionLine
                                    .Function.Period = 1

                                    .DataSource = CP.TChart1.Series.Item(ComboBoxZähler1)
                                    .Title = SeriesCumulation_Untertitel & " " & CP.TChart1.Series.Item(ComboBoxZähler1).Title
                                    ' Ascending X order keeps the cumulative points sorted by X,
                                    ' so the running line is drawn left to right even if the
                                    ' source is not stored that way.
                                    .XValues.Order = ValueListOrder.Ascending
                                    .Active = True

                                    SeriesCount = CP.TChart1.Series.Count - 1

                                    ' After the new series has been added, Count - 1 points at it,
                                    ' so the maximum passed here is the final and highest running
                                    ' total when all values are positive.
                                    CvO_Workbench_ShowFunctions("Functions", "Kumulation", FuntionLine.Title, CP.TChart1.Series.Item(SeriesCount).YValues.Maximum)
                                End With
                            End If
                        Next
                    Next

                    'Schließt das Fenster
                    MeineForm.Close()

                ' The trend dialog offers three model names in ComboBox3. The run case compares
                ' RunValue1 against exactly these strings: "Linear", "Log." and "Exp.".
                Case "SeriesPointTrend"

                    Dim SeriesPointTrend_Caption As String

                    If (Thread.CurrentThread.CurrentCulture.ToString).Contains("de") Then
                        SeriesPointTrend_Caption = My.Resources.CvO_Strings.ApplyComplex_SeriesPointTrend_Caption
                    Else
                        SeriesPointTrend_Caption = My.Resources.CvO_Strings_en.ApplyComplex_SeriesPointTrend_Caption
                    End If

                    Dim PointMin As New CvO_AddFunctions
                    PointMin.Visible = True
                    PointMin.TopMost = True
                    PointMin.Text = SeriesPointTrend_Caption
                    PointMin.CvO_SeriesKomplexFuntion_Typ = "SeriesPointTrend"
                    With PointMin.Label3
                        .Text = "Trendstyle:"
                        .Visible = True
                    End With
                    With PointMin.ComboBox3
                        .Visible = True
                        .Items.Add("Linear")
                        .Items.Add("Log.")
                        .Items.Add("Exp.")
                    End With

                ' Run step for trend lines: each matching source series gets a TrendFunction line
                ' titled with the localized trend caption. Unlike correlation, this run does not
                ' call CvO_Workbench_ShowFunctions.
                Case "SeriesPointTrendRun"

                    'Hole die Form CvO_AddFunktion
                    Dim MeineForm As CvO_AddFunctions = TryCast(System.Windows.Forms.Form.ActiveForm, CvO_AddFunctions)

                    Dim SeriesPointTrend_Untertitel As String
                    BoxCount = MeineForm.ChartListBox1.Items.Count
                    ComboBoxZähler1 = MeineForm.ChartListBox1.SelectedIndex
                    SeriesCount = CP.TChart1.Series.Count - 1

                    If Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                        SeriesPointTrend_Untertitel = My.Resources.CvO_Strings.ApplyComplex_PointTrend_SeriesCaption
                    Else
                        SeriesPointTrend_Untertitel = My.Resources.CvO_Strings_en.ApplyComplex_PointTrend_SeriesCaption
                    End If

                    For i = 0 To MeineForm.CheckedListBox1.CheckedItems.Count - 1

                        For BoxCount = 0 To CP.TChart1.Series.Count - 1
                            If CP.TChart1.Series.Item(BoxCount).Title.ToString = MeineForm.CheckedListBox1.CheckedItems.Item(i).ToString Then
                                ComboBoxZähler1 = BoxCount

                                ' The With block works on an unnamed new Line. It is already part
                                ' of TChart1 through its constructor, so no variable is needed to
                                ' keep it.
                                With New Styles.Line(CP.TChart1.Chart)
                                    Dim Function31 As New Functions.TrendFunction

                                    ' "Linear" maps to TrendStyles.Normal. Any text other than the
                                    ' three offered entries leaves the TrendFunction's default
                                    ' style.
                                    If MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "Linear" Then
                                        Function31.TrendStyle = Functions.TrendStyles.Normal
                                    ElseIf MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "Log." Then
                                        Function31.TrendStyle = Functions.TrendStyles.Logarithmic
                                    ElseIf MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "Exp." Then
                                        Function31.TrendStyle = Functions.TrendStyles.Exponential
                                    End If


                                    .Function = Function31
                                    .DataSource = CP.TChart1.Series.Item(ComboBoxZähler1)
                                    .Title = SeriesPointTrend_Untertitel & " " & CP.TChart1.Series.Item(ComboBoxZähler1).Title
                                    .Active = True

                                    SeriesCount = CP.TChart1.Series.Count - 1
                                End With
                            End If

                        Next


                    Next

                    'Schließt das Fenster
                    MeineForm.Close()

                ' The exponential trend dialog is built the same way as the plain trend dialog,
                ' with the same three style entries in ComboBox3.
                Case "SeriesPointExpTrend"

                    Dim SeriesPointExpTrend_Caption As String

                    If (Thread.CurrentThread.CurrentCulture.ToString).Contains("de") Then
                        SeriesPointExpTrend_Caption = My.Resources.CvO_Strings.ApplyComplex_SeriesPointExpTrend_Caption
                    Else
                        SeriesPointExpTrend_Caption = My.Resources.CvO_Strings_en.ApplyComplex_SeriesPointExpTrend_Caption
                    End If

                    Dim PointMin As New CvO_AddFunctions
                    PointMin.Visible = True
                    PointMin.TopMost = True
                    PointMin.Text = SeriesPointExpTrend_Caption
                    PointMin.CvO_SeriesKomplexFuntion_Typ = "SeriesPointExpTrend"
                    With PointMin.Label3
                        .Text = "Trendstyle:"
                        .Visible = True
                    End With
                    With PointMin.ComboBox3
                        .Visible = True
                        .Items.Add("Linear")
                        .Items.Add("Log.")
                        .Items.Add("Exp.")
                    End With


                ' Run step for exponential trends: each matching series gets an ExpTrendFunction
                ' line, and the chosen style is applied to it as well.
                Case "SeriesPointExpTrendRun"

                    'Hole die Form CvO_AddFunktion
                    Dim MeineForm As CvO_AddFunctions = TryCast(System.Windows.Forms.Form.ActiveForm, CvO_AddFunctions)
                    BoxCount = MeineForm.ChartListBox1.Items.Count
                    ComboBoxZähler1 = MeineForm.ChartListBox1.SelectedIndex
                    SeriesCount = CP.TChart1.Series.Count - 1

                    For i = 0 To MeineForm.CheckedListBox1.CheckedItems.Count - 1

                        ' SeriesCount is reused here as the inner loop counter over all chart
                        ' series. Its earlier value from Count - 1 is replaced on entry.
                        For SeriesCount = 0 To CP.TChart1.Series.Count - 1
                            If CP.TChart1.Series.Item(SeriesCount).Title.ToString = MeineForm.CheckedListBox1.CheckedItems.Item(i).ToString Then
                                ComboBoxZähler1 = SeriesCount

                                With New Styles.Line(CP.TChart1.Chart)
                                    Dim Function31 As New Functions.ExpTrendFunction

                                    If MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "Linear" Then
                                        Function31.TrendStyle = Functions.TrendStyles.Normal
                                    ElseIf MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "Log." Then
                                        Function31.TrendStyle = Functions.TrendStyles.Logarithmic
                                    ElseIf MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "Exp." Then
                                        Function31.TrendStyle = Functions.TrendStyles.Exponential
                                    End If

                                    .Function = Function31
                                    .DataSource = CP.TChart1.Series.Item(ComboBoxZähler1)
                                    ' The title prefix is fixed text here, not a resource string,
                                    ' so it stays the same in every UI language.
                                    .Title = "Exp. Trend: " & CP.TChart1.Series.Item(ComboBoxZähler1).Title
                                    .Active = True
                                End With
                            End If

                        Next

                    Next

                    'Schließt das Fenster
                    MeineForm.Close()


                ' The standard deviation dialog has no extra options. Its caption is fixed German
                ' text.
                Case "SeriesPointStdDeviation"

                    Dim PointMin As New CvO_AddFunctions
                    PointMin.Visible = True
                    PointMin.TopMost = True
                    PointMin.Text = "Funktion: Standartabweichung berechnen"
                    PointMin.CvO_SeriesKomplexFuntion_Typ = "SeriesPointStdDeviation"


                ' Run step for standard deviation: each matched series gets a StdDeviation line,
                ' and the result is reported to the workbench.
                Case "SeriesPointStdDeviationRun"

                    'Hole die Form CvO_AddFunktion
                    Dim MeineForm As CvO_AddFunctions = TryCast(System.Windows.Forms.Form.ActiveForm, CvO_AddFunctions)

                    BoxCount = MeineForm.ChartListBox1.Items.Count
                    ComboBoxZähler1 = MeineForm.ChartListBox1.SelectedIndex

                    SeriesCount = CP.TChart1.Series.Count - 1

                    For i = 0 To MeineForm.CheckedListBox1.CheckedItems.Count - 1

                        For BoxCount = 0 To CP.TChart1.Series.Count - 1
                            If CP.TChart1.Series.Item(BoxCount).Title.ToString = MeineForm.CheckedListBox1.CheckedItems.Item(i).ToString Then
                                ComboBoxZähler1 = BoxCount


                                With New Styles.Line(CP.TChart1.Chart)
                                    Dim Function31 As New Functions.StdDeviation
                                    ' Complete is switched on before the function is attached to
                                    ' the line, so the first calculation already uses that
                                    ' setting.
                                    Function31.Complete = True
                                    .Function = Function31
                                    .DataSource = CP.TChart1.Series.Item(ComboBoxZähler1)
                                    .Title = "Standartabweichung: " & CP.TChart1.Series.Item(ComboBoxZähler1).Title
                                    .Active = True

                                    SeriesCount = CP.TChart1.Series.Count - 1

                                    ' .Title is read inside the With block, so the label passed is
                                    ' the new line's full title. The maximum comes from the newest
                                    ' series, which is this line.
                                    CvO_Workbench_ShowFunctions("Functions", "Std. Abweichung", .Title, CP.TChart1.Series.Item(SeriesCount).YValues.Maximum)
                                End With
                            End If
                        Next


                    Next

                    'Schließt das Fenster
                    MeineForm.Close()


                ' The variance dialog has no extra options, only a fixed German caption and the
                ' type key.
                Case "SeriesPointVarianz"

                    Dim PointMin As New CvO_AddFunctions
                    PointMin.Visible = True
                    PointMin.TopMost = True
                    PointMin.Text = "Funktion: Varianz berechnen"
                    PointMin.CvO_SeriesKomplexFuntion_Typ = "SeriesPointVarianz"


                ' Run step for variance: the pattern matches standard deviation, with a
                ' VarianceFunction line titled "Varianz: " plus the source title.
                Case "SeriesPointVarianzRun"

                    'Hole die Form CvO_AddFunktion
                    Dim MeineForm As CvO_AddFunctions = TryCast(System.Windows.Forms.Form.ActiveForm, CvO_AddFunctions)

                    BoxCount = MeineForm.ChartListBox1.Items.Count
                    ComboBoxZähler1 = MeineForm.ChartListBox1.SelectedIndex

                    SeriesCount = CP.TChart1.Series.Count - 1

                    For i = 0 To MeineForm.CheckedListBox1.CheckedItems.Count - 1

                        For BoxCount = 0 To CP.TChart1.Series.Count - 1
                            If CP.TChart1.Series.Item(BoxCount).Title.ToString = MeineForm.CheckedListBox1.CheckedItems.Item(i).ToString Then
                                ComboBoxZähler1 = BoxCount

                                With New Styles.Line(CP.TChart1.Chart)
                                    ' VarianceFunction is attached with its default settings. No
                                    ' value from the dialog is read in this case.
                                    Dim Function31 As New Functions.VarianceFunction
                                    .Function = Function31
                                    .DataSource = CP.TChart1.Series.Item(ComboBoxZähler1)
                                    .Title = "Varianz: " & CP.TChart1.Series.Item(ComboBoxZähler1).Title
                                    .Active = True

                                    SeriesCount = CP.TChart1.Series.Count - 1

                                    ' The new variance line is the last series, so its Y maximum
                                    ' is what the workbench receives under "Varianz".
                                    CvO_Workbench_ShowFunctions("Functions", "Varianz", .Title, CP.TChart1.Series.Item(SeriesCount).YValues.Maximum)
                                End With
                            End If
                        Next


                    Next

                    'Schließt das Fenster
                    MeineForm.Close()


                ' The cross point dialog has no options. The run case reads only which series are
                ' checked.
                Case "SeriesPointCrossPoint"

                    Dim PointMin As New CvO_AddFunctions
                    PointMin.Visible = True
                    PointMin.TopMost = True
                    PointMin.Text = "Funktion: Schnittpunkte berechnen"
                    PointMin.CvO_SeriesKomplexFuntion_Typ = "SeriesPointCrossPoint"


                Case "SeriesPointCrossPointRun"

                    'Hole die Form CvO_AddFunktion
                    Dim MeineForm As CvO_AddFunctions = TryCast(System.Windows.Forms.Form.ActiveForm, CvO_AddFunctions)
                    BoxCount = MeineForm.ChartListBox1.Items.Count
                    ComboBoxZähler1 = MeineForm.ChartListBox1.SelectedIndex

                    ' All five slots start at -1, meaning unused. The If chain below fills them in
                    ' order, and the data source is later chosen from the highest filled slot.
                    Funktion1 = -1
                    Funktion2 = -1
                    Funktion3 = -1
                    Funktion4 = -1
                    Funktion4Series = -1

                    ' Count - 1 > 4 means six or more entries are checked, and Count - 1 < 1 means
                    ' zero or one. So two to five checked entries pass. For example, six checked
                    ' entries give 5 > 4, which shows the "KompFunktions" info box and returns
                    ' with the dialog still open.
                    If MeineForm.CheckedListBox1.CheckedItems.Count - 1 > 4 Then
                        CvO_ShowInfoBoxen("KompFunktions")
                        Exit Function
                    ElseIf MeineForm.CheckedListBox1.CheckedItems.Count - 1 < 1 Then
                        CvO_ShowInfoBoxen("KompFunktions2")
                        Exit Function
                    End If


                    ' All checked titles are matched before any series is built, because a single
                    ' cross point line takes its data from several source series at once.
                    For i = 0 To MeineForm.CheckedListBox1.CheckedItems.Count - 1

                        For SeriesCount = 0 To CP.TChart1.Series.Count - 1

                            ' A matching series goes into the first free slot.
                            If CP.TChart1.Series.Item(SeriesCount).Title.ToString = MeineForm.CheckedListBox1.CheckedItems.Item(i).ToString Then
                                ' Each match takes the first free slot, in checked order and then
                                ' in chart order. With three checked titles matching series 0, 4
                                ' and 2, Funktion1 = 0, Funktion2 = 4 and Funktion3 = 2. Duplicate
                                ' titles use extra slots, and matches beyond the fifth overwrite
                                ' Funktion4Series.
                                If Funktion1 = -1 Then
                                    Funktion1 = SeriesCount
                                ElseIf Funktion2 = -1 Then
                                    Funktion2 = SeriesCount
                                ElseIf Funktion3 = -1 Then
                                    Funktion3 = SeriesCount
                                ElseIf Funktion4 = -1 Then
                                    Funktion4 = SeriesCount
                                Else
                                    Funktion4Series = SeriesCount
                                End If
                            End If

                        Next
                    Next

                    ' One CrossPoints line is created for all selected series together, not one
                    ' line per series as in the other run cases.
                    Dim LineS As New Styles.Line(CP.TChart1.Chart)
                    Dim CrossFuntion As New Functions.CrossPoints

                    With LineS

                        .Function = CrossFuntion

                        ' The highest filled slot decides how many series go into the data source
                        ' array. Three filled slots give a three-element array. If fewer than two
                        ' slots were filled, no branch applies and no data source is set.
                        If Funktion4Series > -1 Then
                            .DataSource = New Object() {CP.TChart1.Series.Item(Funktion1), CP.TChart1.Series.Item(Funktion2), CP.TChart1.Series.Item(Funktion3), CP.TChart1.Series.Item(Funktion4), CP.TChart1.Series.Item(Funktion4Series)}
                        ElseIf Funktion4 > -1 Then
                            .DataSource = New Object() {CP.TChart1.Series.Item(Funktion1), CP.TChart1.Series.Item(Funktion2), CP.TChart1.Series.Item(Funktion3), CP.TChart1.Series.Item(Funktion4)}
                        ElseIf Funktion3 > -1 Then
                            .DataSource = New Object() {CP.TChart1.Series.Item(Funktion1), CP.TChart1.Series.Item(Funktion2), CP.TChart1.Series.Item(Funktion3)}
                        ElseIf Funktion2 > -1 Then
                            .DataSource = New Object() {CP.TChart1.Series.Item(Funktion1), CP.TChart1.Series.Item(Funktion2)}
                        End If

                        ' Visible pointers mark each computed crossing as a point on the line. The
                        ' title names only the series in the first slot.
                        .Pointer.Visible = True
                        .Title = "Schnittpunkte: " & CP.TChart1.Series.Item(Funktion1).Title
                        .Active = True
                    End With


                    ' This case does not call CvO_Workbench_ShowFunctions, so the cross point line
                    ' is only added to the chart.
                    MeineForm.Close()

                ' The downsample dialog uses all three pairs: method names in ComboBox3, and
                ' editable ComboBox2 and ComboBox5 for the displayed point count and the
                ' tolerance, which start with no entries.
                Case "SeriesPointDownsample"

                    Dim PointMin As New CvO_AddFunctions
                    PointMin.Visible = True
                    PointMin.TopMost = True
                    PointMin.Text = "Funktion: Downsample"
                    PointMin.CvO_SeriesKomplexFuntion_Typ = "SeriesPointDownsample"
                    With PointMin.Label3
                        .Text = "Methode:"
                        .Visible = True
                    End With
                    With PointMin.ComboBox3
                        .Visible = True
                        .Items.Add("Trend")
                        .Items.Add("Max")
                        .Items.Add("Min")
                        .Items.Add("MinMax")
                        .Items.Add("MinMaxFirstLast")
                        .Items.Add("MinMaxFirstLastNull")
                    End With
                    With PointMin.Label4
                        .Text = "Angezeigte Punktanzahl:"
                        .Visible = True
                    End With
                    With PointMin.ComboBox2
                        .Visible = True
                        .Enabled = True
                    End With
                    With PointMin.Label5
                        .Text = "Toleranz:"
                        .Visible = True
                    End With
                    With PointMin.ComboBox5
                        .Visible = True
                        .Enabled = True
                    End With


                ' Run step for downsampling: each matched series gets a DownSampling line
                ' configured from the dialog's three run values.
                Case "SeriesPointDownsampleRun"

                    'Hole die Form CvO_AddFunktion
                    Dim MeineForm As CvO_AddFunctions = TryCast(System.Windows.Forms.Form.ActiveForm, CvO_AddFunctions)

                    BoxCount = MeineForm.ChartListBox1.Items.Count
                    ComboBoxZähler1 = MeineForm.ChartListBox1.SelectedIndex

                    SeriesCount = CP.TChart1.Series.Count - 1

                    For i = 0 To MeineForm.CheckedListBox1.CheckedItems.Count - 1

                        For SeriesCount = 0 To CP.TChart1.Series.Count - 1
                            If CP.TChart1.Series.Item(SeriesCount).Title.ToString = MeineForm.CheckedListBox1.CheckedItems.Item(i).ToString Then
                                ComboBoxZähler1 = SeriesCount

                                With New Styles.Line(CP.TChart1.Chart)
                                    Dim Function31 As New Functions.DownSampling

                                    ' The method text must match the ComboBox3 entries exactly.
                                    ' "Trend" is the one entry whose name differs from its enum
                                    ' member: it selects DownSamplingMethod.Average. Unknown text
                                    ' keeps the default method.
                                    If MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "Min" Then
                                        Function31.Method = Functions.DownSamplingMethod.Min
                                    ElseIf MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "Max" Then
                                        Function31.Method = Functions.DownSamplingMethod.Max
                                    ElseIf MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "MinMax" Then
                                        Function31.Method = Functions.DownSamplingMethod.MinMax
                                    ElseIf MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "Trend" Then
                                        Function31.Method = Functions.DownSamplingMethod.Average
                                    ElseIf MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "MinMaxFirstLast" Then
                                        Function31.Method = Functions.DownSamplingMethod.MinMaxFirstLast
                                    ElseIf MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "MinMaxFirstLastNull" Then
                                        Function31.Method = Functions.DownSamplingMethod.MinMaxFirstLastNull
                                    End If
                                    ' The displayed point count and the tolerance apply when they are numbers.
                                    If IsNumeric(MeineForm.CvO_SeriesKomplexFuntion_RunValue2) Then
                                        ' A value such as "200" sets DisplayedPointCount, and text
                                        ' like "abc" is skipped, which leaves the function's
                                        ' default. The tolerance below follows the same rule.
                                        Function31.DisplayedPointCount = MeineForm.CvO_SeriesKomplexFuntion_RunValue2
                                    End If
                                    If IsNumeric(MeineForm.CvO_SeriesKomplexFuntion_RunValue3) Then
                                        Function31.Tolerance = MeineForm.CvO_SeriesKomplexFuntion_RunValue3
                                    End If



                                    ' Period is set through .Function after the function has been
                                    ' attached, so it changes the same DownSampling object
                                    ' configured above.
                                    .Function = Function31
                                    .Function.Period = 1
                                    .DataSource = CP.TChart1.Series.Item(ComboBoxZähler1)
                                    .Title = "Downsample: " & CP.TChart1.Series.Item(ComboBoxZähler1).Title
                                    .Active = True
                                End With
                            End If
                        Next


                    Next

                    'Schließt das Fenster
                    MeineForm.Close()

                ' The smoothing dialog asks whether to interpolate ("Ja" or "Nein") in ComboBox3,
                ' and for a factor in an editable ComboBox2 with no preset entries.
                Case "SeriesPointGlaetten"

                    Dim PointMin As New CvO_AddFunctions
                    PointMin.Visible = True
                    PointMin.TopMost = True
                    PointMin.Text = "Funktion: Glaetten"
                    PointMin.CvO_SeriesKomplexFuntion_Typ = "SeriesPointGlaetten"
                    With PointMin.Label3
                        .Text = "Interpolieren:"
                        .Visible = True
                    End With
                    With PointMin.ComboBox3
                        .Visible = True
                        .Items.Add("Ja")
                        .Items.Add("Nein")
                    End With
                    With PointMin.Label4
                        .Text = "Faktor:"
                        .Visible = True
                    End With
                    With PointMin.ComboBox2
                        .Visible = True
                        .Enabled = True
                    End With


                ' Run step for smoothing: each matched series gets a Smoothing line titled
                ' "Glaetten: " plus the source title.
                Case "SeriesPointGlaettenRun"

                    'Hole die Form CvO_AddFunktion
                    Dim MeineForm As CvO_AddFunctions = TryCast(System.Windows.Forms.Form.ActiveForm, CvO_AddFunctions)

                    BoxCount = MeineForm.ChartListBox1.Items.Count
                    ComboBoxZähler1 = MeineForm.ChartListBox1.SelectedIndex


                    SeriesCount = CP.TChart1.Series.Count - 1

                    For i = 0 To MeineForm.CheckedListBox1.CheckedItems.Count - 1

                        For SeriesCount = 0 To CP.TChart1.Series.Count - 1
                            If CP.TChart1.Series.Item(SeriesCount).Title.ToString = MeineForm.CheckedListBox1.CheckedItems.Item(i).ToString Then
                                ComboBoxZähler1 = SeriesCount

                                With New Styles.Line(CP.TChart1.Chart)
                                    Dim Function31 As New Functions.Smoothing

                                    ' Only the exact German words are checked, since the dialog
                                    ' offers only those. Any other text leaves Interpolate at its
                                    ' default.
                                    If MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "Ja" Then
                                        Function31.Interpolate = True
                                    ElseIf MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "Nein" Then
                                        Function31.Interpolate = False
                                    End If

                                    ' Unlike the downsample case, the factor is assigned without
                                    ' an IsNumeric check. If the value can't be converted to a
                                    ' number, the exception goes to the Catch and the dialog stays
                                    ' open.
                                    Function31.Factor = MeineForm.CvO_SeriesKomplexFuntion_RunValue2
                                    .Function = Function31
                                    .DataSource = CP.TChart1.Series.Item(ComboBoxZähler1)
                                    .Title = "Glaetten: " & CP.TChart1.Series.Item(ComboBoxZähler1).Title
                                    .Active = True
                                End With
                            End If
                        Next


                    Next

                    'Schließt das Fenster
                    MeineForm.Close()


                ' The histogram dialog asks only whether null values are included, with "Ja" or
                ' "Nein" in ComboBox3.
                Case "SeriesPointHistogramm"

                    Dim PointMin As New CvO_AddFunctions
                    PointMin.Visible = True
                    PointMin.TopMost = True
                    PointMin.Text = "Funktion: Histogramm"
                    PointMin.CvO_SeriesKomplexFuntion_Typ = "SeriesPointHistogramm"
                    With PointMin.Label3
                        .Text = "Nullwerte einschließen:"
                        .Visible = True
                    End With
                    With PointMin.ComboBox3
                        .Visible = True
                        .Items.Add("Ja")
                        .Items.Add("Nein")
                    End With


                ' Run step for histograms: each matched series gets a HistogramFunction line
                ' titled "Histogramm: " plus the source title.
                Case "SeriesPointHistogrammRun"

                    'Hole die Form CvO_AddFunktion
                    Dim MeineForm As CvO_AddFunctions = TryCast(System.Windows.Forms.Form.ActiveForm, CvO_AddFunctions)

                    BoxCount = MeineForm.ChartListBox1.Items.Count
                    ComboBoxZähler1 = MeineForm.ChartListBox1.SelectedIndex

                    SeriesCount = CP.TChart1.Series.Count - 1

                    For i = 0 To MeineForm.CheckedListBox1.CheckedItems.Count - 1

                        For SeriesCount = 0 To CP.TChart1.Series.Count - 1
                            If CP.TChart1.Series.Item(SeriesCount).Title.ToString = MeineForm.CheckedListBox1.CheckedItems.Item(i).ToString Then
                                ComboBoxZähler1 = SeriesCount

                                With New Styles.Line(CP.TChart1.Chart)
                                    Dim Function31 As New Functions.HistogramFunction

                                    ' "Ja" includes null points in the histogram and "Nein" leaves
                                    ' them out. Other text keeps the default of IncludeNulls.
                                    If MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "Ja" Then
                                        Function31.IncludeNulls = True
                                    ElseIf MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "Nein" Then
                                        Function31.IncludeNulls = False
                                    End If

                                    .Function = Function31
                                    .DataSource = CP.TChart1.Series.Item(ComboBoxZähler1)
                                    .Title = "Histogramm: " & CP.TChart1.Series.Item(ComboBoxZähler1).Title
                                    .Active = True
                                End With
                            End If
                        Next


                    Next

                    'Schließt das Fenster
                    MeineForm.Close()


                ' The regression dialog offers three model formulas as ComboBox3 entries. The run
                ' case compares RunValue1 against these exact strings.
                Case "SeriesPointRegression"

                    Dim PointMin As New CvO_AddFunctions
                    PointMin.Visible = True
                    PointMin.TopMost = True
                    PointMin.Text = "Funktion: Lineare Regression"
                    PointMin.CvO_SeriesKomplexFuntion_Typ = "SeriesPointRegression"
                    With PointMin.Label3
                        .Text = "Modell:"
                        .Visible = True
                    End With
                    With PointMin.ComboBox3
                        .Visible = True
                        .Items.Add("y(x)=a*Exp[b*x]")
                        .Items.Add("y(x)=a*x^b")
                        .Items.Add("y(x)=a+b*Ln[x]")
                    End With

                ' Run step for regression: each matched series gets a Regression line. For the
                ' exponential model, the fitted curve values are also computed by hand.
                Case "SeriesPointRegressionRun"

                    'Hole die Form CvO_AddFunktion
                    Dim MeineForm As CvO_AddFunctions = TryCast(System.Windows.Forms.Form.ActiveForm, CvO_AddFunctions)

                    BoxCount = MeineForm.ChartListBox1.Items.Count
                    ComboBoxZähler1 = MeineForm.ChartListBox1.SelectedIndex

                    SeriesCount = CP.TChart1.Series.Count - 1

                    For i = 0 To MeineForm.CheckedListBox1.CheckedItems.Count - 1

                        For BoxCount = 0 To CP.TChart1.Series.Count - 1
                            If CP.TChart1.Series.Item(BoxCount).Title.ToString = MeineForm.CheckedListBox1.CheckedItems.Item(i).ToString Then
                                ComboBoxZähler1 = BoxCount

                                With New Styles.Line(CP.TChart1.Chart)
                                    Dim Function31 As New Functions.Regression

                                    ' In VB the array bound is the highest index, so each array
                                    ' has Count + 1 elements. The loops below fill indices 0 to
                                    ' Count - 1.
                                    Dim ChartDaten1(CP.TChart1.Series.Item(ComboBoxZähler1).Count) As Double
                                    Dim ChartDaten2(CP.TChart1.Series.Item(ComboBoxZähler1).Count) As Double
                                    Dim ChartDaten3(CP.TChart1.Series.Item(ComboBoxZähler1).Count) As Double
                                    ' ChartDaten4 has no size here. It gets its coefficients from
                                    ' the LinearRegression call, and the line right after that
                                    ' call indexes it.
                                    Dim ChartDaten4() As Double
                                    Dim ChartDaten5(CP.TChart1.Series.Item(ComboBoxZähler1).Count) As Double

                                    ' The model y = a·e^(bx) becomes linear after taking
                                    ' logarithms: ln y = ln a + b·x. So the straight line fit
                                    ' below runs on x against ln y.
                                    If MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "y(x)=a*Exp[b*x]" Then

                                        For innen = 0 To CP.TChart1.Series.Item(ComboBoxZähler1).Count - 1
                                            ChartDaten2(innen) = CP.TChart1.Series.Item(ComboBoxZähler1).notMandatory(innen)
                                            ' ChartDaten1 holds ln of each mandatory value.
                                            ' Math.Log returns -Infinity for 0 and NaN for
                                            ' negative values, and these go into the fit
                                            ' unchanged.
                                            ChartDaten1(innen) = Math.Log((CP.TChart1.Series.Item(ComboBoxZähler1).mandatory(innen)))
                                            ' ChartDaten3 holds the square of each mandatory value
                                            ' and is passed as the fourth argument to
                                            ' LinearRegression.
                                            ChartDaten3(innen) = (CP.TChart1.Series.Item(ComboBoxZähler1).mandatory(innen) * CP.TChart1.Series.Item(ComboBoxZähler1).mandatory(innen))
                                        Next
                                        ' The x values, the logged y values and the squares go to
                                        ' TeeChart's LinearRegression together with the point
                                        ' count. The call fills ChartDaten4 with the coefficients.
                                        Steema.TeeChart.Functions.Regression.LinearRegression(CP.TChart1.Series.Item(ComboBoxZähler1).Count, ChartDaten2, ChartDaten1, ChartDaten3, ChartDaten4)
                                        ' Coefficient 0 is the intercept ln a, so exponentiating
                                        ' it gives a. For example, an intercept of 0.693 gives a ≈
                                        ' 2.
                                        ChartDaten4(0) = Math.Exp(ChartDaten4(0))

                                        ' Each fitted value is a·e^(b·x). With a = 2 and slope b =
                                        ' 0.5, the point at x = 2 gives 2·e^1 ≈ 5.44.
                                        For innen = 0 To CP.TChart1.Series.Item(ComboBoxZähler1).Count - 1
                                            ChartDaten5(innen) = ChartDaten4(0) * (Math.Exp(ChartDaten4(1) * ChartDaten2(innen)))
                                        Next

                                    ElseIf MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "y(x)=a*x^b" Then

                                    ElseIf MeineForm.CvO_SeriesKomplexFuntion_RunValue1 = "y(x)=a+b*Ln[x]" Then

                                    End If

                                    ' The line still gets TeeChart's Regression function with the
                                    ' matched series as its source, so the chart draws that
                                    ' function's own result.
                                    .Function = Function31
                                    .DataSource = CP.TChart1.Series.Item(ComboBoxZähler1)
                                    .Title = "Lin. Regression: " & CP.TChart1.Series.Item(ComboBoxZähler1).Title
                                    .Active = True
                                End With
                            End If
                        Next


                    Next

                    'Schließt das Fenster
                    MeineForm.Close()

                    ' This is the only case that refreshes the workplace pane, and it does so
                    ' after the dialog has closed.
                    PW.Refresh()


            End Select


            ' A normal end of any case leaves through here, which skips the Catch block.
            Exit Function
        Catch ex As System.Exception
            ' The exception is handed to CvO_ErrorLog and not rethrown, so callers see no
            ' exception from this method.
            CvO_ErrorLog(ex)
        End Try


    End Function


End Module
