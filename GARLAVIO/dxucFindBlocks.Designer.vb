<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxucFindBlocks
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
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxucFindBlocks))
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Me.xscRightPanel = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pcMap = New DevExpress.XtraEditors.PanelControl
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.pcControls = New DevExpress.XtraEditors.PanelControl
        Me.sbtExportToXLS = New DevExpress.XtraEditors.SimpleButton
        Me.pcRightTop = New DevExpress.XtraEditors.PanelControl
        Me.rgBlockType = New DevExpress.XtraEditors.RadioGroup
        Me.pcLeft = New DevExpress.XtraEditors.PanelControl
        Me.progressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl
        Me.picPanel = New System.Windows.Forms.PictureBox
        Me.sbtnGo = New DevExpress.XtraEditors.SimpleButton
        Me.lcFunction = New DevExpress.XtraEditors.LabelControl
        Me.xscRightPanel.SuspendLayout()
        CType(Me.pcMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcMap.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcControls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcControls.SuspendLayout()
        CType(Me.pcRightTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcRightTop.SuspendLayout()
        CType(Me.rgBlockType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcLeft.SuspendLayout()
        CType(Me.progressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pcMap.Controls.Add(Me.GridControl1)
        Me.pcMap.Controls.Add(Me.pcControls)
        Me.pcMap.Controls.Add(Me.pcRightTop)
        Me.pcMap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pcMap.Location = New System.Drawing.Point(153, 0)
        Me.pcMap.Name = "pcMap"
        Me.pcMap.Size = New System.Drawing.Size(556, 478)
        Me.pcMap.TabIndex = 15
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(2, 103)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(552, 336)
        Me.GridControl1.TabIndex = 20
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'pcControls
        '
        Me.pcControls.Controls.Add(Me.sbtExportToXLS)
        Me.pcControls.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pcControls.Location = New System.Drawing.Point(2, 439)
        Me.pcControls.Name = "pcControls"
        Me.pcControls.Size = New System.Drawing.Size(552, 37)
        Me.pcControls.TabIndex = 4
        '
        'sbtExportToXLS
        '
        Me.sbtExportToXLS.Location = New System.Drawing.Point(5, 6)
        Me.sbtExportToXLS.Name = "sbtExportToXLS"
        Me.sbtExportToXLS.Size = New System.Drawing.Size(121, 23)
        ToolTipTitleItem2.Text = "Export table to xL..."
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Export the contents of the shown table, in its current format and layout, to a Mi" & _
            "crosoft Excel spreadsheet file."
        SuperToolTip1.Items.Add(ToolTipTitleItem2)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.sbtExportToXLS.SuperTip = SuperToolTip1
        Me.sbtExportToXLS.TabIndex = 3
        Me.sbtExportToXLS.Tag = "0"
        Me.sbtExportToXLS.Text = "Export table to xL..."
        '
        'pcRightTop
        '
        Me.pcRightTop.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pcRightTop.Controls.Add(Me.rgBlockType)
        Me.pcRightTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pcRightTop.Location = New System.Drawing.Point(2, 2)
        Me.pcRightTop.Name = "pcRightTop"
        Me.pcRightTop.Size = New System.Drawing.Size(552, 101)
        Me.pcRightTop.TabIndex = 221
        '
        'rgBlockType
        '
        Me.rgBlockType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rgBlockType.EditValue = 0
        Me.rgBlockType.Location = New System.Drawing.Point(0, 0)
        Me.rgBlockType.Name = "rgBlockType"
        Me.rgBlockType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rgBlockType.Properties.Appearance.Options.UseBackColor = True
        Me.rgBlockType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "Acoustic Shot"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Pressure Log"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, "Calibration Log"), New DevExpress.XtraEditors.Controls.RadioGroupItem(3, "Schedule"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1001, "Calibration Coefficients"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2001, "Device Personalization"), New DevExpress.XtraEditors.Controls.RadioGroupItem(65535, "Free (Erased)")})
        Me.rgBlockType.Size = New System.Drawing.Size(552, 101)
        Me.rgBlockType.TabIndex = 17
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
        Me.progressBarControl1.TabIndex = 18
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
        Me.sbtnGo.Location = New System.Drawing.Point(12, 321)
        Me.sbtnGo.Name = "sbtnGo"
        Me.sbtnGo.Size = New System.Drawing.Size(128, 23)
        ToolTipTitleItem1.Text = "Find Blocks by Type"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = resources.GetString("ToolTipItem2.Text")
        ToolTipTitleItem3.LeftIndent = 6
        ToolTipTitleItem3.Text = "Warning:  Depending upon the Data Type chosen, the entire process could take a mi" & _
            "nute, or longer, to execute."
        SuperToolTip2.Items.Add(ToolTipTitleItem1)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip2.Items.Add(ToolTipTitleItem3)
        Me.sbtnGo.SuperTip = SuperToolTip2
        Me.sbtnGo.TabIndex = 13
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
        Me.lcFunction.Text = "Find Blocks by Type"
        '
        'dxucFindBlocks
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.xscRightPanel)
        Me.Name = "dxucFindBlocks"
        Me.Size = New System.Drawing.Size(709, 478)
        Me.xscRightPanel.ResumeLayout(False)
        CType(Me.pcMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcMap.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcControls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcControls.ResumeLayout(False)
        CType(Me.pcRightTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcRightTop.ResumeLayout(False)
        CType(Me.rgBlockType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcLeft.ResumeLayout(False)
        CType(Me.progressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents rgBlockType As DevExpress.XtraEditors.RadioGroup
    Private WithEvents progressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents sbtExportToXLS As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pcRightTop As DevExpress.XtraEditors.PanelControl

End Class
