' Supplies fixed key strings and a numeric-text check, and keeps track of worksheet cells flagged
' as error cells. CvO_CollectAddErrorCells appends column and row offsets to a SeriesErrorData
' table in the chart pane's DataSet2, creating the table on first use. CvO_ShowAddErrorCells later
' turns each stored offset pair into an address relative to the first cell of the pane's import
' range, then colours that cell and adds a note to it. CvO_DeleteAddErrorCellsData drops the table
' so the next collection starts empty. Every routine catches its exceptions and passes them to
' CvO_ErrorLog.
Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports System.Math
Imports Telerik.WinControls.UI
Imports ChartvizerOfficeCore
Imports System.Net.Mail
Imports Excel = Microsoft.Office.Interop.Excel
Imports ChartvizerOffice.Ribbon1

Partial Module CvO


    ''' <summary>
    ''' Returns a constant string; the Try only routes any unexpected exception to the error log.
    ''' </summary>
    Public Function GetLicKey() As String
        Try

            GetLicKey = "<LICENSE-KEY>"

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function


    Public Function CvO_TryToPars(Value As String) As Boolean
        Try
            Dim aDbl As Double
            ' The result stays at its default False unless the text parses as a Double under the
            ' current culture.
            If Double.TryParse(Value, aDbl) = True Then
                CvO_TryToPars = True
            End If
        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function GetVerifyKey() As String
        Try


            GetVerifyKey = "<VERIFY-KEY>"

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function


    ''' <summary>
    ''' Each call adds one row holding the offset pair, so calling twice with the same values stores
    ''' a duplicate and marks that cell twice later.
    ''' </summary>
    Public Function CvO_CollectAddErrorCells(ErrorColumn As Double, ErrorRow As Double) As Boolean
        Try
            Dim CPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            Dim DataSet1 As DataSet = CPane.DataSet1
            Dim aRowIndex As Integer
            Dim aRow As DataRow


            ' An empty DataSet2 means nothing has been collected yet, so the table and its two
            ' untyped columns are built first. Untyped columns hold text, which is why the reader
            ' converts the values back with CDbl.
            If CPane.DataSet2.Tables.Count = 0 Then
                CPane.DataSet2.Tables.Add("SeriesErrorData")
                CPane.DataSet2.Tables("SeriesErrorData").Columns.Add("ErrorColumn")
                CPane.DataSet2.Tables("SeriesErrorData").Columns.Add("ErrorRow")
                aRow = CPane.DataSet2.Tables("SeriesErrorData").NewRow
                CPane.DataSet2.Tables("SeriesErrorData").Rows.Add(aRow)
                aRowIndex = CPane.DataSet2.Tables("SeriesErrorData").Rows.Count - 1
                CPane.DataSet2.Tables("SeriesErrorData").Rows(aRowIndex).Item(0) = ErrorColumn
                CPane.DataSet2.Tables("SeriesErrorData").Rows(aRowIndex).Item(1) = ErrorRow
            Else
                ' Once the table exists, the row is appended exactly as in the first-use branch.
                aRow = CPane.DataSet2.Tables("SeriesErrorData").NewRow
                CPane.DataSet2.Tables("SeriesErrorData").Rows.Add(aRow)
                aRowIndex = CPane.DataSet2.Tables("SeriesErrorData").Rows.Count - 1
                CPane.DataSet2.Tables("SeriesErrorData").Rows(aRowIndex).Item(0) = ErrorColumn
                CPane.DataSet2.Tables("SeriesErrorData").Rows(aRowIndex).Item(1) = ErrorRow
            End If

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function CvO_DeleteAddErrorCellsData() As Boolean
        Try
            Dim CPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            Dim DataSet1 As DataSet = CPane.DataSet1

            ' The table is removed only when it is the single table in DataSet2, which makes the
            ' next collect call rebuild it.
            If CPane.DataSet2.Tables.Count = 1 Then
                CPane.DataSet2.Tables.Remove("SeriesErrorData")
            End If

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function CvO_ShowAddErrorCells() As Boolean
        Try

            Dim CPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            Dim DataSet1 As DataSet = CPane.DataSet1
            Dim aCurrentColumnLetter As String
            Dim aCurrentRowNumber As String
            Dim aCurrentFieldName As String


            ' Closes the currently active Windows form before the sheet is edited.
            System.Windows.Forms.Form.ActiveForm.Dispose()

            ' With no import range recorded, no cell is marked.
            If CPane.ImportRangeString = "" Then

            Else

                Dim aRangeString = CPane.ImportRangeString.ToString
                Dim aRangeStringLength As Double = aRangeString.Length
                Dim aFoundDollar As Double = aRangeString.IndexOf("$")
                Dim aPositionofDoublepoint As Double = aRangeString.IndexOf(":")
                Dim aLastFoundDollar As Double = aRangeString.LastIndexOf("$")
                ' For "$B$3:$D$10" the colon sits at 4, so this length is 3 and the substring
                ' taken from index 1 is "B$3", the first corner without its leading dollar.
                Dim aOldPartOneLength As Double = aPositionofDoublepoint - 1
                Dim aNewPartTwoLength As Double = aPositionofDoublepoint + 2


                'Bereiche in einem String bestimmen

                Dim aRangeStringPartOne As String = aRangeString.Substring(1, CInt(aOldPartOneLength))

                Dim aFoundDollar2 As Double = aRangeStringPartOne.IndexOf("$")
                Dim aRangeStringPartOneLength As Double = aRangeStringPartOne.Length
                ' Text before the remaining dollar is the column, "B" in the example, and the
                ' digits after the last dollar give row 3.
                Dim aColumnLetter As String = Trim(aRangeStringPartOne.Substring(0, CInt(aFoundDollar2)))
                Dim aDoublePosition As Double = aRangeStringPartOne.LastIndexOf("$") + 1
                Dim aDouLetterLength As Double = aRangeStringPartOne.Length - aDoublePosition
                Dim aRowNumber As Double = CDbl(Trim(aRangeStringPartOne.Substring(CInt(aDoublePosition), CInt(aDouLetterLength))))


                'Alle Zellen hinzufügen
                For i As Double = 0 To CPane.DataSet2.Tables("SeriesErrorData").Rows.Count - 1 ' Zeile durchlaufen
                    Dim aErrorColumn As Double = CDbl(CPane.DataSet2.Tables("SeriesErrorData").Rows(CInt(i)).Item(0))
                    Dim aErrorRow As Double = CDbl(CPane.DataSet2.Tables("SeriesErrorData").Rows(CInt(i)).Item(1))

                    ' The stored column offset is passed to CvO_StringDeliverAlphabet together
                    ' with the start column, and its result becomes the column part of the
                    ' address.
                    aCurrentColumnLetter = CvO_StringDeliverAlphabet(aColumnLetter, CStr(aErrorColumn))
                    ' Rows are offset from the range's first row, so a stored row of 2 with start
                    ' row 3 gives row 5.
                    aCurrentRowNumber = CStr(aRowNumber + aErrorRow)
                    aCurrentFieldName = aCurrentColumnLetter & aCurrentRowNumber

                    Dim aRng As Excel.Range


                    ' The address is resolved on whichever sheet is active at this point.
                    aRng = CType(ExcelApp.ActiveSheet, Excel.Worksheet).Range(aCurrentFieldName)
                    aRng.Select()
                    aRng.Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.GreenYellow)
                    ' AddComment fails on a cell that already has a comment, so such a cell keeps
                    ' its existing comment.
                    If aRng.Comment Is Nothing Then
                        aRng.AddComment("Fehlerhaftes Datenformat - Chartvizer Office")
                    End If
                Next
            End If

        Catch ex As Exception
            Call CvO_ErrorLog(ex)
        End Try
    End Function


End Module
