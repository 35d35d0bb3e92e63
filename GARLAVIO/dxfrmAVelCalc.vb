' Collects well and gas inputs on a DevExpress dialog, derives a temperature gradient and critical
' properties from them, and passes them to MainCalcAVel to turn an echo return time into a fluid
' depth and joint count. Inputs persist through My.Settings: Shown loads them and Calculate saves
' them before doing anything else. The two Update helpers run from the matching EditValueChanged
' handlers and again before calculating, but do nothing while the form is hidden. The caller reads
' the result from AcousticVelocityCount and DialogResult; in batch mode only the settings are
' saved.
Imports DevExpress.XtraEditors

Public Class dxfrmAVelCalc
    ''' <summary>
    ''' Set by the caller; read only by sbtnS2SGP_Click, which rounds it to two decimals into the
    ''' wellhead pressure box.
    ''' </summary>
    Friend GaugePressure As Double
    ''' <summary>
    ''' Set by the caller; read only by sbtnMEP_Click, which rounds it the same way.
    ''' </summary>
    Friend ManuallyEnteredPressure As Double
    ''' <summary>
    ''' Receives the joint count from a successful calculation, not a velocity; it is left unchanged
    ''' on cancel, batch exit or a -999 result.
    ''' </summary>
    Friend AcousticVelocityCount As Double
    ''' <summary>
    ''' When True, Calculate only saves the settings and closes with OK, without computing or
    ''' changing AcousticVelocityCount.
    ''' </summary>
    Friend BatchProcess As Boolean = False
    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        ' DialogResult tells a ShowDialog caller that nothing was computed; Hide keeps the
        ' instance and its Friend fields available to that caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub rgAtmosphericPressure_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgAtmosphericPressure.EditValueChanged
        Dim SelectedString As String

        SelectedString = rgAtmosphericPressure.EditValue.ToString
        If SelectedString = "Specify" Then
            gcSpecifyAtmosphericPressure.Enabled = True
        Else
            seditSpecifiedAtmosphericPressure.EditValue = Convert.ToDouble(Me.rgAtmosphericPressure.EditValue)
            Me.gcSpecifyAtmosphericPressure.Enabled = False
        End If
    End Sub

    Private Sub rgTemperatureGradientType_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgTemperatureGradientType.EditValueChanged
        UpdateTemperatureGradient()
    End Sub

    Private Sub rgCriticalProperties_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgCriticalProperties.EditValueChanged
        UpdateCriticalProperties()
    End Sub

    Private Sub sbtnCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCalculate.Click
        ' Both helpers run again so the derived boxes match the current inputs even if an earlier
        ' change event was skipped while the form was hidden.
        UpdateTemperatureGradient()
        UpdateCriticalProperties()

        Dim Patm As Double
        Dim Length As Double
        Dim PCrit As Double
        Dim TCrit As Double
        Dim GasSpecificGravity As Double
        Dim TempGradImperial As Double
        Dim WellheadTemperature As Double
        Dim WellheadPressure As Double
        Dim ReturnTime As Double
        Dim NumJoints_Renamed As Double
        Dim fluidDepth As Single

        'save user values
        With My.Settings
            .AVCalc_AtmosphericPressure = Me.rgAtmosphericPressure.EditValue
            .AVCalc_SpecifiedAtmosphericPressure = Me.seditSpecifiedAtmosphericPressure.EditValue
            .AVCalc_GasSpecificGravity = Me.seditGasSpecificGravity.EditValue
            .AVCalc_AverageJointLength = Me.seditAverageJointLength.EditValue
            .AVCalc_WellheadTemperature = Me.seditWellheadTemperature.EditValue
            .AVCalc_TemperatureGradientType = Me.rgTemperatureGradientType.EditValue
            .AVCalc_SpecifiedTemperatureGradient = Me.seditSpecifiedTemperatureGradient.EditValue
            .AVCalc_BottomTemperature = Me.seditBottomTemperature.EditValue
            .AVCalc_MPP = Me.seditMPP.EditValue
            .AVCalc_CriticalProperties = Me.rgCriticalProperties.EditValue
            .AVCalc_CriticalTemperature = Me.seditCriticalTemperature.EditValue
            .AVCalc_CriticalPressure = Me.seditCriticalPressure.EditValue
            .Save()
        End With

        If BatchProcess = True Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Hide()
            Exit Sub
        End If

        ' Patm comes from the spin edit rather than the radio group, so a preset and a typed value
        ' take the same path.
        Patm = Me.seditSpecifiedAtmosphericPressure.EditValue
        WellheadTemperature = Me.seditWellheadTemperature.EditValue
        WellheadPressure = Me.seditWellheadPressure.EditValue
        TempGradImperial = Me.seditTempGradientImperial.EditValue
        GasSpecificGravity = Me.seditGasSpecificGravity.EditValue
        TCrit = Me.seditCriticalTemperature.EditValue
        PCrit = Me.seditCriticalPressure.EditValue
        'Return Time is divided by 2 since we are given travel time of the pulse up and down
        ReturnTime = Me.seditReturnTime.EditValue / 2
        Length = Me.seditAverageJointLength.EditValue

        Dim strResult As String


        fluidDepth = MainCalcAVel(Patm, WellheadTemperature, WellheadPressure, TempGradImperial, GasSpecificGravity, PCrit, TCrit, ReturnTime)

        ' -999.0 is the sentinel MainCalcAVel returns when its Z-factor step fails; the form then
        ' stays open so the user can change parameters.
        Select Case fluidDepth
            Case -999.0
                strResult = "Z-Factor calculations were out of range!  Please change parameters and try again."
                XtraMessageBox.Show(strResult, "Error!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case Else
                strResult = "Fluid Depth = " & Format(fluidDepth, "0.0") & " meter(s)." & ControlChars.NewLine & ControlChars.NewLine
                ' Example: a depth of 950 m with 9.5 m joints gives 100.0 joints. A zero joint
                ' length does not throw in Double division; it yields Infinity or NaN.
                NumJoints_Renamed = Math.Round((fluidDepth / Length), 4)
                strResult = strResult & String.Format("Total Joints = {0:0.0##}", NumJoints_Renamed) & ControlChars.NewLine & ControlChars.NewLine
                XtraMessageBox.Show(strResult, "Calculation Result", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.AcousticVelocityCount = NumJoints_Renamed
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Hide()
        End Select


    End Sub
    Private Sub UpdateCriticalProperties()
        ' EditValue changes raised before the form is shown, such as while settings load, are
        ' ignored here; Shown calls this again afterwards.
        If Me.Visible = False Then
            Exit Sub
        End If
        Dim GasSpecificGravity As Double
        Dim PCrit As Double
        Dim TCrit As Double
        Dim SelectedString As String

        SelectedString = Me.rgCriticalProperties.EditValue.ToString
        ' Values outside "Calculate" and "Specify" change nothing, leaving both boxes as they
        ' were.
        If SelectedString = "Calculate" Then
            GasSpecificGravity = Me.seditGasSpecificGravity.EditValue
            ' Gravities outside (0, 2] fall to the else branch and zero both values instead of
            ' extrapolating the linear formulas.
            If (GasSpecificGravity > 0) And (GasSpecificGravity <= 2) Then
                ' Example: gravity 0.7 gives TCrit = (170.491 + 215.141) / 1.8 ≈ 214.24 and PCrit
                ' = (709.604 - 41.103) * 6.894757 ≈ 4609.2.
                TCrit = ((170.491 + (307.344 * GasSpecificGravity)) / 1.8)
                PCrit = ((709.604 - (58.718 * GasSpecificGravity)) * 6.894757)
                Me.seditCriticalTemperature.EditValue = TCrit
                Me.seditCriticalPressure.EditValue = PCrit
            Else
                Me.seditCriticalTemperature.EditValue = 0
                Me.seditCriticalPressure.EditValue = 0
            End If
            ' Calculated values are read-only so they always match the gravity; "Specify" unlocks
            ' them for manual entry.
            Me.seditCriticalTemperature.Properties.ReadOnly = True
            Me.seditCriticalPressure.Properties.ReadOnly = True
        ElseIf SelectedString = "Specify" Then
            Me.seditCriticalTemperature.Properties.ReadOnly = False
            Me.seditCriticalPressure.Properties.ReadOnly = False
        End If
    End Sub
    Private Sub UpdateTemperatureGradient()
        Dim SelectedString As String
        Dim TempGradSIUnits As Double
        Dim TempGradImperial As Double
        Dim TBottom As Double
        Dim TSurface As Double
        Dim MPP As Double

        'exit if not visible
        If Me.Visible = False Then
            Exit Sub
        End If

        ' All four inputs are read before branching, because the "Calculate" branch writes back
        ' into the specified-gradient box.
        TempGradSIUnits = Me.seditSpecifiedTemperatureGradient.EditValue
        TBottom = Me.seditBottomTemperature.EditValue
        TSurface = Me.seditWellheadTemperature.EditValue
        MPP = Me.seditMPP.EditValue
        SelectedString = Me.rgTemperatureGradientType.EditValue.ToString


        If (SelectedString = "Specify") Then
            ' Multiplying by 1.8 rescales the per-degree gradient from Celsius to Fahrenheit
            ' degrees; for example, 0.035 becomes 0.063, which is the value Calculate passes on.
            TempGradImperial = TempGradSIUnits * 1.8
            Me.seditTempGradientImperial.EditValue = TempGradImperial
            Me.gcCalculateTemperatureGradient.Visible = False
            ' Both group controls share one position, so only the visible one occupies the slot.
            Me.gcCalculateTemperatureGradient.Left = Me.gcSpecifyTemperatureGradient.Left
            Me.gcCalculateTemperatureGradient.Top = Me.gcSpecifyTemperatureGradient.Top
            Me.gcSpecifyTemperatureGradient.Visible = True
        ElseIf (SelectedString = "Calculate") Then
            ' A zero or negative MPP would divide by zero or flip the sign, so both gradients are
            ' set to 0 instead.
            If (MPP > 0) Then
                ' Example: bottom 80, surface 10, MPP 2000 gives (80 - 10) / 2000 = 0.035, then
                ' 0.063 after scaling.
                TempGradSIUnits = (TBottom - TSurface) / MPP
                TempGradImperial = TempGradSIUnits * 1.8
            Else
                TempGradSIUnits = 0
                TempGradImperial = 0
            End If
            ' Writing this box raises its own EditValueChanged, which re-enters this method; that
            ' pass recomputes the same values, so the re-entry settles.
            Me.seditSpecifiedTemperatureGradient.EditValue = TempGradSIUnits
            Me.seditTempGradientImperial.EditValue = TempGradImperial
            Me.gcSpecifyTemperatureGradient.Visible = False
            Me.gcCalculateTemperatureGradient.Left = Me.gcSpecifyTemperatureGradient.Left
            Me.gcCalculateTemperatureGradient.Top = Me.gcSpecifyTemperatureGradient.Top
            Me.gcCalculateTemperatureGradient.Visible = True
        End If
    End Sub

    Private Sub seditWellheadTemperature_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seditWellheadTemperature.EditValueChanged
        UpdateTemperatureGradient()
    End Sub

    Private Sub seditMPP_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seditMPP.EditValueChanged
        UpdateTemperatureGradient()
    End Sub

    Private Sub seditBottomTemperature_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seditBottomTemperature.EditValueChanged
        UpdateTemperatureGradient()
    End Sub

    Private Sub seditGasSpecificGravity_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seditGasSpecificGravity.EditValueChanged
        UpdateCriticalProperties()
    End Sub

    Private Sub seditSpecifiedTemperatureGradient_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seditSpecifiedTemperatureGradient.EditValueChanged
        UpdateTemperatureGradient()
    End Sub

    Private Sub dxfrmAVelCalc_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        'load user settings
        With My.Settings
            ' Each assignment can raise a change handler, but the helpers have not yet run with
            ' the full set, so they are called explicitly once loading finishes.
            Me.rgAtmosphericPressure.EditValue = .AVCalc_AtmosphericPressure
            Me.seditSpecifiedAtmosphericPressure.EditValue = .AVCalc_SpecifiedAtmosphericPressure
            Me.seditGasSpecificGravity.EditValue = .AVCalc_GasSpecificGravity
            Me.seditAverageJointLength.EditValue = .AVCalc_AverageJointLength
            Me.seditWellheadTemperature.EditValue = .AVCalc_WellheadTemperature
            Me.rgTemperatureGradientType.EditValue = .AVCalc_TemperatureGradientType
            Me.seditSpecifiedTemperatureGradient.EditValue = .AVCalc_SpecifiedTemperatureGradient
            Me.seditBottomTemperature.EditValue = .AVCalc_BottomTemperature
            Me.seditMPP.EditValue = .AVCalc_MPP
            Me.rgCriticalProperties.EditValue = .AVCalc_CriticalProperties
            Me.seditCriticalTemperature.EditValue = .AVCalc_CriticalTemperature
            Me.seditCriticalPressure.EditValue = .AVCalc_CriticalPressure
        End With
        ' A preset loaded unchanged raises no EditValueChanged, so it is copied into the spin edit here.
        rgAtmosphericPressure_EditValueChanged(Me, EventArgs.Empty)

        'update user values
        UpdateCriticalProperties()
        UpdateTemperatureGradient()
    End Sub

    Private Sub sbtnMEP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnMEP.Click
        ' Rounded to two decimals before display; the result only becomes an input when Calculate
        ' reads the box.
        seditWellheadPressure.EditValue = Math.Round(Me.ManuallyEnteredPressure, 2)
    End Sub


    Private Sub sbtnS2SGP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnS2SGP.Click
        seditWellheadPressure.EditValue = Math.Round(Me.GaugePressure, 2)
    End Sub

    Private Sub sbtnSetDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnSetDefaults.Click
        ' Setting the preset fires the change handler; the next line repeats that copy in case the
        ' group already held "93.0" and raised no event.
        Me.rgAtmosphericPressure.EditValue = "93.0" 'Atmospheric Pressure
        Me.seditSpecifiedAtmosphericPressure.EditValue = Convert.ToDouble(Me.rgAtmosphericPressure.EditValue)
        Me.seditGasSpecificGravity.EditValue = 0.7 'Gas Specific Gravity
        Me.seditAverageJointLength.EditValue = 9.5 'Average Joint Length
        Me.seditWellheadTemperature.EditValue = 0.0 'Mean Annual Temperature
        Me.rgTemperatureGradientType.EditValue = "Specify"
        Me.seditSpecifiedTemperatureGradient.EditValue = 0.035
        Me.seditBottomTemperature.EditValue = 0.0
        Me.seditMPP.EditValue = 0.0
        ' Switching to "Calculate" fills the critical boxes from the gravity, but the two lines
        ' after it then set both boxes to 0.0 directly.
        Me.rgCriticalProperties.EditValue = "Calculate"
        Me.seditCriticalTemperature.EditValue = 0.0
        Me.seditCriticalPressure.EditValue = 0.0
    End Sub
End Class
