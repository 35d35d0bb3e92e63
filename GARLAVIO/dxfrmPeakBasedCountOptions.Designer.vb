<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmPeakBasedCountOptions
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
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItemFolderLocation As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItemErrorFile As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmPeakBasedCountOptions))
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Me.ceditDetectStartOfData = New DevExpress.XtraEditors.CheckEdit
        Me.sbtnDetectStartOptions = New DevExpress.XtraEditors.SimpleButton
        Me.lcCurrentFilter = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.pic = New System.Windows.Forms.PictureBox
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.ceditDetectFluidKick = New DevExpress.XtraEditors.CheckEdit
        Me.sbtnDetectKickOptions = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnChangeCollarFilter = New DevExpress.XtraEditors.SimpleButton
        CType(Me.ceditDetectStartOfData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditDetectFluidKick.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ceditDetectStartOfData
        '
        Me.ceditDetectStartOfData.Location = New System.Drawing.Point(204, 138)
        Me.ceditDetectStartOfData.Name = "ceditDetectStartOfData"
        Me.ceditDetectStartOfData.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditDetectStartOfData.Properties.Appearance.Options.UseFont = True
        Me.ceditDetectStartOfData.Properties.Appearance.Options.UseTextOptions = True
        Me.ceditDetectStartOfData.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ceditDetectStartOfData.Properties.Caption = "Detect Start-of-Data, automatically, when Start-of-Data and Fluid Kick have not b" & _
            "een initialized"
        Me.ceditDetectStartOfData.Size = New System.Drawing.Size(307, 31)
        Me.ceditDetectStartOfData.TabIndex = 3
        '
        'sbtnDetectStartOptions
        '
        Me.sbtnDetectStartOptions.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnDetectStartOptions.Appearance.Options.UseFont = True
        Me.sbtnDetectStartOptions.Enabled = False
        Me.sbtnDetectStartOptions.Location = New System.Drawing.Point(529, 146)
        Me.sbtnDetectStartOptions.Name = "sbtnDetectStartOptions"
        Me.sbtnDetectStartOptions.Size = New System.Drawing.Size(92, 23)
        ToolTipTitleItem1.Text = "Deetect Start-of-Data Options..."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        Me.sbtnDetectStartOptions.SuperTip = SuperToolTip1
        Me.sbtnDetectStartOptions.TabIndex = 4
        Me.sbtnDetectStartOptions.Text = "Options..."
        '
        'lcCurrentFilter
        '
        Me.lcCurrentFilter.Appearance.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcCurrentFilter.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcCurrentFilter.AutoEllipsis = True
        Me.lcCurrentFilter.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcCurrentFilter.LineVisible = True
        Me.lcCurrentFilter.Location = New System.Drawing.Point(206, 364)
        Me.lcCurrentFilter.Name = "lcCurrentFilter"
        Me.lcCurrentFilter.Size = New System.Drawing.Size(415, 23)
        ToolTipTitleItemFolderLocation.Text = "Fixed Folder Location"
        ToolTipItemErrorFile.LeftIndent = 6
        ToolTipItemErrorFile.Text = "This is the location at which the application will start."
        ToolTipTitleItem4.LeftIndent = 6
        ToolTipTitleItem4.Text = "Click on the adjacent button to change this location."
        SuperToolTip2.Items.Add(ToolTipTitleItemFolderLocation)
        SuperToolTip2.Items.Add(ToolTipItemErrorFile)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipTitleItem4)
        Me.lcCurrentFilter.SuperTip = SuperToolTip2
        Me.lcCurrentFilter.TabIndex = 8
        Me.lcCurrentFilter.Text = "Current FIR Filter:  <>"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(179, 14)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(484, 112)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = resources.GetString("LabelControl1.Text")
        '
        'sbtnOK
        '
        Me.sbtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnOK.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnOK.Appearance.Options.UseFont = True
        Me.sbtnOK.Location = New System.Drawing.Point(596, 463)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 1
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnCancel.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnCancel.Appearance.Options.UseFont = True
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(515, 463)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 0
        Me.sbtnCancel.Text = "Cancel"
        '
        'pic
        '
        Me.pic.Image = CType(resources.GetObject("pic.Image"), System.Drawing.Image)
        Me.pic.Location = New System.Drawing.Point(12, 12)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(128, 128)
        Me.pic.TabIndex = 11
        Me.pic.TabStop = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(179, 224)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(484, 128)
        Me.LabelControl2.TabIndex = 7
        Me.LabelControl2.Text = resources.GetString("LabelControl2.Text")
        '
        'ceditDetectFluidKick
        '
        Me.ceditDetectFluidKick.Location = New System.Drawing.Point(204, 181)
        Me.ceditDetectFluidKick.Name = "ceditDetectFluidKick"
        Me.ceditDetectFluidKick.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditDetectFluidKick.Properties.Appearance.Options.UseFont = True
        Me.ceditDetectFluidKick.Properties.Appearance.Options.UseTextOptions = True
        Me.ceditDetectFluidKick.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ceditDetectFluidKick.Properties.Caption = "Detect Fluid Kick, automatically, when Start-of-Data and Fluid Kick have not been " & _
            "initialized"
        Me.ceditDetectFluidKick.Size = New System.Drawing.Size(307, 31)
        Me.ceditDetectFluidKick.TabIndex = 5
        '
        'sbtnDetectKickOptions
        '
        Me.sbtnDetectKickOptions.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnDetectKickOptions.Appearance.Options.UseFont = True
        Me.sbtnDetectKickOptions.Enabled = False
        Me.sbtnDetectKickOptions.Location = New System.Drawing.Point(529, 189)
        Me.sbtnDetectKickOptions.Name = "sbtnDetectKickOptions"
        Me.sbtnDetectKickOptions.Size = New System.Drawing.Size(92, 23)
        ToolTipTitleItem5.Text = "Detect Fluid Kick Options..."
        SuperToolTip4.Items.Add(ToolTipTitleItem5)
        Me.sbtnDetectKickOptions.SuperTip = SuperToolTip4
        Me.sbtnDetectKickOptions.TabIndex = 6
        Me.sbtnDetectKickOptions.Text = "Options..."
        '
        'sbtnChangeCollarFilter
        '
        Me.sbtnChangeCollarFilter.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnChangeCollarFilter.Appearance.Options.UseFont = True
        Me.sbtnChangeCollarFilter.Location = New System.Drawing.Point(529, 399)
        Me.sbtnChangeCollarFilter.Name = "sbtnChangeCollarFilter"
        Me.sbtnChangeCollarFilter.Size = New System.Drawing.Size(92, 23)
        ToolTipTitleItem6.Text = "Change current FIR Filter..."
        SuperToolTip5.Items.Add(ToolTipTitleItem6)
        Me.sbtnChangeCollarFilter.SuperTip = SuperToolTip5
        Me.sbtnChangeCollarFilter.TabIndex = 9
        Me.sbtnChangeCollarFilter.Text = "Change..."
        '
        'dxfrmPeakBasedCountOptions
        '
        Me.AcceptButton = Me.sbtnOK
        Me.Appearance.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(683, 498)
        Me.ControlBox = False
        Me.Controls.Add(Me.sbtnChangeCollarFilter)
        Me.Controls.Add(Me.sbtnDetectKickOptions)
        Me.Controls.Add(Me.ceditDetectFluidKick)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.sbtnDetectStartOptions)
        Me.Controls.Add(Me.ceditDetectStartOfData)
        Me.Controls.Add(Me.lcCurrentFilter)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.pic)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmPeakBasedCountOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Peak-Based Count Options"
        CType(Me.ceditDetectStartOfData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditDetectFluidKick.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ceditDetectStartOfData As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents sbtnDetectStartOptions As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcCurrentFilter As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ceditDetectFluidKick As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents sbtnDetectKickOptions As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnChangeCollarFilter As DevExpress.XtraEditors.SimpleButton
End Class
