''' <summary>
''' Task pane for the user's own chart files. The list is reloaded every time the pane is shown.
''' </summary>
Public Class EigenePane

    Private m_CvO_ActiveProject As String

    ''' <summary>
    ''' Gets or set the CvO active project.
    ''' </summary>
    Public Property CvO_ActiveProject() As String
        Get
            Return m_CvO_ActiveProject
        End Get
        Set(ByVal value As String)
            m_CvO_ActiveProject = value
        End Set
    End Property

    Private Sub EigenePane_ADXAfterTaskPaneShow(ByVal sender As Object, ByVal e As AddinExpress.XL.ADXAfterTaskPaneShowEventArgs) Handles Me.ADXAfterTaskPaneShow
        Try
            CvO.CvO_LoadPreparedFiles("Files")
        Catch errExc As Exception
            CvO.CvO_ErrorLog(errExc)
        End Try
    End Sub

    Private Sub EigenePane_ADXBeforeTaskPaneShow(sender As Object, e As AddinExpress.XL.ADXBeforeTaskPaneShowEventArgs) Handles Me.ADXBeforeTaskPaneShow
      Try
      ' This runs before the pane is shown. A failure here is only logged, so the pane still
      ' opens.
      AddinModule.CurrentInstance.AdxRibbonTab1.Activate()

      Catch ex As Exception
           CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub OutBar1_GroupClick(ByVal sender As Object, ByVal e As sevSoft.OutBar.GroupClickEventArgs) Handles OutBar1.GroupClick
        Try
            ' This is set on every group click, whatever the mouse button, before the right-click
            ' check.
            CvO_ActiveProject = e.Key.ToString

            If e.Button = MouseButtons.Right Then
                CvO.CvO_ShowPopUp("EigeneFilesGroups", e.Key, 0, 0)
            End If
        Catch errExc As Exception
            CvO.CvO_ErrorLog(errExc)
        End Try

    End Sub
    Private Sub OutBar1_ItemClick(ByVal sender As Object, ByVal e As sevSoft.OutBar.ItemClickEventArgs) Handles OutBar1.ItemClick

        Try
            If e.Button = MouseButtons.Right Then

                CvO.CvO_ShowPopUp("EigeneFiles", e.Key, 0, 0)
            End If
        Catch errExc As Exception
            CvO.CvO_ErrorLog(errExc)
        End Try

    End Sub

    Private Sub OutBar1_ItemDoubleClick(ByVal sender As Object, ByVal e As sevSoft.OutBar.ItemClickEventArgs) Handles OutBar1.ItemDoubleClick
        Try
            'Open file Chartvizer
            If OutBar1.SelectedGroup.Key <> "sevSoft.OutBar" Then
                CvO_ActiveProject = OutBar1.SelectedGroup.Key.ToString
            End If
            CvO.CvO_ProjectOpenFile(e.Key)

        Catch errExc As Exception
            CvO.CvO_ErrorLog(errExc)
        End Try
    End Sub


#Region "Context menu targets"

    ' Click targets of the file and project menus built by CvO_ShowPopUp("EigeneFiles" /
    ' "EigeneFilesGroups"). A right click opens the group or selects the file first, so the menu
    ' acts on OutBar1.SelectedGroup and its SelectedItem (Key: full path, Text: name without .cvo).

    ' File menu "Öffnen": loads the chart file into the chart pane.
    Public Sub program_modus(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            CvO.CvO_ProjectOpenFile(OutBar1.SelectedGroup.SelectedItem.Key)
        Catch errExc As Exception
            CvO.CvO_ErrorLog(errExc)
        End Try
    End Sub

    ' File menu "Senden": the chart file as an attachment of a new mail in the mail client.
    Public Sub program_modus_senden(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            CvO.CvO_Mail_SendPerClient("SendOpenChart", OutBar1.SelectedGroup.SelectedItem.Key)
        Catch errExc As Exception
            CvO.CvO_ErrorLog(errExc)
        End Try
    End Sub

    ' File menu "Löschen": renames the file to .cvo_del, which "Projekt wiederherstellen" undoes.
    Public Sub delete_Selected_Item(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            With OutBar1.SelectedGroup.SelectedItem
                CvO.CvO_RenamePreparedFiles("RenameFiles", .Key, .Text)
            End With
        Catch errExc As Exception
            CvO.CvO_ErrorLog(errExc)
        End Try
    End Sub

    ' Project menu "Neues Projekt": asks for a name and creates the project folder.
    Public Sub NewProject_Menu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            CvO.CvO_ChanceOutsbars("CreateNewProjectFolderEigeneOut", Nothing)
        Catch errExc As Exception
            CvO.CvO_ErrorLog(errExc)
        End Try
    End Sub

    ' Project menu "Umbenennen": asks for the new name of the project folder.
    Public Sub RenameProjekt_Menu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            CvO.CvO_ChanceOutsbars("UpdateProjectEigenOut", OutBar1.SelectedGroup.Key)
        Catch errExc As Exception
            CvO.CvO_ErrorLog(errExc)
        End Try
    End Sub

    ' Project menu "Projekt wiederherstellen": brings back the project's deleted files.
    Public Sub ProjektReLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            CvO.CvO_RestoreFiles("Files", OutBar1.SelectedGroup.Key)
        Catch errExc As Exception
            CvO.CvO_ErrorLog(errExc)
        End Try
    End Sub

#End Region
End Class
