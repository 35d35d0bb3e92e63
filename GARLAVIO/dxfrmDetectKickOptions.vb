''' <summary>
''' Edits the kick detection options, loading them from My.Settings when the form is shown and
''' writing them back, followed by Save, when the user confirms with the Go button. The inputs form
''' two groups: one for the SKFILTER detection method and one for the other method, whose controls
''' carry the AG suffix. Only the group that matches the selected method is visible. Handlers enable
''' or disable dependent panels as checkboxes and values change. The defaults button fills the
''' controls without saving. Both buttons set DialogResult and then hide the form rather than
''' closing it.
''' </summary>
Public Class dxfrmDetectKickOptions

#Region "Event Handlers"
    Private Sub rgDetectionMethod_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles rgDetectionMethod.SelectedIndexChanged
        ' Any value other than "SKFILTER" falls to the else branch and shows the AG group.
        If rgDetectionMethod.EditValue = "SKFILTER" Then
            gcViaAutogained.Visible = False
            gcViaSKFilter.Visible = True
        Else
            gcViaSKFilter.Visible = False
            ' The AG group is moved onto the SK filter group's position, so whichever group is
            ' visible occupies the same spot on the form.
            gcViaAutogained.Location = gcViaSKFilter.Location
            gcViaAutogained.Visible = True
        End If
    End Sub

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles sbtnCancel.Click
        ' Simply hides the form.
        ' ---------------------

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' My.Settings is left untouched here, so nothing typed into the controls is stored.
        Me.Hide()

    End Sub

    Private Sub sbtnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles sbtnGo.Click
        ' Stores the inputs for later use.
        ' --------------------------------

        With My.Settings

            ' Each EditValue is an Object and is converted implicitly to the type of its setting
            ' when assigned.
            .KickDetect_DetectionMethod = rgDetectionMethod.EditValue
            .KickDetect_IgnoreAfterStartAG = seditIgnoreAfterStartAG.EditValue
            .KickDetect_BoundaryAfterStartAG = seditBoundaryAfterStartAG.EditValue
            .KickDetect_PercentofMaxAG = seditPercentofMaxAG.EditValue
            .KickDetect_MultipleAG = seditMultipleAG.EditValue
            .KickDetect_SignificantPeakPercentAG = seditSignificantPeakPercentAG.EditValue
            .KickDetect_LookAheadAG = seditLookAheadAG.EditValue
            .KickDetect_WorkBackwardsAG = chkditWorkBackwardsAG.Checked
            .KickDetect_ZeroCrossingTypeAG = rgZeroCrossingTypeAG.EditValue

            .KickDetect_IgnoreAfterStartSK = seditIgnoreAfterStartSK.EditValue
            .KickDetect_BoundaryAfterStartSK = seditBoundaryAfterStartSK.EditValue
            .KickDetect_PercentOfMaxSK = seditPercentOfMaxSK.EditValue
            .KickDetect_WorkBackwardsSK = chkeditWorkBackwardsSK.Checked
            .KickDetect_ZeroCrossingTypeSK = rgZeroCrossingTypeSK.EditValue
            .KickDetect_ZeroLineElevationPercentageSK = seditZeroLineElevationPercentage.EditValue
            .KickDetect_MaxSignalToleranceSK = seditMaxSignalToleranceSK.EditValue

            .KickDetect_CheckForRepeats = ceditCheckForRepeats.Checked
            .KickDetect_RepeatSearchRadiusSecondsSK = seditRepeatSearchRadiusSecondsSK.EditValue
            .KickDetect_RepeatSensitivitySK = seditRepeatSensitivitySK.EditValue
            .KickDetect_LookAheadSK = seditLookAheadSK.EditValue

            .KickDetect_BackwardSlopeTypeSK = rgBackwardSlopeTypeSK.EditValue
            .KickDetect_BackwardSlopeStartPercentageSK = seditBackwardSlopeStartPercentageSK.EditValue
            .KickDetect_BackwardSlopeStopPercentageSK = seditBackwardSlopeStopPercentageSK.EditValue

            ' Save persists the assigned values to storage; without it they would live only in the
            ' in-memory settings of the running program.
            .Save()

        End With

        ' OK tells the caller that the settings have just been stored and can be read back from
        ' My.Settings.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()

    End Sub
    Private Sub ceditWorkBackwardsSK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkeditWorkBackwardsSK.CheckedChanged
        ' The backward zero-crossing panel is usable only while working backwards is checked.
        pcZeroBackSK.Enabled = chkeditWorkBackwardsSK.Checked
    End Sub

    Private Sub ceditWorkBackwardsAG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkditWorkBackwardsAG.CheckedChanged
        ' The zero-crossing type only applies while working backwards, so the radio group follows
        ' the checkbox.
        If chkditWorkBackwardsAG.Checked Then
            rgZeroCrossingTypeAG.Enabled = True
        Else
            rgZeroCrossingTypeAG.Enabled = False
        End If
    End Sub

    Private Sub dxfrmDetectKickOptions_Shown(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.Shown

        ' Loads the variables specifications from permanent storage.
        ' ----------------------------------------------------------

        With My.Settings

            ' When the selected item changes, assigning the method raises SelectedIndexChanged,
            ' which shows the matching group. The checkbox assignments below likewise run their
            ' CheckedChanged handlers.
            rgDetectionMethod.EditValue = .KickDetect_DetectionMethod
            seditIgnoreAfterStartAG.EditValue = .KickDetect_IgnoreAfterStartAG
            seditBoundaryAfterStartAG.EditValue = .KickDetect_BoundaryAfterStartAG
            seditPercentofMaxAG.EditValue = .KickDetect_PercentofMaxAG
            seditMultipleAG.EditValue = .KickDetect_MultipleAG
            seditSignificantPeakPercentAG.EditValue = .KickDetect_SignificantPeakPercentAG
            seditLookAheadAG.EditValue = .KickDetect_LookAheadAG
            chkditWorkBackwardsAG.Checked = .KickDetect_WorkBackwardsAG
            rgZeroCrossingTypeAG.EditValue = .KickDetect_ZeroCrossingTypeAG

            seditIgnoreAfterStartSK.EditValue = .KickDetect_IgnoreAfterStartSK
            seditBoundaryAfterStartSK.EditValue = .KickDetect_BoundaryAfterStartSK
            seditPercentOfMaxSK.EditValue = .KickDetect_PercentOfMaxSK
            ' This must be loaded before the zero-line elevation. The elevation's EditValueChanged
            ' handler only updates the slope panel when this box is already checked.
            chkeditWorkBackwardsSK.Checked = .KickDetect_WorkBackwardsSK
            rgZeroCrossingTypeSK.EditValue = .KickDetect_ZeroCrossingTypeSK
            ' Loading this raises EditValueChanged, which enables the slope panel when the value
            ' is above zero. For example, 5.0 enables it and 0.0 disables it.
            seditZeroLineElevationPercentage.EditValue = .KickDetect_ZeroLineElevationPercentageSK
            seditMaxSignalToleranceSK.EditValue = .KickDetect_MaxSignalToleranceSK

            ceditCheckForRepeats.Checked = .KickDetect_CheckForRepeats
            seditRepeatSearchRadiusSecondsSK.EditValue = .KickDetect_RepeatSearchRadiusSecondsSK
            seditRepeatSensitivitySK.EditValue = .KickDetect_RepeatSensitivitySK
            seditLookAheadSK.EditValue = .KickDetect_LookAheadSK

            rgBackwardSlopeTypeSK.EditValue = .KickDetect_BackwardSlopeTypeSK
            ' Loading the start value first sets the stop value's minimum to start plus 1. For
            ' example, a start of 5 gives a minimum of 6, so the stop value read on the next line
            ' must respect that bound.
            seditBackwardSlopeStartPercentageSK.EditValue = .KickDetect_BackwardSlopeStartPercentageSK
            seditBackwardSlopeStopPercentageSK.EditValue = .KickDetect_BackwardSlopeStopPercentageSK

        End With

    End Sub

    Private Sub sbtnSetDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles sbtnSetDefaults.Click
        ' Set everything as Default.
        ' -------------------------

        rgDetectionMethod.EditValue = "SKFILTER"

        ' These values only fill the controls; nothing is stored until the Go button is pressed.
        seditIgnoreAfterStartAG.EditValue = 0.5
        seditBoundaryAfterStartAG.EditValue = 17.0
        seditPercentofMaxAG.EditValue = 0.5
        seditMultipleAG.EditValue = 5
        seditSignificantPeakPercentAG.EditValue = 0.05
        seditLookAheadAG.EditValue = 0.5
        chkditWorkBackwardsAG.Checked = True
        rgZeroCrossingTypeAG.EditValue = "AUTOGAINED"

        seditIgnoreAfterStartSK.EditValue = 1.0
        seditBoundaryAfterStartSK.EditValue = 17.0
        seditPercentOfMaxSK.EditValue = 0.6
        chkeditWorkBackwardsSK.Checked = True
        rgZeroCrossingTypeSK.EditValue = "AUTOGAINED"
        seditZeroLineElevationPercentage.EditValue = 5.0
        seditMaxSignalToleranceSK.EditValue = 25.0
        ceditCheckForRepeats.Checked = True
        seditRepeatSearchRadiusSecondsSK.EditValue = 0.05
        seditRepeatSensitivitySK.EditValue = 0.2
        seditLookAheadSK.EditValue = 0.5

        rgBackwardSlopeTypeSK.EditValue = "SIMPLE"
        ' A start of 5.0 raises the stop minimum to 6.0 before the stop value of 25.0 is assigned.
        seditBackwardSlopeStartPercentageSK.EditValue = 5.0
        seditBackwardSlopeStopPercentageSK.EditValue = 25.0

    End Sub

    Private Sub ceditCheckForRepeats_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ceditCheckForRepeats.CheckedChanged

        ' The repeat search radius and sensitivity inputs are usable only while repeat checking is
        ' on.
        pcCheckForRepeats.Enabled = ceditCheckForRepeats.Checked

    End Sub

    Private Sub seditZeroLineElevationPercentage_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seditZeroLineElevationPercentage.EditValueChanged
        ' When working backwards is unchecked, the slope panel keeps whatever enabled state it
        ' last had.
        If chkeditWorkBackwardsSK.Checked Then
            ' The slope method panel is enabled only for a positive zero-line elevation.
            pcSlopeMethodSK.Enabled = (seditZeroLineElevationPercentage.EditValue > 0.0)
        End If
    End Sub

    Private Sub seditBackwardSlopeStartPercentageSK_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seditBackwardSlopeStartPercentageSK.EditValueChanged
        ' This keeps the stop percentage at least one above the start. For example, a start of 5.0
        ' sets the stop minimum to 6.0, and a start of 30.0 makes a stop of 25.0 fall below the
        ' minimum.
        seditBackwardSlopeStopPercentageSK.Properties.MinValue = seditBackwardSlopeStartPercentageSK.EditValue + 1.0
    End Sub
#End Region

End Class
