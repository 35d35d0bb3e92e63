<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxucMapEntireMemory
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
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ImageBorder1 As ChartFX.WinForms.Adornments.ImageBorder = New ChartFX.WinForms.Adornments.ImageBorder(ChartFX.WinForms.Adornments.ImageBorderType.Color)
        Dim SeriesAttributes1 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem16 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Me.xscRightPanel = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pcMap = New DevExpress.XtraEditors.PanelControl
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.pcControls = New DevExpress.XtraEditors.PanelControl
        Me.sbtExportToXLS = New DevExpress.XtraEditors.SimpleButton
        Me.pcPieChart = New DevExpress.XtraEditors.PanelControl
        Me.cfxBlocks = New ChartFX.WinForms.Chart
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
        CType(Me.pcPieChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcPieChart.SuspendLayout()
        CType(Me.cfxBlocks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcLeft.SuspendLayout()
        CType(Me.progressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'xscRightPanel
        '
        Me.xscRightPanel.Controls.Add(Me.pcMap)
        Me.xscRightPanel.Controls.Add(Me.pcPieChart)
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
        Me.pcMap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pcMap.Location = New System.Drawing.Point(153, 253)
        Me.pcMap.Name = "pcMap"
        Me.pcMap.Size = New System.Drawing.Size(556, 225)
        Me.pcMap.TabIndex = 15
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(2, 2)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(552, 184)
        Me.GridControl1.TabIndex = 20
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.MultiSelect = True
        '
        'pcControls
        '
        Me.pcControls.Controls.Add(Me.sbtExportToXLS)
        Me.pcControls.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pcControls.Location = New System.Drawing.Point(2, 186)
        Me.pcControls.Name = "pcControls"
        Me.pcControls.Size = New System.Drawing.Size(552, 37)
        Me.pcControls.TabIndex = 4
        '
        'sbtExportToXLS
        '
        Me.sbtExportToXLS.Location = New System.Drawing.Point(4, 6)
        Me.sbtExportToXLS.Name = "sbtExportToXLS"
        Me.sbtExportToXLS.Size = New System.Drawing.Size(121, 23)
        ToolTipTitleItem13.Text = "Export table to xL..."
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "Export the contents of the shown table, in its current format and layout, to a Mi" & _
            "crosoft Excel spreadsheet file."
        SuperToolTip1.Items.Add(ToolTipTitleItem13)
        SuperToolTip1.Items.Add(ToolTipItem13)
        Me.sbtExportToXLS.SuperTip = SuperToolTip1
        Me.sbtExportToXLS.TabIndex = 2
        Me.sbtExportToXLS.Tag = "0"
        Me.sbtExportToXLS.Text = "Export table to xL..."
        '
        'pcPieChart
        '
        Me.pcPieChart.Controls.Add(Me.cfxBlocks)
        Me.pcPieChart.Dock = System.Windows.Forms.DockStyle.Top
        Me.pcPieChart.Location = New System.Drawing.Point(153, 0)
        Me.pcPieChart.Name = "pcPieChart"
        Me.pcPieChart.Size = New System.Drawing.Size(556, 253)
        Me.pcPieChart.TabIndex = 16
        Me.pcPieChart.Visible = False
        '
        'cfxBlocks
        '
        Me.cfxBlocks.AllSeries.Gallery = ChartFX.WinForms.Gallery.Doughnut
        Me.cfxBlocks.AllSeries.PointLabels.Visible = True
        ImageBorder1.Color = System.Drawing.Color.Transparent
        Me.cfxBlocks.Border = ImageBorder1
        Me.cfxBlocks.CausesValidation = False
        Me.cfxBlocks.ContextMenus = False
        Me.cfxBlocks.Dock = System.Windows.Forms.DockStyle.Fill
        CType(Me.cfxBlocks.GalleryAttributes, ChartFX.WinForms.Galleries.Pie).ExplodingMode = ChartFX.WinForms.Galleries.ExplodingMode.All
        CType(Me.cfxBlocks.GalleryAttributes, ChartFX.WinForms.Galleries.Pie).SliceSeparation = 10
        Me.cfxBlocks.Highlight.Speed = ChartFX.WinForms.HighlightSpeed.UltraFast
        Me.cfxBlocks.LegendBox.Border = ChartFX.WinForms.DockBorder.None
        Me.cfxBlocks.LegendBox.Dock = ChartFX.WinForms.DockArea.Right
        Me.cfxBlocks.Location = New System.Drawing.Point(2, 2)
        Me.cfxBlocks.Name = "cfxBlocks"
        Me.cfxBlocks.RandomData.Series = 1
        SeriesAttributes1.FillMode = ChartFX.WinForms.FillMode.SolidColor
        Me.cfxBlocks.Series.AddRange(New ChartFX.WinForms.SeriesAttributes() {SeriesAttributes1})
        Me.cfxBlocks.Size = New System.Drawing.Size(552, 249)
        Me.cfxBlocks.TabIndex = 9
        Me.cfxBlocks.View3D.AngleX = 15
        Me.cfxBlocks.View3D.AngleY = 45
        Me.cfxBlocks.View3D.Enabled = True
        Me.cfxBlocks.View3D.Rotated = True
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
        Me.progressBarControl1.TabIndex = 14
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
        ToolTipTitleItem16.Text = "Map Entire Memory"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "This will read the headers from every block of flash storage within the S2S devi" & _
            "ce and display the results."
        ToolTipTitleItem17.LeftIndent = 6
        ToolTipTitleItem17.Text = "Warning:  The entire process could take a minute, or longer, to execute."
        SuperToolTip2.Items.Add(ToolTipTitleItem16)
        SuperToolTip2.Items.Add(ToolTipItem16)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem16)
        SuperToolTip2.Items.Add(ToolTipTitleItem17)
        Me.sbtnGo.SuperTip = SuperToolTip2
        Me.sbtnGo.TabIndex = 13
        Me.sbtnGo.Text = "Go!"
        '
        'lcFunction
        '
        Me.lcFunction.Appearance.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcFunction.Appearance.Options.UseFont = True
        Me.lcFunction.Appearance.Options.UseTextOptions = True
        Me.lcFunction.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcFunction.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lcFunction.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcFunction.Location = New System.Drawing.Point(12, 172)
        Me.lcFunction.Name = "lcFunction"
        Me.lcFunction.Size = New System.Drawing.Size(128, 117)
        Me.lcFunction.TabIndex = 12
        Me.lcFunction.Text = "Map Entire Memory"
        '
        'dxucMapEntireMemory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.xscRightPanel)
        Me.Name = "dxucMapEntireMemory"
        Me.Size = New System.Drawing.Size(709, 478)
        Me.xscRightPanel.ResumeLayout(False)
        CType(Me.pcMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcMap.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcControls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcControls.ResumeLayout(False)
        CType(Me.pcPieChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcPieChart.ResumeLayout(False)
        Me.pcPieChart.PerformLayout()
        CType(Me.cfxBlocks, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents pcPieChart As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cfxBlocks As ChartFX.WinForms.Chart
    Private WithEvents progressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents sbtExportToXLS As DevExpress.XtraEditors.SimpleButton
End Class
