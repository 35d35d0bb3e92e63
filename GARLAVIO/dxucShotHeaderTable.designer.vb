Partial Class dxucShotHeaderTable
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim SeriesAttributes1 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes2 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes3 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes4 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes5 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes6 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes7 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes8 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxucShotHeaderTable))
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem3 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem18 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem19 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem4 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem20 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Me.xscRightPanel = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pcMap = New DevExpress.XtraEditors.PanelControl
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.xtcCharts = New DevExpress.XtraTab.XtraTabControl
        Me.xtpFullView = New DevExpress.XtraTab.XtraTabPage
        Me.cfxFull = New ChartFX.WinForms.Chart
        Me.xtpStripChartView = New DevExpress.XtraTab.XtraTabPage
        Me.cfxStripChart = New ChartFX.WinForms.Chart
        Me.pcControls = New DevExpress.XtraEditors.PanelControl
        Me.sbtnSaveAsNRT = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnEraseShots = New DevExpress.XtraEditors.SimpleButton
        Me.lcSelectShots = New DevExpress.XtraEditors.LabelControl
        Me.cbEditSelectShots = New DevExpress.XtraEditors.ComboBoxEdit
        Me.sbtExportToXLS = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnSaveAsS2S = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnViewCharts = New DevExpress.XtraEditors.SimpleButton
        Me.pcLeft = New DevExpress.XtraEditors.PanelControl
        Me.gcViews = New DevExpress.XtraEditors.GroupControl
        Me.ceditStartDataTrace = New DevExpress.XtraEditors.CheckEdit
        Me.ceditViewAveragedData = New DevExpress.XtraEditors.CheckEdit
        Me.ceditViewFluidKickFilter = New DevExpress.XtraEditors.CheckEdit
        Me.ceditViewRawSignal = New DevExpress.XtraEditors.CheckEdit
        Me.progressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl
        Me.picPanel = New System.Windows.Forms.PictureBox
        Me.sbtnGo = New DevExpress.XtraEditors.SimpleButton
        Me.lcFunction = New DevExpress.XtraEditors.LabelControl
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog
        Me.images16x16 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.images24x24 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.images32x32 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.images48x48 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.MainBarManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barStatus = New DevExpress.XtraBars.Bar
        Me.bsiCurrentColumn = New DevExpress.XtraBars.BarStaticItem
        Me.barColumnFormatToolbar = New DevExpress.XtraBars.Bar
        Me.bciLeftJustified = New DevExpress.XtraBars.BarCheckItem
        Me.bciCentered = New DevExpress.XtraBars.BarCheckItem
        Me.bciRightJustified = New DevExpress.XtraBars.BarCheckItem
        Me.bbiFont = New DevExpress.XtraBars.BarButtonItem
        Me.beiFontForeColour = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemColorEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
        Me.beiBackColour1 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemColorEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
        Me.bliGradientType = New DevExpress.XtraBars.BarListItem
        Me.beiBackColour2 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemColorEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
        Me.beiDecimals = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
        Me.bbiRestoreDefaults = New DevExpress.XtraBars.BarButtonItem
        Me.RepositoryItemFontEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
        Me.RepositoryItemColorEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
        Me.RepositoryItemFontEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemColorEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemTextEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemFontEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
        Me.RepositoryItemColorEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
        Me.RepositoryItemFontEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
        Me.xscRightPanel.SuspendLayout()
        CType(Me.pcMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcMap.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtcCharts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcCharts.SuspendLayout()
        Me.xtpFullView.SuspendLayout()
        CType(Me.cfxFull, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpStripChartView.SuspendLayout()
        CType(Me.cfxStripChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcControls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcControls.SuspendLayout()
        CType(Me.cbEditSelectShots.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcLeft.SuspendLayout()
        CType(Me.gcViews, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcViews.SuspendLayout()
        CType(Me.ceditStartDataTrace.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewAveragedData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewFluidKickFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewRawSignal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.progressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images16x16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images24x24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images32x32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images48x48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainBarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemFontEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemFontEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemFontEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemFontEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'xscRightPanel
        '
        Me.xscRightPanel.Controls.Add(Me.pcMap)
        Me.xscRightPanel.Controls.Add(Me.pcLeft)
        Me.xscRightPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xscRightPanel.Location = New System.Drawing.Point(0, 0)
        Me.xscRightPanel.Name = "xscRightPanel"
        Me.xscRightPanel.Size = New System.Drawing.Size(709, 478)
        Me.xscRightPanel.TabIndex = 4
        '
        'pcMap
        '
        Me.pcMap.Controls.Add(Me.SplitContainerControl1)
        Me.pcMap.Controls.Add(Me.pcControls)
        Me.pcMap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pcMap.Location = New System.Drawing.Point(153, 0)
        Me.pcMap.Name = "pcMap"
        Me.pcMap.Size = New System.Drawing.Size(556, 478)
        Me.pcMap.TabIndex = 15
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(2, 2)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GridControl1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.barDockControlLeft)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.barDockControlRight)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.barDockControlBottom)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.barDockControlTop)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.xtcCharts)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(552, 415)
        Me.SplitContainerControl1.SplitterPosition = 182
        Me.SplitContainerControl1.TabIndex = 21
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 31)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(552, 122)
        Me.GridControl1.TabIndex = 1
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowRowSizing = True
        Me.GridView1.OptionsLayout.Columns.StoreAllOptions = True
        Me.GridView1.OptionsLayout.Columns.StoreAppearance = True
        Me.GridView1.OptionsLayout.LayoutVersion = "1.4.2"
        Me.GridView1.OptionsLayout.StoreAllOptions = True
        Me.GridView1.OptionsLayout.StoreAppearance = True
        Me.GridView1.OptionsView.RowAutoHeight = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 122)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(552, 31)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 122)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 153)
        Me.barDockControlBottom.Size = New System.Drawing.Size(552, 29)
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(552, 31)
        '
        'xtcCharts
        '
        Me.xtcCharts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcCharts.Location = New System.Drawing.Point(0, 0)
        Me.xtcCharts.Name = "xtcCharts"
        Me.xtcCharts.SelectedTabPage = Me.xtpFullView
        Me.xtcCharts.Size = New System.Drawing.Size(552, 228)
        Me.xtcCharts.TabIndex = 0
        Me.xtcCharts.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpFullView, Me.xtpStripChartView})
        Me.xtcCharts.Visible = False
        '
        'xtpFullView
        '
        Me.xtpFullView.Controls.Add(Me.cfxFull)
        Me.xtpFullView.Name = "xtpFullView"
        Me.xtpFullView.Size = New System.Drawing.Size(546, 200)
        Me.xtpFullView.Text = "Full View"
        '
        'cfxFull
        '
        Me.cfxFull.AllSeries.MarkerShape = ChartFX.WinForms.MarkerShape.None
        Me.cfxFull.AxisX.LabelAngle = CType(45, Short)
        Me.cfxFull.AxisX.LabelsFormat.Format = CType(1, ChartFX.WinForms.AxisFormat)
        Me.cfxFull.AxisX.Max = 30
        Me.cfxFull.AxisX.Min = 0
        Me.cfxFull.AxisX.Title.Text = "SECONDS"
        Me.cfxFull.AxisY.Max = 32767
        Me.cfxFull.AxisY.Min = -32767
        Me.cfxFull.AxisY.Title.Text = "Y Axis"
        Me.cfxFull.AxisY.Visible = False
        Me.cfxFull.AxisY2.Visible = False
        Me.cfxFull.ContextMenus = False
        Me.cfxFull.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cfxFull.Highlight.Dimmed = False
        Me.cfxFull.Highlight.Enabled = False
        Me.cfxFull.Highlight.IgnorePointAttributes = True
        Me.cfxFull.Highlight.Speed = CType(1, ChartFX.WinForms.HighlightSpeed)
        Me.cfxFull.LegendBox.Visible = False
        Me.cfxFull.Location = New System.Drawing.Point(0, 0)
        Me.cfxFull.Name = "cfxFull"
        Me.cfxFull.RandomData.Series = 4
        Me.cfxFull.RandomData.Style = CType(1, ChartFX.WinForms.RandomDataStyles)
        SeriesAttributes1.Line.Width = CType(0, Short)
        SeriesAttributes2.Line.Width = CType(0, Short)
        SeriesAttributes3.Line.Width = CType(0, Short)
        SeriesAttributes4.Line.Width = CType(0, Short)
        Me.cfxFull.Series.AddRange(New ChartFX.WinForms.SeriesAttributes() {SeriesAttributes1, SeriesAttributes2, SeriesAttributes3, SeriesAttributes4})
        Me.cfxFull.Size = New System.Drawing.Size(546, 200)
        Me.cfxFull.TabIndex = 7
        '
        'xtpStripChartView
        '
        Me.xtpStripChartView.Controls.Add(Me.cfxStripChart)
        Me.xtpStripChartView.Name = "xtpStripChartView"
        Me.xtpStripChartView.Size = New System.Drawing.Size(546, 200)
        Me.xtpStripChartView.Text = "StripChartView"
        '
        'cfxStripChart
        '
        Me.cfxStripChart.AllSeries.MarkerShape = ChartFX.WinForms.MarkerShape.None
        Me.cfxStripChart.AxisX.AutoScroll = True
        Me.cfxStripChart.AxisX.LabelAngle = CType(45, Short)
        Me.cfxStripChart.AxisX.LabelsFormat.Decimals = 1
        Me.cfxStripChart.AxisX.LabelsFormat.Format = CType(1, ChartFX.WinForms.AxisFormat)
        Me.cfxStripChart.AxisX.Max = 30
        Me.cfxStripChart.AxisX.Min = 0
        Me.cfxStripChart.AxisX.MinorStep = 0.5
        Me.cfxStripChart.AxisX.Title.Text = "SECONDS"
        Me.cfxStripChart.AxisY.Title.Text = My.Resources.Resources.CollarFilterMethod_Original_Method
        Me.cfxStripChart.AxisY2.Visible = False
        Me.cfxStripChart.ContextMenus = False
        Me.cfxStripChart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cfxStripChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cfxStripChart.Highlight.Dimmed = False
        Me.cfxStripChart.Highlight.Enabled = False
        Me.cfxStripChart.Highlight.IgnorePointAttributes = True
        Me.cfxStripChart.Highlight.Speed = CType(1, ChartFX.WinForms.HighlightSpeed)
        Me.cfxStripChart.LegendBox.Dock = CType(1, ChartFX.WinForms.DockArea)
        Me.cfxStripChart.LegendBox.Visible = False
        Me.cfxStripChart.Location = New System.Drawing.Point(0, 0)
        Me.cfxStripChart.MainPane.Title.Text = My.Resources.Resources.CollarFilterMethod_Original_Method
        Me.cfxStripChart.Name = "cfxStripChart"
        Me.cfxStripChart.RandomData.Series = 4
        Me.cfxStripChart.RandomData.Style = CType(1, ChartFX.WinForms.RandomDataStyles)
        SeriesAttributes5.Line.Width = CType(0, Short)
        SeriesAttributes6.Line.Width = CType(0, Short)
        SeriesAttributes7.Color = System.Drawing.Color.Purple
        SeriesAttributes7.Line.Width = CType(0, Short)
        SeriesAttributes8.Line.Width = CType(0, Short)
        Me.cfxStripChart.Series.AddRange(New ChartFX.WinForms.SeriesAttributes() {SeriesAttributes5, SeriesAttributes6, SeriesAttributes7, SeriesAttributes8})
        Me.cfxStripChart.Size = New System.Drawing.Size(546, 200)
        Me.cfxStripChart.TabIndex = 8
        '
        'pcControls
        '
        Me.pcControls.Controls.Add(Me.sbtnSaveAsNRT)
        Me.pcControls.Controls.Add(Me.sbtnEraseShots)
        Me.pcControls.Controls.Add(Me.lcSelectShots)
        Me.pcControls.Controls.Add(Me.cbEditSelectShots)
        Me.pcControls.Controls.Add(Me.sbtExportToXLS)
        Me.pcControls.Controls.Add(Me.sbtnSaveAsS2S)
        Me.pcControls.Controls.Add(Me.sbtnViewCharts)
        Me.pcControls.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pcControls.Location = New System.Drawing.Point(2, 417)
        Me.pcControls.Name = "pcControls"
        Me.pcControls.Size = New System.Drawing.Size(552, 59)
        Me.pcControls.TabIndex = 4
        '
        'sbtnSaveAsNRT
        '
        Me.sbtnSaveAsNRT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnSaveAsNRT.Location = New System.Drawing.Point(456, 31)
        Me.sbtnSaveAsNRT.Name = "sbtnSaveAsNRT"
        Me.sbtnSaveAsNRT.Size = New System.Drawing.Size(88, 23)
        ToolTipTitleItem1.Text = "Save as .NRT..."
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Select all data rows, that have their ""SELECTED"" box checked, download the corre" & _
            "sponding Acoustic Shot data from the S2S unit and save to disk files in .NRT (bin" & _
            "ary) format."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.sbtnSaveAsNRT.SuperTip = SuperToolTip1
        Me.sbtnSaveAsNRT.TabIndex = 6
        Me.sbtnSaveAsNRT.Tag = "0"
        Me.sbtnSaveAsNRT.Text = "Save as .NRT..."
        '
        'sbtnEraseShots
        '
        Me.sbtnEraseShots.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnEraseShots.Location = New System.Drawing.Point(352, 31)
        Me.sbtnEraseShots.Name = "sbtnEraseShots"
        Me.sbtnEraseShots.Size = New System.Drawing.Size(88, 23)
        ToolTipTitleItem2.Text = "Erase Shots"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Select all data rows, that have their ""SELECTED"" box checked, and de-Allocate (e" & _
            "rase) the corresponding data Blocks."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.sbtnEraseShots.SuperTip = SuperToolTip2
        Me.sbtnEraseShots.TabIndex = 5
        Me.sbtnEraseShots.Tag = "0"
        Me.sbtnEraseShots.Text = "Erase Shot(s)"
        '
        'lcSelectShots
        '
        Me.lcSelectShots.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcSelectShots.Location = New System.Drawing.Point(283, 12)
        Me.lcSelectShots.Name = "lcSelectShots"
        Me.lcSelectShots.Size = New System.Drawing.Size(63, 13)
        Me.lcSelectShots.TabIndex = 3
        Me.lcSelectShots.Text = "Select Shots:"
        '
        'cbEditSelectShots
        '
        Me.cbEditSelectShots.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbEditSelectShots.Location = New System.Drawing.Point(352, 9)
        Me.cbEditSelectShots.Name = "cbEditSelectShots"
        Me.cbEditSelectShots.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbEditSelectShots.Properties.Items.AddRange(New Object() {"None", "All", "All Sent Shots", "All Unsent Shots"})
        Me.cbEditSelectShots.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbEditSelectShots.Size = New System.Drawing.Size(192, 18)
        Me.cbEditSelectShots.TabIndex = 4
        '
        'sbtExportToXLS
        '
        Me.sbtExportToXLS.Location = New System.Drawing.Point(5, 6)
        Me.sbtExportToXLS.Name = "sbtExportToXLS"
        Me.sbtExportToXLS.Size = New System.Drawing.Size(50, 23)
        ToolTipTitleItem3.Text = "Export to xL..."
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Export the contents of the shown table, in its current format and layout, to a Mi" & _
            "crosoft Excel spreadsheet file."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.sbtExportToXLS.SuperTip = SuperToolTip3
        Me.sbtExportToXLS.TabIndex = 0
        Me.sbtExportToXLS.Tag = "0"
        Me.sbtExportToXLS.Text = "xL..."
        '
        'sbtnSaveAsS2S
        '
        Me.sbtnSaveAsS2S.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnSaveAsS2S.Location = New System.Drawing.Point(165, 31)
        Me.sbtnSaveAsS2S.Name = "sbtnSaveAsS2S"
        Me.sbtnSaveAsS2S.Size = New System.Drawing.Size(88, 23)
        ToolTipTitleItem4.Text = "Save as .S2S..."
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Select all data rows, that have their ""SELECTED"" box checked, download the corre" & _
            "sponding Acoustic Shot data from the S2S unit and save to disk files in .S2S (tex" & _
            "t) format."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.sbtnSaveAsS2S.SuperTip = SuperToolTip4
        Me.sbtnSaveAsS2S.TabIndex = 2
        Me.sbtnSaveAsS2S.Tag = "0"
        Me.sbtnSaveAsS2S.Text = "Save as .S2S..."
        Me.sbtnSaveAsS2S.Visible = False
        '
        'sbtnViewCharts
        '
        Me.sbtnViewCharts.Enabled = False
        Me.sbtnViewCharts.Location = New System.Drawing.Point(5, 31)
        Me.sbtnViewCharts.Name = "sbtnViewCharts"
        Me.sbtnViewCharts.Size = New System.Drawing.Size(50, 23)
        ToolTipTitleItem5.Text = "Preview Chart"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Choose data row that currently has focus, download corresponding Acoustic Shot da" & _
            "ta and display charts, using Full and Strip Chart views."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.sbtnViewCharts.SuperTip = SuperToolTip5
        Me.sbtnViewCharts.TabIndex = 1
        Me.sbtnViewCharts.Tag = "0"
        Me.sbtnViewCharts.Text = "Preview"
        '
        'pcLeft
        '
        Me.pcLeft.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pcLeft.Appearance.Options.UseBackColor = True
        Me.pcLeft.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pcLeft.Controls.Add(Me.gcViews)
        Me.pcLeft.Controls.Add(Me.progressBarControl1)
        Me.pcLeft.Controls.Add(Me.picPanel)
        Me.pcLeft.Controls.Add(Me.sbtnGo)
        Me.pcLeft.Controls.Add(Me.lcFunction)
        Me.pcLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pcLeft.Location = New System.Drawing.Point(0, 0)
        Me.pcLeft.Name = "pcLeft"
        Me.pcLeft.Size = New System.Drawing.Size(153, 478)
        Me.pcLeft.TabIndex = 14
        '
        'gcViews
        '
        Me.gcViews.Controls.Add(Me.ceditStartDataTrace)
        Me.gcViews.Controls.Add(Me.ceditViewAveragedData)
        Me.gcViews.Controls.Add(Me.ceditViewFluidKickFilter)
        Me.gcViews.Controls.Add(Me.ceditViewRawSignal)
        Me.gcViews.Location = New System.Drawing.Point(12, 327)
        Me.gcViews.Name = "gcViews"
        Me.gcViews.Size = New System.Drawing.Size(128, 129)
        Me.gcViews.TabIndex = 1
        Me.gcViews.Text = "Chart Views"
        Me.gcViews.Visible = False
        '
        'ceditStartDataTrace
        '
        Me.ceditStartDataTrace.EditValue = True
        Me.ceditStartDataTrace.Location = New System.Drawing.Point(5, 100)
        Me.ceditStartDataTrace.Name = "ceditStartDataTrace"
        Me.ceditStartDataTrace.Properties.Caption = "Start-of-Data Trace"
        Me.ceditStartDataTrace.Size = New System.Drawing.Size(118, 19)
        Me.ceditStartDataTrace.TabIndex = 3
        '
        'ceditViewAveragedData
        '
        Me.ceditViewAveragedData.EditValue = True
        Me.ceditViewAveragedData.Location = New System.Drawing.Point(5, 75)
        Me.ceditViewAveragedData.Name = "ceditViewAveragedData"
        Me.ceditViewAveragedData.Properties.Caption = "Auto-Gained Data"
        Me.ceditViewAveragedData.Size = New System.Drawing.Size(118, 19)
        Me.ceditViewAveragedData.TabIndex = 2
        '
        'ceditViewFluidKickFilter
        '
        Me.ceditViewFluidKickFilter.EditValue = True
        Me.ceditViewFluidKickFilter.Location = New System.Drawing.Point(5, 50)
        Me.ceditViewFluidKickFilter.Name = "ceditViewFluidKickFilter"
        Me.ceditViewFluidKickFilter.Properties.Caption = "Fluid-Kick Trace"
        Me.ceditViewFluidKickFilter.Size = New System.Drawing.Size(118, 19)
        Me.ceditViewFluidKickFilter.TabIndex = 1
        '
        'ceditViewRawSignal
        '
        Me.ceditViewRawSignal.EditValue = True
        Me.ceditViewRawSignal.Location = New System.Drawing.Point(5, 25)
        Me.ceditViewRawSignal.Name = "ceditViewRawSignal"
        Me.ceditViewRawSignal.Properties.Caption = "Raw Signal"
        Me.ceditViewRawSignal.Size = New System.Drawing.Size(118, 19)
        Me.ceditViewRawSignal.TabIndex = 0
        '
        'progressBarControl1
        '
        Me.progressBarControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.progressBarControl1.Location = New System.Drawing.Point(0, 462)
        Me.progressBarControl1.Name = "progressBarControl1"
        Me.progressBarControl1.Size = New System.Drawing.Size(153, 16)
        Me.progressBarControl1.TabIndex = 13
        Me.progressBarControl1.Visible = False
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
        Me.sbtnGo.Location = New System.Drawing.Point(12, 295)
        Me.sbtnGo.Name = "sbtnGo"
        Me.sbtnGo.Size = New System.Drawing.Size(128, 23)
        ToolTipTitleItem6.Text = "Shot Header Table"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "This will attempt to build a table of header data, from all the acoustic shot dat" & _
            "a, currently in storage."
        ToolTipTitleItem7.LeftIndent = 6
        ToolTipTitleItem7.Text = "Warning:  Depending upon the number of acoustic shots in storage, the entire proc" & _
            "ess could take a minute, or longer, to execute."
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip6.Items.Add(ToolTipTitleItem7)
        Me.sbtnGo.SuperTip = SuperToolTip6
        Me.sbtnGo.TabIndex = 0
        Me.sbtnGo.Text = "Go!"
        '
        'lcFunction
        '
        Me.lcFunction.Appearance.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcFunction.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcFunction.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lcFunction.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcFunction.Location = New System.Drawing.Point(12, 172)
        Me.lcFunction.Name = "lcFunction"
        Me.lcFunction.Size = New System.Drawing.Size(128, 117)
        Me.lcFunction.TabIndex = 12
        Me.lcFunction.Text = "Shot Header Table"
        '
        'fbd
        '
        Me.fbd.Description = "Select .S2S File Save Location"
        '
        'images16x16
        '
        Me.images16x16.ImageStream = CType(resources.GetObject("images16x16.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images16x16.Images.SetKeyName(0, "view_gridlines_reload_16.png")
        Me.images16x16.Images.SetKeyName(1, "underline_a_16.png")
        Me.images16x16.Images.SetKeyName(2, "text_highlight_color_16.png")
        Me.images16x16.Images.SetKeyName(3, "italic_a_16.png")
        Me.images16x16.Images.SetKeyName(4, "format_painter._next_16.png")
        Me.images16x16.Images.SetKeyName(5, "format_painter._back_16.png")
        Me.images16x16.Images.SetKeyName(6, "format_painter_16.png")
        Me.images16x16.Images.SetKeyName(7, "font_colour_16.png")
        Me.images16x16.Images.SetKeyName(8, "bold_a_16.png")
        Me.images16x16.Images.SetKeyName(9, "align_right_16.png")
        Me.images16x16.Images.SetKeyName(10, "align_left_16.png")
        Me.images16x16.Images.SetKeyName(11, "align_justify_16.png")
        Me.images16x16.Images.SetKeyName(12, "align_centre_16.png")
        Me.images16x16.Images.SetKeyName(13, "Style_formatting_a_16.png")
        Me.images16x16.Images.SetKeyName(14, "erase_registry_16.png")
        '
        'images24x24
        '
        Me.images24x24.ImageSize = New System.Drawing.Size(24, 24)
        Me.images24x24.ImageStream = CType(resources.GetObject("images24x24.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images24x24.Images.SetKeyName(0, "view_gridlines_reload_24.png")
        Me.images24x24.Images.SetKeyName(1, "underline_a_24.png")
        Me.images24x24.Images.SetKeyName(2, "text_highlight_color_24.png")
        Me.images24x24.Images.SetKeyName(3, "italic_a_24.png")
        Me.images24x24.Images.SetKeyName(4, "format_painter._next_24.png")
        Me.images24x24.Images.SetKeyName(5, "format_painter._back_24.png")
        Me.images24x24.Images.SetKeyName(6, "format_painter_24.png")
        Me.images24x24.Images.SetKeyName(7, "font_colour_24.png")
        Me.images24x24.Images.SetKeyName(8, "bold_a_24.png")
        Me.images24x24.Images.SetKeyName(9, "align_right_24.png")
        Me.images24x24.Images.SetKeyName(10, "align_left_24.png")
        Me.images24x24.Images.SetKeyName(11, "align_justify_24.png")
        Me.images24x24.Images.SetKeyName(12, "align_centre_24.png")
        Me.images24x24.Images.SetKeyName(13, "Style_formatting_a_24.png")
        Me.images24x24.Images.SetKeyName(14, "erase_registry_24.png")
        '
        'images32x32
        '
        Me.images32x32.ImageSize = New System.Drawing.Size(32, 32)
        Me.images32x32.ImageStream = CType(resources.GetObject("images32x32.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images32x32.Images.SetKeyName(0, "view_gridlines_reload_32.png")
        Me.images32x32.Images.SetKeyName(1, "underline_a_32.png")
        Me.images32x32.Images.SetKeyName(2, "text_highlight_color_32.png")
        Me.images32x32.Images.SetKeyName(3, "italic_a_32.png")
        Me.images32x32.Images.SetKeyName(4, "format_painter._next_32.png")
        Me.images32x32.Images.SetKeyName(5, "format_painter._back_32.png")
        Me.images32x32.Images.SetKeyName(6, "format_painter_32.png")
        Me.images32x32.Images.SetKeyName(7, "font_colour_32.png")
        Me.images32x32.Images.SetKeyName(8, "bold_a_32.png")
        Me.images32x32.Images.SetKeyName(9, "align_right_32.png")
        Me.images32x32.Images.SetKeyName(10, "align_left_32.png")
        Me.images32x32.Images.SetKeyName(11, "align_justify_32.png")
        Me.images32x32.Images.SetKeyName(12, "align_centre_32.png")
        Me.images32x32.Images.SetKeyName(13, "Style_formatting_a_32.png")
        Me.images32x32.Images.SetKeyName(14, "erase_registry_32.png")
        '
        'images48x48
        '
        Me.images48x48.ImageSize = New System.Drawing.Size(48, 48)
        Me.images48x48.ImageStream = CType(resources.GetObject("images48x48.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images48x48.Images.SetKeyName(0, "view_gridlines_reload_48.png")
        Me.images48x48.Images.SetKeyName(1, "underline_a_48.png")
        Me.images48x48.Images.SetKeyName(2, "text_highlight_color_48.png")
        Me.images48x48.Images.SetKeyName(3, "italic_a_48.png")
        Me.images48x48.Images.SetKeyName(4, "format_painter._next_48.png")
        Me.images48x48.Images.SetKeyName(5, "format_painter._back_48.png")
        Me.images48x48.Images.SetKeyName(6, "format_painter_48.png")
        Me.images48x48.Images.SetKeyName(7, "font_colour_48.png")
        Me.images48x48.Images.SetKeyName(8, "bold_a_48.png")
        Me.images48x48.Images.SetKeyName(9, "align_right_48.png")
        Me.images48x48.Images.SetKeyName(10, "align_left_48.png")
        Me.images48x48.Images.SetKeyName(11, "align_justify_48.png")
        Me.images48x48.Images.SetKeyName(12, "align_centre_48.png")
        Me.images48x48.Images.SetKeyName(13, "Style_formatting_a_48.png")
        Me.images48x48.Images.SetKeyName(14, "erase_registry_48.png")
        '
        'MainBarManager
        '
        Me.MainBarManager.AllowCustomization = False
        Me.MainBarManager.AllowMoveBarOnToolbar = False
        Me.MainBarManager.AllowQuickCustomization = False
        Me.MainBarManager.AllowShowToolbarsPopup = False
        Me.MainBarManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barStatus, Me.barColumnFormatToolbar})
        Me.MainBarManager.DockControls.Add(Me.barDockControlTop)
        Me.MainBarManager.DockControls.Add(Me.barDockControlBottom)
        Me.MainBarManager.DockControls.Add(Me.barDockControlLeft)
        Me.MainBarManager.DockControls.Add(Me.barDockControlRight)
        Me.MainBarManager.Form = Me.SplitContainerControl1.Panel1
        Me.MainBarManager.Images = Me.images16x16
        Me.MainBarManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bciLeftJustified, Me.bciCentered, Me.bciRightJustified, Me.beiFontForeColour, Me.bbiFont, Me.beiBackColour1, Me.beiBackColour2, Me.bsiCurrentColumn, Me.bliGradientType, Me.bbiRestoreDefaults, Me.beiDecimals})
        Me.MainBarManager.LargeImages = Me.images24x24
        Me.MainBarManager.MaxItemId = 82
        Me.MainBarManager.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemFontEdit1, Me.RepositoryItemColorEdit1, Me.RepositoryItemFontEdit2, Me.RepositoryItemTextEdit1, Me.RepositoryItemColorEdit2, Me.RepositoryItemTextEdit2, Me.RepositoryItemTextEdit3, Me.RepositoryItemColorEdit3, Me.RepositoryItemTextEdit4, Me.RepositoryItemTextEdit5, Me.RepositoryItemFontEdit3, Me.RepositoryItemColorEdit4, Me.RepositoryItemColorEdit5, Me.RepositoryItemColorEdit6, Me.RepositoryItemFontEdit4, Me.RepositoryItemSpinEdit1})
        Me.MainBarManager.StatusBar = Me.barStatus
        '
        'barStatus
        '
        Me.barStatus.BarName = "Status bar"
        Me.barStatus.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.barStatus.DockCol = 0
        Me.barStatus.DockRow = 0
        Me.barStatus.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.barStatus.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bsiCurrentColumn)})
        Me.barStatus.OptionsBar.AllowQuickCustomization = False
        Me.barStatus.OptionsBar.DrawDragBorder = False
        Me.barStatus.OptionsBar.UseWholeRow = True
        Me.barStatus.Text = "Status bar"
        '
        'bsiCurrentColumn
        '
        Me.bsiCurrentColumn.Border = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.bsiCurrentColumn.Caption = "Current Column"
        Me.bsiCurrentColumn.Id = 77
        Me.bsiCurrentColumn.Name = "bsiCurrentColumn"
        Me.bsiCurrentColumn.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'barColumnFormatToolbar
        '
        Me.barColumnFormatToolbar.BarName = "Column Formatting Toolbar"
        Me.barColumnFormatToolbar.DockCol = 0
        Me.barColumnFormatToolbar.DockRow = 0
        Me.barColumnFormatToolbar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barColumnFormatToolbar.FloatSize = New System.Drawing.Size(777, 26)
        Me.barColumnFormatToolbar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bciLeftJustified, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bciCentered), New DevExpress.XtraBars.LinkPersistInfo(Me.bciRightJustified), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiFont, True), New DevExpress.XtraBars.LinkPersistInfo(Me.beiFontForeColour, True), New DevExpress.XtraBars.LinkPersistInfo(Me.beiBackColour1), New DevExpress.XtraBars.LinkPersistInfo(Me.bliGradientType), New DevExpress.XtraBars.LinkPersistInfo(Me.beiBackColour2), New DevExpress.XtraBars.LinkPersistInfo(Me.beiDecimals, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiRestoreDefaults, True)})
        Me.barColumnFormatToolbar.OptionsBar.AllowQuickCustomization = False
        Me.barColumnFormatToolbar.OptionsBar.DrawDragBorder = False
        Me.barColumnFormatToolbar.OptionsBar.UseWholeRow = True
        Me.barColumnFormatToolbar.Text = "Column Formatting Toolbar"
        '
        'bciLeftJustified
        '
        Me.bciLeftJustified.Caption = "Left Justiy"
        Me.bciLeftJustified.Id = 58
        Me.bciLeftJustified.ImageIndex = 10
        Me.bciLeftJustified.LargeImageIndex = 10
        Me.bciLeftJustified.Name = "bciLeftJustified"
        ToolTipTitleItem8.Text = "Left Justify"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Left-justify the contents of the Current Column."
        SuperToolTip7.Items.Add(ToolTipTitleItem8)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.bciLeftJustified.SuperTip = SuperToolTip7
        '
        'bciCentered
        '
        Me.bciCentered.Caption = "Center"
        Me.bciCentered.Id = 59
        Me.bciCentered.ImageIndex = 12
        Me.bciCentered.LargeImageIndex = 12
        Me.bciCentered.Name = "bciCentered"
        ToolTipTitleItem9.Text = "Center"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Center the contents of the Current Column."
        SuperToolTip8.Items.Add(ToolTipTitleItem9)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.bciCentered.SuperTip = SuperToolTip8
        '
        'bciRightJustified
        '
        Me.bciRightJustified.Caption = "Right Justify"
        Me.bciRightJustified.Id = 61
        Me.bciRightJustified.ImageIndex = 9
        Me.bciRightJustified.LargeImageIndex = 9
        Me.bciRightJustified.Name = "bciRightJustified"
        ToolTipTitleItem10.Text = "Right Justify"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Right-justify the contents of the Current Column."
        SuperToolTip9.Items.Add(ToolTipTitleItem10)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.bciRightJustified.SuperTip = SuperToolTip9
        '
        'bbiFont
        '
        Me.bbiFont.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.bbiFont.Caption = "Font..."
        Me.bbiFont.Id = 72
        Me.bbiFont.ImageIndex = 13
        Me.bbiFont.LargeImageIndex = 13
        Me.bbiFont.Name = "bbiFont"
        Me.bbiFont.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ToolTipTitleItem11.Text = "Font..."
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "View/change the font used to display the contents of the Current Column, includin" & _
            "g the size and the style." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip10.Items.Add(ToolTipTitleItem11)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.bbiFont.SuperTip = SuperToolTip10
        '
        'beiFontForeColour
        '
        Me.beiFontForeColour.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.beiFontForeColour.Caption = "Colour"
        Me.beiFontForeColour.Edit = Me.RepositoryItemColorEdit2
        Me.beiFontForeColour.Id = 64
        Me.beiFontForeColour.ImageIndex = 7
        Me.beiFontForeColour.LargeImageIndex = 7
        Me.beiFontForeColour.Name = "beiFontForeColour"
        Me.beiFontForeColour.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ToolTipTitleItem12.Text = "Colour"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Colour used to display the text in the Current Column."
        SuperToolTip11.Items.Add(ToolTipTitleItem12)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.beiFontForeColour.SuperTip = SuperToolTip11
        '
        'RepositoryItemColorEdit2
        '
        Me.RepositoryItemColorEdit2.AutoHeight = False
        Me.RepositoryItemColorEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit2.Name = "RepositoryItemColorEdit2"
        '
        'beiBackColour1
        '
        Me.beiBackColour1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.beiBackColour1.Caption = "Background Colour (Start)"
        Me.beiBackColour1.Edit = Me.RepositoryItemColorEdit5
        Me.beiBackColour1.Id = 73
        Me.beiBackColour1.ImageIndex = 4
        Me.beiBackColour1.LargeImageIndex = 4
        Me.beiBackColour1.Name = "beiBackColour1"
        Me.beiBackColour1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        ToolTipTitleItem13.Text = "Highlight Colour (Start)"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Highlight colour used to display the contents of the Current Column."
        SuperToolTip12.Items.Add(ToolTipTitleItem13)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.beiBackColour1.SuperTip = SuperToolTip12
        '
        'RepositoryItemColorEdit5
        '
        Me.RepositoryItemColorEdit5.AutoHeight = False
        Me.RepositoryItemColorEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit5.Name = "RepositoryItemColorEdit5"
        '
        'bliGradientType
        '
        Me.bliGradientType.Caption = "Gradient Type"
        Me.bliGradientType.Id = 78
        Me.bliGradientType.Name = "bliGradientType"
        Me.bliGradientType.ShowChecks = True
        Me.bliGradientType.Strings.AddRange(New Object() {"Horizontal", "Vertical", "Forward Diagonal", "Backward Diagonal"})
        ToolTipTitleItem14.Text = "Gradient Type"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "The type of gradient fill, used to highlight the contents of the Current Column."
        ToolTipTitleItem15.LeftIndent = 6
        ToolTipTitleItem15.Text = "If you wish to use a gradient fill then remember to specify an End colour for the" & _
            " Highlight."
        SuperToolTip13.Items.Add(ToolTipTitleItem14)
        SuperToolTip13.Items.Add(ToolTipItem13)
        SuperToolTip13.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip13.Items.Add(ToolTipTitleItem15)
        Me.bliGradientType.SuperTip = SuperToolTip13
        '
        'beiBackColour2
        '
        Me.beiBackColour2.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.beiBackColour2.Caption = "Background Colour (End)"
        Me.beiBackColour2.Edit = Me.RepositoryItemColorEdit6
        Me.beiBackColour2.Id = 74
        Me.beiBackColour2.ImageIndex = 5
        Me.beiBackColour2.LargeImageIndex = 5
        Me.beiBackColour2.Name = "beiBackColour2"
        Me.beiBackColour2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        ToolTipTitleItem16.Text = "Highlight Colour (End)"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "The end colour value for a gradient fill, used to highlight the contents of the C" & _
            "urrent Column."
        ToolTipTitleItem17.LeftIndent = 6
        ToolTipTitleItem17.Text = "Select this colour only when you wish to use a gradient fill for the highlight."
        SuperToolTip14.Items.Add(ToolTipTitleItem16)
        SuperToolTip14.Items.Add(ToolTipItem14)
        SuperToolTip14.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip14.Items.Add(ToolTipTitleItem17)
        Me.beiBackColour2.SuperTip = SuperToolTip14
        '
        'RepositoryItemColorEdit6
        '
        Me.RepositoryItemColorEdit6.AutoHeight = False
        Me.RepositoryItemColorEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit6.Name = "RepositoryItemColorEdit6"
        '
        'beiDecimals
        '
        Me.beiDecimals.Caption = "Decimals"
        Me.beiDecimals.Edit = Me.RepositoryItemSpinEdit1
        Me.beiDecimals.Id = 80
        Me.beiDecimals.Name = "beiDecimals"
        Me.beiDecimals.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        ToolTipTitleItem18.Text = "Decimals"
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "The number of decimal places used to display the (numeric) contents of the Current" & _
            " Column."
        SuperToolTip15.Items.Add(ToolTipTitleItem18)
        SuperToolTip15.Items.Add(ToolTipItem15)
        Me.beiDecimals.SuperTip = SuperToolTip15
        Me.beiDecimals.Tag = My.Resources.Resources.CollarFilterMethod_Original_Method
        '
        'RepositoryItemSpinEdit1
        '
        Me.RepositoryItemSpinEdit1.AutoHeight = False
        Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemSpinEdit1.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        '
        'bbiRestoreDefaults
        '
        Me.bbiRestoreDefaults.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiRestoreDefaults.Caption = "Restore Defaults"
        Me.bbiRestoreDefaults.Id = 79
        Me.bbiRestoreDefaults.ImageIndex = 0
        Me.bbiRestoreDefaults.LargeImageIndex = 0
        Me.bbiRestoreDefaults.Name = "bbiRestoreDefaults"
        Me.bbiRestoreDefaults.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ToolTipTitleItem19.Text = "Restore Defaults"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "Restore grid formatting and layout to original default state."
        ToolTipTitleItem20.LeftIndent = 6
        ToolTipTitleItem20.Text = "There is no UNDO for this operation.  You will lose any customization that you ma" & _
            "y have performed."
        SuperToolTip16.Items.Add(ToolTipTitleItem19)
        SuperToolTip16.Items.Add(ToolTipItem16)
        SuperToolTip16.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip16.Items.Add(ToolTipTitleItem20)
        Me.bbiRestoreDefaults.SuperTip = SuperToolTip16
        '
        'RepositoryItemFontEdit1
        '
        Me.RepositoryItemFontEdit1.AutoHeight = False
        Me.RepositoryItemFontEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFontEdit1.Name = "RepositoryItemFontEdit1"
        '
        'RepositoryItemColorEdit1
        '
        Me.RepositoryItemColorEdit1.AutoHeight = False
        Me.RepositoryItemColorEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit1.Name = "RepositoryItemColorEdit1"
        '
        'RepositoryItemFontEdit2
        '
        Me.RepositoryItemFontEdit2.AutoHeight = False
        Me.RepositoryItemFontEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFontEdit2.Name = "RepositoryItemFontEdit2"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'RepositoryItemColorEdit3
        '
        Me.RepositoryItemColorEdit3.AutoHeight = False
        Me.RepositoryItemColorEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit3.Name = "RepositoryItemColorEdit3"
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'RepositoryItemTextEdit5
        '
        Me.RepositoryItemTextEdit5.AutoHeight = False
        Me.RepositoryItemTextEdit5.Name = "RepositoryItemTextEdit5"
        '
        'RepositoryItemFontEdit3
        '
        Me.RepositoryItemFontEdit3.AutoHeight = False
        Me.RepositoryItemFontEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFontEdit3.Name = "RepositoryItemFontEdit3"
        '
        'RepositoryItemColorEdit4
        '
        Me.RepositoryItemColorEdit4.AutoHeight = False
        Me.RepositoryItemColorEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit4.Name = "RepositoryItemColorEdit4"
        '
        'RepositoryItemFontEdit4
        '
        Me.RepositoryItemFontEdit4.AutoHeight = False
        Me.RepositoryItemFontEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFontEdit4.Name = "RepositoryItemFontEdit4"
        '
        'dxucShotHeaderTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.xscRightPanel)
        Me.Name = "dxucShotHeaderTable"
        Me.Size = New System.Drawing.Size(709, 478)
        Me.xscRightPanel.ResumeLayout(False)
        CType(Me.pcMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcMap.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xtcCharts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcCharts.ResumeLayout(False)
        Me.xtpFullView.ResumeLayout(False)
        Me.xtpFullView.PerformLayout()
        CType(Me.cfxFull, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpStripChartView.ResumeLayout(False)
        Me.xtpStripChartView.PerformLayout()
        CType(Me.cfxStripChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcControls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcControls.ResumeLayout(False)
        Me.pcControls.PerformLayout()
        CType(Me.cbEditSelectShots.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcLeft.ResumeLayout(False)
        CType(Me.gcViews, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcViews.ResumeLayout(False)
        CType(Me.ceditStartDataTrace.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewAveragedData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewFluidKickFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewRawSignal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.progressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images16x16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images24x24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images32x32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images48x48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainBarManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFontEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFontEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFontEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFontEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
