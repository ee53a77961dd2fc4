' Module-level helpers for an Excel add-in. They reach the chart task pane (a TeeChart control)
' and the workbench pane through AddinModule.CurrentInstance to toggle legend and axis-title
' visibility, fill the workbench outline bar for the digitizer, collection and function-result
' modes, and turn a stored series-source string into Excel range addresses. Other members write
' license and error text files, zip a file, and read or update counter slot 1, which decides
' whether the start wizard opens. Shared state is held in module-level fields: the SeriesSource_*
' values written during extraction, CvO_ToolMode, and FktTypPublic/NamePublic/ValuePublic. Every
' method with a body catches its exceptions, and apart from a few ArgumentOutOfRange cases it
' passes them to CvO_ErrorLog.
Imports System.Drawing
Imports System.Windows.Forms
Imports ADODB
Imports Steema.TeeChart
Imports Steema.TeeChart.Drawing
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System


Imports System.IO
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Text.Encoding
Imports System.Xml.XPath


Partial Friend Module CvO




    ''' <summary>
    ''' Delegates saving to the chart pane with the "CvO_File" key. If the task pane is not a
    ''' ChartPane, TryCast yields Nothing, and the resulting NullReferenceException goes to
    ''' CvO_ErrorLog.
    ''' </summary>
    Public Function CvO_SaveFile()
        Try
            TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane).CvO_SaveFile("CvO_File")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Function


    ''' <summary>
    ''' Delegates opening to the chart pane with the "CvO_File" key and an empty second argument. A
    ''' pane of another type fails the same way as in CvO_SaveFile and is logged.
    ''' </summary>
    Public Function OpenCVO() As Boolean
        Try
            TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane).CvO_OpenFile("CvO_File", "")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Function

    ''' <summary>
    ''' Forwards the object to CvO_Show_PropertysDetailAxen and logs any failure.
    ''' </summary>
    Private Sub mnudetails(ByVal obj As Object)
        Try
            CvO_Show_PropertysDetailAxen(obj)
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Treats the workbench list index as the chart series index, so the list and TChart1.Series
    ''' must stay in the same order. With no selection the index is -1, Series(-1) throws, and the
    ''' exception is logged.
    ''' </summary>
    Public Function CvO_ShowSeriesInLegend() As Boolean
        Try
            Dim WorkbenchPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            Dim ChartPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim ComboIndex As Integer = WorkbenchPane.ChartListBox1.SelectedIndex
            If ChartPane.TChart1.Series(ComboIndex).ShowInLegend = True Then
                ChartPane.TChart1.Series(ComboIndex).ShowInLegend = False
            Else
                ChartPane.TChart1.Series(ComboIndex).ShowInLegend = True
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function


    ''' <summary>
    ''' Copies the title of the series selected in the workbench list into ribbon edit box 4. The -1
    ''' guard skips the copy when nothing is selected.
    ''' </summary>
    Public Function CvO_ShowSeriesSelected(Series As Object, Title As String) As Boolean
        Try
            Dim ComboBoxen As AddinExpress.MSO.ADXRibbonEditBox = AddinModule.CurrentInstance.AdxRibbonEditBox4.AsRibbonEditBox
            Dim WorkbenchPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            Dim ChartPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            If Not WorkbenchPane.ChartListBox1.SelectedIndex = -1 Then
                ComboBoxen.Text = ChartPane.TChart1.Series(WorkbenchPane.ChartListBox1.SelectedIndex).Title
            End If
        Catch ex As Exception
            ' The check runs on ex.ToString, so an ArgumentOutOfRangeException shows the
            ' "NoSeriesSelected" box, for example when the list holds more entries than the chart
            ' has series. Any other exception is logged.
            If ex.ToString.Contains("System.ArgumentOutOfRangeException") Then
                CvO_ShowInfoBoxen("NoSeriesSelected")
            Else
                CvO_ErrorLog(ex)
            End If
        End Try
    End Function

    Public Function CvO_ShowWorkspace() As Boolean
        Try
            '/// Workspace wird angezeigt
            Dim WorkbenchPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            ' Acts only when RegionState is 3: it switches the state to 1 and shows the
            ' "ChangeSeriesTyp" info. Any other state is left unchanged.
            If WorkbenchPane.RegionState = 3 Then
                WorkbenchPane.RegionState = 1
                CvO_ShowInfoBoxen("ChangeSeriesTyp")
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function


    ''' <summary>
    ''' True resets counter slot 1. False raises the slot only while it reads below 1, so repeated
    ''' False calls stop at 1.
    ''' </summary>
    Public Function CvO_StartWizardOpenModus(Modus As Boolean) As Boolean
        Try
            If Modus = True Then
                sevLock_ResetUserCounter(1)
            Else
                If sevLock_GetUserCounter(1) < 1 Then
                    sevLock_IncUserCounter(1)
                End If
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function


    ''' <summary>
    ''' Returns False exactly when slot 1 reads 1 and True for any other value. Its result is the
    ''' inverse of the condition CvO_StartWizardOpenModus_Set tests.
    ''' </summary>
    Public Function CvO_StartWizardOpenModus_Get() As Boolean
        Try
            If sevLock_GetUserCounter(1) = 1 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception

            CvO_ErrorLog(ex)
        End Try
    End Function
    ''' <summary>
    ''' Opens the start wizard only when slot 1 reads 1. Each call creates a new form instance.
    ''' Example: from 0, CvO_StartWizardOpenModus(False) raises the slot to 1, after which this
    ''' method shows the wizard and the _Get method returns False.
    ''' </summary>
    Public Function CvO_StartWizardOpenModus_Set() As Boolean
        Try
            If sevLock_GetUserCounter(1) = 1 Then
                Dim CvO_Start As New CvO_StartWizard
                CvO_Start.Visible = True
                CvO_Start.BringToFront()
            End If
        Catch ex As Exception

            CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function CvO_StopAddin() As Boolean
        Try
            ' COMAddIns is a COM collection indexed from 1, so the loop runs 1 to Count. Every
            ' entry whose Description equals the literal is disconnected, not just the first.
            For i As Integer = 1 To ExcelApp.COMAddIns.Count
                Dim ax As Microsoft.Office.Core.COMAddIn = ExcelApp.COMAddIns.Item(i)
                If ax.Description = "Chartvizer" Then
                    Dim ax2 As Microsoft.Office.Core.COMAddIn = ExcelApp.COMAddIns.Item(i)
                    ax2.Connect = False
                End If
            Next
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function


    ''' <summary>
    ''' Reads Buchstabe as a base-26 column name (A=1 … Z=26), adds Counter, and returns the
    ''' resulting column letters. Example: "B" with "2" gives 2+2=4, which is "D".
    ''' </summary>
    Public Function CvO_StringDeliverAlphabet(Buchstabe As String, Counter As String) As String
        Try
            Dim Value As Integer = 0
            For Each Zeichen As Char In Buchstabe
                ' IndexOf gives -1 for a character outside uppercase A–Z, so that character adds 0
                ' for its place.
                Value = Value * 26 + "ABCDEFGHIJKLMNOPQRSTUVWXYZ".IndexOf(Zeichen) + 1
            Next
            ' Counter goes through CDbl, so a non-numeric text throws. The exception is logged and
            ' the function returns Nothing.
            Value = Value + CDbl(Counter)
            ' Up to Z one character is returned; past Z the column gets further letters.
            If Value <= 26 Then Return Chr(64 + Value)
            Dim Spalte As String = ""
            ' Subtracting 1 before each Mod makes the digits run 1–26 with no zero. Example: 27
            ' becomes 26 → "A", then 1; 1 becomes 0 → "A", then 0; result "AA".
            While Value > 0
                Value -= 1
                Spalte = Chr(65 + (Value Mod 26)) & Spalte
                Value \= 26
            End While
            Return Spalte
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function

    ''' <summary>
    ''' Expects text with "\Range:&lt;address&gt;;" followed by fields where the first is "True".
    ''' From the address column and the numeric offsets in the later fields it builds a three-area
    ''' range. The SeriesSource_* fields are written one by one, so a failure partway leaves the
    ''' earlier ones already updated.
    ''' </summary>
    Public Function Cvo_StringExtract(StringText As String, ExtractTyp As Integer) As String
        Try
            ' Adds 7, the length of "\Range:", so StartIndex points at the first address
            ' character. EndIndex is the first semicolon in the whole text.
            Dim StartIndex As Integer = StringText.IndexOf("\Range:") + 7
            Dim EndIndex As Integer = StringText.IndexOf(";")

            Dim Trimmen As String = Trim(StringText.Substring(StartIndex, EndIndex - StartIndex))
            Dim TrimLength As Integer = Trimmen.Length

            ' Continues only when the four characters after that first semicolon are "True".
            ' Otherwise nothing is assigned and the caller receives Nothing.
            If StringText.Substring(EndIndex + 1, 4) = "True" Then


                ' Takes the series type from the field that follows the last "True;" in the text,
                ' not necessarily the first one.
                Dim SeriesReconfresh As String = StringText.Substring(StringText.LastIndexOf("True;"))

                Dim ZeileSpalte As String = SeriesReconfresh.Substring(SeriesReconfresh.IndexOf(";") + 1)
                Dim Serietyp As String = ZeileSpalte.Substring(0, ZeileSpalte.IndexOf(";"))
                SeriesSource_ZeileSpalte = True
                SeriesSource_SeriesTyp = Serietyp

                Dim RangeTrim As String
                ' Removes one leading "$", so "$B$1:$B$10" becomes "B$1:$B$10" and the next "$"
                ' marks the end of the column letters.
                If Trimmen.IndexOf("$") = 0 Then
                    RangeTrim = Trimmen.Substring(1, TrimLength - 1)
                Else
                    RangeTrim = Trimmen
                End If


                ' CutAlphabet keeps the column letters plus their trailing "$", for example "B$"
                ' or "AB$".
                Dim IndexEndAlphabet As Integer = RangeTrim.IndexOf("$") + 1
                Dim CutAlphabet As String = RangeTrim.Substring(0, IndexEndAlphabet)

                '/// Der Buchstabe extrahiert
                Dim DollarSign, RangeSplitChar, DollarSignBack As Integer
                Dim AchsenAlphabet As String
                ' "B$" has its "$" at 1, so Substring(0, 2-1) gives "B". "AB$" goes to the Else
                ' branch, where Substring(0, 2) gives "AB". Longer names also land there and keep
                ' all their letters.
                If CutAlphabet.IndexOf("$") = 1 Then '/// Der Buchstabe hat nur ein Zeichen
                    DollarSign = CutAlphabet.IndexOf("$")
                    RangeSplitChar = RangeTrim.IndexOf(":")
                    DollarSignBack = RangeTrim.LastIndexOf("$")

                    AchsenAlphabet = CutAlphabet.Substring(0, CutAlphabet.Length - DollarSign)

                Else '/// Der Buchstabe hat zwei Zeichen
                    DollarSign = CutAlphabet.IndexOf("$")
                    RangeSplitChar = RangeTrim.IndexOf(":")
                    DollarSignBack = RangeTrim.LastIndexOf("$")

                    AchsenAlphabet = CutAlphabet.Substring(0, DollarSign)

                End If

                '/// Hier wird die Achse gegriffen
                '// f(x)
                Dim SerieFunction As String = StringText.Substring(EndIndex)

                ' Walks the semicolon fields that follow the range. Rest1 starts at "True", Rest2
                ' at the next field, and Rest3 at the one after that.
                Dim SerieFunctionPos0 As Integer = SerieFunction.IndexOf(";") + 1
                Dim SerieFunctionRest1 As String = SerieFunction.Substring(SerieFunctionPos0)
                Dim SerieFunctionPos1 As Integer = SerieFunctionRest1.IndexOf(";") + 1
                Dim SerieFunctionRest2 As String = SerieFunctionRest1.Substring(SerieFunctionPos1)
                Dim SerieFunctionPos2 As Integer = SerieFunctionRest2.IndexOf(";") + 1
                Dim SerieFunctionRest3 As String = SerieFunctionRest2.Substring(SerieFunctionPos2)
                Dim SerieFunctionPos3 As Integer = SerieFunctionRest3.IndexOf(";") + 1

                ' The third field after the range is the offset for the caption column. Example:
                ' offset 0 on column "B" gives "B".
                Dim SourceSeriesAchse1 As String = SerieFunctionRest3.Substring(0, SerieFunctionPos3 - 1)
                Dim CaptionFeld As String = CvO_StringDeliverAlphabet(AchsenAlphabet, CInt(SourceSeriesAchse1))
                SeriesSource_CaptionFeld = CaptionFeld

                ' These are the numbers after the first and last "$". For "B$1:$B$10", DollarSign
                ' is 1, the colon is at 3 and the last "$" is at 7, giving "1" and "10".
                Dim Column0 As String = Trim(RangeTrim.Substring(DollarSign + 1, RangeSplitChar - DollarSign - 1))
                SeriesSource_Column0 = CInt(Column0)
                Dim ColumnN As String = Trim(RangeTrim.Substring(DollarSignBack + 1, (RangeTrim.Length - (DollarSignBack + 1))))
                SeriesSource_ColumnN = CInt(ColumnN)


                ' The fourth and fifth fields after the range are the offsets for the two value
                ' columns. Example: 1 and 2 on "B" give "C" and "D".
                Dim StringAuftrennen As String = SerieFunctionRest3.Substring(SerieFunctionPos3)
                Dim SerieFunctionPos4 As Integer = StringAuftrennen.IndexOf(";")
                Dim Spalte_1 As String = StringAuftrennen.Substring(0, SerieFunctionPos4)
                Dim ValueFeld1 As String = CvO_StringDeliverAlphabet(AchsenAlphabet, CInt(Spalte_1))
                SeriesSource_ValueFeld1 = ValueFeld1

                Dim SerieFunctionPos5 As Integer = StringAuftrennen.IndexOf(";") + 1
                Dim SerieFunctionRest4 As String = StringAuftrennen.Substring(SerieFunctionPos5)
                Dim SerieFunctionPos6 As Integer = SerieFunctionRest4.IndexOf(";")
                Dim Spalte_2 As String = SerieFunctionRest4.Substring(0, SerieFunctionPos6)
                Dim ValueFeld2 As String = CvO_StringDeliverAlphabet(AchsenAlphabet, CInt(Spalte_2))
                SeriesSource_ValueFeld2 = ValueFeld2


                ' Example with caption "B", values "C" and "D", 1 and 10:
                ' "$B$1:$B$10,$C$1:$C$10,$D$1:$D$10" (Excel joins range areas with a comma).
                Return "$" & CaptionFeld & "$" & Column0 & ":" & "$" & CaptionFeld & "$" & ColumnN & "," & "$" & ValueFeld1 & "$" & Column0 & ":" & "$" & ValueFeld1 & "$" & ColumnN & "," & "$" & ValueFeld2 & "$" & Column0 & ":" & "$" & ValueFeld2 & "$" & ColumnN
            End If


        Catch ex As Exception

            ' A text too short or missing separators throws ArgumentOutOfRangeException. That case
            ' returns Nothing without logging; all other errors are logged.
            If ex.ToString.Contains("System.ArgumentOutOfRangeException") Then
                Exit Function
            Else
                CvO_ErrorLog(ex)
            End If

        End Try
    End Function

    Public Function CvO_UnZip_File(File As String)
    End Function

    ''' <summary>
    ''' Toggles the title visibility of every axis whose TitleOrName equals Title. Axes with other
    ''' names keep their state.
    ''' </summary>
    Public Function CvO_ViewAxisTitle(Axis As Object, Title As String) As Boolean
        Try
            Dim ChartPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim i As Integer
            With ChartPane.TChart1.Axes
                For i = 0 To .Count - 1
                    If .Item(i).TitleOrName = Title Then
                        If .Item(i).Title.Visible = False Then
                            .Item(i).Title.Visible = True
                        Else
                            .Item(i).Title.Visible = False
                        End If
                    End If
                Next
            End With
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function


    ''' <summary>
    ''' FunctionTyp selects a workbench layout: "Digitizer", "Start", "Collection" or "Functions".
    ''' "Digitizer" is tested in its own If, ahead of the If/ElseIf chain that handles the other
    ''' three values. FktTyp, Name and Value are used only in "Functions" mode.
    ''' </summary>
    Public Function CvO_Workbench_ShowFunctions(FunctionTyp As String, Optional FktTyp As String = "n", Optional Name As String = "n", Optional Value As Double = 1) As Boolean
        Try
            Dim WorkbenchPane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            Dim ChartPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            '/// Digitizer anzeigen
            If FunctionTyp = "Digitizer" Then
                ' Clearing the existing groups first means repeated calls replace the outline bar
                ' content instead of stacking groups.
                With WorkbenchPane
                    If (.OutBar1.GroupItems.Count > 0) Then
                        .OutBar1.GroupItems.Clear()
                    End If
                End With

                '//// Tabellanansicht setzen
                If WorkbenchPane.TableLayoutPanel1.Visible = True Then
                    WorkbenchPane.TableLayoutPanel1.Visible = False

                End If

                Dim Collection As SevSoft.OutBar.GroupItem = WorkbenchPane.OutBar1.GroupItems.Add("Digitizer", "Digitizer", My.Resources.view_right_new)
                ' Picks the German resource set when the current culture name contains "de", such
                ' as "de-DE". Any other culture, such as "en-US", gets the English set.
                If Threading.Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                    Collection.MenuItems.Add("Digi_Achsen", My.Resources.CvO_Strings.DigiAchsenString, WorkbenchPane.ImageList1.Images(1))
                    Collection.MenuItems.Add("Digi_DigiWork", My.Resources.CvO_Strings.DigiWorkString, WorkbenchPane.ImageList1.Images(2))
                    Collection.MenuItems.Add("Digi_Graphen", My.Resources.CvO_Strings.DigiGraphenString, WorkbenchPane.ImageList1.Images(8))
                    Collection.MenuItems.Add("Digi_Finish", My.Resources.CvO_Strings.DigiFinishString, WorkbenchPane.ImageList1.Images(7))
                Else
                    Collection.MenuItems.Add("Digi_Achsen", My.Resources.CvO_Strings_en.DigiAchsenString, WorkbenchPane.ImageList1.Images(1))
                    Collection.MenuItems.Add("Digi_DigiWork", My.Resources.CvO_Strings_en.DigiWorkString, WorkbenchPane.ImageList1.Images(2))
                    Collection.MenuItems.Add("Digi_Graphen", My.Resources.CvO_Strings_en.DigiGraphenString, WorkbenchPane.ImageList1.Images(8))
                    Collection.MenuItems.Add("Digi_Finish", My.Resources.CvO_Strings_en.DigiFinishString, WorkbenchPane.ImageList1.Images(7))
                End If
                Collection.ItemDisplayStyle = SevSoft.OutBar.GroupItem.DisplayStyle.LargeHeadings
                Collection.MenuItems.Item(0).FontBold = True
                Collection.MenuItems.Item(1).FontBold = True
                Collection.MenuItems.Item(2).FontBold = True
                Collection.MenuItems.Item(3).FontBold = True
                ' Hides items 1–3, so only the first digitizer step is visible in the new group.
                Collection.MenuItems.Item(1).Visible = False
                Collection.MenuItems.Item(2).Visible = False
                Collection.MenuItems.Item(3).Visible = False

            End If


            ' Builds the step list for creating a chart. The first two captions come from the
            ' culture-specific resources, the rest are literal texts.
            If FunctionTyp = "Start" Then
                Dim CaptionDigi1, CaptionDigi2 As String

                If Threading.Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                    CaptionDigi1 = My.Resources.CvO_Strings.DigitizerSelectAxis
                Else
                    CaptionDigi1 = My.Resources.CvO_Strings_en.DigitizerSelectAxis
                End If

                If Threading.Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                    CaptionDigi2 = My.Resources.CvO_Strings.DigitizerAchsen
                Else
                    CaptionDigi2 = My.Resources.CvO_Strings_en.DigitizerAchsen
                End If

                If Threading.Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                    CaptionDigi2 = My.Resources.CvO_Strings.DigitizerAchsen
                Else
                    CaptionDigi2 = My.Resources.CvO_Strings_en.DigitizerAchsen
                End If


                '//// Tabellanansicht leeren und Collapsen
                With WorkbenchPane
                    If (.OutBar1.GroupItems.Count > 0) Then
                        .OutBar1.GroupItems.Clear()
                    End If
                End With

                If WorkbenchPane.TableLayoutPanel1.Visible = True Then
                    WorkbenchPane.TableLayoutPanel1.Visible = False

                End If

                Dim Diagramm As SevSoft.OutBar.GroupItem = WorkbenchPane.OutBar1.GroupItems.Add("Diagramm erstellen")
                Diagramm.MenuItems.Add("Digi_AchsenSelect", CaptionDigi1, WorkbenchPane.ImageList1.Images(1))
                Diagramm.MenuItems.Add("Digi_Achsen", CaptionDigi2, WorkbenchPane.ImageList1.Images(1))
                Diagramm.MenuItems.Add("Digi_DigiWork", "3. Erstellen Sie einen Basisgraph!", WorkbenchPane.ImageList1.Images(2))
                Diagramm.MenuItems.Add("Digi_Finish", "4. Legen Sie einen Namen fest! ", WorkbenchPane.ImageList1.Images(7))
                Diagramm.MenuItems.Add("Digi_Finish", "5. Passen Sie den Graphentyp an! ", WorkbenchPane.ImageList1.Images(7))
                Diagramm.ItemDisplayStyle = SevSoft.OutBar.GroupItem.DisplayStyle.SmallHeadings


            ElseIf FunctionTyp = "Collection" Then
                '//// Tabellanansicht leeren und Collapsen
                With WorkbenchPane
                    If (.OutBar1.GroupItems.Count > 0) Then
                        .OutBar1.GroupItems.Clear()
                    End If
                End With

                '//// Tabellanansicht setzen
                If WorkbenchPane.TableLayoutPanel1.Visible = True Then
                    WorkbenchPane.TableLayoutPanel1.Visible = False

                End If


                '///////////////////////
                '//Digitizer entfernen
                Dim ToolsCol As Steema.TeeChart.Tools.ToolsCollection = ChartPane.TChart1.Tools
                ' In "Collection" mode the call acts as a toggle. If a tool tagged "Digitizer"
                ' exists, it is removed, the pane is reset, and the method returns before building
                ' the collection group.
                Dim i As Integer
                With ToolsCol
                    For i = 0 To .Count - 1
                        If .Item(i).Tag = "Digitizer" Then '/// Wenn Funktionslist vorhanden
                            ' The Exit Function right after RemoveAt keeps the loop from reading
                            ' past the shortened collection. Only the first tagged tool is
                            ' removed.
                            .RemoveAt(i)
                            CvO_ToolMode = ""
                            With WorkbenchPane '///// splitplane eingerichtet
                                .OutBar1.Visible = False
                                ' Moving the splitter to the full container height pushes the
                                ' lower panel out of view. The chart then gets its back-wall image
                                ' cleared and its bottom and left axis pens reset to black.
                                .SplitContainer1.SplitterDistance = .SplitContainer1.Height
                                .SplitContainer1.SplitterWidth = 4
                            End With
                            With ChartPane.TChart1
                                .Walls.Back.Brush.ClearImage()
                                .Axes.Bottom.AxisPen.Color = Color.Black
                                .Axes.Left.AxisPen.Color = Color.Black
                            End With
                            Exit Function
                        End If
                    Next
                End With

                ' No digitizer tool was found, so the collection layout is set up: outline bar
                ' visible, splitter at half height, and the four collection steps added.
                CvO_ToolMode = "Tool_Collection"
                '///////////////////////
                '/// Collection von Graphen INIT
                With WorkbenchPane '///// splitplane eingerichtet
                    .OutBar1.Visible = True
                    .SplitContainer1.SplitterDistance = CInt(.SplitContainer1.Height / 2)
                    .SplitContainer1.SplitterWidth = 4
                End With

                Dim Diagramm As SevSoft.OutBar.GroupItem = WorkbenchPane.OutBar1.GroupItems.Add("Chart Collection")
                Diagramm.MenuItems.Add("Collection_Base", "1. Fügen Sie ein Chart in die Collection ein", WorkbenchPane.ImageList1.Images(3))
                Diagramm.MenuItems.Add("Collection_Add", "2. Legen Sie die Position des Charts fest", WorkbenchPane.ImageList1.Images(4))
                Diagramm.MenuItems.Add("Collection_Position", "3. Fügen Sie Daten hinzu", WorkbenchPane.ImageList1.Images(5))
                Diagramm.MenuItems.Add("Collection_Edit", "4. Legen Sie einen Graphentyp fest", WorkbenchPane.ImageList1.Images(6))
                Diagramm.ItemDisplayStyle = SevSoft.OutBar.GroupItem.DisplayStyle.SmallHeadings


            ElseIf FunctionTyp = "Functions" Then
                '/// Funktionenbox anzeigen()
                CvO_ToolMode = "Funktionen"
                ' Shows the lower panel at half height with a single results group. The results
                ' themselves live in TableLayoutPanel1, which is later laid over that group.
                With WorkbenchPane
                    .OutBar1.Visible = False
                    .SplitContainer1.Panel2Collapsed = False
                    .SplitContainer1.SplitterDistance = CInt(.SplitContainer1.Height / 2)
                    .SplitContainer1.SplitterWidth = 4
                    If .OutBar1.GroupItems.Count > 0 Then
                        .OutBar1.GroupItems.Clear()
                    End If
                    .OutBar1.GroupItems.Add("Ergebisse")

                End With

                ' Keeps the last function type, name and value in module-level fields so other
                ' code can read them after this call.
                FktTypPublic = FktTyp
                NamePublic = Name
                ValuePublic = Value

                Dim Rows As Integer
                With WorkbenchPane.TableLayoutPanel1


                    ' Each call adds three labels, so Controls.Count / 3 + 1 gives the next row.
                    ' Example: 6 labels give row 3; an empty table starts at row 1.
                    Rows = CInt((.Controls.Count / 3) + 1)
                    '/// Wertetabelle


                    Dim Name1 As New System.Windows.Forms.TableLayoutPanelCellPosition(0, Rows)
                    Dim FktName As New System.Windows.Forms.Label()
                    .SetCellPosition(FktName, Name1)
                    ' Replace starts at character 1 and removes every "FktTyp:" occurrence before
                    ' trimming. Example: "Mean: Series1" with FktTyp "Mean" shows "Series1".
                    FktName.Text = Trim(Replace(Name, FktTyp & ":", "", 1))
                    FktName.Dock = DockStyle.Fill
                    FktName.TextAlign = ContentAlignment.TopLeft
                    FktName.Visible = True
                    .Controls.Add(FktName)

                    Dim Name2 As New TableLayoutPanelCellPosition(1, Rows)
                    Dim FunktionTyp As New System.Windows.Forms.Label()
                    .SetCellPosition(FunktionTyp, Name2)
                    FunktionTyp.Text = FktTyp '/// WetTabelleName
                    FunktionTyp.Dock = DockStyle.Fill
                    FunktionTyp.TextAlign = ContentAlignment.TopLeft
                    FunktionTyp.Visible = True
                    .Controls.Add(FunktionTyp)

                    Dim Name3 As New TableLayoutPanelCellPosition(2, Rows)
                    Dim FunktionWert As New System.Windows.Forms.Label()
                    .SetCellPosition(FunktionWert, Name3)
                    ' The Double is converted to text with the current culture's number format.
                    FunktionWert.Text = Value
                    FunktionWert.Dock = DockStyle.Fill
                    FunktionWert.TextAlign = ContentAlignment.TopLeft
                    FunktionWert.Visible = True
                    .Controls.Add(FunktionWert)

                    ' Each result row gets a fixed height of 20 pixels.
                    .RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20))

                End With
                WorkbenchPane.OutBar1.Visible = True
                WorkbenchPane.OutBar1.GroupStartUp = 1

                '///// Objekt positionieren und skalieren

                Dim Location As System.Drawing.Point = New System.Drawing.Point(
                WorkbenchPane.OutBar1.Left + WorkbenchPane.OutBar1.ItemClientRect.X,
                WorkbenchPane.OutBar1.Top + (30) + WorkbenchPane.OutBar1.ItemClientRect.Y)
                ' Places the table at the outline bar's item area, 30 pixels below its top, so the
                ' table covers the results group.
                WorkbenchPane.TableLayoutPanel1.Location = Location
                ' Uses the chart list box width, and the item area height minus the same 30
                ' pixels.
                WorkbenchPane.TableLayoutPanel1.Size = New Size(WorkbenchPane.ChartListBox1.Width, WorkbenchPane.OutBar1.ItemClientRect.Height - 30)
                If Not WorkbenchPane.TableLayoutPanel1.Visible = True Then
                    WorkbenchPane.TableLayoutPanel1.Visible = True
                End If
            End If

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function


    ''' <summary>
    ''' Writes FileContent to a text file in the add-in folder under the roaming application-data
    ''' directory.
    ''' </summary>
    Public Function CvO_WriteFile(FileGoal As String, FileContent As String) As Boolean
        Try
            Dim File_Directory As DirectoryInfo = New DirectoryInfo(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Chartvizer")
            ' The condition holds for every FileGoal except "ErrorLog". Only "ErrorLog" reaches
            ' the CvOErrorLog.txt branch; all other values write CvOLiz.txt.
            If FileGoal = "LizenzRequest" Or Not FileGoal = "ErrorLog" Then
                ' File.CreateText replaces any existing file. If the folder does not exist, it
                ' throws, and the exception is logged.
                Dim s As StreamWriter = File.CreateText(File_Directory.FullName.ToString & "\CvOLiz.txt")
                s.WriteLine(FileContent)
                s.Close()
            Else
                Dim s As StreamWriter = File.CreateText(File_Directory.FullName.ToString & "\CvOErrorLog.txt")
                s.WriteLine(FileContent)
                s.Close()
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function


    ''' <summary>
    ''' Sets up the zip library (key, language 1, compression level 6, root directory, AES-256
    ''' encryption) before the single zip call. It then packs File into CvOLiz.zip in the "tmp"
    ''' application path, using the password.
    ''' </summary>
    Public Function CvO_Zip_File(File As String)
        Try
            Dim ZipKeyArt As String = "ZIP-LICENSE-KEY-PLACEHOLDER"
            sevZIP_Init(ZipKeyArt)
            sevZIP_SetLanguage(1)
            sevZIP_SetCompressionRate(6) 'Level 6
            Dim Sourcefile, GoalFile, RootDir As String
            Sourcefile = File
            GoalFile = CvO_AppPath("tmp") & "\" & "CvOLiz.zip"
            RootDir = CvO_AppPath("tmp")
            sevZIP_SetRootDir(RootDir)
            Dim Password As String = "ZIP-PASSWORD-PLACEHOLDER"
            sevZip_SetEncryption(EncryptMode.AES256)
            Dim FileNumber As Long = sevZIP_ZipFile(GoalFile, Sourcefile, Password, 1, 0)
            ' After zipping, deletes CvOLiz.txt from the "Liztmp" application path. If that file
            ' is missing, Kill throws and the exception is logged.
            Kill(CvO_AppPath("Liztmp") & "\CvOLiz.txt")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function

    ''' <summary>
    ''' Left-pads the number with zeros to nLen characters. Example: 42 with 5 gives "00042". A text
    ''' already nLen or longer is returned unchanged, and for negative numbers the zeros go before
    ''' the sign.
    ''' </summary>
    Public Function CvO_ZipInitKey(ByVal Number As Long, ByVal nLen As Integer) As String
        Try
            Dim strNumber As String = Number
            While Len(strNumber) < nLen
                strNumber = "0" & strNumber
            End While
            Return strNumber
        Catch ex As Exception
            ' Unlike the other helpers, this one shows the exception text in a message box as well
            ' as logging it.
            System.Windows.Forms.MessageBox.Show(ex.ToString)
            CvO_ErrorLog(ex)
        End Try
    End Function

End Module
