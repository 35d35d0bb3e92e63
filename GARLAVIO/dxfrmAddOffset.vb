Public Class dxfrmAddOffset

    ''' <summary>
    ''' Hides instead of closing, so the caller can still read this form's controls after ShowDialog
    ''' returns Cancel.
    ''' </summary>
    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Hide()
    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        ' Same as Cancel; the caller tells the two buttons apart only by DialogResult.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Hide()
    End Sub

End Class
