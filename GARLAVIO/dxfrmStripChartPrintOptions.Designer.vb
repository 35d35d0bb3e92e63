<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmStripChartPrintOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmStripChartPrintOptions))
        Me.picPanel = New System.Windows.Forms.PictureBox()
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.seditOverlapSeconds = New DevExpress.XtraEditors.SpinEdit()
        Me.seditStripsPerPage = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.seditSecondsPerStrip = New DevExpress.XtraEditors.SpinEdit()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditOverlapSeconds.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditStripsPerPage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditSecondsPerStrip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picPanel
        '
        Me.picPanel.Image = CType(resources.GetObject("picPanel.Image"), System.Drawing.Image)
        Me.picPanel.Location = New System.Drawing.Point(12, 12)
        Me.picPanel.Name = "picPanel"
        Me.picPanel.Size = New System.Drawing.Size(128, 128)
        Me.picPanel.TabIndex = 12
        Me.picPanel.TabStop = False
        '
        'sbtnOK
        '
        Me.sbtnOK.Location = New System.Drawing.Point(339, 117)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 0
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Location = New System.Drawing.Point(258, 117)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 4
        Me.sbtnCancel.Text = "Cancel"
        '
        'seditOverlapSeconds
        '
        Me.seditOverlapSeconds.EditValue = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditOverlapSeconds.Location = New System.Drawing.Point(352, 70)
        Me.seditOverlapSeconds.Name = "seditOverlapSeconds"
        Me.seditOverlapSeconds.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditOverlapSeconds.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditOverlapSeconds.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditOverlapSeconds.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditOverlapSeconds.Properties.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.seditOverlapSeconds.Properties.MaxValue = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.seditOverlapSeconds.Size = New System.Drawing.Size(62, 20)
        Me.seditOverlapSeconds.TabIndex = 3
        '
        'seditStripsPerPage
        '
        Me.seditStripsPerPage.EditValue = New Decimal(New Integer() {5, 0, 0, 0})
        Me.seditStripsPerPage.Location = New System.Drawing.Point(352, 14)
        Me.seditStripsPerPage.Name = "seditStripsPerPage"
        Me.seditStripsPerPage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditStripsPerPage.Properties.DisplayFormat.FormatString = "0"
        Me.seditStripsPerPage.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditStripsPerPage.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditStripsPerPage.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.seditStripsPerPage.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditStripsPerPage.Size = New System.Drawing.Size(62, 20)
        Me.seditStripsPerPage.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(161, 17)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(130, 13)
        Me.LabelControl1.TabIndex = 15
        Me.LabelControl1.Text = "Number of Strips per Page:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(161, 45)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(141, 13)
        Me.LabelControl2.TabIndex = 15
        Me.LabelControl2.Text = "Number of Seconds per Strip:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(161, 73)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(177, 13)
        Me.LabelControl4.TabIndex = 15
        Me.LabelControl4.Text = "Number of Seconds of Overlap Data:"
        '
        'seditSecondsPerStrip
        '
        Me.seditSecondsPerStrip.EditValue = New Decimal(New Integer() {10, 0, 0, 65536})
        Me.seditSecondsPerStrip.Location = New System.Drawing.Point(352, 42)
        Me.seditSecondsPerStrip.Name = "seditSecondsPerStrip"
        Me.seditSecondsPerStrip.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditSecondsPerStrip.Properties.DisplayFormat.FormatString = "0.0"
        Me.seditSecondsPerStrip.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditSecondsPerStrip.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditSecondsPerStrip.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditSecondsPerStrip.Properties.MaxValue = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.seditSecondsPerStrip.Properties.MinValue = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.seditSecondsPerStrip.Size = New System.Drawing.Size(62, 20)
        Me.seditSecondsPerStrip.TabIndex = 2
        '
        'dxfrmStripChartPrintOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(422, 150)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.seditSecondsPerStrip)
        Me.Controls.Add(Me.seditStripsPerPage)
        Me.Controls.Add(Me.seditOverlapSeconds)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.picPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmStripChartPrintOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Strip Chart Printing Options"
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditOverlapSeconds.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditStripsPerPage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditSecondsPerStrip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picPanel As System.Windows.Forms.PictureBox
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents seditOverlapSeconds As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditStripsPerPage As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditSecondsPerStrip As DevExpress.XtraEditors.SpinEdit
End Class
