<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmLoadedAssemblies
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmLoadedAssemblies))
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.panel1 = New DevExpress.XtraEditors.PanelControl
        Me.radioGroup1 = New DevExpress.XtraEditors.RadioGroup
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.gccolAssemblyName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gccolVersion = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gccolLocation = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gccolGAC = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gccolCreated = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gccolLastModified = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gccolFileSize = New DevExpress.XtraGrid.Columns.GridColumn
        CType(Me.panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel1.SuspendLayout()
        CType(Me.radioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sbtnOK
        '
        Me.sbtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnOK.Location = New System.Drawing.Point(697, 15)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 14
        Me.sbtnOK.Text = "OK"
        '
        'panel1
        '
        Me.panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.panel1.Controls.Add(Me.radioGroup1)
        Me.panel1.Controls.Add(Me.sbtnOK)
        Me.panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panel1.Location = New System.Drawing.Point(0, 414)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(784, 50)
        Me.panel1.TabIndex = 18
        '
        'radioGroup1
        '
        Me.radioGroup1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.radioGroup1.EditValue = "GridView"
        Me.radioGroup1.Location = New System.Drawing.Point(12, 10)
        Me.radioGroup1.Name = "radioGroup1"
        Me.radioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("GridView", "Grid View"), New DevExpress.XtraEditors.Controls.RadioGroupItem("CardView", "Card View"), New DevExpress.XtraEditors.Controls.RadioGroupItem("LayoutView", "Layout View")})
        Me.radioGroup1.Size = New System.Drawing.Size(345, 28)
        Me.radioGroup1.TabIndex = 0
        Me.radioGroup1.Visible = False
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(784, 414)
        Me.GridControl1.TabIndex = 19
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.gccolAssemblyName, Me.gccolVersion, Me.gccolLocation, Me.gccolGAC, Me.gccolCreated, Me.gccolLastModified, Me.gccolFileSize})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.AllowCellMerge = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'gccolAssemblyName
        '
        Me.gccolAssemblyName.Caption = "Assembly Name"
        Me.gccolAssemblyName.Name = "gccolAssemblyName"
        Me.gccolAssemblyName.OptionsColumn.AllowEdit = False
        Me.gccolAssemblyName.OptionsColumn.ReadOnly = True
        Me.gccolAssemblyName.Tag = "<Null>"
        Me.gccolAssemblyName.Visible = True
        Me.gccolAssemblyName.VisibleIndex = 0
        Me.gccolAssemblyName.Width = 161
        '
        'gccolVersion
        '
        Me.gccolVersion.Caption = "Version"
        Me.gccolVersion.Name = "gccolVersion"
        Me.gccolVersion.OptionsColumn.AllowEdit = False
        Me.gccolVersion.OptionsColumn.ReadOnly = True
        Me.gccolVersion.Tag = "<Null>"
        Me.gccolVersion.Visible = True
        Me.gccolVersion.VisibleIndex = 1
        Me.gccolVersion.Width = 86
        '
        'gccolLocation
        '
        Me.gccolLocation.Caption = "Location"
        Me.gccolLocation.MinWidth = 50
        Me.gccolLocation.Name = "gccolLocation"
        Me.gccolLocation.OptionsColumn.AllowEdit = False
        Me.gccolLocation.OptionsColumn.ReadOnly = True
        Me.gccolLocation.Tag = "<Null>"
        Me.gccolLocation.Visible = True
        Me.gccolLocation.VisibleIndex = 4
        Me.gccolLocation.Width = 254
        '
        'gccolGAC
        '
        Me.gccolGAC.Caption = "Global Assembly Cache"
        Me.gccolGAC.Name = "gccolGAC"
        Me.gccolGAC.OptionsColumn.AllowEdit = False
        Me.gccolGAC.OptionsColumn.ReadOnly = True
        Me.gccolGAC.Tag = False
        Me.gccolGAC.Visible = True
        Me.gccolGAC.VisibleIndex = 3
        Me.gccolGAC.Width = 116
        '
        'gccolCreated
        '
        Me.gccolCreated.Caption = "Created"
        Me.gccolCreated.Name = "gccolCreated"
        Me.gccolCreated.OptionsColumn.AllowEdit = False
        Me.gccolCreated.OptionsColumn.ReadOnly = True
        Me.gccolCreated.Tag = New Date(2007, 12, 14, 21, 38, 42, 915)
        Me.gccolCreated.Visible = True
        Me.gccolCreated.VisibleIndex = 5
        Me.gccolCreated.Width = 95
        '
        'gccolLastModified
        '
        Me.gccolLastModified.Caption = "Last Modified"
        Me.gccolLastModified.Name = "gccolLastModified"
        Me.gccolLastModified.OptionsColumn.AllowEdit = False
        Me.gccolLastModified.OptionsColumn.ReadOnly = True
        Me.gccolLastModified.Tag = New Date(2007, 12, 14, 21, 38, 42, 915)
        Me.gccolLastModified.Visible = True
        Me.gccolLastModified.VisibleIndex = 6
        Me.gccolLastModified.Width = 68
        '
        'gccolFileSize
        '
        Me.gccolFileSize.Caption = "File Size"
        Me.gccolFileSize.Name = "gccolFileSize"
        Me.gccolFileSize.OptionsColumn.AllowEdit = False
        Me.gccolFileSize.OptionsColumn.ReadOnly = True
        Me.gccolFileSize.Visible = True
        Me.gccolFileSize.VisibleIndex = 2
        Me.gccolFileSize.Width = 106
        '
        'dxfrmLoadedAssemblies
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnOK
        Me.ClientSize = New System.Drawing.Size(784, 464)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 500)
        Me.Name = "dxfrmLoadedAssemblies"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "The following assemblies are currently loaded by the application:"
        CType(Me.panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel1.ResumeLayout(False)
        CType(Me.radioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Private WithEvents panel1 As DevExpress.XtraEditors.PanelControl
    Private WithEvents radioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gccolAssemblyName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gccolVersion As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gccolLocation As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gccolGAC As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gccolCreated As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gccolLastModified As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gccolFileSize As DevExpress.XtraGrid.Columns.GridColumn
End Class
