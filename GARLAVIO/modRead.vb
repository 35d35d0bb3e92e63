Module modRead
   ' GARLAVIO General Packet Structure (90 bytes)
   '     Sync                             4
   '     Destination Address BT           8
   '     Source Address BT                8
   '     Message ID                       2
   '     Message Length                   2
   '
   '     Message Content                  up to 64
   '
   '     CRC-16                           2  
   '                                     90

#Region "FFS Read: Packet Structure Definitions - General"
   ''' <summary>
   ''' Serialized command is 34 bytes: 4 sync bytes, a 28-byte body from DestinationAddressBT
   ''' through Offset, then the 2-byte CRC.
   ''' </summary>
   Friend Structure FFSReadCommand_Type
      ' COMMAND PACKET STRUCTURE (34 bytes)
      '     SYNC                             4   @ 0000
      '     DESTINATION ADDRESS BT           8   @ 0004
      '     SOURCE ADDRESS BT                8   @ 0012
      '     MESSAGE ID                       2   @ 0020
      '     MESSAGE LENGTH                   2   @ 0022     PAYLOAD LENGTH
      '     LENGTH                           2   @ 0024
      '     BLOCK NUMBER                     2   @ 0026
      '     OFFSET                           4   @ 0028
      '                                     32
      '
      '     CRC-16                           2   @ 0032
      '                                     34

      '   GROUP:                                    COMMAND PACKET
      '      Data Type:                             Variable
      '   Length (Bytes):                              28
      '   Start Position:                               0
      Dim SyncStart() As Byte                       '- DataType: (relates to S2S Developers Kit)
      '     Start Position: Length Name                  Description
      '             0     4   SyncStart               [170][170][170][ 85] Default Value

      '   Length (Bytes):   8
      '   Start Position:   4
      Dim DestinationAddressBT As UInt64            '- DataType: BinaryToHex (Conversion Routine)   
      '     Start Position: Length Name                  Description
      '             4     8   DestinationAddressBT      Bluetooth address of the instrument  

      '   Length (Bytes):   8
      '   Start Position:  12
      Dim SourceAddressBT As UInt64
      '     Start Position: Length Name                  Description
      '             8     8   SourceAddressBT           Bluetooth dongle address, or 0 if not exists (Address of PDA)

      '   Length (Bytes):   2
      '   Start Position:  20
      Dim Command As COMMCOMMAND                    '- DataType:   Ushort           (No Conversion Routine Needed)
      '     Start Position: Length Name                  Description
      '            16     2   Command                   CMD_FFSREAD

      '   Length (Bytes):   2
      '   Start Position:  22
      Dim PayLoadLength As UInt16                   '- DataType:   Ushort           (No Conversion Routine Needed)
      '     Start Position: Length Name                  Description
      '            18     2   PayLoadLength          Length of the message content (currently 8)

      '   GROUP:                                    COMMAND PACKET
      '   Length (Bytes):   2
      '   Start Position:  24
      Dim Length As Int16          'should be a multiple of 4 bytes to ensure block alignment
      '     Start Position: Length Name                  Description
      '            20     2   Length                   The length of the block to be retrieved

      '   GROUP:                                    COMMAND PACKET
      '   Length (Bytes):   2
      '   Start Position:  26  
      Dim Block As FFSHandle_Type
      '     Start Position: Length Name                  Description
      '            22     2   Block                    Index of data block on instrument

      '   GROUP:                                    COMMAND PACKET
      '   Length (Bytes):   4
      '   Start Position:  28
      Dim Offset As UInt32
      '     Start Position: Length Name                  Description
      '            24     4   Offset                   The offset within the data block from which to read

      '   GROUP:                                    COMMAND PACKET
      '                                             over-all: 28 (28) Bytes

      '   Start Position:  32
      Dim CRC As UInt16                 '- DataType:   Ushort (CRC 16)   (Uses CRC Calculation Routine)
      '     Start Position: Length Name                  Description
      '            28     2   CRC                      CRC value computed with clsCRC.CalcCRC

      '                         TOTAL PACKET LINE SIZE: 30 (Bytes)


   End Structure
   ''' <summary>
   ''' Keeps the sent and received packets and all three CRC values beside the parsed fields, so a
   ''' reply can be checked against its request.
   ''' </summary>
   Friend Structure FFSReadResponse_Type
      '      Date/Time of Collection
      Dim InfoCollectionDateTime As DateTime
      Dim SentPacket() As Byte
      Dim SentPacketCRC As UInt16
      Dim S2S_CRC As UInt16
      Dim ReceivedPacket() As Byte
      Dim CalculatedCRC As UInt16
      '   GROUP:                                    COMMAND PACKET

      '   Length (Bytes):   8
      '   Start Position:   4
      Dim DestinationAddressBT As UInt64            '- DataType: BinaryToHex (Conversion Routine)   
      '     Start Position: Length Name                  Description
      '             4     8   DestinationAddressBT      Bluetooth address of the instrument  

      '   Length (Bytes):   8
      '   Start Position:  12
      Dim SourceAddressBT As UInt64
      '     Start Position: Length Name                  Description
      '             8     8   SourceAddressBT           Bluetooth dongle address, or 0 if not exists (Address of PDA)

      '   Length (Bytes):   2
      '   Start Position:  20
      Dim Command As COMMCOMMAND                    '- DataType:   Ushort           (No Conversion Routine Needed)
      '     Start Position: Length Name                  Description
      '            16     2   Command                   CMD_FFSREAD

      '   Length (Bytes):   2
      '   Start Position:  22
      Dim PayLoadLength As UInt16                   '- DataType:   Ushort           (No Conversion Routine Needed)
      '     Start Position: Length Name                  Description
      '            18     2   PayLoadLength          Length of the message content

      '   GROUP:                                    COMMAND PACKET
      '   Length (Bytes):   2
      '   Start Position:  24
      Dim Length As Int16          'should be a multiple of 4 bytes to ensure block alignment
      '     Start Position: Length Name                  Description
      '            20     2   Length                   The length of the block to be retrieved

      '   GROUP:                                    COMMAND PACKET
      '   Length (Bytes):   2
      '   Start Position:  26  
      Dim Block As FFSHandle_Type
      '     Start Position: Length Name                  Description
      '            22     2   Block                    Index of data block on instrument

      '   GROUP:                                    COMMAND PACKET
      '   Length (Bytes):   4
      '   Start Position:  28
      Dim Offset As UInt32
      '     Start Position: Length Name                  Description
      '            24     4   Offset                   The offset within the data block from which to read

      '   GROUP:                                    BLOCK DATA 
      '                                             (starting at the given offset)

      Dim BlockData() As Byte     '- DataType:   Byte array (raw block contents, Length bytes)
      '
   End Structure
   ''' <summary>
   ''' Decoded from the first 4 bytes of a block: 2 bytes of data type, then 2 bytes of flags.
   ''' </summary>
   Friend Structure FFSHeader_Type
      Dim ID As UInt32
      Dim DataTypeValue As UInt16
      Dim DataType As FFSDataType_Type
      Dim Flags As UInt16
      Dim Sent As Boolean
      Dim Allocated As Boolean
      Dim Completed As Boolean
      Dim SuccessfulHeaderRetrieval As Boolean
      '
   End Structure
#End Region

#Region "FFS Read: Dialog Functions"
   ''' <summary>
   ''' Fills the caller's structure in place. ReadLength must stay at or below 32767, because it is
   ''' stored in the Int16 Length field.
   ''' </summary>
   Friend Sub Init_FFSReadCommand(ByRef frc As FFSReadCommand_Type, _
                                  ByVal ReadLength As UInt16, _
                                  ByVal BlockID As UInt16, _
                                  ByVal BlockOffset As UInt32)


      With frc
         .SyncStart = New Byte() {170, 170, 170, 85}                     ' Default Value
         ' used a setting value in user.config
         .DestinationAddressBT = Convert.ToInt64(Val("&H" & My.Settings.BluetoothAddressS2S))
         ' Source address is 0 whenever the dongle setting does not parse to a positive hex value.
         If Val("&H" & My.Settings.DongleAddress) > 0 Then
            .SourceAddressBT = Convert.ToInt64(Val("&H" & My.Settings.DongleAddress))
         Else
            .SourceAddressBT = Convert.ToInt64(Val("&H0"))               ' default value
         End If

         .Command = COMMCOMMAND.CMD_FFSREAD
         .PayLoadLength = 8
         .Length = ReadLength
         .Block.Value = BlockID
         .Offset = BlockOffset

         ' Must run after every other field is set. The CRC covers only the 28 body bytes, so sync
         ' and the old CRC value never affect it.
         .CRC = clsCRC.CalcCRC(ToBytes_FFSReadCommand(frc, 0), 28)

      End With


   End Sub
   ''' <summary>
   ''' True gives the full 34-byte wire packet; False gives the 28 body bytes without sync or CRC,
   ''' which is the CRC input. Callers pass 0 and 1, which convert to False and True.
   ''' </summary>
   Friend Function ToBytes_FFSReadCommand(ByVal frc As FFSReadCommand_Type, ByVal boolIncludeCRC As Boolean) As Byte()
      Dim Bytes() As Byte
      If boolIncludeCRC Then
         ' With the 4-byte sync this is 4 + 28 + 2 = 34.
         Dim intTotalLength As UInt16 = frc.SyncStart.Length + 8 + 8 + 2 + 2 + 2 + 2 + 4 + 2

         ReDim Bytes(0 To intTotalLength - 1)

         frc.SyncStart.CopyTo(Bytes, 0)
         ' BitConverter writes each field in the machine's byte order, little-endian on usual
         ' Windows hardware.
         BitConverter.GetBytes(frc.DestinationAddressBT).CopyTo(Bytes, 0 + frc.SyncStart.Length)
         BitConverter.GetBytes(frc.SourceAddressBT).CopyTo(Bytes, 0 + frc.SyncStart.Length + 8)
         BitConverter.GetBytes(frc.Command).CopyTo(Bytes, 0 + frc.SyncStart.Length + 8 + 8)
         BitConverter.GetBytes(frc.PayLoadLength).CopyTo(Bytes, 0 + frc.SyncStart.Length + 8 + 8 + 2)
         BitConverter.GetBytes(frc.Length).CopyTo(Bytes, 0 + frc.SyncStart.Length + 8 + 8 + 2 + 2)
         BitConverter.GetBytes(frc.Block.Value).CopyTo(Bytes, 0 + frc.SyncStart.Length + 8 + 8 + 2 + 2 + 2)
         BitConverter.GetBytes(frc.Offset).CopyTo(Bytes, 0 + frc.SyncStart.Length + 8 + 8 + 2 + 2 + 2 + 2)
         BitConverter.GetBytes(frc.CRC).CopyTo(Bytes, 0 + frc.SyncStart.Length + 8 + 8 + 2 + 2 + 2 + 2 + 4)

      Else
         ' 28 - 1 = 27 is the upper bound, so Bytes(0 To 27) holds 28 bytes.
         Dim lngTotalLength As UInt16 = 8 + 8 + 2 + 2 + 2 + 2 + 4 - 1
         ReDim Bytes(0 To lngTotalLength)
         BitConverter.GetBytes(frc.DestinationAddressBT).CopyTo(Bytes, 0)
         BitConverter.GetBytes(frc.SourceAddressBT).CopyTo(Bytes, 0 + 8)
         BitConverter.GetBytes(frc.Command).CopyTo(Bytes, 0 + 8 + 8)
         BitConverter.GetBytes(frc.PayLoadLength).CopyTo(Bytes, 0 + 8 + 8 + 2)
         BitConverter.GetBytes(frc.Length).CopyTo(Bytes, 0 + 8 + 8 + 2 + 2)
         BitConverter.GetBytes(frc.Block.Value).CopyTo(Bytes, 0 + 8 + 8 + 2 + 2 + 2)
         BitConverter.GetBytes(frc.Offset).CopyTo(Bytes, 0 + 8 + 8 + 2 + 2 + 2 + 2)
      End If
      Return Bytes
   End Function
   ''' <summary>
   ''' Packet must begin at the destination address, not at the sync bytes. Fields are read in the
   ''' same order and widths that ToBytes_FFSReadCommand writes them.
   ''' </summary>
   Friend Function Parse_FFSReadCommand(ByVal SentPacket() As Byte, ByVal Packet() As Byte, ByVal SentPacketCRC As UInt16, ByVal S2S_CRC16 As UInt16, ByVal CalculatedCRC16 As UInt16) As FFSReadResponse_Type
      '
      Dim frr As New FFSReadResponse_Type                                  'frr  = [F]FS [R]esponse package + [R]ead 
      frr.SentPacket = SentPacket
      frr.ReceivedPacket = Packet
      Dim bytCounter As Int16 = 0
      frr.InfoCollectionDateTime = Now
      'CRC Values
      frr.SentPacketCRC = SentPacketCRC
      frr.S2S_CRC = S2S_CRC16
      frr.CalculatedCRC = CalculatedCRC16

      With frr
         .DestinationAddressBT = ReadBinaryUInt64(Packet, bytCounter)
         .SourceAddressBT = ReadBinaryUInt64(Packet, bytCounter)
         .Command = ReadBinaryUInt16(Packet, bytCounter)
         .PayLoadLength = ReadBinaryUInt16(Packet, bytCounter)
         .Length = ReadBinaryInt16(Packet, bytCounter)
         .Block.Value = ReadBinaryUInt16(Packet, bytCounter)
         .Offset = ReadBinaryUInt32(Packet, bytCounter)
         ' When Length is 0 or negative, BlockData stays Nothing.
         If .Length > 0 Then
            .BlockData = ReadBinaryByteArray(Packet, bytCounter, .Length)
         End If
      End With


      Return frr

   End Function
   ''' <summary>
   ''' Reads 4 bytes at offset 0 of the block, which is the header.
   ''' </summary>
   Friend Function ReadBlockHeader(ByVal BlockID As UInt16, ByRef CommPort As System.IO.Ports.SerialPort) As FFSHeader_Type

      Dim frc As FFSReadCommand_Type
      Dim frr As FFSReadResponse_Type
      Dim fh As FFSHeader_Type
      fh = New FFSHeader_Type

      Dim bytCompleted As Boolean
      Dim bytS2S_CRC As UInt16
      Dim bytCalculatedCRC As UInt16

      Dim strBuffer As String
      frr = New FFSReadResponse_Type


      frc = New FFSReadCommand_Type

      Init_FFSReadCommand(frc, 4, BlockID, 0)
      frr.SentPacket = ToBytes_FFSReadCommand(frc, 1)    ' this is the entire Outgoing packet to the FFS
      bytCompleted = False

      strBuffer = ""


      frr.ReceivedPacket = GetPacket(CommPort, My.Settings.TOMS_FFSRead, My.Settings.TA_FFSRead, My.Settings.PBMS_FFSRead, My.Settings.PAMS_FFSRead, bytCompleted, strBuffer, frr.SentPacket, bytS2S_CRC, bytCalculatedCRC)

      fh.ID = BlockID

      If bytCompleted Then

         frr = Parse_FFSReadCommand(frr.SentPacket, frr.ReceivedPacket, frc.CRC, bytS2S_CRC, bytCalculatedCRC)

         ' Needs BlockData to hold at least 4 bytes, since it reads at indexes 0 and 2.
         fh.DataTypeValue = BitConverter.ToUInt16(frr.BlockData, 0)
         Select Case fh.DataTypeValue
            ' UInt16.MaxValue is kept as its own value instead of being mapped to UNKNOWN_TYPE.
            Case FFSDataType_Type.ACOUSTIC_SHOT, FFSDataType_Type.CALIBRATION_COEFFICIENTS, _
                 FFSDataType_Type.CALIBRATION_LOG, FFSDataType_Type.PRESSURE_LOG, _
                 FFSDataType_Type.SCHEDULE, FFSDataType_Type.DEVICE_PERSONALIZATION, _
                 UInt16.MaxValue

               fh.DataType = CType(fh.DataTypeValue, FFSDataType_Type)
            Case Else
               fh.DataType = FFSDataType_Type.UNKNOWN_TYPE
         End Select

         fh.Flags = BitConverter.ToUInt16(frr.BlockData, 2)
         'get individual settings from flags
         'bit 0 = C.Sent, bit 1 = C.Allocated, bit 2 = C.Completed
         fh.Sent = Not ((fh.Flags And 1) = 1)
         fh.Allocated = ((fh.Flags And 2) = 2)
         fh.Completed = Not ((fh.Flags And 4) = 4)

         ' Assigning 1 to a Boolean stores True, and 0 stores False.
         fh.SuccessfulHeaderRetrieval = 1
   
      Else
         ' On a failed read, ID is still set but every flag reads False.
         fh.DataType = FFSDataType_Type.UNKNOWN_TYPE
         fh.Flags = 0
         fh.Sent = 0
         fh.Allocated = 0
         fh.Completed = 0
         fh.SuccessfulHeaderRetrieval = 0
      End If
      Return fh

   End Function
   Friend Function ReadEntireBlock(ByVal f As System.Windows.Forms.Form, ByRef CommPort As System.IO.Ports.SerialPort, ByVal BlockID As UInt16, ByRef boolSuccess As Boolean, ByRef strErrorMessage As String) As Byte()

      ' Starts as an empty array, so a failure on the first read returns an empty array rather
      ' than Nothing.
      Dim rBD(-1) As Byte
      Dim frr As New FFSReadResponse_Type
      Dim frc As New FFSReadCommand_Type
      Dim bytComplete As Boolean = False
      ' Totals and offsets are UInt16, so DeviceBlockSize must stay within UInt16 range.
      Dim lngTotalbytes As UInt16 = 0
      ' Reads in chunks of at most 1024 bytes, with the remainder in the last chunk. For example,
      ' a DeviceBlockSize of 2500 gives reads of 1024, 1024 and 452 bytes.
      Const lngReqRead As UInt16 = 1024   ' block read = 1024 bytes, 
      Dim lngTransmitID As UInt16 = lngReqRead
      Dim lngInblockIdx As UInt16 = 0
      Dim dblRate As Double = 0
      Dim intS2S_CRC As UInt16
      Dim intCalculatedCRC As UInt16
      Dim dblSec As Double = 0

      ' The owner form stays hidden while the read runs and is shown again after the dialog
      ' closes.
      f.Visible = False
      Dim dlg As New dxfrmProgress
      Try

      dlg.sbtnAbort.Visible = True
      dlg.picWait.Image = My.Resources.booksmall
      dlg.lcProgressMessage.Text = "Read from a Memory Block..."
      dlg.lcSubMessage.Text = ""
      dlg.pbcShowProgress.Properties.Minimum = 0
      dlg.pbcShowProgress.Properties.Maximum = My.Settings.DeviceBlockSize
      dlg.pbcShowProgress.Position = 0
      Application.DoEvents()


      dlg.Show(f)
      dlg.Refresh()
      Application.DoEvents()

      Dim Timer As New Stopwatch
      With Timer
         .Reset()
         .Start()
         ' If DeviceBlockSize is 0 the loop never runs, and the result is an empty array with
         ' boolSuccess False.
         boolSuccess = False
         While (lngTotalbytes < My.Settings.DeviceBlockSize) And Not (bytComplete)             'We want to read in each block. Loop until complete.
            'Read individual lines until the block is full


            If (My.Settings.DeviceBlockSize - lngTotalbytes) > lngReqRead Then
               lngTransmitID = lngReqRead
            Else
               lngTransmitID = My.Settings.DeviceBlockSize - lngTotalbytes
            End If


            Init_FFSReadCommand(frc, lngTransmitID, BlockID, lngInblockIdx)

            frr.SentPacket = ToBytes_FFSReadCommand(frc, 1)

            frr.ReceivedPacket = GetPacket(CommPort, My.Settings.TOMS_FFSRead, My.Settings.TA_FFSRead, My.Settings.PBMS_FFSRead, My.Settings.PAMS_FFSRead, boolSuccess, strErrorMessage, frr.SentPacket, intS2S_CRC, intCalculatedCRC)

            If boolSuccess Then

               frr = Parse_FFSReadCommand(frr.SentPacket, frr.ReceivedPacket, frc.CRC, intS2S_CRC, intCalculatedCRC)


               ' The total is raised before ReDim so the array grows to include this chunk.
               lngTotalbytes += lngTransmitID          'Increment the total number of bytes read in
               ReDim Preserve rBD(lngTotalbytes - 1)
               ' Copies at the old offset before lngInblockIdx advances. BlockData must hold at
               ' least lngTransmitID bytes.
               Array.Copy(frr.BlockData, 0, rBD, lngInblockIdx, lngTransmitID)
               lngInblockIdx += lngTransmitID          'Increment the index in the block

               
               dlg.lcProgressMessage.Text = String.Format("Reading from Memory Block {0:###,##0}... {1:###,##0} of {2:###,##0} bytes read", BlockID, lngTotalbytes, My.Settings.DeviceBlockSize)

               ' For example, 3072 bytes after 1.5 seconds gives 2048 bytes/second. The zero check
               ' keeps a very fast first read from dividing by zero.
               dblSec = Convert.ToDouble(.ElapsedMilliseconds) / 1000
               If dblSec > 0 Then
                  dblRate = Convert.ToDouble(lngTotalbytes) / dblSec
               Else
                  dblRate = 0
               End If
               dlg.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s) - Read Rate: {1:###,##0} bytes/second", .ElapsedMilliseconds \ 1000, dblRate)
               dlg.pbcShowProgress.Position = lngTotalbytes
               ' Lets the Abort button set boolAbort. After an abort the returned array holds only
               ' the bytes read so far.
               Application.DoEvents()
               If dlg.boolAbort = True Then
                  boolSuccess = False
                  Exit While
               End If

            Else
               ' Ends the loop with boolSuccess False and strErrorMessage as set by GetPacket.
               ' Chunks read earlier stay in rBD.
               bytComplete = True         'The read wasn't successful
            End If
         End While
         .Stop()
      End With

      Finally
      ' Closes and disposes the dialog before the owner form is shown again.
      dlg.Close()
      dlg.Dispose()
      GC.Collect()
      f.Visible = True
      End Try
      Return rBD


   End Function
#End Region

End Module
