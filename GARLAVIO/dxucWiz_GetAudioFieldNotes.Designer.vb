<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxucWiz_GetAudioFieldNotes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxucWiz_GetAudioFieldNotes))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.teditShotNotes = New DevExpress.XtraEditors.TextEdit()
        Me.sbtnShowOnscreenKeyboard = New DevExpress.XtraEditors.SimpleButton()
        Me.teditValueHeard = New DevExpress.XtraEditors.TextEdit()
        Me.teditCurrentVariable = New DevExpress.XtraEditors.TextEdit()
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.pbcSpeechVolume = New DevExpress.XtraEditors.ProgressBarControl()
        Me.CalcEditTubingPressure = New DevExpress.XtraEditors.CalcEdit()
        Me.CalcEditPumpingSpeed = New DevExpress.XtraEditors.CalcEdit()
        Me.CalcEditStrokeLength = New DevExpress.XtraEditors.CalcEdit()
        Me.CalcEditPumpSpeed = New DevExpress.XtraEditors.CalcEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lsliUWI = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lsliShotDateTime = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem3 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem4 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem5 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem6 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lsliListeningStatus = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.SimpleSeparator1 = New DevExpress.XtraLayout.SimpleSeparator()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lsliWordRecognition = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.TimerSilence = New System.Windows.Forms.Timer(Me.components)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.teditShotNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditValueHeard.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditCurrentVariable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbcSpeechVolume.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalcEditTubingPressure.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalcEditPumpingSpeed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalcEditStrokeLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalcEditPumpSpeed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsliUWI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsliShotDateTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsliListeningStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsliWordRecognition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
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
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.teditShotNotes)
        Me.LayoutControl1.Controls.Add(Me.sbtnShowOnscreenKeyboard)
        Me.LayoutControl1.Controls.Add(Me.teditValueHeard)
        Me.LayoutControl1.Controls.Add(Me.teditCurrentVariable)
        Me.LayoutControl1.Controls.Add(Me.sbtnCancel)
        Me.LayoutControl1.Controls.Add(Me.pbcSpeechVolume)
        Me.LayoutControl1.Controls.Add(Me.CalcEditTubingPressure)
        Me.LayoutControl1.Controls.Add(Me.CalcEditPumpingSpeed)
        Me.LayoutControl1.Controls.Add(Me.CalcEditStrokeLength)
        Me.LayoutControl1.Controls.Add(Me.CalcEditPumpSpeed)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1179, 365, 250, 350)
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(815, 711)
        Me.LayoutControl1.TabIndex = 28
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'teditShotNotes
        '
        Me.teditShotNotes.Location = New System.Drawing.Point(170, 219)
        Me.teditShotNotes.Name = "teditShotNotes"
        Me.teditShotNotes.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.teditShotNotes.Properties.Appearance.Options.UseFont = True
        Me.teditShotNotes.Properties.MaxLength = 100
        Me.teditShotNotes.Size = New System.Drawing.Size(591, 22)
        Me.teditShotNotes.StyleController = Me.LayoutControl1
        Me.teditShotNotes.TabIndex = 33
        '
        'sbtnShowOnscreenKeyboard
        '
        Me.sbtnShowOnscreenKeyboard.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnShowOnscreenKeyboard.Appearance.Options.UseFont = True
        Me.sbtnShowOnscreenKeyboard.Location = New System.Drawing.Point(25, 654)
        Me.sbtnShowOnscreenKeyboard.Margin = New System.Windows.Forms.Padding(6)
        Me.sbtnShowOnscreenKeyboard.Name = "sbtnShowOnscreenKeyboard"
        Me.sbtnShowOnscreenKeyboard.Padding = New System.Windows.Forms.Padding(8)
        Me.sbtnShowOnscreenKeyboard.Size = New System.Drawing.Size(140, 32)
        Me.sbtnShowOnscreenKeyboard.StyleController = Me.LayoutControl1
        Me.sbtnShowOnscreenKeyboard.TabIndex = 30
        Me.sbtnShowOnscreenKeyboard.Text = "Keyboard"
        '
        'teditValueHeard
        '
        Me.teditValueHeard.Location = New System.Drawing.Point(171, 599)
        Me.teditValueHeard.Name = "teditValueHeard"
        Me.teditValueHeard.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.teditValueHeard.Properties.Appearance.Options.UseFont = True
        Me.teditValueHeard.Properties.ReadOnly = True
        Me.teditValueHeard.Size = New System.Drawing.Size(622, 22)
        Me.teditValueHeard.StyleController = Me.LayoutControl1
        Me.teditValueHeard.TabIndex = 30
        '
        'teditCurrentVariable
        '
        Me.teditCurrentVariable.Location = New System.Drawing.Point(171, 554)
        Me.teditCurrentVariable.Name = "teditCurrentVariable"
        Me.teditCurrentVariable.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.teditCurrentVariable.Properties.Appearance.Options.UseFont = True
        Me.teditCurrentVariable.Properties.ReadOnly = True
        Me.teditCurrentVariable.Size = New System.Drawing.Size(622, 22)
        Me.teditCurrentVariable.StyleController = Me.LayoutControl1
        Me.teditCurrentVariable.TabIndex = 29
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnCancel.Appearance.Options.UseFont = True
        Me.sbtnCancel.Location = New System.Drawing.Point(647, 654)
        Me.sbtnCancel.Margin = New System.Windows.Forms.Padding(6)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(143, 32)
        Me.sbtnCancel.StyleController = Me.LayoutControl1
        Me.sbtnCancel.TabIndex = 28
        Me.sbtnCancel.Text = "Done"
        '
        'pbcSpeechVolume
        '
        Me.pbcSpeechVolume.Location = New System.Drawing.Point(22, 610)
        Me.pbcSpeechVolume.Name = "pbcSpeechVolume"
        Me.pbcSpeechVolume.Size = New System.Drawing.Size(145, 18)
        Me.pbcSpeechVolume.StyleController = Me.LayoutControl1
        Me.pbcSpeechVolume.TabIndex = 28
        '
        'CalcEditTubingPressure
        '
        Me.CalcEditTubingPressure.Location = New System.Drawing.Point(170, 115)
        Me.CalcEditTubingPressure.Name = "CalcEditTubingPressure"
        Me.CalcEditTubingPressure.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalcEditTubingPressure.Properties.Appearance.Options.UseFont = True
        Me.CalcEditTubingPressure.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CalcEditTubingPressure.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.CalcEditTubingPressure.Size = New System.Drawing.Size(171, 22)
        Me.CalcEditTubingPressure.StyleController = Me.LayoutControl1
        Me.CalcEditTubingPressure.TabIndex = 4
        '
        'CalcEditPumpingSpeed
        '
        Me.CalcEditPumpingSpeed.Location = New System.Drawing.Point(170, 141)
        Me.CalcEditPumpingSpeed.Name = "CalcEditPumpingSpeed"
        Me.CalcEditPumpingSpeed.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalcEditPumpingSpeed.Properties.Appearance.Options.UseFont = True
        Me.CalcEditPumpingSpeed.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CalcEditPumpingSpeed.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.CalcEditPumpingSpeed.Size = New System.Drawing.Size(171, 22)
        Me.CalcEditPumpingSpeed.StyleController = Me.LayoutControl1
        Me.CalcEditPumpingSpeed.TabIndex = 5
        '
        'CalcEditStrokeLength
        '
        Me.CalcEditStrokeLength.Location = New System.Drawing.Point(170, 167)
        Me.CalcEditStrokeLength.Name = "CalcEditStrokeLength"
        Me.CalcEditStrokeLength.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalcEditStrokeLength.Properties.Appearance.Options.UseFont = True
        Me.CalcEditStrokeLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CalcEditStrokeLength.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.CalcEditStrokeLength.Size = New System.Drawing.Size(171, 22)
        Me.CalcEditStrokeLength.StyleController = Me.LayoutControl1
        Me.CalcEditStrokeLength.TabIndex = 6
        '
        'CalcEditPumpSpeed
        '
        Me.CalcEditPumpSpeed.Location = New System.Drawing.Point(170, 193)
        Me.CalcEditPumpSpeed.Name = "CalcEditPumpSpeed"
        Me.CalcEditPumpSpeed.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalcEditPumpSpeed.Properties.Appearance.Options.UseFont = True
        Me.CalcEditPumpSpeed.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CalcEditPumpSpeed.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.CalcEditPumpSpeed.Size = New System.Drawing.Size(171, 22)
        Me.CalcEditPumpSpeed.StyleController = Me.LayoutControl1
        Me.CalcEditPumpSpeed.TabIndex = 7
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "Root"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lsliUWI, Me.lsliShotDateTime, Me.LayoutControlItem1, Me.SimpleLabelItem3, Me.LayoutControlItem2, Me.SimpleLabelItem4, Me.LayoutControlItem3, Me.SimpleLabelItem5, Me.LayoutControlItem4, Me.SimpleLabelItem6, Me.lsliListeningStatus, Me.SimpleSeparator1, Me.EmptySpaceItem1, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem10, Me.EmptySpaceItem2, Me.EmptySpaceItem4, Me.LayoutControlItem12, Me.lsliWordRecognition, Me.EmptySpaceItem3})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(20, 20, 20, 20)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(815, 711)
        Me.LayoutControlGroup1.Text = "Root"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'lsliUWI
        '
        Me.lsliUWI.AllowHotTrack = False
        Me.lsliUWI.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsliUWI.AppearanceItemCaption.Options.UseFont = True
        Me.lsliUWI.CustomizationFormText = "U.W.I."
        Me.lsliUWI.Location = New System.Drawing.Point(0, 0)
        Me.lsliUWI.Name = "lsliUWI"
        Me.lsliUWI.Size = New System.Drawing.Size(775, 34)
        Me.lsliUWI.Text = "U.W.I."
        Me.lsliUWI.TextSize = New System.Drawing.Size(145, 30)
        '
        'lsliShotDateTime
        '
        Me.lsliShotDateTime.AllowHotTrack = False
        Me.lsliShotDateTime.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsliShotDateTime.AppearanceItemCaption.Options.UseFont = True
        Me.lsliShotDateTime.CustomizationFormText = "Shot Date-Time"
        Me.lsliShotDateTime.Location = New System.Drawing.Point(0, 34)
        Me.lsliShotDateTime.Name = "lsliShotDateTime"
        Me.lsliShotDateTime.Size = New System.Drawing.Size(775, 34)
        Me.lsliShotDateTime.Text = "Shot Date-Time"
        Me.lsliShotDateTime.TextSize = New System.Drawing.Size(145, 30)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlItem1.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem1.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem1.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LayoutControlItem1.AppearanceItemCaption.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LayoutControlItem1.Control = Me.CalcEditTubingPressure
        Me.LayoutControlItem1.CustomizationFormText = "Tubing Pressure"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 93)
        Me.LayoutControlItem1.MaxSize = New System.Drawing.Size(323, 0)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(323, 26)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(323, 26)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.Text = "Tubing Pressure"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(145, 15)
        '
        'SimpleLabelItem3
        '
        Me.SimpleLabelItem3.AllowHotTrack = False
        Me.SimpleLabelItem3.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleLabelItem3.AppearanceItemCaption.Options.UseFont = True
        Me.SimpleLabelItem3.AppearanceItemCaption.Options.UseTextOptions = True
        Me.SimpleLabelItem3.AppearanceItemCaption.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.SimpleLabelItem3.CustomizationFormText = "kPag"
        Me.SimpleLabelItem3.Location = New System.Drawing.Point(323, 93)
        Me.SimpleLabelItem3.MinSize = New System.Drawing.Size(149, 19)
        Me.SimpleLabelItem3.Name = "SimpleLabelItem3"
        Me.SimpleLabelItem3.Size = New System.Drawing.Size(452, 26)
        Me.SimpleLabelItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.SimpleLabelItem3.Text = "kPa"
        Me.SimpleLabelItem3.TextSize = New System.Drawing.Size(145, 15)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlItem2.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem2.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem2.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LayoutControlItem2.AppearanceItemCaption.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LayoutControlItem2.Control = Me.CalcEditPumpingSpeed
        Me.LayoutControlItem2.CustomizationFormText = "Pumping Speed"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 119)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(323, 0)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(323, 26)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(323, 26)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.Text = "Pumping Speed"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(145, 15)
        '
        'SimpleLabelItem4
        '
        Me.SimpleLabelItem4.AllowHotTrack = False
        Me.SimpleLabelItem4.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleLabelItem4.AppearanceItemCaption.Options.UseFont = True
        Me.SimpleLabelItem4.AppearanceItemCaption.Options.UseTextOptions = True
        Me.SimpleLabelItem4.AppearanceItemCaption.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.SimpleLabelItem4.CustomizationFormText = "SPM"
        Me.SimpleLabelItem4.Location = New System.Drawing.Point(323, 119)
        Me.SimpleLabelItem4.MinSize = New System.Drawing.Size(149, 19)
        Me.SimpleLabelItem4.Name = "SimpleLabelItem4"
        Me.SimpleLabelItem4.Size = New System.Drawing.Size(452, 26)
        Me.SimpleLabelItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.SimpleLabelItem4.Text = "SPM"
        Me.SimpleLabelItem4.TextSize = New System.Drawing.Size(145, 15)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlItem3.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem3.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem3.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LayoutControlItem3.AppearanceItemCaption.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LayoutControlItem3.Control = Me.CalcEditStrokeLength
        Me.LayoutControlItem3.CustomizationFormText = "Stroke Length"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 145)
        Me.LayoutControlItem3.MaxSize = New System.Drawing.Size(323, 0)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(323, 26)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(323, 26)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.Text = "Stroke Length"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(145, 15)
        '
        'SimpleLabelItem5
        '
        Me.SimpleLabelItem5.AllowHotTrack = False
        Me.SimpleLabelItem5.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleLabelItem5.AppearanceItemCaption.Options.UseFont = True
        Me.SimpleLabelItem5.AppearanceItemCaption.Options.UseTextOptions = True
        Me.SimpleLabelItem5.AppearanceItemCaption.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.SimpleLabelItem5.CustomizationFormText = "Inch(es)"
        Me.SimpleLabelItem5.Location = New System.Drawing.Point(323, 145)
        Me.SimpleLabelItem5.MinSize = New System.Drawing.Size(149, 19)
        Me.SimpleLabelItem5.Name = "SimpleLabelItem5"
        Me.SimpleLabelItem5.Size = New System.Drawing.Size(452, 26)
        Me.SimpleLabelItem5.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.SimpleLabelItem5.Text = "Inch(es)"
        Me.SimpleLabelItem5.TextSize = New System.Drawing.Size(145, 15)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlItem4.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem4.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem4.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LayoutControlItem4.AppearanceItemCaption.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LayoutControlItem4.Control = Me.CalcEditPumpSpeed
        Me.LayoutControlItem4.CustomizationFormText = "Pump Speed"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 171)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(323, 0)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(323, 26)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(323, 26)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.Text = "Pump Speed"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(145, 15)
        '
        'SimpleLabelItem6
        '
        Me.SimpleLabelItem6.AllowHotTrack = False
        Me.SimpleLabelItem6.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleLabelItem6.AppearanceItemCaption.Options.UseFont = True
        Me.SimpleLabelItem6.AppearanceItemCaption.Options.UseTextOptions = True
        Me.SimpleLabelItem6.AppearanceItemCaption.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.SimpleLabelItem6.CustomizationFormText = "RPM"
        Me.SimpleLabelItem6.Location = New System.Drawing.Point(323, 171)
        Me.SimpleLabelItem6.MinSize = New System.Drawing.Size(149, 19)
        Me.SimpleLabelItem6.Name = "SimpleLabelItem6"
        Me.SimpleLabelItem6.Size = New System.Drawing.Size(452, 26)
        Me.SimpleLabelItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.SimpleLabelItem6.Text = "RPM"
        Me.SimpleLabelItem6.TextSize = New System.Drawing.Size(145, 15)
        '
        'lsliListeningStatus
        '
        Me.lsliListeningStatus.AllowHotTrack = False
        Me.lsliListeningStatus.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsliListeningStatus.AppearanceItemCaption.Options.UseFont = True
        Me.lsliListeningStatus.CustomizationFormText = "Listening..."
        Me.lsliListeningStatus.Location = New System.Drawing.Point(0, 514)
        Me.lsliListeningStatus.MaxSize = New System.Drawing.Size(149, 0)
        Me.lsliListeningStatus.MinSize = New System.Drawing.Size(149, 17)
        Me.lsliListeningStatus.Name = "lsliListeningStatus"
        Me.lsliListeningStatus.Size = New System.Drawing.Size(149, 74)
        Me.lsliListeningStatus.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lsliListeningStatus.Text = "Listening..."
        Me.lsliListeningStatus.TextSize = New System.Drawing.Size(145, 20)
        '
        'SimpleSeparator1
        '
        Me.SimpleSeparator1.AllowHotTrack = False
        Me.SimpleSeparator1.CustomizationFormText = "SimpleSeparator1"
        Me.SimpleSeparator1.Location = New System.Drawing.Point(0, 314)
        Me.SimpleSeparator1.Name = "SimpleSeparator1"
        Me.SimpleSeparator1.Size = New System.Drawing.Size(775, 2)
        Me.SimpleSeparator1.Text = "SimpleSeparator1"
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 316)
        Me.EmptySpaceItem1.MinSize = New System.Drawing.Size(104, 24)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(775, 198)
        Me.EmptySpaceItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem1.Text = "EmptySpaceItem1"
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.pbcSpeechVolume
        Me.LayoutControlItem5.CustomizationFormText = "LayoutControlItem5"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 588)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(149, 22)
        Me.LayoutControlItem5.Text = "LayoutControlItem5"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextToControlDistance = 0
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlItem6.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem6.Control = Me.teditCurrentVariable
        Me.LayoutControlItem6.CustomizationFormText = "Current Variable"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(149, 514)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(0, 45)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(149, 45)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(626, 45)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.Text = "Current Variable"
        Me.LayoutControlItem6.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(145, 15)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlItem7.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem7.Control = Me.teditValueHeard
        Me.LayoutControlItem7.CustomizationFormText = "Value Heard"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(149, 559)
        Me.LayoutControlItem7.MaxSize = New System.Drawing.Size(0, 51)
        Me.LayoutControlItem7.MinSize = New System.Drawing.Size(203, 51)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(626, 51)
        Me.LayoutControlItem7.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem7.Text = "Value Heard"
        Me.LayoutControlItem7.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(145, 15)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.sbtnCancel
        Me.LayoutControlItem8.CustomizationFormText = "LayoutControlItem8"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(622, 629)
        Me.LayoutControlItem8.MaxSize = New System.Drawing.Size(153, 42)
        Me.LayoutControlItem8.MinSize = New System.Drawing.Size(153, 42)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem8.Size = New System.Drawing.Size(153, 42)
        Me.LayoutControlItem8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem8.Text = "LayoutControlItem8"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextToControlDistance = 0
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.sbtnShowOnscreenKeyboard
        Me.LayoutControlItem10.CustomizationFormText = "LayoutControlItem10"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 629)
        Me.LayoutControlItem10.MaxSize = New System.Drawing.Size(150, 42)
        Me.LayoutControlItem10.MinSize = New System.Drawing.Size(150, 42)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem10.Size = New System.Drawing.Size(150, 42)
        Me.LayoutControlItem10.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem10.Text = "LayoutControlItem10"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextToControlDistance = 0
        Me.LayoutControlItem10.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(150, 629)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(472, 42)
        Me.EmptySpaceItem2.Text = "EmptySpaceItem2"
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.CustomizationFormText = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 68)
        Me.EmptySpaceItem4.MaxSize = New System.Drawing.Size(549, 25)
        Me.EmptySpaceItem4.MinSize = New System.Drawing.Size(549, 25)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(775, 25)
        Me.EmptySpaceItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem4.Text = "EmptySpaceItem4"
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlItem12.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem12.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem12.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LayoutControlItem12.AppearanceItemCaption.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LayoutControlItem12.Control = Me.teditShotNotes
        Me.LayoutControlItem12.CustomizationFormText = "Shot Notes (100 Char. Max)"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 197)
        Me.LayoutControlItem12.MinSize = New System.Drawing.Size(202, 26)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(743, 117)
        Me.LayoutControlItem12.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem12.Text = "Shot Notes (100 Char. Max)"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(145, 15)
        '
        'lsliWordRecognition
        '
        Me.lsliWordRecognition.AllowHotTrack = False
        Me.lsliWordRecognition.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsliWordRecognition.AppearanceItemCaption.Options.UseFont = True
        Me.lsliWordRecognition.CustomizationFormText = "Word Recognition"
        Me.lsliWordRecognition.FillControlToClientArea = False
        Me.lsliWordRecognition.Location = New System.Drawing.Point(0, 610)
        Me.lsliWordRecognition.Name = "lsliWordRecognition"
        Me.lsliWordRecognition.Size = New System.Drawing.Size(775, 19)
        Me.lsliWordRecognition.Text = "Word Recognition"
        Me.lsliWordRecognition.TextSize = New System.Drawing.Size(145, 15)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(743, 197)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(32, 117)
        Me.EmptySpaceItem3.Text = "EmptySpaceItem3"
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'TimerSilence
        '
        Me.TimerSilence.Interval = 5000
        '
        'dxucWiz_GetAudioFieldNotes
        '
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "dxucWiz_GetAudioFieldNotes"
        Me.Size = New System.Drawing.Size(815, 711)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.teditShotNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditValueHeard.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditCurrentVariable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbcSpeechVolume.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalcEditTubingPressure.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalcEditPumpingSpeed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalcEditStrokeLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalcEditPumpSpeed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsliUWI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsliShotDateTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsliListeningStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsliWordRecognition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents sbtnShowOnscreenKeyboard As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents teditValueHeard As DevExpress.XtraEditors.TextEdit
    Friend WithEvents teditCurrentVariable As DevExpress.XtraEditors.TextEdit
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pbcSpeechVolume As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lsliUWI As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents lsliShotDateTime As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleLabelItem3 As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleLabelItem4 As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleLabelItem5 As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleLabelItem6 As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents lsliListeningStatus As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents SimpleSeparator1 As DevExpress.XtraLayout.SimpleSeparator
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents CalcEditTubingPressure As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents CalcEditPumpingSpeed As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents CalcEditStrokeLength As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents CalcEditPumpSpeed As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents lsliWordRecognition As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents TimerSilence As System.Windows.Forms.Timer
    Friend WithEvents teditShotNotes As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem

End Class
