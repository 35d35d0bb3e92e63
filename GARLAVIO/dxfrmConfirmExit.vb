' Asks the user to confirm exiting the application, showing the application's name in the caption,
' and closes with DialogResult Yes for Exit or No for Don't Exit.
Imports System.IO

Imports DevExpress.XtraEditors

Public Class dxfrmConfirmExit

    Private Sub dxfrmConfirmExit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim appName As String

        ' An empty Title falls back to the assembly name with its last extension stripped, so
        ' "Garlavio.Client" becomes "Garlavio".
        If My.Application.Info.Title <> "" Then
            appName = My.Application.Info.Title
        Else
            appName = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        Text = String.Format("{0} - Confirm Exit", appName)

    End Sub

    Private Sub sbtnDontExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnDontExit.Click

        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()

    End Sub

    Private Sub sbtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnExit.Click

        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()

    End Sub

End Class
