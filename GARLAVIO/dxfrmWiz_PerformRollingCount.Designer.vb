Partial Class dxfrmWiz_PerformRollingCount
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmWiz_PerformRollingCount))
        Dim GridLine1 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim GridLine7 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim GridLine8 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim GridLine9 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim GridLine10 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim GridLine11 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim GridLine12 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim GridLine13 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim GridLine14 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim GridLine2 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim GridLine3 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim GridLine4 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim GridLine5 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim AxisSection1 As ChartFX.WinForms.AxisSection = New ChartFX.WinForms.AxisSection
        Dim SeriesAttributes1 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes2 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes3 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Me.ViewShotBarManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barStatus = New DevExpress.XtraBars.Bar
        Me.bbiPrevious = New DevExpress.XtraBars.BarButtonItem
        Me.bbiNext = New DevExpress.XtraBars.BarButtonItem
        Me.bbiAdd = New DevExpress.XtraBars.BarButtonItem
        Me.bsiRemoveItemsMenu = New DevExpress.XtraBars.BarSubItem
        Me.bbiRemove = New DevExpress.XtraBars.BarButtonItem
        Me.bbiRemoveAllSpacings = New DevExpress.XtraBars.BarButtonItem
        Me.bbiFlipForward = New DevExpress.XtraBars.BarButtonItem
        Me.bbiClonePrevious = New DevExpress.XtraBars.BarButtonItem
        Me.bbiCloneNext = New DevExpress.XtraBars.BarButtonItem
        Me.bbiCloneOther = New DevExpress.XtraBars.BarButtonItem
        Me.bbiAutomateCount = New DevExpress.XtraBars.BarButtonItem
        Me.bbiPrint = New DevExpress.XtraBars.BarButtonItem
        Me.bbiHelp = New DevExpress.XtraBars.BarButtonItem
        Me.bbiCancel = New DevExpress.XtraBars.BarButtonItem
        Me.bbiAccept = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.images16x16 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.bbiFindBestFilter = New DevExpress.XtraBars.BarButtonItem
        Me.images24x24 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.RepositoryItemColorEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
        Me.images32x32 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.images48x48 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.sbtnAutoChooseBestFilter = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnConfidenceLevel = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnChooseFilter = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnHighlightColours = New DevExpress.XtraEditors.SimpleButton
        Me.gcOtherCounts = New DevExpress.XtraEditors.GroupControl
        Me.lcEventBasedCount = New DevExpress.XtraEditors.LabelControl
        Me.lcPeakBasedCount = New DevExpress.XtraEditors.LabelControl
        Me.lcManuallyEnteredCount = New DevExpress.XtraEditors.LabelControl
        Me.lcAcousticVelocityCount = New DevExpress.XtraEditors.LabelControl
        Me.lcTenCollarCount = New DevExpress.XtraEditors.LabelControl
        Me.gcSnap = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.seditSnapToleranceCollars = New DevExpress.XtraEditors.SpinEdit
        Me.ceditSnapToPeaks = New DevExpress.XtraEditors.CheckEdit
        Me.pic = New System.Windows.Forms.PictureBox
        Me.gcViews = New DevExpress.XtraEditors.GroupControl
        Me.ceditPeaksOnlyData = New DevExpress.XtraEditors.CheckEdit
        Me.ceditViewCollarFilter = New DevExpress.XtraEditors.CheckEdit
        Me.ceditViewAveragedData = New DevExpress.XtraEditors.CheckEdit
        Me.lcRollingCalliperCount = New DevExpress.XtraEditors.LabelControl
        Me.GridControlSpacings = New DevExpress.XtraGrid.GridControl
        Me.GridViewSpacings = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.lcPeaksAndHits = New DevExpress.XtraEditors.LabelControl
        Me.cfxStripChart = New ChartFX.WinForms.Chart
        Me.pcZoomFactor = New DevExpress.XtraEditors.PanelControl
        Me.ztbcZoomFactor = New DevExpress.XtraEditors.ZoomTrackBarControl
        Me.lcZoomFactor = New DevExpress.XtraEditors.LabelControl
        CType(Me.ViewShotBarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images16x16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images24x24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images32x32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images48x48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.gcOtherCounts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcOtherCounts.SuspendLayout()
        CType(Me.gcSnap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcSnap.SuspendLayout()
        CType(Me.seditSnapToleranceCollars.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditSnapToPeaks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcViews, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcViews.SuspendLayout()
        CType(Me.ceditPeaksOnlyData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewCollarFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewAveragedData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlSpacings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewSpacings, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ViewShotBarManager.Form = Me
        Me.ViewShotBarManager.Images = Me.images16x16
        Me.ViewShotBarManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bbiAccept, Me.bbiCancel, Me.bbiHelp, Me.bbiPrevious, Me.bbiNext, Me.bbiAdd, Me.bbiPrint, Me.bbiFlipForward, Me.bbiClonePrevious, Me.bbiCloneNext, Me.bbiCloneOther, Me.bbiAutomateCount, Me.bsiRemoveItemsMenu, Me.bbiRemove, Me.bbiRemoveAllSpacings, Me.bbiFindBestFilter})
        Me.ViewShotBarManager.LargeImages = Me.images24x24
        Me.ViewShotBarManager.MaxItemId = 23
        Me.ViewShotBarManager.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemColorEdit1})
        Me.ViewShotBarManager.StatusBar = Me.barStatus
        '
        'barStatus
        '
        Me.barStatus.BarName = "Status bar"
        Me.barStatus.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.barStatus.DockCol = 0
        Me.barStatus.DockRow = 0
        Me.barStatus.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.barStatus.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bbiPrevious), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiNext), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiAdd), New DevExpress.XtraBars.LinkPersistInfo(Me.bsiRemoveItemsMenu), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiFlipForward), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiClonePrevious, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiCloneNext), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiCloneOther), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiAutomateCount, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiPrint, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiHelp), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiCancel, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiAccept)})
        Me.barStatus.OptionsBar.AllowQuickCustomization = False
        Me.barStatus.OptionsBar.DrawDragBorder = False
        Me.barStatus.OptionsBar.UseWholeRow = True
        Me.barStatus.Text = "Status bar"
        '
        'bbiPrevious
        '
        Me.bbiPrevious.Caption = "Previous"
        Me.bbiPrevious.Hint = "Switch to the previous set of spacings"
        Me.bbiPrevious.Id = 7
        Me.bbiPrevious.ImageIndex = 17
        Me.bbiPrevious.LargeImageIndex = 17
        Me.bbiPrevious.Name = "bbiPrevious"
        Me.bbiPrevious.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bbiNext
        '
        Me.bbiNext.Caption = "Next"
        Me.bbiNext.Hint = "Switch to the next set of spacings"
        Me.bbiNext.Id = 8
        Me.bbiNext.ImageIndex = 16
        Me.bbiNext.LargeImageIndex = 16
        Me.bbiNext.Name = "bbiNext"
        Me.bbiNext.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bbiAdd
        '
        Me.bbiAdd.Caption = "Add"
        Me.bbiAdd.Hint = "Add a new set of spacings"
        Me.bbiAdd.Id = 9
        Me.bbiAdd.ImageIndex = 14
        Me.bbiAdd.LargeImageIndex = 14
        Me.bbiAdd.Name = "bbiAdd"
        Me.bbiAdd.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bsiRemoveItemsMenu
        '
        Me.bsiRemoveItemsMenu.Caption = "Remove"
        Me.bsiRemoveItemsMenu.Id = 19
        Me.bsiRemoveItemsMenu.ImageIndex = 26
        Me.bsiRemoveItemsMenu.LargeImageIndex = 26
        Me.bsiRemoveItemsMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bbiRemove), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiRemoveAllSpacings, True)})
        Me.bsiRemoveItemsMenu.Name = "bsiRemoveItemsMenu"
        Me.bsiRemoveItemsMenu.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bbiRemove
        '
        Me.bbiRemove.Caption = "Remove Current Spacing"
        Me.bbiRemove.Id = 20
        Me.bbiRemove.ImageIndex = 15
        Me.bbiRemove.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete))
        Me.bbiRemove.LargeImageIndex = 15
        Me.bbiRemove.Name = "bbiRemove"
        '
        'bbiRemoveAllSpacings
        '
        Me.bbiRemoveAllSpacings.Caption = "Remove &All Spacings"
        Me.bbiRemoveAllSpacings.Id = 21
        Me.bbiRemoveAllSpacings.ImageIndex = 27
        Me.bbiRemoveAllSpacings.LargeImageIndex = 27
        Me.bbiRemoveAllSpacings.Name = "bbiRemoveAllSpacings"
        '
        'bbiFlipForward
        '
        Me.bbiFlipForward.Caption = "Flip Forward"
        Me.bbiFlipForward.Enabled = False
        Me.bbiFlipForward.Hint = "Add a new spacing set, using the current one, starting at the end of the current" & _
            " set"
        Me.bbiFlipForward.Id = 12
        Me.bbiFlipForward.ImageIndex = 18
        Me.bbiFlipForward.LargeImageIndex = 18
        Me.bbiFlipForward.Name = "bbiFlipForward"
        Me.bbiFlipForward.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bbiClonePrevious
        '
        Me.bbiClonePrevious.Caption = "Clone Previous"
        Me.bbiClonePrevious.Hint = "Clone spacings from (chronologically) previous shot, which has a Rolling Calliper" & _
            " Count available"
        Me.bbiClonePrevious.Id = 14
        Me.bbiClonePrevious.ImageIndex = 22
        Me.bbiClonePrevious.LargeImageIndex = 22
        Me.bbiClonePrevious.Name = "bbiClonePrevious"
        Me.bbiClonePrevious.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        Me.bbiClonePrevious.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        '
        'bbiCloneNext
        '
        Me.bbiCloneNext.Caption = "Clone Next"
        Me.bbiCloneNext.Hint = "Clone spacings from (chronologically) next shot, which has a Rolling Calliper Cou" & _
            "nt available"
        Me.bbiCloneNext.Id = 15
        Me.bbiCloneNext.ImageIndex = 24
        Me.bbiCloneNext.LargeImageIndex = 24
        Me.bbiCloneNext.Name = "bbiCloneNext"
        Me.bbiCloneNext.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        '
        'bbiCloneOther
        '
        Me.bbiCloneOther.Caption = "Clone Other..."
        Me.bbiCloneOther.Hint = "Choose from a list of shots, to clone spacings from, which have a Rolling Calliper" & _
            " Count available"
        Me.bbiCloneOther.Id = 16
        Me.bbiCloneOther.ImageIndex = 23
        Me.bbiCloneOther.LargeImageIndex = 23
        Me.bbiCloneOther.Name = "bbiCloneOther"
        Me.bbiCloneOther.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        Me.bbiCloneOther.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        '
        'bbiAutomateCount
        '
        Me.bbiAutomateCount.Caption = "Auto..."
        Me.bbiAutomateCount.Hint = "Automatically choose calliper spacings"
        Me.bbiAutomateCount.Id = 17
        Me.bbiAutomateCount.ImageIndex = 25
        Me.bbiAutomateCount.LargeImageIndex = 25
        Me.bbiAutomateCount.Name = "bbiAutomateCount"
        Me.bbiAutomateCount.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bbiPrint
        '
        Me.bbiPrint.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiPrint.Caption = "Print..."
        Me.bbiPrint.Hint = "Print (preview) the chart"
        Me.bbiPrint.Id = 11
        Me.bbiPrint.ImageIndex = 10
        Me.bbiPrint.LargeImageIndex = 10
        Me.bbiPrint.Name = "bbiPrint"
        Me.bbiPrint.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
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
        Me.bbiHelp.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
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
        Me.bbiAccept.Hint = "Accept Rolling Calliper Count and continue"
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
        Me.barDockControlTop.Size = New System.Drawing.Size(794, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 525)
        Me.barDockControlBottom.Size = New System.Drawing.Size(794, 27)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 525)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(794, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 525)
        '
        'images16x16
        '
        Me.images16x16.ImageStream = CType(resources.GetObject("images16x16.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images16x16.Images.SetKeyName(19, "divider_back_16.png")
        Me.images16x16.Images.SetKeyName(20, "divider_next_16.png")
        Me.images16x16.Images.SetKeyName(21, "divider_search_16.png")
        Me.images16x16.Images.SetKeyName(22, "back_16 (2).png")
        Me.images16x16.Images.SetKeyName(23, "insert_table_16 (2).png")
        Me.images16x16.Images.SetKeyName(24, "next_16.png")
        Me.images16x16.Images.SetKeyName(25, "realvista_development_automation_16.png")
        Me.images16x16.Images.SetKeyName(26, "erasure_write_16.png")
        Me.images16x16.Images.SetKeyName(27, "delete_16.png")
        '
        'bbiFindBestFilter
        '
        Me.bbiFindBestFilter.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.bbiFindBestFilter.Caption = "Find Best Filter..."
        Me.bbiFindBestFilter.Hint = "Cycle through all available FIR filters and pick the one that provides the best r" & _
            "esults"
        Me.bbiFindBestFilter.Id = 22
        Me.bbiFindBestFilter.Name = "bbiFindBestFilter"
        '
        'images24x24
        '
        Me.images24x24.ImageSize = New System.Drawing.Size(24, 24)
        Me.images24x24.ImageStream = CType(resources.GetObject("images24x24.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images24x24.Images.SetKeyName(19, "divider_back_24.png")
        Me.images24x24.Images.SetKeyName(20, "divider_next_24.png")
        Me.images24x24.Images.SetKeyName(21, "divider_search_24.png")
        Me.images24x24.Images.SetKeyName(22, "back_24 (2).png")
        Me.images24x24.Images.SetKeyName(23, "insert_table_24 (2).png")
        Me.images24x24.Images.SetKeyName(24, "next_24.png")
        Me.images24x24.Images.SetKeyName(25, "realvista_development_automation_24.png")
        Me.images24x24.Images.SetKeyName(26, "erasure_write_24.png")
        Me.images24x24.Images.SetKeyName(27, "delete_24.png")
        '
        'RepositoryItemColorEdit1
        '
        Me.RepositoryItemColorEdit1.AutoHeight = False
        Me.RepositoryItemColorEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit1.Name = "RepositoryItemColorEdit1"
        '
        'images32x32
        '
        Me.images32x32.ImageSize = New System.Drawing.Size(32, 32)
        Me.images32x32.ImageStream = CType(resources.GetObject("images32x32.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images32x32.Images.SetKeyName(19, "divider_back_32.png")
        Me.images32x32.Images.SetKeyName(20, "divider_next_32.png")
        Me.images32x32.Images.SetKeyName(21, "divider_search_32.png")
        Me.images32x32.Images.SetKeyName(22, "back_32 (2).png")
        Me.images32x32.Images.SetKeyName(23, "insert_table_32 (2).png")
        Me.images32x32.Images.SetKeyName(24, "next_32.png")
        Me.images32x32.Images.SetKeyName(25, "realvista_development_automation_32.png")
        Me.images32x32.Images.SetKeyName(26, "erasure_write_32.png")
        Me.images32x32.Images.SetKeyName(27, "delete_32.png")
        '
        'images48x48
        '
        Me.images48x48.ImageSize = New System.Drawing.Size(48, 48)
        Me.images48x48.ImageStream = CType(resources.GetObject("images48x48.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images48x48.Images.SetKeyName(19, "divider_back_48.png")
        Me.images48x48.Images.SetKeyName(20, "divider_next_48.png")
        Me.images48x48.Images.SetKeyName(21, "divider_search_48.png")
        Me.images48x48.Images.SetKeyName(22, "back_48 (2).png")
        Me.images48x48.Images.SetKeyName(23, "insert_table_48 (2).png")
        Me.images48x48.Images.SetKeyName(24, "next_48.png")
        Me.images48x48.Images.SetKeyName(25, "realvista_development_automation_48.png")
        Me.images48x48.Images.SetKeyName(26, "erasure_write_48.png")
        Me.images48x48.Images.SetKeyName(27, "delete_48.png")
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
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.SplitContainerControl1)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.cfxStripChart)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.pcZoomFactor)
        Me.SplitContainerControl2.Size = New System.Drawing.Size(794, 525)
        Me.SplitContainerControl2.SplitterPosition = 237
        Me.SplitContainerControl2.TabIndex = 4
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.sbtnAutoChooseBestFilter)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.sbtnConfidenceLevel)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.sbtnChooseFilter)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.sbtnHighlightColours)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.gcOtherCounts)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.gcSnap)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.pic)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.gcViews)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lcRollingCalliperCount)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GridControlSpacings)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.lcPeaksAndHits)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(794, 237)
        Me.SplitContainerControl1.SplitterPosition = 595
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'sbtnAutoChooseBestFilter
        '
        Me.sbtnAutoChooseBestFilter.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnAutoChooseBestFilter.Appearance.Options.UseFont = True
        Me.sbtnAutoChooseBestFilter.Appearance.Options.UseTextOptions = True
        Me.sbtnAutoChooseBestFilter.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sbtnAutoChooseBestFilter.Location = New System.Drawing.Point(77, 176)
        Me.sbtnAutoChooseBestFilter.Name = "sbtnAutoChooseBestFilter"
        Me.sbtnAutoChooseBestFilter.Size = New System.Drawing.Size(63, 26)
        Me.sbtnAutoChooseBestFilter.TabIndex = 2
        Me.sbtnAutoChooseBestFilter.Text = "Auto..."
        Me.sbtnAutoChooseBestFilter.ToolTip = "Cycle through all available FIR filters and pick the one that provides the best r" & _
            "esults"
        '
        'sbtnConfidenceLevel
        '
        Me.sbtnConfidenceLevel.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnConfidenceLevel.Appearance.Options.UseFont = True
        Me.sbtnConfidenceLevel.Appearance.Options.UseTextOptions = True
        Me.sbtnConfidenceLevel.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sbtnConfidenceLevel.Location = New System.Drawing.Point(12, 206)
        Me.sbtnConfidenceLevel.Name = "sbtnConfidenceLevel"
        Me.sbtnConfidenceLevel.Size = New System.Drawing.Size(128, 26)
        Me.sbtnConfidenceLevel.TabIndex = 3
        Me.sbtnConfidenceLevel.Text = "C. L. = ..."
        Me.sbtnConfidenceLevel.ToolTip = "Confidence Level"
        '
        'sbtnChooseFilter
        '
        Me.sbtnChooseFilter.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnChooseFilter.Appearance.Options.UseFont = True
        Me.sbtnChooseFilter.Appearance.Options.UseTextOptions = True
        Me.sbtnChooseFilter.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sbtnChooseFilter.Location = New System.Drawing.Point(12, 176)
        Me.sbtnChooseFilter.Name = "sbtnChooseFilter"
        Me.sbtnChooseFilter.Size = New System.Drawing.Size(63, 26)
        Me.sbtnChooseFilter.TabIndex = 1
        Me.sbtnChooseFilter.Text = "Filter..."
        Me.sbtnChooseFilter.ToolTip = "Change current FIR filter"
        '
        'sbtnHighlightColours
        '
        Me.sbtnHighlightColours.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnHighlightColours.Appearance.Options.UseFont = True
        Me.sbtnHighlightColours.Appearance.Options.UseTextOptions = True
        Me.sbtnHighlightColours.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sbtnHighlightColours.Location = New System.Drawing.Point(12, 146)
        Me.sbtnHighlightColours.Name = "sbtnHighlightColours"
        Me.sbtnHighlightColours.Size = New System.Drawing.Size(128, 26)
        Me.sbtnHighlightColours.TabIndex = 0
        Me.sbtnHighlightColours.Text = "Highlight Colours..."
        '
        'gcOtherCounts
        '
        Me.gcOtherCounts.Controls.Add(Me.lcEventBasedCount)
        Me.gcOtherCounts.Controls.Add(Me.lcPeakBasedCount)
        Me.gcOtherCounts.Controls.Add(Me.lcManuallyEnteredCount)
        Me.gcOtherCounts.Controls.Add(Me.lcAcousticVelocityCount)
        Me.gcOtherCounts.Controls.Add(Me.lcTenCollarCount)
        Me.gcOtherCounts.Location = New System.Drawing.Point(374, 12)
        Me.gcOtherCounts.Name = "gcOtherCounts"
        Me.gcOtherCounts.Size = New System.Drawing.Size(208, 120)
        Me.gcOtherCounts.TabIndex = 5
        Me.gcOtherCounts.Text = "Other Counts"
        '
        'lcEventBasedCount
        '
        Me.lcEventBasedCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcEventBasedCount.AutoEllipsis = True
        Me.lcEventBasedCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcEventBasedCount.Location = New System.Drawing.Point(5, 101)
        Me.lcEventBasedCount.Name = "lcEventBasedCount"
        Me.lcEventBasedCount.Size = New System.Drawing.Size(195, 13)
        Me.lcEventBasedCount.TabIndex = 14
        Me.lcEventBasedCount.Text = "lcEventBasedCount"
        '
        'lcPeakBasedCount
        '
        Me.lcPeakBasedCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcPeakBasedCount.AutoEllipsis = True
        Me.lcPeakBasedCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcPeakBasedCount.Location = New System.Drawing.Point(5, 82)
        Me.lcPeakBasedCount.Name = "lcPeakBasedCount"
        Me.lcPeakBasedCount.Size = New System.Drawing.Size(195, 13)
        Me.lcPeakBasedCount.TabIndex = 13
        Me.lcPeakBasedCount.Text = "lcPeakBasedCount"
        '
        'lcManuallyEnteredCount
        '
        Me.lcManuallyEnteredCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcManuallyEnteredCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcManuallyEnteredCount.AutoEllipsis = True
        Me.lcManuallyEnteredCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcManuallyEnteredCount.Location = New System.Drawing.Point(5, 63)
        Me.lcManuallyEnteredCount.Name = "lcManuallyEnteredCount"
        Me.lcManuallyEnteredCount.Size = New System.Drawing.Size(195, 13)
        Me.lcManuallyEnteredCount.TabIndex = 12
        Me.lcManuallyEnteredCount.Text = "lcManuallyEnteredCount"
        '
        'lcAcousticVelocityCount
        '
        Me.lcAcousticVelocityCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcAcousticVelocityCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcAcousticVelocityCount.AutoEllipsis = True
        Me.lcAcousticVelocityCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcAcousticVelocityCount.Location = New System.Drawing.Point(5, 44)
        Me.lcAcousticVelocityCount.Name = "lcAcousticVelocityCount"
        Me.lcAcousticVelocityCount.Size = New System.Drawing.Size(195, 13)
        Me.lcAcousticVelocityCount.TabIndex = 11
        Me.lcAcousticVelocityCount.Text = "lcAcousticVelocityCount"
        '
        'lcTenCollarCount
        '
        Me.lcTenCollarCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcTenCollarCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcTenCollarCount.AutoEllipsis = True
        Me.lcTenCollarCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcTenCollarCount.Location = New System.Drawing.Point(5, 25)
        Me.lcTenCollarCount.Name = "lcTenCollarCount"
        Me.lcTenCollarCount.Size = New System.Drawing.Size(195, 13)
        Me.lcTenCollarCount.TabIndex = 10
        Me.lcTenCollarCount.Text = "lcTenCollarCount"
        '
        'gcSnap
        '
        Me.gcSnap.Controls.Add(Me.LabelControl4)
        Me.gcSnap.Controls.Add(Me.LabelControl3)
        Me.gcSnap.Controls.Add(Me.LabelControl1)
        Me.gcSnap.Controls.Add(Me.seditSnapToleranceCollars)
        Me.gcSnap.Controls.Add(Me.ceditSnapToPeaks)
        Me.gcSnap.Location = New System.Drawing.Point(160, 138)
        Me.gcSnap.Name = "gcSnap"
        Me.gcSnap.Size = New System.Drawing.Size(422, 69)
        Me.gcSnap.TabIndex = 6
        Me.gcSnap.Text = "Snap Control"
        '
        'LabelControl4
        '
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(7, 48)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(399, 13)
        Me.LabelControl4.TabIndex = 5
        Me.LabelControl4.Text = "of the selected location, as per the most recent 10-collar spacing."
        '
        'LabelControl3
        '
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(376, 26)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "collar(s)"
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(97, 26)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(155, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "when the nearest Peak is within"
        '
        'seditSnapToleranceCollars
        '
        Me.seditSnapToleranceCollars.EditValue = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.seditSnapToleranceCollars.Location = New System.Drawing.Point(280, 23)
        Me.seditSnapToleranceCollars.Name = "seditSnapToleranceCollars"
        Me.seditSnapToleranceCollars.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.seditSnapToleranceCollars.Properties.DisplayFormat.FormatString = "0.000"
        Me.seditSnapToleranceCollars.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditSnapToleranceCollars.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditSnapToleranceCollars.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditSnapToleranceCollars.Properties.MaxValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.seditSnapToleranceCollars.Properties.MinValue = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.seditSnapToleranceCollars.Size = New System.Drawing.Size(70, 20)
        Me.seditSnapToleranceCollars.TabIndex = 3
        '
        'ceditSnapToPeaks
        '
        Me.ceditSnapToPeaks.Location = New System.Drawing.Point(5, 23)
        Me.ceditSnapToPeaks.Name = "ceditSnapToPeaks"
        Me.ceditSnapToPeaks.Properties.Caption = "Snap to Peaks"
        Me.ceditSnapToPeaks.Size = New System.Drawing.Size(96, 19)
        Me.ceditSnapToPeaks.TabIndex = 0
        '
        'pic
        '
        Me.pic.Image = CType(resources.GetObject("pic.Image"), System.Drawing.Image)
        Me.pic.Location = New System.Drawing.Point(12, 12)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(128, 128)
        Me.pic.TabIndex = 10
        Me.pic.TabStop = False
        '
        'gcViews
        '
        Me.gcViews.Controls.Add(Me.ceditPeaksOnlyData)
        Me.gcViews.Controls.Add(Me.ceditViewCollarFilter)
        Me.gcViews.Controls.Add(Me.ceditViewAveragedData)
        Me.gcViews.Location = New System.Drawing.Point(160, 12)
        Me.gcViews.Name = "gcViews"
        Me.gcViews.Size = New System.Drawing.Size(208, 120)
        Me.gcViews.TabIndex = 4
        Me.gcViews.Text = "Chart Views"
        '
        'ceditPeaksOnlyData
        '
        Me.ceditPeaksOnlyData.Location = New System.Drawing.Point(20, 94)
        Me.ceditPeaksOnlyData.Name = "ceditPeaksOnlyData"
        Me.ceditPeaksOnlyData.Properties.Caption = "Peaks Only"
        Me.ceditPeaksOnlyData.Size = New System.Drawing.Size(178, 19)
        Me.ceditPeaksOnlyData.TabIndex = 2
        '
        'ceditViewCollarFilter
        '
        Me.ceditViewCollarFilter.Location = New System.Drawing.Point(20, 59)
        Me.ceditViewCollarFilter.Name = "ceditViewCollarFilter"
        Me.ceditViewCollarFilter.Properties.Caption = "Collar Filtered Data"
        Me.ceditViewCollarFilter.Size = New System.Drawing.Size(178, 19)
        Me.ceditViewCollarFilter.TabIndex = 1
        '
        'ceditViewAveragedData
        '
        Me.ceditViewAveragedData.Location = New System.Drawing.Point(20, 24)
        Me.ceditViewAveragedData.Name = "ceditViewAveragedData"
        Me.ceditViewAveragedData.Properties.Caption = "Auto-Gained (+ Averaged) Data"
        Me.ceditViewAveragedData.Size = New System.Drawing.Size(178, 19)
        Me.ceditViewAveragedData.TabIndex = 0
        '
        'lcRollingCalliperCount
        '
        Me.lcRollingCalliperCount.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcRollingCalliperCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcRollingCalliperCount.AutoEllipsis = True
        Me.lcRollingCalliperCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcRollingCalliperCount.Location = New System.Drawing.Point(160, 213)
        Me.lcRollingCalliperCount.Name = "lcRollingCalliperCount"
        Me.lcRollingCalliperCount.Size = New System.Drawing.Size(422, 19)
        Me.lcRollingCalliperCount.TabIndex = 7
        Me.lcRollingCalliperCount.Text = "lcRollingCalliperCount"
        '
        'GridControlSpacings
        '
        Me.GridControlSpacings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlSpacings.Location = New System.Drawing.Point(0, 0)
        Me.GridControlSpacings.LookAndFeel.SkinName = "Stardust"
        Me.GridControlSpacings.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlSpacings.MainView = Me.GridViewSpacings
        Me.GridControlSpacings.Name = "GridControlSpacings"
        Me.GridControlSpacings.Size = New System.Drawing.Size(194, 214)
        Me.GridControlSpacings.TabIndex = 0
        Me.GridControlSpacings.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewSpacings})
        '
        'GridViewSpacings
        '
        Me.GridViewSpacings.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridViewSpacings.AppearancePrint.EvenRow.Options.UseTextOptions = True
        Me.GridViewSpacings.AppearancePrint.EvenRow.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisWord
        Me.GridViewSpacings.AppearancePrint.GroupRow.BackColor = System.Drawing.Color.SeaShell
        Me.GridViewSpacings.AppearancePrint.GroupRow.Options.UseBackColor = True
        Me.GridViewSpacings.AppearancePrint.GroupRow.Options.UseTextOptions = True
        Me.GridViewSpacings.AppearancePrint.GroupRow.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisWord
        Me.GridViewSpacings.AppearancePrint.HeaderPanel.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GridViewSpacings.AppearancePrint.HeaderPanel.Options.UseBackColor = True
        Me.GridViewSpacings.AppearancePrint.HeaderPanel.Options.UseTextOptions = True
        Me.GridViewSpacings.AppearancePrint.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridViewSpacings.AppearancePrint.HeaderPanel.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisPath
        Me.GridViewSpacings.AppearancePrint.HeaderPanel.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.GridViewSpacings.AppearancePrint.OddRow.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.GridViewSpacings.AppearancePrint.OddRow.Options.UseBackColor = True
        Me.GridViewSpacings.AppearancePrint.OddRow.Options.UseTextOptions = True
        Me.GridViewSpacings.AppearancePrint.OddRow.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisWord
        Me.GridViewSpacings.AppearancePrint.Row.Options.UseTextOptions = True
        Me.GridViewSpacings.AppearancePrint.Row.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisWord
        Me.GridViewSpacings.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GridViewSpacings.GridControl = Me.GridControlSpacings
        Me.GridViewSpacings.Name = "GridViewSpacings"
        Me.GridViewSpacings.OptionsBehavior.Editable = False
        Me.GridViewSpacings.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewSpacings.OptionsCustomization.AllowFilter = False
        Me.GridViewSpacings.OptionsCustomization.AllowGroup = False
        Me.GridViewSpacings.OptionsCustomization.AllowSort = False
        Me.GridViewSpacings.OptionsLayout.Columns.StoreAllOptions = True
        Me.GridViewSpacings.OptionsLayout.Columns.StoreAppearance = True
        Me.GridViewSpacings.OptionsMenu.EnableColumnMenu = False
        Me.GridViewSpacings.OptionsMenu.EnableFooterMenu = False
        Me.GridViewSpacings.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridViewSpacings.OptionsPrint.EnableAppearanceOddRow = True
        Me.GridViewSpacings.OptionsPrint.ExpandAllDetails = True
        Me.GridViewSpacings.OptionsPrint.PrintDetails = True
        Me.GridViewSpacings.OptionsPrint.PrintFooter = False
        Me.GridViewSpacings.OptionsPrint.PrintGroupFooter = False
        Me.GridViewSpacings.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewSpacings.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewSpacings.OptionsView.ShowGroupPanel = False
        Me.GridViewSpacings.OptionsView.ShowHorizontalLines = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewSpacings.OptionsView.ShowIndicator = False
        Me.GridViewSpacings.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[False]
        '
        'lcPeaksAndHits
        '
        Me.lcPeaksAndHits.Appearance.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lcPeaksAndHits.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcPeaksAndHits.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lcPeaksAndHits.AutoEllipsis = True
        Me.lcPeaksAndHits.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcPeaksAndHits.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.lcPeaksAndHits.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lcPeaksAndHits.Location = New System.Drawing.Point(0, 214)
        Me.lcPeaksAndHits.Name = "lcPeaksAndHits"
        Me.lcPeaksAndHits.Size = New System.Drawing.Size(194, 23)
        Me.lcPeaksAndHits.TabIndex = 0
        Me.lcPeaksAndHits.Text = "lcPeaksAndHits"
        '
        'cfxStripChart
        '
        Me.cfxStripChart.AllSeries.MarkerShape = ChartFX.WinForms.MarkerShape.None
        Me.cfxStripChart.AxisX.AutoScroll = True
        GridLine1.Alignment = System.Drawing.StringAlignment.Far
        GridLine1.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        GridLine1.LineAlignment = System.Drawing.StringAlignment.Far
        GridLine1.Text = "Data Start"
        GridLine1.Value = 1
        GridLine1.Width = 3
        GridLine7.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        GridLine7.Text = "Fluid Kick"
        GridLine7.Value = 6
        GridLine7.Width = 3
        GridLine8.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        GridLine8.Style = System.Drawing.Drawing2D.DashStyle.Dot
        GridLine8.Text = "0"
        GridLine8.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        GridLine8.Value = 1
        GridLine9.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        GridLine9.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        GridLine9.Font = New System.Drawing.Font("Tahoma", 8.25!)
        GridLine9.Text = "1"
        GridLine9.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        GridLine10.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        GridLine10.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        GridLine10.Font = New System.Drawing.Font("Tahoma", 8.25!)
        GridLine10.Text = "2"
        GridLine10.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        GridLine11.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        GridLine11.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        GridLine11.Font = New System.Drawing.Font("Tahoma", 8.25!)
        GridLine11.Text = "3"
        GridLine11.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        GridLine12.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        GridLine12.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        GridLine12.Font = New System.Drawing.Font("Tahoma", 8.25!)
        GridLine12.Text = "4"
        GridLine12.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        GridLine13.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        GridLine13.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        GridLine13.Font = New System.Drawing.Font("Tahoma", 8.25!)
        GridLine13.Text = "5"
        GridLine13.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        GridLine14.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        GridLine14.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        GridLine14.Font = New System.Drawing.Font("Tahoma", 8.25!)
        GridLine14.Text = "6"
        GridLine14.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        GridLine2.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        GridLine2.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        GridLine2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        GridLine2.Text = "7"
        GridLine2.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        GridLine3.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        GridLine3.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        GridLine3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        GridLine3.Text = "8"
        GridLine3.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        GridLine4.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        GridLine4.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        GridLine4.Font = New System.Drawing.Font("Tahoma", 8.25!)
        GridLine4.Text = "9"
        GridLine4.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        GridLine5.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        GridLine5.Text = "10"
        GridLine5.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        GridLine5.Value = 2
        Me.cfxStripChart.AxisX.CustomGridLines.AddRange(New ChartFX.WinForms.CustomGridLine() {GridLine1, GridLine7, GridLine8, GridLine9, GridLine10, GridLine11, GridLine12, GridLine13, GridLine14, GridLine2, GridLine3, GridLine4, GridLine5})
        Me.cfxStripChart.AxisX.LabelAngle = CType(45, Short)
        Me.cfxStripChart.AxisX.LabelsFormat.Decimals = 1
        Me.cfxStripChart.AxisX.LabelsFormat.Format = ChartFX.WinForms.AxisFormat.Number
        Me.cfxStripChart.AxisX.Max = 30
        Me.cfxStripChart.AxisX.Min = 0
        Me.cfxStripChart.AxisX.MinorStep = 0.5
        AxisSection1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        AxisSection1.From = 2.5
        AxisSection1.Text = "10-Collar Spacing"
        AxisSection1.To = 3.9
        Me.cfxStripChart.AxisX.Sections.AddRange(New ChartFX.WinForms.AxisSection() {AxisSection1})
        Me.cfxStripChart.AxisX.Title.Text = "SECONDS"
        Me.cfxStripChart.AxisY.Title.Text = ""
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
        Me.cfxStripChart.MainPane.Title.Text = ""
        Me.cfxStripChart.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cfxStripChart.Name = "cfxStripChart"
        Me.cfxStripChart.RandomData.Points = 5
        Me.cfxStripChart.RandomData.Style = ChartFX.WinForms.RandomDataStyles.Range
        SeriesAttributes1.AlternateColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(46, Byte), Integer))
        SeriesAttributes1.Color = System.Drawing.Color.Purple
        SeriesAttributes1.Line.Width = CType(1, Short)
        SeriesAttributes2.AlternateColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(56, Byte), Integer))
        SeriesAttributes2.Color = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(45, Byte), Integer))
        SeriesAttributes2.Line.Width = CType(1, Short)
        SeriesAttributes3.AlternateColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(53, Byte), Integer))
        SeriesAttributes3.Color = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(70, Byte), Integer))
        SeriesAttributes3.Line.Width = CType(3, Short)
        Me.cfxStripChart.Series.AddRange(New ChartFX.WinForms.SeriesAttributes() {SeriesAttributes1, SeriesAttributes2, SeriesAttributes3})
        Me.cfxStripChart.Size = New System.Drawing.Size(794, 259)
        Me.cfxStripChart.TabIndex = 0
        '
        'pcZoomFactor
        '
        Me.pcZoomFactor.Controls.Add(Me.ztbcZoomFactor)
        Me.pcZoomFactor.Controls.Add(Me.lcZoomFactor)
        Me.pcZoomFactor.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pcZoomFactor.Location = New System.Drawing.Point(0, 259)
        Me.pcZoomFactor.Name = "pcZoomFactor"
        Me.pcZoomFactor.Size = New System.Drawing.Size(794, 24)
        Me.pcZoomFactor.TabIndex = 2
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
        Me.ztbcZoomFactor.Size = New System.Drawing.Size(760, 20)
        Me.ztbcZoomFactor.TabIndex = 0
        Me.ztbcZoomFactor.Value = 1
        '
        'lcZoomFactor
        '
        Me.lcZoomFactor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcZoomFactor.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lcZoomFactor.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcZoomFactor.Dock = System.Windows.Forms.DockStyle.Right
        Me.lcZoomFactor.Location = New System.Drawing.Point(762, 2)
        Me.lcZoomFactor.Name = "lcZoomFactor"
        Me.lcZoomFactor.Size = New System.Drawing.Size(30, 20)
        Me.lcZoomFactor.TabIndex = 1
        Me.lcZoomFactor.Text = "x 1"
        '
        'dxfrmWiz_PerformRollingCount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 542)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl2)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 580)
        Me.Name = "dxfrmWiz_PerformRollingCount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "dxfrmWiz_PerformRollingCount"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ViewShotBarManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images16x16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images24x24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images32x32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images48x48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.gcOtherCounts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcOtherCounts.ResumeLayout(False)
        CType(Me.gcSnap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcSnap.ResumeLayout(False)
        CType(Me.seditSnapToleranceCollars.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditSnapToPeaks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcViews, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcViews.ResumeLayout(False)
        CType(Me.ceditPeaksOnlyData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewCollarFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewAveragedData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlSpacings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewSpacings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cfxStripChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcZoomFactor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcZoomFactor.ResumeLayout(False)
        Me.pcZoomFactor.PerformLayout()
        CType(Me.ztbcZoomFactor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ztbcZoomFactor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
