<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxucEraseBlocks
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
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem33 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem33 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem34 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem34 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem35 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem35 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxucEraseBlocks))
        Me.xscRightPanel = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pcMap = New DevExpress.XtraEditors.PanelControl
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.pcControls = New DevExpress.XtraEditors.PanelControl
        Me.sbtExportToXLS = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnRefreshList = New DevExpress.XtraEditors.SimpleButton
        Me.meditBlocksToErase = New DevExpress.XtraEditors.MemoEdit
        Me.pcLeft = New DevExpress.XtraEditors.PanelControl
        Me.progressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl
        Me.picPanel = New System.Windows.Forms.PictureBox
        Me.sbtnErase = New DevExpress.XtraEditors.SimpleButton
        Me.lcFunction = New DevExpress.XtraEditors.LabelControl
        Me.xscRightPanel.SuspendLayout()
        CType(Me.pcMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcMap.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcControls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcControls.SuspendLayout()
        CType(Me.meditBlocksToErase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pcMap.Controls.Add(Me.meditBlocksToErase)
        Me.pcMap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pcMap.Location = New System.Drawing.Point(153, 0)
        Me.pcMap.Name = "pcMap"
        Me.pcMap.Size = New System.Drawing.Size(556, 478)
        Me.pcMap.TabIndex = 15
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(2, 2)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(371, 442)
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
        Me.pcControls.Controls.Add(Me.sbtnRefreshList)
        Me.pcControls.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pcControls.Location = New System.Drawing.Point(2, 444)
        Me.pcControls.Name = "pcControls"
        Me.pcControls.Size = New System.Drawing.Size(371, 32)
        Me.pcControls.TabIndex = 4
        '
        'sbtExportToXLS
        '
        Me.sbtExportToXLS.Location = New System.Drawing.Point(91, 5)
        Me.sbtExportToXLS.Name = "sbtExportToXLS"
        Me.sbtExportToXLS.Size = New System.Drawing.Size(121, 23)
        ToolTipTitleItem33.Text = "Export table to xL..."
        ToolTipItem33.LeftIndent = 6
        ToolTipItem33.Text = "Export the contents of the shown table, in its current format and layout, to a M" & _
            "icrosoft Excel spreadsheet file."
        SuperToolTip16.Items.Add(ToolTipTitleItem33)
        SuperToolTip16.Items.Add(ToolTipItem33)
        Me.sbtExportToXLS.SuperTip = SuperToolTip16
        Me.sbtExportToXLS.TabIndex = 2
        Me.sbtExportToXLS.Tag = "0"
        Me.sbtExportToXLS.Text = "Export table to xL..."
        '
        'sbtnRefreshList
        '
        Me.sbtnRefreshList.Location = New System.Drawing.Point(5, 5)
        Me.sbtnRefreshList.Name = "sbtnRefreshList"
        Me.sbtnRefreshList.Size = New System.Drawing.Size(80, 23)
        ToolTipTitleItem34.Text = "Refresh List"
        ToolTipItem34.LeftIndent = 6
        ToolTipItem34.Text = "Search device for all non-ERASED Block ID's, read the headers for those blocks an" & _
            "d update the list."
        SuperToolTip17.Items.Add(ToolTipTitleItem34)
        SuperToolTip17.Items.Add(ToolTipItem34)
        Me.sbtnRefreshList.SuperTip = SuperToolTip17
        Me.sbtnRefreshList.TabIndex = 1
        Me.sbtnRefreshList.Text = "Refresh List"
        '
        'meditBlocksToErase
        '
        Me.meditBlocksToErase.Dock = System.Windows.Forms.DockStyle.Right
        Me.meditBlocksToErase.Location = New System.Drawing.Point(373, 2)
        Me.meditBlocksToErase.Name = "meditBlocksToErase"
        Me.meditBlocksToErase.Properties.ReadOnly = True
        Me.meditBlocksToErase.Properties.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.meditBlocksToErase.Size = New System.Drawing.Size(181, 474)
        Me.meditBlocksToErase.TabIndex = 21
        '
        'pcLeft
        '
        Me.pcLeft.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pcLeft.Appearance.Options.UseBackColor = True
        Me.pcLeft.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pcLeft.Controls.Add(Me.progressBarControl1)
        Me.pcLeft.Controls.Add(Me.picPanel)
        Me.pcLeft.Controls.Add(Me.sbtnErase)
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
        'sbtnErase
        '
        Me.sbtnErase.Enabled = False
        Me.sbtnErase.Location = New System.Drawing.Point(12, 320)
        Me.sbtnErase.Name = "sbtnErase"
        Me.sbtnErase.Size = New System.Drawing.Size(128, 23)
        ToolTipTitleItem35.Text = "Erase Block(s)"
        ToolTipItem35.LeftIndent = 6
        ToolTipItem35.Text = resources.GetString("ToolTipItem3.Text")
        SuperToolTip18.Items.Add(ToolTipTitleItem35)
        SuperToolTip18.Items.Add(ToolTipItem35)
        Me.sbtnErase.SuperTip = SuperToolTip18
        Me.sbtnErase.TabIndex = 13
        Me.sbtnErase.Text = "Erase!"
        '
        'lcFunction
        '
        Me.lcFunction.Appearance.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcFunction.Appearance.Options.UseFont = True
        Me.lcFunction.Appearance.Options.UseTextOptions = True
        Me.lcFunction.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcFunction.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lcFunction.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcFunction.Location = New System.Drawing.Point(12, 191)
        Me.lcFunction.Name = "lcFunction"
        Me.lcFunction.Size = New System.Drawing.Size(128, 78)
        Me.lcFunction.TabIndex = 12
        Me.lcFunction.Text = "Erase Block(s)"
        '
        'dxucEraseBlocks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.xscRightPanel)
        Me.Name = "dxucEraseBlocks"
        Me.Size = New System.Drawing.Size(709, 478)
        Me.xscRightPanel.ResumeLayout(False)
        CType(Me.pcMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcMap.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcControls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcControls.ResumeLayout(False)
        CType(Me.meditBlocksToErase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcLeft.ResumeLayout(False)
        CType(Me.progressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents xscRightPanel As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents picPanel As System.Windows.Forms.PictureBox
    Friend WithEvents lcFunction As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnErase As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pcLeft As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pcMap As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pcControls As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents meditBlocksToErase As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents sbtnRefreshList As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtExportToXLS As DevExpress.XtraEditors.SimpleButton
    Private WithEvents progressBarControl1 As DevExpress.XtraEditors.ProgressBarControl

End Class
