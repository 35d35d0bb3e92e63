<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxucReadStatus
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
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxucReadStatus))
        Dim ImageBorder1 As ChartFX.WinForms.Adornments.ImageBorder = New ChartFX.WinForms.Adornments.ImageBorder(CType(1, ChartFX.WinForms.Adornments.ImageBorderType))
        Dim SeriesAttributes1 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Me.xscRightPanel = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pcLeft = New DevExpress.XtraEditors.PanelControl
        Me.picPanel = New System.Windows.Forms.PictureBox
        Me.sbtnRefreshInfo = New DevExpress.XtraEditors.SimpleButton
        Me.lcFunction = New DevExpress.XtraEditors.LabelControl
        Me.xtcDeviceStatus = New DevExpress.XtraTab.XtraTabControl
        Me.xtpInfoSummary = New DevExpress.XtraTab.XtraTabPage
        Me.pbcSummary_FreeMemory = New DevExpress.XtraEditors.ProgressBarControl
        Me.lcSummary_NextShot_Info = New DevExpress.XtraEditors.LabelControl
        Me.lcSummary_LastShot_Info = New DevExpress.XtraEditors.LabelControl
        Me.lcSummary_FreeMemory_Info = New DevExpress.XtraEditors.LabelControl
        Me.lcSummary_BatteryLevel_Info = New DevExpress.XtraEditors.LabelControl
        Me.lcSummary_NextShot = New DevExpress.XtraEditors.LabelControl
        Me.lcSummary_LastShot = New DevExpress.XtraEditors.LabelControl
        Me.lcSummary_FreeMemory = New DevExpress.XtraEditors.LabelControl
        Me.lcSummary_BatteryLevel = New DevExpress.XtraEditors.LabelControl
        Me.picSummary_NextShot = New System.Windows.Forms.PictureBox
        Me.picSummary_LastShot = New System.Windows.Forms.PictureBox
        Me.picSummary_FreeMemory = New System.Windows.Forms.PictureBox
        Me.picSummary_BatteryLevel = New System.Windows.Forms.PictureBox
        Me.xtpBatteryLevel = New DevExpress.XtraTab.XtraTabPage
        Me.pbcBatteryLevel = New DevExpress.XtraEditors.ProgressBarControl
        Me.lcBatteryHelp = New DevExpress.XtraEditors.LabelControl
        Me.lcBatteryLevel = New DevExpress.XtraEditors.LabelControl
        Me.picBattery = New System.Windows.Forms.PictureBox
        Me.xtpStorage = New DevExpress.XtraTab.XtraTabPage
        Me.cfxStorage = New ChartFX.WinForms.Chart
        Me.lcDeallocatedBlocks = New DevExpress.XtraEditors.LabelControl
        Me.lcErasableBlocks = New DevExpress.XtraEditors.LabelControl
        Me.lcErasedBlocks = New DevExpress.XtraEditors.LabelControl
        Me.lcBlockSize = New DevExpress.XtraEditors.LabelControl
        Me.lcTotalBlocks = New DevExpress.XtraEditors.LabelControl
        Me.xtpShotStatus = New DevExpress.XtraTab.XtraTabPage
        Me.lcShotState = New DevExpress.XtraEditors.LabelControl
        Me.lcShotType = New DevExpress.XtraEditors.LabelControl
        Me.lcLastShot = New DevExpress.XtraEditors.LabelControl
        Me.lcReadingCount = New DevExpress.XtraEditors.LabelControl
        Me.xtpShotSchedule = New DevExpress.XtraTab.XtraTabPage
        Me.meditScheduleInfo = New DevExpress.XtraEditors.MemoEdit
        Me.lcScheduleBlock = New DevExpress.XtraEditors.LabelControl
        Me.lcScheduleState = New DevExpress.XtraEditors.LabelControl
        Me.pcVersions = New DevExpress.XtraEditors.PanelControl
        Me.lcStatusInfoDateTime = New DevExpress.XtraEditors.LabelControl
        Me.lcDeviceTime = New DevExpress.XtraEditors.LabelControl
        Me.lcDeviceDate = New DevExpress.XtraEditors.LabelControl
        Me.lcHardwareVersion = New DevExpress.XtraEditors.LabelControl
        Me.lcBootloaderVersion = New DevExpress.XtraEditors.LabelControl
        Me.lcFirmwareVersion = New DevExpress.XtraEditors.LabelControl
        Me.xscRightPanel.SuspendLayout()
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcLeft.SuspendLayout()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtcDeviceStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcDeviceStatus.SuspendLayout()
        Me.xtpInfoSummary.SuspendLayout()
        CType(Me.pbcSummary_FreeMemory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSummary_NextShot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSummary_LastShot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSummary_FreeMemory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSummary_BatteryLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpBatteryLevel.SuspendLayout()
        CType(Me.pbcBatteryLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBattery, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpStorage.SuspendLayout()
        CType(Me.cfxStorage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpShotStatus.SuspendLayout()
        Me.xtpShotSchedule.SuspendLayout()
        CType(Me.meditScheduleInfo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcVersions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcVersions.SuspendLayout()
        Me.SuspendLayout()
        '
        'xscRightPanel
        '
        Me.xscRightPanel.Controls.Add(Me.pcLeft)
        Me.xscRightPanel.Controls.Add(Me.xtcDeviceStatus)
        Me.xscRightPanel.Controls.Add(Me.pcVersions)
        Me.xscRightPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xscRightPanel.Location = New System.Drawing.Point(0, 0)
        Me.xscRightPanel.Name = "xscRightPanel"
        Me.xscRightPanel.Size = New System.Drawing.Size(709, 438)
        Me.xscRightPanel.TabIndex = 4
        '
        'pcLeft
        '
        Me.pcLeft.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pcLeft.Appearance.Options.UseBackColor = True
        Me.pcLeft.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pcLeft.Controls.Add(Me.picPanel)
        Me.pcLeft.Controls.Add(Me.sbtnRefreshInfo)
        Me.pcLeft.Controls.Add(Me.lcFunction)
        Me.pcLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pcLeft.Location = New System.Drawing.Point(0, 0)
        Me.pcLeft.Name = "pcLeft"
        Me.pcLeft.Size = New System.Drawing.Size(153, 438)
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
        'sbtnRefreshInfo
        '
        Me.sbtnRefreshInfo.Location = New System.Drawing.Point(12, 320)
        Me.sbtnRefreshInfo.Name = "sbtnRefreshInfo"
        Me.sbtnRefreshInfo.Size = New System.Drawing.Size(128, 23)
        ToolTipTitleItem1.Text = "Read Status"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Refreshes device information from the S2S unit, including current device date-ti" & _
            "me, battery voltage, schedule information, etc."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.sbtnRefreshInfo.SuperTip = SuperToolTip1
        Me.sbtnRefreshInfo.TabIndex = 13
        Me.sbtnRefreshInfo.Text = "Refresh"
        '
        'lcFunction
        '
        Me.lcFunction.Appearance.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcFunction.Appearance.Options.UseFont = True
        Me.lcFunction.Appearance.Options.UseTextOptions = True
        Me.lcFunction.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcFunction.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lcFunction.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcFunction.Location = New System.Drawing.Point(12, 191)
        Me.lcFunction.Name = "lcFunction"
        Me.lcFunction.Size = New System.Drawing.Size(128, 78)
        Me.lcFunction.TabIndex = 12
        Me.lcFunction.Text = "Read Status"
        '
        'xtcDeviceStatus
        '
        Me.xtcDeviceStatus.Location = New System.Drawing.Point(180, 130)
        Me.xtcDeviceStatus.Name = "xtcDeviceStatus"
        Me.xtcDeviceStatus.SelectedTabPage = Me.xtpInfoSummary
        Me.xtcDeviceStatus.Size = New System.Drawing.Size(510, 300)
        Me.xtcDeviceStatus.TabIndex = 9
        Me.xtcDeviceStatus.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpInfoSummary, Me.xtpBatteryLevel, Me.xtpStorage, Me.xtpShotStatus, Me.xtpShotSchedule})
        '
        'xtpInfoSummary
        '
        Me.xtpInfoSummary.Controls.Add(Me.pbcSummary_FreeMemory)
        Me.xtpInfoSummary.Controls.Add(Me.lcSummary_NextShot_Info)
        Me.xtpInfoSummary.Controls.Add(Me.lcSummary_LastShot_Info)
        Me.xtpInfoSummary.Controls.Add(Me.lcSummary_FreeMemory_Info)
        Me.xtpInfoSummary.Controls.Add(Me.lcSummary_BatteryLevel_Info)
        Me.xtpInfoSummary.Controls.Add(Me.lcSummary_NextShot)
        Me.xtpInfoSummary.Controls.Add(Me.lcSummary_LastShot)
        Me.xtpInfoSummary.Controls.Add(Me.lcSummary_FreeMemory)
        Me.xtpInfoSummary.Controls.Add(Me.lcSummary_BatteryLevel)
        Me.xtpInfoSummary.Controls.Add(Me.picSummary_NextShot)
        Me.xtpInfoSummary.Controls.Add(Me.picSummary_LastShot)
        Me.xtpInfoSummary.Controls.Add(Me.picSummary_FreeMemory)
        Me.xtpInfoSummary.Controls.Add(Me.picSummary_BatteryLevel)
        Me.xtpInfoSummary.Name = "xtpInfoSummary"
        Me.xtpInfoSummary.Size = New System.Drawing.Size(503, 271)
        Me.xtpInfoSummary.Text = "Information Summary"
        '
        'pbcSummary_FreeMemory
        '
        Me.pbcSummary_FreeMemory.EditValue = 50
        Me.pbcSummary_FreeMemory.Location = New System.Drawing.Point(337, 87)
        Me.pbcSummary_FreeMemory.Name = "pbcSummary_FreeMemory"
        Me.pbcSummary_FreeMemory.Properties.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.pbcSummary_FreeMemory.Properties.DisplayFormat.FormatString = "{0:0}%"
        Me.pbcSummary_FreeMemory.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.pbcSummary_FreeMemory.Properties.EndColor = System.Drawing.Color.Lime
        Me.pbcSummary_FreeMemory.Properties.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.pbcSummary_FreeMemory.Properties.ReadOnly = True
        Me.pbcSummary_FreeMemory.Properties.StartColor = System.Drawing.Color.YellowGreen
        Me.pbcSummary_FreeMemory.Size = New System.Drawing.Size(150, 27)
        Me.pbcSummary_FreeMemory.TabIndex = 13
        '
        'lcSummary_NextShot_Info
        '
        Me.lcSummary_NextShot_Info.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcSummary_NextShot_Info.Appearance.Options.UseFont = True
        Me.lcSummary_NextShot_Info.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcSummary_NextShot_Info.Location = New System.Drawing.Point(123, 226)
        Me.lcSummary_NextShot_Info.Name = "lcSummary_NextShot_Info"
        Me.lcSummary_NextShot_Info.Size = New System.Drawing.Size(364, 16)
        Me.lcSummary_NextShot_Info.TabIndex = 12
        Me.lcSummary_NextShot_Info.Text = "(no schedule is active)"
        '
        'lcSummary_LastShot_Info
        '
        Me.lcSummary_LastShot_Info.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcSummary_LastShot_Info.Appearance.Options.UseFont = True
        Me.lcSummary_LastShot_Info.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcSummary_LastShot_Info.Location = New System.Drawing.Point(123, 161)
        Me.lcSummary_LastShot_Info.Name = "lcSummary_LastShot_Info"
        Me.lcSummary_LastShot_Info.Size = New System.Drawing.Size(364, 16)
        Me.lcSummary_LastShot_Info.TabIndex = 12
        Me.lcSummary_LastShot_Info.Text = "(unavailable)"
        '
        'lcSummary_FreeMemory_Info
        '
        Me.lcSummary_FreeMemory_Info.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcSummary_FreeMemory_Info.Appearance.Options.UseFont = True
        Me.lcSummary_FreeMemory_Info.Location = New System.Drawing.Point(123, 96)
        Me.lcSummary_FreeMemory_Info.Name = "lcSummary_FreeMemory_Info"
        Me.lcSummary_FreeMemory_Info.Size = New System.Drawing.Size(109, 16)
        Me.lcSummary_FreeMemory_Info.TabIndex = 12
        Me.lcSummary_FreeMemory_Info.Text = "0 Free Blocks (0%)"
        '
        'lcSummary_BatteryLevel_Info
        '
        Me.lcSummary_BatteryLevel_Info.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcSummary_BatteryLevel_Info.Appearance.Options.UseFont = True
        Me.lcSummary_BatteryLevel_Info.Location = New System.Drawing.Point(123, 35)
        Me.lcSummary_BatteryLevel_Info.Name = "lcSummary_BatteryLevel_Info"
        Me.lcSummary_BatteryLevel_Info.Size = New System.Drawing.Size(64, 16)
        Me.lcSummary_BatteryLevel_Info.TabIndex = 12
        Me.lcSummary_BatteryLevel_Info.Text = "0.000 Volts"
        '
        'lcSummary_NextShot
        '
        Me.lcSummary_NextShot.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcSummary_NextShot.Appearance.Options.UseFont = True
        Me.lcSummary_NextShot.Location = New System.Drawing.Point(111, 207)
        Me.lcSummary_NextShot.Name = "lcSummary_NextShot"
        Me.lcSummary_NextShot.Size = New System.Drawing.Size(104, 13)
        Me.lcSummary_NextShot.TabIndex = 11
        Me.lcSummary_NextShot.Text = "Next Scheduled Shot:"
        '
        'lcSummary_LastShot
        '
        Me.lcSummary_LastShot.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcSummary_LastShot.Appearance.Options.UseFont = True
        Me.lcSummary_LastShot.Location = New System.Drawing.Point(111, 142)
        Me.lcSummary_LastShot.Name = "lcSummary_LastShot"
        Me.lcSummary_LastShot.Size = New System.Drawing.Size(92, 13)
        Me.lcSummary_LastShot.TabIndex = 11
        Me.lcSummary_LastShot.Text = "Last Acoustic Shot:"
        '
        'lcSummary_FreeMemory
        '
        Me.lcSummary_FreeMemory.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcSummary_FreeMemory.Appearance.Options.UseFont = True
        Me.lcSummary_FreeMemory.Location = New System.Drawing.Point(111, 77)
        Me.lcSummary_FreeMemory.Name = "lcSummary_FreeMemory"
        Me.lcSummary_FreeMemory.Size = New System.Drawing.Size(88, 13)
        Me.lcSummary_FreeMemory.TabIndex = 11
        Me.lcSummary_FreeMemory.Text = "Available Memory:"
        '
        'lcSummary_BatteryLevel
        '
        Me.lcSummary_BatteryLevel.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcSummary_BatteryLevel.Appearance.Options.UseFont = True
        Me.lcSummary_BatteryLevel.Location = New System.Drawing.Point(111, 16)
        Me.lcSummary_BatteryLevel.Name = "lcSummary_BatteryLevel"
        Me.lcSummary_BatteryLevel.Size = New System.Drawing.Size(68, 13)
        Me.lcSummary_BatteryLevel.TabIndex = 11
        Me.lcSummary_BatteryLevel.Text = "Battery Level:"
        '
        'picSummary_NextShot
        '
        Me.picSummary_NextShot.Image = CType(resources.GetObject("picSummary_NextShot.Image"), System.Drawing.Image)
        Me.picSummary_NextShot.Location = New System.Drawing.Point(41, 207)
        Me.picSummary_NextShot.Name = "picSummary_NextShot"
        Me.picSummary_NextShot.Size = New System.Drawing.Size(48, 48)
        Me.picSummary_NextShot.TabIndex = 10
        Me.picSummary_NextShot.TabStop = False
        '
        'picSummary_LastShot
        '
        Me.picSummary_LastShot.Image = CType(resources.GetObject("picSummary_LastShot.Image"), System.Drawing.Image)
        Me.picSummary_LastShot.Location = New System.Drawing.Point(41, 142)
        Me.picSummary_LastShot.Name = "picSummary_LastShot"
        Me.picSummary_LastShot.Size = New System.Drawing.Size(48, 48)
        Me.picSummary_LastShot.TabIndex = 10
        Me.picSummary_LastShot.TabStop = False
        '
        'picSummary_FreeMemory
        '
        Me.picSummary_FreeMemory.Image = CType(resources.GetObject("picSummary_FreeMemory.Image"), System.Drawing.Image)
        Me.picSummary_FreeMemory.Location = New System.Drawing.Point(41, 77)
        Me.picSummary_FreeMemory.Name = "picSummary_FreeMemory"
        Me.picSummary_FreeMemory.Size = New System.Drawing.Size(48, 48)
        Me.picSummary_FreeMemory.TabIndex = 10
        Me.picSummary_FreeMemory.TabStop = False
        '
        'picSummary_BatteryLevel
        '
        Me.picSummary_BatteryLevel.Image = CType(resources.GetObject("picSummary_BatteryLevel.Image"), System.Drawing.Image)
        Me.picSummary_BatteryLevel.Location = New System.Drawing.Point(41, 16)
        Me.picSummary_BatteryLevel.Name = "picSummary_BatteryLevel"
        Me.picSummary_BatteryLevel.Size = New System.Drawing.Size(48, 48)
        Me.picSummary_BatteryLevel.TabIndex = 9
        Me.picSummary_BatteryLevel.TabStop = False
        '
        'xtpBatteryLevel
        '
        Me.xtpBatteryLevel.Controls.Add(Me.pbcBatteryLevel)
        Me.xtpBatteryLevel.Controls.Add(Me.lcBatteryHelp)
        Me.xtpBatteryLevel.Controls.Add(Me.lcBatteryLevel)
        Me.xtpBatteryLevel.Controls.Add(Me.picBattery)
        Me.xtpBatteryLevel.Name = "xtpBatteryLevel"
        Me.xtpBatteryLevel.Size = New System.Drawing.Size(503, 271)
        Me.xtpBatteryLevel.Text = "Battery Level"
        '
        'pbcBatteryLevel
        '
        Me.pbcBatteryLevel.EditValue = 50
        Me.pbcBatteryLevel.Location = New System.Drawing.Point(26, 68)
        Me.pbcBatteryLevel.Name = "pbcBatteryLevel"
        Me.pbcBatteryLevel.Properties.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.pbcBatteryLevel.Properties.DisplayFormat.FormatString = "{0:0}%"
        Me.pbcBatteryLevel.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.pbcBatteryLevel.Properties.EndColor = System.Drawing.Color.Lime
        Me.pbcBatteryLevel.Properties.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.pbcBatteryLevel.Properties.ProgressKind = DevExpress.XtraEditors.Controls.ProgressKind.Vertical
        Me.pbcBatteryLevel.Properties.ReadOnly = True
        Me.pbcBatteryLevel.Properties.StartColor = System.Drawing.Color.YellowGreen
        Me.pbcBatteryLevel.Size = New System.Drawing.Size(21, 194)
        Me.pbcBatteryLevel.TabIndex = 11
        '
        'lcBatteryHelp
        '
        Me.lcBatteryHelp.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcBatteryHelp.Location = New System.Drawing.Point(87, 41)
        Me.lcBatteryHelp.Name = "lcBatteryHelp"
        Me.lcBatteryHelp.Size = New System.Drawing.Size(411, 221)
        Me.lcBatteryHelp.TabIndex = 10
        Me.lcBatteryHelp.Text = resources.GetString("lcBatteryHelp.Text")
        '
        'lcBatteryLevel
        '
        Me.lcBatteryLevel.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcBatteryLevel.Appearance.Options.UseFont = True
        Me.lcBatteryLevel.Location = New System.Drawing.Point(87, 12)
        Me.lcBatteryLevel.Name = "lcBatteryLevel"
        Me.lcBatteryLevel.Size = New System.Drawing.Size(114, 23)
        Me.lcBatteryLevel.TabIndex = 9
        Me.lcBatteryLevel.Text = "lcBatteryLevel"
        '
        'picBattery
        '
        Me.picBattery.Image = CType(resources.GetObject("picBattery.Image"), System.Drawing.Image)
        Me.picBattery.Location = New System.Drawing.Point(14, 12)
        Me.picBattery.Name = "picBattery"
        Me.picBattery.Size = New System.Drawing.Size(48, 50)
        Me.picBattery.TabIndex = 8
        Me.picBattery.TabStop = False
        '
        'xtpStorage
        '
        Me.xtpStorage.Controls.Add(Me.cfxStorage)
        Me.xtpStorage.Controls.Add(Me.lcDeallocatedBlocks)
        Me.xtpStorage.Controls.Add(Me.lcErasableBlocks)
        Me.xtpStorage.Controls.Add(Me.lcErasedBlocks)
        Me.xtpStorage.Controls.Add(Me.lcBlockSize)
        Me.xtpStorage.Controls.Add(Me.lcTotalBlocks)
        Me.xtpStorage.Name = "xtpStorage"
        Me.xtpStorage.Size = New System.Drawing.Size(503, 271)
        Me.xtpStorage.Text = "Storage"
        '
        'cfxStorage
        '
        Me.cfxStorage.AllSeries.Gallery = ChartFX.WinForms.Gallery.Pie
        Me.cfxStorage.AllSeries.PointLabels.Visible = True
        ImageBorder1.Color = System.Drawing.Color.Transparent
        Me.cfxStorage.Border = ImageBorder1
        Me.cfxStorage.CausesValidation = False
        Me.cfxStorage.ContextMenus = False
        Me.cfxStorage.Dock = System.Windows.Forms.DockStyle.Right
        CType(Me.cfxStorage.GalleryAttributes, ChartFX.WinForms.Galleries.Pie).ExplodingMode = CType(1, ChartFX.WinForms.Galleries.ExplodingMode)
        CType(Me.cfxStorage.GalleryAttributes, ChartFX.WinForms.Galleries.Pie).SliceSeparation = 10
        Me.cfxStorage.Highlight.Speed = CType(1, ChartFX.WinForms.HighlightSpeed)
        Me.cfxStorage.LegendBox.Border = CType(0, ChartFX.WinForms.DockBorder)
        Me.cfxStorage.LegendBox.Dock = CType(3, ChartFX.WinForms.DockArea)
        Me.cfxStorage.Location = New System.Drawing.Point(142, 0)
        Me.cfxStorage.Name = "cfxStorage"
        Me.cfxStorage.Palette = "ChartFX6.EarthTones"
        Me.cfxStorage.RandomData.Points = 2
        Me.cfxStorage.RandomData.Series = 1
        SeriesAttributes1.BarShape = CType(0, ChartFX.WinForms.BarShape)
        SeriesAttributes1.Pattern = System.Drawing.Drawing2D.HatchStyle.ForwardDiagonal
        SeriesAttributes1.Volume = 75
        Me.cfxStorage.Series.AddRange(New ChartFX.WinForms.SeriesAttributes() {SeriesAttributes1})
        Me.cfxStorage.Size = New System.Drawing.Size(361, 271)
        Me.cfxStorage.TabIndex = 8
        Me.cfxStorage.View3D.AngleX = 15
        Me.cfxStorage.View3D.AngleY = 45
        Me.cfxStorage.View3D.Enabled = True
        Me.cfxStorage.View3D.Rotated = True
        '
        'lcDeallocatedBlocks
        '
        Me.lcDeallocatedBlocks.Location = New System.Drawing.Point(14, 147)
        Me.lcDeallocatedBlocks.Name = "lcDeallocatedBlocks"
        Me.lcDeallocatedBlocks.Size = New System.Drawing.Size(92, 13)
        Me.lcDeallocatedBlocks.TabIndex = 7
        Me.lcDeallocatedBlocks.Text = "lcDeallocatedBlocks"
        '
        'lcErasableBlocks
        '
        Me.lcErasableBlocks.Location = New System.Drawing.Point(14, 118)
        Me.lcErasableBlocks.Name = "lcErasableBlocks"
        Me.lcErasableBlocks.Size = New System.Drawing.Size(77, 13)
        Me.lcErasableBlocks.TabIndex = 6
        Me.lcErasableBlocks.Text = "lcErasableBlocks"
        '
        'lcErasedBlocks
        '
        Me.lcErasedBlocks.Location = New System.Drawing.Point(14, 89)
        Me.lcErasedBlocks.Name = "lcErasedBlocks"
        Me.lcErasedBlocks.Size = New System.Drawing.Size(69, 13)
        Me.lcErasedBlocks.TabIndex = 5
        Me.lcErasedBlocks.Text = "lcErasedBlocks"
        '
        'lcBlockSize
        '
        Me.lcBlockSize.Location = New System.Drawing.Point(14, 60)
        Me.lcBlockSize.Name = "lcBlockSize"
        Me.lcBlockSize.Size = New System.Drawing.Size(50, 13)
        Me.lcBlockSize.TabIndex = 4
        Me.lcBlockSize.Text = "lcBlockSize"
        '
        'lcTotalBlocks
        '
        Me.lcTotalBlocks.Location = New System.Drawing.Point(14, 31)
        Me.lcTotalBlocks.Name = "lcTotalBlocks"
        Me.lcTotalBlocks.Size = New System.Drawing.Size(60, 13)
        Me.lcTotalBlocks.TabIndex = 2
        Me.lcTotalBlocks.Text = "lcTotalBlocks"
        '
        'xtpShotStatus
        '
        Me.xtpShotStatus.Controls.Add(Me.lcShotState)
        Me.xtpShotStatus.Controls.Add(Me.lcShotType)
        Me.xtpShotStatus.Controls.Add(Me.lcLastShot)
        Me.xtpShotStatus.Controls.Add(Me.lcReadingCount)
        Me.xtpShotStatus.Name = "xtpShotStatus"
        Me.xtpShotStatus.Size = New System.Drawing.Size(503, 271)
        Me.xtpShotStatus.Text = "Shot Status"
        '
        'lcShotState
        '
        Me.lcShotState.Location = New System.Drawing.Point(53, 209)
        Me.lcShotState.Name = "lcShotState"
        Me.lcShotState.Size = New System.Drawing.Size(55, 13)
        Me.lcShotState.TabIndex = 6
        Me.lcShotState.Text = "lcShotState"
        '
        'lcShotType
        '
        Me.lcShotType.Location = New System.Drawing.Point(53, 148)
        Me.lcShotType.Name = "lcShotType"
        Me.lcShotType.Size = New System.Drawing.Size(53, 13)
        Me.lcShotType.TabIndex = 5
        Me.lcShotType.Text = "lcShotType"
        '
        'lcLastShot
        '
        Me.lcLastShot.Location = New System.Drawing.Point(53, 86)
        Me.lcLastShot.Name = "lcLastShot"
        Me.lcLastShot.Size = New System.Drawing.Size(49, 13)
        Me.lcLastShot.TabIndex = 4
        Me.lcLastShot.Text = "lcLastShot"
        '
        'lcReadingCount
        '
        Me.lcReadingCount.Location = New System.Drawing.Point(53, 36)
        Me.lcReadingCount.Name = "lcReadingCount"
        Me.lcReadingCount.Size = New System.Drawing.Size(75, 13)
        Me.lcReadingCount.TabIndex = 3
        Me.lcReadingCount.Text = "lcReadingCount"
        '
        'xtpShotSchedule
        '
        Me.xtpShotSchedule.Controls.Add(Me.meditScheduleInfo)
        Me.xtpShotSchedule.Controls.Add(Me.lcScheduleBlock)
        Me.xtpShotSchedule.Controls.Add(Me.lcScheduleState)
        Me.xtpShotSchedule.Name = "xtpShotSchedule"
        Me.xtpShotSchedule.Size = New System.Drawing.Size(503, 271)
        Me.xtpShotSchedule.Text = "Shot Schedule"
        '
        'meditScheduleInfo
        '
        Me.meditScheduleInfo.Location = New System.Drawing.Point(55, 94)
        Me.meditScheduleInfo.Name = "meditScheduleInfo"
        Me.meditScheduleInfo.Properties.ReadOnly = True
        Me.meditScheduleInfo.Size = New System.Drawing.Size(432, 147)
        Me.meditScheduleInfo.TabIndex = 10
        Me.meditScheduleInfo.Visible = False
        '
        'lcScheduleBlock
        '
        Me.lcScheduleBlock.Location = New System.Drawing.Point(55, 65)
        Me.lcScheduleBlock.Name = "lcScheduleBlock"
        Me.lcScheduleBlock.Size = New System.Drawing.Size(74, 13)
        Me.lcScheduleBlock.TabIndex = 9
        Me.lcScheduleBlock.Text = "lcScheduleBlock"
        '
        'lcScheduleState
        '
        Me.lcScheduleState.Location = New System.Drawing.Point(53, 36)
        Me.lcScheduleState.Name = "lcScheduleState"
        Me.lcScheduleState.Size = New System.Drawing.Size(76, 13)
        Me.lcScheduleState.TabIndex = 8
        Me.lcScheduleState.Text = "lcScheduleState"
        '
        'pcVersions
        '
        Me.pcVersions.Controls.Add(Me.lcStatusInfoDateTime)
        Me.pcVersions.Controls.Add(Me.lcDeviceTime)
        Me.pcVersions.Controls.Add(Me.lcDeviceDate)
        Me.pcVersions.Controls.Add(Me.lcHardwareVersion)
        Me.pcVersions.Controls.Add(Me.lcBootloaderVersion)
        Me.pcVersions.Controls.Add(Me.lcFirmwareVersion)
        Me.pcVersions.Location = New System.Drawing.Point(180, 12)
        Me.pcVersions.Name = "pcVersions"
        Me.pcVersions.Size = New System.Drawing.Size(510, 95)
        Me.pcVersions.TabIndex = 8
        '
        'lcStatusInfoDateTime
        '
        Me.lcStatusInfoDateTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcStatusInfoDateTime.Appearance.Options.UseTextOptions = True
        Me.lcStatusInfoDateTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcStatusInfoDateTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcStatusInfoDateTime.Location = New System.Drawing.Point(307, 68)
        Me.lcStatusInfoDateTime.Name = "lcStatusInfoDateTime"
        Me.lcStatusInfoDateTime.Size = New System.Drawing.Size(183, 13)
        Me.lcStatusInfoDateTime.TabIndex = 6
        Me.lcStatusInfoDateTime.Text = "lcStatusInfoDateTime"
        '
        'lcDeviceTime
        '
        Me.lcDeviceTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcDeviceTime.Appearance.Options.UseTextOptions = True
        Me.lcDeviceTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcDeviceTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcDeviceTime.Location = New System.Drawing.Point(307, 42)
        Me.lcDeviceTime.Name = "lcDeviceTime"
        Me.lcDeviceTime.Size = New System.Drawing.Size(183, 13)
        Me.lcDeviceTime.TabIndex = 5
        Me.lcDeviceTime.Text = "lcDeviceTime"
        '
        'lcDeviceDate
        '
        Me.lcDeviceDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcDeviceDate.Appearance.Options.UseTextOptions = True
        Me.lcDeviceDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcDeviceDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcDeviceDate.Location = New System.Drawing.Point(307, 16)
        Me.lcDeviceDate.Name = "lcDeviceDate"
        Me.lcDeviceDate.Size = New System.Drawing.Size(183, 13)
        Me.lcDeviceDate.TabIndex = 4
        Me.lcDeviceDate.Text = "lcDeviceDate"
        '
        'lcHardwareVersion
        '
        Me.lcHardwareVersion.Location = New System.Drawing.Point(17, 68)
        Me.lcHardwareVersion.Name = "lcHardwareVersion"
        Me.lcHardwareVersion.Size = New System.Drawing.Size(89, 13)
        Me.lcHardwareVersion.TabIndex = 3
        Me.lcHardwareVersion.Text = "lcHardwareVersion"
        '
        'lcBootloaderVersion
        '
        Me.lcBootloaderVersion.Location = New System.Drawing.Point(17, 42)
        Me.lcBootloaderVersion.Name = "lcBootloaderVersion"
        Me.lcBootloaderVersion.Size = New System.Drawing.Size(94, 13)
        Me.lcBootloaderVersion.TabIndex = 2
        Me.lcBootloaderVersion.Text = "lcBootloaderVersion"
        '
        'lcFirmwareVersion
        '
        Me.lcFirmwareVersion.Location = New System.Drawing.Point(17, 16)
        Me.lcFirmwareVersion.Name = "lcFirmwareVersion"
        Me.lcFirmwareVersion.Size = New System.Drawing.Size(86, 13)
        Me.lcFirmwareVersion.TabIndex = 1
        Me.lcFirmwareVersion.Text = "lcFirmwareVersion"
        '
        'dxucReadStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.xscRightPanel)
        Me.Name = "dxucReadStatus"
        Me.Size = New System.Drawing.Size(709, 438)
        Me.xscRightPanel.ResumeLayout(False)
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcLeft.ResumeLayout(False)
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xtcDeviceStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcDeviceStatus.ResumeLayout(False)
        Me.xtpInfoSummary.ResumeLayout(False)
        Me.xtpInfoSummary.PerformLayout()
        CType(Me.pbcSummary_FreeMemory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSummary_NextShot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSummary_LastShot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSummary_FreeMemory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSummary_BatteryLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpBatteryLevel.ResumeLayout(False)
        Me.xtpBatteryLevel.PerformLayout()
        CType(Me.pbcBatteryLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBattery, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpStorage.ResumeLayout(False)
        Me.xtpStorage.PerformLayout()
        CType(Me.cfxStorage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpShotStatus.ResumeLayout(False)
        Me.xtpShotStatus.PerformLayout()
        Me.xtpShotSchedule.ResumeLayout(False)
        Me.xtpShotSchedule.PerformLayout()
        CType(Me.meditScheduleInfo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcVersions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcVersions.ResumeLayout(False)
        Me.pcVersions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents xscRightPanel As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents xtcDeviceStatus As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpStorage As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lcDeallocatedBlocks As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcErasableBlocks As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcErasedBlocks As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcBlockSize As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcTotalBlocks As DevExpress.XtraEditors.LabelControl
    Friend WithEvents xtpBatteryLevel As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lcBatteryLevel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents picBattery As System.Windows.Forms.PictureBox
    Friend WithEvents xtpShotStatus As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lcShotState As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcShotType As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcLastShot As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcReadingCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents xtpShotSchedule As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lcScheduleBlock As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcScheduleState As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pcVersions As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lcStatusInfoDateTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcDeviceTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcDeviceDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcHardwareVersion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcBootloaderVersion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcFirmwareVersion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cfxStorage As ChartFX.WinForms.Chart
    Friend WithEvents lcBatteryHelp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pbcBatteryLevel As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents pcLeft As DevExpress.XtraEditors.PanelControl
    Friend WithEvents picPanel As System.Windows.Forms.PictureBox
    Friend WithEvents sbtnRefreshInfo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcFunction As DevExpress.XtraEditors.LabelControl
    Friend WithEvents meditScheduleInfo As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents xtpInfoSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents picSummary_BatteryLevel As System.Windows.Forms.PictureBox
    Friend WithEvents picSummary_NextShot As System.Windows.Forms.PictureBox
    Friend WithEvents picSummary_LastShot As System.Windows.Forms.PictureBox
    Friend WithEvents picSummary_FreeMemory As System.Windows.Forms.PictureBox
    Friend WithEvents lcSummary_NextShot_Info As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcSummary_LastShot_Info As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcSummary_FreeMemory_Info As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcSummary_BatteryLevel_Info As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcSummary_NextShot As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcSummary_LastShot As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcSummary_FreeMemory As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcSummary_BatteryLevel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pbcSummary_FreeMemory As DevExpress.XtraEditors.ProgressBarControl

End Class
