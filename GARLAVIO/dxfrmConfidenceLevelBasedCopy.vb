Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.CheckedListBoxControl
Imports DevExpress.XtraEditors.Controls.CheckedListBoxItem

Public Class dxfrmConfidenceLevelBasedCopy

    'THIS FORM IS USED FOR CHOOSING THE CONDFIDENCE LEVELS THAT YOU WISH TO USED IN CRETEING AUTOMATIC COUNTS BASED ON THEM.

#Region "Private Sub sbtnCancel_Click(sender As System.Object, e As System.EventArgs)"
    Private Sub sbtnCancel_Click(sender As System.Object, e As System.EventArgs) Handles sbtnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' Hidden rather than closed, so the caller can still read the chosen count type, levels
        ' and check boxes.
        Me.Hide()
    End Sub
#End Region

#Region "Private Sub sbtnOK_Click(sender As System.Object, e As System.EventArgs)"
    Private Sub sbtnOK_Click(sender As System.Object, e As System.EventArgs) Handles sbtnOK.Click
        ' With no control box, OK and Cancel are the only ways out.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub
#End Region

End Class
