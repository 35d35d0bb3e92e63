''' <summary>
''' Cancel and OK each set the matching DialogResult and then hide the form, which ends a ShowDialog
''' call and returns that result to the caller.
''' </summary>
Public Class dxfrmEnterManualReadings
    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Hide()

    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Hide()

    End Sub
End Class
