''' <summary>
''' Dialog whose OK button is enabled only while the entered password is at least MinPasswordLength
''' characters long; OK and Cancel both just close it.
''' </summary>
Public Class dxfrmSpecifyPassword
    Friend MinPasswordLength As UInt16 = 4

#Region " Event Handlers "
    Private Sub teditPassword_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles teditPassword.EditValueChanged
        ' Rechecked on every edit, so with the default of 4, three characters disable OK and a
        ' fourth re-enables it.
        If teditPassword.EditValue.ToString.Length < MinPasswordLength Then
            sbtnOK.Enabled = False
        Else
            sbtnOK.Enabled = True
        End If
    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        Me.Close()
    End Sub

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        Me.Close()
    End Sub
#End Region
End Class
