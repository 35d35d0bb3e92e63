''' <summary>
''' A dialog for the start-detection options kept in My.Settings. When the form is shown, each
''' stored value is copied into its editor. Go writes every editor back and saves, then hides the
''' form with OK. Cancel hides it with Cancel and leaves the settings untouched. Set Defaults only
''' refills the editors, so nothing is stored until Go is pressed. Changing the detection method
''' swaps which option panel is visible, and the two check boxes enable or disable their dependent
''' panels.
''' </summary>
Public Class dxfrmDetectStartOptions

    Private Sub rgDetectionMethod_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles rgDetectionMethod.SelectedIndexChanged
        ' EditValue is compared as a string against the three known codes. Any other value,
        ' including the "SMART-DETECT" code used by Set Defaults, falls to Case Else and shows the
        ' smart-detect panel.
        Select Case rgDetectionMethod.EditValue
            Case "LOUDESTNOISE"
                gcFixedLocation.Visible = False
                gcLoudestNoise.Visible = True
                gcSmartDetectMethod.Visible = False
            Case "FIXEDLOCATION"
                gcLoudestNoise.Visible = False
                ' The fixed-location panel is moved onto the loudest-noise panel's position, so
                ' whichever panel is visible sits in the same slot.
                gcFixedLocation.Location = gcLoudestNoise.Location
                gcSmartDetectMethod.Visible = False
                gcFixedLocation.Visible = True
            ' First point needs no extra options, so all three panels are hidden.
            Case "FIRSTPOINT"
                gcLoudestNoise.Visible = False
                gcFixedLocation.Visible = False
                gcSmartDetectMethod.Visible = False
            Case Else
                gcLoudestNoise.Visible = False
                gcFixedLocation.Visible = False
                ' The smart-detect panel is placed in the same shared slot.
                gcSmartDetectMethod.Location = gcLoudestNoise.Location
                gcSmartDetectMethod.Visible = True
        End Select
    End Sub

    Private Sub sbtnCancel_Click(sender As System.Object, e As System.EventArgs) Handles sbtnCancel.Click
        ' The settings are not touched here, but the edited values stay in the controls. Shown
        ' fires only on a form's first display, so a later reopen of this hidden form shows those
        ' edits rather than the stored values.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub sbtnGo_Click(sender As System.Object, e As System.EventArgs) Handles sbtnGo.Click
        'Save the values and close this form
        With My.Settings
            ' The detection method and slope type are stored as the radio groups' raw values. The
            ' numeric editors are narrowed to Single with CSng.
            .StartDetect_DetectionMethod = rgDetectionMethod.EditValue
            .StartDetect_StartWindow = CSng(seditStartWindow.EditValue)
            .StartDetect_FixedLocation = CSng(seditFixedLocation.EditValue)
            .StartDetect_IgnoreAfterBeginning = CSng(seditIgnoreAfterBeginning.EditValue)

            .StartDetect_MinimumSignalPercentage = CSng(seditMinimumSignalPercentage.EditValue)
            .StartDetect_ConfirmStartTrace = ceditConfirmStartTrace.Checked
            .StartDetect_StartKickTraceWindowSeconds = CSng(seditStartKickTraceWindowSeconds.EditValue)
            .StartDetect_MinSignalAmplitudePercentage = CSng(seditMinSignalAmplitudePercentage.EditValue)
            .StartDetect_WorkBackwards = ceditWorkBackwards.Checked
            .StartDetect_ZeroLineElevationPercentage = CSng(seditZeroLineElevationPercentage.EditValue)
            .StartDetect_BackwardSlopeType = rgBackwardSlopeType.EditValue
            .StartDetect_BackwardSlopeStartPercentage = CSng(seditBackwardSlopeStartPercentage.EditValue)
            .StartDetect_BackwardSlopeStopPercentage = CSng(seditBackwardSlopeStopPercentage.EditValue)
            .StartDetect_MaxSignalTolerance = CSng(seditMaxSignalTolerance.EditValue)
            ' Save writes the values to the user settings store, so they become what the first
            ' Shown loads next time.
            .Save()
        End With
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub sbtnSetDefaults_Click(sender As System.Object, e As System.EventArgs) Handles sbtnSetDefaults.Click
        ' Only the editors change here. The user still has to press Go to keep these values.
        rgDetectionMethod.EditValue = "SMART-DETECT"
        seditStartWindow.EditValue = 0.25
        seditFixedLocation.EditValue = 0.1
        seditIgnoreAfterBeginning.EditValue = 0.0

        seditMinimumSignalPercentage.EditValue = 0.75
        ceditConfirmStartTrace.Checked = False
        seditStartKickTraceWindowSeconds.EditValue = 0.1
        seditMinSignalAmplitudePercentage.EditValue = 50.0
        ' Changing Checked raises CheckedChanged, which keeps pcWorkBackwards enabled in line with
        ' the box.
        ceditWorkBackwards.Checked = True
        seditZeroLineElevationPercentage.EditValue = 10
        rgBackwardSlopeType.EditValue = "SIMPLE"
        seditBackwardSlopeStartPercentage.EditValue = 5
        seditBackwardSlopeStopPercentage.EditValue = 25
        seditMaxSignalTolerance.EditValue = 25
    End Sub

    Private Sub dxfrmDetectStartOptions_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        'Retrieve the previous settings and display them
        With My.Settings
            ' Loading the method raises the radio group's change handler, so the matching panel is
            ' shown for the stored value.
            rgDetectionMethod.EditValue = .StartDetect_DetectionMethod
            seditStartWindow.EditValue = .StartDetect_StartWindow
            seditFixedLocation.EditValue = .StartDetect_FixedLocation
            seditIgnoreAfterBeginning.EditValue = .StartDetect_IgnoreAfterBeginning
            seditMinimumSignalPercentage.EditValue = .StartDetect_MinimumSignalPercentage
            ceditConfirmStartTrace.Checked = .StartDetect_ConfirmStartTrace
            seditStartKickTraceWindowSeconds.EditValue = .StartDetect_StartKickTraceWindowSeconds
            seditMinSignalAmplitudePercentage.EditValue = .StartDetect_MinSignalAmplitudePercentage
            ceditWorkBackwards.Checked = .StartDetect_WorkBackwards
            seditZeroLineElevationPercentage.EditValue = .StartDetect_ZeroLineElevationPercentage
            rgBackwardSlopeType.EditValue = .StartDetect_BackwardSlopeType
            seditBackwardSlopeStartPercentage.EditValue = .StartDetect_BackwardSlopeStartPercentage
            seditBackwardSlopeStopPercentage.EditValue = .StartDetect_BackwardSlopeStopPercentage
            seditMaxSignalTolerance.EditValue = .StartDetect_MaxSignalTolerance
        End With
    End Sub

    Private Sub ceditConfirmStartKickTrace_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ceditConfirmStartTrace.CheckedChanged
        ' The panel's controls can be edited only while confirmation is checked. Their values are
        ' still saved by Go either way.
        pcConfirmStartKickTrace.Enabled = ceditConfirmStartTrace.Checked
    End Sub

    Private Sub ceditWorkBackwards_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ceditWorkBackwards.CheckedChanged
        pcWorkBackwards.Enabled = ceditWorkBackwards.Checked
    End Sub
End Class
