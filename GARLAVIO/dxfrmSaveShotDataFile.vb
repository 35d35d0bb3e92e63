Public Class dxfrmSaveShotDataFile
    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub dxfrmSaveShotDataFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim appName As String

        ' Uses the assembly title when one is set, otherwise the assembly name without its
        ' extension, so the caption still names the application.
        If My.Application.Info.Title <> "" Then
            appName = My.Application.Info.Title
        Else
            appName = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        ' For example, a title of Survey gives the caption "Survey - Save Shot Data".
        Me.Text = String.Format("{0} - Save Shot Data", appName)

    End Sub
End Class
