''' <summary>
''' Hides the form when OK is clicked, leaving the instance undisposed and able to be shown again.
''' </summary>
Public Class dxfrmAboutDataSet

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        Me.Hide()
    End Sub
End Class
