Imports System.Windows.Forms
Imports System.Drawing
Imports sev.Mso
Imports Telerik.WinControls.UI

''' <summary>
''' Form that downloads an update archive into the add-in's tmp folder while a spinning wait bar
''' runs, then opens the archive and closes itself. The constructor builds the controls and starts
''' the download at once. Because ApplyUpdate is an Async Sub, the constructor returns at its first
''' Await, so the form can be shown while the transfer continues. Once the file is written, the zip
''' is handed to the shell, the chart pane's desktop alert is disposed and the form closes. Failures
''' are written through CvO_ErrorLog rather than raised.
''' </summary>
Public NotInheritable Class CvO_DownloadUpdate

#Region " Members"
    Private _isUpdateRunnig As Boolean = False

#End Region

#Region " Propertyies"

    Friend Property IsUpdateRunnig() As Boolean
        Get
            Return _isUpdateRunnig
        End Get
        Set(ByVal value As Boolean)
            _isUpdateRunnig = value
        End Set
    End Property


#End Region

    Public Sub New()
    
        ' ApplyUpdate logs its own failures, so this handler mainly sees errors from
        ' InitializeComponent.
        Try
            Me.InitializeComponent()
            ApplyUpdate()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)

        End Try
    End Sub

    Dim tickCount As Integer = 0
    Private Sub CvO_DownloadUpdate_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub
    Private Sub CvO_DownloadUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub


    Private Async Sub ApplyUpdate()
        Try
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create("https://www.update-host.example/downloads/ChartvizerOffice.zip")
            Dim sTmpZip As String = CvO.CvO_AppPath("tmp") & "\ChartvizerOffice.zip"
            Using Response As System.Net.WebResponse = Await request.GetResponseAsync
            Using ResponseStream As System.IO.Stream = Response.GetResponseStream
            Me.RadWaitingBar1.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.FadingRing
            Me.RadWaitingBar1.StartWaiting()

            ' An archive left from an earlier run is deleted before the new one is written.
            If System.IO.File.Exists(sTmpZip) Then
                System.IO.File.Delete(sTmpZip)
            End If
            Dim Writer As New System.IO.FileStream(sTmpZip, System.IO.FileMode.Create)
            ' Closing in Finally releases the file handle even if the copy fails partway, so the
            ' next run can delete the partial file.
            Try
                Await ResponseStream.CopyToAsync(Writer)
                Writer.Flush()
            Finally
                Writer.Close()
            End Try
            Me.RadWaitingBar1.StopWaiting()
            End Using
            End Using


            ' With a file path, Process.Start opens the zip in whatever program the shell
            ' associates with it, and the code does not wait for that program.
            Process.Start(sTmpZip)
            ' An exception here is logged, and Me.Close is then skipped.
            CType(TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane).RadDesktopAlert1, Telerik.WinControls.DisposableObject).Dispose()
            Me.Close()


        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

    End Sub

    Private Sub CvO_DownloadUpdate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
      
    End Sub

End Class
