Imports System.Math

''' <summary>
''' Marks on an acoustic shot: the start of data (where the shot's signal rises out of its noise),
''' the fluid kick (the echo from the fluid level, after the start), and the peak and valley
''' searches the trace treatments use. Every result is a sample index into the traces. The start
''' reads the StartDetect_* settings written by dxfrmDetectStartOptions; the kick detectors get
''' their options from the caller, except the slope-line settings (KickDetect_BackwardSlope*SK),
''' which only dxfrmDetectKickOptions writes and which are read here.
''' </summary>
Module modDetect

    ''' <summary>
    ''' In the repeat check, a peak near the folded-back location only counts as the real kick when
    ''' it stands this many times above the mean level of the trace around it. A kick is a lone
    ''' burst; the collar echoes around the folded-back location of a real kick form a steady train
    ''' that never stands out this far.
    ''' </summary>
    Private Const cstRepeatStandOutFactor As Double = 2.0

#Region "Start of data"
    ''' <summary>
    ''' Finds the start of data by the method in StartDetect_DetectionMethod:
    ''' FIRSTPOINT gives 0; FIXEDLOCATION gives StartDetect_FixedLocation seconds; LOUDESTNOISE
    ''' gives the largest raw value in the StartDetect_StartWindow seconds that follow the first
    ''' StartDetect_IgnoreAfterBeginning seconds. SMART-DETECT (any other value) takes the first
    ''' peak of the raw signal that reaches StartDetect_MinimumSignalPercentage (a fraction) times
    ''' its maximum, optionally confirmed in StartFilteredData and worked back to where the signal
    ''' leaves its zero-line. A StartFilteredData that is all zero (not built yet) is not used for
    ''' the confirmation.
    ''' </summary>
    Friend Function DetermineStartOfData(ByVal SampleRate As Single, ByVal DataPoints() As Double, ByVal StartFilteredData() As Double, ByVal TotalDataPoints As Integer) As Integer
        Dim LastIndex As Integer
        Dim FirstIndex As Integer
        Dim Candidate As Integer
        Dim MaxValue As Double
        Dim Threshold As Double
        Dim Window As Integer

        If DataPoints Is Nothing Then Return 0
        LastIndex = Min(TotalDataPoints, DataPoints.Length) - 1
        If LastIndex < 1 Then Return 0

        With My.Settings
            Select Case .StartDetect_DetectionMethod
                Case "FIRSTPOINT"
                    Return 0

                Case "FIXEDLOCATION"
                    Return Min(Max(SecondsToSamples(.StartDetect_FixedLocation, SampleRate), 0), LastIndex)

                Case "LOUDESTNOISE"
                    FirstIndex = Min(Max(SecondsToSamples(.StartDetect_IgnoreAfterBeginning, SampleRate), 0), LastIndex)
                    Return FindLargestValue(DataPoints, FirstIndex, Min(FirstIndex + SecondsToSamples(.StartDetect_StartWindow, SampleRate), LastIndex))

                Case Else
                    ' SMART-DETECT
                    MaxValue = GetAbsMax(DataPoints, 0, LastIndex)
                    If MaxValue = 0 Then Return 0
                    Threshold = MaxValue * .StartDetect_MinimumSignalPercentage
                    Window = Max(SecondsToSamples(.StartDetect_StartKickTraceWindowSeconds, SampleRate), 1)
                    Candidate = FindFirstPeakReaching(DataPoints, 0, LastIndex, Threshold)
                    If Candidate < 0 Then Return 0

                    If .StartDetect_ConfirmStartTrace AndAlso StartFilteredData IsNot Nothing Then
                        Dim TraceLast As Integer = Min(LastIndex, StartFilteredData.Length - 1)
                        Dim TraceMax As Double = GetAbsMax(StartFilteredData, 0, TraceLast)
                        If TraceMax > 0 Then
                            ' Each candidate in turn must have a start-trace value of at least the
                            ' given percentage of that trace's maximum within the window around
                            ' it. If none has, the first candidate stands.
                            Dim Confirmed As Integer = Candidate
                            Do While Confirmed >= 0
                                If GetAbsMax(StartFilteredData, Max(Confirmed - Window, 0), Min(Confirmed + Window, TraceLast)) >= TraceMax * .StartDetect_MinSignalAmplitudePercentage / 100 Then Exit Do
                                Confirmed = FindFirstPeakReaching(DataPoints, Confirmed + 1, LastIndex, Threshold)
                            Loop
                            If Confirmed >= 0 Then Candidate = Confirmed
                        End If
                    End If

                    If .StartDetect_WorkBackwards Then
                        Candidate = WorkBackToZeroLine(DataPoints, Candidate, 0, LastIndex, Candidate - Window, Candidate + Window, _
                                                       .StartDetect_ZeroLineElevationPercentage, .StartDetect_MaxSignalTolerance, _
                                                       .StartDetect_BackwardSlopeType, .StartDetect_BackwardSlopeStartPercentage, .StartDetect_BackwardSlopeStopPercentage)
                    End If
                    Return Candidate
            End Select
        End With
    End Function
#End Region

#Region "Fluid kick"
    ''' <summary>
    ''' Finds the fluid kick in the start-kick filtered trace, between IgnoreSecondsAfterStart and
    ''' BoundarySecondsAfterStart after DataStart: the first peak that reaches PercentOfMax times the
    ''' trace's maximum there, moved on to any greater peak within LookAheadSeconds. With
    ''' CheckForRepeats, a peak near half-way back to the start (within RepeatSearchRadiusSeconds)
    ''' that reaches RepeatSensitivity times the found peak and stands clear of its surroundings
    ''' means the found peak was the kick's repeat, so that earlier peak is taken instead. With
    ''' WorkBackwards the mark goes back to where the kick leaves the zero-line in the data named
    ''' by ZeroCrossingType (RAWSIGNAL = DataPoints, SKFILTER = the start-kick trace, otherwise the
    ''' auto-gained data), raised by ZeroLineElevationPercentage and taken from the left-most point
    ''' within MaxSignalTolerance percent of the maximum around the kick. Returns 0 when there is
    ''' nothing to find.
    ''' </summary>
    Friend Function DetermineFluidKickViaSKFilter(ByVal StartKickFilteredData() As Double, ByVal DataStart As Integer, ByVal SampleRate As Single, _
                                                  ByVal IgnoreSecondsAfterStart As Double, ByVal BoundarySecondsAfterStart As Double, _
                                                  ByVal PercentOfMax As Double, ByVal WorkBackwards As Boolean, ByVal ZeroCrossingType As String, _
                                                  ByVal DataPoints() As Double, ByVal AutoAveragedData() As Double, ByVal TotalDataPoints As Integer, _
                                                  ByVal ZeroLineElevationPercentage As Single, ByVal MaxSignalTolerance As Single, _
                                                  ByVal CheckForRepeats As Boolean, ByVal RepeatSearchRadiusSeconds As Double, _
                                                  ByVal RepeatSensitivity As Double, ByVal LookAheadSeconds As Double) As Integer
        Dim LastIndex As Integer
        Dim FirstIndex As Integer
        Dim Candidate As Integer
        Dim MaxValue As Double
        Dim LookAhead As Integer

        If StartKickFilteredData Is Nothing Then Return 0
        LastIndex = Min(TotalDataPoints, StartKickFilteredData.Length) - 1
        DataStart = Max(DataStart, 0)
        FirstIndex = DataStart + Max(SecondsToSamples(IgnoreSecondsAfterStart, SampleRate), 1)
        LastIndex = Min(LastIndex, DataStart + SecondsToSamples(BoundarySecondsAfterStart, SampleRate))
        If FirstIndex >= LastIndex Then Return 0

        MaxValue = GetAbsMax(StartKickFilteredData, FirstIndex, LastIndex)
        If MaxValue = 0 Then Return 0
        Candidate = FindFirstPeakReaching(StartKickFilteredData, FirstIndex, LastIndex, MaxValue * PercentOfMax)
        If Candidate < 0 Then Return 0
        LookAhead = SecondsToSamples(LookAheadSeconds, SampleRate)
        Candidate = LookAheadForGreaterPeak(StartKickFilteredData, Candidate, LastIndex, LookAhead)

        If CheckForRepeats Then
            Dim FoldedBack As Integer = DataStart + (Candidate - DataStart) \ 2
            Dim Radius As Integer = Max(SecondsToSamples(RepeatSearchRadiusSeconds, SampleRate), 1)
            Dim RepeatFirst As Integer = Max(FoldedBack - Radius, DataStart + 1)
            Dim RepeatLast As Integer = Min(FoldedBack + Radius, Candidate - 1)
            If RepeatFirst < RepeatLast Then
                Dim Earlier As Integer = FindLargestValue(StartKickFilteredData, RepeatFirst, RepeatLast)
                Dim EarlierValue As Double = Abs(StartKickFilteredData(Earlier))
                If EarlierValue > 0 AndAlso EarlierValue >= RepeatSensitivity * Abs(StartKickFilteredData(Candidate)) AndAlso _
                   EarlierValue >= cstRepeatStandOutFactor * GetAbsMean(StartKickFilteredData, Max(Earlier - LookAhead, DataStart), Min(Earlier + LookAhead, LastIndex)) Then
                    Candidate = Earlier
                    FirstIndex = DataStart + 1
                End If
            End If
        End If

        If WorkBackwards Then
            Dim CrossingData() As Double
            Select Case ZeroCrossingType
                Case "RAWSIGNAL" : CrossingData = DataPoints
                Case "SKFILTER" : CrossingData = StartKickFilteredData
                Case Else : CrossingData = AutoAveragedData
            End Select
            ' The area-of-interest runs from where the kick's rise begins in the start-kick trace
            ' (at most half the look-ahead back) to half the look-ahead past the peak.
            Dim RiseStart As Integer = Candidate
            Do While RiseStart > FirstIndex AndAlso Candidate - RiseStart < LookAhead \ 2 AndAlso _
                     Abs(StartKickFilteredData(RiseStart - 1)) < Abs(StartKickFilteredData(RiseStart))
                RiseStart = RiseStart - 1
            Loop
            If CrossingData IsNot Nothing AndAlso CrossingData.Length > LastIndex Then
                Candidate = WorkBackToZeroLine(CrossingData, Candidate, FirstIndex, LastIndex, RiseStart, Candidate + LookAhead \ 2, _
                                               ZeroLineElevationPercentage, MaxSignalTolerance, My.Settings.KickDetect_BackwardSlopeTypeSK, _
                                               My.Settings.KickDetect_BackwardSlopeStartPercentageSK, My.Settings.KickDetect_BackwardSlopeStopPercentageSK)
            End If
        End If
        Return Candidate
    End Function

    ''' <summary>
    ''' Finds the fluid kick in the auto-gained data, between IgnoreSecondsAfterStart and
    ''' BoundarySecondsAfterStart after DataStart: the first peak that reaches PercentOfMax times the
    ''' maximum there and is at least Multiple times the last significant peak before it (one that
    ''' reaches SignificantPeakPercent times that maximum), moved on to any greater peak within
    ''' LookAheadSeconds. When no peak passes, the largest one is taken. With WorkBackwards the mark
    ''' goes back to the zero-crossing in the raw (RAWSIGNAL) or auto-gained data. Returns 0 when
    ''' there is nothing to find.
    ''' </summary>
    Friend Function DetermineFluidKickViaAutogainedData(ByVal DataStart As Integer, ByVal SampleRate As Single, _
                                                        ByVal IgnoreSecondsAfterStart As Double, ByVal BoundarySecondsAfterStart As Double, _
                                                        ByVal PercentOfMax As Double, ByVal WorkBackwards As Boolean, ByVal ZeroCrossingType As String, _
                                                        ByVal DataPoints() As Double, ByVal AutoAveragedData() As Double, ByVal TotalDataPoints As Integer, _
                                                        ByVal Multiple As Short, ByVal SignificantPeakPercent As Double, ByVal LookAheadSeconds As Double) As Integer
        Dim LastIndex As Integer
        Dim FirstIndex As Integer
        Dim Candidate As Integer = -1
        Dim MaxValue As Double
        Dim LastSignificant As Double = 0
        Dim i As Integer
        Dim Value As Double

        If AutoAveragedData Is Nothing Then Return 0
        LastIndex = Min(TotalDataPoints, AutoAveragedData.Length) - 1
        DataStart = Max(DataStart, 0)
        FirstIndex = DataStart + Max(SecondsToSamples(IgnoreSecondsAfterStart, SampleRate), 1)
        LastIndex = Min(LastIndex - 1, DataStart + SecondsToSamples(BoundarySecondsAfterStart, SampleRate))
        If FirstIndex >= LastIndex Then Return 0

        MaxValue = GetAbsMax(AutoAveragedData, FirstIndex, LastIndex)
        If MaxValue = 0 Then Return 0

        ' The significant peaks are followed from the start on, so the first peak after the
        ' ignored stretch is already compared with the one before it.
        For i = DataStart + 1 To LastIndex
            If IsAbsPeak(AutoAveragedData, i) Then
                Value = Abs(AutoAveragedData(i))
                If i >= FirstIndex AndAlso Value >= PercentOfMax * MaxValue AndAlso Value >= Multiple * LastSignificant Then
                    Candidate = i
                    Exit For
                End If
                If Value >= SignificantPeakPercent * MaxValue Then LastSignificant = Value
            End If
        Next i
        If Candidate < 0 Then Candidate = FindLargestValue(AutoAveragedData, FirstIndex, LastIndex)
        Candidate = LookAheadForGreaterPeak(AutoAveragedData, Candidate, LastIndex, SecondsToSamples(LookAheadSeconds, SampleRate))

        If WorkBackwards Then
            Dim CrossingData() As Double = AutoAveragedData
            If ZeroCrossingType = "RAWSIGNAL" AndAlso DataPoints IsNot Nothing AndAlso DataPoints.Length > LastIndex Then CrossingData = DataPoints
            Candidate = WorkBackToZeroLine(CrossingData, Candidate, FirstIndex, LastIndex, Candidate, Candidate, 0, 0, "SIMPLE", 0, 0)
        End If
        Return Candidate
    End Function
#End Region

#Region "Peaks and valleys"
    ''' <summary>
    ''' Returns the first local maximum with a positive value after CurrentPosition, up to
    ''' IntervalEnd; on a flat top, its last sample. Returns CurrentPosition when there is none.
    ''' </summary>
    Friend Function FindNextPeak(ByVal Data() As Double, ByVal CurrentPosition As Integer, ByVal IntervalEnd As Integer) As Integer
        Dim j As Integer
        IntervalEnd = Min(IntervalEnd, Data.GetUpperBound(0) - 1)
        For j = Max(CurrentPosition + 1, 1) To IntervalEnd
            If Data(j) > 0 AndAlso Data(j) >= Data(j - 1) AndAlso Data(j) > Data(j + 1) Then Return j
        Next j
        Return CurrentPosition
    End Function

    ''' <summary>
    ''' Mirror of FindNextPeak: the first local minimum with a negative value after CurrentPosition,
    ''' up to IntervalEnd, or CurrentPosition when there is none.
    ''' </summary>
    Friend Function FindNextValley(ByVal Data() As Double, ByVal CurrentPosition As Integer, ByVal IntervalEnd As Integer) As Integer
        Dim j As Integer
        IntervalEnd = Min(IntervalEnd, Data.GetUpperBound(0) - 1)
        For j = Max(CurrentPosition + 1, 1) To IntervalEnd
            If Data(j) < 0 AndAlso Data(j) <= Data(j - 1) AndAlso Data(j) < Data(j + 1) Then Return j
        Next j
        Return CurrentPosition
    End Function

    ''' <summary>
    ''' Walks a peaks-and-valleys array (zero everywhere but at its peaks and valleys) from
    ''' SearchStart towards SearchEnd, forward when Direction is positive and backward otherwise,
    ''' and returns the first entry that is not zero: a peak or a valley when Mode is 0, only a peak
    ''' when Mode is positive, only a valley when it is negative. Returns CurrentPosition when there
    ''' is none.
    ''' </summary>
    Friend Function FindPeakOrValley(ByVal Data() As Double, ByVal CurrentPosition As Integer, ByVal SearchStart As Integer, ByVal SearchEnd As Integer, ByVal Direction As Integer, Optional ByVal Mode As Integer = 0) As Integer
        Dim j As Integer
        Dim StepSize As Integer = If(Direction < 0, -1, 1)
        SearchStart = Min(Max(SearchStart, 0), Data.GetUpperBound(0))
        SearchEnd = Min(Max(SearchEnd, 0), Data.GetUpperBound(0))
        For j = SearchStart To SearchEnd Step StepSize
            If (Mode = 0 AndAlso Data(j) <> 0) OrElse (Mode > 0 AndAlso Data(j) > 0) OrElse (Mode < 0 AndAlso Data(j) < 0) Then Return j
        Next j
        Return CurrentPosition
    End Function

    ''' <summary>
    ''' Gives the edges of the half sinusoid around Position: the outermost samples on each side,
    ''' within LowerLimit..UpperLimit, that still have the sign of Data(Position). Both edges are
    ''' Position when that sample is zero.
    ''' </summary>
    Friend Sub FindEdges(ByVal Data() As Double, ByVal Position As Integer, ByVal LowerLimit As Integer, ByVal UpperLimit As Integer, ByRef LeftEdge As Integer, ByRef RightEdge As Integer)
        Dim Sign As Integer = Math.Sign(Data(Position))
        LowerLimit = Max(LowerLimit, 0)
        UpperLimit = Min(UpperLimit, Data.GetUpperBound(0))
        LeftEdge = Position
        RightEdge = Position
        If Sign = 0 Then Exit Sub
        Do While LeftEdge > LowerLimit AndAlso Math.Sign(Data(LeftEdge - 1)) = Sign
            LeftEdge = LeftEdge - 1
        Loop
        Do While RightEdge < UpperLimit AndAlso Math.Sign(Data(RightEdge + 1)) = Sign
            RightEdge = RightEdge + 1
        Loop
    End Sub
#End Region

#Region "Helpers"
    Private Function SecondsToSamples(ByVal Seconds As Double, ByVal SampleRate As Single) As Integer
        Return CInt(Round(Seconds * SampleRate))
    End Function

    Private Function GetAbsMax(ByVal Data() As Double, ByVal FirstIndex As Integer, ByVal LastIndex As Integer) As Double
        Dim MaxValue As Double = 0
        For i As Integer = Max(FirstIndex, 0) To Min(LastIndex, Data.GetUpperBound(0))
            If Abs(Data(i)) > MaxValue Then MaxValue = Abs(Data(i))
        Next i
        Return MaxValue
    End Function

    Private Function GetAbsMean(ByVal Data() As Double, ByVal FirstIndex As Integer, ByVal LastIndex As Integer) As Double
        Dim Sum As Double = 0
        Dim Count As Integer = 0
        For i As Integer = Max(FirstIndex, 0) To Min(LastIndex, Data.GetUpperBound(0))
            Sum = Sum + Abs(Data(i))
            Count = Count + 1
        Next i
        If Count = 0 Then Return 0
        Return Sum / Count
    End Function

    ''' <summary>
    ''' The index of the largest absolute value in FirstIndex..LastIndex (the first of equals).
    ''' </summary>
    Private Function FindLargestValue(ByVal Data() As Double, ByVal FirstIndex As Integer, ByVal LastIndex As Integer) As Integer
        Dim Best As Integer = Max(FirstIndex, 0)
        For i As Integer = Best To Min(LastIndex, Data.GetUpperBound(0))
            If Abs(Data(i)) > Abs(Data(Best)) Then Best = i
        Next i
        Return Best
    End Function

    ''' <summary>
    ''' True when the absolute value at i is a local maximum (on a flat top, its last sample).
    ''' </summary>
    Private Function IsAbsPeak(ByVal Data() As Double, ByVal i As Integer) As Boolean
        If i < 1 OrElse i >= Data.GetUpperBound(0) Then Return False
        Return Abs(Data(i)) > 0 AndAlso Abs(Data(i)) >= Abs(Data(i - 1)) AndAlso Abs(Data(i)) > Abs(Data(i + 1))
    End Function

    ''' <summary>
    ''' The first absolute-value peak in FirstIndex..LastIndex that reaches Threshold, or -1.
    ''' </summary>
    Private Function FindFirstPeakReaching(ByVal Data() As Double, ByVal FirstIndex As Integer, ByVal LastIndex As Integer, ByVal Threshold As Double) As Integer
        For i As Integer = Max(FirstIndex, 1) To Min(LastIndex, Data.GetUpperBound(0) - 1)
            If Abs(Data(i)) >= Threshold AndAlso IsAbsPeak(Data, i) Then Return i
        Next i
        Return -1
    End Function

    ''' <summary>
    ''' From Peak, looks up to LookAhead samples further for a greater peak and moves there, again
    ''' and again, until none is found.
    ''' </summary>
    Private Function LookAheadForGreaterPeak(ByVal Data() As Double, ByVal Peak As Integer, ByVal LastIndex As Integer, ByVal LookAhead As Integer) As Integer
        Dim Moved As Boolean = True
        Do While Moved
            Moved = False
            For i As Integer = Peak + 1 To Min(Peak + LookAhead, Min(LastIndex, Data.GetUpperBound(0) - 1))
                If Abs(Data(i)) > Abs(Data(Peak)) AndAlso IsAbsPeak(Data, i) Then
                    Peak = i
                    Moved = True
                    Exit For
                End If
            Next i
        Loop
        Return Peak
    End Function

    ''' <summary>
    ''' Works back from a found peak to where its signal leaves the zero-line. In the
    ''' area-of-interest (AreaFirst..AreaLast, around Peak) the walk starts from the left-most point within
    ''' MaxSignalTolerance percent of the area's maximum and goes back while the samples keep that
    ''' point's sign and stay above the zero-line, raised to ZeroLineElevationPercentage of the
    ''' maximum. With a raised zero-line the mark is where the slope-line of the rising flank
    ''' (between SlopeStartPercentage and SlopeStopPercentage of the height above the zero-line;
    ''' SIMPLE: through its two end points, BESTFIT: least squares) crosses the zero-line.
    ''' </summary>
    Private Function WorkBackToZeroLine(ByVal Data() As Double, ByVal Peak As Integer, ByVal LowerLimit As Integer, ByVal UpperLimit As Integer, _
                                        ByVal AreaFirst As Integer, ByVal AreaLast As Integer, ByVal ZeroLineElevationPercentage As Double, ByVal MaxSignalTolerance As Double, _
                                        ByVal SlopeType As String, ByVal SlopeStartPercentage As Double, ByVal SlopeStopPercentage As Double) As Integer
        Dim AreaMax As Double
        Dim StartPoint As Integer = Peak
        Dim Sign As Integer
        Dim ZeroLine As Double
        Dim i, j As Integer

        AreaFirst = Max(AreaFirst, Max(LowerLimit, 0))
        AreaLast = Min(AreaLast, Min(UpperLimit, Data.GetUpperBound(0)))
        AreaMax = GetAbsMax(Data, AreaFirst, AreaLast)
        If AreaMax = 0 Then Return Peak
        For i = AreaFirst To AreaLast
            If Abs(Data(i)) >= AreaMax * (1 - MaxSignalTolerance / 100) Then
                StartPoint = i
                Exit For
            End If
        Next i
        Sign = Math.Sign(Data(StartPoint))
        If Sign = 0 Then Return StartPoint

        ZeroLine = AreaMax * Max(ZeroLineElevationPercentage, 0) / 100
        i = StartPoint
        Do While i > LowerLimit AndAlso Sign * Data(i - 1) > ZeroLine
            i = i - 1
        Loop
        If ZeroLineElevationPercentage <= 0 OrElse i <= LowerLimit OrElse i < 1 Then Return i

        ' The flank runs from i (first sample above the zero-line) up to its top.
        Dim FlankTop As Double = 0
        For j = i To StartPoint
            FlankTop = Max(FlankTop, Sign * Data(j))
        Next j
        Dim LevelLow As Double = ZeroLine + (FlankTop - ZeroLine) * SlopeStartPercentage / 100
        Dim LevelHigh As Double = ZeroLine + (FlankTop - ZeroLine) * SlopeStopPercentage / 100
        Dim SumX, SumY, SumXY, SumXX As Double
        Dim Count As Integer = 0
        Dim FirstX As Integer = -1
        Dim LastX As Integer = -1
        For j = i To StartPoint
            If Sign * Data(j) > LevelHigh Then Exit For
            If Sign * Data(j) >= LevelLow Then
                If FirstX < 0 Then FirstX = j
                LastX = j
                SumX = SumX + j : SumY = SumY + Sign * Data(j) : SumXY = SumXY + j * Sign * Data(j) : SumXX = SumXX + CDbl(j) * j
                Count = Count + 1
            End If
        Next j

        Dim Slope, Intercept As Double
        If Count >= 2 AndAlso SlopeType = "BESTFIT" Then
            Slope = (Count * SumXY - SumX * SumY) / (Count * SumXX - SumX * SumX)
            Intercept = (SumY - Slope * SumX) / Count
        ElseIf Count >= 2 Then
            Slope = (Sign * Data(LastX) - Sign * Data(FirstX)) / (LastX - FirstX)
            Intercept = Sign * Data(FirstX) - Slope * FirstX
        Else
            ' Too few samples on the slope-line: the two samples around the zero-line are used.
            Slope = Sign * Data(i) - Sign * Data(i - 1)
            Intercept = Sign * Data(i) - Slope * i
        End If
        If Slope <= 0 Then Return i
        Return Min(Max(CInt(Round((ZeroLine - Intercept) / Slope)), Max(LowerLimit, 0)), i)
    End Function
#End Region

End Module
