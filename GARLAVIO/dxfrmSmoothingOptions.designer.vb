<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmSmoothingOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmSmoothingOptions))
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.pic = New System.Windows.Forms.PictureBox()
        Me.seditFitOrder = New DevExpress.XtraEditors.SpinEdit()
        Me.seditSigmaAtWindowEnd = New DevExpress.XtraEditors.SpinEdit()
        Me.seditMinWindowSizeRange = New DevExpress.XtraEditors.SpinEdit()
        Me.seditMinFitPointsFraction = New DevExpress.XtraEditors.SpinEdit()
        Me.seditMinWindowSizeFraction = New DevExpress.XtraEditors.SpinEdit()
        Me.seditMinFitPointsCount = New DevExpress.XtraEditors.SpinEdit()
        Me.ceditForceEqual = New DevExpress.XtraEditors.CheckEdit()
        Me.lcNotes = New DevExpress.XtraEditors.LabelControl()
        Me.lcUWI = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.meditHelp = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.sbtnRestoreDefaults = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditFitOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditSigmaAtWindowEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditMinWindowSizeRange.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditMinFitPointsFraction.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditMinWindowSizeFraction.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditMinFitPointsCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditForceEqual.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meditHelp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sbtnOK
        '
        Me.sbtnOK.Location = New System.Drawing.Point(692, 515)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 1
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(611, 515)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 0
        Me.sbtnCancel.Text = "&Cancel"
        '
        'pic
        '
        Me.pic.Image = CType(resources.GetObject("pic.Image"), System.Drawing.Image)
        Me.pic.Location = New System.Drawing.Point(12, 12)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(128, 128)
        Me.pic.TabIndex = 5
        Me.pic.TabStop = False
        '
        'seditFitOrder
        '
        Me.seditFitOrder.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditFitOrder.Location = New System.Drawing.Point(325, 116)
        Me.seditFitOrder.Name = "seditFitOrder"
        Me.seditFitOrder.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditFitOrder.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditFitOrder.Properties.IsFloatValue = False
        Me.seditFitOrder.Properties.Mask.EditMask = "N00"
        Me.seditFitOrder.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.seditFitOrder.Properties.MaxValue = New Decimal(New Integer() {6, 0, 0, 0})
        Me.seditFitOrder.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditFitOrder.Size = New System.Drawing.Size(86, 20)
        Me.seditFitOrder.TabIndex = 4
        '
        'seditSigmaAtWindowEnd
        '
        Me.seditSigmaAtWindowEnd.EditValue = New Decimal(New Integer() {17, 0, 0, 65536})
        Me.seditSigmaAtWindowEnd.Location = New System.Drawing.Point(325, 156)
        Me.seditSigmaAtWindowEnd.Name = "seditSigmaAtWindowEnd"
        Me.seditSigmaAtWindowEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditSigmaAtWindowEnd.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditSigmaAtWindowEnd.Properties.EditFormat.FormatString = "0.00"
        Me.seditSigmaAtWindowEnd.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditSigmaAtWindowEnd.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.seditSigmaAtWindowEnd.Properties.MaxValue = New Decimal(New Integer() {6, 0, 0, 0})
        Me.seditSigmaAtWindowEnd.Size = New System.Drawing.Size(86, 20)
        Me.seditSigmaAtWindowEnd.TabIndex = 7
        '
        'seditMinWindowSizeRange
        '
        Me.seditMinWindowSizeRange.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditMinWindowSizeRange.Location = New System.Drawing.Point(325, 236)
        Me.seditMinWindowSizeRange.Name = "seditMinWindowSizeRange"
        Me.seditMinWindowSizeRange.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditMinWindowSizeRange.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditMinWindowSizeRange.Properties.EditFormat.FormatString = "0.0"
        Me.seditMinWindowSizeRange.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditMinWindowSizeRange.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.seditMinWindowSizeRange.Size = New System.Drawing.Size(86, 20)
        Me.seditMinWindowSizeRange.TabIndex = 13
        '
        'seditMinFitPointsFraction
        '
        Me.seditMinFitPointsFraction.EditValue = New Decimal(New Integer() {15, 0, 0, 131072})
        Me.seditMinFitPointsFraction.Location = New System.Drawing.Point(325, 276)
        Me.seditMinFitPointsFraction.Name = "seditMinFitPointsFraction"
        Me.seditMinFitPointsFraction.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditMinFitPointsFraction.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditMinFitPointsFraction.Properties.EditFormat.FormatString = "0.00"
        Me.seditMinFitPointsFraction.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditMinFitPointsFraction.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.seditMinFitPointsFraction.Properties.MaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditMinFitPointsFraction.Size = New System.Drawing.Size(86, 20)
        Me.seditMinFitPointsFraction.TabIndex = 16
        '
        'seditMinWindowSizeFraction
        '
        Me.seditMinWindowSizeFraction.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditMinWindowSizeFraction.Location = New System.Drawing.Point(325, 196)
        Me.seditMinWindowSizeFraction.Name = "seditMinWindowSizeFraction"
        Me.seditMinWindowSizeFraction.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditMinWindowSizeFraction.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditMinWindowSizeFraction.Properties.EditFormat.FormatString = "0.00"
        Me.seditMinWindowSizeFraction.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditMinWindowSizeFraction.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.seditMinWindowSizeFraction.Properties.MaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditMinWindowSizeFraction.Size = New System.Drawing.Size(86, 20)
        Me.seditMinWindowSizeFraction.TabIndex = 10
        '
        'seditMinFitPointsCount
        '
        Me.seditMinFitPointsCount.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditMinFitPointsCount.Location = New System.Drawing.Point(325, 316)
        Me.seditMinFitPointsCount.Name = "seditMinFitPointsCount"
        Me.seditMinFitPointsCount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditMinFitPointsCount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMinFitPointsCount.Properties.IsFloatValue = False
        Me.seditMinFitPointsCount.Properties.Mask.EditMask = "N00"
        Me.seditMinFitPointsCount.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.seditMinFitPointsCount.Size = New System.Drawing.Size(86, 20)
        Me.seditMinFitPointsCount.TabIndex = 19
        '
        'ceditForceEqual
        '
        Me.ceditForceEqual.EditValue = True
        Me.ceditForceEqual.Location = New System.Drawing.Point(201, 356)
        Me.ceditForceEqual.Name = "ceditForceEqual"
        Me.ceditForceEqual.Properties.Caption = "Force equal number of source points on each side."
        Me.ceditForceEqual.Size = New System.Drawing.Size(566, 19)
        Me.ceditForceEqual.TabIndex = 21
        '
        'lcNotes
        '
        Me.lcNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lcNotes.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcNotes.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lcNotes.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lcNotes.AutoEllipsis = True
        Me.lcNotes.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcNotes.Location = New System.Drawing.Point(170, 12)
        Me.lcNotes.Name = "lcNotes"
        Me.lcNotes.Size = New System.Drawing.Size(597, 95)
        Me.lcNotes.TabIndex = 2
        Me.lcNotes.Text = resources.GetString("lcNotes.Text")
        '
        'lcUWI
        '
        Me.lcUWI.AutoEllipsis = True
        Me.lcUWI.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcUWI.Location = New System.Drawing.Point(203, 196)
        Me.lcUWI.Name = "lcUWI"
        Me.lcUWI.Size = New System.Drawing.Size(116, 13)
        Me.lcUWI.TabIndex = 9
        Me.lcUWI.Text = "MinWindowSizeFraction:"
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoEllipsis = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(203, 156)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(116, 13)
        Me.LabelControl1.TabIndex = 6
        Me.LabelControl1.Text = "SigmaAtWindowEnd:"
        '
        'LabelControl2
        '
        Me.LabelControl2.AutoEllipsis = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(203, 116)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(116, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "FitOrder:"
        '
        'LabelControl3
        '
        Me.LabelControl3.AutoEllipsis = True
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(203, 236)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(116, 13)
        Me.LabelControl3.TabIndex = 12
        Me.LabelControl3.Text = "MinWindowSizeRange:"
        '
        'LabelControl4
        '
        Me.LabelControl4.AutoEllipsis = True
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(203, 276)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(116, 13)
        Me.LabelControl4.TabIndex = 15
        Me.LabelControl4.Text = "MinFitPointsFraction:"
        '
        'LabelControl5
        '
        Me.LabelControl5.AutoEllipsis = True
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(203, 316)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(116, 13)
        Me.LabelControl5.TabIndex = 18
        Me.LabelControl5.Text = "MinFitPointsCount:"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl9.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LabelControl9.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl9.AutoEllipsis = True
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.Location = New System.Drawing.Point(427, 196)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(340, 31)
        Me.LabelControl9.TabIndex = 11
        Me.LabelControl9.Text = "A fraction [0 - 1] that describes the minimum range (in X units) to include in eac" & _
    "h fit."
        '
        'meditHelp
        '
        Me.meditHelp.Location = New System.Drawing.Point(170, 409)
        Me.meditHelp.Name = "meditHelp"
        Me.meditHelp.Size = New System.Drawing.Size(597, 85)
        Me.meditHelp.TabIndex = 22
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl6.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LabelControl6.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl6.AutoEllipsis = True
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(427, 236)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(340, 31)
        Me.LabelControl6.TabIndex = 14
        Me.LabelControl6.Text = "This is the minimum actual X-Value range used in each fit."
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl7.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LabelControl7.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl7.AutoEllipsis = True
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(427, 276)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(340, 31)
        Me.LabelControl7.TabIndex = 17
        Me.LabelControl7.Text = "Minimum fraction [0 - 1] of input data points to use in fit."
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl8.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LabelControl8.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl8.AutoEllipsis = True
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(427, 316)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(340, 31)
        Me.LabelControl8.TabIndex = 20
        Me.LabelControl8.Text = "Minimum actual number of fit points to use in each fit."
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl10.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LabelControl10.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl10.AutoEllipsis = True
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.Location = New System.Drawing.Point(427, 116)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(340, 31)
        Me.LabelControl10.TabIndex = 5
        Me.LabelControl10.Text = "Polynomial curve fit order [1 - 6]."
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl11.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LabelControl11.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl11.AutoEllipsis = True
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.Location = New System.Drawing.Point(427, 156)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(340, 31)
        Me.LabelControl11.TabIndex = 8
        Me.LabelControl11.Text = "Used to define shape of the weighting of the data used for the local fit, from th" & _
    "e center of a Gaussian normal curve [0.0 - 6.0]."
        '
        'sbtnRestoreDefaults
        '
        Me.sbtnRestoreDefaults.Location = New System.Drawing.Point(170, 515)
        Me.sbtnRestoreDefaults.Name = "sbtnRestoreDefaults"
        Me.sbtnRestoreDefaults.Size = New System.Drawing.Size(111, 23)
        Me.sbtnRestoreDefaults.TabIndex = 23
        Me.sbtnRestoreDefaults.Text = "Restore Defaults"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl12.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LabelControl12.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl12.AutoEllipsis = True
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.Location = New System.Drawing.Point(220, 381)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(547, 22)
        Me.LabelControl12.TabIndex = 24
        Me.LabelControl12.Text = " (as opposed to using the closest points, whichever side they are on)"
        '
        'dxfrmSmoothingOptions
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(792, 550)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.sbtnRestoreDefaults)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.meditHelp)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.lcUWI)
        Me.Controls.Add(Me.lcNotes)
        Me.Controls.Add(Me.ceditForceEqual)
        Me.Controls.Add(Me.seditMinFitPointsCount)
        Me.Controls.Add(Me.seditMinWindowSizeFraction)
        Me.Controls.Add(Me.seditMinFitPointsFraction)
        Me.Controls.Add(Me.seditMinWindowSizeRange)
        Me.Controls.Add(Me.seditSigmaAtWindowEnd)
        Me.Controls.Add(Me.seditFitOrder)
        Me.Controls.Add(Me.pic)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmSmoothingOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Smoothing Options"
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditFitOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditSigmaAtWindowEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditMinWindowSizeRange.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditMinFitPointsFraction.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditMinWindowSizeFraction.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditMinFitPointsCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditForceEqual.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meditHelp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents seditFitOrder As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditSigmaAtWindowEnd As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditMinWindowSizeRange As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditMinFitPointsFraction As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditMinWindowSizeFraction As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditMinFitPointsCount As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents ceditForceEqual As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lcNotes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcUWI As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents meditHelp As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnRestoreDefaults As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
End Class
