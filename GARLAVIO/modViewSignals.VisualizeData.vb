' Turns a raw acoustic trace into a processed one by running a named recipe of treatment steps
' over it. VisualizeData maps a treatment name to recipe text, taken from the built-in resources
' or the user settings, and resets the trace buffer from the original points. It then walks the
' recipe line by line and hands each enabled line to ParseVisualizeDataFunction, which reads the
' step name and its semicolon-separated options and calls the matching routine. Steps run in
' recipe order, and each works on whatever the earlier steps left in TraceData, so reordering
' lines changes the result. Importing System.Math lets Min be called unqualified.
Imports System.Math

Partial Module modViewSignals


    ' Maximum data points an original signal can have

    Private Sub ParseVisualizeDataFunction(ByVal OriginalDataPoints() As Double, ByRef TraceData() As Double, ByVal TotalDataPoints As Integer, _
                                           ByVal strSingleFunction As String, _
                                           Optional ByVal SamplesPerSecond As Single = 488.281, _
                                           Optional ByVal StartOfData As Integer = 0, _
                                           Optional ByVal strFilterName As String = "")

        ' This parses out the individual function
        Dim arrFunctionInfo() As String
        ' This parses out the individual options withing the function
        Dim arrFunctionOptions() As String
        ' Every call declares these locals afresh, so no option value carries over from one recipe
        ' line to the next.
        Dim blnEnable As Boolean
        Dim dblPeaksOnlyData() As Double
        Dim sngAAStartMultiplier As Single
        Dim intAAUseLogarithmic As Short
        Dim blnAAUseLogarithmic As Boolean
        Dim blnAAUseMarking As Boolean
        Dim dblCFValue As Double
        Dim dblCollarFilteredData() As Double
        Dim dblMaxDataPoint As Double
        Dim dblDFValue As Double
        Dim shtDFValue As Short
        Dim sngDFValue As Single
        Dim shtCDP As Short
        Dim intPLF As Short
        Dim blnPCF As Boolean
        Dim blnRKGNegative As Boolean
        Dim blnRKGInRegion As Boolean
        Dim blnRKGAddEnd As Boolean
        Dim blnRKGInPattern As Boolean
        Dim blnRKGLastPattern As Boolean
        Dim shtRKGLastPattern As Short
        Dim blnRKGIgnoreKicks As Boolean
        Dim intRKGIgnoreFirst_SK_Point As Integer
        Dim dblReScaleValue As Double
        Dim dblStartKickFilterCutOff As Double
        Dim strStartKickFilterMethod As String
        Dim blnStartKickFilterCutToZero As Boolean
        Dim dblStartKickFilteredData() As Double
        Dim sngFSModify As Single
        Dim sngModifyStart As Single
        Dim strFMDC As String
        Dim sngCalculatedDepth As Single
        Dim shtCalculatedDepth As Short
        Dim sngFSS As Single
        Dim blnED1 As Boolean
        Dim blnED2 As Boolean
        Dim blnEnableCMR As Boolean
        Dim strDetails As String
        Dim sngCRF As Single
        Dim strFullMDC As String
        Dim shtS2SPercent_AmpMeasure As Short
        Dim sngS2SPercent_AmpMeasure As Single
        Dim blnS2S_CorrectForIceEffectOnPressure As Boolean
        Dim blnEnablePressure As Boolean
        Dim blnEnableS2SCompression As Boolean
        Dim blnEnableMinStrokeVolume As Boolean
        Dim blnPM As Boolean
        Dim blnNC2SFC As Boolean
        Dim dblCC As Double
        Dim blnUAF As Boolean
        Dim blnUCF As Boolean
        Dim blnUPL As Boolean
        Dim sngIED As Single
        Dim blnUIE As Boolean
        Dim blnGS2S As Boolean
        Dim dblS2SC As Double
        Dim blnUS2S As Boolean
        Dim blnS2S_AmpScale As Boolean
        Dim blnIgnoreEventsAtEndOfData As Boolean
        Dim intIgnoreEventsStartPoint As Integer
        Dim blnBNRFlag1 As Boolean
        Dim blnBNRFlag2 As Boolean
        Dim blnBNRFlag3 As Boolean
        Dim blnBNRFlag4 As Boolean
        Dim blnBNRFlag5 As Boolean
        Dim arrBNROptions() As String
        Dim strDetailsCF As String

        ' Expects step text of the form Name|opt0;opt1;... Splitting on the bar gives the step
        ' name first and the option list second, and anything after a second bar is never read.
        arrFunctionInfo = strSingleFunction.Split(New Char() {"|"c})
        ' If ubound(arrFunctionInfo)=-1 then there isn't anything in the string
        If arrFunctionInfo.Length = 0 Then Exit Sub


        ' The trimmed step name must match one of the cases below. A name that matches none falls
        ' through the Select, leaving TraceData as the previous step left it.
        Select Case arrFunctionInfo(0).Trim
            Case "Make Peaks"
                ' This function makes sure that the absolute lowest points are noise
                ' In other words, only the highest peaks stand out, and other signals of lesser importance are sent to the "floor"
                If arrFunctionInfo.Length = 1 Then Exit Sub
                ' A line with no bar section has no options and its step is skipped. Level Around
                ' Zero-Line is the only step that still runs without one.
                arrFunctionOptions = arrFunctionInfo(1).Split(New Char() {";"c})
                If arrFunctionOptions.Length < 1 Then Exit Sub
                blnEnable = ChangeToBoolean(arrFunctionOptions(0))
                ' ReDim with cstMaximumSignalPoints as the upper bound makes
                ' cstMaximumSignalPoints + 1 slots, the same count copied and cleared below.
                ' TraceData must therefore hold at least that many elements, or Array.Clear
                ' throws.
                ReDim dblPeaksOnlyData(cstMaximumSignalPoints)
                ' Copy from the Trace Data to This
                CopyTraceData(TraceData, dblPeaksOnlyData, cstMaximumSignalPoints + 1, 0, 0)
                ' Zeroing the trace before the filter writes into it means any slot the filter
                ' does not write reads as zero rather than as a stale value.
                Array.Clear(TraceData, 0, cstMaximumSignalPoints + 1)
                ' The scratch copy is the input and TraceData is the output, so the routine never
                ' reads a value it has already overwritten.
                MakePeaksOnlyData(dblPeaksOnlyData, TraceData, TotalDataPoints, blnEnable)
                ' Clear and erase the arrays
                Array.Clear(dblPeaksOnlyData, 0, cstMaximumSignalPoints + 1)
                Erase dblPeaksOnlyData
                ' Erase drops the only local reference to the large scratch buffer, and GC.Collect
                ' asks the collector to run now rather than waiting for its next automatic pass.
                GC.Collect()
            Case "Band-Pass Filter (Original)"
                If arrFunctionInfo.Length = 1 Then Exit Sub
                arrFunctionOptions = arrFunctionInfo(1).Split(New Char() {";"c})
                If arrFunctionOptions.Length < 1 Then Exit Sub
                dblCFValue = Val(arrFunctionOptions(0))
                ReDim dblCollarFilteredData(cstMaximumSignalPoints)
                ' Copy from the Trace Data to This
                CopyTraceData(TraceData, dblCollarFilteredData, cstMaximumSignalPoints + 1, 0, 0)
                Array.Clear(TraceData, 0, cstMaximumSignalPoints + 1)
                ' Uses the same scratch-copy pattern as Make Peaks. strFilterName, passed down
                ' from VisualizeData, reaches no other step, and 32767.0 is a fixed argument
                ' rather than a recipe option.
                ApplyBandPassFilter(dblCollarFilteredData, TraceData, 32767.0, strFilterName)
                ' Clear and erase the arrays
                Array.Clear(dblCollarFilteredData, 0, cstMaximumSignalPoints + 1)
                Erase dblCollarFilteredData
                GC.Collect()
            Case "Rolling Average"
                If arrFunctionInfo.Length = 1 Then Exit Sub
                arrFunctionOptions = arrFunctionInfo(1).Split(New Char() {";"c})
                If arrFunctionOptions.Length < 1 Then Exit Sub
                ' Val reads the leading number and stops at the first character it cannot parse,
                ' so "5" gives 5 and "abc" gives 0. For the recipe line "True~Rolling Average|5",
                ' RollingAverage receives 5 and works on TraceData with no scratch copy.
                dblMaxDataPoint = Val(arrFunctionOptions(0))
                RollingAverage(dblMaxDataPoint, TraceData, TotalDataPoints)
            Case "Level Around Zero-Line"
                ' Takes no options, so it runs even when the recipe line has no bar section.
                LevelAroundZeroLine(TraceData, TotalDataPoints)
            Case "Apply Dynamic Filter"
                If arrFunctionInfo.Length = 1 Then Exit Sub
                arrFunctionOptions = arrFunctionInfo(1).Split(New Char() {";"c})
                ' All eight positional options must be present. With seven or fewer the step is
                ' skipped silently and the trace is unchanged, while extra fields are ignored.
                If arrFunctionOptions.Length < 8 Then Exit Sub
                dblDFValue = Val(arrFunctionOptions(0))
                ' Convert.ToInt16 rounds the Double from Val to the nearest even integer on a tie,
                ' so 2.5 gives 2. It throws OverflowException outside -32768 to 32767.
                shtDFValue = Convert.ToInt16(Val(arrFunctionOptions(1)))
                sngDFValue = Convert.ToSingle(Val(arrFunctionOptions(2)))
                ' Text options may arrive wrapped in double quotes. Removing the quotes and
                ' trimming hands the routine the bare text.
                strFMDC = arrFunctionOptions(3).Replace(ControlChars.Quote, "").Trim
                sngCalculatedDepth = Convert.ToSingle(Val(arrFunctionOptions(4)))
                sngModifyStart = Convert.ToSingle(Val(arrFunctionOptions(5)))
                blnED1 = ChangeToBoolean(arrFunctionOptions(6))
                strDetails = arrFunctionOptions(7).Replace(ControlChars.Quote, "").Trim
                ' This value is computed from the trace as the earlier steps left it, over points
                ' 0 to TotalDataPoints, so it changes if steps are reordered.
                dblMaxDataPoint = FindDataIntervalMax(TraceData, 0, TotalDataPoints, 0)
                ApplyDynamicFilter(TraceData, dblDFValue, shtDFValue, dblMaxDataPoint, sngDFValue, SamplesPerSecond, strFMDC, sngCalculatedDepth, sngModifyStart, blnED1, strDetails)
            Case "Radio-Knob Gaining"
                If arrFunctionInfo.Length = 1 Then Exit Sub
                arrFunctionOptions = arrFunctionInfo(1).Split(New Char() {";"c})
                ' Seven options are read by position: a numeric first value, then six flags in the
                ' order below.
                If arrFunctionOptions.Length < 7 Then Exit Sub
                dblMaxDataPoint = Val(arrFunctionOptions(0))
                blnRKGNegative = ChangeToBoolean(arrFunctionOptions(1))
                blnRKGAddEnd = ChangeToBoolean(arrFunctionOptions(2))
                blnRKGIgnoreKicks = ChangeToBoolean(arrFunctionOptions(3))
                blnRKGInRegion = ChangeToBoolean(arrFunctionOptions(4))
                blnRKGInPattern = ChangeToBoolean(arrFunctionOptions(5))
                blnRKGLastPattern = ChangeToBoolean(arrFunctionOptions(6))
                ' Zero is what RadioKnobGaining receives whenever ignoring kicks is off.
                intRKGIgnoreFirst_SK_Point = 0
                If blnRKGIgnoreKicks = True Then
                    ' Worked example: at 488.281 samples per second with a setting of 0.5, the
                    ' product 244.14 rounds to 244. With StartOfData 100 the point is 345, but if
                    ' TotalDataPoints is 300, Min caps it at 299 so it stays inside the data.
                    intRKGIgnoreFirst_SK_Point = Min(StartOfData + Convert.ToInt32(Math.Round(SamplesPerSecond * My.Settings.KickDetect_IgnoreAfterStartSK, 0)) + 1, TotalDataPoints - 1)
                End If
                RadioKnobGaining(dblMaxDataPoint, TraceData, TotalDataPoints, blnRKGNegative, blnRKGAddEnd, intRKGIgnoreFirst_SK_Point, blnRKGInRegion, blnRKGInPattern, blnRKGLastPattern)
            Case "Re-Scale Values"
                If arrFunctionInfo.Length = 1 Then Exit Sub
                arrFunctionOptions = arrFunctionInfo(1).Split(New Char() {";"c})
                If arrFunctionOptions.Length < 1 Then Exit Sub
                dblReScaleValue = Val(arrFunctionOptions(0))
                ' The single factor comes from the first option, and the routine works on
                ' TraceData directly with no scratch copy.
                ReScaleValues(dblReScaleValue, TraceData, TotalDataPoints)
            Case "Start-Kick Filter"
                If arrFunctionInfo.Length = 1 Then Exit Sub
                arrFunctionOptions = arrFunctionInfo(1).Split(New Char() {";"c})
                ' Needs three options: a cut-off, a method name with quotes stripped, and a flag.
                ' Fewer than three and the step is skipped.
                If arrFunctionOptions.Length < 3 Then Exit Sub
                dblStartKickFilterCutOff = Val(arrFunctionOptions(0))
                strStartKickFilterMethod = arrFunctionOptions(1).Replace(ControlChars.Quote, "").Trim
                blnStartKickFilterCutToZero = ChangeToBoolean(arrFunctionOptions(2))
                ReDim dblStartKickFilteredData(cstMaximumSignalPoints)
                ' Copy from the Trace Data to This
                CopyTraceData(TraceData, dblStartKickFilteredData, cstMaximumSignalPoints + 1, 0, 0)
                Array.Clear(TraceData, 0, cstMaximumSignalPoints + 1)
                ' Same scratch-copy pattern as Make Peaks: SKFilter reads the saved copy and
                ' writes into the cleared trace.
                SKFilter(dblStartKickFilteredData, TraceData, dblStartKickFilterCutOff, strStartKickFilterMethod, blnStartKickFilterCutToZero)
                ' Clear and erase the arrays
                Array.Clear(dblStartKickFilteredData, 0, cstMaximumSignalPoints + 1)
                Erase dblStartKickFilteredData
                GC.Collect()
            Case "Flat-Line Signal"
                If arrFunctionInfo.Length = 1 Then Exit Sub
                arrFunctionOptions = arrFunctionInfo(1).Split(New Char() {";"c})
                ' Four options are required: text, number, text, number, with quotes stripped from
                ' both text fields. TotalDataPoints, the sample rate and StartOfData are also
                ' passed through to FlatLineSignal.
                If arrFunctionOptions.Length < 4 Then Exit Sub
                strFullMDC = arrFunctionOptions(0).Replace(ControlChars.Quote, "").Trim
                sngS2SPercent_AmpMeasure = Convert.ToSingle(Val(arrFunctionOptions(1)))
                strDetailsCF = arrFunctionOptions(2).Replace(ControlChars.Quote, "").Trim
                sngCRF = Convert.ToSingle(Val(arrFunctionOptions(3)))
                FlatLineSignal(TraceData, strFullMDC, sngS2SPercent_AmpMeasure, strDetailsCF, sngCRF, TotalDataPoints, SamplesPerSecond, StartOfData)
            Case "Background-Noise Reduction"
                If arrFunctionInfo.Length = 1 Then Exit Sub
                ' First split by the semicolon
                arrBNROptions = arrFunctionInfo(1).Split(New Char() {";"c})
                ' All 42 options, indices 0 to 41, are read purely by position. Inserting or
                ' removing a field in the recipe shifts every later value. Fewer than 42 fields
                ' skips the step, and extras are ignored.
                If arrBNROptions.Length < 42 Then Exit Sub
                ' Now, extract the variables from the arguments
                blnEnable = ChangeToBoolean(arrBNROptions(0))
                ' Locals named for Radio-Knob Gaining and Apply Dynamic Filter are reused here
                ' only as holders for positional values. Their names do not describe what
                ' BackgroundNoiseReduction does with them.
                shtRKGLastPattern = Convert.ToInt16(Val(arrBNROptions(1)))
                intPLF = Convert.ToInt16(Val(arrBNROptions(2)))
                blnRKGNegative = ChangeToBoolean(arrBNROptions(3))
                sngIED = Convert.ToSingle(Val(arrBNROptions(4)))
                sngModifyStart = Convert.ToSingle(Val(arrBNROptions(5)))
                blnED1 = ChangeToBoolean(arrBNROptions(6))
                blnRKGInRegion = ChangeToBoolean(arrBNROptions(7))
                shtCalculatedDepth = Convert.ToInt16(Val(arrBNROptions(8)))
                shtCDP = Convert.ToInt16(Val(arrBNROptions(9)))
                sngFSModify = Convert.ToSingle(Val(arrBNROptions(10)))
                blnAAUseLogarithmic = ChangeToBoolean(arrBNROptions(11))
                blnAAUseMarking = ChangeToBoolean(arrBNROptions(12))
                intAAUseLogarithmic = Convert.ToInt16(Val(arrBNROptions(13)))
                shtS2SPercent_AmpMeasure = Convert.ToInt16(Val(arrBNROptions(14)))
                sngAAStartMultiplier = Convert.ToSingle(Val(arrBNROptions(15)))
                blnPM = ChangeToBoolean(arrBNROptions(16))
                dblS2SC = Val(arrBNROptions(17))
                blnGS2S = ChangeToBoolean(arrBNROptions(18))
                blnS2S_CorrectForIceEffectOnPressure = ChangeToBoolean(arrBNROptions(19))
                blnS2S_AmpScale = ChangeToBoolean(arrBNROptions(20))
                intRKGIgnoreFirst_SK_Point = 0
                ' The flag at index 20 gates a start point built with the same formula as
                ' Radio-Knob Gaining. When the flag is off, 0 is passed.
                If blnS2S_AmpScale Then
                    ' We are going to ignore the depths detected after the bit kick
                    intRKGIgnoreFirst_SK_Point = Min(StartOfData + Convert.ToInt32(Math.Round(SamplesPerSecond * My.Settings.KickDetect_IgnoreAfterStartSK, 0)) + 1, TotalDataPoints - 1)
                End If
                blnUS2S = ChangeToBoolean(arrBNROptions(21))
                blnPCF = ChangeToBoolean(arrBNROptions(22))
                blnNC2SFC = ChangeToBoolean(arrBNROptions(23))
                blnEnablePressure = ChangeToBoolean(arrBNROptions(24))
                blnEnableCMR = ChangeToBoolean(arrBNROptions(25))
                sngCRF = Convert.ToSingle(Val(arrBNROptions(26)))
                blnEnableS2SCompression = ChangeToBoolean(arrBNROptions(27))
                blnED2 = ChangeToBoolean(arrBNROptions(28))
                sngFSS = Convert.ToSingle(Val(arrBNROptions(29)))
                blnEnableMinStrokeVolume = ChangeToBoolean(arrBNROptions(30))
                blnUAF = ChangeToBoolean(arrBNROptions(31))
                blnUCF = ChangeToBoolean(arrBNROptions(32))
                blnUPL = ChangeToBoolean(arrBNROptions(33))
                blnUIE = ChangeToBoolean(arrBNROptions(34))
                dblCC = Val(arrBNROptions(35))
                blnBNRFlag1 = ChangeToBoolean(arrBNROptions(36))
                blnBNRFlag2 = ChangeToBoolean(arrBNROptions(37))
                blnIgnoreEventsAtEndOfData = ChangeToBoolean(arrBNROptions(38))
                intIgnoreEventsStartPoint = 0
                ' The flag at index 38 computes a second start point from the identical formula
                ' and setting, kept in its own variable. Whenever both flags are on, the two start
                ' points are therefore equal.
                If blnIgnoreEventsAtEndOfData Then
                    ' We are going to ignore the depths detected after the bit kick
                    intIgnoreEventsStartPoint = Min(StartOfData + Convert.ToInt32(Math.Round(SamplesPerSecond * My.Settings.KickDetect_IgnoreAfterStartSK, 0)) + 1, TotalDataPoints - 1)
                End If
                blnBNRFlag3 = ChangeToBoolean(arrBNROptions(39))
                blnBNRFlag4 = ChangeToBoolean(arrBNROptions(40))
                blnBNRFlag5 = ChangeToBoolean(arrBNROptions(41))
                ' This is the only step that also receives OriginalDataPoints, so it sees the
                ' untouched input alongside the trace built by earlier steps. The argument order
                ' must stay in step with BackgroundNoiseReduction's parameter list.
                BackgroundNoiseReduction(OriginalDataPoints, TraceData, TotalDataPoints, _
                                                blnEnable, shtRKGLastPattern, intPLF, blnRKGNegative, sngIED, _
                                                sngModifyStart, blnED1, blnRKGInRegion, shtCalculatedDepth, shtCDP, sngFSModify, _
                                                blnAAUseLogarithmic, blnAAUseMarking, intAAUseLogarithmic, _
                                                shtS2SPercent_AmpMeasure, sngAAStartMultiplier, blnPM, dblS2SC, _
                                                blnGS2S, blnS2S_CorrectForIceEffectOnPressure, intRKGIgnoreFirst_SK_Point, blnUS2S, _
                                                blnPCF, blnNC2SFC, blnEnablePressure, blnEnableCMR, sngCRF, blnEnableS2SCompression, _
                                                blnED2, sngFSS, blnEnableMinStrokeVolume, blnUAF, blnUCF, _
                                                blnUPL, blnUIE, dblCC, blnBNRFlag1, blnBNRFlag2, _
                                                intIgnoreEventsStartPoint, blnBNRFlag3, blnBNRFlag4, blnBNRFlag5)
        End Select

    End Sub

    ''' <summary>
    ''' Entry point for the processing: it picks a recipe by treatment name, resets TraceData from
    ''' the original points, then applies each enabled recipe line in order. The optional sample
    ''' rate, start point and filter name are handed unchanged to every step.
    ''' </summary>
    Friend Sub VisualizeData(ByVal OriginalDataPoints() As Double, ByRef TraceData() As Double, ByVal TotalDataPoints As Integer, _
                            ByVal strMassageType As String, _
                            Optional ByVal SamplesPerSecond As Single = 488.281, _
                            Optional ByVal StartOfData As Integer = 0, _
                            Optional ByVal strFilterName As String = "")
        ' Starting empty means an unknown treatment name yields an empty recipe. That recipe
        ' splits into one blank line, which has no tilde, so the trace is still reset to the
        ' original points but no step runs.
        Dim strMassageMethod As String = ""
        Dim shtRawSignal_ArrayCount As Short
        Dim arrRawSignal_Array() As String
        Dim shtRawSignal_Index As Short
        Dim arrRawSignal_IndexParts() As String
        Dim blnExecuteFunction As Boolean


        ' First, find the massage method
        Select Case strMassageType

            Case "Raw Signal - Standard"
                ' Standard recipes come from the program's embedded resources. Custom recipes come
                ' from user settings, so their content depends on what the user saved.
                strMassageMethod = My.Resources.RawSignalMethod_Standard

            Case "Raw Signal - Custom"
                strMassageMethod = My.Settings.CustomDataTreatmentMethod_RawSignal

            Case "Auto Averaged - Standard"
                strMassageMethod = My.Resources.AutoAveragedMethod_Standard

            Case "Auto Averaged - Custom"
                strMassageMethod = My.Settings.CustomDataTreatmentMethod_AutoAveraged

            Case "Collars - Original"
                strMassageMethod = My.Resources.CollarFilterMethod_Original

            Case "Collars - Normal Standard"
                strMassageMethod = My.Resources.CollarFilterMethod_Normal_Standard

            Case "Collars - Normal Narrow"
                strMassageMethod = My.Resources.CollarFilterMethod_Normal_Narrow

            Case "Collars - Normal Fine"
                strMassageMethod = My.Resources.CollarFilterMethod_Normal_Fine

            Case "Collars - CO2 Standard"
                strMassageMethod = My.Resources.CollarFilterMethod_CO2_Standard

            Case "Collars - CO2 Narrow"
                strMassageMethod = My.Resources.CollarFilterMethod_CO2_Narrow

            Case "Collars - CO2 Fine"
                strMassageMethod = My.Resources.CollarFilterMethod_CO2_Fine

            Case "Collars - Custom"
                strMassageMethod = My.Settings.CustomDataTreatmentMethod_CollarFilter

            Case "Peaks Only - Standard"
                strMassageMethod = My.Resources.PeaksOnlyMethod_Standard

            Case "Peaks Only - Custom"
                strMassageMethod = My.Settings.CustomDataTreatmentMethod_PeaksOnly

            Case "Start of Data - Autogained"
                strMassageMethod = My.Resources.StartFilterMethod_Autogained

            Case "Start of Data - Standard"
                strMassageMethod = My.Resources.StartFilterMethod_Standard

            Case "Start of Data - Custom"
                strMassageMethod = My.Settings.CustomDataTreatmentMethod_StartFilter

            Case "Fluid Kick - 1 (Newer Method)"
                strMassageMethod = My.Resources.KickFilterMethod_1_Newer_Method

            Case "Fluid Kick - 2 (Original Method)"
                strMassageMethod = My.Resources.KickFilterMethod_2_Original_Method

            Case "Fluid Kick - Minimal"
                strMassageMethod = My.Resources.KickFilterMethod_Minimal

            Case "Fluid Kick - Moderate"
                strMassageMethod = My.Resources.KickFilterMethod_Moderate

            Case "Fluid Kick - Aggressive"
                strMassageMethod = My.Resources.KickFilterMethod_Aggressive

            Case "Fluid Kick - Extreme"
                strMassageMethod = My.Resources.KickFilterMethod_Extreme

            Case "Fluid Kick - Custom"
                strMassageMethod = My.Settings.CustomDataTreatmentMethod_KickFilter


            Case Else

                ' No other options right now

        End Select

        ' remove the wrapped lines characters
        strMassageMethod = strMassageMethod.Replace("_" & vbNewLine, "")


        ' now split the string into pieces
        arrRawSignal_Array = strMassageMethod.Split(New Char() {ControlChars.Cr})

        ' Find out the length of the array
        shtRawSignal_ArrayCount = CShort(arrRawSignal_Array.Length)

        ' If the array has zero elements, then there is nothing to apply
        If shtRawSignal_ArrayCount = 0 Then Exit Sub

        ' Start from a copy of the original data
        CopyTraceData(OriginalDataPoints, TraceData, TotalDataPoints, 0, 0)

        ' TraceData was reset from OriginalDataPoints before this loop, so repeated calls never
        ' stack results. Lines run top to bottom, each on the previous step's output. The recipe
        ' was first unwrapped by removing an underscore followed by a line break, so one step may
        ' span several lines. The line count went through CShort, so more than 32767 lines would
        ' overflow.
        For shtRawSignal_Index = 0 To shtRawSignal_ArrayCount - 1
            ' Splitting a CR-LF break on CR alone leaves a line feed at the start of each later
            ' line. Trim removes it, along with spaces, before the tilde split separates the
            ' enable flag from the step text.
            arrRawSignal_IndexParts = arrRawSignal_Array(shtRawSignal_Index).ToString.Trim.Split(New Char() {"~"c})
            ' A line with no tilde, such as a blank line, or with more than one tilde is skipped
            ' without error.
            If arrRawSignal_IndexParts.Length = 2 Then
                ' Check if the first part indicates that the filter should be applied
                blnExecuteFunction = ChangeToBoolean(arrRawSignal_IndexParts(0).Trim)
                ' A disabled line stays in the recipe but is skipped, so a step can be switched
                ' off without deleting its settings.
                If blnExecuteFunction Then
                    ParseVisualizeDataFunction(OriginalDataPoints, TraceData, TotalDataPoints, arrRawSignal_IndexParts(1).Trim, SamplesPerSecond, StartOfData, strFilterName)
                End If
            End If
        Next


    End Sub

    ''' <summary>
    ''' As a structure, each element of an array of these is stored inline, and all six fields start
    ''' at 0.
    ''' </summary>
    Friend Structure FilterElement_Type
        Public VectorPoint As Double
        Public WindowFunction As Double
        Public Lowpass As Double
        Public Highpass As Double
        Public Bandpass As Double
        Public VectorValue As Double
    End Structure

    ''' <summary>
    ''' Pairs an index into a signal with the value found there. As a structure, ArrayPosition and
    ''' SpikeValue start at 0 and Deleted starts False.
    ''' </summary>
    Friend Structure PeakValleySpike_Type
        Public ArrayPosition As Integer
        Public SpikeValue As Double
        Public Deleted As Boolean
    End Structure

    ''' <summary>
    ''' The array fields are references. Copying the structure copies only those references, so both
    ''' copies share the same sample buffers, and each array field is Nothing until assigned.
    ''' </summary>
    Public Structure structAcousticSignal
        Public TotalDataPoints As Integer
        Public OriginalPoints() As Double
        Public DataPoints() As Double
        Public AutoAveragedData() As Double
        Public StartKickFilteredData() As Double
        Public CollarFilteredData() As Double
        Public PeaksOnlyData() As Double
        Public StartFilteredData() As Double
        Public DataStart As Integer
        Public FluidKick As Integer
        Public ReturnTime As Double
        Public StartTenCollarSpacing As Integer
        Public EndTenCollarSpacing As Integer
        Public FixedCalliperCount As Double
        Public AcousticVelocityCount As Double
        Public RollingCalliperCount As Double
        Public ManuallyEnteredCount As Double
        Public ManuallyEnteredPressure As Double
        Public Pressure As Double
        Public Temperature As Double
        Public PeakBasedCount As Double
        Public AutoDetectedDepthCount As Double
        Public AutoDetectedDepthSpacingCoverage As Double
        Public AutoDetectedDepthAverageHits As Double
        Public AutoDetectedDepthSpreadUniformity As Double
        Public AutoDetectedDepthConfidenceLevel As String
        Public EventLocation As Integer
        Public EventName As String
        Public EventDepth As Double
        Public EventJointCount As Double
        Public EventBasedJointCount As Double
        Public FilterName As String
    End Structure

End Module
