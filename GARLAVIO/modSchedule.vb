Module modSchedule

#Region " Type Declarations "

    Friend Structure ScheduleHeader_Type
        Dim Well As WellID_Type
        Dim StartTime As TimeDate_Type
        Dim EndTime As TimeDate_Type
        Dim TotalCount As UInt32
    End Structure

    Friend Structure ScheduleSegment_Type
        Dim StartTime As TimeDate_Type 'Time to start the shooting
        Dim EndTime As TimeDate_Type 'End time to start shooting
        Dim Count As UShort           'Number of shots
        Dim ShotTypeValue As UShort    'ShotType (1,2,5,6,11)
        Dim ShotType As FFSDataType_Type
        Dim ShotLength As UShort      'Length of the shot.  It can be blank to indicate the value should be acquired from the SpacingTicks and a previous shot
    End Structure

    Friend Enum ScheduleState_enum As Integer
        SCHEDULE_NOTFOUND = &H0 'Value = 0
        SCHEDULE_ACTIVE = &H1 'Schedule is valid
        SCHEDULE_UNKNOWN = &H8000  'Schedule is partially corrupt and is waiting for the next change.  At a power on this value should not happen. Value = 32768
        SCHEDULE_COMPLETED = &HFFFF 'Schedule completed. Value = 65535
        SCHEDULE_IDLE = &H0 'Same value as SCHEDULE_NOTFOUND: no schedule to run
        SCHEDULE_ACQUIRING = &H1 'Same value as SCHEDULE_ACTIVE: the schedule is taking its shots
        'The completed state happens with regard to the shooting schedule, not the use of the system.  Change of state is therefore reset to SCHELUDE_NOTFOUND by a new schedule
    End Enum

    ''' <summary>
    ''' StateValue keeps the raw 16-bit value as read. State holds it as ScheduleState_enum, whose
    ''' members all fit in 16 bits.
    ''' </summary>
    Friend Structure Schedule_Type
        Dim Handle As FFSHandle_Type
        Dim StateValue As UShort
        Dim State As ScheduleState_enum

        'Schedule Header

        Dim Header As ScheduleHeader_Type

        'Schedule Segment
        Dim Segment As ScheduleSegment_Type
        Dim CurrentCount As UShort
        Dim Offset As UShort
        Dim Padding As UShort

    End Structure

#End Region

    ''' <summary>
    ''' Always returns an array. It is empty when GetBlocks returns Nothing or finds no schedule
    ''' blocks, so callers can test Length without a Nothing check.
    ''' </summary>
    Friend Function GetScheduleBlocks(ByRef CommPort As System.IO.Ports.SerialPort) As FFSHandle_Type()
        '-- Get the Schedule information
        Dim intNumberBlocksFound As UShort = 0
        Dim FFSInfoArray() As FFSHandle_Type
        Dim intNumberBlocksStored As UShort = 0
        Dim FFSScheduleInfoArray(-1) As FFSHandle_Type

        Dim dt As FFSDataType_Type = FFSDataType_Type.SCHEDULE
        FFSInfoArray = GetBlocks(dt, CommPort)
        If Not FFSInfoArray Is Nothing Then
            intNumberBlocksFound = FFSInfoArray.Length
            If intNumberBlocksFound > 0 Then
                ' intNumberBlocksStored is 0 here, so all found handles are copied to the start of
                ' the result.
                ReDim Preserve FFSScheduleInfoArray(0 To CUShort(intNumberBlocksStored + intNumberBlocksFound) - 1)
                Array.Copy(FFSInfoArray, 0, FFSScheduleInfoArray, intNumberBlocksStored, intNumberBlocksFound)
                intNumberBlocksStored = intNumberBlocksStored + intNumberBlocksFound
            End If
        End If

        Return FFSScheduleInfoArray
    End Function

    ''' <summary>
    ''' Hides f while the progress form is shown and makes it visible again before returning.
    ''' Returns the bytes gathered so far. boolSuccess holds the result of the last exchange only,
    ''' so after an early end marker it can be True with fewer than DeviceBlockSize bytes returned;
    ''' after an abort it is False.
    ''' </summary>
    Public Function ReadScheduleBytes( _
                    ByVal f As Windows.Forms.Form, _
                    ByRef CommPort As System.IO.Ports.SerialPort, _
                    ByVal BlockID As UShort, _
                    ByRef boolSuccess As Boolean, _
                    ByRef strErrorMessage As String _
                    ) As Byte()

        Dim bytesData(-1) As Byte
        Dim rsp As New FFSReadResponse_Type
        Dim rsc As New FFSReadCommand_Type

        Dim boolError As Boolean = False
        Dim BytesRead As UShort = 0
        Dim intNumberBytesToRead As UShort = 1024
        Dim intNumberBytesRead As UShort = 0
        Dim intReadRate As Double = 0.0

        Dim PacketS2S_CRC As UShort
        Dim PacketCRC As UShort
        Dim boolFullBlockRead As Boolean = False

        Dim frmP As dxfrmProgress = Nothing
        f.Visible = False
        Try
        frmP = New dxfrmProgress
        frmP.sbtnAbort.Visible = True
        frmP.picWait.Image = My.Resources.clock1_b
        frmP.lcProgressMessage.Text = "Read from Schedule Block..."
        frmP.lcSubMessage.Text = ""
        frmP.pbcShowProgress.Properties.Minimum = 0
        frmP.pbcShowProgress.Properties.Maximum = CInt(My.Settings.DeviceBlockSize)
        frmP.pbcShowProgress.Position = 0

        Application.DoEvents()

        frmP.Show(f)
        frmP.Refresh()
        Application.DoEvents()
        Dim swRead As New Stopwatch
        With swRead
            .Reset()
            .Start()
        End With
        boolSuccess = False
        Do Until BytesRead >= My.Settings.DeviceBlockSize Or boolError
            'Check block remaining 
            If My.Settings.DeviceBlockSize - BytesRead > 1024 Then
                If BytesRead = 0 Then
                    intNumberBytesToRead = 80
                Else
                    intNumberBytesToRead = 1024
                End If
            Else
                intNumberBytesToRead = CUShort(My.Settings.DeviceBlockSize - BytesRead)
            End If

            ' intNumberBytesRead is the block offset of this chunk. It trails BytesRead until it
            ' is updated after the checks below.
            Init_FFSReadCommand(rsc, intNumberBytesToRead, BlockID, intNumberBytesRead)

            rsp.SentPacket = ToBytes_FFSReadCommand(rsc, True)
            rsp.ReceivedPacket = GetPacket(CommPort, My.Settings.TOMS_FFSRead, My.Settings.TA_FFSRead, My.Settings.PBMS_FFSRead, My.Settings.PAMS_FFSRead, boolSuccess, strErrorMessage, rsp.SentPacket, PacketS2S_CRC, PacketCRC)
            If boolSuccess Then
                rsp = Parse_FFSReadCommand(rsp.SentPacket, rsp.ReceivedPacket, rsc.CRC, PacketS2S_CRC, PacketCRC)

                BytesRead = CUShort(BytesRead + intNumberBytesToRead)
                ReDim Preserve bytesData(0 To BytesRead - 1)
                ' BlockData must hold at least intNumberBytesToRead bytes. BytesRead counts bytes
                ' requested, not bytes returned.
                Array.Copy(rsp.BlockData, 0, bytesData, intNumberBytesRead, intNumberBytesToRead)

                ' Skipped for the first chunk. Otherwise the chunk just received is searched for
                ' an Int32 equal to &HFFFFFFFF (-1), and a match stops the read with that chunk
                ' already kept. For a chunk under 14 bytes the upper bound is negative and no
                ' search runs.
                If BytesRead > intNumberBytesToRead Then
                    Dim intTempPos As UShort
                    Dim intFFSVal As Integer
                    For intTempPos = 0 To intNumberBytesToRead - 14 Step 10
                        intFFSVal = ReadBinaryInt32(rsp.BlockData, intTempPos)
                        If intFFSVal = &HFFFFFFFF Then
                            boolFullBlockRead = True
                            Exit For
                        End If
                    Next
                End If

                If boolFullBlockRead Then
                    Exit Do
                End If

                intNumberBytesRead = CUShort(intNumberBytesRead + intNumberBytesToRead)
                frmP.lcProgressMessage.Text = String.Format("Reading from Schedule Block {0:###,##0}... {1:###,##0} of {2:###,##0} bytes read", BlockID, BytesRead, My.Settings.DeviceBlockSize)
                Dim t As Double = CType(swRead.ElapsedMilliseconds, Double) / 1000.0
                If t > 0 Then
                    ' Example: 2048 bytes after 4 seconds gives 512 bytes/second.
                    intReadRate = CType(BytesRead, Double) / t
                Else
                    intReadRate = 0.0
                End If
                frmP.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s) - Read Rate: {1:###,##0} bytes/second", swRead.ElapsedMilliseconds \ 1000, intReadRate)
                frmP.pbcShowProgress.Position = BytesRead
                ' Lets the progress form handle the abort click that sets boolAbort.
                Application.DoEvents()

                If frmP.boolAbort Then
                    boolSuccess = False
                    Exit Do
                End If
            Else
                'Error in packet transmission
                boolError = True
            End If
        Loop

        swRead.Stop()
        swRead = Nothing

        Finally
        If frmP IsNot Nothing Then
        frmP.Close()
        frmP.Dispose()
        End If
        GC.Collect()
        f.Visible = True
        End Try

        Return bytesData

    End Function


End Module
