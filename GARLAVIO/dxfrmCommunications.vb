Imports DevExpress.Utils.Frames
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Drawing
Imports DevExpress.XtraNavBar
Imports DevExpress.Utils
Imports System.IO

''' --------------------------------------------------------------------------------
'''   dxfrmCommunications
''' --------------------------------------------------------------------------------
Public Class dxfrmCommunications

    ''' <summary>
    ''' Feature flag supplied by the caller through the constructor. It is passed on to every Take a
    ''' Manual Shot panel that ShowPanel creates.
    ''' </summary>
    Dim IsSmartShotFeatureEnabled As Boolean = False
    Dim IsWizardFeatureEnabled As Boolean = False

    ''' <summary>
    ''' The two feature flags are stored after InitializeComponent and read later by ShowPanel and
    ''' sbtnConnection_Click, so they must be set before the user can open a panel or connect.
    ''' </summary>
    Public Sub New(SmartShotFeatureEnabled As Boolean, WizardFeatureEnabled As Boolean)
        InitializeComponent()
        IsSmartShotFeatureEnabled = SmartShotFeatureEnabled
        IsWizardFeatureEnabled = WizardFeatureEnabled
    End Sub

    ''' <summary>
    ''' Set to True only by bbiQuit_ItemClick, just before the form is closed through the Back
    ''' command. A plain Back leaves it False.
    ''' </summary>
    Friend boolQuitApplication As Boolean = False
    Friend boolChangeToDownloadFolder As Boolean = False
    Friend strCurrentFolderPath As String = ""
    Friend strChangeFolderPath As String = ""

    ''' <summary>
    ''' Each element is expected to hold "device name|bluetooth address". The Load handler fills the
    ''' array from GetAuthorizedList, and FillData turns it into rows of DeviceTable. If it is
    ''' Nothing, the table stays empty.
    ''' </summary>
    Friend strAuthorizedDevices() As String
    ''' <summary>
    ''' Data source of GridControl2, the authorized-devices grid. It is created by InitData, filled
    ''' by FillData and bound by InitGridColumns, and the calls must run in that order.
    ''' </summary>
    Friend DeviceTable As DataTable

#Region "Auth List"

    ''' <summary>
    ''' Builds the two-column table that the authorized-device grid shows. Both columns are
    ''' read-only, so the grid cannot edit the list. The column names double as the keys later used
    ''' by GridView2.Columns(...) and by the row lookups.
    ''' </summary>
    Private Sub InitData()
        DeviceTable = New DataTable("AuthorizedDevicesTable")
        DeviceTable.BeginInit()
        AddColumn(DeviceTable, "Device Name", GetType(String), True)
        AddColumn(DeviceTable, "Bluetooth Address", GetType(String), True)
        DeviceTable.EndInit()
    End Sub

    ''' <summary>
    ''' Convenience overload that creates a writable column by passing False for the read-only flag.
    ''' </summary>
    Private Sub AddColumn(ByVal DeviceTable As DataTable, ByVal name As String, ByVal type As Type)
        AddColumn(DeviceTable, name, type, False)
    End Sub

    ''' <summary>
    ''' The column name also becomes its caption, so the grid header shows exactly the name the rest
    ''' of the code looks up.
    ''' </summary>
    Private Sub AddColumn(ByVal DeviceTable As DataTable, ByVal name As String, ByVal type As Type, ByVal ro As Boolean)
        Dim newColumn As DataColumn = New DataColumn(name, type)
        newColumn.Caption = name
        newColumn.ReadOnly = ro
        DeviceTable.Columns.Add(newColumn)
    End Sub

    ''' <summary>
    ''' Rebuilds DeviceTable's rows from strAuthorizedDevices. DeviceTable must already exist,
    ''' because this method neither creates nor checks it.
    ''' </summary>
    Private Sub FillData()
        Dim cs As String() = Nothing
        Dim cols As Short
        Dim newRow As DataRow

        ' Clearing first means a repeated call replaces the rows instead of appending duplicates.
        DeviceTable.Clear()
        If strAuthorizedDevices IsNot Nothing Then

            '  Ok we have strings in our array.  Let's process them
            For cols = 0 To strAuthorizedDevices.Length - 1
                ' For example, "Rig1|ABC123" splits into ("Rig1", "ABC123"). The first part
                ' becomes Device Name and the second Bluetooth Address.
                cs = strAuthorizedDevices(cols).Split("|"c)
                If cs IsNot Nothing Then
                    ' Only entries with exactly two fields become rows. "Rig1" (one field) or
                    ' "A|B|C" (three fields) is silently skipped.
                    If cs.Length = 2 Then
                        newRow = DeviceTable.NewRow
                        newRow("Device Name") = cs(0)
                        newRow("Bluetooth Address") = cs(1)
                        DeviceTable.Rows.Add(newRow)
                    End If
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' PopulateColumns creates one grid column per DataTable column, named after it. The lookups
    ''' GridView2.Columns("Bluetooth Address") and "Device Name" rely on this.
    ''' GridView2.Columns.Count = 2 in FocusedRowChanged is how the code tells that this step has
    ''' run.
    ''' </summary>
    Private Sub InitGridColumns()

        GridControl2.DataSource = DeviceTable
        GridControl2.DefaultView.PopulateColumns()
        GridView2.BestFitColumns()

    End Sub

#End Region

    ''' <summary>
    ''' Refreshes the port, baud rate and device labels from My.Settings and enables or disables
    ''' Scan and Connect. Connection state is read from sbtnConnection.Text: "Start Using" means
    ''' disconnected and "Stop Using" means connected.
    ''' </summary>
    Private Sub UpdateInfoPanel()

        lcCommPort.Text = "Port: " & My.Settings.CommPort
        lcBaudRate.Text = "Baud Rate: " & My.Settings.BaudRate
        lcRadioNameS2S.Text = "S2S Radio Name: " & My.Settings.DeviceNameS2S
        ' The instrument-type suffix is shown only while connected. If both settings flags are
        ' True, the Manual Shot text wins because it is tested first.
        If InStr(sbtnConnection.Text, "Stop Using", CompareMethod.Text) <> 0 Then
            If My.Settings.IsManualShotInstrument = True Then
                lcRadioNameS2S.Text &= " (Manual Shot Instrument)"
            ElseIf My.Settings.IsSmartShotInstrument = True Then
                lcRadioNameS2S.Text &= " (SmartShot Instrument)"
            End If
        End If
        lcBluetoothAddressS2S.Text = "Bluetooth Address: " & My.Settings.BluetoothAddressS2S

        ' Both port and baud must be non-empty for either button to be enabled. For example, with
        ' CommPort "COM3" and an empty BaudRate, both Scan and Connect are disabled whatever the
        ' device address is.
        If My.Settings.CommPort.Length > 0 And My.Settings.BaudRate.Length > 0 Then
            ' Scanning for devices is allowed only while disconnected, since the scan would need
            ' the serial port.
            If InStr(sbtnConnection.Text, "Start Using", CompareMethod.Text) <> 0 Then
                sbtnScanS2S.Enabled = True
            Else
                sbtnScanS2S.Enabled = False
            End If

            ' Connect or disconnect additionally needs a chosen device address. With an empty
            ' BluetoothAddressS2S the button stays disabled, even while connected.
            If My.Settings.BluetoothAddressS2S.Length > 0 Then
                sbtnConnection.Enabled = True
            Else
                sbtnConnection.Enabled = False
            End If
        Else
            sbtnScanS2S.Enabled = False
            sbtnConnection.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Switches the navigation bar between the dongle-tools group (disconnected) and the
    ''' device-function groups (connected), again keyed off sbtnConnection.Text. If the text
    ''' contains neither phrase, nothing is changed.
    ''' </summary>
    Private Sub UpdateMenus()

        Me.SuspendLayout()

        If InStr(sbtnConnection.Text, "Start Using", CompareMethod.Text) <> 0 Then

            ' While disconnected, only the dongle group is offered, because every device function
            ' needs a live connection.
            nbgDevice.Visible = False
            nbgDongle.Visible = True

        ElseIf InStr(sbtnConnection.Text, "Stop Using", CompareMethod.Text) <> 0 Then

            nbgDongle.Visible = False

            ' The groups are re-expanded on every connect, so any collapsing the user did in an
            ' earlier session is reset.
            nbgStatusEtc.Expanded = True
            nbgShots.Expanded = True
            nbgDevice.Expanded = True
            nbgShotScheduling.Expanded = True
            nbgDeviceMaintenance.Expanded = True

            nbgDevice.Visible = True

            ' The scheduling group follows a persisted setting rather than the instrument type.
            nbgShotScheduling.Visible = My.Settings.IsShotSchedulingEnabled

            ' The caption and icon are chosen by instrument type, with Manual Shot taking
            ' precedence over SmartShot, and the plain S2S caption as the fallback when neither
            ' flag is set.
            If My.Settings.IsManualShotInstrument = True Then
                nbgDevice.Caption = "S2S-M Device"
                nbgDevice.LargeImageIndex = 48
            ElseIf My.Settings.IsSmartShotInstrument = True Then
                nbgDevice.Caption = "SmartShot Instrument"
                nbgDevice.LargeImageIndex = 52
            Else
                nbgDevice.Caption = "S2S Device"
                nbgDevice.LargeImageIndex = 1
            End If

            ' For a SmartShot instrument, the memory-map, find-blocks and erase-blocks items and
            ' the whole shots group are hidden. Any other instrument type shows them again, so
            ' switching devices restores them.
            If My.Settings.IsSmartShotInstrument = True Then
                nbiMapEntireMemory.Visible = False
                nbiFindBlocks.Visible = False
                nbiEraseBlocks.Visible = False
                nbgShots.Visible = False
            Else
                nbiMapEntireMemory.Visible = True
                nbiFindBlocks.Visible = True
                nbiEraseBlocks.Visible = True
                nbgShots.Visible = True
            End If

        End If

        Me.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Sets the window title, loads the authorized-device list only for the listed product names,
    ''' then syncs the menus and info panel with the initial button text.
    ''' </summary>
    Private Sub dxfrmCommunications_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ApplicationTitle As String
        ' The assembly title is used when present. Otherwise the assembly name is used without its
        ' extension, so the title is never left blank.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("{0} - Device Communications", ApplicationTitle)

        ' Every product except TestS2S gets the "Manual Acoustic Shots" caption on the shots
        ' group.
        If My.Application.Info.ProductName <> "TestS2S" Then
            nbgShots.Caption = "Manual Acoustic Shots"
        End If

        ' Only these product names build the authorized-device table. For any other product,
        ' DeviceTable stays Nothing and GridControl2 gets no columns.
        If My.Application.Info.ProductName = "S2SData" Or My.Application.Info.ProductName = "S2SData_VS2010" Or My.Application.Info.ProductName = "S2SData.VS2010" Or My.Application.Info.ProductName = "GARLAVIO" Then

            '  Get the authorized list
            strAuthorizedDevices = GetAuthorizedList()

            ' The popup's selection labels start blank until the user focuses a row in the grid.
            lcRadioName.Text = ""
            lcBluetoothAddress.Text = ""

            ' Order matters: FillData writes rows into the table that InitData creates, and
            ' InitGridColumns binds that filled table to the grid.
            InitData()
            FillData()
            InitGridColumns()

        End If

        ' Both run for every product, so the menus and buttons always reflect the starting Connect
        ' state.
        UpdateMenus()
        UpdateInfoPanel()

    End Sub

    '''--------------------------------------------------------------------------------
    '''  bbiBack_ItemClick
    '''--------------------------------------------------------------------------------
    ''' <summary>
    ''' End communications and close this window</summary>
    ''' 
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub bbiBack_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiBack.ItemClick

        ' Closing raises FormClosing, which tears down any live connection and its panels before
        ' the form goes away.
        Me.Close()

    End Sub

    '''--------------------------------------------------------------------------------
    '''  bbiAbout_ItemClick
    '''--------------------------------------------------------------------------------
    ''' <summary>
    ''' Bring the User to the About Box</summary>
    ''' 
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub bbiAbout_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAboutApplication.ItemClick

        ' The license lines reflect the persisted license settings. A demo copy shows its
        ' expiration date in place of "<Authorized Copy>".
        Dim aboutBox As dxfrmAboutBox = New dxfrmAboutBox()

        If My.Settings.AuthorizedCopy = True Then
            If My.Settings.DemoCopy = False Then
                aboutBox.lcLicenseType.Text = "<Authorized Copy>"
            Else
                aboutBox.lcLicenseType.Text = My.Settings.DemoExpirationDate
            End If
            aboutBox.lcLicensedTo.Text = "Licensed To:  " & My.Settings.LicensedUser
            aboutBox.lcCompanyName.Text = "    " & My.Settings.LicensedCompany
        Else
            aboutBox.lcLicenseType.Text = "<Unauthorized Copy>"
            aboutBox.lcLicensedTo.Text = ""
            aboutBox.lcCompanyName.Text = ""
        End If
        ' The computer ID is shown whether or not the copy is authorized.
        aboutBox.lcComputerID.Text = "Computer ID:  " & My.Settings.ComputerID.ToString

        ' A form shown with ShowDialog is not disposed when it closes, which is why Dispose
        ' follows explicitly.
        aboutBox.ShowDialog(Me)

        aboutBox.Dispose()

        GC.Collect()

    End Sub

    ''' <summary>
    ''' The teardown runs only while connected, meaning the button reads "Stop Using". It uses the
    ''' same order as the disconnect branch of sbtnConnection_Click: end the device session, close
    ''' the port, then dispose the panels.
    ''' </summary>
    Private Sub dxfrmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If InStr(sbtnConnection.Text, "Stop Using", CompareMethod.Text) <> 0 Then

            KillConnection(Me, SerialPort1)

            If SerialPort1.IsOpen = True Then
                SerialPort1.Close()
            End If

            DestroyPanels()

        End If

    End Sub

    ''' <summary>
    ''' Every device-function nav item is routed through here. The link caption must match a Case
    ''' string in ShowPanel, which also becomes the panel's Tag that DestroyPanels recognizes.
    ''' </summary>
    Private Sub DeviceFunctionLink_Pressed(sender As Object, e As NavBarLinkEventArgs) Handles nbiReadStatus.LinkPressed, nbiShotHeaderTable.LinkPressed, nbiMapEntireMemory.LinkPressed, nbiDownloadErasedShots.LinkPressed, nbiFindBlocks.LinkPressed, nbiEraseBlocks.LinkPressed, nbiEraseBlocks.LinkPressed, nbiManualShot.LinkPressed, nbiViewMostRecentShot.LinkPressed, nbiViewSchedule.LinkPressed, nbiUploadSchedule.LinkPressed, nbiEraseSchedules.LinkPressed, nbiPersonalizeDevice.LinkPressed, nbiSetTime.LinkPressed, nbiUpgradeFirmware.LinkPressed, nbiViewCalibration.LinkPressed, nbiUploadCalibration.LinkPressed, nbiFindAcousticShots.LinkPressed
        ShowPanel(e.Link.Caption)
    End Sub

    ''' <summary>
    ''' Disposes the function panels that ShowPanel created in SplitContainerControl2.Panel2. It
    ''' first saves the grid layouts of the two grid-based panels. Nothing happens when the panel is
    ''' empty.
    ''' </summary>
    Private Sub DestroyPanels()

        ' The previous cursor is saved so it can be restored at the end, whichever branch runs.
        Dim tmpCursor As Cursor = Cursor.Current

        '  Change to a waiting cursor
        Cursor.Current = Cursors.WaitCursor

        With SplitContainerControl2.Panel2
            If .Controls.Count >= 1 Then

                ' A progress window without a bar shows a message while panels are disposed.
                ' DoEvents lets it paint before the layout work blocks the UI thread.
                Dim fpm As dxfrmProgress = New dxfrmProgress
                fpm.pbcShowProgress.Visible = False
                fpm.lcProgressMessage.Text = ""
                fpm.lcSubMessage.Text = "Destroying function panel(s)..."
                fpm.Show(Me)
                fpm.Refresh()
                Application.DoEvents()

                ' Layout is suspended on the container and its parent so that removing several
                ' docked panels does not relayout after each one.
                .Parent.SuspendLayout()

                .SuspendLayout()

                Dim iCount As Int16, objCount As Int32
                iCount = .Controls.Count
                ' The loop runs backwards because disposing a control removes it from Controls. A
                ' forward loop would shift the later items down and skip every other one.
                For objCount = (iCount - 1) To 0 Step -1

                    '  First, close the current Grid Layout (if there is one)
                    Select Case .Controls.Item(objCount).Tag
                        Case "Shot Header Table"
                            Dim ucfout As dxucShotHeaderTable = .Controls.Item(objCount)
                            ucfout.SaveLayouts()
                        Case "Download Previously Erased Shot(s)"
                            Dim ucfout As dxucUndeleteShots = .Controls.Item(objCount)
                            ucfout.SaveLayouts()
                    End Select

                    Select Case .Controls.Item(objCount).Tag
                        Case "Read Status",
                             "Shot Header Table",
                             "Download Previously Erased Shot(s)",
                             "Upload (previously saved) Binary File to Block",
                             "Eliminate (any) Corrupt Shot Block(s)",
                             "Map Entire Memory",
                             "Find Blocks by Type",
                             "Erase Block(s)",
                             "Take a Manual Shot",
                             "View Most Recent Shot",
                             "View Existing Schedule",
                             "Upload New Schedule",
                             "Erase Schedule Block(s)",
                             "Personalize Device",
                             "Set Device Clock",
                             "Upgrade Firmware",
                             "View Calibration Coefficients",
                             "Edit/upload Calibration Coefficents",
                             "Find Acoustic Shots"
                            ' Dispose also removes the control from Panel2.Controls. Controls
                            ' whose Tag is not in this list are left in place.
                            .Controls(objCount).Dispose()
                    End Select
                Next

                .ResumeLayout()

                .Parent.ResumeLayout()

                ' The progress window is closed and disposed only after all panels are gone, and
                ' the layout is resumed just before it.
                fpm.Close()
                fpm.Dispose()
                GC.Collect()

            End If
        End With

        '  Change to a normal cursor
        Cursor.Current = tmpCursor

    End Sub

    ''' <summary>
    ''' Shows the function panel for a nav caption. Each panel is created once, docked to fill
    ''' Panel2, tagged with the caption, and reused on later selections by toggling Visible. Showing
    ''' one panel hides all the others.
    ''' </summary>
    Private Sub ShowPanel(ByVal strPanelCaption As String)

        Dim tmpCursor As Cursor = Cursor.Current

        '  Change to a waiting cursor
        Cursor.Current = Cursors.WaitCursor

        With SplitContainerControl2.Panel2

            ' Layout is suspended while visibility changes and a possible new panel are added, so
            ' the switch happens in one layout pass.
            .Parent.SuspendLayout()
            .SuspendLayout()

            '  See if the control that we want to add has already been added
            Dim boolPanelFound As Boolean = False
            Dim objCount As Integer
            For objCount = 0 To .Controls.Count - 1
                ' Tag is compared with the caption to find an existing panel. Every non-matching
                ' panel is hidden, even when the caption leads to no panel at all, which leaves
                ' Panel2 blank.
                If .Controls(objCount).Tag <> strPanelCaption Then
                    .Controls(objCount).Visible = False
                Else
                    .Controls(objCount).Visible = True

                    ' Of the reused panels, only Read Status is refreshed each time it is shown.
                    ' The others keep the data from their last run.
                    Select Case strPanelCaption
                        Case "Read Status"
                            Dim ucfout As dxucReadStatus = .Controls(objCount)
                            ucfout.sbtnRefreshInfo.PerformClick()
                    End Select

                    boolPanelFound = True
                End If
            Next

            ' The panel is created only when no existing one carries this caption. This keeps at
            ' most one instance per caption.
            If boolPanelFound = False Then
                Select Case strPanelCaption
                    Case "Read Status"
                        ' Every panel shares the form's single SerialPort1. The Tag lets later
                        ' ShowPanel and DestroyPanels calls find the panel, and the icon comes
                        ' from images128x128 at the nav item's SmallImageIndex.
                        Dim ucfout As New dxucReadStatus(SerialPort1)
                        ucfout.Tag = strPanelCaption
                        ucfout.picPanel.Image = images128x128.Images.Item(nbiReadStatus.SmallImageIndex)
                        ucfout.Dock = DockStyle.Fill
                        ucfout.Visible = True
                        ' The refresh is clicked before the panel is added, so its data is
                        ' requested as soon as it is created.
                        ucfout.sbtnRefreshInfo.PerformClick()
                        .Controls.Add(ucfout)
                    Case "Shot Header Table"
                        Dim ucfout As New dxucShotHeaderTable(SerialPort1)
                        ucfout.Tag = strPanelCaption
                        ucfout.picPanel.Image = images128x128.Images.Item(nbiShotHeaderTable.SmallImageIndex)
                        ucfout.Dock = DockStyle.Fill
                        ucfout.fMainForm = Me
                        ucfout.Visible = True
                        ' Panels given fMainForm receive a reference to this form. The shot header
                        ' panel also starts its query immediately through sbtnGo.
                        ucfout.sbtnGo.PerformClick()
                        .Controls.Add(ucfout)
                    Case "Download Previously Erased Shot(s)"
                        Dim ucfout As New dxucUndeleteShots(SerialPort1)
                        ucfout.Tag = strPanelCaption
                        ucfout.picPanel.Image = images128x128.Images.Item(nbiDownloadErasedShots.SmallImageIndex)
                        ucfout.Dock = DockStyle.Fill
                        ucfout.fMainForm = Me
                        ucfout.Visible = True
                        ucfout.sbtnGo.PerformClick()
                        .Controls.Add(ucfout)
                    ' These two captions have empty cases, so selecting them only hides the other
                    ' panels.
                    Case "Upload (previously saved) Binary File to Block"
                    Case "Eliminate (any) Corrupt Shot Block(s)"
                    Case "Map Entire Memory"
                        Dim ucfout As New dxucMapEntireMemory(SerialPort1)
                        ucfout.Tag = strPanelCaption
                        ucfout.picPanel.Image = images128x128.Images.Item(nbiMapEntireMemory.SmallImageIndex)
                        ucfout.Dock = DockStyle.Fill
                        ucfout.fMainForm = Me
                        ucfout.Visible = True
                        ucfout.sbtnGo.PerformClick()
                        .Controls.Add(ucfout)
                    ' Unlike the list panels, Find Blocks and Find Acoustic Shots are not started
                    ' automatically and wait for the user.
                    Case "Find Blocks by Type"
                        Dim ucfout As New dxucFindBlocks(SerialPort1)
                        ucfout.Tag = strPanelCaption
                        ucfout.picPanel.Image = images128x128.Images.Item(nbiFindBlocks.SmallImageIndex)
                        ucfout.Dock = DockStyle.Fill
                        ucfout.fMainForm = Me
                        ucfout.Visible = True
                        .Controls.Add(ucfout)
                    Case "Find Acoustic Shots"
                        Dim ucfout As New dxucFindAcousticShots(SerialPort1)
                        ucfout.Tag = strPanelCaption
                        ucfout.picPanel.Image = images128x128.Images.Item(nbiFindAcousticShots.SmallImageIndex)
                        ucfout.Dock = DockStyle.Fill
                        ucfout.fMainForm = Me
                        ucfout.Visible = True
                        .Controls.Add(ucfout)
                    Case "Erase Block(s)"
                        Dim ucfout As New dxucEraseBlocks(SerialPort1)
                        ucfout.Tag = strPanelCaption
                        ucfout.picPanel.Image = images128x128.Images.Item(nbiEraseBlocks.SmallImageIndex)
                        ucfout.Dock = DockStyle.Fill
                        ucfout.fMainForm = Me
                        ucfout.Visible = True
                        ucfout.sbtnRefreshList.PerformClick()
                        .Controls.Add(ucfout)
                    Case "Take a Manual Shot"
                        ' The feature flags from the constructor are passed to the manual-shot
                        ' panel.
                        Dim ucfout As New dxucManualAcousticShot(SerialPort1, IsSmartShotFeatureEnabled, IsWizardFeatureEnabled)
                        ucfout.Tag = strPanelCaption
                        ucfout.picPanel.Image = images128x128.Images.Item(nbiManualShot.SmallImageIndex)
                        ucfout.Dock = DockStyle.Fill
                        ucfout.fMainForm = Me
                        ' The well identifier and name fields are prefilled from the saved device
                        ' settings, trimmed of surrounding spaces.
                        ucfout.teditUWI.Text = My.Settings.DeviceUWI.Trim
                        ucfout.teditWellName.Text = My.Settings.DeviceWellName.Trim
                        ucfout.Visible = True
                        .Controls.Add(ucfout)
                    Case "View Most Recent Shot"
                        Dim ucfout As New dxucViewLastShot(SerialPort1)
                        ucfout.Tag = strPanelCaption
                        ucfout.picPanel.Image = images128x128.Images.Item(nbiViewMostRecentShot.SmallImageIndex)
                        ucfout.Dock = DockStyle.Fill
                        ucfout.fMainForm = Me
                        ucfout.Visible = True
                        ucfout.sbtnGo.PerformClick()
                        .Controls.Add(ucfout)
                    Case "View Existing Schedule"
                        Dim ucfout As New dxucViewExistingSchedule(SerialPort1)
                        ucfout.Tag = strPanelCaption
                        ucfout.picPanel.Image = images128x128.Images.Item(nbiViewSchedule.SmallImageIndex)
                        ucfout.Dock = DockStyle.Fill
                        ucfout.fMainForm = Me
                        ucfout.Visible = True
                        ucfout.sbtnGo.PerformClick()
                        .Controls.Add(ucfout)
                    Case "Upload New Schedule"
                        Dim ucfout As New dxucUploadNewSchedule(SerialPort1)
                        ucfout.Tag = strPanelCaption
                        ucfout.picPanel.Image = images128x128.Images.Item(nbiUploadSchedule.SmallImageIndex)
                        ucfout.Dock = DockStyle.Fill
                        ' The schedule upload panel is prefilled the same way but gets no
                        ' fMainForm reference.
                        ucfout.teditUWI.Text = My.Settings.DeviceUWI.Trim
                        ucfout.teditWellName.Text = My.Settings.DeviceWellName.Trim
                        ucfout.Visible = True
                        .Controls.Add(ucfout)
                    Case "Erase Schedule Block(s)"
                        Dim ucfout As New dxucEraseSchedules(SerialPort1)
                        ucfout.Tag = strPanelCaption
                        ucfout.picPanel.Image = images128x128.Images.Item(nbiEraseSchedules.SmallImageIndex)
                        ucfout.Dock = DockStyle.Fill
                        ucfout.fMainForm = Me
                        ucfout.Visible = True
                        ucfout.sbtnRefreshList.PerformClick()
                        .Controls.Add(ucfout)
                    Case "Personalize Device"
                        Dim ucfout As New dxucPersonalizeDevice(SerialPort1)
                        ucfout.Tag = strPanelCaption
                        ucfout.picPanel.Image = images128x128.Images.Item(nbiPersonalizeDevice.SmallImageIndex)
                        ucfout.Dock = DockStyle.Fill
                        ucfout.fMainForm = Me
                        ucfout.Visible = True
                        ucfout.sbtnLoadInfo.PerformClick()
                        .Controls.Add(ucfout)
                    Case "Set Device Clock"
                        Dim ucfout As New dxucSetTime(SerialPort1)
                        ucfout.Tag = strPanelCaption
                        ucfout.picPanel.Image = images128x128.Images.Item(nbiSetTime.SmallImageIndex)
                        ucfout.Dock = DockStyle.Fill
                        ucfout.Visible = True
                        .Controls.Add(ucfout)
                    ' The firmware caption creates no panel.
                    Case "Upgrade Firmware"
                        '  Do nothing for now
                    Case "View Calibration Coefficients"
                        Dim ucfout As New dxucViewCoefficients(SerialPort1)
                        ucfout.Tag = strPanelCaption
                        ucfout.picPanel.Image = images128x128.Images.Item(nbiViewCalibration.SmallImageIndex)
                        ucfout.Dock = DockStyle.Fill
                        ucfout.Visible = True
                        ucfout.sbtnGo.PerformClick()
                        .Controls.Add(ucfout)
                    ' This restricted panel opens only after a Yes confirmation and a correct
                    ' password. Each refused attempt leaves the other panels hidden and no new
                    ' panel added.
                    Case "Edit/upload Calibration Coefficents"
                        Dim strMsg As String

                        strMsg = "This is a restricted function and should only be invoked " & ControlChars.CrLf
                        strMsg &= "under supervision of " & Application.CompanyName & " personnel." & ControlChars.CrLf & ControlChars.CrLf
                        strMsg &= "Improper use could, potentially, corrupt Pressure and " & ControlChars.CrLf
                        strMsg &= "Temperature readings." & ControlChars.CrLf & ControlChars.CrLf
                        strMsg &= "Are you sure you wish to continue?" & ControlChars.CrLf & ControlChars.CrLf

                        If XtraMessageBox.Show(strMsg, "Edit/upload Calibration Coefficents", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                            Dim SpecifyPasswordForm As dxfrmSpecifyPassword = New dxfrmSpecifyPassword
                            SpecifyPasswordForm.lcFunctionName.Text = "Edit/upload Calibration Coefficents"
                            ' The password dialog is given a minimum length of 4.
                            SpecifyPasswordForm.MinPasswordLength = 4
                            Dim form As System.Windows.Forms.DialogResult = SpecifyPasswordForm.ShowDialog(Me)
                            If form = DialogResult.OK Then
                                ' The expected value is the sum of today's year, month and day
                                ' plus a fixed offset, so it changes daily.
                                Dim StartupPassword As UInteger = DatePart(DateInterval.Year, Now) + DatePart(DateInterval.Month, Now) + DatePart(DateInterval.Day, Now) + 77
                                ' Val reads the leading numeric part of the entered text, so
                                ' non-numeric input gives 0. The comparison is numeric, not a
                                ' string match.
                                If StartupPassword = Val(SpecifyPasswordForm.teditPassword.Text) Then
                                    Dim ucfout As New dxucEditCoefficients(SerialPort1)
                                    ucfout.Tag = strPanelCaption
                                    ucfout.picPanel.Image = images128x128.Images.Item(nbiUploadCalibration.SmallImageIndex)
                                    ucfout.Dock = DockStyle.Fill
                                    ucfout.Visible = True
                                    .Controls.Add(ucfout)
                                Else
                                    '  Wrong password entered
                                    XtraMessageBox.Show("Incorrect password!", "Edit/upload Calibration Coefficents", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                            End If

                            ' The password form is closed and disposed whether or not OK was
                            ' pressed.
                            SpecifyPasswordForm.Close()
                            SpecifyPasswordForm.Dispose()
                            GC.Collect()

                        End If
                End Select
            End If

            ' Layout is resumed in the reverse order of suspension: the panel first, then its
            ' parent.
            .ResumeLayout()
            .Parent.ResumeLayout()

        End With

        '  Change to a normal cursor
        Cursor.Current = tmpCursor

    End Sub

    ''' <summary>
    ''' Saves the port and baud rate chosen in the dialog, then refreshes the info panel, which may
    ''' enable Scan and Connect. Cancel changes nothing.
    ''' </summary>
    Private Sub nbiSelectPortBaudRate_LinkPressed(sender As Object, e As NavBarLinkEventArgs) Handles nbiSelectPortBaudRate.LinkPressed

        Dim SelectPortBaudRateForm As dxfrmSelectPortBaudRate = New dxfrmSelectPortBaudRate
        Dim selForm As Windows.Forms.DialogResult = SelectPortBaudRateForm.ShowDialog(Me)
        If selForm = Windows.Forms.DialogResult.OK Then
            ' The selected items are read by SelectedIndex, so the dialog is expected to return OK
            ' only with both lists selected.
            My.Settings.CommPort = SelectPortBaudRateForm.lbcPorts.Items(SelectPortBaudRateForm.lbcPorts.SelectedIndex)
            My.Settings.BaudRate = SelectPortBaudRateForm.lbcBaudRates.Items(SelectPortBaudRateForm.lbcBaudRates.SelectedIndex)
            My.Settings.Save()
            UpdateInfoPanel()
        End If

        SelectPortBaudRateForm.Dispose()
        GC.Collect()

    End Sub

    Private Sub nbiTestDongle_LinkPressed(sender As Object, e As NavBarLinkEventArgs) Handles nbiTestDongle.LinkPressed

        ' The dongle test dialog is shown modally and then disposed. Nothing from it is stored
        ' here.
        Dim TestDongleForm As dxfrmTestDongle = New dxfrmTestDongle
        Dim selForm As Windows.Forms.DialogResult = TestDongleForm.ShowDialog(Me)

        TestDongleForm.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Toggles between connected and disconnected. The button text is both the label and the state
    ''' flag that UpdateMenus, UpdateInfoPanel and FormClosing read. The form is hidden during the
    ''' work and always shown again at the end.
    ''' </summary>
    Private Sub sbtnConnection_Click(sender As Object, e As EventArgs) Handles sbtnConnection.Click

        Dim rs As ReadStatusResponse_Type = Nothing
        Dim col As DevExpress.XtraGrid.Columns.GridColumn
        Dim iRow As Integer

        Me.Visible = False

        If InStr(sbtnConnection.Text, "Start Using", CompareMethod.Text) <> 0 Then

            ' The device must be in the authorized devices list
            iRow = 0
            ' On connect, the saved device address must appear in the authorized grid.
            ' LocateByDisplayText searches from row 0 by the column's display text, and
            ' Integer.MinValue is treated as not found.
            col = GridView2.Columns("Bluetooth Address")
            iRow = GridView2.LocateByDisplayText(iRow, col, My.Settings.BluetoothAddressS2S)
            If iRow = Integer.MinValue Then
                XtraMessageBox.Show("The selected device is NOT in the list of authorized devices!", "Device NOT Authorized!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                ' AttemptToConnect fills rs. Only on success does the button text switch to "Stop
                ' Using", which flips the menus and info panel to the connected layout.
                If AttemptToConnect(Me, SerialPort1, My.Settings.CommPort, My.Settings.BaudRate, My.Settings.BluetoothAddressS2S, rs) = True Then
                    sbtnConnection.Text = "Disconnect (Stop Using)"
                    sbtnConnection.ImageIndex = 16
                    ' The saved firmware version text is converted with CDbl. The wizard button is
                    ' enabled only when the version is at least this threshold and the wizard
                    ' feature flag is on.
                    If CDbl(My.Settings.FirmwareVersionS2S) >= 13568.0 And IsWizardFeatureEnabled = True Then
                        sbtnSmartShotWizard.Enabled = True
                    Else
                        sbtnSmartShotWizard.Enabled = False
                    End If
                    ' The authorized-device popup is hidden while connected, so the selected
                    ' device cannot change mid-session. It is shown again on disconnect.
                    beiPopupDevicesAuthorized.Visibility = BarItemVisibility.Never
                    ' Read Status is the first panel shown after connecting, and it refreshes
                    ' itself when created.
                    ShowPanel(nbiReadStatus.Caption)
                End If
            End If

        ElseIf InStr(sbtnConnection.Text, "Stop Using", CompareMethod.Text) <> 0 Then

            ' Disconnect order: end the device session, close the port if it is still open, then
            ' dispose the panels. The button text is reset afterwards, so UpdateMenus sees the
            ' disconnected state.
            KillConnection(Me, SerialPort1)

            If SerialPort1.IsOpen = True Then
                SerialPort1.Close()
            End If

            DestroyPanels()

            sbtnConnection.Text = "Connect (Start Using)"
            sbtnConnection.ImageIndex = 15
            sbtnSmartShotWizard.Enabled = False
            beiPopupDevicesAuthorized.Visibility = BarItemVisibility.Always

        End If

        ' Both refreshes run after either branch, including a refused or failed connect, so the UI
        ' always matches the final button text.
        UpdateMenus()
        UpdateInfoPanel()

        Me.Visible = True
        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Scanning needs both port and baud rate. On OK, the dialog's found address and name become
    ''' the saved device, and the info panel is refreshed to enable Connect.
    ''' </summary>
    Private Sub sbtnScanS2S_Click(sender As Object, e As EventArgs) Handles sbtnScanS2S.Click
        If My.Settings.CommPort = "" Or My.Settings.BaudRate = "" Then
            XtraMessageBox.Show("Please select a COM Port and a valid Baud Rate before attempting this function!", "COM Port and Baud Rate NOT Selected!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim ScanForm As dxfrmFindDevicesS2S = New dxfrmFindDevicesS2S
        ScanForm.fMainForm = Me
        Dim selForm As Windows.Forms.DialogResult = ScanForm.ShowDialog(Me)
        If selForm = Windows.Forms.DialogResult.OK Then
            My.Settings.BluetoothAddressS2S = ScanForm.lcBluetoothAddress.Text
            My.Settings.DeviceNameS2S = ScanForm.lcRadioName.Text
            My.Settings.Save()
            UpdateInfoPanel()
        End If

        ScanForm.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Reboots the Bluetooth dongle. It configures the port, detects the dongle, opens the port,
    ''' enters command mode and sends the reboot, and the port is closed again on every path after
    ''' it opens.
    ''' </summary>
    Private Sub nbiRebootDongle_LinkPressed(sender As Object, e As NavBarLinkEventArgs) Handles nbiRebootDongle.LinkPressed

        If My.Settings.CommPort <> "" And My.Settings.BaudRate <> "" Then

            ' The form is hidden during the serial exchange and shown again whatever the outcome.
            Me.Visible = False

            InitializeCommPort(SerialPort1, My.Settings.CommPort, My.Settings.BaudRate)

            If DetectDongle(SerialPort1, My.Settings.CommPort, My.Settings.BaudRate) = True Then
                ' An exception from Open is shown to the user. Finally then finds the port closed
                ' and skips the rest.
                Try
                    SerialPort1.Open()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.ToString, "Error Occurred!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Finally
                    If SerialPort1.IsOpen = True Then
                        If SetCommandMode(SerialPort1) = True Then
                            If RebootDongle(SerialPort1) = True Then
                                XtraMessageBox.Show("The S2S Bluetooth Dongle was rebooted successfuly.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Else
                                XtraMessageBox.Show("Unable to reboot the S2S Bluetooth Dongle - try again!", "Reboot Failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                ' Command mode is ended explicitly only when the reboot fails,
                                ' before the port is closed.
                                EndCommandMode(SerialPort1)
                            End If
                            If SerialPort1.IsOpen = True Then
                                SerialPort1.Close()
                            End If
                        Else
                            ' A failure to enter command mode is reported with the same "not
                            ' found" message as a failed detection.
                            XtraMessageBox.Show("Unable to detect an S2S Bluetooth Dongle at the specified COM port using the specified Baud Rate!", "Dongle NOT Found!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            If SerialPort1.IsOpen = True Then
                                SerialPort1.Close()
                            End If
                        End If
                    End If
                End Try
            Else
                XtraMessageBox.Show("Unable to detect an S2S Bluetooth Dongle at the specified COM port using the specified Baud Rate!", "Dongle NOT Found!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            Me.Visible = True

        Else
            XtraMessageBox.Show("Please select a COM Port and a valid Baud Rate before attempting this function!", "COM Port and Baud Rate NOT Selected!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' The labels and OK are updated only for real data rows, and only after InitGridColumns has
    ''' created both columns. Group or invalid rows disable OK.
    ''' </summary>
    Private Sub GridView2_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView2.FocusedRowChanged
        If GridView2.IsDataRow(e.FocusedRowHandle) And GridView2.Columns.Count = 2 Then
            lcBluetoothAddress.Text = GridView2.GetFocusedRowCellValue(GridView2.Columns("Bluetooth Address"))
            lcRadioName.Text = GridView2.GetFocusedRowCellValue(GridView2.Columns("Device Name"))
            sbtnOK.Enabled = True
        Else
            sbtnOK.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Makes the device focused in the popup the active device, persists it, refreshes the info
    ''' panel so Connect can enable, and closes the popup.
    ''' </summary>
    Private Sub sbtnOK_Click(sender As Object, e As EventArgs) Handles sbtnOK.Click
        My.Settings.BluetoothAddressS2S = lcBluetoothAddress.Text
        My.Settings.DeviceNameS2S = lcRadioName.Text
        My.Settings.Save()
        UpdateInfoPanel()
        puccDevicesAuthorized.OwnerEdit.ClosePopup()
    End Sub

    ''' <summary>
    ''' When the popup opens, focus moves to the row of the currently saved device if it is listed.
    ''' Its values are then copied to the labels, and OK is enabled.
    ''' </summary>
    Private Sub beiPopupDevicesAuthorized_ShownEditor(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles beiPopupDevicesAuthorized.ShownEditor
        Dim col As DevExpress.XtraGrid.Columns.GridColumn
        Dim iRow As Integer

        ' With no rows, the labels and OK are left as they were.
        If GridView2.RowCount < 1 Then Exit Sub

        If lcBluetoothAddressS2S.Text.Length > 0 Then

            '  The lcBluetoothAddress should be selected in the grid

            iRow = 0
            col = GridView2.Columns("Bluetooth Address")
            ' The search uses the saved address from My.Settings. If it is not found, the previous
            ' focus is kept.
            iRow = GridView2.LocateByDisplayText(iRow, col, My.Settings.BluetoothAddressS2S)
            If iRow <> Integer.MinValue Then
                GridView2.FocusedRowHandle = iRow
            End If

        End If

        ' These read whichever row is focused: the located one, or the earlier focus when the
        ' saved device is absent.
        lcBluetoothAddress.Text = GridView2.GetFocusedRowCellValue(GridView2.Columns("Bluetooth Address"))
        lcRadioName.Text = GridView2.GetFocusedRowCellValue(GridView2.Columns("Device Name"))
        sbtnOK.Enabled = True
    End Sub

    Private Sub bbiTimeouts_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiTimeouts.ItemClick
        ' The timeout settings dialog is shown modally and then disposed. Its result is not used
        ' here.
        Dim TimeoutForm As dxfrmTimeouts = New dxfrmTimeouts
        Dim selForm As Windows.Forms.DialogResult = TimeoutForm.ShowDialog(Me)

        TimeoutForm.Dispose()
        GC.Collect()

    End Sub

    Private Sub bbiQuit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiQuit.ItemClick
        ' The flag is set before the Back command closes the form, so it is already True when the
        ' closing handlers run.
        boolQuitApplication = True
        bbiBack.PerformClick()
    End Sub

    ''' <summary>
    ''' Asks for the wizard's start time and its voice and audio options, saves those options, then
    ''' runs the wizard modally. Any exception along the way is shown in a message box instead of
    ''' propagating.
    ''' </summary>
    Private Sub sbtnSmartShotWizard_Click(sender As Object, e As EventArgs) Handles sbtnSmartShotWizard.Click

        Try

        Dim StartTimeForm As dxfrmGetWizardStartTime = New dxfrmGetWizardStartTime(SerialPort1)
        Dim StartTimeDlgResult As Windows.Forms.DialogResult = StartTimeForm.ShowDialog(Me)
        Dim wizStartTime As DateTime
        If StartTimeDlgResult = Windows.Forms.DialogResult.OK Then
            ' The on/off state of each option is read from its button's caption and saved to
            ' My.Settings.
            If StartTimeForm.sbtnVoiceRecognition.Text = "Voice Recognition Enabled" Then
                My.Settings.SmartShot_Wiz_Voice_Recognizer_Enabled = True
            Else
                My.Settings.SmartShot_Wiz_Voice_Recognizer_Enabled = False
            End If
            If StartTimeForm.sbtnSpeaker.Text = "Audio Feedback Enabled" Then
                My.Settings.SmartShot_Wiz_Speaker_Enabled = True
            Else
                My.Settings.SmartShot_Wiz_Speaker_Enabled = False
            End If
            My.Settings.Save()
            ' The start time is either the moment OK was accepted or the date chosen in the
            ' dialog.
            If StartTimeForm.ceditUseCurrentTime.Checked = True Then
                wizStartTime = Now
            Else
                wizStartTime = StartTimeForm.DateEditSpecificStartTime.DateTime
            End If
        End If

        ' The start-time form is disposed before the result is acted on, which is why only the
        ' stored result and time are used afterwards.
        StartTimeForm.Close()
        StartTimeForm.Dispose()
        GC.Collect()

        ' Only Cancel stops here. Any other result continues to the wizard.
        If StartTimeDlgResult = DialogResult.Cancel Then
            Exit Sub
        End If

        ' The wizard receives the shared serial port, this form and the chosen start time. It is
        ' disposed after its modal run, and this form is then brought back to the front.
        Dim SmartShotWizForm As dxfrmS2SWiz = New dxfrmS2SWiz(SerialPort1, Me, wizStartTime)
        SmartShotWizForm.ShowDialog(Me)
        SmartShotWizForm.Close()
        SmartShotWizForm.Dispose()
        GC.Collect()

        Me.BringToFront()

        Catch ex As Exception
            ' The full exception text, including the stack trace, is shown to the user.
            XtraMessageBox.Show(ex.ToString, "Error Occurred!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

End Class
