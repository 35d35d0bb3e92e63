Imports System.IO
Imports System.Text

''' <summary>
''' Hand-made .NRT shot files in the layout that modShotFile reads (reference/data.md 6): a shot
''' pulse at 0.10 s, collar echoes every 0.054 s and a fluid kick at the start plus the return time.
''' </summary>
Friend Module ShotFiles

    ''' <summary>
    ''' Samples per second for every synthetic shot. Samples places events with Int while Marks
    ''' rounds, so at 0.1 s the shot pulse begins at sample Int(48.8281) = 48 but the data-start
    ''' mark is Round(48.8281) = 49.
    ''' </summary>
    Friend Const Rate As Double = 488.281
    ''' <summary>
    ''' MakeShot stores each shot's time as the whole seconds elapsed since this moment, so a time
    ''' before it would make CUInt throw.
    ''' </summary>
    Friend ReadOnly Epoch As New DateTime(2006, 1, 1)

    ''' <summary>A new empty folder under the temporary folder.</summary>
    Friend Function NewFolder() As String
        ' The first eight hex characters of a fresh GUID give each call its own folder, so tests
        ' never see each other's files.
        Dim p As String = Path.Combine(Path.GetTempPath(), "garlavio-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(p)
        ' The trailing separator lets callers such as MakeFolder append a file name directly.
        Return p & Path.DirectorySeparatorChar
    End Function

    ''' <summary>Writes the three shots of the recipe (return times 4.0, 4.1, 3.9 s, six hours apart;
    ''' pressures 500, 501, 502 kPag; the third without analysis marks) and returns their paths.</summary>
    Friend Function MakeFolder(ByVal folder As String) As List(Of String)
        Dim files As New List(Of String)
        Dim t0 As New DateTime(2024, 3, 1, 8, 0, 0)
        Dim rts() As Double = {4.0, 4.1, 3.9}
        For i As Integer = 0 To 2
            Dim w As DateTime = t0.AddHours(6 * i)
            ' Invariant culture keeps the month abbreviation the same on every machine, and with
            ' it the "08_00_00"-style stamps that the tests search for.
            Dim name As String = folder & "100_01-02-003-04W5_00 - " & w.ToString("yyyy-MMM-dd [HH_mm_ss]", Globalization.CultureInfo.InvariantCulture) & ".NRT"
            ' The condition i <> 2 leaves the third shot (20:00, 3.9 s) without analysis marks.
            ' Its pressure values are 50000, 50100 and 50200.
            File.WriteAllBytes(name, MakeShot(w, rts(i), i <> 2, 50000 + 100 * i))
            files.Add(name)
        Next
        Return files
    End Function

    ''' <summary>Reads a shot file back through the program's own checks and parser.</summary>
    Friend Function ReadShot(ByVal path As String) As GARLAVIO.modAnalysisInfo.ShotFileInfo_type
        Dim info As New GARLAVIO.modAnalysisInfo.ShotFileInfo_type
        Dim err As String = ""
        ' A refused file fails the test at the assertion below, before the parser sees any bytes.
        Dim bytes() As Byte = GARLAVIO.modShotFile.IsValidFileNRT(path, err)
        Assert.Equal("", err)
        info.FileName = path
        GARLAVIO.modShotFile.ParseFileBytes(bytes, info, True)
        Return info
    End Function

    ''' <summary>
    ''' PadRight never truncates, so a string longer than n, or one with non-ASCII characters, would
    ''' overrun the n-byte field and shift every field after it.
    ''' </summary>
    Private Function Pad(ByVal s As String, ByVal n As Integer) As Byte()
        Return Encoding.UTF8.GetBytes(s.PadRight(n))
    End Function

    ''' <summary>The synthetic samples: noise, the shot, the collar echoes and the kick.</summary>
    Friend Function Samples(ByVal returnSeconds As Double, Optional ByVal seed As Integer = 1) As Integer()
        Dim rnd As New Random(seed)
        ' Int(30 * 488.281) = 14648 samples, which is under the cap of 127 * 124 = 15748, so n =
        ' 14648.
        Dim n As Integer = Math.Min(CInt(Int(30 * Rate)), 127 * 124)
        Dim x(n - 1) As Double
        For k As Integer = 0 To n - 1
            ' Gaussian noise with standard deviation 40 comes from two uniform draws. 1 -
            ' NextDouble() lies in (0, 1], which keeps Log away from zero.
            x(k) = 40 * Math.Sqrt(-2 * Math.Log(1 - rnd.NextDouble())) * Math.Cos(2 * Math.PI * rnd.NextDouble())
        Next
        Dim i0 As Integer = CInt(Int(0.1 * Rate))
        ' The shot pulse spans Int(0.15 * 488.281) = 73 samples. Here and in the later loops, the
        ' Min against n keeps indexes inside the array.
        For k As Integer = i0 To Math.Min(n, i0 + CInt(Int(0.15 * Rate))) - 1
            x(k) += 20000 * Math.Exp(-(k - i0) / (0.03 * Rate)) * Math.Sin(2 * Math.PI * 40 * (k - i0) / Rate)
        Next
        Dim t As Double = 0.1 + 0.054
        ' Echoes fall every 0.054 s, starting one spacing after the shot and stopping 0.02 s
        ' before the kick, so none lands on the kick itself.
        While t < 0.1 + returnSeconds - 0.02
            Dim kc As Integer = CInt(Int(t * Rate))
            Dim amp As Double = 1500 * Math.Exp(-(t - 0.1) / 6)
            ' Each echo covers six samples of half a sine, from sin(0) to sin(pi), so the first
            ' and last samples are zero.
            For k As Integer = kc To Math.Min(n, kc + 6) - 1
                x(k) += amp * Math.Sin(Math.PI * (k - kc) / 5)
            Next
            t += 0.054
        End While
        ' For a 4.0 s return, Int(4.1 * 488.281) = 2001, the same sample that Marks gives as the
        ' fluid kick.
        Dim kk As Integer = CInt(Int((0.1 + returnSeconds) * Rate))
        For k As Integer = kk To Math.Min(n, kk + CInt(Int(0.3 * Rate))) - 1
            x(k) += 6000 * Math.Exp(-(k - kk) / (0.08 * Rate)) * Math.Sin(2 * Math.PI * 15 * (k - kk) / Rate)
        Next
        ' Values are truncated toward zero and clamped to the Int16 range because MakeShot stores
        ' each one with CShort, which throws on anything outside it.
        Return x.Select(Function(v) CInt(Math.Max(-32768, Math.Min(32767, Math.Truncate(v))))).ToArray()
    End Function

    ''' <summary>The marks stored for a shot: data start, fluid kick, ten-collar start and end.</summary>
    Friend Function Marks(ByVal returnSeconds As Double) As Integer()
        Dim r As Double = Math.Round(Rate, 3)
        Dim ds As Integer = CInt(Math.Round(0.1 * r))
        ' The -1 pairs with the +1 in the return-time formula. For 4.0 s: 49 + Round(1953.124) - 1
        ' = 2001, and (2001 - 49 + 1) / 488.281 ≈ 3.9997.
        Dim fk As Integer = ds + CInt(Math.Round(returnSeconds * r)) - 1
        ' The ten-collar window starts at 49 + Round(131.836) = 181 and ends at 181 +
        ' Round(263.672) = 445, so a 4.0 s shot gives {49, 2001, 181, 445}.
        Dim ts As Integer = ds + CInt(Math.Round(0.054 * r * 5))
        Return {ds, fk, ts, ts + CInt(Math.Round(0.054 * r * 10))}
    End Function

    ''' <summary>
    ''' Builds the six sections separately, writes a table of their offsets and lengths ahead of
    ''' them, and puts a CRC of that body in front. The result is the whole file.
    ''' </summary>
    Friend Function MakeShot(ByVal taken As DateTime, ByVal returnSeconds As Double, ByVal withAnalysis As Boolean, ByVal adcPressure As Integer) As Byte()
        Dim dev As New MemoryStream, w As New BinaryWriter(dev)
        Dim elements() As String = {"COMPANY NAME", "Test Co", "ADDRESS LINE 1", "1 Main St", "ADDRESS LINE 2", "", "CITY", "Calgary",
            "PROVINCE/STATE", "AB", "COUNTRY", "Canada", "POSTAL/ZIP CODE", "T0T 0T0", "COMPANY TELEPHONE NUMBER(S)", "",
            "COMPANY FAX NUMBER(S)", "", "COMPANY E-MAIL ADDRESS(ES)", "", "COMPANY CONTACT(S)", "", "OPERATOR NAME(S)", "Op",
            "OPERATOR TELEPHONE NUMBER(S)", "", "OPERATOR FAX NUMBER(S)", "", "OPERATOR E-MAIL ADDRESS(ES)", "", "FIELD NAME", "Field", "AREA NAME", "Area"}
        w.Write(CUShort(1)) : w.Write(Pad("S2S test unit", 116)) : w.Write(0UI) : w.Write(Pad("", 128)) : w.Write(CUShort(17))
        For i As Integer = 0 To elements.Length - 1 Step 2
            ' 17 label/value pairs of 28 + 100 bytes follow 252 bytes of leading fields, so the
            ' section is 2428 bytes.
            w.Write(Pad(elements(i), 28)) : w.Write(Pad(elements(i + 1), 100))
        Next

        Dim coef As New MemoryStream, c As New BinaryWriter(coef)
        c.Write(CUShort(1)) : c.Write(0UI)
        ' New Double(4) {} is five zeros, so only the two 0.01 entries are non-zero. The 35
        ' doubles make the section 2 + 4 + 280 = 286 bytes.
        Dim rows()() As Double = {New Double() {0, 0, 0, 0, 0}, New Double() {0.01, 0, 0, 0, 0}, New Double(4) {}, New Double(4) {},
                                  New Double(4) {}, New Double(4) {}, New Double() {0, 0.01, 0, 0, 0}}
        For Each row As Double() In rows
            For Each v As Double In row : c.Write(v) : Next
        Next

        Dim values() As Integer = Samples(returnSeconds)
        ' Ceiling(14648 / 124) = 119 segments. The last segment holds 16 samples, and its other
        ' 108 slots are written as zeros.
        Dim segments As Integer = CInt(Math.Ceiling(values.Length / 124))
        Dim data As New MemoryStream, d As New BinaryWriter(data)
        For s As Integer = 0 To segments - 1
            ' Each segment is an 8-byte lead plus 124 Int16 samples, 256 bytes in all; this is the
            ' per-segment factor in the header's length field.
            d.Write(CUShort(124)) : d.Write(CUShort(1)) : d.Write(0)
            For k As Integer = 0 To 123
                Dim i As Integer = s * 124 + k
                d.Write(CShort(If(i < values.Length, values(i), 0)))
            Next
        Next

        Dim hdr As New MemoryStream, h As New BinaryWriter(hdr)
        h.Write(CUShort(0)) : h.Write(CUShort(2)) : h.Write(CUShort(204)) : h.Write(CByte(1)) : h.Write(CByte(0))
        h.Write(&H10203UI) : h.Write(CUShort(105)) : h.Write(CUShort(3600)) : h.Write(&H12345678ABUL)
        h.Write(Pad("hand-made shot", 100)) : h.Write(CUInt(252 + 256 * segments))
        h.Write(CUInt((taken - Epoch).TotalSeconds)) : h.Write(CUInt(Math.Round(Rate * 1000)))
        h.Write(Pad("100/01-02-003-04W5/00", 32)) : h.Write(Pad("TEST WELL 1", 32)) : h.Write(adcPressure) : h.Write(2000)

        Dim ana As New MemoryStream, a As New BinaryWriter(ana)
        Dim cal As New MemoryStream, cw As New BinaryWriter(cal)
        ' Without analysis, both the analysis and calliper sections stay empty, but they still get
        ' table entries with length zero.
        If withAnalysis Then
            Dim m() As Integer = Marks(returnSeconds)
            Dim r As Double = Math.Round(Rate, 3)
            a.Write(m(0)) : a.Write(m(1)) : a.Write(Math.Round((m(1) - m(0) + 1) / r, 4)) : a.Write(m(2)) : a.Write(m(3))
            ' For the 4.0 s shot: (2001 - 49) / (445 - 181) * 10 = 73.939, rounded to three
            ' places.
            a.Write(Math.Round((m(1) - m(0)) / Math.Abs(m(3) - m(2)) * 10, 3))
            For i As Integer = 1 To 4 : a.Write(0.0) : Next
            a.Write(True) : a.Write(0.0) : a.Write(0) : a.Write(Pad("", 25))
            For i As Integer = 1 To 7 : a.Write(0.0) : Next
            a.Write(Pad("", 64)) : a.Write(Pad("BP201PTS 13-21", 30))
            For i As Integer = 1 To 4 : a.Write(0.0) : Next
            ' The calliper section holds the shot's one ten-collar pair, start then end.
            cw.Write(m(2)) : cw.Write(m(3))
        End If

        Dim sections()() As Byte = {dev.ToArray(), coef.ToArray(), hdr.ToArray(), data.ToArray(), ana.ToArray(), cal.ToArray()}
        Dim body As New MemoryStream, b As New BinaryWriter(body)
        ' The 58 bytes are the 4-byte magic, the 4-byte total, a 2-byte field and six 8-byte table
        ' entries. Adding the 2 counted for the CRC makes total the length of the whole file.
        Dim total As Integer = 2 + 58 + sections.Sum(Function(x) x.Length)
        b.Write(&H55AA6CF) : b.Write(CUInt(total)) : b.Write(CUShort(4))
        ' Offsets count from the start of the body, after the CRC, so the first section sits at
        ' 58.
        Dim offset As Integer = 58
        For Each sec As Byte() In sections
            b.Write(CUInt(offset)) : b.Write(CUInt(sec.Length)) : offset += sec.Length
        Next
        For Each sec As Byte() In sections : b.Write(sec) : Next
        Dim bytes() As Byte = body.ToArray()
        ' The CRC covers the entire body, so changing any body byte afterwards needs a new CRC,
        ' which the validation test's resign helper supplies.
        Dim result As New List(Of Byte)(BitConverter.GetBytes(GARLAVIO.clsCRC.CalcCRC(bytes, bytes.Length)))
        result.AddRange(bytes)
        Return result.ToArray()
    End Function
End Module
