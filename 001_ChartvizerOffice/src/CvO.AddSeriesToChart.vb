Imports Steema.TeeChart

Partial Module CvO

    ' Last result that CvO_Workbench_ShowFunctions("Functions", ...) listed in the workbench.
    Public FktTypPublic As String
    Public NamePublic As String
    Public ValuePublic As Double

    ' Decimal places of the digitizer's X and Y values, one digit each (form Digitizer).
    Public Property CvO_DigiDecimals As String = "22"

    ''' <summary>
    ''' Values a series type takes besides X and Y, read from the boxes 4 to 7 of CvO_AddSeries.
    ''' </summary>
    Public Function CvO_AddSeriesValueCount(ByVal SeriesTyp As String) As Integer
        Select Case SeriesTyp
            Case "Bubble", "Surface", "Gantt", "Error", "ErrorBar", "HighLow", "Ternary", "Bar3D", "Points3D", "IsoSurface", "TriSurface", "ColorGrid", "Waterfall", "Contour", "Tower"
                Return 1
            Case "Arrow"
                Return 2
            Case "Candle"
                Return 3
            Case "Vector3D"
                Return 4
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' Creates one series of SeriesTyp from the imported data (ChartPane.DataSet1, table
    ''' "SeriesData") in the chart pane and in the preview of the open CvO_AddSeries. Numbers are
    ''' the data's columns, or its rows when Horizontal (series along rows); -1 = auto: no
    ''' captions, X = point number. A text in the value line's first cell is the series' title.
    ''' Cells that are no number are collected with CvO_CollectAddErrorCells and offered to be
    ''' marked (CvO_ShowInfoBoxen "ValueFaile").
    ''' </summary>
    Public Function CvO_AddSeriesToChart(ByVal Horizontal As Boolean, ByVal SeriesTyp As String, ByVal CaptionNr As Double, ByVal HasDateTime As Boolean, ByVal XNr As Double, ByVal YNr As Double, ByVal Wert4 As Double, ByVal Wert5 As Double, ByVal Wert6 As Double, ByVal Wert7 As Double) As Boolean
        Try
            Dim CPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim Tabelle As DataTable = CPane.DataSet1.Tables(0)
            Dim Typ As Type = GetType(Styles.Series).Assembly.GetType("Steema.TeeChart.Styles." & If(SeriesTyp = "Linie", "Line", SeriesTyp))
            If Typ Is Nothing OrElse YNr < 0 Then
                MessageBox.Show("Bitte wählen Sie einen Graphentyp und die Y-Werte aus!", "Chartvizer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            ' Lines holding the values in the order of Add: Y, then the further values of the type
            Dim Linien As New List(Of Integer) From {CInt(YNr)}
            Linien.AddRange(New Integer() {CInt(Wert4), CInt(Wert5), CInt(Wert6), CInt(Wert7)}.Take(CvO_AddSeriesValueCount(SeriesTyp)))
            Dim Anzahl As Integer = If(Horizontal, Tabelle.Columns.Count, Tabelle.Rows.Count)
            Dim Zelle = Function(Linie As Integer, Punkt As Integer) If(Horizontal, Tabelle.Rows(Linie)(Punkt), Tabelle.Rows(Punkt)(Linie))
            Dim Zahl As Double
            Dim Start As Integer = If(Anzahl > 1 AndAlso Not CvO_AddSeriesNumber(Zelle(Linien(0), 0), False, Zahl), 1, 0)
            Dim Titel As String = If(Start = 1, Zelle(Linien(0), 0).ToString, SeriesTyp & " " & CStr(CPane.TChart1.Series.Count + 1))

            ' Points: X, the values, the caption; unreadable cells count as 0 so rows stay in step
            CvO_DeleteAddErrorCellsData()
            Dim Fehler As Integer = 0
            Dim Punkte As New List(Of Object())
            For i = Start To Anzahl - 1
                Dim Punkt As New List(Of Object)
                Dim x As Double = i - Start
                If XNr >= 0 AndAlso Not CvO_AddSeriesNumber(Zelle(CInt(XNr), i), HasDateTime, x) Then
                    If Horizontal Then CvO_CollectAddErrorCells(i, XNr) Else CvO_CollectAddErrorCells(XNr, i)
                    Fehler += 1
                End If
                Punkt.Add(x)
                For Each Linie In Linien
                    If Not CvO_AddSeriesNumber(Zelle(Linie, i), False, Zahl) Then
                        Zahl = 0
                        If Horizontal Then CvO_CollectAddErrorCells(i, Linie) Else CvO_CollectAddErrorCells(Linie, i)
                        Fehler += 1
                    End If
                    Punkt.Add(Zahl)
                Next
                Dim Beschriftung As Object = If(CaptionNr >= 0, Zelle(CInt(CaptionNr), i), "")
                Punkt.Add(If(TypeOf Beschriftung Is Date, CDate(Beschriftung).ToShortDateString, CStr(If(IsDBNull(Beschriftung), "", Beschriftung))))
                Punkte.Add(Punkt.ToArray)
            Next

            Dim Quelle As String = CvO_AddSeriesSource(CPane, Tabelle, Horizontal, SeriesTyp, Start, CaptionNr, XNr, YNr)
            Dim Dialog As CvO_AddSeries = Application.OpenForms.OfType(Of CvO_AddSeries)().FirstOrDefault()
            For Each Diagramm As TChart In If(Dialog Is Nothing, New TChart() {CPane.TChart1}, New TChart() {CPane.TChart1, Dialog.TChart1})
                Dim Reihe As Styles.Series = New Styles.Line(Diagramm.Chart)
                If Typ IsNot GetType(Styles.Line) Then Styles.Series.ChangeType(Reihe, Typ)
                Reihe.Title = Titel
                Reihe.Tag = Quelle
                If HasDateTime AndAlso XNr >= 0 Then Reihe.XValues.DateTime = True
                For Each Punkt In Punkte
                    CallByName(Reihe, "Add", CallType.Method, CvO_AddSeriesArguments(SeriesTyp, Punkt))
                Next
                Diagramm.Refresh()
            Next

            If Fehler > 0 Then CvO_ShowInfoBoxen("ValueFaile")
            Return True

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function

    ' The arguments of the type's Add: (x, y, caption); Bubble and the 3D grids (x, y, z,
    ' caption, color); Gantt (start, end, y, caption); the other types their values only:
    ' ErrorBar/Error/HighLow/Bar3D (x, y, v), Arrow (x0, y0, x1, y1), Candle (date, open, high,
    ' low, close), Vector3D (x0, y0, z0, x1, y1, z1).
    Private Function CvO_AddSeriesArguments(ByVal SeriesTyp As String, ByVal Punkt() As Object) As Object()
        Select Case SeriesTyp
            Case "Bubble", "Surface", "Points3D", "IsoSurface", "TriSurface", "ColorGrid", "Waterfall", "Contour", "Tower"
                Return Punkt.Concat(New Object() {Color.Empty}).ToArray
            Case "Gantt"
                Return Punkt
        End Select
        Return If(CvO_AddSeriesValueCount(SeriesTyp) = 0, Punkt, Punkt.Take(Punkt.Length - 1).ToArray)
    End Function

    ' A number, a date (as OLE date) or, with AsDate, a text that reads as a date.
    Private Function CvO_AddSeriesNumber(ByVal Wert As Object, ByVal AsDate As Boolean, ByRef Zahl As Double) As Boolean
        Dim Datum As Date
        If TypeOf Wert Is Date Then
            Zahl = CDate(Wert).ToOADate
        ElseIf TypeOf Wert Is String AndAlso AsDate AndAlso Date.TryParse(CStr(Wert), Datum) Then
            Zahl = Datum.ToOADate
        ElseIf Wert IsNot Nothing AndAlso Not IsDBNull(Wert) AndAlso IsNumeric(Wert) Then
            Zahl = CDbl(Wert)
        Else
            Return False
        End If
        Return True
    End Function

    ' The series' data source as CvO_Check_SeriesSource and Cvo_StringExtract read it:
    ' "<workbook>\Sheet:<sheet>\Range:$A$2:$C$10;True;<type>;<caption>;<x>;<y>;" with the caption,
    ' X and Y columns as offsets from the range's first column. "True" only for series down a
    ' column with their own X cells, the layout CvO_SeriesDataSourceUpdate re-reads; data from a
    ' file keeps the file's name.
    Private Function CvO_AddSeriesSource(CPane As ChartPane, Tabelle As DataTable, Horizontal As Boolean, SeriesTyp As String, Start As Integer, CaptionNr As Double, XNr As Double, YNr As Double) As String
        Dim Pfad As String = CPane.ImportPathString & ""
        Dim Bereich As String = Replace(CPane.ImportRangeString & "", "$", "")
        If Bereich = "" OrElse Pfad.IndexOf("\Range:") < 0 Then Return Pfad
        Dim Erste As String = Split(Bereich, ":")(0)
        Dim Spalte As String = Erste.TrimEnd("0123456789".ToCharArray)
        Dim Zeile As Integer = CInt(Erste.Substring(Spalte.Length))
        Dim Letzte As String = CvO_StringDeliverAlphabet(Spalte, CStr(Tabelle.Columns.Count - 1))
        Dim Von As Integer = If(Horizontal, Zeile + CInt(YNr), Zeile + Start)
        Dim Bis As Integer = If(Horizontal, Von, Zeile + Tabelle.Rows.Count - 1)
        Return Pfad.Substring(0, Pfad.IndexOf("\Range:")) & "\Range:$" & Spalte & "$" & Von & ":$" & Letzte & "$" & Bis & ";" &
            CStr(Not Horizontal AndAlso XNr >= 0) & ";" & SeriesTyp & ";" & CStr(If(CaptionNr >= 0, CaptionNr, XNr)) & ";" & CStr(XNr) & ";" & CStr(YNr) & ";"
    End Function

End Module
