<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmDeviceInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmDeviceInfo))
        Me.xtcPersonalizeDevice = New DevExpress.XtraTab.XtraTabControl
        Me.xtpDeviceInfo = New DevExpress.XtraTab.XtraTabPage
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.lcFileSaveVersion = New DevExpress.XtraEditors.LabelControl
        Me.lcUnitAddress = New DevExpress.XtraEditors.LabelControl
        Me.lcDeviceName = New DevExpress.XtraEditors.LabelControl
        Me.lcHardwareVersion = New DevExpress.XtraEditors.LabelControl
        Me.lcFirmwareVersion = New DevExpress.XtraEditors.LabelControl
        Me.meditDeviceNotes = New DevExpress.XtraEditors.MemoEdit
        Me.lcPurchaseLeaseDate = New DevExpress.XtraEditors.LabelControl
        Me.DateEditPurchaseLeaseDate = New DevExpress.XtraEditors.DateEdit
        Me.lcDeviceDescription = New DevExpress.XtraEditors.LabelControl
        Me.teditDeviceDescription = New DevExpress.XtraEditors.TextEdit
        Me.lcDeviceNotes = New DevExpress.XtraEditors.LabelControl
        Me.xtpCompanyInfo = New DevExpress.XtraTab.XtraTabPage
        Me.lcCompanyContacts = New DevExpress.XtraEditors.LabelControl
        Me.teditCompanyContacts = New DevExpress.XtraEditors.TextEdit
        Me.lcCompanyEmailAddresses = New DevExpress.XtraEditors.LabelControl
        Me.teditCompanyEmailAddresses = New DevExpress.XtraEditors.TextEdit
        Me.lcCompanyFaxNumbers = New DevExpress.XtraEditors.LabelControl
        Me.teditCompanyFaxNumbers = New DevExpress.XtraEditors.TextEdit
        Me.lcCompanyTelephoneNumbers = New DevExpress.XtraEditors.LabelControl
        Me.teditCompanyTelephoneNumbers = New DevExpress.XtraEditors.TextEdit
        Me.lcCompanyPostalZipCode = New DevExpress.XtraEditors.LabelControl
        Me.teditCompanyPostalZipCode = New DevExpress.XtraEditors.TextEdit
        Me.lcCompanyCountry = New DevExpress.XtraEditors.LabelControl
        Me.teditCompanyCountry = New DevExpress.XtraEditors.TextEdit
        Me.lcCompanyProvinceState = New DevExpress.XtraEditors.LabelControl
        Me.teditCompanyProvinceState = New DevExpress.XtraEditors.TextEdit
        Me.lcCompanyCity = New DevExpress.XtraEditors.LabelControl
        Me.teditCompanyCity = New DevExpress.XtraEditors.TextEdit
        Me.lcCompanyAddressLine2 = New DevExpress.XtraEditors.LabelControl
        Me.teditCompanyAddressLine2 = New DevExpress.XtraEditors.TextEdit
        Me.lcCompanyAddressLine1 = New DevExpress.XtraEditors.LabelControl
        Me.teditCompanyAddressLine1 = New DevExpress.XtraEditors.TextEdit
        Me.lcCompanyName = New DevExpress.XtraEditors.LabelControl
        Me.teditCompanyName = New DevExpress.XtraEditors.TextEdit
        Me.xtpOperatorInfo = New DevExpress.XtraTab.XtraTabPage
        Me.lcOperatorEmailAddresses = New DevExpress.XtraEditors.LabelControl
        Me.teditOperatorEmailAddresses = New DevExpress.XtraEditors.TextEdit
        Me.lcOperatorFaxNumbers = New DevExpress.XtraEditors.LabelControl
        Me.teditOperatorFaxNumbers = New DevExpress.XtraEditors.TextEdit
        Me.lcOperatorTelephoneNumbers = New DevExpress.XtraEditors.LabelControl
        Me.teditOperatorTelephoneNumbers = New DevExpress.XtraEditors.TextEdit
        Me.lcOperatorNames = New DevExpress.XtraEditors.LabelControl
        Me.teditOperatorNames = New DevExpress.XtraEditors.TextEdit
        Me.xtpOtherInfo = New DevExpress.XtraTab.XtraTabPage
        Me.lcFieldName = New DevExpress.XtraEditors.LabelControl
        Me.teditFieldName = New DevExpress.XtraEditors.TextEdit
        Me.lcAreaName = New DevExpress.XtraEditors.LabelControl
        Me.teditAreaName = New DevExpress.XtraEditors.TextEdit
        Me.picPanel = New System.Windows.Forms.PictureBox
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        CType(Me.xtcPersonalizeDevice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcPersonalizeDevice.SuspendLayout()
        Me.xtpDeviceInfo.SuspendLayout()
        CType(Me.meditDeviceNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditPurchaseLeaseDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditPurchaseLeaseDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditDeviceDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpCompanyInfo.SuspendLayout()
        CType(Me.teditCompanyContacts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditCompanyEmailAddresses.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditCompanyFaxNumbers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditCompanyTelephoneNumbers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditCompanyPostalZipCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditCompanyCountry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditCompanyProvinceState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditCompanyCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditCompanyAddressLine2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditCompanyAddressLine1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditCompanyName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpOperatorInfo.SuspendLayout()
        CType(Me.teditOperatorEmailAddresses.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditOperatorFaxNumbers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditOperatorTelephoneNumbers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditOperatorNames.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpOtherInfo.SuspendLayout()
        CType(Me.teditFieldName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditAreaName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'xtcPersonalizeDevice
        '
        Me.xtcPersonalizeDevice.Location = New System.Drawing.Point(179, 12)
        Me.xtcPersonalizeDevice.Name = "xtcPersonalizeDevice"
        Me.xtcPersonalizeDevice.SelectedTabPage = Me.xtpDeviceInfo
        Me.xtcPersonalizeDevice.Size = New System.Drawing.Size(510, 412)
        Me.xtcPersonalizeDevice.TabIndex = 1
        Me.xtcPersonalizeDevice.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpDeviceInfo, Me.xtpCompanyInfo, Me.xtpOperatorInfo, Me.xtpOtherInfo})
        '
        'xtpDeviceInfo
        '
        Me.xtpDeviceInfo.Controls.Add(Me.LabelControl5)
        Me.xtpDeviceInfo.Controls.Add(Me.LabelControl4)
        Me.xtpDeviceInfo.Controls.Add(Me.LabelControl3)
        Me.xtpDeviceInfo.Controls.Add(Me.LabelControl2)
        Me.xtpDeviceInfo.Controls.Add(Me.LabelControl1)
        Me.xtpDeviceInfo.Controls.Add(Me.lcFileSaveVersion)
        Me.xtpDeviceInfo.Controls.Add(Me.lcUnitAddress)
        Me.xtpDeviceInfo.Controls.Add(Me.lcDeviceName)
        Me.xtpDeviceInfo.Controls.Add(Me.lcHardwareVersion)
        Me.xtpDeviceInfo.Controls.Add(Me.lcFirmwareVersion)
        Me.xtpDeviceInfo.Controls.Add(Me.meditDeviceNotes)
        Me.xtpDeviceInfo.Controls.Add(Me.lcPurchaseLeaseDate)
        Me.xtpDeviceInfo.Controls.Add(Me.DateEditPurchaseLeaseDate)
        Me.xtpDeviceInfo.Controls.Add(Me.lcDeviceDescription)
        Me.xtpDeviceInfo.Controls.Add(Me.teditDeviceDescription)
        Me.xtpDeviceInfo.Controls.Add(Me.lcDeviceNotes)
        Me.xtpDeviceInfo.Name = "xtpDeviceInfo"
        Me.xtpDeviceInfo.Size = New System.Drawing.Size(504, 384)
        Me.xtpDeviceInfo.Text = "Device"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.Location = New System.Drawing.Point(164, 350)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(89, 13)
        Me.LabelControl5.TabIndex = 9
        Me.LabelControl5.Text = "Hardware Version:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.Location = New System.Drawing.Point(167, 331)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(86, 13)
        Me.LabelControl4.TabIndex = 9
        Me.LabelControl4.Text = "Firmware Version:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.Location = New System.Drawing.Point(168, 293)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(85, 13)
        Me.LabelControl3.TabIndex = 9
        Me.LabelControl3.Text = "File Save Version:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.Location = New System.Drawing.Point(161, 274)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(92, 13)
        Me.LabelControl2.TabIndex = 9
        Me.LabelControl2.Text = "Bluetooth Address:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.Location = New System.Drawing.Point(111, 255)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(142, 13)
        Me.LabelControl1.TabIndex = 9
        Me.LabelControl1.Text = "Device Name / Serial Number:"
        '
        'lcFileSaveVersion
        '
        Me.lcFileSaveVersion.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcFileSaveVersion.Location = New System.Drawing.Point(259, 293)
        Me.lcFileSaveVersion.Name = "lcFileSaveVersion"
        Me.lcFileSaveVersion.Size = New System.Drawing.Size(82, 13)
        Me.lcFileSaveVersion.TabIndex = 8
        Me.lcFileSaveVersion.Text = "lcFileSaveVersion"
        '
        'lcUnitAddress
        '
        Me.lcUnitAddress.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcUnitAddress.Location = New System.Drawing.Point(259, 274)
        Me.lcUnitAddress.Name = "lcUnitAddress"
        Me.lcUnitAddress.Size = New System.Drawing.Size(65, 13)
        Me.lcUnitAddress.TabIndex = 8
        Me.lcUnitAddress.Text = "lcUnitAddress"
        '
        'lcDeviceName
        '
        Me.lcDeviceName.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcDeviceName.Location = New System.Drawing.Point(259, 255)
        Me.lcDeviceName.Name = "lcDeviceName"
        Me.lcDeviceName.Size = New System.Drawing.Size(79, 13)
        Me.lcDeviceName.TabIndex = 8
        Me.lcDeviceName.Text = "lcDeviceName"
        '
        'lcHardwareVersion
        '
        Me.lcHardwareVersion.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcHardwareVersion.Location = New System.Drawing.Point(259, 350)
        Me.lcHardwareVersion.Name = "lcHardwareVersion"
        Me.lcHardwareVersion.Size = New System.Drawing.Size(89, 13)
        Me.lcHardwareVersion.TabIndex = 8
        Me.lcHardwareVersion.Text = "lcHardwareVersion"
        '
        'lcFirmwareVersion
        '
        Me.lcFirmwareVersion.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcFirmwareVersion.Location = New System.Drawing.Point(259, 331)
        Me.lcFirmwareVersion.Name = "lcFirmwareVersion"
        Me.lcFirmwareVersion.Size = New System.Drawing.Size(104, 13)
        Me.lcFirmwareVersion.TabIndex = 6
        Me.lcFirmwareVersion.Text = "lcFirmwareVersion"
        '
        'meditDeviceNotes
        '
        Me.meditDeviceNotes.Location = New System.Drawing.Point(169, 96)
        Me.meditDeviceNotes.Name = "meditDeviceNotes"
        Me.meditDeviceNotes.Properties.MaxLength = 128
        Me.meditDeviceNotes.Properties.ReadOnly = True
        Me.meditDeviceNotes.Size = New System.Drawing.Size(239, 139)
        Me.meditDeviceNotes.TabIndex = 5
        '
        'lcPurchaseLeaseDate
        '
        Me.lcPurchaseLeaseDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcPurchaseLeaseDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcPurchaseLeaseDate.Location = New System.Drawing.Point(43, 70)
        Me.lcPurchaseLeaseDate.Name = "lcPurchaseLeaseDate"
        Me.lcPurchaseLeaseDate.Size = New System.Drawing.Size(120, 13)
        Me.lcPurchaseLeaseDate.TabIndex = 2
        Me.lcPurchaseLeaseDate.Text = "Purchase / Lease Date:"
        '
        'DateEditPurchaseLeaseDate
        '
        Me.DateEditPurchaseLeaseDate.EditValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditPurchaseLeaseDate.Location = New System.Drawing.Point(169, 68)
        Me.DateEditPurchaseLeaseDate.Name = "DateEditPurchaseLeaseDate"
        Me.DateEditPurchaseLeaseDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEditPurchaseLeaseDate.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateEditPurchaseLeaseDate.Properties.Appearance.Options.UseFont = True
        Me.DateEditPurchaseLeaseDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.DateEditPurchaseLeaseDate.Properties.DisplayFormat.FormatString = "yyyy-MMM-dd"
        Me.DateEditPurchaseLeaseDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditPurchaseLeaseDate.Properties.EditFormat.FormatString = "yyyy-MMM-dd"
        Me.DateEditPurchaseLeaseDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditPurchaseLeaseDate.Properties.HideSelection = False
        Me.DateEditPurchaseLeaseDate.Properties.Mask.EditMask = "yyyy-MMM-dd"
        Me.DateEditPurchaseLeaseDate.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.DateEditPurchaseLeaseDate.Properties.MaxValue = New Date(2099, 12, 31, 23, 59, 59, 0)
        Me.DateEditPurchaseLeaseDate.Properties.MinValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditPurchaseLeaseDate.Properties.NullDate = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditPurchaseLeaseDate.Properties.ReadOnly = True
        Me.DateEditPurchaseLeaseDate.Properties.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.Never
        Me.DateEditPurchaseLeaseDate.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEditPurchaseLeaseDate.Properties.VistaEditTime = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEditPurchaseLeaseDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.DateEditPurchaseLeaseDate.Properties.VistaTimeProperties.DisplayFormat.FormatString = "HH:mm:ss"
        Me.DateEditPurchaseLeaseDate.Properties.VistaTimeProperties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditPurchaseLeaseDate.Properties.VistaTimeProperties.EditFormat.FormatString = "HH:mm:ss"
        Me.DateEditPurchaseLeaseDate.Properties.VistaTimeProperties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditPurchaseLeaseDate.Size = New System.Drawing.Size(240, 22)
        Me.DateEditPurchaseLeaseDate.TabIndex = 4
        '
        'lcDeviceDescription
        '
        Me.lcDeviceDescription.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcDeviceDescription.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcDeviceDescription.Location = New System.Drawing.Point(43, 45)
        Me.lcDeviceDescription.Name = "lcDeviceDescription"
        Me.lcDeviceDescription.Size = New System.Drawing.Size(120, 13)
        Me.lcDeviceDescription.TabIndex = 0
        Me.lcDeviceDescription.Text = "Description:"
        '
        'teditDeviceDescription
        '
        Me.teditDeviceDescription.Location = New System.Drawing.Point(169, 42)
        Me.teditDeviceDescription.Name = "teditDeviceDescription"
        Me.teditDeviceDescription.Properties.MaxLength = 116
        Me.teditDeviceDescription.Properties.ReadOnly = True
        Me.teditDeviceDescription.Size = New System.Drawing.Size(240, 20)
        Me.teditDeviceDescription.TabIndex = 3
        '
        'lcDeviceNotes
        '
        Me.lcDeviceNotes.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcDeviceNotes.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcDeviceNotes.Location = New System.Drawing.Point(43, 95)
        Me.lcDeviceNotes.Name = "lcDeviceNotes"
        Me.lcDeviceNotes.Size = New System.Drawing.Size(120, 13)
        Me.lcDeviceNotes.TabIndex = 4
        Me.lcDeviceNotes.Text = "Notes:"
        '
        'xtpCompanyInfo
        '
        Me.xtpCompanyInfo.Controls.Add(Me.lcCompanyContacts)
        Me.xtpCompanyInfo.Controls.Add(Me.teditCompanyContacts)
        Me.xtpCompanyInfo.Controls.Add(Me.lcCompanyEmailAddresses)
        Me.xtpCompanyInfo.Controls.Add(Me.teditCompanyEmailAddresses)
        Me.xtpCompanyInfo.Controls.Add(Me.lcCompanyFaxNumbers)
        Me.xtpCompanyInfo.Controls.Add(Me.teditCompanyFaxNumbers)
        Me.xtpCompanyInfo.Controls.Add(Me.lcCompanyTelephoneNumbers)
        Me.xtpCompanyInfo.Controls.Add(Me.teditCompanyTelephoneNumbers)
        Me.xtpCompanyInfo.Controls.Add(Me.lcCompanyPostalZipCode)
        Me.xtpCompanyInfo.Controls.Add(Me.teditCompanyPostalZipCode)
        Me.xtpCompanyInfo.Controls.Add(Me.lcCompanyCountry)
        Me.xtpCompanyInfo.Controls.Add(Me.teditCompanyCountry)
        Me.xtpCompanyInfo.Controls.Add(Me.lcCompanyProvinceState)
        Me.xtpCompanyInfo.Controls.Add(Me.teditCompanyProvinceState)
        Me.xtpCompanyInfo.Controls.Add(Me.lcCompanyCity)
        Me.xtpCompanyInfo.Controls.Add(Me.teditCompanyCity)
        Me.xtpCompanyInfo.Controls.Add(Me.lcCompanyAddressLine2)
        Me.xtpCompanyInfo.Controls.Add(Me.teditCompanyAddressLine2)
        Me.xtpCompanyInfo.Controls.Add(Me.lcCompanyAddressLine1)
        Me.xtpCompanyInfo.Controls.Add(Me.teditCompanyAddressLine1)
        Me.xtpCompanyInfo.Controls.Add(Me.lcCompanyName)
        Me.xtpCompanyInfo.Controls.Add(Me.teditCompanyName)
        Me.xtpCompanyInfo.Name = "xtpCompanyInfo"
        Me.xtpCompanyInfo.Size = New System.Drawing.Size(504, 384)
        Me.xtpCompanyInfo.Text = "Company"
        '
        'lcCompanyContacts
        '
        Me.lcCompanyContacts.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcCompanyContacts.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcCompanyContacts.Location = New System.Drawing.Point(66, 305)
        Me.lcCompanyContacts.Name = "lcCompanyContacts"
        Me.lcCompanyContacts.Size = New System.Drawing.Size(120, 13)
        Me.lcCompanyContacts.TabIndex = 26
        Me.lcCompanyContacts.Text = "Contact(s):"
        '
        'teditCompanyContacts
        '
        Me.teditCompanyContacts.Location = New System.Drawing.Point(192, 302)
        Me.teditCompanyContacts.Name = "teditCompanyContacts"
        Me.teditCompanyContacts.Properties.MaxLength = 100
        Me.teditCompanyContacts.Properties.ReadOnly = True
        Me.teditCompanyContacts.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyContacts.TabIndex = 16
        '
        'lcCompanyEmailAddresses
        '
        Me.lcCompanyEmailAddresses.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcCompanyEmailAddresses.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcCompanyEmailAddresses.Location = New System.Drawing.Point(66, 279)
        Me.lcCompanyEmailAddresses.Name = "lcCompanyEmailAddresses"
        Me.lcCompanyEmailAddresses.Size = New System.Drawing.Size(120, 13)
        Me.lcCompanyEmailAddresses.TabIndex = 24
        Me.lcCompanyEmailAddresses.Text = "E-mail Address(es):"
        '
        'teditCompanyEmailAddresses
        '
        Me.teditCompanyEmailAddresses.Location = New System.Drawing.Point(192, 276)
        Me.teditCompanyEmailAddresses.Name = "teditCompanyEmailAddresses"
        Me.teditCompanyEmailAddresses.Properties.MaxLength = 100
        Me.teditCompanyEmailAddresses.Properties.ReadOnly = True
        Me.teditCompanyEmailAddresses.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyEmailAddresses.TabIndex = 15
        '
        'lcCompanyFaxNumbers
        '
        Me.lcCompanyFaxNumbers.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcCompanyFaxNumbers.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcCompanyFaxNumbers.Location = New System.Drawing.Point(66, 253)
        Me.lcCompanyFaxNumbers.Name = "lcCompanyFaxNumbers"
        Me.lcCompanyFaxNumbers.Size = New System.Drawing.Size(120, 13)
        Me.lcCompanyFaxNumbers.TabIndex = 22
        Me.lcCompanyFaxNumbers.Text = "Fax Number(s):"
        '
        'teditCompanyFaxNumbers
        '
        Me.teditCompanyFaxNumbers.Location = New System.Drawing.Point(192, 250)
        Me.teditCompanyFaxNumbers.Name = "teditCompanyFaxNumbers"
        Me.teditCompanyFaxNumbers.Properties.MaxLength = 100
        Me.teditCompanyFaxNumbers.Properties.ReadOnly = True
        Me.teditCompanyFaxNumbers.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyFaxNumbers.TabIndex = 14
        '
        'lcCompanyTelephoneNumbers
        '
        Me.lcCompanyTelephoneNumbers.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcCompanyTelephoneNumbers.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcCompanyTelephoneNumbers.Location = New System.Drawing.Point(66, 227)
        Me.lcCompanyTelephoneNumbers.Name = "lcCompanyTelephoneNumbers"
        Me.lcCompanyTelephoneNumbers.Size = New System.Drawing.Size(120, 13)
        Me.lcCompanyTelephoneNumbers.TabIndex = 20
        Me.lcCompanyTelephoneNumbers.Text = "Telephone Number(s):"
        '
        'teditCompanyTelephoneNumbers
        '
        Me.teditCompanyTelephoneNumbers.Location = New System.Drawing.Point(192, 224)
        Me.teditCompanyTelephoneNumbers.Name = "teditCompanyTelephoneNumbers"
        Me.teditCompanyTelephoneNumbers.Properties.MaxLength = 100
        Me.teditCompanyTelephoneNumbers.Properties.ReadOnly = True
        Me.teditCompanyTelephoneNumbers.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyTelephoneNumbers.TabIndex = 13
        '
        'lcCompanyPostalZipCode
        '
        Me.lcCompanyPostalZipCode.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcCompanyPostalZipCode.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcCompanyPostalZipCode.Location = New System.Drawing.Point(66, 201)
        Me.lcCompanyPostalZipCode.Name = "lcCompanyPostalZipCode"
        Me.lcCompanyPostalZipCode.Size = New System.Drawing.Size(120, 13)
        Me.lcCompanyPostalZipCode.TabIndex = 18
        Me.lcCompanyPostalZipCode.Text = "Postal / Zip Code:"
        '
        'teditCompanyPostalZipCode
        '
        Me.teditCompanyPostalZipCode.Location = New System.Drawing.Point(192, 198)
        Me.teditCompanyPostalZipCode.Name = "teditCompanyPostalZipCode"
        Me.teditCompanyPostalZipCode.Properties.MaxLength = 100
        Me.teditCompanyPostalZipCode.Properties.ReadOnly = True
        Me.teditCompanyPostalZipCode.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyPostalZipCode.TabIndex = 12
        '
        'lcCompanyCountry
        '
        Me.lcCompanyCountry.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcCompanyCountry.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcCompanyCountry.Location = New System.Drawing.Point(66, 175)
        Me.lcCompanyCountry.Name = "lcCompanyCountry"
        Me.lcCompanyCountry.Size = New System.Drawing.Size(120, 13)
        Me.lcCompanyCountry.TabIndex = 16
        Me.lcCompanyCountry.Text = "Country:"
        '
        'teditCompanyCountry
        '
        Me.teditCompanyCountry.Location = New System.Drawing.Point(192, 172)
        Me.teditCompanyCountry.Name = "teditCompanyCountry"
        Me.teditCompanyCountry.Properties.MaxLength = 100
        Me.teditCompanyCountry.Properties.ReadOnly = True
        Me.teditCompanyCountry.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyCountry.TabIndex = 11
        '
        'lcCompanyProvinceState
        '
        Me.lcCompanyProvinceState.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcCompanyProvinceState.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcCompanyProvinceState.Location = New System.Drawing.Point(66, 149)
        Me.lcCompanyProvinceState.Name = "lcCompanyProvinceState"
        Me.lcCompanyProvinceState.Size = New System.Drawing.Size(120, 13)
        Me.lcCompanyProvinceState.TabIndex = 14
        Me.lcCompanyProvinceState.Text = "Province / State:"
        '
        'teditCompanyProvinceState
        '
        Me.teditCompanyProvinceState.Location = New System.Drawing.Point(192, 146)
        Me.teditCompanyProvinceState.Name = "teditCompanyProvinceState"
        Me.teditCompanyProvinceState.Properties.MaxLength = 100
        Me.teditCompanyProvinceState.Properties.ReadOnly = True
        Me.teditCompanyProvinceState.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyProvinceState.TabIndex = 10
        '
        'lcCompanyCity
        '
        Me.lcCompanyCity.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcCompanyCity.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcCompanyCity.Location = New System.Drawing.Point(66, 123)
        Me.lcCompanyCity.Name = "lcCompanyCity"
        Me.lcCompanyCity.Size = New System.Drawing.Size(120, 13)
        Me.lcCompanyCity.TabIndex = 12
        Me.lcCompanyCity.Text = "City:"
        '
        'teditCompanyCity
        '
        Me.teditCompanyCity.Location = New System.Drawing.Point(192, 120)
        Me.teditCompanyCity.Name = "teditCompanyCity"
        Me.teditCompanyCity.Properties.MaxLength = 100
        Me.teditCompanyCity.Properties.ReadOnly = True
        Me.teditCompanyCity.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyCity.TabIndex = 9
        '
        'lcCompanyAddressLine2
        '
        Me.lcCompanyAddressLine2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcCompanyAddressLine2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcCompanyAddressLine2.Location = New System.Drawing.Point(66, 97)
        Me.lcCompanyAddressLine2.Name = "lcCompanyAddressLine2"
        Me.lcCompanyAddressLine2.Size = New System.Drawing.Size(120, 13)
        Me.lcCompanyAddressLine2.TabIndex = 10
        '
        'teditCompanyAddressLine2
        '
        Me.teditCompanyAddressLine2.Location = New System.Drawing.Point(192, 94)
        Me.teditCompanyAddressLine2.Name = "teditCompanyAddressLine2"
        Me.teditCompanyAddressLine2.Properties.MaxLength = 100
        Me.teditCompanyAddressLine2.Properties.ReadOnly = True
        Me.teditCompanyAddressLine2.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyAddressLine2.TabIndex = 8
        '
        'lcCompanyAddressLine1
        '
        Me.lcCompanyAddressLine1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcCompanyAddressLine1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcCompanyAddressLine1.Location = New System.Drawing.Point(66, 71)
        Me.lcCompanyAddressLine1.Name = "lcCompanyAddressLine1"
        Me.lcCompanyAddressLine1.Size = New System.Drawing.Size(120, 13)
        Me.lcCompanyAddressLine1.TabIndex = 8
        Me.lcCompanyAddressLine1.Text = "Address:"
        '
        'teditCompanyAddressLine1
        '
        Me.teditCompanyAddressLine1.Location = New System.Drawing.Point(192, 68)
        Me.teditCompanyAddressLine1.Name = "teditCompanyAddressLine1"
        Me.teditCompanyAddressLine1.Properties.MaxLength = 100
        Me.teditCompanyAddressLine1.Properties.ReadOnly = True
        Me.teditCompanyAddressLine1.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyAddressLine1.TabIndex = 7
        '
        'lcCompanyName
        '
        Me.lcCompanyName.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcCompanyName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcCompanyName.Location = New System.Drawing.Point(66, 45)
        Me.lcCompanyName.Name = "lcCompanyName"
        Me.lcCompanyName.Size = New System.Drawing.Size(120, 13)
        Me.lcCompanyName.TabIndex = 6
        Me.lcCompanyName.Text = "Name:"
        '
        'teditCompanyName
        '
        Me.teditCompanyName.Location = New System.Drawing.Point(192, 42)
        Me.teditCompanyName.Name = "teditCompanyName"
        Me.teditCompanyName.Properties.MaxLength = 100
        Me.teditCompanyName.Properties.ReadOnly = True
        Me.teditCompanyName.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyName.TabIndex = 6
        '
        'xtpOperatorInfo
        '
        Me.xtpOperatorInfo.Controls.Add(Me.lcOperatorEmailAddresses)
        Me.xtpOperatorInfo.Controls.Add(Me.teditOperatorEmailAddresses)
        Me.xtpOperatorInfo.Controls.Add(Me.lcOperatorFaxNumbers)
        Me.xtpOperatorInfo.Controls.Add(Me.teditOperatorFaxNumbers)
        Me.xtpOperatorInfo.Controls.Add(Me.lcOperatorTelephoneNumbers)
        Me.xtpOperatorInfo.Controls.Add(Me.teditOperatorTelephoneNumbers)
        Me.xtpOperatorInfo.Controls.Add(Me.lcOperatorNames)
        Me.xtpOperatorInfo.Controls.Add(Me.teditOperatorNames)
        Me.xtpOperatorInfo.Name = "xtpOperatorInfo"
        Me.xtpOperatorInfo.Size = New System.Drawing.Size(504, 384)
        Me.xtpOperatorInfo.Text = "Operator"
        '
        'lcOperatorEmailAddresses
        '
        Me.lcOperatorEmailAddresses.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcOperatorEmailAddresses.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcOperatorEmailAddresses.Location = New System.Drawing.Point(67, 123)
        Me.lcOperatorEmailAddresses.Name = "lcOperatorEmailAddresses"
        Me.lcOperatorEmailAddresses.Size = New System.Drawing.Size(120, 13)
        Me.lcOperatorEmailAddresses.TabIndex = 46
        Me.lcOperatorEmailAddresses.Text = "E-mail Address(es):"
        '
        'teditOperatorEmailAddresses
        '
        Me.teditOperatorEmailAddresses.Location = New System.Drawing.Point(193, 120)
        Me.teditOperatorEmailAddresses.Name = "teditOperatorEmailAddresses"
        Me.teditOperatorEmailAddresses.Properties.MaxLength = 100
        Me.teditOperatorEmailAddresses.Properties.ReadOnly = True
        Me.teditOperatorEmailAddresses.Size = New System.Drawing.Size(240, 20)
        Me.teditOperatorEmailAddresses.TabIndex = 20
        '
        'lcOperatorFaxNumbers
        '
        Me.lcOperatorFaxNumbers.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcOperatorFaxNumbers.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcOperatorFaxNumbers.Location = New System.Drawing.Point(67, 97)
        Me.lcOperatorFaxNumbers.Name = "lcOperatorFaxNumbers"
        Me.lcOperatorFaxNumbers.Size = New System.Drawing.Size(120, 13)
        Me.lcOperatorFaxNumbers.TabIndex = 44
        Me.lcOperatorFaxNumbers.Text = "Fax Number(s):"
        '
        'teditOperatorFaxNumbers
        '
        Me.teditOperatorFaxNumbers.Location = New System.Drawing.Point(193, 94)
        Me.teditOperatorFaxNumbers.Name = "teditOperatorFaxNumbers"
        Me.teditOperatorFaxNumbers.Properties.MaxLength = 100
        Me.teditOperatorFaxNumbers.Properties.ReadOnly = True
        Me.teditOperatorFaxNumbers.Size = New System.Drawing.Size(240, 20)
        Me.teditOperatorFaxNumbers.TabIndex = 19
        '
        'lcOperatorTelephoneNumbers
        '
        Me.lcOperatorTelephoneNumbers.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcOperatorTelephoneNumbers.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcOperatorTelephoneNumbers.Location = New System.Drawing.Point(67, 71)
        Me.lcOperatorTelephoneNumbers.Name = "lcOperatorTelephoneNumbers"
        Me.lcOperatorTelephoneNumbers.Size = New System.Drawing.Size(120, 13)
        Me.lcOperatorTelephoneNumbers.TabIndex = 42
        Me.lcOperatorTelephoneNumbers.Text = "Telephone Number(s):"
        '
        'teditOperatorTelephoneNumbers
        '
        Me.teditOperatorTelephoneNumbers.Location = New System.Drawing.Point(193, 68)
        Me.teditOperatorTelephoneNumbers.Name = "teditOperatorTelephoneNumbers"
        Me.teditOperatorTelephoneNumbers.Properties.MaxLength = 100
        Me.teditOperatorTelephoneNumbers.Properties.ReadOnly = True
        Me.teditOperatorTelephoneNumbers.Size = New System.Drawing.Size(240, 20)
        Me.teditOperatorTelephoneNumbers.TabIndex = 18
        '
        'lcOperatorNames
        '
        Me.lcOperatorNames.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcOperatorNames.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcOperatorNames.Location = New System.Drawing.Point(67, 45)
        Me.lcOperatorNames.Name = "lcOperatorNames"
        Me.lcOperatorNames.Size = New System.Drawing.Size(120, 13)
        Me.lcOperatorNames.TabIndex = 28
        Me.lcOperatorNames.Text = "Name(s):"
        '
        'teditOperatorNames
        '
        Me.teditOperatorNames.Location = New System.Drawing.Point(193, 42)
        Me.teditOperatorNames.Name = "teditOperatorNames"
        Me.teditOperatorNames.Properties.MaxLength = 100
        Me.teditOperatorNames.Properties.ReadOnly = True
        Me.teditOperatorNames.Size = New System.Drawing.Size(240, 20)
        Me.teditOperatorNames.TabIndex = 17
        '
        'xtpOtherInfo
        '
        Me.xtpOtherInfo.Controls.Add(Me.lcFieldName)
        Me.xtpOtherInfo.Controls.Add(Me.teditFieldName)
        Me.xtpOtherInfo.Controls.Add(Me.lcAreaName)
        Me.xtpOtherInfo.Controls.Add(Me.teditAreaName)
        Me.xtpOtherInfo.Name = "xtpOtherInfo"
        Me.xtpOtherInfo.Size = New System.Drawing.Size(504, 384)
        Me.xtpOtherInfo.Text = "Other"
        '
        'lcFieldName
        '
        Me.lcFieldName.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcFieldName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcFieldName.Location = New System.Drawing.Point(68, 71)
        Me.lcFieldName.Name = "lcFieldName"
        Me.lcFieldName.Size = New System.Drawing.Size(120, 13)
        Me.lcFieldName.TabIndex = 30
        Me.lcFieldName.Text = "Field Name:"
        '
        'teditFieldName
        '
        Me.teditFieldName.Location = New System.Drawing.Point(194, 68)
        Me.teditFieldName.Name = "teditFieldName"
        Me.teditFieldName.Properties.MaxLength = 100
        Me.teditFieldName.Properties.ReadOnly = True
        Me.teditFieldName.Size = New System.Drawing.Size(240, 20)
        Me.teditFieldName.TabIndex = 22
        '
        'lcAreaName
        '
        Me.lcAreaName.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcAreaName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcAreaName.Location = New System.Drawing.Point(68, 45)
        Me.lcAreaName.Name = "lcAreaName"
        Me.lcAreaName.Size = New System.Drawing.Size(120, 13)
        Me.lcAreaName.TabIndex = 28
        Me.lcAreaName.Text = "Area Name:"
        '
        'teditAreaName
        '
        Me.teditAreaName.EditValue = ""
        Me.teditAreaName.Location = New System.Drawing.Point(194, 42)
        Me.teditAreaName.Name = "teditAreaName"
        Me.teditAreaName.Properties.MaxLength = 100
        Me.teditAreaName.Properties.ReadOnly = True
        Me.teditAreaName.Size = New System.Drawing.Size(240, 20)
        Me.teditAreaName.TabIndex = 21
        '
        'picPanel
        '
        Me.picPanel.Image = CType(resources.GetObject("picPanel.Image"), System.Drawing.Image)
        Me.picPanel.Location = New System.Drawing.Point(12, 12)
        Me.picPanel.Name = "picPanel"
        Me.picPanel.Size = New System.Drawing.Size(128, 128)
        Me.picPanel.TabIndex = 11
        Me.picPanel.TabStop = False
        '
        'sbtnOK
        '
        Me.sbtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.sbtnOK.Location = New System.Drawing.Point(608, 442)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 0
        Me.sbtnOK.Text = "OK"
        '
        'dxfrmDeviceInfo
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnOK
        Me.ClientSize = New System.Drawing.Size(699, 477)
        Me.ControlBox = False
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.picPanel)
        Me.Controls.Add(Me.xtcPersonalizeDevice)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmDeviceInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Device Information"
        CType(Me.xtcPersonalizeDevice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcPersonalizeDevice.ResumeLayout(False)
        Me.xtpDeviceInfo.ResumeLayout(False)
        Me.xtpDeviceInfo.PerformLayout()
        CType(Me.meditDeviceNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditPurchaseLeaseDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditPurchaseLeaseDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditDeviceDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpCompanyInfo.ResumeLayout(False)
        CType(Me.teditCompanyContacts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditCompanyEmailAddresses.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditCompanyFaxNumbers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditCompanyTelephoneNumbers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditCompanyPostalZipCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditCompanyCountry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditCompanyProvinceState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditCompanyCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditCompanyAddressLine2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditCompanyAddressLine1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditCompanyName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpOperatorInfo.ResumeLayout(False)
        CType(Me.teditOperatorEmailAddresses.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditOperatorFaxNumbers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditOperatorTelephoneNumbers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditOperatorNames.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpOtherInfo.ResumeLayout(False)
        CType(Me.teditFieldName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditAreaName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents xtcPersonalizeDevice As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpDeviceInfo As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents meditDeviceNotes As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents lcPurchaseLeaseDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateEditPurchaseLeaseDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lcDeviceDescription As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditDeviceDescription As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcDeviceNotes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents xtpCompanyInfo As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lcCompanyContacts As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditCompanyContacts As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcCompanyEmailAddresses As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditCompanyEmailAddresses As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcCompanyFaxNumbers As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditCompanyFaxNumbers As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcCompanyTelephoneNumbers As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditCompanyTelephoneNumbers As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcCompanyPostalZipCode As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditCompanyPostalZipCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcCompanyCountry As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditCompanyCountry As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcCompanyProvinceState As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditCompanyProvinceState As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcCompanyCity As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditCompanyCity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcCompanyAddressLine2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditCompanyAddressLine2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcCompanyAddressLine1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditCompanyAddressLine1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcCompanyName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditCompanyName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents xtpOperatorInfo As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lcOperatorEmailAddresses As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditOperatorEmailAddresses As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcOperatorFaxNumbers As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditOperatorFaxNumbers As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcOperatorTelephoneNumbers As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditOperatorTelephoneNumbers As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcOperatorNames As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditOperatorNames As DevExpress.XtraEditors.TextEdit
    Friend WithEvents xtpOtherInfo As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lcFieldName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditFieldName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcAreaName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditAreaName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents picPanel As System.Windows.Forms.PictureBox
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcFileSaveVersion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcUnitAddress As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcDeviceName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcHardwareVersion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcFirmwareVersion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
End Class
