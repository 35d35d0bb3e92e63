' Finds and scores spans of ten peak-to-peak gaps (eleven peaks) in an acoustic signal trace,
' where any PeaksOnlyData value above zero marks a peak. Grid-based helpers derive a velocity as
' count divided by return time times two, either averaged or taken from the row nearest in time,
' and GetBaseSpacing turns such a velocity back into a width in samples.
' GetTenCollarInitialSpacing calls GetInitialSpacing, which calls FindTenCollarSpacing and then
' checks velocity limits; it relaxes criteria named in settings when the search fails. The
' coverage, hits and uniformity percentages feed GetConfidenceLevelNumber and GetConfidenceLevel,
' which UpdateConfidenceLevels writes into each grid data row. The interval helpers check
' positions against the bounds of PeaksOnlyData and return zero, False or the input position when
' a position is out of range.
Option Explicit On
Option Infer Off
Imports System.Math
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.Repository

Module modADDCount

    ''' <summary>
    ''' Returns the velocity of the qualifying grid row whose DATE - TIME is closest to
    ''' ShotDateTime, computed as SMART-SHOT COUNT / RETURN TIME * 2, or 0.0 when no row qualifies.
    ''' The rows must belong to the same well and be selected, and both values must be positive.
    ''' Rows are scanned in grid order, so on a tie the row met first is kept.
    ''' </summary>
    Friend Function GetNearestDataPointVelocitySmartShot(ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, ByVal strUWI As String, ByVal strWellName As String, ByVal ShotDateTime As DateTime) As Double
        ' Despite its name, this holds the date-time of the best row found so far rather than a
        ' difference. It starts at a fixed early value, so the first qualifying row replaces it
        ' whenever that row lies closer to ShotDateTime than this starting value.
        Dim DifferenceInSeconds As DateTime = New DateTime(1970, 1, 1)
        Dim row As DataRow
        Dim i As Integer
        Dim SmartShotCount As Double
        Dim ReturnTime As Double
        Dim CalculatedVelocity As Double = 0.0

        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) = True Then
                row = GridView1.GetDataRow(i)
                ' A row qualifies only if SELECTED is true, its U.W.I. or WELL NAME matches after
                ' trimming and upper-casing, and its time is not exactly ShotDateTime. This keeps
                ' the shot being processed from serving as its own nearest neighbour. And/Or
                ' evaluate every operand, so all three columns are read for every data row.
                If row("SELECTED") = True And (row("U.W.I.").Trim.ToUpper = strUWI.Trim.ToUpper Or row("WELL NAME").Trim.ToUpper = strWellName.Trim.ToUpper) And row("DATE - TIME") <> ShotDateTime Then
                    SmartShotCount = CType(row("SMART-SHOT COUNT"), Double)
                    ReturnTime = CType(row("RETURN TIME (seconds)"), Double)
                    ' Rows with a zero or negative count or return time are skipped, which also
                    ' keeps the division below from ever dividing by zero.
                    If SmartShotCount > 0 And ReturnTime > 0 Then
                        ' Distances are compared in whole seconds. The comparison is strict, so a
                        ' later row at the same distance does not replace the one already kept.
                        If Abs(DateDiff(DateInterval.Second, ShotDateTime, CType(row("DATE - TIME"), DateTime))) < Abs(DateDiff(DateInterval.Second, ShotDateTime, DifferenceInSeconds)) Then
                            DifferenceInSeconds = CType(row("DATE - TIME"), DateTime)
                            ' Example: a count of 100 and a return time of 4 seconds give 100 / 4
                            ' * 2 = 50.
                            CalculatedVelocity = (SmartShotCount / ReturnTime) * 2
                        End If
                    End If
                End If
            End If
        Next i
        Return CalculatedVelocity
    End Function

    ''' <summary>
    ''' Averages the per-row velocity, count / return time * 2, over every selected row of the same
    ''' well that has a positive count and a positive return time. Unlike the nearest-point search,
    ''' a row at the shot's own time is included. Example: rows giving 50 and 60 average to 55. With
    ''' no qualifying rows the result is 0.0.
    ''' </summary>
    Friend Function GetAverageAcousticVelocitySmartShot(ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, ByVal strUWI As String, ByVal strWellName As String) As Double
        Dim row As DataRow
        Dim TotalSmartShotVelocity As Double = 0.0
        Dim TotalRows As Integer = 0
        Dim i As Integer
        Dim SmartShotCount As Double
        Dim ReturnTime As Double
        Dim AverageSmartShotVelocity As Double = 0.0

        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) = True Then
                row = GridView1.GetDataRow(i)
                If row("SELECTED") = True And (row("U.W.I.").Trim.ToUpper = strUWI.Trim.ToUpper Or row("WELL NAME").Trim.ToUpper = strWellName.Trim.ToUpper) Then
                    SmartShotCount = CType(row("SMART-SHOT COUNT"), Double)
                    ReturnTime = CType(row("RETURN TIME (seconds)"), Double)
                    If SmartShotCount > 0 And ReturnTime > 0 Then
                        TotalRows += 1
                        TotalSmartShotVelocity += ((SmartShotCount / ReturnTime) * 2)
                    End If
                End If
            End If
        Next i

        ' This guard stops a division by zero when no row qualified, so the result stays 0.0.
        If TotalRows > 0 Then
            AverageSmartShotVelocity = TotalSmartShotVelocity / Convert.ToDouble(TotalRows)
        End If
        Return AverageSmartShotVelocity
    End Function

    ''' <summary>
    ''' Combines three percentage scores into one 0-100 number using weights from settings, either
    ''' as a product or as a weighted sum. The raw value is divided by the value that three perfect
    ''' scores of 100 would give, divided by 100, so perfect inputs map to 100. The result is then
    ''' clamped to 0-100 and rounded to two decimals.
    ''' </summary>
    Friend Function GetConfidenceLevelNumber(ByVal SpacingCoverage As Single, ByVal AverageHits As Single, ByVal SpreadUniformity As Single) As Single
        Dim ConfidenceLevel As Double = 0.0
        Dim MaxConfidenceLevel As Double = 100.0
        Dim DivideByZeroSavingFactor As Double = 1.0
        Dim MySettings As My.MySettings = My.Settings

        ' MaxConfidenceLevel is the combined value when all three inputs equal 100. Example (sum):
        ' weights of 0.5, 0.3 and 0.2 give 50 + 30 + 20 = 100. Example (multiply): weights of 1, 1
        ' and 1 give 100 * 100 * 100 = 1,000,000.
        If MySettings.ConfidenceLevel_CalcOptions_Method = "multiply" Then
            MaxConfidenceLevel = 100 * MySettings.ConfidenceLevel_CalcOptions_SpacingCoverageWeight * (100 * MySettings.ConfidenceLevel_CalcOptions_AverageHitsWeight) * (100 * MySettings.ConfidenceLevel_CalcOptions_SpreadUniformityWeight)
        Else
            MaxConfidenceLevel = 100 * MySettings.ConfidenceLevel_CalcOptions_SpacingCoverageWeight + 100 * MySettings.ConfidenceLevel_CalcOptions_AverageHitsWeight + 100 * MySettings.ConfidenceLevel_CalcOptions_SpreadUniformityWeight
        End If
        ' If the weights make the maximum zero or negative, no score is computed and the result
        ' stays 0.
        If MaxConfidenceLevel > 0 Then
            ' This divisor rescales the raw value onto 0-100. The additive weights 0.5, 0.3 and
            ' 0.2 give a factor of 1, while the multiplicative weights 1, 1 and 1 give a factor of
            ' 10,000.
            DivideByZeroSavingFactor = (MaxConfidenceLevel / 100)
            If MySettings.ConfidenceLevel_CalcOptions_Method = "multiply" Then
                ' Example: inputs of 80, 90 and 70 with all weights 1 give 80 * 90 * 70 = 504,000,
                ' which divided by 10,000 is 50.4.
                ConfidenceLevel = SpacingCoverage * MySettings.ConfidenceLevel_CalcOptions_SpacingCoverageWeight * (AverageHits * MySettings.ConfidenceLevel_CalcOptions_AverageHitsWeight) * (SpreadUniformity * MySettings.ConfidenceLevel_CalcOptions_SpreadUniformityWeight) / DivideByZeroSavingFactor
            Else
                ' Example: inputs of 80, 90 and 70 with weights 0.5, 0.3 and 0.2 give (40 + 27 +
                ' 14) / 1 = 81.
                ConfidenceLevel = (SpacingCoverage * MySettings.ConfidenceLevel_CalcOptions_SpacingCoverageWeight + AverageHits * MySettings.ConfidenceLevel_CalcOptions_AverageHitsWeight + SpreadUniformity * MySettings.ConfidenceLevel_CalcOptions_SpreadUniformityWeight) / DivideByZeroSavingFactor
            End If
        End If
        ' Only the local reference is cleared; the shared My.Settings object is not affected.
        MySettings = Nothing
        ' Clamping means negative weights or inputs above 100 can never push the result outside
        ' 0-100.
        Return Convert.ToSingle(Round(Min(100, Max(0, ConfidenceLevel)), 2))
    End Function

    ''' <summary>
    ''' Maps the numeric confidence onto a text label from settings. A return time below the
    ''' configured minimum short-circuits to its own label before any score is computed.
    ''' </summary>
    Friend Function GetConfidenceLevel(ByVal SpacingCoverage As Single, ByVal AverageHits As Single, ByVal SpreadUniformity As Single, ByVal ReturnTime As Double) As String
        If ReturnTime < My.Settings.SmartShotCount_MinimumIntervalSeconds Then
            Return My.Settings.SmartShotCount_LessThanMinimumText
        End If
        Dim ConfidenceLevel As Single = GetConfidenceLevelNumber(SpacingCoverage, AverageHits, SpreadUniformity)
        Dim MySettings As My.MySettings = My.Settings

        ' Exact equality tests work here because the number has already been clamped and rounded,
        ' so a score of 0 or 100 matches exactly.
        If ConfidenceLevel = 0.0 Then
            Return MySettings.ConfidenceLevel_TranslateTable_ZeroText
        ElseIf ConfidenceLevel = 100.0 Then
            Return MySettings.ConfidenceLevel_TranslateTable_HundredText
        ElseIf ConfidenceLevel < MySettings.ConfidenceLevel_TranslateTable_Level1Max Then
            Return MySettings.ConfidenceLevel_TranslateTable_Level1Text
        ElseIf ConfidenceLevel < MySettings.ConfidenceLevel_TranslateTable_Level2Max Then
            Return MySettings.ConfidenceLevel_TranslateTable_Level2Text
        ElseIf ConfidenceLevel < MySettings.ConfidenceLevel_TranslateTable_Level3Max Then
            Return MySettings.ConfidenceLevel_TranslateTable_Level3Text
        ElseIf ConfidenceLevel < MySettings.ConfidenceLevel_TranslateTable_Level4Max Then
            Return MySettings.ConfidenceLevel_TranslateTable_Level4Text
        ElseIf ConfidenceLevel < MySettings.ConfidenceLevel_TranslateTable_Level5Max Then
            Return MySettings.ConfidenceLevel_TranslateTable_Level5Text
        ElseIf ConfidenceLevel < MySettings.ConfidenceLevel_TranslateTable_Level6Max Then
            Return MySettings.ConfidenceLevel_TranslateTable_Level6Text
        Else
            ' Reached when the score is at or above Level6Max but is not exactly 100.
            Return MySettings.ConfidenceLevel_TranslateTable_UnhandledText
        End If
    End Function

    ''' <summary>
    ''' Measures how evenly the spacings cover the interval, as a percentage of ten equal divisions
    ''' that get at least one sample. Each spacing contributes eleven evenly placed positions from
    ''' its start to its end, clipped to IntervalEnd. Example: with an interval of 0-999 (DivSize
    ''' 100) and one spacing of 0-499, the positions 0, 50, 100, 150, 200, 250, 299, 349, 399, 449
    ''' and 499 fill divisions 0-4, which gives 50%.
    ''' </summary>
    Friend Function GetSpreadUniformity(ByVal SignalTrace As structAcousticSignal, ByVal IntervalStart As Integer, ByVal IntervalEnd As Integer, ByVal TempSpacingsArray() As SpacingsArrayStructure, ByVal TotalSpacings As Integer) As Single
        Dim DivIndex As Short
        Dim StartIndex As Integer
        ' NumDivs(9) declares ten counters, indexed 0 through 9, one per division.
        Dim NumDivs(9) As Short
        Dim NumDivsContainingData As Short
        Dim intCntr As Short
        Dim TestIndex As Integer
        Dim SpacingStart As Integer
        Dim SpacingEnd As Integer
        Dim accumOffset As Double
        Dim DivSize As Double
        Dim intervalWidth As Double
        Dim Index As Integer

        ' Any interval that is reversed, empty or outside PeaksOnlyData, or a call with no
        ' spacings, scores 0 instead of reading out of range.
        If IntervalStart < SignalTrace.PeaksOnlyData.GetLowerBound(0) Then Return 0.0
        If IntervalStart > SignalTrace.PeaksOnlyData.GetUpperBound(0) Then Return 0.0
        If IntervalStart >= IntervalEnd Then Return 0.0
        If IntervalEnd < SignalTrace.PeaksOnlyData.GetLowerBound(0) Then Return 0.0
        If IntervalEnd > SignalTrace.PeaksOnlyData.GetUpperBound(0) Then Return 0.0
        If TotalSpacings < 1 Then Return 0.0

        SpacingStart = 0
        SpacingEnd = 0
        StartIndex = 0
        TestIndex = 0
        accumOffset = 0.0
        intervalWidth = Convert.ToDouble(GetIntervalWidth(IntervalStart, IntervalEnd, SignalTrace))
        DivSize = Convert.ToDouble(intervalWidth / 10)
        ' DivSize is zero when GetIntervalWidth rejected the interval, and a zero divisor would
        ' break the integer division below.
        If DivSize <= 0 Then Return 0.0

        ' StartIndex advances together with Index, so spacings are read from TempSpacingsArray(0)
        ' up to TempSpacingsArray(TotalSpacings - 1). The array must hold at least that many
        ' entries.
        For Index = 0 To TotalSpacings - 1
            With TempSpacingsArray(StartIndex)
                SpacingStart = TempSpacingsArray(StartIndex).StartTenCollarSpacing
                ' The end is clipped to IntervalEnd so a spacing that runs past the interval
                ' spreads its positions only over the part inside it.
                SpacingEnd = Min(TempSpacingsArray(StartIndex).EndTenCollarSpacing, IntervalEnd)
                accumOffset = Convert.ToDouble(SpacingEnd - SpacingStart) / 10.0 'to get 11 equal divisions of spacing
            End With
            intCntr = 0
            Do
                ' Convert.ToInt32 rounds to the nearest integer, with halves going to the even
                ' value. Example: an offset of 49.9 taken six times gives 299.4, which becomes
                ' 299.
                TestIndex = Convert.ToInt32(Convert.ToDouble(SpacingStart) + (Convert.ToDouble(intCntr) * accumOffset))
                ' Positions at or beyond IntervalEnd are not counted.
                If TestIndex < IntervalEnd Then
                    ' The division index is the sample's offset from IntervalStart divided by the
                    ' division size, clamped to 0 through 9.
                    DivIndex = CType(Min(9, Max(((TestIndex - IntervalStart) \ Convert.ToInt32(DivSize)), 0)), Short)
                    ' Only whether a division count reaches 1 matters below; how many positions
                    ' landed there has no effect on the result.
                    NumDivs(DivIndex) += 1S
                End If
                intCntr = CType(intCntr + 1S, Short)
            Loop Until intCntr > 10
            StartIndex = StartIndex + 1
        Next Index

        NumDivsContainingData = 0S
        For TestIndex = 0S To 9S
            If NumDivs(TestIndex) >= 1S Then NumDivsContainingData = CType(NumDivsContainingData + 1S, Short)
        Next TestIndex
        ' Example: seven occupied divisions give 7 / 10 * 100 = 70.
        Return CType(Round(Convert.ToSingle(NumDivsContainingData) / 10.0 * 100.0, 2), Single)
    End Function

    ''' <summary>
    ''' Averages GetHitsWithinInterval, which scores 0-11 per spacing, across every spacing and
    ''' expresses it as a percentage of 11 possible hits. Example: two spacings with 11 and 8 hits
    ''' give 19 / 2 / 11 * 100 = 86.36. Unlike the other two scores, the spacing ends are not
    ''' clipped to IntervalEnd here.
    ''' </summary>
    Friend Function GetAverageHits(ByVal SignalTrace As structAcousticSignal, ByVal IntervalStart As Integer, ByVal IntervalEnd As Integer, ByVal TempSpacingsArray() As SpacingsArrayStructure, ByVal TotalSpacings As Integer, ByVal Hit_Tolerance_Joints As Single) As Single
        Dim SpacingStart As Integer
        Dim SpacingEnd As Integer
        Dim StartIndex As Integer
        Dim HitsWithin10Spacing As Double
        Dim TotalHitsWithin10Spacing As Double
        Dim intCntr As Integer

        'The AVERAGE HITS (%) (Calculated Field) is found by averaging the value from all 10 collar spacing and dividing this result by the number of collars in the 10 collar spacing.
        SpacingStart = 0
        SpacingEnd = 0
        StartIndex = 0
        HitsWithin10Spacing = 0.0
        TotalHitsWithin10Spacing = 0.0

        ' These guards give 0 for a reversed, empty or out-of-range interval, or when there are no
        ' spacings, before the average below could divide by TotalSpacings.
        If IntervalStart < SignalTrace.PeaksOnlyData.GetLowerBound(0) Then Return 0.0
        If IntervalStart > SignalTrace.PeaksOnlyData.GetUpperBound(0) Then Return 0.0
        If IntervalStart >= IntervalEnd Then Return 0.0
        If IntervalEnd < SignalTrace.PeaksOnlyData.GetLowerBound(0) Then Return 0.0
        If IntervalEnd > SignalTrace.PeaksOnlyData.GetUpperBound(0) Then Return 0.0
        If TotalSpacings < 1 Then Return 0.0

        For intCntr = 0 To TotalSpacings - 1
            With TempSpacingsArray(StartIndex)
                SpacingStart = TempSpacingsArray(StartIndex).StartTenCollarSpacing
                SpacingEnd = TempSpacingsArray(StartIndex).EndTenCollarSpacing
                ' The hit tolerance is scaled by each spacing's own width inside
                ' GetHitsWithinInterval, so wide and narrow spacings are judged proportionally.
                HitsWithin10Spacing = GetHitsWithinInterval(SpacingStart, SpacingEnd, Hit_Tolerance_Joints, SignalTrace)
                TotalHitsWithin10Spacing = TotalHitsWithin10Spacing + HitsWithin10Spacing
                StartIndex = StartIndex + 1
            End With
        Next intCntr
        Return CType(Round(TotalHitsWithin10Spacing / Convert.ToDouble(TotalSpacings) / 11.0 * 100.0, 2), Single)
    End Function

    ''' <summary>
    ''' Returns the share of the interval width covered by the union of the spacings. Each spacing
    ''' adds only the part that lies past the end of the one before it. Example: an interval of
    ''' 0-999 with spacings 0-399, 300-699 and 800-1099 adds 400, then 300 (400-699), then 200
    ''' (800-999, since the last spacing is clipped), giving 900 / 1000, or 90%.
    ''' </summary>
    Friend Function GetSpacingCoveragePercentage(ByVal SignalTrace As structAcousticSignal, ByVal IntervalStart As Integer, ByVal IntervalEnd As Integer, ByVal TempSpacingsArray() As SpacingsArrayStructure, ByVal TotalSpacings As Integer) As Single
        Dim SpacingStart As Integer
        Dim SpacingEnd As Integer
        Dim StartIndex As Integer
        Dim SpacingCoverageWithin10Spacing As Double
        Dim TotalSpacingCoverageWithin10Spacing As Double
        Dim intervalWidth As Double
        Dim intCntr As Integer

        SpacingStart = 0
        SpacingEnd = 0
        StartIndex = 0
        SpacingCoverageWithin10Spacing = 0.0
        TotalSpacingCoverageWithin10Spacing = 0.0

        If IntervalStart < SignalTrace.PeaksOnlyData.GetLowerBound(0) Then Return 0.0
        If IntervalStart > SignalTrace.PeaksOnlyData.GetUpperBound(0) Then Return 0.0
        If IntervalStart >= IntervalEnd Then Return 0.0
        If IntervalEnd < SignalTrace.PeaksOnlyData.GetLowerBound(0) Then Return 0.0
        If IntervalEnd > SignalTrace.PeaksOnlyData.GetUpperBound(0) Then Return 0.0
        If TotalSpacings < 1 Then Return 0.0

        intervalWidth = Convert.ToDouble(GetIntervalWidth(IntervalStart, IntervalEnd, SignalTrace))
        SpacingCoverageWithin10Spacing = 0.0
        ' A zero width here means GetIntervalWidth rejected the interval. Returning early avoids a
        ' division by zero in the final percentage.
        If intervalWidth = 0.0 Then Return 0.0

        For intCntr = 0 To TotalSpacings - 1
            With TempSpacingsArray(StartIndex)
                SpacingStart = TempSpacingsArray(StartIndex).StartTenCollarSpacing
                ' Only the last spacing is clipped to IntervalEnd. An earlier spacing whose end
                ' lies past the upper bound of PeaksOnlyData gets a width of 0 from
                ' GetIntervalWidth.
                If StartIndex = TotalSpacings - 1 Then
                    SpacingEnd = Min(TempSpacingsArray(StartIndex).EndTenCollarSpacing, IntervalEnd)
                Else
                    SpacingEnd = TempSpacingsArray(StartIndex).EndTenCollarSpacing
                End If
                ' Reversed spacings, whether after clipping or as stored, contribute nothing.
                If SpacingStart > SpacingEnd Then
                    SpacingCoverageWithin10Spacing = 0
                ElseIf .EndTenCollarSpacing < .StartTenCollarSpacing Then
                    SpacingCoverageWithin10Spacing = 0
                ElseIf StartIndex = 0 Then
                    SpacingCoverageWithin10Spacing = Convert.ToDouble(GetIntervalWidth(SpacingStart, Min(SpacingEnd, IntervalEnd), SignalTrace))
                ElseIf SpacingStart <= TempSpacingsArray(StartIndex - 1).EndTenCollarSpacing And SpacingEnd <= TempSpacingsArray(StartIndex - 1).EndTenCollarSpacing Then
                    SpacingCoverageWithin10Spacing = 0.0
                ElseIf SpacingStart > TempSpacingsArray(StartIndex - 1).EndTenCollarSpacing And SpacingEnd > TempSpacingsArray(StartIndex - 1).EndTenCollarSpacing Then
                    SpacingCoverageWithin10Spacing = Convert.ToDouble(GetIntervalWidth(SpacingStart, SpacingEnd, SignalTrace))
                Else
                    ' For a straddling spacing, only the part after the previous spacing's end is
                    ' counted, starting one sample past it so the shared sample is not counted
                    ' twice.
                    SpacingStart = TempSpacingsArray(StartIndex - 1).EndTenCollarSpacing + 1
                    SpacingCoverageWithin10Spacing = Convert.ToDouble(GetIntervalWidth(SpacingStart, SpacingEnd, SignalTrace))
                End If
                TotalSpacingCoverageWithin10Spacing = TotalSpacingCoverageWithin10Spacing + SpacingCoverageWithin10Spacing
                StartIndex = StartIndex + 1
            End With
        Next intCntr
        Return CType(Round(TotalSpacingCoverageWithin10Spacing / intervalWidth * 100.0, 2), Single)
    End Function

    ''' <summary>
    ''' Tries to find the first ten-collar spacing with the criteria as given. On failure it works
    ''' through the pipe-separated method list in settings; each recognised entry switches off one
    ''' criterion, and the search is retried after every entry. Switched-off criteria stay off for
    ''' later retries because the ByVal parameters are reassigned. NewStartTen and NewEndTen hold
    ''' the output of the last attempt made.
    ''' </summary>
    Friend Function GetTenCollarInitialSpacing(ByVal SignalTrace As structAcousticSignal, ByVal FlipForward_NumPeaks As Short, ByVal ForceSnap As Boolean, _
                                      ByVal EnsureTenCollars As Boolean, ByVal RollBackToTenCollars As Boolean, _
                                      ByVal MoveForwardToTenCollars As Boolean, ByVal EnforceRollingTolerance As Boolean, _
                                      ByVal RollingTolerance_Percentage As Single, ByVal EnsureMinimumHits As Boolean, _
                                      ByVal MinimumHitsRequired As Short, ByVal Hit_Tolerance_Joints As Single, _
                                      ByVal Ensure_Equally_Sized_Collars As Boolean, ByVal Equally_Sized_Collar_Tolerance_Percentage As Single, _
                                      ByVal StartTen As Integer, ByVal EndTen As Integer, ByRef NewStartTen As Integer, _
                                      ByRef NewEndTen As Integer, ByVal ShotSampleRate As Double, _
                                      ByVal EnforceAbsoluteAcousticVelocityLimits As Boolean, _
                                      ByVal EnforceAverageAcousticVelocityLimits As Boolean, _
                                      ByVal MinAbsoluteAcousticVelocityLimits As Single, _
                                      ByVal MaxAbsoluteAcousticVelocityLimits As Single, ByVal AverageAcousticVelocityVariancePercentage As Single, _
                                      ByVal AverageAcousticVelocity As Double) As Boolean

        Dim FoundTenCollarSpacing As Boolean = False
        Dim SmartShotCount_InitialSpacingOptions_MethodsList() As String
        SmartShotCount_InitialSpacingOptions_MethodsList = Split(My.Settings.SmartShotCount_InitialSpacingOptions_MethodsList, "|")
        If Not SmartShotCount_InitialSpacingOptions_MethodsList Is Nothing Then
            FoundTenCollarSpacing = GetInitialSpacing(SignalTrace, FlipForward_NumPeaks, ForceSnap, EnsureTenCollars, RollBackToTenCollars, _
                                            MoveForwardToTenCollars, EnforceRollingTolerance, RollingTolerance_Percentage, EnsureMinimumHits, _
                                            MinimumHitsRequired, Hit_Tolerance_Joints, Ensure_Equally_Sized_Collars, Equally_Sized_Collar_Tolerance_Percentage, StartTen, _
                                            EndTen, NewStartTen, NewEndTen, ShotSampleRate, EnforceAbsoluteAcousticVelocityLimits, _
                                            EnforceAverageAcousticVelocityLimits, MinAbsoluteAcousticVelocityLimits, MaxAbsoluteAcousticVelocityLimits, _
                                            AverageAcousticVelocityVariancePercentage, AverageAcousticVelocity)
            If FoundTenCollarSpacing = True Then Return True
            'note: we immediately remove the criteria that FAILED to find an initial 10-unit spacing and try to find the initial spacing again.
            Dim idx As Short
            ' The order of the list sets the order of relaxation. Example: "Method 2…|Method 1…"
            ' retries first without snapping, then without snapping and without equal-size
            ' checking.
            For idx = 0S To CType(SmartShotCount_InitialSpacingOptions_MethodsList.Length - 1S, Short)
                ' Entries must match the Case text exactly. Any other entry leaves the criteria
                ' unchanged but still triggers one more identical retry.
                Select Case SmartShotCount_InitialSpacingOptions_MethodsList(idx)
                    Case "Method 1: Equally Spaced Collars criterion turned OFF"
                        Ensure_Equally_Sized_Collars = False
                    Case "Method 2: Snap-To Nearest Peak criterion turned OFF"
                        ForceSnap = False
                    Case "Method 3: Minimum 'HITS' criterion turned OFF"
                        EnsureMinimumHits = False
                    Case "Method 4: Stay within tolerance of Last Accepted Spacing turned OFF"
                        EnforceRollingTolerance = False
                End Select
                FoundTenCollarSpacing = GetInitialSpacing(SignalTrace, FlipForward_NumPeaks, ForceSnap, EnsureTenCollars, RollBackToTenCollars, _
                                                MoveForwardToTenCollars, EnforceRollingTolerance, RollingTolerance_Percentage, EnsureMinimumHits, _
                                                MinimumHitsRequired, Hit_Tolerance_Joints, Ensure_Equally_Sized_Collars, Equally_Sized_Collar_Tolerance_Percentage, StartTen, _
                                                 EndTen, NewStartTen, NewEndTen, ShotSampleRate, EnforceAbsoluteAcousticVelocityLimits, _
                                                EnforceAverageAcousticVelocityLimits, MinAbsoluteAcousticVelocityLimits, MaxAbsoluteAcousticVelocityLimits, _
                                                AverageAcousticVelocityVariancePercentage, AverageAcousticVelocity)
                If FoundTenCollarSpacing = True Then Exit For
            Next idx
        End If
        Return FoundTenCollarSpacing
    End Function

    ''' <summary>
    ''' Runs FindTenCollarSpacing in initial mode, then rejects a found spacing whose velocity
    ''' breaks the enabled limits. Velocity is 10 / (width / ShotSampleRate) * 2. Example: 500
    ''' samples at 1000 samples per second is 0.5 seconds, giving 10 / 0.5 * 2 = 40. NewStartTen and
    ''' NewEndTen are set by the search even when the limits then reject it.
    ''' </summary>
    Friend Function GetInitialSpacing(ByVal SignalTrace As structAcousticSignal, ByVal FlipForward_NumPeaks As Short, ByVal ForceSnap As Boolean, _
                                      ByVal EnsureTenCollars As Boolean, ByVal RollBackToTenCollars As Boolean, _
                                      ByVal MoveForwardToTenCollars As Boolean, ByVal EnforceRollingTolerance As Boolean, _
                                      ByVal RollingTolerance_Percentage As Single, ByVal EnsureMinimumHits As Boolean, _
                                      ByVal MinimumHitsRequired As Short, ByVal Hit_Tolerance_Joints As Single, _
                                      ByVal Ensure_Equally_Sized_Collars As Boolean, ByVal Equally_Sized_Collar_Tolerance_Percentage As Single, _
                                      ByVal StartTen As Integer, ByVal EndTen As Integer, ByRef NewStartTen As Integer, _
                                      ByRef NewEndTen As Integer, ByVal ShotSampleRate As Double, _
                                      ByVal EnforceAbsoluteAcousticVelocityLimits As Boolean, _
                                      ByVal EnforceAverageAcousticVelocityLimits As Boolean, _
                                      ByVal MinAbsoluteAcousticVelocityLimits As Single, _
                                      ByVal MaxAbsoluteAcousticVelocityLimits As Single, ByVal AverageAcousticVelocityVariancePercentage As Single, _
                                      ByVal AverageAcousticVelocity As Double) As Boolean
        If FindTenCollarSpacing(SignalTrace, FlipForward_NumPeaks, ForceSnap, EnsureTenCollars, _
                RollBackToTenCollars, MoveForwardToTenCollars, EnforceRollingTolerance, RollingTolerance_Percentage, _
                EnsureMinimumHits, MinimumHitsRequired, Hit_Tolerance_Joints, Ensure_Equally_Sized_Collars, _
                Equally_Sized_Collar_Tolerance_Percentage, StartTen, EndTen, NewStartTen, NewEndTen, True) Then
            'found the tencollar spacing - now check the vel. against one or both vel. limits, if the user has requested it
            Dim VelocityOfSound As Double = ((10 / (GetIntervalWidth(NewStartTen, NewEndTen, SignalTrace) / ShotSampleRate)) * 2)
            ' AndAlso skips the limit comparison entirely when absolute limits are not enforced.
            If EnforceAbsoluteAcousticVelocityLimits = True AndAlso (VelocityOfSound < MinAbsoluteAcousticVelocityLimits Or VelocityOfSound > MaxAbsoluteAcousticVelocityLimits) Then
                Return False 'immediately report that the vel. is outside of the Absolute Acoustic Velocity Limits.
            End If
            'note : if we're enforcing Average limits, then AverageAcousticVelocity may not be = 0 because maybe NO interval has been calculated yet.  
            'So, in essence, any value for Average Acoustic Velocity is valid usually (even the very 1st value).
            If EnforceAverageAcousticVelocityLimits = True And AverageAcousticVelocity > 0 Then
                ' Example: an average of 40 with a variance of 10% accepts velocities from 36
                ' through 44 inclusive.
                Dim MinAcceptedAcousticVelocityLimits As Double = ((100 - AverageAcousticVelocityVariancePercentage) / 100) * AverageAcousticVelocity
                Dim MaxAcceptedAcousticVelocityLimits As Double = ((100 + AverageAcousticVelocityVariancePercentage) / 100) * AverageAcousticVelocity
                'we have Average Vel limits applied, so now we check to see if the current calculated velocity is outside of them.
                If EnforceAverageAcousticVelocityLimits = True AndAlso (VelocityOfSound < MinAcceptedAcousticVelocityLimits Or VelocityOfSound > MaxAcceptedAcousticVelocityLimits) Then
                    Return False
                End If
            End If
            Return True ' We've found the tencollar spacing , so GET OUT NOW!!!
        Else
            'return answer immediately because no more options are available, don't waste time with the other algorithms.
            Return False
        End If
    End Function

    ''' <summary>
    ''' Picks a starting width in samples for a ten-collar span using the method named in
    ''' strMethodName, which must match one Case text exactly. An unknown name, or a method that
    ''' cannot produce a width, returns 0.
    ''' </summary>
    Friend Function GetBaseSpacing(ByVal strMethodName As String, ByVal SignalTrace As structAcousticSignal, _
                                   ByVal AverageAcousticVelocity As Double, ByVal NearestDataPointVelocity As Double, _
                                   ByVal FixedAcousticVelocity As Double, ByVal ShotSampleRate As Single) As Integer
        Select Case strMethodName
            Case "Method A (Peak-Based Count)"
                Return GetPeakBasedCountSpacing(SignalTrace)
            Case "Method B (Equally Spaced Collars)"
                Return GetEquallySpacedCollarsSpacing(SignalTrace, ShotSampleRate)
            Case "Method C (Fixed Acoustic Velocity)"
                Return GetFixedAcousticVelocitySpacing(SignalTrace, FixedAcousticVelocity, ShotSampleRate)
            Case "Method D (Nearest Data Point)"
                Return GetNearestDataPointSpacing(SignalTrace, NearestDataPointVelocity, ShotSampleRate)
            Case "Method E (Average Acoustic Velocity)"
                Return GetAverageAcousticVelocitySpacing(SignalTrace, AverageAcousticVelocity, ShotSampleRate)
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Divides the sample length from DataStart to FluidKick, counted inclusively, by the
    ''' peak-based count and multiplies by ten. Example: 5,000 samples and a count of 50 give 5000 /
    ''' 50 * 10 = 1,000. The conversion to Integer rounds to the nearest value.
    ''' </summary>
    Private Function GetPeakBasedCountSpacing(ByVal SignalTrace As structAcousticSignal) As Integer
        Dim PeakBasedCount As Double = GetPeakBasedCount(SignalTrace)
        If PeakBasedCount > 0 Then
            Return CType(Abs(CType(SignalTrace.FluidKick - SignalTrace.DataStart + 1, Double) / PeakBasedCount * 10), Integer)
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Looks for the first run of ten consecutive collars of equal size, within the post-initial
    ''' tolerance from settings, and returns its width. The search begins at the peak position that
    ''' modDetect.FindNextPeak gives after skipping the configured number of seconds. Each failed
    ''' run moves the start forward by ten peaks, and the loop ends with 0 once fewer than ten peaks
    ''' remain.
    ''' </summary>
    Private Function GetEquallySpacedCollarsSpacing(ByVal SignalTrace As structAcousticSignal, ByVal ShotSampleRate As Single) As Integer
        Dim NextStart As Integer
        Dim NextTen As Integer
        Dim InitialTenCollarScanningHasStarted As Boolean

        'step 1 :
        NextStart = modDetect.FindNextPeak(SignalTrace.PeaksOnlyData, SignalTrace.DataStart + CType(Round(ShotSampleRate * My.Settings.SmartShotCount_InitialSpacingOptions_IgnoreStartSeconds, 0), Integer) + 1, SignalTrace.FluidKick)
        'step 2 :
        NextTen = GetNextPeak(NextStart, 10, SignalTrace)
        ' GetNextPeak returns its starting position unchanged when ten more peaks do not exist, so
        ' equality here means there is no complete run.
        If NextStart = NextTen Then Return 0
        Dim Equally_Sized_Collar_Tolerance_Percentage As Single = My.Settings.SmartShotCount_PostInitial_Equally_Sized_Collar_Tolerance_Percentage
        If OnlyContainsEquallySizedCollars(NextStart, NextTen, Equally_Sized_Collar_Tolerance_Percentage, SignalTrace) = True Then
            Return GetIntervalWidth(NextStart, NextTen, SignalTrace)
        Else    'i.e all 10 collars are NOT equally sized in this trace
            InitialTenCollarScanningHasStarted = False
            Do                  'step 3: start again at NextTen
                NextStart = NextTen
                'step 4: set NextTen equal to the interval spacing should be 10 collars width starting at NextStart
                NextTen = GetNextPeak(NextStart, 10, SignalTrace)
                'step 5:
                If NextStart = NextTen Then Return 0
                ' Runs are tested end to end without overlap, because each new start is the
                ' previous run's tenth peak.
                If OnlyContainsEquallySizedCollars(NextStart, NextTen, Equally_Sized_Collar_Tolerance_Percentage, SignalTrace) = True Then
                    Return GetIntervalWidth(NextStart, NextTen, SignalTrace)
                End If
            Loop
        End If
    End Function

    ''' <summary>
    ''' Inverts the velocity formula used by GetInitialSpacing. Example: a velocity of 40 at 1000
    ''' samples per second gives 10 / 20 * 1000 = 500 samples. A zero or negative velocity returns
    ''' 0.
    ''' </summary>
    Private Function GetNearestDataPointSpacing(ByVal SignalTrace As structAcousticSignal, ByVal NearestDataPointVelocity As Double, ByVal ShotSampleRate As Single) As Integer
        If NearestDataPointVelocity > 0 Then
            Return CType((10 / (NearestDataPointVelocity / 2)) * ShotSampleRate, Integer)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Same conversion as the nearest-data-point case, using the average velocity. Example: a
    ''' velocity of 50 at 1000 samples per second gives 400 samples.
    ''' </summary>
    Private Function GetAverageAcousticVelocitySpacing(ByVal SignalTrace As structAcousticSignal, ByVal AverageAcousticVelocity As Double, ByVal ShotSampleRate As Single) As Integer
        If AverageAcousticVelocity > 0 Then
            Return CType((10 / (AverageAcousticVelocity / 2)) * ShotSampleRate, Integer)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Same conversion using the fixed velocity. A fixed velocity of 0 or less yields 0, which
    ''' GetBaseSpacing passes on to its caller.
    ''' </summary>
    Private Function GetFixedAcousticVelocitySpacing(ByVal SignalTrace As structAcousticSignal, ByVal FixedAcousticVelocity As Double, ByVal ShotSampleRate As Single) As Integer
        If FixedAcousticVelocity > 0 Then
            Return CType((10 / (FixedAcousticVelocity / 2)) * ShotSampleRate, Integer)
        Else
            Return 0
        End If
    End Function

    Friend Function FindTenCollarSpacing(ByVal SignalTrace As structAcousticSignal, ByVal FlipForward_NumPeaks As Short, _
                                         ByVal ForceSnap As Boolean, _
                                         ByVal EnsureTenCollars As Boolean, ByVal RollBackToTenCollars As Boolean, _
                                         ByVal MoveForwardToTenCollars As Boolean, ByVal EnforceRollingTolerance As Boolean, _
                                         ByVal RollingTolerance_Percentage As Single, ByVal EnsureMinimumHits As Boolean, _
                                         ByVal MinimumHitsRequired As Short, ByVal Hit_Tolerance_Joints As Single, _
                                         ByVal Ensure_Equally_Sized_Collars As Boolean, ByVal Equally_Sized_Collar_Tolerance_Percentage As Single, _
                                         ByVal StartTen As Integer, ByVal EndTen As Integer, ByRef NewStartTen As Integer, _
                                         ByRef NewEndTen As Integer, Optional ByVal IsInitialSpacing As Boolean = False) As Boolean
        'This function attempts to attach the END of a 10-collar spacing to an existing peak that is within a rolling tolerance of the expected END of the 10-collar spacing.  If no peak is found within the interval of the rolling tolerance, then the expected END of the 10-collar spacing becomes the final END of the current 10-collar spacing.
        '       FlipForward_NumPeaks added to user interface (9/15/09)
        '       ForceSnap added to user interface (9/15/09)
        Dim Interval As Integer = GetIntervalWidth(StartTen, EndTen, SignalTrace)
        ' The expected width Interval comes from the old StartTen-EndTen span. In follow-on mode
        ' the new start is FlipForward_NumPeaks peaks past StartTen; in initial mode it is the
        ' modDetect.FindNextPeak position from StartTen. Either way the tentative end is the start
        ' plus Interval - 1.
        If IsInitialSpacing = False Then
            NewStartTen = GetNextPeak(StartTen, FlipForward_NumPeaks, SignalTrace)
            NewEndTen = NewStartTen + Interval - 1
        Else    'If it's an initial Spacing
            NewStartTen = modDetect.FindNextPeak(SignalTrace.PeaksOnlyData, StartTen, SignalTrace.FluidKick)
            NewEndTen = NewStartTen + Interval - 1
        End If
        ' The start must move strictly forward. Example: FlipForward_NumPeaks of 0 leaves
        ' GetNextPeak at StartTen, so the search fails at once.
        If NewStartTen <= StartTen Then Return False

        Dim SpacingGoodToGo As Boolean = False
        ' Each pass applies the enabled criteria in a fixed order: snap, eleven peaks, roll back,
        ' move forward, rolling tolerance, minimum hits, and equal sizes. Any failure moves the
        ' start one peak on and resets the end, so the loop ends when a candidate passes or when
        ' data runs out.
        Do Until SpacingGoodToGo = True
            Dim SpacingOk As Boolean = True
            ' The room check measures from the candidate start to just before FluidKick. Once less
            ' than Interval remains, no later start can succeed either.
            Dim IntervalWidth As Integer = GetIntervalWidth(NewStartTen, SignalTrace.FluidKick - 1, SignalTrace)
            If IntervalWidth < Interval Then            'i.e. invalid 10-spacing, too small an interval, can't continue
                Return False
            End If

            If ForceSnap = True Then
                ' Snapping moves the end onto a peak, preferring a neighbouring peak that makes
                ' exactly ten peaks after the start, and otherwise the closer one.
                Dim SnappedEndTen As Integer = FindNearestPeak(SignalTrace, NewEndTen, "", True, NewStartTen)
                NewEndTen = SnappedEndTen
            End If

            If SpacingOk = True And EnsureTenCollars = True Then
                'use the peaksonlydata array to count the peaks that are in this interval 
                Dim CountNewSpacingTen As Integer = GetPeaksWithinInterval(NewStartTen, NewEndTen, SignalTrace)
                Select Case CountNewSpacingTen
                    Case Is = 11             'i.e if all 10 collars are included in the spacing then OK
                        'TRUE/OK
                    Case Else
                        SpacingOk = False
                End Select
            End If

            If SpacingOk = True And RollBackToTenCollars = True Then
                ' Counting from NewStartTen + 1 excludes the start peak. Example: when NewEndTen
                ' sits on the 13th peak, stepping back three peaks lands on the 10th. The recount
                ' catches cases where stepping back does not land on exactly ten.
                Dim CountNewSpacingTen As Integer = GetPeaksWithinInterval(NewStartTen + 1, NewEndTen, SignalTrace)
                Select Case CountNewSpacingTen
                    Case Is > 10S            'i.e. this 10-interval has more than 10 collars in it, we need to shorten it
                        'we now need to shorten the interval : move NewEndTen in 1 peak at a time until the interval has ONLY 10 peaks
                        NewEndTen = GetPreviousPeak(NewEndTen, CountNewSpacingTen - 10, SignalTrace)
                        If GetPeaksWithinInterval(NewStartTen + 1, NewEndTen, SignalTrace) <> 10S Then    'i.e. if all 10 collars are NOT included in the spacing then Error!
                            SpacingOk = False
                        End If
                End Select
            End If

            If SpacingOk = True And MoveForwardToTenCollars = True Then
                ' Example: 8 peaks after the start moves the end forward by 2 peaks. If fewer
                ' peaks remain, GetNextPeak leaves the end unchanged and the recount fails.
                Dim CountNewSpacingTen As Integer = GetPeaksWithinInterval(NewStartTen + 1, NewEndTen, SignalTrace)
                Select Case CountNewSpacingTen
                    Case Is < 10S            'i.e. this 10-interval has less than 10 collars in it, we need to lengthen it
                        'we now need to lengthen the interval : move NewEndTen out 1 peak at a time until the interval has 10 peaks
                        NewEndTen = GetNextPeak(NewEndTen, 10S - CountNewSpacingTen, SignalTrace)
                        If GetPeaksWithinInterval(NewStartTen + 1, NewEndTen, SignalTrace) <> 10S Then    'i.e. if all 10 collars are NOT included in the spacing then Error!
                            SpacingOk = False
                        End If
                End Select
            End If

            If SpacingOk = True And EnforceRollingTolerance = True Then
                ' This compares the adjusted width with the expected width. Example: an Interval
                ' of 500 with a 5% tolerance allows a difference of 25 samples, so a width of 530
                ' fails.
                Dim NewTenCollarSpacing As Integer = GetIntervalWidth(NewStartTen, NewEndTen, SignalTrace)
                Dim CurrentSpacingDiff As Single = Convert.ToSingle(Abs(NewTenCollarSpacing - Interval))
                If CurrentSpacingDiff > (RollingTolerance_Percentage / 100.0) * Convert.ToSingle(Interval) Then
                    'NOTE: this criterion differs from others in that simply adjusting the positions of NewStartTen or NewEndTen cannot alter the size of the interval CurrentSpacingDiff.  So to
                    'change that you have to go forward or backwards one peak and start the whole process and over again, like a 'NEXT' in a loop.  So we just signal failure here and see
                    'if looping restarts gives a better answer.
                    SpacingOk = False
                End If
            End If

            If SpacingOk = True And EnsureMinimumHits = True Then
                ' GetHitsWithinInterval scores 0-11, so MinimumHitsRequired above 11 can never be
                ' met.
                Dim HitsWithinInterval As Short = GetHitsWithinInterval(NewStartTen, NewEndTen, Hit_Tolerance_Joints, SignalTrace)
                If HitsWithinInterval < MinimumHitsRequired Then
                    SpacingOk = False
                End If
            End If

            If SpacingOk = True And Ensure_Equally_Sized_Collars = True Then
                SpacingOk = OnlyContainsEquallySizedCollars(NewStartTen, NewEndTen, Equally_Sized_Collar_Tolerance_Percentage, SignalTrace)
            End If

            If SpacingOk = True Then
                SpacingGoodToGo = True
            Else
                ' An unchanged position means no further peak exists, so the search gives up
                ' rather than looping forever.
                Dim NextStartTen As Integer = GetNextPeak(NewStartTen, 1, SignalTrace)
                If NextStartTen = NewStartTen Then Return False
                NewStartTen = NextStartTen
                NewEndTen = NewStartTen + Interval - 1
            End If
        Loop
        Return SpacingGoodToGo
    End Function

    ''' <summary>
    ''' Returns True when every peak-to-peak gap inside the interval is within the given percentage
    ''' of their average. Sizes count both end samples. Example: sizes 50, 50, 50 and 62 average 53,
    ''' so a 10% tolerance allows 5.3; 62 is 9 away and fails. Fewer than two peaks, or a reversed
    ''' or out-of-range interval, gives False.
    ''' </summary>
    Friend Function OnlyContainsEquallySizedCollars(ByVal IntervalStart As Integer, ByVal IntervalEnd As Integer, ByVal Equally_Sized_Collar_Tolerance_Percentage As Single, ByVal SignalTrace As structAcousticSignal) As Boolean
        If IntervalStart < SignalTrace.PeaksOnlyData.GetLowerBound(0) Then Return False
        If IntervalStart > SignalTrace.PeaksOnlyData.GetUpperBound(0) Then Return False
        If IntervalStart > IntervalEnd Then Return False
        If IntervalEnd < SignalTrace.PeaksOnlyData.GetLowerBound(0) Then Return False
        If IntervalEnd > SignalTrace.PeaksOnlyData.GetUpperBound(0) Then Return False

        Dim AverageCollarSize As Single
        Dim NextPeak As Integer
        Dim CurrentPeak As Integer
        Dim CollarCount As Short
        Dim NumPeaks As Short = CType(GetPeaksWithinInterval(IntervalStart, IntervalEnd, SignalTrace), Short)
        If NumPeaks < 2 Then Return False

        CurrentPeak = IntervalStart
        ' The walk begins at the first peak at or after IntervalStart, so NumPeaks - 1 steps cover
        ' exactly the gaps between the peaks counted above.
        If SignalTrace.PeaksOnlyData(CurrentPeak) = 0 Then
            CurrentPeak = GetNextPeak(CurrentPeak, 1, SignalTrace)
        End If
        Dim TotalCollarSize As Integer = 0
        CollarCount = 0
        Dim CollarSize As Integer
        Dim SizeDifference As Single
        For idx As Short = 0 To CType(NumPeaks - 2, Short)
            NextPeak = GetNextPeak(CurrentPeak, 1, SignalTrace)
            CollarSize = NextPeak - CurrentPeak + 1
            TotalCollarSize = TotalCollarSize + CollarSize
            CollarCount = CType(CollarCount + 1S, Short)
            CurrentPeak = NextPeak
        Next idx

        If CollarCount > 0 And TotalCollarSize > 0 Then
            AverageCollarSize = Convert.ToSingle(TotalCollarSize) / Convert.ToSingle(CollarCount)
        Else
            Return False
        End If

        ' The same walk is repeated so each gap can be compared with the average, which is only
        ' known after the first pass.
        CurrentPeak = IntervalStart
        If SignalTrace.PeaksOnlyData(CurrentPeak) = 0 Then
            CurrentPeak = GetNextPeak(CurrentPeak, 1, SignalTrace)
        End If
        For idx As Short = 0 To CType(NumPeaks - 2, Short)
            NextPeak = GetNextPeak(CurrentPeak, 1, SignalTrace)
            CollarSize = NextPeak - CurrentPeak + 1
            SizeDifference = Abs(AverageCollarSize - Convert.ToSingle(CollarSize))
            If SizeDifference > Equally_Sized_Collar_Tolerance_Percentage / 100.0 * AverageCollarSize Then
                Return False
            End If
            CurrentPeak = NextPeak
        Next idx
        Return True
    End Function

    ''' <summary>
    ''' Places eleven test positions at tenths of the interval width, from the start to the end. A
    ''' position scores a hit when it sits on a peak, or when its nearest peak is within
    ''' HitTolerance, which is the width / 10 * Hit_Tolerance_Joints. Example: a width of 500 and a
    ''' tolerance of 0.2 give 10 samples, so positions at start + 0, 50, … 500 (clamped to the end)
    ''' are tested.
    ''' </summary>
    Friend Function GetHitsWithinInterval(ByVal IntervalStart As Integer, ByVal IntervalEnd As Integer, ByVal Hit_Tolerance_Joints As Single, ByVal SignalTrace As structAcousticSignal) As Short
        If IntervalStart < SignalTrace.PeaksOnlyData.GetLowerBound(0) Then Return 0
        If IntervalStart > SignalTrace.PeaksOnlyData.GetUpperBound(0) Then Return 0
        If IntervalStart > IntervalEnd Then Return 0
        If IntervalEnd < SignalTrace.PeaksOnlyData.GetLowerBound(0) Then Return 0
        If IntervalEnd > SignalTrace.PeaksOnlyData.GetUpperBound(0) Then Return 0

        Dim NearestPeak As Integer
        Dim IntervalWidth As Integer = GetIntervalWidth(IntervalStart, IntervalEnd, SignalTrace)
        Dim TestPosition As Integer
        Dim HitTolerance As Single = CSng(Convert.ToSingle(Abs(IntervalWidth)) / 10.0 * Hit_Tolerance_Joints)
        Dim Hits As Short = 0
        Dim Distance As Single
        Dim Division As Short
        For Division = 0 To 10
            ' Min keeps the last position from passing IntervalEnd when rounding the tenth-width
            ' steps pushes it over.
            TestPosition = Min(IntervalEnd, Convert.ToInt32(Convert.ToSingle(IntervalStart) + Convert.ToSingle(Division) * Convert.ToSingle(IntervalWidth / 10.0)))
            If SignalTrace.PeaksOnlyData(TestPosition) > 0 Then
                Hits = CType(Hits + 1S, Short)
            Else
                NearestPeak = FindNearestPeak(SignalTrace, TestPosition, "", False, 0)
                ' FindNearestPeak returns the position itself when no peak exists on either side,
                ' and equality then means no hit is counted.
                If TestPosition <> NearestPeak Then
                    Distance = Convert.ToSingle(Abs(TestPosition - NearestPeak))
                    If Distance <= HitTolerance Then
                        Hits = CType(Hits + 1S, Short)
                    End If
                End If
            End If
        Next Division
        Return Hits
    End Function

    ''' <summary>
    ''' Counts samples inclusively. Example: 100 to 199 gives 100. A reversed interval, or one
    ''' ending at 0, gives 0.
    ''' </summary>
    Friend Function GetIntervalWidth(ByVal IntervalStart As Integer, ByVal IntervalEnd As Integer) As Integer
        If IntervalStart > IntervalEnd Then Return 0
        If IntervalEnd = 0 Then Return 0
        Return IntervalEnd - IntervalStart + 1
    End Function

    ''' <summary>
    ''' The same inclusive count as the two-argument overload, but also 0 when either end lies
    ''' outside PeaksOnlyData. Callers such as the score functions rely on that 0 to detect a bad
    ''' interval.
    ''' </summary>
    Friend Function GetIntervalWidth(ByVal IntervalStart As Integer, ByVal IntervalEnd As Integer, ByVal SignalTrace As structAcousticSignal) As Integer
        If IntervalStart < SignalTrace.PeaksOnlyData.GetLowerBound(0) Then Return 0
        If IntervalStart > SignalTrace.PeaksOnlyData.GetUpperBound(0) Then Return 0
        If IntervalStart > IntervalEnd Then Return 0
        If IntervalEnd < SignalTrace.PeaksOnlyData.GetLowerBound(0) Then Return 0
        If IntervalEnd > SignalTrace.PeaksOnlyData.GetUpperBound(0) Then Return 0
        ' A single-sample interval at position 0 therefore also reports 0 rather than 1.
        If IntervalEnd = 0 Then Return 0
        Return IntervalEnd - IntervalStart + 1
    End Function

    ''' <summary>
    ''' Counts samples with a value above zero, including both ends. Callers that want to exclude a
    ''' start peak pass IntervalStart + 1.
    ''' </summary>
    Friend Function GetPeaksWithinInterval(ByVal IntervalStart As Integer, ByVal IntervalEnd As Integer, ByVal SignalTrace As structAcousticSignal) As Integer
        If IntervalStart < SignalTrace.PeaksOnlyData.GetLowerBound(0) Then Return 0
        If IntervalStart > SignalTrace.PeaksOnlyData.GetUpperBound(0) Then Return 0
        If IntervalStart > IntervalEnd Then Return 0
        If IntervalEnd < SignalTrace.PeaksOnlyData.GetLowerBound(0) Then Return 0
        If IntervalEnd > SignalTrace.PeaksOnlyData.GetUpperBound(0) Then Return 0
        If IntervalEnd = 0 Then Return 0

        Dim PeakCount As Integer = 0
        Dim Index As Integer
        For Index = IntervalStart To IntervalEnd
            If SignalTrace.PeaksOnlyData(Index) > 0 Then
                PeakCount = PeakCount + 1
            End If
        Next Index
        Return PeakCount
    End Function

    ''' <summary>
    ''' Returns the position of the NumberOfPeaks-th peak after CurrentPosition, or CurrentPosition
    ''' unchanged when there are not enough peaks, which callers use as the failure signal. Example:
    ''' with peaks at 10, 20 and 30, starting at 12 with N = 2 gives 30, and with N = 3 gives 12.
    ''' </summary>
    Friend Function GetNextPeak(ByVal CurrentPosition As Integer, ByVal NumberOfPeaks As Integer, ByVal SignalTrace As structAcousticSignal) As Integer
        If CurrentPosition < SignalTrace.PeaksOnlyData.GetLowerBound(0) Then Return CurrentPosition
        If CurrentPosition > SignalTrace.PeaksOnlyData.GetUpperBound(0) Then Return CurrentPosition

        Dim PeakCount As Short
        Dim NextPosition As Integer = CurrentPosition
        PeakCount = 0
        If NumberOfPeaks < 1 Then Return NextPosition
        Dim Index As Integer
        ' The scan stops at TotalDataPoints - 1, not at the upper bound of PeaksOnlyData.
        For Index = CurrentPosition + 1 To SignalTrace.TotalDataPoints - 1
            If SignalTrace.PeaksOnlyData(Index) > 0 Then
                PeakCount = CType(PeakCount + 1S, Short)
                If PeakCount = NumberOfPeaks Then
                    NextPosition = Index
                    Exit For
                End If
            End If
        Next Index
        Return NextPosition
    End Function

    ''' <summary>
    ''' The mirror of GetNextPeak, scanning down to index 0. It returns CurrentPosition unchanged
    ''' when fewer than NumberOfPeaks peaks lie below it.
    ''' </summary>
    Friend Function GetPreviousPeak(ByVal CurrentPosition As Integer, ByVal NumberOfPeaks As Integer, ByVal SignalTrace As structAcousticSignal) As Integer
        If CurrentPosition < SignalTrace.PeaksOnlyData.GetLowerBound(0) Then Return CurrentPosition
        If CurrentPosition > SignalTrace.PeaksOnlyData.GetUpperBound(0) Then Return CurrentPosition

        Dim PeakCount As Short
        Dim PreviousPosition As Integer = CurrentPosition
        PeakCount = 0
        If NumberOfPeaks < 1 Then Return PreviousPosition
        For Index As Integer = CurrentPosition - 1 To 0 Step -1
            If SignalTrace.PeaksOnlyData(Index) > 0 Then
                PeakCount = CType(PeakCount + 1S, Short)
                If PeakCount = NumberOfPeaks Then
                    PreviousPosition = Index
                    Exit For
                End If
            End If
        Next Index
        Return PreviousPosition
    End Function

    ''' <summary>
    ''' Returns the nearest peak at or below TotalDataPoints \ 2 + 1, scanning downward, or -1 when
    ''' there is no data or no peak. Example: with 1,000 points the scan starts at 501.
    ''' </summary>
    Friend Function FindMiddlePeak(ByVal SignalTrace As structAcousticSignal) As Integer
        Dim MiddlePeak As Integer = -1
        If SignalTrace.TotalDataPoints > 0 Then
            Dim Index As Integer
            For Index = SignalTrace.TotalDataPoints \ 2 + 1 To SignalTrace.PeaksOnlyData.GetLowerBound(0) Step -1
                If SignalTrace.PeaksOnlyData(Index) > 0 Then
                    MiddlePeak = Index
                    Exit For
                End If
            Next Index
        End If
        Return MiddlePeak
    End Function

    ''' <summary>
    ''' Scans from the top of PeaksOnlyData down and returns the highest peak index, or -1 when
    ''' there are no peaks.
    ''' </summary>
    Friend Function FindLastPeak(ByVal SignalTrace As structAcousticSignal) As Integer
        Dim LastPeak As Integer = -1
        Dim Index As Integer
        For Index = SignalTrace.PeaksOnlyData.GetUpperBound(0) To SignalTrace.PeaksOnlyData.GetLowerBound(0) Step -1
            If SignalTrace.PeaksOnlyData(Index) > 0 Then
                LastPeak = Index
                Exit For
            End If
        Next Index
        Return LastPeak
    End Function

    ''' <summary>
    ''' Scans upward and returns the lowest peak index, or -1 when there are no peaks.
    ''' </summary>
    Friend Function FindFirstPeak(ByVal SignalTrace As structAcousticSignal) As Integer
        Dim FirstPeak As Integer = -1
        Dim Index As Integer
        For Index = SignalTrace.PeaksOnlyData.GetLowerBound(0) To SignalTrace.PeaksOnlyData.GetUpperBound(0)
            If SignalTrace.PeaksOnlyData(Index) > 0 Then
                FirstPeak = Index
                Exit For
            End If
        Next Index
        Return FirstPeak
    End Function

    ''' <summary>
    ''' Returns the peak nearest to CurrentPosition. The position itself comes back when it is out
    ''' of range, is already a peak, or has no peak on either side. If only one side has a peak,
    ''' that side wins. "L" or "R" forces a side. With PreferenceGivenToTenCollars, a side that
    ''' leaves exactly ten peaks after StartOfTenCollarSpacing wins, with the left side checked
    ''' first.
    ''' </summary>
    Friend Function FindNearestPeak(ByVal SignalTrace As structAcousticSignal, ByVal CurrentPosition As Integer, Optional ByVal strDirection As String = "", Optional ByVal PreferenceGivenToTenCollars As Boolean = False, Optional ByVal StartOfTenCollarSpacing As Integer = 0) As Integer
        If CurrentPosition < SignalTrace.PeaksOnlyData.GetLowerBound(0) Then Return CurrentPosition
        If CurrentPosition > SignalTrace.PeaksOnlyData.GetUpperBound(0) Then Return CurrentPosition
        If SignalTrace.PeaksOnlyData(CurrentPosition) > 0 Then Return CurrentPosition

        Dim LeftPeak As Integer
        Dim FoundLeftPeak As Boolean = False
        Dim RightPeak As Integer
        Dim FoundRightPeak As Boolean
        Dim Index As Integer
        For Index = CurrentPosition - 1 To 0 Step -1
            If SignalTrace.PeaksOnlyData(Index) > 0 Then
                LeftPeak = Index
                FoundLeftPeak = True
                Exit For
            End If
        Next Index
        FoundRightPeak = False
        Dim LeftPeakCount As Integer
        Dim RightPeakCount As Integer
        For Index = CurrentPosition + 1 To SignalTrace.TotalDataPoints - 1
            If SignalTrace.PeaksOnlyData(Index) > 0 Then
                RightPeak = Index
                FoundRightPeak = True
                Exit For
            End If
        Next Index

        If Not FoundLeftPeak And Not FoundRightPeak Then Return CurrentPosition
        If FoundLeftPeak And Not FoundRightPeak Then Return LeftPeak
        ' The one-sided returns come before the direction check, so "L" or "R" only matters when
        ' peaks exist on both sides.
        If FoundRightPeak And Not FoundLeftPeak Then Return RightPeak

        Select Case strDirection
            Case "L"
                Return LeftPeak
            Case "R"
                Return RightPeak
        End Select
        If PreferenceGivenToTenCollars = True Then
            LeftPeakCount = GetPeaksWithinInterval(StartOfTenCollarSpacing + 1, LeftPeak, SignalTrace)
            RightPeakCount = GetPeaksWithinInterval(StartOfTenCollarSpacing + 1, RightPeak, SignalTrace)
            If LeftPeakCount = 10 Then Return LeftPeak
            If RightPeakCount = 10 Then Return RightPeak
            If CurrentPosition - LeftPeak < RightPeak - CurrentPosition Then Return LeftPeak
            Return RightPeak
        End If
        ' A tie goes to the right. Example: with peaks at 100 and 110, position 104 returns 100
        ' and position 105 returns 110.
        If CurrentPosition - LeftPeak < RightPeak - CurrentPosition Then Return LeftPeak
        Return RightPeak
    End Function

    ''' <summary>
    ''' Averages the gaps between consecutive peaks lying strictly between DataStart and FluidKick,
    ''' then divides the DataStart-to-FluidKick distance by that average. Example: a range of 0-1000
    ''' with peaks at 100, 200, … 900 has eight gaps of 100, giving 1000 / 100 = 10. Any runtime
    ''' error, such as an index outside PeaksOnlyData, jumps to the label and returns 0.
    ''' </summary>
    Friend Function GetPeakBasedCount(ByVal SignalTrace As structAcousticSignal) As Double
        On Error GoTo L0
        Dim AverageSpacing As Double
        Dim PreviousPeak As Integer
        Dim PeakSpacing As Double
        Dim TotalSpacing As Double
        Dim CurrentPeak As Integer
        Dim PeakCount As Integer = 0
        GetPeakBasedCount = 0.0
        PreviousPeak = -1
        CurrentPeak = -1
        PeakSpacing = 0.0
        Dim SpacingCount As Integer = 0
        TotalSpacing = 0.0
        Dim Index As Integer
        For Index = SignalTrace.DataStart To SignalTrace.FluidKick
            If SignalTrace.PeaksOnlyData(Index) > 0 Then
                PeakCount = PeakCount + 1
                ' Peaks sitting exactly on DataStart or FluidKick are left out of the gap average.
                If Not (Index = SignalTrace.DataStart) And Not (Index = SignalTrace.FluidKick) Then
                    CurrentPeak = Index
                    ' PreviousPeak starts at -1, so the first interior peak only records its
                    ' position and adds no gap.
                    If PreviousPeak >= SignalTrace.DataStart Then
                        PeakSpacing = CurrentPeak - PreviousPeak
                        SpacingCount = SpacingCount + 1
                        TotalSpacing = TotalSpacing + PeakSpacing
                    End If
                    PreviousPeak = CurrentPeak
                End If
            End If
        Next Index
        If SpacingCount > 0 Then
            AverageSpacing = TotalSpacing / Convert.ToDouble(SpacingCount)
        Else
            AverageSpacing = 0.0
        End If
        If AverageSpacing > 0 Then
            GetPeakBasedCount = Convert.ToDouble(SignalTrace.FluidKick - SignalTrace.DataStart) / AverageSpacing
        Else
            GetPeakBasedCount = 0.0
        End If
        Exit Function
L0:
        Return 0.0
    End Function

    ''' <summary>
    ''' Recomputes CONFIDENCE LEVEL for every grid data row from the row's stored percentages and
    ''' return time, showing a progress form owned by f. The column is unlocked only for the
    ''' duration of the loop. If the user aborts, rows already written keep their new values.
    ''' </summary>
    Friend Sub UpdateConfidenceLevels(ByVal f As Form, ByVal MainData As DataTable, ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView)
        If f Is Nothing Then Exit Sub
        If MainData Is Nothing Then Exit Sub

        Dim dtMainData As DataTable = MainData
        Dim frmProgress As dxfrmProgress
        Dim swElapsedTime As Stopwatch
        Dim TotalRows As UShort = 0
        Dim i As Integer
        Dim row As DataRow
        Dim RowsDone As UShort

        ' A first pass counts the data rows so the progress bar maximum and the "of N" text are
        ' known before any updates begin.
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) = True Then
                row = GridView1.GetDataRow(i)
                TotalRows += 1US
            End If
        Next i
        If TotalRows = 0 Then Exit Sub

        frmProgress = New dxfrmProgress
        frmProgress.sbtnAbort.Visible = True
        frmProgress.picWait.Image = My.Resources.wormcogs
        frmProgress.lcProgressMessage.Text = "Updating Confidence Level(s)..."
        frmProgress.lcSubMessage.Text = ""
        frmProgress.pbcShowProgress.Properties.Minimum = 0
        frmProgress.pbcShowProgress.Properties.Maximum = TotalRows
        frmProgress.pbcShowProgress.Position = 0
        ' DoEvents around Show lets the progress form paint before the long loop starts.
        Application.DoEvents()
        frmProgress.Show(f)
        frmProgress.Refresh()
        Application.DoEvents()

        swElapsedTime = New Stopwatch
        With swElapsedTime
            .Reset()
            .Start()
            dtMainData.Columns("CONFIDENCE LEVEL").ReadOnly = False
            RowsDone = 0
            ' BeginDataUpdate and EndDataUpdate batch the grid refresh so it is not redrawn for
            ' every row changed.
            GridView1.BeginDataUpdate()
            For i = 0 To GridView1.DataRowCount - 1
                If GridView1.IsDataRow(i) = True Then
                    row = GridView1.GetDataRow(i)
                    frmProgress.lcProgressMessage.Text = String.Format("Updating [CONFIDENCE LEVEL]: {0}... {1:###,##0} of {2:###,##0}", row("DATE - TIME"), RowsDone, TotalRows)
                    frmProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", .ElapsedMilliseconds \ 1000)
                    ' The score functions are not rerun here; only the stored percentage columns
                    ' are read and passed through GetConfidenceLevel.
                    row("CONFIDENCE LEVEL") = GetConfidenceLevel(CType(row("SPACING COVERAGE (%)"), Single), CType(row("AVERAGE HITS (%)"), Single), CType(row("SPREAD UNIFORMITY (%)"), Single), CType(row("RETURN TIME (seconds)"), Double))
                    RowsDone += 1US
                    frmProgress.lcProgressMessage.Text = String.Format("Updating [CONFIDENCE LEVEL]: {0}... {1:###,##0} of {2:###,##0}", row("DATE - TIME"), RowsDone, TotalRows)
                    frmProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", .ElapsedMilliseconds \ 1000)
                    frmProgress.pbcShowProgress.Position = RowsDone
                    ' DoEvents keeps the form responsive so the Abort button can set boolAbort.
                    Application.DoEvents()
                    ' Abort is checked after the current row has been written, so that row keeps
                    ' its new value.
                    If frmProgress.boolAbort = True Then Exit For
                End If
            Next i
            GridView1.EndDataUpdate()
            ' The column is set back to read-only after the loop, whether it finished or was
            ' aborted.
            dtMainData.Columns("CONFIDENCE LEVEL").ReadOnly = True
            .Stop()
        End With
        frmProgress.Close()
        frmProgress.Dispose()
        GC.Collect()
    End Sub

End Module
