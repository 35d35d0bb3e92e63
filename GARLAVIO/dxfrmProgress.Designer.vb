<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmProgress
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmProgress))
        Me.pbcShowProgress = New DevExpress.XtraEditors.ProgressBarControl
        Me.imagesHourglass = New DevExpress.Utils.ImageCollection(Me.components)
        Me.picWait = New System.Windows.Forms.PictureBox
        Me.lcProgressMessage = New DevExpress.XtraEditors.LabelControl
        Me.lcSubMessage = New DevExpress.XtraEditors.LabelControl
        Me.sbtnAbort = New DevExpress.XtraEditors.SimpleButton
        CType(Me.pbcShowProgress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imagesHourglass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbcShowProgress
        '
        Me.pbcShowProgress.Location = New System.Drawing.Point(89, 8)
        Me.pbcShowProgress.Name = "pbcShowProgress"
        Me.pbcShowProgress.Properties.DisplayFormat.FormatString = "{0:0}%"
        Me.pbcShowProgress.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.pbcShowProgress.Properties.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.pbcShowProgress.Properties.ReadOnly = True
        Me.pbcShowProgress.Size = New System.Drawing.Size(437, 22)
        Me.pbcShowProgress.TabIndex = 2
        '
        'imagesHourglass
        '
        Me.imagesHourglass.ImageStream = CType(resources.GetObject("imagesHourglass.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'picWait
        '
        Me.picWait.Image = My.Resources.Resources.Hourglass
        Me.picWait.Location = New System.Drawing.Point(8, 8)
        Me.picWait.Name = "picWait"
        Me.picWait.Size = New System.Drawing.Size(64, 64)
        Me.picWait.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWait.TabIndex = 3
        Me.picWait.TabStop = False
        Me.picWait.UseWaitCursor = True
        '
        'lcProgressMessage
        '
        Me.lcProgressMessage.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcProgressMessage.Location = New System.Drawing.Point(89, 31)
        Me.lcProgressMessage.Name = "lcProgressMessage"
        Me.lcProgressMessage.Size = New System.Drawing.Size(437, 20)
        Me.lcProgressMessage.TabIndex = 4
        Me.lcProgressMessage.Text = "lcProgressMessage"
        Me.lcProgressMessage.UseWaitCursor = True
        '
        'lcSubMessage
        '
        Me.lcSubMessage.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcSubMessage.Location = New System.Drawing.Point(89, 52)
        Me.lcSubMessage.Name = "lcSubMessage"
        Me.lcSubMessage.Size = New System.Drawing.Size(367, 20)
        Me.lcSubMessage.TabIndex = 5
        Me.lcSubMessage.Text = "lcSubMessage"
        Me.lcSubMessage.UseWaitCursor = True
        '
        'sbtnAbort
        '
        Me.sbtnAbort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnAbort.Cursor = System.Windows.Forms.Cursors.Hand
        Me.sbtnAbort.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnAbort.Location = New System.Drawing.Point(462, 49)
        Me.sbtnAbort.Name = "sbtnAbort"
        Me.sbtnAbort.Size = New System.Drawing.Size(64, 23)
        Me.sbtnAbort.TabIndex = 6
        Me.sbtnAbort.Text = "Abort"
        Me.sbtnAbort.Visible = False
        '
        'dxfrmProgress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(538, 81)
        Me.ControlBox = False
        Me.Controls.Add(Me.sbtnAbort)
        Me.Controls.Add(Me.lcSubMessage)
        Me.Controls.Add(Me.lcProgressMessage)
        Me.Controls.Add(Me.picWait)
        Me.Controls.Add(Me.pbcShowProgress)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dxfrmProgress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.pbcShowProgress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imagesHourglass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbcShowProgress As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents imagesHourglass As DevExpress.Utils.ImageCollection
    Friend WithEvents picWait As System.Windows.Forms.PictureBox
    Friend WithEvents lcProgressMessage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcSubMessage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnAbort As DevExpress.XtraEditors.SimpleButton
End Class
