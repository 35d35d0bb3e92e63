Imports ChartFX.WinForms

Partial Module modViewSignals

#Region "Signal Averaging"
    ''' <summary>
    ''' Fills the six trace arrays from the raw samples and, only when no break points were set,
    ''' detects data start and fluid kick, then derives the peak based count. On any error it
    ''' returns False with Err.Description in strErrorMessage, and the traces may be only partly
    ''' filled.
    ''' </summary>
    Friend Function GetAcousticSignal(ByVal DataSamples() As Integer, ByVal ShotSampleRate As Single, ByRef SignalTrace As structAcousticSignal, ByRef strErrorMessage As String, ByVal pf As dxfrmProgress) As Boolean
        'the program returns a boolean value: True if successful, False if unsuccessful
        'if unsuccessful, the error message will be placed in the string argument sent to this function

        On Error GoTo GetAcousticSignal_Error
        strErrorMessage = ""
        Dim CurrentIndex As Integer = 0 'the index to the current value to be received at the data chart
        Dim ShotSampleCounter As Integer = 0 'the counter of the samples input since the narrow window was filled
        ' Each array gets upper bound cstMaximumSignalPoints, that is cstMaximumSignalPoints + 1
        ' elements, and earlier contents are discarded. A DataSamples longer than that fails in
        ' the copy loop and the function returns False.
        ReDim SignalTrace.OriginalPoints(cstMaximumSignalPoints)
        ReDim SignalTrace.DataPoints(cstMaximumSignalPoints)
        ReDim SignalTrace.StartKickFilteredData(cstMaximumSignalPoints)
        ReDim SignalTrace.AutoAveragedData(cstMaximumSignalPoints)
        ReDim SignalTrace.CollarFilteredData(cstMaximumSignalPoints)
        ReDim SignalTrace.PeaksOnlyData(cstMaximumSignalPoints)
        ReDim SignalTrace.StartFilteredData(cstMaximumSignalPoints)
        'remember if we started out with no breakpoints, flag below
        ' decided on September 6, 2009 to not re-analyze at same menu item since you may be
        ' looking for an unrecognized event or fluid entry - just a comment. Sept. 9, 2013
        'currently, this procedure is called by the select shot menu item and the refresh display menu item.
        'anytime this procedure is called, we'd like the data start and fluid kick automatically detected if
        'all breakpoint locations are zero

        Dim StartNoBreakPoints As Boolean = False
        ' Tested before any trace is built. Automatic detection of data start and fluid kick runs
        ' only if all four break points are still zero, so a single nonzero point keeps the stored
        ' DataStart and FluidKick as they are.
        If SignalTrace.DataStart = 0 And SignalTrace.FluidKick = 0 And _
            SignalTrace.StartTenCollarSpacing = 0 And SignalTrace.EndTenCollarSpacing = 0 Then
            StartNoBreakPoints = True
        End If

        ' DoEvents between steps keeps the progress form painting, and it also lets other UI
        ' events run while SignalTrace is half built.
        pf.lcProgressMessage.Text = String.Format("Preparing data...examining data samples")
        pf.pbcShowProgress.Position = 0
        Application.DoEvents()
        ' TotalDataPoints comes from DataSamples.Length, not from the array size; every filter
        ' below is limited to this count.
        SignalTrace.TotalDataPoints = DataSamples.Length

        For i = 0 To SignalTrace.TotalDataPoints - 1
            SignalTrace.OriginalPoints(i) = DataSamples(i)
        Next i

        pf.lcProgressMessage.Text = String.Format("Preparing data... Raw Signal")
        pf.Refresh()
        Application.DoEvents()
        VisualizeData(SignalTrace.OriginalPoints, SignalTrace.DataPoints, SignalTrace.TotalDataPoints, _
                      "Raw Signal - " & My.Settings.DataMassageMethod_RawSignal, _
                      ShotSampleRate, SignalTrace.DataStart)

        pf.lcProgressMessage.Text = String.Format("Preparing data... Auto-Gained Data")
        pf.Refresh()
        Application.DoEvents()
        VisualizeData(SignalTrace.OriginalPoints, SignalTrace.AutoAveragedData, SignalTrace.TotalDataPoints, _
                      "Auto Averaged - " & My.Settings.DataMassageMethod_AutoAveraged, _
                      ShotSampleRate, SignalTrace.DataStart)


        pf.lcProgressMessage.Text = String.Format("Preparing data... Collar-Filtered Data")
        pf.Refresh()
        Application.DoEvents()
        VisualizeData(SignalTrace.OriginalPoints, SignalTrace.CollarFilteredData, SignalTrace.TotalDataPoints, _
                      "Collars - " & My.Settings.DataMassageMethod_Collars, _
                      ShotSampleRate, SignalTrace.DataStart, SignalTrace.FilterName)

        pf.lcProgressMessage.Text = String.Format("Preparing data... Peaks only")
        pf.Refresh()
        Application.DoEvents()
        ' Peaks Only is derived from the collar filtered trace, not from the original points, so
        ' this step must stay after the collar step.
        VisualizeData(SignalTrace.CollarFilteredData, SignalTrace.PeaksOnlyData, SignalTrace.TotalDataPoints, _
                      "Peaks Only - " & My.Settings.DataMassageMethod_PeaksOnly, _
                      ShotSampleRate, SignalTrace.DataStart, SignalTrace.FilterName)

        pf.lcProgressMessage.Text = String.Format("Preparing data... Start-of-Data trace values")
        pf.Refresh()
        Application.DoEvents()
        VisualizeData(SignalTrace.OriginalPoints, SignalTrace.StartFilteredData, SignalTrace.TotalDataPoints, _
                      "Start of Data - " & My.Settings.DataMassageMethod_StartOfData, _
                      ShotSampleRate, SignalTrace.DataStart)

        If StartNoBreakPoints = True Then
            SignalTrace.DataStart = DetermineStartOfData(ShotSampleRate,
                                                         SignalTrace.DataPoints,
                                                         SignalTrace.StartFilteredData,
                                                         SignalTrace.TotalDataPoints)
        End If



        pf.lcProgressMessage.Text = String.Format("Preparing data... Fluid-Kick trace values")
        pf.Refresh()
        Application.DoEvents()
        ' Built after detection, so this call receives the DataStart just found. The five traces
        ' above were built with the DataStart held before detection.
        VisualizeData(SignalTrace.OriginalPoints, SignalTrace.StartKickFilteredData, _
                      SignalTrace.TotalDataPoints, "Fluid Kick - " & _
                      My.Settings.DataMassageMethod_FluidKick, _
                      ShotSampleRate, SignalTrace.DataStart)


        If StartNoBreakPoints = True Then
            ' determine where fluid kick is
            ' 6/10/2009 ... Note, for the Peaks and Valleys data, the start mark could have some noise and cause the Fluid Kick
            ' Detection Procedure to create a large number for FluidKick and DataStart difference that isn't really there
            'at the start of the data, so instead of using the PeaksOnlyData, we will use the original filtered data
            'in this procedure - Note, we could change this procedure to take previous peaks and valleys and flatten out noise
            'at start of data less that 1000 difference (using less 10 will fail to catch many low frequency signals that
            ' fluid kick crosses through zero? no, because the while loop uses absolute values, not the plus or minus values.
            'WARNING: SandsViewIIIWin.dll, set NoiseAverageRange to less than 10 since the start of the data when filtered
            'the Start of Data indicates noise, so you can filter the data to end up with a value of 100 due to noise.
            ' and thus cause an erroneous calculation of the fluid kick abruptly at 100 units above zero. Eight units
            ' is OK. I had set the noise average range to 5 to avoid picking up the start of data noise but it resulted
            ' in erroneous fluid kick determination because lower frequency signals are smoothed and less of a big spike
            ' after zero to zero crossing.

            Dim sngKick_IgnoreAfterStartSK, sngKick_BoundaryAfterStartSK, sngKick_PercentOfMaxSK, sngKick_SignificantPeakPercentAG As Double
            Dim boolKick_WorkBackwardsSK, boolKick_WorkBackwardsAG As Boolean
            Dim strKick_ZeroCrossingTypeSK, strKick_ZeroCrossingTypeAG As String
            Dim sngKick_ZeroLineElevationPercentageSK As Single
            Dim sngKick_MaxSignalToleranceSK As Single
            Dim sngKick_RepeatSearchRadiusSecondsSK, sngKick_RepeatSensitivitySK, sngKick_LookAheadSK, sngKick_LookAheadAG As Double
            Dim boolKick_CheckForRepeatsSK As Boolean
            Dim sngKick_IgnoreAfterStartAG, sngKick_BoundaryAfterStartAG, sngKick_PercentofMaxAG As Double
            Dim int16Kick_MultipleAG As Int16
            Dim strKick_DetectionMethod As String = My.Settings.KickDetect_DetectionMethod
            ' An unknown DetectionMethod matches neither case and leaves FluidKick at zero, which
            ' then gives a peak based count of 0.
            Select Case strKick_DetectionMethod
                Case "SKFILTER"
                    sngKick_IgnoreAfterStartSK = My.Settings.KickDetect_IgnoreAfterStartSK
                    sngKick_BoundaryAfterStartSK = My.Settings.KickDetect_BoundaryAfterStartSK
                    sngKick_PercentOfMaxSK = My.Settings.KickDetect_PercentOfMaxSK
                    boolKick_WorkBackwardsSK = My.Settings.KickDetect_WorkBackwardsSK
                    strKick_ZeroCrossingTypeSK = My.Settings.KickDetect_ZeroCrossingTypeSK
                    sngKick_ZeroLineElevationPercentageSK = My.Settings.KickDetect_ZeroLineElevationPercentageSK
                    sngKick_MaxSignalToleranceSK = My.Settings.KickDetect_MaxSignalToleranceSK
                    boolKick_CheckForRepeatsSK = My.Settings.KickDetect_CheckForRepeats
                    sngKick_RepeatSearchRadiusSecondsSK = My.Settings.KickDetect_RepeatSearchRadiusSecondsSK
                    sngKick_RepeatSensitivitySK = My.Settings.KickDetect_RepeatSensitivitySK
                    sngKick_LookAheadSK = My.Settings.KickDetect_LookAheadSK
                    SignalTrace.FluidKick = DetermineFluidKickViaSKFilter(SignalTrace.StartKickFilteredData, _
                                                                          SignalTrace.DataStart, ShotSampleRate, _
                                                                          sngKick_IgnoreAfterStartSK, _
                                                                          sngKick_BoundaryAfterStartSK, _
                                                                          sngKick_PercentOfMaxSK, _
                                                                          boolKick_WorkBackwardsSK, _
                                                                          strKick_ZeroCrossingTypeSK, _
                                                                          SignalTrace.DataPoints, _
                                                                          SignalTrace.AutoAveragedData, _
                                                                          SignalTrace.TotalDataPoints, _
                                                                          sngKick_ZeroLineElevationPercentageSK, _
                                                                          sngKick_MaxSignalToleranceSK, _
                                                                          boolKick_CheckForRepeatsSK, _
                                                                          sngKick_RepeatSearchRadiusSecondsSK, _
                                                                          sngKick_RepeatSensitivitySK, _
                                                                          sngKick_LookAheadSK)
                Case "AUTOGAINED"
                    sngKick_IgnoreAfterStartAG = My.Settings.KickDetect_IgnoreAfterStartAG
                    sngKick_BoundaryAfterStartAG = My.Settings.KickDetect_BoundaryAfterStartAG
                    sngKick_PercentofMaxAG = My.Settings.KickDetect_PercentofMaxAG
                    boolKick_WorkBackwardsAG = My.Settings.KickDetect_WorkBackwardsAG
                    strKick_ZeroCrossingTypeAG = My.Settings.KickDetect_ZeroCrossingTypeAG
                    int16Kick_MultipleAG = My.Settings.KickDetect_MultipleAG
                    sngKick_SignificantPeakPercentAG = My.Settings.KickDetect_SignificantPeakPercentAG
                    sngKick_LookAheadAG = My.Settings.KickDetect_LookAheadAG
                    SignalTrace.FluidKick = DetermineFluidKickViaAutogainedData(SignalTrace.DataStart, _
                                                                                ShotSampleRate, _
                                                                                sngKick_IgnoreAfterStartAG, _
                                                                                sngKick_BoundaryAfterStartAG, _
                                                                                sngKick_PercentofMaxAG, _
                                                                                boolKick_WorkBackwardsAG, _
                                                                                strKick_ZeroCrossingTypeAG, _
                                                                                SignalTrace.DataPoints, _
                                                                                SignalTrace.AutoAveragedData, _
                                                                                SignalTrace.TotalDataPoints, _
                                                                                int16Kick_MultipleAG, _
                                                                                sngKick_SignificantPeakPercentAG, _
                                                                                sngKick_LookAheadAG)
            End Select

        End If
        ' Ensures CalcPeakBasedCount scans a forward range starting at a non-negative index;
        ' otherwise the count is 0.
        If SignalTrace.FluidKick > SignalTrace.DataStart And SignalTrace.DataStart >= 0 Then
            SignalTrace.PeakBasedCount = CalcPeakBasedCount(SignalTrace)
        Else
            SignalTrace.PeakBasedCount = 0
        End If
        Return True
        '-------------------------------------------------------
GetAcousticSignal_Error:
        strErrorMessage = Err.Description
        Return False
        '-------------------------------------------------------
    End Function
    ''' <summary>
    ''' Scales a known joint count at an event location to the fluid kick by the ratio of interval
    ''' widths from DataStart. Example: 10 joints over a width of 2000 with a fluid kick width of
    ''' 5000 give 5000 / 2000 * 10 = 25. The result is rounded to 4 decimals, and it is 0 when
    ''' either width is 0 or the joint count is not positive.
    ''' </summary>
    Friend Function CalcEventBasedCount(ByVal DataStart As Integer, ByVal FluidKick As Integer, ByVal EventLocation As Integer, ByVal EventJointCount As Double) As Double
        Dim EventBasedCount As Double = 0
        Dim wholeCountInterval As Integer = GetIntervalWidth(DataStart, EventLocation)
        Dim fluidKickInterval As Integer = GetIntervalWidth(DataStart, FluidKick)
        'CalculationsMethod = Peaks, Deprecated, Event.
        If wholeCountInterval <> 0 And fluidKickInterval <> 0 And EventJointCount > 0 Then
            EventBasedCount = Math.Round(CDbl(fluidKickInterval) / CDbl(wholeCountInterval) * EventJointCount, 4)
        End If
        Return EventBasedCount
    End Function
    ''' <summary>
    ''' Estimates joints between DataStart and FluidKick as that distance divided by the mean
    ''' spacing of positive PeaksOnlyData points. Example: start 100, kick 1100 and peaks at 200,
    ''' 300 and 420 give spacings 100 and 120, mean 110, count 1000 / 110 = 9.0909. Fewer than two
    ''' usable peaks give 0. The caller must keep 0 &lt;= DataStart &lt; FluidKick inside the array.
    ''' </summary>
    Friend Function CalcPeakBasedCount(ByVal SignalTrace As structAcousticSignal) As Double
        'we might change this so that the peak based count is defined as the distance between fluid kick
        'to the first data start until the peak reaches the fluidkick location.
        Dim PeakAverageDistance As Double
        Dim PeakBasedCount As Double = 0
        Dim PeakCounter As Integer = 0

        Dim PreviousPeakLocation As Integer = -1
        Dim PeakLocation As Integer = -1
        Dim PeakDistance As Double = 0
        Dim PeakDistanceCounter As Integer = 0
        Dim PeakDistanceSum As Double = 0

        For i = SignalTrace.DataStart To SignalTrace.FluidKick
            If SignalTrace.PeaksOnlyData(i) > 0 Then             'We need to check for first downhole peak marker
                PeakCounter = PeakCounter + 1 'as any peak above zero, weak or strong, indicates possible joint since there is no join when the tool has not yet entered the hole
                ' Peaks exactly at DataStart or FluidKick take no part in the spacing.
                If i <> SignalTrace.DataStart And i <> SignalTrace.FluidKick Then
                    PeakLocation = i  'the start mark cannot be a peak nor the fluid kick location
                    ' PreviousPeakLocation starts at -1, so the first peak only sets the reference
                    ' and the first spacing comes from the second peak.
                    If PreviousPeakLocation >= SignalTrace.DataStart Then
                        PeakDistance = PeakLocation - PreviousPeakLocation
                        PeakDistanceCounter = PeakDistanceCounter + 1
                        PeakDistanceSum = PeakDistanceSum + PeakDistance
                    End If
                    PreviousPeakLocation = PeakLocation
                End If
            End If

        Next i

        If PeakDistanceCounter > 0 Then
            PeakAverageDistance = PeakDistanceSum / CDbl(PeakDistanceCounter)
        Else
            PeakAverageDistance = 0
        End If


        If PeakAverageDistance > 0 Then
            PeakBasedCount = Math.Round(CDbl(SignalTrace.FluidKick - SignalTrace.DataStart) / PeakAverageDistance, 4)
        Else
            PeakBasedCount = 0
        End If

        Return PeakBasedCount
    End Function

#End Region
#Region "Chart and Display data in ChartFX needed by other classes"
    ''' <summary>
    ''' Loads all six traces into thisChart as series 0 to 5 in a fixed order: data points,
    ''' start/kick filtered, auto averaged, collar filtered, peaks only, start filtered. Returns
    ''' False on any error, possibly leaving the chart partly loaded.
    ''' </summary>
    Friend Function PlotFullChart(ByVal thisChart As ChartFX.WinForms.Chart, _
                            ByVal SignalTrace As structAcousticSignal, _
                            ByVal strMainTitle As String, _
                            ByVal strSubTitle As String, _
                            ByVal strSubSubTitle As String, _
                            ByVal ShotSampleRate As Single) As Boolean
        On Error GoTo PlotSignal_Error
        Dim UsedDataPoints As Integer = SignalTrace.TotalDataPoints 'only really need to show to the last fluid kick

        Dim i, j As Integer

        With thisChart
            'this is to show the original data before culling
            j = 6   'we are assigning 6 traces to this signal chart
            i = UsedDataPoints
            .Data.Series = j    'Mychart.Data.Y is the vertical axis denoting Signal strength
            ' Mychart.Data.X is the horizontal axis denoting shot length or time or depth
            .Data.Points = SignalTrace.TotalDataPoints
            For j = 0 To i - 1
                ' X is in seconds, computed from the sample index plus one, so sample 0 is drawn
                ' at 1 / ShotSampleRate. At 1000 samples per second, sample 0 sits at 0.001 s and
                ' sample 999 at 1.0 s.
                .Data.X(0, j) = (j + 1) / ShotSampleRate
                .Data.Y(0, j) = SignalTrace.DataPoints(j)
                .Data.X(1, j) = (j + 1) / ShotSampleRate
                .Data.Y(1, j) = SignalTrace.StartKickFilteredData(j)
                .Data.X(2, j) = (j + 1) / ShotSampleRate
                .Data.Y(2, j) = SignalTrace.AutoAveragedData(j)
                .Data.X(3, j) = (j + 1) / ShotSampleRate
                .Data.Y(3, j) = SignalTrace.CollarFilteredData(j)
                .Data.X(4, j) = (j + 1) / ShotSampleRate
                .Data.Y(4, j) = SignalTrace.PeaksOnlyData(j)
                .Data.X(5, j) = (j + 1) / ShotSampleRate
                .Data.Y(5, j) = SignalTrace.StartFilteredData(j)
            Next
            ' Titles are cleared first so repeated calls on the same chart do not stack titles; an
            ' empty title string adds no title.
            .Titles.Clear()

            If strMainTitle.Length > 0 Then
                'what if the user selects something and then decides to refresh?
                'the object must be Disposed of first.
                Dim NewTitleDock As New TitleDockable

                NewTitleDock.Text = strMainTitle
                .Titles.Add(NewTitleDock)
                NewTitleDock.Font = New Font(NewTitleDock.Font, System.Drawing.FontStyle.Bold)
                NewTitleDock.Dock = DockArea.Top
                'dock area positions are top, bottom, left, right
            End If
            If strSubTitle.Length > 0 Then
                'what if the user selects something and then decides to refresh?
                'the object must be Disposed of first.
                Dim NewTitleDock As New TitleDockable
                NewTitleDock.Text = strSubTitle
                .Titles.Add(NewTitleDock)
                NewTitleDock.Font = New Font(NewTitleDock.Font, System.Drawing.FontStyle.Bold)
                NewTitleDock.Dock = DockArea.Top
                'dock area positions are top, bottom, left, right
            End If
            If strSubSubTitle.Length > 0 Then
                'what if the user selects something and then decides to refresh?
                'the object must be Disposed of first.
                Dim NewTitleDock As New TitleDockable
                NewTitleDock.Text = strSubSubTitle
                .Titles.Add(NewTitleDock)
                NewTitleDock.Font = New Font(NewTitleDock.Font, System.Drawing.FontStyle.Bold)
                NewTitleDock.Dock = DockArea.Top
                'dock area positions are top, bottom, left, right
            End If

        End With

        Return True
        '-------------------------------------------------------
PlotSignal_Error:
        Return False
        '-------------------------------------------------------
    End Function

    ''' <summary>
    ''' Same series layout as PlotFullChart, but scrollable with a 1.5 second view and a fixed Y
    ''' range.
    ''' </summary>
    Friend Function PlotStripChart(ByVal thisChart As ChartFX.WinForms.Chart, _
                           ByVal SignalTrace As structAcousticSignal, _
                           ByVal strMainTitle As String, _
                           ByVal strSubTitle As String, _
                           ByVal strSubSubTitle As String, _
                           ByVal ShotSampleRate As Single) As Boolean
        On Error GoTo PlotSignal_Error
        Dim UsedDataPoints As Integer = SignalTrace.TotalDataPoints 'only really need to show to the last fluid kick

        Dim i, j As Integer

        With thisChart
            'this is to show the original data before culling
            j = 6   'we are assigning 6 traces to this signal chart
            i = UsedDataPoints
            .Data.Series = j    'Mychart.Data.Y is the vertical axis denoting Signal strength
            ' Mychart.Data.X is the horizontal axis denoting shot length or time or depth
            .Data.Points = SignalTrace.TotalDataPoints
            .AxisX.AutoScroll = True
            ' The view is in X units, which are seconds here because X is sample index /
            ' ShotSampleRate.
            .AxisX.SetScrollView(0, 1.5) 'second parameter indicates the maximum value to plot
            '                                    thus only plotting up to 1.5 seconds
            For j = 0 To i - 1
                .Data.X(0, j) = (j + 1) / ShotSampleRate
                .Data.Y(0, j) = SignalTrace.DataPoints(j)
                .Data.X(1, j) = (j + 1) / ShotSampleRate
                .Data.Y(1, j) = SignalTrace.StartKickFilteredData(j)
                .Data.X(2, j) = (j + 1) / ShotSampleRate
                .Data.Y(2, j) = SignalTrace.AutoAveragedData(j)
                .Data.X(3, j) = (j + 1) / ShotSampleRate
                .Data.Y(3, j) = SignalTrace.CollarFilteredData(j)
                .Data.X(4, j) = (j + 1) / ShotSampleRate
                .Data.Y(4, j) = SignalTrace.PeaksOnlyData(j)
                .Data.X(5, j) = (j + 1) / ShotSampleRate
                .Data.Y(5, j) = SignalTrace.StartFilteredData(j)
            Next
            .Titles.Clear()

            If strMainTitle.Length > 0 Then
                'what if the user selects something and then decides to refresh?
                'the object must be Disposed of first.
                Dim NewTitleDock As New TitleDockable

                NewTitleDock.Text = strMainTitle
                .Titles.Add(NewTitleDock)
                NewTitleDock.Font = New Font(NewTitleDock.Font, System.Drawing.FontStyle.Bold)
                NewTitleDock.Dock = DockArea.Top
                'dock area positions are top, bottom, left, right
            End If
            If strSubTitle.Length > 0 Then
                'what if the user selects something and then decides to refresh?
                'the object must be Disposed of first.
                Dim NewTitleDock As New TitleDockable
                NewTitleDock.Text = strSubTitle
                .Titles.Add(NewTitleDock)
                NewTitleDock.Font = New Font(NewTitleDock.Font, System.Drawing.FontStyle.Bold)
                NewTitleDock.Dock = DockArea.Top
                'dock area positions are top, bottom, left, right
            End If
            If strSubSubTitle.Length > 0 Then
                'what if the user selects something and then decides to refresh?
                'the object must be Disposed of first.
                Dim NewTitleDock As New TitleDockable
                NewTitleDock.Text = strSubSubTitle
                .Titles.Add(NewTitleDock)
                NewTitleDock.Font = New Font(NewTitleDock.Font, System.Drawing.FontStyle.Bold)
                NewTitleDock.Dock = DockArea.Top
                'dock area positions are top, bottom, left, right
            End If

            ' Y is fixed to plus or minus 32767 instead of following the data, so every shot is
            ' drawn on the same vertical scale.
            .AxisY.Min = -32767
            .AxisY.Max = 32767
        End With


        Return True
        '-------------------------------------------------------
PlotSignal_Error:
        Return False
        '-------------------------------------------------------
    End Function


#End Region

#Region "Signal Processing"
    Friend Sub RollingAverage(ByVal ReScaleMax As Double, ByRef AveragedData() As Double, ByVal TotalDataPoints As Integer)
        'this function receives an array of data values and their total.
        'the function then takes an average of a neighborhood of values
        'around index and places the averaged point value in the array
        'it does not compute absolute values and the averaging is averaging
        ' of plus and minus values at each index.
        'the array is returned to the caller. Note, the caller has no further
        'need to make a separate call to re-scale values to cap at a
        'maximum as this function calls ReScaleValues before returning to the caller

        On Error GoTo rollingaverage_err
        ' Static: the buffer is created once, on the first call, with upper bound
        ' cstAveragePoints, and later calls reuse it. A later change to cstAveragePoints does not
        ' resize it. The preload below overwrites whatever an earlier call left, and the Mod on i
        ' keeps ring indexes below cstAveragePoints.
        Static AveragePointsData(cstAveragePoints) As Long
        Dim FirstIndex As Integer = 0
        Dim i, j As Integer
        Dim PointCounter As Integer
        Dim AdjustedValue As Long
        Dim CurrentDataValue As Long

        AveragePointsData(0) = AveragedData(FirstIndex)
        FirstIndex = FirstIndex + 1
        CurrentDataValue = AveragePointsData(0)

        ' The window is mirrored around index 0. Each of the first cstAveragePoints \ 2 samples
        ' after the first fills two slots and counts twice in CurrentDataValue, so the sum starts
        ' as if the trace continued backwards.
        For i = 1 To cstAveragePoints \ 2
            AveragePointsData(cstAveragePoints - i) = Math.Abs(AveragedData(FirstIndex)) 'only occurs once to preload values from original data
            FirstIndex = FirstIndex + 1
            AveragePointsData(i) = AveragePointsData(cstAveragePoints - i)
            CurrentDataValue = CurrentDataValue + AveragePointsData(i) * 2
        Next i
        j = 0

        ' Main pass. Each step rescales one output point by the current window sum, then drops the
        ' oldest slot and adds the absolute value of the sample cstAveragePoints \ 2 + 1 ahead.
        ' Reads therefore stay ahead of the points already rewritten. After the preload loop i is
        ' cstAveragePoints \ 2 + 1, which is the slot replaced first.
        For PointCounter = TotalDataPoints - 1 - cstAveragePoints \ 2 To 1 Step -1

            AdjustedValue = AveragedData(j)

            'adjust for saturation
            If CurrentDataValue < 800 Then
                ' Gain is value * cstAveragePoints * 32 / window sum, that is 32 divided by the
                ' mean absolute level. The sum is floored at 800 so quiet stretches are not
                ' boosted without limit. Example with 10 points: a sum of 3200 (mean 320) turns
                ' 640 into 640 * 10 * 32 / 3200 = 64. With a sum of 400 the floor applies and 640
                ' becomes 256.
                AdjustedValue = AdjustedValue * CLng(cstAveragePoints) * 32 / 800
            Else
                AdjustedValue = AdjustedValue * CLng(cstAveragePoints) * 32 / CurrentDataValue
            End If
            ' AdjustedValue is Long, so each output point is rounded to a whole number before it
            ' is stored back as Double.
            AveragedData(j) = AdjustedValue
            j = j + 1
            CurrentDataValue = CurrentDataValue - AveragePointsData(i)
            AveragePointsData(i) = Math.Abs(AveragedData(FirstIndex))
            FirstIndex = FirstIndex + 1
            CurrentDataValue = CurrentDataValue + AveragePointsData(i)
            i = (i + 1) Mod cstAveragePoints

        Next PointCounter
        ' Tail pass: no samples are left ahead, so FirstIndex walks back from the last sample and
        ' the window end is mirrored as at the start. This pass writes the last cstAveragePoints \
        ' 2 + 1 points, leaving j at TotalDataPoints.
        For PointCounter = cstAveragePoints \ 2 + 1 To 1 Step -1
            AdjustedValue = AveragedData(j)

            'adjust for saturation
            If CurrentDataValue < 800 Then
                AdjustedValue = AdjustedValue * CLng(cstAveragePoints) * 32 / 800
            Else
                AdjustedValue = AdjustedValue * CLng(cstAveragePoints) * 32 / CurrentDataValue
            End If
            AveragedData(j) = AdjustedValue
            j = j + 1
            CurrentDataValue = CurrentDataValue - AveragePointsData(i)
            FirstIndex = FirstIndex - 1
            AveragePointsData(i) = Math.Abs(AveragedData(FirstIndex))
            CurrentDataValue = CurrentDataValue + AveragePointsData(i)
            i = (i + 1) Mod cstAveragePoints

        Next PointCounter
        ReScaleValues(ReScaleMax, AveragedData, TotalDataPoints)
        Exit Sub
rollingaverage_err:
        ' Error 6 (overflow) resumes at the statement after the one that failed, so that single
        ' step is skipped, for example a point keeps its unadjusted value. Any other error leaves
        ' the sub with the data partly rewritten and ReScaleValues not called.
        If Err.Number = 6 Then 'overflow error
            Resume Next
        End If
    End Sub
    ''' <summary>
    ''' Zeroes every point whose magnitude is below MinLevelPercentage of the whole trace's maximum
    ''' for its sign; zero points are left alone.
    ''' </summary>
    Friend Sub ReduceNoiseAmplitudeFiltering(ByRef PassedData() As Double, _
                                       ByVal TotalDataPoints As Integer, _
                                       Optional ByVal boolLevelAroundZeroLine As Boolean = True, _
                                       Optional ByVal MinLevelPercentage As Single = 50) 'absolute minimum is 50% of max positive and negative
        'this function reduces noise by testing if each vector value is too low (50% of max by default) in its
        'positive or negative signal range. If too low, it is set to zero

        'the procedure does not apply a vector test like the ReduceSideLobesNoise procedure, rather it tests
        'each individual point in the entire dataset before returning to the caller with no changes to the
        'PeaksAndValleys array and leaving that up to the caller to decide what to do with this information


        Dim MaxPositiveValue, MaxNegativeValue As Double 'these are the highest absolute values for each vector tested
        'they are used to determine if a positive or negative data point exceeds the minimum level
        'or sometimes known as the noise level

        Dim StartInterval As Integer = 0
        Dim EndInterval As Integer = TotalDataPoints - 1

        ' These thresholds are taken after LevelAroundZeroLine runs, so they describe the same
        ' levelled data the test below runs on. Example: a maximum of 1000 at 50 percent gives a
        ' threshold of 500.
        If boolLevelAroundZeroLine Then LevelAroundZeroLine(PassedData, TotalDataPoints)
        MaxPositiveValue = FindDataIntervalMax(PassedData, StartInterval, EndInterval - StartInterval + 1, 1) * (MinLevelPercentage / 100)
        MaxNegativeValue = FindDataIntervalMax(PassedData, StartInterval, EndInterval - StartInterval + 1, -1) * (MinLevelPercentage / 100)

        For i = StartInterval To EndInterval
            Select Case PassedData(i)
                Case Is > 0
                    If PassedData(i) < MaxPositiveValue Then
                        PassedData(i) = 0
                    End If
                Case Is < 0
                    If PassedData(i) > MaxNegativeValue Then
                        PassedData(i) = 0
                    End If
            End Select
        Next i
    End Sub

    ''' <summary>
    ''' Same test as ReduceNoiseAmplitudeFiltering, but the thresholds come from each window of
    ''' VectorSize points, scanned from the end of the trace toward index 0. Levelling runs first
    ''' here, so thresholds and test see the same data.
    ''' </summary>
    Friend Sub ReduceSideLobesNoise(ByRef PassedData() As Double, ByVal TotalDataPoints As Integer, _
                                    Optional ByVal boolLevelAroundZeroLine As Boolean = True, _
                                    Optional ByVal VectorSize As Int16 = 512, _
                                    Optional ByVal AdvanceSize As Int16 = 256, _
                                    Optional ByVal MinLevelPercentage As Single = 50) 'absolute minimum is 50% of max positive and negative
        'this function reduces noise by testing if each vector is too small amplitude
        'because it is too low (50% of max by default) in its positive or negative signal range.
        'If too low, it is set to zero

        'the procedure does not apply an amplitude test for each value within the vector, rather it
        'tests the array (vector) for each series of the array
        'before returning to the caller with no changes to the
        'PeaksAndValleys array and leaving that up to the caller to decide what to do with this information

        Dim PositiveStartIndex, PositiveEndIndex As Integer 'we will keep moving this ahead and looking at another vector or data group
        Dim MaxPositiveValue, MaxNegativeValue As Double 'these are the highest absolute values for each vector tested
        'they are used to determine if a positive or negative data point exceeds the minimum level
        'or sometimes known as the noise level
        Dim ScanComplete As Boolean = False

        PositiveEndIndex = TotalDataPoints - 1
        ' Windows step back by AdvanceSize and overlap when it is smaller than VectorSize. Points
        ' in the overlap are tested again against a window that already holds zeros from the
        ' previous pass. Example with 1000 points, 512 and 256: windows 488 to 999, 232 to 743,
        ' then 0 to 487 after clamping.
        PositiveStartIndex = PositiveEndIndex - VectorSize + 1
        If boolLevelAroundZeroLine Then LevelAroundZeroLine(PassedData, TotalDataPoints)
        While ScanComplete = False
            PositiveStartIndex = Math.Max(PositiveStartIndex, 0)
            PositiveEndIndex = Math.Min(PositiveEndIndex, TotalDataPoints - 1)
            MaxPositiveValue = FindDataIntervalMax(PassedData, PositiveStartIndex, PositiveEndIndex - PositiveStartIndex + 1, 1) * (MinLevelPercentage / 100)
            MaxNegativeValue = FindDataIntervalMax(PassedData, PositiveStartIndex, PositiveEndIndex - PositiveStartIndex + 1, -1) * (MinLevelPercentage / 100)

            For i = PositiveStartIndex To PositiveEndIndex
                Select Case PassedData(i)
                    Case Is > 0
                        If PassedData(i) < MaxPositiveValue Then
                            PassedData(i) = 0
                        End If
                    Case Is < 0
                        If PassedData(i) > MaxNegativeValue Then
                            PassedData(i) = 0
                        End If
                End Select
            Next i
            ' The scan ends only after a window that starts at 0, so AdvanceSize must be positive.
            ' A VectorSize of at least TotalDataPoints gives a single pass.
            If PositiveStartIndex = 0 Then
                ScanComplete = True
            Else
                PositiveStartIndex = PositiveStartIndex - AdvanceSize
                PositiveEndIndex = PositiveStartIndex + VectorSize - 1
            End If
        End While
    End Sub
    ''' <summary>
    ''' For each strong peak in PeaksAndValleysData, gets the following point from FindPeakOrValley.
    ''' If that point is a negative valley passing the checks, it is deepened to the negative of the
    ''' peak. This routine itself writes only PeaksAndValleysData.
    ''' </summary>
    Friend Sub PreserveSinusSignatures(ByVal PassedData() As Double, _
                                       ByRef PeaksAndValleysData() As Double, _
                                       ByVal TotalDataPoints As Integer, _
                                       Optional ByVal VectorSize As Int16 = 512, _
                                       Optional ByVal AdvanceSize As Int16 = 256, _
                                       Optional ByVal boolEnforceMinimumValleyPercentage As Boolean = True, _
                                       Optional ByVal MinimumPeakPercentage As Single = 90, _
                                       Optional ByVal MinimumValleyPercentage As Single = 50)
        'this function reduces noise by creating valleys when peaks are among groups of peaks without an intervening
        ' valley and these two peaks form a perfect half or almost perfect sinusoid

        'the peaks are evaluated. The goal is to create a valley at a value
        'equal to double the amplitude of the peak disregarding the coefficient variance
        'and not the acceleration which is non-linear. Note, though, that the acceleration
        'value could be used Instead of the coefficient value as a correct measure of the
        'energy of the sinusoid

        'While the peak and valley evaluation for energy of a sinusoid are only concerned with
        'the magnitude of the sinusoid, adjacent noise could be rhythmic. Thus the raw data
        'is to be evaluated before the valley is created. the valley should be created only
        'when the trace values around the peaks and valleys continue the sinusoidal energy.
        'For now the valley is not created if any point in the sinusoid is zero.

        'the function does not apply to the start of data. This is because the coefficient
        'amplitude due to the weakening values over length should not cause a valley to
        ' be created where the peak is so strong.
        'In this function, peaks and valleys have double coefficient values than the
        'input values

        Dim PositiveScanStart, PositiveVectorEnd As Integer
        Dim MaxPositiveValue, MaxNegativeValue As Double 'these are the highest absolute values for each vector tested
        'they are used to determine if a positive or negative data point exceeds the minimum level
        'or sometimes known as the noise level
        Dim ScanComplete As Boolean = False
        Dim FirstPeakLocation, SecondPeakLocation As Integer

        PositiveScanStart = 0
        ' Windows run forward from 0 in steps of AdvanceSize and overlap, and the scan stops once
        ' a clamped window has fewer than two points. Example with 1000 points, 512 and 256: 0 to
        ' 511, 256 to 767, 512 to 999, 768 to 999. AdvanceSize must be positive or the loop never
        ' ends.
        PositiveVectorEnd = PositiveScanStart + VectorSize - 1
        While ScanComplete = False
            PositiveScanStart = Math.Max(PositiveScanStart, 0)
            PositiveVectorEnd = Math.Min(PositiveVectorEnd, TotalDataPoints - 1)
            If PositiveScanStart >= PositiveVectorEnd Then ScanComplete = True : Exit While

            ' Thresholds are recomputed per window from values already changed by earlier windows.
            ' A peak qualifies at MinimumPeakPercentage of the window's positive maximum (90 by
            ' default), a valley at MinimumValleyPercentage (50).
            MaxPositiveValue = FindDataIntervalMax(PeaksAndValleysData, PositiveScanStart, PositiveVectorEnd - PositiveScanStart + 1, 1) * (MinimumPeakPercentage / 100)
            MaxNegativeValue = FindDataIntervalMax(PeaksAndValleysData, PositiveScanStart, PositiveVectorEnd - PositiveScanStart + 1, -1) * (MinimumValleyPercentage / 100)

            For i = PositiveScanStart To PositiveVectorEnd
                Select Case PeaksAndValleysData(i)
                    Case Is > 0
                        ' The last point is excluded so FirstPeakLocation + 1 stays inside the
                        ' data.
                        If PeaksAndValleysData(i) >= MaxPositiveValue And i < TotalDataPoints - 1 Then
                            FirstPeakLocation = i
                            'locate the next valley in the sense of any valley or if the intervening
                            'valley is above the minimum valley percentage
                            '6-19-2009
                            SecondPeakLocation = FirstPeakLocation
                            'if second peak cannot be found or has already been cleared due to previous sinusoid
                            SecondPeakLocation = FindPeakOrValley(PeaksAndValleysData, _
                                                                      FirstPeakLocation, FirstPeakLocation + 1, _
                                                                      TotalDataPoints - 1, 1)

                            ' A returned location equal to the peak, or a non-negative value
                            ' there, means there is no usable valley and the peak is skipped.
                            If FirstPeakLocation <> SecondPeakLocation And _
                                PeaksAndValleysData(SecondPeakLocation) < 0 Then

                                If boolEnforceMinimumValleyPercentage = False Or _
                                    (boolEnforceMinimumValleyPercentage = True And _
                                     PeaksAndValleysData(SecondPeakLocation) <= MaxNegativeValue) Then
                                    'first valley is an any start valley and negative
                                    'OR
                                    'we are to enforce a minimum valley size and this valley meets these
                                    ' size requirements
                                    'AND
                                    'the sinusoidal nature between the first valley and the peak has continuity
                                    ' throughout as determined by the orignal unfiltered data which should not
                                    ' contain any zero data values between the first and second peaks
                                    'THEREFORE
                                    'Turn the first valley into a negative amplitude of twice the first peak's amplitude
                                    If AreHalfSinusoidsConnected(PassedData, PeaksAndValleysData, TotalDataPoints, _
                                                                 FirstPeakLocation, SecondPeakLocation) Then
                                        ' Only deepens, never shallows: a peak of 800 turns a
                                        ' valley of -300 into -800, while a valley of -900 is
                                        ' kept.
                                        If PeaksAndValleysData(SecondPeakLocation) > PeaksAndValleysData(FirstPeakLocation) * -1 Then
                                            PeaksAndValleysData(SecondPeakLocation) = PeaksAndValleysData(FirstPeakLocation) * -1
                                        End If

                                    End If


                                End If
                            End If
                        End If
                End Select
            Next i

            PositiveScanStart = PositiveScanStart + AdvanceSize
            PositiveVectorEnd = PositiveScanStart + VectorSize - 1
        End While

    End Sub

    ''' <summary>
    ''' Per window, zeroes positives below MinLevelPercentage of the mean positive value, and
    ''' negatives above that percentage of the mean negative value. Example: positives 100 and 300
    ''' average 200; at 50 percent the threshold is 100, so 90 becomes 0. Zeros count toward neither
    ''' mean.
    ''' </summary>
    Friend Sub ReduceAverageBackgroundNoise(ByRef PassedData() As Double, _
                                      ByVal TotalDataPoints As Integer, _
                                      Optional ByVal boolLevelAroundZeroLine As Boolean = True, _
                                      Optional ByVal VectorSize As Int16 = 512, _
                                      Optional ByVal AdvanceSize As Int16 = 256, _
                            Optional ByVal MinLevelPercentage As Single = 50) 'absolute minimum is 50% of average amplitude of positive amplitudes and negative amplitudes

        'this function reduces noise amplitudes of each vector to less than average amplitudes for each type of value - positive or negative
        'value in the vector, regardless if the average value of all data is less than the overall amplitude maximum.

        'the procedure does not use an overall amplitude maximum, rather, it
        'tests each vector for its own average amplitude (positive or negative) of its values
        'thus no matter if two or more vectors have positive or negative amplitudes
        'above the overall average for all positive and negative amplitude values of the data set


        'it then sets to zero any amplitude less than a percentage of the average value before returning
        'to the caller with no changes to the
        'PeaksAndValleys array and leaving that up to the caller to decide what to do with this information

        'VectorSize parameter denotes the number of values to treat as a group.
        'in other words 256 data values are to be averaged as one group against 256
        'other data values.

        'the ReduceSideLobesNoise procedure is different as it tests for values in each vector group
        'that are less than the values in all other vectors, even if the group of values are below the group's average

        Dim MaxPositiveValue, MaxNegativeValue As Double 'these are the highest absolute values for each vector tested
        'they are used to determine if a positive or negative data point exceeds the minimum level
        'or sometimes known as the noise level
        Dim ScanComplete As Boolean = False

        Dim PositiveStartIndex, PositiveEndIndex As Integer

        PositiveStartIndex = 0
        PositiveEndIndex = PositiveStartIndex + VectorSize - 1
        If boolLevelAroundZeroLine Then LevelAroundZeroLine(PassedData, TotalDataPoints)
        While ScanComplete = False
            PositiveStartIndex = Math.Max(PositiveStartIndex, 0)
            PositiveEndIndex = Math.Min(PositiveEndIndex, TotalDataPoints - 1)
            If PositiveStartIndex >= PositiveEndIndex Then ScanComplete = True : Exit While

            Dim NumberOfPositiveValues, NumberOfNegativeValues As Integer
            Dim SumPositiveValues, SumOfNegativeValues As Double
            ' In VB, locals declared inside the loop keep their value between passes, so they are
            ' reset here for each window.
            NumberOfPositiveValues = 0 : SumPositiveValues = 0 : NumberOfNegativeValues = 0 : SumOfNegativeValues = 0

            'get the sum of all positive values and the average
            'get the sum of all negative values and the average

            For i = PositiveStartIndex To PositiveEndIndex
                Select Case PassedData(i)
                    Case Is > 0
                        NumberOfPositiveValues = NumberOfPositiveValues + 1
                        SumPositiveValues = SumPositiveValues + PassedData(i)
                    Case Is < 0
                        NumberOfNegativeValues = NumberOfNegativeValues + 1
                        SumOfNegativeValues = SumOfNegativeValues + PassedData(i)
                End Select
            Next i
            If NumberOfPositiveValues > 0 Then
                MaxPositiveValue = SumPositiveValues / NumberOfPositiveValues * (MinLevelPercentage / 100)
            Else
                ' A window with no positives gets a threshold of 0, so no positive point in it is
                ' zeroed; the same holds for negatives below.
                MaxPositiveValue = 0
            End If
            If NumberOfNegativeValues > 0 Then
                MaxNegativeValue = SumOfNegativeValues / NumberOfNegativeValues * (MinLevelPercentage / 100)
            Else
                MaxNegativeValue = 0
            End If
            For i = PositiveStartIndex To PositiveEndIndex
                Select Case PassedData(i)
                    Case Is > 0
                        If PassedData(i) < MaxPositiveValue Then
                            PassedData(i) = 0
                        End If
                    Case Is < 0
                        If PassedData(i) > MaxNegativeValue Then
                            PassedData(i) = 0
                        End If
                End Select
            Next i

            ' Windows advance forward and overlap. The next window's means are taken after part of
            ' the overlap was zeroed, and because zeros are excluded those means rise. AdvanceSize
            ' must be positive or the loop never ends.
            PositiveStartIndex = PositiveStartIndex + AdvanceSize
            PositiveEndIndex = PositiveStartIndex + VectorSize - 1
        End While

    End Sub

    'this function was originally private due to use within function Averagedata(). It was
    'created on or before version 8.90 of the P6 program and development chart keeping version 10 and above
    'section.

    Friend Sub LevelAroundZeroLine(ByRef AveragedData() As Double, _
                                   ByVal TotalDataPoints As Integer)
        'the gain of the signal plot may vary and thus the zero line may
        'rise and fall significantly based on distance from a release point
        'start time and depth.

        'this function adjusts the data in AveragedData so that the zero line
        'is flat. This is important for future filtering. See modViewSignals.
        'this is performed by holding the first 100 data values alone
        'then finding the averaged average of the 100 data values
        'values closer than 100 to the end are not adjusted.
        Dim ArrayCopy() As Double 'we will create a copy of the array before resizing so we can 
        'replace values as the copy of the original values is not moved
        Dim i, j As Integer
        Dim dataSum, intervalAverage As Double
        ReDim ArrayCopy(TotalDataPoints - 1)
        dataSum = 0 : intervalAverage = 0

        ' Each point from index 100 to TotalDataPoints - 101 has the mean of its 200 neighbours
        ' (100 on each side, not itself) subtracted. Example: neighbours averaging 40 turn 55 into
        ' 15. The first and last 100 points stay as they are, and with fewer than 201 points the
        ' data is unchanged.
        For i = 100 To TotalDataPoints - 1 - 100
            dataSum = 0 : intervalAverage = 0
            For j = 1 To 100
                dataSum = dataSum + AveragedData(i + j)
                dataSum = dataSum + AveragedData(i - j)
            Next j
            intervalAverage = dataSum / 200
            ' Results go to the copy so every average is taken from unlevelled values; writing in
            ' place would feed levelled points into later averages.
            ArrayCopy(i) = AveragedData(i) - intervalAverage 'levels around zero, thus the filters at least ignore the bias
        Next i

        ' Copies exactly indexes 100 to TotalDataPoints - 101 back; Math.Max keeps the count at
        ' zero for short traces.
        Array.Copy(ArrayCopy, 100, AveragedData, 100, Math.Max(TotalDataPoints - 200, 0))
        Array.Clear(ArrayCopy, 0, ArrayCopy.Length)
        ArrayCopy = Nothing
        ' GC.Collect forces a full collection on every call, and each noise filter calls this
        ' routine whenever levelling is requested.
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Applies a linear gain ramp from the largest value in the first half to the largest in the
    ''' second half, raising the later maximum to match the earlier one, then optionally rescales.
    ''' No gain is applied unless Peak1 &gt; Peak2 &gt; 0.
    ''' </summary>
    Friend Sub RadioKnobGaining(ByVal ReScaleMax As Double, ByRef AveragedData() As Double, ByVal TotalDataPoints As Integer,
                                Optional ByVal boolLevelAroundZeroLine As Boolean = True, Optional ByVal boolRescale As Boolean = True,
                                Optional ByVal SearchStartIndex As Integer = 0, Optional ByVal boolAdjustDataBeforeFirstMax As Boolean = False,
                                Optional ByVal boolCutoffAtZero As Boolean = False, Optional ByVal boolExtrapolateGainBeyondSecondHalfMax As Boolean = False)
        'this function receives an array of data values and their total.
        'the function then detects the first maximum after the start of the shot.
        'that’s the first maximum after the rupture disk burst
        'the user won’t call it on the other breakpoints that start data detection
        'automatically stops at finding the first top after the very noisy start.
        'the function then finds the maximum point of the array values (actual and not absolute).
        'they need not be symmetrical. The larger is kept and called peak1.
        'the function then detects the last maximum in the last half of the signal (last-most top)
        'that is the greatest value and it is stored as peak2. Note, need not equal peak1 but is called that for convenience.

        'the maximum of the two peaks are measured by the difference according to the formulas below:
        'difference= peak2/peak1 - 1
        'slope = difference / ( time of peak 2 location – time of peak 1 location)
        'correction_per_time_location=slope

        'if location of peak2 <= scan stop distance
        ' anything below peak1’s time location is multiplied by 1-correction_per_time_location
        ' a value between peak1 and peak2 is multiplied by (1-correction_per_time_location)*(distance of point from peak1)
        'else
        ' a value below peak 1 is multiplied by (1-correction_per_time_location*(distance between peak1 and peak2)
        ' a value not below peak 1 is multiplied by (1-correction_per_time_location*(distance between peak1 and peak2)
        ' anything beyond scan stop is multiplied by (1+correction_per_time_location*(distance between peak1 and peak 2)

        On Error GoTo Averagedata_error
        Dim MyIndex, Peak1Index, Peak2Index As Integer
        Dim Peak1 As Double = 0
        Dim Peak2 As Double = 0
        Dim Slope As Double = 0

        ' Levelling runs before the peak search, so the peaks are measured on the levelled data.
        If boolLevelAroundZeroLine Then LevelAroundZeroLine(AveragedData, TotalDataPoints)

        For MyIndex = SearchStartIndex To TotalDataPoints - 1
            Select Case MyIndex
                Case Is < TotalDataPoints \ 2
                    ' The test compares the signed value with a non-negative peak, so only zero or
                    ' positive samples qualify, and with >= a tie moves the peak to the later
                    ' index. The halves split at TotalDataPoints \ 2, so a SearchStartIndex in the
                    ' second half leaves Peak1 at 0 and no gain is applied.
                    If AveragedData(MyIndex) >= Peak1 Then
                        Peak1 = Math.Abs(AveragedData(MyIndex))
                        Peak1Index = MyIndex
                    End If
                Case Else
                    If AveragedData(MyIndex) >= Peak2 Then
                        Peak2 = Math.Abs(AveragedData(MyIndex))
                        Peak2Index = MyIndex
                    End If

            End Select
        Next MyIndex

        If Peak1 > 0 And Peak2 > 0 And Peak1 > Peak2 And Peak2Index > Peak1Index Then
            ' Example: Peak1 1000 at index 100 and Peak2 500 at index 600 give slope (1000 / 500 -
            ' 1) / 500 = 0.002. Index 600 is then multiplied by 1 + 500 * 0.002 = 2, so Peak2
            ' becomes 1000.
            Slope = (Peak1 / Peak2 - 1) / (Peak2Index - Peak1Index)

            For MyIndex = Peak1Index + 1 To TotalDataPoints - 1
                ' Past Peak2Index the factor is held at its value there (2 in the example) unless
                ' boolExtrapolateGainBeyondSecondHalfMax is set. In that case it keeps growing,
                ' for example 2.5 at index 850.
                If MyIndex > Peak2Index And boolExtrapolateGainBeyondSecondHalfMax = False Then
                    AveragedData(MyIndex) = AveragedData(MyIndex) * (1 + (Peak2Index - Peak1Index) * Slope)
                Else
                    AveragedData(MyIndex) = AveragedData(MyIndex) * (1 + (MyIndex - Peak1Index) * Slope)
                End If
            Next
            If boolAdjustDataBeforeFirstMax Then
                ' Before Peak1 the factor falls by Slope per sample, reaches 0 after 1 / Slope
                ' samples, and turns negative beyond that, flipping the sign of the data.
                For MyIndex = Peak1Index - 1 To 0 Step -1
                    If boolCutoffAtZero Then
                        ' Math.Max against 0 also turns every sample that was negative to begin
                        ' with into 0, not only the sign-flipped ones.
                        AveragedData(MyIndex) = Math.Max(AveragedData(MyIndex) * (1 - (Peak1Index - MyIndex) * Slope), 0)
                    Else
                        AveragedData(MyIndex) = AveragedData(MyIndex) * (1 - (Peak1Index - MyIndex) * Slope)
                    End If
                Next
            End If
        End If
        If boolRescale = True Then ReScaleValues(ReScaleMax, AveragedData, TotalDataPoints)
        Exit Sub

Averagedata_error:
        ' Overflow resumes at the next statement, skipping that one step. Other errors leave the
        ' sub with the data partly gained and no rescale.
        If Err.Number = 6 Then 'overflow error
            Resume Next
        End If
    End Sub



#End Region
End Module
