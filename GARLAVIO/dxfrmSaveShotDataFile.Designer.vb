<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmSaveShotDataFile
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
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem3 As DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        ToolTipItem3 = New DevExpress.Utils.ToolTipItem
        ToolTipSeparatorItem3 = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmSaveShotDataFile))
        Me.lcSuccessfulSaves = New DevExpress.XtraEditors.LabelControl
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.meditSuccessfulSave = New DevExpress.XtraEditors.MemoEdit
        Me.meditUnsuccessfulSave = New DevExpress.XtraEditors.MemoEdit
        Me.lcUnsuccessfulSaves = New DevExpress.XtraEditors.LabelControl
        Me.meditZIPFile = New DevExpress.XtraEditors.MemoEdit
        Me.lcZIPFile = New DevExpress.XtraEditors.LabelControl
        Me.lcSaveFolderPath = New DevExpress.XtraEditors.LabelControl
        CType(Me.meditSuccessfulSave.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meditUnsuccessfulSave.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meditZIPFile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lcSuccessfulSaves
        '
        Me.lcSuccessfulSaves.Location = New System.Drawing.Point(25, 17)
        Me.lcSuccessfulSaves.Name = "lcSuccessfulSaves"
        Me.lcSuccessfulSaves.Size = New System.Drawing.Size(86, 13)
        Me.lcSuccessfulSaves.TabIndex = 1
        Me.lcSuccessfulSaves.Text = "Successful Saves:"
        '
        'sbtnOK
        '
        Me.sbtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.sbtnOK.Location = New System.Drawing.Point(613, 483)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(73, 24)
        Me.sbtnOK.TabIndex = 0
        Me.sbtnOK.Text = "OK"
        '
        'meditSuccessfulSave
        '
        Me.meditSuccessfulSave.Location = New System.Drawing.Point(25, 36)
        Me.meditSuccessfulSave.Name = "meditSuccessfulSave"
        Me.meditSuccessfulSave.Properties.ReadOnly = True
        Me.meditSuccessfulSave.Size = New System.Drawing.Size(661, 107)
        Me.meditSuccessfulSave.TabIndex = 2
        '
        'meditUnsuccessfulSave
        '
        Me.meditUnsuccessfulSave.Location = New System.Drawing.Point(25, 190)
        Me.meditUnsuccessfulSave.Name = "meditUnsuccessfulSave"
        Me.meditUnsuccessfulSave.Properties.ReadOnly = True
        Me.meditUnsuccessfulSave.Size = New System.Drawing.Size(661, 107)
        Me.meditUnsuccessfulSave.TabIndex = 4
        '
        'lcUnsuccessfulSaves
        '
        Me.lcUnsuccessfulSaves.Location = New System.Drawing.Point(25, 171)
        Me.lcUnsuccessfulSaves.Name = "lcUnsuccessfulSaves"
        Me.lcUnsuccessfulSaves.Size = New System.Drawing.Size(140, 13)
        Me.lcUnsuccessfulSaves.TabIndex = 3
        Me.lcUnsuccessfulSaves.Text = "Unsuccessful Save Attempts:"
        '
        'meditZIPFile
        '
        Me.meditZIPFile.Location = New System.Drawing.Point(25, 344)
        Me.meditZIPFile.Name = "meditZIPFile"
        Me.meditZIPFile.Properties.ReadOnly = True
        Me.meditZIPFile.Size = New System.Drawing.Size(661, 107)
        Me.meditZIPFile.TabIndex = 6
        '
        'lcZIPFile
        '
        Me.lcZIPFile.Location = New System.Drawing.Point(25, 325)
        Me.lcZIPFile.Name = "lcZIPFile"
        Me.lcZIPFile.Size = New System.Drawing.Size(35, 13)
        Me.lcZIPFile.TabIndex = 5
        Me.lcZIPFile.Text = "ZIP File"
        '
        'lcSaveFolderPath
        '
        Me.lcSaveFolderPath.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcSaveFolderPath.AutoEllipsis = True
        Me.lcSaveFolderPath.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcSaveFolderPath.LineVisible = True
        Me.lcSaveFolderPath.Location = New System.Drawing.Point(240, 12)
        Me.lcSaveFolderPath.Name = "lcSaveFolderPath"
        Me.lcSaveFolderPath.Size = New System.Drawing.Size(446, 23)
        ToolTipTitleItem7.Text = "Save Folder Path"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "This is the location where the NRT files will be saved."
        ToolTipTitleItem8.LeftIndent = 6
        ToolTipTitleItem8.Text = "Click on the adjacent button to change this location."
        SuperToolTip3.Items.Add(ToolTipTitleItem7)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(ToolTipTitleItem8)
        Me.lcSaveFolderPath.SuperTip = SuperToolTip3
        Me.lcSaveFolderPath.TabIndex = 7
        Me.lcSaveFolderPath.Text = "lcSaveFolderPath"
        '
        'dxfrmSaveShotDataFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(710, 526)
        Me.ControlBox = False
        Me.Controls.Add(Me.lcSaveFolderPath)
        Me.Controls.Add(Me.meditZIPFile)
        Me.Controls.Add(Me.lcZIPFile)
        Me.Controls.Add(Me.lcSuccessfulSaves)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.meditSuccessfulSave)
        Me.Controls.Add(Me.meditUnsuccessfulSave)
        Me.Controls.Add(Me.lcUnsuccessfulSaves)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dxfrmSaveShotDataFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Save Shot Data"
        CType(Me.meditSuccessfulSave.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meditUnsuccessfulSave.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meditZIPFile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lcSuccessfulSaves As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents meditSuccessfulSave As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents meditUnsuccessfulSave As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents lcUnsuccessfulSaves As DevExpress.XtraEditors.LabelControl
    Friend WithEvents meditZIPFile As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents lcZIPFile As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcSaveFolderPath As DevExpress.XtraEditors.LabelControl
End Class
