Imports System.IO
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Math

Partial Module modViewSignals

    Friend cstSamplesPerSecond As Single = 488.281
    Friend cstMinSamplesPerSecond As Single = 1
    Friend cstMaxSamplesPerSecond As Single = 2500
    Friend cstFixedShotLength As Short = 30
    Friend cstAveragePoints = 99
    Friend cstFilterLength = 200
    Friend cstLargeFilterLength = 500
    ''' <summary>
    ''' With the default rate this is (488 + 1) * 32 + 2 * 500 + 1 = 16649 points, which keeps the
    ''' Short loop counters in the filter routines below 32767.
    ''' </summary>
    Friend cstMaximumSignalPoints As Integer = CInt((Truncate((cstSamplesPerSecond)) + 1) * 32 + 2 * cstLargeFilterLength + 1)
    Private Const PI2 As Double = 2 * Math.PI


    ''' <summary>
    ''' The interval is clipped to the array bounds. If Index lies past the upper bound, no sample
    ''' is read and 0 is returned.
    ''' </summary>
    Friend Function FindDataIntervalMax(ByVal PassedData() As Double, ByVal Index As Integer, ByVal IntervalSize As Integer, ByVal ValueType As Short) As Double
        'returns max value in an interval
        'if ValueType is positive returns max value
        'if ValueType is negative returns min value

        Dim sngPeak As Double
        Dim LowPoint As Integer
        Dim HighPoint As Integer
        Dim i As Integer

        ' Because the peak starts at 0, a stretch of only negative samples gives 0 for ValueType >
        ' 0, and only positive samples gives 0 for ValueType < 0.
        sngPeak = 0

        'guarantees LowPoint >= dataarray.lowerbound(0)
        LowPoint = Math.Max(Index, PassedData.GetLowerBound(0))

        'guarantees HighPoint <= dataarray.uperbound(0)
        HighPoint = Math.Min(Index + IntervalSize - 1, PassedData.GetUpperBound(0))

        'found max or min
        For i = LowPoint To HighPoint Step 1
            Select Case ValueType
                Case Is > 0
                    If PassedData(i) > sngPeak Then
                        sngPeak = PassedData(i)
                    End If
                Case Is < 0
                    If PassedData(i) < sngPeak Then
                        sngPeak = PassedData(i)
                    End If
                Case Else
                    If Math.Abs(PassedData(i)) > sngPeak Then
                        sngPeak = Math.Abs(PassedData(i))
                    End If
            End Select
        Next

        Return sngPeak
    End Function


    ''' <summary>
    ''' Returns an odd number of taps whose VectorValue fields form a kernel that is symmetric about
    ''' index d. An even flen yields flen + 1 taps.
    ''' </summary>
    Friend Function CreateBandpassFilter(ByVal flen As Short, ByVal fg As Double, ByVal fco As Single, ByVal sps As Single, ByVal wfc As String, ByVal flo As Single, ByVal fup As Single, ByVal strPassType As String) As FilterElement_Type()

        'to create bhigh- and lowpass filters that match DASY, enter...
        '   wfc = "None", set the lower fco=fup and enter FALSE for boolRescaleValues. applied to data this will give a true lowpass
        '   wfc = "None". set the upper fco=flow and enter FALSE for boolRescaleValues. applied to data this will give a true highpass
        'to create windowed, lowpass filters that match DISPLAY.exe, enter...
        '   TRUE for boolRescaleValues
        'wfc = "None" will give a lowpass filter from DC to the 3dB point = 0.5(fco). the filter length is 150, use 150/sampling frequency for duration of dirac pulse
        Dim n As Short
        Dim i As Short
        Dim d, FL As Short
        Dim m() As FilterElement_Type

        'need odd number of data points to work with...
        If flen Mod 2 = 0 Then
            ' An odd length gives one centre tap. For example 200 becomes 201, so d = 100.
            flen = flen + 1
        End If

        d = CShort((flen - 1) \ 2)
        ReDim m(flen - 1)

        'builds weighted filter function...poles at 1
        For n = 0 To d
            If n = 0 Then
                ' The centre uses 0.001 so the sinc terms below never divide by zero. The result
                ' is close to the limit 2 * fg * fco / sps times the window.
                m(n).VectorPoint = 0.001
            Else
                m(n).VectorPoint = n
            End If
            If m(n).VectorPoint > d Then
                m(n).WindowFunction = 0
            Else
                ' A wfc that matches no case leaves WindowFunction unassigned by this Select.
                Select Case wfc
                    Case "Hamming"
                        m(n).WindowFunction = 0.54 + 0.46 * Cos(PI2 * m(n).VectorPoint / (flen - 1))
                    Case "Hanning"
                        m(n).WindowFunction = 0.5 * (1 + Cos(PI2 * m(n).VectorPoint / (flen - 1)))
                    Case "Triangle"
                        m(n).WindowFunction = 1 - Abs(1 - 2 * m(n).VectorPoint / (flen - 1))
                    Case "Welch"
                        m(n).WindowFunction = 1 - (m(n).VectorPoint - 0.5 * (flen - 2)) / (0.5 * (flen ^ 2))
                    Case "Gaussian"
                        m(n).WindowFunction = E ^ (-19.634954084936208 * m(n).VectorPoint ^ 2 / (flen - 1) ^ 2)
                    Case "Blackman"
                        m(n).WindowFunction = 0.42 + 0.5 * Cos(PI2 * m(n).VectorPoint / (flen - 1)) + 0.08 * Cos(4 * Math.PI * m(n).VectorPoint / (flen - 1))
                    Case "Parzen"
                        m(n).WindowFunction = 1 - Abs((m(n).VectorPoint - 0.5 * (flen - 1)) / (0.5 * flen))
                    Case "Bartlett"
                        m(n).WindowFunction = 1 - Abs(m(n).VectorPoint) / (flen - 1)
                    Case "Connes"
                        m(n).WindowFunction = (1 - m(n).VectorPoint ^ 2 / (flen - 1) ^ 2) ^ 2
                    Case "Kaiser-Bessel"
                        If m(n).VectorPoint >= 0 And m(n).VectorPoint <= (flen - 1) / 2 Then
                            m(n).WindowFunction = (Bessel(CDbl(((flen - 1) / 2 * (Sqrt(1 - 2 * m(n).VectorPoint / (flen - 1)) ^ 2))))) / (Bessel(CDbl(((flen - 1) / 2))))
                        Else
                            m(n).WindowFunction = 0
                        End If
                    Case "Blackman-Harris"
                        m(n).WindowFunction = 0.36 - 0.49 * Cos(Math.PI * m(n).VectorPoint / (flen - 1)) + 0.14 * Cos(PI2 * m(n).VectorPoint / (flen - 1)) - 0.01 * Cos(3 * Math.PI * m(n).VectorPoint / (flen - 1))
                    Case "Flat-Top"
                        m(n).WindowFunction = 0.3635819 - 0.4891775 * Cos(PI2 * m(n).VectorPoint / (flen - 1)) + 0.1365995 * Cos(4 * Math.PI * m(n).VectorPoint / (flen - 1)) - 0.0106411 * Cos(6 * Math.PI * m(n).VectorPoint / (flen - 1))
                    Case "Blackman-Nuttall"
                        m(n).WindowFunction = 1 - 1.93 * Cos(PI2 * m(n).VectorPoint / (flen - 1)) + 1.29 * Cos(4 * Math.PI * m(n).VectorPoint / (flen - 1)) - 0.388 * Cos(6 * Math.PI * m(n).VectorPoint / (flen - 1)) + 0.028 * Cos(8 * Math.PI * m(n).VectorPoint / (flen - 1))
                    Case "None"
                        m(n).WindowFunction = 1
                End Select
            End If

            ' This is a windowed sinc with its cutoff at fco as a fraction of sps.
            m(n).Lowpass = fg * m(n).WindowFunction * Sin(PI2 * m(n).VectorPoint * fco / sps) / (Math.PI * m(n).VectorPoint)

            ' Negating odd taps multiplies the kernel by (-1)^n, which mirrors the lowpass
            ' response about half the sampling rate.
            If n Mod 2 = 0 Then
                m(n).Highpass = m(n).Lowpass
            Else
                m(n).Highpass = m(n).Lowpass * (-1)
            End If

            ' This is the difference of two lowpass sincs with cutoffs fup and flo.
            m(n).Bandpass = fg * m(n).WindowFunction / Math.PI / m(n).VectorPoint * (Sin(PI2 * fup * m(n).VectorPoint / sps) - Sin(PI2 * flo * m(n).VectorPoint / sps))
        Next n

        'converts filter function into frequency response
        i = 0
        ' These loops read only Lowpass, Highpass and Bandpass, never VectorValue, so writing into
        ' the same elements corrupts no source. With flen 5 the result is h2, h1, h0, h1, h2.
        For FL = d To 0 Step -1
            Select Case strPassType
                Case "LP"
                    m(i).VectorValue = m(FL).Lowpass
                Case "HP"
                    m(i).VectorValue = m(FL).Highpass
                Case Else
                    m(i).VectorValue = m(FL).Bandpass
            End Select
            i = i + 1
        Next FL

        i = 1
        For FL = d + 1 To flen - 1
            Select Case strPassType
                Case "LP"
                    m(FL).VectorValue = m(i).Lowpass
                Case "HP"
                    m(FL).VectorValue = m(i).Highpass
                Case Else
                    m(FL).VectorValue = m(i).Bandpass
            End Select
            i = i + 1
        Next FL

        Return m

    End Function

    ''' <summary>
    ''' CutoffFilteredData must hold 2 * delay + nx elements, which is 16649 for flen 200. CInt
    ''' rounds each copied absolute value to a whole number.
    ''' </summary>
    Friend Sub ApplyDynamicFilter_HighLowPass(ByVal DataPoints() As Double, ByRef CutoffFilteredData() As Double, ByVal ReScaleMax As Double, ByVal flen As Short, ByVal fg As Integer, ByVal fco As Single, ByVal sps As Single, ByVal wfc As String, ByVal flo As Single, ByVal fup As Single, ByVal boolRescaleValues As Boolean, ByVal strPassType As String)
        'highpass filter for removing x-axis shifts, puts filtered data based to Y=0
        'convolution function
        '    delay = flen / 2
        '    nx = length of vector - flen
        'conducts convolution with one loop and move filter within the loop
        'limits external filter shifts
        'convolution limits inner filter shift
        Dim FilterBuild() As FilterElement_Type
        Dim n As Short
        Dim rescaleFactor As Double
        Dim delay As Short
        Dim ny, nx As UShort
        Dim extraFilterTaps As UShort


        ' Any error, such as an index outside a short array, skips that statement and the routine
        ' carries on without raising anything to the caller.
        On Error Resume Next

        FilterBuild = CreateBandpassFilter(flen, fg, fco, sps, wfc, flo, fup, strPassType)

        rescaleFactor = &H8000

        '********************************************
        'used for zero phase filter.
        extraFilterTaps = CUShort(flen \ 2)
        ' For flen 200, nx = 16649 - 200 = 16449.
        nx = CUShort(cstMaximumSignalPoints - flen)
        ny = CUShort(flen - 1)

        ' CShort rounds halves to even, so flen 200, 201 and 199 all give 100.
        delay = CShort(flen / 2)

        'fill points before filter conditions to prevent glitches in segmented file applications
        For n = 0 To delay - 1
            CutoffFilteredData(n) = 0
        Next

        'fill points after filter conditions to prevent glitches in segmented file applications
        For n = CShort(delay + nx) To CShort(2 * delay + nx - 1)
            CutoffFilteredData(n) = 0
        Next

        'processes traces for non-hilbert transform
        For n = delay To nx + delay - 1
            CutoffFilteredData(n) = CInt(Abs(DataPoints(n - delay)))
        Next

        'clean up
        Array.Clear(FilterBuild, 0, flen)
        FilterBuild = Nothing

    End Sub

    Friend Sub ApplyDynamicFilter(ByRef DynamicFilteredData() As Double, ByVal ReScaleMax As Double, ByVal flen As Short, ByVal fg As Double, ByVal fco As Single, ByVal sps As Single, ByVal wfc As String, ByVal flo As Single, ByVal fup As Single, ByVal boolRescaleValues As Boolean, ByVal strPassType As String)
        'highpass filter for removing x-axis shifts, puts filtered data based to Y=0
        'convolution function
        '    delay = flen / 2
        '    nx = length of vector - flen
        'conducts convolution with one loop and move filter within the loop
        'limits external filter shifts
        'convolution limits inner filter shift
        Dim FilterBuild() As FilterElement_Type
        Dim n, i As Short
        Dim rSum As Double
        Dim rescaleFactor As Double
        Dim delay As Short
        Dim ny, nx As UShort
        Dim extraFilterTaps As UShort
        Dim tempData() As Double
        Dim iTrace As Integer

        On Error Resume Next

        iTrace = DynamicFilteredData.Length

        ' An empty trace is returned unchanged.
        If iTrace = 0 Then Exit Sub
        ReDim tempData(iTrace - 1)

        ' The loops below overwrite DynamicFilteredData while the convolution still reads the
        ' input, so the input is copied first.
        CopyTraceData(DynamicFilteredData, tempData, iTrace, 0, 0)

        FilterBuild = CreateBandpassFilter(flen, fg, fco, sps, wfc, flo, fup, strPassType)

        rescaleFactor = &H8000

        '********************************************
        'used for zero phase filter.
        extraFilterTaps = CUShort(flen \ 2)
        nx = CUShort(cstMaximumSignalPoints - flen)
        ny = CUShort(flen - 1)

        delay = CShort(flen / 2)

        'fill points before filter conditions to prevent glitches in segmented file applications
        For n = 0 To delay - 1
            DynamicFilteredData(n) = 0
        Next

        'fill points after filter conditions to prevent glitches in segmented file applications
        For n = CShort(delay + nx) To CShort(2 * delay + nx - 1)
            DynamicFilteredData(n) = 0
        Next

        'processes traces for non-hilbert transform
        For n = delay To nx + delay - 1
            DynamicFilteredData(n) = Abs(tempData(n - delay))
        Next


        'the loop below is used for zero phase but isn't required for min or max phase
        'shift array delay points to the left
        delay = CShort(extraFilterTaps - ny \ 2)
        For n = 0 To nx - 1
            rSum = 0
            ' This reads tempData up to index nx - 1 + delay + ny, which is 16648 for flen 200, so
            ' the trace should hold cstMaximumSignalPoints samples.
            For i = 0 To CShort(ny) '***order of operation is mult then add!
                rSum = rSum + FilterBuild(i).VectorValue * tempData(CShort(n + delay) + i)
            Next
            ' Dividing by &H8000 (32768) scales the sum back down. Math.Round rounds halves to
            ' even.
            DynamicFilteredData(n) = Math.Round(rSum / rescaleFactor)
        Next

        'alternative to DynamicFilteredData = RShift(i,extraFilterTaps)!
        delay = CShort(ny \ 2)
        ' Walking backwards moves each element before the right shift can overwrite it. With flen
        ' 200 the shift is 99; the first delay points, left with no filtered value, are cleared.
        For n = CShort(nx - 1 - delay) To 0 Step -1
            DynamicFilteredData(n + delay) = DynamicFilteredData(n)
        Next
        Array.Clear(DynamicFilteredData, 0, delay)

        delay = CShort(UBound(DynamicFilteredData))
        ' Everything from index nx - 1 to the end of the array is cleared.
        For i = CShort(nx - 1) To delay
            DynamicFilteredData(i) = 0
        Next

        If boolRescaleValues Then ReScaleValues(ReScaleMax, DynamicFilteredData, nx)

        'clean up
        Array.Clear(FilterBuild, 0, flen)
        FilterBuild = Nothing
        Array.Clear(tempData, 0, iTrace)
        tempData = Nothing
        GC.Collect()

    End Sub

End Module
