' Fills an about window from the assembly's metadata and the licence values held in CvO, then lets
' it close itself. The constructor builds the controls and calls AddInfosToAboutBox, which starts
' Timer1 and the waiting bar, so the first timer tick closes the form. The OK button does not
' close the window; it opens the licence-check dialog. The constructor and the non-empty handlers
' send exceptions to CvO.CvO_ErrorLog instead of rethrowing them.
Imports System.ComponentModel
Imports System.Threading

Partial Public NotInheritable Class AboutBox1
    Public Sub New()

        Try
            InitializeComponent()

            ' Unter Angabe der Informationen zu Titel, Version, Beschreibung, Copyright usw. für die Assembly das Infofenster konfigurieren
            Call AddInfosToAboutBox()

        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub AboutBox1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed

    End Sub
    Private Sub AboutBox1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Try


            Dim LizensCheck As New CvO_LizensCheck()
            ' ShowDialog is modal, so this handler does not return until the licence dialog is
            ' closed.
            LizensCheck.ShowDialog()


        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            ' Timer1 is enabled in AddInfosToAboutBox, so this first tick ends the about box's
            ' life.
            Me.Close()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ' Unter Angabe der Informationen zu Titel, Version, Beschreibung, Copyright usw. für die Assembly das Infofenster konfigurieren
    Private Sub AddInfosToAboutBox()

        Dim strVersion As String
        Dim strTitle As String

        Try
            strVersion = String.Format("Version {0}", My.Application.Info.Version.ToString)

            ' Starting the timer here means every successfully configured about box closes
            ' automatically after one timer interval.
            Timer1.Enabled = True
            RadWaitingBar1.StartWaiting()

            ' An empty Title falls back to the assembly name without its extension.
            If My.Application.Info.Title <> "" Then
                strTitle = My.Application.Info.Title
            Else
                strTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
            End If
            Me.Text = String.Format("Info {0}", strTitle)
            Me.LabelProductName.Text = My.Application.Info.ProductName
            Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
            Me.LabelCopyright.Text = My.Application.Info.Copyright
            Me.LabelCompanyName.Text = My.Application.Info.CompanyName
            Me.TextBoxDescription.Text = My.Application.Info.Description
            ' The licence type "Test" marks a demo; any other type blanks this text, so licensed
            ' copies show nothing here.
            If CvO.CvO_Rbx_LizensTyp = "Test" Then
                strVersion = "Demoversion"
            End If
            If CvO.CvO_Rbx_LizensTyp <> "Test" Then
                strVersion = ""
            End If

            With Me.RadTextBoxControl1
                .Text = strVersion
                .Visible = True
            End With


            Dim strTesttage As String
            With Me.RadTextBoxControl5

                ' Any culture name containing "de", such as "de-DE", selects the German resource
                ' strings, while "en-US" gets the English ones.
                If Thread.CurrentThread.CurrentCulture.ToString().Contains("de") Then
                    strTesttage = My.Resources.CvO_Strings.LizensTestDays
                Else
                    strTesttage = My.Resources.CvO_Strings_en.LizensTestDays
                End If
                ' The remaining trial days are 30 minus the days used, with no clamping. For
                ' example, 12 days used shows 18, and 35 days used shows -5.
                .Text = strTesttage & " " & CStr(30 - CvO.CvO_Rbx_DaysOfUse)
                .Visible = True

            End With

            With Me.RadTextBoxControl6
                .Text = CvO.CvO_Rbx_Machinemmac
                .Visible = True

            End With
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try

    End Sub

End Class
