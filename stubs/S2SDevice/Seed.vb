' Part of the S2S device stand-in (stubs/S2SDevice), not of the program: the contents the
' instrument starts with (reference/device.md §9): its personalization and calibration blocks, a
' schedule that has run its course, a pressure/temperature log and a few shots computed by Signal.

Friend Module Seed

    Public Const UWI As String = "100/01-02-003-04W5/00"
    Public Const WellName As String = "GARLAVIO TEST 1"

    Private ReadOnly Elements()() As String = {
        New String() {"COMPANY NAME", "Garlavio Test Co"}, New String() {"ADDRESS LINE 1", "1 Main Street"},
        New String() {"ADDRESS LINE 2", ""}, New String() {"CITY", "Calgary"}, New String() {"PROVINCE/STATE", "AB"},
        New String() {"COUNTRY", "Canada"}, New String() {"POSTAL/ZIP CODE", "T2P 0A1"},
        New String() {"COMPANY TELEPHONE NUMBER(S)", "403-555-0100"}, New String() {"COMPANY FAX NUMBER(S)", ""},
        New String() {"COMPANY E-MAIL ADDRESS(ES)", "office@example.com"}, New String() {"COMPANY CONTACT(S)", "Field office"},
        New String() {"OPERATOR NAME(S)", "Operator"}, New String() {"OPERATOR TELEPHONE NUMBER(S)", ""},
        New String() {"OPERATOR FAX NUMBER(S)", ""}, New String() {"OPERATOR E-MAIL ADDRESS(ES)", ""},
        New String() {"FIELD NAME", "Test Field"}, New String() {"AREA NAME", "Test Area"}}

    ''' <summary>
    ''' Fills a fresh device: personalization (block 0), coefficients (1), a finished schedule (2),
    ''' a pressure/temperature log (3), and six 30-second shots six hours apart, the newest two
    ''' hours ago (blocks 4-9): the two oldest already sent, the third erased by the user (de-allocated
    ''' but still readable).
    ''' </summary>
    Public Sub Fill(ByVal d As Device)
        Dim now As UInteger = d.Clock
        Dim today As Integer = CInt(now \ 86400UI)

        Dim b As Short = d.Allocate(Device.TypePersonalization)
        Dim p(2427) As Byte
        Device.PutU16(p, 0, 1)
        Device.PutText(p, 2, "S2S acoustic well sounder", 116)
        Device.PutU32(p, 118, today - 400)
        Device.PutText(p, 122, "Stand-in instrument", 128)
        Device.PutU16(p, 250, Elements.Length)
        For i As Integer = 0 To Elements.Length - 1
            Device.PutText(p, 252 + 128 * i, Elements(i)(0), 28)
            Device.PutText(p, 280 + 128 * i, Elements(i)(1), 100)
        Next
        Complete(d, b, p)

        b = d.Allocate(Device.TypeCoefficients)
        Dim c(285) As Byte
        Device.PutU16(c, 0, 1)
        Device.PutU32(c, 2, today - 100)
        BitConverter.GetBytes(0.01).CopyTo(c, 6 + 8 * 5)                  ' b0: pressure kPa = counts / 100
        BitConverter.GetBytes(0.01).CopyTo(c, 6 + 8 * 31)                 ' t1: temperature °C = counts / 100
        Complete(d, b, c)

        b = d.Allocate(Device.TypeSchedule)
        Dim s(103) As Byte
        Device.PutText(s, 0, UWI, 32)
        Device.PutText(s, 32, WellName, 32)
        Dim first As UInteger = now - 3UI * 86400UI
        Device.PutU32(s, 64, first)
        Device.PutU32(s, 68, first + 86400UI)
        Device.PutU32(s, 72, 7)
        Segment(s, 76, first, first + 6UI * 3600UI, 4)                       ' 4 shots, 2 h apart
        Segment(s, 90, first + 12UI * 3600UI, first + 86400UI, 3)            ' 3 shots, 6 h apart
        Complete(d, b, s)
        d.SetSchedule(b, &HFFFFUS, 2)

        b = d.Allocate(Device.TypeCalibrationLog)
        Dim l(131 + 12 * 5) As Byte
        Device.PutU16(l, 0, 132)
        l(2) = 1
        Device.PutU32(l, 4, Device.FirmwareVersion)
        Device.PutU16(l, 8, Device.HardwareVersion)
        Device.PutU16(l, 10, Device.BatteryVoltage)
        BitConverter.GetBytes(d.Address).CopyTo(l, 12)
        Device.PutText(l, 20, "Surface Pressure and Temperature Query", 100)
        Device.PutU32(l, 120, 132 + 12 * 5)
        Dim t As UInteger = now - 86400UI
        Device.PutU32(l, 124, t)
        Device.PutU32(l, 128, t + 5UI)
        For k As Integer = 0 To 4
            Device.PutU32(l, 132 + 12 * k, t + CUInt(k))
            BitConverter.GetBytes(Signal.PressureCounts(t, k)).CopyTo(l, 136 + 12 * k)
            BitConverter.GetBytes(Signal.TemperatureCounts(t, k)).CopyTo(l, 140 + 12 * k)
        Next
        Complete(d, b, l)

        For i As Integer = 0 To 5
            t = now - CUInt((2 + 6 * (5 - i)) * 3600)
            b = d.StartShot(Device.TypeShot, 30, UWI, WellName, String.Format("Shot {0} of the seed", i + 1), t)
            d.FinishShot()
            If i < 2 Then d.ClearFlags(b, Device.FlagNotSent)
            If i = 2 Then d.ClearFlags(b, Device.FlagAllocated)
        Next
        d.SetLastShot(b, 6UI)
    End Sub

    Private Sub Complete(ByVal d As Device, ByVal b As Short, ByVal body() As Byte)
        d.Program(b, 4, body)
        d.ClearFlags(b, Device.FlagNotCompleted)
    End Sub

    Private Sub Segment(ByVal s() As Byte, ByVal o As Integer, ByVal first As UInteger, ByVal last As UInteger, ByVal count As Integer)
        Device.PutU32(s, o, first)
        Device.PutU32(s, o + 4, last)
        Device.PutU16(s, o + 8, count)
        Device.PutU16(s, o + 10, 0)
        Device.PutU16(s, o + 12, 30)
    End Sub

End Module
