' Lets the user view and edit the timeout settings kept in My.Settings for four device groups
' (TOMS, TA, PBMS and PAMS), each split into a configuration set and an operations set. On Load,
' every spin editor is filled from its setting. The Defaults and Slow Comm buttons only overwrite
' the editor values with fixed presets. Only OK converts the editor values to UInt32, writes them
' back to My.Settings and saves them. Cancel leaves My.Settings untouched, so any preset or manual
' edit made since Load is dropped. Each timeout therefore appears in four handlers (Load, OK,
' Defaults and Slow Comm), which must be kept in step when a timeout is added or renamed.
Partial Public Class dxfrmTimeouts
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Copies all 68 editor values into My.Settings: 36 configuration timeouts (nine for each of
    ''' the four groups) and 32 operation timeouts (eight for each group). It then persists them and
    ''' closes with DialogResult.OK, so a caller that used ShowDialog can tell the values were
    ''' accepted.
    ''' </summary>
    Private Sub sbtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbtnOK.Click

        ' My.Settings is one shared settings object. The assignments below therefore change the
        ' in-memory values that the rest of the program sees at once, before Save runs, and Save
        ' is what makes them persist.
        Dim [SET] As My.MySettings = My.Settings

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '   TOMS "Configuration"

        [SET].TOMS_SetCommandMode = Convert.ToUInt32(Me.sedit_TOMS_SetCommandMode.Value)
        ' Convert.ToUInt32 rounds a fractional value to the nearest whole number, with ties going
        ' to the even one (2.5 becomes 2, 3.5 becomes 4). It throws OverflowException for a value
        ' below zero or above UInt32.MaxValue. Such an exception leaves the settings assigned so
        ' far changed in memory but unsaved, and the form stays open.
        [SET].TOMS_EndCommandMode = Convert.ToUInt32(Me.sedit_TOMS_EndCommandMode.Value)
        [SET].TOMS_RebootDongle = Convert.ToUInt32(Me.sedit_TOMS_RebootDongle.Value)
        [SET].TOMS_ConnectedViaBluetooth = Convert.ToUInt32(Me.sedit_TOMS_ConnectedViaBluetooth.Value)
        [SET].TOMS_GetDongleVersion = Convert.ToUInt32(Me.sedit_TOMS_GetDongleVersion.Value)
        [SET].TOMS_GetDongleAddress = Convert.ToUInt32(Me.sedit_TOMS_GetDongleAddress.Value)
        [SET].TOMS_ConnectToDevice = Convert.ToUInt32(Me.sedit_TOMS_ConnectToDevice.Value)
        [SET].TOMS_SetFastMode = Convert.ToUInt32(Me.sedit_TOMS_SetFastMode.Value)
        [SET].TOMS_KillConnection = Convert.ToUInt32(Me.sedit_TOMS_KillConnection.Value)

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '   TAScan "Configuration"

        [SET].TA_SetCommandMode = Convert.ToUInt32(Me.sedit_TA_SetCommandMode.Value)
        ' The TA group pairs editors named sedit_TA_* with settings named TA_*, covering the same
        ' nine configuration timeouts in the same order as the TOMS block.
        [SET].TA_EndCommandMode = Convert.ToUInt32(Me.sedit_TA_EndCommandMode.Value)
        [SET].TA_RebootDongle = Convert.ToUInt32(Me.sedit_TA_RebootDongle.Value)
        [SET].TA_ConnectedViaBluetooth = Convert.ToUInt32(Me.sedit_TA_ConnectedViaBluetooth.Value)
        [SET].TA_GetDongleVersion = Convert.ToUInt32(Me.sedit_TA_GetDongleVersion.Value)
        [SET].TA_GetDongleAddress = Convert.ToUInt32(Me.sedit_TA_GetDongleAddress.Value)
        [SET].TA_ConnectToDevice = Convert.ToUInt32(Me.sedit_TA_ConnectToDevice.Value)
        [SET].TA_SetFastMode = Convert.ToUInt32(Me.sedit_TA_SetFastMode.Value)
        [SET].TA_KillConnection = Convert.ToUInt32(Me.sedit_TA_KillConnection.Value)

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    PBMS "Configuration"

        [SET].PBMS_SetCommandMode = Convert.ToUInt32(Me.sedit_PBMS_SetCommandMode.Value)
        ' PBMS configuration: the same nine timeouts and order as TOMS, each editor feeding the
        ' setting with the matching suffix.
        [SET].PBMS_EndCommandMode = Convert.ToUInt32(Me.sedit_PBMS_EndCommandMode.Value)
        [SET].PBMS_RebootDongle = Convert.ToUInt32(Me.sedit_PBMS_RebootDongle.Value)
        [SET].PBMS_ConnectedViaBluetooth = Convert.ToUInt32(Me.sedit_PBMS_ConnectedViaBluetooth.Value)
        [SET].PBMS_GetDongleVersion = Convert.ToUInt32(Me.sedit_PBMS_GetDongleVersion.Value)
        [SET].PBMS_GetDongleAddress = Convert.ToUInt32(Me.sedit_PBMS_GetDongleAddress.Value)
        [SET].PBMS_ConnectToDevice = Convert.ToUInt32(Me.sedit_PBMS_ConnectToDevice.Value)
        [SET].PBMS_SetFastMode = Convert.ToUInt32(Me.sedit_PBMS_SetFastMode.Value)
        [SET].PBMS_KillConnection = Convert.ToUInt32(Me.sedit_PBMS_KillConnection.Value)

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    PAMS "Configuration"

        [SET].PAMS_SetCommandMode = Convert.ToUInt32(Me.sedit_PAMS_SetCommandMode.Value)
        ' PAMS configuration: the same nine timeouts and order as the blocks above.
        [SET].PAMS_EndCommandMode = Convert.ToUInt32(Me.sedit_PAMS_EndCommandMode.Value)
        [SET].PAMS_RebootDongle = Convert.ToUInt32(Me.sedit_PAMS_RebootDongle.Value)
        [SET].PAMS_ConnectedViaBluetooth = Convert.ToUInt32(Me.sedit_PAMS_ConnectedViaBluetooth.Value)
        [SET].PAMS_GetDongleVersion = Convert.ToUInt32(Me.sedit_PAMS_GetDongleVersion.Value)
        [SET].PAMS_GetDongleAddress = Convert.ToUInt32(Me.sedit_PAMS_GetDongleAddress.Value)
        [SET].PAMS_ConnectToDevice = Convert.ToUInt32(Me.sedit_PAMS_ConnectToDevice.Value)
        [SET].PAMS_SetFastMode = Convert.ToUInt32(Me.sedit_PAMS_SetFastMode.Value)
        [SET].PAMS_KillConnection = Convert.ToUInt32(Me.sedit_PAMS_KillConnection.Value)

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    TOMS "Operations"

        [SET].TOMS_ReadStatus = Convert.ToUInt32(Me.sedit_TOMS_ReadStatus.Value)
        ' The editor here is named ManualAcousticShot while the setting is named ManualShot. The
        ' same pairing recurs in every operations group and again in Load, so a search by one name
        ' will not find the other.
        [SET].TOMS_ManualShot = Convert.ToUInt32(Me.sedit_TOMS_ManualAcousticShot.Value)
        [SET].TOMS_FFSRead = Convert.ToUInt32(Me.sedit_TOMS_FFSRead.Value)
        [SET].TOMS_FFSWrite = Convert.ToUInt32(Me.sedit_TOMS_FFSWrite.Value)
        [SET].TOMS_FFSAlloc = Convert.ToUInt32(Me.sedit_TOMS_FFSAlloc.Value)
        [SET].TOMS_FFSFree = Convert.ToUInt32(Me.sedit_TOMS_FFSFree.Value)
        [SET].TOMS_FFSFind = Convert.ToUInt32(Me.sedit_TOMS_FFSFind.Value)
        [SET].TOMS_SetTime = Convert.ToUInt32(Me.sedit_TOMS_SetTime.Value)

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    TAScan "Operations"

        [SET].TA_ReadStatus = Convert.ToUInt32(Me.sedit_TA_ReadStatus.Value)
        ' TA operations: the same eight operations in the same order as the TOMS operations block.
        [SET].TA_ManualShot = Convert.ToUInt32(Me.sedit_TA_ManualAcousticShot.Value)
        [SET].TA_FFSRead = Convert.ToUInt32(Me.sedit_TA_FFSRead.Value)
        [SET].TA_FFSWrite = Convert.ToUInt32(Me.sedit_TA_FFSWrite.Value)
        [SET].TA_FFSAlloc = Convert.ToUInt32(Me.sedit_TA_FFSAlloc.Value)
        [SET].TA_FFSFree = Convert.ToUInt32(Me.sedit_TA_FFSFree.Value)
        [SET].TA_FFSFind = Convert.ToUInt32(Me.sedit_TA_FFSFind.Value)
        [SET].TA_SetTime = Convert.ToUInt32(Me.sedit_TA_SetTime.Value)


        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    PBMS "Operations"

        [SET].PBMS_ReadStatus = Convert.ToUInt32(Me.sedit_PBMS_ReadStatus.Value)
        ' PBMS operations: eight values, converted and stored like the TOMS operations.
        [SET].PBMS_ManualShot = Convert.ToUInt32(Me.sedit_PBMS_ManualAcousticShot.Value)
        [SET].PBMS_FFSRead = Convert.ToUInt32(Me.sedit_PBMS_FFSRead.Value)
        [SET].PBMS_FFSWrite = Convert.ToUInt32(Me.sedit_PBMS_FFSWrite.Value)
        [SET].PBMS_FFSAlloc = Convert.ToUInt32(Me.sedit_PBMS_FFSAlloc.Value)
        [SET].PBMS_FFSFree = Convert.ToUInt32(Me.sedit_PBMS_FFSFree.Value)
        [SET].PBMS_FFSFind = Convert.ToUInt32(Me.sedit_PBMS_FFSFind.Value)
        [SET].PBMS_SetTime = Convert.ToUInt32(Me.sedit_PBMS_SetTime.Value)

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    PAMS "Operations"

        [SET].PAMS_ReadStatus = Convert.ToUInt32(Me.sedit_PAMS_ReadStatus.Value)
        ' PAMS operations: the last eight values. After this block every setting shown on the form
        ' has been written.
        [SET].PAMS_ManualShot = Convert.ToUInt32(Me.sedit_PAMS_ManualAcousticShot.Value)
        [SET].PAMS_FFSRead = Convert.ToUInt32(Me.sedit_PAMS_FFSRead.Value)
        [SET].PAMS_FFSWrite = Convert.ToUInt32(Me.sedit_PAMS_FFSWrite.Value)
        [SET].PAMS_FFSAlloc = Convert.ToUInt32(Me.sedit_PAMS_FFSAlloc.Value)
        [SET].PAMS_FFSFree = Convert.ToUInt32(Me.sedit_PAMS_FFSFree.Value)
        [SET].PAMS_FFSFind = Convert.ToUInt32(Me.sedit_PAMS_FFSFind.Value)
        [SET].PAMS_SetTime = Convert.ToUInt32(Me.sedit_PAMS_SetTime.Value)

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        [SET].Save()

        ' Save runs before DialogResult is set, so the values are persisted by the time the caller
        ' sees OK. Setting DialogResult on a form shown modally already ends the dialog; Close
        ' also covers a form shown without ShowDialog.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub sbtnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        ' Nothing is written to My.Settings here, so editor changes and presets applied since Load
        ' are discarded. The next time the form loads, it shows the values currently held in
        ' My.Settings.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Overwrites only the editors with the standard preset. The values reach My.Settings only if
    ''' the user then presses OK, and pressing Cancel afterwards discards them. These figures are
    ''' the baseline that the Slow Comm preset raises.
    ''' </summary>
    Private Sub sbtnDefaults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbtnDefaults.Click

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '   TOMS "Configuration"

        sedit_TOMS_SetCommandMode.Value = 100
        ' TOMS configuration defaults run from 100 for the command-mode and reboot steps, through
        ' 300 and 500, up to 3000 for ConnectToDevice, the largest value in this preset.
        sedit_TOMS_EndCommandMode.Value = 100
        sedit_TOMS_RebootDongle.Value = 100
        sedit_TOMS_ConnectedViaBluetooth.Value = 500
        sedit_TOMS_GetDongleVersion.Value = 300
        sedit_TOMS_GetDongleAddress.Value = 300
        sedit_TOMS_ConnectToDevice.Value = 3000
        sedit_TOMS_SetFastMode.Value = 500
        sedit_TOMS_KillConnection.Value = 300

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '   TAScan "Configuration"

        sedit_TA_SetCommandMode.Value = 1
        ' Every TA configuration timeout is 1 in this preset. Slow Comm also keeps them at 1, so
        ' this group looks the same under both buttons.
        sedit_TA_EndCommandMode.Value = 1
        sedit_TA_RebootDongle.Value = 1
        sedit_TA_ConnectedViaBluetooth.Value = 1
        sedit_TA_GetDongleVersion.Value = 1
        sedit_TA_GetDongleAddress.Value = 1
        sedit_TA_ConnectToDevice.Value = 1
        sedit_TA_SetFastMode.Value = 1
        sedit_TA_KillConnection.Value = 1

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    PBMS "Configuration"

        sedit_PBMS_SetCommandMode.Value = 100
        ' For PBMS, only SetCommandMode, EndCommandMode, SetFastMode and KillConnection get 100.
        ' The other five are 0, and Slow Comm leaves those five at 0 as well.
        sedit_PBMS_EndCommandMode.Value = 100
        sedit_PBMS_RebootDongle.Value = 0
        sedit_PBMS_ConnectedViaBluetooth.Value = 0
        sedit_PBMS_GetDongleVersion.Value = 0
        sedit_PBMS_GetDongleAddress.Value = 0
        sedit_PBMS_ConnectToDevice.Value = 0
        sedit_PBMS_SetFastMode.Value = 100
        sedit_PBMS_KillConnection.Value = 100

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    PAMS "Configuration"

        sedit_PAMS_SetCommandMode.Value = 100
        ' PAMS has a single non-zero configuration default: SetCommandMode at 100. The remaining
        ' eight are 0 here and stay 0 under Slow Comm.
        sedit_PAMS_EndCommandMode.Value = 0
        sedit_PAMS_RebootDongle.Value = 0
        sedit_PAMS_ConnectedViaBluetooth.Value = 0
        sedit_PAMS_GetDongleVersion.Value = 0
        sedit_PAMS_GetDongleAddress.Value = 0
        sedit_PAMS_ConnectToDevice.Value = 0
        sedit_PAMS_SetFastMode.Value = 0
        sedit_PAMS_KillConnection.Value = 0

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    TOMS "Operations"

        sedit_TOMS_ReadStatus.Value = 975
        ' All eight TOMS operations share one default of 975. Slow Comm raises each of them to
        ' 1500.
        sedit_TOMS_ManualAcousticShot.Value = 975
        sedit_TOMS_FFSRead.Value = 975
        sedit_TOMS_FFSWrite.Value = 975
        sedit_TOMS_FFSAlloc.Value = 975
        sedit_TOMS_FFSFree.Value = 975
        sedit_TOMS_FFSFind.Value = 975
        sedit_TOMS_SetTime.Value = 975

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    TAScan "Operations"

        sedit_TA_ReadStatus.Value = 4
        ' TA operations default to 4 each, well below every other group except PBMS. Slow Comm
        ' raises them to 6.
        sedit_TA_ManualAcousticShot.Value = 4
        sedit_TA_FFSRead.Value = 4
        sedit_TA_FFSWrite.Value = 4
        sedit_TA_FFSAlloc.Value = 4
        sedit_TA_FFSFree.Value = 4
        sedit_TA_FFSFind.Value = 4
        sedit_TA_SetTime.Value = 4

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    PBMS "Operations"

        sedit_PBMS_ReadStatus.Value = 0
        ' PBMS operation timeouts are 0 under both presets. They become non-zero only if the user
        ' types a value and saves it with OK.
        sedit_PBMS_ManualAcousticShot.Value = 0
        sedit_PBMS_FFSRead.Value = 0
        sedit_PBMS_FFSWrite.Value = 0
        sedit_PBMS_FFSAlloc.Value = 0
        sedit_PBMS_FFSFree.Value = 0
        sedit_PBMS_FFSFind.Value = 0
        sedit_PBMS_SetTime.Value = 0

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    PAMS "Operations"

        sedit_PAMS_ReadStatus.Value = 25
        ' PAMS operations default to 25 each. Slow Comm doubles them to 50.
        sedit_PAMS_ManualAcousticShot.Value = 25
        sedit_PAMS_FFSRead.Value = 25
        sedit_PAMS_FFSWrite.Value = 25
        sedit_PAMS_FFSAlloc.Value = 25
        sedit_PAMS_FFSFree.Value = 25
        sedit_PAMS_FFSFind.Value = 25
        sedit_PAMS_SetTime.Value = 25

    End Sub

    '=======================================================================================
    Private Sub dxfrmTimeouts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Runs when the form loads and copies each setting into its editor. The dialog therefore
        ' opens on the values currently in My.Settings rather than on either preset.
        Dim [SET] As My.MySettings = My.Settings

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '   TOMS "Configuration"

        sedit_TOMS_SetCommandMode.Value = [SET].TOMS_SetCommandMode
        ' These assignments mirror the OK handler one for one. A setting added there needs a
        ' matching line here, or its editor will not show the saved value when the form opens.
        sedit_TOMS_EndCommandMode.Value = [SET].TOMS_EndCommandMode
        sedit_TOMS_RebootDongle.Value = [SET].TOMS_RebootDongle
        sedit_TOMS_ConnectedViaBluetooth.Value = [SET].TOMS_ConnectedViaBluetooth
        sedit_TOMS_GetDongleVersion.Value = [SET].TOMS_GetDongleVersion
        sedit_TOMS_GetDongleAddress.Value = [SET].TOMS_GetDongleAddress
        sedit_TOMS_ConnectToDevice.Value = [SET].TOMS_ConnectToDevice
        sedit_TOMS_SetFastMode.Value = [SET].TOMS_SetFastMode
        sedit_TOMS_KillConnection.Value = [SET].TOMS_KillConnection

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '   TAScan "Configuration"

        sedit_TA_SetCommandMode.Value = [SET].TA_SetCommandMode
        ' TA configuration: reloads the nine values that OK writes for this group.
        sedit_TA_EndCommandMode.Value = [SET].TA_EndCommandMode
        sedit_TA_RebootDongle.Value = [SET].TA_RebootDongle
        sedit_TA_ConnectedViaBluetooth.Value = [SET].TA_ConnectedViaBluetooth
        sedit_TA_GetDongleVersion.Value = [SET].TA_GetDongleVersion
        sedit_TA_GetDongleAddress.Value = [SET].TA_GetDongleAddress
        sedit_TA_ConnectToDevice.Value = [SET].TA_ConnectToDevice
        sedit_TA_SetFastMode.Value = [SET].TA_SetFastMode
        sedit_TA_KillConnection.Value = [SET].TA_KillConnection

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    PBMS "Configuration"

        sedit_PBMS_SetCommandMode.Value = [SET].PBMS_SetCommandMode
        ' PBMS configuration: reloads the nine values that OK writes for this group.
        sedit_PBMS_EndCommandMode.Value = [SET].PBMS_EndCommandMode
        sedit_PBMS_RebootDongle.Value = [SET].PBMS_RebootDongle
        sedit_PBMS_ConnectedViaBluetooth.Value = [SET].PBMS_ConnectedViaBluetooth
        sedit_PBMS_GetDongleVersion.Value = [SET].PBMS_GetDongleVersion
        sedit_PBMS_GetDongleAddress.Value = [SET].PBMS_GetDongleAddress
        sedit_PBMS_ConnectToDevice.Value = [SET].PBMS_ConnectToDevice
        sedit_PBMS_SetFastMode.Value = [SET].PBMS_SetFastMode
        sedit_PBMS_KillConnection.Value = [SET].PBMS_KillConnection

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    PAMS "Configuration"

        sedit_PAMS_SetCommandMode.Value = [SET].PAMS_SetCommandMode
        ' PAMS configuration: reloads the nine values that OK writes for this group.
        sedit_PAMS_EndCommandMode.Value = [SET].PAMS_EndCommandMode
        sedit_PAMS_RebootDongle.Value = [SET].PAMS_RebootDongle
        sedit_PAMS_ConnectedViaBluetooth.Value = [SET].PAMS_ConnectedViaBluetooth
        sedit_PAMS_GetDongleVersion.Value = [SET].PAMS_GetDongleVersion
        sedit_PAMS_GetDongleAddress.Value = [SET].PAMS_GetDongleAddress
        sedit_PAMS_ConnectToDevice.Value = [SET].PAMS_ConnectToDevice
        sedit_PAMS_SetFastMode.Value = [SET].PAMS_SetFastMode
        sedit_PAMS_KillConnection.Value = [SET].PAMS_KillConnection

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    TOMS "Operations"

        sedit_TOMS_ReadStatus.Value = [SET].TOMS_ReadStatus
        ' The ManualShot setting feeds the ManualAcousticShot editor, which is the reverse of the
        ' pairing used in the OK handler.
        sedit_TOMS_ManualAcousticShot.Value = [SET].TOMS_ManualShot
        sedit_TOMS_FFSRead.Value = [SET].TOMS_FFSRead
        sedit_TOMS_FFSWrite.Value = [SET].TOMS_FFSWrite
        sedit_TOMS_FFSAlloc.Value = [SET].TOMS_FFSAlloc
        sedit_TOMS_FFSFree.Value = [SET].TOMS_FFSFree
        sedit_TOMS_FFSFind.Value = [SET].TOMS_FFSFind
        sedit_TOMS_SetTime.Value = [SET].TOMS_SetTime

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    TAScan "Operations"

        sedit_TA_ReadStatus.Value = [SET].TA_ReadStatus
        ' TA operations: the eight values are read back in the same order as in OK.
        sedit_TA_ManualAcousticShot.Value = [SET].TA_ManualShot
        sedit_TA_FFSRead.Value = [SET].TA_FFSRead
        sedit_TA_FFSWrite.Value = [SET].TA_FFSWrite
        sedit_TA_FFSAlloc.Value = [SET].TA_FFSAlloc
        sedit_TA_FFSFree.Value = [SET].TA_FFSFree
        sedit_TA_FFSFind.Value = [SET].TA_FFSFind
        sedit_TA_SetTime.Value = [SET].TA_SetTime

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    PBMS "Operations"

        sedit_PBMS_ReadStatus.Value = [SET].PBMS_ReadStatus
        ' PBMS operations: the eight values are read back in the same order as in OK.
        sedit_PBMS_ManualAcousticShot.Value = [SET].PBMS_ManualShot
        sedit_PBMS_FFSRead.Value = [SET].PBMS_FFSRead
        sedit_PBMS_FFSWrite.Value = [SET].PBMS_FFSWrite
        sedit_PBMS_FFSAlloc.Value = [SET].PBMS_FFSAlloc
        sedit_PBMS_FFSFree.Value = [SET].PBMS_FFSFree
        sedit_PBMS_FFSFind.Value = [SET].PBMS_FFSFind
        sedit_PBMS_SetTime.Value = [SET].PBMS_SetTime

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    PAMS "Operations"

        sedit_PAMS_ReadStatus.Value = [SET].PAMS_ReadStatus
        ' PAMS operations: the eight values are read back in the same order as in OK.
        sedit_PAMS_ManualAcousticShot.Value = [SET].PAMS_ManualShot
        sedit_PAMS_FFSRead.Value = [SET].PAMS_FFSRead
        sedit_PAMS_FFSWrite.Value = [SET].PAMS_FFSWrite
        sedit_PAMS_FFSAlloc.Value = [SET].PAMS_FFSAlloc
        sedit_PAMS_FFSFree.Value = [SET].PAMS_FFSFree
        sedit_PAMS_FFSFind.Value = [SET].PAMS_FFSFind
        sedit_PAMS_SetTime.Value = [SET].PAMS_SetTime

    End Sub


    ' Slow Comm...
    Private Sub sbtnSlowComm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbtnSlowComm.Click
        ' Loads a longer preset into the editors without saving it; OK is still needed to store
        ' it. TOMS configuration values are 1.5 times the defaults: for example, ConnectToDevice
        ' goes from 3000 to 4500, ConnectedViaBluetooth from 500 to 750, and GetDongleVersion from
        ' 300 to 450.
        sedit_TOMS_SetCommandMode.Value = 150
        sedit_TOMS_EndCommandMode.Value = 150
        sedit_TOMS_RebootDongle.Value = 150
        sedit_TOMS_ConnectedViaBluetooth.Value = 750
        sedit_TOMS_GetDongleVersion.Value = 450
        sedit_TOMS_GetDongleAddress.Value = 450
        sedit_TOMS_ConnectToDevice.Value = 4500
        sedit_TOMS_SetFastMode.Value = 750
        sedit_TOMS_KillConnection.Value = 450

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '   TAScan "Configuration"

        sedit_TA_SetCommandMode.Value = 1
        ' TA configuration stays at 1 for all nine timeouts, the same as in the Defaults preset.
        sedit_TA_EndCommandMode.Value = 1
        sedit_TA_RebootDongle.Value = 1
        sedit_TA_ConnectedViaBluetooth.Value = 1
        sedit_TA_GetDongleVersion.Value = 1
        sedit_TA_GetDongleAddress.Value = 1
        sedit_TA_ConnectToDevice.Value = 1
        sedit_TA_SetFastMode.Value = 1
        sedit_TA_KillConnection.Value = 1

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    PBMS "Configuration"

        sedit_PBMS_SetCommandMode.Value = 150
        ' The four non-zero PBMS configuration values rise from 100 to 150, a factor of 1.5. The
        ' five that are 0 in Defaults stay 0.
        sedit_PBMS_EndCommandMode.Value = 150
        sedit_PBMS_RebootDongle.Value = 0
        sedit_PBMS_ConnectedViaBluetooth.Value = 0
        sedit_PBMS_GetDongleVersion.Value = 0
        sedit_PBMS_GetDongleAddress.Value = 0
        sedit_PBMS_ConnectToDevice.Value = 0
        sedit_PBMS_SetFastMode.Value = 150
        sedit_PBMS_KillConnection.Value = 150

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    PAMS "Configuration"

        sedit_PAMS_SetCommandMode.Value = 150
        ' Only PAMS SetCommandMode changes, from 100 to 150. The other eight configuration values
        ' remain 0.
        sedit_PAMS_EndCommandMode.Value = 0
        sedit_PAMS_RebootDongle.Value = 0
        sedit_PAMS_ConnectedViaBluetooth.Value = 0
        sedit_PAMS_GetDongleVersion.Value = 0
        sedit_PAMS_GetDongleAddress.Value = 0
        sedit_PAMS_ConnectToDevice.Value = 0
        sedit_PAMS_SetFastMode.Value = 0
        sedit_PAMS_KillConnection.Value = 0

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    TOMS "Operations"

        sedit_TOMS_ReadStatus.Value = 1500
        ' TOMS operations go from 975 to 1500. That is a factor of about 1.54 rather than exactly
        ' 1.5, so the two presets must be edited separately if either changes.
        sedit_TOMS_ManualAcousticShot.Value = 1500
        sedit_TOMS_FFSRead.Value = 1500
        sedit_TOMS_FFSWrite.Value = 1500
        sedit_TOMS_FFSAlloc.Value = 1500
        sedit_TOMS_FFSFree.Value = 1500
        sedit_TOMS_FFSFind.Value = 1500
        sedit_TOMS_SetTime.Value = 1500

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    TAScan "Operations"

        sedit_TA_ReadStatus.Value = 6
        ' TA operations go from 4 to 6, which is exactly 1.5 times the default.
        sedit_TA_ManualAcousticShot.Value = 6
        sedit_TA_FFSRead.Value = 6
        sedit_TA_FFSWrite.Value = 6
        sedit_TA_FFSAlloc.Value = 6
        sedit_TA_FFSFree.Value = 6
        sedit_TA_FFSFind.Value = 6
        sedit_TA_SetTime.Value = 6

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    PBMS "Operations"

        sedit_PBMS_ReadStatus.Value = 0
        ' PBMS operations stay at 0, as they are in Defaults.
        sedit_PBMS_ManualAcousticShot.Value = 0
        sedit_PBMS_FFSRead.Value = 0
        sedit_PBMS_FFSWrite.Value = 0
        sedit_PBMS_FFSAlloc.Value = 0
        sedit_PBMS_FFSFree.Value = 0
        sedit_PBMS_FFSFind.Value = 0
        sedit_PBMS_SetTime.Value = 0

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    PAMS "Operations"

        sedit_PAMS_ReadStatus.Value = 50
        ' PAMS operations go from 25 to 50, a factor of 2. The scaling therefore differs from
        ' group to group, and no single multiplier turns the Defaults preset into this one.
        sedit_PAMS_ManualAcousticShot.Value = 50
        sedit_PAMS_FFSRead.Value = 50
        sedit_PAMS_FFSWrite.Value = 50
        sedit_PAMS_FFSAlloc.Value = 50
        sedit_PAMS_FFSFree.Value = 50
        sedit_PAMS_FFSFind.Value = 50
        sedit_PAMS_SetTime.Value = 50

    End Sub

End Class
