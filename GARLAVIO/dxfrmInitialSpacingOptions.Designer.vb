<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmInitialSpacingOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmInitialSpacingOptions))
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.lbcAvailableMethods = New DevExpress.XtraEditors.ListBoxControl
        Me.lbcChosenMethods = New DevExpress.XtraEditors.ListBoxControl
        Me.sbtnAddAll = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnAdd = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnRemove = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnRemoveAll = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.sbtnAvailableMoveDown = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnChosenMoveUp = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnChosenMoveDown = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnAvailableMoveUp = New DevExpress.XtraEditors.SimpleButton
        Me.lbcMethods = New DevExpress.XtraEditors.ListBoxControl
        Me.pic = New System.Windows.Forms.PictureBox
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.sbtnSetDefaults = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.seditAverageVelocityTolerance = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.seditMaximumAcceptedVelocity = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.seditMinimumAcceptedVelocity = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.seditIgnoreChartBeginningSeconds = New DevExpress.XtraEditors.SpinEdit
        Me.ceditEnforceAverageAcousticVelocityLimits = New DevExpress.XtraEditors.CheckEdit
        Me.ceditEnforceAbsoluteAcousticVelocityLimits = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        CType(Me.lbcAvailableMethods, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbcChosenMethods, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.lbcMethods, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditAverageVelocityTolerance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditMaximumAcceptedVelocity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditMinimumAcceptedVelocity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditIgnoreChartBeginningSeconds.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditEnforceAverageAcousticVelocityLimits.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditEnforceAbsoluteAcousticVelocityLimits.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.sbtnCancel.ToolTip = "Discard all changes"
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
        Me.sbtnOK.ToolTip = "Accept changes and continue"
        '
        'lbcAvailableMethods
        '
        Me.lbcAvailableMethods.Location = New System.Drawing.Point(21, 37)
        Me.lbcAvailableMethods.Name = "lbcAvailableMethods"
        Me.lbcAvailableMethods.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lbcAvailableMethods.Size = New System.Drawing.Size(245, 76)
        Me.lbcAvailableMethods.TabIndex = 0
        '
        'lbcChosenMethods
        '
        Me.lbcChosenMethods.Location = New System.Drawing.Point(315, 37)
        Me.lbcChosenMethods.Name = "lbcChosenMethods"
        Me.lbcChosenMethods.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lbcChosenMethods.Size = New System.Drawing.Size(245, 76)
        Me.lbcChosenMethods.TabIndex = 5
        '
        'sbtnAddAll
        '
        Me.sbtnAddAll.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnAddAll.Appearance.Options.UseFont = True
        Me.sbtnAddAll.Enabled = False
        Me.sbtnAddAll.Location = New System.Drawing.Point(21, 119)
        Me.sbtnAddAll.Name = "sbtnAddAll"
        Me.sbtnAddAll.Size = New System.Drawing.Size(112, 27)
        Me.sbtnAddAll.TabIndex = 1
        Me.sbtnAddAll.Text = "Add All >>"
        Me.sbtnAddAll.ToolTip = "Discard all changes"
        '
        'sbtnAdd
        '
        Me.sbtnAdd.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnAdd.Appearance.Options.UseFont = True
        Me.sbtnAdd.Enabled = False
        Me.sbtnAdd.Location = New System.Drawing.Point(154, 119)
        Me.sbtnAdd.Name = "sbtnAdd"
        Me.sbtnAdd.Size = New System.Drawing.Size(112, 27)
        Me.sbtnAdd.TabIndex = 2
        Me.sbtnAdd.Text = "Add ->"
        Me.sbtnAdd.ToolTip = "Discard all changes"
        '
        'sbtnRemove
        '
        Me.sbtnRemove.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnRemove.Appearance.Options.UseFont = True
        Me.sbtnRemove.Enabled = False
        Me.sbtnRemove.Location = New System.Drawing.Point(315, 119)
        Me.sbtnRemove.Name = "sbtnRemove"
        Me.sbtnRemove.Size = New System.Drawing.Size(112, 27)
        Me.sbtnRemove.TabIndex = 6
        Me.sbtnRemove.Text = "<- Remove"
        Me.sbtnRemove.ToolTip = "Discard all changes"
        '
        'sbtnRemoveAll
        '
        Me.sbtnRemoveAll.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnRemoveAll.Appearance.Options.UseFont = True
        Me.sbtnRemoveAll.Enabled = False
        Me.sbtnRemoveAll.Location = New System.Drawing.Point(448, 119)
        Me.sbtnRemoveAll.Name = "sbtnRemoveAll"
        Me.sbtnRemoveAll.Size = New System.Drawing.Size(112, 27)
        Me.sbtnRemoveAll.TabIndex = 7
        Me.sbtnRemoveAll.Text = "<< Remove All"
        Me.sbtnRemoveAll.ToolTip = "Discard all changes"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.sbtnAvailableMoveDown)
        Me.GroupControl1.Controls.Add(Me.sbtnChosenMoveUp)
        Me.GroupControl1.Controls.Add(Me.sbtnChosenMoveDown)
        Me.GroupControl1.Controls.Add(Me.sbtnAvailableMoveUp)
        Me.GroupControl1.Controls.Add(Me.sbtnAdd)
        Me.GroupControl1.Controls.Add(Me.sbtnRemoveAll)
        Me.GroupControl1.Controls.Add(Me.sbtnAddAll)
        Me.GroupControl1.Controls.Add(Me.sbtnRemove)
        Me.GroupControl1.Controls.Add(Me.lbcChosenMethods)
        Me.GroupControl1.Controls.Add(Me.lbcAvailableMethods)
        Me.GroupControl1.Location = New System.Drawing.Point(165, 187)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(617, 158)
        Me.GroupControl1.TabIndex = 7
        Me.GroupControl1.Text = "Choose Methods (in order) for Determining the Base Spacing"
        '
        'sbtnAvailableMoveDown
        '
        Me.sbtnAvailableMoveDown.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnAvailableMoveDown.Appearance.Options.UseFont = True
        Me.sbtnAvailableMoveDown.Image = CType(resources.GetObject("sbtnAvailableMoveDown.Image"), System.Drawing.Image)
        Me.sbtnAvailableMoveDown.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.sbtnAvailableMoveDown.Location = New System.Drawing.Point(274, 86)
        Me.sbtnAvailableMoveDown.Name = "sbtnAvailableMoveDown"
        Me.sbtnAvailableMoveDown.Size = New System.Drawing.Size(35, 27)
        Me.sbtnAvailableMoveDown.TabIndex = 4
        Me.sbtnAvailableMoveDown.ToolTip = "Move item down"
        '
        'sbtnChosenMoveUp
        '
        Me.sbtnChosenMoveUp.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnChosenMoveUp.Appearance.Options.UseFont = True
        Me.sbtnChosenMoveUp.Image = CType(resources.GetObject("sbtnChosenMoveUp.Image"), System.Drawing.Image)
        Me.sbtnChosenMoveUp.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.sbtnChosenMoveUp.Location = New System.Drawing.Point(566, 37)
        Me.sbtnChosenMoveUp.Name = "sbtnChosenMoveUp"
        Me.sbtnChosenMoveUp.Size = New System.Drawing.Size(35, 27)
        Me.sbtnChosenMoveUp.TabIndex = 8
        Me.sbtnChosenMoveUp.ToolTip = "Move item up"
        '
        'sbtnChosenMoveDown
        '
        Me.sbtnChosenMoveDown.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnChosenMoveDown.Appearance.Options.UseFont = True
        Me.sbtnChosenMoveDown.Image = CType(resources.GetObject("sbtnChosenMoveDown.Image"), System.Drawing.Image)
        Me.sbtnChosenMoveDown.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.sbtnChosenMoveDown.Location = New System.Drawing.Point(566, 86)
        Me.sbtnChosenMoveDown.Name = "sbtnChosenMoveDown"
        Me.sbtnChosenMoveDown.Size = New System.Drawing.Size(35, 27)
        Me.sbtnChosenMoveDown.TabIndex = 9
        Me.sbtnChosenMoveDown.ToolTip = "Move item down"
        '
        'sbtnAvailableMoveUp
        '
        Me.sbtnAvailableMoveUp.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnAvailableMoveUp.Appearance.Options.UseFont = True
        Me.sbtnAvailableMoveUp.Image = CType(resources.GetObject("sbtnAvailableMoveUp.Image"), System.Drawing.Image)
        Me.sbtnAvailableMoveUp.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.sbtnAvailableMoveUp.Location = New System.Drawing.Point(274, 37)
        Me.sbtnAvailableMoveUp.Name = "sbtnAvailableMoveUp"
        Me.sbtnAvailableMoveUp.Size = New System.Drawing.Size(35, 27)
        Me.sbtnAvailableMoveUp.TabIndex = 3
        Me.sbtnAvailableMoveUp.ToolTip = "Move item up"
        '
        'lbcMethods
        '
        Me.lbcMethods.Items.AddRange(New Object() {"Method 1: Equally Spaced Collars criterion turned OFF", "Method 2: Snap-To Nearest Peak criterion turned OFF", "Method 3: Minimum 'HITS' criterion turned OFF", "Method 4: Stay within tolerance of Last Accepted Spacing turned OFF"})
        Me.lbcMethods.Location = New System.Drawing.Point(12, 187)
        Me.lbcMethods.Name = "lbcMethods"
        Me.lbcMethods.Size = New System.Drawing.Size(128, 76)
        Me.lbcMethods.TabIndex = 7
        Me.lbcMethods.Visible = False
        '
        'pic
        '
        Me.pic.Image = CType(resources.GetObject("pic.Image"), System.Drawing.Image)
        Me.pic.Location = New System.Drawing.Point(12, 12)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(128, 128)
        Me.pic.TabIndex = 12
        Me.pic.TabStop = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(165, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(617, 57)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "The INITIAL SPACING is the first 10-collar spacing used to determine the count. " & _
            " If such a spacing cannot be found then the count will fail." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'sbtnSetDefaults
        '
        Me.sbtnSetDefaults.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnSetDefaults.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnSetDefaults.Appearance.Options.UseFont = True
        Me.sbtnSetDefaults.Location = New System.Drawing.Point(165, 517)
        Me.sbtnSetDefaults.Name = "sbtnSetDefaults"
        Me.sbtnSetDefaults.Size = New System.Drawing.Size(108, 23)
        Me.sbtnSetDefaults.TabIndex = 19
        Me.sbtnSetDefaults.Text = "Set Defaults"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl15.Location = New System.Drawing.Point(186, 483)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(306, 13)
        Me.LabelControl15.TabIndex = 16
        Me.LabelControl15.Text = "Maximum Allowed Variance from Average Acoustic Velocity:"
        '
        'seditAverageVelocityTolerance
        '
        Me.seditAverageVelocityTolerance.EditValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.seditAverageVelocityTolerance.Enabled = False
        Me.seditAverageVelocityTolerance.Location = New System.Drawing.Point(498, 480)
        Me.seditAverageVelocityTolerance.Name = "seditAverageVelocityTolerance"
        Me.seditAverageVelocityTolerance.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditAverageVelocityTolerance.Properties.DisplayFormat.FormatString = "n2"
        Me.seditAverageVelocityTolerance.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditAverageVelocityTolerance.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditAverageVelocityTolerance.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 65536})
        Me.seditAverageVelocityTolerance.Size = New System.Drawing.Size(70, 20)
        Me.seditAverageVelocityTolerance.TabIndex = 17
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl13.Location = New System.Drawing.Point(186, 419)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(184, 13)
        Me.LabelControl13.TabIndex = 12
        Me.LabelControl13.Text = "Maximum Accepted Acoustic Velocity:"
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl14.Location = New System.Drawing.Point(452, 419)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl14.TabIndex = 14
        Me.LabelControl14.Text = "collars/second"
        '
        'seditMaximumAcceptedVelocity
        '
        Me.seditMaximumAcceptedVelocity.EditValue = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditMaximumAcceptedVelocity.Enabled = False
        Me.seditMaximumAcceptedVelocity.Location = New System.Drawing.Point(376, 416)
        Me.seditMaximumAcceptedVelocity.Name = "seditMaximumAcceptedVelocity"
        Me.seditMaximumAcceptedVelocity.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditMaximumAcceptedVelocity.Properties.DisplayFormat.FormatString = "n3"
        Me.seditMaximumAcceptedVelocity.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMaximumAcceptedVelocity.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMaximumAcceptedVelocity.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 65536})
        Me.seditMaximumAcceptedVelocity.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditMaximumAcceptedVelocity.Size = New System.Drawing.Size(70, 20)
        Me.seditMaximumAcceptedVelocity.TabIndex = 13
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl11.Location = New System.Drawing.Point(186, 396)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(184, 13)
        Me.LabelControl11.TabIndex = 9
        Me.LabelControl11.Text = "Minimum Accepted Acoustic Velocity:"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl12.Location = New System.Drawing.Point(452, 396)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl12.TabIndex = 11
        Me.LabelControl12.Text = "collars/second"
        '
        'seditMinimumAcceptedVelocity
        '
        Me.seditMinimumAcceptedVelocity.EditValue = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditMinimumAcceptedVelocity.Enabled = False
        Me.seditMinimumAcceptedVelocity.Location = New System.Drawing.Point(376, 393)
        Me.seditMinimumAcceptedVelocity.Name = "seditMinimumAcceptedVelocity"
        Me.seditMinimumAcceptedVelocity.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditMinimumAcceptedVelocity.Properties.DisplayFormat.FormatString = "n3"
        Me.seditMinimumAcceptedVelocity.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMinimumAcceptedVelocity.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMinimumAcceptedVelocity.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 65536})
        Me.seditMinimumAcceptedVelocity.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditMinimumAcceptedVelocity.Size = New System.Drawing.Size(70, 20)
        Me.seditMinimumAcceptedVelocity.TabIndex = 10
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(165, 74)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(442, 52)
        Me.LabelControl5.TabIndex = 3
        Me.LabelControl5.Text = resources.GetString("LabelControl5.Text")
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(689, 78)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(93, 13)
        Me.LabelControl4.TabIndex = 5
        Me.LabelControl4.Text = "second(s)"
        '
        'seditIgnoreChartBeginningSeconds
        '
        Me.seditIgnoreChartBeginningSeconds.EditValue = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.seditIgnoreChartBeginningSeconds.Location = New System.Drawing.Point(613, 75)
        Me.seditIgnoreChartBeginningSeconds.Name = "seditIgnoreChartBeginningSeconds"
        Me.seditIgnoreChartBeginningSeconds.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditIgnoreChartBeginningSeconds.Properties.DisplayFormat.FormatString = "n3"
        Me.seditIgnoreChartBeginningSeconds.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditIgnoreChartBeginningSeconds.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditIgnoreChartBeginningSeconds.Properties.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.seditIgnoreChartBeginningSeconds.Properties.MaxValue = New Decimal(New Integer() {290, 0, 0, 65536})
        Me.seditIgnoreChartBeginningSeconds.Size = New System.Drawing.Size(70, 20)
        Me.seditIgnoreChartBeginningSeconds.TabIndex = 4
        '
        'ceditEnforceAverageAcousticVelocityLimits
        '
        Me.ceditEnforceAverageAcousticVelocityLimits.Location = New System.Drawing.Point(163, 442)
        Me.ceditEnforceAverageAcousticVelocityLimits.Name = "ceditEnforceAverageAcousticVelocityLimits"
        Me.ceditEnforceAverageAcousticVelocityLimits.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditEnforceAverageAcousticVelocityLimits.Properties.Appearance.Options.UseFont = True
        Me.ceditEnforceAverageAcousticVelocityLimits.Properties.Appearance.Options.UseTextOptions = True
        Me.ceditEnforceAverageAcousticVelocityLimits.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ceditEnforceAverageAcousticVelocityLimits.Properties.Caption = resources.GetString("ceditEnforceAverageAcousticVelocityLimits.Properties.Caption")
        Me.ceditEnforceAverageAcousticVelocityLimits.Size = New System.Drawing.Size(617, 31)
        Me.ceditEnforceAverageAcousticVelocityLimits.TabIndex = 15
        '
        'ceditEnforceAbsoluteAcousticVelocityLimits
        '
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.Location = New System.Drawing.Point(163, 355)
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.Name = "ceditEnforceAbsoluteAcousticVelocityLimits"
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.Properties.Appearance.Options.UseFont = True
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.Properties.Appearance.Options.UseTextOptions = True
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.Properties.Caption = "Once a potential Initial Spacing has been found, check to make sure that the effe" & _
        "ctive Acoustic Velocity does not transgress certain absolute acoustic velocity bo" & _
        "undaries."
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.Size = New System.Drawing.Size(617, 31)
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.TabIndex = 8
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(165, 132)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(617, 52)
        Me.LabelControl2.TabIndex = 6
        Me.LabelControl2.Text = resources.GetString("LabelControl2.Text")
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl16.Location = New System.Drawing.Point(574, 483)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl16.TabIndex = 18
        Me.LabelControl16.Text = "%"
        '
        'dxfrmInitialSpacingOptions
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(794, 552)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelControl16)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.seditAverageVelocityTolerance)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.seditMaximumAcceptedVelocity)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.seditMinimumAcceptedVelocity)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.seditIgnoreChartBeginningSeconds)
        Me.Controls.Add(Me.ceditEnforceAverageAcousticVelocityLimits)
        Me.Controls.Add(Me.ceditEnforceAbsoluteAcousticVelocityLimits)
        Me.Controls.Add(Me.sbtnSetDefaults)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.pic)
        Me.Controls.Add(Me.lbcMethods)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.sbtnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dxfrmInitialSpacingOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SmartShot Count - Initial 10-Collar Spacing Options"
        CType(Me.lbcAvailableMethods, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbcChosenMethods, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.lbcMethods, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditAverageVelocityTolerance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditMaximumAcceptedVelocity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditMinimumAcceptedVelocity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditIgnoreChartBeginningSeconds.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditEnforceAverageAcousticVelocityLimits.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditEnforceAbsoluteAcousticVelocityLimits.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lbcAvailableMethods As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lbcChosenMethods As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents sbtnAddAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnRemoveAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents sbtnAvailableMoveUp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnAvailableMoveDown As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnChosenMoveUp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnChosenMoveDown As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lbcMethods As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnSetDefaults As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditAverageVelocityTolerance As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditMaximumAcceptedVelocity As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditMinimumAcceptedVelocity As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditIgnoreChartBeginningSeconds As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents ceditEnforceAverageAcousticVelocityLimits As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditEnforceAbsoluteAcousticVelocityLimits As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
End Class
