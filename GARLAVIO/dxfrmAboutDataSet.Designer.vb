<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmAboutDataSet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmAboutDataSet))
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.picPanel = New System.Windows.Forms.PictureBox
        Me.meditDataSetInfo = New DevExpress.XtraEditors.MemoEdit
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meditDataSetInfo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.sbtnOK)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.picPanel)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.meditDataSetInfo)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(792, 560)
        Me.SplitContainerControl1.SplitterPosition = 160
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'sbtnOK
        '
        Me.sbtnOK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnOK.Location = New System.Drawing.Point(40, 523)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 0
        Me.sbtnOK.Text = "OK"
        '
        'picPanel
        '
        Me.picPanel.Image = CType(resources.GetObject("picPanel.Image"), System.Drawing.Image)
        Me.picPanel.Location = New System.Drawing.Point(10, 10)
        Me.picPanel.Name = "picPanel"
        Me.picPanel.Size = New System.Drawing.Size(128, 128)
        Me.picPanel.TabIndex = 15
        Me.picPanel.TabStop = False
        '
        'meditDataSetInfo
        '
        Me.meditDataSetInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.meditDataSetInfo.EditValue = ""
        Me.meditDataSetInfo.Location = New System.Drawing.Point(0, 0)
        Me.meditDataSetInfo.Name = "meditDataSetInfo"
        Me.meditDataSetInfo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.meditDataSetInfo.Properties.Appearance.Options.UseFont = True
        Me.meditDataSetInfo.Properties.ReadOnly = True
        Me.meditDataSetInfo.Size = New System.Drawing.Size(627, 560)
        Me.meditDataSetInfo.TabIndex = 0
        '
        'dxfrmAboutDataSet
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnOK
        Me.ClientSize = New System.Drawing.Size(792, 560)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 580)
        Me.Name = "dxfrmAboutDataSet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About this Data Set..."
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meditDataSetInfo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picPanel As System.Windows.Forms.PictureBox
    Friend WithEvents meditDataSetInfo As DevExpress.XtraEditors.MemoEdit
End Class
