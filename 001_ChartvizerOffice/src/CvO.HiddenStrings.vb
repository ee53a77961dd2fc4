Partial Module CvO

    Partial Friend NotInheritable Class h
        ''' <summary>
        ''' Value handed on by every handler below. ia and ic call fw.ToString, so fw must be
        ''' set before either of them runs.
        ''' </summary>
        Public fw As Object

        ''' <summary>
        ''' Handlers here ignore sender and e and act only on the stored fw.
        ''' </summary>
        Friend Function ia(ByVal sender As Object, ByVal e As System.EventArgs) As Boolean
            Return Cvo_BreakAxis(fw, fw.ToString)
        End Function

        Friend Function ic(ByVal sender As Object, ByVal e As System.EventArgs) As Boolean
            Return CvO_ScrollAxis(fw, fw.ToString)
        End Function

        Friend Function ie(ByVal sender As Object, ByVal e As System.EventArgs) As Boolean
            Return CvO_ProjectOpenFile(fw)
        End Function

        Friend Function ih(ByVal sender As Object, ByVal e As System.EventArgs) As Object
            ' CStr turns a Nothing fw into an empty string instead of throwing.
            Return CvO_Mail_SendPerClient("SendOpenChart", CStr(fw))
        End Function

        Friend Function ij(ByVal sender As Object, ByVal e As System.EventArgs) As Boolean
            Return CvO_ChanceOutsbars("CreateNewProjectFolderEigeneOut", fw)
        End Function

        Friend Function il(ByVal sender As Object, ByVal e As System.EventArgs) As Boolean
            Return CvO_ChanceOutsbars("UpdateProjectEigenOut", fw)
        End Function

    End Class

    Friend NotInheritable Class i
        Public im As String
        Public io As String

        ''' <summary>
        ''' Copy constructor. Passing Nothing leaves im and io as Nothing.
        ''' </summary>
        Public Sub New(ByVal other As i)
            If other IsNot Nothing Then
                im = other.im
                io = other.io
            End If
        End Sub

        Friend Function iq(ByVal sender As Object, ByVal e As System.EventArgs) As Boolean
            ' im and io are passed in this order as the pair for the rename.
            Return CvO_RenamePreparedFiles("RenameFiles", im, io)
        End Function

    End Class

    Friend NotInheritable Class j
        Public ir As EigenePane

        ''' <summary>
        ''' Passing Nothing leaves ir as Nothing, and iu would then throw.
        ''' </summary>
        Public Sub New(ByVal other As j)
            If other IsNot Nothing Then
                ir = other.ir
            End If
        End Sub

        Friend Function iu(ByVal sender As Object, ByVal e As System.EventArgs) As Boolean
            ' Requires ir to be set and a group to be selected in its OutBar1. The Key of the
            ' selected group is what gets restored.
            Return CvO_RestoreFiles("Files", ir.OutBar1.SelectedGroup.Key)
        End Function

    End Class
End Module
