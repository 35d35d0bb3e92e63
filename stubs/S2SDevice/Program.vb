' Stand-in for the S2S instrument and its Bluetooth dongle (a device; not the real hardware): a
' console program that makes a pseudo-terminal, links it under a serial-port name and plays the
' dongle's text commands and the instrument's packets on it (reference/device.md).
'
'   mono S2SDevice.exe [--link PATH] [--seconds N] [--address HEX12] [--flags N] [--clock-offset MINUTES]
'
' --link         the serial-port name to make (default /dev/ttyS2S, which Mono's
'                SerialPort.GetPortNames lists); --seconds  stop after N seconds (default: run
'                until killed); --address  the instrument's Bluetooth address (default
'                0006660A1B2C); --flags  the status flags word (bit 0 scheduling, bit 1 manual-shot
'                instrument, bit 2 SmartShot; default 1); --clock-offset  how far the instrument's
'                clock is from the PC's at start (default 0).
' Once ready it prints one line: "S2SDevice ready: pty <pty> link <link> address <address>".

Public Module Program

    Public Function Main(ByVal args() As String) As Integer
        Dim linkPath As String = "/dev/ttyS2S"
        Dim seconds As Double = 0
        Dim address As String = "0006660A1B2C"
        Dim flags As UInteger = 1
        Dim clockOffset As Double = 0
        For i As Integer = 0 To args.Length - 2 Step 2
            Select Case args(i)
                Case "--link" : linkPath = args(i + 1)
                Case "--seconds" : seconds = Double.Parse(args(i + 1), Globalization.CultureInfo.InvariantCulture)
                Case "--address" : address = args(i + 1).ToUpperInvariant()
                Case "--flags" : flags = UInteger.Parse(args(i + 1))
                Case "--clock-offset" : clockOffset = Double.Parse(args(i + 1), Globalization.CultureInfo.InvariantCulture)
                Case Else
                    Console.Error.WriteLine("usage: S2SDevice.exe [--link PATH] [--seconds N] [--address HEX12] [--flags N] [--clock-offset MINUTES]")
                    Return 2
            End Select
        Next

        Dim device As New Device(Convert.ToUInt64(address, 16), flags, clockOffset)
        Seed.Fill(device)
        Dim pty As New Pty()
        pty.MakeLink(linkPath)
        Dim link As New Link(device, address, pty)
        Console.WriteLine("S2SDevice ready: pty {0} link {1} address {2}", pty.SlaveName, linkPath, address)
        Console.Out.Flush()

        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do While seconds <= 0 OrElse sw.Elapsed.TotalSeconds < seconds
            link.Receive(pty.Receive(10))
            link.Tick()
        Loop
        pty.RemoveLink(linkPath)
        Return 0
    End Function

End Module
