Imports System.Math

Partial Module modViewSignals

    ''' <summary>
    ''' The FIR band-pass used when a filter ID cannot be read.
    ''' </summary>
    Friend Const cstDefaultFIRFilterVectorID As String = "BP201PTS 13-21"

    ''' <summary>
    ''' Band-pass filters DataPoints with the FIR vector named by strFIRFilterVectorID and rescales
    ''' the result to ReScaleMax. The ID reads "BP&lt;taps&gt;PTS &lt;low&gt;-&lt;high&gt;", for example
    ''' "BP201PTS 13-21": 201 taps passing 13 to 21 Hz. The vector is a Hamming-windowed sinc pair
    ''' from CreateBandpassFilter, designed for the default sample rate cstSamplesPerSecond. The
    ''' convolution is centred on each sample, so the output keeps the input's width and timing;
    ''' samples outside the array count as zero. An ID that cannot be read gives the default
    ''' filter. BandPassFilteredData is resized only when it is shorter than DataPoints.
    ''' </summary>
    Friend Sub ApplyBandPassFilter(ByVal DataPoints() As Double, ByRef BandPassFilteredData() As Double, ByVal ReScaleMax As Double, ByVal strFIRFilterVectorID As String)
        Dim Taps As Short
        Dim LowCutoff, HighCutoff As Single
        Dim FilterVector() As FilterElement_Type
        Dim Filtered() As Double
        Dim Count As Integer
        Dim HalfLength As Integer
        Dim n, k, Index As Integer
        Dim Sum As Double

        If DataPoints Is Nothing Then Exit Sub
        Count = DataPoints.Length
        If Count = 0 Then Exit Sub

        If Not ReadFIRFilterVectorID(strFIRFilterVectorID, Taps, LowCutoff, HighCutoff) Then
            ReadFIRFilterVectorID(cstDefaultFIRFilterVectorID, Taps, LowCutoff, HighCutoff)
        End If

        ' CreateBandpassFilter makes an odd length (201 stays 201, 200 becomes 201); the centre tap
        ' is HalfLength.
        FilterVector = CreateBandpassFilter(Taps, 1.0, HighCutoff, cstSamplesPerSecond, "Hamming", LowCutoff, HighCutoff, "BP")
        HalfLength = (FilterVector.Length - 1) \ 2

        ReDim Filtered(Count - 1)
        For n = 0 To Count - 1
            Sum = 0
            For k = 0 To FilterVector.Length - 1
                Index = n + k - HalfLength
                If Index >= 0 AndAlso Index < Count Then Sum = Sum + FilterVector(k).VectorValue * DataPoints(Index)
            Next k
            Filtered(n) = Sum
        Next n

        ReScaleValues(ReScaleMax, Filtered, Count)

        If BandPassFilteredData Is Nothing OrElse BandPassFilteredData.Length < Count Then ReDim BandPassFilteredData(Count - 1)
        Array.Copy(Filtered, BandPassFilteredData, Count)
    End Sub

    ''' <summary>
    ''' Reads "BP&lt;taps&gt;PTS &lt;low&gt;-&lt;high&gt;" (case and spaces ignored). False when the text
    ''' does not have that form, the taps are not between 3 and 2001, or the band is not 0 &lt; low
    ''' &lt; high &lt; half the sample rate.
    ''' </summary>
    Private Function ReadFIRFilterVectorID(ByVal strFIRFilterVectorID As String, ByRef Taps As Short, ByRef LowCutoff As Single, ByRef HighCutoff As Single) As Boolean
        Dim strID As String
        Dim PtsPosition As Integer
        Dim Band() As String
        Dim TapCount, Low, High As Double

        If strFIRFilterVectorID Is Nothing Then Return False
        strID = strFIRFilterVectorID.Replace(" ", "").ToUpperInvariant()
        If Not strID.StartsWith("BP") Then Return False
        PtsPosition = strID.IndexOf("PTS")
        If PtsPosition < 3 Then Return False
        Band = strID.Substring(PtsPosition + 3).Split("-"c)
        If Band.Length <> 2 Then Return False
        If Not Double.TryParse(strID.Substring(2, PtsPosition - 2), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, TapCount) Then Return False
        If Not Double.TryParse(Band(0), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Low) Then Return False
        If Not Double.TryParse(Band(1), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, High) Then Return False
        If TapCount < 3 OrElse TapCount > 2001 OrElse Low <= 0 OrElse High <= Low OrElse High >= cstSamplesPerSecond / 2 Then Return False

        Taps = CShort(TapCount)
        LowCutoff = CSng(Low)
        HighCutoff = CSng(High)
        Return True
    End Function

    ''' <summary>
    ''' The modified Bessel function of the first kind, order zero, I0(x) = sum over k of
    ''' ((x / 2)^k / k!)^2, used by the Kaiser-Bessel window in CreateBandpassFilter. I0(0) = 1; the
    ''' series is summed until a term no longer changes the total.
    ''' </summary>
    Friend Function Bessel(ByVal x As Double) As Double
        Dim Sum As Double = 1.0
        Dim Term As Double = 1.0
        Dim HalfX As Double = x / 2
        Dim k As Integer = 1
        Do
            Term = Term * (HalfX / k) * (HalfX / k)
            Sum = Sum + Term
            k = k + 1
        Loop While Term > Sum * 1.0E-16 AndAlso k < 1000
        Return Sum
    End Function

End Module
