''' <summary>
''' A settings dialog for the post-initial smart shot count options, loading each saved value from
''' My.Settings into its editor when constructed. OK copies every editor back and saves, while
''' Cancel and closing leave the stored settings untouched. Set Defaults only refills the editors,
''' so defaults persist only if OK follows. The CheckedChanged handlers keep dependent editors
''' enabled only while their controlling box is checked, and both buttons hide the form rather than
''' close it, leaving DialogResult for the caller to read.
''' </summary>
Public Class dxfrmTenCollarSelectionOptions

  Public Sub New()
    InitializeComponent()

    With My.Settings
      Me.seditFlipForward_NumPeaks.EditValue = .SmartShotCount_PostInitial_FlipForward_NumPeaks
      Me.ceditForceSnap.Checked = .SmartShotCount_PostInitial_ForceSnap
      ' EnsureTenCollars is loaded before the two boxes it controls, so if it comes in checked its
      ' handler may clear and disable them before their own saved values are applied just below.
      Me.ceditEnsureTenCollars.Checked = .SmartShotCount_PostInitial_EnsureTenCollars
      Me.ceditRollBackToTenCollars.Checked = .SmartShotCount_PostInitial_RollBackToTenCollars
      Me.ceditMoveForwardToTenCollars.Checked = .SmartShotCount_PostInitial_MoveForwardToTenCollars
      Me.ceditEnforceRollingTolerance.Checked = .SmartShotCount_PostInitial_EnforceRollingTolerance
      Me.seditRollingTolerance_Percentage.EditValue = .SmartShotCount_PostInitial_RollingTolerance_Percentage
      Me.ceditEnsureMinimumHits.Checked = .SmartShotCount_PostInitial_EnsureMinimumHits
      Me.seditMinimumHitsRequired.EditValue = .SmartShotCount_PostInitial_MinimumHitsRequired
      Me.seditHit_Tolerance_Joints.EditValue = .SmartShotCount_PostInitial_Hit_Tolerance_Joints
      Me.ceditEnsure_Equally_Sized_Collars.Checked = .SmartShotCount_PostInitial_Ensure_Equally_Sized_Collars
      Me.seditEqually_Sized_Collar_Tolerance_Percentage.EditValue = .SmartShotCount_PostInitial_Equally_Sized_Collar_Tolerance_Percentage
    End With

  End Sub

  Private Sub sbtnCancel_Click(sender As System.Object, e As System.EventArgs) Handles sbtnCancel.Click
    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Hide()
  End Sub

  Private Sub sbtnOK_Click(sender As System.Object, e As System.EventArgs) Handles sbtnOK.Click
    With My.Settings
      ' EditValue is an Object, so each spin editor value relies on implicit conversion to the
      ' setting's type, and an unconvertible value throws here before anything is saved.
      .SmartShotCount_PostInitial_FlipForward_NumPeaks = Me.seditFlipForward_NumPeaks.EditValue
      .SmartShotCount_PostInitial_ForceSnap = Me.ceditForceSnap.Checked
      .SmartShotCount_PostInitial_EnsureTenCollars = Me.ceditEnsureTenCollars.Checked
      .SmartShotCount_PostInitial_RollBackToTenCollars = Me.ceditRollBackToTenCollars.Checked
      .SmartShotCount_PostInitial_MoveForwardToTenCollars = Me.ceditMoveForwardToTenCollars.Checked
      .SmartShotCount_PostInitial_EnforceRollingTolerance = Me.ceditEnforceRollingTolerance.Checked
      .SmartShotCount_PostInitial_RollingTolerance_Percentage = Me.seditRollingTolerance_Percentage.EditValue
      .SmartShotCount_PostInitial_EnsureMinimumHits = Me.ceditEnsureMinimumHits.Checked
      .SmartShotCount_PostInitial_MinimumHitsRequired = Me.seditMinimumHitsRequired.EditValue
      .SmartShotCount_PostInitial_Hit_Tolerance_Joints = Me.seditHit_Tolerance_Joints.EditValue
      .SmartShotCount_PostInitial_Ensure_Equally_Sized_Collars = Me.ceditEnsure_Equally_Sized_Collars.Checked
      .SmartShotCount_PostInitial_Equally_Sized_Collar_Tolerance_Percentage = Me.seditEqually_Sized_Collar_Tolerance_Percentage.EditValue

      ' Without Save the new values would last only for the running session and be lost on
      ' restart.
      .Save()
    End With
    Me.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.Hide()
  End Sub

  Private Sub sbtnSetDefaults_Click(sender As System.Object, e As System.EventArgs) Handles sbtnSetDefaults.Click
    ' These values go only into the editors; nothing is persisted until OK, so Cancel discards
    ' them.
    Me.seditFlipForward_NumPeaks.EditValue = 10
    Me.ceditForceSnap.Checked = True
    Me.ceditEnsureTenCollars.Checked = False
    Me.ceditRollBackToTenCollars.Checked = True
    Me.ceditMoveForwardToTenCollars.Checked = True
    Me.ceditEnforceRollingTolerance.Checked = True
    Me.seditRollingTolerance_Percentage.EditValue = 15
    Me.ceditEnsureMinimumHits.Checked = True
    Me.seditMinimumHitsRequired.EditValue = 9
    Me.seditHit_Tolerance_Joints.EditValue = 0.1
    Me.ceditEnsure_Equally_Sized_Collars.Checked = True
    Me.seditEqually_Sized_Collar_Tolerance_Percentage.EditValue = 12
  End Sub

  Private Sub ceditEnsure_Equally_Sized_Collars_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditEnsure_Equally_Sized_Collars.CheckedChanged
    ' Disabling only locks the editor; its value is kept and still written back on OK.
    Me.seditEqually_Sized_Collar_Tolerance_Percentage.Enabled = Me.ceditEnsure_Equally_Sized_Collars.Checked
  End Sub

  Private Sub ceditEnsureMinimumHits_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditEnsureMinimumHits.CheckedChanged
    ' Both the required hit count and the joint tolerance depend on the one checkbox.
    Me.seditMinimumHitsRequired.Enabled = Me.ceditEnsureMinimumHits.Checked
    Me.seditHit_Tolerance_Joints.Enabled = Me.ceditEnsureMinimumHits.Checked
  End Sub

  Private Sub ceditEnforceRollingTolerance_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditEnforceRollingTolerance.CheckedChanged
    Me.seditRollingTolerance_Percentage.Enabled = Me.ceditEnforceRollingTolerance.Checked
  End Sub

  Private Sub ceditEnsureTenCollars_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditEnsureTenCollars.CheckedChanged
    ' Ensuring ten collars excludes the roll back and move forward options. When it becomes
    ' checked, Not Checked evaluates to False, clearing both boxes, and they are locked.
    ' Unchecking it only re-enables them and does not restore their earlier checks.
    If Me.ceditEnsureTenCollars.Checked Then
      Me.ceditRollBackToTenCollars.Checked = Not Me.ceditEnsureTenCollars.Checked
      Me.ceditRollBackToTenCollars.Enabled = False

      Me.ceditMoveForwardToTenCollars.Checked = Not Me.ceditEnsureTenCollars.Checked
      Me.ceditMoveForwardToTenCollars.Enabled = False
    Else
      Me.ceditRollBackToTenCollars.Enabled = True
      Me.ceditMoveForwardToTenCollars.Enabled = True
    End If
  End Sub

End Class
