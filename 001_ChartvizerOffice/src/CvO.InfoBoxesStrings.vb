' Turns short key strings into message boxes for the add-in, and mirrors a selected legend title
' into a ribbon edit box. CvO_ShowInfoBoxen selects one fixed message per key and shows it with
' the "Chartvizer Office" caption. Some keys choose German or English resource text by the current
' thread culture. The "Axis" key also switches the property task pane's outlook bar before its
' message. The "ValueFaile" key hands the user's answer to the error-cell routines. Every method
' here catches its own exceptions and passes them to CvO_ErrorLog.
Imports AddinExpress.MSO

Partial Module CvO

#Region "Datenübergabe Presenter und View"

    ''' <summary>
    ''' Keys are matched exactly and case-sensitively, so an unknown key shows nothing. The function
    ''' returns False unless the "NoCorrectValues" case sets it.
    ''' </summary>
    Public Function CvO_ShowInfoBoxen(ByVal Typ As String) As Boolean
        Try
            Dim strText As String
            Select Case Typ
                Case "ChangeSeriesTyp"
                    MessageBox.Show("Bitte wählen Sie im Workspace einen Graphen aus und wiederholen Sie Ihre Anweisung!", "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                Case "NoSeries"
                    MessageBox.Show(My.Resources.CvO_Strings.InfoBoxen_NowSeries, "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                Case "NoSeriesSelected"
                    MessageBox.Show(My.Resources.CvO_Strings.InfoBoxen_NoSeriesSelected, "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                Case "NoData"
                    MessageBox.Show("Bitte wählen Daten aus und wiederholen Sie die Anweisung! ", "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                Case "SelectDataExact"
                    MessageBox.Show("Bitte wählen Daten Ihre Daten exakter aus! ", "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                Case "NoFileSelected"
                    MessageBox.Show("Bitte wählen Sie eine Datei aus und wiederholen Sie Ihre Anweisung!", "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                Case "NoDataSource"
                    ' The culture name is tested for "de" anywhere in the string, not only as a
                    ' prefix. "de-DE" or "de-AT" picks CvO_Strings, and "en-US" falls to
                    ' CvO_Strings_en. The same test is repeated for each localized key below.
                    If System.Threading.Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                        strText = My.Resources.CvO_Strings.InfoBoxen_NoDatasource
                    Else
                        strText = My.Resources.CvO_Strings_en.InfoBoxen_NoDatasource
                    End If

                    ' This key and "NoCorrectDataSource" use the Exclamation icon, while most
                    ' input prompts here use Asterisk.
                    MessageBox.Show(strText, "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Case "NoCorrectDataSource"
                    If System.Threading.Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                        strText = My.Resources.CvO_Strings.InfoBoxen_NoCorrectDatasource
                    Else
                        strText = My.Resources.CvO_Strings_en.InfoBoxen_NoCorrectDatasource
                    End If

                    MessageBox.Show(strText, "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Case "OptimiseView"
                    MessageBox.Show("Ziehen Sie mit der Maus das Diagramm in die gewünschte Größe", "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Case "Axis"
                    Dim p As PropertyPane
                    ' If the task pane is not a PropertyPane, TryCast yields Nothing. The pane is
                    ' then left alone and only the axis message is shown.
                    p = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
                    ' When the cast yields Nothing, this empty branch skips all pane handling and
                    ' goes straight to the message.
                    If p Is Nothing Then
                    ElseIf p.Active = True Then

                        ' The group is set to 1 and then 2, so it ends on group 2. Because group 1
                        ' is set first, the final assignment moves from another group even if
                        ' group 2 was already current.
                        p.OutBar1.Group = 1
                        p.OutBar1.Group = 2

                    Else
                        ' An inactive pane is brought to the front before the same group switch,
                        ' so the user sees the axis settings next to the message.
                        p.BringToFront()
                        p.OutBar1.Group = 1
                        p.OutBar1.Group = 2

                    End If
                    MessageBox.Show("Bitte wählen Sie eine Achse aus und wiederholen Sie Ihre Anweisung!", "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Case "Axis2"
                    MessageBox.Show("Es sind keine löschbaren Achsen vorhanden!", "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Case "Legend"
                    MessageBox.Show("Bitte wählen Sie eine Legende aus und wiederholen Sie Ihre Anweisung!", "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                Case "DeleteLegende"
                    MessageBox.Show("Die Standard Legende kann nicht gelöscht werden!", "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                Case "NotImplemented"
                    MessageBox.Show("Diese Funktion ist noch nicht frei gegeben", "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Case "AxisClick"
                    MessageBox.Show("Für Achseneinstellungen drücken Sie die rechte Maustaste!", "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case "Digitizer"
                    MessageBox.Show("Bitte wählen Sie mit der Maus Ihr Datenpunkt aus und rücken Sie linke Maustaste!", "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case "Help"
                    MessageBox.Show(My.Resources.CvO_Strings.InfoBoxen_CustomerLogin, "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case "KompFunktions"
                    MessageBox.Show(My.Resources.CvO_Strings.InfoBoxen_Less5Series, "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Case "KompFunktions2"
                    MessageBox.Show(My.Resources.CvO_Strings.InfoBoxen_Less2Series, "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Case "DigitizerWorkbook"
                    MessageBox.Show(My.Resources.CvO_Strings.DigitizerWorkbook, "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case "DigitizerWorkbookNew"
                    MessageBox.Show(My.Resources.CvO_Strings.DigitizerCreateNewSheet, "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case "NotAgreeLizenz"
                    MessageBox.Show(My.Resources.CvO_Strings.NotAgreeLizenz, "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Case "MailAdressFormat"
                    MessageBox.Show(My.Resources.CvO_Strings.MailAdressFormat, "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Case "ValueFaile"
                    ' The New value is overwritten at once by the dialog's result.
                    Dim Frage As New DialogResult
                    Frage = MessageBox.Show(My.Resources.CvO_Strings.AddSeriesFormatError, "Chartvizer Office", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                    ' The Yes/No box can only return Yes or No, so exactly one of the two routines
                    ' runs. Yes calls CvO_ShowAddErrorCells, and No calls
                    ' CvO_DeleteAddErrorCellsData.
                    Select Case Frage
                        Case Windows.Forms.DialogResult.Yes
                            CvO_ShowAddErrorCells()
                        Case Windows.Forms.DialogResult.No
                            CvO_DeleteAddErrorCellsData()
                    End Select
                Case "NoCorrectValues"
                    If System.Threading.Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                        strText = My.Resources.CvO_Strings.AskForNewSelection
                    Else
                        strText = My.Resources.CvO_Strings_en.AskForNewSelection
                    End If
                    ' This is the only case that sets the return value: True if the user answers
                    ' Yes, False for No. Its caption is "Chartvizer", as in "ActivateSelectRange",
                    ' unlike the other keys.
                    CvO_ShowInfoBoxen = (MessageBox.Show(strText, "Chartvizer", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes)
                Case "ActivateSelectRange"
                    If System.Threading.Thread.CurrentThread.CurrentCulture.ToString.Contains("de") Then
                        strText = My.Resources.CvO_Strings.InfoBoxen_NoDataSelectMode
                    Else
                        strText = My.Resources.CvO_Strings_en.InfoBoxen_NoDataSelectMode
                    End If
                    MessageBox.Show(strText, "Chartvizer", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End Select
        Catch ex As Exception
            ' The exception is logged and not rethrown, so the caller gets False, the same result
            ' as a box that was shown.
            CvO_ErrorLog(ex)
        End Try
    End Function


    ''' <summary>
    ''' Writes Title into the add-in's first ribbon edit box so the name of the selected legend
    ''' appears in the ribbon. The Boolean result is never assigned, so callers receive False. Any
    ''' failure while reaching the ribbon control goes to CvO_ErrorLog.
    ''' </summary>
    Public Function CvO_ShowLegendSelected(ByVal Axis As Object, ByVal Title As String) As Boolean
        Try
            Dim RE As ADXRibbonEditBox
            ' AsRibbonEditBox is called on the edit box of the current add-in instance, so the
            ' text goes to the loaded add-in's ribbon.
            RE = AddinModule.CurrentInstance.AdxRibbonEditBox1.AsRibbonEditBox
            RE.Text = Title
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function

    ''' <summary>
    ''' The Try block holds no statements, so no string is assigned and the function returns Nothing
    ''' whatever ID is passed.
    ''' </summary>
    Public Function CvO_DeliverStrings(ByVal ID As String) As String
        Try
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function


#End Region

End Module
