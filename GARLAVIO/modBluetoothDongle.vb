' Talks to a serial Bluetooth dongle through a SerialPort: it configures and opens the port, moves
' the dongle into and out of its command mode with text commands, and uses that mode to connect to
' an S2S device by Bluetooth address. Every dongle text command goes through SendDongleCommand,
' which flushes the port, writes the command and an optional CR/LF, then polls until enough bytes
' arrive or a timeout passes, retrying on timeout. AttemptToConnect drives the whole sequence:
' open, command mode, connect, command mode again, dongle address, fast mode, a status read
' through modPackets, then an optional device clock set. Timing for each dongle command comes from
' My.Settings entries prefixed TA, TOMS, PBMS and PAMS, passed as attempts, timeout, pad-before
' and pad-after. Results land in My.Settings and are saved.
Imports System.IO.Ports
Imports DevExpress.XtraEditors

Module modBluetoothDongle

   ''' <summary>
   ''' Applies 8-N-1 framing, RTS handshake, buffer sizes and a 500 ms write timeout, but only to a
   ''' closed port; on an open port nothing changes, including name and baud rate. CInt throws on a
   ''' non-numeric strBaudRate, and both DetectDongle and AttemptToConnect call this outside their
   ''' Try blocks.
   ''' </summary>
   Friend Sub InitializeCommPort( _
         ByRef CommPort As System.IO.Ports.SerialPort, _
         ByVal strCommPort As String, ByVal strBaudRate As String)

      With CommPort
         If Not .IsOpen Then
            .BaudRate = CInt(strBaudRate)
            .PortName = strCommPort
            .Parity = Parity.None
            .DataBits = 8
            .StopBits = StopBits.One
            ' Mono's SerialPort has no ReceivedBytesThreshold (it throws); 1 is the default anyway.
            Try : .ReceivedBytesThreshold = 1 : Catch ex As NotImplementedException : End Try
            .ReadBufferSize = 32768
            .WriteBufferSize = 2048
            .Handshake = Handshake.RequestToSend
            ' DTR starts low; AttemptToConnect raises it after connecting, and KillConnection
            ' picks its path from this flag.
            .DtrEnable = False
            ' A Write that exceeds this timeout raises an error, which SendDongleCommand's On
            ' Error handler turns into an empty reply.
            .WriteTimeout = 500
         End If
      End With

   End Sub

   ''' <summary>
   ''' Used before each send so a reply is not mixed with older bytes; on a closed port it does
   ''' nothing.
   ''' </summary>
   Friend Sub FlushBuffers( _
         ByRef CommPort As System.IO.Ports.SerialPort)

      With CommPort
         If .IsOpen Then
            ' ReadExisting takes data the port has already decoded. The text is discarded, then
            ' both driver buffers are cleared.
            ' Mono's ReadExisting waits for data (up to ReadTimeout) when none is there.
            Dim s As String = If(.BytesToRead > 0, .ReadExisting(), "")
            .DiscardInBuffer()
            .DiscardOutBuffer()
         End If
      End With

   End Sub

   ''' <summary>
   ''' Returns True only when the port opens and the dongle accepts the command-mode request. If the
   ''' port was already open, Open throws, yet the Finally block still probes it and then closes it,
   ''' so the port is left closed whenever it ended up open.
   ''' </summary>
   Friend Function DetectDongle( _
         ByRef CommPort As System.IO.Ports.SerialPort, _
         ByVal strCommPort As String, _
         ByVal strBaudRate As String) As Boolean

      Dim bReturn As Boolean = False  'Assume failure!

      InitializeCommPort(CommPort, strCommPort, strBaudRate)

      Try

         CommPort.Open()

      Catch ex As Exception

         'In case of any problems - return false!
         bReturn = False

      Finally

         If CommPort.IsOpen Then                   'Check the Configuration Mode
            If SetCommandMode(CommPort) Then       'If it is in this mode - then end that mode
               EndCommandMode(CommPort)
               bReturn = True
            Else
               bReturn = False                    'Not a genuine dongle!
            End If
            CommPort.Close()                       'very important!
         End If

      End Try

      Return bReturn

   End Function

   ''' <summary>
   ''' Returns whether the connect and status read succeeded; the clock step afterwards may show
   ''' messages but never changes that result. Every failure path shows its own message box. On
   ''' success ReadStatusResponse is replaced by the parsed status and the status fields are copied
   ''' into My.Settings.
   ''' </summary>
   Friend Function AttemptToConnect( _
         ByVal f As System.Windows.Forms.Form, _
         ByRef CommPort As System.IO.Ports.SerialPort, _
         ByVal strCommPort As String, _
         ByVal strBaudRate As String, _
         ByVal strBluetoothAddress As String, _
         ByRef ReadStatusResponse As modReadStatus.ReadStatusResponse_Type) As Boolean

      Dim bReturn As Boolean = False

      ' This form is loaded and unloaded often !!!
      Dim dxW As New dxfrmProgress()
      dxW.picWait.Image = My.Resources.redrings
      dxW.pbcShowProgress.Properties.Minimum = 0
      dxW.pbcShowProgress.Properties.Maximum = 100
      dxW.pbcShowProgress.Position = 0
      Application.DoEvents()
      dxW.Show(f)
      dxW.Refresh()
      Application.DoEvents()

      ' The message uses saved settings, not the strCommPort and strBaudRate arguments; a BaudRate
      ' setting of 115200 shows as "115,200".
      dxW.lcProgressMessage.Text = String.Format("Attempting to connect to {0} [{1}] using {2} @ {3:###,##0}", _
                     My.Settings.DeviceNameS2S, My.Settings.BluetoothAddressS2S, My.Settings.CommPort, Convert.ToInt32(My.Settings.BaudRate))
      dxW.lcSubMessage.Text = "Initializing Port..."
      InitializeCommPort(CommPort, strCommPort, strBaudRate)
      dxW.pbcShowProgress.Position = 5

      Try

         dxW.lcSubMessage.Text = "Attempting to open COM port..."
         ' InitializeCommPort above only changes a closed port, so a port that was open is
         ' reopened with the settings it already had.
         If CommPort.IsOpen Then CommPort.Close()
         CommPort.Open()
         dxW.pbcShowProgress.Position = 10

      Catch ex As Exception

         'In case of any problems - return false!
         bReturn = False

      Finally

         ' Reached even when Open threw; a port that failed to open falls through to the final
         ' Else and its message.
         If CommPort.IsOpen Then

            dxW.lcSubMessage.Text = "Attempting to set dongle configuration mode..."
            If SetCommandMode(CommPort) Then

               dxW.pbcShowProgress.Position = 15

               dxW.lcSubMessage.Text = "Attempting to connect to S2S device..."
               ' Writes only a line end with one 100 ms attempt; the result is replaced by the
               ' connect reply below, so only its effect on the port matters.
               Dim strResponse As String = SendDongleCommand(CommPort, "", True, 1I, 100I, 0I, 0I, 3I)
               ' "ERR" or "CONNECT failed" anywhere in the reply, or an empty string from a failed
               ' send, means failure. Any other reply, including one after a timeout, is taken as connected.
               strResponse = SendDongleCommand(CommPort, "C," & strBluetoothAddress, True, _
                       My.Settings.TA_ConnectToDevice, My.Settings.TOMS_ConnectToDevice, _
                         My.Settings.PBMS_ConnectToDevice, My.Settings.PAMS_ConnectToDevice, 25)

               dxW.pbcShowProgress.Position = 50
               ' InStr with CompareMethod.Text ignores case, and ERR is tested first, so a reply
               ' holding both ERR and "CONNECT failed" takes this branch.
               If strResponse = "" OrElse InStr(strResponse, "ERR", CompareMethod.Text) <> 0 Then

                  bReturn = False
                  EndCommandMode(CommPort)
                  XtraMessageBox.Show("The S2S device may not be in range - please check and try again!", "Connection Failed (ERR)!", MessageBoxButtons.OK, MessageBoxIcon.Warning)

               ElseIf InStr(strResponse, "CONNECT failed", CompareMethod.Text) <> 0 Then

                  bReturn = False

                  'for when a connection attempt is made - but the S2S device is already connected !!!
                  CommPort.DtrEnable = True
                  KillConnection(f, CommPort)
                  EndCommandMode(CommPort)
                  XtraMessageBox.Show(strResponse)

                  Dim s As String  'very informative !!!
                  s = "The S2S device may not be in range." _
                        + vbCrLf + vbCrLf _
                        + "Alternately, perhaps, it is already connected (from a previous attempt)." _
                        + vbCrLf + vbCrLf _
                        + "If the S2S LED is flashing, before the attempt to connect is made then " _
                        + vbCrLf _
                        + "an old connection attempt was not killed." _
                        + vbCrLf + vbCrLf _
                        + "The best way to resolve this would be to pull out the dongle, out of" _
                        + vbCrLf _
                        + "the USB port, for 5 - 10 seconds, until the S2S LED stops flashing," _
                        + vbCrLf _
                        + "and then plug it back in, before attempting to connect again." _
                        + vbCrLf + vbCrLf + ""
                  XtraMessageBox.Show(s, "Connection Failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)

               Else

                  ' Pauses two seconds after the connect reply before command mode is requested
                  ' again.
                  WaitMilliSeconds(2000)

                  dxW.pbcShowProgress.Position = 80

                  dxW.lcSubMessage.Text = "Attempting to set dongle configuration mode..."
                  If SetCommandMode(CommPort) Then

                     ' Saved at once, as the raw reply text from SendDongleCommand.
                     My.Settings.DongleAddress = GetDongleAddress(CommPort)
                     My.Settings.Save()

                     dxW.pbcShowProgress.Position = 90

                     CommPort.DtrEnable = True     'For faster transfers to and from PC to S2S and vice-versa

                     SetFastMode(CommPort)

                     WaitMilliSeconds(500)

                     dxW.lcSubMessage.Text = "Attempting to Read Status..."

                     Dim ReadStatusCommand As New modReadStatus.ReadStatusCommand_Type
                     modReadStatus.Init_ReadStatusCommand(ReadStatusCommand)

                     ReadStatusResponse.SentPacket = modReadStatus.ToBytes_ReadStatusCommand(ReadStatusCommand, True)

                     Dim strError As String = ""
                     Dim ushtSeqNumber As UShort
                     Dim ushtCRC As UShort

                     ' bReturn goes into GetPacket and the branch below is taken only if it is
                     ' True afterwards, so this call decides the connection result.
                     ReadStatusResponse.ReceivedPacket = modPackets.GetPacket(CommPort, My.Settings.TOMS_ReadStatus, My.Settings.TA_ReadStatus, _
                        My.Settings.PBMS_ReadStatus, My.Settings.PAMS_ReadStatus, bReturn, strError, ReadStatusResponse.SentPacket, ushtCRC, ushtSeqNumber)

                     If bReturn Then

                        ' The parsed structure replaces the whole ByRef ReadStatusResponse seen by
                        ' the caller.
                        ReadStatusResponse = modReadStatus.Parse_ReadStatusCommand(ReadStatusResponse.SentPacket, ReadStatusResponse.ReceivedPacket, _
                              ReadStatusCommand.CRC, ushtCRC, ushtSeqNumber)

                        My.Settings.FirmwareVersionS2S = ReadStatusResponse.FirmwareVersion.ToString()
                        My.Settings.IsShotSchedulingEnabled = ReadStatusResponse.ShotSchedulingEnabled
                        My.Settings.IsManualShotInstrument = ReadStatusResponse.ManualShotInstrument
                        My.Settings.IsSmartShotInstrument = ReadStatusResponse.SmartShotInstrument
                        ' This stored device time is what the non-smart-shot clock comparison
                        ' further down measures against.
                        My.Settings.DeviceClockTime = ReadStatusResponse.Time.DateTime
                        My.Settings.TotalDeviceBlocks = ReadStatusResponse.FFSInfo.TotalBlocks
                        My.Settings.DeviceBlockSize = ReadStatusResponse.FFSInfo.BlockSize
                        My.Settings.DeviceLastShotBlockID = ReadStatusResponse.Shot.Last.Value
                        My.Settings.DeviceWellName = ReadStatusResponse.Schedule.Header.Well.Name
                        My.Settings.DeviceUWI = ReadStatusResponse.Schedule.Header.Well.UWI
                        My.Settings.ScheduleBlockID = ReadStatusResponse.Schedule.Handle.Value
                        My.Settings.ScheduleState = ReadStatusResponse.Schedule.StateValue

                        bReturn = True

                     Else

                        bReturn = False
                        ' DTR was raised before SetFastMode, so this kill only drops DTR.
                        KillConnection(f, CommPort)
                        XtraMessageBox.Show("Unable to Read Status!", "Connection Failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                     End If

                  Else

                     bReturn = False
                     EndCommandMode(CommPort)
                     XtraMessageBox.Show("Unable to set dongle configuration mode (after S2S connection attempt)!", "Connection Failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                  End If

               End If

            Else

               bReturn = False
               EndCommandMode(CommPort)
               XtraMessageBox.Show("Unable to set dongle configuration mode!", "Connection Failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End If

         Else

            bReturn = False
            XtraMessageBox.Show("Unable to open COM port!", "Connection Failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)

         End If

      End Try

      ' The progress form is closed before the clock step, which can open its own dialog.
      dxW.pbcShowProgress.Position = dxW.pbcShowProgress.Properties.Maximum

      dxW.Close()
      dxW.Dispose() : dxW = Nothing
      GC.Collect()

      'Check Clocks here - are they -/+ and hour appart????
      Dim bConnected As Boolean = bReturn

      If bConnected Then
         ' For smart-shot instruments the device clock is set to the PC's local time without
         ' asking.
         If My.Settings.IsSmartShotInstrument Then    'Let Smart Shot calculate and set drift correction factor in the device, not here
            Dim dtUTC As DateTime = Now
            Dim SetTimeCommand As New modSetTime.SetTimeCommand_Type
            Dim dtPC As DateTime = Now
            modSetTime.Init_SetTimeCommand(SetTimeCommand, dtPC)

            Dim SetTimeResponse As New modSetTime.SetTimeResponse_Type
            SetTimeResponse.SentPacket = modSetTime.ToBytes_SetTimeCommand(SetTimeCommand, True)

            Dim bException As Boolean = False
            Dim strError As String = ""
            Dim ushtSeqNumber As UInt16 = 0
            Dim ushtCRC As UInt16 = 0

            SetTimeResponse.ReceivedPacket = modPackets.GetPacket(CommPort, My.Settings.TOMS_SetTime, My.Settings.TA_SetTime, _
               My.Settings.PBMS_SetTime, My.Settings.PAMS_SetTime, bReturn, strError, SetTimeResponse.SentPacket, ushtCRC, ushtSeqNumber)

            If bReturn Then

               SetTimeResponse = modSetTime.Parse_SetTimeCommand(SetTimeResponse.SentPacket, SetTimeResponse.ReceivedPacket, _
                  SetTimeCommand.CRC, ushtCRC, ushtSeqNumber)

               bReturn = True
               ' Records the time that was sent as the device's clock.
               My.Settings.DeviceClockTime = dtPC

            Else

               bReturn = False
               XtraMessageBox.Show(strError, "Unable to Synchronize Device Clock!", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End If

         Else    'It is possible that the difference in PC and S2S clocks is too long, to initiate a communication - so just display the issue here.
            Dim dtPC As DateTime = Now
            ' Seconds are taken as an absolute value then turned into minutes: device 10:00:00 and
            ' PC 10:07:30 give 450 s, 7.5 minutes, which opens the dialog when SyncClockMinutes is
            ' 5.
            Dim dblMinutesDifference As Double = Math.Abs(DateDiff(DateInterval.Second, My.Settings.DeviceClockTime, dtPC)) / 60.0

            If dblMinutesDifference > My.Settings.SyncClockMinutes Then

               Dim dxfrmD As New dxfrmSyncClocks
               dxfrmD.lcDeviceDateTime.Text = String.Format("S2S Clock: {0:yyyy-MMM-dd  HH:mm:ss}", My.Settings.DeviceClockTime)
               dxfrmD.lcPCDateTime.Text = String.Format("PC Clock: {0:yyyy-MMM-dd  HH:mm:ss}", dtPC)
               dxfrmD.lcMinutesDifference.Text = String.Format("[a difference of {0:0.0} minute(s)]", dblMinutesDifference)
               dxfrmD.seditSyncMinutes.EditValue = My.Settings.SyncClockMinutes
               Dim yn As DialogResult = dxfrmD.ShowDialog(f)
               ' The threshold is taken from the dialog's spin editor whichever button closed it.
               My.Settings.SyncClockMinutes = CInt(dxfrmD.seditSyncMinutes.EditValue)
               dxfrmD.Close()
               dxfrmD.Dispose() : dxfrmD = Nothing
               GC.Collect()

               ' Only a Yes answer sends the PC time to the device.
               If yn = Windows.Forms.DialogResult.Yes Then

                  Dim dtUTC As DateTime
                  Dim SetTimeCommand As New modSetTime.SetTimeCommand_Type
                  dtUTC = Now()
                  modSetTime.Init_SetTimeCommand(SetTimeCommand, dtUTC)

                  Dim SetTimeResponse As New modSetTime.SetTimeResponse_Type
                  SetTimeResponse.SentPacket = modSetTime.ToBytes_SetTimeCommand(SetTimeCommand, True)

                  Dim bException As Boolean = False
                  Dim strError As String = ""
                  Dim ushtSeqNumber As UInt16 = 0
                  Dim ushtCRC As UInt16 = 0

                  SetTimeResponse.ReceivedPacket = modPackets.GetPacket(CommPort, My.Settings.TOMS_SetTime, My.Settings.TA_SetTime, _
                     My.Settings.PBMS_SetTime, My.Settings.PAMS_SetTime, bReturn, strError, SetTimeResponse.SentPacket, ushtCRC, ushtSeqNumber)

                  If bReturn Then

                     SetTimeResponse = modSetTime.Parse_SetTimeCommand(SetTimeResponse.SentPacket, SetTimeResponse.ReceivedPacket, _
                        SetTimeCommand.CRC, ushtCRC, ushtSeqNumber)

                     bReturn = True
                     My.Settings.DeviceClockTime = dtUTC
                     XtraMessageBox.Show(dtUTC.ToString(), "Device Clock Set", MessageBoxButtons.OK, MessageBoxIcon.Information)

                  Else

                     bReturn = False
                     XtraMessageBox.Show(strError, "Unable to Set Device Clock!", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                  End If

               End If

            End If

         End If

      End If

      ' Saved whether or not the connection succeeded.
      My.Settings.Save()

      AttemptToConnect = bConnected

   End Function

   ''' <summary>
   ''' Sends $$$ with a line end and waits for 8 bytes; a closed port returns False without sending.
   ''' </summary>
   Friend Function SetCommandMode(ByRef CommPort As System.IO.Ports.SerialPort) As Boolean

      If CommPort.IsOpen Then
         Dim s As String = SendDongleCommand(CommPort, "$$$", True, _
               My.Settings.TA_SetCommandMode, My.Settings.TOMS_SetCommandMode, _
                  My.Settings.PBMS_SetCommandMode, My.Settings.PAMS_SetCommandMode, 8)

         If InStr(s, "CMD", CompareMethod.Text) <> 0 Then
            SetCommandMode = True

         ElseIf InStr(s, "?", CompareMethod.Text) = 1 Then
            SetCommandMode = True

         Else
            SetCommandMode = False

         End If

      Else
         SetCommandMode = False
      End If

   End Function

   ''' <summary>
   ''' "R," already carries CR/LF and boolCrLf adds another, so two line ends are written; True only
   ''' if REBOOT appears anywhere in the reply, ignoring case.
   ''' </summary>
   Friend Function RebootDongle(ByRef CommPort As System.IO.Ports.SerialPort) As Boolean

      If CommPort.IsOpen Then
         Dim s As String = SendDongleCommand(CommPort, "R," + vbCrLf, True, _
               My.Settings.TA_RebootDongle, My.Settings.TOMS_RebootDongle, _
                  My.Settings.PBMS_RebootDongle, My.Settings.PAMS_RebootDongle, 9)

         If InStr(s, "REBOOT", CompareMethod.Text) <> 0 Then
            RebootDongle = True
         Else
            RebootDongle = False
         End If

      Else
         RebootDongle = False
      End If

   End Function

   ''' <summary>
   ''' First writes a bare line end and throws its reply away, then sends GK using the command-mode
   ''' timing settings.
   ''' </summary>
   Friend Function IsConnectedViaBluetooth(ByRef CommPort As System.IO.Ports.SerialPort) As Boolean

      If CommPort.IsOpen Then
         Dim s As String = SendDongleCommand(CommPort, "", True, _
               My.Settings.TA_ConnectedViaBluetooth, My.Settings.TOMS_ConnectedViaBluetooth, _
                  My.Settings.PBMS_ConnectedViaBluetooth, My.Settings.PAMS_ConnectedViaBluetooth, 3)

         FlushBuffers(CommPort)

         s = SendDongleCommand(CommPort, "GK", True, _
               My.Settings.TA_SetCommandMode, My.Settings.TOMS_SetCommandMode, _
                  My.Settings.PBMS_SetCommandMode, My.Settings.PAMS_SetCommandMode, 5)

         ' The reply is searched, so a 1 anywhere in it counts as connected.
         If InStr(s, "1", CompareMethod.Text) <> 0 Then
            Return True
         Else
            Return False
         End If

      Else
         IsConnectedViaBluetooth = False
      End If

   End Function

   ''' <summary>
   ''' Returns the raw reply text, or an empty string when the port is closed or the exchange raised
   ''' an error.
   ''' </summary>
   Friend Function GetDongleVersion(ByRef CommPort As System.IO.Ports.SerialPort) As String

      If CommPort.IsOpen Then
         FlushBuffers(CommPort)

         Dim strReturn As String = SendDongleCommand(CommPort, "V", True, _
               My.Settings.TA_GetDongleVersion, My.Settings.TOMS_GetDongleVersion, _
                  My.Settings.PBMS_GetDongleVersion, My.Settings.PAMS_GetDongleVersion, 5)

         Return strReturn
      Else
         Return ""
      End If

   End Function

   ''' <summary>
   ''' Waits for &amp;H12, that is 18, bytes before taking the reply.
   ''' </summary>
   Friend Function GetDongleAddress(ByRef CommPort As System.IO.Ports.SerialPort) As String

      If CommPort.IsOpen Then
         FlushBuffers(CommPort)

         Dim strReturn As String = SendDongleCommand(CommPort, "GB", True, _
               My.Settings.TA_GetDongleAddress, My.Settings.TOMS_GetDongleAddress, _
                  My.Settings.PBMS_GetDongleAddress, My.Settings.PAMS_GetDongleAddress, &H12)

         Return strReturn
      Else
         Return ""
      End If

   End Function

   ''' <summary>
   ''' The reply is ignored; DoEvents runs even when the port is closed.
   ''' </summary>
   Friend Sub EndCommandMode(ByRef CommPort As System.IO.Ports.SerialPort)

      If CommPort.IsOpen Then
         Dim s As String = SendDongleCommand(CommPort, "---", True, _
               My.Settings.TA_EndCommandMode, My.Settings.TOMS_EndCommandMode, _
                  My.Settings.PBMS_EndCommandMode, My.Settings.PAMS_EndCommandMode, 3)
      End If

      Application.DoEvents()

   End Sub

   ''' <summary>
   ''' "F,1" carries CR/LF and boolCrLf adds a second; the reply is ignored.
   ''' </summary>
   Friend Sub SetFastMode(ByRef CommPort As System.IO.Ports.SerialPort)

      If CommPort.IsOpen Then
         Dim strReturn As String = SendDongleCommand(CommPort, "F,1" + vbCrLf, True, _
                     My.Settings.TA_SetFastMode, My.Settings.TOMS_SetFastMode, _
                        My.Settings.PBMS_SetFastMode, My.Settings.PAMS_SetFastMode, 3)
      End If

      Application.DoEvents()

   End Sub

   ''' <summary>
   ''' Shows its own progress form; with the port open it always ends with DTR low, either after K,
   ''' commands and a DTR pulse or, when DTR was already high, by dropping it.
   ''' </summary>
   Friend Sub KillConnection(ByVal f As System.Windows.Forms.Form, ByRef CommPort As System.IO.Ports.SerialPort)

      Dim dxW As New dxfrmProgress()   'This form is loaded and unloaded often !!!
      dxW.picWait.Image = My.Resources.Scissors
      dxW.pbcShowProgress.Properties.Minimum = 0
      dxW.pbcShowProgress.Properties.Maximum = 100
      dxW.pbcShowProgress.Position = 0
      Application.DoEvents()
      dxW.Show(f)
      dxW.lcProgressMessage.Text = ""
      dxW.lcSubMessage.Text = "Attempting to kill connection..."
      dxW.pbcShowProgress.Position = 0

      'Handle current connection - or a new connection !!!
      If CommPort.IsOpen Then
         FlushBuffers(CommPort)

         If Not CommPort.DtrEnable Then

            Dim strReturn As String = SendDongleCommand(CommPort, "K,", True, _
                        My.Settings.TA_KillConnection, My.Settings.TOMS_KillConnection, _
                           My.Settings.PBMS_KillConnection, My.Settings.PAMS_KillConnection, 5)

            ' A reply containing ERR earns exactly one more K, attempt; its result is not checked.
            If InStr(strReturn, "ERR", CompareMethod.Text) <> 0 Then
               strReturn = SendDongleCommand(CommPort, "K,", True, _
                           My.Settings.TA_KillConnection, My.Settings.TOMS_KillConnection, _
                              My.Settings.PBMS_KillConnection, My.Settings.PAMS_KillConnection, 5)
            End If
            ' Pulses DTR high for 500 ms, then low for 500 ms.
            CommPort.DtrEnable = True
            WaitMilliSeconds(500)
            CommPort.DtrEnable = False
            WaitMilliSeconds(500)

         Else

            CommPort.DtrEnable = False
            WaitMilliSeconds(1000)

         End If

      End If

      dxW.pbcShowProgress.Position = dxW.pbcShowProgress.Properties.Maximum
      Application.DoEvents()
      dxW.Close()
      dxW.Dispose() : dxW = Nothing
      GC.Collect()


   End Sub

   ''' <summary>
   ''' Returns the text of the last attempt, or an empty string on any runtime error or when
   ''' TotalAttempts is 0 or less. The buffer is decoded whole, so any text that was read is
   ''' followed by NUL characters; callers search it with InStr rather than comparing it.
   ''' </summary>
   Friend Function SendDongleCommand(ByRef CommPort As System.IO.Ports.SerialPort, _
                                        ByVal strCommand As String, _
                                          ByVal boolCrLf As Boolean, _
                                             ByVal TotalAttempts As Short, _
                                               ByVal TimeOutMilliseconds As Integer, _
                                                 ByVal PadBeforeMilliseconds As Integer, _
                                                     ByVal PadAfterMilliseconds As Integer, _
                                                        ByVal MaxResponseLength As Short) As String

      ' Any error, such as a write timeout or an oversized Read, jumps to L0 and yields an empty
      ' string.
      On Error GoTo L0

      SendDongleCommand = ""

      Dim strReturn As String = ""
      Dim strData As String = ""
      ' Upper bound 2048 gives 2049 bytes, the most one Read may take.
      Dim FlushBuffer(2048) As Byte

      Dim bDone As Boolean = False
      Dim CRNL As Boolean = False
      Dim sw As New Stopwatch()

      For n As Short = 1 To TotalAttempts

         If bDone Then Exit For

         ' Each attempt clears the port and the buffer, so late bytes from a timed-out attempt are
         ' dropped before the resend.
         FlushBuffers(CommPort)
         Array.Clear(FlushBuffer, 0, FlushBuffer.Length)

         'Send the Command to the COMM Port
         If PadBeforeMilliseconds > 0 Then WaitMilliSeconds(PadBeforeMilliseconds)

         CommPort.Write(strCommand)

         If PadAfterMilliseconds > 0 Then WaitMilliSeconds(PadAfterMilliseconds)

         ' The command and its line end are written separately, with the pad-after delay between
         ' them.
         If boolCrLf Then CommPort.Write(vbCrLf)

         'Look for the Response from the COMM Port
         With sw
            .Reset()
            .Start()
            Do

               ' Nothing is read until at least MaxResponseLength bytes wait, then all waiting
               ' bytes are read: with 3 required and 5 waiting, all 5 are taken. More than 2049
               ' waiting makes Read raise an error, giving an empty reply.
               If CommPort.BytesToRead >= MaxResponseLength Then
                  CommPort.Read(FlushBuffer, 0, CommPort.BytesToRead)
                  strData = System.Text.Encoding.ASCII.GetString(FlushBuffer)
               Else
                  strData = ""
               End If

               ' The decoded string always has the buffer's 2049 characters, so this holds exactly
               ' when the Read above ran.
               If strData.Length >= MaxResponseLength Then

                  bDone = True
                  Exit Do

               End If

               ' On timeout whatever has arrived is read and the loop ends without bDone, so
               ' another attempt resends the command. If SetCommandMode's 8 bytes never come but 5
               ' do, those 5 are returned only from the last attempt.
               If .ElapsedMilliseconds >= TimeOutMilliseconds Then

                  If CommPort.BytesToRead >= 0 Then
                     ' Mono's Read waits for data even when asked for 0 bytes.
                     If CommPort.BytesToRead > 0 Then CommPort.Read(FlushBuffer, 0, CommPort.BytesToRead)
                     strData = System.Text.Encoding.ASCII.GetString(FlushBuffer)
                     Exit Do
                  Else
                     strData = ""
                     Exit Do
                  End If

               End If

               ' Keeps the UI responsive, so form events can run while a command is waiting.
               Application.DoEvents()

            Loop

            .Stop()

         End With
      Next

      Return strData

L0:
      Return ""

   End Function

End Module
