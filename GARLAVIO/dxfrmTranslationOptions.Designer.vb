<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmTranslationOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmTranslationOptions))
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.pic = New System.Windows.Forms.PictureBox()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.seditLevel1Max = New DevExpress.XtraEditors.SpinEdit()
        Me.teditLevel1 = New DevExpress.XtraEditors.TextEdit()
        Me.teditHundred = New DevExpress.XtraEditors.TextEdit()
        Me.seditHundred = New DevExpress.XtraEditors.SpinEdit()
        Me.teditZero = New DevExpress.XtraEditors.TextEdit()
        Me.seditZero = New DevExpress.XtraEditors.SpinEdit()
        Me.sbtnSetDefaults = New DevExpress.XtraEditors.SimpleButton()
        Me.teditLevel2 = New DevExpress.XtraEditors.TextEdit()
        Me.seditLevel2Max = New DevExpress.XtraEditors.SpinEdit()
        Me.teditLevel3 = New DevExpress.XtraEditors.TextEdit()
        Me.seditLevel3Max = New DevExpress.XtraEditors.SpinEdit()
        Me.teditLevel4 = New DevExpress.XtraEditors.TextEdit()
        Me.seditLevel4Max = New DevExpress.XtraEditors.SpinEdit()
        Me.teditLevel5 = New DevExpress.XtraEditors.TextEdit()
        Me.seditLevel5Max = New DevExpress.XtraEditors.SpinEdit()
        Me.teditLevel6 = New DevExpress.XtraEditors.TextEdit()
        Me.seditLevel6Max = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.teditUnhandled = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditLevel1Max.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditLevel1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditHundred.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditHundred.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditZero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditZero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditLevel2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditLevel2Max.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditLevel3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditLevel3Max.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditLevel4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditLevel4Max.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditLevel5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditLevel5Max.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditLevel6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditLevel6Max.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditUnhandled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(179, 14)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(484, 80)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "The table shown below can be used edited." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This table is used to look-up Confidence Level (%) Numbers" & _
            " and translate them into Confidence Level (text) expressions." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'sbtnOK
        '
        Me.sbtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnOK.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnOK.Appearance.Options.UseFont = True
        Me.sbtnOK.Location = New System.Drawing.Point(588, 499)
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
        Me.sbtnCancel.Location = New System.Drawing.Point(507, 499)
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
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(180, 275)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(207, 28)
        Me.LabelControl2.TabIndex = 10
        Me.LabelControl2.Text = "Maximum Outer Limit ( < )"
        '
        'seditLevel1Max
        '
        Me.seditLevel1Max.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditLevel1Max.Location = New System.Drawing.Point(180, 309)
        Me.seditLevel1Max.Name = "seditLevel1Max"
        Me.seditLevel1Max.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditLevel1Max.Properties.DisplayFormat.FormatString = "n2"
        Me.seditLevel1Max.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditLevel1Max.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditLevel1Max.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 131072})
        Me.seditLevel1Max.Size = New System.Drawing.Size(70, 20)
        Me.seditLevel1Max.TabIndex = 12
        '
        'teditLevel1
        '
        Me.teditLevel1.EditValue = "Level 1"
        Me.teditLevel1.Location = New System.Drawing.Point(387, 309)
        Me.teditLevel1.Name = "teditLevel1"
        Me.teditLevel1.Properties.MaxLength = 64
        Me.teditLevel1.Size = New System.Drawing.Size(167, 20)
        Me.teditLevel1.TabIndex = 13
        '
        'teditHundred
        '
        Me.teditHundred.EditValue = "Hundred Text"
        Me.teditHundred.Location = New System.Drawing.Point(387, 153)
        Me.teditHundred.Name = "teditHundred"
        Me.teditHundred.Properties.MaxLength = 64
        Me.teditHundred.Size = New System.Drawing.Size(166, 20)
        Me.teditHundred.TabIndex = 7
        '
        'seditHundred
        '
        Me.seditHundred.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.seditHundred.Location = New System.Drawing.Point(180, 153)
        Me.seditHundred.Name = "seditHundred"
        Me.seditHundred.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditHundred.Properties.DisplayFormat.FormatString = "n2"
        Me.seditHundred.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditHundred.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditHundred.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 131072})
        Me.seditHundred.Properties.MinValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.seditHundred.Properties.ReadOnly = True
        Me.seditHundred.Size = New System.Drawing.Size(70, 20)
        Me.seditHundred.TabIndex = 6
        '
        'teditZero
        '
        Me.teditZero.EditValue = "Zero Text"
        Me.teditZero.Location = New System.Drawing.Point(387, 129)
        Me.teditZero.Name = "teditZero"
        Me.teditZero.Properties.MaxLength = 64
        Me.teditZero.Size = New System.Drawing.Size(166, 20)
        Me.teditZero.TabIndex = 5
        '
        'seditZero
        '
        Me.seditZero.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditZero.Location = New System.Drawing.Point(180, 129)
        Me.seditZero.Name = "seditZero"
        Me.seditZero.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditZero.Properties.DisplayFormat.FormatString = "n2"
        Me.seditZero.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditZero.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditZero.Properties.ReadOnly = True
        Me.seditZero.Size = New System.Drawing.Size(70, 20)
        Me.seditZero.TabIndex = 4
        '
        'sbtnSetDefaults
        '
        Me.sbtnSetDefaults.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnSetDefaults.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnSetDefaults.Appearance.Options.UseFont = True
        Me.sbtnSetDefaults.Location = New System.Drawing.Point(180, 499)
        Me.sbtnSetDefaults.Name = "sbtnSetDefaults"
        Me.sbtnSetDefaults.Size = New System.Drawing.Size(108, 23)
        Me.sbtnSetDefaults.TabIndex = 24
        Me.sbtnSetDefaults.Text = "Set Defaults"
        '
        'teditLevel2
        '
        Me.teditLevel2.EditValue = "Level 2"
        Me.teditLevel2.Location = New System.Drawing.Point(387, 335)
        Me.teditLevel2.Name = "teditLevel2"
        Me.teditLevel2.Properties.MaxLength = 64
        Me.teditLevel2.Size = New System.Drawing.Size(167, 20)
        Me.teditLevel2.TabIndex = 15
        '
        'seditLevel2Max
        '
        Me.seditLevel2Max.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditLevel2Max.Location = New System.Drawing.Point(180, 335)
        Me.seditLevel2Max.Name = "seditLevel2Max"
        Me.seditLevel2Max.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditLevel2Max.Properties.DisplayFormat.FormatString = "n2"
        Me.seditLevel2Max.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditLevel2Max.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditLevel2Max.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 131072})
        Me.seditLevel2Max.Size = New System.Drawing.Size(70, 20)
        Me.seditLevel2Max.TabIndex = 14
        '
        'teditLevel3
        '
        Me.teditLevel3.EditValue = "Level 3"
        Me.teditLevel3.Location = New System.Drawing.Point(387, 361)
        Me.teditLevel3.Name = "teditLevel3"
        Me.teditLevel3.Properties.MaxLength = 64
        Me.teditLevel3.Size = New System.Drawing.Size(167, 20)
        Me.teditLevel3.TabIndex = 17
        '
        'seditLevel3Max
        '
        Me.seditLevel3Max.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditLevel3Max.Location = New System.Drawing.Point(180, 361)
        Me.seditLevel3Max.Name = "seditLevel3Max"
        Me.seditLevel3Max.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditLevel3Max.Properties.DisplayFormat.FormatString = "n2"
        Me.seditLevel3Max.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditLevel3Max.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditLevel3Max.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 131072})
        Me.seditLevel3Max.Size = New System.Drawing.Size(70, 20)
        Me.seditLevel3Max.TabIndex = 16
        '
        'teditLevel4
        '
        Me.teditLevel4.EditValue = "Level 4"
        Me.teditLevel4.Location = New System.Drawing.Point(387, 387)
        Me.teditLevel4.Name = "teditLevel4"
        Me.teditLevel4.Properties.MaxLength = 64
        Me.teditLevel4.Size = New System.Drawing.Size(167, 20)
        Me.teditLevel4.TabIndex = 19
        '
        'seditLevel4Max
        '
        Me.seditLevel4Max.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditLevel4Max.Location = New System.Drawing.Point(180, 387)
        Me.seditLevel4Max.Name = "seditLevel4Max"
        Me.seditLevel4Max.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditLevel4Max.Properties.DisplayFormat.FormatString = "n2"
        Me.seditLevel4Max.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditLevel4Max.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditLevel4Max.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 131072})
        Me.seditLevel4Max.Size = New System.Drawing.Size(70, 20)
        Me.seditLevel4Max.TabIndex = 18
        '
        'teditLevel5
        '
        Me.teditLevel5.EditValue = "Level 5"
        Me.teditLevel5.Location = New System.Drawing.Point(387, 413)
        Me.teditLevel5.Name = "teditLevel5"
        Me.teditLevel5.Properties.MaxLength = 64
        Me.teditLevel5.Size = New System.Drawing.Size(167, 20)
        Me.teditLevel5.TabIndex = 21
        '
        'seditLevel5Max
        '
        Me.seditLevel5Max.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditLevel5Max.Location = New System.Drawing.Point(180, 413)
        Me.seditLevel5Max.Name = "seditLevel5Max"
        Me.seditLevel5Max.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditLevel5Max.Properties.DisplayFormat.FormatString = "n2"
        Me.seditLevel5Max.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditLevel5Max.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditLevel5Max.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 131072})
        Me.seditLevel5Max.Size = New System.Drawing.Size(70, 20)
        Me.seditLevel5Max.TabIndex = 20
        '
        'teditLevel6
        '
        Me.teditLevel6.EditValue = "Level 6"
        Me.teditLevel6.Location = New System.Drawing.Point(387, 439)
        Me.teditLevel6.Name = "teditLevel6"
        Me.teditLevel6.Properties.MaxLength = 64
        Me.teditLevel6.Size = New System.Drawing.Size(167, 20)
        Me.teditLevel6.TabIndex = 23
        '
        'seditLevel6Max
        '
        Me.seditLevel6Max.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditLevel6Max.Location = New System.Drawing.Point(180, 439)
        Me.seditLevel6Max.Name = "seditLevel6Max"
        Me.seditLevel6Max.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditLevel6Max.Properties.DisplayFormat.FormatString = "n2"
        Me.seditLevel6Max.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditLevel6Max.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditLevel6Max.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 131072})
        Me.seditLevel6Max.Size = New System.Drawing.Size(70, 20)
        Me.seditLevel6Max.TabIndex = 22
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(387, 275)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(207, 28)
        Me.LabelControl4.TabIndex = 11
        Me.LabelControl4.Text = "Text Expression"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(180, 95)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(207, 28)
        Me.LabelControl5.TabIndex = 3
        Me.LabelControl5.Text = "Absolute Markers:"
        '
        'teditUnhandled
        '
        Me.teditUnhandled.EditValue = "Unhandled Text"
        Me.teditUnhandled.Location = New System.Drawing.Point(387, 219)
        Me.teditUnhandled.Name = "teditUnhandled"
        Me.teditUnhandled.Properties.MaxLength = 64
        Me.teditUnhandled.Size = New System.Drawing.Size(166, 20)
        Me.teditUnhandled.TabIndex = 9
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(180, 185)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(207, 28)
        Me.LabelControl3.TabIndex = 8
        Me.LabelControl3.Text = "Unhandled Value:"
        '
        'dxfrmTranslationOptions
        '
        Me.AcceptButton = Me.sbtnOK
        Me.Appearance.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(682, 534)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.teditUnhandled)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.teditLevel6)
        Me.Controls.Add(Me.seditLevel6Max)
        Me.Controls.Add(Me.teditLevel5)
        Me.Controls.Add(Me.seditLevel5Max)
        Me.Controls.Add(Me.teditLevel4)
        Me.Controls.Add(Me.seditLevel4Max)
        Me.Controls.Add(Me.teditLevel3)
        Me.Controls.Add(Me.seditLevel3Max)
        Me.Controls.Add(Me.teditLevel2)
        Me.Controls.Add(Me.seditLevel2Max)
        Me.Controls.Add(Me.sbtnSetDefaults)
        Me.Controls.Add(Me.teditHundred)
        Me.Controls.Add(Me.seditHundred)
        Me.Controls.Add(Me.teditZero)
        Me.Controls.Add(Me.seditZero)
        Me.Controls.Add(Me.teditLevel1)
        Me.Controls.Add(Me.seditLevel1Max)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.pic)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmTranslationOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Confidence Level Translation Options"
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditLevel1Max.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditLevel1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditHundred.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditHundred.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditZero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditZero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditLevel2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditLevel2Max.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditLevel3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditLevel3Max.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditLevel4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditLevel4Max.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditLevel5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditLevel5Max.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditLevel6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditLevel6Max.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditUnhandled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditLevel1Max As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents teditLevel1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents teditHundred As DevExpress.XtraEditors.TextEdit
    Friend WithEvents seditHundred As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents teditZero As DevExpress.XtraEditors.TextEdit
    Friend WithEvents seditZero As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sbtnSetDefaults As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents teditLevel2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents seditLevel2Max As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents teditLevel3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents seditLevel3Max As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents teditLevel4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents seditLevel4Max As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents teditLevel5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents seditLevel5Max As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents teditLevel6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents seditLevel6Max As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditUnhandled As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
End Class
