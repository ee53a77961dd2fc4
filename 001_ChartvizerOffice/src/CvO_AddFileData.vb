Imports System.Globalization
Imports System.IO

''' <summary>
''' Data from a text file: the callers put the chosen file's name into TextBox2; a .txt/.csv file
''' is read into a table "SeriesData" and shown, and "Übernehmen" hands it to ChartPane.DataSet1
''' and opens the series dialog. A licence key file (.key) goes to the licence form instead.
''' </summary>
Public Class CvO_AddFileData

    Private Tabelle As DataTable

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Try
            If Not File.Exists(TextBox2.Text) Then Exit Sub
            If Path.GetExtension(TextBox2.Text).ToLower = ".key" Then
                Dim Lizenz As New CvO_LizensCheck
                Lizenz.TextBox2.Text = File.ReadAllText(TextBox2.Text).Trim
                Lizenz.Show()
                Exit Sub
            End If
            ' Separator from the first line: tab, semicolon, comma, else blank
            Dim Erste As String = File.ReadLines(TextBox2.Text).FirstOrDefault & ""
            ComboBox1.SelectedIndex = If(Erste.Contains(vbTab), 0, If(Erste.Contains(";"), 1, If(Erste.Contains(","), 2, 3)))
            Show()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            Dim Trenner As Char = (vbTab & ";, ")(ComboBox1.SelectedIndex)
            Dim Zeilen = File.ReadAllLines(TextBox2.Text).Where(Function(z) z.Trim <> "").Select(Function(z) z.Split(Trenner)).ToList
            ' Columns "0", "1", ... of type Object, as CvO_GenerateDataSet builds them from a range
            Tabelle = New DataTable("SeriesData")
            For i = 0 To If(Zeilen.Count = 0, 0, Zeilen.Max(Function(f) f.Length)) - 1
                Tabelle.Columns.Add(CStr(i), GetType(Object))
            Next
            For Each Felder In Zeilen
                Tabelle.Rows.Add(Enumerable.Range(0, Tabelle.Columns.Count).Select(Function(i) CvO_FileValue(If(i < Felder.Length, Felder(i), ""))).ToArray)
            Next
            DataGridView1.DataSource = Tabelle
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    ' A number (the culture's notation, the invariant one or with a decimal comma), a date, a
    ' text; empty cells are 0 as in the import from Excel.
    Private Function CvO_FileValue(ByVal Text As String) As Object
        Dim Zahl As Double
        Dim Datum As Date
        Text = Text.Trim.Trim(""""c)
        If Text = "" Then Return 0
        For Each Schreibweise As String In {Text, Text.Replace(",", ".")}
            If Double.TryParse(Schreibweise, NumberStyles.Float, CultureInfo.CurrentCulture, Zahl) OrElse Double.TryParse(Schreibweise, NumberStyles.Float, CultureInfo.InvariantCulture, Zahl) Then Return Zahl
        Next
        If Date.TryParse(Text, Datum) Then Return Datum
        Return Text
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If Tabelle Is Nothing OrElse Tabelle.Rows.Count = 0 Then
                CvO_ShowInfoBoxen("NoData")
                Exit Sub
            End If
            Dim CP As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            DataGridView1.DataSource = Nothing
            CP.DataSet1.Tables.Clear()
            CP.DataSet1.Tables.Add(Tabelle)
            ' The series' source is the file; there is no sheet range to mark or re-read
            CP.ImportPathString = TextBox2.Text
            CP.ImportRangeString = ""
            Close()
            CvO_AddSeriesDialog()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Close()
    End Sub

End Class
