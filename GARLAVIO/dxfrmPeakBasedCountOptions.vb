' Collects peak-based count settings in a dialog that keeps the chosen FIR filter ID, opens
' sub-dialogs for start-of-data and kick detection, and ties each sub-dialog button to its
' checkbox. OK and Cancel set DialogResult and hide the form, so the caller can still read its
' fields afterwards.
Option Strict On
Public Class dxfrmPeakBasedCountOptions
    ''' <summary>
    ''' Default filter ID. It changes only when the chooser returns OK, and the label shows the
    ''' current value.
    ''' </summary>
    Friend strFIRFilterVectorID As String = "BP201PTS 13-21"
    Private Sub sbtnChangeCollarFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnChangeCollarFilter.Click
        Dim choose As New dxfrmChooseFilter
        ' Preselects the current filter, so the chooser opens on it.
        choose.rgFilterChoice.EditValue = strFIRFilterVectorID
        Dim dlgResult As System.Windows.Forms.DialogResult = choose.ShowDialog(Me)
        If dlgResult = Windows.Forms.DialogResult.OK Then
            strFIRFilterVectorID = choose.rgFilterChoice.EditValue.ToString
            Me.lcCurrentFilter.Text = String.Format("Current FIR Filter:  <{0}>", strFIRFilterVectorID)
        End If
        ' Teardown: close and dispose the chooser, process pending messages, then bring focus back
        ' to this form.
        choose.Close()
        choose.Dispose()
        GC.Collect()
        System.Windows.Forms.Application.DoEvents()
        Me.Activate()
        Me.BringToFront()
    End Sub

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.lcCurrentFilter.Text = String.Format("Current FIR Filter:  <{0}>", strFIRFilterVectorID)
    End Sub

    Private Sub sbtnDetectStartOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnDetectStartOptions.Click
        Dim choose As New dxfrmDetectStartOptions()
        choose.Text = "Start-of-Data Detection Options"

        ' The result is not checked, and nothing is read back from this dialog here.
        Dim dlgResult As System.Windows.Forms.DialogResult = choose.ShowDialog(Me)


        choose.Close()
        choose.Dispose()
        GC.Collect()
        System.Windows.Forms.Application.DoEvents()
        Me.Activate()
        Me.BringToFront()
    End Sub

    Private Sub sbtnDetectKickOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnDetectKickOptions.Click
        Dim choose As New dxfrmDetectKickOptions()
        choose.Text = "Kick Detection Options"

        Dim dlgResult As System.Windows.Forms.DialogResult = choose.ShowDialog(Me)


        choose.Close()
        choose.Dispose()
        GC.Collect()
        System.Windows.Forms.Application.DoEvents()
        Me.Activate()
        Me.BringToFront()
    End Sub


    Private Sub ceditDetectStartOfData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditDetectStartOfData.CheckedChanged
        ' The options button is usable only while its checkbox is checked.
        Me.sbtnDetectStartOptions.Enabled = Me.ceditDetectStartOfData.Checked

    End Sub

    Private Sub ceditDetectFluidKick_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditDetectFluidKick.CheckedChanged
        Me.sbtnDetectKickOptions.Enabled = Me.ceditDetectFluidKick.Checked
    End Sub

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' Hiding instead of closing keeps the instance alive, so the caller can read
        ' strFIRFilterVectorID and the controls.
        Me.Hide()
    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()

    End Sub
End Class
