<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmAboutBox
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmAboutBox))
        Me.meDescription = New DevExpress.XtraEditors.MemoEdit
        Me.lcProductName = New DevExpress.XtraEditors.LabelControl
        Me.lcVersion = New DevExpress.XtraEditors.LabelControl
        Me.lcCopyright = New DevExpress.XtraEditors.LabelControl
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.lcOS = New DevExpress.XtraEditors.LabelControl
        Me.lcPhysicalMemory = New DevExpress.XtraEditors.LabelControl
        Me.lcVirtualMemory = New DevExpress.XtraEditors.LabelControl
        Me.lcLicensedTo = New DevExpress.XtraEditors.LabelControl
        Me.lcCompanyName = New DevExpress.XtraEditors.LabelControl
        Me.sbtnLoadedAssemblies = New DevExpress.XtraEditors.SimpleButton
        Me.lcLicenseType = New DevExpress.XtraEditors.LabelControl
        Me.lcComputerID = New DevExpress.XtraEditors.LabelControl
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        Me.lcSmartShotFeature = New DevExpress.XtraEditors.LabelControl
        Me.lcWizardFeature = New DevExpress.XtraEditors.LabelControl
        CType(Me.meDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'meDescription
        '
        Me.meDescription.EditValue = "Description:"
        Me.meDescription.Location = New System.Drawing.Point(182, 71)
        Me.meDescription.Name = "meDescription"
        Me.meDescription.Properties.ReadOnly = True
        Me.meDescription.Properties.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.meDescription.Size = New System.Drawing.Size(433, 69)
        Me.meDescription.TabIndex = 9
        '
        'lcProductName
        '
        Me.lcProductName.Location = New System.Drawing.Point(183, 14)
        Me.lcProductName.Name = "lcProductName"
        Me.lcProductName.Size = New System.Drawing.Size(67, 13)
        Me.lcProductName.TabIndex = 10
        Me.lcProductName.Text = "Product Name"
        '
        'lcVersion
        '
        Me.lcVersion.Location = New System.Drawing.Point(183, 33)
        Me.lcVersion.Name = "lcVersion"
        Me.lcVersion.Size = New System.Drawing.Size(35, 13)
        Me.lcVersion.TabIndex = 11
        Me.lcVersion.Text = "Version"
        '
        'lcCopyright
        '
        Me.lcCopyright.Location = New System.Drawing.Point(183, 52)
        Me.lcCopyright.Name = "lcCopyright"
        Me.lcCopyright.Size = New System.Drawing.Size(47, 13)
        Me.lcCopyright.TabIndex = 12
        Me.lcCopyright.Text = "Copyright"
        '
        'sbtnOK
        '
        Me.sbtnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnOK.Location = New System.Drawing.Point(541, 417)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 13
        Me.sbtnOK.Text = "OK"
        '
        'lcOS
        '
        Me.lcOS.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lcOS.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lcOS.Location = New System.Drawing.Point(183, 330)
        Me.lcOS.Name = "lcOS"
        Me.lcOS.Size = New System.Drawing.Size(90, 13)
        Me.lcOS.TabIndex = 14
        Me.lcOS.Text = "Operating System:"
        '
        'lcPhysicalMemory
        '
        Me.lcPhysicalMemory.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lcPhysicalMemory.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lcPhysicalMemory.Location = New System.Drawing.Point(183, 349)
        Me.lcPhysicalMemory.Name = "lcPhysicalMemory"
        Me.lcPhysicalMemory.Size = New System.Drawing.Size(83, 13)
        Me.lcPhysicalMemory.TabIndex = 15
        Me.lcPhysicalMemory.Text = "Physical Memory:"
        '
        'lcVirtualMemory
        '
        Me.lcVirtualMemory.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lcVirtualMemory.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lcVirtualMemory.Location = New System.Drawing.Point(183, 368)
        Me.lcVirtualMemory.Name = "lcVirtualMemory"
        Me.lcVirtualMemory.Size = New System.Drawing.Size(75, 13)
        Me.lcVirtualMemory.TabIndex = 16
        Me.lcVirtualMemory.Text = "Virtual Memory:"
        '
        'lcLicensedTo
        '
        Me.lcLicensedTo.Location = New System.Drawing.Point(182, 237)
        Me.lcLicensedTo.Name = "lcLicensedTo"
        Me.lcLicensedTo.Size = New System.Drawing.Size(60, 13)
        Me.lcLicensedTo.TabIndex = 17
        Me.lcLicensedTo.Text = "Licensed To:"
        '
        'lcCompanyName
        '
        Me.lcCompanyName.Location = New System.Drawing.Point(182, 256)
        Me.lcCompanyName.Name = "lcCompanyName"
        Me.lcCompanyName.Size = New System.Drawing.Size(79, 13)
        Me.lcCompanyName.TabIndex = 18
        Me.lcCompanyName.Text = "Company Name:"
        '
        'sbtnLoadedAssemblies
        '
        Me.sbtnLoadedAssemblies.Location = New System.Drawing.Point(183, 417)
        Me.sbtnLoadedAssemblies.Name = "sbtnLoadedAssemblies"
        Me.sbtnLoadedAssemblies.Size = New System.Drawing.Size(122, 23)
        Me.sbtnLoadedAssemblies.TabIndex = 19
        Me.sbtnLoadedAssemblies.Text = "Loaded Assemblies..."
        '
        'lcLicenseType
        '
        Me.lcLicenseType.Location = New System.Drawing.Point(183, 165)
        Me.lcLicenseType.Name = "lcLicenseType"
        Me.lcLicenseType.Size = New System.Drawing.Size(66, 13)
        Me.lcLicenseType.TabIndex = 20
        Me.lcLicenseType.Text = "License Type:"
        '
        'lcComputerID
        '
        Me.lcComputerID.Location = New System.Drawing.Point(182, 293)
        Me.lcComputerID.Name = "lcComputerID"
        Me.lcComputerID.Size = New System.Drawing.Size(65, 13)
        Me.lcComputerID.TabIndex = 21
        Me.lcComputerID.Text = "Computer ID:"
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Image = CType(resources.GetObject("LogoPictureBox.Image"), System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(12, 12)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(128, 128)
        Me.LogoPictureBox.TabIndex = 5
        Me.LogoPictureBox.TabStop = False
        '
        'lcSmartShotFeature
        '
        Me.lcSmartShotFeature.Location = New System.Drawing.Point(182, 184)
        Me.lcSmartShotFeature.Name = "lcSmartShotFeature"
        Me.lcSmartShotFeature.Size = New System.Drawing.Size(95, 13)
        Me.lcSmartShotFeature.TabIndex = 22
        Me.lcSmartShotFeature.Text = "SmartShot Feature:"
        '
        'lcWizardFeature
        '
        Me.lcWizardFeature.Location = New System.Drawing.Point(182, 203)
        Me.lcWizardFeature.Name = "lcWizardFeature"
        Me.lcWizardFeature.Size = New System.Drawing.Size(78, 13)
        Me.lcWizardFeature.TabIndex = 23
        Me.lcWizardFeature.Text = "Wizard Feature:"
        '
        'dxfrmAboutBox
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnOK
        Me.ClientSize = New System.Drawing.Size(634, 452)
        Me.ControlBox = False
        Me.Controls.Add(Me.lcWizardFeature)
        Me.Controls.Add(Me.lcSmartShotFeature)
        Me.Controls.Add(Me.lcComputerID)
        Me.Controls.Add(Me.lcLicenseType)
        Me.Controls.Add(Me.sbtnLoadedAssemblies)
        Me.Controls.Add(Me.lcCompanyName)
        Me.Controls.Add(Me.lcLicensedTo)
        Me.Controls.Add(Me.lcVirtualMemory)
        Me.Controls.Add(Me.lcPhysicalMemory)
        Me.Controls.Add(Me.lcOS)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.lcCopyright)
        Me.Controls.Add(Me.lcVersion)
        Me.Controls.Add(Me.lcProductName)
        Me.Controls.Add(Me.meDescription)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "dxfrmAboutBox"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "dxfrmAboutBox"
        CType(Me.meDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents meDescription As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents lcProductName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcVersion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcCopyright As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcOS As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcPhysicalMemory As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcVirtualMemory As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcLicensedTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcCompanyName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnLoadedAssemblies As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcLicenseType As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcComputerID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcSmartShotFeature As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcWizardFeature As DevExpress.XtraEditors.LabelControl

End Class
