<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmMarkingHelp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmMarkingHelp))
        Me.picPanel = New System.Windows.Forms.PictureBox
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.xtpFluidKick = New DevExpress.XtraTab.XtraTabPage
        Me.meditPickFluidKick = New DevExpress.XtraEditors.MemoEdit
        Me.xtpDataStart = New DevExpress.XtraTab.XtraTabPage
        Me.meditPickDataStart = New DevExpress.XtraEditors.MemoEdit
        Me.xtpTenSpacing = New DevExpress.XtraTab.XtraTabPage
        Me.meditPickTenCollarSpaces = New DevExpress.XtraEditors.MemoEdit
        Me.xtpUntethered = New DevExpress.XtraTab.XtraTabPage
        Me.meditUntetheredMarkingMode = New DevExpress.XtraEditors.MemoEdit
        Me.xtpRollingCallipers = New DevExpress.XtraTab.XtraTabPage
        Me.meditRollingCalliperCount = New DevExpress.XtraEditors.MemoEdit
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.xtpFluidKick.SuspendLayout()
        CType(Me.meditPickFluidKick.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpDataStart.SuspendLayout()
        CType(Me.meditPickDataStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpTenSpacing.SuspendLayout()
        CType(Me.meditPickTenCollarSpaces.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpUntethered.SuspendLayout()
        CType(Me.meditUntetheredMarkingMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpRollingCallipers.SuspendLayout()
        CType(Me.meditRollingCalliperCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picPanel
        '
        Me.picPanel.Image = CType(resources.GetObject("picPanel.Image"), System.Drawing.Image)
        Me.picPanel.Location = New System.Drawing.Point(12, 12)
        Me.picPanel.Name = "picPanel"
        Me.picPanel.Size = New System.Drawing.Size(128, 128)
        Me.picPanel.TabIndex = 15
        Me.picPanel.TabStop = False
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
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.XtraTabControl1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(794, 574)
        Me.SplitContainerControl1.SplitterPosition = 160
        Me.SplitContainerControl1.TabIndex = 17
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'sbtnOK
        '
        Me.sbtnOK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnOK.Location = New System.Drawing.Point(40, 537)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 16
        Me.sbtnOK.Text = "OK"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.xtpFluidKick
        Me.XtraTabControl1.Size = New System.Drawing.Size(629, 574)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpDataStart, Me.xtpFluidKick, Me.xtpTenSpacing, Me.xtpUntethered, Me.xtpRollingCallipers})
        '
        'xtpFluidKick
        '
        Me.xtpFluidKick.Controls.Add(Me.meditPickFluidKick)
        Me.xtpFluidKick.Name = "xtpFluidKick"
        Me.xtpFluidKick.Size = New System.Drawing.Size(623, 546)
        Me.xtpFluidKick.Text = "Fluid Kick"
        '
        'meditPickFluidKick
        '
        Me.meditPickFluidKick.Dock = System.Windows.Forms.DockStyle.Fill
        Me.meditPickFluidKick.EditValue = resources.GetString("meditPickFluidKick.EditValue")
        Me.meditPickFluidKick.Location = New System.Drawing.Point(0, 0)
        Me.meditPickFluidKick.Name = "meditPickFluidKick"
        Me.meditPickFluidKick.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.meditPickFluidKick.Properties.Appearance.Options.UseFont = True
        Me.meditPickFluidKick.Properties.ReadOnly = True
        Me.meditPickFluidKick.Size = New System.Drawing.Size(623, 546)
        Me.meditPickFluidKick.TabIndex = 2
        '
        'xtpDataStart
        '
        Me.xtpDataStart.Controls.Add(Me.meditPickDataStart)
        Me.xtpDataStart.Name = "xtpDataStart"
        Me.xtpDataStart.Size = New System.Drawing.Size(623, 546)
        Me.xtpDataStart.Text = "Start of Data"
        '
        'meditPickDataStart
        '
        Me.meditPickDataStart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.meditPickDataStart.EditValue = resources.GetString("meditPickDataStart.EditValue")
        Me.meditPickDataStart.Location = New System.Drawing.Point(0, 0)
        Me.meditPickDataStart.Name = "meditPickDataStart"
        Me.meditPickDataStart.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.meditPickDataStart.Properties.Appearance.Options.UseFont = True
        Me.meditPickDataStart.Properties.ReadOnly = True
        Me.meditPickDataStart.Size = New System.Drawing.Size(623, 546)
        Me.meditPickDataStart.TabIndex = 2
        '
        'xtpTenSpacing
        '
        Me.xtpTenSpacing.Controls.Add(Me.meditPickTenCollarSpaces)
        Me.xtpTenSpacing.Name = "xtpTenSpacing"
        Me.xtpTenSpacing.Size = New System.Drawing.Size(623, 546)
        Me.xtpTenSpacing.Text = "10-Collar Spacing"
        '
        'meditPickTenCollarSpaces
        '
        Me.meditPickTenCollarSpaces.Dock = System.Windows.Forms.DockStyle.Fill
        Me.meditPickTenCollarSpaces.EditValue = resources.GetString("meditPickTenCollarSpaces.EditValue")
        Me.meditPickTenCollarSpaces.Location = New System.Drawing.Point(0, 0)
        Me.meditPickTenCollarSpaces.Name = "meditPickTenCollarSpaces"
        Me.meditPickTenCollarSpaces.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.meditPickTenCollarSpaces.Properties.Appearance.Options.UseFont = True
        Me.meditPickTenCollarSpaces.Properties.ReadOnly = True
        Me.meditPickTenCollarSpaces.Size = New System.Drawing.Size(623, 546)
        Me.meditPickTenCollarSpaces.TabIndex = 2
        '
        'xtpUntethered
        '
        Me.xtpUntethered.Controls.Add(Me.meditUntetheredMarkingMode)
        Me.xtpUntethered.Name = "xtpUntethered"
        Me.xtpUntethered.Size = New System.Drawing.Size(623, 546)
        Me.xtpUntethered.Text = "Untethered"
        '
        'meditUntetheredMarkingMode
        '
        Me.meditUntetheredMarkingMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.meditUntetheredMarkingMode.EditValue = resources.GetString("meditUntetheredMarkingMode.EditValue")
        Me.meditUntetheredMarkingMode.Location = New System.Drawing.Point(0, 0)
        Me.meditUntetheredMarkingMode.Name = "meditUntetheredMarkingMode"
        Me.meditUntetheredMarkingMode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.meditUntetheredMarkingMode.Properties.Appearance.Options.UseFont = True
        Me.meditUntetheredMarkingMode.Properties.ReadOnly = True
        Me.meditUntetheredMarkingMode.Size = New System.Drawing.Size(623, 546)
        Me.meditUntetheredMarkingMode.TabIndex = 1
        '
        'xtpRollingCallipers
        '
        Me.xtpRollingCallipers.Controls.Add(Me.meditRollingCalliperCount)
        Me.xtpRollingCallipers.Name = "xtpRollingCallipers"
        Me.xtpRollingCallipers.PageVisible = False
        Me.xtpRollingCallipers.Size = New System.Drawing.Size(623, 546)
        Me.xtpRollingCallipers.Text = "Perform Rolling Calliper Count"
        '
        'meditRollingCalliperCount
        '
        Me.meditRollingCalliperCount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.meditRollingCalliperCount.EditValue = resources.GetString("meditRollingCalliperCount.EditValue")
        Me.meditRollingCalliperCount.Location = New System.Drawing.Point(0, 0)
        Me.meditRollingCalliperCount.Name = "meditRollingCalliperCount"
        Me.meditRollingCalliperCount.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.meditRollingCalliperCount.Properties.Appearance.Options.UseFont = True
        Me.meditRollingCalliperCount.Properties.ReadOnly = True
        Me.meditRollingCalliperCount.Size = New System.Drawing.Size(623, 546)
        Me.meditRollingCalliperCount.TabIndex = 3
        '
        'dxfrmMarkingHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 574)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 580)
        Me.Name = "dxfrmMarkingHelp"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Help with Marking"
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.xtpFluidKick.ResumeLayout(False)
        CType(Me.meditPickFluidKick.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpDataStart.ResumeLayout(False)
        CType(Me.meditPickDataStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpTenSpacing.ResumeLayout(False)
        CType(Me.meditPickTenCollarSpaces.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpUntethered.ResumeLayout(False)
        CType(Me.meditUntetheredMarkingMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpRollingCallipers.ResumeLayout(False)
        CType(Me.meditRollingCalliperCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picPanel As System.Windows.Forms.PictureBox
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpDataStart As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpFluidKick As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpTenSpacing As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpUntethered As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents meditUntetheredMarkingMode As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents meditPickDataStart As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents meditPickFluidKick As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents meditPickTenCollarSpaces As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents xtpRollingCallipers As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents meditRollingCalliperCount As DevExpress.XtraEditors.MemoEdit
End Class
