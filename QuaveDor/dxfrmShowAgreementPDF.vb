''' <summary>
''' OK hides the form, which ends its modal ShowDialog call.
''' </summary>
Public Class dxfrmShowAgreementPDF

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        Me.Hide()
    End Sub

End Class
