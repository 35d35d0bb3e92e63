''' <summary>
''' Edits a confidence-level translation table kept in My.Settings: fixed labels for 0 and 100, a
''' label for unhandled values, and six ascending upper bounds, each with its own label. Load and
''' Set Defaults fill the editors in the same order: widen every level range to 0–100, assign
''' values, then call UpdateRangeBoundaries to chain each level's minimum to the level below it.
''' Leaving any level editor rebuilds that chain. OK writes everything to settings and saves. Cancel
''' leaves settings untouched, and both buttons hide the form with a matching DialogResult.
''' </summary>
Public Class dxfrmTranslationOptions

    ''' <summary>
    ''' Nothing is written to My.Settings here, so any edits made since the form loaded are dropped,
    ''' and the caller sees Cancel.
    ''' </summary>
    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Resets every level editor to the full 0–100 range, so the values assigned next are not held
    ''' to minimums left over from the previous chain.
    ''' </summary>
    Private Sub SetWideRangeBoundaries()
        seditLevel1Max.Properties.MinValue = 0D
        seditLevel1Max.Properties.MaxValue = 100D
        seditLevel2Max.Properties.MinValue = 0D
        seditLevel2Max.Properties.MaxValue = 100D
        seditLevel3Max.Properties.MinValue = 0D
        seditLevel3Max.Properties.MaxValue = 100D
        seditLevel4Max.Properties.MinValue = 0D
        seditLevel4Max.Properties.MaxValue = 100D
        seditLevel5Max.Properties.MinValue = 0D
        seditLevel5Max.Properties.MaxValue = 100D
        seditLevel6Max.Properties.MinValue = 0D
        seditLevel6Max.Properties.MaxValue = 100D
    End Sub

    ''' <summary>
    ''' Makes the levels strictly ascending. Level 1 must be at least 0.01, and each later level's
    ''' minimum is the level below it plus 0.01. With the defaults 40, 60, 80, 90, 95 and 100, the
    ''' minimums for levels 2 to 6 become 40.01, 60.01, 80.01, 90.01 and 95.01. Every upper limit
    ''' stays 100.
    ''' </summary>
    Private Sub UpdateRangeBoundaries()
        seditLevel1Max.Properties.MinValue = 0.01D
        seditLevel1Max.Properties.MaxValue = 100D
        ' This reads each editor's current value, so it must run after the values are assigned.
        ' Calling it earlier would chain from stale numbers.
        seditLevel2Max.Properties.MinValue = seditLevel1Max.EditValue + 0.01
        seditLevel2Max.Properties.MaxValue = 100D

        seditLevel3Max.Properties.MinValue = seditLevel2Max.EditValue + 0.01
        seditLevel3Max.Properties.MaxValue = 100D

        seditLevel4Max.Properties.MinValue = seditLevel3Max.EditValue + 0.01
        seditLevel4Max.Properties.MaxValue = 100D

        seditLevel5Max.Properties.MinValue = seditLevel4Max.EditValue + 0.01
        seditLevel5Max.Properties.MaxValue = 100D

        seditLevel6Max.Properties.MinValue = seditLevel5Max.EditValue + 0.01
        seditLevel6Max.Properties.MaxValue = 100D
    End Sub

    ''' <summary>
    ''' Only the texts of the 0 and 100 rows are stored. Their numeric editors are always set to 0
    ''' and 100 on load.
    ''' </summary>
    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        With My.Settings
            .ConfidenceLevel_TranslateTable_ZeroText = teditZero.Text
            .ConfidenceLevel_TranslateTable_HundredText = teditHundred.Text
            .ConfidenceLevel_TranslateTable_UnhandledText = teditUnhandled.Text

            .ConfidenceLevel_TranslateTable_Level1Max = seditLevel1Max.EditValue
            .ConfidenceLevel_TranslateTable_Level1Text = teditLevel1.Text

            .ConfidenceLevel_TranslateTable_Level2Max = seditLevel2Max.EditValue
            .ConfidenceLevel_TranslateTable_Level2Text = teditLevel2.Text

            .ConfidenceLevel_TranslateTable_Level3Max = seditLevel3Max.EditValue
            .ConfidenceLevel_TranslateTable_Level3Text = teditLevel3.Text

            .ConfidenceLevel_TranslateTable_Level4Max = seditLevel4Max.EditValue
            .ConfidenceLevel_TranslateTable_Level4Text = teditLevel4.Text

            .ConfidenceLevel_TranslateTable_Level5Max = seditLevel5Max.EditValue
            .ConfidenceLevel_TranslateTable_Level5Text = teditLevel5.Text

            .ConfidenceLevel_TranslateTable_Level6Max = seditLevel6Max.EditValue
            .ConfidenceLevel_TranslateTable_Level6Text = teditLevel6.Text

            ' Persists the changes so the next load of this form reads the new table.
            .Save()
        End With
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Fills in a preset table without saving it. The settings change only if the user then presses
    ''' OK.
    ''' </summary>
    Private Sub sbtnSetDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnSetDefaults.Click
        ' This runs first so the preset values fit the editors no matter what chain the current
        ' values had built.
        SetWideRangeBoundaries()

        seditZero.EditValue = 0.0
        teditZero.Text = "FAILED"

        seditHundred.EditValue = 100.0
        teditHundred.Text = "PERFECT"

        teditUnhandled.Text = "UNKNOWN"

        seditLevel1Max.EditValue = 40.0
        teditLevel1.Text = "POOR"

        seditLevel2Max.EditValue = 60.0
        teditLevel2.Text = "FAIR"

        seditLevel3Max.EditValue = 80.0
        teditLevel3.Text = "GOOD"

        seditLevel4Max.EditValue = 90.0
        teditLevel4.Text = "VERY GOOD"

        seditLevel5Max.EditValue = 95.0
        teditLevel5.Text = "EXCELLENT"

        seditLevel6Max.EditValue = 100.0
        teditLevel6.Text = "EXCEPTIONAL"


        ' Rebuilds the chain from the preset values, giving the minimums 40.01 through 95.01.
        UpdateRangeBoundaries()
    End Sub

    Private Sub dxfrmTranslationOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This runs before the stored bounds are assigned, so a stored value below the old chained
        ' minimum is still accepted.
        SetWideRangeBoundaries()

        With My.Settings

            seditZero.EditValue = 0.0
            teditZero.Text = .ConfidenceLevel_TranslateTable_ZeroText

            seditHundred.EditValue = 100.0
            teditHundred.Text = .ConfidenceLevel_TranslateTable_HundredText

            teditUnhandled.Text = .ConfidenceLevel_TranslateTable_UnhandledText

            seditLevel1Max.EditValue = .ConfidenceLevel_TranslateTable_Level1Max
            teditLevel1.Text = .ConfidenceLevel_TranslateTable_Level1Text

            seditLevel2Max.EditValue = .ConfidenceLevel_TranslateTable_Level2Max
            teditLevel2.Text = .ConfidenceLevel_TranslateTable_Level2Text

            seditLevel3Max.EditValue = .ConfidenceLevel_TranslateTable_Level3Max
            teditLevel3.Text = .ConfidenceLevel_TranslateTable_Level3Text

            seditLevel4Max.EditValue = .ConfidenceLevel_TranslateTable_Level4Max
            teditLevel4.Text = .ConfidenceLevel_TranslateTable_Level4Text

            seditLevel5Max.EditValue = .ConfidenceLevel_TranslateTable_Level5Max
            teditLevel5.Text = .ConfidenceLevel_TranslateTable_Level5Text

            seditLevel6Max.EditValue = .ConfidenceLevel_TranslateTable_Level6Max
            teditLevel6.Text = .ConfidenceLevel_TranslateTable_Level6Text

        End With

        ' Chains the minimums from the values just loaded.
        UpdateRangeBoundaries()
    End Sub

    Private Sub seditLevel1Max_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles seditLevel1Max.Leave, _
                                                                                                seditLevel2Max.Leave, _
                                                                                                seditLevel3Max.Leave, _
                                                                                                seditLevel4Max.Leave, _
                                                                                                seditLevel5Max.Leave, _
                                                                                                seditLevel6Max.Leave
        ' Any level editor losing focus rebuilds the whole chain. For example, raising level 1 to
        ' 70 makes level 2's minimum 70.01.
        UpdateRangeBoundaries()
    End Sub
End Class
