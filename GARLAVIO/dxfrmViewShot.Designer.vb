Partial Class dxfrmViewShot
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmViewShot))
        Dim StartOfData As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim FluidKick As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim EventLine As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim AxisSection1 As ChartFX.WinForms.AxisSection = New ChartFX.WinForms.AxisSection
        Dim StartOfData_1 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim FluidKick_1 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim EventLine_1 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim StartMark As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim KickMark As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim ReturnMark As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim ZeroMark As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim OneMark As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim TwoMark As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim ThreeMark As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim FourMark As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim FiveMark As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim SixMark As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim SevenMark As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim AxisSection2 As ChartFX.WinForms.AxisSection = New ChartFX.WinForms.AxisSection
        Me.ViewShotBarManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barStatus = New DevExpress.XtraBars.Bar
        Me.bbiDetectStart = New DevExpress.XtraBars.BarButtonItem
        Me.bbiDetectKick = New DevExpress.XtraBars.BarButtonItem
        Me.bbiAcousticVelocityCount = New DevExpress.XtraBars.BarButtonItem
        Me.bbiRemoveEvent = New DevExpress.XtraBars.BarButtonItem
        Me.bbiPrint = New DevExpress.XtraBars.BarButtonItem
        Me.bbiHelp = New DevExpress.XtraBars.BarButtonItem
        Me.bbiCancel = New DevExpress.XtraBars.BarButtonItem
        Me.bbiAccept = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.DockManager1 = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.hideContainerBottom = New DevExpress.XtraBars.Docking.AutoHideContainer
        Me.dpDataTreatments = New DevExpress.XtraBars.Docking.DockPanel
        Me.DockPanel1_Container = New DevExpress.XtraBars.Docking.ControlContainer
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.sbtnCompareFluidKickDataTreatments = New DevExpress.XtraEditors.SimpleButton
        Me.lcLocal_PeaksOnly = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
        Me.lcGlobal_PeaksOnly = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
        Me.lcLocal_CollarFiltered = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.lcGlobal_CollarFiltered = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.lcLocal_StartOfData = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.lcGlobal_StartOfData = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.lcLocal_AutoAveraged = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.lcGlobal_AutoAveraged = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.lcLocal_FluidKick = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.lcGlobal_FluidKick = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.lcLocal_RawSignal = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.lcGlobal_RawSignal = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.sbtnDataTreatments = New DevExpress.XtraEditors.SimpleButton
        Me.images16x16 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.images24x24 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.images32x32 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.images48x48 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.lcADDCount = New DevExpress.XtraEditors.LabelControl
        Me.lcEventBasedCount = New DevExpress.XtraEditors.LabelControl
        Me.lcPeakBasedCount = New DevExpress.XtraEditors.LabelControl
        Me.gcViews = New DevExpress.XtraEditors.GroupControl
        Me.ceditStartDataTrace = New DevExpress.XtraEditors.CheckEdit
        Me.ceditPeaksOnlyData = New DevExpress.XtraEditors.CheckEdit
        Me.ceditViewCollarFilter = New DevExpress.XtraEditors.CheckEdit
        Me.ceditViewAveragedData = New DevExpress.XtraEditors.CheckEdit
        Me.ceditViewFluidKickFilter = New DevExpress.XtraEditors.CheckEdit
        Me.ceditViewRawSignal = New DevExpress.XtraEditors.CheckEdit
        Me.lcMarkingMode = New DevExpress.XtraEditors.LabelControl
        Me.rgMarkingMode = New DevExpress.XtraEditors.RadioGroup
        Me.lcReturnTime = New DevExpress.XtraEditors.LabelControl
        Me.lcKickTime = New DevExpress.XtraEditors.LabelControl
        Me.lcStartTime = New DevExpress.XtraEditors.LabelControl
        Me.lcRollingCalliperCount = New DevExpress.XtraEditors.LabelControl
        Me.lcAcousticVelocityCount = New DevExpress.XtraEditors.LabelControl
        Me.lcTenCollarCount = New DevExpress.XtraEditors.LabelControl
        Me.lcTenCollarSpacing = New DevExpress.XtraEditors.LabelControl
        Me.lcTenCollarsStartEnd = New DevExpress.XtraEditors.LabelControl
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl
        Me.cfxFull = New ChartFX.WinForms.Chart
        Me.cfxStripChart = New ChartFX.WinForms.Chart
        Me.pcZoomFactor = New DevExpress.XtraEditors.PanelControl
        Me.ztbcZoomFactor = New DevExpress.XtraEditors.ZoomTrackBarControl
        Me.lcZoomFactor = New DevExpress.XtraEditors.LabelControl
        CType(Me.ViewShotBarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.hideContainerBottom.SuspendLayout()
        Me.dpDataTreatments.SuspendLayout()
        Me.DockPanel1_Container.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.images16x16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images24x24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images32x32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images48x48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.gcViews, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcViews.SuspendLayout()
        CType(Me.ceditStartDataTrace.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditPeaksOnlyData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewCollarFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewAveragedData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewFluidKickFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewRawSignal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgMarkingMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl3.SuspendLayout()
        CType(Me.cfxFull, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cfxStripChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcZoomFactor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcZoomFactor.SuspendLayout()
        CType(Me.ztbcZoomFactor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ztbcZoomFactor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ViewShotBarManager
        '
        Me.ViewShotBarManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barStatus})
        Me.ViewShotBarManager.DockControls.Add(Me.barDockControlTop)
        Me.ViewShotBarManager.DockControls.Add(Me.barDockControlBottom)
        Me.ViewShotBarManager.DockControls.Add(Me.barDockControlLeft)
        Me.ViewShotBarManager.DockControls.Add(Me.barDockControlRight)
        Me.ViewShotBarManager.DockManager = Me.DockManager1
        Me.ViewShotBarManager.Form = Me
        Me.ViewShotBarManager.Images = Me.images16x16
        Me.ViewShotBarManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bbiAccept, Me.bbiCancel, Me.bbiDetectStart, Me.bbiDetectKick, Me.bbiAcousticVelocityCount, Me.bbiPrint, Me.bbiHelp, Me.bbiRemoveEvent})
        Me.ViewShotBarManager.LargeImages = Me.images24x24
        Me.ViewShotBarManager.MaxItemId = 8
        Me.ViewShotBarManager.StatusBar = Me.barStatus
        '
        'barStatus
        '
        Me.barStatus.BarName = "Status bar"
        Me.barStatus.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.barStatus.DockCol = 0
        Me.barStatus.DockRow = 0
        Me.barStatus.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.barStatus.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bbiDetectStart), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiDetectKick), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiAcousticVelocityCount), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiRemoveEvent, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiHelp), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiCancel), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiAccept)})
        Me.barStatus.OptionsBar.AllowQuickCustomization = False
        Me.barStatus.OptionsBar.DrawDragBorder = False
        Me.barStatus.OptionsBar.UseWholeRow = True
        Me.barStatus.Text = "Status bar"
        '
        'bbiDetectStart
        '
        Me.bbiDetectStart.Caption = "Detect Start"
        Me.bbiDetectStart.Hint = "Attempt to detect the Start-of-Data, automatically"
        Me.bbiDetectStart.Id = 2
        Me.bbiDetectStart.ImageIndex = 8
        Me.bbiDetectStart.LargeImageIndex = 8
        Me.bbiDetectStart.Name = "bbiDetectStart"
        Me.bbiDetectStart.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bbiDetectKick
        '
        Me.bbiDetectKick.Caption = "Detect Kick"
        Me.bbiDetectKick.Hint = "Attempt to detect the Fluid Kick, automatically"
        Me.bbiDetectKick.Id = 3
        Me.bbiDetectKick.ImageIndex = 9
        Me.bbiDetectKick.LargeImageIndex = 9
        Me.bbiDetectKick.Name = "bbiDetectKick"
        Me.bbiDetectKick.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bbiAcousticVelocityCount
        '
        Me.bbiAcousticVelocityCount.Caption = "Acoustic Velocity Count..."
        Me.bbiAcousticVelocityCount.Id = 4
        Me.bbiAcousticVelocityCount.ImageIndex = 11
        Me.bbiAcousticVelocityCount.LargeImageIndex = 11
        Me.bbiAcousticVelocityCount.Name = "bbiAcousticVelocityCount"
        Me.bbiAcousticVelocityCount.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bbiRemoveEvent
        '
        Me.bbiRemoveEvent.Caption = "Remove Event"
        Me.bbiRemoveEvent.Id = 7
        Me.bbiRemoveEvent.ImageIndex = 14
        Me.bbiRemoveEvent.LargeImageIndex = 14
        Me.bbiRemoveEvent.Name = "bbiRemoveEvent"
        Me.bbiRemoveEvent.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bbiPrint
        '
        Me.bbiPrint.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiPrint.Caption = "Print..."
        Me.bbiPrint.Hint = "Print (preview) the chart"
        Me.bbiPrint.Id = 5
        Me.bbiPrint.ImageIndex = 10
        Me.bbiPrint.LargeImageIndex = 10
        Me.bbiPrint.Name = "bbiPrint"
        Me.bbiPrint.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bbiHelp
        '
        Me.bbiHelp.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiHelp.Caption = "Help"
        Me.bbiHelp.Hint = "Some helpful tips on using this screen"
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
        Me.bbiCancel.Hint = "Discard changes and leave this screen"
        Me.bbiCancel.Id = 1
        Me.bbiCancel.ImageIndex = 6
        Me.bbiCancel.LargeImageIndex = 6
        Me.bbiCancel.Name = "bbiCancel"
        Me.bbiCancel.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bbiAccept
        '
        Me.bbiAccept.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiAccept.Caption = "Accept"
        Me.bbiAccept.Hint = "Accept changes and continue"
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
        Me.barDockControlTop.Size = New System.Drawing.Size(784, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 515)
        Me.barDockControlBottom.Size = New System.Drawing.Size(784, 27)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 515)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(784, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 515)
        '
        'DockManager1
        '
        Me.DockManager1.AutoHideContainers.AddRange(New DevExpress.XtraBars.Docking.AutoHideContainer() {Me.hideContainerBottom})
        Me.DockManager1.Form = Me
        Me.DockManager1.MenuManager = Me.ViewShotBarManager
        Me.DockManager1.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.StatusBar", "System.Windows.Forms.MenuStrip", "System.Windows.Forms.StatusStrip", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl"})
        '
        'hideContainerBottom
        '
        Me.hideContainerBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.hideContainerBottom.Controls.Add(Me.dpDataTreatments)
        Me.hideContainerBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.hideContainerBottom.Location = New System.Drawing.Point(0, 496)
        Me.hideContainerBottom.Name = "hideContainerBottom"
        Me.hideContainerBottom.Size = New System.Drawing.Size(784, 19)
        '
        'dpDataTreatments
        '
        Me.dpDataTreatments.Controls.Add(Me.DockPanel1_Container)
        Me.dpDataTreatments.Dock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.dpDataTreatments.FloatSize = New System.Drawing.Size(540, 845)
        Me.dpDataTreatments.ID = New System.Guid("cbb95d42-0966-445c-934c-46eb309d9b64")
        Me.dpDataTreatments.Location = New System.Drawing.Point(0, 0)
        Me.dpDataTreatments.Name = "dpDataTreatments"
        Me.dpDataTreatments.OriginalSize = New System.Drawing.Size(203, 168)
        Me.dpDataTreatments.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.dpDataTreatments.SavedIndex = 0
        Me.dpDataTreatments.Size = New System.Drawing.Size(784, 168)
        Me.dpDataTreatments.Text = "Data Treatments Panel"
        Me.dpDataTreatments.Visibility = DevExpress.XtraBars.Docking.DockVisibility.AutoHide
        '
        'DockPanel1_Container
        '
        Me.DockPanel1_Container.Controls.Add(Me.XtraScrollableControl1)
        Me.DockPanel1_Container.Location = New System.Drawing.Point(4, 23)
        Me.DockPanel1_Container.Name = "DockPanel1_Container"
        Me.DockPanel1_Container.Size = New System.Drawing.Size(776, 141)
        Me.DockPanel1_Container.TabIndex = 0
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.XtraScrollableControl1.Controls.Add(Me.sbtnCompareFluidKickDataTreatments)
        Me.XtraScrollableControl1.Controls.Add(Me.lcLocal_PeaksOnly)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl27)
        Me.XtraScrollableControl1.Controls.Add(Me.lcGlobal_PeaksOnly)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl29)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl30)
        Me.XtraScrollableControl1.Controls.Add(Me.lcLocal_CollarFiltered)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl22)
        Me.XtraScrollableControl1.Controls.Add(Me.lcGlobal_CollarFiltered)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl24)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl25)
        Me.XtraScrollableControl1.Controls.Add(Me.lcLocal_StartOfData)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl17)
        Me.XtraScrollableControl1.Controls.Add(Me.lcGlobal_StartOfData)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl19)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl20)
        Me.XtraScrollableControl1.Controls.Add(Me.lcLocal_AutoAveraged)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl12)
        Me.XtraScrollableControl1.Controls.Add(Me.lcGlobal_AutoAveraged)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl14)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl15)
        Me.XtraScrollableControl1.Controls.Add(Me.lcLocal_FluidKick)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl7)
        Me.XtraScrollableControl1.Controls.Add(Me.lcGlobal_FluidKick)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl9)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl10)
        Me.XtraScrollableControl1.Controls.Add(Me.lcLocal_RawSignal)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl5)
        Me.XtraScrollableControl1.Controls.Add(Me.lcGlobal_RawSignal)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl2)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl1)
        Me.XtraScrollableControl1.Controls.Add(Me.sbtnDataTreatments)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(776, 141)
        Me.XtraScrollableControl1.TabIndex = 7
        '
        'sbtnCompareFluidKickDataTreatments
        '
        Me.sbtnCompareFluidKickDataTreatments.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnCompareFluidKickDataTreatments.Enabled = False
        Me.sbtnCompareFluidKickDataTreatments.Location = New System.Drawing.Point(642, 43)
        Me.sbtnCompareFluidKickDataTreatments.Name = "sbtnCompareFluidKickDataTreatments"
        Me.sbtnCompareFluidKickDataTreatments.Size = New System.Drawing.Size(123, 25)
        Me.sbtnCompareFluidKickDataTreatments.TabIndex = 45
        Me.sbtnCompareFluidKickDataTreatments.Text = "Compare..."
        Me.sbtnCompareFluidKickDataTreatments.ToolTip = "Compare Fluid-Kick data treatments"
        '
        'lcLocal_PeaksOnly
        '
        Me.lcLocal_PeaksOnly.AutoEllipsis = True
        Me.lcLocal_PeaksOnly.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcLocal_PeaksOnly.Location = New System.Drawing.Point(254, 196)
        Me.lcLocal_PeaksOnly.Name = "lcLocal_PeaksOnly"
        Me.lcLocal_PeaksOnly.Size = New System.Drawing.Size(114, 13)
        Me.lcLocal_PeaksOnly.TabIndex = 44
        Me.lcLocal_PeaksOnly.Text = "..."
        '
        'LabelControl27
        '
        Me.LabelControl27.AutoEllipsis = True
        Me.LabelControl27.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl27.Location = New System.Drawing.Point(229, 177)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(139, 13)
        Me.LabelControl27.TabIndex = 43
        Me.LabelControl27.Text = "This Shot (temporary):"
        '
        'lcGlobal_PeaksOnly
        '
        Me.lcGlobal_PeaksOnly.AutoEllipsis = True
        Me.lcGlobal_PeaksOnly.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcGlobal_PeaksOnly.Location = New System.Drawing.Point(254, 158)
        Me.lcGlobal_PeaksOnly.Name = "lcGlobal_PeaksOnly"
        Me.lcGlobal_PeaksOnly.Size = New System.Drawing.Size(114, 13)
        Me.lcGlobal_PeaksOnly.TabIndex = 42
        Me.lcGlobal_PeaksOnly.Text = "..."
        '
        'LabelControl29
        '
        Me.LabelControl29.AutoEllipsis = True
        Me.LabelControl29.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl29.Location = New System.Drawing.Point(229, 139)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(139, 13)
        Me.LabelControl29.TabIndex = 41
        Me.LabelControl29.Text = "Global/Default:"
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl30.AutoEllipsis = True
        Me.LabelControl30.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl30.Location = New System.Drawing.Point(215, 120)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(153, 13)
        Me.LabelControl30.TabIndex = 40
        Me.LabelControl30.Text = "Peaks Only"
        '
        'lcLocal_CollarFiltered
        '
        Me.lcLocal_CollarFiltered.AutoEllipsis = True
        Me.lcLocal_CollarFiltered.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcLocal_CollarFiltered.Location = New System.Drawing.Point(54, 196)
        Me.lcLocal_CollarFiltered.Name = "lcLocal_CollarFiltered"
        Me.lcLocal_CollarFiltered.Size = New System.Drawing.Size(114, 13)
        Me.lcLocal_CollarFiltered.TabIndex = 39
        Me.lcLocal_CollarFiltered.Text = "..."
        '
        'LabelControl22
        '
        Me.LabelControl22.AutoEllipsis = True
        Me.LabelControl22.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl22.Location = New System.Drawing.Point(29, 177)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(139, 13)
        Me.LabelControl22.TabIndex = 38
        Me.LabelControl22.Text = "This Shot (temporary):"
        '
        'lcGlobal_CollarFiltered
        '
        Me.lcGlobal_CollarFiltered.AutoEllipsis = True
        Me.lcGlobal_CollarFiltered.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcGlobal_CollarFiltered.Location = New System.Drawing.Point(54, 158)
        Me.lcGlobal_CollarFiltered.Name = "lcGlobal_CollarFiltered"
        Me.lcGlobal_CollarFiltered.Size = New System.Drawing.Size(114, 13)
        Me.lcGlobal_CollarFiltered.TabIndex = 37
        Me.lcGlobal_CollarFiltered.Text = "..."
        '
        'LabelControl24
        '
        Me.LabelControl24.AutoEllipsis = True
        Me.LabelControl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl24.Location = New System.Drawing.Point(29, 139)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(139, 13)
        Me.LabelControl24.TabIndex = 36
        Me.LabelControl24.Text = "Global/Default:"
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl25.AutoEllipsis = True
        Me.LabelControl25.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl25.Location = New System.Drawing.Point(15, 120)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(153, 13)
        Me.LabelControl25.TabIndex = 35
        Me.LabelControl25.Text = "Collar-Filtered Data"
        '
        'lcLocal_StartOfData
        '
        Me.lcLocal_StartOfData.AutoEllipsis = True
        Me.lcLocal_StartOfData.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcLocal_StartOfData.Location = New System.Drawing.Point(454, 196)
        Me.lcLocal_StartOfData.Name = "lcLocal_StartOfData"
        Me.lcLocal_StartOfData.Size = New System.Drawing.Size(114, 13)
        Me.lcLocal_StartOfData.TabIndex = 34
        Me.lcLocal_StartOfData.Text = "..."
        '
        'LabelControl17
        '
        Me.LabelControl17.AutoEllipsis = True
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl17.Location = New System.Drawing.Point(429, 177)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(139, 13)
        Me.LabelControl17.TabIndex = 33
        Me.LabelControl17.Text = "This Shot (temporary):"
        '
        'lcGlobal_StartOfData
        '
        Me.lcGlobal_StartOfData.AutoEllipsis = True
        Me.lcGlobal_StartOfData.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcGlobal_StartOfData.Location = New System.Drawing.Point(454, 158)
        Me.lcGlobal_StartOfData.Name = "lcGlobal_StartOfData"
        Me.lcGlobal_StartOfData.Size = New System.Drawing.Size(114, 13)
        Me.lcGlobal_StartOfData.TabIndex = 32
        Me.lcGlobal_StartOfData.Text = "..."
        '
        'LabelControl19
        '
        Me.LabelControl19.AutoEllipsis = True
        Me.LabelControl19.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl19.Location = New System.Drawing.Point(429, 139)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(139, 13)
        Me.LabelControl19.TabIndex = 31
        Me.LabelControl19.Text = "Global/Default:"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.AutoEllipsis = True
        Me.LabelControl20.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl20.Location = New System.Drawing.Point(415, 120)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(153, 13)
        Me.LabelControl20.TabIndex = 30
        Me.LabelControl20.Text = "Start-of-Data Trace"
        '
        'lcLocal_AutoAveraged
        '
        Me.lcLocal_AutoAveraged.AutoEllipsis = True
        Me.lcLocal_AutoAveraged.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcLocal_AutoAveraged.Location = New System.Drawing.Point(454, 88)
        Me.lcLocal_AutoAveraged.Name = "lcLocal_AutoAveraged"
        Me.lcLocal_AutoAveraged.Size = New System.Drawing.Size(114, 13)
        Me.lcLocal_AutoAveraged.TabIndex = 29
        Me.lcLocal_AutoAveraged.Text = "..."
        '
        'LabelControl12
        '
        Me.LabelControl12.AutoEllipsis = True
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl12.Location = New System.Drawing.Point(429, 69)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(139, 13)
        Me.LabelControl12.TabIndex = 28
        Me.LabelControl12.Text = "This Shot (temporary):"
        '
        'lcGlobal_AutoAveraged
        '
        Me.lcGlobal_AutoAveraged.AutoEllipsis = True
        Me.lcGlobal_AutoAveraged.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcGlobal_AutoAveraged.Location = New System.Drawing.Point(454, 50)
        Me.lcGlobal_AutoAveraged.Name = "lcGlobal_AutoAveraged"
        Me.lcGlobal_AutoAveraged.Size = New System.Drawing.Size(114, 13)
        Me.lcGlobal_AutoAveraged.TabIndex = 27
        Me.lcGlobal_AutoAveraged.Text = "..."
        '
        'LabelControl14
        '
        Me.LabelControl14.AutoEllipsis = True
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl14.Location = New System.Drawing.Point(429, 31)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(139, 13)
        Me.LabelControl14.TabIndex = 26
        Me.LabelControl14.Text = "Global/Default:"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.AutoEllipsis = True
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl15.Location = New System.Drawing.Point(415, 12)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(153, 13)
        Me.LabelControl15.TabIndex = 25
        Me.LabelControl15.Text = "Auto-Gained Data"
        '
        'lcLocal_FluidKick
        '
        Me.lcLocal_FluidKick.AutoEllipsis = True
        Me.lcLocal_FluidKick.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcLocal_FluidKick.Location = New System.Drawing.Point(254, 88)
        Me.lcLocal_FluidKick.Name = "lcLocal_FluidKick"
        Me.lcLocal_FluidKick.Size = New System.Drawing.Size(114, 13)
        Me.lcLocal_FluidKick.TabIndex = 24
        Me.lcLocal_FluidKick.Text = "..."
        '
        'LabelControl7
        '
        Me.LabelControl7.AutoEllipsis = True
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl7.Location = New System.Drawing.Point(229, 69)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(139, 13)
        Me.LabelControl7.TabIndex = 23
        Me.LabelControl7.Text = "This Shot (temporary):"
        '
        'lcGlobal_FluidKick
        '
        Me.lcGlobal_FluidKick.AutoEllipsis = True
        Me.lcGlobal_FluidKick.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcGlobal_FluidKick.Location = New System.Drawing.Point(254, 50)
        Me.lcGlobal_FluidKick.Name = "lcGlobal_FluidKick"
        Me.lcGlobal_FluidKick.Size = New System.Drawing.Size(114, 13)
        Me.lcGlobal_FluidKick.TabIndex = 22
        Me.lcGlobal_FluidKick.Text = "..."
        '
        'LabelControl9
        '
        Me.LabelControl9.AutoEllipsis = True
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl9.Location = New System.Drawing.Point(229, 31)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(139, 13)
        Me.LabelControl9.TabIndex = 21
        Me.LabelControl9.Text = "Global/Default:"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.AutoEllipsis = True
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl10.Location = New System.Drawing.Point(215, 12)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(153, 13)
        Me.LabelControl10.TabIndex = 20
        Me.LabelControl10.Text = "Fluid-Kick Trace"
        '
        'lcLocal_RawSignal
        '
        Me.lcLocal_RawSignal.AutoEllipsis = True
        Me.lcLocal_RawSignal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcLocal_RawSignal.Location = New System.Drawing.Point(54, 88)
        Me.lcLocal_RawSignal.Name = "lcLocal_RawSignal"
        Me.lcLocal_RawSignal.Size = New System.Drawing.Size(114, 13)
        Me.lcLocal_RawSignal.TabIndex = 19
        Me.lcLocal_RawSignal.Text = "..."
        '
        'LabelControl5
        '
        Me.LabelControl5.AutoEllipsis = True
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl5.Location = New System.Drawing.Point(29, 69)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(139, 13)
        Me.LabelControl5.TabIndex = 18
        Me.LabelControl5.Text = "This Shot (temporary):"
        '
        'lcGlobal_RawSignal
        '
        Me.lcGlobal_RawSignal.AutoEllipsis = True
        Me.lcGlobal_RawSignal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcGlobal_RawSignal.Location = New System.Drawing.Point(54, 50)
        Me.lcGlobal_RawSignal.Name = "lcGlobal_RawSignal"
        Me.lcGlobal_RawSignal.Size = New System.Drawing.Size(114, 13)
        Me.lcGlobal_RawSignal.TabIndex = 17
        Me.lcGlobal_RawSignal.Text = "..."
        '
        'LabelControl2
        '
        Me.LabelControl2.AutoEllipsis = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl2.Location = New System.Drawing.Point(29, 31)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(139, 13)
        Me.LabelControl2.TabIndex = 16
        Me.LabelControl2.Text = "Global/Default:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.AutoEllipsis = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl1.Location = New System.Drawing.Point(15, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(153, 13)
        Me.LabelControl1.TabIndex = 15
        Me.LabelControl1.Text = "Raw Signal"
        '
        'sbtnDataTreatments
        '
        Me.sbtnDataTreatments.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnDataTreatments.Location = New System.Drawing.Point(642, 12)
        Me.sbtnDataTreatments.Name = "sbtnDataTreatments"
        Me.sbtnDataTreatments.Size = New System.Drawing.Size(123, 25)
        Me.sbtnDataTreatments.TabIndex = 14
        Me.sbtnDataTreatments.Text = "View/Edit..."
        '
        'images16x16
        '
        Me.images16x16.ImageStream = CType(resources.GetObject("images16x16.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images16x16.Images.SetKeyName(14, "Erase_Event_Marker_16.png")
        '
        'images24x24
        '
        Me.images24x24.ImageSize = New System.Drawing.Size(24, 24)
        Me.images24x24.ImageStream = CType(resources.GetObject("images24x24.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images24x24.Images.SetKeyName(14, "Erase_Event_Marker_24.png")
        '
        'images32x32
        '
        Me.images32x32.ImageSize = New System.Drawing.Size(32, 32)
        Me.images32x32.ImageStream = CType(resources.GetObject("images32x32.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images32x32.Images.SetKeyName(14, "Erase_Event_Marker_32.png")
        '
        'images48x48
        '
        Me.images48x48.ImageSize = New System.Drawing.Size(48, 48)
        Me.images48x48.ImageStream = CType(resources.GetObject("images48x48.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images48x48.Images.SetKeyName(14, "Erase_Event_Marker_48.png")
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
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lcADDCount)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lcEventBasedCount)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lcPeakBasedCount)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.gcViews)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lcMarkingMode)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.rgMarkingMode)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lcReturnTime)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lcKickTime)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lcStartTime)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lcRollingCalliperCount)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lcAcousticVelocityCount)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lcTenCollarCount)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lcTenCollarSpacing)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lcTenCollarsStartEnd)
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.SplitContainerControl3)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.pcZoomFactor)
        Me.SplitContainerControl2.Size = New System.Drawing.Size(784, 496)
        Me.SplitContainerControl2.SplitterPosition = 162
        Me.SplitContainerControl2.TabIndex = 4
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'lcADDCount
        '
        Me.lcADDCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcADDCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcADDCount.AutoEllipsis = True
        Me.lcADDCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcADDCount.Location = New System.Drawing.Point(581, 126)
        Me.lcADDCount.Name = "lcADDCount"
        Me.lcADDCount.Size = New System.Drawing.Size(191, 13)
        Me.lcADDCount.TabIndex = 12
        Me.lcADDCount.Text = "lcADDCount"
        '
        'lcEventBasedCount
        '
        Me.lcEventBasedCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lcEventBasedCount.AutoEllipsis = True
        Me.lcEventBasedCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcEventBasedCount.Location = New System.Drawing.Point(341, 127)
        Me.lcEventBasedCount.Name = "lcEventBasedCount"
        Me.lcEventBasedCount.Size = New System.Drawing.Size(93, 13)
        Me.lcEventBasedCount.TabIndex = 11
        Me.lcEventBasedCount.Text = "lcEventBasedCount"
        '
        'lcPeakBasedCount
        '
        Me.lcPeakBasedCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lcPeakBasedCount.AutoEllipsis = True
        Me.lcPeakBasedCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcPeakBasedCount.Location = New System.Drawing.Point(341, 104)
        Me.lcPeakBasedCount.Name = "lcPeakBasedCount"
        Me.lcPeakBasedCount.Size = New System.Drawing.Size(88, 13)
        Me.lcPeakBasedCount.TabIndex = 10
        Me.lcPeakBasedCount.Text = "lcPeakBasedCount"
        '
        'gcViews
        '
        Me.gcViews.Controls.Add(Me.ceditStartDataTrace)
        Me.gcViews.Controls.Add(Me.ceditPeaksOnlyData)
        Me.gcViews.Controls.Add(Me.ceditViewCollarFilter)
        Me.gcViews.Controls.Add(Me.ceditViewAveragedData)
        Me.gcViews.Controls.Add(Me.ceditViewFluidKickFilter)
        Me.gcViews.Controls.Add(Me.ceditViewRawSignal)
        Me.gcViews.Location = New System.Drawing.Point(0, 0)
        Me.gcViews.Name = "gcViews"
        Me.gcViews.Size = New System.Drawing.Size(140, 161)
        Me.gcViews.TabIndex = 0
        Me.gcViews.Text = "Chart Views"
        '
        'ceditStartDataTrace
        '
        Me.ceditStartDataTrace.Location = New System.Drawing.Point(17, 129)
        Me.ceditStartDataTrace.Name = "ceditStartDataTrace"
        Me.ceditStartDataTrace.Properties.Caption = "Start-of-Data Trace"
        Me.ceditStartDataTrace.Size = New System.Drawing.Size(118, 19)
        Me.ceditStartDataTrace.TabIndex = 5
        '
        'ceditPeaksOnlyData
        '
        Me.ceditPeaksOnlyData.Location = New System.Drawing.Point(17, 108)
        Me.ceditPeaksOnlyData.Name = "ceditPeaksOnlyData"
        Me.ceditPeaksOnlyData.Properties.Caption = "Peaks Only"
        Me.ceditPeaksOnlyData.Size = New System.Drawing.Size(118, 19)
        Me.ceditPeaksOnlyData.TabIndex = 4
        '
        'ceditViewCollarFilter
        '
        Me.ceditViewCollarFilter.Location = New System.Drawing.Point(17, 87)
        Me.ceditViewCollarFilter.Name = "ceditViewCollarFilter"
        Me.ceditViewCollarFilter.Properties.Caption = "Collar-Filtered Data"
        Me.ceditViewCollarFilter.Size = New System.Drawing.Size(118, 19)
        Me.ceditViewCollarFilter.TabIndex = 3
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
        'lcMarkingMode
        '
        Me.lcMarkingMode.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lcMarkingMode.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lcMarkingMode.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lcMarkingMode.AutoEllipsis = True
        Me.lcMarkingMode.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcMarkingMode.Location = New System.Drawing.Point(341, 12)
        Me.lcMarkingMode.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lcMarkingMode.Name = "lcMarkingMode"
        Me.lcMarkingMode.Size = New System.Drawing.Size(123, 13)
        Me.lcMarkingMode.TabIndex = 2
        Me.lcMarkingMode.Text = "Marking Mode = None"
        '
        'rgMarkingMode
        '
        Me.rgMarkingMode.EditValue = "Marking Mode = None"
        Me.rgMarkingMode.Location = New System.Drawing.Point(148, 0)
        Me.rgMarkingMode.Name = "rgMarkingMode"
        Me.rgMarkingMode.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rgMarkingMode.Properties.Appearance.Options.UseBackColor = True
        Me.rgMarkingMode.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Marking Mode = None", "None"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Marking Mode = Pick Data Start", "Pick Data Start"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Marking Mode = Pick Fluid Kick", "Pick Fluid Kick"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Marking Mode = Pick Start of 10-Collar Spaces", "Pick Start of 10-Collar Spaces"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Marking Mode = Pick End of 10-Collar Spaces", "Pick End of 10-Collar Spaces"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Marking Mode = Untethered", "Untethered"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Marking Mode = Event", "Event")})
        Me.rgMarkingMode.Size = New System.Drawing.Size(177, 161)
        Me.rgMarkingMode.TabIndex = 1
        '
        'lcReturnTime
        '
        Me.lcReturnTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lcReturnTime.AutoEllipsis = True
        Me.lcReturnTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcReturnTime.Location = New System.Drawing.Point(341, 81)
        Me.lcReturnTime.Name = "lcReturnTime"
        Me.lcReturnTime.Size = New System.Drawing.Size(62, 13)
        Me.lcReturnTime.TabIndex = 5
        Me.lcReturnTime.Text = "lcReturnTime"
        '
        'lcKickTime
        '
        Me.lcKickTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lcKickTime.AutoEllipsis = True
        Me.lcKickTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcKickTime.Location = New System.Drawing.Point(341, 58)
        Me.lcKickTime.Name = "lcKickTime"
        Me.lcKickTime.Size = New System.Drawing.Size(47, 13)
        Me.lcKickTime.TabIndex = 4
        Me.lcKickTime.Text = "lcKickTime"
        '
        'lcStartTime
        '
        Me.lcStartTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lcStartTime.AutoEllipsis = True
        Me.lcStartTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcStartTime.Location = New System.Drawing.Point(341, 35)
        Me.lcStartTime.Name = "lcStartTime"
        Me.lcStartTime.Size = New System.Drawing.Size(53, 13)
        Me.lcStartTime.TabIndex = 3
        Me.lcStartTime.Text = "lcStartTime"
        '
        'lcRollingCalliperCount
        '
        Me.lcRollingCalliperCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcRollingCalliperCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcRollingCalliperCount.AutoEllipsis = True
        Me.lcRollingCalliperCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcRollingCalliperCount.Location = New System.Drawing.Point(581, 103)
        Me.lcRollingCalliperCount.Name = "lcRollingCalliperCount"
        Me.lcRollingCalliperCount.Size = New System.Drawing.Size(191, 13)
        Me.lcRollingCalliperCount.TabIndex = 9
        Me.lcRollingCalliperCount.Text = "lcRollingCalliperCount"
        '
        'lcAcousticVelocityCount
        '
        Me.lcAcousticVelocityCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcAcousticVelocityCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcAcousticVelocityCount.AutoEllipsis = True
        Me.lcAcousticVelocityCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcAcousticVelocityCount.Location = New System.Drawing.Point(581, 80)
        Me.lcAcousticVelocityCount.Name = "lcAcousticVelocityCount"
        Me.lcAcousticVelocityCount.Size = New System.Drawing.Size(191, 13)
        Me.lcAcousticVelocityCount.TabIndex = 9
        Me.lcAcousticVelocityCount.Text = "lcAcousticVelocityCount"
        '
        'lcTenCollarCount
        '
        Me.lcTenCollarCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcTenCollarCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcTenCollarCount.AutoEllipsis = True
        Me.lcTenCollarCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcTenCollarCount.Location = New System.Drawing.Point(581, 57)
        Me.lcTenCollarCount.Name = "lcTenCollarCount"
        Me.lcTenCollarCount.Size = New System.Drawing.Size(191, 13)
        Me.lcTenCollarCount.TabIndex = 9
        Me.lcTenCollarCount.Text = "lcTenCollarCount"
        '
        'lcTenCollarSpacing
        '
        Me.lcTenCollarSpacing.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcTenCollarSpacing.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcTenCollarSpacing.AutoEllipsis = True
        Me.lcTenCollarSpacing.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcTenCollarSpacing.Location = New System.Drawing.Point(581, 34)
        Me.lcTenCollarSpacing.Name = "lcTenCollarSpacing"
        Me.lcTenCollarSpacing.Size = New System.Drawing.Size(191, 13)
        Me.lcTenCollarSpacing.TabIndex = 8
        Me.lcTenCollarSpacing.Text = "lcTenCollarSpacing"
        '
        'lcTenCollarsStartEnd
        '
        Me.lcTenCollarsStartEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcTenCollarsStartEnd.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcTenCollarsStartEnd.AutoEllipsis = True
        Me.lcTenCollarsStartEnd.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcTenCollarsStartEnd.Location = New System.Drawing.Point(581, 11)
        Me.lcTenCollarsStartEnd.Name = "lcTenCollarsStartEnd"
        Me.lcTenCollarsStartEnd.Size = New System.Drawing.Size(191, 13)
        Me.lcTenCollarsStartEnd.TabIndex = 6
        Me.lcTenCollarsStartEnd.Text = "lcTenCollarsStartEnd"
        '
        'SplitContainerControl3
        '
        Me.SplitContainerControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl3.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.None
        Me.SplitContainerControl3.Horizontal = False
        Me.SplitContainerControl3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl3.Name = "SplitContainerControl3"
        '
        'SplitContainerControl3.Panel1
        '
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.cfxFull)
        Me.SplitContainerControl3.Panel1.Text = "Panel1"
        '
        'SplitContainerControl3.Panel2
        '
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.cfxStripChart)
        Me.SplitContainerControl3.Panel2.Text = "Panel2"
        Me.SplitContainerControl3.Size = New System.Drawing.Size(784, 305)
        Me.SplitContainerControl3.SplitterPosition = 153
        Me.SplitContainerControl3.TabIndex = 1
        Me.SplitContainerControl3.Text = "SplitContainerControl3"
        '
        'cfxFull
        '
        Me.cfxFull.AllSeries.Line.Width = CType(0, Short)
        Me.cfxFull.AllSeries.MarkerShape = ChartFX.WinForms.MarkerShape.None
        Me.cfxFull.AllSeries.MarkerSize = CType(0, Short)
        StartOfData.Alignment = System.Drawing.StringAlignment.Far
        StartOfData.Color = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(180, Byte), Integer))
        StartOfData.LineAlignment = System.Drawing.StringAlignment.Far
        StartOfData.Text = "Data Start"
        StartOfData.Value = 1
        FluidKick.Color = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(0, Byte), Integer))
        FluidKick.LineAlignment = System.Drawing.StringAlignment.Far
        FluidKick.Text = "Fluid Kick"
        FluidKick.Value = 6
        EventLine.Alignment = System.Drawing.StringAlignment.Far
        EventLine.Color = System.Drawing.Color.Pink
        EventLine.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EventLine.Text = "Event"
        EventLine.Value = 5
        EventLine.Width = 3
        Me.cfxFull.AxisX.CustomGridLines.AddRange(New ChartFX.WinForms.CustomGridLine() {StartOfData, FluidKick, EventLine})
        Me.cfxFull.AxisX.LabelAngle = CType(45, Short)
        Me.cfxFull.AxisX.LabelsFormat.Format = ChartFX.WinForms.AxisFormat.Number
        Me.cfxFull.AxisX.Max = 30
        Me.cfxFull.AxisX.Min = 0
        AxisSection1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        AxisSection1.From = 2.5
        AxisSection1.Text = "10-Collar Spacing"
        AxisSection1.To = 3.9
        Me.cfxFull.AxisX.Sections.AddRange(New ChartFX.WinForms.AxisSection() {AxisSection1})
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
        Me.cfxFull.Highlight.Speed = ChartFX.WinForms.HighlightSpeed.Fast
        Me.cfxFull.LegendBox.Visible = False
        Me.cfxFull.Location = New System.Drawing.Point(0, 0)
        Me.cfxFull.Name = "cfxFull"
        Me.cfxFull.RandomData.Series = 6
        Me.cfxFull.RandomData.Style = ChartFX.WinForms.RandomDataStyles.Step
        Me.cfxFull.Size = New System.Drawing.Size(784, 153)
        Me.cfxFull.TabIndex = 0
        '
        'cfxStripChart
        '
        Me.cfxStripChart.AllSeries.Line.Width = CType(0, Short)
        Me.cfxStripChart.AllSeries.MarkerShape = ChartFX.WinForms.MarkerShape.None
        Me.cfxStripChart.AxisX.AutoScroll = True
        StartOfData_1.Alignment = System.Drawing.StringAlignment.Far
        StartOfData_1.Color = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(180, Byte), Integer))
        StartOfData_1.LineAlignment = System.Drawing.StringAlignment.Far
        StartOfData_1.Text = "Data Start"
        StartOfData_1.Value = 1
        FluidKick_1.Color = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(0, Byte), Integer))
        FluidKick_1.LineAlignment = System.Drawing.StringAlignment.Far
        FluidKick_1.Text = "Fluid Kick"
        FluidKick_1.Value = 6
        EventLine_1.Alignment = System.Drawing.StringAlignment.Far
        EventLine_1.Color = System.Drawing.Color.Pink
        EventLine_1.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EventLine_1.Text = "Event"
        EventLine_1.Value = 5
        EventLine_1.Width = 3
        StartMark.Alignment = System.Drawing.StringAlignment.Far
        StartMark.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        StartMark.Style = System.Drawing.Drawing2D.DashStyle.Dot
        StartMark.Text = "0"
        StartMark.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        StartMark.Value = 1
        KickMark.Alignment = System.Drawing.StringAlignment.Far
        KickMark.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        KickMark.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        KickMark.Font = New System.Drawing.Font("Tahoma", 8.25!)
        KickMark.Text = "1"
        KickMark.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        ReturnMark.Alignment = System.Drawing.StringAlignment.Far
        ReturnMark.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        ReturnMark.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        ReturnMark.Font = New System.Drawing.Font("Tahoma", 8.25!)
        ReturnMark.Text = "2"
        ReturnMark.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        ZeroMark.Alignment = System.Drawing.StringAlignment.Far
        ZeroMark.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        ZeroMark.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        ZeroMark.Font = New System.Drawing.Font("Tahoma", 8.25!)
        ZeroMark.Text = "3"
        ZeroMark.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        OneMark.Alignment = System.Drawing.StringAlignment.Far
        OneMark.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        OneMark.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        OneMark.Font = New System.Drawing.Font("Tahoma", 8.25!)
        OneMark.Text = "4"
        OneMark.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        TwoMark.Alignment = System.Drawing.StringAlignment.Far
        TwoMark.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        TwoMark.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        TwoMark.Font = New System.Drawing.Font("Tahoma", 8.25!)
        TwoMark.Text = "5"
        TwoMark.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        ThreeMark.Alignment = System.Drawing.StringAlignment.Far
        ThreeMark.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        ThreeMark.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        ThreeMark.Font = New System.Drawing.Font("Tahoma", 8.25!)
        ThreeMark.Text = "6"
        ThreeMark.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        FourMark.Alignment = System.Drawing.StringAlignment.Far
        FourMark.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        FourMark.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        FourMark.Font = New System.Drawing.Font("Tahoma", 8.25!)
        FourMark.Text = "7"
        FourMark.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        FiveMark.Alignment = System.Drawing.StringAlignment.Far
        FiveMark.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        FiveMark.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        FiveMark.Font = New System.Drawing.Font("Tahoma", 8.25!)
        FiveMark.Text = "8"
        FiveMark.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        SixMark.Alignment = System.Drawing.StringAlignment.Far
        SixMark.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        SixMark.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        SixMark.Font = New System.Drawing.Font("Tahoma", 8.25!)
        SixMark.Text = "9"
        SixMark.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        SevenMark.Alignment = System.Drawing.StringAlignment.Far
        SevenMark.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        SevenMark.Text = "10"
        SevenMark.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        SevenMark.Value = 2
        Me.cfxStripChart.AxisX.CustomGridLines.AddRange(New ChartFX.WinForms.CustomGridLine() {StartOfData_1, FluidKick_1, EventLine_1, StartMark, KickMark, ReturnMark, ZeroMark, OneMark, TwoMark, ThreeMark, FourMark, FiveMark, SixMark, SevenMark})
        Me.cfxStripChart.AxisX.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.cfxStripChart.AxisX.LabelAngle = CType(45, Short)
        Me.cfxStripChart.AxisX.LabelsFormat.Decimals = 1
        Me.cfxStripChart.AxisX.LabelsFormat.Format = ChartFX.WinForms.AxisFormat.Number
        Me.cfxStripChart.AxisX.Max = 30
        Me.cfxStripChart.AxisX.Min = 0
        Me.cfxStripChart.AxisX.MinorStep = 0.5
        AxisSection2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        AxisSection2.From = 2.5
        AxisSection2.Text = "10-Collar Spacing"
        AxisSection2.To = 3.9
        Me.cfxStripChart.AxisX.Sections.AddRange(New ChartFX.WinForms.AxisSection() {AxisSection2})
        Me.cfxStripChart.AxisX.Title.Text = "SECONDS"
        Me.cfxStripChart.AxisY.Title.Text = "Y Axis"
        Me.cfxStripChart.AxisY2.Visible = False
        Me.cfxStripChart.ContextMenus = False
        Me.cfxStripChart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cfxStripChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cfxStripChart.Highlight.Dimmed = False
        Me.cfxStripChart.Highlight.Enabled = False
        Me.cfxStripChart.Highlight.IgnorePointAttributes = True
        Me.cfxStripChart.Highlight.Speed = ChartFX.WinForms.HighlightSpeed.Fast
        Me.cfxStripChart.LegendBox.Dock = ChartFX.WinForms.DockArea.Top
        Me.cfxStripChart.LegendBox.Visible = False
        Me.cfxStripChart.Location = New System.Drawing.Point(0, 0)
        Me.cfxStripChart.Name = "cfxStripChart"
        Me.cfxStripChart.RandomData.Series = 6
        Me.cfxStripChart.RandomData.Style = ChartFX.WinForms.RandomDataStyles.Step
        Me.cfxStripChart.Size = New System.Drawing.Size(784, 147)
        Me.cfxStripChart.TabIndex = 1
        '
        'pcZoomFactor
        '
        Me.pcZoomFactor.Controls.Add(Me.ztbcZoomFactor)
        Me.pcZoomFactor.Controls.Add(Me.lcZoomFactor)
        Me.pcZoomFactor.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pcZoomFactor.Location = New System.Drawing.Point(0, 305)
        Me.pcZoomFactor.Name = "pcZoomFactor"
        Me.pcZoomFactor.Size = New System.Drawing.Size(784, 24)
        Me.pcZoomFactor.TabIndex = 0
        '
        'ztbcZoomFactor
        '
        Me.ztbcZoomFactor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ztbcZoomFactor.EditValue = 1
        Me.ztbcZoomFactor.Location = New System.Drawing.Point(2, 2)
        Me.ztbcZoomFactor.Name = "ztbcZoomFactor"
        Me.ztbcZoomFactor.Properties.Maximum = 100
        Me.ztbcZoomFactor.Properties.Middle = 5
        Me.ztbcZoomFactor.Properties.Minimum = 1
        Me.ztbcZoomFactor.Properties.ScrollThumbStyle = DevExpress.XtraEditors.Repository.ScrollThumbStyle.Rectangle
        Me.ztbcZoomFactor.Size = New System.Drawing.Size(750, 20)
        Me.ztbcZoomFactor.TabIndex = 0
        Me.ztbcZoomFactor.Value = 1
        '
        'lcZoomFactor
        '
        Me.lcZoomFactor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcZoomFactor.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lcZoomFactor.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcZoomFactor.Dock = System.Windows.Forms.DockStyle.Right
        Me.lcZoomFactor.Location = New System.Drawing.Point(752, 2)
        Me.lcZoomFactor.Name = "lcZoomFactor"
        Me.lcZoomFactor.Size = New System.Drawing.Size(30, 20)
        Me.lcZoomFactor.TabIndex = 1
        Me.lcZoomFactor.Text = "x 1"
        '
        'dxfrmViewShot
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 542)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl2)
        Me.Controls.Add(Me.hideContainerBottom)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 580)
        Me.Name = "dxfrmViewShot"
        Me.Text = "dxfrmViewShot"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ViewShotBarManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hideContainerBottom.ResumeLayout(False)
        Me.dpDataTreatments.ResumeLayout(False)
        Me.DockPanel1_Container.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.images16x16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images24x24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images32x32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images48x48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.gcViews, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcViews.ResumeLayout(False)
        CType(Me.ceditStartDataTrace.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditPeaksOnlyData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewCollarFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewAveragedData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewFluidKickFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewRawSignal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgMarkingMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl3.ResumeLayout(False)
        CType(Me.cfxFull, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cfxStripChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcZoomFactor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcZoomFactor.ResumeLayout(False)
        Me.pcZoomFactor.PerformLayout()
        CType(Me.ztbcZoomFactor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ztbcZoomFactor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
