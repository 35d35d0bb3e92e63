<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmCoefficients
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmCoefficients))
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.picPanel = New System.Windows.Forms.PictureBox()
        Me.lcHeaderVersion = New DevExpress.XtraEditors.LabelControl()
        Me.lcCalibrationDate = New DevExpress.XtraEditors.LabelControl()
        Me.tedit_t4 = New DevExpress.XtraEditors.TextEdit()
        Me.lc_t4 = New DevExpress.XtraEditors.LabelControl()
        Me.tedit_c0 = New DevExpress.XtraEditors.TextEdit()
        Me.tedit_t3 = New DevExpress.XtraEditors.TextEdit()
        Me.lc_a0 = New DevExpress.XtraEditors.LabelControl()
        Me.lc_t3 = New DevExpress.XtraEditors.LabelControl()
        Me.tedit_a0 = New DevExpress.XtraEditors.TextEdit()
        Me.tedit_t2 = New DevExpress.XtraEditors.TextEdit()
        Me.lc_a1 = New DevExpress.XtraEditors.LabelControl()
        Me.lc_t2 = New DevExpress.XtraEditors.LabelControl()
        Me.tedit_a1 = New DevExpress.XtraEditors.TextEdit()
        Me.tedit_t1 = New DevExpress.XtraEditors.TextEdit()
        Me.lc_a2 = New DevExpress.XtraEditors.LabelControl()
        Me.lc_t1 = New DevExpress.XtraEditors.LabelControl()
        Me.tedit_a2 = New DevExpress.XtraEditors.TextEdit()
        Me.tedit_t0 = New DevExpress.XtraEditors.TextEdit()
        Me.lc_a3 = New DevExpress.XtraEditors.LabelControl()
        Me.lc_t0 = New DevExpress.XtraEditors.LabelControl()
        Me.tedit_a3 = New DevExpress.XtraEditors.TextEdit()
        Me.tedit_f4 = New DevExpress.XtraEditors.TextEdit()
        Me.lc_a4 = New DevExpress.XtraEditors.LabelControl()
        Me.lc_f4 = New DevExpress.XtraEditors.LabelControl()
        Me.tedit_a4 = New DevExpress.XtraEditors.TextEdit()
        Me.tedit_f3 = New DevExpress.XtraEditors.TextEdit()
        Me.lc_b0 = New DevExpress.XtraEditors.LabelControl()
        Me.lc_f3 = New DevExpress.XtraEditors.LabelControl()
        Me.tedit_b0 = New DevExpress.XtraEditors.TextEdit()
        Me.tedit_f2 = New DevExpress.XtraEditors.TextEdit()
        Me.lc_b1 = New DevExpress.XtraEditors.LabelControl()
        Me.lc_f2 = New DevExpress.XtraEditors.LabelControl()
        Me.tedit_b1 = New DevExpress.XtraEditors.TextEdit()
        Me.tedit_f1 = New DevExpress.XtraEditors.TextEdit()
        Me.lc_b2 = New DevExpress.XtraEditors.LabelControl()
        Me.lc_f1 = New DevExpress.XtraEditors.LabelControl()
        Me.tedit_b2 = New DevExpress.XtraEditors.TextEdit()
        Me.tedit_f0 = New DevExpress.XtraEditors.TextEdit()
        Me.lc_b3 = New DevExpress.XtraEditors.LabelControl()
        Me.lc_f0 = New DevExpress.XtraEditors.LabelControl()
        Me.tedit_b3 = New DevExpress.XtraEditors.TextEdit()
        Me.tedit_e4 = New DevExpress.XtraEditors.TextEdit()
        Me.lc_b4 = New DevExpress.XtraEditors.LabelControl()
        Me.lc_e4 = New DevExpress.XtraEditors.LabelControl()
        Me.tedit_b4 = New DevExpress.XtraEditors.TextEdit()
        Me.tedit_e3 = New DevExpress.XtraEditors.TextEdit()
        Me.lc_c0 = New DevExpress.XtraEditors.LabelControl()
        Me.lc_e3 = New DevExpress.XtraEditors.LabelControl()
        Me.lc_c1 = New DevExpress.XtraEditors.LabelControl()
        Me.tedit_e2 = New DevExpress.XtraEditors.TextEdit()
        Me.tedit_c1 = New DevExpress.XtraEditors.TextEdit()
        Me.lc_e2 = New DevExpress.XtraEditors.LabelControl()
        Me.lc_c2 = New DevExpress.XtraEditors.LabelControl()
        Me.tedit_e1 = New DevExpress.XtraEditors.TextEdit()
        Me.tedit_c2 = New DevExpress.XtraEditors.TextEdit()
        Me.lc_e1 = New DevExpress.XtraEditors.LabelControl()
        Me.lc_c3 = New DevExpress.XtraEditors.LabelControl()
        Me.tedit_e0 = New DevExpress.XtraEditors.TextEdit()
        Me.tedit_c3 = New DevExpress.XtraEditors.TextEdit()
        Me.lc_e0 = New DevExpress.XtraEditors.LabelControl()
        Me.lc_c4 = New DevExpress.XtraEditors.LabelControl()
        Me.tedit_d4 = New DevExpress.XtraEditors.TextEdit()
        Me.tedit_c4 = New DevExpress.XtraEditors.TextEdit()
        Me.lc_d4 = New DevExpress.XtraEditors.LabelControl()
        Me.lc_d0 = New DevExpress.XtraEditors.LabelControl()
        Me.tedit_d3 = New DevExpress.XtraEditors.TextEdit()
        Me.tedit_d0 = New DevExpress.XtraEditors.TextEdit()
        Me.lc_d3 = New DevExpress.XtraEditors.LabelControl()
        Me.lc_d1 = New DevExpress.XtraEditors.LabelControl()
        Me.tedit_d2 = New DevExpress.XtraEditors.TextEdit()
        Me.tedit_d1 = New DevExpress.XtraEditors.TextEdit()
        Me.lc_d2 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tedit_t4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'sbtnOK
        '
        Me.sbtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.sbtnOK.Location = New System.Drawing.Point(555, 446)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 0
        Me.sbtnOK.Text = "OK"
        '
        'picPanel
        '
        Me.picPanel.Image = CType(resources.GetObject("picPanel.Image"), System.Drawing.Image)
        Me.picPanel.Location = New System.Drawing.Point(12, 12)
        Me.picPanel.Name = "picPanel"
        Me.picPanel.Size = New System.Drawing.Size(128, 128)
        Me.picPanel.TabIndex = 13
        Me.picPanel.TabStop = False
        '
        'lcHeaderVersion
        '
        Me.lcHeaderVersion.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcHeaderVersion.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcHeaderVersion.Location = New System.Drawing.Point(325, 379)
        Me.lcHeaderVersion.Name = "lcHeaderVersion"
        Me.lcHeaderVersion.Size = New System.Drawing.Size(305, 13)
        Me.lcHeaderVersion.TabIndex = 38
        Me.lcHeaderVersion.Text = "Header Version:"
        '
        'lcCalibrationDate
        '
        Me.lcCalibrationDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcCalibrationDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcCalibrationDate.Location = New System.Drawing.Point(325, 353)
        Me.lcCalibrationDate.Name = "lcCalibrationDate"
        Me.lcCalibrationDate.Size = New System.Drawing.Size(305, 13)
        Me.lcCalibrationDate.TabIndex = 37
        Me.lcCalibrationDate.Text = "Calibration Date:"
        '
        'tedit_t4
        '
        Me.tedit_t4.Location = New System.Drawing.Point(189, 376)
        Me.tedit_t4.Name = "tedit_t4"
        Me.tedit_t4.Properties.ReadOnly = True
        Me.tedit_t4.Size = New System.Drawing.Size(125, 20)
        Me.tedit_t4.TabIndex = 35
        '
        'lc_t4
        '
        Me.lc_t4.Location = New System.Drawing.Point(167, 379)
        Me.lc_t4.Name = "lc_t4"
        Me.lc_t4.Size = New System.Drawing.Size(10, 13)
        Me.lc_t4.TabIndex = 73
        Me.lc_t4.Text = "t4"
        '
        'tedit_c0
        '
        Me.tedit_c0.Location = New System.Drawing.Point(505, 12)
        Me.tedit_c0.Name = "tedit_c0"
        Me.tedit_c0.Properties.ReadOnly = True
        Me.tedit_c0.Size = New System.Drawing.Size(125, 20)
        Me.tedit_c0.TabIndex = 11
        '
        'tedit_t3
        '
        Me.tedit_t3.Location = New System.Drawing.Point(189, 350)
        Me.tedit_t3.Name = "tedit_t3"
        Me.tedit_t3.Properties.ReadOnly = True
        Me.tedit_t3.Size = New System.Drawing.Size(125, 20)
        Me.tedit_t3.TabIndex = 34
        '
        'lc_a0
        '
        Me.lc_a0.Location = New System.Drawing.Point(167, 15)
        Me.lc_a0.Name = "lc_a0"
        Me.lc_a0.Size = New System.Drawing.Size(16, 13)
        Me.lc_a0.TabIndex = 39
        Me.lc_a0.Text = "a0:"
        '
        'lc_t3
        '
        Me.lc_t3.Location = New System.Drawing.Point(167, 353)
        Me.lc_t3.Name = "lc_t3"
        Me.lc_t3.Size = New System.Drawing.Size(14, 13)
        Me.lc_t3.TabIndex = 72
        Me.lc_t3.Text = "t3:"
        '
        'tedit_a0
        '
        Me.tedit_a0.Location = New System.Drawing.Point(189, 12)
        Me.tedit_a0.Name = "tedit_a0"
        Me.tedit_a0.Properties.ReadOnly = True
        Me.tedit_a0.Size = New System.Drawing.Size(125, 20)
        Me.tedit_a0.TabIndex = 1
        '
        'tedit_t2
        '
        Me.tedit_t2.Location = New System.Drawing.Point(189, 324)
        Me.tedit_t2.Name = "tedit_t2"
        Me.tedit_t2.Properties.ReadOnly = True
        Me.tedit_t2.Size = New System.Drawing.Size(125, 20)
        Me.tedit_t2.TabIndex = 33
        '
        'lc_a1
        '
        Me.lc_a1.Location = New System.Drawing.Point(167, 41)
        Me.lc_a1.Name = "lc_a1"
        Me.lc_a1.Size = New System.Drawing.Size(16, 13)
        Me.lc_a1.TabIndex = 40
        Me.lc_a1.Text = "a1:"
        '
        'lc_t2
        '
        Me.lc_t2.Location = New System.Drawing.Point(167, 327)
        Me.lc_t2.Name = "lc_t2"
        Me.lc_t2.Size = New System.Drawing.Size(14, 13)
        Me.lc_t2.TabIndex = 71
        Me.lc_t2.Text = "t2:"
        '
        'tedit_a1
        '
        Me.tedit_a1.Location = New System.Drawing.Point(189, 38)
        Me.tedit_a1.Name = "tedit_a1"
        Me.tedit_a1.Properties.ReadOnly = True
        Me.tedit_a1.Size = New System.Drawing.Size(125, 20)
        Me.tedit_a1.TabIndex = 2
        '
        'tedit_t1
        '
        Me.tedit_t1.Location = New System.Drawing.Point(189, 298)
        Me.tedit_t1.Name = "tedit_t1"
        Me.tedit_t1.Properties.ReadOnly = True
        Me.tedit_t1.Size = New System.Drawing.Size(125, 20)
        Me.tedit_t1.TabIndex = 32
        '
        'lc_a2
        '
        Me.lc_a2.Location = New System.Drawing.Point(167, 67)
        Me.lc_a2.Name = "lc_a2"
        Me.lc_a2.Size = New System.Drawing.Size(16, 13)
        Me.lc_a2.TabIndex = 41
        Me.lc_a2.Text = "a2:"
        '
        'lc_t1
        '
        Me.lc_t1.Location = New System.Drawing.Point(167, 301)
        Me.lc_t1.Name = "lc_t1"
        Me.lc_t1.Size = New System.Drawing.Size(14, 13)
        Me.lc_t1.TabIndex = 70
        Me.lc_t1.Text = "t1:"
        '
        'tedit_a2
        '
        Me.tedit_a2.Location = New System.Drawing.Point(189, 64)
        Me.tedit_a2.Name = "tedit_a2"
        Me.tedit_a2.Properties.ReadOnly = True
        Me.tedit_a2.Size = New System.Drawing.Size(125, 20)
        Me.tedit_a2.TabIndex = 3
        '
        'tedit_t0
        '
        Me.tedit_t0.Location = New System.Drawing.Point(189, 272)
        Me.tedit_t0.Name = "tedit_t0"
        Me.tedit_t0.Properties.ReadOnly = True
        Me.tedit_t0.Size = New System.Drawing.Size(125, 20)
        Me.tedit_t0.TabIndex = 31
        '
        'lc_a3
        '
        Me.lc_a3.Location = New System.Drawing.Point(167, 93)
        Me.lc_a3.Name = "lc_a3"
        Me.lc_a3.Size = New System.Drawing.Size(16, 13)
        Me.lc_a3.TabIndex = 42
        Me.lc_a3.Text = "a3:"
        '
        'lc_t0
        '
        Me.lc_t0.Location = New System.Drawing.Point(167, 275)
        Me.lc_t0.Name = "lc_t0"
        Me.lc_t0.Size = New System.Drawing.Size(14, 13)
        Me.lc_t0.TabIndex = 69
        Me.lc_t0.Text = "t0:"
        '
        'tedit_a3
        '
        Me.tedit_a3.Location = New System.Drawing.Point(189, 90)
        Me.tedit_a3.Name = "tedit_a3"
        Me.tedit_a3.Properties.ReadOnly = True
        Me.tedit_a3.Size = New System.Drawing.Size(125, 20)
        Me.tedit_a3.TabIndex = 4
        '
        'tedit_f4
        '
        Me.tedit_f4.Location = New System.Drawing.Point(505, 246)
        Me.tedit_f4.Name = "tedit_f4"
        Me.tedit_f4.Properties.ReadOnly = True
        Me.tedit_f4.Size = New System.Drawing.Size(125, 20)
        Me.tedit_f4.TabIndex = 30
        '
        'lc_a4
        '
        Me.lc_a4.Location = New System.Drawing.Point(167, 119)
        Me.lc_a4.Name = "lc_a4"
        Me.lc_a4.Size = New System.Drawing.Size(16, 13)
        Me.lc_a4.TabIndex = 43
        Me.lc_a4.Text = "a4:"
        '
        'lc_f4
        '
        Me.lc_f4.Location = New System.Drawing.Point(483, 249)
        Me.lc_f4.Name = "lc_f4"
        Me.lc_f4.Size = New System.Drawing.Size(14, 13)
        Me.lc_f4.TabIndex = 68
        Me.lc_f4.Text = "f4:"
        '
        'tedit_a4
        '
        Me.tedit_a4.Location = New System.Drawing.Point(189, 116)
        Me.tedit_a4.Name = "tedit_a4"
        Me.tedit_a4.Properties.ReadOnly = True
        Me.tedit_a4.Size = New System.Drawing.Size(125, 20)
        Me.tedit_a4.TabIndex = 5
        '
        'tedit_f3
        '
        Me.tedit_f3.Location = New System.Drawing.Point(505, 220)
        Me.tedit_f3.Name = "tedit_f3"
        Me.tedit_f3.Properties.ReadOnly = True
        Me.tedit_f3.Size = New System.Drawing.Size(125, 20)
        Me.tedit_f3.TabIndex = 29
        '
        'lc_b0
        '
        Me.lc_b0.Location = New System.Drawing.Point(325, 15)
        Me.lc_b0.Name = "lc_b0"
        Me.lc_b0.Size = New System.Drawing.Size(16, 13)
        Me.lc_b0.TabIndex = 44
        Me.lc_b0.Text = "b0:"
        '
        'lc_f3
        '
        Me.lc_f3.Location = New System.Drawing.Point(483, 223)
        Me.lc_f3.Name = "lc_f3"
        Me.lc_f3.Size = New System.Drawing.Size(14, 13)
        Me.lc_f3.TabIndex = 67
        Me.lc_f3.Text = "f3:"
        '
        'tedit_b0
        '
        Me.tedit_b0.Location = New System.Drawing.Point(347, 12)
        Me.tedit_b0.Name = "tedit_b0"
        Me.tedit_b0.Properties.ReadOnly = True
        Me.tedit_b0.Size = New System.Drawing.Size(125, 20)
        Me.tedit_b0.TabIndex = 6
        '
        'tedit_f2
        '
        Me.tedit_f2.Location = New System.Drawing.Point(505, 194)
        Me.tedit_f2.Name = "tedit_f2"
        Me.tedit_f2.Properties.ReadOnly = True
        Me.tedit_f2.Size = New System.Drawing.Size(125, 20)
        Me.tedit_f2.TabIndex = 28
        '
        'lc_b1
        '
        Me.lc_b1.Location = New System.Drawing.Point(325, 41)
        Me.lc_b1.Name = "lc_b1"
        Me.lc_b1.Size = New System.Drawing.Size(16, 13)
        Me.lc_b1.TabIndex = 45
        Me.lc_b1.Text = "b1:"
        '
        'lc_f2
        '
        Me.lc_f2.Location = New System.Drawing.Point(483, 197)
        Me.lc_f2.Name = "lc_f2"
        Me.lc_f2.Size = New System.Drawing.Size(14, 13)
        Me.lc_f2.TabIndex = 66
        Me.lc_f2.Text = "f2:"
        '
        'tedit_b1
        '
        Me.tedit_b1.Location = New System.Drawing.Point(347, 38)
        Me.tedit_b1.Name = "tedit_b1"
        Me.tedit_b1.Properties.ReadOnly = True
        Me.tedit_b1.Size = New System.Drawing.Size(125, 20)
        Me.tedit_b1.TabIndex = 7
        '
        'tedit_f1
        '
        Me.tedit_f1.Location = New System.Drawing.Point(505, 168)
        Me.tedit_f1.Name = "tedit_f1"
        Me.tedit_f1.Properties.ReadOnly = True
        Me.tedit_f1.Size = New System.Drawing.Size(125, 20)
        Me.tedit_f1.TabIndex = 27
        '
        'lc_b2
        '
        Me.lc_b2.Location = New System.Drawing.Point(325, 67)
        Me.lc_b2.Name = "lc_b2"
        Me.lc_b2.Size = New System.Drawing.Size(16, 13)
        Me.lc_b2.TabIndex = 46
        Me.lc_b2.Text = "b2:"
        '
        'lc_f1
        '
        Me.lc_f1.Location = New System.Drawing.Point(483, 171)
        Me.lc_f1.Name = "lc_f1"
        Me.lc_f1.Size = New System.Drawing.Size(14, 13)
        Me.lc_f1.TabIndex = 65
        Me.lc_f1.Text = "f1:"
        '
        'tedit_b2
        '
        Me.tedit_b2.Location = New System.Drawing.Point(347, 64)
        Me.tedit_b2.Name = "tedit_b2"
        Me.tedit_b2.Properties.ReadOnly = True
        Me.tedit_b2.Size = New System.Drawing.Size(125, 20)
        Me.tedit_b2.TabIndex = 8
        '
        'tedit_f0
        '
        Me.tedit_f0.Location = New System.Drawing.Point(505, 142)
        Me.tedit_f0.Name = "tedit_f0"
        Me.tedit_f0.Properties.ReadOnly = True
        Me.tedit_f0.Size = New System.Drawing.Size(125, 20)
        Me.tedit_f0.TabIndex = 26
        '
        'lc_b3
        '
        Me.lc_b3.Location = New System.Drawing.Point(325, 93)
        Me.lc_b3.Name = "lc_b3"
        Me.lc_b3.Size = New System.Drawing.Size(16, 13)
        Me.lc_b3.TabIndex = 47
        Me.lc_b3.Text = "b3:"
        '
        'lc_f0
        '
        Me.lc_f0.Location = New System.Drawing.Point(483, 145)
        Me.lc_f0.Name = "lc_f0"
        Me.lc_f0.Size = New System.Drawing.Size(14, 13)
        Me.lc_f0.TabIndex = 64
        Me.lc_f0.Text = "f0:"
        '
        'tedit_b3
        '
        Me.tedit_b3.Location = New System.Drawing.Point(347, 90)
        Me.tedit_b3.Name = "tedit_b3"
        Me.tedit_b3.Properties.ReadOnly = True
        Me.tedit_b3.Size = New System.Drawing.Size(125, 20)
        Me.tedit_b3.TabIndex = 9
        '
        'tedit_e4
        '
        Me.tedit_e4.Location = New System.Drawing.Point(347, 246)
        Me.tedit_e4.Name = "tedit_e4"
        Me.tedit_e4.Properties.ReadOnly = True
        Me.tedit_e4.Size = New System.Drawing.Size(125, 20)
        Me.tedit_e4.TabIndex = 25
        '
        'lc_b4
        '
        Me.lc_b4.Location = New System.Drawing.Point(325, 119)
        Me.lc_b4.Name = "lc_b4"
        Me.lc_b4.Size = New System.Drawing.Size(16, 13)
        Me.lc_b4.TabIndex = 48
        Me.lc_b4.Text = "b4:"
        '
        'lc_e4
        '
        Me.lc_e4.Location = New System.Drawing.Point(325, 249)
        Me.lc_e4.Name = "lc_e4"
        Me.lc_e4.Size = New System.Drawing.Size(16, 13)
        Me.lc_e4.TabIndex = 63
        Me.lc_e4.Text = "e4:"
        '
        'tedit_b4
        '
        Me.tedit_b4.Location = New System.Drawing.Point(347, 116)
        Me.tedit_b4.Name = "tedit_b4"
        Me.tedit_b4.Properties.ReadOnly = True
        Me.tedit_b4.Size = New System.Drawing.Size(125, 20)
        Me.tedit_b4.TabIndex = 10
        '
        'tedit_e3
        '
        Me.tedit_e3.Location = New System.Drawing.Point(347, 220)
        Me.tedit_e3.Name = "tedit_e3"
        Me.tedit_e3.Properties.ReadOnly = True
        Me.tedit_e3.Size = New System.Drawing.Size(125, 20)
        Me.tedit_e3.TabIndex = 24
        '
        'lc_c0
        '
        Me.lc_c0.Location = New System.Drawing.Point(483, 15)
        Me.lc_c0.Name = "lc_c0"
        Me.lc_c0.Size = New System.Drawing.Size(15, 13)
        Me.lc_c0.TabIndex = 49
        Me.lc_c0.Text = "c0:"
        '
        'lc_e3
        '
        Me.lc_e3.Location = New System.Drawing.Point(325, 223)
        Me.lc_e3.Name = "lc_e3"
        Me.lc_e3.Size = New System.Drawing.Size(16, 13)
        Me.lc_e3.TabIndex = 62
        Me.lc_e3.Text = "e3:"
        '
        'lc_c1
        '
        Me.lc_c1.Location = New System.Drawing.Point(483, 41)
        Me.lc_c1.Name = "lc_c1"
        Me.lc_c1.Size = New System.Drawing.Size(15, 13)
        Me.lc_c1.TabIndex = 50
        Me.lc_c1.Text = "c1:"
        '
        'tedit_e2
        '
        Me.tedit_e2.Location = New System.Drawing.Point(347, 194)
        Me.tedit_e2.Name = "tedit_e2"
        Me.tedit_e2.Properties.ReadOnly = True
        Me.tedit_e2.Size = New System.Drawing.Size(125, 20)
        Me.tedit_e2.TabIndex = 23
        '
        'tedit_c1
        '
        Me.tedit_c1.Location = New System.Drawing.Point(505, 38)
        Me.tedit_c1.Name = "tedit_c1"
        Me.tedit_c1.Properties.ReadOnly = True
        Me.tedit_c1.Size = New System.Drawing.Size(125, 20)
        Me.tedit_c1.TabIndex = 12
        '
        'lc_e2
        '
        Me.lc_e2.Location = New System.Drawing.Point(325, 197)
        Me.lc_e2.Name = "lc_e2"
        Me.lc_e2.Size = New System.Drawing.Size(16, 13)
        Me.lc_e2.TabIndex = 61
        Me.lc_e2.Text = "e2:"
        '
        'lc_c2
        '
        Me.lc_c2.Location = New System.Drawing.Point(483, 67)
        Me.lc_c2.Name = "lc_c2"
        Me.lc_c2.Size = New System.Drawing.Size(15, 13)
        Me.lc_c2.TabIndex = 51
        Me.lc_c2.Text = "c2:"
        '
        'tedit_e1
        '
        Me.tedit_e1.Location = New System.Drawing.Point(347, 168)
        Me.tedit_e1.Name = "tedit_e1"
        Me.tedit_e1.Properties.ReadOnly = True
        Me.tedit_e1.Size = New System.Drawing.Size(125, 20)
        Me.tedit_e1.TabIndex = 22
        '
        'tedit_c2
        '
        Me.tedit_c2.Location = New System.Drawing.Point(505, 64)
        Me.tedit_c2.Name = "tedit_c2"
        Me.tedit_c2.Properties.ReadOnly = True
        Me.tedit_c2.Size = New System.Drawing.Size(125, 20)
        Me.tedit_c2.TabIndex = 13
        '
        'lc_e1
        '
        Me.lc_e1.Location = New System.Drawing.Point(325, 171)
        Me.lc_e1.Name = "lc_e1"
        Me.lc_e1.Size = New System.Drawing.Size(16, 13)
        Me.lc_e1.TabIndex = 60
        Me.lc_e1.Text = "e1:"
        '
        'lc_c3
        '
        Me.lc_c3.Location = New System.Drawing.Point(483, 93)
        Me.lc_c3.Name = "lc_c3"
        Me.lc_c3.Size = New System.Drawing.Size(15, 13)
        Me.lc_c3.TabIndex = 52
        Me.lc_c3.Text = "c3:"
        '
        'tedit_e0
        '
        Me.tedit_e0.Location = New System.Drawing.Point(347, 142)
        Me.tedit_e0.Name = "tedit_e0"
        Me.tedit_e0.Properties.ReadOnly = True
        Me.tedit_e0.Size = New System.Drawing.Size(125, 20)
        Me.tedit_e0.TabIndex = 21
        '
        'tedit_c3
        '
        Me.tedit_c3.Location = New System.Drawing.Point(505, 90)
        Me.tedit_c3.Name = "tedit_c3"
        Me.tedit_c3.Properties.ReadOnly = True
        Me.tedit_c3.Size = New System.Drawing.Size(125, 20)
        Me.tedit_c3.TabIndex = 14
        '
        'lc_e0
        '
        Me.lc_e0.Location = New System.Drawing.Point(325, 145)
        Me.lc_e0.Name = "lc_e0"
        Me.lc_e0.Size = New System.Drawing.Size(16, 13)
        Me.lc_e0.TabIndex = 59
        Me.lc_e0.Text = "e0:"
        '
        'lc_c4
        '
        Me.lc_c4.Location = New System.Drawing.Point(483, 119)
        Me.lc_c4.Name = "lc_c4"
        Me.lc_c4.Size = New System.Drawing.Size(15, 13)
        Me.lc_c4.TabIndex = 53
        Me.lc_c4.Text = "c4:"
        '
        'tedit_d4
        '
        Me.tedit_d4.Location = New System.Drawing.Point(189, 246)
        Me.tedit_d4.Name = "tedit_d4"
        Me.tedit_d4.Properties.ReadOnly = True
        Me.tedit_d4.Size = New System.Drawing.Size(125, 20)
        Me.tedit_d4.TabIndex = 20
        '
        'tedit_c4
        '
        Me.tedit_c4.Location = New System.Drawing.Point(505, 116)
        Me.tedit_c4.Name = "tedit_c4"
        Me.tedit_c4.Properties.ReadOnly = True
        Me.tedit_c4.Size = New System.Drawing.Size(125, 20)
        Me.tedit_c4.TabIndex = 15
        '
        'lc_d4
        '
        Me.lc_d4.Location = New System.Drawing.Point(167, 249)
        Me.lc_d4.Name = "lc_d4"
        Me.lc_d4.Size = New System.Drawing.Size(16, 13)
        Me.lc_d4.TabIndex = 58
        Me.lc_d4.Text = "d4:"
        '
        'lc_d0
        '
        Me.lc_d0.Location = New System.Drawing.Point(167, 145)
        Me.lc_d0.Name = "lc_d0"
        Me.lc_d0.Size = New System.Drawing.Size(16, 13)
        Me.lc_d0.TabIndex = 54
        Me.lc_d0.Text = "d0:"
        '
        'tedit_d3
        '
        Me.tedit_d3.Location = New System.Drawing.Point(189, 220)
        Me.tedit_d3.Name = "tedit_d3"
        Me.tedit_d3.Properties.ReadOnly = True
        Me.tedit_d3.Size = New System.Drawing.Size(125, 20)
        Me.tedit_d3.TabIndex = 19
        '
        'tedit_d0
        '
        Me.tedit_d0.Location = New System.Drawing.Point(189, 142)
        Me.tedit_d0.Name = "tedit_d0"
        Me.tedit_d0.Properties.ReadOnly = True
        Me.tedit_d0.Size = New System.Drawing.Size(125, 20)
        Me.tedit_d0.TabIndex = 16
        '
        'lc_d3
        '
        Me.lc_d3.Location = New System.Drawing.Point(167, 223)
        Me.lc_d3.Name = "lc_d3"
        Me.lc_d3.Size = New System.Drawing.Size(16, 13)
        Me.lc_d3.TabIndex = 57
        Me.lc_d3.Text = "d3:"
        '
        'lc_d1
        '
        Me.lc_d1.Location = New System.Drawing.Point(167, 171)
        Me.lc_d1.Name = "lc_d1"
        Me.lc_d1.Size = New System.Drawing.Size(16, 13)
        Me.lc_d1.TabIndex = 55
        Me.lc_d1.Text = "d1:"
        '
        'tedit_d2
        '
        Me.tedit_d2.Location = New System.Drawing.Point(189, 194)
        Me.tedit_d2.Name = "tedit_d2"
        Me.tedit_d2.Properties.ReadOnly = True
        Me.tedit_d2.Size = New System.Drawing.Size(125, 20)
        Me.tedit_d2.TabIndex = 18
        '
        'tedit_d1
        '
        Me.tedit_d1.Location = New System.Drawing.Point(189, 168)
        Me.tedit_d1.Name = "tedit_d1"
        Me.tedit_d1.Properties.ReadOnly = True
        Me.tedit_d1.Size = New System.Drawing.Size(125, 20)
        Me.tedit_d1.TabIndex = 17
        '
        'lc_d2
        '
        Me.lc_d2.Location = New System.Drawing.Point(167, 197)
        Me.lc_d2.Name = "lc_d2"
        Me.lc_d2.Size = New System.Drawing.Size(16, 13)
        Me.lc_d2.TabIndex = 56
        Me.lc_d2.Text = "d2:"
        '
        'dxfrmCoefficients
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnOK
        Me.ClientSize = New System.Drawing.Size(640, 478)
        Me.ControlBox = False
        Me.Controls.Add(Me.lcHeaderVersion)
        Me.Controls.Add(Me.lcCalibrationDate)
        Me.Controls.Add(Me.tedit_t4)
        Me.Controls.Add(Me.lc_t4)
        Me.Controls.Add(Me.tedit_c0)
        Me.Controls.Add(Me.tedit_t3)
        Me.Controls.Add(Me.lc_a0)
        Me.Controls.Add(Me.lc_t3)
        Me.Controls.Add(Me.tedit_a0)
        Me.Controls.Add(Me.tedit_t2)
        Me.Controls.Add(Me.lc_a1)
        Me.Controls.Add(Me.lc_t2)
        Me.Controls.Add(Me.tedit_a1)
        Me.Controls.Add(Me.tedit_t1)
        Me.Controls.Add(Me.lc_a2)
        Me.Controls.Add(Me.lc_t1)
        Me.Controls.Add(Me.tedit_a2)
        Me.Controls.Add(Me.tedit_t0)
        Me.Controls.Add(Me.lc_a3)
        Me.Controls.Add(Me.lc_t0)
        Me.Controls.Add(Me.tedit_a3)
        Me.Controls.Add(Me.tedit_f4)
        Me.Controls.Add(Me.lc_a4)
        Me.Controls.Add(Me.lc_f4)
        Me.Controls.Add(Me.tedit_a4)
        Me.Controls.Add(Me.tedit_f3)
        Me.Controls.Add(Me.lc_b0)
        Me.Controls.Add(Me.lc_f3)
        Me.Controls.Add(Me.tedit_b0)
        Me.Controls.Add(Me.tedit_f2)
        Me.Controls.Add(Me.lc_b1)
        Me.Controls.Add(Me.lc_f2)
        Me.Controls.Add(Me.tedit_b1)
        Me.Controls.Add(Me.tedit_f1)
        Me.Controls.Add(Me.lc_b2)
        Me.Controls.Add(Me.lc_f1)
        Me.Controls.Add(Me.tedit_b2)
        Me.Controls.Add(Me.tedit_f0)
        Me.Controls.Add(Me.lc_b3)
        Me.Controls.Add(Me.lc_f0)
        Me.Controls.Add(Me.tedit_b3)
        Me.Controls.Add(Me.tedit_e4)
        Me.Controls.Add(Me.lc_b4)
        Me.Controls.Add(Me.lc_e4)
        Me.Controls.Add(Me.tedit_b4)
        Me.Controls.Add(Me.tedit_e3)
        Me.Controls.Add(Me.lc_c0)
        Me.Controls.Add(Me.lc_e3)
        Me.Controls.Add(Me.lc_c1)
        Me.Controls.Add(Me.tedit_e2)
        Me.Controls.Add(Me.tedit_c1)
        Me.Controls.Add(Me.lc_e2)
        Me.Controls.Add(Me.lc_c2)
        Me.Controls.Add(Me.tedit_e1)
        Me.Controls.Add(Me.tedit_c2)
        Me.Controls.Add(Me.lc_e1)
        Me.Controls.Add(Me.lc_c3)
        Me.Controls.Add(Me.tedit_e0)
        Me.Controls.Add(Me.tedit_c3)
        Me.Controls.Add(Me.lc_e0)
        Me.Controls.Add(Me.lc_c4)
        Me.Controls.Add(Me.tedit_d4)
        Me.Controls.Add(Me.tedit_c4)
        Me.Controls.Add(Me.lc_d4)
        Me.Controls.Add(Me.lc_d0)
        Me.Controls.Add(Me.tedit_d3)
        Me.Controls.Add(Me.tedit_d0)
        Me.Controls.Add(Me.lc_d3)
        Me.Controls.Add(Me.lc_d1)
        Me.Controls.Add(Me.tedit_d2)
        Me.Controls.Add(Me.tedit_d1)
        Me.Controls.Add(Me.lc_d2)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.picPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmCoefficients"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calibration Coefficients"
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tedit_t4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.PerformLayout()

    End Sub
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picPanel As System.Windows.Forms.PictureBox
    Friend WithEvents lcHeaderVersion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcCalibrationDate As DevExpress.XtraEditors.LabelControl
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
End Class
