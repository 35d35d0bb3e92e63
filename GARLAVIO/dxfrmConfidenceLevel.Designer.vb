<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmConfidenceLevel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmConfidenceLevel))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnTranslationOptions = New DevExpress.XtraEditors.SimpleButton
        Me.lcSpacingCoverage = New DevExpress.XtraEditors.LabelControl
        Me.pic = New System.Windows.Forms.PictureBox
        Me.lcAverageHits = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.lcSpreadUniformity = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.lcConfidenceNumber = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.lcConfidenceLevel = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.lcLine1 = New DevExpress.XtraEditors.LabelControl
        Me.lcLine2 = New DevExpress.XtraEditors.LabelControl
        Me.sbtnCalculationOptions = New DevExpress.XtraEditors.SimpleButton
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(169, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(266, 48)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Spacing Coverage (%):"
        '
        'sbtnOK
        '
        Me.sbtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnOK.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnOK.Appearance.Options.UseFont = True
        Me.sbtnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnOK.Location = New System.Drawing.Point(596, 347)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 0
        Me.sbtnOK.Text = "OK"
        '
        'sbtnTranslationOptions
        '
        Me.sbtnTranslationOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnTranslationOptions.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnTranslationOptions.Appearance.Options.UseFont = True
        Me.sbtnTranslationOptions.Location = New System.Drawing.Point(311, 347)
        Me.sbtnTranslationOptions.Name = "sbtnTranslationOptions"
        Me.sbtnTranslationOptions.Size = New System.Drawing.Size(136, 23)
        Me.sbtnTranslationOptions.TabIndex = 14
        Me.sbtnTranslationOptions.Text = "Translation Options..."
        '
        'lcSpacingCoverage
        '
        Me.lcSpacingCoverage.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcSpacingCoverage.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcSpacingCoverage.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lcSpacingCoverage.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcSpacingCoverage.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.lcSpacingCoverage.Location = New System.Drawing.Point(458, 12)
        Me.lcSpacingCoverage.Name = "lcSpacingCoverage"
        Me.lcSpacingCoverage.Size = New System.Drawing.Size(213, 48)
        Me.lcSpacingCoverage.TabIndex = 2
        Me.lcSpacingCoverage.Text = "100.00"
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
        'lcAverageHits
        '
        Me.lcAverageHits.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcAverageHits.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcAverageHits.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lcAverageHits.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcAverageHits.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.lcAverageHits.Location = New System.Drawing.Point(458, 62)
        Me.lcAverageHits.Name = "lcAverageHits"
        Me.lcAverageHits.Size = New System.Drawing.Size(213, 48)
        Me.lcAverageHits.TabIndex = 4
        Me.lcAverageHits.Text = "100.00"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(169, 62)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(266, 48)
        Me.LabelControl4.TabIndex = 3
        Me.LabelControl4.Text = "Average 'HITS' (%):"
        '
        'lcSpreadUniformity
        '
        Me.lcSpreadUniformity.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcSpreadUniformity.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcSpreadUniformity.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lcSpreadUniformity.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcSpreadUniformity.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.lcSpreadUniformity.Location = New System.Drawing.Point(458, 112)
        Me.lcSpreadUniformity.Name = "lcSpreadUniformity"
        Me.lcSpreadUniformity.Size = New System.Drawing.Size(213, 48)
        Me.lcSpreadUniformity.TabIndex = 6
        Me.lcSpreadUniformity.Text = "100.00"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(169, 112)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(266, 48)
        Me.LabelControl6.TabIndex = 5
        Me.LabelControl6.Text = "Spread Uniformity (%):"
        '
        'lcConfidenceNumber
        '
        Me.lcConfidenceNumber.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcConfidenceNumber.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcConfidenceNumber.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lcConfidenceNumber.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcConfidenceNumber.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.lcConfidenceNumber.Location = New System.Drawing.Point(458, 187)
        Me.lcConfidenceNumber.Name = "lcConfidenceNumber"
        Me.lcConfidenceNumber.Size = New System.Drawing.Size(213, 48)
        Me.lcConfidenceNumber.TabIndex = 9
        Me.lcConfidenceNumber.Text = "100.00"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(169, 187)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(266, 48)
        Me.LabelControl8.TabIndex = 8
        Me.LabelControl8.Text = "Confidence Number (%):"
        '
        'lcConfidenceLevel
        '
        Me.lcConfidenceLevel.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcConfidenceLevel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcConfidenceLevel.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lcConfidenceLevel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcConfidenceLevel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.lcConfidenceLevel.Location = New System.Drawing.Point(458, 262)
        Me.lcConfidenceLevel.Name = "lcConfidenceLevel"
        Me.lcConfidenceLevel.Size = New System.Drawing.Size(213, 48)
        Me.lcConfidenceLevel.TabIndex = 12
        Me.lcConfidenceLevel.Text = "PERFECT"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.Location = New System.Drawing.Point(169, 262)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(266, 48)
        Me.LabelControl10.TabIndex = 11
        Me.LabelControl10.Text = "Confidence Level:"
        '
        'lcLine1
        '
        Me.lcLine1.Appearance.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcLine1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcLine1.AutoEllipsis = True
        Me.lcLine1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcLine1.LineVisible = True
        Me.lcLine1.Location = New System.Drawing.Point(169, 162)
        Me.lcLine1.Name = "lcLine1"
        Me.lcLine1.Size = New System.Drawing.Size(502, 23)
        ToolTipTitleItem1.Text = "Fixed Folder Location"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "This is the location at which the application will start."
        ToolTipTitleItem2.LeftIndent = 6
        ToolTipTitleItem2.Text = "Click on the adjacent button to change this location."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipTitleItem2)
        Me.lcLine1.SuperTip = SuperToolTip1
        Me.lcLine1.TabIndex = 7
        '
        'lcLine2
        '
        Me.lcLine2.Appearance.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcLine2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcLine2.AutoEllipsis = True
        Me.lcLine2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcLine2.LineVisible = True
        Me.lcLine2.Location = New System.Drawing.Point(169, 237)
        Me.lcLine2.Name = "lcLine2"
        Me.lcLine2.Size = New System.Drawing.Size(502, 23)
        ToolTipTitleItem3.Text = "Fixed Folder Location"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "This is the location at which the application will start."
        ToolTipTitleItem4.LeftIndent = 6
        ToolTipTitleItem4.Text = "Click on the adjacent button to change this location."
        SuperToolTip2.Items.Add(ToolTipTitleItem3)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipTitleItem4)
        Me.lcLine2.SuperTip = SuperToolTip2
        Me.lcLine2.TabIndex = 10
        '
        'sbtnCalculationOptions
        '
        Me.sbtnCalculationOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnCalculationOptions.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnCalculationOptions.Appearance.Options.UseFont = True
        Me.sbtnCalculationOptions.Location = New System.Drawing.Point(169, 347)
        Me.sbtnCalculationOptions.Name = "sbtnCalculationOptions"
        Me.sbtnCalculationOptions.Size = New System.Drawing.Size(136, 23)
        Me.sbtnCalculationOptions.TabIndex = 13
        Me.sbtnCalculationOptions.Text = "Calculation Options..."
        '
        'dxfrmConfidenceLevel
        '
        Me.AcceptButton = Me.sbtnOK
        Me.Appearance.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnOK
        Me.ClientSize = New System.Drawing.Size(683, 382)
        Me.ControlBox = False
        Me.Controls.Add(Me.sbtnCalculationOptions)
        Me.Controls.Add(Me.lcLine2)
        Me.Controls.Add(Me.lcLine1)
        Me.Controls.Add(Me.lcConfidenceLevel)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.lcConfidenceNumber)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.lcSpreadUniformity)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.lcAverageHits)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.lcSpacingCoverage)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnTranslationOptions)
        Me.Controls.Add(Me.pic)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmConfidenceLevel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Confidence Level"
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnTranslationOptions As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents lcSpacingCoverage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcAverageHits As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcSpreadUniformity As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcConfidenceNumber As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcConfidenceLevel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcLine1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcLine2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnCalculationOptions As DevExpress.XtraEditors.SimpleButton
End Class
