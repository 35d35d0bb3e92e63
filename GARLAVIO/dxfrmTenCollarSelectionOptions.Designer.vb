<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmTenCollarSelectionOptions
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmTenCollarSelectionOptions))
        Me.ceditForceSnap = New DevExpress.XtraEditors.CheckEdit()
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.pic = New System.Windows.Forms.PictureBox()
        Me.ceditEnsureTenCollars = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.ceditRollBackToTenCollars = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditMoveForwardToTenCollars = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.seditFlipForward_NumPeaks = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.seditRollingTolerance_Percentage = New DevExpress.XtraEditors.SpinEdit()
        Me.ceditEnforceRollingTolerance = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditEnsureMinimumHits = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.seditMinimumHitsRequired = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.seditHit_Tolerance_Joints = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.ceditEnsure_Equally_Sized_Collars = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.seditEqually_Sized_Collar_Tolerance_Percentage = New DevExpress.XtraEditors.SpinEdit()
        Me.sbtnSetDefaults = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.ceditForceSnap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditEnsureTenCollars.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditRollBackToTenCollars.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditMoveForwardToTenCollars.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditFlipForward_NumPeaks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditRollingTolerance_Percentage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditEnforceRollingTolerance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditEnsureMinimumHits.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditMinimumHitsRequired.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditHit_Tolerance_Joints.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditEnsure_Equally_Sized_Collars.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditEqually_Sized_Collar_Tolerance_Percentage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ceditForceSnap
        '
        Me.ceditForceSnap.Location = New System.Drawing.Point(165, 114)
        Me.ceditForceSnap.Name = "ceditForceSnap"
        Me.ceditForceSnap.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditForceSnap.Properties.Appearance.Options.UseFont = True
        Me.ceditForceSnap.Properties.Appearance.Options.UseTextOptions = True
        Me.ceditForceSnap.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ceditForceSnap.Properties.Caption = "Snap-To the nearest PEAK (any tolerance) [always checked]."
        Me.ceditForceSnap.Properties.ReadOnly = True
        Me.ceditForceSnap.Size = New System.Drawing.Size(617, 19)
        Me.ceditForceSnap.TabIndex = 5
        '
        'sbtnOK
        '
        Me.sbtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnOK.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnOK.Appearance.Options.UseFont = True
        Me.sbtnOK.Location = New System.Drawing.Point(707, 517)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 1
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnCancel.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnCancel.Appearance.Options.UseFont = True
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(626, 517)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 0
        Me.sbtnCancel.Text = "Cancel"
        '
        'pic
        '
        Me.pic.Image = CType(resources.GetObject("pic.Image"), System.Drawing.Image)
        Me.pic.Location = New System.Drawing.Point(12, 12)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(128, 128)
        Me.pic.TabIndex = 11
        Me.pic.TabStop = False
        '
        'ceditEnsureTenCollars
        '
        Me.ceditEnsureTenCollars.Location = New System.Drawing.Point(165, 146)
        Me.ceditEnsureTenCollars.Name = "ceditEnsureTenCollars"
        Me.ceditEnsureTenCollars.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditEnsureTenCollars.Properties.Appearance.Options.UseFont = True
        Me.ceditEnsureTenCollars.Properties.Appearance.Options.UseTextOptions = True
        Me.ceditEnsureTenCollars.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ceditEnsureTenCollars.Properties.Caption = "Ensure 10 COLLARS (11 PEAKS) within the spacing interval.  If this check fails then " & _
    "no further spacing adjustments are made for the interval being considered."
        Me.ceditEnsureTenCollars.Size = New System.Drawing.Size(617, 31)
        Me.ceditEnsureTenCollars.TabIndex = 6
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(165, 12)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(617, 57)
        Me.LabelControl3.TabIndex = 2
        Me.LabelControl3.Text = "The 10-COLLAR SELECTION criteria are used for the first pass of determining the In" & _
    "itial Spacing, as well as for determining all subsequent 10-COLLAR SPACINGS." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ceditRollBackToTenCollars
        '
        Me.ceditRollBackToTenCollars.Location = New System.Drawing.Point(165, 190)
        Me.ceditRollBackToTenCollars.Name = "ceditRollBackToTenCollars"
        Me.ceditRollBackToTenCollars.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditRollBackToTenCollars.Properties.Appearance.Options.UseFont = True
        Me.ceditRollBackToTenCollars.Properties.Appearance.Options.UseTextOptions = True
        Me.ceditRollBackToTenCollars.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ceditRollBackToTenCollars.Properties.Caption = "If spacing interval contains more than 10 COLLARS (11 PEAKS) then attempt to ROLL " & _
    "BACK to 11 PEAKS from the start of the spacing interval (inclusive)."
        Me.ceditRollBackToTenCollars.Size = New System.Drawing.Size(617, 31)
        Me.ceditRollBackToTenCollars.TabIndex = 7
        '
        'ceditMoveForwardToTenCollars
        '
        Me.ceditMoveForwardToTenCollars.Location = New System.Drawing.Point(165, 234)
        Me.ceditMoveForwardToTenCollars.Name = "ceditMoveForwardToTenCollars"
        Me.ceditMoveForwardToTenCollars.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditMoveForwardToTenCollars.Properties.Appearance.Options.UseFont = True
        Me.ceditMoveForwardToTenCollars.Properties.Appearance.Options.UseTextOptions = True
        Me.ceditMoveForwardToTenCollars.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ceditMoveForwardToTenCollars.Properties.Caption = "If spacing interval contains fewer than 10 COLLARS (11 PEAKS) then attempt to MOVE" & _
    " FORWARD to 11 PEAKS from the start of the spacing interval (inclusive)."
        Me.ceditMoveForwardToTenCollars.Size = New System.Drawing.Size(617, 31)
        Me.ceditMoveForwardToTenCollars.TabIndex = 8
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl15.Location = New System.Drawing.Point(165, 75)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(480, 26)
        Me.LabelControl15.TabIndex = 3
        Me.LabelControl15.Text = "Number of PEAKS to Flip Forward (after a 10-collar spacing has been accepted and b" & _
    "efore attempting to determine the next potential spacing):"
        '
        'seditFlipForward_NumPeaks
        '
        Me.seditFlipForward_NumPeaks.EditValue = New Decimal(New Integer() {5, 0, 0, 0})
        Me.seditFlipForward_NumPeaks.Location = New System.Drawing.Point(651, 75)
        Me.seditFlipForward_NumPeaks.Name = "seditFlipForward_NumPeaks"
        Me.seditFlipForward_NumPeaks.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditFlipForward_NumPeaks.Properties.DisplayFormat.FormatString = "n0"
        Me.seditFlipForward_NumPeaks.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditFlipForward_NumPeaks.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditFlipForward_NumPeaks.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.seditFlipForward_NumPeaks.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditFlipForward_NumPeaks.Size = New System.Drawing.Size(70, 20)
        Me.seditFlipForward_NumPeaks.TabIndex = 4
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(267, 322)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(306, 13)
        Me.LabelControl1.TabIndex = 10
        Me.LabelControl1.Text = "Maximum Allowed Variance from Last Accepted Spacing:"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl16.Location = New System.Drawing.Point(727, 318)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl16.TabIndex = 12
        Me.LabelControl16.Text = "%"
        '
        'seditRollingTolerance_Percentage
        '
        Me.seditRollingTolerance_Percentage.EditValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.seditRollingTolerance_Percentage.Enabled = False
        Me.seditRollingTolerance_Percentage.Location = New System.Drawing.Point(651, 315)
        Me.seditRollingTolerance_Percentage.Name = "seditRollingTolerance_Percentage"
        Me.seditRollingTolerance_Percentage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditRollingTolerance_Percentage.Properties.DisplayFormat.FormatString = "n2"
        Me.seditRollingTolerance_Percentage.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditRollingTolerance_Percentage.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditRollingTolerance_Percentage.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 65536})
        Me.seditRollingTolerance_Percentage.Size = New System.Drawing.Size(70, 20)
        Me.seditRollingTolerance_Percentage.TabIndex = 11
        '
        'ceditEnforceRollingTolerance
        '
        Me.ceditEnforceRollingTolerance.Location = New System.Drawing.Point(165, 278)
        Me.ceditEnforceRollingTolerance.Name = "ceditEnforceRollingTolerance"
        Me.ceditEnforceRollingTolerance.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditEnforceRollingTolerance.Properties.Appearance.Options.UseFont = True
        Me.ceditEnforceRollingTolerance.Properties.Appearance.Options.UseTextOptions = True
        Me.ceditEnforceRollingTolerance.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ceditEnforceRollingTolerance.Properties.Caption = "Once a potential 10-COLLAR SPACING has been identified, ensure that the spacing is" & _
    " within a specified tolerance of the last accepted 10-collar spacing."
        Me.ceditEnforceRollingTolerance.Size = New System.Drawing.Size(617, 31)
        Me.ceditEnforceRollingTolerance.TabIndex = 9
        '
        'ceditEnsureMinimumHits
        '
        Me.ceditEnsureMinimumHits.Location = New System.Drawing.Point(165, 348)
        Me.ceditEnsureMinimumHits.Name = "ceditEnsureMinimumHits"
        Me.ceditEnsureMinimumHits.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditEnsureMinimumHits.Properties.Appearance.Options.UseFont = True
        Me.ceditEnsureMinimumHits.Properties.Appearance.Options.UseTextOptions = True
        Me.ceditEnsureMinimumHits.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ceditEnsureMinimumHits.Properties.Caption = "Ensure that the proposed interval contains a minimum number of 'HITS.'"
        Me.ceditEnsureMinimumHits.Size = New System.Drawing.Size(617, 19)
        Me.ceditEnsureMinimumHits.TabIndex = 13
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(267, 380)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(378, 13)
        Me.LabelControl2.TabIndex = 14
        Me.LabelControl2.Text = "Minimum number of 'HITS' sought (out of 11 possible):"
        '
        'seditMinimumHitsRequired
        '
        Me.seditMinimumHitsRequired.EditValue = New Decimal(New Integer() {5, 0, 0, 0})
        Me.seditMinimumHitsRequired.Enabled = False
        Me.seditMinimumHitsRequired.Location = New System.Drawing.Point(651, 377)
        Me.seditMinimumHitsRequired.Name = "seditMinimumHitsRequired"
        Me.seditMinimumHitsRequired.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditMinimumHitsRequired.Properties.DisplayFormat.FormatString = "n0"
        Me.seditMinimumHitsRequired.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMinimumHitsRequired.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMinimumHitsRequired.Properties.MaxValue = New Decimal(New Integer() {11, 0, 0, 0})
        Me.seditMinimumHitsRequired.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditMinimumHitsRequired.Size = New System.Drawing.Size(70, 20)
        Me.seditMinimumHitsRequired.TabIndex = 15
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(267, 406)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(378, 26)
        Me.LabelControl4.TabIndex = 16
        Me.LabelControl4.Text = "Tolerance (it is considered a 'HIT' when an actual PEAK occurs within a specified " & _
    "tolerance of a calculated collar spacing):"
        '
        'seditHit_Tolerance_Joints
        '
        Me.seditHit_Tolerance_Joints.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditHit_Tolerance_Joints.Enabled = False
        Me.seditHit_Tolerance_Joints.Location = New System.Drawing.Point(651, 412)
        Me.seditHit_Tolerance_Joints.Name = "seditHit_Tolerance_Joints"
        Me.seditHit_Tolerance_Joints.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditHit_Tolerance_Joints.Properties.DisplayFormat.FormatString = "n3"
        Me.seditHit_Tolerance_Joints.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditHit_Tolerance_Joints.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditHit_Tolerance_Joints.Properties.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.seditHit_Tolerance_Joints.Properties.MaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditHit_Tolerance_Joints.Size = New System.Drawing.Size(70, 20)
        Me.seditHit_Tolerance_Joints.TabIndex = 17
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(727, 415)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl5.TabIndex = 18
        Me.LabelControl5.Text = "collar(s)"
        '
        'ceditEnsure_Equally_Sized_Collars
        '
        Me.ceditEnsure_Equally_Sized_Collars.Location = New System.Drawing.Point(165, 445)
        Me.ceditEnsure_Equally_Sized_Collars.Name = "ceditEnsure_Equally_Sized_Collars"
        Me.ceditEnsure_Equally_Sized_Collars.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditEnsure_Equally_Sized_Collars.Properties.Appearance.Options.UseFont = True
        Me.ceditEnsure_Equally_Sized_Collars.Properties.Appearance.Options.UseTextOptions = True
        Me.ceditEnsure_Equally_Sized_Collars.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ceditEnsure_Equally_Sized_Collars.Properties.Caption = "Ensure that the proposed interval contains ONLY (roughly) EQUALLY-SIZED COLLARS."
        Me.ceditEnsure_Equally_Sized_Collars.Size = New System.Drawing.Size(617, 19)
        Me.ceditEnsure_Equally_Sized_Collars.TabIndex = 19
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(267, 477)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(306, 13)
        Me.LabelControl6.TabIndex = 20
        Me.LabelControl6.Text = "Maximum Allowed Variance from Average Collar Size:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl7.Location = New System.Drawing.Point(727, 477)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl7.TabIndex = 22
        Me.LabelControl7.Text = "%"
        '
        'seditEqually_Sized_Collar_Tolerance_Percentage
        '
        Me.seditEqually_Sized_Collar_Tolerance_Percentage.EditValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.seditEqually_Sized_Collar_Tolerance_Percentage.Enabled = False
        Me.seditEqually_Sized_Collar_Tolerance_Percentage.Location = New System.Drawing.Point(651, 474)
        Me.seditEqually_Sized_Collar_Tolerance_Percentage.Name = "seditEqually_Sized_Collar_Tolerance_Percentage"
        Me.seditEqually_Sized_Collar_Tolerance_Percentage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditEqually_Sized_Collar_Tolerance_Percentage.Properties.DisplayFormat.FormatString = "n2"
        Me.seditEqually_Sized_Collar_Tolerance_Percentage.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditEqually_Sized_Collar_Tolerance_Percentage.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditEqually_Sized_Collar_Tolerance_Percentage.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 65536})
        Me.seditEqually_Sized_Collar_Tolerance_Percentage.Size = New System.Drawing.Size(70, 20)
        Me.seditEqually_Sized_Collar_Tolerance_Percentage.TabIndex = 21
        '
        'sbtnSetDefaults
        '
        Me.sbtnSetDefaults.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnSetDefaults.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnSetDefaults.Appearance.Options.UseFont = True
        Me.sbtnSetDefaults.Location = New System.Drawing.Point(167, 517)
        Me.sbtnSetDefaults.Name = "sbtnSetDefaults"
        Me.sbtnSetDefaults.Size = New System.Drawing.Size(108, 23)
        Me.sbtnSetDefaults.TabIndex = 23
        Me.sbtnSetDefaults.Text = "Set Defaults"
        '
        'dxfrmTenCollarSelectionOptions
        '
        Me.AcceptButton = Me.sbtnOK
        Me.Appearance.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(794, 552)
        Me.ControlBox = False
        Me.Controls.Add(Me.sbtnSetDefaults)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.seditEqually_Sized_Collar_Tolerance_Percentage)
        Me.Controls.Add(Me.ceditEnsure_Equally_Sized_Collars)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.seditHit_Tolerance_Joints)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.seditMinimumHitsRequired)
        Me.Controls.Add(Me.ceditEnsureMinimumHits)
        Me.Controls.Add(Me.ceditEnforceRollingTolerance)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl16)
        Me.Controls.Add(Me.seditRollingTolerance_Percentage)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.seditFlipForward_NumPeaks)
        Me.Controls.Add(Me.ceditMoveForwardToTenCollars)
        Me.Controls.Add(Me.ceditRollBackToTenCollars)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.ceditEnsureTenCollars)
        Me.Controls.Add(Me.ceditForceSnap)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.pic)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmTenCollarSelectionOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SmartShot Count - 10-Collar Selection Options"
        CType(Me.ceditForceSnap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditEnsureTenCollars.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditRollBackToTenCollars.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditMoveForwardToTenCollars.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditFlipForward_NumPeaks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditRollingTolerance_Percentage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditEnforceRollingTolerance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditEnsureMinimumHits.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditMinimumHitsRequired.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditHit_Tolerance_Joints.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditEnsure_Equally_Sized_Collars.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditEqually_Sized_Collar_Tolerance_Percentage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ceditForceSnap As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents ceditEnsureTenCollars As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ceditRollBackToTenCollars As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditMoveForwardToTenCollars As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditFlipForward_NumPeaks As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditRollingTolerance_Percentage As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents ceditEnforceRollingTolerance As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditEnsureMinimumHits As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditMinimumHitsRequired As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditHit_Tolerance_Joints As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ceditEnsure_Equally_Sized_Collars As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditEqually_Sized_Collar_Tolerance_Percentage As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sbtnSetDefaults As DevExpress.XtraEditors.SimpleButton
End Class
