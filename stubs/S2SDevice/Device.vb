' Part of the S2S device stand-in (stubs/S2SDevice), not of the program: the instrument. It keeps
' its flash blocks and its clock, answers the program's binary packets (reference/device.md §3-§5)
' and takes shots: manual ones, pressure/temperature queries and the shots of its schedule.

''' <summary>
''' The instrument: TotalBlocks flash blocks of BlockSize bytes (erased = 0xFF; each block begins
''' with u16 DataType and u16 Flags, see the Flag constants), a clock counted in seconds since
''' 2006-01-01 00:00 (local time), the state of the shot in progress and of the active schedule.
''' All numbers are little-endian.
''' </summary>
Friend Class Device

    Public Const TotalBlocks As Integer = 64
    Public Const BlockSize As Integer = 32768
    Public Const FirmwareVersion As UInteger = &H3500UI
    Public Const BootloaderVersion As UShort = 100
    Public Const HardwareVersion As UShort = 200
    Public Const BatteryVoltage As UShort = 3600
    Public Const SampleRate As UInteger = 488281UI       ' samples per 1000 s
    Public Const MaxSegments As Integer = 126             ' 256 + 126 * 256 bytes fill a block

    ' Block types and flag bits (flash can only clear bits: SENT and COMPLETED are active-low).
    Public Const TypeShot As UShort = 0, TypePressureLog As UShort = 1, TypeCalibrationLog As UShort = 2
    Public Const TypeSchedule As UShort = 3, TypeCoefficients As UShort = 1001, TypePersonalization As UShort = 2001
    Public Const TypeErased As UShort = &HFFFF
    Public Const FlagNotSent As UShort = 1, FlagAllocated As UShort = 2, FlagNotCompleted As UShort = 4

    Public Shared ReadOnly Epoch As New DateTime(2006, 1, 1)

    Public ReadOnly Address As ULong
    Public ReadOnly Flags As UInteger
    Public ReadOnly Blocks()() As Byte

    Private mClockBase As Double                  ' seconds since 2006 at mClockWatch = 0
    Private ReadOnly mClockWatch As Stopwatch = Stopwatch.StartNew()

    ' Shot in progress (mShotBlock = -1: idle) and the last one taken.
    Private mShotBlock As Short = -1
    Private mShotKind As UShort
    Private mShotLength As Integer
    Private mShotStarted As Double
    Private mShotLast As Short = -1
    Private mShotType As UShort
    Private mShotState As UShort
    Private mReadingCount As Short
    Private mShotNumber As UInteger

    ' Active schedule: its block (-1 none), state (0 not found, 1 active, &HFFFF completed), the
    ' segment being worked through and the shots taken in it.
    Private mSchedHandle As Short = -1
    Private mSchedState As UShort
    Private mSegment As Integer
    Private mSegmentCount As Integer

    Public Sub New(ByVal address As ULong, ByVal flags As UInteger, ByVal clockOffsetMinutes As Double)
        Me.Address = address
        Me.Flags = flags
        mClockBase = (DateTime.Now - Epoch).TotalSeconds + clockOffsetMinutes * 60
        ReDim Blocks(TotalBlocks - 1)
        For b As Integer = 0 To TotalBlocks - 1
            Blocks(b) = New Byte(BlockSize - 1) {}
            EraseBlock(b)
        Next
    End Sub

#Region "Flash and clock"

    Public ReadOnly Property Clock As UInteger
        Get
            Return CUInt(Math.Floor(mClockBase + mClockWatch.Elapsed.TotalSeconds))
        End Get
    End Property

    Public Sub SetClock(ByVal seconds As UInteger)
        mClockBase = seconds - mClockWatch.Elapsed.TotalSeconds
    End Sub

    Public Sub EraseBlock(ByVal b As Integer)
        For i As Integer = 0 To BlockSize - 1
            Blocks(b)(i) = &HFF
        Next
    End Sub

    Public Function BlockType(ByVal b As Integer) As UShort
        Return BitConverter.ToUInt16(Blocks(b), 0)
    End Function

    Public Function BlockFlags(ByVal b As Integer) As UShort
        Return BitConverter.ToUInt16(Blocks(b), 2)
    End Function

    Public Function IsAllocated(ByVal b As Integer) As Boolean
        Return BlockType(b) <> TypeErased AndAlso (BlockFlags(b) And FlagAllocated) <> 0
    End Function

    Public Function IsDeallocated(ByVal b As Integer) As Boolean
        Return BlockType(b) <> TypeErased AndAlso (BlockFlags(b) And FlagAllocated) = 0
    End Function

    Public Function IsCompleted(ByVal b As Integer) As Boolean
        Return (BlockFlags(b) And FlagNotCompleted) = 0
    End Function

    ''' <summary>Programs bytes into a block: flash only clears bits, so the result is old AND new.</summary>
    Public Sub Program(ByVal b As Integer, ByVal offset As Integer, ByVal data() As Byte, ByVal start As Integer, ByVal count As Integer)
        For i As Integer = 0 To count - 1
            Blocks(b)(offset + i) = Blocks(b)(offset + i) And data(start + i)
        Next
    End Sub

    Public Sub Program(ByVal b As Integer, ByVal offset As Integer, ByVal data() As Byte)
        Program(b, offset, data, 0, data.Length)
    End Sub

    Public Sub ClearFlags(ByVal b As Integer, ByVal bits As UShort)
        Program(b, 2, BitConverter.GetBytes(CUShort(BlockFlags(b) And Not bits)))
    End Sub

    ''' <summary>
    ''' Takes the lowest erased block; when none is left, erases the first sector (two blocks) that
    ''' holds only de-allocated or erased blocks and takes its first block. Returns -1 when full.
    ''' </summary>
    Public Function Allocate(ByVal dataType As UShort) As Short
        Dim found As Integer = -1
        For b As Integer = 0 To TotalBlocks - 1
            If BlockType(b) = TypeErased AndAlso BlockFlags(b) = &HFFFF Then found = b : Exit For
        Next
        If found < 0 Then
            For s As Integer = 0 To TotalBlocks - 2 Step 2
                If IsFreeable(s) AndAlso IsFreeable(s + 1) Then
                    EraseBlock(s) : EraseBlock(s + 1) : found = s : Exit For
                End If
            Next
        End If
        If found < 0 Then Return -1
        Program(found, 0, BitConverter.GetBytes(dataType))
        Return CShort(found)
    End Function

    Private Function IsFreeable(ByVal b As Integer) As Boolean
        Return BlockType(b) = TypeErased OrElse IsDeallocated(b)
    End Function

    Public Shared Sub PutText(ByVal buf() As Byte, ByVal offset As Integer, ByVal text As String, ByVal length As Integer)
        Dim bytes() As Byte = Encoding.UTF8.GetBytes(text.PadRight(length))
        Array.Copy(bytes, 0, buf, offset, length)
    End Sub

    Public Shared Sub PutU16(ByVal buf() As Byte, ByVal offset As Integer, ByVal value As Integer)
        BitConverter.GetBytes(CUShort(value And &HFFFF)).CopyTo(buf, offset)
    End Sub

    Public Shared Sub PutU32(ByVal buf() As Byte, ByVal offset As Integer, ByVal value As Long)
        BitConverter.GetBytes(CUInt(value And &HFFFFFFFFL)).CopyTo(buf, offset)
    End Sub

#End Region

#Region "Packets"

    ''' <summary>
    ''' Answers one request (header + payload, without the sync bytes and the CRC) with the reply's
    ''' header + payload: command | &amp;H8000, or &amp;HFFFF (NACK) for a request it can't carry out.
    ''' </summary>
    Public Function Answer(ByVal req() As Byte) As Byte()
        Dim cmd As UShort = BitConverter.ToUInt16(req, 16)
        Dim p(req.Length - 21) As Byte
        Array.Copy(req, 20, p, 0, p.Length)
        Dim reply() As Byte = Nothing
        Select Case cmd
            Case 0 : reply = ReadStatus()
            Case 1 : If p.Length >= 168 Then reply = ManualShot(p)
            Case 2 : If p.Length >= 8 Then reply = FfsRead(p)
            Case 3 : If p.Length >= 8 Then reply = FfsWrite(p)
            Case 4 : If p.Length >= 2 Then reply = Short2(Allocate(BitConverter.ToUInt16(p, 0)))
            Case 5 : If p.Length >= 4 Then reply = FfsFree(p)
            Case 6 : If p.Length >= 4 Then reply = FfsFind(p)
            Case 7
                If p.Length >= 4 Then SetClock(BitConverter.ToUInt32(p, 0)) : reply = New Byte() {}
            Case 8, 9, &HB : reply = New Byte() {}
            Case &HA : RestartSchedule() : reply = New Byte() {}
            Case &HC : If p.Length >= 10 Then reply = ShotFind(p)
        End Select
        Dim answerCmd As UShort = If(reply Is Nothing, &HFFFFUS, CUShort(cmd Or &H8000))
        If reply Is Nothing Then reply = New Byte() {}
        Dim r(19 + reply.Length) As Byte
        Array.Copy(req, 8, r, 0, 8)                               ' back to the sender
        BitConverter.GetBytes(Address).CopyTo(r, 8)
        PutU16(r, 16, answerCmd)
        PutU16(r, 18, reply.Length)
        reply.CopyTo(r, 20)
        Return r
    End Function

    Private Shared Function Short2(ByVal value As Short) As Byte()
        Return BitConverter.GetBytes(value)
    End Function

    Private Function ReadStatus() As Byte()
        Tick()
        Dim r(135) As Byte
        PutU32(r, 0, Clock)
        PutU32(r, 4, FirmwareVersion)
        PutU16(r, 8, BootloaderVersion)
        PutU16(r, 10, HardwareVersion)
        PutU16(r, 12, mReadingCount)
        PutU16(r, 14, mShotLast)
        PutU16(r, 16, mShotType)
        PutU16(r, 18, mShotState)
        Dim erased, eraseable, deallocated As Integer
        For b As Integer = 0 To TotalBlocks - 1
            If BlockType(b) = TypeErased Then erased += 1
            If IsDeallocated(b) Then
                deallocated += 1
                Dim other As Integer = b Xor 1
                If IsFreeable(other) Then eraseable += 1
            End If
        Next
        PutU16(r, 20, TotalBlocks)
        PutU16(r, 22, erased)
        PutU16(r, 24, eraseable)
        PutU16(r, 26, deallocated)
        PutU16(r, 28, BlockSize)
        PutU16(r, 30, BatteryVoltage)
        PutU16(r, 32, mSchedHandle)
        PutU16(r, 34, mSchedState)
        If mSchedHandle >= 0 Then
            Dim s() As Byte = Blocks(mSchedHandle)
            Array.Copy(s, 4, r, 36, 76)                           ' UWI, well name, start, end, total count
            Dim seg As Integer = 80 + 14 * mSegment
            If seg + 14 <= BlockSize AndAlso BitConverter.ToUInt32(s, seg) <> UInteger.MaxValue Then Array.Copy(s, seg, r, 112, 14)
            PutU16(r, 126, mSegmentCount)
            PutU16(r, 128, seg + 14)
        Else
            PutText(r, 36, "", 64)
        End If
        PutU32(r, 132, Flags)
        Return r
    End Function

    Private Function ManualShot(ByVal p() As Byte) As Byte()
        Tick()
        Dim kind As UShort = BitConverter.ToUInt16(p, 0)
        If kind <> TypeShot AndAlso kind <> TypeCalibrationLog Then Return Short2(-3)
        If mShotBlock >= 0 Then Return Short2(-2)
        Dim b As Short = StartShot(kind, BitConverter.ToUInt16(p, 2), Encoding.UTF8.GetString(p, 4, 32),
                                   Encoding.UTF8.GetString(p, 36, 32), Encoding.UTF8.GetString(p, 68, 100), Clock)
        Return Short2(b)
    End Function

    Private Function FfsRead(ByVal p() As Byte) As Byte()
        Dim length As Short = BitConverter.ToInt16(p, 0)
        Dim b As Short = BitConverter.ToInt16(p, 2)
        Dim offset As UInteger = BitConverter.ToUInt32(p, 4)
        If length < 0 OrElse length > 1024 OrElse b < 0 OrElse b >= TotalBlocks Then Return Nothing
        Dim r(7 + length) As Byte
        Array.Copy(p, 0, r, 0, 8)
        For i As Integer = 0 To length - 1
            r(8 + i) = If(offset + i < BlockSize, Blocks(b)(CInt(offset + i)), CByte(&HFF))
        Next
        Return r
    End Function

    Private Function FfsWrite(ByVal p() As Byte) As Byte()
        Dim length As Short = BitConverter.ToInt16(p, 0)
        Dim b As Short = BitConverter.ToInt16(p, 2)
        Dim offset As UInteger = BitConverter.ToUInt32(p, 4)
        If length < 0 OrElse length > 1024 OrElse p.Length < 8 + length OrElse b < 0 OrElse b >= TotalBlocks _
            OrElse offset + length > BlockSize Then Return Nothing
        Program(b, CInt(offset), p, 8, length)
        Dim r(7) As Byte
        Array.Copy(p, 0, r, 0, 8)
        Return r
    End Function

    Private Function FfsFree(ByVal p() As Byte) As Byte()
        Dim first As Short = BitConverter.ToInt16(p, 0)
        Dim last As Short = BitConverter.ToInt16(p, 2)
        Dim r(3) As Byte
        PutU16(r, 0, last)
        If first < 0 OrElse last >= TotalBlocks OrElse first > last Then
            PutU16(r, 2, -1)
            Return r
        End If
        For b As Integer = first To last
            If BlockType(b) <> TypeErased Then ClearFlags(b, FlagAllocated)
            If b = mSchedHandle Then mSchedHandle = -1 : mSchedState = 0
        Next
        PutU16(r, 2, last)
        Return r
    End Function

    ''' <summary>
    ''' Lists the allocated blocks of one type from StartBlock on (type &amp;HFFFF: the erased ones).
    ''' Up to 500 IDs a page; the last page ends with -2, an empty result is a lone -1.
    ''' </summary>
    Private Function FfsFind(ByVal p() As Byte) As Byte()
        Dim start As Short = BitConverter.ToInt16(p, 0)
        Dim dataType As UShort = BitConverter.ToUInt16(p, 2)
        Dim ids As New List(Of Short)
        For b As Integer = Math.Max(0, CInt(start)) To TotalBlocks - 1
            If BlockType(b) = dataType AndAlso (dataType = TypeErased OrElse IsAllocated(b)) Then ids.Add(CShort(b))
        Next
        Return Page(p, 4, ids)
    End Function

    Private Function ShotFind(ByVal p() As Byte) As Byte()
        Tick()
        Dim start As Short = BitConverter.ToInt16(p, 0)
        Dim t0 As UInteger = BitConverter.ToUInt32(p, 2)
        Dim t1 As UInteger = BitConverter.ToUInt32(p, 6)
        Dim ids As New List(Of Short)
        For b As Integer = Math.Max(0, CInt(start)) To TotalBlocks - 1
            If BlockType(b) = TypeShot AndAlso IsAllocated(b) AndAlso IsCompleted(b) Then
                Dim t As UInteger = BitConverter.ToUInt32(Blocks(b), 128)
                If t >= t0 AndAlso t <= t1 Then ids.Add(CShort(b))
            End If
        Next
        Return Page(p, 10, ids)
    End Function

    Private Shared Function Page(ByVal p() As Byte, ByVal echo As Integer, ByVal ids As List(Of Short)) As Byte()
        Const PageSize As Integer = 500
        Dim n As Integer = Math.Min(ids.Count, PageSize)
        Dim marker As Boolean = ids.Count <= PageSize
        Dim r(echo + 2 * (n + If(marker, 1, 0)) - 1) As Byte
        Array.Copy(p, 0, r, 0, echo)
        For i As Integer = 0 To n - 1
            PutU16(r, echo + 2 * i, ids(i))
        Next
        If marker Then PutU16(r, echo + 2 * n, If(n = 0, -1, -2))
        Return r
    End Function

#End Region

#Region "Shots and schedule"

    ''' <summary>
    ''' Allocates the block of a new shot (type 0, acoustic) or pressure/temperature query (type 2)
    ''' and writes its header; Tick carries the shot on. Returns the block, or -1 when memory is full.
    ''' </summary>
    Public Function StartShot(ByVal kind As UShort, ByVal lengthSeconds As Integer, ByVal uwi As String,
                              ByVal wellName As String, ByVal notes As String, ByVal startTime As UInteger) As Short
        Dim b As Short = Allocate(kind)
        If b < 0 Then Return -1
        Dim h(251) As Byte
        For i As Integer = 0 To h.Length - 1
            h(i) = &HFF
        Next
        PutU16(h, 0, If(kind = TypeShot, 208, 132))               ' HeaderLength
        h(2) = CByte(If(kind = TypeShot, 2, 1)) : h(3) = 0            ' version, compression
        PutU32(h, 4, FirmwareVersion)
        PutU16(h, 8, HardwareVersion)
        PutU16(h, 10, BatteryVoltage)
        BitConverter.GetBytes(Address).CopyTo(h, 12)
        PutText(h, 20, notes.TrimEnd(), 100)
        If kind = TypeShot Then
            PutU32(h, 124, startTime)
            PutU32(h, 128, SampleRate)
            PutText(h, 132, uwi.TrimEnd(), 32)
            PutText(h, 164, wellName.TrimEnd(), 32)
        Else
            PutU32(h, 124, startTime)                                 ' StartTime; DataLength and EndTime at the end
        End If
        Program(b, 4, h)
        mShotBlock = b
        mShotKind = kind
        mShotLength = Math.Max(1, lengthSeconds)
        mShotStarted = mClockWatch.Elapsed.TotalSeconds
        mShotLast = b
        mShotType = kind
        mShotState = 1
        mReadingCount = 0
        Return b
    End Function

    ''' <summary>
    ''' Carries the device on to the present: the shot in progress steps through its states and is
    ''' written when its length has passed (a query logs one pressure/temperature record a second);
    ''' an active schedule fires its shots when their time comes.
    ''' </summary>
    Public Sub Tick()
        If mShotBlock >= 0 Then
            Dim elapsed As Double = mClockWatch.Elapsed.TotalSeconds - mShotStarted
            If mShotKind = TypeShot Then
                mShotState = CUShort(Math.Min(17, 1 + Math.Floor(17 * elapsed / mShotLength)))
                If elapsed >= mShotLength Then FinishShot()
            Else
                mShotState = 8                                         ' WaitPressure
                Dim due As Integer = CInt(Math.Min(Math.Floor(elapsed), mShotLength))
                Do While mReadingCount < due
                    LogPressure()
                Loop
                If elapsed >= mShotLength Then
                    Program(mShotBlock, 124, BitConverter.GetBytes(CUInt(132 + 12 * mReadingCount)))
                    Program(mShotBlock, 132, BitConverter.GetBytes(Clock))
                    ClearFlags(mShotBlock, FlagNotCompleted)
                    mShotBlock = -1 : mShotState = 0
                End If
            End If
        End If
        If mSchedState = 1 AndAlso mShotBlock < 0 Then RunSchedule()
    End Sub

    Private Sub LogPressure()
        Dim k As Integer = mReadingCount
        Dim rec(11) As Byte
        PutU32(rec, 0, Clock)
        BitConverter.GetBytes(Signal.PressureCounts(Clock, k)).CopyTo(rec, 4)
        BitConverter.GetBytes(Signal.TemperatureCounts(Clock, k)).CopyTo(rec, 8)
        Program(mShotBlock, 136 + 12 * k, rec)
        mReadingCount = CShort(k + 1)                                  ' the host reads record k by this count
    End Sub

    ''' <summary>Writes the samples of the acoustic shot in progress and completes its block.</summary>
    Public Sub FinishShot()
        Dim b() As Byte = Blocks(mShotBlock)
        Dim t As UInteger = BitConverter.ToUInt32(b, 128)
        Dim samples() As Integer = Signal.Shot(mShotLength, t, CInt(t Mod 1000))
        Dim n As Integer = Math.Min(MaxSegments, (samples.Length + 123) \ 124)
        Program(mShotBlock, 124, BitConverter.GetBytes(CUInt(252 + 256 * n)))   ' DataLength
        Dim adc(7) As Byte
        BitConverter.GetBytes(Signal.PressureCounts(t, 0)).CopyTo(adc, 0)
        BitConverter.GetBytes(Signal.TemperatureCounts(t, 0)).CopyTo(adc, 4)
        Program(mShotBlock, 200, adc)
        mShotNumber += 1UI
        Program(mShotBlock, 208, BitConverter.GetBytes(mShotNumber))
        Program(mShotBlock, 256, Signal.Segments(samples, n))
        ClearFlags(mShotBlock, FlagNotCompleted)
        mShotBlock = -1
        mShotState = 0
        mReadingCount = 0
    End Sub

    ''' <summary>
    ''' Makes the newest allocated and completed schedule block the active schedule, from its first
    ''' segment whose last shot is still to come.
    ''' </summary>
    Public Sub RestartSchedule()
        mSchedHandle = -1 : mSchedState = 0
        For b As Integer = TotalBlocks - 1 To 0 Step -1
            If BlockType(b) = TypeSchedule AndAlso IsAllocated(b) AndAlso IsCompleted(b) Then mSchedHandle = CShort(b) : Exit For
        Next
        If mSchedHandle < 0 Then Return
        mSchedState = 1
        mSegment = 0
        mSegmentCount = 0
        Dim now As UInteger = Clock
        Do While SegmentStart(mSegment) <> UInteger.MaxValue AndAlso SegmentEnd(mSegment) < now
            mSegment += 1
        Loop
        If SegmentStart(mSegment) = UInteger.MaxValue Then mSchedState = &HFFFF
    End Sub

    Private Function SegmentStart(ByVal i As Integer) As UInteger
        Dim o As Integer = 80 + 14 * i
        If o + 14 > BlockSize Then Return UInteger.MaxValue
        Return BitConverter.ToUInt32(Blocks(mSchedHandle), o)
    End Function

    Private Function SegmentEnd(ByVal i As Integer) As UInteger
        Return BitConverter.ToUInt32(Blocks(mSchedHandle), 84 + 14 * i)
    End Function

    ''' <summary>
    ''' A segment's Count shots fall evenly from its Start (first shot) to its End (last shot). The
    ''' next shot is fired once its time has come; shots missed by more than their length are
    ''' skipped. The schedule completes after the last segment.
    ''' </summary>
    Private Sub RunSchedule()
        Dim now As UInteger = Clock
        Do
            Dim start As UInteger = SegmentStart(mSegment)
            If start = UInteger.MaxValue Then mSchedState = &HFFFF : Return
            Dim s() As Byte = Blocks(mSchedHandle)
            Dim o As Integer = 80 + 14 * mSegment
            Dim count As Integer = BitConverter.ToUInt16(s, o + 8)
            If mSegmentCount >= count Then mSegment += 1 : mSegmentCount = 0 : Continue Do
            Dim span As Double = BitConverter.ToUInt32(s, o + 4) - CDbl(start)
            Dim due As Double = start + If(count > 1, span * mSegmentCount / (count - 1), 0)
            If now < due Then Return
            Dim length As Integer = BitConverter.ToUInt16(s, o + 12)
            mSegmentCount += 1
            If now - due <= Math.Max(length, 60) Then
                Dim kind As UShort = If(BitConverter.ToUInt16(s, o + 10) = 2US, TypeCalibrationLog, TypeShot)
                StartShot(kind, length, Encoding.UTF8.GetString(s, 4, 32), Encoding.UTF8.GetString(s, 36, 32), "Scheduled shot", now)
                Return
            End If
        Loop
    End Sub

    ''' <summary>Sets the schedule state directly (seed image: a schedule that has run its course).</summary>
    Public Sub SetSchedule(ByVal handle As Short, ByVal state As UShort, ByVal segment As Integer)
        mSchedHandle = handle : mSchedState = state : mSegment = segment : mSegmentCount = 0
    End Sub

    Public Sub SetLastShot(ByVal b As Short, ByVal number As UInteger)
        mShotLast = b : mShotType = BlockType(b) : mShotNumber = number
    End Sub

#End Region

End Class
