Partial Class dxfrmStartup
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem3 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem18 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem19 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem20 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem17 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem21 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem18 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip19 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem22 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem19 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip20 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem23 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem20 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip21 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem24 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem21 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip22 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem25 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem22 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem4 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem26 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip23 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem27 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem23 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip24 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem28 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem24 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip25 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem29 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem25 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip26 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem30 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem26 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip27 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem31 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem27 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip28 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem32 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem28 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip29 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem33 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem29 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip30 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem34 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem30 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem5 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem35 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip31 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem36 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem31 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem6 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem37 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip32 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem38 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem32 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip33 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem39 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem33 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem7 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem40 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmStartup))
        Dim SuperToolTip34 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem41 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem34 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem8 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem42 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Me.MainBarManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barMainMenu = New DevExpress.XtraBars.Bar()
        Me.bsiFileMenu = New DevExpress.XtraBars.BarSubItem()
        Me.bbiCommunications = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiChangeFolderPath = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiRefreshFolderContents = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiAboutDataSet = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiEraseListMRU = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiUpdateSettingsSELECTED = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiViewShotSignal = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiRollingCount = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiDeviceINformation = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiEnterManualReadings = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiEditNotes = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiRecycleShotFile = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiEraseShotFile = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiExportToDAT = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiExportToExcel = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiQuit = New DevExpress.XtraBars.BarButtonItem()
        Me.bsiReportsMenu = New DevExpress.XtraBars.BarSubItem()
        Me.bbiFLSheetReport = New DevExpress.XtraBars.BarButtonItem()
        Me.bsiGraphsMenu = New DevExpress.XtraBars.BarSubItem()
        Me.bbiPressuresGraph = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiReturnTimesGraph = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiFluidDepthsGraph = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiTemperaturesPressuresGraph = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiPressuresReturnTimesGraph = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiPressuresFluidDepthsGraph = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiReturnTimesDepthsGraph = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiAcousticVelocityGraph = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiAEventMarkersGraph = New DevExpress.XtraBars.BarButtonItem()
        Me.bsiToolsMenu = New DevExpress.XtraBars.BarSubItem()
        Me.bbiOptions = New DevExpress.XtraBars.BarButtonItem()
        Me.bsiSoftwareLicenseMenu = New DevExpress.XtraBars.BarSubItem()
        Me.bbiSoftwareLicense = New DevExpress.XtraBars.BarButtonItem()
        Me.bsiHelpMenu = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.bbiSmartShotGuide = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiDataLoggerGuide = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiWeb = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiHelpOnlineSupport = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiHelpOnlineDocumentation = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiHelpAbout = New DevExpress.XtraBars.BarButtonItem()
        Me.barStatus = New DevExpress.XtraBars.Bar()
        Me.bsiMenuAppearance = New DevExpress.XtraBars.BarSubItem()
        Me.bbiDefault = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiBlue = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiPink = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiGreen = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiSilver = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiBlack = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiValentine = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiSpring = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiSummer = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiHalloween = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiChristmas = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiMcSkin = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiCaramel = New DevExpress.XtraBars.BarButtonItem()
        Me.bsiCurrentColumn = New DevExpress.XtraBars.BarStaticItem()
        Me.bsiDeltaTimeBase = New DevExpress.XtraBars.BarStaticItem()
        Me.barMainToolbar = New DevExpress.XtraBars.Bar()
        Me.barColumnFormatToolbar = New DevExpress.XtraBars.Bar()
        Me.bciLeftJustified = New DevExpress.XtraBars.BarCheckItem()
        Me.bciCentered = New DevExpress.XtraBars.BarCheckItem()
        Me.bciRightJustified = New DevExpress.XtraBars.BarCheckItem()
        Me.bbiFont = New DevExpress.XtraBars.BarButtonItem()
        Me.beiFontForeColour = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemColorEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit()
        Me.beiBackColour1 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemColorEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit()
        Me.bliGradientType = New DevExpress.XtraBars.BarListItem()
        Me.beiBackColour2 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemColorEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit()
        Me.beiDecimals = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.bbiRestoreDefaults = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.images16x16 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.images24x24 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.RepositoryItemFontEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit()
        Me.RepositoryItemColorEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit()
        Me.RepositoryItemFontEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemColorEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit()
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemFontEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit()
        Me.RepositoryItemColorEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit()
        Me.RepositoryItemFontEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit()
        Me.images32x32 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.images48x48 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.progressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.lcCurrentFolderPath = New DevExpress.XtraEditors.LabelControl()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.nbgNavigateControlContainer = New DevExpress.XtraNavBar.NavBarGroupControlContainer()
        Me.nbcNavigate = New DevExpress.XtraNavBar.NavBarControl()
        Me.nbgCurrentDataFolder = New DevExpress.XtraNavBar.NavBarGroup()
        Me.nbiChangeCurrentFolder = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiRefreshCurrentFolder = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiAboutDataSet = New DevExpress.XtraNavBar.NavBarItem()
        Me.NavBarGroupControlContainer1 = New DevExpress.XtraNavBar.NavBarGroupControlContainer()
        Me.meditShotInfo = New DevExpress.XtraEditors.MemoEdit()
        Me.nbgFileFunctions = New DevExpress.XtraNavBar.NavBarGroup()
        Me.nbiViewShotSignal = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiRollingCount = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiDeviceInfo = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiCoefficientsInfo = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiEnterManualReadings = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiEditNotes = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiRecycleShotFile = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiEraseShotFile = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbgShotInfo = New DevExpress.XtraNavBar.NavBarGroup()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.nbcMain = New DevExpress.XtraNavBar.NavBarControl()
        Me.nbgNavigate = New DevExpress.XtraNavBar.NavBarGroup()
        Me.nbgRecentDataFoldersControlContainer = New DevExpress.XtraNavBar.NavBarGroupControlContainer()
        Me.gcMRU = New DevExpress.XtraGrid.GridControl()
        Me.gcMRU_GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.nbgBatchControlContainer1 = New DevExpress.XtraNavBar.NavBarGroupControlContainer()
        Me.nbcBatch = New DevExpress.XtraNavBar.NavBarControl()
        Me.nbgCombinedProcessing = New DevExpress.XtraNavBar.NavBarGroup()
        Me.nbiChangeWellNameAndUWI = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiAdjustShotDateTimes = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbgSeparateProcessing = New DevExpress.XtraNavBar.NavBarGroup()
        Me.nbiDetectKicks = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiMarkStarts = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiCalcVelocityCount = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiExtrapolateJointCounts = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiCalcPeakBasedCount = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiCalcADDCount = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiUpdateSettingsSELECTED = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbgInteractiveProcessing = New DevExpress.XtraNavBar.NavBarGroup()
        Me.nbiMarkKicks = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiSmoothPressures = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiConfidenceBasedCopy = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiSmoothReturnTimes = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbgRecentDataFolders = New DevExpress.XtraNavBar.NavBarGroup()
        Me.nbgBatchProcessing = New DevExpress.XtraNavBar.NavBarGroup()
        Me.nbgSelections = New DevExpress.XtraNavBar.NavBarGroup()
        Me.nbiSelectRowsAll = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiSelectRowsNone = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiEraseMarksAndCounts = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiSelectRowsHighlighted = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiUnselectRowsHighlighted = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiCopyGaugePressureToMEP = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiCopyRCCtoMEC = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiCopyFCCtoMEC = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiCopyAVCtoMEC = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiCopyPBCtoMEC = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiCopyEBCtoMEC = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiCopyADDtoMEC = New DevExpress.XtraNavBar.NavBarItem()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.psFluidLevelSheet = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PopupMenuMainGrid = New DevExpress.XtraBars.PopupMenu(Me.components)
        CType(Me.MainBarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images16x16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images24x24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemFontEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemFontEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemFontEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemFontEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images32x32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images48x48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.progressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.nbgNavigateControlContainer.SuspendLayout()
        CType(Me.nbcNavigate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.nbcNavigate.SuspendLayout()
        Me.NavBarGroupControlContainer1.SuspendLayout()
        CType(Me.meditShotInfo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.nbcMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.nbcMain.SuspendLayout()
        Me.nbgRecentDataFoldersControlContainer.SuspendLayout()
        CType(Me.gcMRU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcMRU_GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.nbgBatchControlContainer1.SuspendLayout()
        CType(Me.nbcBatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.psFluidLevelSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLink1.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenuMainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainBarManager
        '
        Me.MainBarManager.AllowCustomization = False
        Me.MainBarManager.AllowMoveBarOnToolbar = False
        Me.MainBarManager.AllowQuickCustomization = False
        Me.MainBarManager.AllowShowToolbarsPopup = False
        Me.MainBarManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barMainMenu, Me.barStatus, Me.barMainToolbar, Me.barColumnFormatToolbar})
        Me.MainBarManager.DockControls.Add(Me.barDockControlTop)
        Me.MainBarManager.DockControls.Add(Me.barDockControlBottom)
        Me.MainBarManager.DockControls.Add(Me.barDockControlLeft)
        Me.MainBarManager.DockControls.Add(Me.barDockControlRight)
        Me.MainBarManager.Form = Me
        Me.MainBarManager.Images = Me.images16x16
        Me.MainBarManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bsiFileMenu, Me.bsiHelpMenu, Me.bsiMenuAppearance, Me.bbiDefault, Me.bbiBlue, Me.bbiPink, Me.bbiGreen, Me.bbiSilver, Me.bbiBlack, Me.bbiChristmas, Me.bbiCaramel, Me.bbiQuit, Me.bbiHelpAbout, Me.bbiCommunications, Me.bbiViewShotSignal, Me.bbiExportToDAT, Me.bbiExportToExcel, Me.bbiWeb, Me.bbiValentine, Me.bsiGraphsMenu, Me.bsiReportsMenu, Me.bbiPressuresGraph, Me.bbiReturnTimesGraph, Me.bbiFluidDepthsGraph, Me.bbiPressuresReturnTimesGraph, Me.bbiPressuresFluidDepthsGraph, Me.bbiReturnTimesDepthsGraph, Me.bbiFLSheetReport, Me.bbiChangeFolderPath, Me.bbiRefreshFolderContents, Me.bbiMcSkin, Me.bbiRollingCount, Me.bbiTemperaturesPressuresGraph, Me.bsiSoftwareLicenseMenu, Me.bbiSoftwareLicense, Me.bbiSummer, Me.bbiHalloween, Me.bbiSpring, Me.bciLeftJustified, Me.bciCentered, Me.bciRightJustified, Me.beiFontForeColour, Me.bbiFont, Me.beiBackColour1, Me.beiBackColour2, Me.bsiCurrentColumn, Me.bliGradientType, Me.bbiRestoreDefaults, Me.beiDecimals, Me.bbiEraseListMRU, Me.bbiAboutDataSet, Me.bsiDeltaTimeBase, Me.bsiToolsMenu, Me.bbiOptions, Me.bbiHelpOnlineSupport, Me.bbiHelpOnlineDocumentation, Me.bbiAcousticVelocityGraph, Me.bbiAEventMarkersGraph, Me.bbiRecycleShotFile, Me.bbiEraseShotFile, Me.bbiDeviceINformation, Me.bbiEnterManualReadings, Me.bbiEditNotes, Me.bbiUpdateSettingsSELECTED, Me.bbiSmartShotGuide, Me.bbiDataLoggerGuide, Me.BarSubItem1})
        Me.MainBarManager.LargeImages = Me.images24x24
        Me.MainBarManager.MainMenu = Me.barMainMenu
        Me.MainBarManager.MaxItemId = 103
        Me.MainBarManager.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemFontEdit1, Me.RepositoryItemColorEdit1, Me.RepositoryItemFontEdit2, Me.RepositoryItemTextEdit1, Me.RepositoryItemColorEdit2, Me.RepositoryItemTextEdit2, Me.RepositoryItemTextEdit3, Me.RepositoryItemColorEdit3, Me.RepositoryItemTextEdit4, Me.RepositoryItemTextEdit5, Me.RepositoryItemFontEdit3, Me.RepositoryItemColorEdit4, Me.RepositoryItemColorEdit5, Me.RepositoryItemColorEdit6, Me.RepositoryItemFontEdit4, Me.RepositoryItemSpinEdit1})
        Me.MainBarManager.StatusBar = Me.barStatus
        '
        'barMainMenu
        '
        Me.barMainMenu.BarName = "Main menu"
        Me.barMainMenu.DockCol = 0
        Me.barMainMenu.DockRow = 0
        Me.barMainMenu.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barMainMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bsiFileMenu), New DevExpress.XtraBars.LinkPersistInfo(Me.bsiReportsMenu), New DevExpress.XtraBars.LinkPersistInfo(Me.bsiGraphsMenu), New DevExpress.XtraBars.LinkPersistInfo(Me.bsiToolsMenu, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bsiSoftwareLicenseMenu, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bsiHelpMenu, True)})
        Me.barMainMenu.OptionsBar.AllowQuickCustomization = False
        Me.barMainMenu.OptionsBar.DrawDragBorder = False
        Me.barMainMenu.OptionsBar.MultiLine = True
        Me.barMainMenu.OptionsBar.UseWholeRow = True
        Me.barMainMenu.Text = "Main menu"
        '
        'bsiFileMenu
        '
        Me.bsiFileMenu.Caption = "&File"
        Me.bsiFileMenu.Id = 0
        Me.bsiFileMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bbiCommunications, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiChangeFolderPath, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiRefreshFolderContents), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiAboutDataSet), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiEraseListMRU, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiUpdateSettingsSELECTED, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiViewShotSignal, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiRollingCount), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiDeviceINformation, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiEnterManualReadings), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiEditNotes), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiRecycleShotFile, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiEraseShotFile), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiExportToDAT, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiExportToExcel), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiQuit, True)})
        Me.bsiFileMenu.Name = "bsiFileMenu"
        '
        'bbiCommunications
        '
        Me.bbiCommunications.Caption = "&Device..."
        Me.bbiCommunications.Id = 18
        Me.bbiCommunications.ImageIndex = 2
        Me.bbiCommunications.LargeImageIndex = 2
        Me.bbiCommunications.Name = "bbiCommunications"
        Me.bbiCommunications.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ToolTipTitleItem1.Text = "Device..."
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Communicate with S2S instruments."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.bbiCommunications.SuperTip = SuperToolTip1
        '
        'bbiChangeFolderPath
        '
        Me.bbiChangeFolderPath.Caption = "&Change Folder Path..."
        Me.bbiChangeFolderPath.Id = 42
        Me.bbiChangeFolderPath.ImageIndex = 42
        Me.bbiChangeFolderPath.LargeImageIndex = 42
        Me.bbiChangeFolderPath.Name = "bbiChangeFolderPath"
        ToolTipTitleItem2.Text = "Change Folder Path..."
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Change the current folder path and load information from (any) shot data files s" & _
            "tored in the new path."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.bbiChangeFolderPath.SuperTip = SuperToolTip2
        '
        'bbiRefreshFolderContents
        '
        Me.bbiRefreshFolderContents.Caption = "&Refresh Current Folder Contents"
        Me.bbiRefreshFolderContents.Id = 43
        Me.bbiRefreshFolderContents.ImageIndex = 7
        Me.bbiRefreshFolderContents.LargeImageIndex = 7
        Me.bbiRefreshFolderContents.Name = "bbiRefreshFolderContents"
        ToolTipTitleItem3.Text = "Refresh"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Reload the information from (any) shot data files that are stored in the current " & _
            "folder location."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.bbiRefreshFolderContents.SuperTip = SuperToolTip3
        '
        'bbiAboutDataSet
        '
        Me.bbiAboutDataSet.Caption = "&About this Data Set..."
        Me.bbiAboutDataSet.Id = 82
        Me.bbiAboutDataSet.ImageIndex = 76
        Me.bbiAboutDataSet.LargeImageIndex = 76
        Me.bbiAboutDataSet.Name = "bbiAboutDataSet"
        ToolTipTitleItem4.Text = "About this Data Set..."
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Summary and statistical information about the current data set."
        ToolTipTitleItem5.LeftIndent = 6
        ToolTipTitleItem5.Text = "This function is likely to prove more useful for pressure survey (multiple shot) " & _
            "data sets than it is for a folder containing single shots from different wells."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip4.Items.Add(ToolTipTitleItem5)
        Me.bbiAboutDataSet.SuperTip = SuperToolTip4
        '
        'bbiEraseListMRU
        '
        Me.bbiEraseListMRU.Caption = "Erase &List of Recent Data Folders..."
        Me.bbiEraseListMRU.Id = 81
        Me.bbiEraseListMRU.ImageIndex = 74
        Me.bbiEraseListMRU.LargeImageIndex = 74
        Me.bbiEraseListMRU.Name = "bbiEraseListMRU"
        ToolTipTitleItem6.Text = "Erase List of Recent Data Folders..."
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Clear the list of folders that were recently visited."
        SuperToolTip5.Items.Add(ToolTipTitleItem6)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.bbiEraseListMRU.SuperTip = SuperToolTip5
        '
        'bbiUpdateSettingsSELECTED
        '
        Me.bbiUpdateSettingsSELECTED.Caption = "&Update/Save SELECTED Settings"
        Me.bbiUpdateSettingsSELECTED.Id = 99
        Me.bbiUpdateSettingsSELECTED.ImageIndex = 88
        Me.bbiUpdateSettingsSELECTED.LargeImageIndex = 88
        Me.bbiUpdateSettingsSELECTED.Name = "bbiUpdateSettingsSELECTED"
        '
        'bbiViewShotSignal
        '
        Me.bbiViewShotSignal.Caption = "&View Shot Signal..."
        Me.bbiViewShotSignal.Enabled = False
        Me.bbiViewShotSignal.Id = 21
        Me.bbiViewShotSignal.ImageIndex = 5
        Me.bbiViewShotSignal.LargeImageIndex = 5
        Me.bbiViewShotSignal.Name = "bbiViewShotSignal"
        ToolTipTitleItem7.Text = "View Shot Signal..."
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Use this function to view a graphical trace of the shot data file that correspond" & _
            "s to the row in the table that currently has focus."
        ToolTipTitleItem8.LeftIndent = 6
        ToolTipTitleItem8.Text = "You can perform Joint Counts, etc. from here."
        SuperToolTip6.Items.Add(ToolTipTitleItem7)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip6.Items.Add(ToolTipTitleItem8)
        Me.bbiViewShotSignal.SuperTip = SuperToolTip6
        '
        'bbiRollingCount
        '
        Me.bbiRollingCount.Caption = "&Perform Rolling Calliper Count..."
        Me.bbiRollingCount.Enabled = False
        Me.bbiRollingCount.Id = 45
        Me.bbiRollingCount.ImageIndex = 48
        Me.bbiRollingCount.LargeImageIndex = 48
        Me.bbiRollingCount.Name = "bbiRollingCount"
        ToolTipTitleItem9.Text = "Perform Rolling Calliper Count..."
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "This function allows you to count collars using virtual callipers."
        SuperToolTip7.Items.Add(ToolTipTitleItem9)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.bbiRollingCount.SuperTip = SuperToolTip7
        '
        'bbiDeviceINformation
        '
        Me.bbiDeviceINformation.Caption = "Device &Information..."
        Me.bbiDeviceINformation.Id = 96
        Me.bbiDeviceINformation.ImageIndex = 36
        Me.bbiDeviceINformation.LargeImageIndex = 36
        Me.bbiDeviceINformation.Name = "bbiDeviceINformation"
        '
        'bbiEnterManualReadings
        '
        Me.bbiEnterManualReadings.Caption = "Enter &Manual Readings..."
        Me.bbiEnterManualReadings.Id = 97
        Me.bbiEnterManualReadings.ImageIndex = 45
        Me.bbiEnterManualReadings.LargeImageIndex = 45
        Me.bbiEnterManualReadings.Name = "bbiEnterManualReadings"
        '
        'bbiEditNotes
        '
        Me.bbiEditNotes.Caption = "Edit &Notes..."
        Me.bbiEditNotes.Id = 98
        Me.bbiEditNotes.ImageIndex = 43
        Me.bbiEditNotes.LargeImageIndex = 43
        Me.bbiEditNotes.Name = "bbiEditNotes"
        '
        'bbiRecycleShotFile
        '
        Me.bbiRecycleShotFile.Caption = "Send Shot File to Recycle &Bin"
        Me.bbiRecycleShotFile.Id = 94
        Me.bbiRecycleShotFile.ImageIndex = 93
        Me.bbiRecycleShotFile.LargeImageIndex = 93
        Me.bbiRecycleShotFile.Name = "bbiRecycleShotFile"
        '
        'bbiEraseShotFile
        '
        Me.bbiEraseShotFile.Caption = "Era&se Shot File PERMANENTLY"
        Me.bbiEraseShotFile.Id = 95
        Me.bbiEraseShotFile.ImageIndex = 94
        Me.bbiEraseShotFile.LargeImageIndex = 94
        Me.bbiEraseShotFile.Name = "bbiEraseShotFile"
        '
        'bbiExportToDAT
        '
        Me.bbiExportToDAT.Caption = "&Export to .DAT File..."
        Me.bbiExportToDAT.Id = 22
        Me.bbiExportToDAT.ImageIndex = 8
        Me.bbiExportToDAT.LargeImageIndex = 8
        Me.bbiExportToDAT.Name = "bbiExportToDAT"
        Me.bbiExportToDAT.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ToolTipTitleItem10.Text = "Export to .DAT file..."
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Exports specific analysis information to a .DAT format (text) file that is suitab" & _
            "le for importing into certain AWS applications."
        ToolTipTitleItem11.LeftIndent = 6
        ToolTipTitleItem11.Text = "Only SELECTED shot data are exported."
        SuperToolTip8.Items.Add(ToolTipTitleItem10)
        SuperToolTip8.Items.Add(ToolTipItem8)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip8.Items.Add(ToolTipTitleItem11)
        Me.bbiExportToDAT.SuperTip = SuperToolTip8
        '
        'bbiExportToExcel
        '
        Me.bbiExportToExcel.Caption = "Export to MS-E&xcel File..."
        Me.bbiExportToExcel.Id = 23
        Me.bbiExportToExcel.ImageIndex = 9
        Me.bbiExportToExcel.LargeImageIndex = 9
        Me.bbiExportToExcel.Name = "bbiExportToExcel"
        ToolTipTitleItem12.Text = "Export to MS-Excel File..."
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Export the contents of the shown table, in its current format and layout, to a Mi" & _
            "crosoft Excel spreadsheet file."
        SuperToolTip9.Items.Add(ToolTipTitleItem12)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.bbiExportToExcel.SuperTip = SuperToolTip9
        '
        'bbiQuit
        '
        Me.bbiQuit.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiQuit.Caption = "&Quit"
        Me.bbiQuit.Id = 16
        Me.bbiQuit.ImageIndex = 0
        Me.bbiQuit.LargeImageIndex = 0
        Me.bbiQuit.Name = "bbiQuit"
        Me.bbiQuit.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ToolTipTitleItem13.Text = "Quit"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Quit the application"
        SuperToolTip10.Items.Add(ToolTipTitleItem13)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.bbiQuit.SuperTip = SuperToolTip10
        '
        'bsiReportsMenu
        '
        Me.bsiReportsMenu.Caption = "&Reports"
        Me.bsiReportsMenu.Id = 34
        Me.bsiReportsMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bbiFLSheetReport)})
        Me.bsiReportsMenu.Name = "bsiReportsMenu"
        '
        'bbiFLSheetReport
        '
        Me.bbiFLSheetReport.Caption = "&Fluid Level Sheet..."
        Me.bbiFLSheetReport.Id = 41
        Me.bbiFLSheetReport.ImageIndex = 44
        Me.bbiFLSheetReport.LargeImageIndex = 44
        Me.bbiFLSheetReport.Name = "bbiFLSheetReport"
        Me.bbiFLSheetReport.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ToolTipTitleItem14.Text = "Fluid Level Sheet..."
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Use this function to produce a report containing essential information about the" & _
            " fluid levels in the current view."
        SuperToolTip11.Items.Add(ToolTipTitleItem14)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.bbiFLSheetReport.SuperTip = SuperToolTip11
        '
        'bsiGraphsMenu
        '
        Me.bsiGraphsMenu.Caption = "&Graphs"
        Me.bsiGraphsMenu.Id = 33
        Me.bsiGraphsMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bbiPressuresGraph), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiReturnTimesGraph), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiFluidDepthsGraph), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiTemperaturesPressuresGraph, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiPressuresReturnTimesGraph), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiPressuresFluidDepthsGraph), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiReturnTimesDepthsGraph), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiAcousticVelocityGraph, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiAEventMarkersGraph)})
        Me.bsiGraphsMenu.Name = "bsiGraphsMenu"
        '
        'bbiPressuresGraph
        '
        Me.bbiPressuresGraph.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiPressuresGraph.Caption = "Pressures..."
        Me.bbiPressuresGraph.Id = 35
        Me.bbiPressuresGraph.ImageIndex = 33
        Me.bbiPressuresGraph.LargeImageIndex = 33
        Me.bbiPressuresGraph.Name = "bbiPressuresGraph"
        ToolTipTitleItem15.Text = "Pressures Graph"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Plot Surface Pressure vs. Time for all SELECT-ed shots in current grid view."
        SuperToolTip12.Items.Add(ToolTipTitleItem15)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.bbiPressuresGraph.SuperTip = SuperToolTip12
        '
        'bbiReturnTimesGraph
        '
        Me.bbiReturnTimesGraph.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiReturnTimesGraph.Caption = "Return Times..."
        Me.bbiReturnTimesGraph.Id = 36
        Me.bbiReturnTimesGraph.ImageIndex = 29
        Me.bbiReturnTimesGraph.LargeImageIndex = 29
        Me.bbiReturnTimesGraph.Name = "bbiReturnTimesGraph"
        ToolTipTitleItem16.Text = "Return Times Graph"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "Plot Return Time vs. Time for all SELECT-ed shots in current grid view."
        SuperToolTip13.Items.Add(ToolTipTitleItem16)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.bbiReturnTimesGraph.SuperTip = SuperToolTip13
        '
        'bbiFluidDepthsGraph
        '
        Me.bbiFluidDepthsGraph.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiFluidDepthsGraph.Caption = "Fluid Depths..."
        Me.bbiFluidDepthsGraph.Id = 37
        Me.bbiFluidDepthsGraph.ImageIndex = 26
        Me.bbiFluidDepthsGraph.LargeImageIndex = 26
        Me.bbiFluidDepthsGraph.Name = "bbiFluidDepthsGraph"
        ToolTipTitleItem17.Text = "Fluid Depths Graph"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "Plot Fluid Depth vs. Time for all SELECT-ed shots in current grid view."
        SuperToolTip14.Items.Add(ToolTipTitleItem17)
        SuperToolTip14.Items.Add(ToolTipItem14)
        Me.bbiFluidDepthsGraph.SuperTip = SuperToolTip14
        '
        'bbiTemperaturesPressuresGraph
        '
        Me.bbiTemperaturesPressuresGraph.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiTemperaturesPressuresGraph.Caption = "Temperatures and Pressures..."
        Me.bbiTemperaturesPressuresGraph.Id = 46
        Me.bbiTemperaturesPressuresGraph.ImageIndex = 55
        Me.bbiTemperaturesPressuresGraph.LargeImageIndex = 55
        Me.bbiTemperaturesPressuresGraph.Name = "bbiTemperaturesPressuresGraph"
        ToolTipTitleItem18.Text = "Temperatures and Pressures Graph"
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "Plot Temperaure and Surface Pressure vs. Time for all SELECT-ed shots in current " & _
            "grid view."
        SuperToolTip15.Items.Add(ToolTipTitleItem18)
        SuperToolTip15.Items.Add(ToolTipItem15)
        Me.bbiTemperaturesPressuresGraph.SuperTip = SuperToolTip15
        '
        'bbiPressuresReturnTimesGraph
        '
        Me.bbiPressuresReturnTimesGraph.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiPressuresReturnTimesGraph.Caption = "Pressures and Return Times..."
        Me.bbiPressuresReturnTimesGraph.Id = 38
        Me.bbiPressuresReturnTimesGraph.ImageIndex = 31
        Me.bbiPressuresReturnTimesGraph.LargeImageIndex = 31
        Me.bbiPressuresReturnTimesGraph.Name = "bbiPressuresReturnTimesGraph"
        ToolTipTitleItem19.Text = "Pressures and Return Times Graph"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "Plot Surface Pressure and Return Time vs. Time for all SELECT-ed shots in curren" & _
            "t grid view."
        SuperToolTip16.Items.Add(ToolTipTitleItem19)
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.bbiPressuresReturnTimesGraph.SuperTip = SuperToolTip16
        '
        'bbiPressuresFluidDepthsGraph
        '
        Me.bbiPressuresFluidDepthsGraph.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiPressuresFluidDepthsGraph.Caption = "Pressures and Fluid Depths..."
        Me.bbiPressuresFluidDepthsGraph.Id = 39
        Me.bbiPressuresFluidDepthsGraph.ImageIndex = 25
        Me.bbiPressuresFluidDepthsGraph.LargeImageIndex = 25
        Me.bbiPressuresFluidDepthsGraph.Name = "bbiPressuresFluidDepthsGraph"
        ToolTipTitleItem20.Text = "Pressures and Fluid Depths Graph"
        ToolTipItem17.LeftIndent = 6
        ToolTipItem17.Text = "Plot Surface Pressure and Fluid Depth vs. Time for all SELECT-ed shots in current" & _
            " grid view."
        SuperToolTip17.Items.Add(ToolTipTitleItem20)
        SuperToolTip17.Items.Add(ToolTipItem17)
        Me.bbiPressuresFluidDepthsGraph.SuperTip = SuperToolTip17
        '
        'bbiReturnTimesDepthsGraph
        '
        Me.bbiReturnTimesDepthsGraph.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiReturnTimesDepthsGraph.Caption = "Return Times and Fluid Depths..."
        Me.bbiReturnTimesDepthsGraph.Id = 40
        Me.bbiReturnTimesDepthsGraph.ImageIndex = 30
        Me.bbiReturnTimesDepthsGraph.LargeImageIndex = 30
        Me.bbiReturnTimesDepthsGraph.Name = "bbiReturnTimesDepthsGraph"
        ToolTipTitleItem21.Text = "Return Times and Fluid Depths Graph"
        ToolTipItem18.LeftIndent = 6
        ToolTipItem18.Text = "Plot Return Time and Fluid Depth vs. Time for all SELECT-ed shots in current grid" & _
            " view."
        SuperToolTip18.Items.Add(ToolTipTitleItem21)
        SuperToolTip18.Items.Add(ToolTipItem18)
        Me.bbiReturnTimesDepthsGraph.SuperTip = SuperToolTip18
        '
        'bbiAcousticVelocityGraph
        '
        Me.bbiAcousticVelocityGraph.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiAcousticVelocityGraph.Caption = "Acoustic Velocities and Fluid Depths..."
        Me.bbiAcousticVelocityGraph.Id = 91
        Me.bbiAcousticVelocityGraph.ImageIndex = 89
        Me.bbiAcousticVelocityGraph.LargeImageIndex = 89
        Me.bbiAcousticVelocityGraph.Name = "bbiAcousticVelocityGraph"
        ToolTipTitleItem22.Text = "Acoustic Velocities Graph"
        ToolTipItem19.LeftIndent = 6
        ToolTipItem19.Text = "Plot Acoustic Velocities (based on user-selection of Count) and Return Times vs. " & _
            "Time for all SELECT-ed shots in current grid view."
        SuperToolTip19.Items.Add(ToolTipTitleItem22)
        SuperToolTip19.Items.Add(ToolTipItem19)
        Me.bbiAcousticVelocityGraph.SuperTip = SuperToolTip19
        '
        'bbiAEventMarkersGraph
        '
        Me.bbiAEventMarkersGraph.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiAEventMarkersGraph.Caption = "Event Markers and Fluid Depths..."
        Me.bbiAEventMarkersGraph.Id = 92
        Me.bbiAEventMarkersGraph.ImageIndex = 90
        Me.bbiAEventMarkersGraph.LargeImageIndex = 90
        Me.bbiAEventMarkersGraph.Name = "bbiAEventMarkersGraph"
        ToolTipTitleItem23.Text = "Event Markers Graph"
        ToolTipItem20.LeftIndent = 6
        ToolTipItem20.Text = "Plot Event Marker Locations and Fluid Depths vs. Time for all SELECT-ed shots in " & _
            "current grid view."
        SuperToolTip20.Items.Add(ToolTipTitleItem23)
        SuperToolTip20.Items.Add(ToolTipItem20)
        Me.bbiAEventMarkersGraph.SuperTip = SuperToolTip20
        '
        'bsiToolsMenu
        '
        Me.bsiToolsMenu.Caption = "&Tools"
        Me.bsiToolsMenu.Id = 84
        Me.bsiToolsMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bbiOptions)})
        Me.bsiToolsMenu.Name = "bsiToolsMenu"
        '
        'bbiOptions
        '
        Me.bbiOptions.Caption = "&Options..."
        Me.bbiOptions.Id = 85
        Me.bbiOptions.ImageIndex = 77
        Me.bbiOptions.LargeImageIndex = 77
        Me.bbiOptions.Name = "bbiOptions"
        ToolTipTitleItem24.Text = "Options..."
        ToolTipItem21.LeftIndent = 6
        ToolTipItem21.Text = "Edit application options."
        SuperToolTip21.Items.Add(ToolTipTitleItem24)
        SuperToolTip21.Items.Add(ToolTipItem21)
        Me.bbiOptions.SuperTip = SuperToolTip21
        '
        'bsiSoftwareLicenseMenu
        '
        Me.bsiSoftwareLicenseMenu.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bsiSoftwareLicenseMenu.Caption = "&Software License"
        Me.bsiSoftwareLicenseMenu.Id = 48
        Me.bsiSoftwareLicenseMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bbiSoftwareLicense)})
        Me.bsiSoftwareLicenseMenu.Name = "bsiSoftwareLicenseMenu"
        '
        'bbiSoftwareLicense
        '
        Me.bbiSoftwareLicense.Caption = "&View / Change Software License..."
        Me.bbiSoftwareLicense.Id = 49
        Me.bbiSoftwareLicense.ImageIndex = 58
        Me.bbiSoftwareLicense.LargeImageIndex = 58
        Me.bbiSoftwareLicense.Name = "bbiSoftwareLicense"
        '
        'bsiHelpMenu
        '
        Me.bsiHelpMenu.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bsiHelpMenu.Caption = "&Help"
        Me.bsiHelpMenu.Id = 4
        Me.bsiHelpMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiWeb, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiHelpOnlineSupport), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiHelpOnlineDocumentation), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiHelpAbout, True)})
        Me.bsiHelpMenu.Name = "bsiHelpMenu"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Guides"
        Me.BarSubItem1.Id = 102
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bbiSmartShotGuide), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiDataLoggerGuide, True)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'bbiSmartShotGuide
        '
        Me.bbiSmartShotGuide.Caption = "SS OM V1 (S2S SmartShot - Operations Manual V1)"
        Me.bbiSmartShotGuide.Id = 100
        Me.bbiSmartShotGuide.ImageIndex = 96
        Me.bbiSmartShotGuide.LargeImageIndex = 96
        Me.bbiSmartShotGuide.Name = "bbiSmartShotGuide"
        '
        'bbiDataLoggerGuide
        '
        Me.bbiDataLoggerGuide.Caption = "DL BOSG V1 (S2S Data Logger - Basic Operation and Safety Guide)"
        Me.bbiDataLoggerGuide.Id = 101
        Me.bbiDataLoggerGuide.ImageIndex = 96
        Me.bbiDataLoggerGuide.LargeImageIndex = 96
        Me.bbiDataLoggerGuide.Name = "bbiDataLoggerGuide"
        '
        'bbiWeb
        '
        Me.bbiWeb.Caption = "&EvleTix on the Web"
        Me.bbiWeb.Id = 26
        Me.bbiWeb.ImageIndex = 10
        Me.bbiWeb.LargeImageIndex = 10
        Me.bbiWeb.Name = "bbiWeb"
        '
        'bbiHelpOnlineSupport
        '
        Me.bbiHelpOnlineSupport.Caption = "&Online Suport"
        Me.bbiHelpOnlineSupport.Id = 86
        Me.bbiHelpOnlineSupport.ImageIndex = 82
        Me.bbiHelpOnlineSupport.LargeImageIndex = 82
        Me.bbiHelpOnlineSupport.Name = "bbiHelpOnlineSupport"
        '
        'bbiHelpOnlineDocumentation
        '
        Me.bbiHelpOnlineDocumentation.Caption = "Online &Documentation"
        Me.bbiHelpOnlineDocumentation.Id = 87
        Me.bbiHelpOnlineDocumentation.ImageIndex = 83
        Me.bbiHelpOnlineDocumentation.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F1)
        Me.bbiHelpOnlineDocumentation.LargeImageIndex = 83
        Me.bbiHelpOnlineDocumentation.Name = "bbiHelpOnlineDocumentation"
        '
        'bbiHelpAbout
        '
        Me.bbiHelpAbout.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiHelpAbout.Caption = "&About..."
        Me.bbiHelpAbout.Id = 17
        Me.bbiHelpAbout.ImageIndex = 1
        Me.bbiHelpAbout.LargeImageIndex = 1
        Me.bbiHelpAbout.Name = "bbiHelpAbout"
        Me.bbiHelpAbout.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ToolTipTitleItem25.Text = "About..."
        ToolTipItem22.LeftIndent = 6
        ToolTipItem22.Text = "About this application."
        ToolTipTitleItem26.LeftIndent = 6
        ToolTipTitleItem26.Text = "Also use this button to access computer memory usage statistics."
        SuperToolTip22.Items.Add(ToolTipTitleItem25)
        SuperToolTip22.Items.Add(ToolTipItem22)
        SuperToolTip22.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip22.Items.Add(ToolTipTitleItem26)
        Me.bbiHelpAbout.SuperTip = SuperToolTip22
        '
        'barStatus
        '
        Me.barStatus.BarName = "Status bar"
        Me.barStatus.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.barStatus.DockCol = 0
        Me.barStatus.DockRow = 0
        Me.barStatus.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.barStatus.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bsiMenuAppearance), New DevExpress.XtraBars.LinkPersistInfo(Me.bsiCurrentColumn), New DevExpress.XtraBars.LinkPersistInfo(Me.bsiDeltaTimeBase), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiHelpAbout), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiQuit)})
        Me.barStatus.OptionsBar.AllowQuickCustomization = False
        Me.barStatus.OptionsBar.DrawDragBorder = False
        Me.barStatus.OptionsBar.UseWholeRow = True
        Me.barStatus.Text = "Status bar"
        '
        'bsiMenuAppearance
        '
        Me.bsiMenuAppearance.Caption = "&Appearance"
        Me.bsiMenuAppearance.Id = 7
        Me.bsiMenuAppearance.ImageIndex = 3
        Me.bsiMenuAppearance.LargeImageIndex = 3
        Me.bsiMenuAppearance.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bbiDefault), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiBlue, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiPink), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiGreen), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiSilver), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiBlack), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiValentine, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiSpring), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiSummer), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiHalloween), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiChristmas), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiMcSkin, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiCaramel, True)})
        Me.bsiMenuAppearance.Name = "bsiMenuAppearance"
        Me.bsiMenuAppearance.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ToolTipTitleItem27.Text = "Appearance"
        ToolTipItem23.LeftIndent = 6
        ToolTipItem23.Text = "Select from a variety of themes that change the entire look of the application."
        SuperToolTip23.Items.Add(ToolTipTitleItem27)
        SuperToolTip23.Items.Add(ToolTipItem23)
        Me.bsiMenuAppearance.SuperTip = SuperToolTip23
        '
        'bbiDefault
        '
        Me.bbiDefault.Caption = "Default"
        Me.bbiDefault.Id = 8
        Me.bbiDefault.ImageIndex = 4
        Me.bbiDefault.LargeImageIndex = 4
        Me.bbiDefault.Name = "bbiDefault"
        Me.bbiDefault.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'bbiBlue
        '
        Me.bbiBlue.Caption = "Blue"
        Me.bbiBlue.Id = 9
        Me.bbiBlue.ImageIndex = 4
        Me.bbiBlue.LargeImageIndex = 4
        Me.bbiBlue.Name = "bbiBlue"
        Me.bbiBlue.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'bbiPink
        '
        Me.bbiPink.Caption = "Pink"
        Me.bbiPink.Id = 10
        Me.bbiPink.ImageIndex = 4
        Me.bbiPink.LargeImageIndex = 4
        Me.bbiPink.Name = "bbiPink"
        Me.bbiPink.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'bbiGreen
        '
        Me.bbiGreen.Caption = "Green"
        Me.bbiGreen.Id = 11
        Me.bbiGreen.ImageIndex = 4
        Me.bbiGreen.LargeImageIndex = 4
        Me.bbiGreen.Name = "bbiGreen"
        Me.bbiGreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'bbiSilver
        '
        Me.bbiSilver.Caption = "Silver"
        Me.bbiSilver.Id = 12
        Me.bbiSilver.ImageIndex = 4
        Me.bbiSilver.LargeImageIndex = 4
        Me.bbiSilver.Name = "bbiSilver"
        Me.bbiSilver.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'bbiBlack
        '
        Me.bbiBlack.Caption = "Black"
        Me.bbiBlack.Id = 13
        Me.bbiBlack.ImageIndex = 4
        Me.bbiBlack.LargeImageIndex = 4
        Me.bbiBlack.Name = "bbiBlack"
        Me.bbiBlack.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'bbiValentine
        '
        Me.bbiValentine.Caption = "Valentine"
        Me.bbiValentine.Id = 31
        Me.bbiValentine.ImageIndex = 4
        Me.bbiValentine.LargeImageIndex = 4
        Me.bbiValentine.Name = "bbiValentine"
        Me.bbiValentine.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'bbiSpring
        '
        Me.bbiSpring.Caption = "Spring"
        Me.bbiSpring.Id = 52
        Me.bbiSpring.Name = "bbiSpring"
        '
        'bbiSummer
        '
        Me.bbiSummer.Caption = "Summer"
        Me.bbiSummer.Id = 50
        Me.bbiSummer.Name = "bbiSummer"
        '
        'bbiHalloween
        '
        Me.bbiHalloween.Caption = "Halloween"
        Me.bbiHalloween.Id = 51
        Me.bbiHalloween.Name = "bbiHalloween"
        '
        'bbiChristmas
        '
        Me.bbiChristmas.Caption = "Christmas"
        Me.bbiChristmas.Id = 14
        Me.bbiChristmas.ImageIndex = 4
        Me.bbiChristmas.LargeImageIndex = 4
        Me.bbiChristmas.Name = "bbiChristmas"
        Me.bbiChristmas.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'bbiMcSkin
        '
        Me.bbiMcSkin.Caption = "McSkin"
        Me.bbiMcSkin.Id = 44
        Me.bbiMcSkin.ImageIndex = 4
        Me.bbiMcSkin.LargeImageIndex = 4
        Me.bbiMcSkin.Name = "bbiMcSkin"
        Me.bbiMcSkin.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'bbiCaramel
        '
        Me.bbiCaramel.Caption = "Caramel"
        Me.bbiCaramel.Id = 15
        Me.bbiCaramel.ImageIndex = 4
        Me.bbiCaramel.LargeImageIndex = 4
        Me.bbiCaramel.Name = "bbiCaramel"
        Me.bbiCaramel.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'bsiCurrentColumn
        '
        Me.bsiCurrentColumn.Border = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.bsiCurrentColumn.Caption = "Current Column"
        Me.bsiCurrentColumn.Id = 77
        Me.bsiCurrentColumn.Name = "bsiCurrentColumn"
        Me.bsiCurrentColumn.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'bsiDeltaTimeBase
        '
        Me.bsiDeltaTimeBase.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.bsiDeltaTimeBase.Border = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.bsiDeltaTimeBase.Caption = "Start DATE - TIME"
        Me.bsiDeltaTimeBase.Id = 83
        Me.bsiDeltaTimeBase.Name = "bsiDeltaTimeBase"
        Me.bsiDeltaTimeBase.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'barMainToolbar
        '
        Me.barMainToolbar.BarName = "Main Toolbar"
        Me.barMainToolbar.DockCol = 0
        Me.barMainToolbar.DockRow = 1
        Me.barMainToolbar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barMainToolbar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bbiCommunications, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiChangeFolderPath, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiRefreshFolderContents), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiAboutDataSet), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiViewShotSignal, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiRollingCount), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiExportToDAT), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiExportToExcel), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiFLSheetReport, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiPressuresGraph, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiReturnTimesGraph), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiFluidDepthsGraph), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiTemperaturesPressuresGraph, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiPressuresReturnTimesGraph), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiPressuresFluidDepthsGraph), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiReturnTimesDepthsGraph), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiAcousticVelocityGraph, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiAEventMarkersGraph)})
        Me.barMainToolbar.OptionsBar.AllowQuickCustomization = False
        Me.barMainToolbar.OptionsBar.DrawDragBorder = False
        Me.barMainToolbar.OptionsBar.UseWholeRow = True
        Me.barMainToolbar.Text = "Main Toolbar"
        '
        'barColumnFormatToolbar
        '
        Me.barColumnFormatToolbar.BarName = "Column Formatting Toolbar"
        Me.barColumnFormatToolbar.DockCol = 0
        Me.barColumnFormatToolbar.DockRow = 2
        Me.barColumnFormatToolbar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barColumnFormatToolbar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bciLeftJustified, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bciCentered), New DevExpress.XtraBars.LinkPersistInfo(Me.bciRightJustified), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiFont, True), New DevExpress.XtraBars.LinkPersistInfo(Me.beiFontForeColour, True), New DevExpress.XtraBars.LinkPersistInfo(Me.beiBackColour1), New DevExpress.XtraBars.LinkPersistInfo(Me.bliGradientType), New DevExpress.XtraBars.LinkPersistInfo(Me.beiBackColour2), New DevExpress.XtraBars.LinkPersistInfo(Me.beiDecimals, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiRestoreDefaults, True)})
        Me.barColumnFormatToolbar.OptionsBar.AllowQuickCustomization = False
        Me.barColumnFormatToolbar.OptionsBar.DrawDragBorder = False
        Me.barColumnFormatToolbar.OptionsBar.UseWholeRow = True
        Me.barColumnFormatToolbar.Text = "Column Formatting Toolbar"
        '
        'bciLeftJustified
        '
        Me.bciLeftJustified.Caption = "Left Justiy"
        Me.bciLeftJustified.Id = 58
        Me.bciLeftJustified.ImageIndex = 70
        Me.bciLeftJustified.LargeImageIndex = 70
        Me.bciLeftJustified.Name = "bciLeftJustified"
        ToolTipTitleItem28.Text = "Left Justify"
        ToolTipItem24.LeftIndent = 6
        ToolTipItem24.Text = "Left-justify the contents of the Current Column."
        SuperToolTip24.Items.Add(ToolTipTitleItem28)
        SuperToolTip24.Items.Add(ToolTipItem24)
        Me.bciLeftJustified.SuperTip = SuperToolTip24
        '
        'bciCentered
        '
        Me.bciCentered.Caption = "Center"
        Me.bciCentered.Id = 59
        Me.bciCentered.ImageIndex = 72
        Me.bciCentered.LargeImageIndex = 72
        Me.bciCentered.Name = "bciCentered"
        ToolTipTitleItem29.Text = "Center"
        ToolTipItem25.LeftIndent = 6
        ToolTipItem25.Text = "Center the contents of the Current Column."
        SuperToolTip25.Items.Add(ToolTipTitleItem29)
        SuperToolTip25.Items.Add(ToolTipItem25)
        Me.bciCentered.SuperTip = SuperToolTip25
        '
        'bciRightJustified
        '
        Me.bciRightJustified.Caption = "Right Justify"
        Me.bciRightJustified.Id = 61
        Me.bciRightJustified.ImageIndex = 69
        Me.bciRightJustified.LargeImageIndex = 69
        Me.bciRightJustified.Name = "bciRightJustified"
        ToolTipTitleItem30.Text = "Right Justify"
        ToolTipItem26.LeftIndent = 6
        ToolTipItem26.Text = "Right-justify the contents of the Current Column."
        SuperToolTip26.Items.Add(ToolTipTitleItem30)
        SuperToolTip26.Items.Add(ToolTipItem26)
        Me.bciRightJustified.SuperTip = SuperToolTip26
        '
        'bbiFont
        '
        Me.bbiFont.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.bbiFont.Caption = "Font..."
        Me.bbiFont.Id = 72
        Me.bbiFont.ImageIndex = 73
        Me.bbiFont.LargeImageIndex = 73
        Me.bbiFont.Name = "bbiFont"
        Me.bbiFont.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ToolTipTitleItem31.Text = "Font..."
        ToolTipItem27.LeftIndent = 6
        ToolTipItem27.Text = "View/change the font used to display the contents of the Current Column, includin" & _
            "g the size and the style." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip27.Items.Add(ToolTipTitleItem31)
        SuperToolTip27.Items.Add(ToolTipItem27)
        Me.bbiFont.SuperTip = SuperToolTip27
        '
        'beiFontForeColour
        '
        Me.beiFontForeColour.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.beiFontForeColour.Caption = "Colour"
        Me.beiFontForeColour.Edit = Me.RepositoryItemColorEdit2
        Me.beiFontForeColour.Id = 64
        Me.beiFontForeColour.ImageIndex = 67
        Me.beiFontForeColour.LargeImageIndex = 67
        Me.beiFontForeColour.Name = "beiFontForeColour"
        Me.beiFontForeColour.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ToolTipTitleItem32.Text = "Colour"
        ToolTipItem28.LeftIndent = 6
        ToolTipItem28.Text = "Colour used to display the text in the Current Column."
        SuperToolTip28.Items.Add(ToolTipTitleItem32)
        SuperToolTip28.Items.Add(ToolTipItem28)
        Me.beiFontForeColour.SuperTip = SuperToolTip28
        '
        'RepositoryItemColorEdit2
        '
        Me.RepositoryItemColorEdit2.AutoHeight = False
        Me.RepositoryItemColorEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit2.Name = "RepositoryItemColorEdit2"
        '
        'beiBackColour1
        '
        Me.beiBackColour1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.beiBackColour1.Caption = "Background Colour (Start)"
        Me.beiBackColour1.Edit = Me.RepositoryItemColorEdit5
        Me.beiBackColour1.Id = 73
        Me.beiBackColour1.ImageIndex = 64
        Me.beiBackColour1.LargeImageIndex = 64
        Me.beiBackColour1.Name = "beiBackColour1"
        Me.beiBackColour1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        ToolTipTitleItem33.Text = "Highlight Colour (Start)"
        ToolTipItem29.LeftIndent = 6
        ToolTipItem29.Text = "Highlight colour used to display the contents of the Current Column."
        SuperToolTip29.Items.Add(ToolTipTitleItem33)
        SuperToolTip29.Items.Add(ToolTipItem29)
        Me.beiBackColour1.SuperTip = SuperToolTip29
        '
        'RepositoryItemColorEdit5
        '
        Me.RepositoryItemColorEdit5.AutoHeight = False
        Me.RepositoryItemColorEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit5.Name = "RepositoryItemColorEdit5"
        '
        'bliGradientType
        '
        Me.bliGradientType.Caption = "Gradient Type"
        Me.bliGradientType.Id = 78
        Me.bliGradientType.Name = "bliGradientType"
        Me.bliGradientType.ShowChecks = True
        Me.bliGradientType.Strings.AddRange(New Object() {"Horizontal", "Vertical", "Forward Diagonal", "Backward Diagonal"})
        ToolTipTitleItem34.Text = "Gradient Type"
        ToolTipItem30.LeftIndent = 6
        ToolTipItem30.Text = "The type of gradient fill, used to highlight the contents of the Current Column."
        ToolTipTitleItem35.LeftIndent = 6
        ToolTipTitleItem35.Text = "If you wish to use a gradient fill then remember to specify an End colour for the" & _
            " Highlight."
        SuperToolTip30.Items.Add(ToolTipTitleItem34)
        SuperToolTip30.Items.Add(ToolTipItem30)
        SuperToolTip30.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip30.Items.Add(ToolTipTitleItem35)
        Me.bliGradientType.SuperTip = SuperToolTip30
        '
        'beiBackColour2
        '
        Me.beiBackColour2.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.beiBackColour2.Caption = "Background Colour (End)"
        Me.beiBackColour2.Edit = Me.RepositoryItemColorEdit6
        Me.beiBackColour2.Id = 74
        Me.beiBackColour2.ImageIndex = 65
        Me.beiBackColour2.LargeImageIndex = 65
        Me.beiBackColour2.Name = "beiBackColour2"
        Me.beiBackColour2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        ToolTipTitleItem36.Text = "Highlight Colour (End)"
        ToolTipItem31.LeftIndent = 6
        ToolTipItem31.Text = "The end colour value for a gradient fill, used to highlight the contents of the C" & _
            "urrent Column."
        ToolTipTitleItem37.LeftIndent = 6
        ToolTipTitleItem37.Text = "Select this colour only when you wish to use a gradient fill for the highlight."
        SuperToolTip31.Items.Add(ToolTipTitleItem36)
        SuperToolTip31.Items.Add(ToolTipItem31)
        SuperToolTip31.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip31.Items.Add(ToolTipTitleItem37)
        Me.beiBackColour2.SuperTip = SuperToolTip31
        '
        'RepositoryItemColorEdit6
        '
        Me.RepositoryItemColorEdit6.AutoHeight = False
        Me.RepositoryItemColorEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit6.Name = "RepositoryItemColorEdit6"
        '
        'beiDecimals
        '
        Me.beiDecimals.Caption = "Decimals"
        Me.beiDecimals.Edit = Me.RepositoryItemSpinEdit1
        Me.beiDecimals.Id = 80
        Me.beiDecimals.Name = "beiDecimals"
        Me.beiDecimals.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        ToolTipTitleItem38.Text = "Decimals"
        ToolTipItem32.LeftIndent = 6
        ToolTipItem32.Text = "The number of decimal places used to display the (numeric) contents of the Curren" & _
            "t Column."
        SuperToolTip32.Items.Add(ToolTipTitleItem38)
        SuperToolTip32.Items.Add(ToolTipItem32)
        Me.beiDecimals.SuperTip = SuperToolTip32
        Me.beiDecimals.Tag = My.Resources.Resources.CollarFilterMethod_Original_Method
        '
        'RepositoryItemSpinEdit1
        '
        Me.RepositoryItemSpinEdit1.AutoHeight = False
        Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemSpinEdit1.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        '
        'bbiRestoreDefaults
        '
        Me.bbiRestoreDefaults.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiRestoreDefaults.Caption = "Restore Defaults"
        Me.bbiRestoreDefaults.Id = 79
        Me.bbiRestoreDefaults.ImageIndex = 60
        Me.bbiRestoreDefaults.LargeImageIndex = 60
        Me.bbiRestoreDefaults.Name = "bbiRestoreDefaults"
        Me.bbiRestoreDefaults.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ToolTipTitleItem39.Text = "Restore Defaults"
        ToolTipItem33.LeftIndent = 6
        ToolTipItem33.Text = "Restore grid formatting and layout to original default state."
        ToolTipTitleItem40.LeftIndent = 6
        ToolTipTitleItem40.Text = "There is no UNDO for this operation.  You will lose any customization that you ma" & _
            "y have performed."
        SuperToolTip33.Items.Add(ToolTipTitleItem39)
        SuperToolTip33.Items.Add(ToolTipItem33)
        SuperToolTip33.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip33.Items.Add(ToolTipTitleItem40)
        Me.bbiRestoreDefaults.SuperTip = SuperToolTip33
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(784, 84)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 513)
        Me.barDockControlBottom.Size = New System.Drawing.Size(784, 29)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 84)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 429)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(784, 84)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 429)
        '
        'images16x16
        '
        Me.images16x16.ImageStream = CType(resources.GetObject("images16x16.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images16x16.Images.SetKeyName(59, "microphone_info_16.png")
        Me.images16x16.Images.SetKeyName(60, "view_gridlines_reload_16.png")
        Me.images16x16.Images.SetKeyName(61, "underline_a_16.png")
        Me.images16x16.Images.SetKeyName(62, "text_highlight_color_16.png")
        Me.images16x16.Images.SetKeyName(63, "italic_a_16.png")
        Me.images16x16.Images.SetKeyName(64, "format_painter._next_16.png")
        Me.images16x16.Images.SetKeyName(65, "format_painter._back_16.png")
        Me.images16x16.Images.SetKeyName(66, "format_painter_16.png")
        Me.images16x16.Images.SetKeyName(67, "font_colour_16.png")
        Me.images16x16.Images.SetKeyName(68, "bold_a_16.png")
        Me.images16x16.Images.SetKeyName(69, "align_right_16.png")
        Me.images16x16.Images.SetKeyName(70, "align_left_16.png")
        Me.images16x16.Images.SetKeyName(71, "align_justify_16.png")
        Me.images16x16.Images.SetKeyName(72, "align_centre_16.png")
        Me.images16x16.Images.SetKeyName(73, "Style_formatting_a_16.png")
        Me.images16x16.Images.SetKeyName(74, "erase_registry_16.png")
        Me.images16x16.Images.SetKeyName(75, "hourglass_next_16.png")
        Me.images16x16.Images.SetKeyName(76, "folder_info_16.png")
        Me.images16x16.Images.SetKeyName(77, "application_list_config_16.png")
        Me.images16x16.Images.SetKeyName(78, "copy_down_16.png")
        Me.images16x16.Images.SetKeyName(79, "insert_column_a_16.png")
        Me.images16x16.Images.SetKeyName(80, "insert_column_b_16.png")
        Me.images16x16.Images.SetKeyName(81, "insert_column_c_16.png")
        Me.images16x16.Images.SetKeyName(82, "realvista_mobile_welcome_note_16.png")
        Me.images16x16.Images.SetKeyName(83, "vista_projectmanagment_documents_16.png")
        Me.images16x16.Images.SetKeyName(84, "Peak-Based-Counts_16.png")
        Me.images16x16.Images.SetKeyName(85, "realvista_development_automation_16.png")
        Me.images16x16.Images.SetKeyName(86, "realvista_general_star_16.png")
        Me.images16x16.Images.SetKeyName(87, "realvista_general_wizard_16.png")
        Me.images16x16.Images.SetKeyName(88, "flopy_disk_ok_16.png")
        Me.images16x16.Images.SetKeyName(89, "Acoustic_Velocity_Plot_16.png")
        Me.images16x16.Images.SetKeyName(90, "Event_Marker_Plot_16.png")
        Me.images16x16.Images.SetKeyName(91, "Erase_Event_Marker_16.png")
        Me.images16x16.Images.SetKeyName(92, "Confidence_Level_Based_Copy_16.png")
        Me.images16x16.Images.SetKeyName(93, "supervista_general_recycle_bin_16.png")
        Me.images16x16.Images.SetKeyName(94, "realvista_database_erase_registry_16.png")
        Me.images16x16.Images.SetKeyName(95, "vista_projectmanagment_time_cycles_16.png")
        Me.images16x16.Images.SetKeyName(96, "realvista_text_import_export_acrobat_16.png")
        '
        'images24x24
        '
        Me.images24x24.ImageSize = New System.Drawing.Size(24, 24)
        Me.images24x24.ImageStream = CType(resources.GetObject("images24x24.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images24x24.Images.SetKeyName(59, "microphone_info_24.png")
        Me.images24x24.Images.SetKeyName(60, "view_gridlines_reload_24.png")
        Me.images24x24.Images.SetKeyName(61, "underline_a_24.png")
        Me.images24x24.Images.SetKeyName(62, "text_highlight_color_24.png")
        Me.images24x24.Images.SetKeyName(63, "italic_a_24.png")
        Me.images24x24.Images.SetKeyName(64, "format_painter._next_24.png")
        Me.images24x24.Images.SetKeyName(65, "format_painter._back_24.png")
        Me.images24x24.Images.SetKeyName(66, "format_painter_24.png")
        Me.images24x24.Images.SetKeyName(67, "font_colour_24.png")
        Me.images24x24.Images.SetKeyName(68, "bold_a_24.png")
        Me.images24x24.Images.SetKeyName(69, "align_right_24.png")
        Me.images24x24.Images.SetKeyName(70, "align_left_24.png")
        Me.images24x24.Images.SetKeyName(71, "align_justify_24.png")
        Me.images24x24.Images.SetKeyName(72, "align_centre_24.png")
        Me.images24x24.Images.SetKeyName(73, "Style_formatting_a_24.png")
        Me.images24x24.Images.SetKeyName(74, "erase_registry_24.png")
        Me.images24x24.Images.SetKeyName(75, "hourglass_next_24.png")
        Me.images24x24.Images.SetKeyName(76, "folder_info_24.png")
        Me.images24x24.Images.SetKeyName(77, "application_list_config_24.png")
        Me.images24x24.Images.SetKeyName(78, "copy_down_24.png")
        Me.images24x24.Images.SetKeyName(79, "insert_column_a_24.png")
        Me.images24x24.Images.SetKeyName(80, "insert_column_b_24.png")
        Me.images24x24.Images.SetKeyName(81, "insert_column_c_24.png")
        Me.images24x24.Images.SetKeyName(82, "realvista_mobile_welcome_note_24.png")
        Me.images24x24.Images.SetKeyName(83, "vista_projectmanagment_documents_24.png")
        Me.images24x24.Images.SetKeyName(84, "Peak-Based-Counts_24.png")
        Me.images24x24.Images.SetKeyName(85, "realvista_development_automation_24.png")
        Me.images24x24.Images.SetKeyName(86, "realvista_general_star_24.png")
        Me.images24x24.Images.SetKeyName(87, "realvista_general_wizard_24.png")
        Me.images24x24.Images.SetKeyName(88, "flopy_disk_ok_24.png")
        Me.images24x24.Images.SetKeyName(89, "Acoustic_Velocity_Plot_24.png")
        Me.images24x24.Images.SetKeyName(90, "Event_Marker_Plot_24.png")
        Me.images24x24.Images.SetKeyName(91, "Erase_Event_Marker_24.png")
        Me.images24x24.Images.SetKeyName(92, "Confidence_Level_Based_Copy_24.png")
        Me.images24x24.Images.SetKeyName(93, "supervista_general_recycle_bin_24.png")
        Me.images24x24.Images.SetKeyName(94, "realvista_database_erase_registry_24.png")
        Me.images24x24.Images.SetKeyName(95, "vista_projectmanagment_time_cycles_24.png")
        Me.images24x24.Images.SetKeyName(96, "realvista_text_import_export_acrobat_24.png")
        '
        'RepositoryItemFontEdit1
        '
        Me.RepositoryItemFontEdit1.AutoHeight = False
        Me.RepositoryItemFontEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFontEdit1.Name = "RepositoryItemFontEdit1"
        '
        'RepositoryItemColorEdit1
        '
        Me.RepositoryItemColorEdit1.AutoHeight = False
        Me.RepositoryItemColorEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit1.Name = "RepositoryItemColorEdit1"
        '
        'RepositoryItemFontEdit2
        '
        Me.RepositoryItemFontEdit2.AutoHeight = False
        Me.RepositoryItemFontEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFontEdit2.Name = "RepositoryItemFontEdit2"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'RepositoryItemColorEdit3
        '
        Me.RepositoryItemColorEdit3.AutoHeight = False
        Me.RepositoryItemColorEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit3.Name = "RepositoryItemColorEdit3"
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'RepositoryItemTextEdit5
        '
        Me.RepositoryItemTextEdit5.AutoHeight = False
        Me.RepositoryItemTextEdit5.Name = "RepositoryItemTextEdit5"
        '
        'RepositoryItemFontEdit3
        '
        Me.RepositoryItemFontEdit3.AutoHeight = False
        Me.RepositoryItemFontEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFontEdit3.Name = "RepositoryItemFontEdit3"
        '
        'RepositoryItemColorEdit4
        '
        Me.RepositoryItemColorEdit4.AutoHeight = False
        Me.RepositoryItemColorEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit4.Name = "RepositoryItemColorEdit4"
        '
        'RepositoryItemFontEdit4
        '
        Me.RepositoryItemFontEdit4.AutoHeight = False
        Me.RepositoryItemFontEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFontEdit4.Name = "RepositoryItemFontEdit4"
        '
        'images32x32
        '
        Me.images32x32.ImageSize = New System.Drawing.Size(32, 32)
        Me.images32x32.ImageStream = CType(resources.GetObject("images32x32.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images32x32.Images.SetKeyName(59, "microphone_info_32.png")
        Me.images32x32.Images.SetKeyName(60, "view_gridlines_reload_32.png")
        Me.images32x32.Images.SetKeyName(61, "underline_a_32.png")
        Me.images32x32.Images.SetKeyName(62, "text_highlight_color_32.png")
        Me.images32x32.Images.SetKeyName(63, "italic_a_32.png")
        Me.images32x32.Images.SetKeyName(64, "format_painter._next_32.png")
        Me.images32x32.Images.SetKeyName(65, "format_painter._back_32.png")
        Me.images32x32.Images.SetKeyName(66, "format_painter_32.png")
        Me.images32x32.Images.SetKeyName(67, "font_colour_32.png")
        Me.images32x32.Images.SetKeyName(68, "bold_a_32.png")
        Me.images32x32.Images.SetKeyName(69, "align_right_32.png")
        Me.images32x32.Images.SetKeyName(70, "align_left_32.png")
        Me.images32x32.Images.SetKeyName(71, "align_justify_32.png")
        Me.images32x32.Images.SetKeyName(72, "align_centre_32.png")
        Me.images32x32.Images.SetKeyName(73, "Style_formatting_a_32.png")
        Me.images32x32.Images.SetKeyName(74, "erase_registry_32.png")
        Me.images32x32.Images.SetKeyName(75, "hourglass_next_32.png")
        Me.images32x32.Images.SetKeyName(76, "folder_info_32.png")
        Me.images32x32.Images.SetKeyName(77, "application_list_config_32.png")
        Me.images32x32.Images.SetKeyName(78, "copy_down_32.png")
        Me.images32x32.Images.SetKeyName(79, "insert_column_a_32.png")
        Me.images32x32.Images.SetKeyName(80, "insert_column_b_32.png")
        Me.images32x32.Images.SetKeyName(81, "insert_column_c_32.png")
        Me.images32x32.Images.SetKeyName(82, "realvista_mobile_welcome_note_32.png")
        Me.images32x32.Images.SetKeyName(83, "vista_projectmanagment_documents_32.png")
        Me.images32x32.Images.SetKeyName(84, "Peak-Based-Counts_32.png")
        Me.images32x32.Images.SetKeyName(85, "realvista_development_automation_32.png")
        Me.images32x32.Images.SetKeyName(86, "realvista_general_star_32.png")
        Me.images32x32.Images.SetKeyName(87, "realvista_general_wizard_32.png")
        Me.images32x32.Images.SetKeyName(88, "flopy_disk_ok_32.png")
        Me.images32x32.Images.SetKeyName(89, "Acoustic_Velocity_Plot_32.png")
        Me.images32x32.Images.SetKeyName(90, "Event_Marker_Plot_32.png")
        Me.images32x32.Images.SetKeyName(91, "Erase_Event_Marker_32.png")
        Me.images32x32.Images.SetKeyName(92, "Confidence_Level_Based_Copy_32.png")
        Me.images32x32.Images.SetKeyName(93, "supervista_general_recycle_bin_32.png")
        Me.images32x32.Images.SetKeyName(94, "realvista_database_erase_registry_32.png")
        Me.images32x32.Images.SetKeyName(95, "vista_projectmanagment_time_cycles_32.png")
        Me.images32x32.Images.SetKeyName(96, "realvista_text_import_export_acrobat_32.png")
        '
        'images48x48
        '
        Me.images48x48.ImageSize = New System.Drawing.Size(48, 48)
        Me.images48x48.ImageStream = CType(resources.GetObject("images48x48.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images48x48.Images.SetKeyName(59, "microphone_info_48.png")
        Me.images48x48.Images.SetKeyName(60, "view_gridlines_reload_48.png")
        Me.images48x48.Images.SetKeyName(61, "underline_a_48.png")
        Me.images48x48.Images.SetKeyName(62, "text_highlight_color_48.png")
        Me.images48x48.Images.SetKeyName(63, "italic_a_48.png")
        Me.images48x48.Images.SetKeyName(64, "format_painter._next_48.png")
        Me.images48x48.Images.SetKeyName(65, "format_painter._back_48.png")
        Me.images48x48.Images.SetKeyName(66, "format_painter_48.png")
        Me.images48x48.Images.SetKeyName(67, "font_colour_48.png")
        Me.images48x48.Images.SetKeyName(68, "bold_a_48.png")
        Me.images48x48.Images.SetKeyName(69, "align_right_48.png")
        Me.images48x48.Images.SetKeyName(70, "align_left_48.png")
        Me.images48x48.Images.SetKeyName(71, "align_justify_48.png")
        Me.images48x48.Images.SetKeyName(72, "align_centre_48.png")
        Me.images48x48.Images.SetKeyName(73, "Style_formatting_a_48.png")
        Me.images48x48.Images.SetKeyName(74, "erase_registry_48.png")
        Me.images48x48.Images.SetKeyName(75, "hourglass_next_48.png")
        Me.images48x48.Images.SetKeyName(76, "folder_info_48.png")
        Me.images48x48.Images.SetKeyName(77, "application_list_config_48.png")
        Me.images48x48.Images.SetKeyName(78, "copy_down_48.png")
        Me.images48x48.Images.SetKeyName(79, "insert_column_a_48.png")
        Me.images48x48.Images.SetKeyName(80, "insert_column_b_48.png")
        Me.images48x48.Images.SetKeyName(81, "insert_column_c_48.png")
        Me.images48x48.Images.SetKeyName(82, "realvista_mobile_welcome_note_48.png")
        Me.images48x48.Images.SetKeyName(83, "vista_projectmanagment_documents_48.png")
        Me.images48x48.Images.SetKeyName(84, "Peak-Based-Counts_48.png")
        Me.images48x48.Images.SetKeyName(85, "realvista_development_automation_48.png")
        Me.images48x48.Images.SetKeyName(86, "realvista_general_star_48.png")
        Me.images48x48.Images.SetKeyName(87, "realvista_general_wizard_48.png")
        Me.images48x48.Images.SetKeyName(88, "flopy_disk_ok_48.png")
        Me.images48x48.Images.SetKeyName(89, "Acoustic_Velocity_Plot_48.png")
        Me.images48x48.Images.SetKeyName(90, "Event_Marker_Plot_48.png")
        Me.images48x48.Images.SetKeyName(91, "Erase_Event_Marker_48.png")
        Me.images48x48.Images.SetKeyName(92, "Confidence_Level_Based_Copy_48.png")
        Me.images48x48.Images.SetKeyName(93, "supervista_general_recycle_bin_48.png")
        Me.images48x48.Images.SetKeyName(94, "realvista_database_erase_registry_48.png")
        Me.images48x48.Images.SetKeyName(95, "vista_projectmanagment_time_cycles_48.png")
        Me.images48x48.Images.SetKeyName(96, "realvista_text_import_export_acrobat_48.png")
        '
        'ToolTipController1
        '
        Me.ToolTipController1.AutoPopDelay = 10000
        Me.ToolTipController1.InitialDelay = 100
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
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.progressBarControl1)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lcCurrentFolderPath)
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.GridControl1)
        Me.SplitContainerControl2.Size = New System.Drawing.Size(529, 429)
        Me.SplitContainerControl2.SplitterPosition = 39
        Me.SplitContainerControl2.TabIndex = 0
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'progressBarControl1
        '
        Me.progressBarControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.progressBarControl1.Location = New System.Drawing.Point(0, 23)
        Me.progressBarControl1.Name = "progressBarControl1"
        Me.progressBarControl1.Size = New System.Drawing.Size(529, 16)
        Me.progressBarControl1.TabIndex = 14
        Me.progressBarControl1.Visible = False
        '
        'lcCurrentFolderPath
        '
        Me.lcCurrentFolderPath.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcCurrentFolderPath.AutoEllipsis = True
        Me.lcCurrentFolderPath.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcCurrentFolderPath.Dock = System.Windows.Forms.DockStyle.Top
        Me.lcCurrentFolderPath.Location = New System.Drawing.Point(0, 0)
        Me.lcCurrentFolderPath.Name = "lcCurrentFolderPath"
        Me.lcCurrentFolderPath.Size = New System.Drawing.Size(529, 23)
        ToolTipTitleItem41.Text = "Current Folder Path"
        ToolTipItem34.LeftIndent = 6
        ToolTipItem34.Text = "The shot data files, in this current folder, are summarized in the table below."
        ToolTipTitleItem42.LeftIndent = 6
        ToolTipTitleItem42.Text = "Double-click this item to change the folder path."
        SuperToolTip34.Items.Add(ToolTipTitleItem41)
        SuperToolTip34.Items.Add(ToolTipItem34)
        SuperToolTip34.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip34.Items.Add(ToolTipTitleItem42)
        Me.lcCurrentFolderPath.SuperTip = SuperToolTip34
        Me.lcCurrentFolderPath.TabIndex = 0
        Me.lcCurrentFolderPath.Text = "lcCurrentFolderPath"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.LookAndFeel.SkinName = "Stardust"
        Me.GridControl1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(529, 385)
        Me.GridControl1.TabIndex = 3
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView1.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowRowSizing = True
        Me.GridView1.OptionsLayout.Columns.StoreAllOptions = True
        Me.GridView1.OptionsLayout.Columns.StoreAppearance = True
        Me.GridView1.OptionsLayout.LayoutVersion = "1.4.2"
        Me.GridView1.OptionsLayout.StoreAllOptions = True
        Me.GridView1.OptionsLayout.StoreAppearance = True
        Me.GridView1.OptionsPrint.EnableAppearanceEvenRow = True
        Me.GridView1.OptionsPrint.EnableAppearanceOddRow = True
        Me.GridView1.OptionsPrint.ExpandAllDetails = True
        Me.GridView1.OptionsPrint.PrintDetails = True
        Me.GridView1.OptionsPrint.PrintFooter = False
        Me.GridView1.OptionsPrint.PrintGroupFooter = False
        Me.GridView1.OptionsView.AllowHtmlDrawHeaders = True
        Me.GridView1.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView1.OptionsView.EnableAppearanceOddRow = True
        Me.GridView1.OptionsView.ShowHorizontalLines = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.Tag = My.Resources.Resources.CollarFilterMethod_Original_Method
        '
        'nbgNavigateControlContainer
        '
        Me.nbgNavigateControlContainer.Controls.Add(Me.nbcNavigate)
        Me.nbgNavigateControlContainer.Name = "nbgNavigateControlContainer"
        Me.nbgNavigateControlContainer.Size = New System.Drawing.Size(250, 345)
        Me.nbgNavigateControlContainer.TabIndex = 0
        '
        'nbcNavigate
        '
        Me.nbcNavigate.ActiveGroup = Me.nbgCurrentDataFolder
        Me.nbcNavigate.ContentButtonHint = Nothing
        Me.nbcNavigate.Controls.Add(Me.NavBarGroupControlContainer1)
        Me.nbcNavigate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nbcNavigate.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.nbgCurrentDataFolder, Me.nbgFileFunctions, Me.nbgShotInfo})
        Me.nbcNavigate.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.nbiChangeCurrentFolder, Me.nbiRefreshCurrentFolder, Me.nbiDeviceInfo, Me.nbiCoefficientsInfo, Me.nbiEraseShotFile, Me.nbiEditNotes, Me.nbiEnterManualReadings, Me.nbiViewShotSignal, Me.nbiRollingCount, Me.nbiAboutDataSet, Me.nbiRecycleShotFile})
        Me.nbcNavigate.LargeImages = Me.images32x32
        Me.nbcNavigate.Location = New System.Drawing.Point(0, 0)
        Me.nbcNavigate.LookAndFeel.SkinName = "London Liquid Sky"
        Me.nbcNavigate.Name = "nbcNavigate"
        Me.nbcNavigate.OptionsNavPane.ExpandedWidth = 250
        Me.nbcNavigate.Size = New System.Drawing.Size(250, 345)
        Me.nbcNavigate.SmallImages = Me.images24x24
        Me.nbcNavigate.TabIndex = 0
        Me.nbcNavigate.View = New DevExpress.XtraNavBar.ViewInfo.SkinExplorerBarViewInfoRegistrator()
        '
        'nbgCurrentDataFolder
        '
        Me.nbgCurrentDataFolder.Caption = "Data Current Folder"
        Me.nbgCurrentDataFolder.Expanded = True
        Me.nbgCurrentDataFolder.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiChangeCurrentFolder), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiRefreshCurrentFolder), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiAboutDataSet)})
        Me.nbgCurrentDataFolder.LargeImageIndex = 40
        Me.nbgCurrentDataFolder.Name = "nbgCurrentDataFolder"
        '
        'nbiChangeCurrentFolder
        '
        Me.nbiChangeCurrentFolder.Caption = "Change Folder Path..."
        Me.nbiChangeCurrentFolder.Hint = "Change the current folder path and load information from (any) shot data files s" & _
            "tored in the new path."
        Me.nbiChangeCurrentFolder.Name = "nbiChangeCurrentFolder"
        Me.nbiChangeCurrentFolder.SmallImageIndex = 42
        '
        'nbiRefreshCurrentFolder
        '
        Me.nbiRefreshCurrentFolder.Caption = "Refresh"
        Me.nbiRefreshCurrentFolder.Hint = "Reload the information from (any) shot data files that are stored in the current " & _
            "folder location."
        Me.nbiRefreshCurrentFolder.Name = "nbiRefreshCurrentFolder"
        Me.nbiRefreshCurrentFolder.SmallImageIndex = 7
        '
        'nbiAboutDataSet
        '
        Me.nbiAboutDataSet.Caption = "About this Data Set..."
        Me.nbiAboutDataSet.Hint = "Summary and statistical information about the current data set."
        Me.nbiAboutDataSet.Name = "nbiAboutDataSet"
        Me.nbiAboutDataSet.SmallImageIndex = 76
        '
        'NavBarGroupControlContainer1
        '
        Me.NavBarGroupControlContainer1.Controls.Add(Me.meditShotInfo)
        Me.NavBarGroupControlContainer1.Name = "NavBarGroupControlContainer1"
        Me.NavBarGroupControlContainer1.Size = New System.Drawing.Size(242, 293)
        Me.NavBarGroupControlContainer1.TabIndex = 0
        '
        'meditShotInfo
        '
        Me.meditShotInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.meditShotInfo.Location = New System.Drawing.Point(0, 0)
        Me.meditShotInfo.MenuManager = Me.MainBarManager
        Me.meditShotInfo.Name = "meditShotInfo"
        Me.meditShotInfo.Properties.ReadOnly = True
        Me.meditShotInfo.Properties.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.meditShotInfo.Size = New System.Drawing.Size(242, 293)
        Me.meditShotInfo.TabIndex = 0
        '
        'nbgFileFunctions
        '
        Me.nbgFileFunctions.Caption = "File Functions"
        Me.nbgFileFunctions.Expanded = True
        Me.nbgFileFunctions.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiViewShotSignal), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiRollingCount), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiDeviceInfo), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCoefficientsInfo), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiEnterManualReadings), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiEditNotes), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiRecycleShotFile), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiEraseShotFile)})
        Me.nbgFileFunctions.LargeImageIndex = 39
        Me.nbgFileFunctions.Name = "nbgFileFunctions"
        '
        'nbiViewShotSignal
        '
        Me.nbiViewShotSignal.Caption = "View Shot Signal..."
        Me.nbiViewShotSignal.Name = "nbiViewShotSignal"
        Me.nbiViewShotSignal.SmallImageIndex = 5
        '
        'nbiRollingCount
        '
        Me.nbiRollingCount.Caption = "Perform Rolling Calliper Count..."
        Me.nbiRollingCount.Name = "nbiRollingCount"
        Me.nbiRollingCount.SmallImageIndex = 48
        '
        'nbiDeviceInfo
        '
        Me.nbiDeviceInfo.Caption = "Device Information..."
        Me.nbiDeviceInfo.Hint = "Device personalization block information from shot data file"
        Me.nbiDeviceInfo.Name = "nbiDeviceInfo"
        Me.nbiDeviceInfo.SmallImageIndex = 36
        '
        'nbiCoefficientsInfo
        '
        Me.nbiCoefficientsInfo.Caption = "Calibration Coefficients..."
        Me.nbiCoefficientsInfo.Hint = "Calibration coefficients information from shot data file"
        Me.nbiCoefficientsInfo.Name = "nbiCoefficientsInfo"
        Me.nbiCoefficientsInfo.SmallImageIndex = 37
        '
        'nbiEnterManualReadings
        '
        Me.nbiEnterManualReadings.Caption = "Enter Manual Readings..."
        Me.nbiEnterManualReadings.Name = "nbiEnterManualReadings"
        Me.nbiEnterManualReadings.SmallImageIndex = 45
        '
        'nbiEditNotes
        '
        Me.nbiEditNotes.Caption = "Edit Notes..."
        Me.nbiEditNotes.Name = "nbiEditNotes"
        Me.nbiEditNotes.SmallImageIndex = 43
        '
        'nbiRecycleShotFile
        '
        Me.nbiRecycleShotFile.Caption = "Send file to Recycle Bin"
        Me.nbiRecycleShotFile.Hint = "Send shot data file to the Recycle Bin"
        Me.nbiRecycleShotFile.Name = "nbiRecycleShotFile"
        Me.nbiRecycleShotFile.SmallImageIndex = 93
        '
        'nbiEraseShotFile
        '
        Me.nbiEraseShotFile.Caption = "Erase Shot File"
        Me.nbiEraseShotFile.Hint = "Erase shot data file, PERMANENTLY, from disk storage"
        Me.nbiEraseShotFile.Name = "nbiEraseShotFile"
        Me.nbiEraseShotFile.SmallImageIndex = 94
        '
        'nbgShotInfo
        '
        Me.nbgShotInfo.Caption = "Shot Information"
        Me.nbgShotInfo.ControlContainer = Me.NavBarGroupControlContainer1
        Me.nbgShotInfo.Expanded = True
        Me.nbgShotInfo.GroupClientHeight = 300
        Me.nbgShotInfo.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.ControlContainer
        Me.nbgShotInfo.LargeImageIndex = 59
        Me.nbgShotInfo.Name = "nbgShotInfo"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 84)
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
        Me.SplitContainerControl1.Size = New System.Drawing.Size(784, 429)
        Me.SplitContainerControl1.SplitterPosition = 250
        Me.SplitContainerControl1.TabIndex = 5
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'nbcMain
        '
        Me.nbcMain.ActiveGroup = Me.nbgRecentDataFolders
        Me.nbcMain.ContentButtonHint = Nothing
        Me.nbcMain.Controls.Add(Me.nbgNavigateControlContainer)
        Me.nbcMain.Controls.Add(Me.nbgRecentDataFoldersControlContainer)
        Me.nbcMain.Controls.Add(Me.nbgBatchControlContainer1)
        Me.nbcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nbcMain.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.nbgNavigate, Me.nbgRecentDataFolders, Me.nbgBatchProcessing, Me.nbgSelections})
        Me.nbcMain.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.nbiSelectRowsAll, Me.nbiSelectRowsNone, Me.nbiSelectRowsHighlighted, Me.nbiUnselectRowsHighlighted, Me.nbiCopyGaugePressureToMEP, Me.nbiCopyRCCtoMEC, Me.nbiCopyFCCtoMEC, Me.nbiCopyAVCtoMEC, Me.nbiEraseMarksAndCounts, Me.nbiCopyPBCtoMEC, Me.nbiCopyEBCtoMEC, Me.nbiCopyADDtoMEC})
        Me.nbcMain.LargeImages = Me.images48x48
        Me.nbcMain.Location = New System.Drawing.Point(0, 0)
        Me.nbcMain.LookAndFeel.SkinName = "Glass Oceans"
        Me.nbcMain.Name = "nbcMain"
        Me.nbcMain.OptionsNavPane.ExpandedWidth = 250
        Me.nbcMain.OptionsNavPane.ShowExpandButton = False
        Me.nbcMain.OptionsNavPane.ShowSplitter = False
        Me.nbcMain.Size = New System.Drawing.Size(250, 429)
        Me.nbcMain.SmallImages = Me.images32x32
        Me.nbcMain.TabIndex = 0
        Me.nbcMain.View = New DevExpress.XtraNavBar.ViewInfo.SkinNavigationPaneViewInfoRegistrator()
        '
        'nbgNavigate
        '
        Me.nbgNavigate.Caption = "Navigate"
        Me.nbgNavigate.ControlContainer = Me.nbgNavigateControlContainer
        Me.nbgNavigate.GroupClientHeight = 373
        Me.nbgNavigate.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.ControlContainer
        Me.nbgNavigate.LargeImageIndex = 15
        Me.nbgNavigate.Name = "nbgNavigate"
        Me.nbgNavigate.SmallImageIndex = 15
        '
        'nbgRecentDataFoldersControlContainer
        '
        Me.nbgRecentDataFoldersControlContainer.Controls.Add(Me.gcMRU)
        Me.nbgRecentDataFoldersControlContainer.Name = "nbgRecentDataFoldersControlContainer"
        Me.nbgRecentDataFoldersControlContainer.Size = New System.Drawing.Size(250, 345)
        Me.nbgRecentDataFoldersControlContainer.TabIndex = 1
        '
        'gcMRU
        '
        Me.gcMRU.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcMRU.Location = New System.Drawing.Point(0, 0)
        Me.gcMRU.MainView = Me.gcMRU_GridView
        Me.gcMRU.Name = "gcMRU"
        Me.gcMRU.Size = New System.Drawing.Size(250, 345)
        Me.gcMRU.TabIndex = 0
        Me.gcMRU.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gcMRU_GridView})
        '
        'gcMRU_GridView
        '
        Me.gcMRU_GridView.Appearance.Row.Options.UseTextOptions = True
        Me.gcMRU_GridView.Appearance.Row.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisPath
        Me.gcMRU_GridView.GridControl = Me.gcMRU
        Me.gcMRU_GridView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.gcMRU_GridView.Name = "gcMRU_GridView"
        Me.gcMRU_GridView.OptionsBehavior.Editable = False
        Me.gcMRU_GridView.OptionsCustomization.AllowColumnMoving = False
        Me.gcMRU_GridView.OptionsCustomization.AllowColumnResizing = False
        Me.gcMRU_GridView.OptionsCustomization.AllowFilter = False
        Me.gcMRU_GridView.OptionsCustomization.AllowGroup = False
        Me.gcMRU_GridView.OptionsCustomization.AllowSort = False
        Me.gcMRU_GridView.OptionsLayout.Columns.StoreAllOptions = True
        Me.gcMRU_GridView.OptionsLayout.Columns.StoreAppearance = True
        Me.gcMRU_GridView.OptionsLayout.StoreAllOptions = True
        Me.gcMRU_GridView.OptionsLayout.StoreAppearance = True
        Me.gcMRU_GridView.OptionsMenu.EnableColumnMenu = False
        Me.gcMRU_GridView.OptionsMenu.EnableFooterMenu = False
        Me.gcMRU_GridView.OptionsMenu.EnableGroupPanelMenu = False
        Me.gcMRU_GridView.OptionsView.EnableAppearanceEvenRow = True
        Me.gcMRU_GridView.OptionsView.EnableAppearanceOddRow = True
        Me.gcMRU_GridView.OptionsView.ShowColumnHeaders = False
        Me.gcMRU_GridView.OptionsView.ShowDetailButtons = False
        Me.gcMRU_GridView.OptionsView.ShowGroupPanel = False
        Me.gcMRU_GridView.OptionsView.ShowIndicator = False
        '
        'nbgBatchControlContainer1
        '
        Me.nbgBatchControlContainer1.Controls.Add(Me.nbcBatch)
        Me.nbgBatchControlContainer1.Name = "nbgBatchControlContainer1"
        Me.nbgBatchControlContainer1.Size = New System.Drawing.Size(248, 366)
        Me.nbgBatchControlContainer1.TabIndex = 2
        '
        'nbcBatch
        '
        Me.nbcBatch.ActiveGroup = Me.nbgCombinedProcessing
        Me.nbcBatch.ContentButtonHint = Nothing
        Me.nbcBatch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nbcBatch.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.nbgSeparateProcessing, Me.nbgInteractiveProcessing, Me.nbgCombinedProcessing})
        Me.nbcBatch.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.nbiMarkStarts, Me.nbiDetectKicks, Me.nbiCalcVelocityCount, Me.nbiMarkKicks, Me.nbiExtrapolateJointCounts, Me.nbiChangeWellNameAndUWI, Me.nbiSmoothPressures, Me.nbiAdjustShotDateTimes, Me.nbiCalcPeakBasedCount, Me.nbiCalcADDCount, Me.nbiUpdateSettingsSELECTED, Me.nbiConfidenceBasedCopy, Me.nbiSmoothReturnTimes})
        Me.nbcBatch.LargeImages = Me.images32x32
        Me.nbcBatch.Location = New System.Drawing.Point(0, 0)
        Me.nbcBatch.LookAndFeel.SkinName = "London Liquid Sky"
        Me.nbcBatch.Name = "nbcBatch"
        Me.nbcBatch.OptionsNavPane.ExpandedWidth = 248
        Me.nbcBatch.Size = New System.Drawing.Size(248, 366)
        Me.nbcBatch.SmallImages = Me.images24x24
        Me.nbcBatch.TabIndex = 0
        Me.nbcBatch.View = New DevExpress.XtraNavBar.ViewInfo.SkinExplorerBarViewInfoRegistrator()
        '
        'nbgCombinedProcessing
        '
        Me.nbgCombinedProcessing.Caption = "Combined Processing"
        Me.nbgCombinedProcessing.Expanded = True
        Me.nbgCombinedProcessing.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiChangeWellNameAndUWI), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiAdjustShotDateTimes)})
        Me.nbgCombinedProcessing.LargeImageIndex = 24
        Me.nbgCombinedProcessing.Name = "nbgCombinedProcessing"
        '
        'nbiChangeWellNameAndUWI
        '
        Me.nbiChangeWellNameAndUWI.Caption = "Change Well Name and UWI..."
        Me.nbiChangeWellNameAndUWI.Hint = "Change Well Name and/or U.W.I. and apply to all SELECT-ed shots in current grid v" & _
            "iew"
        Me.nbiChangeWellNameAndUWI.Name = "nbiChangeWellNameAndUWI"
        Me.nbiChangeWellNameAndUWI.SmallImageIndex = 56
        '
        'nbiAdjustShotDateTimes
        '
        Me.nbiAdjustShotDateTimes.Caption = "Adjust Shot Dates-Times..."
        Me.nbiAdjustShotDateTimes.Hint = "Adjust shot dates and times for SELECTED shots..."
        Me.nbiAdjustShotDateTimes.Name = "nbiAdjustShotDateTimes"
        Me.nbiAdjustShotDateTimes.SmallImageIndex = 75
        '
        'nbgSeparateProcessing
        '
        Me.nbgSeparateProcessing.Caption = "Process Separately"
        Me.nbgSeparateProcessing.Expanded = True
        Me.nbgSeparateProcessing.GroupCaptionUseImage = DevExpress.XtraNavBar.NavBarImage.Large
        Me.nbgSeparateProcessing.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiDetectKicks), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiMarkStarts), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCalcVelocityCount), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiExtrapolateJointCounts), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCalcPeakBasedCount), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCalcADDCount), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiUpdateSettingsSELECTED)})
        Me.nbgSeparateProcessing.LargeImageIndex = 23
        Me.nbgSeparateProcessing.Name = "nbgSeparateProcessing"
        '
        'nbiDetectKicks
        '
        Me.nbiDetectKicks.Caption = "Detect and mark Fluid Kicks for all SELECT-ed shots in current grid view"
        Me.nbiDetectKicks.Hint = "Detect and mark Fluid Kicks for all SELECT-ed shots in current grid view"
        Me.nbiDetectKicks.Name = "nbiDetectKicks"
        Me.nbiDetectKicks.SmallImageIndex = 21
        '
        'nbiMarkStarts
        '
        Me.nbiMarkStarts.Caption = "Mark Starts-of-Data"
        Me.nbiMarkStarts.Hint = "Detect and mark Starts-of-Data for all SELECT-ed shots in current grid view"
        Me.nbiMarkStarts.Name = "nbiMarkStarts"
        Me.nbiMarkStarts.SmallImageIndex = 19
        '
        'nbiCalcVelocityCount
        '
        Me.nbiCalcVelocityCount.Caption = "Calculate Acoustic Velocity Counts"
        Me.nbiCalcVelocityCount.Hint = "Calculate joint-counts, using an acoustic velocity method, for all SELECT-ed shot" & _
            "s in current grid view"
        Me.nbiCalcVelocityCount.Name = "nbiCalcVelocityCount"
        Me.nbiCalcVelocityCount.SmallImageIndex = 20
        '
        'nbiExtrapolateJointCounts
        '
        Me.nbiExtrapolateJointCounts.Caption = "Curve-fit Joint Counts"
        Me.nbiExtrapolateJointCounts.Hint = "Select a Joint Count type and extrapolate missing Joint Counts using correspondin" & _
            "g Return Times"
        Me.nbiExtrapolateJointCounts.Name = "nbiExtrapolateJointCounts"
        Me.nbiExtrapolateJointCounts.SmallImageIndex = 46
        '
        'nbiCalcPeakBasedCount
        '
        Me.nbiCalcPeakBasedCount.Caption = "Calculate Peak-Based Counts"
        Me.nbiCalcPeakBasedCount.Hint = "Calculate joint-counts, using Peak-Based Count method, for all SELECT-ed shots in" & _
            " current grid view"
        Me.nbiCalcPeakBasedCount.Name = "nbiCalcPeakBasedCount"
        Me.nbiCalcPeakBasedCount.SmallImageIndex = 84
        '
        'nbiCalcADDCount
        '
        Me.nbiCalcADDCount.Caption = "Calculate SmartShot Counts"
        Me.nbiCalcADDCount.Hint = "Calculate joint-counts, using SmartShot Count method, for all SELECT-ed shots in c" & _
            "urrent grid view"
        Me.nbiCalcADDCount.Name = "nbiCalcADDCount"
        Me.nbiCalcADDCount.SmallImageIndex = 85
        '
        'nbiUpdateSettingsSELECTED
        '
        Me.nbiUpdateSettingsSELECTED.Caption = "Update/Save SELECTED Settings"
        Me.nbiUpdateSettingsSELECTED.Hint = "For all shots in current grid view, update the current state of the SELECTED chec" & _
            "k-box, in the shot file"
        Me.nbiUpdateSettingsSELECTED.Name = "nbiUpdateSettingsSELECTED"
        Me.nbiUpdateSettingsSELECTED.SmallImageIndex = 88
        '
        'nbgInteractiveProcessing
        '
        Me.nbgInteractiveProcessing.Caption = "Interactive Processing"
        Me.nbgInteractiveProcessing.Expanded = True
        Me.nbgInteractiveProcessing.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiMarkKicks), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiSmoothPressures), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiConfidenceBasedCopy), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiSmoothReturnTimes)})
        Me.nbgInteractiveProcessing.LargeImageIndex = 22
        Me.nbgInteractiveProcessing.Name = "nbgInteractiveProcessing"
        '
        'nbiMarkKicks
        '
        Me.nbiMarkKicks.Caption = "Mark Fluid Kicks..."
        Me.nbiMarkKicks.Hint = "Mark Fluid Kicks, in batch mode, for all SELECT-ed shots in current grid view"
        Me.nbiMarkKicks.Name = "nbiMarkKicks"
        Me.nbiMarkKicks.SmallImageIndex = 34
        '
        'nbiSmoothPressures
        '
        Me.nbiSmoothPressures.Caption = "Pressure Comp. for Temp..."
        Me.nbiSmoothPressures.Hint = "Correct pressure data in order to remove any ""noise"" due to temperature"
        Me.nbiSmoothPressures.Name = "nbiSmoothPressures"
        Me.nbiSmoothPressures.SmallImageIndex = 57
        '
        'nbiConfidenceBasedCopy
        '
        Me.nbiConfidenceBasedCopy.Caption = "Confidence Level-Based Copy..."
        Me.nbiConfidenceBasedCopy.Hint = "Copy counts, in batch mode, for all SELECT-ed shots in current grid view, using C" & _
            "onfidence Level as a criteria"
        Me.nbiConfidenceBasedCopy.Name = "nbiConfidenceBasedCopy"
        Me.nbiConfidenceBasedCopy.SmallImageIndex = 92
        '
        'nbiSmoothReturnTimes
        '
        Me.nbiSmoothReturnTimes.Caption = "Comp. for Poor Acoustic Responses..."
        Me.nbiSmoothReturnTimes.Hint = "Correct Return Times in order to compensate for gross errors, caused due to poor" & _
            " acoustic response"
        Me.nbiSmoothReturnTimes.Name = "nbiSmoothReturnTimes"
        Me.nbiSmoothReturnTimes.SmallImageIndex = 95
        '
        'nbgRecentDataFolders
        '
        Me.nbgRecentDataFolders.Caption = "Recent Data Folders"
        Me.nbgRecentDataFolders.ControlContainer = Me.nbgRecentDataFoldersControlContainer
        Me.nbgRecentDataFolders.Expanded = True
        Me.nbgRecentDataFolders.GroupClientHeight = 373
        Me.nbgRecentDataFolders.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.ControlContainer
        Me.nbgRecentDataFolders.LargeImageIndex = 14
        Me.nbgRecentDataFolders.Name = "nbgRecentDataFolders"
        Me.nbgRecentDataFolders.SmallImageIndex = 14
        '
        'nbgBatchProcessing
        '
        Me.nbgBatchProcessing.Caption = "Batch Processing"
        Me.nbgBatchProcessing.ControlContainer = Me.nbgBatchControlContainer1
        Me.nbgBatchProcessing.GroupClientHeight = 392
        Me.nbgBatchProcessing.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.ControlContainer
        Me.nbgBatchProcessing.LargeImageIndex = 17
        Me.nbgBatchProcessing.Name = "nbgBatchProcessing"
        Me.nbgBatchProcessing.SmallImageIndex = 17
        '
        'nbgSelections
        '
        Me.nbgSelections.Caption = "Row Selections"
        Me.nbgSelections.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiSelectRowsAll), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiSelectRowsNone), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiEraseMarksAndCounts), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiSelectRowsHighlighted), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiUnselectRowsHighlighted), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCopyGaugePressureToMEP), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCopyRCCtoMEC), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCopyFCCtoMEC), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCopyAVCtoMEC), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCopyPBCtoMEC), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCopyEBCtoMEC), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCopyADDtoMEC)})
        Me.nbgSelections.LargeImageIndex = 11
        Me.nbgSelections.Name = "nbgSelections"
        Me.nbgSelections.SmallImageIndex = 11
        Me.nbgSelections.TopVisibleLinkIndex = 9
        '
        'nbiSelectRowsAll
        '
        Me.nbiSelectRowsAll.Caption = "All"
        Me.nbiSelectRowsAll.Name = "nbiSelectRowsAll"
        Me.nbiSelectRowsAll.SmallImageIndex = 13
        '
        'nbiSelectRowsNone
        '
        Me.nbiSelectRowsNone.Caption = "None"
        Me.nbiSelectRowsNone.Name = "nbiSelectRowsNone"
        Me.nbiSelectRowsNone.SmallImageIndex = 54
        '
        'nbiEraseMarksAndCounts
        '
        Me.nbiEraseMarksAndCounts.Caption = "Erase Marks and Counts"
        Me.nbiEraseMarksAndCounts.Enabled = False
        Me.nbiEraseMarksAndCounts.Hint = "Choose columns to empty and apply to highlighted row(s) in current grid view"
        Me.nbiEraseMarksAndCounts.Name = "nbiEraseMarksAndCounts"
        Me.nbiEraseMarksAndCounts.SmallImageIndex = 49
        '
        'nbiSelectRowsHighlighted
        '
        Me.nbiSelectRowsHighlighted.Caption = "SELECT All Highlighted Rows"
        Me.nbiSelectRowsHighlighted.Enabled = False
        Me.nbiSelectRowsHighlighted.Name = "nbiSelectRowsHighlighted"
        Me.nbiSelectRowsHighlighted.SmallImageIndex = 51
        '
        'nbiUnselectRowsHighlighted
        '
        Me.nbiUnselectRowsHighlighted.Caption = "Un-SELECT All Highlighted Rows"
        Me.nbiUnselectRowsHighlighted.Enabled = False
        Me.nbiUnselectRowsHighlighted.Name = "nbiUnselectRowsHighlighted"
        Me.nbiUnselectRowsHighlighted.SmallImageIndex = 52
        '
        'nbiCopyGaugePressureToMEP
        '
        Me.nbiCopyGaugePressureToMEP.Caption = "Copy PRESSURE value(s) to MEP column"
        Me.nbiCopyGaugePressureToMEP.Enabled = False
        Me.nbiCopyGaugePressureToMEP.Hint = "Copy gauge pressure (PRESSURE (kPag)) value(s) to MANUALLY ENTERED PRESSURE colu" & _
            "mn for highlighted row(s)"
        Me.nbiCopyGaugePressureToMEP.Name = "nbiCopyGaugePressureToMEP"
        Me.nbiCopyGaugePressureToMEP.SmallImageIndex = 78
        '
        'nbiCopyRCCtoMEC
        '
        Me.nbiCopyRCCtoMEC.Caption = "Copy RCC value(s) to MEC column"
        Me.nbiCopyRCCtoMEC.Enabled = False
        Me.nbiCopyRCCtoMEC.Hint = "Copy ROLLING CALLIPER COUNT value(s) to MANUALLY ENTERED COUNT column for highligh" & _
            "ted row(s)"
        Me.nbiCopyRCCtoMEC.Name = "nbiCopyRCCtoMEC"
        Me.nbiCopyRCCtoMEC.SmallImageIndex = 79
        '
        'nbiCopyFCCtoMEC
        '
        Me.nbiCopyFCCtoMEC.Caption = "Copy FCC value(s) to MEC column"
        Me.nbiCopyFCCtoMEC.Enabled = False
        Me.nbiCopyFCCtoMEC.Hint = "Copy FIXED CALLIPER COUNT value(s) to MANUALLY ENTERED COUNT column for highlighte" & _
            "d row(s)"
        Me.nbiCopyFCCtoMEC.Name = "nbiCopyFCCtoMEC"
        Me.nbiCopyFCCtoMEC.SmallImageIndex = 80
        '
        'nbiCopyAVCtoMEC
        '
        Me.nbiCopyAVCtoMEC.Caption = "Copy AVC value(s) to MEC column"
        Me.nbiCopyAVCtoMEC.Enabled = False
        Me.nbiCopyAVCtoMEC.Hint = "Copy ACOUSTIC VELOCITY COUNT value(s) to MANUALLY ENTERED COUNT column for highligh" & _
            "ted row(s)"
        Me.nbiCopyAVCtoMEC.Name = "nbiCopyAVCtoMEC"
        Me.nbiCopyAVCtoMEC.SmallImageIndex = 81
        '
        'nbiCopyPBCtoMEC
        '
        Me.nbiCopyPBCtoMEC.Caption = "Copy PBC value(s) to MEC column"
        Me.nbiCopyPBCtoMEC.Enabled = False
        Me.nbiCopyPBCtoMEC.Hint = "Copy PEAK-BASED COUNT value(s) to MANUALLY ENTERED COUNT column for highlighted ro" & _
            "w(s)"
        Me.nbiCopyPBCtoMEC.Name = "nbiCopyPBCtoMEC"
        Me.nbiCopyPBCtoMEC.SmallImageIndex = 79
        '
        'nbiCopyEBCtoMEC
        '
        Me.nbiCopyEBCtoMEC.Caption = "Copy EBC value(s) to MEC column"
        Me.nbiCopyEBCtoMEC.Enabled = False
        Me.nbiCopyEBCtoMEC.Hint = "Copy EVENT-BASED COUNT value(s) to MANUALLY ENTERED COUNT column for highlighted r" & _
            "ow(s)"
        Me.nbiCopyEBCtoMEC.Name = "nbiCopyEBCtoMEC"
        Me.nbiCopyEBCtoMEC.SmallImageIndex = 80
        '
        'nbiCopyADDtoMEC
        '
        Me.nbiCopyADDtoMEC.Caption = "Copy SMART-SHOT COUNT value(s) to MEC column"
        Me.nbiCopyADDtoMEC.Enabled = False
        Me.nbiCopyADDtoMEC.Hint = "Copy SMART-SHOT COUNT value(s) to MANUALLY ENTERED COUNT column for highlighted ro" & _
            "w(s)"
        Me.nbiCopyADDtoMEC.Name = "nbiCopyADDtoMEC"
        Me.nbiCopyADDtoMEC.SmallImageIndex = 81
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Select new folder path"
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        '
        'psFluidLevelSheet
        '
        Me.psFluidLevelSheet.ExportOptions.PrintPreview.DefaultFileName = "Fluid Levels Sheet"
        Me.psFluidLevelSheet.Links.AddRange(New Object() {Me.PrintableComponentLink1})
        '
        'PrintableComponentLink1
        '
        Me.PrintableComponentLink1.Component = Me.GridControl1
        Me.PrintableComponentLink1.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLink1.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLink1.Landscape = True
        Me.PrintableComponentLink1.Owner = Nothing
        Me.PrintableComponentLink1.PageHeaderFooter = New DevExpress.XtraPrinting.PageHeaderFooter(New DevExpress.XtraPrinting.PageHeaderArea(New String() {My.Resources.Resources.CollarFilterMethod_Original_Method, "Fluid Levels Sheet", My.Resources.Resources.CollarFilterMethod_Original_Method}, New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), DevExpress.XtraPrinting.BrickAlignment.Near), New DevExpress.XtraPrinting.PageFooterArea(New String() {"Page [Page # of Pages #]", "Date Printed: [Date Printed]", "S2S Data Analyzer"}, New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), DevExpress.XtraPrinting.BrickAlignment.Far))
        Me.PrintableComponentLink1.PrintingSystem = Me.psFluidLevelSheet
        Me.PrintableComponentLink1.PrintingSystemBase = Me.psFluidLevelSheet
        '
        'PopupMenuMainGrid
        '
        Me.PopupMenuMainGrid.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bbiViewShotSignal), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiRollingCount), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiDeviceINformation, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiEnterManualReadings), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiEditNotes), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiRecycleShotFile, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiEraseShotFile), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiAboutDataSet, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiRefreshFolderContents), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiEraseListMRU), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiUpdateSettingsSELECTED)})
        Me.PopupMenuMainGrid.Manager = Me.MainBarManager
        Me.PopupMenuMainGrid.Name = "PopupMenuMainGrid"
        '
        'dxfrmStartup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 542)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 580)
        Me.Name = "dxfrmStartup"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "dxfrmStartup"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.MainBarManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images16x16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images24x24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFontEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFontEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFontEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFontEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images32x32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images48x48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.progressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.nbgNavigateControlContainer.ResumeLayout(False)
        CType(Me.nbcNavigate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.nbcNavigate.ResumeLayout(False)
        Me.NavBarGroupControlContainer1.ResumeLayout(False)
        CType(Me.meditShotInfo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.nbcMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.nbcMain.ResumeLayout(False)
        Me.nbgRecentDataFoldersControlContainer.ResumeLayout(False)
        CType(Me.gcMRU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcMRU_GridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.nbgBatchControlContainer1.ResumeLayout(False)
        CType(Me.nbcBatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.psFluidLevelSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLink1.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenuMainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
