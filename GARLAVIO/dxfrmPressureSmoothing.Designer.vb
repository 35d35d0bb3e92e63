<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmPressureSmoothing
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
        Me.components = New System.ComponentModel.Container
        Dim CustomGridLine1 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim CustomGridLine2 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim CustomGridLine3 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim CustomGridLine4 As ChartFX.WinForms.CustomGridLine = New ChartFX.WinForms.CustomGridLine
        Dim SeriesAttributes1 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes2 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes3 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmPressureSmoothing))
        Me.sbtnSave = New DevExpress.XtraEditors.SimpleButton
        Me.picGraph = New System.Windows.Forms.PictureBox
        Me.gcPointInfo = New DevExpress.XtraEditors.GroupControl
        Me.lcUWI = New DevExpress.XtraEditors.LabelControl
        Me.lcNotes = New DevExpress.XtraEditors.LabelControl
        Me.lcManuallyEnteredCount = New DevExpress.XtraEditors.LabelControl
        Me.lcAcousticVelocityCount = New DevExpress.XtraEditors.LabelControl
        Me.lcRollingCalliperCount = New DevExpress.XtraEditors.LabelControl
        Me.lcFixedCalliperCount = New DevExpress.XtraEditors.LabelControl
        Me.lcReturnTime = New DevExpress.XtraEditors.LabelControl
        Me.lcTemperature = New DevExpress.XtraEditors.LabelControl
        Me.lcPressure = New DevExpress.XtraEditors.LabelControl
        Me.lcShotTime = New DevExpress.XtraEditors.LabelControl
        Me.lcShotDate = New DevExpress.XtraEditors.LabelControl
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.pcViewSeries = New DevExpress.XtraEditors.PanelControl
        Me.rgVarianceType = New DevExpress.XtraEditors.RadioGroup
        Me.ceditViewSeries3 = New DevExpress.XtraEditors.CheckEdit
        Me.ceditViewSeries2 = New DevExpress.XtraEditors.CheckEdit
        Me.ceditViewSeries1 = New DevExpress.XtraEditors.CheckEdit
        Me.sbtnAdvancedSmoothingOptions = New DevExpress.XtraEditors.SimpleButton
        Me.seditSmoothingPercentage = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.pcSmoothingOptions = New DevExpress.XtraEditors.PanelControl
        Me.sbtnUpdatePlot = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnPrintPreview = New DevExpress.XtraEditors.SimpleButton
        Me.rgWaypoints = New DevExpress.XtraEditors.RadioGroup
        Me.sbtnAllWaypoints = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnRemoveWaypoints = New DevExpress.XtraEditors.SimpleButton
        Me.ceditLinearOffset = New DevExpress.XtraEditors.CheckEdit
        Me.seditLinearOffset = New DevExpress.XtraEditors.SpinEdit
        Me.cfxGraph = New ChartFX.WinForms.Chart
        Me.PopupMenuRubberBandBox = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.bbiMarkAsWaypoints = New DevExpress.XtraBars.BarButtonItem
        Me.bbiUnmarkAsWaypoints = New DevExpress.XtraBars.BarButtonItem
        Me.bbiToggleWaypoints = New DevExpress.XtraBars.BarButtonItem
        Me.bbiCancelRubberBand = New DevExpress.XtraBars.BarButtonItem
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        CType(Me.picGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcPointInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcPointInfo.SuspendLayout()
        CType(Me.pcViewSeries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcViewSeries.SuspendLayout()
        CType(Me.rgVarianceType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewSeries3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewSeries2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewSeries1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditSmoothingPercentage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcSmoothingOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcSmoothingOptions.SuspendLayout()
        CType(Me.rgWaypoints.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditLinearOffset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditLinearOffset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cfxGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenuRubberBandBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sbtnSave
        '
        Me.sbtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnSave.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnSave.Location = New System.Drawing.Point(645, 505)
        Me.sbtnSave.Name = "sbtnSave"
        Me.sbtnSave.Size = New System.Drawing.Size(127, 23)
        Me.sbtnSave.TabIndex = 1
        Me.sbtnSave.Text = "Save"
        Me.sbtnSave.ToolTip = "Accept pressure adjustments and save changes to shot data file(s)"
        '
        'picGraph
        '
        Me.picGraph.Image = CType(resources.GetObject("picGraph.Image"), System.Drawing.Image)
        Me.picGraph.Location = New System.Drawing.Point(12, 12)
        Me.picGraph.Name = "picGraph"
        Me.picGraph.Size = New System.Drawing.Size(128, 128)
        Me.picGraph.TabIndex = 6
        Me.picGraph.TabStop = False
        '
        'gcPointInfo
        '
        Me.gcPointInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gcPointInfo.AppearanceCaption.Options.UseTextOptions = True
        Me.gcPointInfo.AppearanceCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gcPointInfo.Controls.Add(Me.lcUWI)
        Me.gcPointInfo.Controls.Add(Me.lcNotes)
        Me.gcPointInfo.Controls.Add(Me.lcManuallyEnteredCount)
        Me.gcPointInfo.Controls.Add(Me.lcAcousticVelocityCount)
        Me.gcPointInfo.Controls.Add(Me.lcRollingCalliperCount)
        Me.gcPointInfo.Controls.Add(Me.lcFixedCalliperCount)
        Me.gcPointInfo.Controls.Add(Me.lcReturnTime)
        Me.gcPointInfo.Controls.Add(Me.lcTemperature)
        Me.gcPointInfo.Controls.Add(Me.lcPressure)
        Me.gcPointInfo.Controls.Add(Me.lcShotTime)
        Me.gcPointInfo.Controls.Add(Me.lcShotDate)
        Me.gcPointInfo.Location = New System.Drawing.Point(12, 146)
        Me.gcPointInfo.Name = "gcPointInfo"
        Me.gcPointInfo.Size = New System.Drawing.Size(128, 384)
        Me.gcPointInfo.TabIndex = 2
        Me.gcPointInfo.Text = "Information"
        Me.gcPointInfo.Visible = False
        '
        'lcUWI
        '
        Me.lcUWI.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcUWI.AutoEllipsis = True
        Me.lcUWI.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcUWI.Location = New System.Drawing.Point(20, 34)
        Me.lcUWI.Name = "lcUWI"
        Me.lcUWI.Size = New System.Drawing.Size(87, 13)
        Me.lcUWI.TabIndex = 0
        Me.lcUWI.Text = "lcUWI"
        '
        'lcNotes
        '
        Me.lcNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lcNotes.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcNotes.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lcNotes.AutoEllipsis = True
        Me.lcNotes.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcNotes.Location = New System.Drawing.Point(20, 259)
        Me.lcNotes.Name = "lcNotes"
        Me.lcNotes.Size = New System.Drawing.Size(87, 119)
        Me.lcNotes.TabIndex = 10
        Me.lcNotes.Text = "lcNotes"
        '
        'lcManuallyEnteredCount
        '
        Me.lcManuallyEnteredCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcManuallyEnteredCount.AutoEllipsis = True
        Me.lcManuallyEnteredCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcManuallyEnteredCount.Location = New System.Drawing.Point(20, 231)
        Me.lcManuallyEnteredCount.Name = "lcManuallyEnteredCount"
        Me.lcManuallyEnteredCount.Size = New System.Drawing.Size(87, 13)
        Me.lcManuallyEnteredCount.TabIndex = 9
        Me.lcManuallyEnteredCount.Text = "lcManuallyEnteredCount"
        '
        'lcAcousticVelocityCount
        '
        Me.lcAcousticVelocityCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcAcousticVelocityCount.AutoEllipsis = True
        Me.lcAcousticVelocityCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcAcousticVelocityCount.Location = New System.Drawing.Point(20, 212)
        Me.lcAcousticVelocityCount.Name = "lcAcousticVelocityCount"
        Me.lcAcousticVelocityCount.Size = New System.Drawing.Size(87, 13)
        Me.lcAcousticVelocityCount.TabIndex = 8
        Me.lcAcousticVelocityCount.Text = "lcAcousticVelocityCount"
        '
        'lcRollingCalliperCount
        '
        Me.lcRollingCalliperCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcRollingCalliperCount.AutoEllipsis = True
        Me.lcRollingCalliperCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcRollingCalliperCount.Location = New System.Drawing.Point(20, 193)
        Me.lcRollingCalliperCount.Name = "lcRollingCalliperCount"
        Me.lcRollingCalliperCount.Size = New System.Drawing.Size(87, 13)
        Me.lcRollingCalliperCount.TabIndex = 7
        Me.lcRollingCalliperCount.Text = "lcRollingCalliperCount"
        '
        'lcFixedCalliperCount
        '
        Me.lcFixedCalliperCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcFixedCalliperCount.AutoEllipsis = True
        Me.lcFixedCalliperCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcFixedCalliperCount.Location = New System.Drawing.Point(20, 174)
        Me.lcFixedCalliperCount.Name = "lcFixedCalliperCount"
        Me.lcFixedCalliperCount.Size = New System.Drawing.Size(87, 13)
        Me.lcFixedCalliperCount.TabIndex = 6
        Me.lcFixedCalliperCount.Text = "lcFixedCalliperCount"
        '
        'lcReturnTime
        '
        Me.lcReturnTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcReturnTime.AutoEllipsis = True
        Me.lcReturnTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcReturnTime.Location = New System.Drawing.Point(20, 149)
        Me.lcReturnTime.Name = "lcReturnTime"
        Me.lcReturnTime.Size = New System.Drawing.Size(87, 13)
        Me.lcReturnTime.TabIndex = 5
        Me.lcReturnTime.Text = "lcReturnTime"
        '
        'lcTemperature
        '
        Me.lcTemperature.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcTemperature.AutoEllipsis = True
        Me.lcTemperature.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcTemperature.Location = New System.Drawing.Point(20, 122)
        Me.lcTemperature.Name = "lcTemperature"
        Me.lcTemperature.Size = New System.Drawing.Size(87, 13)
        Me.lcTemperature.TabIndex = 4
        Me.lcTemperature.Text = "lcTemperature"
        '
        'lcPressure
        '
        Me.lcPressure.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcPressure.AutoEllipsis = True
        Me.lcPressure.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcPressure.Location = New System.Drawing.Point(20, 103)
        Me.lcPressure.Name = "lcPressure"
        Me.lcPressure.Size = New System.Drawing.Size(87, 13)
        Me.lcPressure.TabIndex = 3
        Me.lcPressure.Text = "lcPressure"
        '
        'lcShotTime
        '
        Me.lcShotTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcShotTime.AutoEllipsis = True
        Me.lcShotTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcShotTime.Location = New System.Drawing.Point(20, 84)
        Me.lcShotTime.Name = "lcShotTime"
        Me.lcShotTime.Size = New System.Drawing.Size(87, 13)
        Me.lcShotTime.TabIndex = 2
        Me.lcShotTime.Text = "lcShotTime"
        '
        'lcShotDate
        '
        Me.lcShotDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcShotDate.AutoEllipsis = True
        Me.lcShotDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcShotDate.Location = New System.Drawing.Point(20, 53)
        Me.lcShotDate.Name = "lcShotDate"
        Me.lcShotDate.Size = New System.Drawing.Size(87, 13)
        Me.lcShotDate.TabIndex = 1
        Me.lcShotDate.Text = "lcShotDate"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(645, 467)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(127, 23)
        Me.sbtnCancel.TabIndex = 0
        Me.sbtnCancel.Text = "Cancel"
        Me.sbtnCancel.ToolTip = "Discard changes"
        '
        'pcViewSeries
        '
        Me.pcViewSeries.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pcViewSeries.Controls.Add(Me.rgVarianceType)
        Me.pcViewSeries.Controls.Add(Me.ceditViewSeries3)
        Me.pcViewSeries.Controls.Add(Me.ceditViewSeries2)
        Me.pcViewSeries.Controls.Add(Me.ceditViewSeries1)
        Me.pcViewSeries.Location = New System.Drawing.Point(160, 429)
        Me.pcViewSeries.Name = "pcViewSeries"
        Me.pcViewSeries.Size = New System.Drawing.Size(479, 55)
        Me.pcViewSeries.TabIndex = 9
        '
        'rgVarianceType
        '
        Me.rgVarianceType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rgVarianceType.EditValue = "Percentage"
        Me.rgVarianceType.Location = New System.Drawing.Point(263, 27)
        Me.rgVarianceType.Name = "rgVarianceType"
        Me.rgVarianceType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("kPa", "kPa"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Percentage", "% of Total Scale")})
        Me.rgVarianceType.Size = New System.Drawing.Size(211, 23)
        Me.rgVarianceType.TabIndex = 3
        Me.rgVarianceType.Visible = False
        '
        'ceditViewSeries3
        '
        Me.ceditViewSeries3.Location = New System.Drawing.Point(5, 30)
        Me.ceditViewSeries3.Name = "ceditViewSeries3"
        Me.ceditViewSeries3.Properties.Caption = "Series 3"
        Me.ceditViewSeries3.Size = New System.Drawing.Size(252, 19)
        Me.ceditViewSeries3.TabIndex = 2
        '
        'ceditViewSeries2
        '
        Me.ceditViewSeries2.EditValue = True
        Me.ceditViewSeries2.Location = New System.Drawing.Point(160, 5)
        Me.ceditViewSeries2.Name = "ceditViewSeries2"
        Me.ceditViewSeries2.Properties.Caption = "Series 2"
        Me.ceditViewSeries2.Size = New System.Drawing.Size(319, 19)
        Me.ceditViewSeries2.TabIndex = 1
        '
        'ceditViewSeries1
        '
        Me.ceditViewSeries1.EditValue = True
        Me.ceditViewSeries1.Location = New System.Drawing.Point(5, 5)
        Me.ceditViewSeries1.Name = "ceditViewSeries1"
        Me.ceditViewSeries1.Properties.Caption = "Series 1"
        Me.ceditViewSeries1.Size = New System.Drawing.Size(116, 19)
        Me.ceditViewSeries1.TabIndex = 0
        '
        'sbtnAdvancedSmoothingOptions
        '
        Me.sbtnAdvancedSmoothingOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnAdvancedSmoothingOptions.Location = New System.Drawing.Point(349, 8)
        Me.sbtnAdvancedSmoothingOptions.Name = "sbtnAdvancedSmoothingOptions"
        Me.sbtnAdvancedSmoothingOptions.Size = New System.Drawing.Size(127, 23)
        Me.sbtnAdvancedSmoothingOptions.TabIndex = 3
        Me.sbtnAdvancedSmoothingOptions.Text = "Advanced..."
        Me.sbtnAdvancedSmoothingOptions.ToolTip = "Advanced options..."
        '
        'seditSmoothingPercentage
        '
        Me.seditSmoothingPercentage.EditValue = New Decimal(New Integer() {15, 0, 0, 0})
        Me.seditSmoothingPercentage.Location = New System.Drawing.Point(110, 8)
        Me.seditSmoothingPercentage.Name = "seditSmoothingPercentage"
        Me.seditSmoothingPercentage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.seditSmoothingPercentage.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditSmoothingPercentage.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditSmoothingPercentage.Properties.Mask.EditMask = "000"
        Me.seditSmoothingPercentage.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.seditSmoothingPercentage.Properties.MaxLength = 3
        Me.seditSmoothingPercentage.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.seditSmoothingPercentage.Size = New System.Drawing.Size(50, 20)
        Me.seditSmoothingPercentage.TabIndex = 1
        Me.seditSmoothingPercentage.ToolTip = "Percentage of all data points considered when smoothing any single point"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoEllipsis = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(5, 11)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(99, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Compensation %:"
        '
        'pcSmoothingOptions
        '
        Me.pcSmoothingOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pcSmoothingOptions.Controls.Add(Me.sbtnUpdatePlot)
        Me.pcSmoothingOptions.Controls.Add(Me.LabelControl1)
        Me.pcSmoothingOptions.Controls.Add(Me.sbtnAdvancedSmoothingOptions)
        Me.pcSmoothingOptions.Controls.Add(Me.seditSmoothingPercentage)
        Me.pcSmoothingOptions.Location = New System.Drawing.Point(160, 490)
        Me.pcSmoothingOptions.Name = "pcSmoothingOptions"
        Me.pcSmoothingOptions.Size = New System.Drawing.Size(481, 39)
        Me.pcSmoothingOptions.TabIndex = 10
        '
        'sbtnUpdatePlot
        '
        Me.sbtnUpdatePlot.Location = New System.Drawing.Point(166, 8)
        Me.sbtnUpdatePlot.Name = "sbtnUpdatePlot"
        Me.sbtnUpdatePlot.Size = New System.Drawing.Size(127, 23)
        Me.sbtnUpdatePlot.TabIndex = 2
        Me.sbtnUpdatePlot.Text = "Update"
        Me.sbtnUpdatePlot.ToolTip = "Update the plot"
        '
        'sbtnPrintPreview
        '
        Me.sbtnPrintPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnPrintPreview.Location = New System.Drawing.Point(645, 429)
        Me.sbtnPrintPreview.Name = "sbtnPrintPreview"
        Me.sbtnPrintPreview.Size = New System.Drawing.Size(127, 23)
        Me.sbtnPrintPreview.TabIndex = 11
        Me.sbtnPrintPreview.Text = "Print Preview..."
        Me.sbtnPrintPreview.ToolTip = "View a print preview of the plot..."
        '
        'rgWaypoints
        '
        Me.rgWaypoints.EditValue = "Toggle"
        Me.rgWaypoints.Location = New System.Drawing.Point(159, 12)
        Me.rgWaypoints.Name = "rgWaypoints"
        Me.rgWaypoints.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Default
        Me.rgWaypoints.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("None", "None"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Toggle", "Toggle Waypoints")})
        Me.rgWaypoints.Size = New System.Drawing.Size(226, 24)
        Me.rgWaypoints.TabIndex = 3
        '
        'sbtnAllWaypoints
        '
        Me.sbtnAllWaypoints.DialogResult = System.Windows.Forms.DialogResult.None
        Me.sbtnAllWaypoints.Location = New System.Drawing.Point(391, 12)
        Me.sbtnAllWaypoints.Name = "sbtnAllWaypoints"
        Me.sbtnAllWaypoints.Size = New System.Drawing.Size(62, 24)
        Me.sbtnAllWaypoints.TabIndex = 4
        Me.sbtnAllWaypoints.Text = "All"
        Me.sbtnAllWaypoints.ToolTip = "Set all points as Waypoints"
        '
        'sbtnRemoveWaypoints
        '
        Me.sbtnRemoveWaypoints.DialogResult = System.Windows.Forms.DialogResult.None
        Me.sbtnRemoveWaypoints.Location = New System.Drawing.Point(459, 12)
        Me.sbtnRemoveWaypoints.Name = "sbtnRemoveWaypoints"
        Me.sbtnRemoveWaypoints.Size = New System.Drawing.Size(62, 24)
        Me.sbtnRemoveWaypoints.TabIndex = 5
        Me.sbtnRemoveWaypoints.Text = "None"
        Me.sbtnRemoveWaypoints.ToolTip = "Remove all Waypoints"
        '
        'ceditLinearOffset
        '
        Me.ceditLinearOffset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ceditLinearOffset.Location = New System.Drawing.Point(555, 17)
        Me.ceditLinearOffset.Name = "ceditLinearOffset"
        Me.ceditLinearOffset.Properties.Caption = "Apply Linear Offset (kPa)"
        Me.ceditLinearOffset.Size = New System.Drawing.Size(149, 19)
        Me.ceditLinearOffset.TabIndex = 6
        Me.ceditLinearOffset.ToolTip = "Apply a linear offset to the resultant values"
        '
        'seditLinearOffset
        '
        Me.seditLinearOffset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.seditLinearOffset.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditLinearOffset.Enabled = False
        Me.seditLinearOffset.Location = New System.Drawing.Point(710, 16)
        Me.seditLinearOffset.Name = "seditLinearOffset"
        Me.seditLinearOffset.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.seditLinearOffset.Properties.DisplayFormat.FormatString = """###,##0.0##"""
        Me.seditLinearOffset.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditLinearOffset.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditLinearOffset.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.seditLinearOffset.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.seditLinearOffset.Properties.MinValue = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.seditLinearOffset.Size = New System.Drawing.Size(62, 20)
        Me.seditLinearOffset.TabIndex = 7
        Me.seditLinearOffset.ToolTip = "Amount to add/subtract"
        '
        'cfxGraph
        '
        Me.cfxGraph.AllSeries.Gallery = ChartFX.WinForms.Gallery.Scatter
        Me.cfxGraph.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CustomGridLine1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        CustomGridLine1.Style = System.Drawing.Drawing2D.DashStyle.Dot
        CustomGridLine1.Text = "X1"
        CustomGridLine1.Width = 3
        CustomGridLine2.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        CustomGridLine2.Style = System.Drawing.Drawing2D.DashStyle.Dot
        CustomGridLine2.Text = "X2"
        CustomGridLine2.Width = 3
        Me.cfxGraph.AxisX.CustomGridLines.AddRange(New ChartFX.WinForms.CustomGridLine() {CustomGridLine1, CustomGridLine2})
        Me.cfxGraph.AxisX.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxGraph.AxisX.LabelAngle = 45
        Me.cfxGraph.AxisX.LabelsFormat.Decimals = 1
        Me.cfxGraph.AxisX.Title.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxGraph.AxisX.Title.LineAlignment = System.Drawing.StringAlignment.Far
        Me.cfxGraph.AxisX.Title.Separation = 10
        Me.cfxGraph.AxisX.Title.Text = "Hours"
        CustomGridLine3.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        CustomGridLine3.Style = System.Drawing.Drawing2D.DashStyle.Dot
        CustomGridLine3.Text = "Y1"
        CustomGridLine3.Width = 3
        CustomGridLine4.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        CustomGridLine4.Style = System.Drawing.Drawing2D.DashStyle.Dot
        CustomGridLine4.Text = "Y2"
        CustomGridLine4.Width = 3
        Me.cfxGraph.AxisY.CustomGridLines.AddRange(New ChartFX.WinForms.CustomGridLine() {CustomGridLine3, CustomGridLine4})
        Me.cfxGraph.AxisY.LabelAngle = 45
        Me.cfxGraph.AxisY.Title.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxGraph.AxisY.Title.LineAlignment = System.Drawing.StringAlignment.Near
        Me.cfxGraph.AxisY.Title.Separation = 10
        Me.cfxGraph.AxisY.Title.Text = ""
        Me.cfxGraph.AxisY2.LabelAngle = 45
        Me.cfxGraph.AxisY2.Title.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxGraph.AxisY2.Title.Separation = 10
        Me.cfxGraph.AxisY2.Title.Text = ""
        Me.cfxGraph.AxisY2.Visible = False
        Me.cfxGraph.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxGraph.LegendBox.Dock = ChartFX.WinForms.DockArea.Bottom
        Me.cfxGraph.LegendBox.Visible = False
        Me.cfxGraph.Location = New System.Drawing.Point(160, 42)
        Me.cfxGraph.Name = "cfxGraph"
        Me.cfxGraph.PlotAreaMargin.Bottom = 75
        Me.cfxGraph.PlotAreaMargin.Left = 75
        Me.cfxGraph.PlotAreaMargin.Right = 75
        Me.cfxGraph.PlotAreaMargin.Top = 25
        Me.cfxGraph.RandomData.Style = ChartFX.WinForms.RandomDataStyles.Movement
        SeriesAttributes1.MarkerSize = 5
        SeriesAttributes2.Color = System.Drawing.Color.Black
        SeriesAttributes2.Gallery = ChartFX.WinForms.Gallery.Lines
        SeriesAttributes2.Line.Width = 3
        SeriesAttributes2.MarkerShape = ChartFX.WinForms.MarkerShape.None
        Me.cfxGraph.Series.AddRange(New ChartFX.WinForms.SeriesAttributes() {SeriesAttributes1, SeriesAttributes2, SeriesAttributes3})
        Me.cfxGraph.Size = New System.Drawing.Size(612, 381)
        Me.cfxGraph.TabIndex = 8
        Me.cfxGraph.ToolBar.Border = ChartFX.WinForms.DockBorder.Top
        Me.cfxGraph.View3D.AngleX = 0
        Me.cfxGraph.View3D.AngleY = 0
        Me.cfxGraph.View3D.Enabled = True
        Me.cfxGraph.View3D.Rotated = True
        Me.cfxGraph.View3D.Shadow = ChartFX.WinForms.Shadow.None
        '
        'PopupMenuRubberBandBox
        '
        Me.PopupMenuRubberBandBox.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bbiMarkAsWaypoints), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiUnmarkAsWaypoints), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiToggleWaypoints), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiCancelRubberBand, True)})
        Me.PopupMenuRubberBandBox.Manager = Me.BarManager1
        Me.PopupMenuRubberBandBox.Name = "PopupMenuRubberBandBox"
        '
        'bbiMarkAsWaypoints
        '
        Me.bbiMarkAsWaypoints.Caption = "Mark as Waypoints"
        Me.bbiMarkAsWaypoints.Id = 0
        Me.bbiMarkAsWaypoints.Name = "bbiMarkAsWaypoints"
        '
        'bbiUnmarkAsWaypoints
        '
        Me.bbiUnmarkAsWaypoints.Caption = "Mark as Non-Waypoints"
        Me.bbiUnmarkAsWaypoints.Id = 1
        Me.bbiUnmarkAsWaypoints.Name = "bbiUnmarkAsWaypoints"
        '
        'bbiToggleWaypoints
        '
        Me.bbiToggleWaypoints.Caption = "Toggle Waypoint State for selected points"
        Me.bbiToggleWaypoints.Id = 2
        Me.bbiToggleWaypoints.Name = "bbiToggleWaypoints"
        '
        'bbiCancelRubberBand
        '
        Me.bbiCancelRubberBand.Caption = "Cancel Operation"
        Me.bbiCancelRubberBand.Id = 3
        Me.bbiCancelRubberBand.Name = "bbiCancelRubberBand"
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bbiMarkAsWaypoints, Me.bbiUnmarkAsWaypoints, Me.bbiToggleWaypoints, Me.bbiCancelRubberBand})
        Me.BarManager1.MaxItemId = 4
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
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 542)
        Me.barDockControlBottom.Size = New System.Drawing.Size(784, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 542)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(784, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 542)
        '
        'dxfrmPressureSmoothing
        '
        Me.AcceptButton = Me.sbtnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(784, 542)
        Me.ControlBox = False
        Me.Controls.Add(Me.cfxGraph)
        Me.Controls.Add(Me.seditLinearOffset)
        Me.Controls.Add(Me.ceditLinearOffset)
        Me.Controls.Add(Me.sbtnRemoveWaypoints)
        Me.Controls.Add(Me.sbtnAllWaypoints)
        Me.Controls.Add(Me.rgWaypoints)
        Me.Controls.Add(Me.sbtnPrintPreview)
        Me.Controls.Add(Me.pcSmoothingOptions)
        Me.Controls.Add(Me.pcViewSeries)
        Me.Controls.Add(Me.gcPointInfo)
        Me.Controls.Add(Me.picGraph)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.sbtnSave)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 580)
        Me.Name = "dxfrmPressureSmoothing"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pressure Compensation for Temperature"
        CType(Me.picGraph, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcPointInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcPointInfo.ResumeLayout(False)
        CType(Me.pcViewSeries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcViewSeries.ResumeLayout(False)
        CType(Me.rgVarianceType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewSeries3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewSeries2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewSeries1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditSmoothingPercentage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcSmoothingOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcSmoothingOptions.ResumeLayout(False)
        CType(Me.rgWaypoints.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditLinearOffset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditLinearOffset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cfxGraph, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenuRubberBandBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents sbtnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picGraph As System.Windows.Forms.PictureBox
    Friend WithEvents gcPointInfo As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lcPressure As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcShotTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcShotDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcManuallyEnteredCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcAcousticVelocityCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcRollingCalliperCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcFixedCalliperCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcReturnTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcTemperature As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcNotes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcUWI As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pcViewSeries As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ceditViewSeries2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditViewSeries1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents sbtnAdvancedSmoothingOptions As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents seditSmoothingPercentage As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pcSmoothingOptions As DevExpress.XtraEditors.PanelControl
    Friend WithEvents sbtnUpdatePlot As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnPrintPreview As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rgVarianceType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents ceditViewSeries3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rgWaypoints As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents sbtnAllWaypoints As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnRemoveWaypoints As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ceditLinearOffset As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents seditLinearOffset As DevExpress.XtraEditors.SpinEdit
    Private WithEvents cfxGraph As ChartFX.WinForms.Chart
    Friend WithEvents PopupMenuRubberBandBox As DevExpress.XtraBars.PopupMenu
    Friend WithEvents bbiMarkAsWaypoints As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiUnmarkAsWaypoints As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiToggleWaypoints As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiCancelRubberBand As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
End Class
