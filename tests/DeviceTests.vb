Imports System.IO.Ports
Imports System.Windows.Forms
Imports GARLAVIO

''' <summary>
''' The device window (jobs 44-67) against the instrument stand-in S2SDevice.exe on a
''' pseudo-terminal. The licence's authorised-device list is empty here, so Connect in the window
''' refuses; the device jobs behind it are driven through the program's own modules and panels on
''' a port opened the way the window opens it (AttemptToConnect).
''' </summary>
Public Class DeviceTests
    Implements IClassFixture(Of DeviceTests.Stand)

    ''' <summary>
    ''' Bluetooth address that Connect, Window and the scan test write to
    ''' My.Settings.BluetoothAddressS2S. The scan test blanks the setting and then expects the
    ''' search to bring back this same value. ConnectToAnAbsentDeviceFails asks for a different
    ''' address so that the connect fails.
    ''' </summary>
    Private Const Address As String = "0006660A1B2C"

    ''' <summary>Kills every stand-in that the tests started, when the class is done.</summary>
    Public Class Stand
        Implements IDisposable
        ''' <summary>
        ''' Every S2SDevice process StartDevice launches, in start order. Own takes the last entry
        ''' as its own process, so it must read the list straight after StartDevice adds to it.
        ''' Entries stay here after Own kills them; the HasExited check in Dispose then skips them.
        ''' </summary>
        Friend Shared ReadOnly Started As New List(Of Process)
        ''' <summary>
        ''' Link paths handed to S2SDevice with --link. They are deleted as files when the class is
        ''' done, so no link path from this run is left on disk.
        ''' </summary>
        Friend Shared ReadOnly Links As New List(Of String)
        ''' <summary>
        ''' xUnit disposes a class fixture once, after the last test of the class. The shared
        ''' connection and every process therefore live across all tests and are torn down here in
        ''' order: the port first, then the processes, then the link files.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            ' The shared port is closed before its process is killed. Clearing Shared_ makes a
            ' later Port() call build a new connection instead of returning a closed one.
            If Shared_ IsNot Nothing AndAlso Shared_.IsOpen Then Shared_.Close()
            Shared_ = Nothing
            For Each p As Process In Started
                ' A failing Kill, for example on a process that ends between the check and the
                ' kill, is swallowed so the remaining processes and links are still cleaned up.
                Try : If Not p.HasExited Then p.Kill()
                Catch : End Try
            Next
            ' Emptying the shared lists makes a second Dispose do nothing.
            Started.Clear()
            For Each l As String In Links
                ' File.Delete does not throw for a missing file; other errors are ignored so that
                ' the loop reaches every link.
                Try : IO.File.Delete(l)
                Catch : End Try
            Next
            Links.Clear()
        End Sub
    End Class

    ''' <summary>
    ''' The one connection Port() builds on first use and every read-only panel test reuses. It is
    ''' Shared, so it outlives each test-class instance xUnit creates per test.
    ''' </summary>
    Private Shared Shared_ As SerialPort
    ''' <summary>
    ''' Counts StartDevice calls in this process; together with the process ID it makes each default
    ''' link path distinct. For example, the third start in process 4242 links at
    ''' /tmp/ttyS2S-4242-3.
    ''' </summary>
    Private Shared count As Integer

    ''' <summary>Starts S2SDevice.exe on a new link and returns the link's path once it is ready.</summary>
    Private Shared Function StartDevice(Optional ByVal extra As String = "", Optional ByVal link As String = Nothing) As String
        ' CodeBase is a file URI; LocalPath turns it into a file-system path. Its folder is the
        ' test assembly's output folder, the base for the relative searches below.
        Dim here As String = IO.Path.GetDirectoryName(New Uri(GetType(DeviceTests).Assembly.CodeBase).LocalPath)
        ' Two build layouts are tried in order and the first existing file wins. If neither
        ' exists, First throws InvalidOperationException and the test fails before any process
        ' starts.
        Dim exe As String = {"../../../S2SDevice/Debug/net48/S2SDevice.exe", "../../../../stubs/S2SDevice/bin/Debug/net48/S2SDevice.exe"} _
            .Select(Function(r) IO.Path.GetFullPath(IO.Path.Combine(here, r))).First(Function(f) IO.File.Exists(f))
        ' Incremented even when a link is given, so the counter tracks starts rather than
        ' generated paths.
        count += 1
        If link Is Nothing Then link = String.Format("/tmp/ttyS2S-{0}-{1}", Process.GetCurrentProcess().Id, count)
        ' The executable path is quoted so that it may contain spaces. link and extra are not
        ' quoted, so extra can carry several options such as "--clock-offset 30", while a link
        ' path must have no spaces.
        Dim psi As New ProcessStartInfo("mono", String.Format("""{0}"" --link {1} {2}", exe, link, extra))
        ' Shell execution has to be off for standard output to be redirected.
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Dim p As Process = Process.Start(psi)
        ' The process and link are recorded before waiting for the ready line. The fixture
        ' therefore still kills and deletes them if the wait or the assertion below fails.
        Stand.Started.Add(p)
        Stand.Links.Add(link)
        ' Blocks until S2SDevice writes its first line, so callers never open a link that is not
        ' ready yet. If the process ends first, ReadLine returns Nothing and the assertion fails.
        Dim line As String = p.StandardOutput.ReadLine()
        Assert.StartsWith("S2SDevice ready:", line)
        Return link
    End Function

    ''' <summary>Opens a port on the link and connects to the instrument the way the device window does.</summary>
    Private Shared Function Connect(ByVal link As String) As SerialPort
        ' The settings are written before AttemptToConnect, so anything reading My.Settings during
        ' the connect sees this link, baud rate and address rather than values an earlier test
        ' left.
        Global.GARLAVIO.My.Settings.CommPort = link
        Global.GARLAVIO.My.Settings.BaudRate = "230400"
        Global.GARLAVIO.My.Settings.BluetoothAddressS2S = Address
        ' Fixed at 15 for every connection. The clock test gives its instrument a 30-minute offset
        ' and expects the Synchronize Clocks dialog while connecting with this value.
        Global.GARLAVIO.My.Settings.SyncClockMinutes = 15
        ' A new, unopened SerialPort; AttemptToConnect opens it. The status it reads into rs is
        ' not used here.
        Dim port As New SerialPort()
        Dim rs As New modReadStatus.ReadStatusResponse_Type
        ' A failed connect fails the calling test at this line instead of handing back a closed
        ' port. The first argument is Nothing, so no form is passed to the connect.
        Assert.True(modBluetoothDongle.AttemptToConnect(Nothing, port, link, "230400", Address, rs))
        Return port
    End Function

    ''' <summary>One instrument and one open connection, shared by the tests of the device panels.</summary>
    Private Shared Function Port() As SerialPort
        ' On first use, starts a default instrument and connects to it; later callers get the same
        ' open port until the fixture closes it. Tests that change the instrument's memory use Own
        ' instead, so this shared instrument keeps its seed state for every other test.
        If Shared_ Is Nothing Then Shared_ = Connect(StartDevice())
        Return Shared_
    End Function

    ''' <summary>The instrument's status, read through the program's own packet code.</summary>
    Private Shared Function ReadStatus(ByVal p As SerialPort) As modReadStatus.ReadStatusResponse_Type
        Dim cmd As New modReadStatus.ReadStatusCommand_Type
        modReadStatus.Init_ReadStatusCommand(cmd)
        Dim sent() As Byte = modReadStatus.ToBytes_ReadStatusCommand(cmd, True)
        Dim ok As Boolean, err As String = "", crc As UShort, calc As UShort
        ' Sends the request and waits for the reply; ok, err, crc and calc come back ByRef. 975
        ' and 4 equal the TOMS_ReadStatus and TA_ReadStatus defaults that the Timeouts test
        ' restores, and 25 equals the PAMS_FFSRead default.
        Dim got() As Byte = modPackets.GetPacket(p, 975, 4, 0, 25, ok, err, sent, crc, calc)
        ' A failed exchange fails the test with the program's own error text as the message.
        Assert.True(ok, err)
        ' Parsing gets the request, the reply, the command's CRC and the received and computed
        ' CRCs. The status returned therefore comes out of the program's packet handling, not out
        ' of this test's code.
        Return modReadStatus.Parse_ReadStatusCommand(sent, got, cmd.CRC, crc, calc)
    End Function

    ''' <summary>An instrument of a test's own, for the jobs that change what it holds; Dispose closes the port and stops it.</summary>
    Private Class Own
        Implements IDisposable
        ''' <summary>
        ''' Connected port to this test's own S2SDevice; never shared with Port(), and closed in
        ''' Dispose.
        ''' </summary>
        Friend ReadOnly Port As SerialPort
        Private ReadOnly proc As Process
        ''' <summary>
        ''' extra goes through to S2SDevice unchanged. Connect asserts success, so a failed start or
        ''' connect throws here, and Using then never calls Dispose. The process is still in
        ''' Stand.Started, though, so the fixture kills it.
        ''' </summary>
        Friend Sub New(Optional ByVal extra As String = "")
            Port = Connect(StartDevice(extra))
            ' Last() is the process StartDevice just appended. This holds because xUnit runs the
            ' tests of one class one at a time, so no other start can come between the two calls.
            proc = Stand.Started.Last()
        End Sub
        ''' <summary>
        ''' Stops this instrument as soon as the test ends rather than with the class, so the next
        ''' Own starts again from the seed. The fixture later finds it exited and only deletes its
        ''' link.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            If Port.IsOpen Then Port.Close()
            If Not proc.HasExited Then proc.Kill()
        End Sub
    End Class

    ''' <summary>A new empty folder that .NRT files are saved to, unzipped, with two attempts a file.</summary>
    Private Shared Function NrtSaveFolder() As String
        ' The setting below gets the path without its trailing slash. Callers keep the untrimmed
        ' path to append file names to, as DownloadFromTheMainWindow does with folder & file name.
        Dim folder As String = ShotFiles.NewFolder()
        IO.Directory.CreateDirectory(folder)
        Global.GARLAVIO.My.Settings.SaveLocationNRT = folder.TrimEnd("/"c)
        ' Zipping off and two save attempts, so saved shots stay as loose .nrt files in the top
        ' folder, where the tests count them.
        Global.GARLAVIO.My.Settings.ZipNRTFiles = False
        Global.GARLAVIO.My.Settings.MaximumSaveAttemptsNRT = 2
        Return folder
    End Function

    ''' <summary>The Shot Header Table panel as the device window docks it, its table read.</summary>
    Private Shared Function ShotTable(ByVal p As SerialPort, ByVal w As dxfrmCommunications) As dxucShotHeaderTable
        ' The panel gets the window as its fMainForm and is docked in the shown window before Go
        ' is pressed. The table is thus read from inside a visible device window, as in the
        ' program.
        Dim uc As dxucShotHeaderTable = Docked(New dxucShotHeaderTable(p), w)
        ' When the click returns, the panel already holds the table read from the instrument, one
        ' row per shot.
        uc.sbtnGo.PerformClick()
        Return uc
    End Function

    Private Shared Function Blocks(ByVal uc As dxucShotHeaderTable) As List(Of Integer)
        ' Row handles 0 to DataRowCount-1 follow the view's current sort, so the list comes in
        ' displayed order. Tests that need a fixed order sort it themselves. IndexOf on the list
        ' gives the row handle of a block.
        Return Enumerable.Range(0, uc.GridView1.DataRowCount).Select(Function(i) CInt(uc.GridView1.GetDataRow(i).Item("BLOCK ID"))).ToList()
    End Function

    ''' <summary>Presses the given button of a dialog, or its OK when it has none; leaves the device window alone.</summary>
    Private Shared Sub Answer(ByVal f As Form, ByVal button As String)
        ' The driver calls this for every form that appears, including the device window. That
        ' window has to stay open for the panel under test, so it gets no answer.
        If TypeOf f Is dxfrmCommunications Then Return
        ' Captions are compared with their & mnemonic markers removed, so "&Yes" matches "Yes".
        Dim has As Boolean = AllButtons(f).Contains(button)
        ' A dialog without the requested button gets OK instead. One handler asking for "Yes" can
        ' therefore answer both confirmations and plain notices.
        DialogDriver.Press(f, If(has, button, "OK"))
    End Sub

    ''' <summary>
    ''' Depth-first over the whole control tree, so buttons nested in panels or group boxes count.
    ''' At each level they appear in Controls order.
    ''' </summary>
    Private Shared Function AllButtons(ByVal c As Control) As List(Of String)
        Dim r As New List(Of String)
        For Each x As Control In c.Controls
            ' Any control implementing IButtonControl counts, not only
            ' System.Windows.Forms.Button.
            If TypeOf x Is IButtonControl Then r.Add(x.Text.Replace("&", ""))
            r.AddRange(AllButtons(x))
        Next
        Return r
    End Function

    ''' <summary>Docks a panel in a shown device window, as ShowPanel does, with the window as its fMainForm.</summary>
    Private Shared Function Docked(Of T As Control)(ByVal uc As T, ByVal w As dxfrmCommunications) As T
        ' fMainForm is looked up as an instance field, public or not. A panel type without that
        ' field is still docked, just with no main form set.
        Dim fi = uc.GetType().GetField("fMainForm", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)
        If fi IsNot Nothing Then fi.SetValue(uc, w)
        uc.Dock = DockStyle.Fill
        ' The window is shown before the panel is added, so the panel is created inside a live
        ' window. Show is skipped when the window is already visible, so several panels can be
        ' docked in turn.
        If Not w.Visible Then w.Show()
        ' Earlier panels are not removed, so a second docked panel sits beside the first in
        ' Panel2. Tests keep their own reference to each panel.
        w.SplitContainerControl2.Panel2.Controls.Add(uc)
        ' Runs the pending load and layout messages before the test drives the panel.
        Application.DoEvents()
        Return uc
    End Function

    Private Shared Function Column(ByVal v As DevExpress.XtraGrid.Views.Grid.GridView, ByVal name As String) As List(Of Object)
        ' Values in displayed row order, boxed as the DataRow stores them. Comparisons against
        ' Object arrays depend on the stored type; for example, dxucFindBlocks stores BLOCK ID as
        ' UShort.
        Return Enumerable.Range(0, v.DataRowCount).Select(Function(i) v.GetDataRow(i).Item(name)).ToList()
    End Function

    ''' <summary>Clicks a link of the device window's navigation bars by its caption, as the user does.</summary>
    Private Shared Sub ClickLink(ByVal w As Form, ByVal caption As String)
        Dim all As New List(Of Control)
        ' Recursive lambda that collects every control first, so links nested inside navigation
        ' bars are found too.
        Dim walk As Action(Of Control) = Sub(c)
                                             all.Add(c)
                                             For Each x As Control In c.Controls : walk(x) : Next
                                         End Sub
        walk(w)
        ' Exact, case-sensitive match on Text; First throws when no Button carries the caption,
        ' failing the test. Only System.Windows.Forms.Button controls are searched, unlike
        ' Answer's IButtonControl search.
        CType(all.First(Function(c) TypeOf c Is Button AndAlso c.Text = caption), Button).PerformClick()
    End Sub

    ''' <summary>A device window, shown, whose port settings name the given link.</summary>
    Private Shared Function Window(ByVal link As String) As dxfrmCommunications
        ' Written before the window is constructed and shown, so its load sees this link, baud
        ' rate and address.
        Global.GARLAVIO.My.Settings.CommPort = link
        Global.GARLAVIO.My.Settings.BaudRate = "230400"
        Global.GARLAVIO.My.Settings.BluetoothAddressS2S = Address
        ' Built and shown but not connected; each test drives its links and buttons and then
        ' closes it.
        Dim w As New dxfrmCommunications(False, False)
        w.Show()
        Application.DoEvents()
        Return w
    End Function

    <Fact>
    Public Sub ConnectRefusesDeviceNotInAuthorizedList()
        ' Every dialog gets OK, so the refusal message is closed and its text lands in d.Seen.
        Using d As New DialogDriver(Sub(f) Answer(f, "OK"))
            Dim w As dxfrmCommunications = Window(StartDevice())
            ' Connect must be enabled, or the click below would not run the connect code at all.
            Assert.True(w.sbtnConnection.Enabled)
            w.sbtnConnection.PerformClick()
            ' The licence's list is empty: the window refuses before it touches the port.
            Assert.Contains("Device NOT Authorized!", d.Seen)
            ' The caption still offers Connect and the device navigation group stays hidden, so
            ' the refusal leaves the window unconnected.
            Assert.Equal("Connect (Start Using)", w.sbtnConnection.Text)
            Assert.False(w.nbgDevice.Visible)
            Assert.False(w.SerialPort1.IsOpen)
            ' Closed and then disposed, so nothing of the window waits for a finalizer.
            w.Close()
            w.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub AuthorizedDevicesPopupShowsItsListAgainAndGoesWithTheWindow()
        Using d As New DialogDriver(Sub(f) Answer(f, "OK"))
            Dim w As New dxfrmCommunications(False, False)
            w.Show()
            Application.DoEvents()
            Dim all As New List(Of Control)
            Dim walk As Action(Of Control) = Sub(c)
                                                 all.Add(c)
                                                 For Each x As Control In c.Controls : walk(x) : Next
                                             End Sub
            walk(w)
            ' The drop-down arrow of the authorised-devices edit: the first Button among the
            ' grandchildren of the window's first PopupContainerEdit. Clicking it opens the list
            ' as a user would.
            Dim arrow As Button = all.OfType(Of DevExpress.XtraEditors.PopupContainerEdit)().First().Controls.Cast(Of Control)().SelectMany(Function(c) c.Controls.OfType(Of Button)()).First()
            Dim pc = w.puccDevicesAuthorized
            ' Two rounds check that the list opens again after being closed, not only the first
            ' time.
            For i As Integer = 1 To 2
                arrow.PerformClick()
                Application.DoEvents()
                ' The list and its OK button lie inside the drop-down that shows them.
                Assert.True(pc.Parent.Visible)
                ' pc.Bounds and the parent's ClientRectangle share the parent's client
                ' coordinates, so Contains tests that the whole list lies inside the drop-down.
                Assert.True(pc.Parent.ClientRectangle.Contains(pc.Bounds))
                ' Closed through its owning edit before the next round.
                pc.OwnerEdit.ClosePopup()
                Application.DoEvents()
            Next
            w.Close()
            w.Dispose()
            ' Nothing of the popup is left to Mono's finalizer, which fails disposing controls (at exit).
            Assert.True(pc.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub ConnectThroughDongleReadsStatusAndSyncsClock()
        ' The instrument's clock is 30 minutes off: connecting offers to set it to the PC's.
        Dim link As String = StartDevice("--clock-offset 30")
        ' The sync question is answered Yes so the clock is set; every other dialog, such as
        ' "Device Clock Set", gets OK.
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, If(TypeOf f Is dxfrmSyncClocks, "Yes", "OK")))
            Dim p As SerialPort = Connect(link)
            Try
                Assert.True(p.IsOpen)
                Assert.Contains("GARLAVIO - Synchronize Clocks", d.Seen)
                Assert.Contains("Device Clock Set", d.Seen)
                ' Connecting fills these settings from the dongle and the instrument's status; the
                ' expected values are S2SDevice's seed. Only the start of the dongle address is
                ' checked.
                Assert.StartsWith("000666123456", Global.GARLAVIO.My.Settings.DongleAddress)
                ' 64 blocks of 32768 bytes make 2,097,152 bytes of block memory.
                Assert.Equal(64, CInt(Global.GARLAVIO.My.Settings.TotalDeviceBlocks))
                Assert.Equal(32768, CInt(Global.GARLAVIO.My.Settings.DeviceBlockSize))
                Assert.Equal(9, CInt(Global.GARLAVIO.My.Settings.DeviceLastShotBlockID))
                Assert.Equal(&H3500, CInt(Global.GARLAVIO.My.Settings.FirmwareVersionS2S))
                Assert.True(Global.GARLAVIO.My.Settings.IsShotSchedulingEnabled)
                Assert.Equal("100/01-02-003-04W5/00", Global.GARLAVIO.My.Settings.DeviceUWI.Trim())
                Dim rs = ReadStatus(p)
                ' The status read after connecting must be within 10 seconds of the PC clock,
                ' which holds only once the 30-minute offset has been corrected.
                Assert.InRange(Math.Abs((rs.Time.DateTime - Now).TotalSeconds), 0, 10)
            Finally
                ' This port is not Shared_, so the fixture would not close it; the Finally block
                ' does, even when an assertion fails.
                p.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ReadStatusPanelShowsTheInstrumentsStatus()
        ' The shared connection is enough because this panel only reads.
        Dim p As SerialPort = Port()
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, "OK"))
            ' Used undocked; Refresh Info reads the status through the port and fills the labels.
            Dim uc As New dxucReadStatus(p)
            uc.sbtnRefreshInfo.PerformClick()
            Assert.Equal("Firmware Version: 00.35.00", uc.lcFirmwareVersion.Text)
            Assert.Equal("Total Blocks: 64", uc.lcTotalBlocks.Text)
            Assert.Equal("Block Size: 32,768 bytes", uc.lcBlockSize.Text)
            Assert.Equal("Battery Voltage: 3.600", uc.lcBatteryLevel.Text)
            Assert.Equal("Hardware Version: 2.00", uc.lcHardwareVersion.Text)
            ' The date label uses the current culture's month abbreviation, so it is compared with
            ' Now in the same format.
            Assert.Equal(String.Format("{0:yyyy-MMM-dd}", Now), uc.lcDeviceDate.Text)
            ' No dialog appeared at all, so the read raised no message.
            Assert.Empty(d.Seen)
            uc.Dispose()
        End Using
    End Sub
    <Fact>
    Public Sub ShotHeaderTableDownloadsUnsentShotsAsNrtFilesThatTheMainGridLoads()
        Dim folder As String = NrtSaveFolder()
        ' Own instrument, because saving flags shots SENT on it. OK is pressed on every dialog
        ' except the device window, the Save As NRT options included.
        Using dev As New Own(), d As New DialogDriver(Sub(f) If TypeOf f IsNot dxfrmCommunications Then DialogDriver.Press(f, "OK"))
            ' Not shown here; Docked shows it when the panel is added.
            Dim w As New dxfrmCommunications(False, False)
            Dim uc As dxucShotHeaderTable = ShotTable(dev.Port, w)
            ' The seed holds five shots on the device (a sixth erased): two sent, three not.
            Assert.Equal({4, 5, 7, 8, 9}, Blocks(uc).OrderBy(Function(b) b))
            ' The option is picked by its text, so its position in the list does not matter.
            uc.cbEditSelectShots.SelectedIndex = uc.cbEditSelectShots.Properties.Items.IndexOf("All Unsent Shots")
            uc.sbtnSaveAsNRT.PerformClick()
            Assert.Contains("Save As NRT - Options", d.Seen)
            ' Only the top folder is counted: one file for each of the three unsent shots.
            Assert.Equal(3, IO.Directory.GetFiles(folder, "*.nrt", IO.SearchOption.TopDirectoryOnly).Length)
            ' Saved shots are flagged SENT on the device: a new table shows every shot sent.
            Dim again As dxucShotHeaderTable = ShotTable(dev.Port, w)
            Assert.True(Enumerable.Range(0, again.GridView1.DataRowCount).All(Function(i) CBool(again.GridView1.GetDataRow(i).Item("SENT"))))
            ' Disposing the form also disposes the panels docked in it.
            w.Dispose()
        End Using
        ' The main window loads the downloaded shots into its grid.
        Global.GARLAVIO.My.Settings.FixedApplicationStartFolder = True
        Global.GARLAVIO.My.Settings.ApplicationStartFolderPath = folder.TrimEnd("/"c)
        Global.GARLAVIO.My.Settings.OptionStartWithDeviceCommunications = False
        ' Closing the main window asks to confirm the exit; "Yes, Exit" lets it close.
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK")))
            Dim main As New dxfrmStartup()
            main.Show()
            Application.DoEvents()
            Dim v = main.GridView1
            ' One row for each saved .nrt file.
            Assert.Equal(3, v.DataRowCount)
            For i As Integer = 0 To 2
                Assert.Equal("100/01-02-003-04W5/00", CStr(v.GetRowCellValue(i, "U.W.I.")).Trim())
            Next
            main.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ShotHeaderTableSavesShotsIntoAVerifiedZipAndDeletesTheNrtFiles()
        Dim folder As String = ShotFiles.NewFolder()
        ' Only the zip subfolder is created; CreateDirectory makes the parent folder with it.
        IO.Directory.CreateDirectory(folder & "zip")
        Global.GARLAVIO.My.Settings.SaveLocationNRT = folder.TrimEnd("/"c)
        Global.GARLAVIO.My.Settings.SaveLocationNRTZipFile = folder & "zip"
        ' Zipping and deleting are off in the settings, so only the ticks made in the options
        ' dialog turn them on. ChangeToDownloadFolder is off so that no folder switch follows the
        ' save.
        Global.GARLAVIO.My.Settings.ZipNRTFiles = False
        Global.GARLAVIO.My.Settings.DeleteNRTFilesAfterZipping = False
        Global.GARLAVIO.My.Settings.ChangeToDownloadFolder = False
        Global.GARLAVIO.My.Settings.MaximumSaveAttemptsNRT = 2
        Dim zipPath As String = "", report As String = "", verified As String = ""
        Dim names As New List(Of String)
        Using dev As New Own(), d As New DialogDriver(Sub(f)
                                                         If TypeOf f Is dxfrmSaveOptionsNRT Then
                                                             ' The user ticks "ZIP" and "delete NRT files after zipping".
                                                             Dim o = CType(f, dxfrmSaveOptionsNRT)
                                                             o.ceditZIPFiles.Checked = True
                                                             o.ceditDeleteNRTFiles.Checked = True
                                                             ' The zip's full path as the dialog shows it, folder
                                                             ' label plus file name, captured before OK closes
                                                             ' the dialog.
                                                             zipPath = o.lcZIPFolderPath.Text & o.teditFileName.Text
                                                         ElseIf TypeOf f Is dxfrmSaveShotDataFile Then
                                                             ' The summary dialog's report and verification label
                                                             ' are read before OK closes it.
                                                             report = CType(f, dxfrmSaveShotDataFile).meditZIPFile.Text
                                                             verified = CType(f, dxfrmSaveShotDataFile).lcZIPFile.Text
                                                         End If
                                                         ' Every dialog, these two included, is then answered
                                                         ' OK.
                                                         Answer(f, "OK")
                                                     End Sub)
            Dim w As New dxfrmCommunications(False, False)
            Dim uc As dxucShotHeaderTable = ShotTable(dev.Port, w)
            uc.cbEditSelectShots.SelectedIndex = uc.cbEditSelectShots.Properties.Items.IndexOf("All Unsent Shots")
            For i As Integer = 0 To uc.GridView1.DataRowCount - 1
                Dim r = uc.GridView1.GetDataRow(i)
                ' Names of the selected rows, built in the form the program gives .nrt files (UWI
                ' with slashes turned to underscores, then the row's date and time). They are
                ' compared below with the zip's entries.
                If CBool(r.Item("SELECTED")) Then names.Add(String.Format("100_01-02-003-04W5_00 - {0:yyyy-MMM-dd} [{0:HH_mm_ss}].nrt", CDate(r.Item("DATE - TIME"))))
            Next
            uc.sbtnSaveAsNRT.PerformClick()
            w.Dispose()
        End Using
        ' The zip is where the options named it, "<U.W.I.>_NRT_<date>_[<time>].zip" in the ZIP folder.
        Assert.Equal(3, names.Count)
        ' The program builds this path with a backslash separator; further down it is turned into
        ' slashes before the file is opened.
        Assert.StartsWith(folder & "zip\100_01-02-003-04W5_00_NRT_", zipPath)
        ' The report names only the file. Path.GetFileName on Unix splits on slashes only, hence
        ' the conversion first.
        Assert.Contains("ZIP File Name:  " & IO.Path.GetFileName(zipPath.Replace("\"c, "/"c)), report)
        Assert.Equal("ZIP File (Verified Entries = 3)", verified)
        zipPath = zipPath.Replace("\"c, "/"c)
        Assert.True(IO.File.Exists(zipPath), zipPath)
        ' C1Zip is used only to read each entry's CRC-32 from the zip's directory.
        ' System.IO.Compression below lists and extracts the entries.
        Dim stored = New C1.C1Zip.C1ZipFile()
        stored.Open(zipPath)
        Dim crcs = stored.Entries.ToDictionary(Function(e) e.FileName, Function(e) e.CRC32)
        stored.Close()
        Using z = IO.Compression.ZipFile.OpenRead(zipPath)
            ' The entries must be exactly the selected shots' file names, compared as sorted
            ' lists.
            Assert.Equal(names.OrderBy(Function(n) n), z.Entries.Select(Function(e) e.FullName).OrderBy(Function(n) n))
            For Each e In z.Entries
                ' Each entry, extracted, passes the program's own .NRT check and matches the CRC-32 of the zip's directory.
                Dim file As String = folder & "zip/" & e.Name
                ' ExtractToFile does not overwrite, so a duplicate entry name would throw. Each
                ' file lands beside the zip.
                IO.Compression.ZipFileExtensions.ExtractToFile(e, file)
                Dim err As String = ""
                Assert.NotEmpty(modShotFile.IsValidFileNRT(file, err))
                Assert.Equal(crcs(e.FullName), Crc32(IO.File.ReadAllBytes(file)))
            Next
        End Using
        ' The loose .nrt files are gone.
        Assert.Empty(IO.Directory.GetFiles(folder, "*.nrt", IO.SearchOption.TopDirectoryOnly))
    End Sub

    <Fact>
    Public Sub ShotHeaderTableSavesEverySelectedShotWithTheTableSortedBySent()
        Dim folder As String = NrtSaveFolder()
        Using dev As New Own(), d As New DialogDriver(Sub(f) If TypeOf f IsNot dxfrmCommunications Then DialogDriver.Press(f, "OK"))
            Dim w As New dxfrmCommunications(False, False)
            Dim uc As dxucShotHeaderTable = ShotTable(dev.Port, w)
            ' Sorted by SENT (a header click): each shot marked SENT as it is saved moves below the unsent ones.
            uc.GridView1.Columns("SENT").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            uc.cbEditSelectShots.SelectedIndex = uc.cbEditSelectShots.Properties.Items.IndexOf("All Unsent Shots")
            ' Saving walks the selected rows while their SENT values change and the sort moves
            ' them. The file count below shows that no row was skipped.
            uc.sbtnSaveAsNRT.PerformClick()
            ' All three unsent shots are saved, and flagged SENT on the device.
            Assert.Equal(3, IO.Directory.GetFiles(folder, "*.nrt", IO.SearchOption.TopDirectoryOnly).Length)
            Dim again As dxucShotHeaderTable = ShotTable(dev.Port, w)
            Assert.True(Enumerable.Range(0, again.GridView1.DataRowCount).All(Function(i) CBool(again.GridView1.GetDataRow(i).Item("SENT"))))
            w.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub ShotHeaderTableSelectsAllShotsWithTheTableSortedBySelected()
        Using d As New DialogDriver(Sub(f) Answer(f, "OK")), w As New dxfrmCommunications(False, False)
            ' The shared port is enough because selecting rows does not change the instrument.
            Dim uc As dxucShotHeaderTable = ShotTable(Port(), w)
            ' Sorted by SELECTED: each shot ticked moves below the unticked ones.
            uc.GridView1.Columns("SELECTED").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            ' "All" ticks every row. With SELECTED sorted, each ticked row moves, and the next
            ' line checks that no row was left unticked.
            uc.cbEditSelectShots.SelectedIndex = uc.cbEditSelectShots.Properties.Items.IndexOf("All")
            ' All five of the seed's shots are listed.
            Assert.Equal(5, uc.GridView1.DataRowCount)
            Assert.All(Column(uc.GridView1, "SELECTED"), Sub(s) Assert.True(CBool(s)))
        End Using
    End Sub

    ''' <summary>
    ''' The CRC-32 used by zip files: reflected polynomial EDB88320, register started at all ones
    ''' and inverted at the end. Over the ASCII bytes "123456789" it gives CBF43926.
    ''' </summary>
    Private Shared Function Crc32(ByVal data() As Byte) As UInteger
        Dim c As UInteger = &HFFFFFFFFUI
        For Each b As Byte In data
            ' Each byte is folded into the low eight bits; eight shifts then consume it, XORing in
            ' the polynomial whenever the bit shifted out is 1.
            c = c Xor b
            For k As Integer = 1 To 8
                c = If((c And 1UI) <> 0, &HEDB88320UI Xor (c >> 1), c >> 1)
            Next
        Next
        Return c Xor &HFFFFFFFFUI
    End Function

    <Fact>
    Public Sub ShotHeaderTableOffersThePreviewOfTheFirstShotOnceListed()
        Using d As New DialogDriver(Sub(f) Answer(f, "OK")), w As New dxfrmCommunications(False, False)
            Dim uc As dxucShotHeaderTable = ShotTable(Port(), w)
            ' One more message pump lets the window come back and focus the first row after the
            ' table is read.
            Application.DoEvents()
            ' The window hides while the table is read; shown again, its focused first row is ready to preview.
            Assert.Equal(0, uc.GridView1.FocusedRowHandle)
            Assert.True(uc.sbtnViewCharts.Enabled)
            ' The View Charts button carries the block ID of the focused row in its Tag; the two
            ' values are compared as strings.
            Assert.Equal(CStr(uc.GridView1.GetDataRow(0).Item("BLOCK ID")), CStr(uc.sbtnViewCharts.Tag))
            ' A good read of its data shows the charts, with no failure message.
            uc.sbtnViewCharts.PerformClick()
            Assert.DoesNotContain("Shot Data Retrieve Failed!", d.Seen)
            Assert.True(uc.xtcCharts.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ShotHeaderTableErasesTheSelectedShot()
        ' Own instrument, because the erase changes it. Every dialog but the device window gets
        ' Yes, or OK where it has no Yes.
        Using dev As New Own(), d As New DialogDriver(Sub(f) If TypeOf f IsNot dxfrmCommunications Then Answer(f, "Yes"))
            Dim w As New dxfrmCommunications(False, False)
            Dim uc As dxucShotHeaderTable = ShotTable(dev.Port, w)
            ' IndexOf on the displayed block list gives the row handle of block 8, which
            ' GetDataRow then uses.
            Dim row As Integer = Blocks(uc).IndexOf(8)
            ' The tick is set on the DataRow's SELECTED value, where the table keeps it.
            uc.GridView1.GetDataRow(row).Item("SELECTED") = True
            uc.sbtnEraseShots.PerformClick()
            Assert.Contains("Erase Shot(s)", d.Seen)
            ' Block 8 is freed on the device: the program's own find no longer lists it.
            Dim left = modFind.GetBlocks(FFSDataType_Type.ACOUSTIC_SHOT, dev.Port).Select(Function(h) CInt(h.Value)).ToList()
            ' Compared without sorting: GetBlocks gives the four remaining blocks in ascending
            ' order.
            Assert.Equal({4, 5, 7, 9}, left)
            ' A newly read table lists the same four blocks.
            Assert.Equal({4, 5, 7, 9}, Blocks(ShotTable(dev.Port, w)).OrderBy(Function(b) b))
            w.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub SetDeviceClockPanelSetsTheInstrumentsClock()
        Using dev As New Own(), d As New DialogDriver(Sub(f) DialogDriver.Press(f, "OK"))
            Dim uc As New dxucSetTime(dev.Port)
            ' With synchronising off, the date picked below is what reaches the instrument, as the
            ' status check confirms.
            uc.chkeditSynchronize.Checked = False
            uc.DateEditDevice.DateTime = New DateTime(2025, 6, 1, 12, 0, 0)
            uc.sbtnGo.PerformClick()
            Assert.Contains("Device Clock Set", d.Seen)
            Dim rs = ReadStatus(dev.Port)
            ' Up to ten seconds may pass between setting the clock and reading it back, hence the
            ' range.
            Assert.InRange(rs.Time.DateTime, New DateTime(2025, 6, 1, 12, 0, 0), New DateTime(2025, 6, 1, 12, 0, 10))
            uc.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub DownloadPreviouslyErasedListsTheDeallocatedShot()
        Using d As New DialogDriver(Sub(f) Answer(f, "OK")), w As New dxfrmCommunications(False, False)
            ' Undelete panel on the shared instrument; Go lists the shots in erased blocks as
            ' well.
            Dim uc = Docked(New dxucUndeleteShots(Port()), w)
            uc.sbtnGo.PerformClick()
            ' The seed's third shot (block 6) was erased by the user but is still readable.
            Assert.Contains(6, Column(uc.GridView1, "BLOCK ID").Select(Function(b) CInt(b)))
            ' The index in the displayed BLOCK ID list is the row handle of block 6.
            Dim row As Integer = Column(uc.GridView1, "BLOCK ID").FindIndex(Function(b) CInt(b) = 6)
            ' Block 6 is no longer allocated, yet its header, with the UWI, can still be read.
            Assert.False(CBool(uc.GridView1.GetDataRow(row).Item("ALLOCATED")))
            Assert.Equal("100/01-02-003-04W5/00", CStr(uc.GridView1.GetDataRow(row).Item("U.W.I.")).Trim())
        End Using
    End Sub

    <Fact>
    Public Sub DownloadPreviouslyErasedSelectsAndSavesEveryShotWithTheTableSorted()
        Dim folder As String = NrtSaveFolder()
        Using dev As New Own(), d As New DialogDriver(Sub(f) If TypeOf f IsNot dxfrmCommunications Then Answer(f, "Yes"))
            Dim w As New dxfrmCommunications(False, False)
            ' Blocks 7 and 8 erased as well: with the seed's block 6, three erased unsent shots.
            Dim shots As dxucShotHeaderTable = ShotTable(dev.Port, w)
            ' Erased through the shot table itself, answering Yes to its confirmation, so the
            ' undelete panel has three erased shots to save.
            For Each b As Integer In {7, 8}
                shots.GridView1.GetDataRow(Blocks(shots).IndexOf(b)).Item("SELECTED") = True
            Next
            shots.sbtnEraseShots.PerformClick()
            ' Docked beside the shot table in the same window, on the same port.
            Dim uc = Docked(New dxucUndeleteShots(dev.Port), w)
            uc.sbtnGo.PerformClick()
            ' Sorted by SELECTED, then SENT: each shot ticked, and each shot marked SENT as it is saved, moves down.
            uc.GridView1.Columns("SELECTED").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            uc.GridView1.Columns("SENT").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            uc.cbEditSelectShots.SelectedIndex = uc.cbEditSelectShots.Properties.Items.IndexOf("All")
            Assert.Equal({6, 7, 8}, Column(uc.GridView1, "BLOCK ID").Select(Function(b) CInt(b)).OrderBy(Function(b) b))
            Assert.All(Column(uc.GridView1, "SELECTED"), Sub(s) Assert.True(CBool(s)))
            ' The three rows move as both SELECTED and SENT change. Three files in the folder show
            ' that each shot was saved.
            uc.sbtnSaveAsNRT.PerformClick()
            Assert.Equal(3, IO.Directory.GetFiles(folder, "*.nrt", IO.SearchOption.TopDirectoryOnly).Length)
            w.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub DecimalsOnTheColumnToolbarFormatThePressureOfBothShotTables()
        Using d As New DialogDriver(Sub(f) Answer(f, "OK")), w As New dxfrmCommunications(False, False)
            Dim table As dxucShotHeaderTable = ShotTable(Port(), w)
            ' Both panels share the one connection and the same window.
            Dim erased = Docked(New dxucUndeleteShots(Port()), w)
            erased.sbtnGo.PerformClick()
            ' Runs the same check on each panel's grid view, its inner DataGridView and its
            ' Decimals bar item.
            Dim check = Sub(v As DevExpress.XtraGrid.Views.Grid.GridView, g As DevExpress.XtraGrid.GridControl, decimals As DevExpress.XtraBars.BarEditItem)
                            Dim col = v.Columns("PRESSURE (kPag)")
                            ' The grid control holds a DataGridView child whose cells give the
                            ' formatted values; its pressure column is found by trimmed header
                            ' text.
                            Dim dgv As DataGridView = g.Controls.OfType(Of DataGridView)().First()
                            ' The checked cell is in row 0 of that column.
                            Dim cell As DataGridViewCell = dgv(dgv.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.HeaderText.Trim() = "PRESSURE (kPag)").Index, 0)
                            For Each n As Integer In {3, 0}
                                v.FocusedColumn = col
                                ' With the pressure column focused, the Decimals box formats that
                                ' column. For example, under en-US separators a pressure of
                                ' 1234.56 shows as "1,234.560" with 3 and "1,235" with 0.
                                decimals.EditValue = n
                                Assert.Equal(CDbl(cell.Value).ToString(If(n = 3, "###,###,##0.000", "###,###,##0")), CStr(cell.FormattedValue).Trim())
                                ' Focused anew, the column's Decimals box reads the count back.
                                v.FocusedColumn = v.Columns("BATTERY VOLTAGE")
                                v.FocusedColumn = col
                                Assert.Equal(n, CInt(decimals.EditValue))
                            Next
                        End Sub
            check(table.GridView1, table.GridControl1, table.beiDecimals)
            check(erased.GridView1, erased.GridControl1, erased.beiDecimals)
        End Using
    End Sub

    <Fact>
    Public Sub MapEntireMemoryListsEveryBlockWithItsType()
        Using d As New DialogDriver(Sub(f) Answer(f, "OK")), w As New dxfrmCommunications(False, False)
            Dim uc = Docked(New dxucMapEntireMemory(Port()), w)
            uc.sbtnGo.PerformClick()
            Dim v = uc.GridView1
            ' One row for each of the instrument's 64 blocks.
            Assert.Equal(64, v.DataRowCount)
            Dim types = Column(v, "TYPE").Select(Function(t) CStr(t)).ToList()
            Dim ids = Column(v, "BLOCK ID").Select(Function(b) CInt(b)).ToList()
            ' Each block ID from 0 to 63 appears exactly once.
            Assert.Equal(Enumerable.Range(0, 64), ids.OrderBy(Function(b) b))
            ' Block 0 has a different type from shot block 4; the next two lines require matching
            ' types for shot blocks 4 and 9 and for blocks 20 and 63.
            Assert.NotEqual(types(ids.IndexOf(0)), types(ids.IndexOf(4)))
            Assert.Equal(types(ids.IndexOf(4)), types(ids.IndexOf(9)))
            Assert.Equal(types(ids.IndexOf(20)), types(ids.IndexOf(63)))
        End Using
    End Sub

    <Fact>
    Public Sub FindBlocksByTypeListsTheScheduleBlock()
        Using d As New DialogDriver(Sub(f) Answer(f, "OK")), w As New dxfrmCommunications(False, False)
            Dim uc = Docked(New dxucFindBlocks(Port()), w)
            ' rgBlockType takes a numeric type code; each Go lists only the blocks of that type.
            uc.rgBlockType.EditValue = 3
            uc.sbtnGo.PerformClick()
            ' BLOCK ID is stored as UShort, and object equality compares both type and value, so
            ' the expected element has to be CUShort.
            Assert.Equal(New Object() {CUShort(2)}, Column(uc.GridView1, "BLOCK ID").ToArray())
            uc.rgBlockType.EditValue = 1001
            uc.sbtnGo.PerformClick()
            Assert.Equal(New Object() {CUShort(1)}, Column(uc.GridView1, "BLOCK ID").ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub FindAcousticShotsListsTheShotsInTheDateRange()
        Using d As New DialogDriver(Sub(f) Answer(f, "OK")), w As New dxfrmCommunications(False, False)
            Dim uc = Docked(New dxucFindAcousticShots(Port()), w)
            ' The seed's shots are 2, 8, 14, 26 and 32 hours old (the one 20 hours old was erased).
            uc.DateEditStartTime.EditValue = Now.AddHours(-17)
            uc.DateEditEndTime.EditValue = Now
            uc.sbtnGo.PerformClick()
            Assert.Equal({7, 8, 9}, Column(uc.GridView1, "BLOCK ID").Select(Function(b) CInt(b)).OrderBy(Function(b) b))
            Assert.All(Column(uc.GridView1, "U.W.I."), Sub(u) Assert.Equal("100/01-02-003-04W5/00", CStr(u).Trim()))
        End Using
    End Sub

    <Fact>
    Public Sub ViewMostRecentShotChartsTheLastShot()
        Using d As New DialogDriver(Sub(f) Answer(f, "OK")), w As New dxfrmCommunications(False, False)
            Dim uc = Docked(New dxucViewLastShot(Port()), w)
            uc.sbtnGo.PerformClick()
            ' Any dialog title other than these two, such as an error box, fails the test.
            Assert.Empty(d.Seen.Where(Function(t) t <> "GARLAVIO - Device Communications" AndAlso t <> "GARLAVIO"))
            Assert.True(uc.xtcMostRecentShot.Visible)
            ' The gauge pressure from the device's coefficients is shown.
            Assert.EndsWith(" kPag", uc.cfxStripChart.Titles(1).Text)
            ' Viewing the last shot leaves DeviceLastShotBlockID at 9, the newest shot block of
            ' the seed.
            Assert.Equal(9, CInt(Global.GARLAVIO.My.Settings.DeviceLastShotBlockID))
        End Using
    End Sub

    <Fact>
    Public Sub ViewExistingScheduleShowsTheFinishedSchedule()
        ' Opens the shared connection first, so nothing the connect writes to My.Settings can come
        ' after the two schedule settings below.
        Port()
        Using d As New DialogDriver(Sub(f) Answer(f, "OK")), w As New dxfrmCommunications(False, False)
            Global.GARLAVIO.My.Settings.ScheduleState = 65535
            ' Block 2 holds the seed's schedule, as FindBlocksByType also finds.
            Global.GARLAVIO.My.Settings.ScheduleBlockID = 2
            Dim uc = Docked(New dxucViewExistingSchedule(Port()), w)
            uc.sbtnGo.PerformClick()
            Assert.Equal("Schedule Block ID: [2]", uc.lcBlockID.Text)
            Assert.Equal("100/01-02-003-04W5/00", uc.teditUWI.Text)
            Assert.Equal("GARLAVIO TEST 1", uc.teditWellName.Text)
            Assert.Equal("7", uc.teditShotCount.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PersonalizeDeviceLoadsThePersonalizationBlock()
        Using d As New DialogDriver(Sub(f) Answer(f, "OK")), w As New dxfrmCommunications(False, False)
            Dim uc = Docked(New dxucPersonalizeDevice(Port()), w)
            ' Load Info reads the personalisation block from the instrument into the boxes.
            uc.sbtnLoadInfo.PerformClick()
            Assert.Equal("S2S acoustic well sounder", uc.teditDeviceDescription.Text.Trim())
            Assert.Equal("Garlavio Test Co", uc.teditCompanyName.Text.Trim())
            Assert.Equal("Calgary", uc.teditCompanyCity.Text.Trim())
        End Using
    End Sub

    <Fact>
    Public Sub ViewCalibrationCoefficientsShowsTheCoefficientsBlock()
        ' Used undocked on the shared instrument; Go reads the coefficients block.
        Dim uc As New dxucViewCoefficients(Port())
        uc.sbtnGo.PerformClick()
        Assert.Equal("Block ID: [1]", uc.lcBlockID.Text)
        ' CDbl parses the text under the current culture; the values are compared to six decimal
        ' places.
        Assert.Equal(0.01, CDbl(uc.tedit_b0.Text), 6)
        Assert.Equal(0.01, CDbl(uc.tedit_t1.Text), 6)
        Assert.Equal(0.0, CDbl(uc.tedit_a0.Text), 6)
        Assert.Equal("Header Version: 1", uc.lcHeaderVersion.Text)
        uc.Dispose()
    End Sub
    <Fact>
    Public Sub EraseBlocksFreesTheSelectedBlock()
        Using dev As New Own(), d As New DialogDriver(Sub(f) Answer(f, "Yes")), w As New dxfrmCommunications(False, False)
            Dim uc = Docked(New dxucEraseBlocks(dev.Port), w)
            ' Refresh lists every block with its block ID.
            uc.sbtnRefreshList.PerformClick()
            ' Block 3 holds the seed's pressure/temperature query log.
            Dim row As Integer = Column(uc.GridView1, "BLOCK ID").FindIndex(Function(b) CInt(b) = 3)
            ' Selecting the row writes its block ID into the blocks-to-erase box, which Erase then
            ' reads.
            uc.GridView1.SelectRow(row)
            Assert.StartsWith("3,", uc.meditBlocksToErase.Text)
            uc.sbtnErase.PerformClick()
            ' GetBlocks may give Nothing when no block of a type exists; If turns that into an
            ' empty array, so Assert.Empty works in both cases.
            Assert.Empty(If(modFind.GetBlocks(FFSDataType_Type.CALIBRATION_LOG, dev.Port), {}))
            ' The schedule block is still there, so only the selected block was erased.
            Assert.Single(modFind.GetBlocks(FFSDataType_Type.SCHEDULE, dev.Port))
        End Using
    End Sub

    <Fact>
    Public Sub UploadNewScheduleWritesItAndFreesTheOldOne()
        Using dev As New Own(), d As New DialogDriver(Sub(f) Answer(f, "Yes")), w As New dxfrmCommunications(False, False)
            Dim uc = Docked(New dxucUploadNewSchedule(dev.Port), w)
            uc.teditUWI.Text = "102/05-06-007-08W4/00"
            uc.teditWellName.Text = "NEW WELL"
            ' The schedule runs from midnight tomorrow for three hours, so it lies wholly in the
            ' future.
            uc.DateEditScheduleStartTime.DateTime = Now.Date.AddDays(1)
            uc.DateEditScheduleEndTime.DateTime = Now.Date.AddDays(1).AddHours(3)
            uc.sbtnGo.PerformClick()
            Dim blocks = modSchedule.GetScheduleBlocks(dev.Port)
            Assert.Single(blocks)
            ' The new schedule lives in a block other than the seed's block 2, and no other
            ' schedule block remains.
            Assert.NotEqual(2, CInt(blocks(0).Value))
            ' The instrument runs the new schedule (RESTARTSCHEDULE): its status names the new block and well.
            Dim rs = ReadStatus(dev.Port)
            Assert.Equal(blocks(0).Value, rs.Schedule.Handle.Value)
            Assert.Equal(1, CInt(rs.Schedule.StateValue))
            Assert.Equal("102/05-06-007-08W4/00", rs.Schedule.Header.Well.UWI.Trim())
            Assert.Equal("NEW WELL", rs.Schedule.Header.Well.Name.Trim())
        End Using
    End Sub

    <Fact>
    Public Sub EraseSchedulesFreesTheScheduleBlock()
        Using dev As New Own(), d As New DialogDriver(Sub(f) Answer(f, "Yes")), w As New dxfrmCommunications(False, False)
            Dim uc = Docked(New dxucEraseSchedules(dev.Port), w)
            uc.sbtnRefreshList.PerformClick()
            ' CObj(CUShort(b)) boxes every ID as UShort, so the comparison does not depend on the
            ' stored type.
            Assert.Equal(New Object() {CUShort(2)}, Column(uc.GridView1, "BLOCK ID").Select(Function(b) CObj(CUShort(b))).ToArray())
            uc.GridView1.SelectRow(0)
            uc.sbtnErase.PerformClick()
            Assert.Empty(If(modSchedule.GetScheduleBlocks(dev.Port), {}))
        End Using
    End Sub

    <Fact>
    Public Sub ManualShotFiresAShotThatTheInstrumentStores()
        Using dev As New Own(), d As New DialogDriver(Sub(f) Answer(f, "OK")), w As New dxfrmCommunications(False, False)
            Dim uc = Docked(New dxucManualAcousticShot(dev.Port, False, False), w)
            uc.teditUWI.Text = "100/01-02-003-04W5/00"
            uc.teditWellName.Text = "GARLAVIO TEST 1"
            uc.teditNotes.Text = "manual shot by the test"
            ' A shot length of 3, no delay and no automatic download. After Go, the status and
            ' header reads below find the shot already stored.
            uc.seditShotLength.EditValue = 3
            uc.ceditDownloadShotAutomatically.Checked = False
            uc.ceditDelayBeforeShot.Checked = False
            uc.sbtnGo.PerformClick()
            Dim rs = ReadStatus(dev.Port)
            ' Shot state 0 again, and the last shot is in block 10, the next after the seed's
            ' block 9.
            Assert.Equal(0, CInt(rs.Shot.State))
            Assert.Equal(10, CInt(rs.Shot.Last.Value))
            ' The header read back from block 10 is marked completed.
            Dim sh = modAcousticShot.ReadAcousticShotHeader(10, dev.Port)
            Assert.True(sh.Completed)
            ' Block IDs from GetBlocks are Short values, hence the 10S.
            Assert.Contains(10S, modFind.GetBlocks(FFSDataType_Type.ACOUSTIC_SHOT, dev.Port).Select(Function(h) h.Value))
            ' A note that fills its 100 characters, one of them accented, is sent as well.
            uc.teditNotes.Text = "Puits de Québec, tubage ouvert".PadRight(100, "."c)
            uc.sbtnGo.PerformClick()
            ' The second shot lands in block 11, so the long accented note did not stop it.
            Assert.Equal(11, CInt(ReadStatus(dev.Port).Shot.Last.Value))
        End Using
    End Sub

    <Fact>
    Public Sub SelectPortAndBaudRateTestsTheDongleAndSavesTheChoice()
        ' A port name that Mono's SerialPort.GetPortNames lists (/dev/ttyS*).
        Dim link As String = StartDevice("", "/dev/ttyS2S-" & Process.GetCurrentProcess().Id.ToString())
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmSelectPortBaudRate Then
                                            Dim s = CType(f, dxfrmSelectPortBaudRate)
                                            ' The link and the baud rate are picked by their texts
                                            ' in the two lists.
                                            s.lbcPorts.SelectedIndex = s.lbcPorts.Items.IndexOf(link)
                                            s.lbcBaudRates.SelectedIndex = s.lbcBaudRates.Items.IndexOf("115200")
                                            ' Posted, so that the driver goes on answering the message boxes these clicks open.
                                            s.BeginInvoke(New MethodInvoker(Sub()
                                                                                s.sbtnTest.PerformClick()
                                                                                s.sbtnOK.PerformClick()
                                                                            End Sub))
                                        Else
                                            Answer(f, "OK")
                                        End If
                                    End Sub)
            ' A window whose port setting is empty, so only the choice made in the dialog can name
            ' the link.
            Dim w As dxfrmCommunications = Window("")
            ' The click returns once the dialog is done, so the settings and the label can be
            ' checked right away.
            ClickLink(w, "Select Port and Baud Rate")
            Assert.Contains("Success!", d.Seen)
            Assert.Equal(link, Global.GARLAVIO.My.Settings.CommPort)
            Assert.Equal("115200", Global.GARLAVIO.My.Settings.BaudRate)
            ' The window's port label follows the new choice.
            Assert.Equal("Port: " & link, w.lcCommPort.Text)
            w.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TestDongleFindsTheDongleOnItsPortAtEveryBaudRate()
        ' Also under /dev/ttyS, with a "-t" suffix so that its path differs from the
        ' port-selection test's link.
        Dim link As String = StartDevice("", "/dev/ttyS2S-" & Process.GetCurrentProcess().Id.ToString() & "-t")
        Dim activity As String = ""
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmTestDongle Then
                                            Dim t = CType(f, dxfrmTestDongle)
                                            t.BeginInvoke(New MethodInvoker(Sub()
                                                                                t.sbtnCommenceTesting.PerformClick()
                                                                                ' The activity log is read after testing ends and
                                                                                ' before Cancel closes the dialog.
                                                                                activity = t.meditActivity.Text
                                                                                t.sbtnCancel.PerformClick()
                                                                            End Sub))
                                        Else
                                            Answer(f, "OK")
                                        End If
                                    End Sub)
            Dim w As dxfrmCommunications = Window(link)
            ClickLink(w, "Test Dongle")
            Assert.Contains("Dongle(s) Found.", d.Seen)
            ' Each of the four baud rates must report the dongle found on this link.
            For Each baud As String In {"921600", "230400", "9600", "300"}
                Assert.Contains(link & " @ " & baud & " - found!", activity)
            Next
            w.Close()
        End Using
    End Sub

    <Fact>
    Public Sub RebootDongleReportsSuccess()
        Using d As New DialogDriver(Sub(f) Answer(f, "OK"))
            Dim w As dxfrmCommunications = Window(StartDevice())
            ClickLink(w, "Reboot Dongle")
            Assert.Contains("Success", d.Seen)
            Assert.DoesNotContain("Dongle NOT Found!", d.Seen)
            ' Rebooting leaves the window's own port closed.
            Assert.False(w.SerialPort1.IsOpen)
            w.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ScanForDevicesFindsTheInstrumentAndChoosesIt()
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmFindDevicesS2S Then
                                            Dim s = CType(f, dxfrmFindDevicesS2S)
                                            s.seditScanSeconds.Value = 3
                                            s.BeginInvoke(New MethodInvoker(Sub()
                                                                                s.sbtnScan.PerformClick()
                                                                                ' The first row found is focused before OK, so it
                                                                                ' becomes the chosen device.
                                                                                s.GridView1.FocusedRowHandle = 0
                                                                                s.sbtnOK.PerformClick()
                                                                            End Sub))
                                        Else
                                            Answer(f, "OK")
                                        End If
                                    End Sub)
            Dim w As dxfrmCommunications = Window(StartDevice())
            ' Address and name are blanked after the window is built, so the values checked below
            ' can only come from the scan.
            Global.GARLAVIO.My.Settings.BluetoothAddressS2S = "000000000000"
            Global.GARLAVIO.My.Settings.DeviceNameS2S = ""
            w.sbtnScanS2S.PerformClick()
            Assert.Contains("GARLAVIO - Search for S2S Devices", d.Seen)
            Assert.Equal(Address, Global.GARLAVIO.My.Settings.BluetoothAddressS2S)
            Assert.Equal("S2S-0A1B2C", Global.GARLAVIO.My.Settings.DeviceNameS2S)
            Assert.Equal("Bluetooth Address: " & Address, w.lcBluetoothAddressS2S.Text)
            w.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TimeoutsSlowCommPresetIsSavedAndDefaultsRestoreIt()
        ' The caption the handler presses. The lambda captures the variable, so changing it in
        ' Finally makes the second click restore the defaults.
        Dim button As String = "Slow Comm."
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmTimeouts Then
                                            ' The preset first, then OK to save it.
                                            DialogDriver.Press(f, button)
                                            DialogDriver.Press(f, "OK")
                                        End If
                                    End Sub)
            Dim w As New dxfrmCommunications(False, False)
            w.Show()
            Try
                w.bbiTimeouts.PerformClick()
                ' Slow Comm. raises the four timeouts, e.g. TOMS_ReadStatus from 975 to 1500 and
                ' TOMS_ConnectToDevice from 3000 to 4500.
                Assert.Equal(1500UI, CUInt(Global.GARLAVIO.My.Settings.TOMS_ReadStatus))
                Assert.Equal(6UI, CUInt(Global.GARLAVIO.My.Settings.TA_ReadStatus))
                Assert.Equal(50UI, CUInt(Global.GARLAVIO.My.Settings.PAMS_FFSRead))
                Assert.Equal(4500UI, CUInt(Global.GARLAVIO.My.Settings.TOMS_ConnectToDevice))
            Finally
                ' Inside Finally, so the defaults come back even when an assertion above fails,
                ' and later tests run with normal timeouts.
                button = "Restore Defaults"
                w.bbiTimeouts.PerformClick()
            End Try
            ' The restored defaults; 975 and 4 are also the values ReadStatus hands to GetPacket.
            Assert.Equal(975UI, CUInt(Global.GARLAVIO.My.Settings.TOMS_ReadStatus))
            Assert.Equal(4UI, CUInt(Global.GARLAVIO.My.Settings.TA_ReadStatus))
            Assert.Equal(25UI, CUInt(Global.GARLAVIO.My.Settings.PAMS_FFSRead))
            Assert.Equal(3000UI, CUInt(Global.GARLAVIO.My.Settings.TOMS_ConnectToDevice))
            w.Close()
        End Using
    End Sub

    <Fact>
    Public Sub UpgradeFirmwareIsDisabled()
        Using w As New dxfrmCommunications(False, False)
            Assert.False(w.nbiUpgradeFirmware.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub PersonalizeDeviceRewritesThePersonalizationBlock()
        Using dev As New Own(), d As New DialogDriver(Sub(f) Answer(f, "Yes")), w As New dxfrmCommunications(False, False)
            Dim uc = Docked(New dxucPersonalizeDevice(dev.Port), w)
            ' The existing block is loaded first, so the fields not edited below are written back
            ' unchanged.
            uc.sbtnLoadInfo.PerformClick()
            uc.teditCompanyName.Text = "Renamed Co"
            ' Accented letters take two bytes each in UTF-8; the last field still fits its slot.
            uc.teditAreaName.Text = "Rivière"
            uc.sbtnGo.PerformClick()
            ' After the rewrite there is a single personalisation block, and it is no longer block
            ' 0.
            Dim blocks = modFind.GetBlocks(FFSDataType_Type.DEVICE_PERSONALIZATION, dev.Port)
            Assert.Single(blocks)
            Assert.NotEqual(0, CInt(blocks(0).Value))
            Dim info = modDevicePersonalization.GetPersonalizationInfo(dev.Port, 0)
            Assert.Equal("Renamed Co", info.CompanyName.Trim())
            ' The city was not edited and keeps its loaded value.
            Assert.Equal("Calgary", info.City.Trim())
            ' Only the unaccented start of the area name is compared.
            Assert.StartsWith("Rivi", info.AreaName)
        End Using
    End Sub

    <Fact>
    Public Sub EditCoefficientsNeedsTheDailyPasswordAndUploadsNewCoefficients()
        ' The window's gate: a warning, then the password of the day (year + month + day + 77).
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmSpecifyPassword Then
                                            CType(f, dxfrmSpecifyPassword).teditPassword.Text = CStr(Now.Year + Now.Month + Now.Day + 77)
                                        End If
                                        Answer(f, "Yes")
                                    End Sub), w As New dxfrmCommunications(False, False)
            w.Show()
            ' ShowPanel is private, so it is called through reflection with the link caption
            ' spelled as the window spells it. The handler above answers the warning and password
            ' dialogs.
            w.GetType().GetMethod("ShowPanel", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(w, {"Edit/upload Calibration Coefficents"})
            ' Exactly one editing panel is docked, which happens only when the password is
            ' accepted.
            Assert.Single(w.SplitContainerControl2.Panel2.Controls.OfType(Of dxucEditCoefficients)())
            Assert.DoesNotContain("Incorrect password!", d.Seen)
        End Using
        Using dev As New Own(), d As New DialogDriver(Sub(f) Answer(f, "Yes"))
            ' Own instrument, because new coefficients are written; the panel is used undocked.
            Dim uc As New dxucEditCoefficients(dev.Port)
            uc.sbtnDownloadExistingValues.PerformClick()
            ' Val always reads a period as the decimal point, whatever the culture.
            Assert.Equal(0.01, Val(uc.tedit_b0.Text), 6)
            uc.tedit_b0.Text = "0.02"
            uc.sbtnGo.PerformClick()
            Dim blocks = modFind.GetBlocks(FFSDataType_Type.CALIBRATION_COEFFICIENTS, dev.Port)
            ' Uploading leaves a single coefficients block.
            Assert.Single(blocks)
            Dim c = modCoefficients.GetCoefficients(dev.Port, 0)
            ' b0 takes the new value while t1 keeps the downloaded one.
            Assert.Equal(0.02, c.b0, 6)
            Assert.Equal(0.01, c.t1, 6)
            uc.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub PacketsWithAWrongCrcAreRejected()
        Dim p As SerialPort = Port()
        Dim cmd As New modReadStatus.ReadStatusCommand_Type
        modReadStatus.Init_ReadStatusCommand(cmd)
        Dim sent() As Byte = modReadStatus.ToBytes_ReadStatusCommand(cmd, True)
        Dim ok As Boolean, err As String = "", crc As UShort, calc As UShort
        ' A request whose CRC is spoilt: the instrument answers "bad packet", which the program refuses.
        Dim bad() As Byte = CType(sent.Clone(), Byte())
        ' XOR with FF flips every bit of the last byte, so the request's checksum no longer
        ' matches.
        bad(bad.Length - 1) = bad(bad.Length - 1) Xor CByte(&HFF)
        ' One attempt only; S2SDevice answers with its bad-packet reply, which the program turns
        ' into this error.
        modPackets.GetPacket(p, 975, 1, 0, 25, ok, err, bad, crc, calc)
        Assert.False(ok)
        Assert.Equal("Bad (command) packet!", err)
        ' A reply with one byte changed in transit fails the CRC check.
        Dim got() As Byte = modPackets.GetPacket(p, 975, 1, 0, 25, ok, err, sent, crc, calc)
        Assert.True(ok, err)
        Assert.True(modPackets.ValidatePacket(err, got, crc, calc))
        ' Flipping the lowest bit of byte 24 is enough to fail the check. The reply must be at
        ' least 25 bytes long, or this line throws.
        got(24) = got(24) Xor CByte(1)
        Assert.False(modPackets.ValidatePacket(err, got, crc, calc))
        Assert.Equal("CRC value sent by S2S does not match CRC value calculated on packet!", err)
    End Sub

    <Fact>
    Public Sub NoReplyEndsInATimeoutAfterEveryAttempt()
        ' The port is open but the dongle has no link to the instrument: packets go unanswered.
        Dim p As New SerialPort()
        ' Configured and opened directly, without AttemptToConnect, so the dongle never links to
        ' the instrument.
        modBluetoothDongle.InitializeCommPort(p, StartDevice(), "230400")
        p.Open()
        Try
            Dim cmd As New modReadStatus.ReadStatusCommand_Type
            modReadStatus.Init_ReadStatusCommand(cmd)
            Dim ok As Boolean = True, err As String = "", crc As UShort, calc As UShort
            Dim sw As Stopwatch = Stopwatch.StartNew()
            ' Three attempts with a 200 ms timeout.
            Dim got() As Byte = modPackets.GetPacket(p, 200, 3, 0, 25, ok, err, modReadStatus.ToBytes_ReadStatusCommand(cmd, True), crc, calc)
            ' Attempt n waits n x 200 ms: 1200 ms in all.
            Assert.False(ok)
            Assert.Empty(got)
            Assert.Contains("timed out", err)
            ' The lower bound shows that every attempt waited; the upper bound leaves slack for
            ' scheduling.
            Assert.InRange(sw.ElapsedMilliseconds, 1200, 5000)
        Finally
            p.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ConnectToAnAbsentDeviceFails()
        ' The instrument runs, but the address asked for below is not its own.
        Dim link As String = StartDevice()
        Using d As New DialogDriver(Sub(f) Answer(f, "OK"))
            Dim p As New SerialPort()
            Dim rs As New modReadStatus.ReadStatusResponse_Type
            Try
                Assert.False(modBluetoothDongle.AttemptToConnect(Nothing, p, link, "230400", "0006660FFFFF", rs))
                Assert.Contains("Connection Failed!", d.Seen)
            Finally
                ' Closed only if AttemptToConnect left it open.
                If p.IsOpen Then p.Close()
            End Try
        End Using
    End Sub

    ' ---- 69 SmartShot wizard: the Gather Acoustic Shots page on the instrument ----

    <Fact>
    Public Sub WizardEditStartKickAndCallipersWriteTheDownloadedShot()
        Dim folder As String = ShotFiles.NewFolder()
        ' The two settings changed below are kept so they can be restored and saved when the test
        ' ends.
        Dim kept() As String = {Global.GARLAVIO.My.Settings.SmartShot_Wiz_Current_PollingIntervalSeconds, Global.GARLAVIO.My.Settings.Wiz_GatherAcousticShots_DownloadPath}
        ' A one-second polling interval, so the gathering page picks up the shot quickly.
        Global.GARLAVIO.My.Settings.SmartShot_Wiz_Current_PollingIntervalSeconds = "1"
        Global.GARLAVIO.My.Settings.Wiz_GatherAcousticShots_DownloadPath = folder
        Global.GARLAVIO.My.Settings.SmartShot_Wiz_Voice_Recognizer_Enabled = False
        Global.GARLAVIO.My.Settings.SmartShot_Wiz_Speaker_Enabled = False
        Dim picked As Double = -1
        Using dev As New Own(), d As New DialogDriver(Sub(f)
                                                          If TypeOf f Is dxfrmWiz_PickStart Then
                                                              Dim ps = CType(f, dxfrmWiz_PickStart)
                                                              f.BeginInvoke(New Action(Sub()
                                                                                           ' Posted so the handler can return and the driver
                                                                                           ' keeps answering. The strip is clicked at DataStart
                                                                                           ' + 25 with the shot's sample rate, and picked then
                                                                                           ' takes the start that click set.
                                                                                           ShotJobsTests.ClickStrip(f, ps.SignalTrace.DataStart + 25, ps.ShotSampleRate)
                                                                                           picked = ps.SignalTrace.DataStart
                                                                                           ps.bbiAccept.PerformClick()
                                                                                       End Sub))
                                                          ElseIf TypeOf f Is dxfrmWiz_PickKick Then
                                                              Dim pk = CType(f, dxfrmWiz_PickKick)
                                                              f.BeginInvoke(New Action(Sub()
                                                                                           ' The kick is picked 40 before the current kick.
                                                                                           ShotJobsTests.ClickStrip(f, pk.SignalTrace.FluidKick - 40, pk.ShotSampleRate)
                                                                                           picked = pk.SignalTrace.FluidKick
                                                                                           pk.bbiAccept.PerformClick()
                                                                                       End Sub))
                                                          ElseIf TypeOf f Is dxfrmWiz_PerformRollingCount Then
                                                              Dim rc = CType(f, dxfrmWiz_PerformRollingCount)
                                                              f.BeginInvoke(New Action(Sub()
                                                                                           ' Add produces a calliper count, which picked
                                                                                           ' records before Accept.
                                                                                           rc.bbiAdd.PerformClick()
                                                                                           picked = rc.SignalTrace.RollingCalliperCount
                                                                                           rc.bbiAccept.PerformClick()
                                                                                       End Sub))
                                                          ElseIf TypeOf f IsNot dxfrmS2SWiz AndAlso TypeOf f IsNot dxfrmCommunications AndAlso TypeOf f IsNot dxfrmProgress Then
                                                              Answer(f, If(f.Text = "Quit Wizard", "Yes", "OK"))
                                                          End If
                                                      End Sub)
            ' The device window hands itself to the wizard as its main form.
            Dim comm As New dxfrmCommunications(False, False)
            ' The wizard gets the port, the device window and a time three hours back.
            Dim wiz As New dxfrmS2SWiz(dev.Port, comm, Now.AddHours(-3))
            wiz.Show()
            Application.DoEvents()
            ' From the first page back to the tiles, then the Gather Acoustic Shots tile.
            ClickLink(wiz, "<")
            ClickLink(wiz, "Gather Acoustic Shots")
            Dim page = CType(wiz.docGatherShots.Control, dxucWiz_GatherAcousticShots)
            ' Waits up to 60 seconds for the page to list a processed shot, pumping messages so
            ' its timer can run. If the limit passes, the reads below fail.
            Dim until As DateTime = Now.AddSeconds(60)
            While page.gvProcessedShots.DataRowCount = 0 AndAlso Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            End While
            Dim file As String = CStr(page.gvProcessedShots.GetRowCellValue(0, "FILE PATH"))
            ' Each edit opens its pick dialog, which the handler answers; the file is read again
            ' afterwards to see what was written.
            page.bbiEditStart.PerformClick()
            Dim shot = ShotFiles.ReadShot(file)
            Assert.Equal(picked, shot.AnalysisInfo.DataStart)
            ' After each edit, the grid's return time must match the file to four decimal places.
            Assert.Equal(shot.AnalysisInfo.ReturnTime, CDbl(page.gvProcessedShots.GetRowCellValue(0, "RETURN TIME (seconds)")), 4)
            page.bbiEditKick.PerformClick()
            shot = ShotFiles.ReadShot(file)
            Assert.Equal(picked, shot.AnalysisInfo.FluidKick)
            Assert.Equal(shot.AnalysisInfo.ReturnTime, CDbl(page.gvProcessedShots.GetRowCellValue(0, "RETURN TIME (seconds)")), 4)
            page.bbiEditRollingCallipers.PerformClick()
            shot = ShotFiles.ReadShot(file)
            ' The file holds the count rounded to three decimals.
            Assert.Equal(Math.Round(picked, 3), shot.AnalysisInfo.RollingCalliperCount, 6)
            Assert.Equal(shot.AnalysisInfo.AutoDetectedDepthCount, CDbl(page.gvProcessedShots.GetRowCellValue(0, "SMART-SHOT COUNT")), 6)
            ' The progress window is gone and gathering goes on.
            Assert.False(Application.OpenForms.OfType(Of dxfrmProgress)().Any())
            Assert.True(page.Timer1.Enabled)
            wiz.Close()
            comm.Dispose()
            ' The driver recorded no errors during the run.
            Assert.Empty(d.Errors)
        End Using
        Global.GARLAVIO.My.Settings.SmartShot_Wiz_Current_PollingIntervalSeconds = kept(0)
        Global.GARLAVIO.My.Settings.Wiz_GatherAcousticShots_DownloadPath = kept(1)
        Global.GARLAVIO.My.Settings.Save()
    End Sub

    <Fact>
    Public Sub DownloadFromTheMainWindowSwitchesItToTheDownloadFolder()
        Dim shown As String = ShotFiles.NewFolder()
        ' The folder the main window opens on; MakeFolder fills it, and the main grid lists three
        ' shots from it.
        ShotFiles.MakeFolder(shown)
        Dim folder As String = ShotFiles.NewFolder()
        IO.Directory.CreateDirectory(folder)
        ' Kept so they can be restored and saved once the test ends.
        Dim kept() As Boolean = {Global.GARLAVIO.My.Settings.ChangeToDownloadFolder, Global.GARLAVIO.My.Settings.UpdateSELECTED_Before_Switch_To_Device_Options,
                                 Global.GARLAVIO.My.Settings.UpdateSELECTED_Before_Folder_Change}
        With Global.GARLAVIO.My.Settings
            .SaveLocationNRT = folder.TrimEnd("/"c)
            .ZipNRTFiles = False
            .MaximumSaveAttemptsNRT = 2
            .FixedApplicationStartFolder = True
            .ApplicationStartFolderPath = shown.TrimEnd("/"c)
            .OptionStartWithDeviceCommunications = False
            .UpdateSELECTED_Before_Switch_To_Device_Options = False
            .UpdateSELECTED_Before_Folder_Change = False
        End With
        Using dev As New Own(), d As New DialogDriver(Sub(f)
                                                         If TypeOf f Is dxfrmCommunications Then
                                                             Dim w = CType(f, dxfrmCommunications)
                                                             ' Posted to run once the device window is up: it
                                                             ' reads the shot table, saves the unsent shots and
                                                             ' closes the window, which lets the main window's
                                                             ' click return.
                                                             f.BeginInvoke(New Action(Sub()
                                                                                          Dim uc As dxucShotHeaderTable = ShotTable(dev.Port, w)
                                                                                          uc.cbEditSelectShots.SelectedIndex = uc.cbEditSelectShots.Properties.Items.IndexOf("All Unsent Shots")
                                                                                          uc.sbtnSaveAsNRT.PerformClick()
                                                                                          w.Close()
                                                                                      End Sub))
                                                         ElseIf TypeOf f Is dxfrmSaveOptionsNRT Then
                                                             ' The user ticks "change folder path to the download location".
                                                             CType(f, dxfrmSaveOptionsNRT).ceditChangeToDownloadFolder.Checked = True
                                                             Answer(f, "OK")
                                                         ElseIf TypeOf f IsNot dxfrmStartup Then
                                                             ' The main window is left alone; any other dialog
                                                             ' gets OK, and the exit is confirmed.
                                                             Answer(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK"))
                                                         End If
                                                     End Sub)
            Dim main As New dxfrmStartup()
            main.Show()
            Application.DoEvents()
            Assert.Equal(3, main.GridView1.DataRowCount)
            ' Opens the device window; the posted action above has done the saving by the time
            ' this returns.
            main.bbiCommunications.PerformClick()
            Assert.Equal(3, IO.Directory.GetFiles(folder, "*.nrt", IO.SearchOption.TopDirectoryOnly).Length)
            ' The main window now shows the download folder and its three new shots.
            Assert.Equal(folder.TrimEnd("/"c), main.lcCurrentFolderPath.Text.TrimEnd("/"c, "\"c))
            Assert.Equal(3, main.GridView1.DataRowCount)
            ' All three rows name .nrt files that exist in the download folder.
            Assert.Equal(3, Enumerable.Range(0, 3).Count(Function(i) CStr(main.GridView1.GetRowCellValue(i, "FILE NAME")).ToLower().EndsWith(".nrt") AndAlso IO.File.Exists(folder & CStr(main.GridView1.GetRowCellValue(i, "FILE NAME")))))
            main.Close()
            Assert.Empty(d.Errors)
        End Using
        Global.GARLAVIO.My.Settings.ChangeToDownloadFolder = kept(0)
        Global.GARLAVIO.My.Settings.UpdateSELECTED_Before_Switch_To_Device_Options = kept(1)
        Global.GARLAVIO.My.Settings.UpdateSELECTED_Before_Folder_Change = kept(2)
        Global.GARLAVIO.My.Settings.Save()
    End Sub

    <Fact>
    Public Sub EraseBlocksTakesTheErasedBlockOffASortedList()
        Using dev As New Own(), d As New DialogDriver(Sub(f) Answer(f, "Yes")), w As New dxfrmCommunications(False, False)
            Dim uc = Docked(New dxucEraseBlocks(dev.Port), w)
            uc.sbtnRefreshList.PerformClick()
            ' Sorted by a click on the column header: row handles no longer follow the table, which lists block 3 last.
            uc.GridView1.Columns("BLOCK ID").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            ' Block IDs in displayed order; IndexOf gives the row handle of block 3.
            Dim before = Column(uc.GridView1, "BLOCK ID").Select(Function(b) CInt(b)).ToList()
            uc.GridView1.SelectRow(before.IndexOf(3))
            uc.sbtnErase.PerformClick()
            ' The remaining blocks keep the same sorted order, with block 3 gone.
            Assert.Equal(before.Where(Function(b) b <> 3), Column(uc.GridView1, "BLOCK ID").Select(Function(b) CInt(b)))
        End Using
    End Sub

    <Fact>
    Public Sub EditCoefficientsUploadsTheDownloadedValuesUnderADecimalComma()
        Dim kept As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' de-DE writes decimals with a comma, so the downloaded coefficients appear with commas in
        ' the boxes.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Using dev As New Own(), d As New DialogDriver(Sub(f) Answer(f, "Yes"))
                Dim uc As New dxucEditCoefficients(dev.Port)
                uc.sbtnDownloadExistingValues.PerformClick()
                ' Uploading the downloaded values unchanged must leave the coefficients as they
                ' were, so the comma must be read as a decimal separator.
                uc.sbtnGo.PerformClick()
                Dim c = modCoefficients.GetCoefficients(dev.Port, 0)
                Assert.Equal(0.01, c.b0, 6)
                Assert.Equal(0.01, c.t1, 6)
                uc.Dispose()
            End Using
        Finally
            ' Restored in Finally, so later tests run under the original culture.
            Threading.Thread.CurrentThread.CurrentCulture = kept
        End Try
    End Sub

    <Fact>
    Public Sub IntensiveScheduleSpacesShotsTenMinutesAfterTheFirstHour()
        Using dev As New Own(), d As New DialogDriver(Sub(f) Answer(f, "Yes")), w As New dxfrmCommunications(False, False)
            Dim uc = Docked(New dxucUploadNewSchedule(dev.Port), w)
            uc.xtcSchedule.SelectedTabPage = uc.xtpStandardScheduleIntensive
            uc.teditUWI.Text = "102/05-06-007-08W4/00"
            uc.teditWellName.Text = "NEW WELL"
            uc.DateEditScheduleStartTime.DateTime = Now.Date.AddDays(1)
            ' Ninety minutes from midnight tomorrow.
            uc.DateEditScheduleEndTime.DateTime = Now.Date.AddDays(1).AddMinutes(90)
            uc.sbtnGo.PerformClick()
            ' Twelve shots five minutes apart in the first hour, then 60, 70, 80 and 90 minutes.
            Dim rs = ReadStatus(dev.Port)
            ' 12 shots in the first hour plus 4 after it make 16.
            Assert.Equal(16, CInt(rs.Schedule.Header.TotalCount))
        End Using
    End Sub

    ' ---- 56: the find request counts its times from 2006 under any culture of the user ----

    <Fact>
    Public Sub FindAcousticShotsRequestCountsSecondsFrom2006UnderAnyCulture()
        Dim kept As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Dim first As New DateTime(2024, 3, 1, 8, 0, 0)
        Try
            ' The default calendars of ar-SA and th-TH are not Gregorian (Um Al Qura and Thai
            ' Buddhist), so a count built from culture-formatted dates would be off.
            For Each name As String In {"ar-SA", "th-TH"}
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(name)
                Dim cmd As New Global.GARLAVIO.modShotFind.ShotFindCommand_Type
                Global.GARLAVIO.modShotFind.Init_ShotFindCommand(cmd, 0, first, first.AddHours(6))
                ' The expected seconds come from DateTime arithmetic against ShotFiles.Epoch,
                ' which no culture affects.
                Assert.Equal(CLng((first - ShotFiles.Epoch).TotalSeconds), CLng(cmd.StartTime.Value))
                ' The end is six hours later: 21,600 seconds more.
                Assert.Equal(CLng((first - ShotFiles.Epoch).TotalSeconds) + 6 * 3600, CLng(cmd.EndTime.Value))
            Next
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = kept
        End Try
    End Sub
End Class
