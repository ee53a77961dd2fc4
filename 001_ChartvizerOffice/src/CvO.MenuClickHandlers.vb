Partial Module CvO

    Partial Friend NotInheritable Class ValueClickHandlers
        ''' <summary>
        ''' Value handed on by every handler below. BreakAxis_Click and ScrollAxis_Click call
        ''' Value.ToString, so Value must be set before either of them runs.
        ''' </summary>
        Public Value As Object

        ''' <summary>
        ''' Handlers here ignore sender and e and act only on the stored Value.
        ''' </summary>
        Friend Function BreakAxis_Click(ByVal sender As Object, ByVal e As System.EventArgs) As Boolean
            Return Cvo_BreakAxis(Value, Value.ToString)
        End Function

        Friend Function ScrollAxis_Click(ByVal sender As Object, ByVal e As System.EventArgs) As Boolean
            Return CvO_ScrollAxis(Value, Value.ToString)
        End Function

        Friend Function ProjectOpenFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) As Boolean
            Return CvO_ProjectOpenFile(Value)
        End Function

        Friend Function SendOpenChart_Click(ByVal sender As Object, ByVal e As System.EventArgs) As Object
            ' CStr turns a Nothing Value into an empty string instead of throwing.
            Return CvO_Mail_SendPerClient("SendOpenChart", CStr(Value))
        End Function

        Friend Function CreateNewProjectFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) As Boolean
            Return CvO_ChanceOutsbars("CreateNewProjectFolderEigeneOut", Value)
        End Function

        Friend Function UpdateProject_Click(ByVal sender As Object, ByVal e As System.EventArgs) As Boolean
            Return CvO_ChanceOutsbars("UpdateProjectEigenOut", Value)
        End Function

    End Class

    Friend NotInheritable Class RenameFilesClickHandler
        Public FileName As String
        Public FilePath As String

        ''' <summary>
        ''' Copy constructor. Passing Nothing leaves FileName and FilePath as Nothing.
        ''' </summary>
        Public Sub New(ByVal other As RenameFilesClickHandler)
            If other IsNot Nothing Then
                FileName = other.FileName
                FilePath = other.FilePath
            End If
        End Sub

        Friend Function RenameFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) As Boolean
            ' FileName and FilePath are passed in this order as the pair for the rename.
            Return CvO_RenamePreparedFiles("RenameFiles", FileName, FilePath)
        End Function

    End Class

    Friend NotInheritable Class RestoreFilesClickHandler
        Public Pane As EigenePane

        ''' <summary>
        ''' Passing Nothing leaves Pane as Nothing, and RestoreFiles_Click would then throw.
        ''' </summary>
        Public Sub New(ByVal other As RestoreFilesClickHandler)
            If other IsNot Nothing Then
                Pane = other.Pane
            End If
        End Sub

        Friend Function RestoreFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) As Boolean
            ' Requires Pane to be set and a group to be selected in its OutBar1. The Key of the
            ' selected group is what gets restored.
            Return CvO_RestoreFiles("Files", Pane.OutBar1.SelectedGroup.Key)
        End Function

    End Class
End Module
