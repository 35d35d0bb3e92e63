''' <summary>
''' A dialog for editing three weights and a combining method ("multiply" or additive) for a
''' confidence-level number, stored in My.Settings. Load copies the settings into the editors and
''' calls UpdateFormula. Every editor change reruns UpdateFormula, which previews the formula text
''' and enables OK only when the combined weight is positive. OK writes the values back and saves
''' them. Cancel only hides the form, so the settings stay as they were. Both buttons hide rather
''' than close.
''' </summary>
Public Class dxfrmConfidenceLevelOptions

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Hide()
    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        With My.Settings
            ' The editor values are cast to Single for the settings. Nothing is persisted until
            ' Save runs below.
            .ConfidenceLevel_CalcOptions_SpacingCoverageWeight = CType(seditSpacingCoverageWeight.EditValue, Single)
            .ConfidenceLevel_CalcOptions_AverageHitsWeight = CType(seditAverageHitsWeight.EditValue, Single)
            .ConfidenceLevel_CalcOptions_SpreadUniformityWeight = CType(seditSpreadUniformityWeight.EditValue, Single)
            .ConfidenceLevel_CalcOptions_Method = CStr(rgCalculationMethod.EditValue)
            .Save()
        End With
        DialogResult = Windows.Forms.DialogResult.OK
        Hide()
    End Sub

    Private Sub UpdateFormula()
        ' Change events can fire before a method is chosen, for example during Load. Without this
        ' guard, ToString on Nothing would throw.
        If IsNothing(rgCalculationMethod.EditValue) Then Return
        Dim count As Double
        Dim sumWts As Double = 100.0
        count = 1.0
        Select Case rgCalculationMethod.EditValue.ToString
            Case "multiply"
                ' With weights 5, 1 and 4, this gives 500 × 100 × 400 = 20,000,000 and a divisor
                ' of 200,000. Any zero weight makes the product zero, which marks the formula
                ' invalid.
                sumWts = (100.0 * seditSpacingCoverageWeight.EditValue) * (100.0 * seditAverageHitsWeight.EditValue) * (100.0 * seditSpreadUniformityWeight.EditValue)
            ' Any method other than "multiply", including "add", is treated as additive. Weights
            ' 5, 1 and 4 give 1000, so the divisor is 10.
            Case Else
                sumWts = 100.0 * seditSpacingCoverageWeight.EditValue + 100.0 * seditAverageHitsWeight.EditValue + 100.0 * seditSpreadUniformityWeight.EditValue
        End Select
        ' A non-positive total disables OK, so a formula with a zero or negative divisor cannot be
        ' saved.
        If sumWts > 0 Then
            count = sumWts / 100.0
            Select Case rgCalculationMethod.EditValue.ToString
                Case "multiply"
                    lcFormula.Text = String.Format("Confidence Level Number = ( ({0:n2} x Spacing Coverage) x ({1:n2} x Average 'HITS') x ({2:n2} x Spread Uniformity) ) / {3:n2}", seditSpacingCoverageWeight.EditValue, seditAverageHitsWeight.EditValue, seditSpreadUniformityWeight.EditValue, count)
                Case Else
                    lcFormula.Text = String.Format("Confidence Level Number = ( ({0:n2} x Spacing Coverage) + ({1:n2} x Average 'HITS') + ({2:n2} x Spread Uniformity) ) / {3:n2}", seditSpacingCoverageWeight.EditValue, seditAverageHitsWeight.EditValue, seditSpreadUniformityWeight.EditValue, count)
            End Select
            sbtnOK.Enabled = True
        Else
            count = 0
            lcFormula.Text = "FORMULA:  <invalid>"
            sbtnOK.Enabled = False
        End If
    End Sub

    Private Sub seditSpacingCoverageWeight_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seditSpacingCoverageWeight.EditValueChanged
        UpdateFormula()
    End Sub

    Private Sub seditAverageHitsWeight_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seditAverageHitsWeight.EditValueChanged
        UpdateFormula()
    End Sub

    Private Sub seditSpreadUniformityWeight_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seditSpreadUniformityWeight.EditValueChanged
        UpdateFormula()
    End Sub

    Private Sub rgCalculationMethod_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgCalculationMethod.EditValueChanged
        UpdateFormula()
    End Sub

    Private Sub dxfrmConfidenceLevelOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With My.Settings
            ' Assigning EditValue raises EditValueChanged, so UpdateFormula may run several times
            ' during Load.
            seditSpacingCoverageWeight.EditValue = .ConfidenceLevel_CalcOptions_SpacingCoverageWeight
            seditAverageHitsWeight.EditValue = .ConfidenceLevel_CalcOptions_AverageHitsWeight
            seditSpreadUniformityWeight.EditValue = .ConfidenceLevel_CalcOptions_SpreadUniformityWeight
            rgCalculationMethod.EditValue = .ConfidenceLevel_CalcOptions_Method
        End With
        ' This final call keeps the label accurate even when no change event fired, such as when
        ' the loaded values equal the editors' current ones.
        UpdateFormula()
    End Sub

    Private Sub sbtnSetDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnSetDefaults.Click
        ' These defaults give an additive divisor of 10. They take effect through the change
        ' handlers, but they are saved only when OK is clicked.
        seditSpacingCoverageWeight.EditValue = 5.0
        seditAverageHitsWeight.EditValue = 1.0
        seditSpreadUniformityWeight.EditValue = 4.0
        rgCalculationMethod.EditValue = "add"
    End Sub

End Class
