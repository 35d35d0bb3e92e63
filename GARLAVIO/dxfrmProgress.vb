' A progress dialog that takes its title from the application and exposes a public abort flag,
' which its Abort button sets.
Imports DevExpress.XtraEditors
Public Class dxfrmProgress
    Public boolAbort As Boolean = False
    Private Sub dxfrmShowProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strTitle As String
        ' If the application title is empty, the assembly name without its extension is used.
        If My.Application.Info.Title <> "" Then
            strTitle = My.Application.Info.Title
        Else
            strTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("{0}", strTitle)
        lcProgressMessage.Text = ""
        lcSubMessage.Text = ""
    End Sub

    Private Sub sbtnAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnAbort.Click
        ' This only sets the flag; the form stays open and no work is stopped here.
        boolAbort = True
    End Sub

End Class
