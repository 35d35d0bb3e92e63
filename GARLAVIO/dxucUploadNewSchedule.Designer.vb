<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxucUploadNewSchedule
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxucUploadNewSchedule))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Me.xscRightPanel = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.pcRightBottom = New DevExpress.XtraEditors.PanelControl()
        Me.xtcSchedule = New DevExpress.XtraTab.XtraTabControl()
        Me.xtpStandardScheduleRelaxed = New DevExpress.XtraTab.XtraTabPage()
        Me.lcRelaxedScheduleReminder = New DevExpress.XtraEditors.LabelControl()
        Me.lcRelaxedScheduleInstructions = New DevExpress.XtraEditors.LabelControl()
        Me.xtpStandardScheduleIntensive = New DevExpress.XtraTab.XtraTabPage()
        Me.lcIntensiveScheduleReminder = New DevExpress.XtraEditors.LabelControl()
        Me.lcIntensiveScheduleInstructions = New DevExpress.XtraEditors.LabelControl()
        Me.xtpLinearSchedule = New DevExpress.XtraTab.XtraTabPage()
        Me.lcLinearScheduleReminder = New DevExpress.XtraEditors.LabelControl()
        Me.lcMaxMinutes = New DevExpress.XtraEditors.LabelControl()
        Me.lcLinearScheduleInstructions = New DevExpress.XtraEditors.LabelControl()
        Me.seditShotSpacingMinutes = New DevExpress.XtraEditors.SpinEdit()
        Me.lcShotSpacingMinutes = New DevExpress.XtraEditors.LabelControl()
        Me.xtpStackedLinearSchedule = New DevExpress.XtraTab.XtraTabPage()
        Me.sbtnEditSegment = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnInsertBeforeSegment = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnLoadTemplate = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnSaveTemplate = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnRemoveSegment = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnAddSegment = New DevExpress.XtraEditors.SimpleButton()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.pcRightTop = New DevExpress.XtraEditors.PanelControl()
        Me.lcScheduleEndTime = New DevExpress.XtraEditors.LabelControl()
        Me.DateEditScheduleEndTime = New DevExpress.XtraEditors.DateEdit()
        Me.teditUWI = New DevExpress.XtraEditors.TextEdit()
        Me.teditWellName = New DevExpress.XtraEditors.TextEdit()
        Me.lcScheduleStartTime = New DevExpress.XtraEditors.LabelControl()
        Me.lcWellName = New DevExpress.XtraEditors.LabelControl()
        Me.seditShotLength = New DevExpress.XtraEditors.SpinEdit()
        Me.lcShotLength = New DevExpress.XtraEditors.LabelControl()
        Me.lcUWI = New DevExpress.XtraEditors.LabelControl()
        Me.DateEditScheduleStartTime = New DevExpress.XtraEditors.DateEdit()
        Me.pcLeft = New DevExpress.XtraEditors.PanelControl()
        Me.rgScheduleType = New DevExpress.XtraEditors.RadioGroup()
        Me.picPanel = New System.Windows.Forms.PictureBox()
        Me.sbtnGo = New DevExpress.XtraEditors.SimpleButton()
        Me.lcFunction = New DevExpress.XtraEditors.LabelControl()
        Me.xscRightPanel.SuspendLayout()
        CType(Me.pcRightBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcRightBottom.SuspendLayout()
        CType(Me.xtcSchedule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcSchedule.SuspendLayout()
        Me.xtpStandardScheduleRelaxed.SuspendLayout()
        Me.xtpStandardScheduleIntensive.SuspendLayout()
        Me.xtpLinearSchedule.SuspendLayout()
        CType(Me.seditShotSpacingMinutes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpStackedLinearSchedule.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcRightTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcRightTop.SuspendLayout()
        CType(Me.DateEditScheduleEndTime.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditScheduleEndTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditUWI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditWellName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditShotLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditScheduleStartTime.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditScheduleStartTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcLeft.SuspendLayout()
        CType(Me.rgScheduleType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'xscRightPanel
        '
        Me.xscRightPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.xscRightPanel.Controls.Add(Me.pcRightBottom)
        Me.xscRightPanel.Controls.Add(Me.pcRightTop)
        Me.xscRightPanel.Controls.Add(Me.pcLeft)
        Me.xscRightPanel.Location = New System.Drawing.Point(0, 0)
        Me.xscRightPanel.Name = "xscRightPanel"
        Me.xscRightPanel.Size = New System.Drawing.Size(709, 478)
        Me.xscRightPanel.TabIndex = 4
        '
        'pcRightBottom
        '
        Me.pcRightBottom.Controls.Add(Me.xtcSchedule)
        Me.pcRightBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pcRightBottom.Location = New System.Drawing.Point(153, 160)
        Me.pcRightBottom.Name = "pcRightBottom"
        Me.pcRightBottom.Size = New System.Drawing.Size(556, 318)
        Me.pcRightBottom.TabIndex = 17
        '
        'xtcSchedule
        '
        Me.xtcSchedule.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcSchedule.Location = New System.Drawing.Point(2, 2)
        Me.xtcSchedule.Name = "xtcSchedule"
        Me.xtcSchedule.SelectedTabPage = Me.xtpStandardScheduleRelaxed
        Me.xtcSchedule.Size = New System.Drawing.Size(552, 314)
        Me.xtcSchedule.TabIndex = 6
        Me.xtcSchedule.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpStandardScheduleRelaxed, Me.xtpStandardScheduleIntensive, Me.xtpLinearSchedule, Me.xtpStackedLinearSchedule})
        '
        'xtpStandardScheduleRelaxed
        '
        Me.xtpStandardScheduleRelaxed.Controls.Add(Me.lcRelaxedScheduleReminder)
        Me.xtpStandardScheduleRelaxed.Controls.Add(Me.lcRelaxedScheduleInstructions)
        Me.xtpStandardScheduleRelaxed.Name = "xtpStandardScheduleRelaxed"
        Me.xtpStandardScheduleRelaxed.Size = New System.Drawing.Size(546, 286)
        Me.xtpStandardScheduleRelaxed.Text = "Standard Schedule"
        '
        'lcRelaxedScheduleReminder
        '
        Me.lcRelaxedScheduleReminder.Location = New System.Drawing.Point(57, 58)
        Me.lcRelaxedScheduleReminder.Name = "lcRelaxedScheduleReminder"
        Me.lcRelaxedScheduleReminder.Size = New System.Drawing.Size(374, 182)
        Me.lcRelaxedScheduleReminder.TabIndex = 29
        Me.lcRelaxedScheduleReminder.Text = resources.GetString("lcRelaxedScheduleReminder.Text")
        '
        'lcRelaxedScheduleInstructions
        '
        Me.lcRelaxedScheduleInstructions.Location = New System.Drawing.Point(11, 18)
        Me.lcRelaxedScheduleInstructions.Name = "lcRelaxedScheduleInstructions"
        Me.lcRelaxedScheduleInstructions.Size = New System.Drawing.Size(245, 13)
        Me.lcRelaxedScheduleInstructions.TabIndex = 28
        Me.lcRelaxedScheduleInstructions.Text = "A Standard Schedule is set up in the following way:"
        '
        'xtpStandardScheduleIntensive
        '
        Me.xtpStandardScheduleIntensive.Controls.Add(Me.lcIntensiveScheduleReminder)
        Me.xtpStandardScheduleIntensive.Controls.Add(Me.lcIntensiveScheduleInstructions)
        Me.xtpStandardScheduleIntensive.Name = "xtpStandardScheduleIntensive"
        Me.xtpStandardScheduleIntensive.Size = New System.Drawing.Size(546, 286)
        Me.xtpStandardScheduleIntensive.Text = "Intensive Schedule"
        '
        'lcIntensiveScheduleReminder
        '
        Me.lcIntensiveScheduleReminder.Location = New System.Drawing.Point(57, 58)
        Me.lcIntensiveScheduleReminder.Name = "lcIntensiveScheduleReminder"
        Me.lcIntensiveScheduleReminder.Size = New System.Drawing.Size(374, 182)
        Me.lcIntensiveScheduleReminder.TabIndex = 27
        Me.lcIntensiveScheduleReminder.Text = resources.GetString("lcIntensiveScheduleReminder.Text")
        '
        'lcIntensiveScheduleInstructions
        '
        Me.lcIntensiveScheduleInstructions.Location = New System.Drawing.Point(11, 18)
        Me.lcIntensiveScheduleInstructions.Name = "lcIntensiveScheduleInstructions"
        Me.lcIntensiveScheduleInstructions.Size = New System.Drawing.Size(252, 13)
        Me.lcIntensiveScheduleInstructions.TabIndex = 25
        Me.lcIntensiveScheduleInstructions.Text = "An Intensive Schedule is set up in the following way:"
        '
        'xtpLinearSchedule
        '
        Me.xtpLinearSchedule.Controls.Add(Me.lcLinearScheduleReminder)
        Me.xtpLinearSchedule.Controls.Add(Me.lcMaxMinutes)
        Me.xtpLinearSchedule.Controls.Add(Me.lcLinearScheduleInstructions)
        Me.xtpLinearSchedule.Controls.Add(Me.seditShotSpacingMinutes)
        Me.xtpLinearSchedule.Controls.Add(Me.lcShotSpacingMinutes)
        Me.xtpLinearSchedule.Name = "xtpLinearSchedule"
        Me.xtpLinearSchedule.Size = New System.Drawing.Size(546, 286)
        Me.xtpLinearSchedule.Text = "Linear Schedule"
        '
        'lcLinearScheduleReminder
        '
        Me.lcLinearScheduleReminder.Location = New System.Drawing.Point(209, 90)
        Me.lcLinearScheduleReminder.Name = "lcLinearScheduleReminder"
        Me.lcLinearScheduleReminder.Size = New System.Drawing.Size(127, 143)
        Me.lcLinearScheduleReminder.TabIndex = 26
        Me.lcLinearScheduleReminder.Text = "Remember:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(9) & "60 Minutes = 1 Hour" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(9) & "240 Minutes = 4 Hours" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(9) & "360 Minutes = 6 Hours" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(9) & "720 Minutes = 12 H" & _
            "ours" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(9) & "1440 Minutes = 1 Day"
        '
        'lcMaxMinutes
        '
        Me.lcMaxMinutes.Location = New System.Drawing.Point(284, 56)
        Me.lcMaxMinutes.Name = "lcMaxMinutes"
        Me.lcMaxMinutes.Size = New System.Drawing.Size(163, 13)
        Me.lcMaxMinutes.TabIndex = 25
        Me.lcMaxMinutes.Text = "(maximum value = 1,440 minutes)"
        '
        'lcLinearScheduleInstructions
        '
        Me.lcLinearScheduleInstructions.Location = New System.Drawing.Point(11, 18)
        Me.lcLinearScheduleInstructions.Name = "lcLinearScheduleInstructions"
        Me.lcLinearScheduleInstructions.Size = New System.Drawing.Size(378, 13)
        Me.lcLinearScheduleInstructions.TabIndex = 24
        Me.lcLinearScheduleInstructions.Text = "A Linear Schedule allows you to schedule multiple shots, evenly spaced in time."
        '
        'seditShotSpacingMinutes
        '
        Me.seditShotSpacingMinutes.EditValue = New Decimal(New Integer() {5, 0, 0, 0})
        Me.seditShotSpacingMinutes.Location = New System.Drawing.Point(209, 53)
        Me.seditShotSpacingMinutes.Name = "seditShotSpacingMinutes"
        Me.seditShotSpacingMinutes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditShotSpacingMinutes.Properties.MaxValue = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.seditShotSpacingMinutes.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditShotSpacingMinutes.Size = New System.Drawing.Size(62, 20)
        Me.seditShotSpacingMinutes.TabIndex = 6
        '
        'lcShotSpacingMinutes
        '
        Me.lcShotSpacingMinutes.Location = New System.Drawing.Point(84, 56)
        Me.lcShotSpacingMinutes.Name = "lcShotSpacingMinutes"
        Me.lcShotSpacingMinutes.Size = New System.Drawing.Size(114, 13)
        Me.lcShotSpacingMinutes.TabIndex = 18
        Me.lcShotSpacingMinutes.Text = "Shot Spacing (minutes):"
        '
        'xtpStackedLinearSchedule
        '
        Me.xtpStackedLinearSchedule.Controls.Add(Me.sbtnEditSegment)
        Me.xtpStackedLinearSchedule.Controls.Add(Me.sbtnInsertBeforeSegment)
        Me.xtpStackedLinearSchedule.Controls.Add(Me.sbtnLoadTemplate)
        Me.xtpStackedLinearSchedule.Controls.Add(Me.sbtnSaveTemplate)
        Me.xtpStackedLinearSchedule.Controls.Add(Me.sbtnRemoveSegment)
        Me.xtpStackedLinearSchedule.Controls.Add(Me.sbtnAddSegment)
        Me.xtpStackedLinearSchedule.Controls.Add(Me.GridControl1)
        Me.xtpStackedLinearSchedule.Name = "xtpStackedLinearSchedule"
        Me.xtpStackedLinearSchedule.Size = New System.Drawing.Size(546, 286)
        Me.xtpStackedLinearSchedule.Text = "Stacked Linear"
        '
        'sbtnEditSegment
        '
        Me.sbtnEditSegment.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.sbtnEditSegment.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnEditSegment.Appearance.Options.UseFont = True
        Me.sbtnEditSegment.Appearance.Options.UseTextOptions = True
        Me.sbtnEditSegment.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.sbtnEditSegment.Enabled = False
        Me.sbtnEditSegment.ImageIndex = 6
        Me.sbtnEditSegment.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.sbtnEditSegment.Location = New System.Drawing.Point(130, 256)
        Me.sbtnEditSegment.Name = "sbtnEditSegment"
        Me.sbtnEditSegment.Size = New System.Drawing.Size(119, 23)
        Me.sbtnEditSegment.TabIndex = 6
        Me.sbtnEditSegment.TabStop = False
        Me.sbtnEditSegment.Text = "Edit Segment..."
        Me.sbtnEditSegment.ToolTip = "Edit the details of the currently highlighted schedule segment"
        '
        'sbtnInsertBeforeSegment
        '
        Me.sbtnInsertBeforeSegment.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.sbtnInsertBeforeSegment.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnInsertBeforeSegment.Appearance.Options.UseFont = True
        Me.sbtnInsertBeforeSegment.Appearance.Options.UseTextOptions = True
        Me.sbtnInsertBeforeSegment.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.sbtnInsertBeforeSegment.Enabled = False
        Me.sbtnInsertBeforeSegment.ImageIndex = 1
        Me.sbtnInsertBeforeSegment.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.sbtnInsertBeforeSegment.Location = New System.Drawing.Point(130, 227)
        Me.sbtnInsertBeforeSegment.Name = "sbtnInsertBeforeSegment"
        Me.sbtnInsertBeforeSegment.Size = New System.Drawing.Size(119, 23)
        Me.sbtnInsertBeforeSegment.TabIndex = 4
        Me.sbtnInsertBeforeSegment.TabStop = False
        Me.sbtnInsertBeforeSegment.Text = "Insert Before..."
        Me.sbtnInsertBeforeSegment.ToolTip = "Insert a schedule segment before the current row"
        '
        'sbtnLoadTemplate
        '
        Me.sbtnLoadTemplate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnLoadTemplate.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnLoadTemplate.Appearance.Options.UseFont = True
        Me.sbtnLoadTemplate.Appearance.Options.UseTextOptions = True
        Me.sbtnLoadTemplate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.sbtnLoadTemplate.ImageIndex = 5
        Me.sbtnLoadTemplate.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.sbtnLoadTemplate.Location = New System.Drawing.Point(423, 256)
        Me.sbtnLoadTemplate.Name = "sbtnLoadTemplate"
        Me.sbtnLoadTemplate.Size = New System.Drawing.Size(119, 23)
        Me.sbtnLoadTemplate.TabIndex = 8
        Me.sbtnLoadTemplate.TabStop = False
        Me.sbtnLoadTemplate.Text = "Load Template..."
        Me.sbtnLoadTemplate.ToolTip = "Load a previously save schedule template"
        '
        'sbtnSaveTemplate
        '
        Me.sbtnSaveTemplate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnSaveTemplate.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnSaveTemplate.Appearance.Options.UseFont = True
        Me.sbtnSaveTemplate.Appearance.Options.UseTextOptions = True
        Me.sbtnSaveTemplate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.sbtnSaveTemplate.ImageIndex = 3
        Me.sbtnSaveTemplate.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.sbtnSaveTemplate.Location = New System.Drawing.Point(423, 227)
        Me.sbtnSaveTemplate.Name = "sbtnSaveTemplate"
        Me.sbtnSaveTemplate.Size = New System.Drawing.Size(119, 23)
        Me.sbtnSaveTemplate.TabIndex = 7
        Me.sbtnSaveTemplate.TabStop = False
        Me.sbtnSaveTemplate.Text = "Save Template..."
        Me.sbtnSaveTemplate.ToolTip = "Save the current schedule as a template that can be re-used"
        '
        'sbtnRemoveSegment
        '
        Me.sbtnRemoveSegment.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.sbtnRemoveSegment.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnRemoveSegment.Appearance.Options.UseFont = True
        Me.sbtnRemoveSegment.Appearance.Options.UseTextOptions = True
        Me.sbtnRemoveSegment.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.sbtnRemoveSegment.Enabled = False
        Me.sbtnRemoveSegment.ImageIndex = 2
        Me.sbtnRemoveSegment.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.sbtnRemoveSegment.Location = New System.Drawing.Point(5, 256)
        Me.sbtnRemoveSegment.Name = "sbtnRemoveSegment"
        Me.sbtnRemoveSegment.Size = New System.Drawing.Size(119, 23)
        Me.sbtnRemoveSegment.TabIndex = 5
        Me.sbtnRemoveSegment.TabStop = False
        Me.sbtnRemoveSegment.Text = "Remove Segment"
        Me.sbtnRemoveSegment.ToolTip = "Remove the currently highlighted schedule segment"
        '
        'sbtnAddSegment
        '
        Me.sbtnAddSegment.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.sbtnAddSegment.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnAddSegment.Appearance.Options.UseFont = True
        Me.sbtnAddSegment.Appearance.Options.UseTextOptions = True
        Me.sbtnAddSegment.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.sbtnAddSegment.ImageIndex = 0
        Me.sbtnAddSegment.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.sbtnAddSegment.Location = New System.Drawing.Point(5, 227)
        Me.sbtnAddSegment.Name = "sbtnAddSegment"
        Me.sbtnAddSegment.Size = New System.Drawing.Size(119, 23)
        Me.sbtnAddSegment.TabIndex = 3
        Me.sbtnAddSegment.TabStop = False
        Me.sbtnAddSegment.Text = "Add Segment..."
        Me.sbtnAddSegment.ToolTip = "Add a new schedule segment at the bottom of the table"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(1, 2)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(545, 219)
        Me.GridControl1.TabIndex = 2
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsCustomization.AllowSort = False
        Me.GridView1.OptionsLayout.LayoutVersion = "1.4.97"
        Me.GridView1.OptionsLayout.StoreDataSettings = False
        Me.GridView1.OptionsLayout.StoreVisualOptions = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'pcRightTop
        '
        Me.pcRightTop.Controls.Add(Me.lcScheduleEndTime)
        Me.pcRightTop.Controls.Add(Me.DateEditScheduleEndTime)
        Me.pcRightTop.Controls.Add(Me.teditUWI)
        Me.pcRightTop.Controls.Add(Me.teditWellName)
        Me.pcRightTop.Controls.Add(Me.lcScheduleStartTime)
        Me.pcRightTop.Controls.Add(Me.lcWellName)
        Me.pcRightTop.Controls.Add(Me.seditShotLength)
        Me.pcRightTop.Controls.Add(Me.lcShotLength)
        Me.pcRightTop.Controls.Add(Me.lcUWI)
        Me.pcRightTop.Controls.Add(Me.DateEditScheduleStartTime)
        Me.pcRightTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pcRightTop.Location = New System.Drawing.Point(153, 0)
        Me.pcRightTop.Name = "pcRightTop"
        Me.pcRightTop.Size = New System.Drawing.Size(556, 160)
        Me.pcRightTop.TabIndex = 16
        '
        'lcScheduleEndTime
        '
        Me.lcScheduleEndTime.Location = New System.Drawing.Point(16, 96)
        Me.lcScheduleEndTime.Name = "lcScheduleEndTime"
        Me.lcScheduleEndTime.Size = New System.Drawing.Size(93, 13)
        Me.lcScheduleEndTime.TabIndex = 23
        Me.lcScheduleEndTime.Text = "Schedule End Time:"
        '
        'DateEditScheduleEndTime
        '
        Me.DateEditScheduleEndTime.EditValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditScheduleEndTime.Location = New System.Drawing.Point(141, 93)
        Me.DateEditScheduleEndTime.Name = "DateEditScheduleEndTime"
        Me.DateEditScheduleEndTime.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEditScheduleEndTime.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateEditScheduleEndTime.Properties.Appearance.Options.UseFont = True
        Me.DateEditScheduleEndTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEditScheduleEndTime.Properties.DisplayFormat.FormatString = "yyyy-MMM-dd    [HH:mm:ss]"
        Me.DateEditScheduleEndTime.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditScheduleEndTime.Properties.EditFormat.FormatString = "yyyy-MMM-dd    [HH:mm:ss]"
        Me.DateEditScheduleEndTime.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditScheduleEndTime.Properties.HideSelection = False
        Me.DateEditScheduleEndTime.Properties.Mask.EditMask = "yyyy-MMM-dd    [HH:mm:ss]"
        Me.DateEditScheduleEndTime.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.DateEditScheduleEndTime.Properties.MaxValue = New Date(2099, 12, 31, 23, 59, 59, 0)
        Me.DateEditScheduleEndTime.Properties.MinValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditScheduleEndTime.Properties.NullDate = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditScheduleEndTime.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.DateEditScheduleEndTime.Properties.VistaEditTime = DevExpress.Utils.DefaultBoolean.[True]
        Me.DateEditScheduleEndTime.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEditScheduleEndTime.Properties.VistaTimeProperties.DisplayFormat.FormatString = "HH:mm:ss"
        Me.DateEditScheduleEndTime.Properties.VistaTimeProperties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditScheduleEndTime.Properties.VistaTimeProperties.EditFormat.FormatString = "HH:mm:ss"
        Me.DateEditScheduleEndTime.Properties.VistaTimeProperties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditScheduleEndTime.Size = New System.Drawing.Size(319, 20)
        Me.DateEditScheduleEndTime.TabIndex = 4
        '
        'teditUWI
        '
        Me.teditUWI.Location = New System.Drawing.Point(141, 9)
        Me.teditUWI.Name = "teditUWI"
        Me.teditUWI.Properties.MaxLength = 32
        Me.teditUWI.Size = New System.Drawing.Size(319, 20)
        Me.teditUWI.TabIndex = 1
        '
        'teditWellName
        '
        Me.teditWellName.Location = New System.Drawing.Point(141, 37)
        Me.teditWellName.Name = "teditWellName"
        Me.teditWellName.Properties.MaxLength = 32
        Me.teditWellName.Size = New System.Drawing.Size(319, 20)
        Me.teditWellName.TabIndex = 2
        '
        'lcScheduleStartTime
        '
        Me.lcScheduleStartTime.Location = New System.Drawing.Point(16, 68)
        Me.lcScheduleStartTime.Name = "lcScheduleStartTime"
        Me.lcScheduleStartTime.Size = New System.Drawing.Size(99, 13)
        Me.lcScheduleStartTime.TabIndex = 21
        Me.lcScheduleStartTime.Text = "Schedule Start Time:"
        '
        'lcWellName
        '
        Me.lcWellName.Location = New System.Drawing.Point(16, 40)
        Me.lcWellName.Name = "lcWellName"
        Me.lcWellName.Size = New System.Drawing.Size(54, 13)
        Me.lcWellName.TabIndex = 12
        Me.lcWellName.Text = "Well Name:"
        '
        'seditShotLength
        '
        Me.seditShotLength.EditValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.seditShotLength.Location = New System.Drawing.Point(141, 121)
        Me.seditShotLength.Name = "seditShotLength"
        Me.seditShotLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditShotLength.Properties.MaxValue = New Decimal(New Integer() {32, 0, 0, 0})
        Me.seditShotLength.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.seditShotLength.Properties.ReadOnly = True
        Me.seditShotLength.Size = New System.Drawing.Size(62, 20)
        Me.seditShotLength.TabIndex = 5
        '
        'lcShotLength
        '
        Me.lcShotLength.Location = New System.Drawing.Point(16, 124)
        Me.lcShotLength.Name = "lcShotLength"
        Me.lcShotLength.Size = New System.Drawing.Size(112, 13)
        Me.lcShotLength.TabIndex = 15
        Me.lcShotLength.Text = "Shot Length (seconds):"
        '
        'lcUWI
        '
        Me.lcUWI.Location = New System.Drawing.Point(16, 12)
        Me.lcUWI.Name = "lcUWI"
        Me.lcUWI.Size = New System.Drawing.Size(25, 13)
        Me.lcUWI.TabIndex = 8
        Me.lcUWI.Text = "UWI:"
        '
        'DateEditScheduleStartTime
        '
        Me.DateEditScheduleStartTime.EditValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditScheduleStartTime.Location = New System.Drawing.Point(141, 65)
        Me.DateEditScheduleStartTime.Name = "DateEditScheduleStartTime"
        Me.DateEditScheduleStartTime.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEditScheduleStartTime.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateEditScheduleStartTime.Properties.Appearance.Options.UseFont = True
        Me.DateEditScheduleStartTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEditScheduleStartTime.Properties.DisplayFormat.FormatString = "yyyy-MMM-dd    [HH:mm:ss]"
        Me.DateEditScheduleStartTime.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditScheduleStartTime.Properties.EditFormat.FormatString = "yyyy-MMM-dd    [HH:mm:ss]"
        Me.DateEditScheduleStartTime.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditScheduleStartTime.Properties.HideSelection = False
        Me.DateEditScheduleStartTime.Properties.Mask.EditMask = "yyyy-MMM-dd    [HH:mm:ss]"
        Me.DateEditScheduleStartTime.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.DateEditScheduleStartTime.Properties.MaxValue = New Date(2099, 12, 31, 23, 59, 59, 0)
        Me.DateEditScheduleStartTime.Properties.MinValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditScheduleStartTime.Properties.NullDate = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditScheduleStartTime.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.DateEditScheduleStartTime.Properties.VistaEditTime = DevExpress.Utils.DefaultBoolean.[True]
        Me.DateEditScheduleStartTime.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEditScheduleStartTime.Properties.VistaTimeProperties.DisplayFormat.FormatString = "HH:mm:ss"
        Me.DateEditScheduleStartTime.Properties.VistaTimeProperties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditScheduleStartTime.Properties.VistaTimeProperties.EditFormat.FormatString = "HH:mm:ss"
        Me.DateEditScheduleStartTime.Properties.VistaTimeProperties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditScheduleStartTime.Size = New System.Drawing.Size(319, 20)
        Me.DateEditScheduleStartTime.TabIndex = 3
        '
        'pcLeft
        '
        Me.pcLeft.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pcLeft.Appearance.Options.UseBackColor = True
        Me.pcLeft.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pcLeft.Controls.Add(Me.rgScheduleType)
        Me.pcLeft.Controls.Add(Me.picPanel)
        Me.pcLeft.Controls.Add(Me.sbtnGo)
        Me.pcLeft.Controls.Add(Me.lcFunction)
        Me.pcLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pcLeft.Location = New System.Drawing.Point(0, 0)
        Me.pcLeft.Name = "pcLeft"
        Me.pcLeft.Size = New System.Drawing.Size(153, 478)
        Me.pcLeft.TabIndex = 15
        '
        'rgScheduleType
        '
        Me.rgScheduleType.EditValue = "Standard Schedule"
        Me.rgScheduleType.Location = New System.Drawing.Point(12, 350)
        Me.rgScheduleType.Name = "rgScheduleType"
        Me.rgScheduleType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rgScheduleType.Properties.Appearance.Options.UseBackColor = True
        Me.rgScheduleType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Standard Schedule", "Standard Schedule"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Intensive Schedule", "Intensive Schedule"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Linear Schedule", "Linear Schedule"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Stacked Linear", "Stacked Linear")})
        Me.rgScheduleType.Properties.ReadOnly = True
        Me.rgScheduleType.Size = New System.Drawing.Size(128, 120)
        Me.rgScheduleType.TabIndex = 18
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
        Me.sbtnGo.Location = New System.Drawing.Point(12, 321)
        Me.sbtnGo.Name = "sbtnGo"
        Me.sbtnGo.Size = New System.Drawing.Size(128, 23)
        ToolTipTitleItem1.Text = "Upload New Schedule"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Provides the S2S device with a schedule of date-times of when to take Acoustic Sh" & _
            "ot readings."
        ToolTipTitleItem2.LeftIndent = 6
        ToolTipTitleItem2.Text = "This replaces any existing Acoustic Shot schedules."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipTitleItem2)
        Me.sbtnGo.SuperTip = SuperToolTip1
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
        Me.lcFunction.Text = "Upload New Schedule"
        '
        'dxucUploadNewSchedule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.xscRightPanel)
        Me.Name = "dxucUploadNewSchedule"
        Me.Size = New System.Drawing.Size(709, 478)
        Me.xscRightPanel.ResumeLayout(False)
        CType(Me.pcRightBottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcRightBottom.ResumeLayout(False)
        CType(Me.xtcSchedule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcSchedule.ResumeLayout(False)
        Me.xtpStandardScheduleRelaxed.ResumeLayout(False)
        Me.xtpStandardScheduleRelaxed.PerformLayout()
        Me.xtpStandardScheduleIntensive.ResumeLayout(False)
        Me.xtpStandardScheduleIntensive.PerformLayout()
        Me.xtpLinearSchedule.ResumeLayout(False)
        Me.xtpLinearSchedule.PerformLayout()
        CType(Me.seditShotSpacingMinutes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpStackedLinearSchedule.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcRightTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcRightTop.ResumeLayout(False)
        Me.pcRightTop.PerformLayout()
        CType(Me.DateEditScheduleEndTime.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditScheduleEndTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditUWI.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditWellName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditShotLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditScheduleStartTime.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditScheduleStartTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcLeft.ResumeLayout(False)
        CType(Me.rgScheduleType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents xscRightPanel As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents xtcSchedule As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpLinearSchedule As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pcLeft As DevExpress.XtraEditors.PanelControl
    Friend WithEvents picPanel As System.Windows.Forms.PictureBox
    Friend WithEvents sbtnGo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcFunction As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditShotLength As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents lcShotLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcUWI As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcWellName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditWellName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents teditUWI As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateEditScheduleStartTime As DevExpress.XtraEditors.DateEdit
    Friend WithEvents seditShotSpacingMinutes As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents lcShotSpacingMinutes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcScheduleStartTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pcRightBottom As DevExpress.XtraEditors.PanelControl
    Friend WithEvents xtpStandardScheduleIntensive As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pcRightTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lcScheduleEndTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateEditScheduleEndTime As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lcLinearScheduleInstructions As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcMaxMinutes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcLinearScheduleReminder As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcIntensiveScheduleInstructions As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcIntensiveScheduleReminder As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rgScheduleType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents xtpStackedLinearSchedule As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpStandardScheduleRelaxed As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lcRelaxedScheduleReminder As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcRelaxedScheduleInstructions As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents sbtnAddSegment As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnEditSegment As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnInsertBeforeSegment As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnLoadTemplate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnSaveTemplate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnRemoveSegment As DevExpress.XtraEditors.SimpleButton
End Class
