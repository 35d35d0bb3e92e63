' OK button dismisses this help form by hiding it.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Public Class dxfrmMarkingHelp

    Private Sub sbtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        ' Hiding, unlike closing, keeps the form instance available to reshow.
        Me.Hide()
    End Sub

End Class
