<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxucViewCoefficients
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl1 overrides dispose to clean up the component list.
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
		Dim ToolTipTitleItem1 As Global.DevExpress.Utils.ToolTipTitleItem = New Global.DevExpress.Utils.ToolTipTitleItem
		Dim ToolTipItem1 As Global.DevExpress.Utils.ToolTipItem = New Global.DevExpress.Utils.ToolTipItem
		Dim SuperToolTip1 As Global.DevExpress.Utils.SuperToolTip = New Global.DevExpress.Utils.SuperToolTip
		Me.xscRightPanel = New DevExpress.XtraEditors.XtraScrollableControl
		Me.lcBlockID = New DevExpress.XtraEditors.LabelControl
		Me.lcHeaderVersion = New DevExpress.XtraEditors.LabelControl
		Me.lcCalibrationDate = New DevExpress.XtraEditors.LabelControl
		Me.tedit_t4 = New DevExpress.XtraEditors.TextEdit
		Me.pcLeft = New DevExpress.XtraEditors.PanelControl
		Me.picPanel = New System.Windows.Forms.PictureBox
		Me.sbtnGo = New DevExpress.XtraEditors.SimpleButton
		Me.lcFunction = New DevExpress.XtraEditors.LabelControl
		Me.lc_t4 = New DevExpress.XtraEditors.LabelControl
		Me.tedit_c0 = New DevExpress.XtraEditors.TextEdit
		Me.tedit_t3 = New DevExpress.XtraEditors.TextEdit
		Me.lc_a0 = New DevExpress.XtraEditors.LabelControl
		Me.lc_t3 = New DevExpress.XtraEditors.LabelControl
		Me.tedit_a0 = New DevExpress.XtraEditors.TextEdit
		Me.tedit_t2 = New DevExpress.XtraEditors.TextEdit
		Me.lc_a1 = New DevExpress.XtraEditors.LabelControl
		Me.lc_t2 = New DevExpress.XtraEditors.LabelControl
		Me.tedit_a1 = New DevExpress.XtraEditors.TextEdit
		Me.tedit_t1 = New DevExpress.XtraEditors.TextEdit
		Me.lc_a2 = New DevExpress.XtraEditors.LabelControl
		Me.lc_t1 = New DevExpress.XtraEditors.LabelControl
		Me.tedit_a2 = New DevExpress.XtraEditors.TextEdit
		Me.tedit_t0 = New DevExpress.XtraEditors.TextEdit
		Me.lc_a3 = New DevExpress.XtraEditors.LabelControl
		Me.lc_t0 = New DevExpress.XtraEditors.LabelControl
		Me.tedit_a3 = New DevExpress.XtraEditors.TextEdit
		Me.tedit_f4 = New DevExpress.XtraEditors.TextEdit
		Me.lc_a4 = New DevExpress.XtraEditors.LabelControl
		Me.lc_f4 = New DevExpress.XtraEditors.LabelControl
		Me.tedit_a4 = New DevExpress.XtraEditors.TextEdit
		Me.tedit_f3 = New DevExpress.XtraEditors.TextEdit
		Me.lc_b0 = New DevExpress.XtraEditors.LabelControl
		Me.lc_f3 = New DevExpress.XtraEditors.LabelControl
		Me.tedit_b0 = New DevExpress.XtraEditors.TextEdit
		Me.tedit_f2 = New DevExpress.XtraEditors.TextEdit
		Me.lc_b1 = New DevExpress.XtraEditors.LabelControl
		Me.lc_f2 = New DevExpress.XtraEditors.LabelControl
		Me.tedit_b1 = New DevExpress.XtraEditors.TextEdit
		Me.tedit_f1 = New DevExpress.XtraEditors.TextEdit
		Me.lc_b2 = New DevExpress.XtraEditors.LabelControl
		Me.lc_f1 = New DevExpress.XtraEditors.LabelControl
		Me.tedit_b2 = New DevExpress.XtraEditors.TextEdit
		Me.tedit_f0 = New DevExpress.XtraEditors.TextEdit
		Me.lc_b3 = New DevExpress.XtraEditors.LabelControl
		Me.lc_f0 = New DevExpress.XtraEditors.LabelControl
		Me.tedit_b3 = New DevExpress.XtraEditors.TextEdit
		Me.tedit_e4 = New DevExpress.XtraEditors.TextEdit
		Me.lc_b4 = New DevExpress.XtraEditors.LabelControl
		Me.lc_e4 = New DevExpress.XtraEditors.LabelControl
		Me.tedit_b4 = New DevExpress.XtraEditors.TextEdit
		Me.tedit_e3 = New DevExpress.XtraEditors.TextEdit
		Me.lc_c0 = New DevExpress.XtraEditors.LabelControl
		Me.lc_e3 = New DevExpress.XtraEditors.LabelControl
		Me.lc_c1 = New DevExpress.XtraEditors.LabelControl
		Me.tedit_e2 = New DevExpress.XtraEditors.TextEdit
		Me.tedit_c1 = New DevExpress.XtraEditors.TextEdit
		Me.lc_e2 = New DevExpress.XtraEditors.LabelControl
		Me.lc_c2 = New DevExpress.XtraEditors.LabelControl
		Me.tedit_e1 = New DevExpress.XtraEditors.TextEdit
		Me.tedit_c2 = New DevExpress.XtraEditors.TextEdit
		Me.lc_e1 = New DevExpress.XtraEditors.LabelControl
		Me.lc_c3 = New DevExpress.XtraEditors.LabelControl
		Me.tedit_e0 = New DevExpress.XtraEditors.TextEdit
		Me.tedit_c3 = New DevExpress.XtraEditors.TextEdit
		Me.lc_e0 = New DevExpress.XtraEditors.LabelControl
		Me.lc_c4 = New DevExpress.XtraEditors.LabelControl
		Me.tedit_d4 = New DevExpress.XtraEditors.TextEdit
		Me.tedit_c4 = New DevExpress.XtraEditors.TextEdit
		Me.lc_d4 = New DevExpress.XtraEditors.LabelControl
		Me.lc_d0 = New DevExpress.XtraEditors.LabelControl
		Me.tedit_d3 = New DevExpress.XtraEditors.TextEdit
		Me.tedit_d0 = New DevExpress.XtraEditors.TextEdit
		Me.lc_d3 = New DevExpress.XtraEditors.LabelControl
		Me.lc_d1 = New DevExpress.XtraEditors.LabelControl
		Me.tedit_d2 = New DevExpress.XtraEditors.TextEdit
		Me.tedit_d1 = New DevExpress.XtraEditors.TextEdit
		Me.lc_d2 = New DevExpress.XtraEditors.LabelControl
		Me.xscRightPanel.SuspendLayout()
		CType(Me.tedit_t4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pcLeft.SuspendLayout()
		CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_c0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_t3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_a0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_t2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_a1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_t1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_a2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_t0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_a3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_f4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_a4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_f3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_b0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_f2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_b1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_f1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_b2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_f0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_b3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_e4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_b4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_e3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_e2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_c1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_e1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_c2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_e0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_c3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_d4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_c4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_d3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_d0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_d2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tedit_d1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'xscRightPanel
		'
		Me.xscRightPanel.Controls.Add(Me.lcBlockID)
		Me.xscRightPanel.Controls.Add(Me.lcHeaderVersion)
		Me.xscRightPanel.Controls.Add(Me.lcCalibrationDate)
		Me.xscRightPanel.Controls.Add(Me.tedit_t4)
		Me.xscRightPanel.Controls.Add(Me.pcLeft)
		Me.xscRightPanel.Controls.Add(Me.lc_t4)
		Me.xscRightPanel.Controls.Add(Me.tedit_c0)
		Me.xscRightPanel.Controls.Add(Me.tedit_t3)
		Me.xscRightPanel.Controls.Add(Me.lc_a0)
		Me.xscRightPanel.Controls.Add(Me.lc_t3)
		Me.xscRightPanel.Controls.Add(Me.tedit_a0)
		Me.xscRightPanel.Controls.Add(Me.tedit_t2)
		Me.xscRightPanel.Controls.Add(Me.lc_a1)
		Me.xscRightPanel.Controls.Add(Me.lc_t2)
		Me.xscRightPanel.Controls.Add(Me.tedit_a1)
		Me.xscRightPanel.Controls.Add(Me.tedit_t1)
		Me.xscRightPanel.Controls.Add(Me.lc_a2)
		Me.xscRightPanel.Controls.Add(Me.lc_t1)
		Me.xscRightPanel.Controls.Add(Me.tedit_a2)
		Me.xscRightPanel.Controls.Add(Me.tedit_t0)
		Me.xscRightPanel.Controls.Add(Me.lc_a3)
		Me.xscRightPanel.Controls.Add(Me.lc_t0)
		Me.xscRightPanel.Controls.Add(Me.tedit_a3)
		Me.xscRightPanel.Controls.Add(Me.tedit_f4)
		Me.xscRightPanel.Controls.Add(Me.lc_a4)
		Me.xscRightPanel.Controls.Add(Me.lc_f4)
		Me.xscRightPanel.Controls.Add(Me.tedit_a4)
		Me.xscRightPanel.Controls.Add(Me.tedit_f3)
		Me.xscRightPanel.Controls.Add(Me.lc_b0)
		Me.xscRightPanel.Controls.Add(Me.lc_f3)
		Me.xscRightPanel.Controls.Add(Me.tedit_b0)
		Me.xscRightPanel.Controls.Add(Me.tedit_f2)
		Me.xscRightPanel.Controls.Add(Me.lc_b1)
		Me.xscRightPanel.Controls.Add(Me.lc_f2)
		Me.xscRightPanel.Controls.Add(Me.tedit_b1)
		Me.xscRightPanel.Controls.Add(Me.tedit_f1)
		Me.xscRightPanel.Controls.Add(Me.lc_b2)
		Me.xscRightPanel.Controls.Add(Me.lc_f1)
		Me.xscRightPanel.Controls.Add(Me.tedit_b2)
		Me.xscRightPanel.Controls.Add(Me.tedit_f0)
		Me.xscRightPanel.Controls.Add(Me.lc_b3)
		Me.xscRightPanel.Controls.Add(Me.lc_f0)
		Me.xscRightPanel.Controls.Add(Me.tedit_b3)
		Me.xscRightPanel.Controls.Add(Me.tedit_e4)
		Me.xscRightPanel.Controls.Add(Me.lc_b4)
		Me.xscRightPanel.Controls.Add(Me.lc_e4)
		Me.xscRightPanel.Controls.Add(Me.tedit_b4)
		Me.xscRightPanel.Controls.Add(Me.tedit_e3)
		Me.xscRightPanel.Controls.Add(Me.lc_c0)
		Me.xscRightPanel.Controls.Add(Me.lc_e3)
		Me.xscRightPanel.Controls.Add(Me.lc_c1)
		Me.xscRightPanel.Controls.Add(Me.tedit_e2)
		Me.xscRightPanel.Controls.Add(Me.tedit_c1)
		Me.xscRightPanel.Controls.Add(Me.lc_e2)
		Me.xscRightPanel.Controls.Add(Me.lc_c2)
		Me.xscRightPanel.Controls.Add(Me.tedit_e1)
		Me.xscRightPanel.Controls.Add(Me.tedit_c2)
		Me.xscRightPanel.Controls.Add(Me.lc_e1)
		Me.xscRightPanel.Controls.Add(Me.lc_c3)
		Me.xscRightPanel.Controls.Add(Me.tedit_e0)
		Me.xscRightPanel.Controls.Add(Me.tedit_c3)
		Me.xscRightPanel.Controls.Add(Me.lc_e0)
		Me.xscRightPanel.Controls.Add(Me.lc_c4)
		Me.xscRightPanel.Controls.Add(Me.tedit_d4)
		Me.xscRightPanel.Controls.Add(Me.tedit_c4)
		Me.xscRightPanel.Controls.Add(Me.lc_d4)
		Me.xscRightPanel.Controls.Add(Me.lc_d0)
		Me.xscRightPanel.Controls.Add(Me.tedit_d3)
		Me.xscRightPanel.Controls.Add(Me.tedit_d0)
		Me.xscRightPanel.Controls.Add(Me.lc_d3)
		Me.xscRightPanel.Controls.Add(Me.lc_d1)
		Me.xscRightPanel.Controls.Add(Me.tedit_d2)
		Me.xscRightPanel.Controls.Add(Me.tedit_d1)
		Me.xscRightPanel.Controls.Add(Me.lc_d2)
		Me.xscRightPanel.Location = New System.Drawing.Point(0, 0)
		Me.xscRightPanel.Name = "xscRightPanel"
		Me.xscRightPanel.Size = New System.Drawing.Size(709, 478)
		Me.xscRightPanel.TabIndex = 4
		'
		'lcBlockID
		'
		Me.lcBlockID.Appearance.Options.UseTextOptions = True
		Me.lcBlockID.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
		Me.lcBlockID.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
		Me.lcBlockID.Location = New System.Drawing.Point(334, 338)
		Me.lcBlockID.Name = "lcBlockID"
		Me.lcBlockID.Size = New System.Drawing.Size(305, 13)
		Me.lcBlockID.TabIndex = 142
		Me.lcBlockID.Text = "Block ID:"
		'
		'lcHeaderVersion
		'
		Me.lcHeaderVersion.Appearance.Options.UseTextOptions = True
		Me.lcHeaderVersion.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
		Me.lcHeaderVersion.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
		Me.lcHeaderVersion.Location = New System.Drawing.Point(334, 390)
		Me.lcHeaderVersion.Name = "lcHeaderVersion"
		Me.lcHeaderVersion.Size = New System.Drawing.Size(305, 13)
		Me.lcHeaderVersion.TabIndex = 141
		Me.lcHeaderVersion.Text = "Header Version:"
		'
		'lcCalibrationDate
		'
		Me.lcCalibrationDate.Appearance.Options.UseTextOptions = True
		Me.lcCalibrationDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
		Me.lcCalibrationDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
		Me.lcCalibrationDate.Location = New System.Drawing.Point(334, 364)
		Me.lcCalibrationDate.Name = "lcCalibrationDate"
		Me.lcCalibrationDate.Size = New System.Drawing.Size(305, 13)
		Me.lcCalibrationDate.TabIndex = 140
		Me.lcCalibrationDate.Text = "Calibration Date:"
		'
		'tedit_t4
		'
		Me.tedit_t4.Location = New System.Drawing.Point(198, 387)
		Me.tedit_t4.Name = "tedit_t4"
		Me.tedit_t4.Properties.ReadOnly = True
		Me.tedit_t4.Size = New System.Drawing.Size(125, 20)
		Me.tedit_t4.TabIndex = 139
		'
		'pcLeft
		'
		Me.pcLeft.Appearance.BackColor = System.Drawing.Color.Transparent
		Me.pcLeft.Appearance.Options.UseBackColor = True
		Me.pcLeft.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
		Me.pcLeft.Controls.Add(Me.picPanel)
		Me.pcLeft.Controls.Add(Me.sbtnGo)
		Me.pcLeft.Controls.Add(Me.lcFunction)
		Me.pcLeft.Dock = System.Windows.Forms.DockStyle.Left
		Me.pcLeft.Location = New System.Drawing.Point(0, 0)
		Me.pcLeft.Name = "pcLeft"
		Me.pcLeft.Size = New System.Drawing.Size(153, 478)
		Me.pcLeft.TabIndex = 15
		'
		'picPanel
		'
		Me.picPanel.Location = New System.Drawing.Point(12, 12)
		Me.picPanel.Name = "picPanel"
		Me.picPanel.Size = New System.Drawing.Size(128, 128)
		Me.picPanel.TabIndex = 10
		Me.picPanel.TabStop = False
		'
		'sbtnGo
		'
		Me.sbtnGo.Location = New System.Drawing.Point(12, 321)
		Me.sbtnGo.Name = "sbtnGo"
		Me.sbtnGo.Size = New System.Drawing.Size(128, 23)
		ToolTipTitleItem1.Text = "View Calibration Coefficients"
		ToolTipItem1.LeftIndent = 6
		ToolTipItem1.Text = "Retrieve stored pressure and temperature calibration coefficients, from the S2S unit, and display values."
		SuperToolTip1.Items.Add(ToolTipTitleItem1)
		SuperToolTip1.Items.Add(ToolTipItem1)
		Me.sbtnGo.SuperTip = SuperToolTip1
		Me.sbtnGo.TabIndex = 13
		Me.sbtnGo.Text = "Go!"
		'
		'lcFunction
		'
		Me.lcFunction.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lcFunction.Appearance.Options.UseFont = True
		Me.lcFunction.Appearance.Options.UseTextOptions = True
		Me.lcFunction.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
		Me.lcFunction.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
		Me.lcFunction.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
		Me.lcFunction.Location = New System.Drawing.Point(12, 187)
		Me.lcFunction.Name = "lcFunction"
		Me.lcFunction.Size = New System.Drawing.Size(128, 87)
		Me.lcFunction.TabIndex = 12
		Me.lcFunction.Text = "View Calibration Coefficients"
		'
		'lc_t4
		'
		Me.lc_t4.Location = New System.Drawing.Point(176, 390)
		Me.lc_t4.Name = "lc_t4"
		Me.lc_t4.Size = New System.Drawing.Size(10, 13)
		Me.lc_t4.TabIndex = 138
		Me.lc_t4.Text = "t4"
		'
		'tedit_c0
		'
		Me.tedit_c0.Location = New System.Drawing.Point(514, 23)
		Me.tedit_c0.Name = "tedit_c0"
		Me.tedit_c0.Properties.ReadOnly = True
		Me.tedit_c0.Size = New System.Drawing.Size(125, 20)
		Me.tedit_c0.TabIndex = 91
		'
		'tedit_t3
		'
		Me.tedit_t3.Location = New System.Drawing.Point(198, 361)
		Me.tedit_t3.Name = "tedit_t3"
		Me.tedit_t3.Properties.ReadOnly = True
		Me.tedit_t3.Size = New System.Drawing.Size(125, 20)
		Me.tedit_t3.TabIndex = 137
		'
		'lc_a0
		'
		Me.lc_a0.Location = New System.Drawing.Point(176, 26)
		Me.lc_a0.Name = "lc_a0"
		Me.lc_a0.Size = New System.Drawing.Size(16, 13)
		Me.lc_a0.TabIndex = 70
		Me.lc_a0.Text = "a0:"
		'
		'lc_t3
		'
		Me.lc_t3.Location = New System.Drawing.Point(176, 364)
		Me.lc_t3.Name = "lc_t3"
		Me.lc_t3.Size = New System.Drawing.Size(14, 13)
		Me.lc_t3.TabIndex = 136
		Me.lc_t3.Text = "t3:"
		'
		'tedit_a0
		'
		Me.tedit_a0.Location = New System.Drawing.Point(198, 23)
		Me.tedit_a0.Name = "tedit_a0"
		Me.tedit_a0.Properties.ReadOnly = True
		Me.tedit_a0.Size = New System.Drawing.Size(125, 20)
		Me.tedit_a0.TabIndex = 71
		'
		'tedit_t2
		'
		Me.tedit_t2.Location = New System.Drawing.Point(198, 335)
		Me.tedit_t2.Name = "tedit_t2"
		Me.tedit_t2.Properties.ReadOnly = True
		Me.tedit_t2.Size = New System.Drawing.Size(125, 20)
		Me.tedit_t2.TabIndex = 135
		'
		'lc_a1
		'
		Me.lc_a1.Location = New System.Drawing.Point(176, 52)
		Me.lc_a1.Name = "lc_a1"
		Me.lc_a1.Size = New System.Drawing.Size(16, 13)
		Me.lc_a1.TabIndex = 72
		Me.lc_a1.Text = "a1:"
		'
		'lc_t2
		'
		Me.lc_t2.Location = New System.Drawing.Point(176, 338)
		Me.lc_t2.Name = "lc_t2"
		Me.lc_t2.Size = New System.Drawing.Size(14, 13)
		Me.lc_t2.TabIndex = 134
		Me.lc_t2.Text = "t2:"
		'
		'tedit_a1
		'
		Me.tedit_a1.Location = New System.Drawing.Point(198, 49)
		Me.tedit_a1.Name = "tedit_a1"
		Me.tedit_a1.Properties.ReadOnly = True
		Me.tedit_a1.Size = New System.Drawing.Size(125, 20)
		Me.tedit_a1.TabIndex = 73
		'
		'tedit_t1
		'
		Me.tedit_t1.Location = New System.Drawing.Point(198, 309)
		Me.tedit_t1.Name = "tedit_t1"
		Me.tedit_t1.Properties.ReadOnly = True
		Me.tedit_t1.Size = New System.Drawing.Size(125, 20)
		Me.tedit_t1.TabIndex = 133
		'
		'lc_a2
		'
		Me.lc_a2.Location = New System.Drawing.Point(176, 78)
		Me.lc_a2.Name = "lc_a2"
		Me.lc_a2.Size = New System.Drawing.Size(16, 13)
		Me.lc_a2.TabIndex = 74
		Me.lc_a2.Text = "a2:"
		'
		'lc_t1
		'
		Me.lc_t1.Location = New System.Drawing.Point(176, 312)
		Me.lc_t1.Name = "lc_t1"
		Me.lc_t1.Size = New System.Drawing.Size(14, 13)
		Me.lc_t1.TabIndex = 132
		Me.lc_t1.Text = "t1:"
		'
		'tedit_a2
		'
		Me.tedit_a2.Location = New System.Drawing.Point(198, 75)
		Me.tedit_a2.Name = "tedit_a2"
		Me.tedit_a2.Properties.ReadOnly = True
		Me.tedit_a2.Size = New System.Drawing.Size(125, 20)
		Me.tedit_a2.TabIndex = 75
		'
		'tedit_t0
		'
		Me.tedit_t0.Location = New System.Drawing.Point(198, 283)
		Me.tedit_t0.Name = "tedit_t0"
		Me.tedit_t0.Properties.ReadOnly = True
		Me.tedit_t0.Size = New System.Drawing.Size(125, 20)
		Me.tedit_t0.TabIndex = 131
		'
		'lc_a3
		'
		Me.lc_a3.Location = New System.Drawing.Point(176, 104)
		Me.lc_a3.Name = "lc_a3"
		Me.lc_a3.Size = New System.Drawing.Size(16, 13)
		Me.lc_a3.TabIndex = 76
		Me.lc_a3.Text = "a3:"
		'
		'lc_t0
		'
		Me.lc_t0.Location = New System.Drawing.Point(176, 286)
		Me.lc_t0.Name = "lc_t0"
		Me.lc_t0.Size = New System.Drawing.Size(14, 13)
		Me.lc_t0.TabIndex = 130
		Me.lc_t0.Text = "t0:"
		'
		'tedit_a3
		'
		Me.tedit_a3.Location = New System.Drawing.Point(198, 101)
		Me.tedit_a3.Name = "tedit_a3"
		Me.tedit_a3.Properties.ReadOnly = True
		Me.tedit_a3.Size = New System.Drawing.Size(125, 20)
		Me.tedit_a3.TabIndex = 77
		'
		'tedit_f4
		'
		Me.tedit_f4.Location = New System.Drawing.Point(514, 257)
		Me.tedit_f4.Name = "tedit_f4"
		Me.tedit_f4.Properties.ReadOnly = True
		Me.tedit_f4.Size = New System.Drawing.Size(125, 20)
		Me.tedit_f4.TabIndex = 129
		'
		'lc_a4
		'
		Me.lc_a4.Location = New System.Drawing.Point(176, 130)
		Me.lc_a4.Name = "lc_a4"
		Me.lc_a4.Size = New System.Drawing.Size(16, 13)
		Me.lc_a4.TabIndex = 78
		Me.lc_a4.Text = "a4:"
		'
		'lc_f4
		'
		Me.lc_f4.Location = New System.Drawing.Point(492, 260)
		Me.lc_f4.Name = "lc_f4"
		Me.lc_f4.Size = New System.Drawing.Size(14, 13)
		Me.lc_f4.TabIndex = 128
		Me.lc_f4.Text = "f4:"
		'
		'tedit_a4
		'
		Me.tedit_a4.Location = New System.Drawing.Point(198, 127)
		Me.tedit_a4.Name = "tedit_a4"
		Me.tedit_a4.Properties.ReadOnly = True
		Me.tedit_a4.Size = New System.Drawing.Size(125, 20)
		Me.tedit_a4.TabIndex = 79
		'
		'tedit_f3
		'
		Me.tedit_f3.Location = New System.Drawing.Point(514, 231)
		Me.tedit_f3.Name = "tedit_f3"
		Me.tedit_f3.Properties.ReadOnly = True
		Me.tedit_f3.Size = New System.Drawing.Size(125, 20)
		Me.tedit_f3.TabIndex = 127
		'
		'lc_b0
		'
		Me.lc_b0.Location = New System.Drawing.Point(334, 26)
		Me.lc_b0.Name = "lc_b0"
		Me.lc_b0.Size = New System.Drawing.Size(16, 13)
		Me.lc_b0.TabIndex = 80
		Me.lc_b0.Text = "b0:"
		'
		'lc_f3
		'
		Me.lc_f3.Location = New System.Drawing.Point(492, 234)
		Me.lc_f3.Name = "lc_f3"
		Me.lc_f3.Size = New System.Drawing.Size(14, 13)
		Me.lc_f3.TabIndex = 126
		Me.lc_f3.Text = "f3:"
		'
		'tedit_b0
		'
		Me.tedit_b0.Location = New System.Drawing.Point(356, 23)
		Me.tedit_b0.Name = "tedit_b0"
		Me.tedit_b0.Properties.ReadOnly = True
		Me.tedit_b0.Size = New System.Drawing.Size(125, 20)
		Me.tedit_b0.TabIndex = 81
		'
		'tedit_f2
		'
		Me.tedit_f2.Location = New System.Drawing.Point(514, 205)
		Me.tedit_f2.Name = "tedit_f2"
		Me.tedit_f2.Properties.ReadOnly = True
		Me.tedit_f2.Size = New System.Drawing.Size(125, 20)
		Me.tedit_f2.TabIndex = 125
		'
		'lc_b1
		'
		Me.lc_b1.Location = New System.Drawing.Point(334, 52)
		Me.lc_b1.Name = "lc_b1"
		Me.lc_b1.Size = New System.Drawing.Size(16, 13)
		Me.lc_b1.TabIndex = 82
		Me.lc_b1.Text = "b1:"
		'
		'lc_f2
		'
		Me.lc_f2.Location = New System.Drawing.Point(492, 208)
		Me.lc_f2.Name = "lc_f2"
		Me.lc_f2.Size = New System.Drawing.Size(14, 13)
		Me.lc_f2.TabIndex = 124
		Me.lc_f2.Text = "f2:"
		'
		'tedit_b1
		'
		Me.tedit_b1.Location = New System.Drawing.Point(356, 49)
		Me.tedit_b1.Name = "tedit_b1"
		Me.tedit_b1.Properties.ReadOnly = True
		Me.tedit_b1.Size = New System.Drawing.Size(125, 20)
		Me.tedit_b1.TabIndex = 83
		'
		'tedit_f1
		'
		Me.tedit_f1.Location = New System.Drawing.Point(514, 179)
		Me.tedit_f1.Name = "tedit_f1"
		Me.tedit_f1.Properties.ReadOnly = True
		Me.tedit_f1.Size = New System.Drawing.Size(125, 20)
		Me.tedit_f1.TabIndex = 123
		'
		'lc_b2
		'
		Me.lc_b2.Location = New System.Drawing.Point(334, 78)
		Me.lc_b2.Name = "lc_b2"
		Me.lc_b2.Size = New System.Drawing.Size(16, 13)
		Me.lc_b2.TabIndex = 84
		Me.lc_b2.Text = "b2:"
		'
		'lc_f1
		'
		Me.lc_f1.Location = New System.Drawing.Point(492, 182)
		Me.lc_f1.Name = "lc_f1"
		Me.lc_f1.Size = New System.Drawing.Size(14, 13)
		Me.lc_f1.TabIndex = 122
		Me.lc_f1.Text = "f1:"
		'
		'tedit_b2
		'
		Me.tedit_b2.Location = New System.Drawing.Point(356, 75)
		Me.tedit_b2.Name = "tedit_b2"
		Me.tedit_b2.Properties.ReadOnly = True
		Me.tedit_b2.Size = New System.Drawing.Size(125, 20)
		Me.tedit_b2.TabIndex = 85
		'
		'tedit_f0
		'
		Me.tedit_f0.Location = New System.Drawing.Point(514, 153)
		Me.tedit_f0.Name = "tedit_f0"
		Me.tedit_f0.Properties.ReadOnly = True
		Me.tedit_f0.Size = New System.Drawing.Size(125, 20)
		Me.tedit_f0.TabIndex = 121
		'
		'lc_b3
		'
		Me.lc_b3.Location = New System.Drawing.Point(334, 104)
		Me.lc_b3.Name = "lc_b3"
		Me.lc_b3.Size = New System.Drawing.Size(16, 13)
		Me.lc_b3.TabIndex = 86
		Me.lc_b3.Text = "b3:"
		'
		'lc_f0
		'
		Me.lc_f0.Location = New System.Drawing.Point(492, 156)
		Me.lc_f0.Name = "lc_f0"
		Me.lc_f0.Size = New System.Drawing.Size(14, 13)
		Me.lc_f0.TabIndex = 120
		Me.lc_f0.Text = "f0:"
		'
		'tedit_b3
		'
		Me.tedit_b3.Location = New System.Drawing.Point(356, 101)
		Me.tedit_b3.Name = "tedit_b3"
		Me.tedit_b3.Properties.ReadOnly = True
		Me.tedit_b3.Size = New System.Drawing.Size(125, 20)
		Me.tedit_b3.TabIndex = 87
		'
		'tedit_e4
		'
		Me.tedit_e4.Location = New System.Drawing.Point(356, 257)
		Me.tedit_e4.Name = "tedit_e4"
		Me.tedit_e4.Properties.ReadOnly = True
		Me.tedit_e4.Size = New System.Drawing.Size(125, 20)
		Me.tedit_e4.TabIndex = 119
		'
		'lc_b4
		'
		Me.lc_b4.Location = New System.Drawing.Point(334, 130)
		Me.lc_b4.Name = "lc_b4"
		Me.lc_b4.Size = New System.Drawing.Size(16, 13)
		Me.lc_b4.TabIndex = 88
		Me.lc_b4.Text = "b4:"
		'
		'lc_e4
		'
		Me.lc_e4.Location = New System.Drawing.Point(334, 260)
		Me.lc_e4.Name = "lc_e4"
		Me.lc_e4.Size = New System.Drawing.Size(16, 13)
		Me.lc_e4.TabIndex = 118
		Me.lc_e4.Text = "e4:"
		'
		'tedit_b4
		'
		Me.tedit_b4.Location = New System.Drawing.Point(356, 127)
		Me.tedit_b4.Name = "tedit_b4"
		Me.tedit_b4.Properties.ReadOnly = True
		Me.tedit_b4.Size = New System.Drawing.Size(125, 20)
		Me.tedit_b4.TabIndex = 89
		'
		'tedit_e3
		'
		Me.tedit_e3.Location = New System.Drawing.Point(356, 231)
		Me.tedit_e3.Name = "tedit_e3"
		Me.tedit_e3.Properties.ReadOnly = True
		Me.tedit_e3.Size = New System.Drawing.Size(125, 20)
		Me.tedit_e3.TabIndex = 117
		'
		'lc_c0
		'
		Me.lc_c0.Location = New System.Drawing.Point(492, 26)
		Me.lc_c0.Name = "lc_c0"
		Me.lc_c0.Size = New System.Drawing.Size(15, 13)
		Me.lc_c0.TabIndex = 90
		Me.lc_c0.Text = "c0:"
		'
		'lc_e3
		'
		Me.lc_e3.Location = New System.Drawing.Point(334, 234)
		Me.lc_e3.Name = "lc_e3"
		Me.lc_e3.Size = New System.Drawing.Size(16, 13)
		Me.lc_e3.TabIndex = 116
		Me.lc_e3.Text = "e3:"
		'
		'lc_c1
		'
		Me.lc_c1.Location = New System.Drawing.Point(492, 52)
		Me.lc_c1.Name = "lc_c1"
		Me.lc_c1.Size = New System.Drawing.Size(15, 13)
		Me.lc_c1.TabIndex = 92
		Me.lc_c1.Text = "c1:"
		'
		'tedit_e2
		'
		Me.tedit_e2.Location = New System.Drawing.Point(356, 205)
		Me.tedit_e2.Name = "tedit_e2"
		Me.tedit_e2.Properties.ReadOnly = True
		Me.tedit_e2.Size = New System.Drawing.Size(125, 20)
		Me.tedit_e2.TabIndex = 115
		'
		'tedit_c1
		'
		Me.tedit_c1.Location = New System.Drawing.Point(514, 49)
		Me.tedit_c1.Name = "tedit_c1"
		Me.tedit_c1.Properties.ReadOnly = True
		Me.tedit_c1.Size = New System.Drawing.Size(125, 20)
		Me.tedit_c1.TabIndex = 93
		'
		'lc_e2
		'
		Me.lc_e2.Location = New System.Drawing.Point(334, 208)
		Me.lc_e2.Name = "lc_e2"
		Me.lc_e2.Size = New System.Drawing.Size(16, 13)
		Me.lc_e2.TabIndex = 114
		Me.lc_e2.Text = "e2:"
		'
		'lc_c2
		'
		Me.lc_c2.Location = New System.Drawing.Point(492, 78)
		Me.lc_c2.Name = "lc_c2"
		Me.lc_c2.Size = New System.Drawing.Size(15, 13)
		Me.lc_c2.TabIndex = 94
		Me.lc_c2.Text = "c2:"
		'
		'tedit_e1
		'
		Me.tedit_e1.Location = New System.Drawing.Point(356, 179)
		Me.tedit_e1.Name = "tedit_e1"
		Me.tedit_e1.Properties.ReadOnly = True
		Me.tedit_e1.Size = New System.Drawing.Size(125, 20)
		Me.tedit_e1.TabIndex = 113
		'
		'tedit_c2
		'
		Me.tedit_c2.Location = New System.Drawing.Point(514, 75)
		Me.tedit_c2.Name = "tedit_c2"
		Me.tedit_c2.Properties.ReadOnly = True
		Me.tedit_c2.Size = New System.Drawing.Size(125, 20)
		Me.tedit_c2.TabIndex = 95
		'
		'lc_e1
		'
		Me.lc_e1.Location = New System.Drawing.Point(334, 182)
		Me.lc_e1.Name = "lc_e1"
		Me.lc_e1.Size = New System.Drawing.Size(16, 13)
		Me.lc_e1.TabIndex = 112
		Me.lc_e1.Text = "e1:"
		'
		'lc_c3
		'
		Me.lc_c3.Location = New System.Drawing.Point(492, 104)
		Me.lc_c3.Name = "lc_c3"
		Me.lc_c3.Size = New System.Drawing.Size(15, 13)
		Me.lc_c3.TabIndex = 96
		Me.lc_c3.Text = "c3:"
		'
		'tedit_e0
		'
		Me.tedit_e0.Location = New System.Drawing.Point(356, 153)
		Me.tedit_e0.Name = "tedit_e0"
		Me.tedit_e0.Properties.ReadOnly = True
		Me.tedit_e0.Size = New System.Drawing.Size(125, 20)
		Me.tedit_e0.TabIndex = 111
		'
		'tedit_c3
		'
		Me.tedit_c3.Location = New System.Drawing.Point(514, 101)
		Me.tedit_c3.Name = "tedit_c3"
		Me.tedit_c3.Properties.ReadOnly = True
		Me.tedit_c3.Size = New System.Drawing.Size(125, 20)
		Me.tedit_c3.TabIndex = 97
		'
		'lc_e0
		'
		Me.lc_e0.Location = New System.Drawing.Point(334, 156)
		Me.lc_e0.Name = "lc_e0"
		Me.lc_e0.Size = New System.Drawing.Size(16, 13)
		Me.lc_e0.TabIndex = 110
		Me.lc_e0.Text = "e0:"
		'
		'lc_c4
		'
		Me.lc_c4.Location = New System.Drawing.Point(492, 130)
		Me.lc_c4.Name = "lc_c4"
		Me.lc_c4.Size = New System.Drawing.Size(15, 13)
		Me.lc_c4.TabIndex = 98
		Me.lc_c4.Text = "c4:"
		'
		'tedit_d4
		'
		Me.tedit_d4.Location = New System.Drawing.Point(198, 257)
		Me.tedit_d4.Name = "tedit_d4"
		Me.tedit_d4.Properties.ReadOnly = True
		Me.tedit_d4.Size = New System.Drawing.Size(125, 20)
		Me.tedit_d4.TabIndex = 109
		'
		'tedit_c4
		'
		Me.tedit_c4.Location = New System.Drawing.Point(514, 127)
		Me.tedit_c4.Name = "tedit_c4"
		Me.tedit_c4.Properties.ReadOnly = True
		Me.tedit_c4.Size = New System.Drawing.Size(125, 20)
		Me.tedit_c4.TabIndex = 99
		'
		'lc_d4
		'
		Me.lc_d4.Location = New System.Drawing.Point(176, 260)
		Me.lc_d4.Name = "lc_d4"
		Me.lc_d4.Size = New System.Drawing.Size(16, 13)
		Me.lc_d4.TabIndex = 108
		Me.lc_d4.Text = "d4:"
		'
		'lc_d0
		'
		Me.lc_d0.Location = New System.Drawing.Point(176, 156)
		Me.lc_d0.Name = "lc_d0"
		Me.lc_d0.Size = New System.Drawing.Size(16, 13)
		Me.lc_d0.TabIndex = 100
		Me.lc_d0.Text = "d0:"
		'
		'tedit_d3
		'
		Me.tedit_d3.Location = New System.Drawing.Point(198, 231)
		Me.tedit_d3.Name = "tedit_d3"
		Me.tedit_d3.Properties.ReadOnly = True
		Me.tedit_d3.Size = New System.Drawing.Size(125, 20)
		Me.tedit_d3.TabIndex = 107
		'
		'tedit_d0
		'
		Me.tedit_d0.Location = New System.Drawing.Point(198, 153)
		Me.tedit_d0.Name = "tedit_d0"
		Me.tedit_d0.Properties.ReadOnly = True
		Me.tedit_d0.Size = New System.Drawing.Size(125, 20)
		Me.tedit_d0.TabIndex = 101
		'
		'lc_d3
		'
		Me.lc_d3.Location = New System.Drawing.Point(176, 234)
		Me.lc_d3.Name = "lc_d3"
		Me.lc_d3.Size = New System.Drawing.Size(16, 13)
		Me.lc_d3.TabIndex = 106
		Me.lc_d3.Text = "d3:"
		'
		'lc_d1
		'
		Me.lc_d1.Location = New System.Drawing.Point(176, 182)
		Me.lc_d1.Name = "lc_d1"
		Me.lc_d1.Size = New System.Drawing.Size(16, 13)
		Me.lc_d1.TabIndex = 102
		Me.lc_d1.Text = "d1:"
		'
		'tedit_d2
		'
		Me.tedit_d2.Location = New System.Drawing.Point(198, 205)
		Me.tedit_d2.Name = "tedit_d2"
		Me.tedit_d2.Properties.ReadOnly = True
		Me.tedit_d2.Size = New System.Drawing.Size(125, 20)
		Me.tedit_d2.TabIndex = 105
		'
		'tedit_d1
		'
		Me.tedit_d1.Location = New System.Drawing.Point(198, 179)
		Me.tedit_d1.Name = "tedit_d1"
		Me.tedit_d1.Properties.ReadOnly = True
		Me.tedit_d1.Size = New System.Drawing.Size(125, 20)
		Me.tedit_d1.TabIndex = 103
		'
		'lc_d2
		'
		Me.lc_d2.Location = New System.Drawing.Point(176, 208)
		Me.lc_d2.Name = "lc_d2"
		Me.lc_d2.Size = New System.Drawing.Size(16, 13)
		Me.lc_d2.TabIndex = 104
		Me.lc_d2.Text = "d2:"
		'
		'dxucViewCoefficients
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.xscRightPanel)
		Me.Name = "dxucViewCoefficients"
		Me.Size = New System.Drawing.Size(709, 478)
		Me.xscRightPanel.ResumeLayout(False)
		Me.xscRightPanel.PerformLayout()
		CType(Me.tedit_t4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pcLeft.ResumeLayout(False)
		CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_c0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_t3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_a0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_t2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_a1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_t1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_a2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_t0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_a3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_f4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_a4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_f3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_b0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_f2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_b1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_f1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_b2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_f0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_b3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_e4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_b4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_e3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_e2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_c1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_e1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_c2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_e0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_c3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_d4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_c4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_d3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_d0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_d2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tedit_d1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents xscRightPanel As DevExpress.XtraEditors.XtraScrollableControl
	Friend WithEvents pcLeft As DevExpress.XtraEditors.PanelControl
	Friend WithEvents picPanel As System.Windows.Forms.PictureBox
	Friend WithEvents sbtnGo As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents lcFunction As DevExpress.XtraEditors.LabelControl
	Friend WithEvents tedit_t4 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lc_t4 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents tedit_c0 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents tedit_t3 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lc_a0 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lc_t3 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents tedit_a0 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents tedit_t2 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lc_a1 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lc_t2 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents tedit_a1 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents tedit_t1 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lc_a2 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lc_t1 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents tedit_a2 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents tedit_t0 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lc_a3 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lc_t0 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents tedit_a3 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents tedit_f4 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lc_a4 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lc_f4 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents tedit_a4 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents tedit_f3 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lc_b0 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lc_f3 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents tedit_b0 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents tedit_f2 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lc_b1 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lc_f2 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents tedit_b1 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents tedit_f1 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lc_b2 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lc_f1 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents tedit_b2 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents tedit_f0 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lc_b3 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lc_f0 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents tedit_b3 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents tedit_e4 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lc_b4 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lc_e4 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents tedit_b4 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents tedit_e3 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lc_c0 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lc_e3 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lc_c1 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents tedit_e2 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents tedit_c1 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lc_e2 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lc_c2 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents tedit_e1 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents tedit_c2 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lc_e1 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lc_c3 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents tedit_e0 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents tedit_c3 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lc_e0 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lc_c4 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents tedit_d4 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents tedit_c4 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lc_d4 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lc_d0 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents tedit_d3 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents tedit_d0 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lc_d3 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lc_d1 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents tedit_d2 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents tedit_d1 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lc_d2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcCalibrationDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcHeaderVersion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcBlockID As DevExpress.XtraEditors.LabelControl

End Class
