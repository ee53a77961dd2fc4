' Helpers for a chart add-in in Excel. They check the first data row of the chart pane before a
' series is added, show a chart legend, tool or axis in the property pane's grid based on the text
' in a ribbon edit box, and open the window for adding a series. Every method reaches the task
' panes through AddinModule.CurrentInstance and shares the ChartPane's DataSet1 and TChart1 and
' the PropertyPane's PropGrid1 and OutBar1. Errors go to CvO_ErrorLog, and user hints go to
' CvO_ShowInfoBoxen.
Imports AddinExpress.MSO

Partial Module CvO

    'Funktion zur überprüfung der Datümer in Spalten
    Public Function CvO_AddSeriesChecks(ByVal CheckTyp As String, ByVal CheckValue As Object, ByVal HasDateTime As Boolean) As Boolean
        ' Returns True when the check passes. CheckValue is converted implicitly to a column
        ' index, and only row 0 of the first table is inspected.
        Try

            Dim CvC = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance
            Dim CPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim MyDate As Date
            Dim myDec As Double
            Dim tmpStr = ""

            Dim DS As DataSet = CPane.DataSet1

            ' Any CheckTyp other than SeriesValues and DateValues takes this branch, just like
            ' SeriesCaption.
            If CheckTyp = "SeriesCaption" OrElse (CheckTyp <> "SeriesValues" AndAlso CheckTyp <> "DateValues") Then
                Dim col As Integer = CheckValue
                Dim x As String = DS.Tables(0).Rows(0).Item(col)
                tmpStr = x

                ' The parsed value is discarded. A cell that parses as a date reaches Return True,
                ' and one that does not throws into the catch below.
                Date.Parse(tmpStr)
            ElseIf CheckTyp = "SeriesValues" Then
                Dim col As Integer = CheckValue
                Dim x As String = DS.Tables(0).Rows(0).Item(col)
                tmpStr = x

                ' HasDateTime decides whether the cell must parse as a date or as a Double. Both
                ' TryParse calls use the current culture.
                If HasDateTime = True Then
                    If Date.TryParse(tmpStr, MyDate) = False Then
                        CvO_ShowInfoBoxen("NoCorrectValues")
                        Return False
                    End If
                ElseIf Double.TryParse(tmpStr, myDec) = False Then
                    CvO_ShowInfoBoxen("NoCorrectValues")
                    Return False
                End If
            ElseIf CheckTyp = "DateValues" Then


            End If
            ' DateValues performs no check and always arrives here.
            Return True
        Catch ex As Exception
            ' Catch paths that do not return the message-box result end without a Return and so
            ' yield False. Exceptions for SeriesValues are swallowed without being logged.
            If CheckTyp = "SeriesCaption" Then
                ' Comparing TargetSite with the Date.Parse signature separates a failed date parse
                ' from other errors, such as a cell that cannot be cast to String, which are
                ' logged instead. Answering No returns True and Yes returns False.
                If ex.TargetSite.ToString = "System.DateTime Parse(System.String, System.Globalization.DateTimeFormatInfo, System.Globalization.DateTimeStyles)" Then
                    Return MessageBox.Show(My.Resources.CvO_Strings.AskForNewSelection, "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.No
                Else
                    CvO_ErrorLog(ex)
                End If

            ElseIf CheckTyp = "SeriesValues" Then

            Else
                CvO_ErrorLog(ex)

            End If

        End Try
    End Function

    Public Sub CvO_ShowLegendSelectedPropertys()
        ' Reads ribbon edit box 1. Empty text does nothing and, unlike the axis variant, shows no
        ' hint.
        Try
            Dim tString As String
            Dim CB As ADXRibbonCustomComboBox = (DirectCast(AddinModule.CurrentInstance.AdxRibbonEditBox1, ADXRibbonCustomControl)).AsRibbonEditBox
            Dim CvC = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance
            Dim Prop As PropertyPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
            Dim CPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            If Not CB.Text = "" Then
                If CB.Text = "Standard Legende" Then
                    Prop.PropGrid1.SelectedObject = CPane.TChart1.Legend
                    Prop.OutBar1.GroupItems(0).Text = "Einstellungen: " + CB.Text.ToString

                Else
                    For i As Integer = 0 To CPane.TChart1.Tools.Count - 1
                        ' The combo text reads "<tool>: <tag>", as ListBox31 lists it. The loop does
                        ' not stop at a match, so the last matching tool is selected.
                        tString = CPane.TChart1.Tools(i).ToString + ": " & CPane.TChart1.Tools(i).Tag
                        If tString = CB.Text.ToString Then
                            Prop.PropGrid1.SelectedObject = CPane.TChart1.Tools(i)
                            Prop.OutBar1.GroupItems(0).Text = "Einstellungen: " + tString
                            Prop.PropGrid1.BringToFront()
                        End If
                    Next
                End If

                ' The pane is activated before the group changes. Switching to group 2 and then to
                ' group 1 makes the selection of group 1 a real change, even when group 1 was
                ' already selected.
                If Not Prop.Active Then
                    Prop.Activate()
                End If
                Prop.OutBar1.Group = 2
                Prop.OutBar1.Group = 1
            End If



        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Public Sub CvO_ShowAxisSelectedPropertys()
        Try
            ' Reads ribbon edit box 3 and matches it against each axis's TitleOrName. The loop
            ' does not stop at a match, so the last match wins. If nothing matches, the grid is
            ' left as it was, but the groups are still switched.
            Dim CB As ADXRibbonCustomComboBox = (DirectCast(AddinModule.CurrentInstance.AdxRibbonEditBox3, ADXRibbonCustomControl)).AsRibbonEditBox

            If Not CB.Text = "" Then
                Dim Prop As PropertyPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
                Dim CPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

                For i As Integer = 0 To CPane.TChart1.Axes.Count - 1
                    If CPane.TChart1.Axes(i).TitleOrName = CB.Text.ToString Then
                        Prop.PropGrid1.SelectedObject = CPane.TChart1.Axes(i)
                        Prop.OutBar1.GroupItems(0).Text = "Einstellungen: " + CB.Text.ToString
                        Prop.PropGrid1.BringToFront()
                    End If
                Next

                ' An already active pane first goes through group 0 as well, before switching to
                ' group 2 and then group 1.
                If Prop.Active Then
                    Prop.OutBar1.Group = 0
                    Prop.OutBar1.Group = 2
                    Prop.OutBar1.Group = 1
                Else
                    Prop.Activate()
                    Prop.OutBar1.Group = 2
                    Prop.OutBar1.Group = 1
                End If

            Else

                CvO_ShowInfoBoxen("Axis")
            End If

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Holt eine Fenster für eine neuen Reihe
    ''' </summary>
    Public Function CvO_AddSeriesDialog() As Boolean
        ' The form is created before the data check, so with no tables it is never shown and False
        ' is returned. Show is modeless, so True comes back as soon as the window opens. An
        ' exception is logged and the function yields False.
        Try

            Dim myAddSeries = New CvO_AddSeries
            Dim CPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            If CPane.DataSet1.Tables.Count = 0 Then
                CvO_ShowInfoBoxen("NoData")
                Return False
            End If
            myAddSeries.Show()
            myAddSeries.BringToFront()
            myAddSeries.Focus()
            myAddSeries.ShowInTaskbar = True
            Return True

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function
End Module
