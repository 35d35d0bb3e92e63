<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmPickSpacingsRow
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmPickSpacingsRow))
        Me.pic = New System.Windows.Forms.PictureBox()
        Me.GridControlSpacings = New DevExpress.XtraGrid.GridControl()
        Me.GridViewSpacings = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlSpacings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewSpacings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'GridControlSpacings
        '
        Me.GridControlSpacings.Location = New System.Drawing.Point(160, 12)
        Me.GridControlSpacings.LookAndFeel.SkinName = "Stardust"
        Me.GridControlSpacings.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlSpacings.MainView = Me.GridViewSpacings
        Me.GridControlSpacings.Name = "GridControlSpacings"
        Me.GridControlSpacings.Size = New System.Drawing.Size(620, 484)
        Me.GridControlSpacings.TabIndex = 1
        Me.GridControlSpacings.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewSpacings})
        '
        'GridViewSpacings
        '
        Me.GridViewSpacings.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridViewSpacings.AppearancePrint.EvenRow.Options.UseTextOptions = True
        Me.GridViewSpacings.AppearancePrint.EvenRow.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisWord
        Me.GridViewSpacings.AppearancePrint.GroupRow.BackColor = System.Drawing.Color.SeaShell
        Me.GridViewSpacings.AppearancePrint.GroupRow.Options.UseBackColor = True
        Me.GridViewSpacings.AppearancePrint.GroupRow.Options.UseTextOptions = True
        Me.GridViewSpacings.AppearancePrint.GroupRow.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisWord
        Me.GridViewSpacings.AppearancePrint.HeaderPanel.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GridViewSpacings.AppearancePrint.HeaderPanel.Options.UseBackColor = True
        Me.GridViewSpacings.AppearancePrint.HeaderPanel.Options.UseTextOptions = True
        Me.GridViewSpacings.AppearancePrint.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridViewSpacings.AppearancePrint.HeaderPanel.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisPath
        Me.GridViewSpacings.AppearancePrint.HeaderPanel.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.GridViewSpacings.AppearancePrint.OddRow.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.GridViewSpacings.AppearancePrint.OddRow.Options.UseBackColor = True
        Me.GridViewSpacings.AppearancePrint.OddRow.Options.UseTextOptions = True
        Me.GridViewSpacings.AppearancePrint.OddRow.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisWord
        Me.GridViewSpacings.AppearancePrint.Row.Options.UseTextOptions = True
        Me.GridViewSpacings.AppearancePrint.Row.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisWord
        Me.GridViewSpacings.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GridViewSpacings.GridControl = Me.GridControlSpacings
        Me.GridViewSpacings.Name = "GridViewSpacings"
        Me.GridViewSpacings.OptionsBehavior.Editable = False
        Me.GridViewSpacings.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewSpacings.OptionsCustomization.AllowFilter = False
        Me.GridViewSpacings.OptionsCustomization.AllowGroup = False
        Me.GridViewSpacings.OptionsCustomization.AllowSort = False
        Me.GridViewSpacings.OptionsLayout.Columns.StoreAllOptions = True
        Me.GridViewSpacings.OptionsLayout.Columns.StoreAppearance = True
        Me.GridViewSpacings.OptionsMenu.EnableColumnMenu = False
        Me.GridViewSpacings.OptionsMenu.EnableFooterMenu = False
        Me.GridViewSpacings.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridViewSpacings.OptionsPrint.EnableAppearanceOddRow = True
        Me.GridViewSpacings.OptionsPrint.ExpandAllDetails = True
        Me.GridViewSpacings.OptionsPrint.PrintDetails = True
        Me.GridViewSpacings.OptionsPrint.PrintFooter = False
        Me.GridViewSpacings.OptionsPrint.PrintGroupFooter = False
        Me.GridViewSpacings.OptionsView.ColumnAutoWidth = False
        Me.GridViewSpacings.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewSpacings.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewSpacings.OptionsView.ShowGroupPanel = False
        Me.GridViewSpacings.OptionsView.ShowHorizontalLines = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewSpacings.OptionsView.ShowIndicator = False
        Me.GridViewSpacings.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[False]
        '
        'sbtnOK
        '
        Me.sbtnOK.Enabled = False
        Me.sbtnOK.Location = New System.Drawing.Point(705, 515)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 0
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Location = New System.Drawing.Point(624, 515)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 2
        Me.sbtnCancel.Text = "Cancel"
        '
        'dxfrmPickSpacingsRow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 550)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.GridControlSpacings)
        Me.Controls.Add(Me.pic)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(798, 578)
        Me.Name = "dxfrmPickSpacingsRow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Clone Other..."
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlSpacings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewSpacings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents GridControlSpacings As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewSpacings As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
End Class
