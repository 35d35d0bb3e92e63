' Options dialog for the smart shot count settings. The constructor copies nine values from
' My.Settings into the editors, and OK copies them back and saves them. Cancel leaves the settings
' untouched. Set Defaults only changes the editors, so its values are kept only if OK is clicked
' afterward. Both buttons set DialogResult for the caller and hide the form rather than closing
' it.
Imports DevExpress.XtraEditors

Public Class dxfrmADDCountOverallOptions

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        With My.Settings
            ' Setting Checked on the two check boxes below raises their CheckedChanged handlers
            ' only when the loaded value differs from the current one. Those handlers then enable
            ' or disable the dependent editors.
            Me.seditMinimumChartLengthSeconds.EditValue = .SmartShotCount_MinimumIntervalSeconds
            Me.teditChartTooShort.Text = .SmartShotCount_LessThanMinimumText
            Me.rgShortChartMethod.EditValue = .SmartShotCount_LessThanMinimumMethod
            Me.ceditEnforceAbsoluteAcousticVelocityLimits.Checked = .SmartShotCount_EnforceAbsoluteAcousticVelocityLimits
            Me.seditMinimumAcceptedVelocity.EditValue = .SmartShotCount_MinAbsoluteAcousticVelocityLimits
            Me.seditMaximumAcceptedVelocity.EditValue = .SmartShotCount_MaxAbsoluteAcousticVelocityLimits
            Me.ceditEnforceAverageAcousticVelocityLimits.Checked = .SmartShotCount_EnforceAverageAcousticVelocityLimits
            Me.seditAverageVelocityTolerance.EditValue = .SmartShotCount_AverageAcousticVelocityVariancePercentage
            Me.rgFailedReadingMethod.EditValue = .SmartShotCount_DefaultFailureMethod
        End With
    End Sub

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        ' Edits are simply dropped here. My.Settings still holds the values loaded in the
        ' constructor.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        'Called when the user clicks the 'OK' button
        'manually apply any changes here.
        With My.Settings
            ' CSng turns a Nothing EditValue into 0 and throws on a non-numeric value. If it
            ' throws, Save below is never reached.
            .SmartShotCount_MinimumIntervalSeconds = CSng(Me.seditMinimumChartLengthSeconds.EditValue)
            .SmartShotCount_LessThanMinimumText = Me.teditChartTooShort.Text
            .SmartShotCount_LessThanMinimumMethod = CStr(Me.rgShortChartMethod.EditValue)
            .SmartShotCount_EnforceAbsoluteAcousticVelocityLimits = Me.ceditEnforceAbsoluteAcousticVelocityLimits.Checked
            .SmartShotCount_MinAbsoluteAcousticVelocityLimits = CSng(Me.seditMinimumAcceptedVelocity.EditValue)
            .SmartShotCount_MaxAbsoluteAcousticVelocityLimits = CSng(Me.seditMaximumAcceptedVelocity.EditValue)
            .SmartShotCount_EnforceAverageAcousticVelocityLimits = Me.ceditEnforceAverageAcousticVelocityLimits.Checked
            .SmartShotCount_AverageAcousticVelocityVariancePercentage = CSng(Me.seditAverageVelocityTolerance.EditValue)
            .SmartShotCount_DefaultFailureMethod = CStr(Me.rgFailedReadingMethod.EditValue)
            ' Without Save, the new values would last only for the current session.
            .Save()
        End With

        ' Then close the form
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub sbtnSetDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnSetDefaults.Click
        ' Defaults go only into the editors. Changing the check boxes here also runs the Enabled
        ' handlers below. The radio values "Peak-Based Count" and "Zero" select an item only if
        ' they match the values the radio groups define.
        Me.seditMinimumChartLengthSeconds.EditValue = 0.75
        Me.teditChartTooShort.Text = "TOO SHORT"
        Me.rgShortChartMethod.EditValue = "Peak-Based Count"
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.Checked = True
        Me.seditMinimumAcceptedVelocity.EditValue = 25.0
        Me.seditMaximumAcceptedVelocity.EditValue = 50.0
        Me.ceditEnforceAverageAcousticVelocityLimits.Checked = False
        Me.seditAverageVelocityTolerance.EditValue = 15.0
        Me.rgFailedReadingMethod.EditValue = "Zero"
    End Sub

    Private Sub ceditEnforceAbsoluteAcousticVelocityLimits_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditEnforceAbsoluteAcousticVelocityLimits.CheckedChanged
        ' The velocity bounds are still saved on OK while disabled, so their stored values survive
        ' turning enforcement off.
        Me.seditMinimumAcceptedVelocity.Enabled = Me.ceditEnforceAbsoluteAcousticVelocityLimits.Checked
        Me.seditMaximumAcceptedVelocity.Enabled = Me.ceditEnforceAbsoluteAcousticVelocityLimits.Checked
    End Sub

    Private Sub ceditEnforceAverageAcousticVelocityLimits_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditEnforceAverageAcousticVelocityLimits.CheckedChanged
        ' The tolerance is editable only while average limits are enforced, but it is still saved
        ' either way.
        Me.seditAverageVelocityTolerance.Enabled = Me.ceditEnforceAverageAcousticVelocityLimits.Checked
    End Sub

End Class
