' Sends error reports and license requests by SMTP, falls back to an Outlook draft, resets the
' task-pane chart, and opens mail and web links from the add-in. Most routines pass their
' exceptions to CvO_ErrorLog, which submits them to a bug-report endpoint. If that submission
' fails for a reason other than a web exception, it mails the failure through Cvo_Mail_Send. A
' failed SMTP connection there falls back to CvO_Mail_SendPerClient, which opens an Outlook draft.
' Exceptions in Cvo_Mail_Send and CvO_Mail_SendPerClient go back to CvO_ErrorLog, so the three
' routines call one another in a cycle. The chart reset works on the ChartPane and WorkplacePane
' instances held by the add-in module and clears the shared CvO_SelectorPresent flag.
Imports ChartvizerOffice
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports Rebex
Imports Rebex.IO
Imports System.IO.Packaging
Imports ADODB
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.Drawing.Bitmap
Imports System.Drawing.Image
Imports System.Drawing.Point
Imports System.Drawing.Size
Imports System.Drawing.Imaging
Imports System.Net.Mime.MediaTypeNames
Imports System.IO
Imports System.IO.Path
Imports System.Reflection
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices.Marshal

Imports System.Net

Imports Steema.TeeChart
Imports Steema.TeeChart.Tools
    Partial Module CvO
        ''' <summary>
        ''' Builds one SMTP message whose sender, recipient, subject and attachment depend on Typ,
        ''' using the same server and login settings for both kinds of message.
        ''' </summary>
        Public Function Cvo_Mail_Send(ByVal Typ As String, ByVal MailText As String)
            Try
                Dim SMTP1 As New sevSoft.sevMail.SMTP
                SMTP1.ServerName = "smtp.vendor.example"
                SMTP1.ServerPort = 587 '587
                Dim Off_Name As String = "<SMTP_USER>"
                Dim Off_PW As String = "<SMTP_PASSWORD>"
                SMTP1.UserName = Off_Name
                SMTP1.Password = Off_PW
                SMTP1.SMTPAUTH = sevSoft.sevMail.SMTP.SMTPAuthentificationMode.bySystem
                ' Because of the OrElse, every Typ except exactly "LicenseRequest" takes this
                ' error-report branch; for example "LicenseRequest" goes to the Else branch, while
                ' "ErrorMessages" or "Foo" is sent as an error report.
                If Typ = "ErrorLog" OrElse Typ <> "LicenseRequest" Then
                    SMTP1.SenderName = "Dalvaria Error Log"
                    Dim Send As String = "cases@bugtracker.example"
                    SMTP1.SenderEMail = "service@vendor.example"
                    SMTP1.Recipient = Send
                    SMTP1.Subject = "ObnoTia Error Report - CvO"
                    ' The string returned by CvO_GetMac is appended directly after MailText with
                    ' no separator between them.
                    SMTP1.Message = MailText & CvO_GetMac()
                    SMTP1.MessageHTML = ""
                    SMTP1.Priority = 1
                    SMTP1.AttachmentClear()
                    ' A failed first Connect gets one more attempt whose result is ignored; the If
                    ' below then decides on the outcome of a further Connect call, so up to three
                    ' connection attempts are made.
                    If SMTP1.Connect() = False Then
                        SMTP1.Connect()
                    End If
                    If SMTP1.Connect() = True Then
                        Try
                            If SMTP1.SendMail > 0 Then
                                ' Shown only when SendMail returns a value above zero; whether the
                                ' user presses OK or Cancel is not read.
                                MessageBox.Show(My.Resources.CvO_Strings.ReminderErrorLogSend, "ObnoTia Support", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
                            End If
                        Finally
                            SMTP1.Disconnect()
                        End Try
                    Else
                        ' Reached when the SMTP connection could not be made: the same text goes
                        ' to CvO_Mail_SendPerClient, which writes it to the error log file and
                        ' opens an Outlook draft for the user to send.
                        CvO_Mail_SendPerClient("ErrorMessages", MailText)
                    End If
                Else
                    SMTP1.ServerName = "smtp.vendor.example"
                    SMTP1.ServerPort = 587 '587
                    Off_Name = "<SMTP_USER>"
                    Off_PW = "<SMTP_PASSWORD>"
                    SMTP1.UserName = Off_Name
                    SMTP1.Password = Off_PW
                    SMTP1.SMTPAUTH = sevSoft.sevMail.SMTP.SMTPAuthentificationMode.bySystem
                    SMTP1.SenderName = "Dalvaria Lizenz Request"
                    Dim Send As String = "license@vendor.example"
                    SMTP1.SenderEMail = Trim(Send)
                    SMTP1.Recipient = Send
                    SMTP1.Subject = "Dalvaria Lizenz Request"
                    SMTP1.Message = MailText & CvO_GetMac()
                    SMTP1.MessageHTML = ""
                    SMTP1.Priority = 1
                    SMTP1.AttachmentClear()
                    ' Attaches CvOLiz.zip from the tmp folder returned by CvO_AppPath, so the
                    ' license request carries that archive alongside the text.
                    SMTP1.AttachmentAdd(CvO_AppPath("tmp") & "\CvOLiz.zip")
                    ' Same connection pattern as the error branch, but here a failed connection
                    ' has no Outlook fallback and the request is not sent.
                    If SMTP1.Connect() = False Then
                        SMTP1.Connect()
                    End If
                    If SMTP1.Connect() = True Then
                        ' A SendMail result above zero counts as delivered; only then is the user
                        ' told. The connection is closed either way.
                        Try
                            If SMTP1.SendMail > 0 Then
                                MessageBox.Show(My.Resources.CvO_Strings.ReminderLizensQuestion, "ObnoTia Support", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Finally
                            SMTP1.Disconnect()
                        End Try
                    End If
                End If

            Catch ex As Exception
                ' Any exception from either branch, including those raised inside the fallback
                ' call, is reported through CvO_ErrorLog.
                CvO_ErrorLog(ex)
            End Try
        End Function
        ''' <summary>
        ''' Submits the exception to the bug-report endpoint through FogBugz.BugReport.Submit, using
        ''' fixed project, area and sender values; nothing is shown to the user when submission
        ''' succeeds.
        ''' </summary>
        Public Function CvO_ErrorLog(ByVal ex As Exception) As Boolean
            Try
                Dim myUri As String = "https://bugs.vendor.example/scoutSubmit.asp"       ' your site's scoutSubmit.asp address
                Dim myPage As String = "John Example"          ' the title of your application
                Dim myProject As String = "CvO"        ' Default Project within Fogbugz
                Dim myArea As String = "RC_042017"           'needs to be set, use "Misc" if you're not using areas
                Dim myEmail As String = "service@vendor.example"     ' the e-mail to set the case as originating from
                Dim myScoutMessage As String = "No Scout Message is found for an existing duplicate bug"


                ' this will check for duplicate bugs already reported and simply increment
                '  the occurrence count of the found case.  is slow, though.  search optimization is needed in
                '  the FogBugz.BugReport.vb class.
                Dim CheckDuplicateBugs As Boolean = False


                Dim usePleaceHolderForScoutMessage As Boolean = True


                FogBugz.BugReport.Submit(myUri, myPage, myProject, myArea, myEmail, CheckDuplicateBugs, myScoutMessage, ex, False, "{0}.{1}.{2}.{3}", usePleaceHolderForScoutMessage)

            Catch Exx As Exception
                ' When either the original exception or the submission failure mentions a web
                ' exception, the user only sees a message naming that type and nothing is mailed,
                ' so the error path stops here instead of going on to SMTP.
                If ex.ToString.Contains("System.Net.WebException") Then
                    MsgBox("System.Net.WebException")
                    Exit Function
                End If
                If Exx.ToString.Contains("System.Net.WebException") Then
                    MsgBox("System.Net.WebException")
                    Exit Function
                End If
                ' Other submission failures are mailed as an error report; the text and stack
                ' trace sent are those of the submission failure Exx, not of the original
                ' exception ex.
                Cvo_Mail_Send("ErrorLog", Exx.ToString & Exx.StackTrace)
            End Try


        End Function
        ''' <summary>
        ''' Opens an Outlook draft for the user to send instead of sending directly. With Typ
        ''' "SendOpenChart" it attaches the file whose path is passed in MailText; with any other
        ''' Typ it writes MailText to the error log and attaches the log file.
        ''' </summary>
        Public Function CvO_Mail_SendPerClient(ByVal Typ As String, ByVal MailText As String)
            Try
                ' Chartvizer folder under the user's roaming application data; the error-log
                ' attachment is taken from this folder.
                Dim CvO_Dir As New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Chartvizer")
                Dim AppPath As String = CvO_Dir.FullName.ToString

                Dim Attach As String
                ' Creating the Outlook COM object happens before either branch, so a COMException
                ' here or in any later interop call ends the function silently in the Catch.
                Dim OutlookApp As New Microsoft.Office.Interop.Outlook.Application
                If Typ = "ErrorMessages" OrElse Typ <> "SendOpenChart" Then
                    CvO_WriteFile("ErrorLog", MailText)
                    Attach = AppPath & "\CvOErrorLog.txt"


                    Dim SendMail As Microsoft.Office.Interop.Outlook._MailItem

                    ' The new mail item is added through the Drafts folder of the MAPI namespace.
                    SendMail = OutlookApp.GetNamespace("MAPI").GetDefaultFolder(Microsoft.Office.Interop.Outlook.
                                        OlDefaultFolders.olFolderDrafts).Items.Add(Microsoft.Office.Interop.Outlook.OlItemType.olMailItem)
                    SendMail.To = "service@vendor.example"
                    SendMail.Subject = "ObnoTia Error Log - Bitte versenden - CvO"
                    SendMail.Body = "Bitte unterstützen Sie die Verbesserung von ObnoTia und versenden Sie diesen Error Log"
                    SendMail.Attachments.Add(Attach)

                    ' Display(False) shows the message non-modally and returns at once; sending is
                    ' left to the user.
                    SendMail.Display(False)

                Else
                    Dim SendMail As Microsoft.Office.Interop.Outlook._MailItem

                    SendMail = OutlookApp.GetNamespace("MAPI").GetDefaultFolder(Microsoft.Office.Interop.Outlook.
                                        OlDefaultFolders.olFolderDrafts).Items.Add(Microsoft.Office.Interop.Outlook.OlItemType.olMailItem)
                    ' No recipient is set; the user fills it in before sending.
                    SendMail.To = ""
                    SendMail.Subject = "ObnoTia Diagramm"
                    SendMail.Body = "Im Anhang finden Sie ein mit ObnoTia erstelltes Diagramm. Weitere Informationen finden Sie unter http://www.vendor.example"
                    ' On this branch MailText carries a file path, not message text.
                    Attach = MailText
                    SendMail.Attachments.Add(Attach)

                    SendMail.Display(False)
                End If

            Catch ex As Exception
                ' COM exceptions from Outlook interop are dropped without logging; every other
                ' exception goes to CvO_ErrorLog.
                If ex.ToString.Contains("System.Runtime.InteropServices.COMException") Then
                    Exit Function
                End If

                CvO_ErrorLog(ex)
            Finally

            End Try
        End Function
        Public Function CvO_Mail_CheckClient() As Boolean
            Try
            Catch ex As Exception
            Finally

            End Try
        End Function
        Public Function CvO_MenuToFront()
            Try
                ' Activates the ribbon tab AdxRibbonTab1 of the current add-in module instance; a
                ' failure is logged, not shown.
                AddinModule.CurrentInstance.AdxRibbonTab1.Activate()
            Catch ex As Exception
                CvO_ErrorLog(ex)
            End Try

        End Function

        ''' <summary>
        ''' Clears the chart in the ChartPane task pane back to a blank, flat state, offering to
        ''' save first when it holds series, then clears the workplace chart list.
        ''' </summary>
        Public Function CvO_NewChart() As Boolean
            Try

                ' TryCast yields Nothing when a task pane is not of the expected type; the first
                ' member access then throws, and the Catch logs it.
                Dim taskpane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
                Dim workpane As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
                Dim NewChart As Steema.TeeChart.TChart
                NewChart = taskpane.TChart1

                ' The prompt appears as soon as the chart holds a series.
                If NewChart.Series.Count > 0 Then
                    ' YesNo buttons allow only Yes or No: Yes saves through the pane's
                    ' CvO_SaveFile before the reset, and No resets without saving. Both run the
                    ' same reset steps as the Else branch below.
                    Dim result As DialogResult = MessageBox.Show(My.Resources.CvO_Strings.CvO_SaveBeforeOpen, "ObnoTia", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                    Select Case result
                        Case Windows.Forms.DialogResult.Yes
                            taskpane.CvO_SaveFile("CvO_File")
                            NewChart.Series.RemoveAllSeries()
                            ' Integer 1 converts to True, turning automatic scaling back on for
                            ' each axis so that new data sets its own range.
                            NewChart.Axes.Left.Automatic = 1
                            NewChart.Axes.Right.Automatic = 1
                            NewChart.Axes.Bottom.Automatic = 1
                            NewChart.Axes.Top.Automatic = 1

                            NewChart.Axes.Depth.Automatic = 1
                            NewChart.Axes.DepthTop.Automatic = 1

                            ' The depth axes and the 3D view are switched off, because 0 converts
                            ' to False, which returns the chart to a flat view.
                            If NewChart.Axes.DepthTop.Visible = True Then
                                NewChart.Axes.DepthTop.Visible = 0
                            End If
                            If NewChart.Axes.Depth.Visible = True Then
                                NewChart.Axes.Depth.Visible = 0
                            End If
                            If NewChart.Aspect.View3D = True Then
                                NewChart.Aspect.View3D = 0
                            End If
                            NewChart.BackColor = Color.White
                            NewChart.Refresh()
                        Case Windows.Forms.DialogResult.No
                            NewChart.Series.RemoveAllSeries()
                            NewChart.Axes.Left.Automatic = 1
                            NewChart.Axes.Right.Automatic = 1
                            NewChart.Axes.Bottom.Automatic = 1
                            NewChart.Axes.Top.Automatic = 1

                            NewChart.Axes.Depth.Automatic = 1
                            NewChart.Axes.DepthTop.Automatic = 1

                            If NewChart.Axes.DepthTop.Visible = True Then
                                NewChart.Axes.DepthTop.Visible = 0
                            End If
                            If NewChart.Axes.Depth.Visible = True Then
                                NewChart.Axes.Depth.Visible = 0
                            End If
                            If NewChart.Aspect.View3D = True Then
                                NewChart.Aspect.View3D = 0
                            End If
                            NewChart.BackColor = Color.White
                            NewChart.Refresh()

                    End Select
                Else
                    NewChart.Series.RemoveAllSeries()
                    NewChart.Axes.Left.Automatic = 1
                    NewChart.Axes.Right.Automatic = 1
                    NewChart.Axes.Bottom.Automatic = 1
                    NewChart.Axes.Top.Automatic = 1

                    NewChart.Axes.Depth.Automatic = 1
                    NewChart.Axes.DepthTop.Automatic = 1

                    If NewChart.Axes.DepthTop.Visible = True Then
                        NewChart.Axes.DepthTop.Visible = 0
                    End If
                    If NewChart.Axes.Depth.Visible = True Then
                        NewChart.Axes.Depth.Visible = 0
                    End If
                    If NewChart.Aspect.View3D = True Then
                        NewChart.Aspect.View3D = 0
                    End If
                    NewChart.BackColor = Color.White
                    NewChart.Refresh()
                End If

                ' Runs after every branch: the chart Tag receives the path from
                ' CvO_AppPath("files"), the workplace list is emptied and the shared
                ' CvO_SelectorPresent flag is reset.
                NewChart.Tag = CvO_AppPath("files")
                ' Clearing the local variable only drops this reference; the chart itself stays in
                ' the task pane.
                NewChart = Nothing
                workpane.ChartListBox1.ClearItems()
                CvO_SelectorPresent = False
            Catch ex As Exception
                CvO_ErrorLog(ex)
            End Try
        End Function
        ''' <summary>
        ''' Starts the default mail handler with a mailto URL whose attachment parameter is File
        ''' converted to text; with the default empty string that parameter is empty. Returns True
        ''' once Process.Start returns, and the default False after a logged exception.
        ''' </summary>
        Public Function CvO_OpenMailClient(ByVal Typ As String, Optional ByVal File As Object = "") As Boolean
            Try
                System.Diagnostics.Process.Start("mailto:info@vendor.example?subject=ObnoTiaDaten&body=ObnoTiaDaten&attachment=" & File.ToString & "")
                Return True
            Catch ex As Exception
                CvO_ErrorLog(ex)
            End Try
        End Function
        ''' <summary>
        ''' Opens a web page chosen by Typ in the default handler; "Fragen" and "Feedback" open the
        ''' same feedback page, and any other value opens the knowledge base page.
        ''' </summary>
        Public Function CvO_OpenWeb(ByVal Typ As String) As Boolean
            Try

                If Typ = "Doku" Then
                    System.Diagnostics.Process.Start("http://www.vendor.example/dokumentation/produkt/dokumentation")
                ElseIf Typ = "Fragen" Then
                    System.Diagnostics.Process.Start("https://feedback.vendor.example/forums/214841-general")

                ElseIf Typ = "Video" Then
                    System.Diagnostics.Process.Start("http://www.vendor.example/videotutorials/howto/videotutorials")
                ElseIf Typ = "TechPrev" Then
                    System.Diagnostics.Process.Start("http://www.vendor.example/downloads/ObnoTia.zip")
                ElseIf Typ = "Feedback" Then
                    System.Diagnostics.Process.Start("https://feedback.vendor.example/forums/214841-general")
                Else
                    System.Diagnostics.Process.Start("http://feedback.vendor.example/knowledgebase")
                End If
            Catch ex As Exception
                CvO_ErrorLog(ex)
            End Try
        End Function

    End Module
