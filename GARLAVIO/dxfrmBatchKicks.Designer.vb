Partial Class dxfrmBatchKicks
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmBatchKicks))
        Dim CustomGridLine26 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim CustomGridLine27 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim CustomGridLine28 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim SeriesAttributes21 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes()
        Dim SeriesAttributes22 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes()
        Dim SeriesAttributes23 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes()
        Dim SeriesAttributes24 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes()
        Dim CustomGridLine29 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim CustomGridLine30 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim SeriesAttributes25 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes()
        Dim SeriesAttributes26 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes()
        Dim SeriesAttributes27 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes()
        Dim SeriesAttributes28 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes()
        Dim CustomGridLine31 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim CustomGridLine32 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim GradientBackground4 As ChartFX.WinForms.Adornments.GradientBackground = New ChartFX.WinForms.Adornments.GradientBackground()
        Dim SeriesAttributes29 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes()
        Dim SeriesAttributes30 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes()
        Dim SeriesAttributes31 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes()
        Dim SeriesAttributes32 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes()
        Me.BatchKicksBarManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barStatus = New DevExpress.XtraBars.Bar()
        Me.bsiMenuPanels = New DevExpress.XtraBars.BarSubItem()
        Me.bsiMenuOptionsPanel = New DevExpress.XtraBars.BarSubItem()
        Me.bciShowOptionsPanel = New DevExpress.XtraBars.BarCheckItem()
        Me.bciHideOptionsPanel = New DevExpress.XtraBars.BarCheckItem()
        Me.bciAutoHideOptionsPanel = New DevExpress.XtraBars.BarCheckItem()
        Me.bsiMenuDataGridPanel = New DevExpress.XtraBars.BarSubItem()
        Me.bciShowDataGridPanel = New DevExpress.XtraBars.BarCheckItem()
        Me.bciHideDataGridPanel = New DevExpress.XtraBars.BarCheckItem()
        Me.bciAutoHideDataGridPanel = New DevExpress.XtraBars.BarCheckItem()
        Me.bbiMovePrevious = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiMoveNext = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiSynchronize = New DevExpress.XtraBars.BarButtonItem()
        Me.beiMarkingType = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.bbiHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiCancel = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiAccept = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BatchKicksDockManager = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.images24x24 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.panelContainer1 = New DevExpress.XtraBars.Docking.DockPanel()
        Me.dpOptions = New DevExpress.XtraBars.Docking.DockPanel()
        Me.ControlContainer1 = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.ceditAntiAliasing = New DevExpress.XtraEditors.CheckEdit()
        Me.lcReturnTime = New DevExpress.XtraEditors.LabelControl()
        Me.gcViews = New DevExpress.XtraEditors.GroupControl()
        Me.ceditStartDataTrace = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditViewAveragedData = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditViewFluidKickFilter = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditViewRawSignal = New DevExpress.XtraEditors.CheckEdit()
        Me.lcKickTime = New DevExpress.XtraEditors.LabelControl()
        Me.lcStartTime = New DevExpress.XtraEditors.LabelControl()
        Me.dpGrid = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockPanel1_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.GridControlBatch = New DevExpress.XtraGrid.GridControl()
        Me.GridViewBatch = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.images16x16 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.bciOptionsPanel = New DevExpress.XtraBars.BarCheckItem()
        Me.bciDataGridPanel = New DevExpress.XtraBars.BarCheckItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.images32x32 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.images48x48 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.cfxGraph = New ChartFX.WinForms.Chart()
        Me.cfxFull = New ChartFX.WinForms.Chart()
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.cfxStripChart = New ChartFX.WinForms.Chart()
        Me.cfxStripChartOther = New ChartFX.WinForms.Chart()
        CType(Me.BatchKicksBarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BatchKicksDockManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images24x24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelContainer1.SuspendLayout()
        Me.dpOptions.SuspendLayout()
        Me.ControlContainer1.SuspendLayout()
        CType(Me.ceditAntiAliasing.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcViews, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcViews.SuspendLayout()
        CType(Me.ceditStartDataTrace.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewAveragedData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewFluidKickFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewRawSignal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dpGrid.SuspendLayout()
        Me.DockPanel1_Container.SuspendLayout()
        CType(Me.GridControlBatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewBatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images16x16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images32x32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images48x48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.cfxGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cfxFull, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl3.SuspendLayout()
        CType(Me.cfxStripChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cfxStripChartOther, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BatchKicksBarManager
        '
        Me.BatchKicksBarManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barStatus})
        Me.BatchKicksBarManager.DockControls.Add(Me.barDockControlTop)
        Me.BatchKicksBarManager.DockControls.Add(Me.barDockControlBottom)
        Me.BatchKicksBarManager.DockControls.Add(Me.barDockControlLeft)
        Me.BatchKicksBarManager.DockControls.Add(Me.barDockControlRight)
        Me.BatchKicksBarManager.DockManager = Me.BatchKicksDockManager
        Me.BatchKicksBarManager.Form = Me
        Me.BatchKicksBarManager.Images = Me.images16x16
        Me.BatchKicksBarManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bbiAccept, Me.bbiHelp, Me.bsiMenuPanels, Me.bciOptionsPanel, Me.bciDataGridPanel, Me.bsiMenuOptionsPanel, Me.bsiMenuDataGridPanel, Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6, Me.bciShowOptionsPanel, Me.bciHideOptionsPanel, Me.bciAutoHideOptionsPanel, Me.bciShowDataGridPanel, Me.bciHideDataGridPanel, Me.bciAutoHideDataGridPanel, Me.bbiMovePrevious, Me.bbiMoveNext, Me.bbiSynchronize, Me.bbiCancel, Me.beiMarkingType})
        Me.BatchKicksBarManager.LargeImages = Me.images24x24
        Me.BatchKicksBarManager.MaxItemId = 29
        Me.BatchKicksBarManager.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemRadioGroup1})
        Me.BatchKicksBarManager.StatusBar = Me.barStatus
        '
        'barStatus
        '
        Me.barStatus.BarName = "Status bar"
        Me.barStatus.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.barStatus.DockCol = 0
        Me.barStatus.DockRow = 0
        Me.barStatus.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.barStatus.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bsiMenuPanels), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiMovePrevious), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiMoveNext), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiSynchronize), New DevExpress.XtraBars.LinkPersistInfo(Me.beiMarkingType, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiHelp), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiCancel), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiAccept)})
        Me.barStatus.OptionsBar.AllowQuickCustomization = False
        Me.barStatus.OptionsBar.DrawDragBorder = False
        Me.barStatus.OptionsBar.UseWholeRow = True
        Me.barStatus.Text = "Status bar"
        '
        'bsiMenuPanels
        '
        Me.bsiMenuPanels.Caption = "Panels"
        Me.bsiMenuPanels.Id = 7
        Me.bsiMenuPanels.ImageIndex = 14
        Me.bsiMenuPanels.LargeImageIndex = 14
        Me.bsiMenuPanels.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bsiMenuOptionsPanel), New DevExpress.XtraBars.LinkPersistInfo(Me.bsiMenuDataGridPanel)})
        Me.bsiMenuPanels.Name = "bsiMenuPanels"
        Me.bsiMenuPanels.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bsiMenuOptionsPanel
        '
        Me.bsiMenuOptionsPanel.Caption = "Options Panel"
        Me.bsiMenuOptionsPanel.Id = 10
        Me.bsiMenuOptionsPanel.ImageIndex = 16
        Me.bsiMenuOptionsPanel.LargeImageIndex = 16
        Me.bsiMenuOptionsPanel.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bciShowOptionsPanel), New DevExpress.XtraBars.LinkPersistInfo(Me.bciHideOptionsPanel), New DevExpress.XtraBars.LinkPersistInfo(Me.bciAutoHideOptionsPanel)})
        Me.bsiMenuOptionsPanel.Name = "bsiMenuOptionsPanel"
        Me.bsiMenuOptionsPanel.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bciShowOptionsPanel
        '
        Me.bciShowOptionsPanel.Caption = "Visible"
        Me.bciShowOptionsPanel.Checked = True
        Me.bciShowOptionsPanel.Id = 18
        Me.bciShowOptionsPanel.Name = "bciShowOptionsPanel"
        '
        'bciHideOptionsPanel
        '
        Me.bciHideOptionsPanel.Caption = "Hidden"
        Me.bciHideOptionsPanel.Id = 19
        Me.bciHideOptionsPanel.Name = "bciHideOptionsPanel"
        '
        'bciAutoHideOptionsPanel
        '
        Me.bciAutoHideOptionsPanel.Caption = "Auto-Hide"
        Me.bciAutoHideOptionsPanel.Id = 20
        Me.bciAutoHideOptionsPanel.Name = "bciAutoHideOptionsPanel"
        '
        'bsiMenuDataGridPanel
        '
        Me.bsiMenuDataGridPanel.Caption = "Data Grid Panel"
        Me.bsiMenuDataGridPanel.Id = 11
        Me.bsiMenuDataGridPanel.ImageIndex = 15
        Me.bsiMenuDataGridPanel.LargeImageIndex = 15
        Me.bsiMenuDataGridPanel.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bciShowDataGridPanel), New DevExpress.XtraBars.LinkPersistInfo(Me.bciHideDataGridPanel), New DevExpress.XtraBars.LinkPersistInfo(Me.bciAutoHideDataGridPanel)})
        Me.bsiMenuDataGridPanel.Name = "bsiMenuDataGridPanel"
        Me.bsiMenuDataGridPanel.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bciShowDataGridPanel
        '
        Me.bciShowDataGridPanel.Caption = "Visible"
        Me.bciShowDataGridPanel.Checked = True
        Me.bciShowDataGridPanel.Id = 21
        Me.bciShowDataGridPanel.Name = "bciShowDataGridPanel"
        '
        'bciHideDataGridPanel
        '
        Me.bciHideDataGridPanel.Caption = "Hidden"
        Me.bciHideDataGridPanel.Id = 22
        Me.bciHideDataGridPanel.Name = "bciHideDataGridPanel"
        '
        'bciAutoHideDataGridPanel
        '
        Me.bciAutoHideDataGridPanel.Caption = "Auto-Hide"
        Me.bciAutoHideDataGridPanel.Id = 23
        Me.bciAutoHideDataGridPanel.Name = "bciAutoHideDataGridPanel"
        '
        'bbiMovePrevious
        '
        Me.bbiMovePrevious.Caption = "Previous"
        Me.bbiMovePrevious.Id = 24
        Me.bbiMovePrevious.ImageIndex = 18
        Me.bbiMovePrevious.LargeImageIndex = 18
        Me.bbiMovePrevious.Name = "bbiMovePrevious"
        Me.bbiMovePrevious.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bbiMoveNext
        '
        Me.bbiMoveNext.Caption = "Next"
        Me.bbiMoveNext.Id = 25
        Me.bbiMoveNext.ImageIndex = 17
        Me.bbiMoveNext.LargeImageIndex = 17
        Me.bbiMoveNext.Name = "bbiMoveNext"
        Me.bbiMoveNext.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bbiSynchronize
        '
        Me.bbiSynchronize.Caption = "Synchronize"
        Me.bbiSynchronize.Id = 26
        Me.bbiSynchronize.ImageIndex = 19
        Me.bbiSynchronize.LargeImageIndex = 19
        Me.bbiSynchronize.Name = "bbiSynchronize"
        Me.bbiSynchronize.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'beiMarkingType
        '
        Me.beiMarkingType.Caption = "Mode:"
        Me.beiMarkingType.Edit = Me.RepositoryItemRadioGroup1
        Me.beiMarkingType.EditValue = "Kicks"
        Me.beiMarkingType.Id = 28
        Me.beiMarkingType.Name = "beiMarkingType"
        Me.beiMarkingType.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.beiMarkingType.Width = 200
        '
        'RepositoryItemRadioGroup1
        '
        Me.RepositoryItemRadioGroup1.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Kicks", "Fluid Kicks only"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Starts and Kicks", "Starts and Kicks")})
        Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        'bbiHelp
        '
        Me.bbiHelp.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiHelp.Caption = "Help"
        Me.bbiHelp.Id = 6
        Me.bbiHelp.ImageIndex = 13
        Me.bbiHelp.LargeImageIndex = 13
        Me.bbiHelp.Name = "bbiHelp"
        Me.bbiHelp.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bbiCancel
        '
        Me.bbiCancel.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiCancel.Caption = "Cancel"
        Me.bbiCancel.Id = 27
        Me.bbiCancel.ImageIndex = 6
        Me.bbiCancel.LargeImageIndex = 6
        Me.bbiCancel.Name = "bbiCancel"
        Me.bbiCancel.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bbiAccept
        '
        Me.bbiAccept.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiAccept.Caption = "Accept"
        Me.bbiAccept.Id = 0
        Me.bbiAccept.ImageIndex = 7
        Me.bbiAccept.LargeImageIndex = 7
        Me.bbiAccept.Name = "bbiAccept"
        Me.bbiAccept.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(792, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 537)
        Me.barDockControlBottom.Size = New System.Drawing.Size(792, 27)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 537)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(792, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 537)
        '
        'BatchKicksDockManager
        '
        Me.BatchKicksDockManager.Form = Me
        Me.BatchKicksDockManager.Images = Me.images24x24
        Me.BatchKicksDockManager.MenuManager = Me.BatchKicksBarManager
        Me.BatchKicksDockManager.RootPanels.AddRange(New DevExpress.XtraBars.Docking.DockPanel() {Me.panelContainer1})
        Me.BatchKicksDockManager.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "System.Windows.Forms.StatusBar", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl"})
        '
        'images24x24
        '
        Me.images24x24.ImageSize = New System.Drawing.Size(24, 24)
        Me.images24x24.ImageStream = CType(resources.GetObject("images24x24.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'panelContainer1
        '
        Me.panelContainer1.Controls.Add(Me.dpOptions)
        Me.panelContainer1.Controls.Add(Me.dpGrid)
        Me.panelContainer1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Left
        Me.panelContainer1.ID = New System.Guid("947385b4-9f37-4131-9e79-2fc67fa5e98b")
        Me.panelContainer1.Location = New System.Drawing.Point(0, 0)
        Me.panelContainer1.Name = "panelContainer1"
        Me.panelContainer1.OriginalSize = New System.Drawing.Size(200, 200)
        Me.panelContainer1.Size = New System.Drawing.Size(200, 537)
        Me.panelContainer1.Text = "panelContainer1"
        '
        'dpOptions
        '
        Me.dpOptions.Controls.Add(Me.ControlContainer1)
        Me.dpOptions.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.dpOptions.FloatVertical = True
        Me.dpOptions.ID = New System.Guid("5123adae-0e41-4ef8-9b50-f3ac5ed42136")
        Me.dpOptions.ImageIndex = 16
        Me.dpOptions.Location = New System.Drawing.Point(0, 0)
        Me.dpOptions.Name = "dpOptions"
        Me.dpOptions.Options.AllowDockBottom = False
        Me.dpOptions.Options.AllowDockLeft = False
        Me.dpOptions.Options.AllowDockRight = False
        Me.dpOptions.Options.AllowDockTop = False
        Me.dpOptions.Options.AllowFloating = False
        Me.dpOptions.Options.FloatOnDblClick = False
        Me.dpOptions.Options.ShowMaximizeButton = False
        Me.dpOptions.OriginalSize = New System.Drawing.Size(215, 224)
        Me.dpOptions.Size = New System.Drawing.Size(200, 224)
        Me.dpOptions.Text = "Options"
        '
        'ControlContainer1
        '
        Me.ControlContainer1.Controls.Add(Me.ceditAntiAliasing)
        Me.ControlContainer1.Controls.Add(Me.lcReturnTime)
        Me.ControlContainer1.Controls.Add(Me.gcViews)
        Me.ControlContainer1.Controls.Add(Me.lcKickTime)
        Me.ControlContainer1.Controls.Add(Me.lcStartTime)
        Me.ControlContainer1.Location = New System.Drawing.Point(4, 23)
        Me.ControlContainer1.Name = "ControlContainer1"
        Me.ControlContainer1.Size = New System.Drawing.Size(192, 197)
        Me.ControlContainer1.TabIndex = 0
        '
        'ceditAntiAliasing
        '
        Me.ceditAntiAliasing.Location = New System.Drawing.Point(7, 121)
        Me.ceditAntiAliasing.Name = "ceditAntiAliasing"
        Me.ceditAntiAliasing.Properties.Caption = "Chart Smoothing (Anti-Aliasing)"
        Me.ceditAntiAliasing.Size = New System.Drawing.Size(194, 19)
        Me.ceditAntiAliasing.TabIndex = 6
        '
        'lcReturnTime
        '
        Me.lcReturnTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lcReturnTime.AutoEllipsis = True
        Me.lcReturnTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcReturnTime.Location = New System.Drawing.Point(28, 181)
        Me.lcReturnTime.Name = "lcReturnTime"
        Me.lcReturnTime.Size = New System.Drawing.Size(62, 13)
        Me.lcReturnTime.TabIndex = 5
        Me.lcReturnTime.Text = "lcReturnTime"
        '
        'gcViews
        '
        Me.gcViews.Controls.Add(Me.ceditStartDataTrace)
        Me.gcViews.Controls.Add(Me.ceditViewAveragedData)
        Me.gcViews.Controls.Add(Me.ceditViewFluidKickFilter)
        Me.gcViews.Controls.Add(Me.ceditViewRawSignal)
        Me.gcViews.Location = New System.Drawing.Point(9, 3)
        Me.gcViews.Name = "gcViews"
        Me.gcViews.Size = New System.Drawing.Size(140, 112)
        Me.gcViews.TabIndex = 0
        Me.gcViews.Text = "Chart Views"
        '
        'ceditStartDataTrace
        '
        Me.ceditStartDataTrace.Location = New System.Drawing.Point(17, 87)
        Me.ceditStartDataTrace.Name = "ceditStartDataTrace"
        Me.ceditStartDataTrace.Properties.Caption = "Start-of-Data Trace"
        Me.ceditStartDataTrace.Size = New System.Drawing.Size(118, 19)
        Me.ceditStartDataTrace.TabIndex = 3
        '
        'ceditViewAveragedData
        '
        Me.ceditViewAveragedData.Location = New System.Drawing.Point(17, 66)
        Me.ceditViewAveragedData.Name = "ceditViewAveragedData"
        Me.ceditViewAveragedData.Properties.Caption = "Auto-Gained Data"
        Me.ceditViewAveragedData.Size = New System.Drawing.Size(118, 19)
        Me.ceditViewAveragedData.TabIndex = 2
        '
        'ceditViewFluidKickFilter
        '
        Me.ceditViewFluidKickFilter.EditValue = True
        Me.ceditViewFluidKickFilter.Location = New System.Drawing.Point(17, 45)
        Me.ceditViewFluidKickFilter.Name = "ceditViewFluidKickFilter"
        Me.ceditViewFluidKickFilter.Properties.Caption = "Fluid-Kick Trace"
        Me.ceditViewFluidKickFilter.Size = New System.Drawing.Size(118, 19)
        Me.ceditViewFluidKickFilter.TabIndex = 1
        '
        'ceditViewRawSignal
        '
        Me.ceditViewRawSignal.EditValue = True
        Me.ceditViewRawSignal.Location = New System.Drawing.Point(17, 24)
        Me.ceditViewRawSignal.Name = "ceditViewRawSignal"
        Me.ceditViewRawSignal.Properties.Caption = "Raw Signal"
        Me.ceditViewRawSignal.Size = New System.Drawing.Size(118, 19)
        Me.ceditViewRawSignal.TabIndex = 0
        '
        'lcKickTime
        '
        Me.lcKickTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lcKickTime.AutoEllipsis = True
        Me.lcKickTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcKickTime.Location = New System.Drawing.Point(28, 162)
        Me.lcKickTime.Name = "lcKickTime"
        Me.lcKickTime.Size = New System.Drawing.Size(47, 13)
        Me.lcKickTime.TabIndex = 4
        Me.lcKickTime.Text = "lcKickTime"
        '
        'lcStartTime
        '
        Me.lcStartTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lcStartTime.AutoEllipsis = True
        Me.lcStartTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcStartTime.Location = New System.Drawing.Point(28, 143)
        Me.lcStartTime.Name = "lcStartTime"
        Me.lcStartTime.Size = New System.Drawing.Size(53, 13)
        Me.lcStartTime.TabIndex = 3
        Me.lcStartTime.Text = "lcStartTime"
        '
        'dpGrid
        '
        Me.dpGrid.Controls.Add(Me.DockPanel1_Container)
        Me.dpGrid.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.dpGrid.ID = New System.Guid("9ffbca78-2a3e-43e9-9769-3a9ccf6c114b")
        Me.dpGrid.ImageIndex = 15
        Me.dpGrid.Location = New System.Drawing.Point(0, 224)
        Me.dpGrid.Name = "dpGrid"
        Me.dpGrid.Options.AllowDockBottom = False
        Me.dpGrid.Options.AllowDockLeft = False
        Me.dpGrid.Options.AllowDockRight = False
        Me.dpGrid.Options.AllowDockTop = False
        Me.dpGrid.Options.AllowFloating = False
        Me.dpGrid.Options.FloatOnDblClick = False
        Me.dpGrid.Options.ShowMaximizeButton = False
        Me.dpGrid.OriginalSize = New System.Drawing.Size(215, 314)
        Me.dpGrid.Size = New System.Drawing.Size(200, 313)
        Me.dpGrid.Text = "Data Grid"
        '
        'DockPanel1_Container
        '
        Me.DockPanel1_Container.Controls.Add(Me.GridControlBatch)
        Me.DockPanel1_Container.Location = New System.Drawing.Point(4, 23)
        Me.DockPanel1_Container.Name = "DockPanel1_Container"
        Me.DockPanel1_Container.Size = New System.Drawing.Size(192, 286)
        Me.DockPanel1_Container.TabIndex = 0
        '
        'GridControlBatch
        '
        Me.GridControlBatch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlBatch.Location = New System.Drawing.Point(0, 0)
        Me.GridControlBatch.LookAndFeel.SkinName = "Stardust"
        Me.GridControlBatch.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlBatch.MainView = Me.GridViewBatch
        Me.GridControlBatch.Name = "GridControlBatch"
        Me.GridControlBatch.Size = New System.Drawing.Size(192, 286)
        Me.GridControlBatch.TabIndex = 4
        Me.GridControlBatch.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewBatch})
        '
        'GridViewBatch
        '
        Me.GridViewBatch.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridViewBatch.AppearancePrint.EvenRow.Options.UseTextOptions = True
        Me.GridViewBatch.AppearancePrint.EvenRow.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisWord
        Me.GridViewBatch.AppearancePrint.GroupRow.BackColor = System.Drawing.Color.SeaShell
        Me.GridViewBatch.AppearancePrint.GroupRow.Options.UseBackColor = True
        Me.GridViewBatch.AppearancePrint.GroupRow.Options.UseTextOptions = True
        Me.GridViewBatch.AppearancePrint.GroupRow.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisWord
        Me.GridViewBatch.AppearancePrint.HeaderPanel.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GridViewBatch.AppearancePrint.HeaderPanel.Options.UseBackColor = True
        Me.GridViewBatch.AppearancePrint.HeaderPanel.Options.UseTextOptions = True
        Me.GridViewBatch.AppearancePrint.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridViewBatch.AppearancePrint.HeaderPanel.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisPath
        Me.GridViewBatch.AppearancePrint.HeaderPanel.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.GridViewBatch.AppearancePrint.OddRow.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.GridViewBatch.AppearancePrint.OddRow.Options.UseBackColor = True
        Me.GridViewBatch.AppearancePrint.OddRow.Options.UseTextOptions = True
        Me.GridViewBatch.AppearancePrint.OddRow.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisWord
        Me.GridViewBatch.AppearancePrint.Row.Options.UseTextOptions = True
        Me.GridViewBatch.AppearancePrint.Row.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisWord
        Me.GridViewBatch.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GridViewBatch.GridControl = Me.GridControlBatch
        Me.GridViewBatch.Name = "GridViewBatch"
        Me.GridViewBatch.OptionsBehavior.Editable = False
        Me.GridViewBatch.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewBatch.OptionsCustomization.AllowFilter = False
        Me.GridViewBatch.OptionsCustomization.AllowGroup = False
        Me.GridViewBatch.OptionsCustomization.AllowSort = False
        Me.GridViewBatch.OptionsLayout.Columns.StoreAllOptions = True
        Me.GridViewBatch.OptionsLayout.Columns.StoreAppearance = True
        Me.GridViewBatch.OptionsMenu.EnableColumnMenu = False
        Me.GridViewBatch.OptionsMenu.EnableFooterMenu = False
        Me.GridViewBatch.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridViewBatch.OptionsPrint.EnableAppearanceOddRow = True
        Me.GridViewBatch.OptionsPrint.ExpandAllDetails = True
        Me.GridViewBatch.OptionsPrint.PrintDetails = True
        Me.GridViewBatch.OptionsPrint.PrintFooter = False
        Me.GridViewBatch.OptionsPrint.PrintGroupFooter = False
        Me.GridViewBatch.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewBatch.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewBatch.OptionsView.ShowGroupPanel = False
        Me.GridViewBatch.OptionsView.ShowHorizontalLines = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewBatch.OptionsView.ShowIndicator = False
        Me.GridViewBatch.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[False]
        '
        'images16x16
        '
        Me.images16x16.ImageStream = CType(resources.GetObject("images16x16.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'bciOptionsPanel
        '
        Me.bciOptionsPanel.Caption = "Options"
        Me.bciOptionsPanel.Checked = True
        Me.bciOptionsPanel.Id = 8
        Me.bciOptionsPanel.Name = "bciOptionsPanel"
        '
        'bciDataGridPanel
        '
        Me.bciDataGridPanel.Caption = "Data Grid"
        Me.bciDataGridPanel.Checked = True
        Me.bciDataGridPanel.Id = 9
        Me.bciDataGridPanel.Name = "bciDataGridPanel"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Visible"
        Me.BarButtonItem1.Id = 12
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Hidden"
        Me.BarButtonItem2.Id = 13
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Auto-Hide"
        Me.BarButtonItem3.Id = 14
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Visible"
        Me.BarButtonItem4.Id = 15
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Hidden"
        Me.BarButtonItem5.Id = 16
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "Auto-Hide"
        Me.BarButtonItem6.Id = 17
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'images32x32
        '
        Me.images32x32.ImageSize = New System.Drawing.Size(32, 32)
        Me.images32x32.ImageStream = CType(resources.GetObject("images32x32.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'images48x48
        '
        Me.images48x48.ImageSize = New System.Drawing.Size(48, 48)
        Me.images48x48.ImageStream = CType(resources.GetObject("images48x48.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'ToolTipController1
        '
        Me.ToolTipController1.AutoPopDelay = 10000
        Me.ToolTipController1.InitialDelay = 200
        Me.ToolTipController1.Rounded = True
        Me.ToolTipController1.ShowBeak = True
        Me.ToolTipController1.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.ContentImage = CType(resources.GetObject("SplitContainerControl2.ContentImage"), System.Drawing.Image)
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.None
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.Location = New System.Drawing.Point(200, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.SplitContainerControl1)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.SplitContainerControl3)
        Me.SplitContainerControl2.Size = New System.Drawing.Size(592, 537)
        Me.SplitContainerControl2.SplitterPosition = 158
        Me.SplitContainerControl2.TabIndex = 4
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.None
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cfxGraph)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.cfxFull)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(592, 158)
        Me.SplitContainerControl1.SplitterPosition = 284
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'cfxGraph
        '
        Me.cfxGraph.AllSeries.Gallery = ChartFX.WinForms.Gallery.Scatter
        CustomGridLine26.Color = System.Drawing.Color.Lime
        CustomGridLine26.Value = 5.0R
        CustomGridLine26.Width = 3
        Me.cfxGraph.AxisX.CustomGridLines.AddRange(New ChartFX.WinForms.CustomGridLine() {CustomGridLine26})
        Me.cfxGraph.AxisX.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxGraph.AxisX.LabelAngle = CType(45, Short)
        Me.cfxGraph.AxisX.LabelsFormat.Decimals = 1
        Me.cfxGraph.AxisX.Title.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxGraph.AxisX.Title.LineAlignment = System.Drawing.StringAlignment.Far
        Me.cfxGraph.AxisX.Title.Separation = 10
        Me.cfxGraph.AxisX.Title.Text = My.Resources.Resources.CollarFilterMethod_Original_Method
        Me.cfxGraph.AxisY.LabelAngle = CType(45, Short)
        Me.cfxGraph.AxisY.Title.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxGraph.AxisY.Title.LineAlignment = System.Drawing.StringAlignment.Near
        Me.cfxGraph.AxisY.Title.Separation = 10
        Me.cfxGraph.AxisY.Title.Text = My.Resources.Resources.CollarFilterMethod_Original_Method
        Me.cfxGraph.AxisY.Visible = False
        Me.cfxGraph.AxisY2.LabelAngle = CType(45, Short)
        Me.cfxGraph.AxisY2.Title.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxGraph.AxisY2.Title.Separation = 10
        Me.cfxGraph.AxisY2.Title.Text = My.Resources.Resources.CollarFilterMethod_Original_Method
        Me.cfxGraph.ContextMenus = False
        Me.cfxGraph.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cfxGraph.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxGraph.LegendBox.Dock = ChartFX.WinForms.DockArea.Bottom
        Me.cfxGraph.LegendBox.Visible = False
        Me.cfxGraph.Location = New System.Drawing.Point(0, 0)
        Me.cfxGraph.Name = "cfxGraph"
        Me.cfxGraph.PlotAreaMargin.Left = 15
        Me.cfxGraph.PlotAreaMargin.Right = 10
        Me.cfxGraph.PlotAreaMargin.Top = 10
        Me.cfxGraph.RandomData.Points = 1
        Me.cfxGraph.RandomData.Series = 1
        Me.cfxGraph.RandomData.Style = ChartFX.WinForms.RandomDataStyles.Smooth
        Me.cfxGraph.Size = New System.Drawing.Size(284, 158)
        Me.cfxGraph.TabIndex = 22
        Me.cfxGraph.ToolBar.Border = ChartFX.WinForms.DockBorder.Sunken
        Me.cfxGraph.View3D.AngleX = 0
        Me.cfxGraph.View3D.AngleY = 0
        Me.cfxGraph.View3D.Enabled = True
        Me.cfxGraph.View3D.Rotated = True
        Me.cfxGraph.View3D.Shadow = ChartFX.WinForms.Shadow.No
        '
        'cfxFull
        '
        Me.cfxFull.AllSeries.MarkerShape = ChartFX.WinForms.MarkerShape.None
        CustomGridLine27.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine27.Color = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(180, Byte), Integer))
        CustomGridLine27.LineAlignment = System.Drawing.StringAlignment.Far
        CustomGridLine27.Text = "Data Start"
        CustomGridLine27.Value = 1.0R
        CustomGridLine28.Color = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(0, Byte), Integer))
        CustomGridLine28.Text = "Fluid Kick"
        CustomGridLine28.Value = 6.0R
        Me.cfxFull.AxisX.CustomGridLines.AddRange(New ChartFX.WinForms.CustomGridLine() {CustomGridLine27, CustomGridLine28})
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
        Me.cfxFull.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cfxFull.Highlight.Dimmed = False
        Me.cfxFull.Highlight.Enabled = False
        Me.cfxFull.Highlight.IgnorePointAttributes = True
        Me.cfxFull.Highlight.Speed = ChartFX.WinForms.HighlightSpeed.Fast
        Me.cfxFull.LegendBox.Visible = False
        Me.cfxFull.Location = New System.Drawing.Point(0, 0)
        Me.cfxFull.Name = "cfxFull"
        Me.cfxFull.RandomData.Points = 1
        Me.cfxFull.RandomData.Series = 4
        Me.cfxFull.RandomData.Style = ChartFX.WinForms.RandomDataStyles.Smooth
        SeriesAttributes21.Line.Width = CType(0, Short)
        SeriesAttributes22.Line.Width = CType(0, Short)
        SeriesAttributes23.Line.Width = CType(0, Short)
        SeriesAttributes24.Line.Width = CType(0, Short)
        Me.cfxFull.Series.AddRange(New ChartFX.WinForms.SeriesAttributes() {SeriesAttributes21, SeriesAttributes22, SeriesAttributes23, SeriesAttributes24})
        Me.cfxFull.Size = New System.Drawing.Size(303, 158)
        Me.cfxFull.TabIndex = 1
        Me.cfxFull.Tag = "-1"
        '
        'SplitContainerControl3
        '
        Me.SplitContainerControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl3.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.None
        Me.SplitContainerControl3.Horizontal = False
        Me.SplitContainerControl3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl3.Name = "SplitContainerControl3"
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.cfxStripChart)
        Me.SplitContainerControl3.Panel1.Text = "Panel1"
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.cfxStripChartOther)
        Me.SplitContainerControl3.Panel2.Text = "Panel2"
        Me.SplitContainerControl3.Size = New System.Drawing.Size(592, 374)
        Me.SplitContainerControl3.SplitterPosition = 178
        Me.SplitContainerControl3.TabIndex = 1
        Me.SplitContainerControl3.Text = "SplitContainerControl3"
        '
        'cfxStripChart
        '
        Me.cfxStripChart.AllSeries.MarkerShape = ChartFX.WinForms.MarkerShape.None
        Me.cfxStripChart.AxisX.AutoScroll = True
        CustomGridLine29.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine29.Color = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(180, Byte), Integer))
        CustomGridLine29.LineAlignment = System.Drawing.StringAlignment.Far
        CustomGridLine29.Text = "Data Start"
        CustomGridLine29.Value = 1.0R
        CustomGridLine30.Color = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(0, Byte), Integer))
        CustomGridLine30.Text = "Fluid Kick"
        CustomGridLine30.Value = 6.0R
        Me.cfxStripChart.AxisX.CustomGridLines.AddRange(New ChartFX.WinForms.CustomGridLine() {CustomGridLine29, CustomGridLine30})
        Me.cfxStripChart.AxisX.LabelAngle = CType(45, Short)
        Me.cfxStripChart.AxisX.LabelsFormat.Decimals = 1
        Me.cfxStripChart.AxisX.LabelsFormat.Format = ChartFX.WinForms.AxisFormat.Number
        Me.cfxStripChart.AxisX.Max = 30.0R
        Me.cfxStripChart.AxisX.Min = 0.0R
        Me.cfxStripChart.AxisX.MinorStep = 0.5R
        Me.cfxStripChart.AxisX.Title.Text = "SECONDS"
        Me.cfxStripChart.AxisY.Title.Text = My.Resources.Resources.CollarFilterMethod_Original_Method
        Me.cfxStripChart.AxisY.Visible = False
        Me.cfxStripChart.AxisY2.Visible = False
        Me.cfxStripChart.ContextMenus = False
        Me.cfxStripChart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cfxStripChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cfxStripChart.Highlight.Dimmed = False
        Me.cfxStripChart.Highlight.Enabled = False
        Me.cfxStripChart.Highlight.IgnorePointAttributes = True
        Me.cfxStripChart.Highlight.Speed = ChartFX.WinForms.HighlightSpeed.Fast
        Me.cfxStripChart.LegendBox.Dock = ChartFX.WinForms.DockArea.Left
        Me.cfxStripChart.LegendBox.Visible = False
        Me.cfxStripChart.Location = New System.Drawing.Point(0, 0)
        Me.cfxStripChart.MainPane.Title.Text = My.Resources.Resources.CollarFilterMethod_Original_Method
        Me.cfxStripChart.Name = "cfxStripChart"
        Me.cfxStripChart.RandomData.Points = 1
        Me.cfxStripChart.RandomData.Series = 4
        Me.cfxStripChart.RandomData.Style = ChartFX.WinForms.RandomDataStyles.Smooth
        SeriesAttributes25.Line.Width = CType(0, Short)
        SeriesAttributes26.Line.Width = CType(0, Short)
        SeriesAttributes27.Line.Width = CType(0, Short)
        SeriesAttributes28.Line.Width = CType(0, Short)
        Me.cfxStripChart.Series.AddRange(New ChartFX.WinForms.SeriesAttributes() {SeriesAttributes25, SeriesAttributes26, SeriesAttributes27, SeriesAttributes28})
        Me.cfxStripChart.Size = New System.Drawing.Size(592, 178)
        Me.cfxStripChart.TabIndex = 1
        Me.cfxStripChart.Tag = "-1"
        '
        'cfxStripChartOther
        '
        Me.cfxStripChartOther.AllSeries.MarkerShape = ChartFX.WinForms.MarkerShape.None
        Me.cfxStripChartOther.AxisX.AutoScroll = True
        CustomGridLine31.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine31.Color = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(180, Byte), Integer))
        CustomGridLine31.LineAlignment = System.Drawing.StringAlignment.Far
        CustomGridLine31.Text = "Data Start"
        CustomGridLine31.Value = 1.0R
        CustomGridLine32.Color = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(0, Byte), Integer))
        CustomGridLine32.Text = "Fluid Kick"
        CustomGridLine32.Value = 6.0R
        Me.cfxStripChartOther.AxisX.CustomGridLines.AddRange(New ChartFX.WinForms.CustomGridLine() {CustomGridLine31, CustomGridLine32})
        Me.cfxStripChartOther.AxisX.LabelAngle = CType(45, Short)
        Me.cfxStripChartOther.AxisX.LabelsFormat.Decimals = 1
        Me.cfxStripChartOther.AxisX.LabelsFormat.Format = ChartFX.WinForms.AxisFormat.Number
        Me.cfxStripChartOther.AxisX.Max = 30.0R
        Me.cfxStripChartOther.AxisX.Min = 0.0R
        Me.cfxStripChartOther.AxisX.MinorStep = 0.5R
        Me.cfxStripChartOther.AxisX.Title.Text = "SECONDS"
        Me.cfxStripChartOther.AxisY.Title.Text = My.Resources.Resources.CollarFilterMethod_Original_Method
        Me.cfxStripChartOther.AxisY.Visible = False
        Me.cfxStripChartOther.AxisY2.Visible = False
        GradientBackground4.ColorFrom = System.Drawing.Color.WhiteSmoke
        GradientBackground4.ColorTo = System.Drawing.Color.Cornsilk
        Me.cfxStripChartOther.Background = GradientBackground4
        Me.cfxStripChartOther.ContextMenus = False
        Me.cfxStripChartOther.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cfxStripChartOther.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cfxStripChartOther.Highlight.Dimmed = False
        Me.cfxStripChartOther.Highlight.Enabled = False
        Me.cfxStripChartOther.Highlight.IgnorePointAttributes = True
        Me.cfxStripChartOther.Highlight.Speed = ChartFX.WinForms.HighlightSpeed.Fast
        Me.cfxStripChartOther.LegendBox.Dock = ChartFX.WinForms.DockArea.Left
        Me.cfxStripChartOther.LegendBox.Visible = False
        Me.cfxStripChartOther.Location = New System.Drawing.Point(0, 0)
        Me.cfxStripChartOther.MainPane.Title.Text = My.Resources.Resources.CollarFilterMethod_Original_Method
        Me.cfxStripChartOther.Name = "cfxStripChartOther"
        Me.cfxStripChartOther.RandomData.Points = 1
        Me.cfxStripChartOther.RandomData.Series = 4
        Me.cfxStripChartOther.RandomData.Style = ChartFX.WinForms.RandomDataStyles.Smooth
        SeriesAttributes29.Line.Width = CType(0, Short)
        SeriesAttributes30.Line.Width = CType(0, Short)
        SeriesAttributes31.Line.Width = CType(0, Short)
        SeriesAttributes32.Line.Width = CType(0, Short)
        Me.cfxStripChartOther.Series.AddRange(New ChartFX.WinForms.SeriesAttributes() {SeriesAttributes29, SeriesAttributes30, SeriesAttributes31, SeriesAttributes32})
        Me.cfxStripChartOther.Size = New System.Drawing.Size(592, 191)
        Me.cfxStripChartOther.TabIndex = 1
        Me.cfxStripChartOther.Tag = "-1"
        '
        'dxfrmBatchKicks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 564)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl2)
        Me.Controls.Add(Me.panelContainer1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 580)
        Me.Name = "dxfrmBatchKicks"
        Me.Text = "Mark Fluid Kicks (batch mode)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BatchKicksBarManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BatchKicksDockManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images24x24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelContainer1.ResumeLayout(False)
        Me.dpOptions.ResumeLayout(False)
        Me.ControlContainer1.ResumeLayout(False)
        Me.ControlContainer1.PerformLayout()
        CType(Me.ceditAntiAliasing.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcViews, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcViews.ResumeLayout(False)
        CType(Me.ceditStartDataTrace.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewAveragedData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewFluidKickFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewRawSignal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.dpGrid.ResumeLayout(False)
        Me.DockPanel1_Container.ResumeLayout(False)
        CType(Me.GridControlBatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewBatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images16x16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images32x32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images48x48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.cfxGraph, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cfxFull, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl3.ResumeLayout(False)
        CType(Me.cfxStripChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cfxStripChartOther, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
