' Holds a gauge's calibration and turns raw ADC counts into pressure and temperature.
' GetCoefficients finds the first block of calibration coefficient type on the unit, reads its
' fixed-size record over the serial port and passes the bytes to ParseCoefficients.
' ParseCoefficients fills the structure in the order the record stores the values.
' CalculateGaugePressure and CalculateGaugeTemperature then evaluate polynomials from that
' structure. A CoefficientHeaderVersion of 0, which is what GetCoefficients returns when nothing
' could be read, makes both calculations return 0.
Imports System.IO.Ports

Module modCoefficients

#Region "Structures"

    ''' <summary>
    ''' Calibration record as stored on the unit. Each lettered row holds five factors for powers 0
    ''' to 4 of raw temperature. Row a goes with pressure to the power 0 and rows b to f with
    ''' pressure to the powers 1 to 5, while the t row gives temperature on its own.
    ''' </summary>
    Friend Structure CalibrationCoeffients_Type
        ''' <summary>
        ''' Zero means no coefficients were loaded, and both calculations test this before using any
        ''' factor.
        ''' </summary>
        Dim CoefficientHeaderVersion As UShort
        Dim CalibrationDate As DateTime
        ''' <summary>
        ''' Raw day count from which CalibrationDate is built.
        ''' </summary>
        Dim CalibrationDateValue As UInteger

        Dim a0 As Double
        Dim a1 As Double
        Dim a2 As Double
        Dim a3 As Double
        Dim a4 As Double

        ' Pressure coefficients start
        Dim b0 As Double
        Dim b1 As Double
        Dim b2 As Double
        Dim b3 As Double
        Dim b4 As Double

        Dim c0 As Double
        Dim c1 As Double
        Dim c2 As Double
        Dim c3 As Double
        Dim c4 As Double

        Dim d0 As Double
        Dim d1 As Double
        Dim d2 As Double
        Dim d3 As Double
        Dim d4 As Double

        Dim e0 As Double
        Dim e1 As Double
        Dim e2 As Double
        Dim e3 As Double
        Dim e4 As Double

        Dim f0 As Double
        Dim f1 As Double
        Dim f2 As Double
        Dim f3 As Double
        Dim f4 As Double
        ' Pressure coefficients end

        ' Temperature coefficients start
        Dim t0 As Double
        Dim t1 As Double
        Dim t2 As Double
        Dim t3 As Double
        Dim t4 As Double
        ' Temperature coefficients end
    End Structure

#End Region

#Region "Constants"

    ''' <summary>
    ''' Two bytes of version, four bytes of date and 35 doubles of eight bytes each: 2 + 4 + 280 =
    ''' 286.
    ''' </summary>
    Friend Const cstCalibrationCoefficientsSize As UShort = 286US

#End Region

#Region "Variable Declarations"

#End Region

#Region "Functions"

    ''' <summary>
    ''' Decodes the fields strictly in stored order, with Index carried through each ReadBinary
    ''' helper. The order of reads here and the record layout must change together, and the total
    ''' read matches cstCalibrationCoefficientsSize.
    ''' </summary>
    Friend Function ParseCoefficients(ByVal CoefficientsBytes() As Byte) As CalibrationCoeffients_Type
        Dim Coefficients As New CalibrationCoeffients_Type
        Dim Index As UShort

        Index = 0US
        Coefficients.CoefficientHeaderVersion = ReadBinaryUInt16(CoefficientsBytes, Index)

        Coefficients.CalibrationDateValue = ReadBinaryUInt32(CoefficientsBytes, Index)
        Try
            ' The value counts days from the epoch given here. A count that pushes the result
            ' past the DateTime range throws, and the date falls back to the epoch itself.
            Coefficients.CalibrationDate = DateAdd(DateInterval.Day, Coefficients.CalibrationDateValue, New DateTime(2006, 1, 1))
        Catch ex As Exception
            Coefficients.CalibrationDate = New DateTime(2006, 1, 1)
        End Try
        ' Rows follow in the order a, b, c, d, e, f and then t, each running from temperature
        ' power 0 to 4.
        Coefficients.a0 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.a1 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.a2 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.a3 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.a4 = ReadBinaryDouble(CoefficientsBytes, Index)

        Coefficients.b0 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.b1 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.b2 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.b3 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.b4 = ReadBinaryDouble(CoefficientsBytes, Index)

        Coefficients.c0 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.c1 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.c2 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.c3 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.c4 = ReadBinaryDouble(CoefficientsBytes, Index)

        Coefficients.d0 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.d1 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.d2 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.d3 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.d4 = ReadBinaryDouble(CoefficientsBytes, Index)

        Coefficients.e0 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.e1 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.e2 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.e3 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.e4 = ReadBinaryDouble(CoefficientsBytes, Index)

        Coefficients.f0 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.f1 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.f2 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.f3 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.f4 = ReadBinaryDouble(CoefficientsBytes, Index)

        Coefficients.t0 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.t1 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.t2 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.t3 = ReadBinaryDouble(CoefficientsBytes, Index)
        Coefficients.t4 = ReadBinaryDouble(CoefficientsBytes, Index)

        Return Coefficients
    End Function

    ''' <summary>
    ''' Searches the unit for calibration coefficient blocks and reads only the first one found.
    ''' BlockID is ByRef and is set to that block's number, but it is left unchanged when no block
    ''' is found. With no block or a failed read, the default structure comes back, with version 0
    ''' and every factor 0.
    ''' </summary>
    Friend Function GetCoefficients(ByRef CommPort As SerialPort, ByRef BlockID As Short) As CalibrationCoeffients_Type
        Dim ActivityLogBlocks() As FFSHandle_Type
        Dim Coefficients As New CalibrationCoeffients_Type
        Dim intBlockId As Object

        ' Holds the data type to search for and is passed to GetBlocks as an Object.
        intBlockId = FFSDataType_Type.CALIBRATION_COEFFICIENTS

        'Find the data type blocks based on firmware generated search directory
        ActivityLogBlocks = GetBlocks(intBlockId, CommPort)
        If (ActivityLogBlocks IsNot Nothing) Then
            If (ActivityLogBlocks.Length > 0) Then
                Dim BytesExpected As UShort
                Dim BytesRead As UShort
                Dim boolSuccess As Boolean
                Dim strErrorMessage As String

                BlockID = ActivityLogBlocks(0).Value
                Dim ReadResponse As New FFSReadResponse_Type

                Dim ReadComand As New FFSReadCommand_Type
                boolSuccess = False
                strErrorMessage = ""
                ' Reads 286 bytes starting at offset 4, past the type and flag words at the start
                ' of the block, so byte 0 of the reply is the version field.
                Init_FFSReadCommand(ReadComand, cstCalibrationCoefficientsSize, CUShort(BlockID), 4UI)
                ReadResponse.SentPacket = ToBytes_FFSReadCommand(ReadComand, True)    'Add CRC bytes
                ReadResponse.ReceivedPacket = GetPacket(CommPort, My.Settings.TOMS_FFSRead, My.Settings.TA_FFSRead, My.Settings.PBMS_FFSRead, My.Settings.PAMS_FFSRead, boolSuccess, strErrorMessage, ReadResponse.SentPacket, BytesRead, BytesExpected)
                ' A failed read leaves Coefficients at its defaults, and the error message from
                ' GetPacket is not passed on to the caller.
                If (boolSuccess = True) Then
                    Dim ParsedBlockData As New FFSReadResponse_Type
                    ParsedBlockData = Parse_FFSReadCommand(ReadResponse.SentPacket, ReadResponse.ReceivedPacket, ReadComand.CRC, BytesRead, BytesExpected)
                    Coefficients = ParseCoefficients(ParsedBlockData.BlockData)
                End If
            End If
        End If

        Return Coefficients
    End Function

    ''' <summary>
    ''' Sums thirty terms, one for each pairing of pressure power 0 to 5 with temperature power 0 to
    ''' 4, each weighted by its coefficient, and rounds to two decimals. Example: with only a0 = 1
    ''' and b0 = 0.5 non-zero and ADCPressure 100, the result is 1 + 0.5 * 100 = 51.00.
    ''' </summary>
    Friend Function CalculateGaugePressure(ByVal ADCPressure As Integer, ByVal ADCTemperature As Integer, ByVal Coefficients As CalibrationCoeffients_Type) As Double
        ' A runtime error on any line skips to the next, so a failed step leaves its variable, or
        ' the result, at its prior value.
        On Error Resume Next
        Dim Pressurewrk As Double
        Dim dblPressure As Double
        Dim dblTemperature As Double
        Dim Temperature2 As Double
        Dim Pressure2 As Double
        Dim Pressure3 As Double
        Dim Pressure4 As Double
        Dim Pressure5 As Double

        dblPressure = Convert.ToDouble(ADCPressure)
        dblTemperature = Convert.ToDouble(ADCTemperature)

        ' Version 0 marks coefficients that were never loaded, and the function then returns 0
        ' without evaluating anything.
        If Coefficients.CoefficientHeaderVersion > 0US Then

            ' Pressure to the power 0, which is a polynomial in temperature alone.
            Temperature2 = Coefficients.a0 + _
                            Coefficients.a1 * dblTemperature + _
                            Coefficients.a2 * dblTemperature * dblTemperature + _
                            Coefficients.a3 * dblTemperature * dblTemperature * dblTemperature + _
                            Coefficients.a4 * dblTemperature * dblTemperature * dblTemperature * dblTemperature

            ' Each group from here on multiplies the same temperature polynomial shape by one more
            ' power of pressure, starting with row b for the first power.
            Pressure2 = Coefficients.b0 * dblPressure + _
                        Coefficients.b1 * dblPressure * dblTemperature + _
                        Coefficients.b2 * dblPressure * dblTemperature * dblTemperature + _
                        Coefficients.b3 * dblPressure * dblTemperature * dblTemperature * dblTemperature + _
                        Coefficients.b4 * dblPressure * dblTemperature * dblTemperature * dblTemperature * dblTemperature

            Pressure3 = Coefficients.c0 * dblPressure * dblPressure + _
                        Coefficients.c1 * dblPressure * dblPressure * dblTemperature + _
                        Coefficients.c2 * dblPressure * dblPressure * dblTemperature * dblTemperature + _
                        Coefficients.c3 * dblPressure * dblPressure * dblTemperature * dblTemperature * dblTemperature + _
                        Coefficients.c4 * dblPressure * dblPressure * dblTemperature * dblTemperature * dblTemperature * dblTemperature

            Pressure4 = Coefficients.d0 * dblPressure * dblPressure * dblPressure + _
                        Coefficients.d1 * dblPressure * dblPressure * dblPressure * dblTemperature + _
                        Coefficients.d2 * dblPressure * dblPressure * dblPressure * dblTemperature * dblTemperature + _
                        Coefficients.d3 * dblPressure * dblPressure * dblPressure * dblTemperature * dblTemperature * dblTemperature + _
                        Coefficients.d4 * dblPressure * dblPressure * dblPressure * dblTemperature * dblTemperature * dblTemperature * dblTemperature

            Pressure5 = Coefficients.e0 * dblPressure * dblPressure * dblPressure * dblPressure + _
                        Coefficients.e1 * dblPressure * dblPressure * dblPressure * dblPressure * dblTemperature + _
                        Coefficients.e2 * dblPressure * dblPressure * dblPressure * dblPressure * dblTemperature * dblTemperature + _
                        Coefficients.e3 * dblPressure * dblPressure * dblPressure * dblPressure * dblTemperature * dblTemperature * dblTemperature + _
                        Coefficients.e4 * dblPressure * dblPressure * dblPressure * dblPressure * dblTemperature * dblTemperature * dblTemperature * dblTemperature

            ' The fifth power of pressure, using row f.
            Pressurewrk = Coefficients.f0 * dblPressure * dblPressure * dblPressure * dblPressure * dblPressure + _
                            Coefficients.f1 * dblPressure * dblPressure * dblPressure * dblPressure * dblPressure * dblTemperature + _
                            Coefficients.f2 * dblPressure * dblPressure * dblPressure * dblPressure * dblPressure * dblTemperature * dblTemperature + _
                            Coefficients.f3 * dblPressure * dblPressure * dblPressure * dblPressure * dblPressure * dblTemperature * dblTemperature * dblTemperature + _
                            Coefficients.f4 * dblPressure * dblPressure * dblPressure * dblPressure * dblPressure * dblTemperature * dblTemperature * dblTemperature * dblTemperature

            ' Math.Round here uses banker's rounding, so an exact half at the third decimal goes
            ' to the even digit.
            CalculateGaugePressure = Math.Round(Temperature2 + Pressure2 + Pressure3 + Pressure4 + Pressure5 + Pressurewrk, 2)
        Else
            CalculateGaugePressure = 0.0R
        End If
    End Function

    ''' <summary>
    ''' Fourth-order polynomial in raw temperature using the t row, rounded to one decimal. Example:
    ''' with t0 = -40, t1 = 0.01, all others 0 and ADCTemperature 5000, the result is -40 + 50 =
    ''' 10.0.
    ''' </summary>
    Friend Function CalculateGaugeTemperature(ByVal ADCTemperature As Integer, ByVal Coefficients As CalibrationCoeffients_Type) As Double
        On Error Resume Next
        Dim dblTemperature As Double

        dblTemperature = Convert.ToDouble(ADCTemperature)

        If Coefficients.CoefficientHeaderVersion > 0US Then
            CalculateGaugeTemperature = Math.Round(Coefficients.t0 + _
                                                Coefficients.t1 * dblTemperature + _
                                                Coefficients.t2 * dblTemperature * dblTemperature + _
                                                Coefficients.t3 * dblTemperature * dblTemperature * dblTemperature + _
                                                Coefficients.t4 * dblTemperature * dblTemperature * dblTemperature * dblTemperature, 1)
        Else
            ' Same version 0 rule as the pressure calculation.
            CalculateGaugeTemperature = 0.0R
        End If
    End Function
#End Region

End Module
