' Lets the user scan for nearby Bluetooth devices through a dongle on a serial port, list the
' replies in a grid and pick one. On load, the saved settings fill the filter, the scan length and
' the current selection, and an empty three-column table is bound to the grid. A scan checks for
' the dongle and opens MySerialPort. It then waits for a "CMD" reply, sends the inquiry and polls
' until the dongle finishes or time runs out. Finally it parses the text gathered in
' SerialPortData into rows. Picking a row copies its address and name to the labels and enables
' OK.
Imports System.IO.Ports
Imports DevExpress.XtraEditors.Controls

Public Class dxfrmFindDevicesS2S

    Public fMainForm As dxfrmCommunications

    ''' <summary>
    ''' WithEvents lets MySerialPort_DataReceived attach through Handles; this is the port used for
    ''' the scan itself.
    ''' </summary>
    Private WithEvents MySerialPort As SerialPort = New SerialPort
    ''' <summary>
    ''' Holds every reply from the port since the last reset. It is appended on the receive thread
    ''' and read by the scan loop on the UI thread.
    ''' </summary>
    Private SerialPortData As String = ""

    Private Delegate Sub UpdateDataTableDelegate(ByVal strData As String)
    ''' <summary>
    ''' Starts empty and is replaced by InitData on load, before the grid is bound to it.
    ''' </summary>
    Dim data As DataTable = New DataTable()

    Private Sub InitData()
        ' The three columns match the three comma-separated fields that sbtnScan_Click adds per
        ' device. All three are created read-only.
        data = New DataTable("ColumnsTable")
        data.BeginInit()
        AddColumn(data, "Bluetooth Address", Type.GetType("System.String"), True)
        AddColumn(data, "Device Name", Type.GetType("System.String"), True)
        AddColumn(data, "COD Code", Type.GetType("System.String"), True)
        data.EndInit()
    End Sub

    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type)
        AddColumn(data, name, type, False)
    End Sub

    ''' <summary>
    ''' ro sets DataColumn.ReadOnly. The three-argument overload above passes False.
    ''' </summary>
    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type, ByVal ro As Boolean)
        Dim column As DataColumn = New DataColumn(name, type)
        column.Caption = name
        column.ReadOnly = ro
        data.Columns.Add(column)
    End Sub

    Private Sub FillData()
        ' Only clears the rows; nothing is loaded here, and a scan refills the table.
        data.Clear()
    End Sub

    Private Sub InitGridColumns()
        ' PopulateColumns builds the grid columns from the table's columns.
        ' GridView1_FocusedRowChanged relies on there being exactly three of them.
        GridControl1.DataSource = data
        GridControl1.DefaultView.PopulateColumns()
        GridView1.BestFitColumns()
    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        ' Only the Cancel button and this button close the form with a result; OK is enabled only
        ' once a data row is focused.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dxfrmFindDevicesS2S_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strAppTitle As String = Nothing

        ' If the assembly title is empty, the assembly name without extension is used. For
        ' example, "S2SData" gives "S2SData - Search for S2S Devices".
        If My.Application.Info.Title <> "" Then
            strAppTitle = My.Application.Info.Title
        Else
            strAppTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        Me.Text = String.Format("{0} - Search for S2S Devices", strAppTitle)

        If My.Settings.FilterScanUsingCOD = True Then
            ceUseCOD.EditValue = True
        Else
            ceUseCOD.EditValue = False
        End If

        seditScanSeconds.Value = My.Settings.ScanSeconds

        InitData()
        FillData()
        InitGridColumns()

        ' Shows the previously saved device until a grid row is picked.
        lcRadioName.Text = My.Settings.DeviceNameS2S
        lcBluetoothAddress.Text = My.Settings.BluetoothAddressS2S

    End Sub

    Private Sub sbtnScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnScan.Click
        Dim strMessage As String = Nothing
        Dim strTemp As String() = Nothing
        Dim intCtr As Integer = Nothing

        ' Old results are cleared and the whole form is disabled so nothing can be clicked
        ' mid-scan. Every path reaches the re-enable at the end of the method.
        data.Clear()
        Me.Enabled = False

        ' SerialPort1 is configured and probed with the same settings first. Only if DetectDongle
        ' returns True is MySerialPort configured and opened.
        InitializeCommPort(SerialPort1, My.Settings.CommPort, My.Settings.BaudRate)

        If (DetectDongle(SerialPort1, My.Settings.CommPort, My.Settings.BaudRate)) = False Then
            DevExpress.XtraEditors.XtraMessageBox.Show("An S2S Bluetooth Dongle was NOT detected at the selected COM port using the selected Baud Rate setting!", "Unable to detect dongle!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
        Else

            InitializeCommPort(MySerialPort, My.Settings.CommPort, My.Settings.BaudRate)

            ' The scan runs in Finally, keyed on IsOpen, so a failed Open shows the exception text
            ' and then the "not found" message.
            Try
                MySerialPort.Open()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.ToString(), "Error Occurred!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
            Finally
                If MySerialPort.IsOpen = True Then

                    ' Buffers and SerialPortData are reset so only replies to "$$$" are tested
                    ' below. The 100 ms pauses give the dongle time to answer.
                    FlushBuffers(MySerialPort)
                    SerialPortData = ""
                    WaitMilliSeconds(100)

                    MySerialPort.Write("$$$")
                    WaitMilliSeconds(100)
                    MySerialPort.Write(vbCrLf)
                    WaitMilliSeconds(100)
                    ' Mono's SerialPort never raises DataReceived: its handler is called here instead.
                    If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso MySerialPort.BytesToRead > 0 Then MySerialPort_DataReceived(MySerialPort, Nothing)

                    ' InStr is 1-based, so "= 1" means the reply begins with "?". Or evaluates
                    ' both tests.
                    If (InStr(SerialPortData, "CMD", CompareMethod.Text) <> 0) Or (InStr(SerialPortData, "?", CompareMethod.Text) = 1) Then

                        FlushBuffers(MySerialPort)
                        ' Cleared again so the parse below sees only inquiry output, not the "CMD"
                        ' reply.
                        SerialPortData = ""
                        Me.meditSerialPortData.Text = ""

                        WaitMilliSeconds(100)

                        ' For example, 10 seconds without the filter sends "I,10" plus CRLF; with
                        ' the filter checked, ",081F00" goes before the CRLF.
                        strMessage = "I," & Me.seditScanSeconds.Value.ToString()

                        If ceUseCOD.EditValue = True Then
                            strMessage &= ",081F00"
                        End If

                        strMessage &= vbCrLf

                        MySerialPort.Write(strMessage)

                        Dim MyProgressForm As dxfrmProgress = New dxfrmProgress

                        MyProgressForm.picWait.Image = My.Resources.radar
                        MyProgressForm.pbcShowProgress.Properties.Minimum = 0
                        ' The bar counts whole seconds, from 0 to the scan length.
                        MyProgressForm.pbcShowProgress.Properties.Maximum = Me.seditScanSeconds.Value
                        MyProgressForm.pbcShowProgress.Position = 0

                        Application.DoEvents()
                        MyProgressForm.Show(Me)
                        MyProgressForm.Refresh()
                        Application.DoEvents()

                        Dim StopWatch As Stopwatch = New Stopwatch
                        Dim bDoneScanning As Boolean = False
                        Dim intCounter As Integer = 0

                        With StopWatch
                            .Reset()
                            .Start()

                            MyProgressForm.lcProgressMessage.Text = "Scanning for S2S devices..."

                            ' The loop ends at the time limit or when the dongle reports "Inquiry
                            ' Done" or "No Devices Found". DoEvents keeps the progress form
                            ' painting and runs the memo updates that DataReceived posted.
                            Do Until bDoneScanning = True

                                ' Integer division truncates, so 2,500 ms shows as 2 seconds.
                                MyProgressForm.lcSubMessage.Text = String.Format("Elapsed Time: {0} second(s)", .ElapsedMilliseconds \ 1000)
                                ' Math.Min keeps the position within the bar's Maximum even if a
                                ' poll lands past the limit.
                                MyProgressForm.pbcShowProgress.Position = Math.Min((.ElapsedMilliseconds \ 1000), Me.seditScanSeconds.Value)

                                ' The time check comes before the reply check, so a reply that
                                ' arrives in the last poll is not looked at. It still gets parsed
                                ' after the loop.
                                If .ElapsedMilliseconds >= (Me.seditScanSeconds.Value * 1000) Then
                                    bDoneScanning = True
                                    Exit Do
                                End If

                                ' Mono's SerialPort never raises DataReceived: its handler is called here instead.
                                If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso MySerialPort.BytesToRead > 0 Then MySerialPort_DataReceived(MySerialPort, Nothing)
                                If (InStr(SerialPortData, "Inquiry Done", CompareMethod.Text) <> 0) Then
                                    bDoneScanning = True
                                    Exit Do
                                ElseIf (InStr(SerialPortData, "No Devices Found", CompareMethod.Text) <> 0) Then
                                    bDoneScanning = True
                                    Exit Do
                                End If

                                Application.DoEvents()
                            Loop

                            .Stop()
                        End With

                        ' The bar is forced to full on every exit, including an early "Inquiry
                        ' Done".
                        MyProgressForm.pbcShowProgress.Position = MyProgressForm.pbcShowProgress.Properties.Maximum

                        MyProgressForm.lcProgressMessage.Text = "Done!"

                        ' Sent after the loop and before parsing. The 100 ms wait lets any further
                        ' reply reach SerialPortData, which is split at the next line.
                        MySerialPort.Write("---" & vbCrLf)
                        WaitMilliSeconds(100)

                        strTemp = Split(SerialPortData, vbCrLf)

                        Dim strDisplayData As String = ""

                        For intCtr = 0 To strTemp.Length - 1

                            strDisplayData = strTemp(intCtr).Trim()

                            ' Blank lines and the status lines containing "Inquiry" or "Found" are
                            ' skipped. Of the rest, only lines with a comma and at least three
                            ' fields become rows, using fields 0 and 2 and, in the plain build,
                            ' field 1. For example, "A,B,C" adds a row with A, B and C.
                            If (strDisplayData.Length > 0) And (InStr(strDisplayData, "Inquiry", CompareMethod.Text) = 0) And (InStr(strDisplayData, "Found", CompareMethod.Text) = 0) Then
                                If (InStr(strDisplayData, ",", CompareMethod.Binary) > 0) Then
                                    Dim strData As String() = Split(strDisplayData, ",")

                                    If (strData.Length >= 3) Then
                                        Dim ctr As Short

                                        ' Under product "S2SData", only devices found in
                                        ' fMainForm.strAuthorizedDevices are listed. Any other
                                        ' product lists every parsed device.
                                        If My.Application.Info.ProductName = "S2SData" Then
                                            ' S2SData build

                                            If fMainForm.strAuthorizedDevices IsNot Nothing Then
                                                ' check authorized devices list for Bluetooth address and display
                                                ' the friendly name

                                                For ctr = 0 To (fMainForm.strAuthorizedDevices.Length - 1)
                                                    ' InStr returns a position, and any nonzero value
                                                    ' counts as True. So the address matches anywhere in
                                                    ' the entry, ignoring case. The name shown is the
                                                    ' text before the first "|" of that entry, and only
                                                    ' the first matching entry is used.
                                                    If InStr(fMainForm.strAuthorizedDevices(ctr), strData(0), CompareMethod.Text) Then
                                                        data.Rows.Add(strData(0), fMainForm.strAuthorizedDevices(ctr).Split("|"c)(0), strData(2))
                                                        Exit For
                                                    End If
                                                Next

                                            End If

                                        Else
                                            ' S2S build
                                            ' all other devices listed 
                                            data.Rows.Add(strData(0), strData(1), strData(2))
                                        End If

                                    End If
                                End If
                            End If
                        Next

                        MyProgressForm.Close()
                        MyProgressForm.Dispose()

                        GC.Collect()
                    Else
                        DevExpress.XtraEditors.XtraMessageBox.Show("Unable to set S2S Bluetooth Dongle to configuration mode - please try again!", "Configuration Mode Error!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                    End If

                    ' The port is closed here whether or not configuration mode was reached.
                    If MySerialPort.IsOpen = True Then
                        MySerialPort.Close()
                    End If
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Unable to detect an S2S Bluetooth Dongle at the specified COM port using the specified Baud Rate!", "Dongle NOT Found!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                End If

            End Try
        End If

        ' Re-enables the form and brings it forward after the progress form closed over it.
        Me.Enabled = True
        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' This handler runs on a worker thread, so the memo update is posted to the UI thread with
    ''' BeginInvoke. SerialPortData is also read by the scan loop on the UI thread. BeginInvoke does
    ''' not wait, so a Close on the UI thread that waits for this handler cannot hang the form.
    ''' </summary>
    Private Sub MySerialPort_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles MySerialPort.DataReceived
        ' ReadExisting returns whatever is buffered now, so one reply can arrive over several
        ' calls. Appending rebuilds it in SerialPortData.
        Dim strData As String = MySerialPort.ReadExisting()
        SerialPortData = SerialPortData & strData
        Dim strDelegate As UpdateDataTableDelegate = New UpdateDataTableDelegate(AddressOf UpdateData)
        Me.BeginInvoke(strDelegate, New Object() {strData})
    End Sub

    Private Sub UpdateData(ByVal strNewData As String)
        ' Runs on the UI thread. The memo shows the raw stream, while parsing works from
        ' SerialPortData.
        Me.meditSerialPortData.Text = Me.meditSerialPortData.Text & strNewData
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Column count 3 confirms the grid was populated from the table. A group or empty row
        ' handle disables OK, so OK needs a real device row.
        If GridView1.IsDataRow(e.FocusedRowHandle) And GridView1.Columns.Count = 3 Then
            lcBluetoothAddress.Text = CStr(GridView1.GetFocusedRowCellValue(GridView1.Columns(0)))
            lcRadioName.Text = CStr(GridView1.GetFocusedRowCellValue(GridView1.Columns(1)))
            sbtnOK.Enabled = True
        Else
            sbtnOK.Enabled = False
        End If
    End Sub
End Class
