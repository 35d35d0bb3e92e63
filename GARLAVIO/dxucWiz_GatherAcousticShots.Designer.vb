Partial Class dxucWiz_GatherAcousticShots
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxucWiz_GatherAcousticShots))
        Dim ArcScaleRange1 As DevExpress.XtraGauges.Core.Model.ArcScaleRange = New DevExpress.XtraGauges.Core.Model.ArcScaleRange
        Dim ArcScaleRange2 As DevExpress.XtraGauges.Core.Model.ArcScaleRange = New DevExpress.XtraGauges.Core.Model.ArcScaleRange
        Dim ArcScaleRange3 As DevExpress.XtraGauges.Core.Model.ArcScaleRange = New DevExpress.XtraGauges.Core.Model.ArcScaleRange
        Dim ArcScaleRange4 As DevExpress.XtraGauges.Core.Model.ArcScaleRange = New DevExpress.XtraGauges.Core.Model.ArcScaleRange
        Dim ArcScaleRange5 As DevExpress.XtraGauges.Core.Model.ArcScaleRange = New DevExpress.XtraGauges.Core.Model.ArcScaleRange
        Dim ArcScaleRange6 As DevExpress.XtraGauges.Core.Model.ArcScaleRange = New DevExpress.XtraGauges.Core.Model.ArcScaleRange
        Dim CustomGridLine10 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim CustomGridLine11 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim SeriesAttributes3 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes4 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes5 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes6 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes7 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes8 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim CustomGridLine14 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim CustomGridLine15 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim SeriesAttributes12 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes13 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes14 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes15 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes16 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes17 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim CustomGridLine12 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim CustomGridLine13 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim SeriesAttributes18 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes10 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes11 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes9 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes19 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes20 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim CustomGridLine16 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim CustomGridLine17 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim SeriesAttributes1 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes2 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes21 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes22 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes23 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes24 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.pbcSpeechVolume = New DevExpress.XtraEditors.ProgressBarControl()
        Me.meditShotInfo = New DevExpress.XtraEditors.MemoEdit()
        Me.gcProcessedShots = New DevExpress.XtraGrid.GridControl()
        Me.gvProcessedShots = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.gcAvailableShots = New DevExpress.XtraGrid.GridControl()
        Me.gvAvailableShots = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lsliUWI = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lsliWellName = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lsliListeningStatus = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lsliTimerInterval = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lsliWordRecognition = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lsliDownloadPath = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lsliSetDownloadPath = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.wuibpVerbalCommands = New DevExpress.XtraBars.Docking2010.WindowsUIButtonPanel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ArcScaleSpindleCapComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleSpindleCapComponent()
        Me.ArcScaleComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent()
        Me.ArcScaleNeedleComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent()
        Me.ArcScaleBackgroundLayerComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SimpleLabelItem3 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.SimpleLabelItem4 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.LayoutControl2 = New DevExpress.XtraLayout.LayoutControl()
        Me.gaugeConfidenceLevel = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.CircularGauge1 = New DevExpress.XtraGauges.Win.Gauges.Circular.CircularGauge()
        Me.ArcScaleBackgroundLayerComponent2 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent()
        Me.ArcScaleComponentConfidenceLevel = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent()
        Me.ArcScaleNeedleComponent2 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent()
        Me.cfxFluidKick = New ChartFX.WinForms.Chart()
        Me.wuibpChartDisplayOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonPanel()
        Me.cfxStartOfData = New ChartFX.WinForms.Chart()
        Me.cfxStripChart = New ChartFX.WinForms.Chart()
        Me.cfxFull = New ChartFX.WinForms.Chart()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.bsiMenuEditReadings = New DevExpress.XtraBars.BarSubItem()
        Me.bbiEditStart = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiEditKick = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiEditRollingCallipers = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiExitWizard = New DevExpress.XtraBars.BarButtonItem()
        Me.RadialMenuEdit = New DevExpress.XtraBars.Ribbon.RadialMenu()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.pbcSpeechVolume.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meditShotInfo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcProcessedShots, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvProcessedShots, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcAvailableShots, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvAvailableShots, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsliUWI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsliWellName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsliListeningStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsliTimerInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsliWordRecognition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsliDownloadPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsliSetDownloadPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleSpindleCapComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleNeedleComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleBackgroundLayerComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl2.SuspendLayout()
        CType(Me.CircularGauge1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleBackgroundLayerComponent2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleComponentConfidenceLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleNeedleComponent2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cfxFluidKick, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cfxStartOfData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cfxStripChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cfxFull, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadialMenuEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.pbcSpeechVolume)
        Me.LayoutControl1.Controls.Add(Me.meditShotInfo)
        Me.LayoutControl1.Controls.Add(Me.gcProcessedShots)
        Me.LayoutControl1.Controls.Add(Me.gcAvailableShots)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(649, 188, 250, 350)
        Me.LayoutControl1.Padding = New System.Windows.Forms.Padding(5)
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(312, 700)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'pbcSpeechVolume
        '
        Me.pbcSpeechVolume.Location = New System.Drawing.Point(12, 632)
        Me.pbcSpeechVolume.Name = "pbcSpeechVolume"
        Me.pbcSpeechVolume.Size = New System.Drawing.Size(288, 18)
        Me.pbcSpeechVolume.StyleController = Me.LayoutControl1
        Me.pbcSpeechVolume.TabIndex = 27
        '
        'meditShotInfo
        '
        Me.meditShotInfo.Location = New System.Drawing.Point(12, 473)
        Me.meditShotInfo.Name = "meditShotInfo"
        Me.meditShotInfo.Properties.ReadOnly = True
        Me.meditShotInfo.Properties.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.meditShotInfo.Size = New System.Drawing.Size(288, 114)
        Me.meditShotInfo.StyleController = Me.LayoutControl1
        Me.meditShotInfo.TabIndex = 26
        '
        'gcProcessedShots
        '
        Me.gcProcessedShots.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gcProcessedShots.Location = New System.Drawing.Point(12, 260)
        Me.gcProcessedShots.MainView = Me.gvProcessedShots
        Me.gcProcessedShots.Name = "gcProcessedShots"
        Me.gcProcessedShots.Size = New System.Drawing.Size(288, 177)
        Me.gcProcessedShots.TabIndex = 24
        Me.gcProcessedShots.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvProcessedShots})
        '
        'gvProcessedShots
        '
        Me.gvProcessedShots.Appearance.EvenRow.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvProcessedShots.Appearance.EvenRow.Options.UseFont = True
        Me.gvProcessedShots.Appearance.FocusedRow.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvProcessedShots.Appearance.FocusedRow.Options.UseFont = True
        Me.gvProcessedShots.Appearance.GroupRow.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvProcessedShots.Appearance.GroupRow.Options.UseFont = True
        Me.gvProcessedShots.Appearance.HeaderPanel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvProcessedShots.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvProcessedShots.Appearance.OddRow.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvProcessedShots.Appearance.OddRow.Options.UseFont = True
        Me.gvProcessedShots.Appearance.Preview.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvProcessedShots.Appearance.Preview.Options.UseFont = True
        Me.gvProcessedShots.Appearance.Row.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvProcessedShots.Appearance.Row.Options.UseFont = True
        Me.gvProcessedShots.GridControl = Me.gcProcessedShots
        Me.gvProcessedShots.Name = "gvProcessedShots"
        Me.gvProcessedShots.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvProcessedShots.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvProcessedShots.OptionsCustomization.AllowColumnMoving = False
        Me.gvProcessedShots.OptionsCustomization.AllowFilter = False
        Me.gvProcessedShots.OptionsCustomization.AllowGroup = False
        Me.gvProcessedShots.OptionsCustomization.AllowQuickHideColumns = False
        Me.gvProcessedShots.OptionsCustomization.AllowSort = False
        Me.gvProcessedShots.OptionsView.ShowColumnHeaders = False
        Me.gvProcessedShots.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.gvProcessedShots.OptionsView.ShowGroupPanel = False
        '
        'gcAvailableShots
        '
        Me.gcAvailableShots.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gcAvailableShots.Location = New System.Drawing.Point(12, 103)
        Me.gcAvailableShots.MainView = Me.gvAvailableShots
        Me.gcAvailableShots.Name = "gcAvailableShots"
        Me.gcAvailableShots.Size = New System.Drawing.Size(288, 124)
        Me.gcAvailableShots.TabIndex = 22
        Me.gcAvailableShots.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvAvailableShots})
        '
        'gvAvailableShots
        '
        Me.gvAvailableShots.Appearance.HeaderPanel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvAvailableShots.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvAvailableShots.GridControl = Me.gcAvailableShots
        Me.gvAvailableShots.Name = "gvAvailableShots"
        Me.gvAvailableShots.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvAvailableShots.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvAvailableShots.OptionsBehavior.Editable = False
        Me.gvAvailableShots.OptionsBehavior.ReadOnly = True
        Me.gvAvailableShots.OptionsCustomization.AllowColumnMoving = False
        Me.gvAvailableShots.OptionsCustomization.AllowFilter = False
        Me.gvAvailableShots.OptionsCustomization.AllowGroup = False
        Me.gvAvailableShots.OptionsCustomization.AllowQuickHideColumns = False
        Me.gvAvailableShots.OptionsCustomization.AllowSort = False
        Me.gvAvailableShots.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.gvAvailableShots.OptionsView.ShowGroupPanel = False
        Me.gvAvailableShots.OptionsView.ShowIndicator = False
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "Root"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lsliUWI, Me.lsliWellName, Me.EmptySpaceItem1, Me.LayoutControlItem1, Me.LayoutControlItem2, Me.EmptySpaceItem2, Me.LayoutControlItem8, Me.EmptySpaceItem3, Me.lsliListeningStatus, Me.lsliTimerInterval, Me.lsliWordRecognition, Me.LayoutControlItem9, Me.lsliDownloadPath, Me.lsliSetDownloadPath})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(312, 700)
        Me.LayoutControlGroup1.Text = "Root"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'lsliUWI
        '
        Me.lsliUWI.AllowHotTrack = False
        Me.lsliUWI.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsliUWI.AppearanceItemCaption.Options.UseFont = True
        Me.lsliUWI.CustomizationFormText = "U.W.I."
        Me.lsliUWI.Location = New System.Drawing.Point(0, 0)
        Me.lsliUWI.Name = "lsliUWI"
        Me.lsliUWI.Size = New System.Drawing.Size(292, 19)
        Me.lsliUWI.Text = "[U.W.I.]"
        Me.lsliUWI.TextSize = New System.Drawing.Size(136, 15)
        '
        'lsliWellName
        '
        Me.lsliWellName.AllowHotTrack = False
        Me.lsliWellName.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsliWellName.AppearanceItemCaption.Options.UseFont = True
        Me.lsliWellName.CustomizationFormText = "Well Name"
        Me.lsliWellName.Location = New System.Drawing.Point(0, 19)
        Me.lsliWellName.Name = "lsliWellName"
        Me.lsliWellName.Size = New System.Drawing.Size(292, 19)
        Me.lsliWellName.Text = "[Well Name]"
        Me.lsliWellName.TextSize = New System.Drawing.Size(136, 15)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 57)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(292, 16)
        Me.EmptySpaceItem1.Text = "EmptySpaceItem1"
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlItem1.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem1.Control = Me.gcAvailableShots
        Me.LayoutControlItem1.CustomizationFormText = "Available"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 73)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(292, 146)
        Me.LayoutControlItem1.Text = "Available"
        Me.LayoutControlItem1.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(136, 15)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlItem2.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem2.Control = Me.gcProcessedShots
        Me.LayoutControlItem2.CustomizationFormText = "Processed"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 230)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(292, 199)
        Me.LayoutControlItem2.Text = "Processed"
        Me.LayoutControlItem2.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(136, 15)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 219)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(292, 11)
        Me.EmptySpaceItem2.Text = "EmptySpaceItem2"
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlItem8.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem8.Control = Me.meditShotInfo
        Me.LayoutControlItem8.CustomizationFormText = "Acoustic Shot Information:"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 443)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(292, 136)
        Me.LayoutControlItem8.Text = "Current Shot Information:"
        Me.LayoutControlItem8.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(136, 15)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 429)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(292, 14)
        Me.EmptySpaceItem3.Text = "EmptySpaceItem3"
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'lsliListeningStatus
        '
        Me.lsliListeningStatus.AllowHotTrack = False
        Me.lsliListeningStatus.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsliListeningStatus.AppearanceItemCaption.Options.UseFont = True
        Me.lsliListeningStatus.CustomizationFormText = "Listening..."
        Me.lsliListeningStatus.Location = New System.Drawing.Point(0, 579)
        Me.lsliListeningStatus.Name = "SimpleLabelItem3"
        Me.lsliListeningStatus.Size = New System.Drawing.Size(292, 41)
        Me.lsliListeningStatus.Text = "Listening..."
        Me.lsliListeningStatus.TextSize = New System.Drawing.Size(136, 37)
        '
        'lsliTimerInterval
        '
        Me.lsliTimerInterval.AllowHotTrack = False
        Me.lsliTimerInterval.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsliTimerInterval.AppearanceItemCaption.Options.UseFont = True
        Me.lsliTimerInterval.CustomizationFormText = "Time Interval ="
        Me.lsliTimerInterval.Location = New System.Drawing.Point(0, 642)
        Me.lsliTimerInterval.Name = "SimpleLabelItem4"
        Me.lsliTimerInterval.Size = New System.Drawing.Size(292, 19)
        Me.lsliTimerInterval.Text = "Time Interval ="
        Me.lsliTimerInterval.TextSize = New System.Drawing.Size(136, 15)
        '
        'lsliWordRecognition
        '
        Me.lsliWordRecognition.AllowHotTrack = False
        Me.lsliWordRecognition.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsliWordRecognition.AppearanceItemCaption.Options.UseFont = True
        Me.lsliWordRecognition.CustomizationFormText = "Word Recognition"
        Me.lsliWordRecognition.Location = New System.Drawing.Point(0, 661)
        Me.lsliWordRecognition.Name = "lsliWordRecognition"
        Me.lsliWordRecognition.Size = New System.Drawing.Size(292, 19)
        Me.lsliWordRecognition.Text = "Word Recognition"
        Me.lsliWordRecognition.TextSize = New System.Drawing.Size(136, 15)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.pbcSpeechVolume
        Me.LayoutControlItem9.CustomizationFormText = "LayoutControlItem9"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 620)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(292, 22)
        Me.LayoutControlItem9.Text = "LayoutControlItem9"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextToControlDistance = 0
        Me.LayoutControlItem9.TextVisible = False
        '
        'lsliDownloadPath
        '
        Me.lsliDownloadPath.AllowHotTrack = False
        Me.lsliDownloadPath.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsliDownloadPath.AppearanceItemCaption.Options.UseFont = True
        Me.lsliDownloadPath.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lsliDownloadPath.AppearanceItemCaption.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisPath
        Me.lsliDownloadPath.CustomizationFormText = "[Download Path]"
        Me.lsliDownloadPath.Location = New System.Drawing.Point(0, 38)
        Me.lsliDownloadPath.MaxSize = New System.Drawing.Size(152, 19)
        Me.lsliDownloadPath.MinSize = New System.Drawing.Size(152, 19)
        Me.lsliDownloadPath.Name = "lsliDownloadPath"
        Me.lsliDownloadPath.Size = New System.Drawing.Size(152, 19)
        Me.lsliDownloadPath.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lsliDownloadPath.Text = "[Download Path]"
        Me.lsliDownloadPath.TextSize = New System.Drawing.Size(136, 15)
        Me.lsliDownloadPath.TrimClientAreaToControl = False
        '
        'lsliSetDownloadPath
        '
        Me.lsliSetDownloadPath.AllowHotTrack = False
        Me.lsliSetDownloadPath.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsliSetDownloadPath.AppearanceItemCaption.Options.UseFont = True
        Me.lsliSetDownloadPath.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lsliSetDownloadPath.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lsliSetDownloadPath.CustomizationFormText = "..."
        Me.lsliSetDownloadPath.Location = New System.Drawing.Point(152, 38)
        Me.lsliSetDownloadPath.MaxSize = New System.Drawing.Size(140, 19)
        Me.lsliSetDownloadPath.MinSize = New System.Drawing.Size(140, 19)
        Me.lsliSetDownloadPath.Name = "lsliSetDownloadPath"
        Me.lsliSetDownloadPath.OptionsToolTip.ToolTip = "Click to edit the download path"
        Me.lsliSetDownloadPath.Size = New System.Drawing.Size(140, 19)
        Me.lsliSetDownloadPath.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lsliSetDownloadPath.Text = "..."
        Me.lsliSetDownloadPath.TextSize = New System.Drawing.Size(136, 15)
        '
        'wuibpVerbalCommands
        '
        Me.wuibpVerbalCommands.BackColor = System.Drawing.Color.Transparent
        Me.wuibpVerbalCommands.ButtonInterval = 20
        Me.wuibpVerbalCommands.Buttons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraBars.Docking2010.WindowsUIButton("Exit Wizard", Nothing, 13, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, -1), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Pressure", Nothing, 3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, -1), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Temperature", Nothing, 8, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, -1), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Count", Nothing, 0, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, -1), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Return Time", Nothing, 7, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, -1), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Acoustic Velocity", Nothing, 9, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, -1), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Update / Fast", Nothing, 2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, -1), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Normal", Nothing, 1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, -1), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Audio / Field Notes", Nothing, 10, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, -1), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Menu", Nothing, 12, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, -1)})
        Me.wuibpVerbalCommands.Dock = System.Windows.Forms.DockStyle.Right
        Me.wuibpVerbalCommands.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wuibpVerbalCommands.Images = Me.ImageList1
        Me.wuibpVerbalCommands.Location = New System.Drawing.Point(997, 0)
        Me.wuibpVerbalCommands.Margin = New System.Windows.Forms.Padding(10)
        Me.wuibpVerbalCommands.Name = "wuibpVerbalCommands"
        Me.wuibpVerbalCommands.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.wuibpVerbalCommands.Size = New System.Drawing.Size(114, 700)
        Me.wuibpVerbalCommands.TabIndex = 26
        Me.wuibpVerbalCommands.Text = "Verbal Commands"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "abacus.png")
        Me.ImageList1.Images.SetKeyName(1, "access_point_pyramid.png")
        Me.ImageList1.Images.SetKeyName(2, "access_point_refresh.png")
        Me.ImageList1.Images.SetKeyName(3, "arrow_down.png")
        Me.ImageList1.Images.SetKeyName(4, "clock.png")
        Me.ImageList1.Images.SetKeyName(5, "plane.png")
        Me.ImageList1.Images.SetKeyName(6, "plane_24_refresh.png")
        Me.ImageList1.Images.SetKeyName(7, "refresh.png")
        Me.ImageList1.Images.SetKeyName(8, "thermometer.png")
        Me.ImageList1.Images.SetKeyName(9, "audio_wave_clock.png")
        Me.ImageList1.Images.SetKeyName(10, "headset.png")
        Me.ImageList1.Images.SetKeyName(11, "radio_microphone.png")
        Me.ImageList1.Images.SetKeyName(12, "brochure.png")
        Me.ImageList1.Images.SetKeyName(13, "close.png")
        '
        'ArcScaleSpindleCapComponent1
        '
        Me.ArcScaleSpindleCapComponent1.ArcScale = Me.ArcScaleComponent1
        Me.ArcScaleSpindleCapComponent1.Name = "circularGauge1_SpindleCap1"
        Me.ArcScaleSpindleCapComponent1.ShapeType = DevExpress.XtraGauges.Core.Model.SpindleCapShapeType.CircularThin2
        Me.ArcScaleSpindleCapComponent1.Size = New System.Drawing.SizeF(25.0!, 25.0!)
        Me.ArcScaleSpindleCapComponent1.ZOrder = -100
        '
        'ArcScaleComponent1
        '
        Me.ArcScaleComponent1.AppearanceTickmarkText.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.ArcScaleComponent1.AppearanceTickmarkText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#484E5A")
        Me.ArcScaleComponent1.Center = New DevExpress.XtraGauges.Core.Base.PointF2D(125.0!, 165.0!)
        Me.ArcScaleComponent1.EndAngle = 0.0!
        Me.ArcScaleComponent1.MajorTickCount = 6
        Me.ArcScaleComponent1.MajorTickmark.FormatString = "{0:F0}"
        Me.ArcScaleComponent1.MajorTickmark.ShapeOffset = -13.0!
        Me.ArcScaleComponent1.MajorTickmark.ShapeType = DevExpress.XtraGauges.Core.Model.TickmarkShapeType.Style11_Big5
        Me.ArcScaleComponent1.MajorTickmark.TextOrientation = DevExpress.XtraGauges.Core.Model.LabelOrientation.AlongScaleArc
        Me.ArcScaleComponent1.MaxValue = 100.0!
        Me.ArcScaleComponent1.MinorTickCount = 4
        Me.ArcScaleComponent1.MinorTickmark.ShapeOffset = -9.0!
        Me.ArcScaleComponent1.MinorTickmark.ShapeType = DevExpress.XtraGauges.Core.Model.TickmarkShapeType.Style11_Small5
        Me.ArcScaleComponent1.Name = "scale1"
        Me.ArcScaleComponent1.RadiusX = 98.0!
        Me.ArcScaleComponent1.RadiusY = 98.0!
        ArcScaleRange1.AppearanceRange.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#9EC968")
        ArcScaleRange1.EndThickness = 14.0!
        ArcScaleRange1.EndValue = 33.0!
        ArcScaleRange1.Name = "Range0"
        ArcScaleRange1.ShapeOffset = 0.0!
        ArcScaleRange1.StartThickness = 14.0!
        ArcScaleRange2.AppearanceRange.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#FED96D")
        ArcScaleRange2.EndThickness = 14.0!
        ArcScaleRange2.EndValue = 66.0!
        ArcScaleRange2.Name = "Range1"
        ArcScaleRange2.ShapeOffset = 0.0!
        ArcScaleRange2.StartThickness = 14.0!
        ArcScaleRange2.StartValue = 33.0!
        ArcScaleRange3.AppearanceRange.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#EF8C75")
        ArcScaleRange3.EndThickness = 14.0!
        ArcScaleRange3.EndValue = 100.0!
        ArcScaleRange3.Name = "Range2"
        ArcScaleRange3.ShapeOffset = 0.0!
        ArcScaleRange3.StartThickness = 14.0!
        ArcScaleRange3.StartValue = 66.0!
        Me.ArcScaleComponent1.Ranges.AddRange(New DevExpress.XtraGauges.Core.Model.IRange() {ArcScaleRange1, ArcScaleRange2, ArcScaleRange3})
        Me.ArcScaleComponent1.StartAngle = -180.0!
        Me.ArcScaleComponent1.Value = 22.0!
        '
        'ArcScaleNeedleComponent1
        '
        Me.ArcScaleNeedleComponent1.ArcScale = Me.ArcScaleComponent1
        Me.ArcScaleNeedleComponent1.EndOffset = 3.0!
        Me.ArcScaleNeedleComponent1.Name = "needle"
        Me.ArcScaleNeedleComponent1.ShapeType = DevExpress.XtraGauges.Core.Model.NeedleShapeType.CircularFull4
        Me.ArcScaleNeedleComponent1.ZOrder = -50
        '
        'ArcScaleBackgroundLayerComponent1
        '
        Me.ArcScaleBackgroundLayerComponent1.ArcScale = Me.ArcScaleComponent1
        Me.ArcScaleBackgroundLayerComponent1.Name = "bg"
        Me.ArcScaleBackgroundLayerComponent1.ScaleCenterPos = New DevExpress.XtraGauges.Core.Base.PointF2D(0.5!, 0.695!)
        Me.ArcScaleBackgroundLayerComponent1.ShapeType = DevExpress.XtraGauges.Core.Model.BackgroundLayerShapeType.CircularFull9
        Me.ArcScaleBackgroundLayerComponent1.Size = New System.Drawing.SizeF(250.0!, 179.0!)
        Me.ArcScaleBackgroundLayerComponent1.ZOrder = 1000
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'SimpleLabelItem3
        '
        Me.SimpleLabelItem3.AllowHotTrack = False
        Me.SimpleLabelItem3.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleLabelItem3.AppearanceItemCaption.Options.UseFont = True
        Me.SimpleLabelItem3.CustomizationFormText = "Listening..."
        Me.SimpleLabelItem3.Location = New System.Drawing.Point(0, 601)
        Me.SimpleLabelItem3.Name = "SimpleLabelItem3"
        Me.SimpleLabelItem3.Size = New System.Drawing.Size(243, 41)
        Me.SimpleLabelItem3.Text = "Listening..."
        Me.SimpleLabelItem3.TextSize = New System.Drawing.Size(125, 37)
        '
        'SimpleLabelItem4
        '
        Me.SimpleLabelItem4.AllowHotTrack = False
        Me.SimpleLabelItem4.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleLabelItem4.AppearanceItemCaption.Options.UseFont = True
        Me.SimpleLabelItem4.CustomizationFormText = "Time Interval ="
        Me.SimpleLabelItem4.Location = New System.Drawing.Point(0, 642)
        Me.SimpleLabelItem4.Name = "SimpleLabelItem4"
        Me.SimpleLabelItem4.Size = New System.Drawing.Size(243, 19)
        Me.SimpleLabelItem4.Text = "Time Interval ="
        Me.SimpleLabelItem4.TextSize = New System.Drawing.Size(125, 15)
        '
        'LayoutControl2
        '
        Me.LayoutControl2.Controls.Add(Me.gaugeConfidenceLevel)
        Me.LayoutControl2.Controls.Add(Me.cfxFluidKick)
        Me.LayoutControl2.Controls.Add(Me.wuibpChartDisplayOptions)
        Me.LayoutControl2.Controls.Add(Me.cfxStartOfData)
        Me.LayoutControl2.Controls.Add(Me.cfxStripChart)
        Me.LayoutControl2.Controls.Add(Me.cfxFull)
        Me.LayoutControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl2.Location = New System.Drawing.Point(312, 0)
        Me.LayoutControl2.Name = "LayoutControl2"
        Me.LayoutControl2.Root = Me.Root
        Me.LayoutControl2.Size = New System.Drawing.Size(685, 700)
        Me.LayoutControl2.TabIndex = 27
        Me.LayoutControl2.Text = "LayoutControl2"
        '
        'gaugeConfidenceLevel
        '
        Me.gaugeConfidenceLevel.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.CircularGauge1})
        Me.gaugeConfidenceLevel.Location = New System.Drawing.Point(12, 30)
        Me.gaugeConfidenceLevel.Name = "gaugeConfidenceLevel"
        Me.gaugeConfidenceLevel.Size = New System.Drawing.Size(252, 174)
        Me.gaugeConfidenceLevel.TabIndex = 27
        '
        'CircularGauge1
        '
        Me.CircularGauge1.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent() {Me.ArcScaleBackgroundLayerComponent2})
        Me.CircularGauge1.Bounds = New System.Drawing.Rectangle(6, 6, 240, 162)
        Me.CircularGauge1.Name = "CircularGauge1"
        Me.CircularGauge1.Needles.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent() {Me.ArcScaleNeedleComponent2})
        Me.CircularGauge1.Scales.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent() {Me.ArcScaleComponentConfidenceLevel})
        '
        'ArcScaleBackgroundLayerComponent2
        '
        Me.ArcScaleBackgroundLayerComponent2.ArcScale = Me.ArcScaleComponentConfidenceLevel
        Me.ArcScaleBackgroundLayerComponent2.Name = "bg1"
        Me.ArcScaleBackgroundLayerComponent2.ScaleCenterPos = New DevExpress.XtraGauges.Core.Base.PointF2D(0.317!, 0.682!)
        Me.ArcScaleBackgroundLayerComponent2.ShapeType = DevExpress.XtraGauges.Core.Model.BackgroundLayerShapeType.CircularThin16
        Me.ArcScaleBackgroundLayerComponent2.ZOrder = 1000
        '
        'ArcScaleComponentConfidenceLevel
        '
        Me.ArcScaleComponentConfidenceLevel.AppearanceTickmarkText.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ArcScaleComponentConfidenceLevel.AppearanceTickmarkText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#3B3B4A")
        Me.ArcScaleComponentConfidenceLevel.Center = New DevExpress.XtraGauges.Core.Base.PointF2D(70.0!, 180.0!)
        Me.ArcScaleComponentConfidenceLevel.EndAngle = -1.0!
        Me.ArcScaleComponentConfidenceLevel.MajorTickCount = 3
        Me.ArcScaleComponentConfidenceLevel.MajorTickmark.FormatString = "{0:F0}"
        Me.ArcScaleComponentConfidenceLevel.MajorTickmark.ShapeOffset = -12.0!
        Me.ArcScaleComponentConfidenceLevel.MajorTickmark.ShapeType = DevExpress.XtraGauges.Core.Model.TickmarkShapeType.Style28_Big6
        Me.ArcScaleComponentConfidenceLevel.MajorTickmark.TextOrientation = DevExpress.XtraGauges.Core.Model.LabelOrientation.AlongScaleArc
        Me.ArcScaleComponentConfidenceLevel.MaxValue = 100.0!
        Me.ArcScaleComponentConfidenceLevel.MinorTickCount = 4
        Me.ArcScaleComponentConfidenceLevel.MinorTickmark.ShapeOffset = -11.0!
        Me.ArcScaleComponentConfidenceLevel.MinorTickmark.ShapeType = DevExpress.XtraGauges.Core.Model.TickmarkShapeType.Style28_Small6
        Me.ArcScaleComponentConfidenceLevel.Name = "scale1"
        Me.ArcScaleComponentConfidenceLevel.RadiusX = 138.5!
        Me.ArcScaleComponentConfidenceLevel.RadiusY = 138.5!
        ArcScaleRange4.AppearanceRange.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#00FFFFFF")
        ArcScaleRange4.EndThickness = 4.0!
        ArcScaleRange4.EndValue = 33.0!
        ArcScaleRange4.Name = "Range0"
        ArcScaleRange4.ShapeOffset = 3.0!
        ArcScaleRange4.StartThickness = 4.0!
        ArcScaleRange5.AppearanceRange.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#00FFFFFF")
        ArcScaleRange5.EndThickness = 4.0!
        ArcScaleRange5.EndValue = 66.0!
        ArcScaleRange5.Name = "Range1"
        ArcScaleRange5.ShapeOffset = 3.0!
        ArcScaleRange5.StartThickness = 4.0!
        ArcScaleRange5.StartValue = 33.0!
        ArcScaleRange6.AppearanceRange.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#00FFFFFF")
        ArcScaleRange6.EndThickness = 4.0!
        ArcScaleRange6.EndValue = 100.0!
        ArcScaleRange6.Name = "Range2"
        ArcScaleRange6.ShapeOffset = 3.0!
        ArcScaleRange6.StartThickness = 4.0!
        ArcScaleRange6.StartValue = 66.0!
        Me.ArcScaleComponentConfidenceLevel.Ranges.AddRange(New DevExpress.XtraGauges.Core.Model.IRange() {ArcScaleRange4, ArcScaleRange5, ArcScaleRange6})
        Me.ArcScaleComponentConfidenceLevel.StartAngle = -89.0!
        '
        'ArcScaleNeedleComponent2
        '
        Me.ArcScaleNeedleComponent2.ArcScale = Me.ArcScaleComponentConfidenceLevel
        Me.ArcScaleNeedleComponent2.Name = "needle1"
        Me.ArcScaleNeedleComponent2.ShapeType = DevExpress.XtraGauges.Core.Model.NeedleShapeType.Style12
        Me.ArcScaleNeedleComponent2.StartOffset = -26.0!
        Me.ArcScaleNeedleComponent2.ZOrder = -50
        '
        'cfxFluidKick
        '
        Me.cfxFluidKick.AllSeries.Line.Width = CType(0, Short)
        Me.cfxFluidKick.AllSeries.MarkerShape = ChartFX.WinForms.MarkerShape.None
        Me.cfxFluidKick.AxisX.AutoScroll = True
        CustomGridLine10.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine10.Color = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(180, Byte), Integer))
        CustomGridLine10.LineAlignment = System.Drawing.StringAlignment.Far
        CustomGridLine10.Text = "Data Start"
        CustomGridLine10.Value = 1.0R
        CustomGridLine11.Color = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(0, Byte), Integer))
        CustomGridLine11.LineAlignment = System.Drawing.StringAlignment.Far
        CustomGridLine11.Text = "Fluid Kick"
        CustomGridLine11.Value = 6.0R
        Me.cfxFluidKick.AxisX.CustomGridLines.AddRange(New ChartFX.WinForms.CustomGridLine() {CustomGridLine10, CustomGridLine11})
        Me.cfxFluidKick.AxisX.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxFluidKick.AxisX.LabelAngle = CType(45, Short)
        Me.cfxFluidKick.AxisX.LabelsFormat.Decimals = 1
        Me.cfxFluidKick.AxisX.LabelsFormat.Format = ChartFX.WinForms.AxisFormat.Number
        Me.cfxFluidKick.AxisX.Max = 30.0R
        Me.cfxFluidKick.AxisX.Min = 0.0R
        Me.cfxFluidKick.AxisX.MinorStep = 0.5R
        Me.cfxFluidKick.AxisX.Title.Text = "SECONDS"
        Me.cfxFluidKick.AxisY.Title.Text = "Y Axis"
        Me.cfxFluidKick.AxisY.Visible = False
        Me.cfxFluidKick.AxisY2.Visible = False
        Me.cfxFluidKick.ContextMenus = False
        Me.cfxFluidKick.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cfxFluidKick.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxFluidKick.Highlight.Dimmed = False
        Me.cfxFluidKick.Highlight.Enabled = False
        Me.cfxFluidKick.Highlight.IgnorePointAttributes = True
        Me.cfxFluidKick.Highlight.Speed = ChartFX.WinForms.HighlightSpeed.Fast
        Me.cfxFluidKick.LegendBox.Dock = ChartFX.WinForms.DockArea.Bottom
        Me.cfxFluidKick.LegendBox.Visible = False
        Me.cfxFluidKick.Location = New System.Drawing.Point(345, 423)
        Me.cfxFluidKick.MainPane.Title.Text = My.Resources.Resources.CollarFilterMethod_Original_Method
        Me.cfxFluidKick.Name = "cfxFluidKick"
        Me.cfxFluidKick.PlotAreaMargin.Bottom = 10
        Me.cfxFluidKick.PlotAreaMargin.Left = 20
        Me.cfxFluidKick.PlotAreaMargin.Right = 10
        Me.cfxFluidKick.PlotAreaMargin.Top = 10
        Me.cfxFluidKick.RandomData.Series = 6
        Me.cfxFluidKick.RandomData.Style = ChartFX.WinForms.RandomDataStyles.WaterFall
        SeriesAttributes3.Visible = False
        SeriesAttributes4.Visible = False
        SeriesAttributes5.Visible = False
        SeriesAttributes6.Visible = False
        SeriesAttributes7.Visible = False
        Me.cfxFluidKick.Series.AddRange(New ChartFX.WinForms.SeriesAttributes() {SeriesAttributes3, SeriesAttributes4, SeriesAttributes5, SeriesAttributes6, SeriesAttributes7, SeriesAttributes8})
        Me.cfxFluidKick.Size = New System.Drawing.Size(328, 174)
        Me.cfxFluidKick.TabIndex = 28
        '
        'wuibpChartDisplayOptions
        '
        Me.wuibpChartDisplayOptions.BackColor = System.Drawing.Color.Transparent
        Me.wuibpChartDisplayOptions.ButtonInterval = 25
        Me.wuibpChartDisplayOptions.Buttons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraBars.Docking2010.WindowsUIButton("Raw Signal", Nothing, -1, DevExpress.XtraBars.Docking2010.ImageLocation.[Default], DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, My.Resources.Resources.CollarFilterMethod_Original_Method, True, -1, True, Nothing, True, True, True, Nothing, Nothing, -1, False, False), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Fluid-Kick Trace", Nothing, -1, DevExpress.XtraBars.Docking2010.ImageLocation.[Default], DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, My.Resources.Resources.CollarFilterMethod_Original_Method, True, -1, True, Nothing, True, True, True, Nothing, Nothing, -1, False, False), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Auto-Gained Data", DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Collar-Filtered Data", DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Peaks Only", DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Start-of-Data Trace", DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton)})
        Me.wuibpChartDisplayOptions.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wuibpChartDisplayOptions.Location = New System.Drawing.Point(12, 619)
        Me.wuibpChartDisplayOptions.Margin = New System.Windows.Forms.Padding(10)
        Me.wuibpChartDisplayOptions.Name = "wuibpChartDisplayOptions"
        Me.wuibpChartDisplayOptions.Size = New System.Drawing.Size(661, 69)
        Me.wuibpChartDisplayOptions.TabIndex = 26
        Me.wuibpChartDisplayOptions.Text = "WindowsUIButtonPanel1"
        '
        'cfxStartOfData
        '
        Me.cfxStartOfData.AllSeries.Line.Width = CType(0, Short)
        Me.cfxStartOfData.AllSeries.MarkerShape = ChartFX.WinForms.MarkerShape.None
        Me.cfxStartOfData.AxisX.AutoScroll = True
        CustomGridLine14.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine14.Color = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(180, Byte), Integer))
        CustomGridLine14.LineAlignment = System.Drawing.StringAlignment.Far
        CustomGridLine14.Text = "Data Start"
        CustomGridLine14.Value = 1.0R
        CustomGridLine15.Color = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(0, Byte), Integer))
        CustomGridLine15.LineAlignment = System.Drawing.StringAlignment.Far
        CustomGridLine15.Text = "Fluid Kick"
        CustomGridLine15.Value = 6.0R
        Me.cfxStartOfData.AxisX.CustomGridLines.AddRange(New ChartFX.WinForms.CustomGridLine() {CustomGridLine14, CustomGridLine15})
        Me.cfxStartOfData.AxisX.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxStartOfData.AxisX.LabelAngle = CType(45, Short)
        Me.cfxStartOfData.AxisX.LabelsFormat.Decimals = 1
        Me.cfxStartOfData.AxisX.LabelsFormat.Format = ChartFX.WinForms.AxisFormat.Number
        Me.cfxStartOfData.AxisX.Max = 30.0R
        Me.cfxStartOfData.AxisX.Min = 0.0R
        Me.cfxStartOfData.AxisX.MinorStep = 0.5R
        Me.cfxStartOfData.AxisX.Title.Text = "SECONDS"
        Me.cfxStartOfData.AxisY.Title.Text = "Y Axis"
        Me.cfxStartOfData.AxisY.Visible = False
        Me.cfxStartOfData.AxisY2.Visible = False
        Me.cfxStartOfData.ContextMenus = False
        Me.cfxStartOfData.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cfxStartOfData.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxStartOfData.Highlight.Dimmed = False
        Me.cfxStartOfData.Highlight.Enabled = False
        Me.cfxStartOfData.Highlight.IgnorePointAttributes = True
        Me.cfxStartOfData.Highlight.Speed = ChartFX.WinForms.HighlightSpeed.Fast
        Me.cfxStartOfData.LegendBox.Dock = ChartFX.WinForms.DockArea.Bottom
        Me.cfxStartOfData.LegendBox.Visible = False
        Me.cfxStartOfData.Location = New System.Drawing.Point(12, 423)
        Me.cfxStartOfData.MainPane.Title.Text = My.Resources.Resources.CollarFilterMethod_Original_Method
        Me.cfxStartOfData.Name = "cfxStartOfData"
        Me.cfxStartOfData.PlotAreaMargin.Bottom = 10
        Me.cfxStartOfData.PlotAreaMargin.Left = 20
        Me.cfxStartOfData.PlotAreaMargin.Right = 10
        Me.cfxStartOfData.PlotAreaMargin.Top = 10
        Me.cfxStartOfData.RandomData.Series = 6
        Me.cfxStartOfData.RandomData.Style = ChartFX.WinForms.RandomDataStyles.WaterFall
        SeriesAttributes12.Visible = False
        SeriesAttributes13.Visible = False
        SeriesAttributes14.Visible = False
        SeriesAttributes15.Visible = False
        SeriesAttributes16.Visible = False
        Me.cfxStartOfData.Series.AddRange(New ChartFX.WinForms.SeriesAttributes() {SeriesAttributes12, SeriesAttributes13, SeriesAttributes14, SeriesAttributes15, SeriesAttributes16, SeriesAttributes17})
        Me.cfxStartOfData.Size = New System.Drawing.Size(329, 174)
        Me.cfxStartOfData.TabIndex = 26
        Me.cfxStartOfData.Tag = My.Resources.Resources.CollarFilterMethod_Original_Method
        '
        'cfxStripChart
        '
        Me.cfxStripChart.AllSeries.Line.Width = CType(0, Short)
        Me.cfxStripChart.AllSeries.MarkerShape = ChartFX.WinForms.MarkerShape.None
        Me.cfxStripChart.AxisX.AutoScroll = True
        CustomGridLine12.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine12.Color = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(180, Byte), Integer))
        CustomGridLine12.LineAlignment = System.Drawing.StringAlignment.Far
        CustomGridLine12.Text = "Data Start"
        CustomGridLine12.Value = 1.0R
        CustomGridLine13.Color = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(0, Byte), Integer))
        CustomGridLine13.LineAlignment = System.Drawing.StringAlignment.Far
        CustomGridLine13.Text = "Fluid Kick"
        CustomGridLine13.Value = 6.0R
        Me.cfxStripChart.AxisX.CustomGridLines.AddRange(New ChartFX.WinForms.CustomGridLine() {CustomGridLine12, CustomGridLine13})
        Me.cfxStripChart.AxisX.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxStripChart.AxisX.LabelAngle = CType(45, Short)
        Me.cfxStripChart.AxisX.LabelsFormat.Decimals = 1
        Me.cfxStripChart.AxisX.LabelsFormat.Format = ChartFX.WinForms.AxisFormat.Number
        Me.cfxStripChart.AxisX.Max = 30.0R
        Me.cfxStripChart.AxisX.Min = 0.0R
        Me.cfxStripChart.AxisX.MinorStep = 0.5R
        Me.cfxStripChart.AxisX.Title.Text = "SECONDS"
        Me.cfxStripChart.AxisY.Title.Text = "Y Axis"
        Me.cfxStripChart.AxisY.Visible = False
        Me.cfxStripChart.AxisY2.Visible = False
        Me.cfxStripChart.ContextMenus = False
        Me.cfxStripChart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cfxStripChart.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxStripChart.Highlight.Dimmed = False
        Me.cfxStripChart.Highlight.Enabled = False
        Me.cfxStripChart.Highlight.IgnorePointAttributes = True
        Me.cfxStripChart.Highlight.Speed = ChartFX.WinForms.HighlightSpeed.Fast
        Me.cfxStripChart.LegendBox.Dock = ChartFX.WinForms.DockArea.Bottom
        Me.cfxStripChart.LegendBox.Visible = False
        Me.cfxStripChart.Location = New System.Drawing.Point(12, 226)
        Me.cfxStripChart.MainPane.Title.Text = My.Resources.Resources.CollarFilterMethod_Original_Method
        Me.cfxStripChart.Name = "cfxStripChart"
        Me.cfxStripChart.PlotAreaMargin.Bottom = 10
        Me.cfxStripChart.PlotAreaMargin.Left = 20
        Me.cfxStripChart.PlotAreaMargin.Right = 10
        Me.cfxStripChart.PlotAreaMargin.Top = 10
        Me.cfxStripChart.RandomData.Series = 6
        Me.cfxStripChart.RandomData.Style = ChartFX.WinForms.RandomDataStyles.WaterFall
        SeriesAttributes18.Visible = False
        SeriesAttributes10.Visible = False
        SeriesAttributes11.Visible = False
        SeriesAttributes9.Visible = False
        SeriesAttributes19.Visible = False
        Me.cfxStripChart.Series.AddRange(New ChartFX.WinForms.SeriesAttributes() {SeriesAttributes18, SeriesAttributes10, SeriesAttributes11, SeriesAttributes9, SeriesAttributes19, SeriesAttributes20})
        Me.cfxStripChart.Size = New System.Drawing.Size(661, 175)
        Me.cfxStripChart.TabIndex = 26
        '
        'cfxFull
        '
        Me.cfxFull.AllSeries.Line.Width = CType(0, Short)
        Me.cfxFull.AllSeries.MarkerShape = ChartFX.WinForms.MarkerShape.None
        Me.cfxFull.AllSeries.MarkerSize = CType(0, Short)
        CustomGridLine16.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine16.Color = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(180, Byte), Integer))
        CustomGridLine16.LineAlignment = System.Drawing.StringAlignment.Far
        CustomGridLine16.Text = "Data Start"
        CustomGridLine16.Value = 1.0R
        CustomGridLine17.Color = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(0, Byte), Integer))
        CustomGridLine17.LineAlignment = System.Drawing.StringAlignment.Far
        CustomGridLine17.Text = "Fluid Kick"
        CustomGridLine17.Value = 6.0R
        Me.cfxFull.AxisX.CustomGridLines.AddRange(New ChartFX.WinForms.CustomGridLine() {CustomGridLine16, CustomGridLine17})
        Me.cfxFull.AxisX.LabelAngle = CType(45, Short)
        Me.cfxFull.AxisX.LabelsFormat.Format = ChartFX.WinForms.AxisFormat.Number
        Me.cfxFull.AxisX.Max = 30.0R
        Me.cfxFull.AxisX.Min = 0.0R
        Me.cfxFull.AxisX.Title.Text = "SECONDS"
        Me.cfxFull.AxisY.Max = 32767.0R
        Me.cfxFull.AxisY.Min = -32767.0R
        Me.cfxFull.AxisY.Title.Text = "Y Axis"
        Me.cfxFull.AxisY.Visible = False
        Me.cfxFull.AxisY2.Visible = False
        Me.cfxFull.ContextMenus = False
        Me.cfxFull.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxFull.Highlight.Dimmed = False
        Me.cfxFull.Highlight.Enabled = False
        Me.cfxFull.Highlight.IgnorePointAttributes = True
        Me.cfxFull.Highlight.Speed = ChartFX.WinForms.HighlightSpeed.Fast
        Me.cfxFull.LegendBox.Visible = False
        Me.cfxFull.Location = New System.Drawing.Point(268, 30)
        Me.cfxFull.Name = "cfxFull"
        Me.cfxFull.PlotAreaMargin.Bottom = 10
        Me.cfxFull.PlotAreaMargin.Left = 20
        Me.cfxFull.PlotAreaMargin.Right = 10
        Me.cfxFull.PlotAreaMargin.Top = 10
        Me.cfxFull.RandomData.Series = 6
        Me.cfxFull.RandomData.Style = ChartFX.WinForms.RandomDataStyles.WaterFall
        SeriesAttributes1.Visible = False
        SeriesAttributes2.Visible = False
        SeriesAttributes21.Visible = False
        SeriesAttributes22.Visible = False
        SeriesAttributes23.Visible = False
        Me.cfxFull.Series.AddRange(New ChartFX.WinForms.SeriesAttributes() {SeriesAttributes1, SeriesAttributes2, SeriesAttributes21, SeriesAttributes22, SeriesAttributes23, SeriesAttributes24})
        Me.cfxFull.Size = New System.Drawing.Size(405, 174)
        Me.cfxFull.TabIndex = 26
        '
        'Root
        '
        Me.Root.CustomizationFormText = "Root"
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem7, Me.LayoutControlItem14, Me.LayoutControlItem6})
        Me.Root.Location = New System.Drawing.Point(0, 0)
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(685, 700)
        Me.Root.Text = "Root"
        Me.Root.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlItem3.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem3.Control = Me.cfxFull
        Me.LayoutControlItem3.CustomizationFormText = "Full Chart"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(256, 0)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(119, 42)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(409, 196)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.Text = "Full Chart"
        Me.LayoutControlItem3.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(115, 15)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlItem4.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem4.Control = Me.cfxStripChart
        Me.LayoutControlItem4.CustomizationFormText = "Strip Chart"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 196)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(119, 42)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(665, 197)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.Text = "Strip Chart"
        Me.LayoutControlItem4.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(115, 15)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlItem5.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem5.Control = Me.cfxStartOfData
        Me.LayoutControlItem5.CustomizationFormText = "Start-of-Data"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 393)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(333, 196)
        Me.LayoutControlItem5.Text = "Start-of-Data"
        Me.LayoutControlItem5.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(115, 15)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlItem7.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem7.Control = Me.wuibpChartDisplayOptions
        Me.LayoutControlItem7.CustomizationFormText = "Chart Display Options"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 589)
        Me.LayoutControlItem7.MaxSize = New System.Drawing.Size(0, 91)
        Me.LayoutControlItem7.MinSize = New System.Drawing.Size(119, 91)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(665, 91)
        Me.LayoutControlItem7.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem7.Text = "Chart Display Options"
        Me.LayoutControlItem7.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(115, 15)
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlItem14.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem14.Control = Me.cfxFluidKick
        Me.LayoutControlItem14.CustomizationFormText = "Fluid Kick"
        Me.LayoutControlItem14.Location = New System.Drawing.Point(333, 393)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(332, 196)
        Me.LayoutControlItem14.Text = "Fluid Kick"
        Me.LayoutControlItem14.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(115, 15)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlItem6.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem6.Control = Me.gaugeConfidenceLevel
        Me.LayoutControlItem6.CustomizationFormText = "Confidence Level"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(256, 0)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(256, 42)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(256, 196)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.Text = "Confidence Level"
        Me.LayoutControlItem6.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(115, 15)
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bsiMenuEditReadings, Me.bbiEditStart, Me.bbiEditKick, Me.bbiEditRollingCallipers, Me.bbiExitWizard})
        Me.BarManager1.MaxItemId = 5
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(1111, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 700)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1111, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 700)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1111, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 700)
        '
        'bsiMenuEditReadings
        '
        Me.bsiMenuEditReadings.Caption = "&Edit Readings"
        Me.bsiMenuEditReadings.Id = 0
        Me.bsiMenuEditReadings.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bbiEditStart), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiEditKick), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiEditRollingCallipers)})
        Me.bsiMenuEditReadings.Name = "bsiMenuEditReadings"
        '
        'bbiEditStart
        '
        Me.bbiEditStart.Caption = "Edit &Start-of-Data..."
        Me.bbiEditStart.Id = 1
        Me.bbiEditStart.Name = "bbiEditStart"
        '
        'bbiEditKick
        '
        Me.bbiEditKick.Caption = "Edit Fluid-&Kick..."
        Me.bbiEditKick.Id = 2
        Me.bbiEditKick.Name = "bbiEditKick"
        '
        'bbiEditRollingCallipers
        '
        Me.bbiEditRollingCallipers.Caption = "Edit &Rolling Calliper Count..."
        Me.bbiEditRollingCallipers.Id = 3
        Me.bbiEditRollingCallipers.Name = "bbiEditRollingCallipers"
        '
        'bbiExitWizard
        '
        Me.bbiExitWizard.Caption = "E&xit Wizard"
        Me.bbiExitWizard.Id = 4
        Me.bbiExitWizard.Name = "bbiExitWizard"
        '
        'RadialMenuEdit
        '
        Me.RadialMenuEdit.Glyph = CType(resources.GetObject("RadialMenuEdit.Glyph"), System.Drawing.Image)
        Me.RadialMenuEdit.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bsiMenuEditReadings), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiExitWizard)})
        Me.RadialMenuEdit.Manager = Me.BarManager1
        Me.RadialMenuEdit.Name = "RadialMenuEdit"
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Select new folder path"
        '
        'dxucWiz_GatherAcousticShots
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.Controls.Add(Me.LayoutControl2)
        Me.Controls.Add(Me.wuibpVerbalCommands)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "dxucWiz_GatherAcousticShots"
        Me.Size = New System.Drawing.Size(1111, 700)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.pbcSpeechVolume.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meditShotInfo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcProcessedShots, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvProcessedShots, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcAvailableShots, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvAvailableShots, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsliUWI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsliWellName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsliListeningStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsliTimerInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsliWordRecognition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsliDownloadPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsliSetDownloadPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleSpindleCapComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleNeedleComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleBackgroundLayerComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl2.ResumeLayout(False)
        Me.LayoutControl2.PerformLayout()
        CType(Me.CircularGauge1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleBackgroundLayerComponent2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleComponentConfidenceLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleNeedleComponent2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cfxFluidKick, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cfxStartOfData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cfxStripChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cfxFull, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadialMenuEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
