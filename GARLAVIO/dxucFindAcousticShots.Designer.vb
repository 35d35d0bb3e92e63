<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxucFindAcousticShots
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
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxucFindAcousticShots))
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Me.xscRightPanel = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.pcMap = New DevExpress.XtraEditors.PanelControl()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.pcControls = New DevExpress.XtraEditors.PanelControl()
        Me.sbtExportToXLS = New DevExpress.XtraEditors.SimpleButton()
        Me.pcRightTop = New DevExpress.XtraEditors.PanelControl()
        Me.lcEndTime = New DevExpress.XtraEditors.LabelControl()
        Me.DateEditEndTime = New DevExpress.XtraEditors.DateEdit()
        Me.lcStartTime = New DevExpress.XtraEditors.LabelControl()
        Me.DateEditStartTime = New DevExpress.XtraEditors.DateEdit()
        Me.pcLeft = New DevExpress.XtraEditors.PanelControl()
        Me.progressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.picPanel = New System.Windows.Forms.PictureBox()
        Me.sbtnGo = New DevExpress.XtraEditors.SimpleButton()
        Me.lcFunction = New DevExpress.XtraEditors.LabelControl()
        Me.xscRightPanel.SuspendLayout()
        CType(Me.pcMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcMap.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcControls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcControls.SuspendLayout()
        CType(Me.pcRightTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcRightTop.SuspendLayout()
        CType(Me.DateEditEndTime.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditEndTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditStartTime.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditStartTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        ToolTipTitleItem1.Text = "Export table to xL..."
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Export the contents of the shown table, in its current format and layout, to a Mi" & _
            "crosoft Excel spreadsheet file."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.sbtExportToXLS.SuperTip = SuperToolTip1
        Me.sbtExportToXLS.TabIndex = 3
        Me.sbtExportToXLS.Tag = "0"
        Me.sbtExportToXLS.Text = "Export table to xL..."
        '
        'pcRightTop
        '
        Me.pcRightTop.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pcRightTop.Controls.Add(Me.lcEndTime)
        Me.pcRightTop.Controls.Add(Me.DateEditEndTime)
        Me.pcRightTop.Controls.Add(Me.lcStartTime)
        Me.pcRightTop.Controls.Add(Me.DateEditStartTime)
        Me.pcRightTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pcRightTop.Location = New System.Drawing.Point(2, 2)
        Me.pcRightTop.Name = "pcRightTop"
        Me.pcRightTop.Size = New System.Drawing.Size(552, 101)
        Me.pcRightTop.TabIndex = 221
        '
        'lcEndTime
        '
        Me.lcEndTime.Location = New System.Drawing.Point(54, 57)
        Me.lcEndTime.Name = "lcEndTime"
        Me.lcEndTime.Size = New System.Drawing.Size(74, 13)
        Me.lcEndTime.TabIndex = 27
        Me.lcEndTime.Text = "End Date-Time:"
        '
        'DateEditEndTime
        '
        Me.DateEditEndTime.EditValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditEndTime.Location = New System.Drawing.Point(179, 54)
        Me.DateEditEndTime.Name = "DateEditEndTime"
        Me.DateEditEndTime.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEditEndTime.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateEditEndTime.Properties.Appearance.Options.UseFont = True
        Me.DateEditEndTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEditEndTime.Properties.DisplayFormat.FormatString = "yyyy-MMM-dd    [hh:mm:ss tt]"
        Me.DateEditEndTime.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditEndTime.Properties.EditFormat.FormatString = "yyyy-MMM-dd    [hh:mm:ss tt]"
        Me.DateEditEndTime.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditEndTime.Properties.HideSelection = False
        Me.DateEditEndTime.Properties.Mask.EditMask = "yyyy-MMM-dd    [hh:mm:ss tt]"
        Me.DateEditEndTime.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.DateEditEndTime.Properties.MaxValue = New Date(2099, 12, 31, 23, 59, 59, 0)
        Me.DateEditEndTime.Properties.MinValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditEndTime.Properties.NullDate = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditEndTime.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.DateEditEndTime.Properties.VistaEditTime = DevExpress.Utils.DefaultBoolean.[True]
        Me.DateEditEndTime.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEditEndTime.Properties.VistaTimeProperties.DisplayFormat.FormatString = "hh:mm:ss tt"
        Me.DateEditEndTime.Properties.VistaTimeProperties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditEndTime.Properties.VistaTimeProperties.EditFormat.FormatString = "hh:mm:ss tt"
        Me.DateEditEndTime.Properties.VistaTimeProperties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditEndTime.Size = New System.Drawing.Size(319, 20)
        Me.DateEditEndTime.TabIndex = 25
        '
        'lcStartTime
        '
        Me.lcStartTime.Location = New System.Drawing.Point(54, 29)
        Me.lcStartTime.Name = "lcStartTime"
        Me.lcStartTime.Size = New System.Drawing.Size(80, 13)
        Me.lcStartTime.TabIndex = 26
        Me.lcStartTime.Text = "Start Date-Time:"
        '
        'DateEditStartTime
        '
        Me.DateEditStartTime.EditValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditStartTime.Location = New System.Drawing.Point(179, 26)
        Me.DateEditStartTime.Name = "DateEditStartTime"
        Me.DateEditStartTime.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEditStartTime.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateEditStartTime.Properties.Appearance.Options.UseFont = True
        Me.DateEditStartTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEditStartTime.Properties.DisplayFormat.FormatString = "yyyy-MMM-dd    [hh:mm:ss tt]"
        Me.DateEditStartTime.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditStartTime.Properties.EditFormat.FormatString = "yyyy-MMM-dd    [hh:mm:ss tt]"
        Me.DateEditStartTime.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditStartTime.Properties.HideSelection = False
        Me.DateEditStartTime.Properties.Mask.EditMask = "yyyy-MMM-dd    [hh:mm:ss tt]"
        Me.DateEditStartTime.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.DateEditStartTime.Properties.MaxValue = New Date(2099, 12, 31, 23, 59, 59, 0)
        Me.DateEditStartTime.Properties.MinValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditStartTime.Properties.NullDate = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditStartTime.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.DateEditStartTime.Properties.VistaEditTime = DevExpress.Utils.DefaultBoolean.[True]
        Me.DateEditStartTime.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEditStartTime.Properties.VistaTimeProperties.DisplayFormat.FormatString = "hh:mm:ss tt"
        Me.DateEditStartTime.Properties.VistaTimeProperties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditStartTime.Properties.VistaTimeProperties.EditFormat.FormatString = "hh:mm:ss tt"
        Me.DateEditStartTime.Properties.VistaTimeProperties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditStartTime.Size = New System.Drawing.Size(319, 20)
        Me.DateEditStartTime.TabIndex = 24
        '
        'pcLeft
        '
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
        ToolTipTitleItem2.Text = "Find Acoustic Shots"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = resources.GetString("ToolTipItem2.Text")
        ToolTipTitleItem3.LeftIndent = 6
        ToolTipTitleItem3.Text = "Warning:  The entire process could take a minute, or longer, to execute."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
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
        Me.lcFunction.Text = "Find Acoustic Shots"
        '
        'dxucFindAcousticShots
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.xscRightPanel)
        Me.Name = "dxucFindAcousticShots"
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
        Me.pcRightTop.PerformLayout()
        CType(Me.DateEditEndTime.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditEndTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditStartTime.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditStartTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
    Private WithEvents progressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents sbtExportToXLS As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pcRightTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lcEndTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateEditEndTime As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lcStartTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateEditStartTime As DevExpress.XtraEditors.DateEdit

End Class
