<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmVerifyWellData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmVerifyWellData))
        Me.gcProcessedShots = New DevExpress.XtraGrid.GridControl()
        Me.gvProcessedShots = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        CType(Me.gcProcessedShots, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvProcessedShots, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gcProcessedShots
        '
        Me.gcProcessedShots.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gcProcessedShots.Location = New System.Drawing.Point(12, 28)
        Me.gcProcessedShots.MainView = Me.gvProcessedShots
        Me.gcProcessedShots.Name = "gcProcessedShots"
        Me.gcProcessedShots.Size = New System.Drawing.Size(373, 336)
        Me.gcProcessedShots.TabIndex = 25
        Me.gcProcessedShots.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvProcessedShots})
        '
        'gvProcessedShots
        '
        Me.gvProcessedShots.Appearance.EvenRow.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvProcessedShots.Appearance.EvenRow.Options.UseFont = True
        Me.gvProcessedShots.Appearance.FocusedRow.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvProcessedShots.Appearance.FocusedRow.Options.UseFont = True
        Me.gvProcessedShots.Appearance.GroupRow.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvProcessedShots.Appearance.GroupRow.Options.UseFont = True
        Me.gvProcessedShots.Appearance.HeaderPanel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvProcessedShots.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvProcessedShots.Appearance.OddRow.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvProcessedShots.Appearance.OddRow.Options.UseFont = True
        Me.gvProcessedShots.Appearance.Preview.Font = New System.Drawing.Font("Segoe UI", 20.0!)
        Me.gvProcessedShots.Appearance.Preview.Options.UseFont = True
        Me.gvProcessedShots.Appearance.Row.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvProcessedShots.Appearance.Row.Options.UseFont = True
        Me.gvProcessedShots.GridControl = Me.gcProcessedShots
        Me.gvProcessedShots.Name = "gvProcessedShots"
        Me.gvProcessedShots.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvProcessedShots.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvProcessedShots.OptionsBehavior.Editable = False
        Me.gvProcessedShots.OptionsBehavior.ReadOnly = True
        Me.gvProcessedShots.OptionsCustomization.AllowSort = False
        Me.gvProcessedShots.OptionsView.ShowColumnHeaders = False
        Me.gvProcessedShots.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.gvProcessedShots.OptionsView.ShowGroupPanel = False
        Me.gvProcessedShots.OptionsView.ShowIndicator = False
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Location = New System.Drawing.Point(391, 28)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(493, 618)
        Me.LayoutControl1.TabIndex = 26
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(493, 618)
        Me.LayoutControlGroup1.Text = "LayoutControlGroup1"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'dxfrmVerifyWellData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(910, 684)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Controls.Add(Me.gcProcessedShots)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmVerifyWellData"
        Me.Text = "Verify Well Data"
        CType(Me.gcProcessedShots, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvProcessedShots, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gcProcessedShots As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvProcessedShots As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
End Class
