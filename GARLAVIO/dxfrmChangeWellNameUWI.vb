''' <summary>
''' Dialog where the UWI and well name boxes can be swapped before confirming; OK and Cancel set
''' DialogResult and hide, not close, the form.
''' </summary>
Public Class dxfrmChangeWellNameUWI

    Private Sub sbtnFlipValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnFlipValues.Click
        ' Holding the UWI in sTemp keeps it from being lost when its box is overwritten.
        Dim sTemp As String = Me.teditUWI.Text
        Me.teditUWI.Text = Me.teditWellName.Text
        Me.teditWellName.Text = sTemp
    End Sub

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub

End Class
