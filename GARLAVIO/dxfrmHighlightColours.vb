''' <summary>
''' Lets the user edit four rolling-count highlight colours held in application settings. Load fills
''' each colour editor from its setting, OK copies the editor values back to the settings, and
''' Cancel writes nothing. Both buttons set DialogResult and hide the form instead of closing it, so
''' the caller keeps the instance and can read the result.
''' </summary>
Public Class dxfrmHighlightColours

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        My.Settings.RollingCount_ActiveHighlight = Me.ColorEditActiveHighlight.EditValue
        My.Settings.RollingCount_InactiveHighlight = Me.ColorEditInactiveHighlight.EditValue

        My.Settings.RollingCount_Printing_OddHighlight = Me.ColorEditPrintingOddSection.EditValue
        My.Settings.RollingCount_Printing_EvenHighlight = Me.ColorEditPrintingEvenSection.EditValue

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub dxfrmHighlightColours_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Load fires only before the form is first shown, so a hidden instance shown again keeps
        ' its editors' last values rather than re-reading the settings.
        Me.ColorEditActiveHighlight.EditValue = My.Settings.RollingCount_ActiveHighlight
        Me.ColorEditInactiveHighlight.EditValue = My.Settings.RollingCount_InactiveHighlight

        Me.ColorEditPrintingOddSection.EditValue = My.Settings.RollingCount_Printing_OddHighlight
        Me.ColorEditPrintingEvenSection.EditValue = My.Settings.RollingCount_Printing_EvenHighlight
    End Sub
End Class
