<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmCommunications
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
        Dim superToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim toolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim toolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim superToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim toolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim toolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim superToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmCommunications))
        Me.MainBarManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barStatus = New DevExpress.XtraBars.Bar()
        Me.beiPopupDevicesAuthorized = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemPopupContainerEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.puccDevicesAuthorized = New DevExpress.XtraEditors.PopupContainerControl()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.lcBluetoothAddress = New DevExpress.XtraEditors.LabelControl()
        Me.lcRadioName = New DevExpress.XtraEditors.LabelControl()
        Me.bbiTimeouts = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiAboutApplication = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiBack = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiQuit = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.images16x16 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.bciOffice2007Blue = New DevExpress.XtraBars.BarCheckItem()
        Me.bciOffice2007Silver = New DevExpress.XtraBars.BarCheckItem()
        Me.bciOffice2007Black = New DevExpress.XtraBars.BarCheckItem()
        Me.bciOffice2007Green = New DevExpress.XtraBars.BarCheckItem()
        Me.bciOffice2007Pink = New DevExpress.XtraBars.BarCheckItem()
        Me.bbiBlue = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiPink = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiGreen = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiSilver = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiBlack = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiCaramel = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiChristmas = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiDefault = New DevExpress.XtraBars.BarButtonItem()
        Me.images24x24 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemMRUEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMRUEdit()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.nbcMain = New DevExpress.XtraNavBar.NavBarControl()
        Me.nbgDevice = New DevExpress.XtraNavBar.NavBarGroup()
        Me.nbgDeviceControlContainer = New DevExpress.XtraNavBar.NavBarGroupControlContainer()
        Me.nbcDevice = New DevExpress.XtraNavBar.NavBarControl()
        Me.nbgStatusEtc = New DevExpress.XtraNavBar.NavBarGroup()
        Me.nbiReadStatus = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiShotHeaderTable = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiDownloadErasedShots = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiUploadBinaryFile = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiEliminateCorruptShotBlocks = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiMapEntireMemory = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiFindBlocks = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiEraseBlocks = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiFindAcousticShots = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbgShots = New DevExpress.XtraNavBar.NavBarGroup()
        Me.nbiManualShot = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiViewMostRecentShot = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbgShotScheduling = New DevExpress.XtraNavBar.NavBarGroup()
        Me.nbiViewSchedule = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiUploadSchedule = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiEraseSchedules = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbgDeviceMaintenance = New DevExpress.XtraNavBar.NavBarGroup()
        Me.nbiPersonalizeDevice = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiSetTime = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiUpgradeFirmware = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiViewCalibration = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiUploadCalibration = New DevExpress.XtraNavBar.NavBarItem()
        Me.images32x32 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.nbgDongle = New DevExpress.XtraNavBar.NavBarGroup()
        Me.nbiSelectPortBaudRate = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiTestDongle = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiRebootDongle = New DevExpress.XtraNavBar.NavBarItem()
        Me.images48x48 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.sbtnSmartShotWizard = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnConnection = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnScanS2S = New DevExpress.XtraEditors.SimpleButton()
        Me.lcBluetoothAddressS2S = New DevExpress.XtraEditors.LabelControl()
        Me.lcRadioNameS2S = New DevExpress.XtraEditors.LabelControl()
        Me.lcBaudRate = New DevExpress.XtraEditors.LabelControl()
        Me.lcCommPort = New DevExpress.XtraEditors.LabelControl()
        Me.NavBarGroup1 = New DevExpress.XtraNavBar.NavBarGroup()
        Me.images128x128 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        CType(Me.MainBarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puccDevicesAuthorized, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.puccDevicesAuthorized.SuspendLayout()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.images16x16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images24x24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMRUEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nbcMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.nbcMain.SuspendLayout()
        Me.nbgDeviceControlContainer.SuspendLayout()
        CType(Me.nbcDevice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images32x32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images48x48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.images128x128, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainBarManager
        '
        Me.MainBarManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barStatus})
        Me.MainBarManager.DockControls.Add(Me.barDockControlTop)
        Me.MainBarManager.DockControls.Add(Me.barDockControlBottom)
        Me.MainBarManager.DockControls.Add(Me.barDockControlLeft)
        Me.MainBarManager.DockControls.Add(Me.barDockControlRight)
        Me.MainBarManager.Form = Me
        Me.MainBarManager.Images = Me.images16x16
        Me.MainBarManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bbiBack, Me.bciOffice2007Blue, Me.bciOffice2007Silver, Me.bciOffice2007Black, Me.bciOffice2007Green, Me.bciOffice2007Pink, Me.bbiAboutApplication, Me.bbiBlue, Me.bbiPink, Me.bbiGreen, Me.bbiSilver, Me.bbiBlack, Me.bbiCaramel, Me.bbiChristmas, Me.bbiDefault, Me.beiPopupDevicesAuthorized, Me.bbiTimeouts, Me.bbiQuit})
        Me.MainBarManager.LargeImages = Me.images24x24
        Me.MainBarManager.MaxItemId = 40
        Me.MainBarManager.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1, Me.RepositoryItemMRUEdit1, Me.RepositoryItemTextEdit2, Me.RepositoryItemPopupContainerEdit1})
        Me.MainBarManager.StatusBar = Me.barStatus
        '
        'barStatus
        '
        Me.barStatus.BarName = "Status bar"
        Me.barStatus.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.barStatus.DockCol = 0
        Me.barStatus.DockRow = 0
        Me.barStatus.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.barStatus.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.beiPopupDevicesAuthorized, My.Resources.CollarFilterMethod_Original_Method, True, True, True, 31), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiTimeouts), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiAboutApplication), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiBack), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiQuit)})
        Me.barStatus.OptionsBar.AllowQuickCustomization = False
        Me.barStatus.OptionsBar.DrawDragBorder = False
        Me.barStatus.OptionsBar.UseWholeRow = True
        Me.barStatus.Text = "Status bar"
        '
        'beiPopupDevicesAuthorized
        '
        Me.beiPopupDevicesAuthorized.Border = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.beiPopupDevicesAuthorized.Caption = "Authorized S2S Devices:"
        Me.beiPopupDevicesAuthorized.Edit = Me.RepositoryItemPopupContainerEdit1
        Me.beiPopupDevicesAuthorized.Id = 37
        Me.beiPopupDevicesAuthorized.LargeImageIndex = 44
        Me.beiPopupDevicesAuthorized.Name = "beiPopupDevicesAuthorized"
        Me.beiPopupDevicesAuthorized.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'RepositoryItemPopupContainerEdit1
        '
        Me.RepositoryItemPopupContainerEdit1.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit1.Name = "RepositoryItemPopupContainerEdit1"
        Me.RepositoryItemPopupContainerEdit1.PopupControl = Me.puccDevicesAuthorized
        Me.RepositoryItemPopupContainerEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'puccDevicesAuthorized
        '
        Me.puccDevicesAuthorized.Controls.Add(Me.GridControl2)
        Me.puccDevicesAuthorized.Controls.Add(Me.TableLayoutPanel1)
        Me.puccDevicesAuthorized.Location = New System.Drawing.Point(32, 171)
        Me.puccDevicesAuthorized.Name = "puccDevicesAuthorized"
        Me.puccDevicesAuthorized.Size = New System.Drawing.Size(330, 161)
        Me.puccDevicesAuthorized.TabIndex = 0
        '
        'GridControl2
        '
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.Location = New System.Drawing.Point(0, 0)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(330, 132)
        Me.GridControl2.TabIndex = 11
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.ShowColumnHeaders = False
        Me.GridView2.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.GridView2.OptionsView.ShowGroupPanel = False
        Me.GridView2.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.Default
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.Controls.Add(Me.sbtnOK, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lcBluetoothAddress, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lcRadioName, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 132)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(330, 29)
        Me.TableLayoutPanel1.TabIndex = 12
        '
        'sbtnOK
        '
        Me.sbtnOK.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.sbtnOK.Enabled = False
        Me.sbtnOK.Location = New System.Drawing.Point(278, 3)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(49, 23)
        Me.sbtnOK.TabIndex = 1
        Me.sbtnOK.Text = "OK"
        '
        'lcBluetoothAddress
        '
        Me.lcBluetoothAddress.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel1.SetColumnSpan(Me.lcBluetoothAddress, 2)
        Me.lcBluetoothAddress.Location = New System.Drawing.Point(119, 8)
        Me.lcBluetoothAddress.Name = "lcBluetoothAddress"
        Me.lcBluetoothAddress.Size = New System.Drawing.Size(92, 13)
        Me.lcBluetoothAddress.TabIndex = 11
        Me.lcBluetoothAddress.Text = "lcBluetoothAddress"
        '
        'lcRadioName
        '
        Me.lcRadioName.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel1.SetColumnSpan(Me.lcRadioName, 2)
        Me.lcRadioName.Location = New System.Drawing.Point(24, 8)
        Me.lcRadioName.Name = "lcRadioName"
        Me.lcRadioName.Size = New System.Drawing.Size(61, 13)
        Me.lcRadioName.TabIndex = 10
        Me.lcRadioName.Text = "lcRadioName"
        '
        'bbiTimeouts
        '
        Me.bbiTimeouts.Caption = "Timeouts..."
        Me.bbiTimeouts.Id = 38
        Me.bbiTimeouts.ImageIndex = 47
        Me.bbiTimeouts.LargeImageIndex = 47
        Me.bbiTimeouts.Name = "bbiTimeouts"
        Me.bbiTimeouts.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        toolTipTitleItem1.Text = "Timeouts..."
        toolTipItem1.LeftIndent = 6
        toolTipItem1.Text = "Configure communications time-outs and retry attempts."
        toolTipTitleItem3.LeftIndent = 6
        toolTipTitleItem3.Text = "If you are having trouble connecting to your S2S device, especially over a remote" & _
            " connection, then you might try tweaking these values."
        superToolTip1.Items.Add(toolTipTitleItem1)
        superToolTip1.Items.Add(toolTipItem1)
        superToolTip1.Items.Add(toolTipSeparatorItem1)
        superToolTip1.Items.Add(toolTipTitleItem3)
        Me.bbiTimeouts.SuperTip = superToolTip1
        '
        'bbiAboutApplication
        '
        Me.bbiAboutApplication.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiAboutApplication.Border = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.bbiAboutApplication.Caption = "About..."
        Me.bbiAboutApplication.Id = 26
        Me.bbiAboutApplication.ImageIndex = 23
        Me.bbiAboutApplication.LargeImageIndex = 23
        Me.bbiAboutApplication.Name = "bbiAboutApplication"
        Me.bbiAboutApplication.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        toolTipTitleItem2.Text = "About..."
        toolTipItem2.LeftIndent = 6
        toolTipItem2.Text = "About this appliction."
        toolTipTitleItem4.LeftIndent = 6
        toolTipTitleItem4.Text = "Also use this button to access computer memory usage statistics."
        superToolTip2.Items.Add(toolTipTitleItem2)
        superToolTip2.Items.Add(toolTipItem2)
        superToolTip2.Items.Add(toolTipSeparatorItem2)
        superToolTip2.Items.Add(toolTipTitleItem4)
        Me.bbiAboutApplication.SuperTip = superToolTip2
        '
        'bbiBack
        '
        Me.bbiBack.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiBack.Border = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.bbiBack.Caption = "Back"
        Me.bbiBack.Id = 3
        Me.bbiBack.ImageIndex = 46
        Me.bbiBack.LargeImageIndex = 46
        Me.bbiBack.Name = "bbiBack"
        Me.bbiBack.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        toolTipTitleItem5.Text = "Back"
        toolTipItem3.LeftIndent = 6
        toolTipItem3.Text = "End communications and close this window."
        superToolTip3.Items.Add(toolTipTitleItem5)
        superToolTip3.Items.Add(toolTipItem3)
        Me.bbiBack.SuperTip = superToolTip3
        '
        'bbiQuit
        '
        Me.bbiQuit.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiQuit.Caption = "Quit"
        Me.bbiQuit.Id = 39
        Me.bbiQuit.ImageIndex = 8
        Me.bbiQuit.LargeImageIndex = 8
        Me.bbiQuit.Name = "bbiQuit"
        Me.bbiQuit.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        toolTipTitleItem6.Text = "Quit"
        toolTipItem4.LeftIndent = 6
        toolTipItem4.Text = "Quit the application"
        superToolTip4.Items.Add(toolTipTitleItem6)
        superToolTip4.Items.Add(toolTipItem4)
        Me.bbiQuit.SuperTip = superToolTip4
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
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 547)
        Me.barDockControlBottom.Size = New System.Drawing.Size(792, 27)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 547)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(792, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 547)
        '
        'images16x16
        '
        Me.images16x16.ImageStream = CType(resources.GetObject("images16x16.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images16x16.Images.SetKeyName(47, "time_frame_refresh_16.png")
        Me.images16x16.Images.SetKeyName(48, "briefcase-M_16.png")
        Me.images16x16.Images.SetKeyName(49, "microphone_zoom_16.png")
        Me.images16x16.Images.SetKeyName(50, "realvista_development_wizard_16.png")
        Me.images16x16.Images.SetKeyName(51, "realvista_mobile_wlan_wizard_16.png")
        Me.images16x16.Images.SetKeyName(52, "SmartShot_Instrument_16.png")
        Me.images16x16.Images.SetKeyName(53, "binary_up_16.png")
        Me.images16x16.Images.SetKeyName(54, "document_remove_16.png")
        Me.images16x16.Images.SetKeyName(55, "erasure_down_16.png")
        '
        'bciOffice2007Blue
        '
        Me.bciOffice2007Blue.Caption = "Blue"
        Me.bciOffice2007Blue.Id = 17
        Me.bciOffice2007Blue.Name = "bciOffice2007Blue"
        '
        'bciOffice2007Silver
        '
        Me.bciOffice2007Silver.Caption = "Silver"
        Me.bciOffice2007Silver.GroupIndex = 1
        Me.bciOffice2007Silver.Id = 18
        Me.bciOffice2007Silver.Name = "bciOffice2007Silver"
        '
        'bciOffice2007Black
        '
        Me.bciOffice2007Black.Caption = "Black"
        Me.bciOffice2007Black.GroupIndex = 2
        Me.bciOffice2007Black.Id = 19
        Me.bciOffice2007Black.Name = "bciOffice2007Black"
        '
        'bciOffice2007Green
        '
        Me.bciOffice2007Green.Caption = "Green"
        Me.bciOffice2007Green.GroupIndex = 3
        Me.bciOffice2007Green.Id = 22
        Me.bciOffice2007Green.Name = "bciOffice2007Green"
        '
        'bciOffice2007Pink
        '
        Me.bciOffice2007Pink.Caption = "Pink"
        Me.bciOffice2007Pink.GroupIndex = 4
        Me.bciOffice2007Pink.Id = 23
        Me.bciOffice2007Pink.Name = "bciOffice2007Pink"
        '
        'bbiBlue
        '
        Me.bbiBlue.Caption = "Blue"
        Me.bbiBlue.Id = 27
        Me.bbiBlue.ImageIndex = 35
        Me.bbiBlue.LargeImageIndex = 35
        Me.bbiBlue.Name = "bbiBlue"
        Me.bbiBlue.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'bbiPink
        '
        Me.bbiPink.Caption = "Pink"
        Me.bbiPink.Id = 28
        Me.bbiPink.ImageIndex = 35
        Me.bbiPink.LargeImageIndex = 35
        Me.bbiPink.Name = "bbiPink"
        Me.bbiPink.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'bbiGreen
        '
        Me.bbiGreen.Caption = "Green"
        Me.bbiGreen.Id = 29
        Me.bbiGreen.ImageIndex = 35
        Me.bbiGreen.LargeImageIndex = 35
        Me.bbiGreen.Name = "bbiGreen"
        Me.bbiGreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'bbiSilver
        '
        Me.bbiSilver.Caption = "Silver"
        Me.bbiSilver.Id = 30
        Me.bbiSilver.ImageIndex = 35
        Me.bbiSilver.LargeImageIndex = 35
        Me.bbiSilver.Name = "bbiSilver"
        Me.bbiSilver.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'bbiBlack
        '
        Me.bbiBlack.Caption = "Black"
        Me.bbiBlack.Id = 31
        Me.bbiBlack.ImageIndex = 35
        Me.bbiBlack.LargeImageIndex = 35
        Me.bbiBlack.Name = "bbiBlack"
        Me.bbiBlack.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'bbiCaramel
        '
        Me.bbiCaramel.Caption = "Caramel"
        Me.bbiCaramel.Id = 32
        Me.bbiCaramel.ImageIndex = 35
        Me.bbiCaramel.LargeImageIndex = 35
        Me.bbiCaramel.Name = "bbiCaramel"
        Me.bbiCaramel.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'bbiChristmas
        '
        Me.bbiChristmas.Caption = "Christmas"
        Me.bbiChristmas.Id = 33
        Me.bbiChristmas.ImageIndex = 35
        Me.bbiChristmas.LargeImageIndex = 35
        Me.bbiChristmas.Name = "bbiChristmas"
        Me.bbiChristmas.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'bbiDefault
        '
        Me.bbiDefault.Caption = "Default"
        Me.bbiDefault.Id = 35
        Me.bbiDefault.ImageIndex = 35
        Me.bbiDefault.LargeImageIndex = 35
        Me.bbiDefault.Name = "bbiDefault"
        Me.bbiDefault.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'images24x24
        '
        Me.images24x24.ImageSize = New System.Drawing.Size(24, 24)
        Me.images24x24.ImageStream = CType(resources.GetObject("images24x24.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images24x24.Images.SetKeyName(47, "time_frame_refresh_24.png")
        Me.images24x24.Images.SetKeyName(48, "briefcase-M_24.png")
        Me.images24x24.Images.SetKeyName(49, "microphone_zoom_24.png")
        Me.images24x24.Images.SetKeyName(50, "realvista_development_wizard_24.png")
        Me.images24x24.Images.SetKeyName(51, "realvista_mobile_wlan_wizard_24.png")
        Me.images24x24.Images.SetKeyName(52, "SmartShot_Instrument_24.png")
        Me.images24x24.Images.SetKeyName(53, "binary_up_24.png")
        Me.images24x24.Images.SetKeyName(54, "document_remove_24.png")
        Me.images24x24.Images.SetKeyName(55, "erasure_down_24.png")
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'RepositoryItemMRUEdit1
        '
        Me.RepositoryItemMRUEdit1.AutoHeight = False
        Me.RepositoryItemMRUEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemMRUEdit1.Name = "RepositoryItemMRUEdit1"
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'nbcMain
        '
        Me.nbcMain.ActiveGroup = Me.nbgDevice
        Me.nbcMain.ContentButtonHint = Nothing
        Me.nbcMain.Controls.Add(Me.nbgDeviceControlContainer)
        Me.nbcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nbcMain.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.nbgDongle, Me.nbgDevice})
        Me.nbcMain.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.nbiTestDongle, Me.nbiSelectPortBaudRate, Me.nbiRebootDongle})
        Me.nbcMain.LargeImages = Me.images48x48
        Me.nbcMain.Location = New System.Drawing.Point(0, 0)
        Me.nbcMain.LookAndFeel.SkinName = "Glass Oceans"
        Me.nbcMain.Name = "nbcMain"
        Me.nbcMain.OptionsNavPane.ExpandedWidth = 284
        Me.nbcMain.OptionsNavPane.ShowExpandButton = False
        Me.nbcMain.OptionsNavPane.ShowOverflowPanel = False
        Me.nbcMain.OptionsNavPane.ShowSplitter = False
        Me.nbcMain.Size = New System.Drawing.Size(284, 547)
        Me.nbcMain.SmallImages = Me.images32x32
        Me.nbcMain.TabIndex = 0
        Me.nbcMain.View = New DevExpress.XtraNavBar.ViewInfo.SkinNavigationPaneViewInfoRegistrator()
        '
        'nbgDevice
        '
        Me.nbgDevice.Caption = "S2S Device"
        Me.nbgDevice.ControlContainer = Me.nbgDeviceControlContainer
        Me.nbgDevice.Expanded = True
        Me.nbgDevice.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.ControlContainer
        Me.nbgDevice.LargeImageIndex = 1
        Me.nbgDevice.Name = "nbgDevice"
        '
        'nbgDeviceControlContainer
        '
        Me.nbgDeviceControlContainer.Controls.Add(Me.nbcDevice)
        Me.nbgDeviceControlContainer.Name = "nbgDeviceControlContainer"
        Me.nbgDeviceControlContainer.Size = New System.Drawing.Size(284, 390)
        Me.nbgDeviceControlContainer.TabIndex = 0
        '
        'nbcDevice
        '
        Me.nbcDevice.ActiveGroup = Me.nbgStatusEtc
        Me.nbcDevice.ContentButtonHint = Nothing
        Me.nbcDevice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nbcDevice.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.nbgStatusEtc, Me.nbgShots, Me.nbgShotScheduling, Me.nbgDeviceMaintenance})
        Me.nbcDevice.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.nbiFindBlocks, Me.nbiMapEntireMemory, Me.nbiShotHeaderTable, Me.nbiReadStatus, Me.nbiManualShot, Me.nbiSetTime, Me.nbiUpgradeFirmware, Me.nbiViewSchedule, Me.nbiUploadSchedule, Me.nbiViewCalibration, Me.nbiUploadCalibration, Me.nbiViewMostRecentShot, Me.nbiPersonalizeDevice, Me.nbiEraseSchedules, Me.nbiEraseBlocks, Me.nbiFindAcousticShots, Me.nbiDownloadErasedShots, Me.nbiEliminateCorruptShotBlocks, Me.nbiUploadBinaryFile})
        Me.nbcDevice.LargeImages = Me.images32x32
        Me.nbcDevice.Location = New System.Drawing.Point(0, 0)
        Me.nbcDevice.LookAndFeel.SkinName = "London Liquid Sky"
        Me.nbcDevice.Name = "nbcDevice"
        Me.nbcDevice.OptionsNavPane.ExpandedWidth = 284
        Me.nbcDevice.Size = New System.Drawing.Size(284, 390)
        Me.nbcDevice.SmallImages = Me.images24x24
        Me.nbcDevice.TabIndex = 1
        Me.nbcDevice.View = New DevExpress.XtraNavBar.ViewInfo.SkinExplorerBarViewInfoRegistrator()
        '
        'nbgStatusEtc
        '
        Me.nbgStatusEtc.Caption = "Status and Memory Maps"
        Me.nbgStatusEtc.Expanded = True
        Me.nbgStatusEtc.GroupCaptionUseImage = DevExpress.XtraNavBar.NavBarImage.Large
        Me.nbgStatusEtc.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiReadStatus), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiShotHeaderTable), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiDownloadErasedShots), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiUploadBinaryFile), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiEliminateCorruptShotBlocks), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiMapEntireMemory), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiFindBlocks), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiEraseBlocks), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiFindAcousticShots)})
        Me.nbgStatusEtc.LargeImageIndex = 24
        Me.nbgStatusEtc.Name = "nbgStatusEtc"
        '
        'nbiReadStatus
        '
        Me.nbiReadStatus.Caption = "Read Status"
        Me.nbiReadStatus.Hint = "Get various S2S device status information"
        Me.nbiReadStatus.Name = "nbiReadStatus"
        Me.nbiReadStatus.SmallImageIndex = 25
        '
        'nbiShotHeaderTable
        '
        Me.nbiShotHeaderTable.Caption = "Shot Header Table"
        Me.nbiShotHeaderTable.Hint = "Retrieve a table of header information for all shots stored in the S2S device"
        Me.nbiShotHeaderTable.Name = "nbiShotHeaderTable"
        Me.nbiShotHeaderTable.SmallImageIndex = 26
        '
        'nbiDownloadErasedShots
        '
        Me.nbiDownloadErasedShots.Caption = "Download Previously Erased Shot(s)"
        Me.nbiDownloadErasedShots.Hint = "Download shot(s) that have been de-allocated but not completely erased"
        Me.nbiDownloadErasedShots.Name = "nbiDownloadErasedShots"
        Me.nbiDownloadErasedShots.SmallImageIndex = 55
        '
        'nbiUploadBinaryFile
        '
        Me.nbiUploadBinaryFile.Caption = "Upload (previously saved) Binary File to Block"
        Me.nbiUploadBinaryFile.Name = "nbiUploadBinaryFile"
        Me.nbiUploadBinaryFile.SmallImageIndex = 53
        Me.nbiUploadBinaryFile.Visible = False
        '
        'nbiEliminateCorruptShotBlocks
        '
        Me.nbiEliminateCorruptShotBlocks.Caption = "Eliminate (any) Corrupt Shot Block(s)"
        Me.nbiEliminateCorruptShotBlocks.Name = "nbiEliminateCorruptShotBlocks"
        Me.nbiEliminateCorruptShotBlocks.SmallImageIndex = 54
        Me.nbiEliminateCorruptShotBlocks.Visible = False
        '
        'nbiMapEntireMemory
        '
        Me.nbiMapEntireMemory.Caption = "Map Entire Memory"
        Me.nbiMapEntireMemory.Hint = "Show a block-by-block map of the S2S device storage allocation"
        Me.nbiMapEntireMemory.Name = "nbiMapEntireMemory"
        Me.nbiMapEntireMemory.SmallImageIndex = 32
        '
        'nbiFindBlocks
        '
        Me.nbiFindBlocks.Caption = "Find Blocks by Type"
        Me.nbiFindBlocks.Hint = "Find S2S storage blocks based on Data Type"
        Me.nbiFindBlocks.Name = "nbiFindBlocks"
        Me.nbiFindBlocks.SmallImageIndex = 0
        '
        'nbiEraseBlocks
        '
        Me.nbiEraseBlocks.Caption = "Erase Block(s)"
        Me.nbiEraseBlocks.Name = "nbiEraseBlocks"
        Me.nbiEraseBlocks.SmallImageIndex = 9
        '
        'nbiFindAcousticShots
        '
        Me.nbiFindAcousticShots.Caption = "Find Acoustic Shots"
        Me.nbiFindAcousticShots.Hint = "Find acoustic shot data block(s) based on dates and times"
        Me.nbiFindAcousticShots.Name = "nbiFindAcousticShots"
        Me.nbiFindAcousticShots.SmallImageIndex = 49
        '
        'nbgShots
        '
        Me.nbgShots.Caption = "Manual and Calibration Shots"
        Me.nbgShots.Expanded = True
        Me.nbgShots.GroupCaptionUseImage = DevExpress.XtraNavBar.NavBarImage.Large
        Me.nbgShots.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiManualShot), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiViewMostRecentShot)})
        Me.nbgShots.LargeImageIndex = 10
        Me.nbgShots.Name = "nbgShots"
        '
        'nbiManualShot
        '
        Me.nbiManualShot.Caption = "Take a Manual Shot"
        Me.nbiManualShot.Hint = "Fire an Acoustic Shot manually"
        Me.nbiManualShot.Name = "nbiManualShot"
        Me.nbiManualShot.SmallImageIndex = 11
        '
        'nbiViewMostRecentShot
        '
        Me.nbiViewMostRecentShot.Caption = "View Most Recent Shot"
        Me.nbiViewMostRecentShot.Hint = "View the Acoustic Shot that was fired most recently"
        Me.nbiViewMostRecentShot.LargeImageIndex = 38
        Me.nbiViewMostRecentShot.Name = "nbiViewMostRecentShot"
        Me.nbiViewMostRecentShot.SmallImageIndex = 38
        '
        'nbgShotScheduling
        '
        Me.nbgShotScheduling.Caption = "Shot Scheduling"
        Me.nbgShotScheduling.Expanded = True
        Me.nbgShotScheduling.GroupCaptionUseImage = DevExpress.XtraNavBar.NavBarImage.Large
        Me.nbgShotScheduling.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiViewSchedule), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiUploadSchedule), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiEraseSchedules)})
        Me.nbgShotScheduling.LargeImageIndex = 12
        Me.nbgShotScheduling.Name = "nbgShotScheduling"
        '
        'nbiViewSchedule
        '
        Me.nbiViewSchedule.Caption = "View Existing Schedule"
        Me.nbiViewSchedule.Hint = "View the contents of the Acoustic Shot Schedule that is currently active (or comp" & _
            "leted)"
        Me.nbiViewSchedule.Name = "nbiViewSchedule"
        Me.nbiViewSchedule.SmallImageIndex = 18
        '
        'nbiUploadSchedule
        '
        Me.nbiUploadSchedule.Caption = "Upload New Schedule"
        Me.nbiUploadSchedule.Hint = "Upload a new Acoustic Shot Schedule to the S2S device"
        Me.nbiUploadSchedule.Name = "nbiUploadSchedule"
        Me.nbiUploadSchedule.SmallImageIndex = 19
        '
        'nbiEraseSchedules
        '
        Me.nbiEraseSchedules.Caption = "Erase Schedule Block(s)"
        Me.nbiEraseSchedules.Hint = "Erase (de-Allocate) existing Shot Schedule blocks - use this function to stop th" & _
            "e current Shot Schedule"
        Me.nbiEraseSchedules.Name = "nbiEraseSchedules"
        Me.nbiEraseSchedules.SmallImageIndex = 45
        '
        'nbgDeviceMaintenance
        '
        Me.nbgDeviceMaintenance.Caption = "Device Maintenance"
        Me.nbgDeviceMaintenance.Expanded = True
        Me.nbgDeviceMaintenance.GroupCaptionUseImage = DevExpress.XtraNavBar.NavBarImage.Large
        Me.nbgDeviceMaintenance.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiPersonalizeDevice), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiSetTime), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiUpgradeFirmware), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiViewCalibration), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiUploadCalibration)})
        Me.nbgDeviceMaintenance.LargeImageIndex = 3
        Me.nbgDeviceMaintenance.Name = "nbgDeviceMaintenance"
        '
        'nbiPersonalizeDevice
        '
        Me.nbiPersonalizeDevice.Caption = "Personalize Device"
        Me.nbiPersonalizeDevice.Hint = "Personalize device with notes, Company and Operator information, etc."
        Me.nbiPersonalizeDevice.Name = "nbiPersonalizeDevice"
        Me.nbiPersonalizeDevice.SmallImageIndex = 42
        '
        'nbiSetTime
        '
        Me.nbiSetTime.Caption = "Set Device Clock"
        Me.nbiSetTime.Hint = "Set the current date-time on the S2S device"
        Me.nbiSetTime.Name = "nbiSetTime"
        Me.nbiSetTime.SmallImageIndex = 2
        '
        'nbiUpgradeFirmware
        '
        Me.nbiUpgradeFirmware.Caption = "Upgrade Firmware"
        Me.nbiUpgradeFirmware.Enabled = False
        Me.nbiUpgradeFirmware.Hint = "Upgrade the S2S firmware"
        Me.nbiUpgradeFirmware.Name = "nbiUpgradeFirmware"
        Me.nbiUpgradeFirmware.SmallImageIndex = 22
        '
        'nbiViewCalibration
        '
        Me.nbiViewCalibration.Caption = "View Calibration Coefficients"
        Me.nbiViewCalibration.Hint = "View the pressure and temperature calibration coefficients currently stored with" & _
            "in the S2S device"
        Me.nbiViewCalibration.Name = "nbiViewCalibration"
        Me.nbiViewCalibration.SmallImageIndex = 21
        '
        'nbiUploadCalibration
        '
        Me.nbiUploadCalibration.Caption = "Edit/upload Calibration Coefficents"
        Me.nbiUploadCalibration.Hint = "Upload a new set of pressure and temperature calibration coefficients to the S2S" & _
            " device"
        Me.nbiUploadCalibration.Name = "nbiUploadCalibration"
        Me.nbiUploadCalibration.SmallImageIndex = 20
        '
        'images32x32
        '
        Me.images32x32.ImageSize = New System.Drawing.Size(32, 32)
        Me.images32x32.ImageStream = CType(resources.GetObject("images32x32.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images32x32.Images.SetKeyName(47, "time_frame_refresh_32.png")
        Me.images32x32.Images.SetKeyName(48, "briefcase-M_32.png")
        Me.images32x32.Images.SetKeyName(49, "microphone_zoom_32.png")
        Me.images32x32.Images.SetKeyName(50, "realvista_development_wizard_32.png")
        Me.images32x32.Images.SetKeyName(51, "realvista_mobile_wlan_wizard_32.png")
        Me.images32x32.Images.SetKeyName(52, "SmartShot_Instrument_32.png")
        Me.images32x32.Images.SetKeyName(53, "binary_up_32.png")
        Me.images32x32.Images.SetKeyName(54, "document_remove_32.png")
        Me.images32x32.Images.SetKeyName(55, "erasure_down_32.png")
        '
        'nbgDongle
        '
        Me.nbgDongle.Caption = "S2S Bluetooth Dongle"
        Me.nbgDongle.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiSelectPortBaudRate), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiTestDongle), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiRebootDongle)})
        Me.nbgDongle.LargeImageIndex = 28
        Me.nbgDongle.Name = "nbgDongle"
        '
        'nbiSelectPortBaudRate
        '
        Me.nbiSelectPortBaudRate.Caption = "Select Port and Baud Rate"
        Me.nbiSelectPortBaudRate.Hint = "Select the COM port that the dongle is connected to and the Baud Rate"
        Me.nbiSelectPortBaudRate.Name = "nbiSelectPortBaudRate"
        Me.nbiSelectPortBaudRate.SmallImageIndex = 34
        '
        'nbiTestDongle
        '
        Me.nbiTestDongle.Caption = "Test Dongle"
        Me.nbiTestDongle.Hint = "Attempt to detect dongle using various COM port and Baud Rate settings"
        Me.nbiTestDongle.Name = "nbiTestDongle"
        Me.nbiTestDongle.SmallImageIndex = 31
        '
        'nbiRebootDongle
        '
        Me.nbiRebootDongle.Caption = "Reboot Dongle"
        Me.nbiRebootDongle.Hint = "Similar to pulling out the dongle for a few seconds and then plugging it back in"
        Me.nbiRebootDongle.LargeImageIndex = 37
        Me.nbiRebootDongle.Name = "nbiRebootDongle"
        Me.nbiRebootDongle.SmallImageIndex = 37
        '
        'images48x48
        '
        Me.images48x48.ImageSize = New System.Drawing.Size(48, 48)
        Me.images48x48.ImageStream = CType(resources.GetObject("images48x48.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images48x48.Images.SetKeyName(47, "time_frame_refresh_48.png")
        Me.images48x48.Images.SetKeyName(48, "briefcase_M_48.png")
        Me.images48x48.Images.SetKeyName(49, "microphone_zoom_48.png")
        Me.images48x48.Images.SetKeyName(50, "realvista_development_wizard_48.png")
        Me.images48x48.Images.SetKeyName(51, "realvista_mobile_wlan_wizard_48.png")
        Me.images48x48.Images.SetKeyName(52, "SmartShot_Instrument_48.png")
        Me.images48x48.Images.SetKeyName(53, "binary_up_48.png")
        Me.images48x48.Images.SetKeyName(54, "document_remove_48.png")
        Me.images48x48.Images.SetKeyName(55, "erasure_down_48.png")
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.nbcMain)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SplitContainerControl2)
        Me.SplitContainerControl1.Size = New System.Drawing.Size(792, 547)
        Me.SplitContainerControl1.SplitterPosition = 284
        Me.SplitContainerControl1.TabIndex = 4
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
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
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.sbtnSmartShotWizard)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.sbtnConnection)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.sbtnScanS2S)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lcBluetoothAddressS2S)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lcRadioNameS2S)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lcBaudRate)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lcCommPort)
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.puccDevicesAuthorized)
        Me.SplitContainerControl2.Size = New System.Drawing.Size(503, 547)
        Me.SplitContainerControl2.SplitterPosition = 110
        Me.SplitContainerControl2.TabIndex = 0
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'sbtnSmartShotWizard
        '
        Me.sbtnSmartShotWizard.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnSmartShotWizard.Enabled = False
        Me.sbtnSmartShotWizard.ImageIndex = 51
        Me.sbtnSmartShotWizard.ImageList = Me.images16x16
        Me.sbtnSmartShotWizard.Location = New System.Drawing.Point(326, 72)
        Me.sbtnSmartShotWizard.Name = "sbtnSmartShotWizard"
        Me.sbtnSmartShotWizard.Size = New System.Drawing.Size(167, 23)
        Me.sbtnSmartShotWizard.TabIndex = 6
        Me.sbtnSmartShotWizard.Text = "Wizard"
        '
        'sbtnConnection
        '
        Me.sbtnConnection.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnConnection.ImageIndex = 15
        Me.sbtnConnection.ImageList = Me.images16x16
        Me.sbtnConnection.Location = New System.Drawing.Point(326, 43)
        Me.sbtnConnection.Name = "sbtnConnection"
        Me.sbtnConnection.Size = New System.Drawing.Size(167, 23)
        Me.sbtnConnection.TabIndex = 5
        Me.sbtnConnection.Text = "Connect (Start Using)"
        '
        'sbtnScanS2S
        '
        Me.sbtnScanS2S.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnScanS2S.ImageIndex = 17
        Me.sbtnScanS2S.ImageList = Me.images16x16
        Me.sbtnScanS2S.Location = New System.Drawing.Point(326, 14)
        Me.sbtnScanS2S.Name = "sbtnScanS2S"
        Me.sbtnScanS2S.Size = New System.Drawing.Size(167, 23)
        Me.sbtnScanS2S.TabIndex = 4
        Me.sbtnScanS2S.Text = "Scan for S2S Devices..."
        '
        'lcBluetoothAddressS2S
        '
        Me.lcBluetoothAddressS2S.Location = New System.Drawing.Point(13, 83)
        Me.lcBluetoothAddressS2S.Name = "lcBluetoothAddressS2S"
        Me.lcBluetoothAddressS2S.Size = New System.Drawing.Size(110, 13)
        Me.lcBluetoothAddressS2S.TabIndex = 3
        Me.lcBluetoothAddressS2S.Text = "lcBluetoothAddressS2S"
        '
        'lcRadioNameS2S
        '
        Me.lcRadioNameS2S.Location = New System.Drawing.Point(13, 60)
        Me.lcRadioNameS2S.Name = "lcRadioNameS2S"
        Me.lcRadioNameS2S.Size = New System.Drawing.Size(79, 13)
        Me.lcRadioNameS2S.TabIndex = 2
        Me.lcRadioNameS2S.Text = "lcRadioNameS2S"
        '
        'lcBaudRate
        '
        Me.lcBaudRate.Location = New System.Drawing.Point(13, 37)
        Me.lcBaudRate.Name = "lcBaudRate"
        Me.lcBaudRate.Size = New System.Drawing.Size(54, 13)
        Me.lcBaudRate.TabIndex = 1
        Me.lcBaudRate.Text = "lcBaudRate"
        '
        'lcCommPort
        '
        Me.lcCommPort.Location = New System.Drawing.Point(13, 14)
        Me.lcCommPort.Name = "lcCommPort"
        Me.lcCommPort.Size = New System.Drawing.Size(56, 13)
        Me.lcCommPort.TabIndex = 0
        Me.lcCommPort.Text = "lcCommPort"
        '
        'NavBarGroup1
        '
        Me.NavBarGroup1.Caption = "NavBarGroup1"
        Me.NavBarGroup1.Name = "NavBarGroup1"
        '
        'images128x128
        '
        Me.images128x128.ImageSize = New System.Drawing.Size(128, 128)
        Me.images128x128.ImageStream = CType(resources.GetObject("images128x128.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images128x128.Images.SetKeyName(47, "time_frame_refresh_128.png")
        Me.images128x128.Images.SetKeyName(48, "briefcase-M_128 .png")
        Me.images128x128.Images.SetKeyName(49, "microphone_zoom_128.png")
        Me.images128x128.Images.SetKeyName(50, "realvista_development_wizard_128.png")
        Me.images128x128.Images.SetKeyName(51, "realvista_mobile_wlan_wizard_128.png")
        Me.images128x128.Images.SetKeyName(52, "SmartShot_Instrument_128.png")
        Me.images128x128.Images.SetKeyName(53, "binary_up_128.png")
        Me.images128x128.Images.SetKeyName(54, "document_remove_128.png")
        Me.images128x128.Images.SetKeyName(55, "erasure_down_128.png")
        '
        'ToolTipController1
        '
        Me.ToolTipController1.AutoPopDelay = 10000
        Me.ToolTipController1.InitialDelay = 100
        Me.ToolTipController1.Rounded = True
        '
        'dxfrmCommunications
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 574)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.MinimumSize = New System.Drawing.Size(800, 580)
        Me.Name = "dxfrmCommunications"
        Me.Text = "dxfrmCommunications"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.MainBarManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.puccDevicesAuthorized, System.ComponentModel.ISupportInitialize).EndInit()
        Me.puccDevicesAuthorized.ResumeLayout(False)
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.images16x16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images24x24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMRUEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nbcMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.nbcMain.ResumeLayout(False)
        Me.nbgDeviceControlContainer.ResumeLayout(False)
        CType(Me.nbcDevice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images32x32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images48x48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.images128x128, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainBarManager As DevExpress.XtraBars.BarManager
    Friend WithEvents barStatus As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents nbcMain As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents nbgDongle As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbiTestDongle As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents images24x24 As DevExpress.Utils.ImageCollection
    Friend WithEvents images48x48 As DevExpress.Utils.ImageCollection
    Friend WithEvents nbgDevice As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents NavBarGroup1 As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents images128x128 As DevExpress.Utils.ImageCollection
    Friend WithEvents images32x32 As DevExpress.Utils.ImageCollection
    Friend WithEvents bbiBack As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents images16x16 As DevExpress.Utils.ImageCollection
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents nbiSelectPortBaudRate As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents bciOffice2007Blue As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents bciOffice2007Silver As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents bciOffice2007Black As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents bciOffice2007Green As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents bciOffice2007Pink As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents lcBluetoothAddressS2S As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcRadioNameS2S As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcBaudRate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcCommPort As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnScanS2S As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnConnection As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bbiAboutApplication As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents bbiBlue As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiPink As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiGreen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiSilver As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiBlack As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiCaramel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents nbgDeviceControlContainer As DevExpress.XtraNavBar.NavBarGroupControlContainer
    Friend WithEvents nbcDevice As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents nbgStatusEtc As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbiReadStatus As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiShotHeaderTable As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiMapEntireMemory As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiFindBlocks As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbgShots As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbiManualShot As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbgShotScheduling As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbiViewSchedule As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiUploadSchedule As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbgDeviceMaintenance As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbiSetTime As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiUpgradeFirmware As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiViewCalibration As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiUploadCalibration As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents bbiChristmas As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents nbiRebootDongle As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents RepositoryItemMRUEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMRUEdit
    Friend WithEvents bbiDefault As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents nbiViewMostRecentShot As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents puccDevicesAuthorized As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents beiPopupDevicesAuthorized As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemPopupContainerEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents nbiPersonalizeDevice As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiEraseSchedules As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcBluetoothAddress As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcRadioName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents nbiEraseBlocks As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents bbiTimeouts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiQuit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents nbiFindAcousticShots As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents sbtnSmartShotWizard As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents nbiDownloadErasedShots As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiEliminateCorruptShotBlocks As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiUploadBinaryFile As DevExpress.XtraNavBar.NavBarItem
End Class
