' Reduces a sampled trace to a sparse marker array, prunes that array, and can widen the surviving
' markers back into whole half-waves. MakePeaksAndValleysData builds the markers from a peak-only
' pass and a valley-only pass, and leaves every other entry zero. RemoveStrandedHalfSinusoids,
' TruncateTripleHeadedSignatures and RemoveReverseSinusSignatures share one pattern. Each copies
' the nonzero entries into a SpikeList, flags entries through RemoveSpike over repeated passes
' until a pass flags nothing, and only then zeroes the flagged positions. Whether two neighbouring
' markers belong together is decided by AreHalfSinusoidsConnected, which compares half-wave edges
' found in the trace. RestoreSinusoidHalves refills the span around each remaining marker, and
' ReScaleValues scales an array so its largest magnitude reaches a target.
Partial Module modViewSignals

    ''' <summary>
    ''' Widens each nonzero marker in PeaksAndValleysData into the span that FindEdges reports
    ''' around it in TraceData. Each span is filled from OriginalPoints or TraceData, as
    ''' boolUseOriginalPoints selects. Positions outside every span keep what they held.
    ''' TotalDataPoints bounds every scan, so all three arrays must hold at least that many entries.
    ''' </summary>
    Friend Sub RestoreSinusoidHalves(ByVal OriginalPoints() As Double, ByVal boolUseOriginalPoints As Boolean, ByVal TraceData() As Double, ByRef PeaksAndValleysData() As Double, ByVal TotalDataPoints As Integer)


        'If boolUseOriginalPoints = True then replace with original data points, otherwise use TraceData()

        Dim i, j As Integer

        Dim numSignificantPoints As Integer = 0

        Dim LastSinusoidHalf As Integer

        ' Counts the markers and remembers the first one, which is where filling starts; markers
        ' at 12, 40 and 71 give a count of 3 and a start of 12.
        For i = 0 To TotalDataPoints - 1
            If PeaksAndValleysData(i) = 0 Then
                'Ignore
            Else
                numSignificantPoints = numSignificantPoints + 1
                If numSignificantPoints = 1 Then
                    LastSinusoidHalf = i
                End If
            End If
        Next i

        ' With no markers the loop below could never end, because its stop test needs the fill
        ' count to equal numSignificantPoints and the count would already pass zero on the first
        ' fill.
        If numSignificantPoints = 0 Then Exit Sub

        Dim Done As Boolean = False

        'Locate next non-zero data point
        Dim CurrentSinusoidHalf As Integer = LastSinusoidHalf
        Dim NextSinusoidHalf As Integer = CurrentSinusoidHalf

        Dim CurrentHalfCounter As Integer = 0


        'find left edge and right edge of each sinusoid half

        Dim NewSinusoidLeftEdge, NewSinusoidRightEdge As Integer

        NewSinusoidLeftEdge = LastSinusoidHalf
        NewSinusoidRightEdge = LastSinusoidHalf

        Do While Not Done
            ' The next marker is looked up before the current span is written, so the search runs
            ' over the array as it stood before this pass's writes.
            NextSinusoidHalf = FindPeakOrValley(PeaksAndValleysData, CurrentSinusoidHalf, CurrentSinusoidHalf + 1, TotalDataPoints - 1, 1, 0)
            ' The current half's edges are searched over the whole trace, from 0 to
            ' TotalDataPoints - 1.
            FindEdges(TraceData, CurrentSinusoidHalf, 0, TotalDataPoints - 1, NewSinusoidLeftEdge, NewSinusoidRightEdge)
            ' The range is inclusive of both edges, so the marker itself is overwritten by the
            ' chosen source's value at that index.
            For j = NewSinusoidLeftEdge To NewSinusoidRightEdge
                If boolUseOriginalPoints = True Then
                    PeaksAndValleysData(j) = OriginalPoints(j)
                Else
                    PeaksAndValleysData(j) = TraceData(j)
                End If
            Next j

            ' The loop stops after exactly numSignificantPoints fills, one per marker counted
            ' above.
            CurrentHalfCounter = CurrentHalfCounter + 1
            If CurrentHalfCounter = numSignificantPoints Then
                Done = True
            Else
                CurrentSinusoidHalf = NextSinusoidHalf
            End If

        Loop

    End Sub

    ''' <summary>
    ''' Combines the two helper outputs: positive entries come from the peak pass, negative entries
    ''' from the valley pass, and everything else is zero. boolKeepOriginalValues defaults to True
    ''' here, unlike in the two helpers, so the markers carry sample values unless the caller asks
    ''' otherwise.
    ''' </summary>
    Friend Sub MakePeaksAndValleysData(ByVal PassedData() As Double, ByRef PeaksAndValleysData() As Double, ByVal TotalDataPoints As Integer, Optional ByVal boolKeepOriginalValues As Boolean = True)
        Dim PeaksOnlyData() As Double
        ' Working arrays sized to the sample count; both are released before returning.
        ReDim PeaksOnlyData(TotalDataPoints - 1)
        Dim ValleysOnlyData() As Double
        ReDim ValleysOnlyData(TotalDataPoints - 1)

        MakePeaksOnlyData(PassedData, PeaksOnlyData, TotalDataPoints, boolKeepOriginalValues)

        MakeValleysOnlyData(PassedData, ValleysOnlyData, TotalDataPoints, boolKeepOriginalValues)

        Dim k As Integer

        ' The output is cleared first because only positive peak entries and negative valley
        ' entries are written below, and the pruning routines treat every nonzero entry as a
        ' marker.
        Array.Clear(PeaksAndValleysData, 0, TotalDataPoints)

        For k = 0 To TotalDataPoints - 1
            ' Only strictly positive entries are copied, so the zeros of the peak pass never
            ' overwrite anything.
            If PeaksOnlyData(k) > 0 Then
                PeaksAndValleysData(k) = PeaksOnlyData(k)
            End If
        Next k


        For k = 0 To TotalDataPoints - 1
            ' Only strictly negative entries are copied; this pass runs second, so at any index it
            ' writes, the valley value is what remains.
            If ValleysOnlyData(k) < 0 Then
                PeaksAndValleysData(k) = ValleysOnlyData(k)
            End If
        Next k


        ' The temporaries are cleared and dropped, and a full garbage collection is forced before
        ' returning; the result array is not affected.
        Array.Clear(PeaksOnlyData, 0, TotalDataPoints)
        PeaksOnlyData = Nothing
        Array.Clear(ValleysOnlyData, 0, TotalDataPoints)
        ValleysOnlyData = Nothing

        System.GC.Collect()

    End Sub

    ''' <summary>
    ''' Writes into ValleysData, which must already hold TotalDataPoints entries, keeping only the
    ''' valley samples that FindNextValley selects and zeroing the samples between them. With
    ''' boolKeepOriginalValues False, each selected valley is overwritten with 32767 instead of its
    ''' sample.
    ''' </summary>
    Friend Sub MakeValleysOnlyData(ByVal PassedData() As Double, ByRef ValleysData() As Double, ByVal TotalDataPoints As Integer, Optional ByVal boolKeepOriginalValues As Boolean = False)
        Dim i, j As Integer

        ' Positive samples are clamped to 0 first, so only the negative parts of the trace stay as
        ' candidates; 3, -2, -5, 1 becomes 0, -2, -5, 0.
        For i = 0 To TotalDataPoints - 1
            ValleysData(i) = Math.Min(0, PassedData(i))
        Next i

        Dim IntervalBegin As Integer
        Dim IntervalEnd As Integer
        Dim CurrentPosition As Integer
        Dim NextValley As Integer

        ' The walk stops one short of the last index, at TotalDataPoints - 2.
        IntervalEnd = TotalDataPoints - 2
        IntervalBegin = 0
        CurrentPosition = IntervalBegin
        NextValley = CurrentPosition

        ' Walks from valley to valley, zeroing every sample strictly between the current position
        ' and the next valley found. If FindNextValley returns 4 from position 0, indices 1 to 3
        ' are zeroed and the walk resumes at 4. Index 0 and any samples after the last valley
        ' found are never zeroed by this loop.
        Do While CurrentPosition < IntervalEnd
            NextValley = FindNextValley(ValleysData, CurrentPosition, IntervalEnd)
            ' A search that returns its own start position means no further progress, and stopping
            ' here keeps the loop from repeating forever.
            If NextValley = CurrentPosition Then Exit Do

            For j = CurrentPosition + 1 To NextValley - 1
                ValleysData(j) = 0
            Next j

            If Not boolKeepOriginalValues Then
                ValleysData(NextValley) = 32767
            End If

            ' The next search starts at the valley just found, so that index lies outside the next
            ' zeroing range and keeps its value or marker.
            CurrentPosition = NextValley
        Loop


    End Sub

    ''' <summary>
    ''' Mirrors MakeValleysOnlyData on the positive side. Negatives are clamped to 0, every sample
    ''' strictly between consecutive peaks from FindNextPeak is zeroed, and each peak keeps its
    ''' sample or becomes 32767 when boolKeepOriginalValues is False.
    ''' </summary>
    Friend Sub MakePeaksOnlyData(ByVal CFData() As Double, ByRef PeaksData() As Double, ByVal TotalDataPoints As Integer, Optional ByVal boolKeepOriginalValues As Boolean = False)
        Dim i, j As Integer

        For i = 0 To TotalDataPoints - 1
            ' For example, -4, 2, 6, -1 becomes 0, 2, 6, 0 before the peak walk.
            PeaksData(i) = Math.Max(0, CFData(i))
        Next i

        Dim IntervalBegin As Integer
        Dim IntervalEnd As Integer
        Dim CurrentPosition As Integer
        Dim NextPeak As Integer

        IntervalEnd = TotalDataPoints - 2
        IntervalBegin = 0
        CurrentPosition = IntervalBegin

        NextPeak = CurrentPosition

        ' If FindNextPeak returns 7 from position 2, indices 3 to 6 are zeroed and the walk moves
        ' to 7. The walk ends when the search returns its start or the position reaches
        ' TotalDataPoints - 2.
        Do While CurrentPosition < IntervalEnd

            NextPeak = FindNextPeak(PeaksData, CurrentPosition, IntervalEnd)

            If NextPeak = CurrentPosition Then Exit Do

            For j = CurrentPosition + 1 To NextPeak - 1
                PeaksData(j) = 0
            Next j

            If Not boolKeepOriginalValues Then
                PeaksData(NextPeak) = 32767
            End If

            CurrentPosition = NextPeak

        Loop

    End Sub
    ''' <summary>
    ''' Two markers count as connected only when three things hold. They have opposite signs in
    ''' PeaksAndValleysData, the first lies before the second, and the gap between the first half's
    ''' right edge and the second half's left edge in the trace is at most 5 samples. Two positive
    ''' or two negative markers are never connected.
    ''' </summary>
    Friend Function AreHalfSinusoidsConnected(ByVal TraceData() As Double, ByVal PeaksAndValleysData() As Double, ByVal TotalDataPoints As Integer, ByVal FirstHalfSinusoidPosition As Integer, ByVal SecondHalfSinusoidPosition As Integer) As Boolean

        'If the connection between the two adjacent half sinusoids is a near vertical line to within 1/5 second, 40msec, then the signatures should be merged

        If (PeaksAndValleysData(FirstHalfSinusoidPosition) > 0) And (PeaksAndValleysData(SecondHalfSinusoidPosition) > 0) Then Return False
        If (PeaksAndValleysData(FirstHalfSinusoidPosition) < 0) And (PeaksAndValleysData(SecondHalfSinusoidPosition) < 0) Then Return False

        ' Order matters: a pair passed in descending order returns False even if the halves touch,
        ' so callers pass the earlier marker first.
        If FirstHalfSinusoidPosition < SecondHalfSinusoidPosition Then

            Dim bolMerge As Boolean = True
            Dim FirstHalfSinusoidRightEdge As Integer = FirstHalfSinusoidPosition
            Dim FirstHalfSinusoidLeftEdge As Integer = FirstHalfSinusoidPosition
            Dim SecondHalfSinusoidRightEdge As Integer = SecondHalfSinusoidPosition
            Dim SecondHalfSinusoidLeftEdge As Integer = SecondHalfSinusoidPosition


            ' Each half's edges are searched in a window bounded by the other marker. The first
            ' half is searched from index 0 up to the second marker, the second half from the
            ' first marker to the end of the data.
            FindEdges(TraceData, FirstHalfSinusoidPosition, 0, SecondHalfSinusoidPosition, FirstHalfSinusoidLeftEdge, FirstHalfSinusoidRightEdge)
            FindEdges(TraceData, SecondHalfSinusoidPosition, FirstHalfSinusoidPosition, TotalDataPoints - 1, SecondHalfSinusoidLeftEdge, SecondHalfSinusoidRightEdge)
            ' The gap is taken as an absolute value, so an overlap of up to 5 samples also
            ' connects. A first right edge at 120 and a second left edge at 124 give 4 and
            ' connect; a left edge at 127 gives 7 and does not.
            If Math.Abs(SecondHalfSinusoidLeftEdge - FirstHalfSinusoidRightEdge) > 5 Then

                bolMerge = False
            End If

            Return bolMerge

        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Deletes markers that are not connected to a neighbouring marker, repeating until a pass
    ''' deletes nothing, and then zeroes the deleted positions. With boolUseMinimumThreshold True, a
    ''' stranded marker is deleted only when it is below MinimumThresholdPercentage of
    ''' SpikeIntervalMax or SpikeIntervalMin, so strong isolated markers survive.
    ''' </summary>
    Friend Sub RemoveStrandedHalfSinusoids(ByVal TraceData() As Double, ByRef PeaksAndValleysData() As Double, ByVal TotalDataPoints As Integer, Optional ByVal boolUseMinimumThreshold As Boolean = True, Optional ByVal MinimumThresholdPercentage As Single = 75.0)

        Dim bolDone As Boolean
        Dim SpikeList() As PeakValleySpike_Type
        Dim TotalSpikes As Integer = 0
        Dim FirstSpike As Integer = 0
        Dim SpikeIntervalMax, SpikeIntervalMin As Double
        Dim i, j, ItemsRemovedThisPass, ItemsRemovedTotal As Integer


        ' Both bounds are read once, before any deletion, and serve as the reference values for
        ' the threshold test in RemoveSpike.
        SpikeIntervalMax = FindDataIntervalMax(PeaksAndValleysData, 0, TotalDataPoints, 1) ' 6-29-2015, added direction of search
        SpikeIntervalMin = FindDataIntervalMax(PeaksAndValleysData, 0, TotalDataPoints, -1)

        ' Every nonzero entry becomes a list item holding its position and value, in index order;
        ' list order is what defines a marker's neighbours below.
        For i = 0 To TotalDataPoints - 1
            If PeaksAndValleysData(i) = 0 Then
                'Ignore
            Else
                TotalSpikes = TotalSpikes + 1
                ReDim Preserve SpikeList(TotalSpikes - 1)
                SpikeList(TotalSpikes - 1).ArrayPosition = i
                SpikeList(TotalSpikes - 1).SpikeValue = PeaksAndValleysData(i)
                SpikeList(TotalSpikes - 1).Deleted = False
                If TotalSpikes = 1 Then
                    FirstSpike = i
                End If
            End If
        Next i

        ' No markers means nothing to prune, and SpikeList would never have been allocated.
        If TotalSpikes = 0 Then Exit Sub
        bolDone = False
        ItemsRemovedTotal = 0

        ' A marker can become stranded once its neighbour is deleted, so passes repeat until one
        ' deletes nothing. This ends because a flag is never cleared and each productive pass
        ' flags at least one more marker.
        Do While Not bolDone
            ItemsRemovedThisPass = 0

            ' j is 1-based, so SpikeList(j - 1) is the current marker. Its neighbours are the
            ' adjacent list entries, deleted or not, and flags set earlier in the same pass are
            ' seen at once by later markers.
            For j = 1 To TotalSpikes
                If SpikeList(j - 1).Deleted = True Then
                    'ignore
                Else
                    ' A first marker that has a successor is deleted if that successor is already
                    ' deleted or not connected to it; a lone marker falls through to the
                    ' last-marker branch.
                    If j = 1 And Not j = TotalSpikes Then
                        If SpikeList(j + 1 - 1).Deleted Then
                            ' Delete
                            RemoveSpike(SpikeList, j, ItemsRemovedThisPass, SpikeIntervalMin, SpikeIntervalMax, boolUseMinimumThreshold, MinimumThresholdPercentage)
                        Else
                            ' Connection tests read PeaksAndValleysData, which stays unchanged
                            ' until all passes finish, so flagged markers still take part in the
                            ' sign check.
                            If Not AreHalfSinusoidsConnected(TraceData, PeaksAndValleysData, TotalDataPoints, SpikeList(j - 1).ArrayPosition, SpikeList(j + 1 - 1).ArrayPosition) Then ' If they are connected then leave them, otherwise delete one of them
                                RemoveSpike(SpikeList, j, ItemsRemovedThisPass, SpikeIntervalMin, SpikeIntervalMax, boolUseMinimumThreshold, MinimumThresholdPercentage)
                            End If
                        End If

                    ElseIf j = TotalSpikes Then
                        ' For the last marker, a lone marker is always a candidate; otherwise it
                        ' is a candidate when its predecessor is deleted or not connected to it.
                        If TotalSpikes = 1 Then
                            RemoveSpike(SpikeList, j, ItemsRemovedThisPass, SpikeIntervalMin, SpikeIntervalMax, boolUseMinimumThreshold, MinimumThresholdPercentage)
                        ElseIf SpikeList(j - 1 - 1).Deleted Then
                            RemoveSpike(SpikeList, j, ItemsRemovedThisPass, SpikeIntervalMin, SpikeIntervalMax, boolUseMinimumThreshold, MinimumThresholdPercentage)
                        ElseIf Not AreHalfSinusoidsConnected(TraceData, PeaksAndValleysData, TotalDataPoints, SpikeList(j - 1 - 1).ArrayPosition, SpikeList(j - 1).ArrayPosition) Then
                            RemoveSpike(SpikeList, j, ItemsRemovedThisPass, SpikeIntervalMin, SpikeIntervalMax, boolUseMinimumThreshold, MinimumThresholdPercentage)
                        End If
                    Else
                        ' A middle marker survives only while it is connected to at least one
                        ' neighbour that is not flagged; a flagged neighbour no longer counts as
                        ' support.
                        If (SpikeList(j - 1 - 1).Deleted And SpikeList(j - 1 + 1).Deleted) Then
                            RemoveSpike(SpikeList, j, ItemsRemovedThisPass, SpikeIntervalMin, SpikeIntervalMax, boolUseMinimumThreshold, MinimumThresholdPercentage)
                        ElseIf SpikeList(j - 1 - 1).Deleted Then
                            If Not AreHalfSinusoidsConnected(TraceData, PeaksAndValleysData, TotalDataPoints, SpikeList(j - 1).ArrayPosition, SpikeList(j - 1 + 1).ArrayPosition) Then
                                RemoveSpike(SpikeList, j, ItemsRemovedThisPass, SpikeIntervalMin, SpikeIntervalMax, boolUseMinimumThreshold, MinimumThresholdPercentage)
                            End If
                        ElseIf SpikeList(j - 1 + 1).Deleted Then
                            If Not AreHalfSinusoidsConnected(TraceData, PeaksAndValleysData, TotalDataPoints, SpikeList(j - 1 - 1).ArrayPosition, SpikeList(j - 1).ArrayPosition) Then
                                RemoveSpike(SpikeList, j, ItemsRemovedThisPass, SpikeIntervalMin, SpikeIntervalMax, boolUseMinimumThreshold, MinimumThresholdPercentage)
                            End If
                        Else
                            ' AndAlso skips the second connection test once the marker is found
                            ' connected to its predecessor.
                            If (Not AreHalfSinusoidsConnected(TraceData, PeaksAndValleysData, TotalDataPoints, SpikeList(j - 1 - 1).ArrayPosition, SpikeList(j - 1).ArrayPosition)) AndAlso Not AreHalfSinusoidsConnected(TraceData, PeaksAndValleysData, TotalDataPoints, SpikeList(j - 1).ArrayPosition, SpikeList(j - 1 + 1).ArrayPosition) Then
                                RemoveSpike(SpikeList, j, ItemsRemovedThisPass, SpikeIntervalMin, SpikeIntervalMax, boolUseMinimumThreshold, MinimumThresholdPercentage)
                            End If
                        End If
                    End If

                End If
            Next j

            ' A pass where RemoveSpike declined every candidate, for example because all of them
            ' cleared the threshold, also ends the loop.
            If ItemsRemovedThisPass = 0 Then
                bolDone = True
            Else
                ItemsRemovedTotal = ItemsRemovedTotal + ItemsRemovedThisPass
            End If

        Loop

        ' Deletions reach the data only now, as zeros at the flagged positions; markers that were
        ' not flagged keep their values.
        If ItemsRemovedTotal > 0 Then
            'Replace spikes on the data set for values that were flagged as deleted
            For i = 0 To TotalSpikes - 1
                If SpikeList(i).Deleted Then
                    PeaksAndValleysData(SpikeList(i).ArrayPosition) = 0
                End If
            Next i
        End If

    End Sub
    ''' <summary>
    ''' Finds runs of three consecutive live markers joined by two connections and cuts each down to
    ''' two by deleting one end. A run is cut only when it is not also connected to the markers just
    ''' outside it. Flags are set over repeated passes and turned into zeros in PeaksAndValleysData
    ''' at the end.
    ''' </summary>
    Friend Sub TruncateTripleHeadedSignatures(ByVal TraceData() As Double, ByRef PeaksAndValleysData() As Double, ByVal TotalDataPoints As Integer)

        Dim bolDone As Boolean
        Dim SpikeList() As PeakValleySpike_Type
        Dim TotalSpikes As Integer = 0
        Dim FirstSpike As Integer = 0
        Dim SpikeIntervalMax, SpikeIntervalMin As Double
        Dim i, j, ItemsRemovedThisPass, ItemsRemovedTotal As Integer

        SpikeIntervalMax = FindDataIntervalMax(PeaksAndValleysData, 0, TotalDataPoints, 1) ' 6-29-2015, added direction of search
        SpikeIntervalMin = FindDataIntervalMax(PeaksAndValleysData, 0, TotalDataPoints, -1)

        For i = 0 To TotalDataPoints - 1
            If PeaksAndValleysData(i) = 0 Then
                'Ignore
            Else
                TotalSpikes = TotalSpikes + 1
                ReDim Preserve SpikeList(TotalSpikes - 1)
                SpikeList(TotalSpikes - 1).ArrayPosition = i
                SpikeList(TotalSpikes - 1).SpikeValue = PeaksAndValleysData(i)
                SpikeList(TotalSpikes - 1).Deleted = False
                If TotalSpikes = 1 Then
                    FirstSpike = i
                End If
            End If
        Next i

        If TotalSpikes = 0 Then Exit Sub
        bolDone = False
        ItemsRemovedTotal = 0

        Do While Not bolDone
            ItemsRemovedThisPass = 0

            ' j - 1, j and j + 1 are the 0-based indices of the triple, so j stops at TotalSpikes
            ' - 2 to keep j + 1 in range; with five markers, j takes 1, 2 and 3.
            For j = 1 To TotalSpikes - 2
                ' All three markers must still be live, so a run broken by an earlier deletion in
                ' this or a previous pass is not examined.
                If Not SpikeList(j - 1).Deleted And Not SpikeList(j).Deleted And Not SpikeList(j + 1).Deleted Then
                    If AreHalfSinusoidsConnected(TraceData, PeaksAndValleysData, TotalDataPoints, SpikeList(j - 1).ArrayPosition, SpikeList(j - 1 + 1).ArrayPosition) Then
                        If AreHalfSinusoidsConnected(TraceData, PeaksAndValleysData, TotalDataPoints, SpikeList(j - 1 + 1).ArrayPosition, SpikeList(j - 1 + 1 + 1).ArrayPosition) Then
                            'These three signatures are connected
                            'Check for the signs, i.e. +-+ and -+-, if - then remove else if + then continue
                            If j = 1 Then
                                'So j - 1 = 0, and j +-1 will never == 0 in the foll if statements. j + 1 = 2, and j = 1. J + 3 will always = TotalSpikes as long as one properly counts peaks and valleys
                                If j = TotalSpikes - 2 Then
                                    ' With exactly three markers the triple is the whole list. A
                                    ' +-+ run loses its last marker, a -+- or ++- run loses its
                                    ' first, and any other sign pattern is left alone.
                                    If SpikeList(j - 1).SpikeValue > 0 And SpikeList(j - 1 + 1).SpikeValue < 0 And SpikeList(j - 1 + 1 + 1).SpikeValue > 0 Then
                                        ' RemoveSpike takes a 1-based index, so j + 1 + 1 flags
                                        ' 0-based j + 1, the triple's last marker.
                                        RemoveSpike(SpikeList, j + 1 + 1, ItemsRemovedThisPass)
                                    ElseIf SpikeList(j - 1).SpikeValue < 0 And SpikeList(j - 1 + 1).SpikeValue > 0 And SpikeList(j - 1 + 1 + 1).SpikeValue < 0 Then
                                        RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                    ElseIf SpikeList(j - 1).SpikeValue > 0 And SpikeList(j - 1 + 1).SpikeValue > 0 And SpikeList(j - 1 + 1 + 1).SpikeValue < 0 Then
                                        RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                    End If
                                Else
                                    ' On this path TotalSpikes is at least 4, so 0-based index 3
                                    ' after the first triple exists; if that marker is already
                                    ' deleted, the triple stands alone.
                                    If SpikeList(j - 1 + 1 + 1 + 1).Deleted Then
                                        If SpikeList(j - 1).SpikeValue > 0 And SpikeList(j - 1 + 1).SpikeValue < 0 And SpikeList(j - 1 + 1 + 1).SpikeValue > 0 Then
                                            RemoveSpike(SpikeList, j + 1 + 1, ItemsRemovedThisPass)
                                        ElseIf SpikeList(j - 1).SpikeValue < 0 And SpikeList(j - 1 + 1).SpikeValue > 0 And SpikeList(j - 1 + 1 + 1).SpikeValue < 0 Then
                                            RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                        ElseIf SpikeList(j - 1).SpikeValue > 0 And SpikeList(j - 1 + 1).SpikeValue > 0 And SpikeList(j - 1 + 1 + 1).SpikeValue < 0 Then
                                            RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                        End If

                                    ElseIf Not AreHalfSinusoidsConnected(TraceData, PeaksAndValleysData, TotalDataPoints, SpikeList(j - 1 + 1 + 1).ArrayPosition, SpikeList(j - 1 + 1 + 1 + 1).ArrayPosition) Then 'Then it's fine, only the last spikes are connected
                                        ' Here the fourth marker is live but not connected to the
                                        ' end of the triple, so the same trimming applies.
                                        If SpikeList(j - 1).SpikeValue > 0 And SpikeList(j - 1 + 1).SpikeValue < 0 And SpikeList(j - 1 + 1 + 1).SpikeValue > 0 Then
                                            RemoveSpike(SpikeList, j + 1 + 1, ItemsRemovedThisPass)
                                        ElseIf SpikeList(j - 1).SpikeValue < 0 And SpikeList(j - 1 + 1).SpikeValue > 0 And SpikeList(j - 1 + 1 + 1).SpikeValue < 0 Then
                                            RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                        ElseIf SpikeList(j - 1).SpikeValue > 0 And SpikeList(j - 1 + 1).SpikeValue > 0 And SpikeList(j - 1 + 1 + 1).SpikeValue < 0 Then
                                            RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                        End If

                                    End If

                                End If

                            ElseIf j = TotalSpikes - 2 Then
                                If j = 1 Then
                                    If SpikeList(j - 1).SpikeValue > 0 And SpikeList(j - 1 + 1).SpikeValue < 0 And SpikeList(j - 1 + 1 + 1).SpikeValue > 0 Then
                                        RemoveSpike(SpikeList, j + 1 + 1, ItemsRemovedThisPass)
                                    ElseIf SpikeList(j - 1).SpikeValue < 0 And SpikeList(j - 1 + 1).SpikeValue > 0 And SpikeList(j - 1 + 1 + 1).SpikeValue < 0 Then
                                        RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                    ElseIf SpikeList(j - 1).SpikeValue > 0 And SpikeList(j - 1 + 1).SpikeValue > 0 And SpikeList(j - 1 + 1 + 1).SpikeValue < 0 Then
                                        RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                    End If
                                ElseIf SpikeList(j - 1 - 1).Deleted Then
                                    ' Last triple: it is trimmed when the marker before it,
                                    ' 0-based j - 2, is already deleted.
                                    If SpikeList(j - 1).SpikeValue > 0 And SpikeList(j - 1 + 1).SpikeValue < 0 And SpikeList(j - 1 + 1 + 1).SpikeValue > 0 Then
                                        RemoveSpike(SpikeList, j + 1 + 1, ItemsRemovedThisPass)
                                    ElseIf SpikeList(j - 1).SpikeValue < 0 And SpikeList(j - 1 + 1).SpikeValue > 0 And SpikeList(j - 1 + 1 + 1).SpikeValue < 0 Then
                                        RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                    ElseIf SpikeList(j - 1).SpikeValue > 0 And SpikeList(j - 1 + 1).SpikeValue > 0 And SpikeList(j - 1 + 1 + 1).SpikeValue < 0 Then
                                        RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                    End If

                                ElseIf Not AreHalfSinusoidsConnected(TraceData, PeaksAndValleysData, TotalDataPoints, SpikeList(j - 1 - 1).ArrayPosition, SpikeList(j - 1).ArrayPosition) Then
                                    ' Otherwise it is trimmed when that preceding marker is live
                                    ' but not connected to the start of the triple.
                                    If SpikeList(j - 1).SpikeValue > 0 And SpikeList(j - 1 + 1).SpikeValue < 0 And SpikeList(j - 1 + 1 + 1).SpikeValue > 0 Then
                                        RemoveSpike(SpikeList, j + 1 + 1, ItemsRemovedThisPass)
                                    ElseIf SpikeList(j - 1).SpikeValue < 0 And SpikeList(j - 1 + 1).SpikeValue > 0 And SpikeList(j - 1 + 1 + 1).SpikeValue < 0 Then
                                        RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                    ElseIf SpikeList(j - 1).SpikeValue > 0 And SpikeList(j - 1 + 1).SpikeValue > 0 And SpikeList(j - 1 + 1 + 1).SpikeValue < 0 Then
                                        RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                    End If
                                End If

                            Else
                                ' For a middle triple, 0-based j - 2 and j + 2 both exist because
                                ' 2 <= j < TotalSpikes - 2, and the triple is trimmed only when
                                ' connected to neither. A flagged outer neighbour is not treated
                                ' separately here; its position is still tested, since its data
                                ' value is not zeroed until the end.
                                If Not AreHalfSinusoidsConnected(TraceData, PeaksAndValleysData, TotalDataPoints, SpikeList(j - 1 - 1).ArrayPosition, SpikeList(j - 1).ArrayPosition) AndAlso Not AreHalfSinusoidsConnected(TraceData, PeaksAndValleysData, TotalDataPoints, SpikeList(j - 1 + 1 + 1).ArrayPosition, SpikeList(j - 1 + 1 + 1 + 1).ArrayPosition) Then
                                    ' The three spikes are connected, but the next spike before and after are far enough away to allow breaking the chain
                                    If SpikeList(j - 1).SpikeValue > 0 And SpikeList(j - 1 + 1).SpikeValue < 0 And SpikeList(j - 1 + 1 + 1).SpikeValue > 0 Then
                                        RemoveSpike(SpikeList, j + 1 + 1, ItemsRemovedThisPass)
                                    ElseIf SpikeList(j - 1).SpikeValue < 0 And SpikeList(j - 1 + 1).SpikeValue > 0 And SpikeList(j - 1 + 1 + 1).SpikeValue < 0 Then
                                        RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                    ElseIf SpikeList(j - 1).SpikeValue > 0 And SpikeList(j - 1 + 1).SpikeValue > 0 And SpikeList(j - 1 + 1 + 1).SpikeValue < 0 Then
                                        RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                    End If
                                End If
                            End If

                        End If

                    End If

                End If
            Next j

            ' The loop ends on the first pass that flags nothing.
            If ItemsRemovedThisPass = 0 Then
                bolDone = True
            Else
                ItemsRemovedTotal = ItemsRemovedTotal + ItemsRemovedThisPass
            End If

        Loop

        ' As in RemoveStrandedHalfSinusoids, flagged positions become zeros only after every pass
        ' is done.
        If ItemsRemovedTotal > 0 Then
            'Replace spikes on the data set for values that were flagged as deleted
            For i = 0 To TotalSpikes - 1
                If SpikeList(i).Deleted Then
                    PeaksAndValleysData(SpikeList(i).ArrayPosition) = 0
                End If
            Next i
        End If

    End Sub
    ''' <summary>
    ''' Finds a valley marker directly followed by a connected peak marker and deletes both when the
    ''' pair is not connected to the markers on either side. Passes repeat until one deletes
    ''' nothing; then the flagged positions are zeroed in PeaksAndValleysData.
    ''' </summary>
    Friend Sub RemoveReverseSinusSignatures(ByVal TraceData() As Double, ByRef PeaksAndValleysData() As Double, ByVal TotalDataPoints As Integer)

        Dim bolDone As Boolean
        Dim SpikeList() As PeakValleySpike_Type
        Dim TotalSpikes As Integer = 0
        Dim FirstSpike As Integer = 0
        Dim SpikeIntervalMax, SpikeIntervalMin As Double
        Dim i, j, ItemsRemovedThisPass, ItemsRemovedTotal As Integer

        SpikeIntervalMax = FindDataIntervalMax(PeaksAndValleysData, 0, TotalDataPoints, 1) ' 6-29-15, added direction of search
        SpikeIntervalMin = FindDataIntervalMax(PeaksAndValleysData, 0, TotalDataPoints, -1)

        For i = 0 To TotalDataPoints - 1
            If PeaksAndValleysData(i) = 0 Then
                'Ignore
            Else
                TotalSpikes = TotalSpikes + 1
                ReDim Preserve SpikeList(TotalSpikes - 1)
                SpikeList(TotalSpikes - 1).ArrayPosition = i
                SpikeList(TotalSpikes - 1).SpikeValue = PeaksAndValleysData(i)
                SpikeList(TotalSpikes - 1).Deleted = False
                If TotalSpikes = 1 Then
                    FirstSpike = i
                End If
            End If
        Next i

        If TotalSpikes = 0 Then Exit Sub
        bolDone = False
        ItemsRemovedTotal = 0

        Do While Not bolDone
            ItemsRemovedThisPass = 0

            ' j - 1 and j are the 0-based indices of the pair, so j stops at TotalSpikes - 1.
            For j = 1 To TotalSpikes - 1
                ' Only the order negative then positive qualifies; a peak followed by a valley is
                ' never removed here.
                If Not SpikeList(j - 1).Deleted And SpikeList(j - 1).SpikeValue < 0 And Not SpikeList(j).Deleted And SpikeList(j).SpikeValue > 0 Then
                    If AreHalfSinusoidsConnected(TraceData, PeaksAndValleysData, TotalDataPoints, SpikeList(j - 1).ArrayPosition, SpikeList(j - 1 + 1).ArrayPosition) Then
                        ' The first pair is removed when it is the whole list, when the marker
                        ' after it is deleted, or when that marker is not connected to the pair's
                        ' peak.
                        If j = 1 Then
                            If j = TotalSpikes - 1 Then
                                ' RemoveSpike is 1-based, so j and j + 1 flag 0-based j - 1 and j,
                                ' the valley and the peak; each call adds one to the pass count.
                                RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                RemoveSpike(SpikeList, j + 1, ItemsRemovedThisPass)
                            ElseIf SpikeList((j - 1) + 1 + 1).Deleted Then
                                RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                RemoveSpike(SpikeList, j + 1, ItemsRemovedThisPass)
                            ElseIf Not AreHalfSinusoidsConnected(TraceData, PeaksAndValleysData, TotalDataPoints, SpikeList(j - 1 + 1).ArrayPosition, SpikeList(j - 1 + 1 + 1).ArrayPosition) Then
                                RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                RemoveSpike(SpikeList, j + 1, ItemsRemovedThisPass)
                            End If

                        ElseIf j = TotalSpikes - 1 Then
                            If j = 1 Then
                                RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                RemoveSpike(SpikeList, j + 1, ItemsRemovedThisPass)
                            ElseIf SpikeList(j - 1 - 1).Deleted Then
                                ' The last pair is removed when the marker before it, 0-based j -
                                ' 2, is deleted or not connected to the valley.
                                RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                RemoveSpike(SpikeList, j + 1, ItemsRemovedThisPass)
                            ElseIf Not AreHalfSinusoidsConnected(TraceData, PeaksAndValleysData, TotalDataPoints, SpikeList(j - 1 - 1).ArrayPosition, SpikeList(j - 1).ArrayPosition) Then
                                RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                RemoveSpike(SpikeList, j + 1, ItemsRemovedThisPass)
                            End If

                        Else
                            ' For a middle pair, both outer neighbours exist because 2 <= j <
                            ' TotalSpikes - 1. The pair is removed only when connected to neither,
                            ' and a flagged neighbour is still tested by its position.
                            If (Not AreHalfSinusoidsConnected(TraceData, PeaksAndValleysData, TotalDataPoints, SpikeList(j - 1 - 1).ArrayPosition, SpikeList(j - 1).ArrayPosition)) AndAlso Not AreHalfSinusoidsConnected(TraceData, PeaksAndValleysData, TotalDataPoints, SpikeList(j - 1 + 1).ArrayPosition, SpikeList(j - 1 + 1 + 1).ArrayPosition) Then
                                RemoveSpike(SpikeList, j, ItemsRemovedThisPass)
                                RemoveSpike(SpikeList, j + 1, ItemsRemovedThisPass)
                            End If

                        End If

                    End If
                End If
            Next j

            If ItemsRemovedThisPass = 0 Then
                bolDone = True
            Else
                ItemsRemovedTotal = ItemsRemovedTotal + ItemsRemovedThisPass
            End If

        Loop

        If ItemsRemovedTotal > 0 Then
            'Replace spikes on the data set for values that were flagged as deleted
            For i = 0 To TotalSpikes - 1
                If SpikeList(i).Deleted Then
                    PeaksAndValleysData(SpikeList(i).ArrayPosition) = 0
                End If
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Flags the 1-based entry i as deleted and adds one to the pass count. Without the threshold
    ''' every call deletes. With it, a valley is deleted only if shallower than
    ''' MinimumThresholdPercentage of IntervalMin, and a peak only if below that share of
    ''' IntervalMax.
    ''' </summary>
    Private Sub RemoveSpike(ByRef SpikeList() As PeakValleySpike_Type, ByVal i As Integer, ByRef ItemsRemovedThisPass As Integer, Optional ByVal IntervalMin As Double = 0, Optional ByVal IntervalMax As Double = 0, Optional ByVal boolUseMinimumThreshold As Boolean = False, Optional ByVal MinimumThresholdPercentage As Single = 75.0)

        If boolUseMinimumThreshold = False Then
            SpikeList(i - 1).Deleted = True
            ItemsRemovedThisPass = ItemsRemovedThisPass + 1
        Else
            'Check the interval down to see if it's greater than 75% of the SpikeIntervalMin, the min. limit then remove it
            If SpikeList(i - 1).SpikeValue < 0 Then
                ' IntervalMin -200 at 75 percent gives a limit of -150: a valley of -100 is
                ' deleted, while one of -180 is kept.
                If (SpikeList(i - 1).SpikeValue) > (IntervalMin * (MinimumThresholdPercentage / 100)) Then
                    SpikeList(i - 1).Deleted = True
                    ItemsRemovedThisPass = ItemsRemovedThisPass + 1
                End If
            Else
                ' IntervalMax 200 at 75 percent gives 150: a peak of 100 is deleted, 180 is kept.
                ' A zero value matches neither branch and is never deleted while the threshold is
                ' on.
                If SpikeList(i - 1).SpikeValue > 0 AndAlso SpikeList(i - 1).SpikeValue < (IntervalMax * (MinimumThresholdPercentage / 100)) Then
                    SpikeList(i - 1).Deleted = True
                    ItemsRemovedThisPass = ItemsRemovedThisPass + 1
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Scales the first numValues entries of ValueSet in place by ReScaleMax divided by their
    ''' largest magnitude, so that magnitude lands on ReScaleMax; signs are kept when ReScaleMax is
    ''' positive.
    ''' </summary>
    Friend Sub ReScaleValues(ByVal ReScaleMax As Double, ByRef ValueSet() As Double, ByVal numValues As Integer)

        'Valueset passed is a sinuse which will be rescaled to extend between [0, -ReScaleMax] or [0, ReScaleMax]

        Dim i As Integer

        ' The 1.0 floor means data whose magnitudes are all at most 1 is simply multiplied by
        ' ReScaleMax: 0.5 with ReScaleMax 10 becomes 5, not 10. The floor also keeps
        ' DividingFactor nonzero for all-zero input.
        Dim MaxVal As Double = 1.0
        For i = 0 To numValues - 1
            If Math.Abs(ValueSet(i)) > MaxVal Then MaxVal = Math.Abs(ValueSet(i))
        Next i

        Dim DividingFactor As Double

        ' A zero target would make DividingFactor infinite, so the values are left unchanged
        ' instead. With a largest magnitude of 50 and ReScaleMax 100, DividingFactor is 0.5 and
        ' every value doubles.
        If Not ReScaleMax = 0 Then
            DividingFactor = MaxVal / ReScaleMax
            For i = 0 To numValues - 1
                ValueSet(i) = ValueSet(i) / DividingFactor
            Next i
        End If


    End Sub

End Module
