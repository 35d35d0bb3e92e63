<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxucViewLastShot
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
    Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
    Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
    Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
    Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
    Dim SeriesAttributes9 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
    Dim SeriesAttributes6 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
    Dim SeriesAttributes7 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
    Dim SeriesAttributes8 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
    Dim SeriesAttributes1 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
    Dim SeriesAttributes2 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
    Dim SeriesAttributes3 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
    Dim SeriesAttributes4 As ChartFX.WinForms.SeriesAttributes = New ChartFX.WinForms.SeriesAttributes
    Me.pcLeft = New DevExpress.XtraEditors.PanelControl
    Me.gcViews = New DevExpress.XtraEditors.GroupControl
    Me.ceditViewAveragedData = New DevExpress.XtraEditors.CheckEdit
    Me.ceditViewStartKickFilter = New DevExpress.XtraEditors.CheckEdit
    Me.ceditViewRawSignal = New DevExpress.XtraEditors.CheckEdit
    Me.picPanel = New System.Windows.Forms.PictureBox
    Me.sbtnGo = New DevExpress.XtraEditors.SimpleButton
    Me.lcFunction = New DevExpress.XtraEditors.LabelControl
    Me.xscRightPanel = New DevExpress.XtraEditors.XtraScrollableControl
    Me.xtcMostRecentShot = New DevExpress.XtraTab.XtraTabControl
    Me.xtpChart = New DevExpress.XtraTab.XtraTabPage
    Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
    Me.cfxFull = New ChartFX.WinForms.Chart
    Me.cfxStripChart = New ChartFX.WinForms.Chart
    Me.ceditStartDataTrace = New DevExpress.XtraEditors.CheckEdit
    CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pcLeft.SuspendLayout()
    CType(Me.gcViews, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.gcViews.SuspendLayout()
    CType(Me.ceditViewAveragedData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ceditViewStartKickFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ceditViewRawSignal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.xscRightPanel.SuspendLayout()
    CType(Me.xtcMostRecentShot, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.xtcMostRecentShot.SuspendLayout()
    Me.xtpChart.SuspendLayout()
    CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainerControl1.SuspendLayout()
    CType(Me.cfxFull, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cfxStripChart, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ceditStartDataTrace.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'pcLeft
    '
    Me.pcLeft.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.pcLeft.Appearance.Options.UseBackColor = True
    Me.pcLeft.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.pcLeft.Controls.Add(Me.gcViews)
    Me.pcLeft.Controls.Add(Me.picPanel)
    Me.pcLeft.Controls.Add(Me.sbtnGo)
    Me.pcLeft.Controls.Add(Me.lcFunction)
    Me.pcLeft.Dock = System.Windows.Forms.DockStyle.Left
    Me.pcLeft.Location = New System.Drawing.Point(0, 0)
    Me.pcLeft.Name = "pcLeft"
    Me.pcLeft.Size = New System.Drawing.Size(153, 478)
    Me.pcLeft.TabIndex = 0
    '
    'gcViews
    '
    Me.gcViews.Controls.Add(Me.ceditStartDataTrace)
    Me.gcViews.Controls.Add(Me.ceditViewAveragedData)
    Me.gcViews.Controls.Add(Me.ceditViewStartKickFilter)
    Me.gcViews.Controls.Add(Me.ceditViewRawSignal)
    Me.gcViews.Location = New System.Drawing.Point(12, 349)
    Me.gcViews.Name = "gcViews"
    Me.gcViews.Size = New System.Drawing.Size(128, 113)
    Me.gcViews.TabIndex = 2
    Me.gcViews.Text = "Chart Views"
    Me.gcViews.Visible = False
    '
    'ceditViewAveragedData
    '
    Me.ceditViewAveragedData.EditValue = True
    Me.ceditViewAveragedData.Location = New System.Drawing.Point(5, 65)
    Me.ceditViewAveragedData.Name = "ceditViewAveragedData"
    Me.ceditViewAveragedData.Properties.Caption = "Auto-Gained Data"
    Me.ceditViewAveragedData.Size = New System.Drawing.Size(118, 19)
    Me.ceditViewAveragedData.TabIndex = 2
    '
    'ceditViewStartKickFilter
    '
    Me.ceditViewStartKickFilter.EditValue = True
    Me.ceditViewStartKickFilter.Location = New System.Drawing.Point(5, 46)
    Me.ceditViewStartKickFilter.Name = "ceditViewStartKickFilter"
    Me.ceditViewStartKickFilter.Properties.Caption = "Fluid-Kick Trace"
    Me.ceditViewStartKickFilter.Size = New System.Drawing.Size(118, 19)
    Me.ceditViewStartKickFilter.TabIndex = 1
    '
    'ceditViewRawSignal
    '
    Me.ceditViewRawSignal.EditValue = True
    Me.ceditViewRawSignal.Location = New System.Drawing.Point(5, 27)
    Me.ceditViewRawSignal.Name = "ceditViewRawSignal"
    Me.ceditViewRawSignal.Properties.Caption = "Raw Signal"
    Me.ceditViewRawSignal.Size = New System.Drawing.Size(118, 19)
    Me.ceditViewRawSignal.TabIndex = 0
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
    Me.sbtnGo.Location = New System.Drawing.Point(12, 320)
    Me.sbtnGo.Name = "sbtnGo"
    Me.sbtnGo.Size = New System.Drawing.Size(128, 23)
    ToolTipTitleItem1.Text = "View Most Recent Shot"
    ToolTipItem1.LeftIndent = 6
    ToolTipItem1.Text = "Retrieves the most recent Acoustic Shot from the S2S device and displays the cont" & _
        "ents."
    ToolTipTitleItem2.LeftIndent = 6
    ToolTipTitleItem2.Text = "This operation may take several seconds to complete."
    SuperToolTip1.Items.Add(ToolTipTitleItem1)
    SuperToolTip1.Items.Add(ToolTipItem1)
    SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
    SuperToolTip1.Items.Add(ToolTipTitleItem2)
    Me.sbtnGo.SuperTip = SuperToolTip1
    Me.sbtnGo.TabIndex = 1
    Me.sbtnGo.Text = "Go!"
    '
    'lcFunction
    '
    Me.lcFunction.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.lcFunction.Appearance.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lcFunction.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
    Me.lcFunction.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
    Me.lcFunction.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.lcFunction.Location = New System.Drawing.Point(12, 152)
    Me.lcFunction.Name = "lcFunction"
    Me.lcFunction.Size = New System.Drawing.Size(128, 156)
    Me.lcFunction.TabIndex = 0
    Me.lcFunction.Text = "View Most Recent Shot"
    '
    'xscRightPanel
    '
    Me.xscRightPanel.Controls.Add(Me.xtcMostRecentShot)
    Me.xscRightPanel.Controls.Add(Me.pcLeft)
    Me.xscRightPanel.Dock = System.Windows.Forms.DockStyle.Fill
    Me.xscRightPanel.Location = New System.Drawing.Point(0, 0)
    Me.xscRightPanel.Name = "xscRightPanel"
    Me.xscRightPanel.Size = New System.Drawing.Size(709, 478)
    Me.xscRightPanel.TabIndex = 4
    '
    'xtcMostRecentShot
    '
    Me.xtcMostRecentShot.Dock = System.Windows.Forms.DockStyle.Fill
    Me.xtcMostRecentShot.Location = New System.Drawing.Point(153, 0)
    Me.xtcMostRecentShot.Name = "xtcMostRecentShot"
    Me.xtcMostRecentShot.SelectedTabPage = Me.xtpChart
    Me.xtcMostRecentShot.Size = New System.Drawing.Size(556, 478)
    Me.xtcMostRecentShot.TabIndex = 1
    Me.xtcMostRecentShot.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpChart})
    Me.xtcMostRecentShot.Visible = False
    '
    'xtpChart
    '
    Me.xtpChart.Controls.Add(Me.SplitContainerControl1)
    Me.xtpChart.Name = "xtpChart"
    Me.xtpChart.Size = New System.Drawing.Size(550, 450)
    Me.xtpChart.Text = "Chart"
    '
    'SplitContainerControl1
    '
    Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SplitContainerControl1.Horizontal = False
    Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
    Me.SplitContainerControl1.Name = "SplitContainerControl1"
    '
    'SplitContainerControl1.Panel1
    '
    Me.SplitContainerControl1.Panel1.Controls.Add(Me.cfxFull)
    Me.SplitContainerControl1.Panel1.Text = "Panel1"
    '
    'SplitContainerControl1.Panel2
    '
    Me.SplitContainerControl1.Panel2.Controls.Add(Me.cfxStripChart)
    Me.SplitContainerControl1.Panel2.Text = "Panel2"
    Me.SplitContainerControl1.Size = New System.Drawing.Size(550, 450)
    Me.SplitContainerControl1.SplitterPosition = 226
    Me.SplitContainerControl1.TabIndex = 1
    Me.SplitContainerControl1.Text = "SplitContainerControl1"
    '
    'cfxFull
    '
    Me.cfxFull.AllSeries.MarkerShape = ChartFX.WinForms.MarkerShape.Auto
    Me.cfxFull.AxisX.LabelAngle = CType(45, Short)
    Me.cfxFull.AxisX.LabelsFormat.Format = ChartFX.WinForms.AxisFormat.Decimal
    Me.cfxFull.AxisX.Max = 30
    Me.cfxFull.AxisX.Min = 0
    Me.cfxFull.AxisX.Title.Text = "SECONDS"
    Me.cfxFull.AxisY.Max = 32767
    Me.cfxFull.AxisY.Min = -32767
    Me.cfxFull.AxisY.Title.Text = "Y Axis"
    Me.cfxFull.AxisY.Visible = False
    Me.cfxFull.AxisY2.Visible = False
    Me.cfxFull.ContextMenus = False
    Me.cfxFull.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cfxFull.Highlight.Dimmed = False
    Me.cfxFull.Highlight.Enabled = False
    Me.cfxFull.Highlight.IgnorePointAttributes = True
    Me.cfxFull.Highlight.Speed = ChartFX.WinForms.HighlightSpeed.Slow
    Me.cfxFull.LegendBox.Visible = False
    Me.cfxFull.Location = New System.Drawing.Point(0, 0)
    Me.cfxFull.Name = "cfxFull"
    Me.cfxFull.RandomData.Series = 4
    Me.cfxFull.RandomData.Style = ChartFX.WinForms.RandomDataStyles.Sinusoidal
    SeriesAttributes9.Line.Width = CType(0, Short)
    SeriesAttributes9.MarkerSize = CType(3, Short)
    SeriesAttributes6.Line.Width = CType(0, Short)
    SeriesAttributes6.MarkerSize = CType(3, Short)
    SeriesAttributes7.Line.Width = CType(0, Short)
    SeriesAttributes8.Line.Width = CType(0, Short)
    Me.cfxFull.Series.AddRange(New ChartFX.WinForms.SeriesAttributes() {SeriesAttributes9, SeriesAttributes6, SeriesAttributes7, SeriesAttributes8})
    Me.cfxFull.Size = New System.Drawing.Size(550, 226)
    Me.cfxFull.TabIndex = 6
    '
    'cfxStripChart
    '
    Me.cfxStripChart.AllSeries.MarkerShape = ChartFX.WinForms.MarkerShape.Auto
    Me.cfxStripChart.AxisX.AutoScroll = True
    Me.cfxStripChart.AxisX.LabelAngle = CType(45, Short)
    Me.cfxStripChart.AxisX.LabelsFormat.Decimals = 1
    Me.cfxStripChart.AxisX.LabelsFormat.Format = ChartFX.WinForms.AxisFormat.Decimal
    Me.cfxStripChart.AxisX.Max = 30
    Me.cfxStripChart.AxisX.Min = 0
    Me.cfxStripChart.AxisX.MinorStep = 0.5
    Me.cfxStripChart.AxisX.Title.Text = "SECONDS"
    Me.cfxStripChart.AxisY.Title.Text = My.Resources.Resources.CollarFilterMethod_Original_Method
    Me.cfxStripChart.AxisY2.Visible = False
    Me.cfxStripChart.ContextMenus = False
    Me.cfxStripChart.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cfxStripChart.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cfxStripChart.Highlight.Dimmed = False
    Me.cfxStripChart.Highlight.Enabled = False
    Me.cfxStripChart.Highlight.IgnorePointAttributes = True
    Me.cfxStripChart.Highlight.Speed = ChartFX.WinForms.HighlightSpeed.Slow
    Me.cfxStripChart.LegendBox.Dock = ChartFX.WinForms.DockArea.Right
    Me.cfxStripChart.LegendBox.Visible = False
    Me.cfxStripChart.Location = New System.Drawing.Point(0, 0)
    Me.cfxStripChart.MainPane.Title.Text = My.Resources.Resources.CollarFilterMethod_Original_Method
    Me.cfxStripChart.Name = "cfxStripChart"
    Me.cfxStripChart.RandomData.Series = 4
    Me.cfxStripChart.RandomData.Style = ChartFX.WinForms.RandomDataStyles.Sinusoidal
    SeriesAttributes1.Line.Width = CType(0, Short)
    SeriesAttributes2.Line.Width = CType(0, Short)
    SeriesAttributes3.Line.Width = CType(0, Short)
    SeriesAttributes4.Line.Width = CType(0, Short)
    Me.cfxStripChart.Series.AddRange(New ChartFX.WinForms.SeriesAttributes() {SeriesAttributes1, SeriesAttributes2, SeriesAttributes3, SeriesAttributes4})
    Me.cfxStripChart.Size = New System.Drawing.Size(550, 219)
    Me.cfxStripChart.TabIndex = 7
    '
    'ceditStartDataTrace
    '
    Me.ceditStartDataTrace.EditValue = True
    Me.ceditStartDataTrace.Location = New System.Drawing.Point(5, 84)
    Me.ceditStartDataTrace.Name = "ceditStartDataTrace"
    Me.ceditStartDataTrace.Properties.Caption = "Start-of-Data Trace"
    Me.ceditStartDataTrace.Size = New System.Drawing.Size(118, 19)
    Me.ceditStartDataTrace.TabIndex = 3
    '
    'dxucViewLastShot
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.xscRightPanel)
    Me.Name = "dxucViewLastShot"
    Me.Size = New System.Drawing.Size(709, 478)
    CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pcLeft.ResumeLayout(False)
    CType(Me.gcViews, System.ComponentModel.ISupportInitialize).EndInit()
    Me.gcViews.ResumeLayout(False)
    CType(Me.ceditViewAveragedData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ceditViewStartKickFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ceditViewRawSignal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
    Me.xscRightPanel.ResumeLayout(False)
    CType(Me.xtcMostRecentShot, System.ComponentModel.ISupportInitialize).EndInit()
    Me.xtcMostRecentShot.ResumeLayout(False)
    Me.xtpChart.ResumeLayout(False)
    CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainerControl1.ResumeLayout(False)
    CType(Me.cfxFull, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cfxStripChart, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ceditStartDataTrace.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents pcLeft As DevExpress.XtraEditors.PanelControl
  Friend WithEvents picPanel As System.Windows.Forms.PictureBox
  Friend WithEvents sbtnGo As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents lcFunction As DevExpress.XtraEditors.LabelControl
  Friend WithEvents xscRightPanel As DevExpress.XtraEditors.XtraScrollableControl
  Friend WithEvents xtcMostRecentShot As DevExpress.XtraTab.XtraTabControl
  Friend WithEvents xtpChart As DevExpress.XtraTab.XtraTabPage
  Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
  Friend WithEvents cfxStripChart As ChartFX.WinForms.Chart
  Friend WithEvents cfxFull As ChartFX.WinForms.Chart
  Friend WithEvents gcViews As DevExpress.XtraEditors.GroupControl
  Friend WithEvents ceditViewAveragedData As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents ceditViewStartKickFilter As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents ceditViewRawSignal As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents ceditStartDataTrace As DevExpress.XtraEditors.CheckEdit

End Class
