<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmGraph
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmGraph))
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.imagesGraphs = New DevExpress.Utils.ImageCollection(Me.components)
        Me.picGraph = New System.Windows.Forms.PictureBox()
        Me.gcPointInfo = New DevExpress.XtraEditors.GroupControl()
        Me.lcADDCount = New DevExpress.XtraEditors.LabelControl()
        Me.lcEventBasedCount = New DevExpress.XtraEditors.LabelControl()
        Me.lcPeakBasedCount = New DevExpress.XtraEditors.LabelControl()
        Me.sbtnADDtoMEC = New DevExpress.XtraEditors.SimpleButton()
        Me.images16x16 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.sbtnEBCtoMEC = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnPBCtoMEC = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnEnterManualReadings = New DevExpress.XtraEditors.SimpleButton()
        Me.lcManuallyEnteredPressure = New DevExpress.XtraEditors.LabelControl()
        Me.sbtnAVCtoMEC = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnFCCtoMEC = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnRCCtoMEC = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnClearMEP = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnGPtoMEP = New DevExpress.XtraEditors.SimpleButton()
        Me.lcUWI = New DevExpress.XtraEditors.LabelControl()
        Me.lcNotes = New DevExpress.XtraEditors.LabelControl()
        Me.lcManuallyEnteredCount = New DevExpress.XtraEditors.LabelControl()
        Me.lcAcousticVelocityCount = New DevExpress.XtraEditors.LabelControl()
        Me.lcRollingCalliperCount = New DevExpress.XtraEditors.LabelControl()
        Me.lcFixedCalliperCount = New DevExpress.XtraEditors.LabelControl()
        Me.lcReturnTime = New DevExpress.XtraEditors.LabelControl()
        Me.lcTemperature = New DevExpress.XtraEditors.LabelControl()
        Me.lcPressure = New DevExpress.XtraEditors.LabelControl()
        Me.lcShotTime = New DevExpress.XtraEditors.LabelControl()
        Me.lcShotDate = New DevExpress.XtraEditors.LabelControl()
        Me.pcViewSeries = New DevExpress.XtraEditors.PanelControl()
        Me.ceditViewSeries9 = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditViewSeries8 = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditViewSeries7 = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditViewSeries6 = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditViewSeries5 = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditViewSeries4 = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditViewSeries3 = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditViewSeries2 = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditViewSeries1 = New DevExpress.XtraEditors.CheckEdit()
        Me.sbtnPrintPreview = New DevExpress.XtraEditors.SimpleButton()
        Me.cfxGraph = New ChartFX.WinForms.Chart()
        CType(Me.imagesGraphs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcPointInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcPointInfo.SuspendLayout()
        CType(Me.images16x16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcViewSeries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcViewSeries.SuspendLayout()
        CType(Me.ceditViewSeries9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewSeries8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewSeries7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewSeries6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewSeries5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewSeries4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewSeries3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewSeries2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditViewSeries1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cfxGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sbtnOK
        '
        Me.sbtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnOK.Location = New System.Drawing.Point(705, 535)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 0
        Me.sbtnOK.Text = "OK"
        Me.sbtnOK.ToolTip = "Return to main screen"
        '
        'imagesGraphs
        '
        Me.imagesGraphs.ImageSize = New System.Drawing.Size(128, 128)
        Me.imagesGraphs.ImageStream = CType(resources.GetObject("imagesGraphs.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imagesGraphs.Images.SetKeyName(7, "Acoustic_Velocity_Plot_128.png")
        Me.imagesGraphs.Images.SetKeyName(8, "Event_Marker_Plot_128.png")
        '
        'picGraph
        '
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
        Me.gcPointInfo.Controls.Add(Me.lcADDCount)
        Me.gcPointInfo.Controls.Add(Me.lcEventBasedCount)
        Me.gcPointInfo.Controls.Add(Me.lcPeakBasedCount)
        Me.gcPointInfo.Controls.Add(Me.sbtnADDtoMEC)
        Me.gcPointInfo.Controls.Add(Me.sbtnEBCtoMEC)
        Me.gcPointInfo.Controls.Add(Me.sbtnPBCtoMEC)
        Me.gcPointInfo.Controls.Add(Me.sbtnEnterManualReadings)
        Me.gcPointInfo.Controls.Add(Me.lcManuallyEnteredPressure)
        Me.gcPointInfo.Controls.Add(Me.sbtnAVCtoMEC)
        Me.gcPointInfo.Controls.Add(Me.sbtnFCCtoMEC)
        Me.gcPointInfo.Controls.Add(Me.sbtnRCCtoMEC)
        Me.gcPointInfo.Controls.Add(Me.sbtnClearMEP)
        Me.gcPointInfo.Controls.Add(Me.sbtnGPtoMEP)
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
        Me.gcPointInfo.Size = New System.Drawing.Size(128, 412)
        Me.gcPointInfo.TabIndex = 1
        Me.gcPointInfo.Text = "Information"
        Me.gcPointInfo.Visible = False
        '
        'lcADDCount
        '
        Me.lcADDCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcADDCount.AutoEllipsis = True
        Me.lcADDCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcADDCount.Location = New System.Drawing.Point(13, 272)
        Me.lcADDCount.Name = "lcADDCount"
        Me.lcADDCount.Size = New System.Drawing.Size(100, 13)
        Me.lcADDCount.TabIndex = 13
        Me.lcADDCount.Text = "lcADDCount"
        Me.lcADDCount.ToolTip = "SMART-SHOT COUNT"
        '
        'lcEventBasedCount
        '
        Me.lcEventBasedCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcEventBasedCount.AutoEllipsis = True
        Me.lcEventBasedCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcEventBasedCount.Location = New System.Drawing.Point(13, 253)
        Me.lcEventBasedCount.Name = "lcEventBasedCount"
        Me.lcEventBasedCount.Size = New System.Drawing.Size(100, 13)
        Me.lcEventBasedCount.TabIndex = 12
        Me.lcEventBasedCount.Text = "lcEventBasedCount"
        Me.lcEventBasedCount.ToolTip = "Event-Based Count"
        '
        'lcPeakBasedCount
        '
        Me.lcPeakBasedCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcPeakBasedCount.AutoEllipsis = True
        Me.lcPeakBasedCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcPeakBasedCount.Location = New System.Drawing.Point(13, 234)
        Me.lcPeakBasedCount.Name = "lcPeakBasedCount"
        Me.lcPeakBasedCount.Size = New System.Drawing.Size(100, 13)
        Me.lcPeakBasedCount.TabIndex = 11
        Me.lcPeakBasedCount.Text = "lcPeakBasedCount"
        Me.lcPeakBasedCount.ToolTip = "Peak-Based Count"
        '
        'sbtnADDtoMEC
        '
        Me.sbtnADDtoMEC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.sbtnADDtoMEC.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnADDtoMEC.Appearance.Options.UseFont = True
        Me.sbtnADDtoMEC.Appearance.Options.UseTextOptions = True
        Me.sbtnADDtoMEC.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.sbtnADDtoMEC.ImageIndex = 3
        Me.sbtnADDtoMEC.ImageList = Me.images16x16
        Me.sbtnADDtoMEC.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.sbtnADDtoMEC.Location = New System.Drawing.Point(89, 351)
        Me.sbtnADDtoMEC.Name = "sbtnADDtoMEC"
        Me.sbtnADDtoMEC.Size = New System.Drawing.Size(24, 24)
        Me.sbtnADDtoMEC.TabIndex = 22
        Me.sbtnADDtoMEC.TabStop = False
        Me.sbtnADDtoMEC.ToolTip = "Copy the SmartShot Count value to the Manually Entered Count column, for this shot"
        Me.sbtnADDtoMEC.Visible = False
        '
        'images16x16
        '
        Me.images16x16.ImageStream = CType(resources.GetObject("images16x16.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images16x16.Images.SetKeyName(0, "copy_down_16.png")
        Me.images16x16.Images.SetKeyName(1, "insert_column_a_16.png")
        Me.images16x16.Images.SetKeyName(2, "insert_column_b_16.png")
        Me.images16x16.Images.SetKeyName(3, "insert_column_c_16.png")
        Me.images16x16.Images.SetKeyName(4, "erasure_write_16.png")
        Me.images16x16.Images.SetKeyName(5, "manual_transmission_write_16.png")
        Me.images16x16.Images.SetKeyName(6, "recycle_bin")
        Me.images16x16.Images.SetKeyName(7, "erase_row")
        Me.images16x16.Images.SetKeyName(8, "unselect_row")
        '
        'sbtnEBCtoMEC
        '
        Me.sbtnEBCtoMEC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.sbtnEBCtoMEC.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnEBCtoMEC.Appearance.Options.UseFont = True
        Me.sbtnEBCtoMEC.Appearance.Options.UseTextOptions = True
        Me.sbtnEBCtoMEC.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.sbtnEBCtoMEC.ImageIndex = 2
        Me.sbtnEBCtoMEC.ImageList = Me.images16x16
        Me.sbtnEBCtoMEC.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.sbtnEBCtoMEC.Location = New System.Drawing.Point(65, 351)
        Me.sbtnEBCtoMEC.Name = "sbtnEBCtoMEC"
        Me.sbtnEBCtoMEC.Size = New System.Drawing.Size(24, 24)
        Me.sbtnEBCtoMEC.TabIndex = 21
        Me.sbtnEBCtoMEC.TabStop = False
        Me.sbtnEBCtoMEC.ToolTip = "Copy the Event-Based Count value to the Manually Entered Count column, for this sh" & _
            "ot"
        Me.sbtnEBCtoMEC.Visible = False
        '
        'sbtnPBCtoMEC
        '
        Me.sbtnPBCtoMEC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.sbtnPBCtoMEC.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnPBCtoMEC.Appearance.Options.UseFont = True
        Me.sbtnPBCtoMEC.Appearance.Options.UseTextOptions = True
        Me.sbtnPBCtoMEC.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.sbtnPBCtoMEC.ImageIndex = 1
        Me.sbtnPBCtoMEC.ImageList = Me.images16x16
        Me.sbtnPBCtoMEC.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.sbtnPBCtoMEC.Location = New System.Drawing.Point(35, 351)
        Me.sbtnPBCtoMEC.Name = "sbtnPBCtoMEC"
        Me.sbtnPBCtoMEC.Size = New System.Drawing.Size(24, 24)
        Me.sbtnPBCtoMEC.TabIndex = 20
        Me.sbtnPBCtoMEC.TabStop = False
        Me.sbtnPBCtoMEC.ToolTip = "Copy Peak-Based Count value to the Manually Entered Count column, for this shot"
        Me.sbtnPBCtoMEC.Visible = False
        '
        'sbtnEnterManualReadings
        '
        Me.sbtnEnterManualReadings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.sbtnEnterManualReadings.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnEnterManualReadings.Appearance.Options.UseFont = True
        Me.sbtnEnterManualReadings.Appearance.Options.UseTextOptions = True
        Me.sbtnEnterManualReadings.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.sbtnEnterManualReadings.ImageIndex = 5
        Me.sbtnEnterManualReadings.ImageList = Me.images16x16
        Me.sbtnEnterManualReadings.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.sbtnEnterManualReadings.Location = New System.Drawing.Point(14, 381)
        Me.sbtnEnterManualReadings.Name = "sbtnEnterManualReadings"
        Me.sbtnEnterManualReadings.Size = New System.Drawing.Size(100, 23)
        Me.sbtnEnterManualReadings.TabIndex = 23
        Me.sbtnEnterManualReadings.TabStop = False
        Me.sbtnEnterManualReadings.Text = "Manual..."
        Me.sbtnEnterManualReadings.ToolTip = "Enter manual readings for this shot"
        '
        'lcManuallyEnteredPressure
        '
        Me.lcManuallyEnteredPressure.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcManuallyEnteredPressure.AutoEllipsis = True
        Me.lcManuallyEnteredPressure.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcManuallyEnteredPressure.Location = New System.Drawing.Point(14, 101)
        Me.lcManuallyEnteredPressure.Name = "lcManuallyEnteredPressure"
        Me.lcManuallyEnteredPressure.Size = New System.Drawing.Size(100, 13)
        Me.lcManuallyEnteredPressure.TabIndex = 4
        Me.lcManuallyEnteredPressure.Text = "lcManuallyEnteredPressure"
        Me.lcManuallyEnteredPressure.ToolTip = "Manually entered pressure reading"
        '
        'sbtnAVCtoMEC
        '
        Me.sbtnAVCtoMEC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.sbtnAVCtoMEC.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnAVCtoMEC.Appearance.Options.UseFont = True
        Me.sbtnAVCtoMEC.Appearance.Options.UseTextOptions = True
        Me.sbtnAVCtoMEC.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.sbtnAVCtoMEC.ImageIndex = 3
        Me.sbtnAVCtoMEC.ImageList = Me.images16x16
        Me.sbtnAVCtoMEC.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.sbtnAVCtoMEC.Location = New System.Drawing.Point(14, 351)
        Me.sbtnAVCtoMEC.Name = "sbtnAVCtoMEC"
        Me.sbtnAVCtoMEC.Size = New System.Drawing.Size(24, 24)
        Me.sbtnAVCtoMEC.TabIndex = 19
        Me.sbtnAVCtoMEC.TabStop = False
        Me.sbtnAVCtoMEC.ToolTip = "Copy the Acoustic Velocity Count value to the Manually Entered Count column, for t" & _
            "his shot"
        Me.sbtnAVCtoMEC.Visible = False
        '
        'sbtnFCCtoMEC
        '
        Me.sbtnFCCtoMEC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.sbtnFCCtoMEC.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnFCCtoMEC.Appearance.Options.UseFont = True
        Me.sbtnFCCtoMEC.Appearance.Options.UseTextOptions = True
        Me.sbtnFCCtoMEC.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.sbtnFCCtoMEC.ImageIndex = 2
        Me.sbtnFCCtoMEC.ImageList = Me.images16x16
        Me.sbtnFCCtoMEC.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.sbtnFCCtoMEC.Location = New System.Drawing.Point(89, 321)
        Me.sbtnFCCtoMEC.Name = "sbtnFCCtoMEC"
        Me.sbtnFCCtoMEC.Size = New System.Drawing.Size(24, 24)
        Me.sbtnFCCtoMEC.TabIndex = 18
        Me.sbtnFCCtoMEC.TabStop = False
        Me.sbtnFCCtoMEC.ToolTip = "Copy the Fixed Calliper Count value to the Manually Entered Count column, for this" & _
            " shot"
        Me.sbtnFCCtoMEC.Visible = False
        '
        'sbtnRCCtoMEC
        '
        Me.sbtnRCCtoMEC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.sbtnRCCtoMEC.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnRCCtoMEC.Appearance.Options.UseFont = True
        Me.sbtnRCCtoMEC.Appearance.Options.UseTextOptions = True
        Me.sbtnRCCtoMEC.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.sbtnRCCtoMEC.ImageIndex = 1
        Me.sbtnRCCtoMEC.ImageList = Me.images16x16
        Me.sbtnRCCtoMEC.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.sbtnRCCtoMEC.Location = New System.Drawing.Point(65, 321)
        Me.sbtnRCCtoMEC.Name = "sbtnRCCtoMEC"
        Me.sbtnRCCtoMEC.Size = New System.Drawing.Size(24, 24)
        Me.sbtnRCCtoMEC.TabIndex = 17
        Me.sbtnRCCtoMEC.TabStop = False
        Me.sbtnRCCtoMEC.ToolTip = "Copy Rolling Calliper Count value to the Manually Entered Count column, for this s" & _
            "hot"
        Me.sbtnRCCtoMEC.Visible = False
        '
        'sbtnClearMEP
        '
        Me.sbtnClearMEP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.sbtnClearMEP.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnClearMEP.Appearance.Options.UseFont = True
        Me.sbtnClearMEP.Appearance.Options.UseTextOptions = True
        Me.sbtnClearMEP.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.sbtnClearMEP.ImageIndex = 4
        Me.sbtnClearMEP.ImageList = Me.images16x16
        Me.sbtnClearMEP.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.sbtnClearMEP.Location = New System.Drawing.Point(35, 321)
        Me.sbtnClearMEP.Name = "sbtnClearMEP"
        Me.sbtnClearMEP.Size = New System.Drawing.Size(24, 24)
        Me.sbtnClearMEP.TabIndex = 16
        Me.sbtnClearMEP.TabStop = False
        Me.sbtnClearMEP.ToolTip = "Clear the Manually Entered Pressure value, for this shot"
        Me.sbtnClearMEP.Visible = False
        '
        'sbtnGPtoMEP
        '
        Me.sbtnGPtoMEP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.sbtnGPtoMEP.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnGPtoMEP.Appearance.Options.UseFont = True
        Me.sbtnGPtoMEP.Appearance.Options.UseTextOptions = True
        Me.sbtnGPtoMEP.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.sbtnGPtoMEP.ImageIndex = 0
        Me.sbtnGPtoMEP.ImageList = Me.images16x16
        Me.sbtnGPtoMEP.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.sbtnGPtoMEP.Location = New System.Drawing.Point(13, 321)
        Me.sbtnGPtoMEP.Name = "sbtnGPtoMEP"
        Me.sbtnGPtoMEP.Size = New System.Drawing.Size(24, 24)
        Me.sbtnGPtoMEP.TabIndex = 15
        Me.sbtnGPtoMEP.TabStop = False
        Me.sbtnGPtoMEP.ToolTip = "Copy the (S2S) Gauge Pressure value to the Manually Entered Pressure column, for t" & _
            "his shot"
        Me.sbtnGPtoMEP.Visible = False
        '
        'lcUWI
        '
        Me.lcUWI.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcUWI.AutoEllipsis = True
        Me.lcUWI.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcUWI.Location = New System.Drawing.Point(14, 25)
        Me.lcUWI.Name = "lcUWI"
        Me.lcUWI.Size = New System.Drawing.Size(100, 13)
        Me.lcUWI.TabIndex = 0
        Me.lcUWI.Text = "lcUWI"
        Me.lcUWI.ToolTip = "Unique Well Identifier"
        '
        'lcNotes
        '
        Me.lcNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lcNotes.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcNotes.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lcNotes.AutoEllipsis = True
        Me.lcNotes.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcNotes.Location = New System.Drawing.Point(14, 286)
        Me.lcNotes.Name = "lcNotes"
        Me.lcNotes.Size = New System.Drawing.Size(100, 33)
        Me.lcNotes.TabIndex = 14
        Me.lcNotes.Text = "lcNotes"
        '
        'lcManuallyEnteredCount
        '
        Me.lcManuallyEnteredCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcManuallyEnteredCount.AutoEllipsis = True
        Me.lcManuallyEnteredCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcManuallyEnteredCount.Location = New System.Drawing.Point(14, 215)
        Me.lcManuallyEnteredCount.Name = "lcManuallyEnteredCount"
        Me.lcManuallyEnteredCount.Size = New System.Drawing.Size(100, 13)
        Me.lcManuallyEnteredCount.TabIndex = 10
        Me.lcManuallyEnteredCount.Text = "lcManuallyEnteredCount"
        Me.lcManuallyEnteredCount.ToolTip = "Manually Entered Count"
        '
        'lcAcousticVelocityCount
        '
        Me.lcAcousticVelocityCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcAcousticVelocityCount.AutoEllipsis = True
        Me.lcAcousticVelocityCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcAcousticVelocityCount.Location = New System.Drawing.Point(14, 196)
        Me.lcAcousticVelocityCount.Name = "lcAcousticVelocityCount"
        Me.lcAcousticVelocityCount.Size = New System.Drawing.Size(100, 13)
        Me.lcAcousticVelocityCount.TabIndex = 9
        Me.lcAcousticVelocityCount.Text = "lcAcousticVelocityCount"
        Me.lcAcousticVelocityCount.ToolTip = "Acoustic Velocity Count"
        '
        'lcRollingCalliperCount
        '
        Me.lcRollingCalliperCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcRollingCalliperCount.AutoEllipsis = True
        Me.lcRollingCalliperCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcRollingCalliperCount.Location = New System.Drawing.Point(14, 177)
        Me.lcRollingCalliperCount.Name = "lcRollingCalliperCount"
        Me.lcRollingCalliperCount.Size = New System.Drawing.Size(100, 13)
        Me.lcRollingCalliperCount.TabIndex = 8
        Me.lcRollingCalliperCount.Text = "lcRollingCalliperCount"
        Me.lcRollingCalliperCount.ToolTip = "Rolling Calliper Count"
        '
        'lcFixedCalliperCount
        '
        Me.lcFixedCalliperCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcFixedCalliperCount.AutoEllipsis = True
        Me.lcFixedCalliperCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcFixedCalliperCount.Location = New System.Drawing.Point(14, 158)
        Me.lcFixedCalliperCount.Name = "lcFixedCalliperCount"
        Me.lcFixedCalliperCount.Size = New System.Drawing.Size(100, 13)
        Me.lcFixedCalliperCount.TabIndex = 7
        Me.lcFixedCalliperCount.Text = "lcFixedCalliperCount"
        Me.lcFixedCalliperCount.ToolTip = "Fixed Calliper Count"
        '
        'lcReturnTime
        '
        Me.lcReturnTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcReturnTime.AutoEllipsis = True
        Me.lcReturnTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcReturnTime.Location = New System.Drawing.Point(14, 139)
        Me.lcReturnTime.Name = "lcReturnTime"
        Me.lcReturnTime.Size = New System.Drawing.Size(100, 13)
        Me.lcReturnTime.TabIndex = 6
        Me.lcReturnTime.Text = "lcReturnTime"
        Me.lcReturnTime.ToolTip = "Return Time (Travel Time x 2)"
        '
        'lcTemperature
        '
        Me.lcTemperature.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcTemperature.AutoEllipsis = True
        Me.lcTemperature.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcTemperature.Location = New System.Drawing.Point(14, 120)
        Me.lcTemperature.Name = "lcTemperature"
        Me.lcTemperature.Size = New System.Drawing.Size(100, 13)
        Me.lcTemperature.TabIndex = 5
        Me.lcTemperature.Text = "lcTemperature"
        Me.lcTemperature.ToolTip = "S2S gauge temperature"
        '
        'lcPressure
        '
        Me.lcPressure.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcPressure.AutoEllipsis = True
        Me.lcPressure.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcPressure.Location = New System.Drawing.Point(14, 82)
        Me.lcPressure.Name = "lcPressure"
        Me.lcPressure.Size = New System.Drawing.Size(100, 13)
        Me.lcPressure.TabIndex = 3
        Me.lcPressure.Text = "lcPressure"
        Me.lcPressure.ToolTip = "S2S gauge pressure"
        '
        'lcShotTime
        '
        Me.lcShotTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcShotTime.AutoEllipsis = True
        Me.lcShotTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcShotTime.Location = New System.Drawing.Point(14, 63)
        Me.lcShotTime.Name = "lcShotTime"
        Me.lcShotTime.Size = New System.Drawing.Size(100, 13)
        Me.lcShotTime.TabIndex = 2
        Me.lcShotTime.Text = "lcShotTime"
        Me.lcShotTime.ToolTip = "Time of day that shot was taken"
        '
        'lcShotDate
        '
        Me.lcShotDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcShotDate.AutoEllipsis = True
        Me.lcShotDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcShotDate.Location = New System.Drawing.Point(14, 44)
        Me.lcShotDate.Name = "lcShotDate"
        Me.lcShotDate.Size = New System.Drawing.Size(100, 13)
        Me.lcShotDate.TabIndex = 1
        Me.lcShotDate.Text = "lcShotDate"
        Me.lcShotDate.ToolTip = "Date shot was taken"
        '
        'pcViewSeries
        '
        Me.pcViewSeries.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pcViewSeries.Controls.Add(Me.ceditViewSeries9)
        Me.pcViewSeries.Controls.Add(Me.ceditViewSeries8)
        Me.pcViewSeries.Controls.Add(Me.ceditViewSeries7)
        Me.pcViewSeries.Controls.Add(Me.ceditViewSeries6)
        Me.pcViewSeries.Controls.Add(Me.ceditViewSeries5)
        Me.pcViewSeries.Controls.Add(Me.ceditViewSeries4)
        Me.pcViewSeries.Controls.Add(Me.ceditViewSeries3)
        Me.pcViewSeries.Controls.Add(Me.ceditViewSeries2)
        Me.pcViewSeries.Controls.Add(Me.ceditViewSeries1)
        Me.pcViewSeries.Location = New System.Drawing.Point(159, 479)
        Me.pcViewSeries.Name = "pcViewSeries"
        Me.pcViewSeries.Size = New System.Drawing.Size(540, 79)
        Me.pcViewSeries.TabIndex = 1
        '
        'ceditViewSeries9
        '
        Me.ceditViewSeries9.EditValue = True
        Me.ceditViewSeries9.Location = New System.Drawing.Point(367, 55)
        Me.ceditViewSeries9.Name = "ceditViewSeries9"
        Me.ceditViewSeries9.Properties.Caption = "Series 9"
        Me.ceditViewSeries9.Size = New System.Drawing.Size(160, 19)
        Me.ceditViewSeries9.TabIndex = 8
        Me.ceditViewSeries9.Visible = False
        '
        'ceditViewSeries8
        '
        Me.ceditViewSeries8.EditValue = True
        Me.ceditViewSeries8.Location = New System.Drawing.Point(367, 30)
        Me.ceditViewSeries8.Name = "ceditViewSeries8"
        Me.ceditViewSeries8.Properties.Caption = "Series 8"
        Me.ceditViewSeries8.Size = New System.Drawing.Size(160, 19)
        Me.ceditViewSeries8.TabIndex = 7
        Me.ceditViewSeries8.Visible = False
        '
        'ceditViewSeries7
        '
        Me.ceditViewSeries7.EditValue = True
        Me.ceditViewSeries7.Location = New System.Drawing.Point(367, 5)
        Me.ceditViewSeries7.Name = "ceditViewSeries7"
        Me.ceditViewSeries7.Properties.Caption = "Series 7"
        Me.ceditViewSeries7.Size = New System.Drawing.Size(160, 19)
        Me.ceditViewSeries7.TabIndex = 6
        Me.ceditViewSeries7.Visible = False
        '
        'ceditViewSeries6
        '
        Me.ceditViewSeries6.EditValue = True
        Me.ceditViewSeries6.Location = New System.Drawing.Point(186, 55)
        Me.ceditViewSeries6.Name = "ceditViewSeries6"
        Me.ceditViewSeries6.Properties.Caption = "Series 6"
        Me.ceditViewSeries6.Size = New System.Drawing.Size(160, 19)
        Me.ceditViewSeries6.TabIndex = 5
        Me.ceditViewSeries6.Visible = False
        '
        'ceditViewSeries5
        '
        Me.ceditViewSeries5.EditValue = True
        Me.ceditViewSeries5.Location = New System.Drawing.Point(186, 30)
        Me.ceditViewSeries5.Name = "ceditViewSeries5"
        Me.ceditViewSeries5.Properties.Caption = "Series 5"
        Me.ceditViewSeries5.Size = New System.Drawing.Size(160, 19)
        Me.ceditViewSeries5.TabIndex = 4
        Me.ceditViewSeries5.Visible = False
        '
        'ceditViewSeries4
        '
        Me.ceditViewSeries4.EditValue = True
        Me.ceditViewSeries4.Location = New System.Drawing.Point(186, 5)
        Me.ceditViewSeries4.Name = "ceditViewSeries4"
        Me.ceditViewSeries4.Properties.Caption = "Series 4"
        Me.ceditViewSeries4.Size = New System.Drawing.Size(160, 19)
        Me.ceditViewSeries4.TabIndex = 3
        Me.ceditViewSeries4.Visible = False
        '
        'ceditViewSeries3
        '
        Me.ceditViewSeries3.EditValue = True
        Me.ceditViewSeries3.Location = New System.Drawing.Point(5, 55)
        Me.ceditViewSeries3.Name = "ceditViewSeries3"
        Me.ceditViewSeries3.Properties.Caption = "Series 3"
        Me.ceditViewSeries3.Size = New System.Drawing.Size(160, 19)
        Me.ceditViewSeries3.TabIndex = 2
        Me.ceditViewSeries3.Visible = False
        '
        'ceditViewSeries2
        '
        Me.ceditViewSeries2.EditValue = True
        Me.ceditViewSeries2.Location = New System.Drawing.Point(5, 30)
        Me.ceditViewSeries2.Name = "ceditViewSeries2"
        Me.ceditViewSeries2.Properties.Caption = "Series 2"
        Me.ceditViewSeries2.Size = New System.Drawing.Size(160, 19)
        Me.ceditViewSeries2.TabIndex = 1
        Me.ceditViewSeries2.Visible = False
        '
        'ceditViewSeries1
        '
        Me.ceditViewSeries1.EditValue = True
        Me.ceditViewSeries1.Location = New System.Drawing.Point(5, 5)
        Me.ceditViewSeries1.Name = "ceditViewSeries1"
        Me.ceditViewSeries1.Properties.Caption = "Series 1"
        Me.ceditViewSeries1.Size = New System.Drawing.Size(160, 19)
        Me.ceditViewSeries1.TabIndex = 0
        Me.ceditViewSeries1.Visible = False
        '
        'sbtnPrintPreview
        '
        Me.sbtnPrintPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnPrintPreview.Location = New System.Drawing.Point(705, 480)
        Me.sbtnPrintPreview.Name = "sbtnPrintPreview"
        Me.sbtnPrintPreview.Size = New System.Drawing.Size(75, 23)
        Me.sbtnPrintPreview.TabIndex = 3
        Me.sbtnPrintPreview.Text = "Preview..."
        Me.sbtnPrintPreview.ToolTip = "Print preview the plot..."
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
        Me.cfxGraph.AxisY.Title.LineAlignment = System.Drawing.StringAlignment.[Near]
        Me.cfxGraph.AxisY.Title.Separation = 10
        Me.cfxGraph.AxisY.Title.Text = ""
        Me.cfxGraph.AxisY2.LabelAngle = CType(45, Short)
        Me.cfxGraph.AxisY2.Title.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxGraph.AxisY2.Title.Separation = 10
        Me.cfxGraph.AxisY2.Title.Text = ""
        Me.cfxGraph.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cfxGraph.LegendBox.Dock = ChartFX.WinForms.DockArea.Top
        Me.cfxGraph.LegendBox.Visible = False
        Me.cfxGraph.Location = New System.Drawing.Point(159, 12)
        Me.cfxGraph.Name = "cfxGraph"
        Me.cfxGraph.PlotAreaMargin.Bottom = 75
        Me.cfxGraph.PlotAreaMargin.Left = 75
        Me.cfxGraph.PlotAreaMargin.Right = 75
        Me.cfxGraph.PlotAreaMargin.Top = 25
        Me.cfxGraph.RandomData.Series = 2
        Me.cfxGraph.RandomData.Style = ChartFX.WinForms.RandomDataStyles.RandomChecked
        Me.cfxGraph.Size = New System.Drawing.Size(621, 453)
        Me.cfxGraph.TabIndex = 8
        Me.cfxGraph.ToolBar.Border = ChartFX.WinForms.DockBorder.Default
        '
        'dxfrmGraph
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.sbtnOK
        Me.ClientSize = New System.Drawing.Size(792, 570)
        Me.ControlBox = False
        Me.Controls.Add(Me.cfxGraph)
        Me.Controls.Add(Me.sbtnPrintPreview)
        Me.Controls.Add(Me.pcViewSeries)
        Me.Controls.Add(Me.gcPointInfo)
        Me.Controls.Add(Me.picGraph)
        Me.Controls.Add(Me.sbtnOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "dxfrmGraph"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Graph"
        CType(Me.imagesGraphs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGraph, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcPointInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcPointInfo.ResumeLayout(False)
        CType(Me.images16x16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcViewSeries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcViewSeries.ResumeLayout(False)
        CType(Me.ceditViewSeries9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewSeries8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewSeries7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewSeries6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewSeries5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewSeries4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewSeries3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewSeries2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditViewSeries1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cfxGraph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imagesGraphs As DevExpress.Utils.ImageCollection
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
    Friend WithEvents pcViewSeries As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ceditViewSeries6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditViewSeries5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditViewSeries4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditViewSeries3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditViewSeries2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditViewSeries1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents sbtnPrintPreview As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnGPtoMEP As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents images16x16 As DevExpress.Utils.ImageCollection
    Friend WithEvents sbtnAVCtoMEC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnFCCtoMEC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnRCCtoMEC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnClearMEP As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcManuallyEnteredPressure As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnEnterManualReadings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ceditViewSeries9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditViewSeries8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditViewSeries7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lcADDCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcEventBasedCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcPeakBasedCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnADDtoMEC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnEBCtoMEC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnPBCtoMEC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cfxGraph As ChartFX.WinForms.Chart
End Class
