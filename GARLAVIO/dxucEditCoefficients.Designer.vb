<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxucEditCoefficients
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem24 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem25 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem25 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem26 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem28 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem29 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem7 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem29 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem27 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem28 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipTitleItem26 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Me.xscRightPanel = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.sbtnDownloadExistingValues = New DevExpress.XtraEditors.SimpleButton()
        Me.lcDeviceName = New DevExpress.XtraEditors.LabelControl()
        Me.lcBluetoothAddress = New DevExpress.XtraEditors.LabelControl()
        Me.lcCalibrationDate = New DevExpress.XtraEditors.LabelControl()
        Me.DateEditCalibrationDate = New DevExpress.XtraEditors.DateEdit()
        Me.sbtnLoadCSV = New DevExpress.XtraEditors.SimpleButton()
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
        Me.pcLeft = New DevExpress.XtraEditors.PanelControl()
        Me.sbtnUploadToS2SM = New DevExpress.XtraEditors.SimpleButton()
        Me.picPanel = New System.Windows.Forms.PictureBox()
        Me.sbtnGo = New DevExpress.XtraEditors.SimpleButton()
        Me.lcFunction = New DevExpress.XtraEditors.LabelControl()
        Me.xscRightPanel.SuspendLayout()
        CType(Me.DateEditCalibrationDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditCalibrationDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcLeft.SuspendLayout()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'xscRightPanel
        '
        Me.xscRightPanel.Controls.Add(Me.sbtnDownloadExistingValues)
        Me.xscRightPanel.Controls.Add(Me.lcDeviceName)
        Me.xscRightPanel.Controls.Add(Me.lcBluetoothAddress)
        Me.xscRightPanel.Controls.Add(Me.lcCalibrationDate)
        Me.xscRightPanel.Controls.Add(Me.DateEditCalibrationDate)
        Me.xscRightPanel.Controls.Add(Me.sbtnLoadCSV)
        Me.xscRightPanel.Controls.Add(Me.tedit_t4)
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
        Me.xscRightPanel.Controls.Add(Me.pcLeft)
        Me.xscRightPanel.Location = New System.Drawing.Point(0, 0)
        Me.xscRightPanel.Name = "xscRightPanel"
        Me.xscRightPanel.Size = New System.Drawing.Size(709, 478)
        Me.xscRightPanel.TabIndex = 4
        '
        'sbtnDownloadExistingValues
        '
        Me.sbtnDownloadExistingValues.Location = New System.Drawing.Point(176, 413)
        Me.sbtnDownloadExistingValues.Name = "sbtnDownloadExistingValues"
        Me.sbtnDownloadExistingValues.Size = New System.Drawing.Size(214, 23)
        ToolTipTitleItem24.Text = "Download existing values from S2S unit"
        ToolTipItem25.LeftIndent = 6
        ToolTipItem25.Text = "Attempts to locate a Calibration Coefficients block on the S2S unit and, if foun" & _
    "d then, downloads the data values from that block."
        SuperToolTip7.Items.Add(ToolTipTitleItem24)
        SuperToolTip7.Items.Add(ToolTipItem25)
        Me.sbtnDownloadExistingValues.SuperTip = SuperToolTip7
        Me.sbtnDownloadExistingValues.TabIndex = 216
        Me.sbtnDownloadExistingValues.Text = "Download existing values from S2S unit"
        '
        'lcDeviceName
        '
        Me.lcDeviceName.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcDeviceName.Appearance.Options.UseFont = True
        Me.lcDeviceName.Appearance.Options.UseTextOptions = True
        Me.lcDeviceName.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcDeviceName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcDeviceName.Location = New System.Drawing.Point(356, 292)
        Me.lcDeviceName.Name = "lcDeviceName"
        Me.lcDeviceName.Size = New System.Drawing.Size(283, 23)
        Me.lcDeviceName.TabIndex = 217
        Me.lcDeviceName.Text = "Device Name (from CSV file)"
        '
        'lcBluetoothAddress
        '
        Me.lcBluetoothAddress.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lcBluetoothAddress.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcBluetoothAddress.Appearance.Options.UseBackColor = True
        Me.lcBluetoothAddress.Appearance.Options.UseFont = True
        Me.lcBluetoothAddress.Appearance.Options.UseTextOptions = True
        Me.lcBluetoothAddress.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcBluetoothAddress.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcBluetoothAddress.Location = New System.Drawing.Point(356, 321)
        Me.lcBluetoothAddress.Name = "lcBluetoothAddress"
        Me.lcBluetoothAddress.Size = New System.Drawing.Size(283, 23)
        Me.lcBluetoothAddress.TabIndex = 216
        Me.lcBluetoothAddress.Text = "Bluetooth Address (from CSV file)"
        '
        'lcCalibrationDate
        '
        Me.lcCalibrationDate.Location = New System.Drawing.Point(392, 358)
        Me.lcCalibrationDate.Name = "lcCalibrationDate"
        Me.lcCalibrationDate.Size = New System.Drawing.Size(81, 13)
        Me.lcCalibrationDate.TabIndex = 213
        Me.lcCalibrationDate.Text = "Calibration Date:"
        '
        'DateEditCalibrationDate
        '
        Me.DateEditCalibrationDate.EditValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditCalibrationDate.Location = New System.Drawing.Point(479, 355)
        Me.DateEditCalibrationDate.Name = "DateEditCalibrationDate"
        Me.DateEditCalibrationDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEditCalibrationDate.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateEditCalibrationDate.Properties.Appearance.Options.UseFont = True
        Me.DateEditCalibrationDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEditCalibrationDate.Properties.DisplayFormat.FormatString = "yyyy-MMM-dd"
        Me.DateEditCalibrationDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditCalibrationDate.Properties.EditFormat.FormatString = "yyyy-MMM-dd"
        Me.DateEditCalibrationDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditCalibrationDate.Properties.HideSelection = False
        Me.DateEditCalibrationDate.Properties.Mask.EditMask = "yyyy-MMM-dd"
        Me.DateEditCalibrationDate.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.DateEditCalibrationDate.Properties.MaxValue = New Date(2099, 12, 31, 23, 59, 59, 0)
        Me.DateEditCalibrationDate.Properties.MinValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditCalibrationDate.Properties.NullDate = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditCalibrationDate.Properties.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.Never
        Me.DateEditCalibrationDate.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEditCalibrationDate.Properties.VistaEditTime = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEditCalibrationDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEditCalibrationDate.Properties.VistaTimeProperties.DisplayFormat.FormatString = "HH:mm:ss"
        Me.DateEditCalibrationDate.Properties.VistaTimeProperties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditCalibrationDate.Properties.VistaTimeProperties.EditFormat.FormatString = "HH:mm:ss"
        Me.DateEditCalibrationDate.Properties.VistaTimeProperties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditCalibrationDate.Size = New System.Drawing.Size(160, 22)
        Me.DateEditCalibrationDate.TabIndex = 214
        '
        'sbtnLoadCSV
        '
        Me.sbtnLoadCSV.Location = New System.Drawing.Point(356, 384)
        Me.sbtnLoadCSV.Name = "sbtnLoadCSV"
        Me.sbtnLoadCSV.Size = New System.Drawing.Size(283, 23)
        ToolTipTitleItem25.Text = "Load Values from CSV File..."
        ToolTipItem26.LeftIndent = 6
        ToolTipItem26.Text = "Allows you to specify the location of a CSV file that has been prepared for the p" & _
    "urpose of uploading calibration coefficients to an S2S unit."
        SuperToolTip5.Items.Add(ToolTipTitleItem25)
        SuperToolTip5.Items.Add(ToolTipItem26)
        Me.sbtnLoadCSV.SuperTip = SuperToolTip5
        Me.sbtnLoadCSV.TabIndex = 215
        Me.sbtnLoadCSV.Text = "Load Values from CSV File..."
        '
        'tedit_t4
        '
        Me.tedit_t4.Location = New System.Drawing.Point(198, 387)
        Me.tedit_t4.Name = "tedit_t4"
        Me.tedit_t4.Size = New System.Drawing.Size(125, 20)
        Me.tedit_t4.TabIndex = 212
        '
        'lc_t4
        '
        Me.lc_t4.Location = New System.Drawing.Point(176, 390)
        Me.lc_t4.Name = "lc_t4"
        Me.lc_t4.Size = New System.Drawing.Size(10, 13)
        Me.lc_t4.TabIndex = 211
        Me.lc_t4.Text = "t4"
        '
        'tedit_c0
        '
        Me.tedit_c0.Location = New System.Drawing.Point(514, 23)
        Me.tedit_c0.Name = "tedit_c0"
        Me.tedit_c0.Size = New System.Drawing.Size(125, 20)
        Me.tedit_c0.TabIndex = 164
        '
        'tedit_t3
        '
        Me.tedit_t3.Location = New System.Drawing.Point(198, 361)
        Me.tedit_t3.Name = "tedit_t3"
        Me.tedit_t3.Size = New System.Drawing.Size(125, 20)
        Me.tedit_t3.TabIndex = 210
        '
        'lc_a0
        '
        Me.lc_a0.Location = New System.Drawing.Point(176, 26)
        Me.lc_a0.Name = "lc_a0"
        Me.lc_a0.Size = New System.Drawing.Size(16, 13)
        Me.lc_a0.TabIndex = 143
        Me.lc_a0.Text = "a0:"
        '
        'lc_t3
        '
        Me.lc_t3.Location = New System.Drawing.Point(176, 364)
        Me.lc_t3.Name = "lc_t3"
        Me.lc_t3.Size = New System.Drawing.Size(14, 13)
        Me.lc_t3.TabIndex = 209
        Me.lc_t3.Text = "t3:"
        '
        'tedit_a0
        '
        Me.tedit_a0.Location = New System.Drawing.Point(198, 23)
        Me.tedit_a0.Name = "tedit_a0"
        Me.tedit_a0.Size = New System.Drawing.Size(125, 20)
        Me.tedit_a0.TabIndex = 144
        '
        'tedit_t2
        '
        Me.tedit_t2.Location = New System.Drawing.Point(198, 335)
        Me.tedit_t2.Name = "tedit_t2"
        Me.tedit_t2.Size = New System.Drawing.Size(125, 20)
        Me.tedit_t2.TabIndex = 208
        '
        'lc_a1
        '
        Me.lc_a1.Location = New System.Drawing.Point(176, 52)
        Me.lc_a1.Name = "lc_a1"
        Me.lc_a1.Size = New System.Drawing.Size(16, 13)
        Me.lc_a1.TabIndex = 145
        Me.lc_a1.Text = "a1:"
        '
        'lc_t2
        '
        Me.lc_t2.Location = New System.Drawing.Point(176, 338)
        Me.lc_t2.Name = "lc_t2"
        Me.lc_t2.Size = New System.Drawing.Size(14, 13)
        Me.lc_t2.TabIndex = 207
        Me.lc_t2.Text = "t2:"
        '
        'tedit_a1
        '
        Me.tedit_a1.Location = New System.Drawing.Point(198, 49)
        Me.tedit_a1.Name = "tedit_a1"
        Me.tedit_a1.Size = New System.Drawing.Size(125, 20)
        Me.tedit_a1.TabIndex = 146
        '
        'tedit_t1
        '
        Me.tedit_t1.Location = New System.Drawing.Point(198, 309)
        Me.tedit_t1.Name = "tedit_t1"
        Me.tedit_t1.Size = New System.Drawing.Size(125, 20)
        Me.tedit_t1.TabIndex = 206
        '
        'lc_a2
        '
        Me.lc_a2.Location = New System.Drawing.Point(176, 78)
        Me.lc_a2.Name = "lc_a2"
        Me.lc_a2.Size = New System.Drawing.Size(16, 13)
        Me.lc_a2.TabIndex = 147
        Me.lc_a2.Text = "a2:"
        '
        'lc_t1
        '
        Me.lc_t1.Location = New System.Drawing.Point(176, 312)
        Me.lc_t1.Name = "lc_t1"
        Me.lc_t1.Size = New System.Drawing.Size(14, 13)
        Me.lc_t1.TabIndex = 205
        Me.lc_t1.Text = "t1:"
        '
        'tedit_a2
        '
        Me.tedit_a2.Location = New System.Drawing.Point(198, 75)
        Me.tedit_a2.Name = "tedit_a2"
        Me.tedit_a2.Size = New System.Drawing.Size(125, 20)
        Me.tedit_a2.TabIndex = 148
        '
        'tedit_t0
        '
        Me.tedit_t0.Location = New System.Drawing.Point(198, 283)
        Me.tedit_t0.Name = "tedit_t0"
        Me.tedit_t0.Size = New System.Drawing.Size(125, 20)
        Me.tedit_t0.TabIndex = 204
        '
        'lc_a3
        '
        Me.lc_a3.Location = New System.Drawing.Point(176, 104)
        Me.lc_a3.Name = "lc_a3"
        Me.lc_a3.Size = New System.Drawing.Size(16, 13)
        Me.lc_a3.TabIndex = 149
        Me.lc_a3.Text = "a3:"
        '
        'lc_t0
        '
        Me.lc_t0.Location = New System.Drawing.Point(176, 286)
        Me.lc_t0.Name = "lc_t0"
        Me.lc_t0.Size = New System.Drawing.Size(14, 13)
        Me.lc_t0.TabIndex = 203
        Me.lc_t0.Text = "t0:"
        '
        'tedit_a3
        '
        Me.tedit_a3.Location = New System.Drawing.Point(198, 101)
        Me.tedit_a3.Name = "tedit_a3"
        Me.tedit_a3.Size = New System.Drawing.Size(125, 20)
        Me.tedit_a3.TabIndex = 150
        '
        'tedit_f4
        '
        Me.tedit_f4.Location = New System.Drawing.Point(514, 257)
        Me.tedit_f4.Name = "tedit_f4"
        Me.tedit_f4.Size = New System.Drawing.Size(125, 20)
        Me.tedit_f4.TabIndex = 202
        '
        'lc_a4
        '
        Me.lc_a4.Location = New System.Drawing.Point(176, 130)
        Me.lc_a4.Name = "lc_a4"
        Me.lc_a4.Size = New System.Drawing.Size(16, 13)
        Me.lc_a4.TabIndex = 151
        Me.lc_a4.Text = "a4:"
        '
        'lc_f4
        '
        Me.lc_f4.Location = New System.Drawing.Point(492, 260)
        Me.lc_f4.Name = "lc_f4"
        Me.lc_f4.Size = New System.Drawing.Size(14, 13)
        Me.lc_f4.TabIndex = 201
        Me.lc_f4.Text = "f4:"
        '
        'tedit_a4
        '
        Me.tedit_a4.Location = New System.Drawing.Point(198, 127)
        Me.tedit_a4.Name = "tedit_a4"
        Me.tedit_a4.Size = New System.Drawing.Size(125, 20)
        Me.tedit_a4.TabIndex = 152
        '
        'tedit_f3
        '
        Me.tedit_f3.Location = New System.Drawing.Point(514, 231)
        Me.tedit_f3.Name = "tedit_f3"
        Me.tedit_f3.Size = New System.Drawing.Size(125, 20)
        Me.tedit_f3.TabIndex = 200
        '
        'lc_b0
        '
        Me.lc_b0.Location = New System.Drawing.Point(334, 26)
        Me.lc_b0.Name = "lc_b0"
        Me.lc_b0.Size = New System.Drawing.Size(16, 13)
        Me.lc_b0.TabIndex = 153
        Me.lc_b0.Text = "b0:"
        '
        'lc_f3
        '
        Me.lc_f3.Location = New System.Drawing.Point(492, 234)
        Me.lc_f3.Name = "lc_f3"
        Me.lc_f3.Size = New System.Drawing.Size(14, 13)
        Me.lc_f3.TabIndex = 199
        Me.lc_f3.Text = "f3:"
        '
        'tedit_b0
        '
        Me.tedit_b0.Location = New System.Drawing.Point(356, 23)
        Me.tedit_b0.Name = "tedit_b0"
        Me.tedit_b0.Size = New System.Drawing.Size(125, 20)
        Me.tedit_b0.TabIndex = 154
        '
        'tedit_f2
        '
        Me.tedit_f2.Location = New System.Drawing.Point(514, 205)
        Me.tedit_f2.Name = "tedit_f2"
        Me.tedit_f2.Size = New System.Drawing.Size(125, 20)
        Me.tedit_f2.TabIndex = 198
        '
        'lc_b1
        '
        Me.lc_b1.Location = New System.Drawing.Point(334, 52)
        Me.lc_b1.Name = "lc_b1"
        Me.lc_b1.Size = New System.Drawing.Size(16, 13)
        Me.lc_b1.TabIndex = 155
        Me.lc_b1.Text = "b1:"
        '
        'lc_f2
        '
        Me.lc_f2.Location = New System.Drawing.Point(492, 208)
        Me.lc_f2.Name = "lc_f2"
        Me.lc_f2.Size = New System.Drawing.Size(14, 13)
        Me.lc_f2.TabIndex = 197
        Me.lc_f2.Text = "f2:"
        '
        'tedit_b1
        '
        Me.tedit_b1.Location = New System.Drawing.Point(356, 49)
        Me.tedit_b1.Name = "tedit_b1"
        Me.tedit_b1.Size = New System.Drawing.Size(125, 20)
        Me.tedit_b1.TabIndex = 156
        '
        'tedit_f1
        '
        Me.tedit_f1.Location = New System.Drawing.Point(514, 179)
        Me.tedit_f1.Name = "tedit_f1"
        Me.tedit_f1.Size = New System.Drawing.Size(125, 20)
        Me.tedit_f1.TabIndex = 196
        '
        'lc_b2
        '
        Me.lc_b2.Location = New System.Drawing.Point(334, 78)
        Me.lc_b2.Name = "lc_b2"
        Me.lc_b2.Size = New System.Drawing.Size(16, 13)
        Me.lc_b2.TabIndex = 157
        Me.lc_b2.Text = "b2:"
        '
        'lc_f1
        '
        Me.lc_f1.Location = New System.Drawing.Point(492, 182)
        Me.lc_f1.Name = "lc_f1"
        Me.lc_f1.Size = New System.Drawing.Size(14, 13)
        Me.lc_f1.TabIndex = 195
        Me.lc_f1.Text = "f1:"
        '
        'tedit_b2
        '
        Me.tedit_b2.Location = New System.Drawing.Point(356, 75)
        Me.tedit_b2.Name = "tedit_b2"
        Me.tedit_b2.Size = New System.Drawing.Size(125, 20)
        Me.tedit_b2.TabIndex = 158
        '
        'tedit_f0
        '
        Me.tedit_f0.Location = New System.Drawing.Point(514, 153)
        Me.tedit_f0.Name = "tedit_f0"
        Me.tedit_f0.Size = New System.Drawing.Size(125, 20)
        Me.tedit_f0.TabIndex = 194
        '
        'lc_b3
        '
        Me.lc_b3.Location = New System.Drawing.Point(334, 104)
        Me.lc_b3.Name = "lc_b3"
        Me.lc_b3.Size = New System.Drawing.Size(16, 13)
        Me.lc_b3.TabIndex = 159
        Me.lc_b3.Text = "b3:"
        '
        'lc_f0
        '
        Me.lc_f0.Location = New System.Drawing.Point(492, 156)
        Me.lc_f0.Name = "lc_f0"
        Me.lc_f0.Size = New System.Drawing.Size(14, 13)
        Me.lc_f0.TabIndex = 193
        Me.lc_f0.Text = "f0:"
        '
        'tedit_b3
        '
        Me.tedit_b3.Location = New System.Drawing.Point(356, 101)
        Me.tedit_b3.Name = "tedit_b3"
        Me.tedit_b3.Size = New System.Drawing.Size(125, 20)
        Me.tedit_b3.TabIndex = 160
        '
        'tedit_e4
        '
        Me.tedit_e4.Location = New System.Drawing.Point(356, 257)
        Me.tedit_e4.Name = "tedit_e4"
        Me.tedit_e4.Size = New System.Drawing.Size(125, 20)
        Me.tedit_e4.TabIndex = 192
        '
        'lc_b4
        '
        Me.lc_b4.Location = New System.Drawing.Point(334, 130)
        Me.lc_b4.Name = "lc_b4"
        Me.lc_b4.Size = New System.Drawing.Size(16, 13)
        Me.lc_b4.TabIndex = 161
        Me.lc_b4.Text = "b4:"
        '
        'lc_e4
        '
        Me.lc_e4.Location = New System.Drawing.Point(334, 260)
        Me.lc_e4.Name = "lc_e4"
        Me.lc_e4.Size = New System.Drawing.Size(16, 13)
        Me.lc_e4.TabIndex = 191
        Me.lc_e4.Text = "e4:"
        '
        'tedit_b4
        '
        Me.tedit_b4.Location = New System.Drawing.Point(356, 127)
        Me.tedit_b4.Name = "tedit_b4"
        Me.tedit_b4.Size = New System.Drawing.Size(125, 20)
        Me.tedit_b4.TabIndex = 162
        '
        'tedit_e3
        '
        Me.tedit_e3.Location = New System.Drawing.Point(356, 231)
        Me.tedit_e3.Name = "tedit_e3"
        Me.tedit_e3.Size = New System.Drawing.Size(125, 20)
        Me.tedit_e3.TabIndex = 190
        '
        'lc_c0
        '
        Me.lc_c0.Location = New System.Drawing.Point(492, 26)
        Me.lc_c0.Name = "lc_c0"
        Me.lc_c0.Size = New System.Drawing.Size(15, 13)
        Me.lc_c0.TabIndex = 163
        Me.lc_c0.Text = "c0:"
        '
        'lc_e3
        '
        Me.lc_e3.Location = New System.Drawing.Point(334, 234)
        Me.lc_e3.Name = "lc_e3"
        Me.lc_e3.Size = New System.Drawing.Size(16, 13)
        Me.lc_e3.TabIndex = 189
        Me.lc_e3.Text = "e3:"
        '
        'lc_c1
        '
        Me.lc_c1.Location = New System.Drawing.Point(492, 52)
        Me.lc_c1.Name = "lc_c1"
        Me.lc_c1.Size = New System.Drawing.Size(15, 13)
        Me.lc_c1.TabIndex = 165
        Me.lc_c1.Text = "c1:"
        '
        'tedit_e2
        '
        Me.tedit_e2.Location = New System.Drawing.Point(356, 205)
        Me.tedit_e2.Name = "tedit_e2"
        Me.tedit_e2.Size = New System.Drawing.Size(125, 20)
        Me.tedit_e2.TabIndex = 188
        '
        'tedit_c1
        '
        Me.tedit_c1.Location = New System.Drawing.Point(514, 49)
        Me.tedit_c1.Name = "tedit_c1"
        Me.tedit_c1.Size = New System.Drawing.Size(125, 20)
        Me.tedit_c1.TabIndex = 166
        '
        'lc_e2
        '
        Me.lc_e2.Location = New System.Drawing.Point(334, 208)
        Me.lc_e2.Name = "lc_e2"
        Me.lc_e2.Size = New System.Drawing.Size(16, 13)
        Me.lc_e2.TabIndex = 187
        Me.lc_e2.Text = "e2:"
        '
        'lc_c2
        '
        Me.lc_c2.Location = New System.Drawing.Point(492, 78)
        Me.lc_c2.Name = "lc_c2"
        Me.lc_c2.Size = New System.Drawing.Size(15, 13)
        Me.lc_c2.TabIndex = 167
        Me.lc_c2.Text = "c2:"
        '
        'tedit_e1
        '
        Me.tedit_e1.Location = New System.Drawing.Point(356, 179)
        Me.tedit_e1.Name = "tedit_e1"
        Me.tedit_e1.Size = New System.Drawing.Size(125, 20)
        Me.tedit_e1.TabIndex = 186
        '
        'tedit_c2
        '
        Me.tedit_c2.Location = New System.Drawing.Point(514, 75)
        Me.tedit_c2.Name = "tedit_c2"
        Me.tedit_c2.Size = New System.Drawing.Size(125, 20)
        Me.tedit_c2.TabIndex = 168
        '
        'lc_e1
        '
        Me.lc_e1.Location = New System.Drawing.Point(334, 182)
        Me.lc_e1.Name = "lc_e1"
        Me.lc_e1.Size = New System.Drawing.Size(16, 13)
        Me.lc_e1.TabIndex = 185
        Me.lc_e1.Text = "e1:"
        '
        'lc_c3
        '
        Me.lc_c3.Location = New System.Drawing.Point(492, 104)
        Me.lc_c3.Name = "lc_c3"
        Me.lc_c3.Size = New System.Drawing.Size(15, 13)
        Me.lc_c3.TabIndex = 169
        Me.lc_c3.Text = "c3:"
        '
        'tedit_e0
        '
        Me.tedit_e0.Location = New System.Drawing.Point(356, 153)
        Me.tedit_e0.Name = "tedit_e0"
        Me.tedit_e0.Size = New System.Drawing.Size(125, 20)
        Me.tedit_e0.TabIndex = 184
        '
        'tedit_c3
        '
        Me.tedit_c3.Location = New System.Drawing.Point(514, 101)
        Me.tedit_c3.Name = "tedit_c3"
        Me.tedit_c3.Size = New System.Drawing.Size(125, 20)
        Me.tedit_c3.TabIndex = 170
        '
        'lc_e0
        '
        Me.lc_e0.Location = New System.Drawing.Point(334, 156)
        Me.lc_e0.Name = "lc_e0"
        Me.lc_e0.Size = New System.Drawing.Size(16, 13)
        Me.lc_e0.TabIndex = 183
        Me.lc_e0.Text = "e0:"
        '
        'lc_c4
        '
        Me.lc_c4.Location = New System.Drawing.Point(492, 130)
        Me.lc_c4.Name = "lc_c4"
        Me.lc_c4.Size = New System.Drawing.Size(15, 13)
        Me.lc_c4.TabIndex = 171
        Me.lc_c4.Text = "c4:"
        '
        'tedit_d4
        '
        Me.tedit_d4.Location = New System.Drawing.Point(198, 257)
        Me.tedit_d4.Name = "tedit_d4"
        Me.tedit_d4.Size = New System.Drawing.Size(125, 20)
        Me.tedit_d4.TabIndex = 182
        '
        'tedit_c4
        '
        Me.tedit_c4.Location = New System.Drawing.Point(514, 127)
        Me.tedit_c4.Name = "tedit_c4"
        Me.tedit_c4.Size = New System.Drawing.Size(125, 20)
        Me.tedit_c4.TabIndex = 172
        '
        'lc_d4
        '
        Me.lc_d4.Location = New System.Drawing.Point(176, 260)
        Me.lc_d4.Name = "lc_d4"
        Me.lc_d4.Size = New System.Drawing.Size(16, 13)
        Me.lc_d4.TabIndex = 181
        Me.lc_d4.Text = "d4:"
        '
        'lc_d0
        '
        Me.lc_d0.Location = New System.Drawing.Point(176, 156)
        Me.lc_d0.Name = "lc_d0"
        Me.lc_d0.Size = New System.Drawing.Size(16, 13)
        Me.lc_d0.TabIndex = 173
        Me.lc_d0.Text = "d0:"
        '
        'tedit_d3
        '
        Me.tedit_d3.Location = New System.Drawing.Point(198, 231)
        Me.tedit_d3.Name = "tedit_d3"
        Me.tedit_d3.Size = New System.Drawing.Size(125, 20)
        Me.tedit_d3.TabIndex = 180
        '
        'tedit_d0
        '
        Me.tedit_d0.Location = New System.Drawing.Point(198, 153)
        Me.tedit_d0.Name = "tedit_d0"
        Me.tedit_d0.Size = New System.Drawing.Size(125, 20)
        Me.tedit_d0.TabIndex = 174
        '
        'lc_d3
        '
        Me.lc_d3.Location = New System.Drawing.Point(176, 234)
        Me.lc_d3.Name = "lc_d3"
        Me.lc_d3.Size = New System.Drawing.Size(16, 13)
        Me.lc_d3.TabIndex = 179
        Me.lc_d3.Text = "d3:"
        '
        'lc_d1
        '
        Me.lc_d1.Location = New System.Drawing.Point(176, 182)
        Me.lc_d1.Name = "lc_d1"
        Me.lc_d1.Size = New System.Drawing.Size(16, 13)
        Me.lc_d1.TabIndex = 175
        Me.lc_d1.Text = "d1:"
        '
        'tedit_d2
        '
        Me.tedit_d2.Location = New System.Drawing.Point(198, 205)
        Me.tedit_d2.Name = "tedit_d2"
        Me.tedit_d2.Size = New System.Drawing.Size(125, 20)
        Me.tedit_d2.TabIndex = 178
        '
        'tedit_d1
        '
        Me.tedit_d1.Location = New System.Drawing.Point(198, 179)
        Me.tedit_d1.Name = "tedit_d1"
        Me.tedit_d1.Size = New System.Drawing.Size(125, 20)
        Me.tedit_d1.TabIndex = 176
        '
        'lc_d2
        '
        Me.lc_d2.Location = New System.Drawing.Point(176, 208)
        Me.lc_d2.Name = "lc_d2"
        Me.lc_d2.Size = New System.Drawing.Size(16, 13)
        Me.lc_d2.TabIndex = 177
        Me.lc_d2.Text = "d2:"
        '
        'pcLeft
        '
        Me.pcLeft.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pcLeft.Appearance.Options.UseBackColor = True
        Me.pcLeft.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pcLeft.Controls.Add(Me.sbtnUploadToS2SM)
        Me.pcLeft.Controls.Add(Me.picPanel)
        Me.pcLeft.Controls.Add(Me.sbtnGo)
        Me.pcLeft.Controls.Add(Me.lcFunction)
        Me.pcLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pcLeft.Location = New System.Drawing.Point(0, 0)
        Me.pcLeft.Name = "pcLeft"
        Me.pcLeft.Size = New System.Drawing.Size(153, 478)
        Me.pcLeft.TabIndex = 15
        '
        'sbtnUploadToS2SM
        '
        Me.sbtnUploadToS2SM.Location = New System.Drawing.Point(12, 413)
        Me.sbtnUploadToS2SM.Name = "sbtnUploadToS2SM"
        Me.sbtnUploadToS2SM.Size = New System.Drawing.Size(128, 23)
        ToolTipTitleItem28.Text = "Upload to S2S-M Unit"
        ToolTipItem29.LeftIndent = 6
        ToolTipItem29.Text = "This uploads a default set of Coefficients (typically, to an S2S-M unit) so that " & _
    "all the resultant Temperature and Pressure values work out to zero."
        ToolTipTitleItem29.LeftIndent = 6
        ToolTipTitleItem29.Text = "This should only be done for S2S-M units."
        SuperToolTip6.Items.Add(ToolTipTitleItem28)
        SuperToolTip6.Items.Add(ToolTipItem29)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip6.Items.Add(ToolTipTitleItem29)
        Me.sbtnUploadToS2SM.SuperTip = SuperToolTip6
        Me.sbtnUploadToS2SM.TabIndex = 14
        Me.sbtnUploadToS2SM.Text = "Upload to S2S-M Unit"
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
        ToolTipTitleItem27.Text = "Edit/upload Calibration Coefficients"
        ToolTipItem28.LeftIndent = 6
        ToolTipItem28.Text = "This will allow you to erase any existing Calibration Coefficient blocks on the " & _
    "S2S unit, allocate a new block, and store the coefficients in that newly allocat" & _
    "ed block."
        ToolTipTitleItem26.LeftIndent = 6
        ToolTipTitleItem26.Text = "Typically, you should load the coefficient values from a CSV file that has been p" & _
    "repared for this purpose."
        SuperToolTip4.Items.Add(ToolTipTitleItem27)
        SuperToolTip4.Items.Add(ToolTipItem28)
        SuperToolTip4.Items.Add(ToolTipTitleItem26)
        Me.sbtnGo.SuperTip = SuperToolTip4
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
        Me.lcFunction.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcFunction.Location = New System.Drawing.Point(12, 187)
        Me.lcFunction.Name = "lcFunction"
        Me.lcFunction.Size = New System.Drawing.Size(128, 87)
        Me.lcFunction.TabIndex = 12
        Me.lcFunction.Text = "Edit/upload Calibration Coefficents"
        '
        'dxucEditCoefficients
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.xscRightPanel)
        Me.Name = "dxucEditCoefficients"
        Me.Size = New System.Drawing.Size(709, 478)
        Me.xscRightPanel.ResumeLayout(False)
        Me.xscRightPanel.PerformLayout()
        CType(Me.DateEditCalibrationDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditCalibrationDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcLeft.ResumeLayout(False)
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents sbtnLoadCSV As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DateEditCalibrationDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lcCalibrationDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcDeviceName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcBluetoothAddress As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnDownloadExistingValues As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnUploadToS2SM As DevExpress.XtraEditors.SimpleButton

End Class
