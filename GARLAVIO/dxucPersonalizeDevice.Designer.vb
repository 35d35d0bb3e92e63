<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxucPersonalizeDevice
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Me.xscRightPanel = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pcRightTop = New DevExpress.XtraEditors.PanelControl
        Me.sbtnLoadInfo = New DevExpress.XtraEditors.SimpleButton
        Me.xtcPersonalizeDevice = New DevExpress.XtraTab.XtraTabControl
        Me.xtpDeviceInfo = New DevExpress.XtraTab.XtraTabPage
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
        Me.pcLeft = New DevExpress.XtraEditors.PanelControl
        Me.picPanel = New System.Windows.Forms.PictureBox
        Me.sbtnGo = New DevExpress.XtraEditors.SimpleButton
        Me.lcFunction = New DevExpress.XtraEditors.LabelControl
        Me.xscRightPanel.SuspendLayout()
        CType(Me.pcRightTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcRightTop.SuspendLayout()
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
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcLeft.SuspendLayout()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'xscRightPanel
        '
        Me.xscRightPanel.Controls.Add(Me.pcRightTop)
        Me.xscRightPanel.Controls.Add(Me.xtcPersonalizeDevice)
        Me.xscRightPanel.Controls.Add(Me.pcLeft)
        Me.xscRightPanel.Location = New System.Drawing.Point(0, 0)
        Me.xscRightPanel.Name = "xscRightPanel"
        Me.xscRightPanel.Size = New System.Drawing.Size(709, 478)
        Me.xscRightPanel.TabIndex = 4
        '
        'pcRightTop
        '
        Me.pcRightTop.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pcRightTop.Appearance.Options.UseBackColor = True
        Me.pcRightTop.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pcRightTop.Controls.Add(Me.sbtnLoadInfo)
        Me.pcRightTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pcRightTop.Location = New System.Drawing.Point(153, 0)
        Me.pcRightTop.Name = "pcRightTop"
        Me.pcRightTop.Size = New System.Drawing.Size(556, 35)
        Me.pcRightTop.TabIndex = 220
        '
        'sbtnLoadInfo
        '
        Me.sbtnLoadInfo.Location = New System.Drawing.Point(5, 5)
        Me.sbtnLoadInfo.Name = "sbtnLoadInfo"
        Me.sbtnLoadInfo.Size = New System.Drawing.Size(162, 23)
        ToolTipTitleItem9.Text = "Load Values from S2S Device"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Attempts to locate a Device Personalization block of data on the S2S unit and, if " & _
            "one exists, downloads data from that block and replaces the contents of the edit" & _
            " fields with that data."
        ToolTipTitleItem10.LeftIndent = 6
        ToolTipTitleItem10.Text = "Please Note: If you have made any edits to any of the edit fields then those edit" & _
            "s will be lost."
        SuperToolTip3.Items.Add(ToolTipTitleItem9)
        SuperToolTip3.Items.Add(ToolTipItem5)
        SuperToolTip3.Items.Add(ToolTipTitleItem10)
        Me.sbtnLoadInfo.SuperTip = SuperToolTip3
        Me.sbtnLoadInfo.TabIndex = 1
        Me.sbtnLoadInfo.Text = "Load Values from S2S Device"
        '
        'xtcPersonalizeDevice
        '
        Me.xtcPersonalizeDevice.Location = New System.Drawing.Point(180, 54)
        Me.xtcPersonalizeDevice.Name = "xtcPersonalizeDevice"
        Me.xtcPersonalizeDevice.SelectedTabPage = Me.xtpDeviceInfo
        Me.xtcPersonalizeDevice.Size = New System.Drawing.Size(510, 412)
        Me.xtcPersonalizeDevice.TabIndex = 2
        Me.xtcPersonalizeDevice.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpDeviceInfo, Me.xtpCompanyInfo, Me.xtpOperatorInfo, Me.xtpOtherInfo})
        '
        'xtpDeviceInfo
        '
        Me.xtpDeviceInfo.Controls.Add(Me.meditDeviceNotes)
        Me.xtpDeviceInfo.Controls.Add(Me.lcPurchaseLeaseDate)
        Me.xtpDeviceInfo.Controls.Add(Me.DateEditPurchaseLeaseDate)
        Me.xtpDeviceInfo.Controls.Add(Me.lcDeviceDescription)
        Me.xtpDeviceInfo.Controls.Add(Me.teditDeviceDescription)
        Me.xtpDeviceInfo.Controls.Add(Me.lcDeviceNotes)
        Me.xtpDeviceInfo.Name = "xtpDeviceInfo"
        Me.xtpDeviceInfo.Size = New System.Drawing.Size(503, 383)
        Me.xtpDeviceInfo.Text = "Device"
        '
        'meditDeviceNotes
        '
        Me.meditDeviceNotes.Location = New System.Drawing.Point(170, 148)
        Me.meditDeviceNotes.Name = "meditDeviceNotes"
        Me.meditDeviceNotes.Properties.MaxLength = 128
        Me.meditDeviceNotes.Size = New System.Drawing.Size(239, 136)
        Me.meditDeviceNotes.TabIndex = 5
        '
        'lcPurchaseLeaseDate
        '
        Me.lcPurchaseLeaseDate.Appearance.Options.UseTextOptions = True
        Me.lcPurchaseLeaseDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcPurchaseLeaseDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcPurchaseLeaseDate.Location = New System.Drawing.Point(43, 99)
        Me.lcPurchaseLeaseDate.Name = "lcPurchaseLeaseDate"
        Me.lcPurchaseLeaseDate.Size = New System.Drawing.Size(120, 13)
        Me.lcPurchaseLeaseDate.TabIndex = 2
        Me.lcPurchaseLeaseDate.Text = "Purchase / Lease Date:"
        '
        'DateEditPurchaseLeaseDate
        '
        Me.DateEditPurchaseLeaseDate.EditValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditPurchaseLeaseDate.Location = New System.Drawing.Point(169, 94)
        Me.DateEditPurchaseLeaseDate.Name = "DateEditPurchaseLeaseDate"
        Me.DateEditPurchaseLeaseDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEditPurchaseLeaseDate.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateEditPurchaseLeaseDate.Properties.Appearance.Options.UseFont = True
        Me.DateEditPurchaseLeaseDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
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
        Me.DateEditPurchaseLeaseDate.Properties.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.Never
        Me.DateEditPurchaseLeaseDate.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEditPurchaseLeaseDate.Properties.VistaEditTime = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEditPurchaseLeaseDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEditPurchaseLeaseDate.Properties.VistaTimeProperties.DisplayFormat.FormatString = "HH:mm:ss"
        Me.DateEditPurchaseLeaseDate.Properties.VistaTimeProperties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditPurchaseLeaseDate.Properties.VistaTimeProperties.EditFormat.FormatString = "HH:mm:ss"
        Me.DateEditPurchaseLeaseDate.Properties.VistaTimeProperties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditPurchaseLeaseDate.Size = New System.Drawing.Size(240, 22)
        Me.DateEditPurchaseLeaseDate.TabIndex = 4
        '
        'lcDeviceDescription
        '
        Me.lcDeviceDescription.Appearance.Options.UseTextOptions = True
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
        Me.teditDeviceDescription.Size = New System.Drawing.Size(240, 20)
        Me.teditDeviceDescription.TabIndex = 3
        '
        'lcDeviceNotes
        '
        Me.lcDeviceNotes.Appearance.Options.UseTextOptions = True
        Me.lcDeviceNotes.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lcDeviceNotes.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcDeviceNotes.Location = New System.Drawing.Point(43, 151)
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
        Me.xtpCompanyInfo.Size = New System.Drawing.Size(503, 383)
        Me.xtpCompanyInfo.Text = "Company"
        '
        'lcCompanyContacts
        '
        Me.lcCompanyContacts.Appearance.Options.UseTextOptions = True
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
        Me.teditCompanyContacts.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyContacts.TabIndex = 16
        '
        'lcCompanyEmailAddresses
        '
        Me.lcCompanyEmailAddresses.Appearance.Options.UseTextOptions = True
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
        Me.teditCompanyEmailAddresses.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyEmailAddresses.TabIndex = 15
        '
        'lcCompanyFaxNumbers
        '
        Me.lcCompanyFaxNumbers.Appearance.Options.UseTextOptions = True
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
        Me.teditCompanyFaxNumbers.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyFaxNumbers.TabIndex = 14
        '
        'lcCompanyTelephoneNumbers
        '
        Me.lcCompanyTelephoneNumbers.Appearance.Options.UseTextOptions = True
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
        Me.teditCompanyTelephoneNumbers.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyTelephoneNumbers.TabIndex = 13
        '
        'lcCompanyPostalZipCode
        '
        Me.lcCompanyPostalZipCode.Appearance.Options.UseTextOptions = True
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
        Me.teditCompanyPostalZipCode.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyPostalZipCode.TabIndex = 12
        '
        'lcCompanyCountry
        '
        Me.lcCompanyCountry.Appearance.Options.UseTextOptions = True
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
        Me.teditCompanyCountry.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyCountry.TabIndex = 11
        '
        'lcCompanyProvinceState
        '
        Me.lcCompanyProvinceState.Appearance.Options.UseTextOptions = True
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
        Me.teditCompanyProvinceState.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyProvinceState.TabIndex = 10
        '
        'lcCompanyCity
        '
        Me.lcCompanyCity.Appearance.Options.UseTextOptions = True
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
        Me.teditCompanyCity.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyCity.TabIndex = 9
        '
        'lcCompanyAddressLine2
        '
        Me.lcCompanyAddressLine2.Appearance.Options.UseTextOptions = True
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
        Me.teditCompanyAddressLine2.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyAddressLine2.TabIndex = 8
        '
        'lcCompanyAddressLine1
        '
        Me.lcCompanyAddressLine1.Appearance.Options.UseTextOptions = True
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
        Me.teditCompanyAddressLine1.Size = New System.Drawing.Size(240, 20)
        Me.teditCompanyAddressLine1.TabIndex = 7
        '
        'lcCompanyName
        '
        Me.lcCompanyName.Appearance.Options.UseTextOptions = True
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
        Me.xtpOperatorInfo.Size = New System.Drawing.Size(503, 383)
        Me.xtpOperatorInfo.Text = "Operator"
        '
        'lcOperatorEmailAddresses
        '
        Me.lcOperatorEmailAddresses.Appearance.Options.UseTextOptions = True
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
        Me.teditOperatorEmailAddresses.Size = New System.Drawing.Size(240, 20)
        Me.teditOperatorEmailAddresses.TabIndex = 20
        '
        'lcOperatorFaxNumbers
        '
        Me.lcOperatorFaxNumbers.Appearance.Options.UseTextOptions = True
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
        Me.teditOperatorFaxNumbers.Size = New System.Drawing.Size(240, 20)
        Me.teditOperatorFaxNumbers.TabIndex = 19
        '
        'lcOperatorTelephoneNumbers
        '
        Me.lcOperatorTelephoneNumbers.Appearance.Options.UseTextOptions = True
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
        Me.teditOperatorTelephoneNumbers.Size = New System.Drawing.Size(240, 20)
        Me.teditOperatorTelephoneNumbers.TabIndex = 18
        '
        'lcOperatorNames
        '
        Me.lcOperatorNames.Appearance.Options.UseTextOptions = True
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
        Me.xtpOtherInfo.Size = New System.Drawing.Size(503, 383)
        Me.xtpOtherInfo.Text = "Other"
        '
        'lcFieldName
        '
        Me.lcFieldName.Appearance.Options.UseTextOptions = True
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
        Me.teditFieldName.Size = New System.Drawing.Size(240, 20)
        Me.teditFieldName.TabIndex = 22
        '
        'lcAreaName
        '
        Me.lcAreaName.Appearance.Options.UseTextOptions = True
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
        Me.teditAreaName.Size = New System.Drawing.Size(240, 20)
        Me.teditAreaName.TabIndex = 21
        '
        'pcLeft
        '
        Me.pcLeft.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pcLeft.Appearance.Options.UseBackColor = True
        Me.pcLeft.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pcLeft.Controls.Add(Me.picPanel)
        Me.pcLeft.Controls.Add(Me.sbtnGo)
        Me.pcLeft.Controls.Add(Me.lcFunction)
        Me.pcLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pcLeft.Location = New System.Drawing.Point(0, 0)
        Me.pcLeft.Name = "pcLeft"
        Me.pcLeft.Size = New System.Drawing.Size(153, 478)
        Me.pcLeft.TabIndex = 15
        '
        'picPanel
        '
        Me.picPanel.Location = New System.Drawing.Point(12, 12)
        Me.picPanel.Name = "picPanel"
        Me.picPanel.Size = New System.Drawing.Size(128, 128)
        Me.picPanel.TabIndex = 10
        Me.picPanel.TabStop = False
        '
        'sbtnGo
        '
        Me.sbtnGo.Location = New System.Drawing.Point(12, 320)
        Me.sbtnGo.Name = "sbtnGo"
        Me.sbtnGo.Size = New System.Drawing.Size(128, 23)
        ToolTipTitleItem11.Text = "Personalize Device"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "This will allow you to erase any existing Device Personalization blocks on the S2" & _
            "S unit, allocate a new block, and store the new/edited information in that newly" & _
            " allocated block."
        SuperToolTip4.Items.Add(ToolTipTitleItem11)
        SuperToolTip4.Items.Add(ToolTipItem6)
        Me.sbtnGo.SuperTip = SuperToolTip4
        Me.sbtnGo.TabIndex = 0
        Me.sbtnGo.Text = "Go!"
        '
        'lcFunction
        '
        Me.lcFunction.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcFunction.Appearance.Options.UseFont = True
        Me.lcFunction.Appearance.Options.UseTextOptions = True
        Me.lcFunction.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcFunction.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lcFunction.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcFunction.Location = New System.Drawing.Point(12, 201)
        Me.lcFunction.Name = "lcFunction"
        Me.lcFunction.Size = New System.Drawing.Size(128, 58)
        Me.lcFunction.TabIndex = 12
        Me.lcFunction.Text = "Personalize Device"
        '
        'dxucPersonalizeDevice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.xscRightPanel)
        Me.Name = "dxucPersonalizeDevice"
        Me.Size = New System.Drawing.Size(709, 478)
        Me.xscRightPanel.ResumeLayout(False)
        CType(Me.pcRightTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcRightTop.ResumeLayout(False)
        CType(Me.xtcPersonalizeDevice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcPersonalizeDevice.ResumeLayout(False)
        Me.xtpDeviceInfo.ResumeLayout(False)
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
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcLeft.ResumeLayout(False)
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents xscRightPanel As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents pcLeft As DevExpress.XtraEditors.PanelControl
    Friend WithEvents picPanel As System.Windows.Forms.PictureBox
    Friend WithEvents sbtnGo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcFunction As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pcRightTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents sbtnLoadInfo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents xtcPersonalizeDevice As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpDeviceInfo As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpCompanyInfo As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpOperatorInfo As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpOtherInfo As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lcPurchaseLeaseDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateEditPurchaseLeaseDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lcDeviceDescription As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditDeviceDescription As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcDeviceNotes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcCompanyName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditCompanyName As DevExpress.XtraEditors.TextEdit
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
    Friend WithEvents lcOperatorEmailAddresses As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditOperatorEmailAddresses As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcOperatorFaxNumbers As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditOperatorFaxNumbers As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcOperatorTelephoneNumbers As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditOperatorTelephoneNumbers As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcOperatorNames As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditOperatorNames As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcFieldName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditFieldName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcAreaName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditAreaName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents meditDeviceNotes As DevExpress.XtraEditors.MemoEdit

End Class
