<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmConfidenceLevelOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmConfidenceLevelOptions))
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.pic = New System.Windows.Forms.PictureBox
        Me.seditSpacingCoverageWeight = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.seditAverageHitsWeight = New DevExpress.XtraEditors.SpinEdit
        Me.seditSpreadUniformityWeight = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.rgCalculationMethod = New DevExpress.XtraEditors.RadioGroup
        Me.lcFormula = New DevExpress.XtraEditors.LabelControl
        Me.sbtnSetDefaults = New DevExpress.XtraEditors.SimpleButton
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditSpacingCoverageWeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditAverageHitsWeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditSpreadUniformityWeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgCalculationMethod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sbtnOK
        '
        Me.sbtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnOK.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnOK.Appearance.Options.UseFont = True
        Me.sbtnOK.Location = New System.Drawing.Point(413, 426)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 0
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnCancel.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnCancel.Appearance.Options.UseFont = True
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(332, 426)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 12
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
        'seditSpacingCoverageWeight
        '
        Me.seditSpacingCoverageWeight.EditValue = New Decimal(New Integer() {5, 0, 0, 0})
        Me.seditSpacingCoverageWeight.Location = New System.Drawing.Point(418, 66)
        Me.seditSpacingCoverageWeight.Name = "seditSpacingCoverageWeight"
        Me.seditSpacingCoverageWeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.seditSpacingCoverageWeight.Properties.DisplayFormat.FormatString = "n2"
        Me.seditSpacingCoverageWeight.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditSpacingCoverageWeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditSpacingCoverageWeight.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 131072})
        Me.seditSpacingCoverageWeight.Size = New System.Drawing.Size(70, 20)
        Me.seditSpacingCoverageWeight.TabIndex = 4
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(188, 159)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(207, 28)
        Me.LabelControl6.TabIndex = 7
        Me.LabelControl6.Text = "Spread Uniformity (%):"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(188, 110)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(207, 28)
        Me.LabelControl4.TabIndex = 5
        Me.LabelControl4.Text = "Average 'HITS' (%):"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(188, 61)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(207, 28)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "Spacing Coverage (%):"
        '
        'seditAverageHitsWeight
        '
        Me.seditAverageHitsWeight.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditAverageHitsWeight.Location = New System.Drawing.Point(418, 115)
        Me.seditAverageHitsWeight.Name = "seditAverageHitsWeight"
        Me.seditAverageHitsWeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.seditAverageHitsWeight.Properties.DisplayFormat.FormatString = "n2"
        Me.seditAverageHitsWeight.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditAverageHitsWeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditAverageHitsWeight.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 131072})
        Me.seditAverageHitsWeight.Size = New System.Drawing.Size(70, 20)
        Me.seditAverageHitsWeight.TabIndex = 6
        '
        'seditSpreadUniformityWeight
        '
        Me.seditSpreadUniformityWeight.EditValue = New Decimal(New Integer() {4, 0, 0, 0})
        Me.seditSpreadUniformityWeight.Location = New System.Drawing.Point(418, 164)
        Me.seditSpreadUniformityWeight.Name = "seditSpreadUniformityWeight"
        Me.seditSpreadUniformityWeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.seditSpreadUniformityWeight.Properties.DisplayFormat.FormatString = "n2"
        Me.seditSpreadUniformityWeight.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditSpreadUniformityWeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditSpreadUniformityWeight.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 131072})
        Me.seditSpreadUniformityWeight.Size = New System.Drawing.Size(70, 20)
        Me.seditSpreadUniformityWeight.TabIndex = 8
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(188, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(207, 28)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "COMPONENT"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(418, 12)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(70, 28)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "WEIGHT"
        '
        'rgCalculationMethod
        '
        Me.rgCalculationMethod.EditValue = "add"
        Me.rgCalculationMethod.Location = New System.Drawing.Point(188, 211)
        Me.rgCalculationMethod.Name = "rgCalculationMethod"
        Me.rgCalculationMethod.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("multiply", "Multiply the weighted components"), New DevExpress.XtraEditors.Controls.RadioGroupItem("add", "Add the weighted components together")})
        Me.rgCalculationMethod.Size = New System.Drawing.Size(300, 68)
        Me.rgCalculationMethod.TabIndex = 9
        '
        'lcFormula
        '
        Me.lcFormula.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcFormula.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcFormula.Location = New System.Drawing.Point(188, 299)
        Me.lcFormula.Name = "lcFormula"
        Me.lcFormula.Size = New System.Drawing.Size(300, 16)
        Me.lcFormula.TabIndex = 10
        Me.lcFormula.Text = "FORMULA:"
        '
        'sbtnSetDefaults
        '
        Me.sbtnSetDefaults.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnSetDefaults.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnSetDefaults.Appearance.Options.UseFont = True
        Me.sbtnSetDefaults.Location = New System.Drawing.Point(188, 426)
        Me.sbtnSetDefaults.Name = "sbtnSetDefaults"
        Me.sbtnSetDefaults.Size = New System.Drawing.Size(108, 23)
        Me.sbtnSetDefaults.TabIndex = 11
        Me.sbtnSetDefaults.Text = "Set Defaults"
        '
        'dxfrmConfidenceLevelOptions
        '
        Me.AcceptButton = Me.sbtnOK
        Me.Appearance.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(522, 461)
        Me.ControlBox = False
        Me.Controls.Add(Me.sbtnSetDefaults)
        Me.Controls.Add(Me.lcFormula)
        Me.Controls.Add(Me.rgCalculationMethod)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.seditSpreadUniformityWeight)
        Me.Controls.Add(Me.seditAverageHitsWeight)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.seditSpacingCoverageWeight)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.pic)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmConfidenceLevelOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Confidence Level Calculation Options"
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditSpacingCoverageWeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditAverageHitsWeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditSpreadUniformityWeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgCalculationMethod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents seditSpacingCoverageWeight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditAverageHitsWeight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditSpreadUniformityWeight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rgCalculationMethod As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents lcFormula As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnSetDefaults As DevExpress.XtraEditors.SimpleButton
End Class
