<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmBaseSpacingSpacingOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmBaseSpacingSpacingOptions))
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.lbcAvailableMethods = New DevExpress.XtraEditors.ListBoxControl()
        Me.lbcChosenMethods = New DevExpress.XtraEditors.ListBoxControl()
        Me.sbtnAddAll = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnRemove = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnRemoveAll = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.sbtnAvailableMoveDown = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnChosenMoveUp = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnChosenMoveDown = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnAvailableMoveUp = New DevExpress.XtraEditors.SimpleButton()
        Me.lbcMethods = New DevExpress.XtraEditors.ListBoxControl()
        Me.pic = New System.Windows.Forms.PictureBox()
        Me.sbtnSetDefaults = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.seditMinimumAcceptedVelocity = New DevExpress.XtraEditors.SpinEdit()
        CType(Me.lbcAvailableMethods, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbcChosenMethods, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.lbcMethods, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditMinimumAcceptedVelocity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnCancel.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnCancel.Appearance.Options.UseFont = True
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(593, 475)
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
        Me.sbtnOK.Enabled = False
        Me.sbtnOK.Location = New System.Drawing.Point(674, 475)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 1
        Me.sbtnOK.Text = "OK"
        Me.sbtnOK.ToolTip = "Accept changes and continue"
        '
        'lbcAvailableMethods
        '
        Me.lbcAvailableMethods.Location = New System.Drawing.Point(21, 33)
        Me.lbcAvailableMethods.Name = "lbcAvailableMethods"
        Me.lbcAvailableMethods.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lbcAvailableMethods.Size = New System.Drawing.Size(230, 120)
        Me.lbcAvailableMethods.TabIndex = 0
        '
        'lbcChosenMethods
        '
        Me.lbcChosenMethods.Location = New System.Drawing.Point(298, 33)
        Me.lbcChosenMethods.Name = "lbcChosenMethods"
        Me.lbcChosenMethods.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lbcChosenMethods.Size = New System.Drawing.Size(230, 120)
        Me.lbcChosenMethods.TabIndex = 5
        '
        'sbtnAddAll
        '
        Me.sbtnAddAll.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnAddAll.Appearance.Options.UseFont = True
        Me.sbtnAddAll.Enabled = False
        Me.sbtnAddAll.Location = New System.Drawing.Point(21, 159)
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
        Me.sbtnAdd.Location = New System.Drawing.Point(139, 159)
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
        Me.sbtnRemove.Location = New System.Drawing.Point(298, 159)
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
        Me.sbtnRemoveAll.Location = New System.Drawing.Point(416, 159)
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
        Me.GroupControl1.Location = New System.Drawing.Point(165, 217)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(584, 199)
        Me.GroupControl1.TabIndex = 3
        Me.GroupControl1.Text = "Choose Methods (in order) for Determining the Base Spacing"
        '
        'sbtnAvailableMoveDown
        '
        Me.sbtnAvailableMoveDown.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnAvailableMoveDown.Appearance.Options.UseFont = True
        Me.sbtnAvailableMoveDown.Image = CType(resources.GetObject("sbtnAvailableMoveDown.Image"), System.Drawing.Image)
        Me.sbtnAvailableMoveDown.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.sbtnAvailableMoveDown.Location = New System.Drawing.Point(257, 126)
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
        Me.sbtnChosenMoveUp.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.sbtnChosenMoveUp.Location = New System.Drawing.Point(534, 33)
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
        Me.sbtnChosenMoveDown.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.sbtnChosenMoveDown.Location = New System.Drawing.Point(534, 126)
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
        Me.sbtnAvailableMoveUp.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.sbtnAvailableMoveUp.Location = New System.Drawing.Point(257, 33)
        Me.sbtnAvailableMoveUp.Name = "sbtnAvailableMoveUp"
        Me.sbtnAvailableMoveUp.Size = New System.Drawing.Size(35, 27)
        Me.sbtnAvailableMoveUp.TabIndex = 3
        Me.sbtnAvailableMoveUp.ToolTip = "Move item up"
        '
        'lbcMethods
        '
        Me.lbcMethods.Items.AddRange(New Object() {"Method A (Peak-Based Count)", "Method B (Equally Spaced Collars)", "Method C (Fixed Acoustic Velocity)", "Method D (Nearest Data Point)", "Method E (Average Acoustic Velocity)"})
        Me.lbcMethods.Location = New System.Drawing.Point(12, 161)
        Me.lbcMethods.Name = "lbcMethods"
        Me.lbcMethods.Size = New System.Drawing.Size(128, 160)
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
        'sbtnSetDefaults
        '
        Me.sbtnSetDefaults.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnSetDefaults.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnSetDefaults.Appearance.Options.UseFont = True
        Me.sbtnSetDefaults.Location = New System.Drawing.Point(165, 475)
        Me.sbtnSetDefaults.Name = "sbtnSetDefaults"
        Me.sbtnSetDefaults.Size = New System.Drawing.Size(108, 23)
        Me.sbtnSetDefaults.TabIndex = 7
        Me.sbtnSetDefaults.Text = "Set Defaults"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(165, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(584, 190)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = resources.GetString("LabelControl1.Text")
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl11.Location = New System.Drawing.Point(188, 425)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(295, 13)
        Me.LabelControl11.TabIndex = 4
        Me.LabelControl11.Text = "Fixed Acoustic Velocity (used only for Method C):"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl12.Location = New System.Drawing.Point(565, 425)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl12.TabIndex = 6
        Me.LabelControl12.Text = "collars/second"
        '
        'seditMinimumAcceptedVelocity
        '
        Me.seditMinimumAcceptedVelocity.EditValue = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditMinimumAcceptedVelocity.Location = New System.Drawing.Point(489, 422)
        Me.seditMinimumAcceptedVelocity.Name = "seditMinimumAcceptedVelocity"
        Me.seditMinimumAcceptedVelocity.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditMinimumAcceptedVelocity.Properties.DisplayFormat.FormatString = "n3"
        Me.seditMinimumAcceptedVelocity.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMinimumAcceptedVelocity.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMinimumAcceptedVelocity.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 65536})
        Me.seditMinimumAcceptedVelocity.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditMinimumAcceptedVelocity.Size = New System.Drawing.Size(70, 20)
        Me.seditMinimumAcceptedVelocity.TabIndex = 5
        '
        'dxfrmBaseSpacingSpacingOptions
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(765, 507)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.seditMinimumAcceptedVelocity)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.sbtnSetDefaults)
        Me.Controls.Add(Me.pic)
        Me.Controls.Add(Me.lbcMethods)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.sbtnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dxfrmBaseSpacingSpacingOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SmartShot Count - Base Spacing Options"
        CType(Me.lbcAvailableMethods, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbcChosenMethods, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.lbcMethods, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditMinimumAcceptedVelocity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents sbtnSetDefaults As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditMinimumAcceptedVelocity As DevExpress.XtraEditors.SpinEdit
End Class
