<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmConfidenceLevelBasedCopy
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmConfidenceLevelBasedCopy))
        Me.clbcConfidenceLevels = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.picGraph = New System.Windows.Forms.PictureBox()
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.ceditFirstSelectedPoint = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditLastSelectedPoint = New DevExpress.XtraEditors.CheckEdit()
        Me.lcFirstSelectedPoint = New DevExpress.XtraEditors.LabelControl()
        Me.lcLastSelectedPoint = New DevExpress.XtraEditors.LabelControl()
        Me.rgCountType = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.clbcConfidenceLevels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditFirstSelectedPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditLastSelectedPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgCountType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'clbcConfidenceLevels
        '
        Me.clbcConfidenceLevels.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.clbcConfidenceLevels.HotTrackItems = True
        Me.clbcConfidenceLevels.Location = New System.Drawing.Point(164, 159)
        Me.clbcConfidenceLevels.Name = "clbcConfidenceLevels"
        Me.clbcConfidenceLevels.Size = New System.Drawing.Size(418, 138)
        Me.clbcConfidenceLevels.TabIndex = 0
        '
        'picGraph
        '
        Me.picGraph.Image = CType(resources.GetObject("picGraph.Image"), System.Drawing.Image)
        Me.picGraph.Location = New System.Drawing.Point(12, 12)
        Me.picGraph.Name = "picGraph"
        Me.picGraph.Size = New System.Drawing.Size(128, 128)
        Me.picGraph.TabIndex = 7
        Me.picGraph.TabStop = False
        '
        'sbtnOK
        '
        Me.sbtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnOK.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnOK.Appearance.Options.UseFont = True
        Me.sbtnOK.Location = New System.Drawing.Point(507, 417)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 6
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnCancel.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnCancel.Appearance.Options.UseFont = True
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(426, 417)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 5
        Me.sbtnCancel.Text = "Cancel"
        '
        'ceditFirstSelectedPoint
        '
        Me.ceditFirstSelectedPoint.EditValue = True
        Me.ceditFirstSelectedPoint.Location = New System.Drawing.Point(162, 303)
        Me.ceditFirstSelectedPoint.Name = "ceditFirstSelectedPoint"
        Me.ceditFirstSelectedPoint.Properties.Caption = "The first SELECT-ed point needs to contain  a value, for the Curve-Fit function."
        Me.ceditFirstSelectedPoint.Size = New System.Drawing.Size(420, 19)
        Me.ceditFirstSelectedPoint.TabIndex = 1
        '
        'ceditLastSelectedPoint
        '
        Me.ceditLastSelectedPoint.EditValue = True
        Me.ceditLastSelectedPoint.Location = New System.Drawing.Point(162, 357)
        Me.ceditLastSelectedPoint.Name = "ceditLastSelectedPoint"
        Me.ceditLastSelectedPoint.Properties.Caption = "The last SELECT-ed point needs to contain  a value, for the Curve-Fit function."
        Me.ceditLastSelectedPoint.Size = New System.Drawing.Size(420, 19)
        Me.ceditLastSelectedPoint.TabIndex = 3
        '
        'lcFirstSelectedPoint
        '
        Me.lcFirstSelectedPoint.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcFirstSelectedPoint.Location = New System.Drawing.Point(183, 333)
        Me.lcFirstSelectedPoint.Name = "lcFirstSelectedPoint"
        Me.lcFirstSelectedPoint.Size = New System.Drawing.Size(399, 13)
        Me.lcFirstSelectedPoint.TabIndex = 2
        Me.lcFirstSelectedPoint.Text = "(first SELECT-ed point)"
        '
        'lcLastSelectedPoint
        '
        Me.lcLastSelectedPoint.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcLastSelectedPoint.Location = New System.Drawing.Point(183, 387)
        Me.lcLastSelectedPoint.Name = "lcLastSelectedPoint"
        Me.lcLastSelectedPoint.Size = New System.Drawing.Size(399, 13)
        Me.lcLastSelectedPoint.TabIndex = 4
        Me.lcLastSelectedPoint.Text = "(last SELECT-ed point)"
        '
        'rgCountType
        '
        Me.rgCountType.EditValue = "SSC"
        Me.rgCountType.Location = New System.Drawing.Point(183, 56)
        Me.rgCountType.Name = "rgCountType"
        Me.rgCountType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("RCC", "Rolling Calliper Count"), New DevExpress.XtraEditors.Controls.RadioGroupItem("SSC", "SmartShot Count")})
        Me.rgCountType.Size = New System.Drawing.Size(399, 38)
        Me.rgCountType.TabIndex = 8
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(164, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(418, 26)
        Me.LabelControl1.TabIndex = 7
        Me.LabelControl1.Text = "Choose the type of count that you wish to copy across to the Manually Entered Cou" & _
            "nt column:"
        '
        'LabelControl2
        '
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(164, 114)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(418, 26)
        Me.LabelControl2.TabIndex = 9
        Me.LabelControl2.Text = "The following lists the different types of Confidence Levels found and how many, " & _
            "of each, there are.  Please choose the ones that you wish to copy across:"
        '
        'dxfrmConfidenceLevelBasedCopy
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(594, 452)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.rgCountType)
        Me.Controls.Add(Me.lcLastSelectedPoint)
        Me.Controls.Add(Me.lcFirstSelectedPoint)
        Me.Controls.Add(Me.ceditLastSelectedPoint)
        Me.Controls.Add(Me.ceditFirstSelectedPoint)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.picGraph)
        Me.Controls.Add(Me.clbcConfidenceLevels)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmConfidenceLevelBasedCopy"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Confidence Level-Based Copy"
        CType(Me.clbcConfidenceLevels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGraph, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditFirstSelectedPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditLastSelectedPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgCountType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents clbcConfidenceLevels As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents picGraph As System.Windows.Forms.PictureBox
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ceditFirstSelectedPoint As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditLastSelectedPoint As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lcFirstSelectedPoint As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcLastSelectedPoint As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rgCountType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
End Class
