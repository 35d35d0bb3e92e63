<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmWiz_PickKick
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
        Me.components = New System.ComponentModel.Container()
        Dim CustomGridLine14 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim CustomGridLine15 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim CustomGridLine16 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim AxisSection9 As ChartFX.WinForms.AxisSection = New ChartFX.WinForms.AxisSection()
        Dim CustomGridLine1 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim CustomGridLine2 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim CustomGridLine3 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim CustomGridLine4 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim CustomGridLine5 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim CustomGridLine6 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim CustomGridLine7 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim CustomGridLine8 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim CustomGridLine9 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim CustomGridLine10 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim CustomGridLine11 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim CustomGridLine12 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim CustomGridLine13 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim CustomGridLine17 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine()
        Dim AxisSection1 As ChartFX.WinForms.AxisSection = New ChartFX.WinForms.AxisSection()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmWiz_PickKick))
        Me.ViewShotBarManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barStatus = New DevExpress.XtraBars.Bar()
        Me.bbiDetectKick = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiCancel = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiAccept = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.images16x16 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.bbiDetectStart = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiAcousticVelocityCount = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiRemoveEvent = New DevExpress.XtraBars.BarButtonItem()
        Me.images24x24 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.images32x32 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.images48x48 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.gcViews = New DevExpress.XtraEditors.GroupControl()
        Me.ceditViewStartDataTrace = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditPeaksOnlyData = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditViewCollarFilter = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditViewAveragedData = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditViewFluidKickFilter = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditViewRawSignal = New DevExpress.XtraEditors.CheckEdit()
        Me.lcReturnTime = New DevExpress.XtraEditors.LabelControl()
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.cfxFull = New ChartFX.WinForms.Chart()
        Me.cfxStripChart = New ChartFX.WinForms.Chart()
        Me.pcZoomFactor = New DevExpress.XtraEditors.PanelControl()
        Me.ztbcZoomFactor = New DevExpress.XtraEditors.ZoomTrackBarControl()
        Me.lcZoomFactor = New DevExpress.XtraEditors.LabelControl()
        CType(Me.ViewShotBarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images16x16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images24x24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images32x32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images48x48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.gcViews, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcViews.SuspendLayout()
        CType(Me.ceditViewStartDataTrace.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditPeaksOnlyData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewCollarFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewAveragedData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewFluidKickFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewRawSignal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.barStatus.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bbiDetectKick), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiCancel), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiAccept)})
        Me.barStatus.OptionsBar.AllowQuickCustomization = False
        Me.barStatus.OptionsBar.DrawDragBorder = False
        Me.barStatus.OptionsBar.UseWholeRow = True
        Me.barStatus.Text = "Status bar"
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
        'images16x16
        '
        Me.images16x16.ImageStream = CType(resources.GetObject("images16x16.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images16x16.Images.SetKeyName(14, "Erase_Event_Marker_16.png")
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
        'bbiAcousticVelocityCount
        '
        Me.bbiAcousticVelocityCount.Caption = "Acoustic Velocity Count..."
        Me.bbiAcousticVelocityCount.Id = 4
        Me.bbiAcousticVelocityCount.ImageIndex = 11
        Me.bbiAcousticVelocityCount.LargeImageIndex = 11
        Me.bbiAcousticVelocityCount.Name = "bbiAcousticVelocityCount"
        Me.bbiAcousticVelocityCount.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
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
        'bbiRemoveEvent
        '
        Me.bbiRemoveEvent.Caption = "Remove Event"
        Me.bbiRemoveEvent.Id = 7
        Me.bbiRemoveEvent.ImageIndex = 14
        Me.bbiRemoveEvent.LargeImageIndex = 14
        Me.bbiRemoveEvent.Name = "bbiRemoveEvent"
        Me.bbiRemoveEvent.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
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
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.gcViews)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lcReturnTime)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.SplitContainerControl3)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.pcZoomFactor)
        Me.SplitContainerControl2.Size = New System.Drawing.Size(784, 515)
        Me.SplitContainerControl2.SplitterPosition = 111
        Me.SplitContainerControl2.TabIndex = 4
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'gcViews
        '
        Me.gcViews.Controls.Add(Me.ceditViewStartDataTrace)
        Me.gcViews.Controls.Add(Me.ceditPeaksOnlyData)
        Me.gcViews.Controls.Add(Me.ceditViewCollarFilter)
        Me.gcViews.Controls.Add(Me.ceditViewAveragedData)
        Me.gcViews.Controls.Add(Me.ceditViewFluidKickFilter)
        Me.gcViews.Controls.Add(Me.ceditViewRawSignal)
        Me.gcViews.Location = New System.Drawing.Point(0, 0)
        Me.gcViews.Name = "gcViews"
        Me.gcViews.Size = New System.Drawing.Size(781, 78)
        Me.gcViews.TabIndex = 0
        Me.gcViews.Text = "Chart Views"
        '
        'ceditViewStartDataTrace
        '
        Me.ceditViewStartDataTrace.EditValue = True
        Me.ceditViewStartDataTrace.Location = New System.Drawing.Point(641, 49)
        Me.ceditViewStartDataTrace.Name = "ceditViewStartDataTrace"
        Me.ceditViewStartDataTrace.Properties.Caption = "Start-of-Data Trace"
        Me.ceditViewStartDataTrace.Size = New System.Drawing.Size(118, 19)
        Me.ceditViewStartDataTrace.TabIndex = 6
        '
        'ceditPeaksOnlyData
        '
        Me.ceditPeaksOnlyData.Location = New System.Drawing.Point(325, 49)
        Me.ceditPeaksOnlyData.Name = "ceditPeaksOnlyData"
        Me.ceditPeaksOnlyData.Properties.Caption = "Peaks Only"
        Me.ceditPeaksOnlyData.Size = New System.Drawing.Size(118, 19)
        Me.ceditPeaksOnlyData.TabIndex = 4
        '
        'ceditViewCollarFilter
        '
        Me.ceditViewCollarFilter.Location = New System.Drawing.Point(17, 49)
        Me.ceditViewCollarFilter.Name = "ceditViewCollarFilter"
        Me.ceditViewCollarFilter.Properties.Caption = "Collar-Filtered Data"
        Me.ceditViewCollarFilter.Size = New System.Drawing.Size(118, 19)
        Me.ceditViewCollarFilter.TabIndex = 3
        '
        'ceditViewAveragedData
        '
        Me.ceditViewAveragedData.Location = New System.Drawing.Point(641, 24)
        Me.ceditViewAveragedData.Name = "ceditViewAveragedData"
        Me.ceditViewAveragedData.Properties.Caption = "Auto-Gained Data"
        Me.ceditViewAveragedData.Size = New System.Drawing.Size(118, 19)
        Me.ceditViewAveragedData.TabIndex = 2
        '
        'ceditViewFluidKickFilter
        '
        Me.ceditViewFluidKickFilter.EditValue = True
        Me.ceditViewFluidKickFilter.Location = New System.Drawing.Point(325, 24)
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
        'lcReturnTime
        '
        Me.lcReturnTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcReturnTime.AutoEllipsis = True
        Me.lcReturnTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcReturnTime.Location = New System.Drawing.Point(26, 84)
        Me.lcReturnTime.Name = "lcReturnTime"
        Me.lcReturnTime.Size = New System.Drawing.Size(733, 13)
        Me.lcReturnTime.TabIndex = 5
        Me.lcReturnTime.Text = "lcReturnTime"
        '
        'SplitContainerControl3
        '
        Me.SplitContainerControl3.Dock = System.Windows.Forms.DockStyle.Fill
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
        Me.SplitContainerControl3.Size = New System.Drawing.Size(784, 375)
        Me.SplitContainerControl3.SplitterPosition = 165
        Me.SplitContainerControl3.TabIndex = 1
        Me.SplitContainerControl3.Text = "SplitContainerControl3"
        '
        'cfxFull
        '
        Me.cfxFull.AllSeries.Line.Width = CType(0, Short)
        Me.cfxFull.AllSeries.MarkerShape = ChartFX.WinForms.MarkerShape.None
        Me.cfxFull.AllSeries.MarkerSize = CType(0, Short)
        CustomGridLine14.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine14.Color = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(180, Byte), Integer))
        CustomGridLine14.LineAlignment = System.Drawing.StringAlignment.Far
        CustomGridLine14.Text = "Data Start"
        CustomGridLine14.Value = 1.0R
        CustomGridLine15.Color = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(0, Byte), Integer))
        CustomGridLine15.LineAlignment = System.Drawing.StringAlignment.Far
        CustomGridLine15.Text = "Fluid Kick"
        CustomGridLine15.Value = 6.0R
        CustomGridLine16.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine16.Color = System.Drawing.Color.Pink
        CustomGridLine16.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CustomGridLine16.Text = "Event"
        CustomGridLine16.Value = 5.0R
        CustomGridLine16.Width = CType(3, Short)
        Me.cfxFull.AxisX.CustomGridLines.AddRange(New ChartFX.WinForms.CustomGridLine() {CustomGridLine14, CustomGridLine15, CustomGridLine16})
        Me.cfxFull.AxisX.LabelAngle = CType(45, Short)
        Me.cfxFull.AxisX.LabelsFormat.Format = ChartFX.WinForms.AxisFormat.Number
        Me.cfxFull.AxisX.Max = 30.0R
        Me.cfxFull.AxisX.Min = 0.0R
        AxisSection9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        AxisSection9.From = 2.5R
        AxisSection9.Text = "10-Collar Spacing"
        AxisSection9.To = 3.9R
        Me.cfxFull.AxisX.Sections.AddRange(New ChartFX.WinForms.AxisSection() {AxisSection9})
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
        Me.cfxFull.RandomData.Series = 6
        Me.cfxFull.RandomData.Style = ChartFX.WinForms.RandomDataStyles.Sinus
        Me.cfxFull.Size = New System.Drawing.Size(784, 165)
        Me.cfxFull.TabIndex = 0
        '
        'cfxStripChart
        '
        Me.cfxStripChart.AllSeries.Line.Width = CType(0, Short)
        Me.cfxStripChart.AllSeries.MarkerShape = ChartFX.WinForms.MarkerShape.None
        Me.cfxStripChart.AxisX.AutoScroll = True
        CustomGridLine1.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine1.Color = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(180, Byte), Integer))
        CustomGridLine1.LineAlignment = System.Drawing.StringAlignment.Far
        CustomGridLine1.Text = "Data Start"
        CustomGridLine1.Value = 1.0R
        CustomGridLine2.Color = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(0, Byte), Integer))
        CustomGridLine2.LineAlignment = System.Drawing.StringAlignment.Far
        CustomGridLine2.Text = "Fluid Kick"
        CustomGridLine2.Value = 6.0R
        CustomGridLine3.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine3.Color = System.Drawing.Color.Pink
        CustomGridLine3.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CustomGridLine3.Text = "Event"
        CustomGridLine3.Value = 5.0R
        CustomGridLine3.Width = CType(3, Short)
        CustomGridLine4.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine4.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        CustomGridLine4.Style = System.Drawing.Drawing2D.DashStyle.Dot
        CustomGridLine4.Text = "0"
        CustomGridLine4.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        CustomGridLine4.Value = 1.0R
        CustomGridLine5.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine5.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        CustomGridLine5.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        CustomGridLine5.Font = New System.Drawing.Font("Tahoma", 8.25!)
        CustomGridLine5.Text = "1"
        CustomGridLine5.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        CustomGridLine6.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine6.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        CustomGridLine6.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        CustomGridLine6.Font = New System.Drawing.Font("Tahoma", 8.25!)
        CustomGridLine6.Text = "2"
        CustomGridLine6.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        CustomGridLine7.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine7.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        CustomGridLine7.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        CustomGridLine7.Font = New System.Drawing.Font("Tahoma", 8.25!)
        CustomGridLine7.Text = "3"
        CustomGridLine7.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        CustomGridLine8.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine8.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        CustomGridLine8.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        CustomGridLine8.Font = New System.Drawing.Font("Tahoma", 8.25!)
        CustomGridLine8.Text = "4"
        CustomGridLine8.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        CustomGridLine9.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine9.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        CustomGridLine9.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        CustomGridLine9.Font = New System.Drawing.Font("Tahoma", 8.25!)
        CustomGridLine9.Text = "5"
        CustomGridLine9.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        CustomGridLine10.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine10.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        CustomGridLine10.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        CustomGridLine10.Font = New System.Drawing.Font("Tahoma", 8.25!)
        CustomGridLine10.Text = "6"
        CustomGridLine10.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        CustomGridLine11.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine11.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        CustomGridLine11.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        CustomGridLine11.Font = New System.Drawing.Font("Tahoma", 8.25!)
        CustomGridLine11.Text = "7"
        CustomGridLine11.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        CustomGridLine12.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine12.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        CustomGridLine12.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        CustomGridLine12.Font = New System.Drawing.Font("Tahoma", 8.25!)
        CustomGridLine12.Text = "8"
        CustomGridLine12.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        CustomGridLine13.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine13.Color = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        CustomGridLine13.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        CustomGridLine13.Font = New System.Drawing.Font("Tahoma", 8.25!)
        CustomGridLine13.Text = "9"
        CustomGridLine13.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        CustomGridLine17.Alignment = System.Drawing.StringAlignment.Far
        CustomGridLine17.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        CustomGridLine17.Text = "10"
        CustomGridLine17.TextColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(34, Byte), Integer))
        CustomGridLine17.Value = 2.0R
        Me.cfxStripChart.AxisX.CustomGridLines.AddRange(New ChartFX.WinForms.CustomGridLine() {CustomGridLine1, CustomGridLine2, CustomGridLine3, CustomGridLine4, CustomGridLine5, CustomGridLine6, CustomGridLine7, CustomGridLine8, CustomGridLine9, CustomGridLine10, CustomGridLine11, CustomGridLine12, CustomGridLine13, CustomGridLine17})
        Me.cfxStripChart.AxisX.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.cfxStripChart.AxisX.LabelAngle = CType(45, Short)
        Me.cfxStripChart.AxisX.LabelsFormat.Decimals = 1
        Me.cfxStripChart.AxisX.LabelsFormat.Format = ChartFX.WinForms.AxisFormat.Number
        Me.cfxStripChart.AxisX.Max = 30.0R
        Me.cfxStripChart.AxisX.Min = 0.0R
        Me.cfxStripChart.AxisX.MinorStep = 0.5R
        AxisSection1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        AxisSection1.From = 2.5R
        AxisSection1.Text = "10-Collar Spacing"
        AxisSection1.To = 3.9R
        Me.cfxStripChart.AxisX.Sections.AddRange(New ChartFX.WinForms.AxisSection() {AxisSection1})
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
        Me.cfxStripChart.LegendBox.Dock = ChartFX.WinForms.DockArea.Left
        Me.cfxStripChart.LegendBox.Visible = False
        Me.cfxStripChart.Location = New System.Drawing.Point(0, 0)
        Me.cfxStripChart.MainPane.Title.Text = ""
        Me.cfxStripChart.Name = "cfxStripChart"
        Me.cfxStripChart.RandomData.Series = 6
        Me.cfxStripChart.RandomData.Style = ChartFX.WinForms.RandomDataStyles.Sinus
        Me.cfxStripChart.Size = New System.Drawing.Size(784, 205)
        Me.cfxStripChart.TabIndex = 0
        '
        'pcZoomFactor
        '
        Me.pcZoomFactor.Controls.Add(Me.ztbcZoomFactor)
        Me.pcZoomFactor.Controls.Add(Me.lcZoomFactor)
        Me.pcZoomFactor.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pcZoomFactor.Location = New System.Drawing.Point(0, 375)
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
        Me.lcZoomFactor.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcZoomFactor.Dock = System.Windows.Forms.DockStyle.Right
        Me.lcZoomFactor.Location = New System.Drawing.Point(752, 2)
        Me.lcZoomFactor.Name = "lcZoomFactor"
        Me.lcZoomFactor.Size = New System.Drawing.Size(30, 20)
        Me.lcZoomFactor.TabIndex = 1
        Me.lcZoomFactor.Text = "x 1"
        '
        'dxfrmWiz_PickKick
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
        Me.MinimumSize = New System.Drawing.Size(790, 570)
        Me.Name = "dxfrmWiz_PickKick"
        Me.Text = "dxfrmWiz_PickKick"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ViewShotBarManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images16x16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images24x24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images32x32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images48x48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.gcViews, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcViews.ResumeLayout(False)
        CType(Me.ceditViewStartDataTrace.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditPeaksOnlyData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewCollarFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewAveragedData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewFluidKickFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewRawSignal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents ViewShotBarManager As DevExpress.XtraBars.BarManager
    Friend WithEvents barStatus As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents bbiCancel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiAccept As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents images16x16 As DevExpress.Utils.ImageCollection
    Friend WithEvents images24x24 As DevExpress.Utils.ImageCollection
    Friend WithEvents images32x32 As DevExpress.Utils.ImageCollection
    Friend WithEvents images48x48 As DevExpress.Utils.ImageCollection
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents lcReturnTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pcZoomFactor As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lcZoomFactor As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ztbcZoomFactor As DevExpress.XtraEditors.ZoomTrackBarControl
    Friend WithEvents gcViews As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ceditViewCollarFilter As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditViewAveragedData As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditViewFluidKickFilter As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditViewRawSignal As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents bbiDetectStart As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiDetectKick As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiAcousticVelocityCount As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ceditPeaksOnlyData As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents bbiHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplitContainerControl3 As DevExpress.XtraEditors.SplitContainerControl
    Private WithEvents cfxFull As ChartFX.WinForms.Chart
    Private WithEvents cfxStripChart As ChartFX.WinForms.Chart
    Friend WithEvents bbiRemoveEvent As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ceditViewStartDataTrace As DevExpress.XtraEditors.CheckEdit
End Class
