' Smooths a sampled signal by convolving it with a fixed table of integer coefficients, then hands
' the result to ReScaleValues for amplitude scaling. Both routines follow the same steps. They
' zero-pad a working buffer by half a filter length on each side, copy the input between the pads
' after rounding each sample to an integer, and slide the coefficient table across it so each
' output is centred on its matching input. SKFilter picks one of two tables by ID and can clamp
' negatives to zero, while ApplyLowPassFilter takes absolute values first and always uses the
' first table. Both depend on the module constants cstFilterLength and cstMaximumSignalPoints.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module modViewSignals

    ''' <summary>
    ''' The caller must supply at least cstMaximumSignalPoints - cstFilterLength input samples and
    ''' an output array of at least that size. Only that many leading samples are filtered, and only
    ''' that many outputs are written.
    ''' </summary>
    Friend Sub SKFilter(ByVal DataPoints() As Double, ByRef LowPassFilteredData() As Double, ByVal ReScaleMax As Double, Optional ByVal strFilterVectorID As String = "201LP5", Optional ByVal boolCutoffAtZero As Boolean = False)

        ' General filters by convolution with a symmetric filter vector
        ' Reference: Steven W. Smith 1999, Digital Signal Processing: A Practical Guide for Engineers and Scientists
        ' In low pass mode, requires filter vector set that includes
        '               Center value
        '  FilterVectorLength/2 values before center
        '  FilterVectorLength/2 values after center
        ' Located in array
        '  0..FilterVectorLength/2 -1 before center
        '  FilterVectorLength/2 +1..FilterVectorLength after MidpointOffset (Len/2 = Ubound/2)
        ' This is ideally suited to symetric filters, such as Gaussian

        'DataPoints = Raw data input array
        'LowPassFilteredData = Filtered data output array
        'ReScaleMax = Filtered data will be ReScaled to this Value amplitude
        'Filter Vectors are for Symetrical Filters and length 201

        On Error GoTo errHandler

        ' Each output's integer-coefficient sum is divided by this value before rescaling.
        Dim cstFilterVectorScale As Double = 32768
        Dim intFilterVectorHalfLength As UShort
        Dim intMidPointOffset As Short
        Dim intEndControlPos As UShort
        Dim intLPF As Short
        Dim intLPFEndPos As UShort
        Dim intStartPoint As Short
        Dim intLPC As Short
        Dim dblLPFilter As Double
        ' Holds cstFilterLength + cstMaximumSignalPoints + 1 elements, which is enough for the
        ' left pad, the copied samples and the right pad.
        Dim dblNewSignal(cstFilterLength + cstMaximumSignalPoints) As Double

        ' Static, so this 201-entry table is built once and kept between calls. Its largest value
        ' is the middle entry, and the two halves mirror each other.
        Static cstLowPass201Pt5 As Double() = {8, 8, 8, 8, 7, 6, 5, 3, 1, -1, -4, -6, -9, -11, -14, -16, -17, -18, -18, -17, -15, -12, _
        -9, -4, 2, 8, 14, 21, 28, 34, 39, 42, 45, 45, 43, 39, 32, 23, _
        12, 0, -15, -30, -45, -59, -73, -84, -92, -97, -98, -95, -86, -73, -55, -32, _
        -6, 23, 53, 84, 114, 142, 165, 183, 195, 198, 193, 178, 154, 120, 77, 27, _
        -30, -91, -154, -216, -275, -327, -370, -401, -417, -415, -394, -352, -288, -201, -93, 35, _
        183, 346, 523, 709, 900, 1093, 1281, 1461, 1628, 1778, 1906, 2009, 2085, 2132, 2147, 2132, _
        2085, 2009, 1906, 1778, 1628, 1461, 1281, 1093, 900, 709, 523, 346, 183, 35, -93, -201, _
        -288, -352, -394, -415, -417, -401, -370, -327, -275, -216, -154, -91, -30, 27, 77, 120, _
        154, 178, 193, 198, 195, 183, 165, 142, 114, 84, 53, 23, -6, -32, -55, -73, _
        -86, -95, -98, -97, -92, -84, -73, -59, -45, -30, -15, 0, 12, 23, 32, 39, _
        43, 45, 45, 42, 39, 34, 28, 21, 14, 8, 2, -4, -9, -12, -15, -17, _
        -18, -18, -17, -16, -14, -11, -9, -6, -4, -1, 1, 3, 5, 6, 7, 8, _
        8, 8, 8}

        ' A second table with the same 201-entry mirrored layout, selected by the ID "201LP16".
        Static cstLowPass201Pt16 As Double() = {1, 1, 0, 0, -1, -2, -2, -3, -4, -5, -6, -7, -8, -9, -10, -12, _
                                                -13, -15, -16, -18, -20, -22, -24, -26, -28, -30, -32, -34, -36, -38, -39, -41, _
                                                -42, -44, -45, -46, -46, -47, -47, -46, -46, -44, -43, -40, -38, -34, -30, -26, _
                                                -21, -15, -8, -1, 7, 15, 25, 35, 45, 57, 69, 82, 96, 110, 125, 140, _
                                                157, 173, 191, 208, 226, 245, 264, 283, 302, 322, 341, 361, 380, 400, 419, 438, _
                                                457, 475, 493, 510, 527, 543, 558, 573, 587, 600, 612, 623, 633, 641, 649, 656, _
                                                661, 666, 669, 670, 671, 670, 669, 666, 661, 656, 649, 641, 633, 623, 612, 600, _
                                                587, 573, 558, 543, 527, 510, 493, 475, 457, 438, 419, 400, 380, 361, 341, 322, _
                                                302, 283, 264, 245, 226, 208, 191, 173, 157, 140, 125, 110, 96, 82, 69, 57, _
                                                45, 35, 25, 15, 7, -1, -8, -15, -21, -26, -30, -34, -38, -40, -43, -44, _
                                                -46, -46, -47, -47, -46, -46, -45, -44, -42, -41, -39, -38, -36, -34, -32, -30, _
                                                -28, -26, -24, -22, -20, -18, -16, -15, -13, -12, -10, -9, -8, -7, -6, -5, _
                                                -4, -3, -2, -2, -1, 0, 0, 1, 1}

        intFilterVectorHalfLength = CUShort(cstFilterLength \ 2)
        ' This is the number of samples filtered and written. cstMaximumSignalPoints must be at
        ' least cstFilterLength, or the CUShort conversion overflows.
        intEndControlPos = CUShort(cstMaximumSignalPoints - cstFilterLength)
        intLPFEndPos = CUShort(cstFilterLength)
        ' Uses floating division, so CShort rounds a .5 to even: 203/2 gives 102 while 203\2 gives
        ' 101. For even lengths both results equal cstFilterLength \ 2.
        intMidPointOffset = CShort(cstFilterLength / 2)

        ' The left pad of zeros makes the earliest outputs convolve against silence.
        For intLPC = 0 To (intMidPointOffset - 1)
            dblNewSignal(intLPC) = 0
        Next intLPC
        ' For an even length, the right pad ends at cstMaximumSignalPoints - 1, which is the
        ' highest index the inner loop reads.
        For intLPC = (intMidPointOffset + intEndControlPos) To (2 * intMidPointOffset + intEndControlPos - 1)
            dblNewSignal(intLPC) = 0
        Next intLPC

        For intLPC = intMidPointOffset To (intEndControlPos + intMidPointOffset - 1)
            ' CInt rounds each sample to the nearest integer, with halves going to even (2.5
            ' becomes 2, 3.5 becomes 4), so fractions are dropped before filtering.
            dblNewSignal(intLPC) = CInt(DataPoints(intLPC - intMidPointOffset))
        Next intLPC

        ' Both terms equal cstFilterLength \ 2, so this is always 0 and the window for output i
        ' starts at buffer index i.
        intStartPoint = CShort(intFilterVectorHalfLength - intLPFEndPos \ 2)

        ' Example with cstFilterLength 200: output 0 sums coefficients 0..200 against buffer
        ' 0..200. Buffer 100 holds DataPoints(0), so the centre coefficient lands on it, and the
        ' 100 coefficients before it meet zeros.
        For intLPC = 0 To (intEndControlPos - 1)
            dblLPFilter = 0
            ' Inclusive bounds take cstFilterLength + 1 coefficients, so the 201-entry tables need
            ' cstFilterLength to be at most 200.
            For intLPF = 0 To intLPFEndPos
                ' An ID matching neither case adds nothing, leaving every output at 0 before
                ' rescaling.
                Select Case strFilterVectorID
                    Case "201LP5"
                        dblLPFilter = dblLPFilter + (cstLowPass201Pt5(intLPF) * dblNewSignal(intLPC + intStartPoint + intLPF))
                    Case "201LP16"
                        dblLPFilter = dblLPFilter + (cstLowPass201Pt16(intLPF) * dblNewSignal(intLPC + intStartPoint + intLPF))
                End Select

            Next intLPF
            If boolCutoffAtZero = False Then
                LowPassFilteredData(intLPC) = dblLPFilter / cstFilterVectorScale
            Else
                ' The tables hold negative coefficients, so even non-negative input can filter to
                ' a negative value. This option clamps such values to 0.
                LowPassFilteredData(intLPC) = Math.Max(0, dblLPFilter / cstFilterVectorScale)
            End If

        Next intLPC

        ' Passes the target amplitude and the count of outputs the loop filled.
        ReScaleValues(ReScaleMax, LowPassFilteredData, intEndControlPos)

        Exit Sub

errHandler:
        ' Resume Next continues at the statement after the one that failed, so a failing index or
        ' conversion skips only that step and the routine returns without raising.
        Resume Next


    End Sub

    ''' <summary>
    ''' Runs the same convolution as SKFilter with the "201LP5" table and no clamping, but first
    ''' replaces each input sample with its absolute value.
    ''' </summary>
    Friend Sub ApplyLowPassFilter(ByVal DataPoints() As Double, ByRef LowPassFilteredData() As Double, ByVal ReScaleMax As Double)

        'assumes absolute values

        ' DataPoints = Raw data input array
        ' LowPassFilteredData = Filtered data output array
        ' ReScaleMax = Filtered data will be ReScaled to this Value amplitude

        On Error GoTo errHandler

        Dim cstFilterVectorScale As Double = 32768
        Dim intFilterVectorHalfLength As UShort
        Dim intMidPointOffset As Short
        Dim intEndControlPos As UShort
        Dim intLPF As Short
        Dim intLPFEndPos As UShort
        Dim intStartPoint As Short
        Dim intLPC As Short
        Dim dblLPFilter As Double
        Dim dblNewSignal(cstFilterLength + cstMaximumSignalPoints) As Double

        Static cstLowPass201Pt5 As Double() = {8, 8, 8, 8, 7, 6, 5, 3, 1, -1, -4, -6, -9, -11, -14, -16, -17, -18, -18, -17, -15, -12, _
        -9, -4, 2, 8, 14, 21, 28, 34, 39, 42, 45, 45, 43, 39, 32, 23, _
        12, 0, -15, -30, -45, -59, -73, -84, -92, -97, -98, -95, -86, -73, -55, -32, _
        -6, 23, 53, 84, 114, 142, 165, 183, 195, 198, 193, 178, 154, 120, 77, 27, _
        -30, -91, -154, -216, -275, -327, -370, -401, -417, -415, -394, -352, -288, -201, -93, 35, _
        183, 346, 523, 709, 900, 1093, 1281, 1461, 1628, 1778, 1906, 2009, 2085, 2132, 2147, 2132, _
        2085, 2009, 1906, 1778, 1628, 1461, 1281, 1093, 900, 709, 523, 346, 183, 35, -93, -201, _
        -288, -352, -394, -415, -417, -401, -370, -327, -275, -216, -154, -91, -30, 27, 77, 120, _
        154, 178, 193, 198, 195, 183, 165, 142, 114, 84, 53, 23, -6, -32, -55, -73, _
        -86, -95, -98, -97, -92, -84, -73, -59, -45, -30, -15, 0, 12, 23, 32, 39, _
        43, 45, 45, 42, 39, 34, 28, 21, 14, 8, 2, -4, -9, -12, -15, -17, _
        -18, -18, -17, -16, -14, -11, -9, -6, -4, -1, 1, 3, 5, 6, 7, 8, _
        8, 8, 8}

        intFilterVectorHalfLength = CUShort(cstFilterLength \ 2)
        intEndControlPos = CUShort(cstMaximumSignalPoints - cstFilterLength)
        intLPFEndPos = CUShort(cstFilterLength)
        intMidPointOffset = CShort(cstFilterLength / 2)

        For intLPC = 0 To (intMidPointOffset - 1)
            dblNewSignal(intLPC) = 0
        Next intLPC
        For intLPC = (intMidPointOffset + intEndControlPos) To (2 * intMidPointOffset + intEndControlPos - 1)
            dblNewSignal(intLPC) = 0
        Next intLPC

        For intLPC = intMidPointOffset To (intEndControlPos + intMidPointOffset - 1)
            ' Math.Abs is applied before CInt, so -2.6 becomes 3. The output can still go negative
            ' through the negative coefficients.
            dblNewSignal(intLPC) = CInt(Math.Abs(DataPoints(intLPC - intMidPointOffset)))
        Next intLPC

        ' As in SKFilter, this evaluates to 0.
        intStartPoint = CShort(intFilterVectorHalfLength - intLPFEndPos \ 2)

        For intLPC = 0 To (intEndControlPos - 1)
            dblLPFilter = 0
            For intLPF = 0 To intLPFEndPos
                dblLPFilter = dblLPFilter + (cstLowPass201Pt5(intLPF) * dblNewSignal(intLPC + intStartPoint + intLPF))
            Next intLPF
            LowPassFilteredData(intLPC) = dblLPFilter / cstFilterVectorScale
        Next intLPC

        ReScaleValues(ReScaleMax, LowPassFilteredData, intEndControlPos)

        Exit Sub

errHandler:
        ' Errors are handled the same way as in SKFilter.
        Resume Next
    End Sub
End Module
