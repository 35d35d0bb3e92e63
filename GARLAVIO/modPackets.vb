' Sends command packets over a serial port and reads back and checks the reply packet. It also
' holds the command codes, flash file-system types, flags and size limits that the packet modules
' share. GetPacket drives one exchange: it calls SendPacket, then ReceivePacket, then
' ValidatePacket, and retries up to a set number of attempts. ReceivePacket returns the 20-byte
' header plus the payload, and hands back the CRC it read through a ByRef argument. ValidatePacket
' then recalculates the CRC over those returned bytes and compares the two values. Errors travel
' back as ByRef message strings, not as exceptions.
Option Explicit On



Module modPackets

	''' <summary>
	''' Command word placed at offset 16 of each packet. ValidatePacket treats a reply as good only
	''' when the CMD_ACK bit (&amp;H8000) is set and the word is not CMD_BADPACKET.
	''' </summary>
	Friend Enum COMMCOMMAND
		CMD_READSTATUS = &H0
		CMD_MANUALSHOT = &H1
		CMD_FFSREAD = &H2
		CMD_FFSWRITE = &H3
		CMD_FFSALLOC = &H4
		CMD_FFSFREE = &H5
		CMD_FFSFIND = &H6
		CMD_SETTIME = &H7
		CMD_RESET = &H8
		CMD_FIRMWAREUPDATE = &H9
		CMD_RESTARTSCHEDULE = &HA
		CMD_DISCONNECT = &HB
		CMD_SHOTFIND = &HC
		CMD_MAXCOMMAND = &HD

		CMD_ACK = &H8000
		CMD_BADPACKET = &HFFFF
	End Enum

	''' <summary>
	''' Several later members share numeric values with earlier ones, such as COMPRESSED_TS_TYPE and
	''' PRESSURE_LOG (both 1), or RECALL_FD_TYPE and DATA_WARMING_PATIENT (both 11). A raw value
	''' alone therefore does not tell which meaning applies, and converting a value to its name may
	''' yield either member.
	''' </summary>
	Friend Enum FFSDataType_Type
		ACOUSTIC_SHOT = 0
		PRESSURE_LOG = 1
		CALIBRATION_LOG = 2
		SCHEDULE = 3
		ERROR_LOG = 4
		SHOT_COUNT_LOG = 5
                CALIBRATION_COEFFICIENTS = 1001
		DEVICE_PERSONALIZATION = 2001
		UNKNOWN_TYPE = &H8000
		NONERASED = &HFFFE				'Flag value used to define what is NOT erased
		ERASED = &HFFFF
		' Schedule segment shot types (modReadStatus), the values that modSchedule's segment lists
		' (1, 2, 5, 6, 11).
		COMPRESSED_TS_TYPE = 1
		TIME_SERIES_TYPE = 2
		SEGY_TYPE = 5
		RECALL_CD_TYPE = 6
		RECALL_FD_TYPE = 11
		' Types that no block of this device carries (block types of other devices, and the log data
		' types that ReadCalibrationLogHeader lists).
		DATA_BLANK = 10
		DATA_WARMING_PATIENT = 11
		DATA_OFFSET_CALIBRATION = 12
		DATA_ASSAY_TIME = 13
		DATA_CALIBRATION_CONSTANTS = 14
		DATA_REACTOR_POSITION = 15
		ACOUSTIC_DATA = 16
		PRESSURE_DATA = 17
		CALIBRATION_DATA = 18
		TEMPERATURE_DATA = 19
		CALIBRATION_POINTS = 1002
		APPLICATION_IMAGE = 3001
		PLATFORM_ROM_CODE_BLOCK = 3002
		GENERAL_DEVICE_INFO_BLOCK = 3003
		FFS_FILE_NOT_ALLOCATED = &HFFFD
	End Enum

	''' <summary>
	''' Bits of the Flags word at byte 2 of every block header. Flash can only clear bits, so DIRTY
	''' and FINALIZED are active-low (clear = sent / completed), while ALLOCATED is set while the
	''' block is allocated and cleared when the block is freed.
	''' </summary>
	<Flags()> Friend Enum FFSFileFlag_Type As UShort
		DIRTY = &H1
		ALLOCATED = &H2
		FINALIZED = &H4
	End Enum

	Friend Structure FFSInfo_Type			'Total: 6 x 2 = 12 bytes
		Dim TotalBlocks As UInt16				'Number of total blocks
		Dim ErasedBlocks As UInt16				'Number of allocated blocks
		Dim EraseableBlocks As UInt16			'Number of blocks that are eraseable
		Dim FreeBlocks As UInt16				'Number of blocks that have (at least) been erased
		Dim DeallocatedBlocks As UInt16			'Number of blocks that have been deallocated 
		Dim BlockSize As UInt16 'Block size is in KBytes
	End Structure

	''' <summary>
	''' Block handle wrapped in a structure. Parsers fill it from a signed 16-bit read, so values
	''' above &amp;H7FFF come back negative.
	''' </summary>
	Friend Structure FFSHandle_Type
               Dim Value As Int16
	End Structure

	''' <summary>
	''' Keeps the raw 32-bit time word next to a DateTime field. The plotting code titles charts
	''' from the DateTime member, not from Value.
	''' </summary>
	Friend Structure TimeDate_Type
		Dim Value As UInt32
                Dim DateTime As DateTime
	End Structure

	Friend Structure PACKET_t
		Dim DestAddress As UInt64
		Dim SrcAddress As UInt64
		Dim Command As COMMCOMMAND
		Dim Length As UInt16
		Dim Payload() As Byte
	End Structure

	Friend Const BLOCKSPERSECTOR As UInt16 = 2
	Friend Const FFS_DATAOFFSET As UInt16 = 4
	Friend Const cstBlockHeaderSize As UInt16 = 4
	Friend Const FLASH_PAGESIZE As UInt16 = 256
        Friend Const cstBlockSize As UInt32 = 32768
        Friend Const cstVersion1DataHeaderLength As UInt32 = 204
        Friend Const cstVersion2DataHeaderLength As UInt32 = 208
        Friend Const cstMinimumDataHeaderLength As UInt32 = 204
        Friend Const cstMaximumDataHeaderLength As UInt32 = 32768
		Friend Const cstMinimumDataLength As UInt32 = 0
        Friend Const cstMaximumDataLength As UInt32 = 32768
    
    Friend Const cstErasedFlashValue As Integer = -1

    'Packet utility classes, enums, structures and constants
    Friend Const cstStartCharacter As Byte = &H55
    Friend Const cstSyncCharacter As Byte = &HAA

    ''' <summary>
    ''' 1032 payload bytes, plus the 20-byte header, the 2-byte CRC and 4 sync/start bytes, gives
    ''' the 1058 of cstMaxPacketSize. The header plus CRC with an empty payload gives the 22 of
    ''' cstMinPacketSize.
    ''' </summary>
    Friend Const cstMaxPayloadLength As UInt16 = 1032
    Friend Const cstMinPacketSize As UInt16 = 22
    Friend Const cstMaxPacketSize As UInt16 = 1058


    ''' <summary>
    ''' Expects the array from ReceivePacket, which starts at the destination address and excludes
    ''' the CRC. An empty array is rejected before CalcCRC runs.
    ''' </summary>
    Friend Function ValidatePacket(ByRef strErrorMessage As String, _
                                   ByVal Packet As Byte(), _
                                   ByRef S2S_CRC16 As UInt16, _
                                   ByRef CalculatedCRC16 As UInt16) As Boolean
        'Validate packet
        Dim VoteCommand As Object

        If Packet.Length = 0 Then
            strErrorMessage = "The packet does not contain any bytes!"
            Return False
        End If

        'Since some fields may have Sync characters and StartCharacters, the CRC16 value is the best
        '  way to see if the packet is corrupted
        CalculatedCRC16 = clsCRC.CalcCRC(Packet, Packet.Length)

        If CalculatedCRC16 <> S2S_CRC16 Then
            strErrorMessage = "CRC value sent by S2S does not match CRC value calculated on packet!"
            Return False
        End If

        'Next, see if response is good
        VoteCommand = BitConverter.ToUInt16(Packet, 16)
        ' CMD_BADPACKET (&HFFFF) also has the ACK bit set, so it must be tested before the ACK
        ' check or it would pass. For example, a reply word of &H8005 passes both tests.
        If VoteCommand = COMMCOMMAND.CMD_BADPACKET Then
            strErrorMessage = "Bad (command) packet!"
            Return False
        End If
        If (VoteCommand And COMMCOMMAND.CMD_ACK) <> COMMCOMMAND.CMD_ACK Then
            strErrorMessage = "Invalid command word in received packet!"
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns True unless the port is closed, the packet is empty, or Write throws.
    ''' </summary>
    Friend Function SendPacket(ByRef CommPort As IO.Ports.SerialPort, _
                                ByVal boolFlushBuffers As Boolean, _
                                ByVal PadBeforeMilliseconds As UInt32, _
                                ByVal PadAfterMilliseconds As UInt32, _
                                ByRef strErrorMessage As String, _
                                ByVal Packet As Byte()) As Boolean
        Dim Err As Exception

        If CommPort.IsOpen = False Then
            strErrorMessage = "COM port is NOT open!"
            Return False
        End If

        If Packet.Length = 0 Then
            strErrorMessage = "Zero-length packet!"
            Return False
        End If

        SendPacket = True

        ' Flushing first keeps stale bytes from an earlier exchange from being read as this
        ' command's reply.
        If boolFlushBuffers Then modBluetoothDongle.FlushBuffers(CommPort)
        If (PadBeforeMilliseconds > 0) Then WaitMilliSeconds(PadBeforeMilliseconds)

        Try
            CommPort.Write(Packet, 0, Packet.Length)
            ' Lets the form process pending messages so the UI does not freeze while the port is
            ' in use.
            System.Windows.Forms.Application.DoEvents()
        Catch Err
            SendPacket = False
            strErrorMessage = Err.Message
        Finally
            ' The after-send pause runs in Finally, so it happens even when Write failed.
            If PadAfterMilliseconds > 0 Then WaitMilliSeconds(PadAfterMilliseconds)
        End Try

    End Function

    ''' <summary>
    ''' Every phase polls against one stopwatch, so TimeoutMilliseconds is the total budget for
    ''' finding the start byte, the header and the payload together, not a limit per phase. On any
    ''' failure it returns an empty array and sets boolSuccess to False.
    ''' </summary>
    Friend Function ReceivePacket(ByRef CommPort As IO.Ports.SerialPort, _
                            ByVal TimeoutMilliseconds As UInt32, _
                            ByRef boolSuccess As Boolean, _
                            ByRef strErrorMessage As String, _
                            ByRef CRC16 As UInt16) As Byte()
        'Receive and extract response from S2S command
        Dim boolPayloadRead As Boolean, boolStartCharFound As Boolean, boolPayloadCRC As Boolean
        Dim bytePacket() As Byte, wordPayloadLength As UInt16, bytePayload() As Byte
        Dim sw As New Stopwatch, b As Byte
        Dim strBuff As String
        
        On Error GoTo PacketError
        If CommPort.IsOpen = False Then
            boolSuccess = False
            strErrorMessage = "COM port is NOT open!"
            ReceivePacket = New Byte() {}
            sw.Stop()
            Exit Function
        End If
        With sw
            .Reset()
            .Start()

            'Ensure at start of a packet - look for Start Character
            b = 0
            boolStartCharFound = False
            ' Discards bytes, including the &HAA sync bytes, until the &H55 start byte appears.
            ' Everything after it is the header.
            Do Until (.ElapsedMilliseconds >= TimeoutMilliseconds) Or boolStartCharFound
                If CommPort.BytesToRead > 0 Then
                    'Attempt to read StartCharacter
                    b = CommPort.ReadByte
                    If b = cstStartCharacter Then boolStartCharFound = True
                End If
            Loop
            If boolStartCharFound = False Then
                boolSuccess = False
                strErrorMessage = "Start byte not found - operation timed out!"
                ReceivePacket = New Byte() {}
                .Stop()
                Exit Function
            End If

            '*** Read Payload Length
            'Read in first few bytes of packet to obtain length
            ReDim bytePacket(0 To (cstMaxPacketSize - 1))
            boolPayloadRead = False
            Do Until (.ElapsedMilliseconds >= TimeoutMilliseconds) Or boolPayloadRead
                ' Waits for 22 bytes, which is the smallest complete packet after the start byte.
                ' Then it reads only the 20 header bytes and leaves the rest for the payload
                ' phase.
                If CommPort.BytesToRead >= cstMinPacketSize Then
                    CommPort.Read(bytePacket, 0, 8)					'Read the dest address
                    CommPort.Read(bytePacket, 8, 8)					'Read the source address
                    CommPort.Read(bytePacket, 16, 2)					'Read Vote command/status
                    CommPort.Read(bytePacket, 18, 2)					'Read payload length
                    boolPayloadRead = True							'Break the loop
                End If
            Loop
            If boolPayloadRead = False Then
                boolSuccess = False
                strErrorMessage = "Unable to read enough bytes to determine Payload Length - operation timed out!"
                ReceivePacket = New Byte() {}
                .Stop()
                Exit Function
            End If

            ' The length at offset 18 decides how many more bytes are awaited. For example, a
            ' length of 4 waits for 6 bytes, stores them at 20 to 25, and takes the CRC from 24
            ' and 25.
            wordPayloadLength = BitConverter.ToUInt16(bytePacket, 18)
            If ((wordPayloadLength < 0) Or (wordPayloadLength > cstMaxPayloadLength)) Then
                boolSuccess = False
                strErrorMessage = String.Format("Invalid Payload Length: {0} - unable to continue!", wordPayloadLength)
                ReceivePacket = New Byte() {}
                .Stop()
                Exit Function
            End If

            '*** Read Response Payload and CRC16
            'Read the rest of the bytes from the response (in this case, CRC)
            boolPayloadCRC = False
            Do Until (.ElapsedMilliseconds >= TimeoutMilliseconds) Or boolPayloadCRC
                If CommPort.BytesToRead >= wordPayloadLength + 2 Then
                    CommPort.Read(bytePacket, 20, wordPayloadLength + 2)
                    CRC16 = BitConverter.ToUInt16(bytePacket, 20 + wordPayloadLength)
                    boolPayloadCRC = True
                End If
            Loop
            If boolPayloadCRC = False Then
                boolSuccess = False
                strErrorMessage = "Unable to read complete packet - operation timed out!"
                ReceivePacket = New Byte() {}
                .Stop()
                Exit Function
            End If

            .Stop()
            boolSuccess = True
            ' The copy stops before the CRC, so with a payload of 4 the returned array is 24 bytes
            ' long (indices 0 to 23).
            ReDim bytePayload(0 To (20 + wordPayloadLength - 1))
            Array.Copy(bytePacket, 0, bytePayload, 0, 20 + wordPayloadLength)
            ReceivePacket = bytePayload
        End With
        ' Any bytes still waiting after the packet are read and dropped, so they cannot be
        ' mistaken for the next reply.
        If CommPort.BytesToRead > 0 Then
            strBuff = CommPort.ReadExisting
        End If
        Exit Function
' Reached by On Error from any read or conversion failure. The error text is passed back instead
' of raising.
PacketError:
        boolSuccess = False
        strErrorMessage = Err.Description
        ReceivePacket = New Byte() {}
        sw.Stop()
    End Function

    ''' <summary>
    ''' Returns the last packet received, which is empty if nothing arrived. Check boolSuccess
    ''' rather than the array length. Error text from each attempt is appended, so after several
    ''' failures strErrorMessage holds the whole history.
    ''' </summary>
    Friend Function GetPacket(ByRef CommPort As IO.Ports.SerialPort, _
                            ByVal TimeoutMilliseconds As UInt32, _
                            ByVal TotalAttempts As UInt16, _
                            ByVal PadBeforeMilliseconds As UInt32, _
                            ByVal PadAfterMilliseconds As UInt32, _
                            ByRef boolSuccess As Boolean, _
                            ByRef strErrorMessage As String, _
                            ByVal PacketToSend As Byte(), _
                            ByRef S2S_CRC16 As UInt16, _
                            ByRef CalculatedCRC16 As UInt16) As Byte()
        Dim bytePacket() As Byte, boolPacketSent As Boolean
        Dim sAttempt As Int16
        ReDim bytePacket(0 To -1)

        boolSuccess = False
        For sAttempt = 1 To TotalAttempts
            boolPacketSent = False
            ' Success is only tested at the top of the next pass. The loop therefore stops after
            ' the first good reply, and with TotalAttempts of 0 nothing is sent.
            If boolSuccess Then Exit For

            boolPacketSent = modPackets.SendPacket(CommPort, True, PadBeforeMilliseconds, PadAfterMilliseconds, strErrorMessage, PacketToSend)
            If boolPacketSent Then
                ' The timeout grows with each attempt. With 500 ms the attempts wait 500, 1000 and
                ' 1500 ms.
                bytePacket = modPackets.ReceivePacket(CommPort, TimeoutMilliseconds * sAttempt, boolSuccess, strErrorMessage, S2S_CRC16)
                If bytePacket Is Nothing Then
                    strErrorMessage &= vbCrLf & vbCrLf & "Received packet was empty!"
                    boolSuccess = False
                    ReDim bytePacket(0 To -1)
                ElseIf bytePacket.Length > 0 And boolSuccess Then
                    If modPackets.ValidatePacket(strErrorMessage, bytePacket, S2S_CRC16, CalculatedCRC16) Then
                        boolSuccess = True
                    Else
                        boolSuccess = False
                    End If
                Else
                    strErrorMessage &= vbCrLf & vbCrLf & "No bytes in received packet!"
                    boolSuccess = False
                End If
            Else
                strErrorMessage &= vbCrLf & vbCrLf & "Packet could not be sent successfully!"
                boolSuccess = False
            End If
        Next
        Return bytePacket
    End Function
End Module
