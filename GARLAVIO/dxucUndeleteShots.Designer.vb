<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxucUndeleteShots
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
        Me.components = New System.ComponentModel.Container
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip2_1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem37 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem38 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem39 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip22 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem40 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip23 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem41 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem17 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip19 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem42 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem43 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem3 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem20 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem4 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip20 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem21 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem5 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem22 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxucUndeleteShots))
        Me.xscRightPanel = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pcMap = New DevExpress.XtraEditors.PanelControl
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.pcControls = New DevExpress.XtraEditors.PanelControl
        Me.sbtnSaveAsNRT = New DevExpress.XtraEditors.SimpleButton
        Me.lcSelectShots = New DevExpress.XtraEditors.LabelControl
        Me.cbEditSelectShots = New DevExpress.XtraEditors.ComboBoxEdit
        Me.sbtExportToXLS = New DevExpress.XtraEditors.SimpleButton
        Me.pcLeft = New DevExpress.XtraEditors.PanelControl
        Me.progressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl
        Me.picPanel = New System.Windows.Forms.PictureBox
        Me.sbtnGo = New DevExpress.XtraEditors.SimpleButton
        Me.lcFunction = New DevExpress.XtraEditors.LabelControl
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog
        Me.images16x16 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.images24x24 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.images32x32 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.images48x48 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.MainBarManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barStatus = New DevExpress.XtraBars.Bar
        Me.bsiCurrentColumn = New DevExpress.XtraBars.BarStaticItem
        Me.barColumnFormatToolbar = New DevExpress.XtraBars.Bar
        Me.bciLeftJustified = New DevExpress.XtraBars.BarCheckItem
        Me.bciCentered = New DevExpress.XtraBars.BarCheckItem
        Me.bciRightJustified = New DevExpress.XtraBars.BarCheckItem
        Me.bbiFont = New DevExpress.XtraBars.BarButtonItem
        Me.beiFontForeColour = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemColorEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
        Me.beiBackColour1 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemColorEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
        Me.bliGradientType = New DevExpress.XtraBars.BarListItem
        Me.beiBackColour2 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemColorEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
        Me.beiDecimals = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
        Me.bbiRestoreDefaults = New DevExpress.XtraBars.BarButtonItem
        Me.RepositoryItemFontEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
        Me.RepositoryItemColorEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
        Me.RepositoryItemFontEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemColorEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemTextEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemFontEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
        Me.RepositoryItemColorEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
        Me.RepositoryItemFontEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.xscRightPanel.SuspendLayout()
        CType(Me.pcMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcMap.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcControls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcControls.SuspendLayout()
        CType(Me.cbEditSelectShots.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcLeft.SuspendLayout()
        CType(Me.progressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images16x16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images24x24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images32x32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images48x48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainBarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.SuspendLayout()
        '
        'xscRightPanel
        '
        Me.xscRightPanel.Controls.Add(Me.pcMap)
        Me.xscRightPanel.Controls.Add(Me.pcLeft)
        Me.xscRightPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xscRightPanel.Location = New System.Drawing.Point(0, 0)
        Me.xscRightPanel.Name = "xscRightPanel"
        Me.xscRightPanel.Size = New System.Drawing.Size(709, 478)
        Me.xscRightPanel.TabIndex = 4
        '
        'pcMap
        '
        Me.pcMap.Controls.Add(Me.SplitContainerControl1)
        Me.pcMap.Controls.Add(Me.pcControls)
        Me.pcMap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pcMap.Location = New System.Drawing.Point(153, 0)
        Me.pcMap.Name = "pcMap"
        Me.pcMap.Size = New System.Drawing.Size(556, 478)
        Me.pcMap.TabIndex = 15
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(2, 2)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GridControl1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.barDockControlLeft)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.barDockControlRight)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.barDockControlBottom)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.barDockControlTop)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(552, 415)
        Me.SplitContainerControl1.SplitterPosition = 108
        Me.SplitContainerControl1.TabIndex = 21
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 31)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(552, 242)
        Me.GridControl1.TabIndex = 1
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowRowSizing = True
        Me.GridView1.OptionsLayout.Columns.StoreAllOptions = True
        Me.GridView1.OptionsLayout.Columns.StoreAppearance = True
        Me.GridView1.OptionsLayout.LayoutVersion = "1.4.2"
        Me.GridView1.OptionsLayout.StoreAllOptions = True
        Me.GridView1.OptionsLayout.StoreAppearance = True
        Me.GridView1.OptionsView.RowAutoHeight = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 242)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(552, 31)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 242)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 273)
        Me.barDockControlBottom.Size = New System.Drawing.Size(552, 29)
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(552, 31)
        '
        'pcControls
        '
        Me.pcControls.Controls.Add(Me.sbtnSaveAsNRT)
        Me.pcControls.Controls.Add(Me.lcSelectShots)
        Me.pcControls.Controls.Add(Me.cbEditSelectShots)
        Me.pcControls.Controls.Add(Me.sbtExportToXLS)
        Me.pcControls.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pcControls.Location = New System.Drawing.Point(2, 417)
        Me.pcControls.Name = "pcControls"
        Me.pcControls.Size = New System.Drawing.Size(552, 59)
        Me.pcControls.TabIndex = 4
        '
        'sbtnSaveAsNRT
        '
        Me.sbtnSaveAsNRT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnSaveAsNRT.Location = New System.Drawing.Point(456, 31)
        Me.sbtnSaveAsNRT.Name = "sbtnSaveAsNRT"
        Me.sbtnSaveAsNRT.Size = New System.Drawing.Size(88, 23)
        ToolTipTitleItem1.Text = "Save as .NRT..."
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Select all data rows, that have their ""SELECTED"" box checked, download the corre" & _
            "sponding Acoustic Shot data from the S2S unit and save to disk files in .NRT (bin" & _
            "ary) format."
        SuperToolTip2.Items.Add(ToolTipTitleItem1)
        SuperToolTip2.Items.Add(ToolTipItem1)
        Me.sbtnSaveAsNRT.SuperTip = SuperToolTip2
        Me.sbtnSaveAsNRT.TabIndex = 6
        Me.sbtnSaveAsNRT.Tag = "0"
        Me.sbtnSaveAsNRT.Text = "Save as .NRT..."
        '
        'lcSelectShots
        '
        Me.lcSelectShots.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcSelectShots.Location = New System.Drawing.Point(283, 12)
        Me.lcSelectShots.Name = "lcSelectShots"
        Me.lcSelectShots.Size = New System.Drawing.Size(63, 13)
        Me.lcSelectShots.TabIndex = 3
        Me.lcSelectShots.Text = "Select Shots:"
        '
        'cbEditSelectShots
        '
        Me.cbEditSelectShots.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbEditSelectShots.Location = New System.Drawing.Point(352, 9)
        Me.cbEditSelectShots.Name = "cbEditSelectShots"
        Me.cbEditSelectShots.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbEditSelectShots.Properties.Items.AddRange(New Object() {"None", "All", "All Sent Shots", "All Unsent Shots"})
        Me.cbEditSelectShots.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbEditSelectShots.Size = New System.Drawing.Size(192, 18)
        Me.cbEditSelectShots.TabIndex = 4
        '
        'sbtExportToXLS
        '
        Me.sbtExportToXLS.Location = New System.Drawing.Point(5, 31)
        Me.sbtExportToXLS.Name = "sbtExportToXLS"
        Me.sbtExportToXLS.Size = New System.Drawing.Size(50, 23)
        ToolTipTitleItem7.Text = "Export to xL..."
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Export the contents of the shown table, in its current format and layout, to a Mi" & _
            "crosoft Excel spreadsheet file."
        SuperToolTip8.Items.Add(ToolTipTitleItem7)
        SuperToolTip8.Items.Add(ToolTipItem7)
        Me.sbtExportToXLS.SuperTip = SuperToolTip8
        Me.sbtExportToXLS.TabIndex = 0
        Me.sbtExportToXLS.Tag = "0"
        Me.sbtExportToXLS.Text = "xL..."
        '
        'pcLeft
        '
        Me.pcLeft.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pcLeft.Appearance.Options.UseBackColor = True
        Me.pcLeft.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pcLeft.Controls.Add(Me.progressBarControl1)
        Me.pcLeft.Controls.Add(Me.picPanel)
        Me.pcLeft.Controls.Add(Me.sbtnGo)
        Me.pcLeft.Controls.Add(Me.lcFunction)
        Me.pcLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pcLeft.Location = New System.Drawing.Point(0, 0)
        Me.pcLeft.Name = "pcLeft"
        Me.pcLeft.Size = New System.Drawing.Size(153, 478)
        Me.pcLeft.TabIndex = 14
        '
        'progressBarControl1
        '
        Me.progressBarControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.progressBarControl1.Location = New System.Drawing.Point(0, 462)
        Me.progressBarControl1.Name = "progressBarControl1"
        Me.progressBarControl1.Size = New System.Drawing.Size(153, 16)
        Me.progressBarControl1.TabIndex = 13
        Me.progressBarControl1.Visible = False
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
        Me.sbtnGo.Location = New System.Drawing.Point(12, 346)
        Me.sbtnGo.Name = "sbtnGo"
        Me.sbtnGo.Size = New System.Drawing.Size(128, 23)
        ToolTipTitleItem2.Text = "Shot Header Table"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "This will attempt to build a table of header data, from all the acoustic shot dat" & _
            "a, currently in storage."
        ToolTipTitleItem4.LeftIndent = 6
        ToolTipTitleItem4.Text = "Warning:  Depending upon the number of acoustic shots in storage, the entire proc" & _
            "ess could take a minute, or longer, to execute."
        SuperToolTip2_1.Items.Add(ToolTipTitleItem2)
        SuperToolTip2_1.Items.Add(ToolTipItem5)
        SuperToolTip2_1.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2_1.Items.Add(ToolTipTitleItem4)
        Me.sbtnGo.SuperTip = SuperToolTip2_1
        Me.sbtnGo.TabIndex = 0
        Me.sbtnGo.Text = "Go!"
        '
        'lcFunction
        '
        Me.lcFunction.Appearance.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcFunction.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcFunction.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lcFunction.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcFunction.Location = New System.Drawing.Point(12, 177)
        Me.lcFunction.Name = "lcFunction"
        Me.lcFunction.Size = New System.Drawing.Size(128, 132)
        Me.lcFunction.TabIndex = 12
        Me.lcFunction.Text = "Download Previously Erased Shot(s)"
        '
        'fbd
        '
        Me.fbd.Description = "Select .S2S File Save Location"
        '
        'images16x16
        '
        Me.images16x16.ImageStream = CType(resources.GetObject("images16x16.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images16x16.Images.SetKeyName(0, "view_gridlines_reload_16.png")
        Me.images16x16.Images.SetKeyName(1, "underline_a_16.png")
        Me.images16x16.Images.SetKeyName(2, "text_highlight_color_16.png")
        Me.images16x16.Images.SetKeyName(3, "italic_a_16.png")
        Me.images16x16.Images.SetKeyName(4, "format_painter._next_16.png")
        Me.images16x16.Images.SetKeyName(5, "format_painter._back_16.png")
        Me.images16x16.Images.SetKeyName(6, "format_painter_16.png")
        Me.images16x16.Images.SetKeyName(7, "font_colour_16.png")
        Me.images16x16.Images.SetKeyName(8, "bold_a_16.png")
        Me.images16x16.Images.SetKeyName(9, "align_right_16.png")
        Me.images16x16.Images.SetKeyName(10, "align_left_16.png")
        Me.images16x16.Images.SetKeyName(11, "align_justify_16.png")
        Me.images16x16.Images.SetKeyName(12, "align_centre_16.png")
        Me.images16x16.Images.SetKeyName(13, "Style_formatting_a_16.png")
        Me.images16x16.Images.SetKeyName(14, "erase_registry_16.png")
        '
        'images24x24
        '
        Me.images24x24.ImageSize = New System.Drawing.Size(24, 24)
        Me.images24x24.ImageStream = CType(resources.GetObject("images24x24.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images24x24.Images.SetKeyName(0, "view_gridlines_reload_24.png")
        Me.images24x24.Images.SetKeyName(1, "underline_a_24.png")
        Me.images24x24.Images.SetKeyName(2, "text_highlight_color_24.png")
        Me.images24x24.Images.SetKeyName(3, "italic_a_24.png")
        Me.images24x24.Images.SetKeyName(4, "format_painter._next_24.png")
        Me.images24x24.Images.SetKeyName(5, "format_painter._back_24.png")
        Me.images24x24.Images.SetKeyName(6, "format_painter_24.png")
        Me.images24x24.Images.SetKeyName(7, "font_colour_24.png")
        Me.images24x24.Images.SetKeyName(8, "bold_a_24.png")
        Me.images24x24.Images.SetKeyName(9, "align_right_24.png")
        Me.images24x24.Images.SetKeyName(10, "align_left_24.png")
        Me.images24x24.Images.SetKeyName(11, "align_justify_24.png")
        Me.images24x24.Images.SetKeyName(12, "align_centre_24.png")
        Me.images24x24.Images.SetKeyName(13, "Style_formatting_a_24.png")
        Me.images24x24.Images.SetKeyName(14, "erase_registry_24.png")
        '
        'images32x32
        '
        Me.images32x32.ImageSize = New System.Drawing.Size(32, 32)
        Me.images32x32.ImageStream = CType(resources.GetObject("images32x32.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images32x32.Images.SetKeyName(0, "view_gridlines_reload_32.png")
        Me.images32x32.Images.SetKeyName(1, "underline_a_32.png")
        Me.images32x32.Images.SetKeyName(2, "text_highlight_color_32.png")
        Me.images32x32.Images.SetKeyName(3, "italic_a_32.png")
        Me.images32x32.Images.SetKeyName(4, "format_painter._next_32.png")
        Me.images32x32.Images.SetKeyName(5, "format_painter._back_32.png")
        Me.images32x32.Images.SetKeyName(6, "format_painter_32.png")
        Me.images32x32.Images.SetKeyName(7, "font_colour_32.png")
        Me.images32x32.Images.SetKeyName(8, "bold_a_32.png")
        Me.images32x32.Images.SetKeyName(9, "align_right_32.png")
        Me.images32x32.Images.SetKeyName(10, "align_left_32.png")
        Me.images32x32.Images.SetKeyName(11, "align_justify_32.png")
        Me.images32x32.Images.SetKeyName(12, "align_centre_32.png")
        Me.images32x32.Images.SetKeyName(13, "Style_formatting_a_32.png")
        Me.images32x32.Images.SetKeyName(14, "erase_registry_32.png")
        '
        'images48x48
        '
        Me.images48x48.ImageSize = New System.Drawing.Size(48, 48)
        Me.images48x48.ImageStream = CType(resources.GetObject("images48x48.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images48x48.Images.SetKeyName(0, "view_gridlines_reload_48.png")
        Me.images48x48.Images.SetKeyName(1, "underline_a_48.png")
        Me.images48x48.Images.SetKeyName(2, "text_highlight_color_48.png")
        Me.images48x48.Images.SetKeyName(3, "italic_a_48.png")
        Me.images48x48.Images.SetKeyName(4, "format_painter._next_48.png")
        Me.images48x48.Images.SetKeyName(5, "format_painter._back_48.png")
        Me.images48x48.Images.SetKeyName(6, "format_painter_48.png")
        Me.images48x48.Images.SetKeyName(7, "font_colour_48.png")
        Me.images48x48.Images.SetKeyName(8, "bold_a_48.png")
        Me.images48x48.Images.SetKeyName(9, "align_right_48.png")
        Me.images48x48.Images.SetKeyName(10, "align_left_48.png")
        Me.images48x48.Images.SetKeyName(11, "align_justify_48.png")
        Me.images48x48.Images.SetKeyName(12, "align_centre_48.png")
        Me.images48x48.Images.SetKeyName(13, "Style_formatting_a_48.png")
        Me.images48x48.Images.SetKeyName(14, "erase_registry_48.png")
        '
        'MainBarManager
        '
        Me.MainBarManager.AllowCustomization = False
        Me.MainBarManager.AllowMoveBarOnToolbar = False
        Me.MainBarManager.AllowQuickCustomization = False
        Me.MainBarManager.AllowShowToolbarsPopup = False
        Me.MainBarManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barStatus, Me.barColumnFormatToolbar})
        Me.MainBarManager.DockControls.Add(Me.barDockControlTop)
        Me.MainBarManager.DockControls.Add(Me.barDockControlBottom)
        Me.MainBarManager.DockControls.Add(Me.barDockControlLeft)
        Me.MainBarManager.DockControls.Add(Me.barDockControlRight)
        Me.MainBarManager.Form = Me.SplitContainerControl1.Panel1
        Me.MainBarManager.Images = Me.images16x16
        Me.MainBarManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bciLeftJustified, Me.bciCentered, Me.bciRightJustified, Me.beiFontForeColour, Me.bbiFont, Me.beiBackColour1, Me.beiBackColour2, Me.bsiCurrentColumn, Me.bliGradientType, Me.bbiRestoreDefaults, Me.beiDecimals})
        Me.MainBarManager.LargeImages = Me.images24x24
        Me.MainBarManager.MaxItemId = 82
        Me.MainBarManager.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemFontEdit1, Me.RepositoryItemColorEdit1, Me.RepositoryItemFontEdit2, Me.RepositoryItemTextEdit1, Me.RepositoryItemColorEdit2, Me.RepositoryItemTextEdit2, Me.RepositoryItemTextEdit3, Me.RepositoryItemColorEdit3, Me.RepositoryItemTextEdit4, Me.RepositoryItemTextEdit5, Me.RepositoryItemFontEdit3, Me.RepositoryItemColorEdit4, Me.RepositoryItemColorEdit5, Me.RepositoryItemColorEdit6, Me.RepositoryItemFontEdit4, Me.RepositoryItemSpinEdit1})
        Me.MainBarManager.StatusBar = Me.barStatus
        '
        'barStatus
        '
        Me.barStatus.BarName = "Status bar"
        Me.barStatus.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.barStatus.DockCol = 0
        Me.barStatus.DockRow = 0
        Me.barStatus.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.barStatus.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bsiCurrentColumn)})
        Me.barStatus.OptionsBar.AllowQuickCustomization = False
        Me.barStatus.OptionsBar.DrawDragBorder = False
        Me.barStatus.OptionsBar.UseWholeRow = True
        Me.barStatus.Text = "Status bar"
        '
        'bsiCurrentColumn
        '
        Me.bsiCurrentColumn.Border = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.bsiCurrentColumn.Caption = "Current Column"
        Me.bsiCurrentColumn.Id = 77
        Me.bsiCurrentColumn.Name = "bsiCurrentColumn"
        Me.bsiCurrentColumn.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'barColumnFormatToolbar
        '
        Me.barColumnFormatToolbar.BarName = "Column Formatting Toolbar"
        Me.barColumnFormatToolbar.DockCol = 0
        Me.barColumnFormatToolbar.DockRow = 0
        Me.barColumnFormatToolbar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barColumnFormatToolbar.FloatSize = New System.Drawing.Size(777, 26)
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
        Me.bciLeftJustified.ImageIndex = 10
        Me.bciLeftJustified.LargeImageIndex = 10
        Me.bciLeftJustified.Name = "bciLeftJustified"
        ToolTipTitleItem37.Text = "Left Justify"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Left-justify the contents of the Current Column."
        SuperToolTip14.Items.Add(ToolTipTitleItem37)
        SuperToolTip14.Items.Add(ToolTipItem9)
        Me.bciLeftJustified.SuperTip = SuperToolTip14
        '
        'bciCentered
        '
        Me.bciCentered.Caption = "Center"
        Me.bciCentered.Id = 59
        Me.bciCentered.ImageIndex = 12
        Me.bciCentered.LargeImageIndex = 12
        Me.bciCentered.Name = "bciCentered"
        ToolTipTitleItem38.Text = "Center"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Center the contents of the Current Column."
        SuperToolTip15.Items.Add(ToolTipTitleItem38)
        SuperToolTip15.Items.Add(ToolTipItem11)
        Me.bciCentered.SuperTip = SuperToolTip15
        '
        'bciRightJustified
        '
        Me.bciRightJustified.Caption = "Right Justify"
        Me.bciRightJustified.Id = 61
        Me.bciRightJustified.ImageIndex = 9
        Me.bciRightJustified.LargeImageIndex = 9
        Me.bciRightJustified.Name = "bciRightJustified"
        ToolTipTitleItem39.Text = "Right Justify"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "Right-justify the contents of the Current Column."
        SuperToolTip16.Items.Add(ToolTipTitleItem39)
        SuperToolTip16.Items.Add(ToolTipItem13)
        Me.bciRightJustified.SuperTip = SuperToolTip16
        '
        'bbiFont
        '
        Me.bbiFont.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.bbiFont.Caption = "Font..."
        Me.bbiFont.Id = 72
        Me.bbiFont.ImageIndex = 13
        Me.bbiFont.LargeImageIndex = 13
        Me.bbiFont.Name = "bbiFont"
        Me.bbiFont.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ToolTipTitleItem40.Text = "Font..."
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "View/change the font used to display the contents of the Current Column, includin" & _
            "g the size and the style." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip22.Items.Add(ToolTipTitleItem40)
        SuperToolTip22.Items.Add(ToolTipItem15)
        Me.bbiFont.SuperTip = SuperToolTip22
        '
        'beiFontForeColour
        '
        Me.beiFontForeColour.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.beiFontForeColour.Caption = "Colour"
        Me.beiFontForeColour.Edit = Me.RepositoryItemColorEdit2
        Me.beiFontForeColour.Id = 64
        Me.beiFontForeColour.ImageIndex = 7
        Me.beiFontForeColour.LargeImageIndex = 7
        Me.beiFontForeColour.Name = "beiFontForeColour"
        Me.beiFontForeColour.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ToolTipTitleItem41.Text = "Colour"
        ToolTipItem17.LeftIndent = 6
        ToolTipItem17.Text = "Colour used to display the text in the Current Column."
        SuperToolTip23.Items.Add(ToolTipTitleItem41)
        SuperToolTip23.Items.Add(ToolTipItem17)
        Me.beiFontForeColour.SuperTip = SuperToolTip23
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
        Me.beiBackColour1.ImageIndex = 4
        Me.beiBackColour1.LargeImageIndex = 4
        Me.beiBackColour1.Name = "beiBackColour1"
        Me.beiBackColour1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        ToolTipTitleItem42.Text = "Highlight Colour (Start)"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "Highlight colour used to display the contents of the Current Column."
        SuperToolTip19.Items.Add(ToolTipTitleItem42)
        SuperToolTip19.Items.Add(ToolTipItem14)
        Me.beiBackColour1.SuperTip = SuperToolTip19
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
        ToolTipTitleItem43.Text = "Gradient Type"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "The type of gradient fill, used to highlight the contents of the Current Column."
        ToolTipTitleItem5.LeftIndent = 6
        ToolTipTitleItem5.Text = "If you wish to use a gradient fill then remember to specify an End colour for the" & _
            " Highlight."
        SuperToolTip17.Items.Add(ToolTipTitleItem43)
        SuperToolTip17.Items.Add(ToolTipItem16)
        SuperToolTip17.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip17.Items.Add(ToolTipTitleItem5)
        Me.bliGradientType.SuperTip = SuperToolTip17
        '
        'beiBackColour2
        '
        Me.beiBackColour2.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.beiBackColour2.Caption = "Background Colour (End)"
        Me.beiBackColour2.Edit = Me.RepositoryItemColorEdit6
        Me.beiBackColour2.Id = 74
        Me.beiBackColour2.ImageIndex = 5
        Me.beiBackColour2.LargeImageIndex = 5
        Me.beiBackColour2.Name = "beiBackColour2"
        Me.beiBackColour2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        ToolTipTitleItem20.Text = "Highlight Colour (End)"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "The end colour value for a gradient fill, used to highlight the contents of the C" & _
            "urrent Column."
        ToolTipTitleItem3.LeftIndent = 6
        ToolTipTitleItem3.Text = "Select this colour only when you wish to use a gradient fill for the highlight."
        SuperToolTip18.Items.Add(ToolTipTitleItem20)
        SuperToolTip18.Items.Add(ToolTipItem12)
        SuperToolTip18.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip18.Items.Add(ToolTipTitleItem3)
        Me.beiBackColour2.SuperTip = SuperToolTip18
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
        ToolTipTitleItem6.Text = "Decimals"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "The number of decimal places used to display the (numeric) contents of the Curren" & _
            "t Column."
        SuperToolTip1.Items.Add(ToolTipTitleItem6)
        SuperToolTip1.Items.Add(ToolTipItem2)
        Me.beiDecimals.SuperTip = SuperToolTip1
        Me.beiDecimals.Tag = My.Resources.Resources.CollarFilterMethod_Original_Method
        '
        'RepositoryItemSpinEdit1
        '
        Me.RepositoryItemSpinEdit1.AutoHeight = False
        Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.RepositoryItemSpinEdit1.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        '
        'bbiRestoreDefaults
        '
        Me.bbiRestoreDefaults.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.bbiRestoreDefaults.Caption = "Restore Defaults"
        Me.bbiRestoreDefaults.Id = 79
        Me.bbiRestoreDefaults.ImageIndex = 0
        Me.bbiRestoreDefaults.LargeImageIndex = 0
        Me.bbiRestoreDefaults.Name = "bbiRestoreDefaults"
        Me.bbiRestoreDefaults.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ToolTipTitleItem21.Text = "Restore Defaults"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Restore grid formatting and layout to original default state."
        ToolTipTitleItem22.LeftIndent = 6
        ToolTipTitleItem22.Text = "There is no UNDO for this operation.  You will lose any customization that you ma" & _
            "y have performed."
        SuperToolTip20.Items.Add(ToolTipTitleItem21)
        SuperToolTip20.Items.Add(ToolTipItem6)
        SuperToolTip20.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip20.Items.Add(ToolTipTitleItem22)
        Me.bbiRestoreDefaults.SuperTip = SuperToolTip20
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
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl1.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(552, 108)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = resources.GetString("LabelControl1.Text")
        '
        'dxucUndeleteShots
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.xscRightPanel)
        Me.Name = "dxucUndeleteShots"
        Me.Size = New System.Drawing.Size(709, 478)
        Me.xscRightPanel.ResumeLayout(False)
        CType(Me.pcMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcMap.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcControls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcControls.ResumeLayout(False)
        Me.pcControls.PerformLayout()
        CType(Me.cbEditSelectShots.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcLeft.ResumeLayout(False)
        CType(Me.progressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images16x16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images24x24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images32x32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images48x48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainBarManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents xscRightPanel As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents picPanel As System.Windows.Forms.PictureBox
    Friend WithEvents lcFunction As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnGo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pcLeft As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pcMap As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pcControls As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents sbtExportToXLS As DevExpress.XtraEditors.SimpleButton
    Private WithEvents progressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents cbEditSelectShots As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lcSelectShots As DevExpress.XtraEditors.LabelControl
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents sbtnSaveAsNRT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents images16x16 As DevExpress.Utils.ImageCollection
    Friend WithEvents images24x24 As DevExpress.Utils.ImageCollection
    Friend WithEvents images32x32 As DevExpress.Utils.ImageCollection
    Friend WithEvents images48x48 As DevExpress.Utils.ImageCollection
    Friend WithEvents MainBarManager As DevExpress.XtraBars.BarManager
    Friend WithEvents barStatus As DevExpress.XtraBars.Bar
    Friend WithEvents bsiCurrentColumn As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents barColumnFormatToolbar As DevExpress.XtraBars.Bar
    Friend WithEvents bciLeftJustified As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents bciCentered As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents bciRightJustified As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents bbiFont As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents beiFontForeColour As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemColorEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
    Friend WithEvents beiBackColour1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemColorEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
    Friend WithEvents bliGradientType As DevExpress.XtraBars.BarListItem
    Friend WithEvents beiBackColour2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemColorEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
    Friend WithEvents beiDecimals As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents bbiRestoreDefaults As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemFontEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
    Friend WithEvents RepositoryItemColorEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
    Friend WithEvents RepositoryItemFontEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemColorEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
    Friend WithEvents RepositoryItemTextEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemFontEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
    Friend WithEvents RepositoryItemColorEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
    Friend WithEvents RepositoryItemFontEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
End Class
