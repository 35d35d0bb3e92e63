<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxucSetTime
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
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.xscRightPanel = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.pcLeft = New DevExpress.XtraEditors.PanelControl()
        Me.picPanel = New System.Windows.Forms.PictureBox()
        Me.sbtnGo = New DevExpress.XtraEditors.SimpleButton()
        Me.lcFunction = New DevExpress.XtraEditors.LabelControl()
        Me.xtcSetTime = New DevExpress.XtraTab.XtraTabControl()
        Me.xtpDateTime = New DevExpress.XtraTab.XtraTabPage()
        Me.chkeditSynchronize = New DevExpress.XtraEditors.CheckEdit()
        Me.DateEditDevice = New DevExpress.XtraEditors.DateEdit()
        Me.xscRightPanel.SuspendLayout()
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcLeft.SuspendLayout()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtcSetTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcSetTime.SuspendLayout()
        Me.xtpDateTime.SuspendLayout()
        CType(Me.chkeditSynchronize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditDevice.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditDevice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'xscRightPanel
        '
        Me.xscRightPanel.Controls.Add(Me.pcLeft)
        Me.xscRightPanel.Controls.Add(Me.xtcSetTime)
        Me.xscRightPanel.Location = New System.Drawing.Point(0, 0)
        Me.xscRightPanel.Name = "xscRightPanel"
        Me.xscRightPanel.Size = New System.Drawing.Size(709, 478)
        Me.xscRightPanel.TabIndex = 4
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
        Me.pcLeft.TabIndex = 15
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
        ToolTipTitleItem2.Text = "Set Device Clock"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Set the date-time on the S2S device to the specified date-time."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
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
        Me.lcFunction.Text = "Set Device Clock"
        '
        'xtcSetTime
        '
        Me.xtcSetTime.Location = New System.Drawing.Point(180, 12)
        Me.xtcSetTime.Name = "xtcSetTime"
        Me.xtcSetTime.SelectedTabPage = Me.xtpDateTime
        Me.xtcSetTime.Size = New System.Drawing.Size(510, 454)
        Me.xtcSetTime.TabIndex = 9
        Me.xtcSetTime.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpDateTime})
        '
        'xtpDateTime
        '
        Me.xtpDateTime.Controls.Add(Me.chkeditSynchronize)
        Me.xtpDateTime.Controls.Add(Me.DateEditDevice)
        Me.xtpDateTime.Name = "xtpDateTime"
        Me.xtpDateTime.Size = New System.Drawing.Size(503, 425)
        Me.xtpDateTime.Text = "Date - Time"
        '
        'chkeditSynchronize
        '
        Me.chkeditSynchronize.EditValue = True
        Me.chkeditSynchronize.Location = New System.Drawing.Point(27, 38)
        Me.chkeditSynchronize.Name = "chkeditSynchronize"
        Me.chkeditSynchronize.Properties.Caption = "Synchronize with PC Date-Time"
        Me.chkeditSynchronize.Size = New System.Drawing.Size(237, 19)
        Me.chkeditSynchronize.TabIndex = 5
        '
        'DateEditDevice
        '
        Me.DateEditDevice.EditValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditDevice.Location = New System.Drawing.Point(29, 84)
        Me.DateEditDevice.Name = "DateEditDevice"
        Me.DateEditDevice.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEditDevice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateEditDevice.Properties.Appearance.Options.UseFont = True
        Me.DateEditDevice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEditDevice.Properties.DisplayFormat.FormatString = "yyyy-MMM-dd    [HH:mm:ss]"
        Me.DateEditDevice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditDevice.Properties.EditFormat.FormatString = "yyyy-MMM-dd    [HH:mm:ss]"
        Me.DateEditDevice.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditDevice.Properties.HideSelection = False
        Me.DateEditDevice.Properties.Mask.EditMask = "yyyy-MMM-dd    [HH:mm:ss]"
        Me.DateEditDevice.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.DateEditDevice.Properties.MaxValue = New Date(2099, 12, 31, 23, 59, 59, 0)
        Me.DateEditDevice.Properties.MinValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditDevice.Properties.NullDate = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditDevice.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.DateEditDevice.Properties.VistaEditTime = DevExpress.Utils.DefaultBoolean.[True]
        Me.DateEditDevice.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEditDevice.Properties.VistaTimeProperties.DisplayFormat.FormatString = "HH:mm:ss"
        Me.DateEditDevice.Properties.VistaTimeProperties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditDevice.Properties.VistaTimeProperties.EditFormat.FormatString = "HH:mm:ss"
        Me.DateEditDevice.Properties.VistaTimeProperties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditDevice.Size = New System.Drawing.Size(302, 32)
        Me.DateEditDevice.TabIndex = 4
        Me.DateEditDevice.Visible = False
        '
        'dxucSetTime
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.xscRightPanel)
        Me.Name = "dxucSetTime"
        Me.Size = New System.Drawing.Size(709, 478)
        Me.xscRightPanel.ResumeLayout(False)
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcLeft.ResumeLayout(False)
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xtcSetTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcSetTime.ResumeLayout(False)
        Me.xtpDateTime.ResumeLayout(False)
        CType(Me.chkeditSynchronize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditDevice.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditDevice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents xscRightPanel As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents xtcSetTime As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpDateTime As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents DateEditDevice As DevExpress.XtraEditors.DateEdit
    Friend WithEvents chkeditSynchronize As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents pcLeft As DevExpress.XtraEditors.PanelControl
    Friend WithEvents picPanel As System.Windows.Forms.PictureBox
    Friend WithEvents sbtnGo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcFunction As DevExpress.XtraEditors.LabelControl

End Class
