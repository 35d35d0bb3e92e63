<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxucViewExistingSchedule
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        ToolTipItem1 = New DevExpress.Utils.ToolTipItem()
        resources = New System.ComponentModel.ComponentResourceManager(GetType(dxucViewExistingSchedule))
        ToolTipSeparatorItem1 = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Me.pcLeft = New DevExpress.XtraEditors.PanelControl()
        Me.picPanel = New System.Windows.Forms.PictureBox()
        Me.sbtnGo = New DevExpress.XtraEditors.SimpleButton()
        Me.lcFunction = New DevExpress.XtraEditors.LabelControl()
        Me.xscRightPanel = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.pcRight = New DevExpress.XtraEditors.PanelControl()
        Me.xtcExistingSchedule = New DevExpress.XtraTab.XtraTabControl()
        Me.xtpSchedule = New DevExpress.XtraTab.XtraTabPage()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.pcBlockID = New DevExpress.XtraEditors.PanelControl()
        Me.teditShotCount = New DevExpress.XtraEditors.TextEdit()
        Me.lcShotCount = New DevExpress.XtraEditors.LabelControl()
        Me.teditEndTime = New DevExpress.XtraEditors.TextEdit()
        Me.lcEndTime = New DevExpress.XtraEditors.LabelControl()
        Me.teditStartTime = New DevExpress.XtraEditors.TextEdit()
        Me.lcStartTime = New DevExpress.XtraEditors.LabelControl()
        Me.teditUWI = New DevExpress.XtraEditors.TextEdit()
        Me.teditWellName = New DevExpress.XtraEditors.TextEdit()
        Me.lcWellName = New DevExpress.XtraEditors.LabelControl()
        Me.lcUWI = New DevExpress.XtraEditors.LabelControl()
        Me.lcBlockID = New DevExpress.XtraEditors.LabelControl()
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcLeft.SuspendLayout()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xscRightPanel.SuspendLayout()
        CType(Me.pcRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcRight.SuspendLayout()
        CType(Me.xtcExistingSchedule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcExistingSchedule.SuspendLayout()
        Me.xtpSchedule.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcBlockID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcBlockID.SuspendLayout()
        CType(Me.teditShotCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditEndTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditStartTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditUWI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditWellName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pcLeft
        '
        Me.pcLeft.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pcLeft.Appearance.Options.UseBackColor = True
        Me.pcLeft.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pcLeft.Controls.Add(Me.picPanel)
        Me.pcLeft.Controls.Add(Me.sbtnGo)
        Me.pcLeft.Controls.Add(Me.lcFunction)
        Me.pcLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pcLeft.Location = New System.Drawing.Point(0, 0)
        Me.pcLeft.Name = "pcLeft"
        Me.pcLeft.Size = New System.Drawing.Size(153, 478)
        Me.pcLeft.TabIndex = 0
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
        Me.sbtnGo.Location = New System.Drawing.Point(12, 319)
        Me.sbtnGo.Name = "sbtnGo"
        Me.sbtnGo.Size = New System.Drawing.Size(128, 23)
        ToolTipTitleItem1.Text = "View Existing Schedule"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = resources.GetString("ToolTipItem1.Text")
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
        Me.lcFunction.Appearance.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcFunction.Appearance.Options.UseFont = True
        Me.lcFunction.Appearance.Options.UseTextOptions = True
        Me.lcFunction.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcFunction.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lcFunction.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcFunction.Location = New System.Drawing.Point(12, 171)
        Me.lcFunction.Name = "lcFunction"
        Me.lcFunction.Size = New System.Drawing.Size(128, 117)
        Me.lcFunction.TabIndex = 0
        Me.lcFunction.Text = "View Existing Schedule"
        '
        'xscRightPanel
        '
        Me.xscRightPanel.Controls.Add(Me.pcRight)
        Me.xscRightPanel.Controls.Add(Me.pcLeft)
        Me.xscRightPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xscRightPanel.Location = New System.Drawing.Point(0, 0)
        Me.xscRightPanel.Name = "xscRightPanel"
        Me.xscRightPanel.Size = New System.Drawing.Size(709, 478)
        Me.xscRightPanel.TabIndex = 4
        '
        'pcRight
        '
        Me.pcRight.Controls.Add(Me.xtcExistingSchedule)
        Me.pcRight.Controls.Add(Me.pcBlockID)
        Me.pcRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pcRight.Location = New System.Drawing.Point(153, 0)
        Me.pcRight.Name = "pcRight"
        Me.pcRight.Size = New System.Drawing.Size(556, 478)
        Me.pcRight.TabIndex = 16
        Me.pcRight.Visible = False
        '
        'xtcExistingSchedule
        '
        Me.xtcExistingSchedule.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcExistingSchedule.Location = New System.Drawing.Point(2, 176)
        Me.xtcExistingSchedule.Name = "xtcExistingSchedule"
        Me.xtcExistingSchedule.SelectedTabPage = Me.xtpSchedule
        Me.xtcExistingSchedule.Size = New System.Drawing.Size(552, 300)
        Me.xtcExistingSchedule.TabIndex = 21
        Me.xtcExistingSchedule.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpSchedule})
        '
        'xtpSchedule
        '
        Me.xtpSchedule.Controls.Add(Me.GridControl1)
        Me.xtpSchedule.Name = "xtpSchedule"
        Me.xtpSchedule.Size = New System.Drawing.Size(545, 271)
        Me.xtpSchedule.Text = "Schedule"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(545, 271)
        Me.GridControl1.TabIndex = 21
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        '
        'pcBlockID
        '
        Me.pcBlockID.Controls.Add(Me.teditShotCount)
        Me.pcBlockID.Controls.Add(Me.lcShotCount)
        Me.pcBlockID.Controls.Add(Me.teditEndTime)
        Me.pcBlockID.Controls.Add(Me.lcEndTime)
        Me.pcBlockID.Controls.Add(Me.teditStartTime)
        Me.pcBlockID.Controls.Add(Me.lcStartTime)
        Me.pcBlockID.Controls.Add(Me.teditUWI)
        Me.pcBlockID.Controls.Add(Me.teditWellName)
        Me.pcBlockID.Controls.Add(Me.lcWellName)
        Me.pcBlockID.Controls.Add(Me.lcUWI)
        Me.pcBlockID.Controls.Add(Me.lcBlockID)
        Me.pcBlockID.Dock = System.Windows.Forms.DockStyle.Top
        Me.pcBlockID.Location = New System.Drawing.Point(2, 2)
        Me.pcBlockID.Name = "pcBlockID"
        Me.pcBlockID.Size = New System.Drawing.Size(552, 174)
        Me.pcBlockID.TabIndex = 20
        '
        'teditShotCount
        '
        Me.teditShotCount.Location = New System.Drawing.Point(139, 137)
        Me.teditShotCount.Name = "teditShotCount"
        Me.teditShotCount.Properties.MaxLength = 32
        Me.teditShotCount.Properties.ReadOnly = True
        Me.teditShotCount.Size = New System.Drawing.Size(319, 20)
        Me.teditShotCount.TabIndex = 21
        '
        'lcShotCount
        '
        Me.lcShotCount.Location = New System.Drawing.Point(14, 140)
        Me.lcShotCount.Name = "lcShotCount"
        Me.lcShotCount.Size = New System.Drawing.Size(58, 13)
        Me.lcShotCount.TabIndex = 22
        Me.lcShotCount.Text = "Shot Count:"
        '
        'teditEndTime
        '
        Me.teditEndTime.Location = New System.Drawing.Point(139, 111)
        Me.teditEndTime.Name = "teditEndTime"
        Me.teditEndTime.Properties.MaxLength = 32
        Me.teditEndTime.Properties.ReadOnly = True
        Me.teditEndTime.Size = New System.Drawing.Size(319, 20)
        Me.teditEndTime.TabIndex = 19
        '
        'lcEndTime
        '
        Me.lcEndTime.Location = New System.Drawing.Point(14, 114)
        Me.lcEndTime.Name = "lcEndTime"
        Me.lcEndTime.Size = New System.Drawing.Size(47, 13)
        Me.lcEndTime.TabIndex = 20
        Me.lcEndTime.Text = "End Time:"
        '
        'teditStartTime
        '
        Me.teditStartTime.Location = New System.Drawing.Point(139, 85)
        Me.teditStartTime.Name = "teditStartTime"
        Me.teditStartTime.Properties.MaxLength = 32
        Me.teditStartTime.Properties.ReadOnly = True
        Me.teditStartTime.Size = New System.Drawing.Size(319, 20)
        Me.teditStartTime.TabIndex = 17
        '
        'lcStartTime
        '
        Me.lcStartTime.Location = New System.Drawing.Point(14, 88)
        Me.lcStartTime.Name = "lcStartTime"
        Me.lcStartTime.Size = New System.Drawing.Size(53, 13)
        Me.lcStartTime.TabIndex = 18
        Me.lcStartTime.Text = "Start Time:"
        '
        'teditUWI
        '
        Me.teditUWI.Location = New System.Drawing.Point(139, 33)
        Me.teditUWI.Name = "teditUWI"
        Me.teditUWI.Properties.MaxLength = 32
        Me.teditUWI.Properties.ReadOnly = True
        Me.teditUWI.Size = New System.Drawing.Size(319, 20)
        Me.teditUWI.TabIndex = 13
        '
        'teditWellName
        '
        Me.teditWellName.Location = New System.Drawing.Point(139, 59)
        Me.teditWellName.Name = "teditWellName"
        Me.teditWellName.Properties.MaxLength = 32
        Me.teditWellName.Properties.ReadOnly = True
        Me.teditWellName.Size = New System.Drawing.Size(319, 20)
        Me.teditWellName.TabIndex = 14
        '
        'lcWellName
        '
        Me.lcWellName.Location = New System.Drawing.Point(14, 62)
        Me.lcWellName.Name = "lcWellName"
        Me.lcWellName.Size = New System.Drawing.Size(54, 13)
        Me.lcWellName.TabIndex = 16
        Me.lcWellName.Text = "Well Name:"
        '
        'lcUWI
        '
        Me.lcUWI.Location = New System.Drawing.Point(14, 36)
        Me.lcUWI.Name = "lcUWI"
        Me.lcUWI.Size = New System.Drawing.Size(25, 13)
        Me.lcUWI.TabIndex = 15
        Me.lcUWI.Text = "UWI:"
        '
        'lcBlockID
        '
        Me.lcBlockID.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcBlockID.Appearance.Options.UseFont = True
        Me.lcBlockID.Appearance.Options.UseTextOptions = True
        Me.lcBlockID.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcBlockID.AutoEllipsis = True
        Me.lcBlockID.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcBlockID.Dock = System.Windows.Forms.DockStyle.Top
        Me.lcBlockID.Location = New System.Drawing.Point(2, 2)
        Me.lcBlockID.Name = "lcBlockID"
        Me.lcBlockID.Size = New System.Drawing.Size(548, 25)
        Me.lcBlockID.TabIndex = 0
        Me.lcBlockID.Text = "Schedule Block ID:"
        '
        'dxucViewExistingSchedule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.xscRightPanel)
        Me.Name = "dxucViewExistingSchedule"
        Me.Size = New System.Drawing.Size(709, 478)
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcLeft.ResumeLayout(False)
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xscRightPanel.ResumeLayout(False)
        CType(Me.pcRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcRight.ResumeLayout(False)
        CType(Me.xtcExistingSchedule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcExistingSchedule.ResumeLayout(False)
        Me.xtpSchedule.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcBlockID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcBlockID.ResumeLayout(False)
        Me.pcBlockID.PerformLayout()
        CType(Me.teditShotCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditEndTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditStartTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditUWI.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditWellName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pcLeft As DevExpress.XtraEditors.PanelControl
    Friend WithEvents picPanel As System.Windows.Forms.PictureBox
    Friend WithEvents sbtnGo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcFunction As DevExpress.XtraEditors.LabelControl
    Friend WithEvents xscRightPanel As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents pcRight As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pcBlockID As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lcBlockID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents xtcExistingSchedule As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpSchedule As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents teditShotCount As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcShotCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditEndTime As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcEndTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditStartTime As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcStartTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditUWI As DevExpress.XtraEditors.TextEdit
    Friend WithEvents teditWellName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcWellName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcUWI As DevExpress.XtraEditors.LabelControl

End Class
