<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmCurveFit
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
        Dim SeriesAttributes1 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes2 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes3 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SeriesAttributes4 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmCurveFit))
        Me.cfxGraph = New ChartFX.WinForms.Chart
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
        Me.ceditViewSeries4 = New DevExpress.XtraEditors.CheckEdit
        Me.ceditViewSeries3 = New DevExpress.XtraEditors.CheckEdit
        Me.ceditViewSeries2 = New DevExpress.XtraEditors.CheckEdit
        Me.ceditViewSeries1 = New DevExpress.XtraEditors.CheckEdit
        Me.sbtnAdvancedSmoothingOptions = New DevExpress.XtraEditors.SimpleButton
        Me.seditSmoothingPercentage = New DevExpress.XtraEditors.SpinEdit
        Me.ceditUseSmoothedValues = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.pcSmoothingOptions = New DevExpress.XtraEditors.PanelControl
        Me.sbtnUpdatePlot = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnPrintPreview = New DevExpress.XtraEditors.SimpleButton
        CType(Me.cfxGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcPointInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcPointInfo.SuspendLayout()
        CType(Me.pcViewSeries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcViewSeries.SuspendLayout()
        CType(Me.rgVarianceType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewSeries4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewSeries3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewSeries2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewSeries1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditSmoothingPercentage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditUseSmoothedValues.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcSmoothingOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcSmoothingOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'cfxGraph
        '
        Me.cfxGraph.AllSeries.Gallery = ChartFX.WinForms.Gallery.Scatter
        Me.cfxGraph.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cfxGraph.AxisX.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxGraph.AxisX.LabelAngle = CType(45, Short)
        Me.cfxGraph.AxisX.LabelsFormat.Decimals = 1
        Me.cfxGraph.AxisX.Title.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxGraph.AxisX.Title.LineAlignment = System.Drawing.StringAlignment.Far
        Me.cfxGraph.AxisX.Title.Separation = 10
        Me.cfxGraph.AxisX.Title.Text = "Hours"
        Me.cfxGraph.AxisY.LabelAngle = CType(45, Short)
        Me.cfxGraph.AxisY.Title.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxGraph.AxisY.Title.LineAlignment = System.Drawing.StringAlignment.Near
        Me.cfxGraph.AxisY.Title.Separation = 10
        Me.cfxGraph.AxisY.Title.Text = ""
        Me.cfxGraph.AxisY2.LabelAngle = CType(45, Short)
        Me.cfxGraph.AxisY2.Title.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxGraph.AxisY2.Title.Separation = 10
        Me.cfxGraph.AxisY2.Title.Text = ""
        Me.cfxGraph.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxGraph.LegendBox.Dock = ChartFX.WinForms.DockArea.Left
        Me.cfxGraph.LegendBox.Visible = False
        Me.cfxGraph.Location = New System.Drawing.Point(159, 12)
        Me.cfxGraph.Name = "cfxGraph"
        Me.cfxGraph.PlotAreaMargin.Bottom = 75
        Me.cfxGraph.PlotAreaMargin.Left = 75
        Me.cfxGraph.PlotAreaMargin.Right = 75
        Me.cfxGraph.PlotAreaMargin.Top = 25
        Me.cfxGraph.RandomData.Series = 4
        Me.cfxGraph.RandomData.Style = ChartFX.WinForms.RandomDataStyles.LinearPositive
        SeriesAttributes1.AlternateColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        SeriesAttributes1.Color = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        SeriesAttributes1.MarkerShape = ChartFX.WinForms.MarkerShape.Circle
        SeriesAttributes1.MarkerSize = CType(5, Short)
        SeriesAttributes1.Text = ""
        SeriesAttributes2.AlternateColor = System.Drawing.Color.Lime
        SeriesAttributes2.Color = System.Drawing.Color.PaleGreen
        SeriesAttributes2.MarkerShape = ChartFX.WinForms.MarkerShape.Marble
        SeriesAttributes2.MarkerSize = CType(2, Short)
        SeriesAttributes3.AlternateColor = System.Drawing.Color.Gray
        SeriesAttributes3.Color = System.Drawing.Color.Black
        SeriesAttributes3.Gallery = ChartFX.WinForms.Gallery.Lines
        SeriesAttributes3.Line.Style = System.Drawing.Drawing2D.DashStyle.Solid
        SeriesAttributes3.Line.Width = CType(3, Short)
        SeriesAttributes3.MarkerShape = ChartFX.WinForms.MarkerShape.Diamond
        SeriesAttributes3.MarkerStep = CType(1, Short)
        SeriesAttributes4.AlternateColor = System.Drawing.Color.Purple
        SeriesAttributes4.Color = System.Drawing.Color.Purple
        SeriesAttributes4.MarkerShape = ChartFX.WinForms.MarkerShape.Diamond
        SeriesAttributes4.MarkerSize = CType(2, Short)
        Me.cfxGraph.Series.AddRange(New ChartFX.WinForms.SeriesAttributes() {SeriesAttributes1, SeriesAttributes2, SeriesAttributes3, SeriesAttributes4})
        Me.cfxGraph.Size = New System.Drawing.Size(613, 408)
        Me.cfxGraph.TabIndex = 5
        Me.cfxGraph.ToolBar.Border = ChartFX.WinForms.DockBorder.Bottom
        Me.cfxGraph.View3D.AngleX = 0
        Me.cfxGraph.View3D.AngleY = 0
        Me.cfxGraph.View3D.Enabled = True
        Me.cfxGraph.View3D.Rotated = True
        Me.cfxGraph.View3D.Shadow = ChartFX.WinForms.Shadow.None
        '
        'sbtnSave
        '
        Me.sbtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnSave.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnSave.Location = New System.Drawing.Point(640, 506)
        Me.sbtnSave.Name = "sbtnSave"
        Me.sbtnSave.Size = New System.Drawing.Size(127, 23)
        Me.sbtnSave.TabIndex = 1
        Me.sbtnSave.Text = "Save"
        Me.sbtnSave.ToolTip = "Accept counts and save changes to shot data file(s)"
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
        Me.lcUWI.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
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
        Me.lcNotes.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lcNotes.AutoEllipsis = True
        Me.lcNotes.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lcNotes.Location = New System.Drawing.Point(20, 259)
        Me.lcNotes.Name = "lcNotes"
        Me.lcNotes.Size = New System.Drawing.Size(87, 109)
        Me.lcNotes.TabIndex = 10
        Me.lcNotes.Text = "lcNotes"
        '
        'lcManuallyEnteredCount
        '
        Me.lcManuallyEnteredCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcManuallyEnteredCount.AutoEllipsis = True
        Me.lcManuallyEnteredCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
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
        Me.lcAcousticVelocityCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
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
        Me.lcRollingCalliperCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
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
        Me.lcFixedCalliperCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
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
        Me.lcReturnTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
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
        Me.lcTemperature.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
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
        Me.lcPressure.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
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
        Me.lcShotTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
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
        Me.lcShotDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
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
        Me.sbtnCancel.Location = New System.Drawing.Point(640, 469)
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
        Me.pcViewSeries.Controls.Add(Me.ceditViewSeries4)
        Me.pcViewSeries.Controls.Add(Me.ceditViewSeries3)
        Me.pcViewSeries.Controls.Add(Me.ceditViewSeries2)
        Me.pcViewSeries.Controls.Add(Me.ceditViewSeries1)
        Me.pcViewSeries.Location = New System.Drawing.Point(159, 432)
        Me.pcViewSeries.Name = "pcViewSeries"
        Me.pcViewSeries.Size = New System.Drawing.Size(475, 60)
        Me.pcViewSeries.TabIndex = 6
        '
        'rgVarianceType
        '
        Me.rgVarianceType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rgVarianceType.EditValue = "Percentage"
        Me.rgVarianceType.Location = New System.Drawing.Point(273, 32)
        Me.rgVarianceType.Name = "rgVarianceType"
        Me.rgVarianceType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Joints", "Joints"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Percentage", "% of Max. Jts.")})
        Me.rgVarianceType.Size = New System.Drawing.Size(197, 23)
        Me.rgVarianceType.TabIndex = 4
        Me.rgVarianceType.Visible = False
        '
        'ceditViewSeries4
        '
        Me.ceditViewSeries4.Location = New System.Drawing.Point(5, 35)
        Me.ceditViewSeries4.Name = "ceditViewSeries4"
        Me.ceditViewSeries4.Properties.Caption = "Series 3"
        Me.ceditViewSeries4.Size = New System.Drawing.Size(269, 19)
        Me.ceditViewSeries4.TabIndex = 3
        '
        'ceditViewSeries3
        '
        Me.ceditViewSeries3.EditValue = True
        Me.ceditViewSeries3.Location = New System.Drawing.Point(320, 5)
        Me.ceditViewSeries3.Name = "ceditViewSeries3"
        Me.ceditViewSeries3.Properties.Caption = "Series 3"
        Me.ceditViewSeries3.Size = New System.Drawing.Size(150, 19)
        Me.ceditViewSeries3.TabIndex = 2
        '
        'ceditViewSeries2
        '
        Me.ceditViewSeries2.EditValue = True
        Me.ceditViewSeries2.Location = New System.Drawing.Point(161, 5)
        Me.ceditViewSeries2.Name = "ceditViewSeries2"
        Me.ceditViewSeries2.Properties.Caption = "Series 2"
        Me.ceditViewSeries2.Size = New System.Drawing.Size(150, 19)
        Me.ceditViewSeries2.TabIndex = 1
        '
        'ceditViewSeries1
        '
        Me.ceditViewSeries1.EditValue = True
        Me.ceditViewSeries1.Location = New System.Drawing.Point(5, 5)
        Me.ceditViewSeries1.Name = "ceditViewSeries1"
        Me.ceditViewSeries1.Properties.Caption = "Series 1"
        Me.ceditViewSeries1.Size = New System.Drawing.Size(150, 19)
        Me.ceditViewSeries1.TabIndex = 0
        '
        'sbtnAdvancedSmoothingOptions
        '
        Me.sbtnAdvancedSmoothingOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnAdvancedSmoothingOptions.Location = New System.Drawing.Point(244, 5)
        Me.sbtnAdvancedSmoothingOptions.Name = "sbtnAdvancedSmoothingOptions"
        Me.sbtnAdvancedSmoothingOptions.Size = New System.Drawing.Size(88, 23)
        Me.sbtnAdvancedSmoothingOptions.TabIndex = 3
        Me.sbtnAdvancedSmoothingOptions.Text = "Advanced..."
        Me.sbtnAdvancedSmoothingOptions.ToolTip = "Advanced options..."
        '
        'seditSmoothingPercentage
        '
        Me.seditSmoothingPercentage.EditValue = New Decimal(New Integer() {15, 0, 0, 0})
        Me.seditSmoothingPercentage.Location = New System.Drawing.Point(86, 8)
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
        'ceditUseSmoothedValues
        '
        Me.ceditUseSmoothedValues.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ceditUseSmoothedValues.EditValue = True
        Me.ceditUseSmoothedValues.Location = New System.Drawing.Point(164, 507)
        Me.ceditUseSmoothedValues.Name = "ceditUseSmoothedValues"
        Me.ceditUseSmoothedValues.Properties.Caption = "Use Noise Reduction"
        Me.ceditUseSmoothedValues.Size = New System.Drawing.Size(127, 19)
        Me.ceditUseSmoothedValues.TabIndex = 7
        Me.ceditUseSmoothedValues.ToolTip = "Whether smoothed, or unsmoothed, curve-fitted values are saved"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoEllipsis = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl1.Location = New System.Drawing.Point(5, 11)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Reduction %:"
        '
        'pcSmoothingOptions
        '
        Me.pcSmoothingOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pcSmoothingOptions.Controls.Add(Me.sbtnUpdatePlot)
        Me.pcSmoothingOptions.Controls.Add(Me.LabelControl1)
        Me.pcSmoothingOptions.Controls.Add(Me.sbtnAdvancedSmoothingOptions)
        Me.pcSmoothingOptions.Controls.Add(Me.seditSmoothingPercentage)
        Me.pcSmoothingOptions.Location = New System.Drawing.Point(297, 499)
        Me.pcSmoothingOptions.Name = "pcSmoothingOptions"
        Me.pcSmoothingOptions.Size = New System.Drawing.Size(337, 33)
        Me.pcSmoothingOptions.TabIndex = 8
        '
        'sbtnUpdatePlot
        '
        Me.sbtnUpdatePlot.Location = New System.Drawing.Point(142, 5)
        Me.sbtnUpdatePlot.Name = "sbtnUpdatePlot"
        Me.sbtnUpdatePlot.Size = New System.Drawing.Size(88, 23)
        Me.sbtnUpdatePlot.TabIndex = 2
        Me.sbtnUpdatePlot.Text = "Update"
        Me.sbtnUpdatePlot.ToolTip = "Update the plot"
        '
        'sbtnPrintPreview
        '
        Me.sbtnPrintPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnPrintPreview.Location = New System.Drawing.Point(640, 432)
        Me.sbtnPrintPreview.Name = "sbtnPrintPreview"
        Me.sbtnPrintPreview.Size = New System.Drawing.Size(127, 23)
        Me.sbtnPrintPreview.TabIndex = 9
        Me.sbtnPrintPreview.Text = "Print Preview..."
        Me.sbtnPrintPreview.ToolTip = "View a print preview of the plot..."
        '
        'dxfrmCurveFit
        '
        Me.AcceptButton = Me.sbtnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(792, 550)
        Me.ControlBox = False
        Me.Controls.Add(Me.sbtnPrintPreview)
        Me.Controls.Add(Me.pcSmoothingOptions)
        Me.Controls.Add(Me.ceditUseSmoothedValues)
        Me.Controls.Add(Me.pcViewSeries)
        Me.Controls.Add(Me.gcPointInfo)
        Me.Controls.Add(Me.picGraph)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.sbtnSave)
        Me.Controls.Add(Me.cfxGraph)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 580)
        Me.Name = "dxfrmCurveFit"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Curve Fit"
        CType(Me.cfxGraph, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGraph, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcPointInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcPointInfo.ResumeLayout(False)
        CType(Me.pcViewSeries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcViewSeries.ResumeLayout(False)
        CType(Me.rgVarianceType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewSeries4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewSeries3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewSeries2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewSeries1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditSmoothingPercentage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditUseSmoothedValues.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcSmoothingOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcSmoothingOptions.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cfxGraph As ChartFX.WinForms.Chart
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
    Friend WithEvents ceditViewSeries3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditViewSeries2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditViewSeries1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents sbtnAdvancedSmoothingOptions As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents seditSmoothingPercentage As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents ceditUseSmoothedValues As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pcSmoothingOptions As DevExpress.XtraEditors.PanelControl
    Friend WithEvents sbtnUpdatePlot As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnPrintPreview As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ceditViewSeries4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rgVarianceType As DevExpress.XtraEditors.RadioGroup
End Class
