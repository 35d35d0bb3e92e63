''' <summary>
''' Lets the user choose one named treatment for each of six data traces and hands the choices back.
''' The constructor stores the six incoming names in the Friend fields and ticks the matching check
''' edits. The Apply handler reads the ticks back into the same fields, optionally writes them to
''' My.Settings as new defaults, and ends the dialog with OK. The defaults button changes only the
''' ticks, so nothing is stored until Apply is pressed. The names passed in must match the Case
''' labels exactly for a box to be ticked.
''' </summary>
Public Class dxfrmDataTreatments

    ''' <summary>
    ''' Each field holds the current choice for one trace as display text. It starts as the
    ''' constructor argument and only Apply overwrites it, so if the dialog is left without Apply it
    ''' still equals what was passed in.
    ''' </summary>
    Friend strRawSignalType As String = ""
    Friend strAutoAveragedType As String = ""
    Friend strCollarFilterType As String = ""
    Friend strPeaksOnlyType As String = ""
    Friend strFluidKickTraceType As String = ""
    Friend strStartOfDataTraceType As String = ""

    ''' <summary>
    ''' Intialization
    ''' </summary>
    Public Sub New(ByVal RawSignalType As String, ByVal AutoAveragedType As String, ByVal CollarFilterType As String, ByVal PeaksOnlyType As String, ByVal FluidKickTraceType As String, ByVal StartOfDataTraceType As String)

        ' The fields are assigned before InitializeComponent, but the check edits exist only after
        ' that call, which is why the Select blocks that tick them come afterwards.
        strRawSignalType = RawSignalType
        strAutoAveragedType = AutoAveragedType
        strCollarFilterType = CollarFilterType
        strPeaksOnlyType = PeaksOnlyType
        strFluidKickTraceType = FluidKickTraceType
        strStartOfDataTraceType = StartOfDataTraceType

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Select Case strRawSignalType
            ' Matching is exact; an empty or unrecognised name falls through every Case and leaves
            ' the check edits as the designer set them.
            Case "Standard" : ceditRawSignal_Standard.Checked = True
            Case "Custom" : ceditRawSignal_Custom.Checked = True
        End Select

        Select Case strAutoAveragedType
            Case "Standard" : ceditAutoAveraged_Standard.Checked = True
            Case "Custom" : ceditAutoAveraged_Custom.Checked = True
        End Select

        Select Case strCollarFilterType
            Case "Original" : ceditCollarFiltered_Original.Checked = True
            Case "Normal Standard" : ceditCollarFiltered_Normal_Standard.Checked = True
            Case "Normal Narrow" : ceditCollarFiltered_Normal_Narrow.Checked = True
            Case "Normal Fine" : ceditCollarFiltered_Normal_Fine.Checked = True
            Case "CO2 Standard" : ceditCollarFiltered_CO2_Standard.Checked = True
            Case "CO2 Narrow" : ceditCollarFiltered_CO2_Narrow.Checked = True
            Case "CO2 Fine" : ceditCollarFiltered_CO2_Fine.Checked = True
            Case "Custom" : ceditCollarFiltered_Custom.Checked = True
        End Select

        Select Case strPeaksOnlyType
            Case "Standard" : ceditPeaksOnly_Standard.Checked = True
            Case "Custom" : ceditPeaksOnly_Custom.Checked = True
        End Select

        ' Reads the parameter rather than the field; both hold the same value at this point, so
        ' the result is identical.
        Select Case FluidKickTraceType
            Case "1 (Newer Method)" : ceditFluidKick_1_Newer_Method.Checked = True
            Case "2 (Original Method)" : ceditFluidKick_2_Original_Method.Checked = True
            Case "Minimal" : ceditFluidKick_Minimal.Checked = True
            Case "Moderate" : ceditFluidKick_Moderate.Checked = True
            Case "Aggressive" : ceditFluidKick_Aggressive.Checked = True
            Case "Extreme" : ceditFluidKick_Extreme.Checked = True
            Case "Custom" : ceditFluidKick_Custom.Checked = True
        End Select

        Select Case StartOfDataTraceType
            Case "Standard" : ceditStartOfData_Standard.Checked = True
            Case "Autogained" : ceditStartOfData_Autogained.Checked = True
            Case "Custom" : ceditStartOfData_Custom.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Apply changes
    ''' </summary>
    Private Sub sbtnApply_Click(sender As Object, e As EventArgs) Handles sbtnApply.Click
        ' The With block serves only the My.Settings writes at the bottom; the If chains in
        ' between read the form's own controls.
        With My.Settings
            ' The new data treatment states
            If ceditRawSignal_Standard.Checked = True Then strRawSignalType = "Standard" _
            Else If ceditRawSignal_Custom.Checked = True Then strRawSignalType = "Custom"

            ' Each chain takes the first ticked box in its order; if none is ticked, the field
            ' keeps the value given to the constructor.
            If ceditAutoAveraged_Standard.Checked = True Then strAutoAveragedType = "Standard" _
            Else If ceditAutoAveraged_Custom.Checked = True Then strAutoAveragedType = "Custom"

            ' These labels are the same strings the constructor matches on, so a value saved here
            ' and later passed back in ticks the same box again; renaming a label on one side only
            ' breaks that round trip.
            If ceditCollarFiltered_Original.Checked = True Then strCollarFilterType = "Original" _
            Else If ceditCollarFiltered_Normal_Standard.Checked = True Then strCollarFilterType = "Normal Standard" _
            Else If ceditCollarFiltered_Normal_Narrow.Checked = True Then strCollarFilterType = "Normal Narrow" _
            Else If ceditCollarFiltered_Normal_Fine.Checked = True Then strCollarFilterType = "Normal Fine" _
            Else If ceditCollarFiltered_CO2_Standard.Checked = True Then strCollarFilterType = "CO2 Standard" _
            Else If ceditCollarFiltered_CO2_Narrow.Checked = True Then strCollarFilterType = "CO2 Narrow" _
            Else If ceditCollarFiltered_CO2_Fine.Checked = True Then strCollarFilterType = "CO2 Fine" _
            Else If ceditCollarFiltered_Custom.Checked = True Then strCollarFilterType = "Custom"

            If ceditPeaksOnly_Standard.Checked = True Then strPeaksOnlyType = "Standard" _
            Else If ceditPeaksOnly_Custom.Checked = True Then strPeaksOnlyType = "Custom"

            If ceditFluidKick_1_Newer_Method.Checked = True Then strFluidKickTraceType = "1 (Newer Method)" _
            Else If ceditFluidKick_2_Original_Method.Checked = True Then strFluidKickTraceType = "2 (Original Method)" _
            Else If ceditFluidKick_Minimal.Checked = True Then strFluidKickTraceType = "Minimal" _
            Else If ceditFluidKick_Moderate.Checked = True Then strFluidKickTraceType = "Moderate" _
            Else If ceditFluidKick_Aggressive.Checked = True Then strFluidKickTraceType = "Aggressive" _
            Else If ceditFluidKick_Extreme.Checked = True Then strFluidKickTraceType = "Extreme" _
            Else If ceditFluidKick_Custom.Checked = True Then strFluidKickTraceType = "Custom"

            If ceditStartOfData_Standard.Checked = True Then strStartOfDataTraceType = "Standard" _
            Else If ceditStartOfData_Autogained.Checked = True Then strStartOfDataTraceType = "Autogained" _
            Else If ceditStartOfData_Custom.Checked = True Then strStartOfDataTraceType = "Custom"

            ' The apply type is compared as text. With "Both" or "Global" the choices are also
            ' stored as defaults, and any other value updates only the fields. An EditValue of
            ' Nothing would make ToString throw.
            Select Case rgApplyType.EditValue.ToString
                Case "Both", "Global"
                    ' Save the current settings as the new defaults.
                    .DataMassageMethod_RawSignal = strRawSignalType
                    .DataMassageMethod_AutoAveraged = strAutoAveragedType
                    .DataMassageMethod_Collars = strCollarFilterType
                    .DataMassageMethod_PeaksOnly = strPeaksOnlyType
                    .DataMassageMethod_FluidKick = strFluidKickTraceType
                    .DataMassageMethod_StartOfData = strStartOfDataTraceType
                    ' Save persists the settings so that the new defaults outlive this session.
                    .Save()
            End Select
        End With

        ' An OK result tells a modal caller that the choices were applied; hiding rather than
        ' disposing keeps the updated fields readable afterwards.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Hide()


    End Sub

    ''' <summary>
    ''' Reset the data treatment params 
    ''' </summary>
    Private Sub sbtnSetDefaults_Click(sender As Object, e As EventArgs) Handles sbtnSetDefaults.Click
        ' Reset to defaults
        ceditRawSignal_Standard.Checked = True
        ' Only the ticks change here; the fields and My.Settings stay untouched until Apply reads
        ' these boxes back.
        ceditAutoAveraged_Standard.Checked = True
        ceditCollarFiltered_Original.Checked = True
        ceditPeaksOnly_Standard.Checked = True
        ' The fluid kick default is Aggressive, not the first option in its list, and the collar
        ' filter default is Original.
        ceditFluidKick_Aggressive.Checked = True
        ceditStartOfData_Standard.Checked = True
    End Sub
End Class
