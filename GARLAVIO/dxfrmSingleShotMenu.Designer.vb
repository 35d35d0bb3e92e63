<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmSingleShotMenu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmSingleShotMenu))
        Me.images48x48 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.gcPointInfo = New DevExpress.XtraEditors.GroupControl()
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
        Me.sbtnViewShotSignal = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnRollingCount = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnBack = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.lcFileName = New DevExpress.XtraEditors.LabelControl()
        Me.lcFolderLocation = New DevExpress.XtraEditors.LabelControl()
        CType(Me.images48x48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcPointInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcPointInfo.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'images48x48
        '
        Me.images48x48.ImageSize = New System.Drawing.Size(48, 48)
        Me.images48x48.ImageStream = CType(resources.GetObject("images48x48.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images48x48.Images.SetKeyName(2, "back_48.png")
        '
        'gcPointInfo
        '
        Me.gcPointInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.gcPointInfo.Location = New System.Drawing.Point(12, 12)
        Me.gcPointInfo.Name = "gcPointInfo"
        Me.gcPointInfo.Size = New System.Drawing.Size(196, 474)
        Me.gcPointInfo.TabIndex = 1
        Me.gcPointInfo.Text = "Information"
        Me.gcPointInfo.Visible = False
        '
        'lcUWI
        '
        Me.lcUWI.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcUWI.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcUWI.AutoEllipsis = True
        Me.lcUWI.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcUWI.Location = New System.Drawing.Point(25, 34)
        Me.lcUWI.Name = "lcUWI"
        Me.lcUWI.Size = New System.Drawing.Size(153, 13)
        Me.lcUWI.TabIndex = 0
        Me.lcUWI.Text = "lcUWI"
        '
        'lcNotes
        '
        Me.lcNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcNotes.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcNotes.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lcNotes.AutoEllipsis = True
        Me.lcNotes.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcNotes.Location = New System.Drawing.Point(25, 259)
        Me.lcNotes.Name = "lcNotes"
        Me.lcNotes.Size = New System.Drawing.Size(153, 199)
        Me.lcNotes.TabIndex = 10
        Me.lcNotes.Text = "lcNotes"
        '
        'lcManuallyEnteredCount
        '
        Me.lcManuallyEnteredCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcManuallyEnteredCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcManuallyEnteredCount.AutoEllipsis = True
        Me.lcManuallyEnteredCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcManuallyEnteredCount.Location = New System.Drawing.Point(25, 223)
        Me.lcManuallyEnteredCount.Name = "lcManuallyEnteredCount"
        Me.lcManuallyEnteredCount.Size = New System.Drawing.Size(153, 13)
        Me.lcManuallyEnteredCount.TabIndex = 9
        Me.lcManuallyEnteredCount.Text = "lcManuallyEnteredCount"
        '
        'lcAcousticVelocityCount
        '
        Me.lcAcousticVelocityCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcAcousticVelocityCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcAcousticVelocityCount.AutoEllipsis = True
        Me.lcAcousticVelocityCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcAcousticVelocityCount.Location = New System.Drawing.Point(25, 202)
        Me.lcAcousticVelocityCount.Name = "lcAcousticVelocityCount"
        Me.lcAcousticVelocityCount.Size = New System.Drawing.Size(153, 13)
        Me.lcAcousticVelocityCount.TabIndex = 8
        Me.lcAcousticVelocityCount.Text = "lcAcousticVelocityCount"
        '
        'lcRollingCalliperCount
        '
        Me.lcRollingCalliperCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcRollingCalliperCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcRollingCalliperCount.AutoEllipsis = True
        Me.lcRollingCalliperCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcRollingCalliperCount.Location = New System.Drawing.Point(25, 181)
        Me.lcRollingCalliperCount.Name = "lcRollingCalliperCount"
        Me.lcRollingCalliperCount.Size = New System.Drawing.Size(153, 13)
        Me.lcRollingCalliperCount.TabIndex = 7
        Me.lcRollingCalliperCount.Text = "lcRollingCalliperCount"
        '
        'lcFixedCalliperCount
        '
        Me.lcFixedCalliperCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcFixedCalliperCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcFixedCalliperCount.AutoEllipsis = True
        Me.lcFixedCalliperCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcFixedCalliperCount.Location = New System.Drawing.Point(25, 160)
        Me.lcFixedCalliperCount.Name = "lcFixedCalliperCount"
        Me.lcFixedCalliperCount.Size = New System.Drawing.Size(153, 13)
        Me.lcFixedCalliperCount.TabIndex = 6
        Me.lcFixedCalliperCount.Text = "lcFixedCalliperCount"
        '
        'lcReturnTime
        '
        Me.lcReturnTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcReturnTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcReturnTime.AutoEllipsis = True
        Me.lcReturnTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcReturnTime.Location = New System.Drawing.Point(25, 139)
        Me.lcReturnTime.Name = "lcReturnTime"
        Me.lcReturnTime.Size = New System.Drawing.Size(153, 13)
        Me.lcReturnTime.TabIndex = 5
        Me.lcReturnTime.Text = "lcReturnTime"
        '
        'lcTemperature
        '
        Me.lcTemperature.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcTemperature.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcTemperature.AutoEllipsis = True
        Me.lcTemperature.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcTemperature.Location = New System.Drawing.Point(25, 118)
        Me.lcTemperature.Name = "lcTemperature"
        Me.lcTemperature.Size = New System.Drawing.Size(153, 13)
        Me.lcTemperature.TabIndex = 4
        Me.lcTemperature.Text = "lcTemperature"
        '
        'lcPressure
        '
        Me.lcPressure.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcPressure.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcPressure.AutoEllipsis = True
        Me.lcPressure.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcPressure.Location = New System.Drawing.Point(25, 97)
        Me.lcPressure.Name = "lcPressure"
        Me.lcPressure.Size = New System.Drawing.Size(153, 13)
        Me.lcPressure.TabIndex = 3
        Me.lcPressure.Text = "lcPressure"
        '
        'lcShotTime
        '
        Me.lcShotTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcShotTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcShotTime.AutoEllipsis = True
        Me.lcShotTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcShotTime.Location = New System.Drawing.Point(25, 76)
        Me.lcShotTime.Name = "lcShotTime"
        Me.lcShotTime.Size = New System.Drawing.Size(153, 13)
        Me.lcShotTime.TabIndex = 2
        Me.lcShotTime.Text = "lcShotTime"
        '
        'lcShotDate
        '
        Me.lcShotDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcShotDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcShotDate.AutoEllipsis = True
        Me.lcShotDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcShotDate.Location = New System.Drawing.Point(25, 55)
        Me.lcShotDate.Name = "lcShotDate"
        Me.lcShotDate.Size = New System.Drawing.Size(153, 13)
        Me.lcShotDate.TabIndex = 1
        Me.lcShotDate.Text = "lcShotDate"
        '
        'sbtnViewShotSignal
        '
        Me.sbtnViewShotSignal.ImageIndex = 0
        Me.sbtnViewShotSignal.ImageList = Me.images48x48
        Me.sbtnViewShotSignal.Location = New System.Drawing.Point(243, 190)
        Me.sbtnViewShotSignal.Name = "sbtnViewShotSignal"
        Me.sbtnViewShotSignal.Size = New System.Drawing.Size(437, 70)
        Me.sbtnViewShotSignal.TabIndex = 3
        Me.sbtnViewShotSignal.Text = "View Shot Signal..."
        '
        'sbtnRollingCount
        '
        Me.sbtnRollingCount.ImageIndex = 1
        Me.sbtnRollingCount.ImageList = Me.images48x48
        Me.sbtnRollingCount.Location = New System.Drawing.Point(243, 303)
        Me.sbtnRollingCount.Name = "sbtnRollingCount"
        Me.sbtnRollingCount.Size = New System.Drawing.Size(437, 70)
        Me.sbtnRollingCount.TabIndex = 4
        Me.sbtnRollingCount.Text = "Perform Rolling Calliper Count..."
        '
        'sbtnBack
        '
        Me.sbtnBack.ImageIndex = 2
        Me.sbtnBack.ImageList = Me.images48x48
        Me.sbtnBack.Location = New System.Drawing.Point(243, 416)
        Me.sbtnBack.Name = "sbtnBack"
        Me.sbtnBack.Size = New System.Drawing.Size(437, 70)
        Me.sbtnBack.TabIndex = 0
        Me.sbtnBack.Text = "Back"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.lcFileName)
        Me.PanelControl1.Controls.Add(Me.lcFolderLocation)
        Me.PanelControl1.Location = New System.Drawing.Point(243, 12)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(437, 135)
        Me.PanelControl1.TabIndex = 2
        '
        'lcFileName
        '
        Me.lcFileName.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcFileName.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcFileName.AutoEllipsis = True
        Me.lcFileName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcFileName.LineVisible = True
        Me.lcFileName.Location = New System.Drawing.Point(28, 73)
        Me.lcFileName.Name = "lcFileName"
        Me.lcFileName.Size = New System.Drawing.Size(383, 32)
        Me.lcFileName.TabIndex = 2
        Me.lcFileName.Text = "lcFileName"
        '
        'lcFolderLocation
        '
        Me.lcFolderLocation.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcFolderLocation.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcFolderLocation.AutoEllipsis = True
        Me.lcFolderLocation.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcFolderLocation.LineVisible = True
        Me.lcFolderLocation.Location = New System.Drawing.Point(28, 17)
        Me.lcFolderLocation.Name = "lcFolderLocation"
        Me.lcFolderLocation.Size = New System.Drawing.Size(383, 44)
        Me.lcFolderLocation.TabIndex = 1
        Me.lcFolderLocation.Text = "lcFolderLocation"
        '
        'dxfrmSingleShotMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 498)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.sbtnBack)
        Me.Controls.Add(Me.sbtnRollingCount)
        Me.Controls.Add(Me.sbtnViewShotSignal)
        Me.Controls.Add(Me.gcPointInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dxfrmSingleShotMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Downloaded Manual Shot - Menu"
        CType(Me.images48x48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcPointInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcPointInfo.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents images48x48 As DevExpress.Utils.ImageCollection
    Friend WithEvents gcPointInfo As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lcUWI As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcNotes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcManuallyEnteredCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcAcousticVelocityCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcRollingCalliperCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcFixedCalliperCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcReturnTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcTemperature As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcPressure As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcShotTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcShotDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnViewShotSignal As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnRollingCount As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnBack As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lcFileName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcFolderLocation As DevExpress.XtraEditors.LabelControl

End Class
