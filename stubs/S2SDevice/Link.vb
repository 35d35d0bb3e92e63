' Part of the S2S device stand-in (stubs/S2SDevice), not of the program: the Bluetooth dongle and
' the radio link. It splits what the program writes into the dongle's text commands and the
' instrument's binary frames, answers the first as the dongle does (reference/device.md §2) and
' hands the second, over an open link, to the instrument (§3).

''' <summary>
''' The dongle: "$$$" enters command mode ("CMD"); in command mode each line is a command: "C,addr"
''' opens the link to the instrument with that address (and leaves command mode), "GB" gives the
''' dongle's own address, "F,1" fast mode (leaves command mode), "K," closes the link, "R," reboots,
''' "---" leaves command mode, "I,secs[,cod]" searches for devices, "GK" tells whether a link is up,
''' "V" the version; an empty line or anything else gives "?". Frames (AA AA AA 55, header, payload,
''' CRC-16/CCITT-FALSE over header and payload) reach the instrument only while the link is up.
''' </summary>
Friend Class Link

    Public Const DongleAddress As String = "000666123456"
    Public Const ClassOfDevice As String = "1F00"

    Private ReadOnly mDevice As Device
    Private ReadOnly mAddress As String
    Private ReadOnly mPty As Pty
    Private ReadOnly mIn As New List(Of Byte)
    Private ReadOnly mWatch As Stopwatch = Stopwatch.StartNew()
    Private mLastByte As Double
    Private mCommandMode As Boolean
    Private mConnected As Boolean
    Private ReadOnly mLater As New List(Of KeyValuePair(Of Double, String))

    Public Sub New(ByVal device As Device, ByVal address As String, ByVal pty As Pty)
        mDevice = device
        mAddress = address
        mPty = pty
    End Sub

    Public Shared Function Crc16(ByVal data() As Byte, ByVal length As Integer) As UShort
        Dim crc As Integer = &HFFFF
        For i As Integer = 0 To length - 1
            crc = crc Xor (CInt(data(i)) << 8)
            For bit As Integer = 1 To 8
                crc = If((crc And &H8000) <> 0, ((crc << 1) Xor &H1021) And &HFFFF, (crc << 1) And &HFFFF)
            Next
        Next
        Return CUShort(crc)
    End Function

    Public Sub Receive(ByVal data() As Byte)
        If data.Length > 0 Then
            mIn.AddRange(data)
            mLastByte = mWatch.Elapsed.TotalSeconds
        ElseIf mIn.Count > 0 AndAlso mWatch.Elapsed.TotalSeconds - mLastByte > 1 Then
            mIn.Clear()                                       ' an unfinished frame or line: dropped
        End If
        Do While mIn.Count > 0 AndAlso Take()
        Loop
    End Sub

    ''' <summary>Sends the dongle's delayed output that is due and lets the instrument run on.</summary>
    Public Sub Tick()
        mDevice.Tick()
        Dim now As Double = mWatch.Elapsed.TotalSeconds
        Do While mLater.Count > 0 AndAlso mLater(0).Key <= now
            Send(mLater(0).Value)
            mLater.RemoveAt(0)
        Loop
    End Sub

    ''' <summary>Handles the frame or text at the start of the input; False when it is still incomplete.</summary>
    Private Function Take() As Boolean
        If mIn(0) = &HAA OrElse mIn(0) = &H55 Then
            Dim start As Integer = mIn.IndexOf(&H55)
            If start < 0 Then Return False
            For i As Integer = 0 To start - 1
                If mIn(i) <> &HAA Then mIn.RemoveRange(0, i + 1) : Return True
            Next
            If mIn.Count < start + 21 Then Return False
            Dim length As Integer = mIn(start + 19) Or (CInt(mIn(start + 20)) << 8)
            If length > 1032 Then mIn.RemoveRange(0, start + 1) : Return True
            If mIn.Count < start + 23 + length Then Return False
            Dim frame() As Byte = mIn.GetRange(start + 1, 20 + length).ToArray()
            Dim crc As Integer = mIn(start + 21 + length) Or (CInt(mIn(start + 22 + length)) << 8)
            mIn.RemoveRange(0, start + 23 + length)
            If mConnected Then HandleFrame(frame, crc)
            Return True
        End If
        If mIn.Count >= 3 AndAlso mIn(0) = 36 AndAlso mIn(1) = 36 AndAlso mIn(2) = 36 Then       ' "$$$"
            mIn.RemoveRange(0, 3)
            mCommandMode = True
            Send("CMD" & vbCrLf)
            Return True
        End If
        Dim lf As Integer = mIn.IndexOf(10)
        Dim frameStart As Integer = mIn.FindIndex(Function(b) b = &HAA OrElse b = &H55)
        If frameStart >= 0 AndAlso (lf < 0 OrElse frameStart < lf) Then
            mIn.RemoveRange(0, frameStart)                    ' text cut short by a frame
            Return True
        End If
        If lf < 0 Then Return False
        Dim line As String = Encoding.ASCII.GetString(mIn.GetRange(0, lf).ToArray()).TrimEnd(ChrW(13))
        mIn.RemoveRange(0, lf + 1)
        If mCommandMode Then Command(line)
        Return True
    End Function

    Private Sub HandleFrame(ByVal frame() As Byte, ByVal crc As Integer)
        Dim ok As Boolean = Crc16(frame, frame.Length) = crc
        ' The program's FFSWRITE request carries the CRC of its first 28 bytes only.
        If Not ok AndAlso BitConverter.ToUInt16(frame, 16) = 3 AndAlso frame.Length >= 28 Then ok = Crc16(frame, 28) = crc
        Dim reply() As Byte
        If ok Then
            reply = mDevice.Answer(frame)
        Else
            ReDim reply(19)
            Array.Copy(frame, 8, reply, 0, 8)
            BitConverter.GetBytes(mDevice.Address).CopyTo(reply, 8)
            Device.PutU16(reply, 16, &HFFFF)
        End If
        Dim out(reply.Length + 5) As Byte
        out(0) = &HAA : out(1) = &HAA : out(2) = &HAA : out(3) = &H55
        reply.CopyTo(out, 4)
        BitConverter.GetBytes(Crc16(reply, reply.Length)).CopyTo(out, 4 + reply.Length)
        mPty.Send(out)
    End Sub

    Private Sub Command(ByVal line As String)
        Dim parts() As String = line.Split(","c)
        Select Case parts(0).ToUpperInvariant()
            Case "C"
                mCommandMode = False
                Send("TRYING" & vbCrLf)
                If parts.Length > 1 AndAlso String.Equals(parts(1).Trim(), mAddress, StringComparison.OrdinalIgnoreCase) Then
                    mConnected = True
                Else
                    mConnected = False
                    Later(2, "CONNECT failed" & vbCrLf)
                End If
            Case "GB" : Send(DongleAddress & vbCrLf)
            Case "GK" : Send(If(mConnected, "1", "0") & ",0,0" & vbCrLf)
            Case "F" : mCommandMode = False : Send("AOK" & vbCrLf)
            Case "K" : mConnected = False : Send("KILL" & vbCrLf)
            Case "R"
                mConnected = False : mCommandMode = False : mLater.Clear()
                Send("Reboot!" & vbCrLf)
            Case "---" : mCommandMode = False : Send("END" & vbCrLf)
            Case "V" : Send("S2S dongle stand-in 1.0" & vbCrLf)
            Case "I"
                Dim secs As Integer = If(parts.Length > 1, CInt(Val(parts(1))), 10)
                Dim cod As String = If(parts.Length > 2, parts(2).Trim(), "0")
                Send(String.Format("Inquiry,T={0},COD={1}", secs, cod) & vbCrLf)
                If cod = "0" OrElse cod.ToUpperInvariant().EndsWith(ClassOfDevice) Then
                    Later(Math.Min(secs, 2), String.Format("Found 1{0}{1},S2S-{2},{3}{0}Inquiry Done{0}", vbCrLf, mAddress, mAddress.Substring(6), ClassOfDevice))
                Else
                    Later(Math.Min(secs, 2), "No Devices Found" & vbCrLf)
                End If
            Case Else : Send("?" & vbCrLf)
        End Select
    End Sub

    Private Sub Later(ByVal seconds As Double, ByVal text As String)
        mLater.Add(New KeyValuePair(Of Double, String)(mWatch.Elapsed.TotalSeconds + seconds, text))
        mLater.Sort(Function(a, b) a.Key.CompareTo(b.Key))
    End Sub

    Private Sub Send(ByVal text As String)
        mPty.Send(Encoding.ASCII.GetBytes(text))
    End Sub

End Class
