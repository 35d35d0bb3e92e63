' Part of the S2S device stand-in (stubs/S2SDevice), not of the program: what the instrument's
' microphone and gauges read. A shot is computed (reference/data.md §6): noise, the shot pulse at
' the start, collar echoes at the joint rhythm fading with distance, and the kick of the fluid level.

Friend Module Signal

    Public Const SamplesPerSecond As Double = Device.SampleRate / 1000.0

    ''' <summary>
    ''' The samples of a shot of lengthSeconds (at most 126 segments of 124). The seed sets the
    ''' noise and, with the shot time, the depth of the fluid: its echo comes back after 3.5-5.5 s.
    ''' </summary>
    Public Function Shot(ByVal lengthSeconds As Integer, ByVal shotTime As UInteger, ByVal seed As Integer) As Integer()
        Dim rate As Double = SamplesPerSecond
        Dim rnd As New Random(seed)
        Dim n As Integer = CInt(Math.Min(Math.Floor(lengthSeconds * rate), Device.MaxSegments * 124))
        Dim x(n - 1) As Double
        For i As Integer = 0 To n - 1
            x(i) = 40 * Math.Sqrt(-2 * Math.Log(1 - rnd.NextDouble())) * Math.Cos(2 * Math.PI * rnd.NextDouble())
        Next
        Const startS As Double = 0.1, jointS As Double = 0.054
        Dim returnS As Double = 4.5 + Math.Sin(shotTime / 86400.0 * 2 * Math.PI) * 0.8 + (seed Mod 7) * 0.03
        Dim i0 As Integer = CInt(startS * rate)
        For k As Integer = i0 To Math.Min(n, i0 + CInt(0.15 * rate)) - 1                 ' the shot pulse
            x(k) += 20000 * Math.Exp(-(k - i0) / (0.03 * rate)) * Math.Sin(2 * Math.PI * 40 * (k - i0) / rate)
        Next
        Dim t As Double = startS + jointS
        Do While t < startS + returnS - 0.02                                         ' collar echoes
            Dim kc As Integer = CInt(Math.Floor(t * rate))
            Dim amp As Double = 1500 * Math.Exp(-(t - startS) / 6)
            For k As Integer = kc To Math.Min(n, kc + 6) - 1
                x(k) += amp * Math.Sin(Math.PI * (k - kc) / 5)
            Next
            t += jointS
        Loop
        Dim kk As Integer = CInt(Math.Floor((startS + returnS) * rate))             ' the fluid level
        For k As Integer = kk To Math.Min(n, kk + CInt(0.3 * rate)) - 1
            x(k) += 6000 * Math.Exp(-(k - kk) / (0.08 * rate)) * Math.Sin(2 * Math.PI * 15 * (k - kk) / rate)
        Next
        Dim r(n - 1) As Integer
        For i As Integer = 0 To n - 1
            r(i) = CInt(Math.Round(x(i)))
        Next
        Return r
    End Function

    ''' <summary>
    ''' Packs samples into n segments of 256 bytes: u16 Length (248 sample bytes), u16 Gain, i32
    ''' Offset, 124 i16 values, where sample = value * Gain + Offset. Offset is the segment's mean
    ''' and Gain the least that fits the rest into 16 bits; the missing tail of the last segment is 0.
    ''' </summary>
    Public Function Segments(ByVal samples() As Integer, ByVal n As Integer) As Byte()
        Dim r(256 * n - 1) As Byte
        For s As Integer = 0 To n - 1
            Dim first As Integer = 124 * s
            Dim count As Integer = Math.Max(0, Math.Min(124, samples.Length - first))
            Dim sum As Long = 0, spread As Long = 0
            For i As Integer = 0 To count - 1
                sum += samples(first + i)
            Next
            Dim offset As Integer = If(count > 0, CInt(sum \ count), 0)
            For i As Integer = 0 To count - 1
                spread = Math.Max(spread, Math.Abs(CLng(samples(first + i)) - offset))
            Next
            Dim gain As Integer = CInt(Math.Max(1, Math.Ceiling(spread / 32767.0)))
            Device.PutU16(r, 256 * s, 248)
            Device.PutU16(r, 256 * s + 2, gain)
            BitConverter.GetBytes(offset).CopyTo(r, 256 * s + 4)
            For i As Integer = 0 To count - 1
                Dim v As Short = CShort(Math.Round((samples(first + i) - offset) / gain))
                BitConverter.GetBytes(v).CopyTo(r, 256 * s + 8 + 2 * i)
            Next
        Next
        Return r
    End Function

    ''' <summary>
    ''' Raw pressure counts (with the seed coefficients: count / 100 kPa): about 500 kPa, rising and
    ''' falling over a day, with a small step per reading k of a query.
    ''' </summary>
    Public Function PressureCounts(ByVal t As UInteger, ByVal k As Integer) As Integer
        Return CInt(50000 + 1500 * Math.Sin(t / 86400.0 * 2 * Math.PI) + 7 * (k Mod 5))
    End Function

    ''' <summary>Raw temperature counts (seed coefficients: count / 100 °C): about 20 °C.</summary>
    Public Function TemperatureCounts(ByVal t As UInteger, ByVal k As Integer) As Integer
        Return CInt(2000 + 150 * Math.Sin(t / 86400.0 * 2 * Math.PI + 1) + (k Mod 3))
    End Function

End Module
