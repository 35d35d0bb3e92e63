Partial Class dxfrmTimeouts
    Inherits DevExpress.XtraEditors.XtraForm

    'Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmTimeouts))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.sbtnMaxTimeouts = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnSlowComm = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnDefaults = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.picDongleStatus = New System.Windows.Forms.PictureBox
        Me.sedit_PAMS_ReadStatus = New DevExpress.XtraEditors.SpinEdit
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.sedit_TOMS_SetTime = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TA_SetTime = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PBMS_SetTime = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PAMS_SetTime = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TOMS_FFSFind = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TA_FFSFind = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PBMS_FFSFind = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PAMS_FFSFind = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TOMS_FFSFree = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TA_FFSFree = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PBMS_FFSFree = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PAMS_FFSFree = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TOMS_FFSAlloc = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TA_FFSAlloc = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PBMS_FFSAlloc = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PAMS_FFSAlloc = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TOMS_FFSWrite = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TA_FFSWrite = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PBMS_FFSWrite = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PAMS_FFSWrite = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TOMS_FFSRead = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TA_FFSRead = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PBMS_FFSRead = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PAMS_FFSRead = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TOMS_ManualAcousticShot = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TA_ManualAcousticShot = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PBMS_ManualAcousticShot = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PAMS_ManualAcousticShot = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.sedit_TOMS_ReadStatus = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TA_ReadStatus = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PBMS_ReadStatus = New DevExpress.XtraEditors.SpinEdit
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.sedit_TOMS_ConnectToDevice = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TA_ConnectToDevice = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PBMS_ConnectToDevice = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PAMS_ConnectToDevice = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.sedit_TOMS_KillConnection = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TA_KillConnection = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PBMS_KillConnection = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PAMS_KillConnection = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TOMS_SetFastMode = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TA_SetFastMode = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PBMS_SetFastMode = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PAMS_SetFastMode = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TOMS_GetDongleAddress = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TA_GetDongleAddress = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PBMS_GetDongleAddress = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PAMS_GetDongleAddress = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TOMS_GetDongleVersion = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TA_GetDongleVersion = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PBMS_GetDongleVersion = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PAMS_GetDongleVersion = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TOMS_ConnectedViaBluetooth = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TA_ConnectedViaBluetooth = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PBMS_ConnectedViaBluetooth = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PAMS_ConnectedViaBluetooth = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TOMS_RebootDongle = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TA_RebootDongle = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PBMS_RebootDongle = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PAMS_RebootDongle = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TOMS_EndCommandMode = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TA_EndCommandMode = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PBMS_EndCommandMode = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PAMS_EndCommandMode = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.sedit_TOMS_SetCommandMode = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_TA_SetCommandMode = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PBMS_SetCommandMode = New DevExpress.XtraEditors.SpinEdit
        Me.sedit_PAMS_SetCommandMode = New DevExpress.XtraEditors.SpinEdit
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.picDongleStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PAMS_ReadStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.sedit_TOMS_SetTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TA_SetTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PBMS_SetTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PAMS_SetTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TOMS_FFSFind.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TA_FFSFind.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PBMS_FFSFind.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PAMS_FFSFind.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TOMS_FFSFree.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TA_FFSFree.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PBMS_FFSFree.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PAMS_FFSFree.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TOMS_FFSAlloc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TA_FFSAlloc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PBMS_FFSAlloc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PAMS_FFSAlloc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TOMS_FFSWrite.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TA_FFSWrite.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PBMS_FFSWrite.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PAMS_FFSWrite.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TOMS_FFSRead.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TA_FFSRead.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PBMS_FFSRead.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PAMS_FFSRead.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TOMS_ManualAcousticShot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TA_ManualAcousticShot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PBMS_ManualAcousticShot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PAMS_ManualAcousticShot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TOMS_ReadStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TA_ReadStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PBMS_ReadStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.sedit_TOMS_ConnectToDevice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TA_ConnectToDevice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PBMS_ConnectToDevice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PAMS_ConnectToDevice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TOMS_KillConnection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TA_KillConnection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PBMS_KillConnection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PAMS_KillConnection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TOMS_SetFastMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TA_SetFastMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PBMS_SetFastMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PAMS_SetFastMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TOMS_GetDongleAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TA_GetDongleAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PBMS_GetDongleAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PAMS_GetDongleAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TOMS_GetDongleVersion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TA_GetDongleVersion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PBMS_GetDongleVersion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PAMS_GetDongleVersion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TOMS_ConnectedViaBluetooth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TA_ConnectedViaBluetooth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PBMS_ConnectedViaBluetooth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PAMS_ConnectedViaBluetooth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TOMS_RebootDongle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TA_RebootDongle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PBMS_RebootDongle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PAMS_RebootDongle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TOMS_EndCommandMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TA_EndCommandMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PBMS_EndCommandMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PAMS_EndCommandMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TOMS_SetCommandMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_TA_SetCommandMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PBMS_SetCommandMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sedit_PAMS_SetCommandMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 9
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.sbtnMaxTimeouts, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.sbtnSlowComm, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.sbtnDefaults, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.sbtnOK, 8, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.sbtnCancel, 7, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(166, 507)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(556, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'sbtnMaxTimeouts
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.sbtnMaxTimeouts, 2)
        Me.sbtnMaxTimeouts.Location = New System.Drawing.Point(223, 3)
        Me.sbtnMaxTimeouts.Name = "sbtnMaxTimeouts"
        Me.sbtnMaxTimeouts.Size = New System.Drawing.Size(104, 23)
        Me.sbtnMaxTimeouts.TabIndex = 4
        Me.sbtnMaxTimeouts.Text = "Max. Timeouts"
        '
        'sbtnSlowComm
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.sbtnSlowComm, 2)
        Me.sbtnSlowComm.Location = New System.Drawing.Point(113, 3)
        Me.sbtnSlowComm.Name = "sbtnSlowComm"
        Me.sbtnSlowComm.Size = New System.Drawing.Size(104, 23)
        Me.sbtnSlowComm.TabIndex = 3
        Me.sbtnSlowComm.Text = "Slow Comm."
        '
        'sbtnDefaults
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.sbtnDefaults, 2)
        Me.sbtnDefaults.Location = New System.Drawing.Point(3, 3)
        Me.sbtnDefaults.Name = "sbtnDefaults"
        Me.sbtnDefaults.Size = New System.Drawing.Size(104, 23)
        Me.sbtnDefaults.TabIndex = 2
        Me.sbtnDefaults.Text = "Restore Defaults"
        '
        'sbtnOK
        '
        Me.sbtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.sbtnOK.Location = New System.Drawing.Point(471, 3)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(82, 23)
        Me.sbtnOK.TabIndex = 1
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(388, 3)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(77, 23)
        Me.sbtnCancel.TabIndex = 0
        Me.sbtnCancel.Text = "Cancel"
        '
        'picDongleStatus
        '
        Me.picDongleStatus.Image = CType(resources.GetObject("picDongleStatus.Image"), System.Drawing.Image)
        Me.picDongleStatus.Location = New System.Drawing.Point(12, 12)
        Me.picDongleStatus.Name = "picDongleStatus"
        Me.picDongleStatus.Size = New System.Drawing.Size(128, 128)
        Me.picDongleStatus.TabIndex = 3
        Me.picDongleStatus.TabStop = False
        '
        'sedit_PAMS_ReadStatus
        '
        Me.sedit_PAMS_ReadStatus.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PAMS_ReadStatus.Location = New System.Drawing.Point(441, 63)
        Me.sedit_PAMS_ReadStatus.Name = "sedit_PAMS_ReadStatus"
        Me.sedit_PAMS_ReadStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PAMS_ReadStatus.Properties.Mask.EditMask = "0000"
        Me.sedit_PAMS_ReadStatus.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PAMS_ReadStatus.Properties.MaxLength = 4
        Me.sedit_PAMS_ReadStatus.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PAMS_ReadStatus.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PAMS_ReadStatus.TabIndex = 8
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl1.Location = New System.Drawing.Point(166, 12)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage2
        Me.XtraTabControl1.Size = New System.Drawing.Size(556, 469)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.LabelControl13)
        Me.XtraTabPage2.Controls.Add(Me.sedit_TOMS_SetTime)
        Me.XtraTabPage2.Controls.Add(Me.sedit_TA_SetTime)
        Me.XtraTabPage2.Controls.Add(Me.sedit_PBMS_SetTime)
        Me.XtraTabPage2.Controls.Add(Me.sedit_PAMS_SetTime)
        Me.XtraTabPage2.Controls.Add(Me.sedit_TOMS_FFSFind)
        Me.XtraTabPage2.Controls.Add(Me.sedit_TA_FFSFind)
        Me.XtraTabPage2.Controls.Add(Me.sedit_PBMS_FFSFind)
        Me.XtraTabPage2.Controls.Add(Me.sedit_PAMS_FFSFind)
        Me.XtraTabPage2.Controls.Add(Me.sedit_TOMS_FFSFree)
        Me.XtraTabPage2.Controls.Add(Me.sedit_TA_FFSFree)
        Me.XtraTabPage2.Controls.Add(Me.sedit_PBMS_FFSFree)
        Me.XtraTabPage2.Controls.Add(Me.sedit_PAMS_FFSFree)
        Me.XtraTabPage2.Controls.Add(Me.sedit_TOMS_FFSAlloc)
        Me.XtraTabPage2.Controls.Add(Me.sedit_TA_FFSAlloc)
        Me.XtraTabPage2.Controls.Add(Me.sedit_PBMS_FFSAlloc)
        Me.XtraTabPage2.Controls.Add(Me.sedit_PAMS_FFSAlloc)
        Me.XtraTabPage2.Controls.Add(Me.sedit_TOMS_FFSWrite)
        Me.XtraTabPage2.Controls.Add(Me.sedit_TA_FFSWrite)
        Me.XtraTabPage2.Controls.Add(Me.sedit_PBMS_FFSWrite)
        Me.XtraTabPage2.Controls.Add(Me.sedit_PAMS_FFSWrite)
        Me.XtraTabPage2.Controls.Add(Me.sedit_TOMS_FFSRead)
        Me.XtraTabPage2.Controls.Add(Me.sedit_TA_FFSRead)
        Me.XtraTabPage2.Controls.Add(Me.sedit_PBMS_FFSRead)
        Me.XtraTabPage2.Controls.Add(Me.sedit_PAMS_FFSRead)
        Me.XtraTabPage2.Controls.Add(Me.sedit_TOMS_ManualAcousticShot)
        Me.XtraTabPage2.Controls.Add(Me.sedit_TA_ManualAcousticShot)
        Me.XtraTabPage2.Controls.Add(Me.sedit_PBMS_ManualAcousticShot)
        Me.XtraTabPage2.Controls.Add(Me.sedit_PAMS_ManualAcousticShot)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl12)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl11)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl10)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl9)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl8)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl7)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl6)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl5)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl4)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl3)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl2)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl1)
        Me.XtraTabPage2.Controls.Add(Me.sedit_TOMS_ReadStatus)
        Me.XtraTabPage2.Controls.Add(Me.sedit_TA_ReadStatus)
        Me.XtraTabPage2.Controls.Add(Me.sedit_PBMS_ReadStatus)
        Me.XtraTabPage2.Controls.Add(Me.sedit_PAMS_ReadStatus)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(551, 444)
        Me.XtraTabPage2.Text = "S2S Communications Timeouts"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LabelControl13.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.Location = New System.Drawing.Point(38, 344)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(489, 82)
        Me.LabelControl13.TabIndex = 44
        Me.LabelControl13.Text = resources.GetString("LabelControl13.Text")
        '
        'sedit_TOMS_SetTime
        '
        Me.sedit_TOMS_SetTime.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sedit_TOMS_SetTime.Location = New System.Drawing.Point(165, 308)
        Me.sedit_TOMS_SetTime.Name = "sedit_TOMS_SetTime"
        Me.sedit_TOMS_SetTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TOMS_SetTime.Properties.Mask.EditMask = "00000"
        Me.sedit_TOMS_SetTime.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TOMS_SetTime.Properties.MaxLength = 5
        Me.sedit_TOMS_SetTime.Properties.MaxValue = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.sedit_TOMS_SetTime.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TOMS_SetTime.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TOMS_SetTime.TabIndex = 40
        '
        'sedit_TA_SetTime
        '
        Me.sedit_TA_SetTime.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_SetTime.Location = New System.Drawing.Point(257, 308)
        Me.sedit_TA_SetTime.Name = "sedit_TA_SetTime"
        Me.sedit_TA_SetTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TA_SetTime.Properties.Mask.EditMask = "00"
        Me.sedit_TA_SetTime.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TA_SetTime.Properties.MaxLength = 2
        Me.sedit_TA_SetTime.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TA_SetTime.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_SetTime.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TA_SetTime.TabIndex = 41
        '
        'sedit_PBMS_SetTime
        '
        Me.sedit_PBMS_SetTime.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PBMS_SetTime.Location = New System.Drawing.Point(349, 308)
        Me.sedit_PBMS_SetTime.Name = "sedit_PBMS_SetTime"
        Me.sedit_PBMS_SetTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PBMS_SetTime.Properties.Mask.EditMask = "0000"
        Me.sedit_PBMS_SetTime.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PBMS_SetTime.Properties.MaxLength = 4
        Me.sedit_PBMS_SetTime.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PBMS_SetTime.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PBMS_SetTime.TabIndex = 42
        '
        'sedit_PAMS_SetTime
        '
        Me.sedit_PAMS_SetTime.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PAMS_SetTime.Location = New System.Drawing.Point(441, 308)
        Me.sedit_PAMS_SetTime.Name = "sedit_PAMS_SetTime"
        Me.sedit_PAMS_SetTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PAMS_SetTime.Properties.Mask.EditMask = "0000"
        Me.sedit_PAMS_SetTime.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PAMS_SetTime.Properties.MaxLength = 4
        Me.sedit_PAMS_SetTime.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PAMS_SetTime.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PAMS_SetTime.TabIndex = 43
        '
        'sedit_TOMS_FFSFind
        '
        Me.sedit_TOMS_FFSFind.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sedit_TOMS_FFSFind.Location = New System.Drawing.Point(165, 273)
        Me.sedit_TOMS_FFSFind.Name = "sedit_TOMS_FFSFind"
        Me.sedit_TOMS_FFSFind.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TOMS_FFSFind.Properties.Mask.EditMask = "00000"
        Me.sedit_TOMS_FFSFind.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TOMS_FFSFind.Properties.MaxLength = 5
        Me.sedit_TOMS_FFSFind.Properties.MaxValue = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.sedit_TOMS_FFSFind.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TOMS_FFSFind.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TOMS_FFSFind.TabIndex = 35
        '
        'sedit_TA_FFSFind
        '
        Me.sedit_TA_FFSFind.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_FFSFind.Location = New System.Drawing.Point(257, 273)
        Me.sedit_TA_FFSFind.Name = "sedit_TA_FFSFind"
        Me.sedit_TA_FFSFind.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TA_FFSFind.Properties.Mask.EditMask = "00"
        Me.sedit_TA_FFSFind.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TA_FFSFind.Properties.MaxLength = 2
        Me.sedit_TA_FFSFind.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TA_FFSFind.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_FFSFind.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TA_FFSFind.TabIndex = 36
        '
        'sedit_PBMS_FFSFind
        '
        Me.sedit_PBMS_FFSFind.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PBMS_FFSFind.Location = New System.Drawing.Point(349, 273)
        Me.sedit_PBMS_FFSFind.Name = "sedit_PBMS_FFSFind"
        Me.sedit_PBMS_FFSFind.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PBMS_FFSFind.Properties.Mask.EditMask = "0000"
        Me.sedit_PBMS_FFSFind.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PBMS_FFSFind.Properties.MaxLength = 4
        Me.sedit_PBMS_FFSFind.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PBMS_FFSFind.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PBMS_FFSFind.TabIndex = 37
        '
        'sedit_PAMS_FFSFind
        '
        Me.sedit_PAMS_FFSFind.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PAMS_FFSFind.Location = New System.Drawing.Point(441, 273)
        Me.sedit_PAMS_FFSFind.Name = "sedit_PAMS_FFSFind"
        Me.sedit_PAMS_FFSFind.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PAMS_FFSFind.Properties.Mask.EditMask = "0000"
        Me.sedit_PAMS_FFSFind.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PAMS_FFSFind.Properties.MaxLength = 4
        Me.sedit_PAMS_FFSFind.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PAMS_FFSFind.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PAMS_FFSFind.TabIndex = 38
        '
        'sedit_TOMS_FFSFree
        '
        Me.sedit_TOMS_FFSFree.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sedit_TOMS_FFSFree.Location = New System.Drawing.Point(165, 238)
        Me.sedit_TOMS_FFSFree.Name = "sedit_TOMS_FFSFree"
        Me.sedit_TOMS_FFSFree.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TOMS_FFSFree.Properties.Mask.EditMask = "00000"
        Me.sedit_TOMS_FFSFree.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TOMS_FFSFree.Properties.MaxLength = 5
        Me.sedit_TOMS_FFSFree.Properties.MaxValue = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.sedit_TOMS_FFSFree.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TOMS_FFSFree.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TOMS_FFSFree.TabIndex = 30
        '
        'sedit_TA_FFSFree
        '
        Me.sedit_TA_FFSFree.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_FFSFree.Location = New System.Drawing.Point(257, 238)
        Me.sedit_TA_FFSFree.Name = "sedit_TA_FFSFree"
        Me.sedit_TA_FFSFree.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TA_FFSFree.Properties.Mask.EditMask = "00"
        Me.sedit_TA_FFSFree.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TA_FFSFree.Properties.MaxLength = 2
        Me.sedit_TA_FFSFree.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TA_FFSFree.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_FFSFree.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TA_FFSFree.TabIndex = 31
        '
        'sedit_PBMS_FFSFree
        '
        Me.sedit_PBMS_FFSFree.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PBMS_FFSFree.Location = New System.Drawing.Point(349, 238)
        Me.sedit_PBMS_FFSFree.Name = "sedit_PBMS_FFSFree"
        Me.sedit_PBMS_FFSFree.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PBMS_FFSFree.Properties.Mask.EditMask = "0000"
        Me.sedit_PBMS_FFSFree.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PBMS_FFSFree.Properties.MaxLength = 4
        Me.sedit_PBMS_FFSFree.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PBMS_FFSFree.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PBMS_FFSFree.TabIndex = 32
        '
        'sedit_PAMS_FFSFree
        '
        Me.sedit_PAMS_FFSFree.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PAMS_FFSFree.Location = New System.Drawing.Point(441, 238)
        Me.sedit_PAMS_FFSFree.Name = "sedit_PAMS_FFSFree"
        Me.sedit_PAMS_FFSFree.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PAMS_FFSFree.Properties.Mask.EditMask = "0000"
        Me.sedit_PAMS_FFSFree.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PAMS_FFSFree.Properties.MaxLength = 4
        Me.sedit_PAMS_FFSFree.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PAMS_FFSFree.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PAMS_FFSFree.TabIndex = 33
        '
        'sedit_TOMS_FFSAlloc
        '
        Me.sedit_TOMS_FFSAlloc.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sedit_TOMS_FFSAlloc.Location = New System.Drawing.Point(165, 203)
        Me.sedit_TOMS_FFSAlloc.Name = "sedit_TOMS_FFSAlloc"
        Me.sedit_TOMS_FFSAlloc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TOMS_FFSAlloc.Properties.Mask.EditMask = "00000"
        Me.sedit_TOMS_FFSAlloc.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TOMS_FFSAlloc.Properties.MaxLength = 5
        Me.sedit_TOMS_FFSAlloc.Properties.MaxValue = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.sedit_TOMS_FFSAlloc.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TOMS_FFSAlloc.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TOMS_FFSAlloc.TabIndex = 25
        '
        'sedit_TA_FFSAlloc
        '
        Me.sedit_TA_FFSAlloc.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_FFSAlloc.Location = New System.Drawing.Point(257, 203)
        Me.sedit_TA_FFSAlloc.Name = "sedit_TA_FFSAlloc"
        Me.sedit_TA_FFSAlloc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TA_FFSAlloc.Properties.Mask.EditMask = "00"
        Me.sedit_TA_FFSAlloc.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TA_FFSAlloc.Properties.MaxLength = 2
        Me.sedit_TA_FFSAlloc.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TA_FFSAlloc.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_FFSAlloc.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TA_FFSAlloc.TabIndex = 26
        '
        'sedit_PBMS_FFSAlloc
        '
        Me.sedit_PBMS_FFSAlloc.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PBMS_FFSAlloc.Location = New System.Drawing.Point(349, 203)
        Me.sedit_PBMS_FFSAlloc.Name = "sedit_PBMS_FFSAlloc"
        Me.sedit_PBMS_FFSAlloc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PBMS_FFSAlloc.Properties.Mask.EditMask = "0000"
        Me.sedit_PBMS_FFSAlloc.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PBMS_FFSAlloc.Properties.MaxLength = 4
        Me.sedit_PBMS_FFSAlloc.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PBMS_FFSAlloc.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PBMS_FFSAlloc.TabIndex = 27
        '
        'sedit_PAMS_FFSAlloc
        '
        Me.sedit_PAMS_FFSAlloc.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PAMS_FFSAlloc.Location = New System.Drawing.Point(441, 203)
        Me.sedit_PAMS_FFSAlloc.Name = "sedit_PAMS_FFSAlloc"
        Me.sedit_PAMS_FFSAlloc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PAMS_FFSAlloc.Properties.Mask.EditMask = "0000"
        Me.sedit_PAMS_FFSAlloc.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PAMS_FFSAlloc.Properties.MaxLength = 4
        Me.sedit_PAMS_FFSAlloc.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PAMS_FFSAlloc.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PAMS_FFSAlloc.TabIndex = 28
        '
        'sedit_TOMS_FFSWrite
        '
        Me.sedit_TOMS_FFSWrite.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sedit_TOMS_FFSWrite.Location = New System.Drawing.Point(165, 168)
        Me.sedit_TOMS_FFSWrite.Name = "sedit_TOMS_FFSWrite"
        Me.sedit_TOMS_FFSWrite.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TOMS_FFSWrite.Properties.Mask.EditMask = "00000"
        Me.sedit_TOMS_FFSWrite.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TOMS_FFSWrite.Properties.MaxLength = 5
        Me.sedit_TOMS_FFSWrite.Properties.MaxValue = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.sedit_TOMS_FFSWrite.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TOMS_FFSWrite.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TOMS_FFSWrite.TabIndex = 20
        '
        'sedit_TA_FFSWrite
        '
        Me.sedit_TA_FFSWrite.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_FFSWrite.Location = New System.Drawing.Point(257, 168)
        Me.sedit_TA_FFSWrite.Name = "sedit_TA_FFSWrite"
        Me.sedit_TA_FFSWrite.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TA_FFSWrite.Properties.Mask.EditMask = "00"
        Me.sedit_TA_FFSWrite.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TA_FFSWrite.Properties.MaxLength = 2
        Me.sedit_TA_FFSWrite.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TA_FFSWrite.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_FFSWrite.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TA_FFSWrite.TabIndex = 21
        '
        'sedit_PBMS_FFSWrite
        '
        Me.sedit_PBMS_FFSWrite.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PBMS_FFSWrite.Location = New System.Drawing.Point(349, 168)
        Me.sedit_PBMS_FFSWrite.Name = "sedit_PBMS_FFSWrite"
        Me.sedit_PBMS_FFSWrite.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PBMS_FFSWrite.Properties.Mask.EditMask = "0000"
        Me.sedit_PBMS_FFSWrite.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PBMS_FFSWrite.Properties.MaxLength = 4
        Me.sedit_PBMS_FFSWrite.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PBMS_FFSWrite.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PBMS_FFSWrite.TabIndex = 22
        '
        'sedit_PAMS_FFSWrite
        '
        Me.sedit_PAMS_FFSWrite.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PAMS_FFSWrite.Location = New System.Drawing.Point(441, 168)
        Me.sedit_PAMS_FFSWrite.Name = "sedit_PAMS_FFSWrite"
        Me.sedit_PAMS_FFSWrite.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PAMS_FFSWrite.Properties.Mask.EditMask = "0000"
        Me.sedit_PAMS_FFSWrite.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PAMS_FFSWrite.Properties.MaxLength = 4
        Me.sedit_PAMS_FFSWrite.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PAMS_FFSWrite.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PAMS_FFSWrite.TabIndex = 23
        '
        'sedit_TOMS_FFSRead
        '
        Me.sedit_TOMS_FFSRead.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sedit_TOMS_FFSRead.Location = New System.Drawing.Point(165, 133)
        Me.sedit_TOMS_FFSRead.Name = "sedit_TOMS_FFSRead"
        Me.sedit_TOMS_FFSRead.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TOMS_FFSRead.Properties.Mask.EditMask = "00000"
        Me.sedit_TOMS_FFSRead.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TOMS_FFSRead.Properties.MaxLength = 5
        Me.sedit_TOMS_FFSRead.Properties.MaxValue = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.sedit_TOMS_FFSRead.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TOMS_FFSRead.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TOMS_FFSRead.TabIndex = 15
        '
        'sedit_TA_FFSRead
        '
        Me.sedit_TA_FFSRead.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_FFSRead.Location = New System.Drawing.Point(257, 133)
        Me.sedit_TA_FFSRead.Name = "sedit_TA_FFSRead"
        Me.sedit_TA_FFSRead.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TA_FFSRead.Properties.Mask.EditMask = "00"
        Me.sedit_TA_FFSRead.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TA_FFSRead.Properties.MaxLength = 2
        Me.sedit_TA_FFSRead.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TA_FFSRead.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_FFSRead.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TA_FFSRead.TabIndex = 16
        '
        'sedit_PBMS_FFSRead
        '
        Me.sedit_PBMS_FFSRead.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PBMS_FFSRead.Location = New System.Drawing.Point(349, 133)
        Me.sedit_PBMS_FFSRead.Name = "sedit_PBMS_FFSRead"
        Me.sedit_PBMS_FFSRead.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PBMS_FFSRead.Properties.Mask.EditMask = "0000"
        Me.sedit_PBMS_FFSRead.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PBMS_FFSRead.Properties.MaxLength = 4
        Me.sedit_PBMS_FFSRead.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PBMS_FFSRead.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PBMS_FFSRead.TabIndex = 17
        '
        'sedit_PAMS_FFSRead
        '
        Me.sedit_PAMS_FFSRead.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PAMS_FFSRead.Location = New System.Drawing.Point(441, 133)
        Me.sedit_PAMS_FFSRead.Name = "sedit_PAMS_FFSRead"
        Me.sedit_PAMS_FFSRead.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PAMS_FFSRead.Properties.Mask.EditMask = "0000"
        Me.sedit_PAMS_FFSRead.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PAMS_FFSRead.Properties.MaxLength = 4
        Me.sedit_PAMS_FFSRead.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PAMS_FFSRead.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PAMS_FFSRead.TabIndex = 18
        '
        'sedit_TOMS_ManualAcousticShot
        '
        Me.sedit_TOMS_ManualAcousticShot.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sedit_TOMS_ManualAcousticShot.Location = New System.Drawing.Point(165, 98)
        Me.sedit_TOMS_ManualAcousticShot.Name = "sedit_TOMS_ManualAcousticShot"
        Me.sedit_TOMS_ManualAcousticShot.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TOMS_ManualAcousticShot.Properties.Mask.EditMask = "00000"
        Me.sedit_TOMS_ManualAcousticShot.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TOMS_ManualAcousticShot.Properties.MaxLength = 5
        Me.sedit_TOMS_ManualAcousticShot.Properties.MaxValue = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.sedit_TOMS_ManualAcousticShot.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TOMS_ManualAcousticShot.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TOMS_ManualAcousticShot.TabIndex = 10
        '
        'sedit_TA_ManualAcousticShot
        '
        Me.sedit_TA_ManualAcousticShot.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_ManualAcousticShot.Location = New System.Drawing.Point(257, 98)
        Me.sedit_TA_ManualAcousticShot.Name = "sedit_TA_ManualAcousticShot"
        Me.sedit_TA_ManualAcousticShot.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TA_ManualAcousticShot.Properties.Mask.EditMask = "00"
        Me.sedit_TA_ManualAcousticShot.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TA_ManualAcousticShot.Properties.MaxLength = 2
        Me.sedit_TA_ManualAcousticShot.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TA_ManualAcousticShot.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_ManualAcousticShot.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TA_ManualAcousticShot.TabIndex = 11
        '
        'sedit_PBMS_ManualAcousticShot
        '
        Me.sedit_PBMS_ManualAcousticShot.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PBMS_ManualAcousticShot.Location = New System.Drawing.Point(349, 98)
        Me.sedit_PBMS_ManualAcousticShot.Name = "sedit_PBMS_ManualAcousticShot"
        Me.sedit_PBMS_ManualAcousticShot.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PBMS_ManualAcousticShot.Properties.Mask.EditMask = "0000"
        Me.sedit_PBMS_ManualAcousticShot.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PBMS_ManualAcousticShot.Properties.MaxLength = 4
        Me.sedit_PBMS_ManualAcousticShot.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PBMS_ManualAcousticShot.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PBMS_ManualAcousticShot.TabIndex = 12
        '
        'sedit_PAMS_ManualAcousticShot
        '
        Me.sedit_PAMS_ManualAcousticShot.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PAMS_ManualAcousticShot.Location = New System.Drawing.Point(441, 98)
        Me.sedit_PAMS_ManualAcousticShot.Name = "sedit_PAMS_ManualAcousticShot"
        Me.sedit_PAMS_ManualAcousticShot.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PAMS_ManualAcousticShot.Properties.Mask.EditMask = "0000"
        Me.sedit_PAMS_ManualAcousticShot.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PAMS_ManualAcousticShot.Properties.MaxLength = 4
        Me.sedit_PAMS_ManualAcousticShot.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PAMS_ManualAcousticShot.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PAMS_ManualAcousticShot.TabIndex = 13
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl12.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LabelControl12.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.Location = New System.Drawing.Point(441, 12)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(86, 45)
        Me.LabelControl12.TabIndex = 3
        Me.LabelControl12.Text = "Pad After (milli - seconds)"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl11.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LabelControl11.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.Location = New System.Drawing.Point(349, 12)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(86, 45)
        Me.LabelControl11.TabIndex = 2
        Me.LabelControl11.Text = "Pad Before (milli - seconds)"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl10.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LabelControl10.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.Location = New System.Drawing.Point(257, 12)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(86, 45)
        Me.LabelControl10.TabIndex = 1
        Me.LabelControl10.Text = "Total Attempts (cascaded*)"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl9.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LabelControl9.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.Location = New System.Drawing.Point(165, 12)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(86, 45)
        Me.LabelControl9.TabIndex = 0
        Me.LabelControl9.Text = "Timeout (milli - seconds)"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(38, 311)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl8.TabIndex = 39
        Me.LabelControl8.Text = "Set Time:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(38, 276)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl7.TabIndex = 34
        Me.LabelControl7.Text = "FFS Find:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(38, 241)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl6.TabIndex = 29
        Me.LabelControl6.Text = "FFS Free:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(38, 206)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl5.TabIndex = 24
        Me.LabelControl5.Text = "FFS Alloc(ate):"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(38, 171)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl4.TabIndex = 19
        Me.LabelControl4.Text = "FFS Write:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(38, 136)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl3.TabIndex = 14
        Me.LabelControl3.Text = "FFS Read:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(38, 101)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(119, 13)
        Me.LabelControl2.TabIndex = 9
        Me.LabelControl2.Text = "Manual Shot (Ac. / Cal.):"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(38, 66)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl1.TabIndex = 4
        Me.LabelControl1.Text = "Read Status:"
        '
        'sedit_TOMS_ReadStatus
        '
        Me.sedit_TOMS_ReadStatus.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sedit_TOMS_ReadStatus.Location = New System.Drawing.Point(165, 63)
        Me.sedit_TOMS_ReadStatus.Name = "sedit_TOMS_ReadStatus"
        Me.sedit_TOMS_ReadStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TOMS_ReadStatus.Properties.Mask.EditMask = "00000"
        Me.sedit_TOMS_ReadStatus.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TOMS_ReadStatus.Properties.MaxLength = 5
        Me.sedit_TOMS_ReadStatus.Properties.MaxValue = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.sedit_TOMS_ReadStatus.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TOMS_ReadStatus.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TOMS_ReadStatus.TabIndex = 5
        '
        'sedit_TA_ReadStatus
        '
        Me.sedit_TA_ReadStatus.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_ReadStatus.Location = New System.Drawing.Point(257, 63)
        Me.sedit_TA_ReadStatus.Name = "sedit_TA_ReadStatus"
        Me.sedit_TA_ReadStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TA_ReadStatus.Properties.Mask.EditMask = "00"
        Me.sedit_TA_ReadStatus.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TA_ReadStatus.Properties.MaxLength = 2
        Me.sedit_TA_ReadStatus.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TA_ReadStatus.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_ReadStatus.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TA_ReadStatus.TabIndex = 6
        '
        'sedit_PBMS_ReadStatus
        '
        Me.sedit_PBMS_ReadStatus.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PBMS_ReadStatus.Location = New System.Drawing.Point(349, 63)
        Me.sedit_PBMS_ReadStatus.Name = "sedit_PBMS_ReadStatus"
        Me.sedit_PBMS_ReadStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PBMS_ReadStatus.Properties.Mask.EditMask = "0000"
        Me.sedit_PBMS_ReadStatus.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PBMS_ReadStatus.Properties.MaxLength = 4
        Me.sedit_PBMS_ReadStatus.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PBMS_ReadStatus.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PBMS_ReadStatus.TabIndex = 7
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.sedit_TOMS_ConnectToDevice)
        Me.XtraTabPage1.Controls.Add(Me.sedit_TA_ConnectToDevice)
        Me.XtraTabPage1.Controls.Add(Me.sedit_PBMS_ConnectToDevice)
        Me.XtraTabPage1.Controls.Add(Me.sedit_PAMS_ConnectToDevice)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl26)
        Me.XtraTabPage1.Controls.Add(Me.sedit_TOMS_KillConnection)
        Me.XtraTabPage1.Controls.Add(Me.sedit_TA_KillConnection)
        Me.XtraTabPage1.Controls.Add(Me.sedit_PBMS_KillConnection)
        Me.XtraTabPage1.Controls.Add(Me.sedit_PAMS_KillConnection)
        Me.XtraTabPage1.Controls.Add(Me.sedit_TOMS_SetFastMode)
        Me.XtraTabPage1.Controls.Add(Me.sedit_TA_SetFastMode)
        Me.XtraTabPage1.Controls.Add(Me.sedit_PBMS_SetFastMode)
        Me.XtraTabPage1.Controls.Add(Me.sedit_PAMS_SetFastMode)
        Me.XtraTabPage1.Controls.Add(Me.sedit_TOMS_GetDongleAddress)
        Me.XtraTabPage1.Controls.Add(Me.sedit_TA_GetDongleAddress)
        Me.XtraTabPage1.Controls.Add(Me.sedit_PBMS_GetDongleAddress)
        Me.XtraTabPage1.Controls.Add(Me.sedit_PAMS_GetDongleAddress)
        Me.XtraTabPage1.Controls.Add(Me.sedit_TOMS_GetDongleVersion)
        Me.XtraTabPage1.Controls.Add(Me.sedit_TA_GetDongleVersion)
        Me.XtraTabPage1.Controls.Add(Me.sedit_PBMS_GetDongleVersion)
        Me.XtraTabPage1.Controls.Add(Me.sedit_PAMS_GetDongleVersion)
        Me.XtraTabPage1.Controls.Add(Me.sedit_TOMS_ConnectedViaBluetooth)
        Me.XtraTabPage1.Controls.Add(Me.sedit_TA_ConnectedViaBluetooth)
        Me.XtraTabPage1.Controls.Add(Me.sedit_PBMS_ConnectedViaBluetooth)
        Me.XtraTabPage1.Controls.Add(Me.sedit_PAMS_ConnectedViaBluetooth)
        Me.XtraTabPage1.Controls.Add(Me.sedit_TOMS_RebootDongle)
        Me.XtraTabPage1.Controls.Add(Me.sedit_TA_RebootDongle)
        Me.XtraTabPage1.Controls.Add(Me.sedit_PBMS_RebootDongle)
        Me.XtraTabPage1.Controls.Add(Me.sedit_PAMS_RebootDongle)
        Me.XtraTabPage1.Controls.Add(Me.sedit_TOMS_EndCommandMode)
        Me.XtraTabPage1.Controls.Add(Me.sedit_TA_EndCommandMode)
        Me.XtraTabPage1.Controls.Add(Me.sedit_PBMS_EndCommandMode)
        Me.XtraTabPage1.Controls.Add(Me.sedit_PAMS_EndCommandMode)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl14)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl15)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl16)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl17)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl18)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl19)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl20)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl21)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl22)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl23)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl24)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl25)
        Me.XtraTabPage1.Controls.Add(Me.sedit_TOMS_SetCommandMode)
        Me.XtraTabPage1.Controls.Add(Me.sedit_TA_SetCommandMode)
        Me.XtraTabPage1.Controls.Add(Me.sedit_PBMS_SetCommandMode)
        Me.XtraTabPage1.Controls.Add(Me.sedit_PAMS_SetCommandMode)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(550, 441)
        Me.XtraTabPage1.Text = "S2S Bluetooth Dongle Timeouts"
        '
        'sedit_TOMS_ConnectToDevice
        '
        Me.sedit_TOMS_ConnectToDevice.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sedit_TOMS_ConnectToDevice.Location = New System.Drawing.Point(156, 305)
        Me.sedit_TOMS_ConnectToDevice.Name = "sedit_TOMS_ConnectToDevice"
        Me.sedit_TOMS_ConnectToDevice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TOMS_ConnectToDevice.Properties.Mask.EditMask = "00000"
        Me.sedit_TOMS_ConnectToDevice.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TOMS_ConnectToDevice.Properties.MaxLength = 5
        Me.sedit_TOMS_ConnectToDevice.Properties.MaxValue = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.sedit_TOMS_ConnectToDevice.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TOMS_ConnectToDevice.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TOMS_ConnectToDevice.TabIndex = 35
        '
        'sedit_TA_ConnectToDevice
        '
        Me.sedit_TA_ConnectToDevice.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_ConnectToDevice.Location = New System.Drawing.Point(248, 305)
        Me.sedit_TA_ConnectToDevice.Name = "sedit_TA_ConnectToDevice"
        Me.sedit_TA_ConnectToDevice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TA_ConnectToDevice.Properties.Mask.EditMask = "00"
        Me.sedit_TA_ConnectToDevice.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TA_ConnectToDevice.Properties.MaxLength = 2
        Me.sedit_TA_ConnectToDevice.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TA_ConnectToDevice.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_ConnectToDevice.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TA_ConnectToDevice.TabIndex = 36
        '
        'sedit_PBMS_ConnectToDevice
        '
        Me.sedit_PBMS_ConnectToDevice.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PBMS_ConnectToDevice.Location = New System.Drawing.Point(340, 305)
        Me.sedit_PBMS_ConnectToDevice.Name = "sedit_PBMS_ConnectToDevice"
        Me.sedit_PBMS_ConnectToDevice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PBMS_ConnectToDevice.Properties.Mask.EditMask = "0000"
        Me.sedit_PBMS_ConnectToDevice.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PBMS_ConnectToDevice.Properties.MaxLength = 4
        Me.sedit_PBMS_ConnectToDevice.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PBMS_ConnectToDevice.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PBMS_ConnectToDevice.TabIndex = 37
        '
        'sedit_PAMS_ConnectToDevice
        '
        Me.sedit_PAMS_ConnectToDevice.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PAMS_ConnectToDevice.Location = New System.Drawing.Point(432, 305)
        Me.sedit_PAMS_ConnectToDevice.Name = "sedit_PAMS_ConnectToDevice"
        Me.sedit_PAMS_ConnectToDevice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PAMS_ConnectToDevice.Properties.Mask.EditMask = "0000"
        Me.sedit_PAMS_ConnectToDevice.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PAMS_ConnectToDevice.Properties.MaxLength = 4
        Me.sedit_PAMS_ConnectToDevice.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PAMS_ConnectToDevice.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PAMS_ConnectToDevice.TabIndex = 38
        '
        'LabelControl26
        '
        Me.LabelControl26.Location = New System.Drawing.Point(29, 308)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl26.TabIndex = 34
        Me.LabelControl26.Text = "Connect To Device:"
        '
        'sedit_TOMS_KillConnection
        '
        Me.sedit_TOMS_KillConnection.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sedit_TOMS_KillConnection.Location = New System.Drawing.Point(156, 375)
        Me.sedit_TOMS_KillConnection.Name = "sedit_TOMS_KillConnection"
        Me.sedit_TOMS_KillConnection.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TOMS_KillConnection.Properties.Mask.EditMask = "00000"
        Me.sedit_TOMS_KillConnection.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TOMS_KillConnection.Properties.MaxLength = 5
        Me.sedit_TOMS_KillConnection.Properties.MaxValue = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.sedit_TOMS_KillConnection.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TOMS_KillConnection.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TOMS_KillConnection.TabIndex = 45
        '
        'sedit_TA_KillConnection
        '
        Me.sedit_TA_KillConnection.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_KillConnection.Location = New System.Drawing.Point(248, 375)
        Me.sedit_TA_KillConnection.Name = "sedit_TA_KillConnection"
        Me.sedit_TA_KillConnection.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TA_KillConnection.Properties.Mask.EditMask = "00"
        Me.sedit_TA_KillConnection.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TA_KillConnection.Properties.MaxLength = 2
        Me.sedit_TA_KillConnection.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TA_KillConnection.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_KillConnection.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TA_KillConnection.TabIndex = 46
        '
        'sedit_PBMS_KillConnection
        '
        Me.sedit_PBMS_KillConnection.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PBMS_KillConnection.Location = New System.Drawing.Point(340, 375)
        Me.sedit_PBMS_KillConnection.Name = "sedit_PBMS_KillConnection"
        Me.sedit_PBMS_KillConnection.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PBMS_KillConnection.Properties.Mask.EditMask = "0000"
        Me.sedit_PBMS_KillConnection.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PBMS_KillConnection.Properties.MaxLength = 4
        Me.sedit_PBMS_KillConnection.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PBMS_KillConnection.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PBMS_KillConnection.TabIndex = 47
        '
        'sedit_PAMS_KillConnection
        '
        Me.sedit_PAMS_KillConnection.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PAMS_KillConnection.Location = New System.Drawing.Point(432, 375)
        Me.sedit_PAMS_KillConnection.Name = "sedit_PAMS_KillConnection"
        Me.sedit_PAMS_KillConnection.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PAMS_KillConnection.Properties.Mask.EditMask = "0000"
        Me.sedit_PAMS_KillConnection.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PAMS_KillConnection.Properties.MaxLength = 4
        Me.sedit_PAMS_KillConnection.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PAMS_KillConnection.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PAMS_KillConnection.TabIndex = 48
        '
        'sedit_TOMS_SetFastMode
        '
        Me.sedit_TOMS_SetFastMode.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sedit_TOMS_SetFastMode.Location = New System.Drawing.Point(156, 340)
        Me.sedit_TOMS_SetFastMode.Name = "sedit_TOMS_SetFastMode"
        Me.sedit_TOMS_SetFastMode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TOMS_SetFastMode.Properties.Mask.EditMask = "00000"
        Me.sedit_TOMS_SetFastMode.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TOMS_SetFastMode.Properties.MaxLength = 5
        Me.sedit_TOMS_SetFastMode.Properties.MaxValue = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.sedit_TOMS_SetFastMode.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TOMS_SetFastMode.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TOMS_SetFastMode.TabIndex = 40
        '
        'sedit_TA_SetFastMode
        '
        Me.sedit_TA_SetFastMode.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_SetFastMode.Location = New System.Drawing.Point(248, 340)
        Me.sedit_TA_SetFastMode.Name = "sedit_TA_SetFastMode"
        Me.sedit_TA_SetFastMode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TA_SetFastMode.Properties.Mask.EditMask = "00"
        Me.sedit_TA_SetFastMode.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TA_SetFastMode.Properties.MaxLength = 2
        Me.sedit_TA_SetFastMode.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TA_SetFastMode.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_SetFastMode.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TA_SetFastMode.TabIndex = 41
        '
        'sedit_PBMS_SetFastMode
        '
        Me.sedit_PBMS_SetFastMode.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PBMS_SetFastMode.Location = New System.Drawing.Point(340, 340)
        Me.sedit_PBMS_SetFastMode.Name = "sedit_PBMS_SetFastMode"
        Me.sedit_PBMS_SetFastMode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PBMS_SetFastMode.Properties.Mask.EditMask = "0000"
        Me.sedit_PBMS_SetFastMode.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PBMS_SetFastMode.Properties.MaxLength = 4
        Me.sedit_PBMS_SetFastMode.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PBMS_SetFastMode.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PBMS_SetFastMode.TabIndex = 42
        '
        'sedit_PAMS_SetFastMode
        '
        Me.sedit_PAMS_SetFastMode.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PAMS_SetFastMode.Location = New System.Drawing.Point(432, 340)
        Me.sedit_PAMS_SetFastMode.Name = "sedit_PAMS_SetFastMode"
        Me.sedit_PAMS_SetFastMode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PAMS_SetFastMode.Properties.Mask.EditMask = "0000"
        Me.sedit_PAMS_SetFastMode.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PAMS_SetFastMode.Properties.MaxLength = 4
        Me.sedit_PAMS_SetFastMode.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PAMS_SetFastMode.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PAMS_SetFastMode.TabIndex = 43
        '
        'sedit_TOMS_GetDongleAddress
        '
        Me.sedit_TOMS_GetDongleAddress.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sedit_TOMS_GetDongleAddress.Location = New System.Drawing.Point(156, 270)
        Me.sedit_TOMS_GetDongleAddress.Name = "sedit_TOMS_GetDongleAddress"
        Me.sedit_TOMS_GetDongleAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TOMS_GetDongleAddress.Properties.Mask.EditMask = "00000"
        Me.sedit_TOMS_GetDongleAddress.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TOMS_GetDongleAddress.Properties.MaxLength = 5
        Me.sedit_TOMS_GetDongleAddress.Properties.MaxValue = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.sedit_TOMS_GetDongleAddress.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TOMS_GetDongleAddress.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TOMS_GetDongleAddress.TabIndex = 30
        '
        'sedit_TA_GetDongleAddress
        '
        Me.sedit_TA_GetDongleAddress.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_GetDongleAddress.Location = New System.Drawing.Point(248, 270)
        Me.sedit_TA_GetDongleAddress.Name = "sedit_TA_GetDongleAddress"
        Me.sedit_TA_GetDongleAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TA_GetDongleAddress.Properties.Mask.EditMask = "00"
        Me.sedit_TA_GetDongleAddress.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TA_GetDongleAddress.Properties.MaxLength = 2
        Me.sedit_TA_GetDongleAddress.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TA_GetDongleAddress.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_GetDongleAddress.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TA_GetDongleAddress.TabIndex = 31
        '
        'sedit_PBMS_GetDongleAddress
        '
        Me.sedit_PBMS_GetDongleAddress.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PBMS_GetDongleAddress.Location = New System.Drawing.Point(340, 270)
        Me.sedit_PBMS_GetDongleAddress.Name = "sedit_PBMS_GetDongleAddress"
        Me.sedit_PBMS_GetDongleAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PBMS_GetDongleAddress.Properties.Mask.EditMask = "0000"
        Me.sedit_PBMS_GetDongleAddress.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PBMS_GetDongleAddress.Properties.MaxLength = 4
        Me.sedit_PBMS_GetDongleAddress.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PBMS_GetDongleAddress.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PBMS_GetDongleAddress.TabIndex = 32
        '
        'sedit_PAMS_GetDongleAddress
        '
        Me.sedit_PAMS_GetDongleAddress.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PAMS_GetDongleAddress.Location = New System.Drawing.Point(432, 270)
        Me.sedit_PAMS_GetDongleAddress.Name = "sedit_PAMS_GetDongleAddress"
        Me.sedit_PAMS_GetDongleAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PAMS_GetDongleAddress.Properties.Mask.EditMask = "0000"
        Me.sedit_PAMS_GetDongleAddress.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PAMS_GetDongleAddress.Properties.MaxLength = 4
        Me.sedit_PAMS_GetDongleAddress.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PAMS_GetDongleAddress.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PAMS_GetDongleAddress.TabIndex = 33
        '
        'sedit_TOMS_GetDongleVersion
        '
        Me.sedit_TOMS_GetDongleVersion.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sedit_TOMS_GetDongleVersion.Location = New System.Drawing.Point(156, 235)
        Me.sedit_TOMS_GetDongleVersion.Name = "sedit_TOMS_GetDongleVersion"
        Me.sedit_TOMS_GetDongleVersion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TOMS_GetDongleVersion.Properties.Mask.EditMask = "00000"
        Me.sedit_TOMS_GetDongleVersion.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TOMS_GetDongleVersion.Properties.MaxLength = 5
        Me.sedit_TOMS_GetDongleVersion.Properties.MaxValue = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.sedit_TOMS_GetDongleVersion.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TOMS_GetDongleVersion.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TOMS_GetDongleVersion.TabIndex = 25
        '
        'sedit_TA_GetDongleVersion
        '
        Me.sedit_TA_GetDongleVersion.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_GetDongleVersion.Location = New System.Drawing.Point(248, 235)
        Me.sedit_TA_GetDongleVersion.Name = "sedit_TA_GetDongleVersion"
        Me.sedit_TA_GetDongleVersion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TA_GetDongleVersion.Properties.Mask.EditMask = "00"
        Me.sedit_TA_GetDongleVersion.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TA_GetDongleVersion.Properties.MaxLength = 2
        Me.sedit_TA_GetDongleVersion.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TA_GetDongleVersion.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_GetDongleVersion.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TA_GetDongleVersion.TabIndex = 26
        '
        'sedit_PBMS_GetDongleVersion
        '
        Me.sedit_PBMS_GetDongleVersion.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PBMS_GetDongleVersion.Location = New System.Drawing.Point(340, 235)
        Me.sedit_PBMS_GetDongleVersion.Name = "sedit_PBMS_GetDongleVersion"
        Me.sedit_PBMS_GetDongleVersion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PBMS_GetDongleVersion.Properties.Mask.EditMask = "0000"
        Me.sedit_PBMS_GetDongleVersion.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PBMS_GetDongleVersion.Properties.MaxLength = 4
        Me.sedit_PBMS_GetDongleVersion.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PBMS_GetDongleVersion.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PBMS_GetDongleVersion.TabIndex = 27
        '
        'sedit_PAMS_GetDongleVersion
        '
        Me.sedit_PAMS_GetDongleVersion.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PAMS_GetDongleVersion.Location = New System.Drawing.Point(432, 235)
        Me.sedit_PAMS_GetDongleVersion.Name = "sedit_PAMS_GetDongleVersion"
        Me.sedit_PAMS_GetDongleVersion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PAMS_GetDongleVersion.Properties.Mask.EditMask = "0000"
        Me.sedit_PAMS_GetDongleVersion.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PAMS_GetDongleVersion.Properties.MaxLength = 4
        Me.sedit_PAMS_GetDongleVersion.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PAMS_GetDongleVersion.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PAMS_GetDongleVersion.TabIndex = 28
        '
        'sedit_TOMS_ConnectedViaBluetooth
        '
        Me.sedit_TOMS_ConnectedViaBluetooth.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sedit_TOMS_ConnectedViaBluetooth.Location = New System.Drawing.Point(156, 200)
        Me.sedit_TOMS_ConnectedViaBluetooth.Name = "sedit_TOMS_ConnectedViaBluetooth"
        Me.sedit_TOMS_ConnectedViaBluetooth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TOMS_ConnectedViaBluetooth.Properties.Mask.EditMask = "00000"
        Me.sedit_TOMS_ConnectedViaBluetooth.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TOMS_ConnectedViaBluetooth.Properties.MaxLength = 5
        Me.sedit_TOMS_ConnectedViaBluetooth.Properties.MaxValue = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.sedit_TOMS_ConnectedViaBluetooth.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TOMS_ConnectedViaBluetooth.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TOMS_ConnectedViaBluetooth.TabIndex = 20
        '
        'sedit_TA_ConnectedViaBluetooth
        '
        Me.sedit_TA_ConnectedViaBluetooth.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_ConnectedViaBluetooth.Location = New System.Drawing.Point(248, 200)
        Me.sedit_TA_ConnectedViaBluetooth.Name = "sedit_TA_ConnectedViaBluetooth"
        Me.sedit_TA_ConnectedViaBluetooth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TA_ConnectedViaBluetooth.Properties.Mask.EditMask = "00"
        Me.sedit_TA_ConnectedViaBluetooth.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TA_ConnectedViaBluetooth.Properties.MaxLength = 2
        Me.sedit_TA_ConnectedViaBluetooth.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TA_ConnectedViaBluetooth.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_ConnectedViaBluetooth.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TA_ConnectedViaBluetooth.TabIndex = 21
        '
        'sedit_PBMS_ConnectedViaBluetooth
        '
        Me.sedit_PBMS_ConnectedViaBluetooth.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PBMS_ConnectedViaBluetooth.Location = New System.Drawing.Point(340, 200)
        Me.sedit_PBMS_ConnectedViaBluetooth.Name = "sedit_PBMS_ConnectedViaBluetooth"
        Me.sedit_PBMS_ConnectedViaBluetooth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PBMS_ConnectedViaBluetooth.Properties.Mask.EditMask = "0000"
        Me.sedit_PBMS_ConnectedViaBluetooth.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PBMS_ConnectedViaBluetooth.Properties.MaxLength = 4
        Me.sedit_PBMS_ConnectedViaBluetooth.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PBMS_ConnectedViaBluetooth.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PBMS_ConnectedViaBluetooth.TabIndex = 22
        '
        'sedit_PAMS_ConnectedViaBluetooth
        '
        Me.sedit_PAMS_ConnectedViaBluetooth.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PAMS_ConnectedViaBluetooth.Location = New System.Drawing.Point(432, 200)
        Me.sedit_PAMS_ConnectedViaBluetooth.Name = "sedit_PAMS_ConnectedViaBluetooth"
        Me.sedit_PAMS_ConnectedViaBluetooth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PAMS_ConnectedViaBluetooth.Properties.Mask.EditMask = "0000"
        Me.sedit_PAMS_ConnectedViaBluetooth.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PAMS_ConnectedViaBluetooth.Properties.MaxLength = 4
        Me.sedit_PAMS_ConnectedViaBluetooth.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PAMS_ConnectedViaBluetooth.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PAMS_ConnectedViaBluetooth.TabIndex = 23
        '
        'sedit_TOMS_RebootDongle
        '
        Me.sedit_TOMS_RebootDongle.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sedit_TOMS_RebootDongle.Location = New System.Drawing.Point(156, 165)
        Me.sedit_TOMS_RebootDongle.Name = "sedit_TOMS_RebootDongle"
        Me.sedit_TOMS_RebootDongle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TOMS_RebootDongle.Properties.Mask.EditMask = "00000"
        Me.sedit_TOMS_RebootDongle.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TOMS_RebootDongle.Properties.MaxLength = 5
        Me.sedit_TOMS_RebootDongle.Properties.MaxValue = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.sedit_TOMS_RebootDongle.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TOMS_RebootDongle.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TOMS_RebootDongle.TabIndex = 15
        '
        'sedit_TA_RebootDongle
        '
        Me.sedit_TA_RebootDongle.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_RebootDongle.Location = New System.Drawing.Point(248, 165)
        Me.sedit_TA_RebootDongle.Name = "sedit_TA_RebootDongle"
        Me.sedit_TA_RebootDongle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TA_RebootDongle.Properties.Mask.EditMask = "00"
        Me.sedit_TA_RebootDongle.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TA_RebootDongle.Properties.MaxLength = 2
        Me.sedit_TA_RebootDongle.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TA_RebootDongle.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_RebootDongle.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TA_RebootDongle.TabIndex = 16
        '
        'sedit_PBMS_RebootDongle
        '
        Me.sedit_PBMS_RebootDongle.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PBMS_RebootDongle.Location = New System.Drawing.Point(340, 165)
        Me.sedit_PBMS_RebootDongle.Name = "sedit_PBMS_RebootDongle"
        Me.sedit_PBMS_RebootDongle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PBMS_RebootDongle.Properties.Mask.EditMask = "0000"
        Me.sedit_PBMS_RebootDongle.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PBMS_RebootDongle.Properties.MaxLength = 4
        Me.sedit_PBMS_RebootDongle.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PBMS_RebootDongle.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PBMS_RebootDongle.TabIndex = 17
        '
        'sedit_PAMS_RebootDongle
        '
        Me.sedit_PAMS_RebootDongle.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PAMS_RebootDongle.Location = New System.Drawing.Point(432, 165)
        Me.sedit_PAMS_RebootDongle.Name = "sedit_PAMS_RebootDongle"
        Me.sedit_PAMS_RebootDongle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PAMS_RebootDongle.Properties.Mask.EditMask = "0000"
        Me.sedit_PAMS_RebootDongle.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PAMS_RebootDongle.Properties.MaxLength = 4
        Me.sedit_PAMS_RebootDongle.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PAMS_RebootDongle.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PAMS_RebootDongle.TabIndex = 18
        '
        'sedit_TOMS_EndCommandMode
        '
        Me.sedit_TOMS_EndCommandMode.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sedit_TOMS_EndCommandMode.Location = New System.Drawing.Point(156, 130)
        Me.sedit_TOMS_EndCommandMode.Name = "sedit_TOMS_EndCommandMode"
        Me.sedit_TOMS_EndCommandMode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TOMS_EndCommandMode.Properties.Mask.EditMask = "00000"
        Me.sedit_TOMS_EndCommandMode.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TOMS_EndCommandMode.Properties.MaxLength = 5
        Me.sedit_TOMS_EndCommandMode.Properties.MaxValue = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.sedit_TOMS_EndCommandMode.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TOMS_EndCommandMode.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TOMS_EndCommandMode.TabIndex = 10
        '
        'sedit_TA_EndCommandMode
        '
        Me.sedit_TA_EndCommandMode.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_EndCommandMode.Location = New System.Drawing.Point(248, 130)
        Me.sedit_TA_EndCommandMode.Name = "sedit_TA_EndCommandMode"
        Me.sedit_TA_EndCommandMode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TA_EndCommandMode.Properties.Mask.EditMask = "00"
        Me.sedit_TA_EndCommandMode.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TA_EndCommandMode.Properties.MaxLength = 2
        Me.sedit_TA_EndCommandMode.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TA_EndCommandMode.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_EndCommandMode.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TA_EndCommandMode.TabIndex = 11
        '
        'sedit_PBMS_EndCommandMode
        '
        Me.sedit_PBMS_EndCommandMode.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PBMS_EndCommandMode.Location = New System.Drawing.Point(340, 130)
        Me.sedit_PBMS_EndCommandMode.Name = "sedit_PBMS_EndCommandMode"
        Me.sedit_PBMS_EndCommandMode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PBMS_EndCommandMode.Properties.Mask.EditMask = "0000"
        Me.sedit_PBMS_EndCommandMode.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PBMS_EndCommandMode.Properties.MaxLength = 4
        Me.sedit_PBMS_EndCommandMode.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PBMS_EndCommandMode.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PBMS_EndCommandMode.TabIndex = 12
        '
        'sedit_PAMS_EndCommandMode
        '
        Me.sedit_PAMS_EndCommandMode.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PAMS_EndCommandMode.Location = New System.Drawing.Point(432, 130)
        Me.sedit_PAMS_EndCommandMode.Name = "sedit_PAMS_EndCommandMode"
        Me.sedit_PAMS_EndCommandMode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PAMS_EndCommandMode.Properties.Mask.EditMask = "0000"
        Me.sedit_PAMS_EndCommandMode.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PAMS_EndCommandMode.Properties.MaxLength = 4
        Me.sedit_PAMS_EndCommandMode.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PAMS_EndCommandMode.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PAMS_EndCommandMode.TabIndex = 13
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl14.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LabelControl14.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.Location = New System.Drawing.Point(432, 44)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(86, 45)
        Me.LabelControl14.TabIndex = 3
        Me.LabelControl14.Text = "Pad After (milli - seconds)"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl15.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LabelControl15.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl15.Location = New System.Drawing.Point(340, 44)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(86, 45)
        Me.LabelControl15.TabIndex = 2
        Me.LabelControl15.Text = "Pad Before (milli - seconds)"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl16.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LabelControl16.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl16.Location = New System.Drawing.Point(248, 44)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(86, 45)
        Me.LabelControl16.TabIndex = 1
        Me.LabelControl16.Text = "Total Attempts"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl17.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LabelControl17.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl17.Location = New System.Drawing.Point(156, 44)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(86, 45)
        Me.LabelControl17.TabIndex = 0
        Me.LabelControl17.Text = "Timeout (milli - seconds)"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(29, 378)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl18.TabIndex = 44
        Me.LabelControl18.Text = "Kill Connection:"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(29, 343)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl19.TabIndex = 39
        Me.LabelControl19.Text = "Set Fast Mode:"
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(29, 273)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(99, 13)
        Me.LabelControl20.TabIndex = 29
        Me.LabelControl20.Text = "Get Dongle Address:"
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(29, 238)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(95, 13)
        Me.LabelControl21.TabIndex = 24
        Me.LabelControl21.Text = "Get Dongle Version:"
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(29, 203)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(122, 13)
        Me.LabelControl22.TabIndex = 19
        Me.LabelControl22.Text = "Connected Via Bluetooth:"
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(29, 168)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl23.TabIndex = 14
        Me.LabelControl23.Text = "Reboot Dongle:"
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(29, 133)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(101, 13)
        Me.LabelControl24.TabIndex = 9
        Me.LabelControl24.Text = "End Command Mode:"
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(29, 98)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(99, 13)
        Me.LabelControl25.TabIndex = 4
        Me.LabelControl25.Text = "Set Command Mode:"
        '
        'sedit_TOMS_SetCommandMode
        '
        Me.sedit_TOMS_SetCommandMode.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sedit_TOMS_SetCommandMode.Location = New System.Drawing.Point(156, 95)
        Me.sedit_TOMS_SetCommandMode.Name = "sedit_TOMS_SetCommandMode"
        Me.sedit_TOMS_SetCommandMode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TOMS_SetCommandMode.Properties.Mask.EditMask = "00000"
        Me.sedit_TOMS_SetCommandMode.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TOMS_SetCommandMode.Properties.MaxLength = 5
        Me.sedit_TOMS_SetCommandMode.Properties.MaxValue = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.sedit_TOMS_SetCommandMode.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TOMS_SetCommandMode.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TOMS_SetCommandMode.TabIndex = 5
        '
        'sedit_TA_SetCommandMode
        '
        Me.sedit_TA_SetCommandMode.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_SetCommandMode.Location = New System.Drawing.Point(248, 95)
        Me.sedit_TA_SetCommandMode.Name = "sedit_TA_SetCommandMode"
        Me.sedit_TA_SetCommandMode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_TA_SetCommandMode.Properties.Mask.EditMask = "00"
        Me.sedit_TA_SetCommandMode.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_TA_SetCommandMode.Properties.MaxLength = 2
        Me.sedit_TA_SetCommandMode.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sedit_TA_SetCommandMode.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sedit_TA_SetCommandMode.Size = New System.Drawing.Size(86, 20)
        Me.sedit_TA_SetCommandMode.TabIndex = 6
        '
        'sedit_PBMS_SetCommandMode
        '
        Me.sedit_PBMS_SetCommandMode.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PBMS_SetCommandMode.Location = New System.Drawing.Point(340, 95)
        Me.sedit_PBMS_SetCommandMode.Name = "sedit_PBMS_SetCommandMode"
        Me.sedit_PBMS_SetCommandMode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PBMS_SetCommandMode.Properties.Mask.EditMask = "0000"
        Me.sedit_PBMS_SetCommandMode.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PBMS_SetCommandMode.Properties.MaxLength = 4
        Me.sedit_PBMS_SetCommandMode.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PBMS_SetCommandMode.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PBMS_SetCommandMode.TabIndex = 7
        '
        'sedit_PAMS_SetCommandMode
        '
        Me.sedit_PAMS_SetCommandMode.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sedit_PAMS_SetCommandMode.Location = New System.Drawing.Point(432, 95)
        Me.sedit_PAMS_SetCommandMode.Name = "sedit_PAMS_SetCommandMode"
        Me.sedit_PAMS_SetCommandMode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sedit_PAMS_SetCommandMode.Properties.Mask.EditMask = "0000"
        Me.sedit_PAMS_SetCommandMode.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.sedit_PAMS_SetCommandMode.Properties.MaxLength = 4
        Me.sedit_PAMS_SetCommandMode.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.sedit_PAMS_SetCommandMode.Size = New System.Drawing.Size(86, 20)
        Me.sedit_PAMS_SetCommandMode.TabIndex = 8
        '
        'dxfrmTimeouts
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(734, 548)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.picDongleStatus)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmTimeouts"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configure Time-Outs and Retry Attempts"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.picDongleStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PAMS_ReadStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        Me.XtraTabPage2.PerformLayout()
        CType(Me.sedit_TOMS_SetTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TA_SetTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PBMS_SetTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PAMS_SetTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TOMS_FFSFind.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TA_FFSFind.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PBMS_FFSFind.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PAMS_FFSFind.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TOMS_FFSFree.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TA_FFSFree.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PBMS_FFSFree.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PAMS_FFSFree.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TOMS_FFSAlloc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TA_FFSAlloc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PBMS_FFSAlloc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PAMS_FFSAlloc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TOMS_FFSWrite.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TA_FFSWrite.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PBMS_FFSWrite.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PAMS_FFSWrite.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TOMS_FFSRead.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TA_FFSRead.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PBMS_FFSRead.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PAMS_FFSRead.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TOMS_ManualAcousticShot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TA_ManualAcousticShot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PBMS_ManualAcousticShot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PAMS_ManualAcousticShot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TOMS_ReadStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TA_ReadStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PBMS_ReadStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.sedit_TOMS_ConnectToDevice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TA_ConnectToDevice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PBMS_ConnectToDevice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PAMS_ConnectToDevice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TOMS_KillConnection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TA_KillConnection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PBMS_KillConnection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PAMS_KillConnection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TOMS_SetFastMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TA_SetFastMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PBMS_SetFastMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PAMS_SetFastMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TOMS_GetDongleAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TA_GetDongleAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PBMS_GetDongleAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PAMS_GetDongleAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TOMS_GetDongleVersion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TA_GetDongleVersion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PBMS_GetDongleVersion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PAMS_GetDongleVersion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TOMS_ConnectedViaBluetooth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TA_ConnectedViaBluetooth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PBMS_ConnectedViaBluetooth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PAMS_ConnectedViaBluetooth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TOMS_RebootDongle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TA_RebootDongle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PBMS_RebootDongle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PAMS_RebootDongle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TOMS_EndCommandMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TA_EndCommandMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PBMS_EndCommandMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PAMS_EndCommandMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TOMS_SetCommandMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_TA_SetCommandMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PBMS_SetCommandMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sedit_PAMS_SetCommandMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
