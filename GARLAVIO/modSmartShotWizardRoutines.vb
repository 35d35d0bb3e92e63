' Runs the SmartShot wizard's work against a connected S2S gauge and the .nrt shot files it
' produces. Shots found on the gauge by Wiz_FindShots go into the available-shots table.
' Wiz_Download_And_Process_Shots downloads the oldest one through Wiz_DownloadNRT and
' Wiz_SaveFileAsNRT, then counts it with Wiz_PerformSmartShotCount. That function chains the
' private *_SingleDataFile helpers (mark start, detect kick, then count) and writes the results
' back into the file. Every device routine first asks Wiz_IsBusyS2S, which reads the gauge status
' and treats a failed read, or any shot state other than idle, as busy. The chart and edit
' routines reload a file from disk, hand its analysis values to charts or a picker dialog, and on
' OK copy them back into the grid row and the file. The module keeps no fields of its own; state
' passes through parameters, My.Settings, the DataTables behind the grids and the files on disk.
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.TextEdit
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraSplashScreen
Imports System.Data.OleDb
Imports DevExpress.XtraPrinting
Imports ChartFX.WinForms
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports DevExpress.Utils
Imports DevExpress.XtraGauges
Imports DevExpress.XtraGauges.Base
Imports DevExpress.XtraGauges.Core
Imports DevExpress.XtraGauges.Core.Model
Imports DevExpress.XtraGauges.Core.Drawing
Imports DevExpress.XtraGauges.Win
Imports DevExpress.XtraGauges.Win.Base
Imports DevExpress.XtraGauges.Win.Gauges
Imports DevExpress.XtraGauges.Win.Gauges.Circular
Imports DevExpress.XtraGauges.Win.Gauges.Digital
Imports DevExpress.XtraGauges.Win.Gauges.Linear
Imports DevExpress.XtraGauges.Win.Gauges.State
Imports System.IO.Ports
Imports System.Media
Imports System.Speech
Imports Microsoft.Speech
Imports Microsoft.Speech.Synthesis

''' <summary>
''' Every member is Friend or Private, so these routines are reachable only from inside this
''' assembly.
''' </summary>
Module modSmartShotWizardRoutines

    ''' <summary>
    ''' Updates SmartShot Wizard Memo Edit with contents of ShotDataFile structure.
    ''' </summary>
    ''' <param name="MemoEdit"></param>
    ''' <param name="ShotDataFile"></param>
    ''' <remarks></remarks>
    Friend Sub Wiz_UpdateShotInfo(ByVal MemoEdit As MemoEdit, ByVal ShotDataFile As modAnalysisInfo.ShotFileInfo_type)
        ' The firmware version is one 32-bit value split into parts by byte: bytes 3 and 2 form
        ' the major number, byte 1 the minor and byte 0 the bugfix. BitConverter returns the bytes
        ' low-order first on a little-endian machine.
        Dim FirmwareVersion_Numeric As UInt32
        Dim HexLine As String
        ' The two high bytes are joined as hex text and read back through Val as a hex literal.
        ' For FirmwareVersion &H000C0305, byte 3 is 00 and byte 2 is 0C, so the text is "&H000C"
        ' and the numeric major is 12.
        FirmwareVersion_Numeric = Val("&H" & Hex(BitConverter.GetBytes(ShotDataFile.ShotHeader.DataHeader.FirmwareVersion)(3)).PadLeft(2, "0") & Hex(BitConverter.GetBytes(ShotDataFile.ShotHeader.DataHeader.FirmwareVersion)(2)).PadLeft(2, "0"))
        ' The "###00" format keeps at least two digits, so a major of 12 prints as "12" and a
        ' major of 3 prints as "03".
        Dim Firmware_Major As String = String.Format("{0:###00}", FirmwareVersion_Numeric)
        ' Minor and bugfix stay as two-digit hex text rather than decimal numbers. With the
        ' example above they are "03" and "05", so the memo shows FIRMWARE VERSION = 12.03.05; a
        ' byte of 0x1A would appear as "1A", not "26".
        Dim Firmware_Minor As String = Hex(BitConverter.GetBytes(ShotDataFile.ShotHeader.DataHeader.FirmwareVersion)(1)).PadLeft(2, "0")
        Dim Firmware_Bugfix As String = Hex(BitConverter.GetBytes(ShotDataFile.ShotHeader.DataHeader.FirmwareVersion)(0)).PadLeft(2, "0")
        ' The memo text is replaced wholesale on each call, so the memo always shows just the shot
        ' passed in. Nothing is read back from it.
        With MemoEdit
            ' Blank lines split the summary block at the top from the file-system, header and
            ' analysis groups that follow. Hardware version is divided by 100 (215 shows as 2.15)
            ' and battery voltage by 1000 (3650 shows as 3.650). Sample rate is divided by 1000
            ' and rounded to three places. The unit address is shown as hex left-padded with zeros
            ' to 12 characters.
            .Text = String.Format("U.W.I. = {0}", ShotDataFile.ShotHeader.Well.UWI) & vbNewLine & vbNewLine & _
            String.Format("DATE - TIME = {0}", ShotDataFile.ShotHeader.Time.DateTime) & vbNewLine & vbNewLine & _
            String.Format("PRESSURE (kPag) = {0:###,##0.00}", ShotDataFile.Pressure) & vbNewLine & vbNewLine & _
            String.Format("SMART-SHOT COUNT = {0:###,##0.000}", ShotDataFile.AnalysisInfo.AutoDetectedDepthCount) & vbNewLine & vbNewLine & _
            String.Format("ROLLING CALLIPER COUNT = {0:###,##0.000}", ShotDataFile.AnalysisInfo.RollingCalliperCount) & vbNewLine & vbNewLine & _
            String.Format("CONFIDENCE LEVEL = {0}", ShotDataFile.AnalysisInfo.AutoDetectedDepthConfidenceLevel) & vbNewLine & vbNewLine & _
            String.Format("FILE PATH = {0}", ShotDataFile.FileName) & vbNewLine & vbNewLine & _
            String.Format("CREATED = {0}", ShotDataFile.Created) & vbNewLine & _
            String.Format("MODIFIED = {0}", ShotDataFile.LastModified) & vbNewLine & _
            String.Format("LAST ACCESSED = {0}", ShotDataFile.LastAccessed) & vbNewLine & _
            String.Format("FILE LENGTH = {0}", ShotDataFile.FileLength) & vbNewLine & vbNewLine & _
            String.Format("WELL NAME = {0}", ShotDataFile.ShotHeader.Well.Name) & vbNewLine & _
            String.Format("NOTES = {0}", ShotDataFile.ShotHeader.DataHeader.Notes) & vbNewLine & _
            String.Format("SENT = {0}", ShotDataFile.ShotHeader.Sent) & vbNewLine & _
            String.Format("FLAGS = {0}", ShotDataFile.ShotHeader.Flags) & vbNewLine & _
            String.Format("ALLOCATED = {0}", ShotDataFile.ShotHeader.Allocated) & vbNewLine & _
            String.Format("COMPLETED = {0}", ShotDataFile.ShotHeader.Completed) & vbNewLine & vbNewLine & _
            String.Format("HEADER LENGTH = {0:###,##0}", ShotDataFile.ShotHeader.DataHeader.HeaderLength) & vbNewLine & _
            String.Format("HEADER VERSION = {0:###,##0}", ShotDataFile.ShotHeader.DataHeader.HeaderVersion) & vbNewLine & _
            String.Format("COMPRESSION METHOD = {0:###,##0}", ShotDataFile.ShotHeader.DataHeader.CompressionMethod) & vbNewLine & _
            String.Format("FIRMWARE VERSION = {0}.{1}.{2}", Firmware_Major, Firmware_Minor, Firmware_Bugfix) & vbNewLine & _
            String.Format("HARDWARE VERSION = {0:0.00}", ShotDataFile.ShotHeader.DataHeader.HardwareVersion / 100) & vbNewLine & _
            String.Format("BATTERY VOLTAGE = {0:###,##0.000}", ShotDataFile.ShotHeader.DataHeader.BatteryVoltage / 1000) & vbNewLine & _
            String.Format("UNIT ADDRESS = {0}", Hex(ShotDataFile.ShotHeader.DataHeader.UnitAddress).ToString.PadLeft(12, "0")) & vbNewLine & _
            String.Format("DATA LENGTH = {0:###,##0}", ShotDataFile.ShotHeader.DataHeader.DataLength) & vbNewLine & _
            String.Format("SAMPLE RATE = {0:###,##0.000}", Math.Round(ShotDataFile.ShotHeader.SampleRate / 1000, 3)) & vbNewLine & _
            String.Format("ADC PRESSURE = {0:###,##0}", ShotDataFile.ShotHeader.ADCPressure) & vbNewLine & _
            String.Format("ADC TEMPERATURE = {0:###,##0}", ShotDataFile.ShotHeader.ADCTemperature) & vbNewLine & _
            String.Format("TEMPERATURE (Celsius) = {0:###,##0.00}", ShotDataFile.Temperature) & vbNewLine & _
            String.Format("RETURN TIME (seconds) = {0:###,##0.0000}", ShotDataFile.AnalysisInfo.ReturnTime) & vbNewLine & _
            String.Format("FIXED CALLIPER COUNT = {0:###,##0.000}", ShotDataFile.AnalysisInfo.FixedCalliperCount) & vbNewLine & _
            String.Format("ACOUSTIC VELOCITY COUNT = {0:###,##0.000}", ShotDataFile.AnalysisInfo.AcousticVelocityCount) & vbNewLine & _
            String.Format("MANUALLY ENTERED COUNT = {0:###,##0.000}", ShotDataFile.AnalysisInfo.ManuallyEnteredCount) & vbNewLine & _
            String.Format("MANUALLY ENTERED PRESSURE = {0:###,##0.00}", ShotDataFile.AnalysisInfo.ManuallyEnteredPressure) & vbNewLine & _
            String.Format("PEAK-BASED COUNT = {0:###,##0.000}", ShotDataFile.AnalysisInfo.PeakBasedCount) & vbNewLine & _
            String.Format("EVENT LOCATION = {0:###,##0.00}", ShotDataFile.AnalysisInfo.EventLocation) & vbNewLine & _
            String.Format("EVENT NAME = {0}", ShotDataFile.AnalysisInfo.EventName) & vbNewLine & _
            String.Format("EVENT DEPTH (m) = {0:###,##0.00}", ShotDataFile.AnalysisInfo.EventDepth) & vbNewLine & _
            String.Format("EVENT JOINT COUNT = {0:###,##0.000}", ShotDataFile.AnalysisInfo.EventJointCount) & vbNewLine & _
            String.Format("EVENT-BASED COUNT = {0:###,##0.000}", ShotDataFile.AnalysisInfo.EventBasedJointCount) & vbNewLine & _
            String.Format("SPACING COVERAGE (%) = {0:###,##0.00}", ShotDataFile.AnalysisInfo.AutoDetectedDepthSpacingCoverage) & vbNewLine & _
            String.Format("AVERAGE HITS (%) = {0:###,##0.00}", ShotDataFile.AnalysisInfo.AutoDetectedDepthAverageHits) & vbNewLine & _
            String.Format("SPREAD UNIFORMITY (%) = {0:###,##0.00}", ShotDataFile.AnalysisInfo.AutoDetectedDepthSpreadUniformity) & vbNewLine
        End With
    End Sub

    ''' <summary>
    ''' Loads one .nrt file and fills four Chart FX charts from it: the full trace, a strip chart,
    ''' and two copies of the strip chart panned to the start-of-data and fluid-kick marks. On every
    ''' chart, series 0 to 4 are shown or hidden from the toggle buttons, and the custom grid lines
    ''' captioned "Data Start" and "Fluid Kick" move to those marks. Nothing is drawn and no error
    ''' is reported when the file fails validation, when signal processing fails, or when either
    ''' plot call returns False.
    ''' </summary>
    Friend Sub Wiz_UpdateCharts(ByVal strFilePathName As String, _
                                            ByVal cfxFull As Chart, _
                                            ByVal cfxStripChart As Chart, _
                                            ByVal cfxStartOfData As Chart, _
                                            ByVal cfxFluidKick As Chart, _
                                            ByVal wuibpChartDisplayOptions As DevExpress.XtraBars.Docking2010.WindowsUIButtonPanel, _
                                            ByVal MemoEdit As MemoEdit, _
                                            Optional ByVal boolUpdateShotInfo As Boolean = True)

        Dim FullDisplay As Chart
        Dim StripDisplay_StartOfData As Chart
        Dim StripDisplay_FluidKick As Chart
        Dim HourGlass As Chart
        '
        Dim SignalTrace As modViewSignals.structAcousticSignal
        '
        SignalTrace = New modViewSignals.structAcousticSignal
        ' A new ShotFileInfo is filled from disk on each call, so nothing carries over from a
        ' previously displayed file.
        Dim ShotFileInfo As New modAnalysisInfo.ShotFileInfo_type
        ' Each display flag starts as True, so a toggle whose caption is missing from the button
        ' panel leaves its series visible.
        Dim boolShowRawSignal As Boolean = True
        Dim boolShowFluidKick As Boolean = True
        Dim boolShowAutoGained As Boolean = True
        Dim boolShowCollarFiltered As Boolean = True
        Dim boolShowPeaksOnly As Boolean = True
        '****************Gather info***************************
        For Each WUIB As WindowsUIButton In wuibpChartDisplayOptions.Buttons
            ' Buttons are matched by their caption text. Renaming a caption without also changing
            ' the matching string here leaves that series permanently visible.
            Select Case WUIB.Caption
                Case "Raw Signal"
                    boolShowRawSignal = WUIB.Checked
                Case "Fluid-Kick Trace"
                    boolShowFluidKick = WUIB.Checked
                Case "Auto-Gained Data"
                    boolShowAutoGained = WUIB.Checked
                Case "Collar-Filtered Data"
                    boolShowCollarFiltered = WUIB.Checked
                Case "Peaks Only"
                    boolShowPeaksOnly = WUIB.Checked
            End Select
        Next
        '
        '******************************************************
        ShotFileInfo.FileName = strFilePathName
        Dim NRTfileBytes() As Byte
        Dim NRTerrorMessage As String = ""
        ' IsValidFileNRT returns the file's bytes and puts any problem text in NRTerrorMessage.
        ' Parsing and drawing need both a non-empty byte array and an empty message.
        NRTfileBytes = modShotFile.IsValidFileNRT(ShotFileInfo.FileName, NRTerrorMessage)
        If NRTfileBytes IsNot Nothing AndAlso NRTfileBytes.Length > 0 And NRTerrorMessage.Length = 0 Then
            '**************gather file info from disk file*********************
            ShotFileInfo.Created = My.Computer.FileSystem.GetFileInfo(ShotFileInfo.FileName).CreationTime
            ' The creation, write and access times and the file length come from the file system,
            ' not from the file contents. They appear in the info memo next to the parsed header
            ' values.
            ShotFileInfo.LastModified = My.Computer.FileSystem.GetFileInfo(ShotFileInfo.FileName).LastWriteTime
            ShotFileInfo.LastAccessed = My.Computer.FileSystem.GetFileInfo(ShotFileInfo.FileName).LastAccessTime
            ShotFileInfo.FileLength = My.Computer.FileSystem.GetFileInfo(ShotFileInfo.FileName).Length
            '**************parse file byte information**************************
            modShotFile.ParseFileBytes(NRTfileBytes, ShotFileInfo, True)
            '***************update info*****************************************
            If boolUpdateShotInfo Then
                ' Passing False for boolUpdateShotInfo redraws the charts and leaves the memo text
                ' as it was.
                Wiz_UpdateShotInfo(MemoEdit, ShotFileInfo)
            End If
            '********************get signal information***************************
            Dim ShotSampleRate As Double = Math.Round((CType(ShotFileInfo.ShotHeader.SampleRate, Single) / 1000), 3)
            ' One decimal with thousands separators, so 1234.56 kPag becomes "1,234.6 kPag" in the
            ' strip chart caption.
            Dim strPressure As String = String.Format("{0:###,##0.0} kPag", ShotFileInfo.Pressure)
            '
            SignalTrace.DataStart = ShotFileInfo.AnalysisInfo.DataStart
            ' The stored analysis values are copied into SignalTrace before processing.
            ' Wiz_GetAcousticSignal decides from DataStart, FluidKick and the two ten-collar
            ' spacing bounds whether to detect new marks, and it detects only when all four are
            ' zero.
            SignalTrace.FluidKick = ShotFileInfo.AnalysisInfo.FluidKick
            SignalTrace.ReturnTime = ShotFileInfo.AnalysisInfo.ReturnTime
            SignalTrace.StartTenCollarSpacing = ShotFileInfo.AnalysisInfo.StartTenCollarSpacing
            SignalTrace.EndTenCollarSpacing = ShotFileInfo.AnalysisInfo.EndTenCollarSpacing
            SignalTrace.FixedCalliperCount = ShotFileInfo.AnalysisInfo.FixedCalliperCount
            SignalTrace.AcousticVelocityCount = ShotFileInfo.AnalysisInfo.AcousticVelocityCount
            SignalTrace.RollingCalliperCount = ShotFileInfo.AnalysisInfo.RollingCalliperCount
            SignalTrace.Pressure = ShotFileInfo.Pressure
            SignalTrace.ManuallyEnteredPressure = ShotFileInfo.AnalysisInfo.ManuallyEnteredPressure
            SignalTrace.Temperature = ShotFileInfo.Temperature
            SignalTrace.PeakBasedCount = ShotFileInfo.AnalysisInfo.PeakBasedCount
            SignalTrace.EventLocation = ShotFileInfo.AnalysisInfo.EventLocation
            SignalTrace.EventName = ShotFileInfo.AnalysisInfo.EventName
            SignalTrace.EventDepth = ShotFileInfo.AnalysisInfo.EventDepth
            SignalTrace.EventJointCount = ShotFileInfo.AnalysisInfo.EventJointCount
            SignalTrace.EventBasedJointCount = ShotFileInfo.AnalysisInfo.EventBasedJointCount
            SignalTrace.AutoDetectedDepthCount = ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount
            SignalTrace.AutoDetectedDepthSpacingCoverage = ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage
            SignalTrace.AutoDetectedDepthAverageHits = ShotFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits
            SignalTrace.AutoDetectedDepthSpreadUniformity = ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity
            SignalTrace.AutoDetectedDepthConfidenceLevel = ShotFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel
            SignalTrace.FilterName = ShotFileInfo.AnalysisInfo.FilterName
            '
            If Wiz_GetAcousticSignal(ShotFileInfo.DataSamples, CType(ShotSampleRate, Single), SignalTrace, NRTerrorMessage) Then
                ' Wiz_GetAcousticSignal has just built SignalTrace's arrays and may have replaced
                ' its DataStart and FluidKick. The plain And (not AndAlso) means PlotFullChart and
                ' PlotStripChart both always run. The rest of the setup happens only if both
                ' return True.
                If modViewSignals.PlotFullChart(cfxFull, SignalTrace, ShotFileInfo.ShotHeader.Well.Name, ShotFileInfo.ShotHeader.Well.UWI, "", CType(ShotSampleRate, Single)) And modViewSignals.PlotStripChart(cfxStripChart, SignalTrace, String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", ShotFileInfo.ShotHeader.Time.DateTime), ShotFileInfo.ShotHeader.DataHeader.Notes, "S2S Gauge Pressure = " & strPressure, CType(ShotSampleRate, Single)) Then
                    ' The file path goes into each chart's Tag, and the two cloned charts copy it
                    ' from the strip chart, so all four charts record which file they show.
                    cfxFull.Tag = strFilePathName
                    cfxStripChart.Tag = strFilePathName
                    '******************set up data start and fluid kick charts****************************************
                    Dim strChartText1 As String = ""
                    Dim strChartText2 As String = ""
                    'set-up Start-of-Data chart
                    Dim strmPic As New MemoryStream
                    ' Exporting the strip chart to a binary stream and importing it into
                    ' cfxStartOfData makes that chart a copy of the strip chart. Its own titles
                    ' and scroll view are applied afterwards.
                    cfxStripChart.Export(ChartFX.WinForms.FileFormat.Binary, strmPic)
                    ' The stream is rewound before Import, because Export leaves the position
                    ' after the bytes it wrote.
                    strmPic.Position = 0
                    cfxStartOfData.Import(ChartFX.WinForms.FileFormat.Binary, strmPic)
                    '
                    strChartText1 = String.Format("SmartShot Count = {0:###,##0.00} Joint(s)", ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount)
                    strChartText2 = String.Format("Rolling Calliper Count = {0:###,##0.00}", ShotFileInfo.AnalysisInfo.RollingCalliperCount)
                    With cfxStartOfData
                        ' Titles imported from the strip chart are cleared first, so the two new
                        ' titles replace them instead of stacking on top.
                        .Titles.Clear()
                        If strChartText1.Length > 0 Then
                            Dim ThisTitle As New ChartFX.WinForms.TitleDockable
                            ThisTitle.Text = strChartText1
                            .Titles.Add(ThisTitle)
                            ' After the title is added, its font is swapped for a regular-style
                            ' copy of its own font. Both titles dock at the top.
                            ThisTitle.Font = New Font(ThisTitle.Font, FontStyle.Regular)
                            ThisTitle.Dock = ChartFX.WinForms.DockArea.Top
                        End If
                        If strChartText2.Length > 0 Then
                            Dim ThisTitle As New ChartFX.WinForms.TitleDockable
                            ThisTitle.Text = strChartText2
                            .Titles.Add(ThisTitle)
                            ThisTitle.Font = New Font(ThisTitle.Font, FontStyle.Regular)
                            ThisTitle.Dock = ChartFX.WinForms.DockArea.Top
                        End If
                        .Tag = cfxStripChart.Tag
                    End With
                    'set-up Fluid-Kick chart
                    cfxStripChart.Export(ChartFX.WinForms.FileFormat.Binary, strmPic)
                    strmPic.Position = 0
                    cfxFluidKick.Import(ChartFX.WinForms.FileFormat.Binary, strmPic)
                    Dim dblReturnTime, dblCountJoints As Double
                    dblReturnTime = ShotFileInfo.AnalysisInfo.ReturnTime
                    dblCountJoints = ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount
                    Dim dblAcousticVelocity As Double = 0
                    ' Velocity is the SmartShot count divided by the return time, doubled: 100
                    ' joints over 4 seconds gives 50 joints/second. A zero return time or a zero
                    ' header rate gives 0 instead of a division.
                    If dblReturnTime > 0 And ShotFileInfo.ShotHeader.SampleRate > 0 Then
                        dblAcousticVelocity = ((dblCountJoints / dblReturnTime) * 2)
                    Else
                        dblAcousticVelocity = 0
                    End If
                    strChartText1 = String.Format("Return Time = {0:###,##0.00} Second(s)", dblReturnTime)
                    strChartText2 = String.Format("Acoustic Velocity = {0:###,##0.00} Joints/Second", dblAcousticVelocity)
                    With cfxFluidKick
                        .Titles.Clear()
                        If strChartText1.Length > 0 Then
                            Dim ThisTitle As New ChartFX.WinForms.TitleDockable
                            ThisTitle.Text = strChartText1
                            .Titles.Add(ThisTitle)
                            ThisTitle.Font = New Font(ThisTitle.Font, FontStyle.Regular)
                            ThisTitle.Dock = ChartFX.WinForms.DockArea.Top
                        End If
                        If strChartText2.Length > 0 Then
                            Dim ThisTitle As New ChartFX.WinForms.TitleDockable
                            ThisTitle.Text = strChartText2
                            .Titles.Add(ThisTitle)
                            ThisTitle.Font = New Font(ThisTitle.Font, FontStyle.Regular)
                            ThisTitle.Dock = ChartFX.WinForms.DockArea.Top
                        End If
                        .Tag = cfxStripChart.Tag
                    End With
                    strmPic.Dispose()
                    ' A forced garbage collection follows disposal of the stream. The same pattern
                    ' recurs after large arrays and forms throughout this module.
                    GC.Collect()
                    '******************set the default pan start position*********************************************
                    Dim dblTempPosition As Double
                    Dim dblPanStart, dblPanFinish As Double
                    Dim dblLeftOffset As Double = 0
                    ' The scroll window is dblPanScale minus dblLeftOffset wide, which is 0.5
                    ' x-axis units, and it is centred on the mark wherever possible.
                    Dim dblPanScale As Double = 0.5
                    'Data Start View
                    dblTempPosition = Math.Round(CType(Math.Max(ShotFileInfo.AnalysisInfo.DataStart, 0), Double) / ShotSampleRate, 4)
                    ' If centring would start the window before 0, it is pinned to the range 0 to
                    ' 0.5. For example, a mark at 0.1 gives a window of 0 to 0.5, while a mark at
                    ' 2.0 gives 1.75 to 2.25.
                    If dblTempPosition - ((dblPanScale - dblLeftOffset) / 2) < 0 Then
                        dblPanStart = 0
                        dblPanFinish = dblPanStart + (dblPanScale - dblLeftOffset)
                    Else
                        dblPanStart = dblTempPosition - ((dblPanScale - dblLeftOffset) / 2)
                        dblPanFinish = dblTempPosition + ((dblPanScale - dblLeftOffset) / 2)
                    End If
                    '
                    cfxStartOfData.AxisX.SetScrollView(dblPanStart, dblPanFinish)
                    'Fluid-Kick View
                    dblTempPosition = Math.Round(CType(Math.Max(ShotFileInfo.AnalysisInfo.FluidKick, 0), Double) / ShotSampleRate, 4)
                    If dblTempPosition - ((dblPanScale - dblLeftOffset) / 2) < 0 Then
                        dblPanStart = 0
                        dblPanFinish = dblPanStart + (dblPanScale - dblLeftOffset)
                    Else
                        dblPanStart = dblTempPosition - ((dblPanScale - dblLeftOffset) / 2)
                        dblPanFinish = dblTempPosition + ((dblPanScale - dblLeftOffset) / 2)
                    End If
                    '
                    cfxFluidKick.AxisX.SetScrollView(dblPanStart, dblPanFinish)
                    '******************************FULL CHART**********************************
                    With cfxFull
                        ' The mapping from index to toggle (0 raw, 1 fluid kick, 2 auto-gained, 3
                        ' collar-filtered, 4 peaks only) is fixed here. It has to match the series
                        ' order the plot routines create, and a chart with fewer than five series
                        ' would throw here.
                        .Series(0).Visible = boolShowRawSignal
                        .Series(1).Visible = boolShowFluidKick
                        .Series(2).Visible = boolShowAutoGained
                        .Series(3).Visible = boolShowCollarFiltered
                        .Series(4).Visible = boolShowPeaksOnly
                        Dim GridLine As ChartFX.WinForms.CustomGridLine
                        ' Grid lines are found by caption text. Only "Data Start" and "Fluid Kick"
                        ' are moved and shown; any other custom line is left as it is. Each
                        ' position is the sample index divided by the rounded rate, the same scale
                        ' the pan windows use.
                        For Each GridLine In cfxFull.AxisX.CustomGridLines
                            Select Case GridLine.Text
                                Case "Data Start"
                                    GridLine.Value = CType(SignalTrace.DataStart, Double) / ShotSampleRate
                                    GridLine.ShowLine = True
                                    GridLine.ShowText = True
                                Case "Fluid Kick"
                                    GridLine.Value = CType(SignalTrace.FluidKick, Double) / ShotSampleRate
                                    GridLine.ShowLine = True
                                    GridLine.ShowText = True
                                Case Else
                            End Select
                        Next
                    End With
                    '******************************STRIP CHART**********************************
                    With cfxStripChart
                        ' The strip chart gets the same series visibility and grid-line placement
                        ' as the full chart, so all four charts agree.
                        .Series(0).Visible = boolShowRawSignal
                        .Series(1).Visible = boolShowFluidKick
                        .Series(2).Visible = boolShowAutoGained
                        .Series(3).Visible = boolShowCollarFiltered
                        .Series(4).Visible = boolShowPeaksOnly
                        Dim GridLine As ChartFX.WinForms.CustomGridLine
                        For Each GridLine In .AxisX.CustomGridLines
                            Select Case GridLine.Text
                                Case "Data Start"
                                    GridLine.Value = CType(SignalTrace.DataStart, Double) / ShotSampleRate
                                    GridLine.ShowLine = True
                                    GridLine.ShowText = True
                                Case "Fluid Kick"
                                    GridLine.Value = CType(SignalTrace.FluidKick, Double) / ShotSampleRate
                                    GridLine.ShowLine = True
                                    GridLine.ShowText = True
                                Case Else
                            End Select
                        Next
                    End With
                    '******************************STRIP CHART DATA START**********************************
                    With cfxStartOfData
                        ' This chart was imported from the strip chart, so it carries the same
                        ' five series and captioned grid lines. They are updated here by the same
                        ' rules.
                        .Series(0).Visible = boolShowRawSignal
                        .Series(1).Visible = boolShowFluidKick
                        .Series(2).Visible = boolShowAutoGained
                        .Series(3).Visible = boolShowCollarFiltered
                        .Series(4).Visible = boolShowPeaksOnly
                        Dim GridLine As ChartFX.WinForms.CustomGridLine
                        For Each GridLine In .AxisX.CustomGridLines
                            Select Case GridLine.Text
                                Case "Data Start"
                                    GridLine.Value = CType(SignalTrace.DataStart, Double) / ShotSampleRate
                                    GridLine.ShowLine = True
                                    GridLine.ShowText = True
                                Case "Fluid Kick"
                                    GridLine.Value = CType(SignalTrace.FluidKick, Double) / ShotSampleRate
                                    GridLine.ShowLine = True
                                    GridLine.ShowText = True
                                Case Else
                            End Select
                        Next
                    End With
                    '******************************STRIP CHART FLUID KICK**********************************
                    With cfxFluidKick
                        ' The fluid-kick copy is updated in the same way as the start-of-data
                        ' copy, using the same five series and the same grid-line captions.
                        .Series(0).Visible = boolShowRawSignal
                        .Series(1).Visible = boolShowFluidKick
                        .Series(2).Visible = boolShowAutoGained
                        .Series(3).Visible = boolShowCollarFiltered
                        .Series(4).Visible = boolShowPeaksOnly
                        Dim GridLine As ChartFX.WinForms.CustomGridLine
                        For Each GridLine In .AxisX.CustomGridLines
                            Select Case GridLine.Text
                                Case "Data Start"
                                    GridLine.Value = CType(SignalTrace.DataStart, Double) / ShotSampleRate
                                    GridLine.ShowLine = True
                                    GridLine.ShowText = True
                                Case "Fluid Kick"
                                    GridLine.Value = CType(SignalTrace.FluidKick, Double) / ShotSampleRate
                                    GridLine.ShowLine = True
                                    GridLine.ShowText = True
                                Case Else
                            End Select
                        Next
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gets current Last Processed ShotTime
    ''' </summary>
    ''' <param name="gvProcessedShots"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function Wiz_GetLastProcessedShotTimeRow(ByVal gvProcessedShots As DevExpress.XtraGrid.Views.Grid.GridView) As Integer
        ' The result is -1 when the grid has no data rows, or when no row is later than the
        ' starting time (the fixed epoch used across this module).
        Dim ShotRow As Integer = -1
        Dim ShotTime As Date
        Dim RowCount As Int16
        ShotTime = New DateTime(2006, 1, 1)
        RowCount = gvProcessedShots.DataRowCount
        If RowCount >= 1 Then
            ' Only strictly later times replace the current best, so when several rows share the
            ' latest time, the first in view order wins. Row handles follow the grid's current
            ' sort and filter, so the returned handle is only valid for that view state.
            For RowIndex As Int16 = 0 To RowCount - 1
                If gvProcessedShots.IsDataRow(RowIndex) Then
                    ' GetRowCellValue returns Object, so this comparison and the assignment below
                    ' are late-bound and depend on the DATE - TIME column holding dates.
                    If gvProcessedShots.GetRowCellValue(RowIndex, "DATE - TIME") > ShotTime Then
                        ShotTime = gvProcessedShots.GetRowCellValue(RowIndex, "DATE - TIME")
                        ShotRow = RowIndex
                    End If
                End If
            Next
        End If
        Return ShotRow
    End Function

    ''' <summary>
    ''' Builds every display trace for one shot into SignalTrace, which is ByRef so the caller sees
    ''' the arrays and any new marks. When the trace has no marks at all, it also detects start of
    ''' data and fluid kick. Returns True on success. Any runtime error jumps to L0, which puts
    ''' Err.Description in strErrorMessage and returns False, leaving SignalTrace partly filled.
    ''' </summary>
    Friend Function Wiz_GetAcousticSignal(ByVal DataSamples() As Integer, _
                                               ByVal ShotSampleRate As Single, _
                                               ByRef SignalTrace As modViewSignals.structAcousticSignal, _
                                               ByRef strErrorMessage As String) As Boolean
        On Error GoTo L0
        strErrorMessage = ""
        Dim boolDetermineNewFluidKick As Boolean
        Dim ShotSignal As modViewSignals.structAcousticSignal = Nothing
        Dim FilterIndex As Int16 = 0
        Dim PointIndex, AutoDetectedKick As Integer
        PointIndex = 0
        AutoDetectedKick = 0
        ' Each array gets cstMaximumSignalPoints + 1 elements (a VB upper bound), however many
        ' samples the shot has. A shot with more samples than that raises an error in the copy
        ' loop below and ends at L0.
        SignalTrace.OriginalPoints = New Double(modViewSignals.cstMaximumSignalPoints) {}
        SignalTrace.DataPoints = New Double(modViewSignals.cstMaximumSignalPoints) {}
        SignalTrace.StartKickFilteredData = New Double(modViewSignals.cstMaximumSignalPoints) {}
        SignalTrace.AutoAveragedData = New Double(modViewSignals.cstMaximumSignalPoints) {}
        SignalTrace.CollarFilteredData = New Double(modViewSignals.cstMaximumSignalPoints) {}
        SignalTrace.PeaksOnlyData = New Double(modViewSignals.cstMaximumSignalPoints) {}
        SignalTrace.StartFilteredData = New Double(modViewSignals.cstMaximumSignalPoints) {}

        ' Detection runs only for a trace whose start, kick and both ten-collar spacing bounds are
        ' all zero. Any non-zero value among them means the stored marks are kept as they are.
        boolDetermineNewFluidKick = False
        If SignalTrace.DataStart = 0 And SignalTrace.FluidKick = 0 And SignalTrace.StartTenCollarSpacing = 0 And SignalTrace.EndTenCollarSpacing = 0 Then
            boolDetermineNewFluidKick = True
        End If
        '
        SignalTrace.TotalDataPoints = DataSamples.Length
        ' The integer samples are copied into a Double array, so the filter passes work on a copy
        ' and the caller's DataSamples are left unchanged.
        For PointIndex = 0 To SignalTrace.TotalDataPoints - 1
            SignalTrace.OriginalPoints(PointIndex) = DataSamples(PointIndex)
        Next
        '*****************Raw Signal************************************
        modViewSignals.VisualizeData(SignalTrace.OriginalPoints, SignalTrace.DataPoints, SignalTrace.TotalDataPoints, "Raw Signal - " & My.Settings.DataMassageMethod_RawSignal, ShotSampleRate, SignalTrace.DataStart)
        '********************Auto Averaged**************************************
        modViewSignals.VisualizeData(SignalTrace.OriginalPoints, SignalTrace.AutoAveragedData, SignalTrace.TotalDataPoints, "Auto Averaged - " & My.Settings.DataMassageMethod_AutoAveraged, ShotSampleRate, SignalTrace.DataStart)

        '*********************VisualizeData************************************
        modViewSignals.VisualizeData(SignalTrace.OriginalPoints, SignalTrace.CollarFilteredData, SignalTrace.TotalDataPoints, "Collars - " & My.Settings.DataMassageMethod_Collars, ShotSampleRate, SignalTrace.DataStart, SignalTrace.FilterName)
        '*********************VisualizeData************************************
        modViewSignals.VisualizeData(SignalTrace.CollarFilteredData, SignalTrace.PeaksOnlyData, SignalTrace.TotalDataPoints, "Peaks Only - " & My.Settings.DataMassageMethod_PeaksOnly, ShotSampleRate, SignalTrace.DataStart, SignalTrace.FilterName)

        '************VisualizeData*****************************************
        modViewSignals.VisualizeData(SignalTrace.OriginalPoints, SignalTrace.StartFilteredData, SignalTrace.TotalDataPoints, "Start of Data - " & My.Settings.DataMassageMethod_StartOfData, ShotSampleRate, SignalTrace.DataStart)


        ' The traces above are each built from OriginalPoints by the method that a settings string
        ' names. The exception is peaks-only, which is derived from the collar-filtered trace, so
        ' collar filtering must run first. Start of data is detected from the raw and
        ' start-filtered traces here, before the fluid-kick trace is built, because that trace
        ' takes the current DataStart.
        If boolDetermineNewFluidKick Then
            SignalTrace.DataStart = modDetect.DetermineStartOfData(ShotSampleRate, SignalTrace.DataPoints, SignalTrace.StartFilteredData, SignalTrace.TotalDataPoints)

        End If

        ' The fluid-kick trace is built only after DataStart is settled, since DataStart is passed
        ' in. Of the two detectors below, only the SK-filter method reads this trace.
        modViewSignals.VisualizeData(SignalTrace.OriginalPoints, SignalTrace.StartKickFilteredData, SignalTrace.TotalDataPoints, "Fluid Kick - " & My.Settings.DataMassageMethod_FluidKick, ShotSampleRate, SignalTrace.DataStart)

        If boolDetermineNewFluidKick Then
            Dim FluidKickMethod As String
            FluidKickMethod = My.Settings.KickDetect_DetectionMethod
            ' The detection method comes from settings. Any value other than "SKFILTER" or
            ' "AUTOGAINED" leaves FluidKick at the zero it had, since this block only runs when
            ' every mark was zero.
            Select Case FluidKickMethod
                Case "SKFILTER"
                    Dim KickDetect_IgnoreAfterStartSK As Double
                    Dim KickDetect_BoundaryAfterStartSK As Double
                    Dim KickDetect_PercentOfMaxSK As Double
                    Dim KickDetect_WorkBackwardsSK As Boolean
                    Dim KickDetect_ZeroCrossingTypeSK As String
                    Dim KickDetect_ZeroLineElevationPercentageSK As Single
                    Dim KickDetect_MaxSignalToleranceSK As Single
                    Dim KickDetect_CheckForRepeats As Boolean
                    Dim KickDetect_RepeatSearchRadiusSecondsSK As Double
                    Dim KickDetect_RepeatSensitivitySK As Double
                    Dim KickDetect_LookAheadSK As Double

                    ' All SK-filter tuning values are read from My.Settings on each call, so a
                    ' settings change applies to the next shot displayed.
                    KickDetect_IgnoreAfterStartSK = My.Settings.KickDetect_IgnoreAfterStartSK
                    KickDetect_BoundaryAfterStartSK = My.Settings.KickDetect_BoundaryAfterStartSK
                    KickDetect_PercentOfMaxSK = My.Settings.KickDetect_PercentOfMaxSK
                    KickDetect_WorkBackwardsSK = My.Settings.KickDetect_WorkBackwardsSK
                    KickDetect_ZeroCrossingTypeSK = My.Settings.KickDetect_ZeroCrossingTypeSK
                    KickDetect_ZeroLineElevationPercentageSK = My.Settings.KickDetect_ZeroLineElevationPercentageSK
                    KickDetect_MaxSignalToleranceSK = My.Settings.KickDetect_MaxSignalToleranceSK
                    KickDetect_CheckForRepeats = My.Settings.KickDetect_CheckForRepeats
                    KickDetect_RepeatSearchRadiusSecondsSK = My.Settings.KickDetect_RepeatSearchRadiusSecondsSK
                    KickDetect_RepeatSensitivitySK = My.Settings.KickDetect_RepeatSensitivitySK
                    KickDetect_LookAheadSK = My.Settings.KickDetect_LookAheadSK
                    '
                    SignalTrace.FluidKick = modDetect.DetermineFluidKickViaSKFilter(SignalTrace.StartKickFilteredData, SignalTrace.DataStart, ShotSampleRate, KickDetect_IgnoreAfterStartSK, KickDetect_BoundaryAfterStartSK, KickDetect_PercentOfMaxSK, KickDetect_WorkBackwardsSK, KickDetect_ZeroCrossingTypeSK, SignalTrace.DataPoints, SignalTrace.AutoAveragedData, SignalTrace.TotalDataPoints, KickDetect_ZeroLineElevationPercentageSK, KickDetect_MaxSignalToleranceSK, KickDetect_CheckForRepeats, KickDetect_RepeatSearchRadiusSecondsSK, KickDetect_RepeatSensitivitySK, KickDetect_LookAheadSK)

                Case "AUTOGAINED"
                    Dim KickDetect_IgnoreAfterStartAG As Double
                    Dim KickDetect_BoundaryAfterStartAG As Double
                    Dim KickDetect_PercentofMaxAG As Double
                    Dim KickDetect_WorkBackwardsAG As Boolean
                    Dim KickDetect_ZeroCrossingTypeAG As String
                    Dim KickDetect_MultipleAG As Int16
                    Dim KickDetect_SignificantPeakPercentAG As Double
                    Dim KickDetect_LookAheadAG As Double

                    KickDetect_IgnoreAfterStartAG = My.Settings.KickDetect_IgnoreAfterStartAG
                    KickDetect_BoundaryAfterStartAG = My.Settings.KickDetect_BoundaryAfterStartAG
                    KickDetect_PercentofMaxAG = My.Settings.KickDetect_PercentofMaxAG
                    KickDetect_WorkBackwardsAG = My.Settings.KickDetect_WorkBackwardsAG
                    KickDetect_ZeroCrossingTypeAG = My.Settings.KickDetect_ZeroCrossingTypeAG
                    KickDetect_MultipleAG = My.Settings.KickDetect_MultipleAG
                    KickDetect_SignificantPeakPercentAG = My.Settings.KickDetect_SignificantPeakPercentAG
                    KickDetect_LookAheadAG = My.Settings.KickDetect_LookAheadAG
                    '
                    SignalTrace.FluidKick = modDetect.DetermineFluidKickViaAutogainedData(SignalTrace.DataStart, ShotSampleRate, KickDetect_IgnoreAfterStartAG, KickDetect_BoundaryAfterStartAG, KickDetect_PercentofMaxAG, KickDetect_WorkBackwardsAG, KickDetect_ZeroCrossingTypeAG, SignalTrace.DataPoints, SignalTrace.AutoAveragedData, SignalTrace.TotalDataPoints, KickDetect_MultipleAG, KickDetect_SignificantPeakPercentAG, KickDetect_LookAheadAG)
            End Select
        End If
        '
        If SignalTrace.FluidKick > SignalTrace.DataStart And SignalTrace.DataStart >= 0 Then
            SignalTrace.PeakBasedCount = modViewSignals.CalcPeakBasedCount(SignalTrace)
        Else
            SignalTrace.PeakBasedCount = 0.0
        End If
        ' Return True comes before the L0 label, so the success path never runs the error handler.
        Return True
L0:
        strErrorMessage = Err.Description
        Return False
    End Function

    ''' <summary>
    ''' Finds shots & gives user a chance to reject processing particular shots before downloading and processing them.
    ''' Downloads acoustic shot, creates NRT file and records S2S Gauge information.
    ''' Performs the sequence of processing selected methods connected there to.
    ''' </summary>
    ''' <param name="ConnectedSerialPort"></param>
    ''' <param name="Data"></param>
    ''' <param name="gvAvailableShots"></param>
    ''' <param name="ProcessedData"></param>
    ''' <param name="gvProcessedShots"></param>
    ''' <remarks></remarks>
    Friend Sub Wiz_Download_And_Process_Shots(ByRef ConnectedSerialPort As SerialPort, ByRef Data As System.Data.DataTable, ByRef gvAvailableShots As DevExpress.XtraGrid.Views.Grid.GridView, ByRef ProcessedData As System.Data.DataTable, ByRef gvProcessedShots As DevExpress.XtraGrid.Views.Grid.GridView, ByRef fMainForm As Form, ByVal strFilePathName As String)
        ' Nothing is done when the gauge is busy or its status cannot be read, because
        ' Wiz_IsBusyS2S reports both cases as busy.
        If Wiz_IsBusyS2S(ConnectedSerialPort) Then
            Exit Sub
        End If
        '
        Dim TotalRows As Integer
        Dim AvailableShotsRow As DataRow
        Dim AvailableShotsBlockID As Int16
        Dim AvailableShotsBlockDateTime As Date
        Dim ErrorMessage As String
        Dim ProcessedShotsRow As DataRow
        Dim SpeakText As String
        Dim Confidence_Number As Double
        Dim Confidence_Level As String
        Dim SmartShot_Count As Double
        Dim ShotDataStart, ShotFluidKick As Integer
        Dim AvailableShotsDataLength As UInt32
        Dim ReturnTime, AcousticVelocity As Double
        Dim ShotPressure, ShotTemperature As Double
        '*****************************sort them by Acoustic Shot Time - OLDEST TO NEWEST**************************
        With gvAvailableShots
            ' Sorting oldest first makes the loop below handle the earliest pending shot before
            ' any newer one.
            .ClearSorting()
            .Columns("DATE - TIME").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        End With
        '
        For TotalRows = 0 To gvAvailableShots.DataRowCount - 1
            If gvAvailableShots.IsDataRow(TotalRows) Then
                '************Download Shot***********************
                AvailableShotsRow = gvAvailableShots.GetDataRow(TotalRows)
                AvailableShotsBlockID = AvailableShotsRow("BLOCK ID")
                ' strFilePathName is passed ByRef to Wiz_DownloadNRT, which appends the generated
                ' file name to the folder prefix on success. From here on, this local holds the
                ' full .nrt path used for FILE PATH and for counting.
                ErrorMessage = Wiz_DownloadNRT(ConnectedSerialPort, AvailableShotsBlockID, strFilePathName, fMainForm)
                If ErrorMessage.Length = 0 Then
                    With gvProcessedShots
                        ' BeginDataUpdate suspends redraws while the new row is built. The
                        ' matching EndDataUpdate below runs whether or not the count succeeds.
                        .BeginDataUpdate()
                        ProcessedShotsRow = ProcessedData.NewRow
                        ProcessedShotsRow("BLOCK ID") = AvailableShotsRow("BLOCK ID")
                        ProcessedShotsRow("DELETE") = False
                        ProcessedShotsRow("DATE - TIME") = AvailableShotsRow("DATE - TIME")
                        ProcessedShotsRow("U.W.I.") = AvailableShotsRow("U.W.I.")
                        ProcessedShotsRow("WELL NAME") = AvailableShotsRow("WELL NAME")
                        ProcessedShotsRow("NOTES") = AvailableShotsRow("NOTES")
                        ProcessedShotsRow("FILE PATH") = strFilePathName
                        ' Confidence_Level is cleared so that no text from an earlier call is kept
                        ' if counting fails before it is set.
                        Confidence_Level = ""
                        SpeakText = String.Format("Downloading reading taken at {0:hh:mm tt}.", AvailableShotsRow("DATE - TIME"))
                        '
                        Wiz_Vocalize(SpeakText)
                        ' Auto-detection of both start and kick is enabled. The count runs on the
                        ' file that was just saved and writes its results back into that file.
                        ErrorMessage = Wiz_PerformSmartShotCount(strFilePathName, SmartShot_Count, Confidence_Number, Confidence_Level, ShotDataStart, ShotFluidKick, ReturnTime, AvailableShotsBlockDateTime, AcousticVelocity, ShotPressure, ShotTemperature, True, True)
                        '
                        If ErrorMessage.Length = 0 Then
                            ProcessedShotsRow("PRESSURE (kPag)") = ShotPressure
                            ProcessedShotsRow("TEMPERATURE (Celsius)") = ShotTemperature
                            ProcessedShotsRow("RETURN TIME (seconds)") = ReturnTime
                            ProcessedShotsRow("SMART-SHOT COUNT") = SmartShot_Count
                            ProcessedShotsRow("CONFIDENCE NUMBER") = Confidence_Number
                            ProcessedShotsRow("CONFIDENCE LEVEL") = Confidence_Level
                            ' Only a successful count deletes the shot from the available grid and
                            ' adds the new row to the processed table. When counting returns a
                            ' message, the processed row is never added and the available row is
                            ' not deleted here.
                            gvAvailableShots.DeleteRow(TotalRows)
                            gvAvailableShots.RefreshData()
                            ProcessedData.Rows.Add(ProcessedShotsRow)
                            ' Focus moves to the first row handle of the processed grid.
                            gvProcessedShots.FocusedRowHandle = 0

                            ' {0:hh:mm tt} speaks a 12-hour time. The date-time is the one parsed
                            ' from the file during counting, not the grid value.
                            SpeakText = String.Format("The SmartShot Count, for the reading taken at {0:hh:mm tt}, is {1:###,##0.00} joints.  The confidence level is {2}!", AvailableShotsBlockDateTime, SmartShot_Count, Confidence_Level)

                        Else
                            SpeakText = String.Format("Error occurred while processing reading taken at {0:hh:mm tt} - removing it from queue!", AvailableShotsBlockDateTime)
                        End If
                        .EndDataUpdate()
                        .RefreshData()
                        Wiz_Vocalize(SpeakText)
                        Exit For
                    End With
                End If
            End If
        Next
        ' The processed grid is left sorted newest first, the reverse of the available grid.
        With gvProcessedShots
            .ClearSorting()
            .Columns("DATE - TIME").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        End With
    End Sub

    ''' <summary>
    ''' Finds shots from last shot to current.
    ''' Updates gridview
    ''' </summary>
    ''' <param name="ConnectedSerialPort"></param>
    ''' <param name="LastQueryTime"></param>
    ''' <param name="Data"></param>
    ''' <param name="gvAvailableShots"></param>
    ''' <remarks></remarks>
    Friend Sub Wiz_FindShots(ByRef ConnectedSerialPort As SerialPort, ByRef LastQueryTime As Date, ByRef Data As System.Data.DataTable, ByRef gvAvailableShots As DevExpress.XtraGrid.Views.Grid.GridView, ByRef gvProcessedShots As DevExpress.XtraGrid.Views.Grid.GridView)
        ' As with downloading, nothing is queried while the gauge is busy or unreachable.
        If Wiz_IsBusyS2S(ConnectedSerialPort) Then
            Exit Sub
        End If
        '
        Dim CurrentTime As Date
        Dim ShotBlocks() As modPackets.FFSHandle_Type
        Dim ShotBlockID As UShort
        Dim ShotHeader As modAcousticShot.ShotHeader_Type
        Dim i As Int16 = 0
        Dim DataRecord As DataRow
        ' The query window runs from LastQueryTime up to now. LastQueryTime is advanced ByRef even
        ' when no blocks come back, so the next call asks only about later shots.
        CurrentTime = Now
        ShotBlocks = modShotFind.GetShotBlocks(ConnectedSerialPort, LastQueryTime, CurrentTime)
        LastQueryTime = CurrentTime
        '*******************************************************************************************
        If ShotBlocks IsNot Nothing Then
            If ShotBlocks.Length > 0 Then
                gvAvailableShots.BeginDataUpdate()
                For i = 0 To ShotBlocks.Length - 1
                    ShotBlockID = ShotBlocks(i).Value
                    ShotHeader = modAcousticShot.ReadAcousticShotHeader(ShotBlockID, ConnectedSerialPort)
                    ' Only blocks whose header read succeeded and that are both allocated and
                    ' completed are listed. Partial or freed recordings are ignored.
                    If ShotHeader.Completed And ShotHeader.boolReadSuccessful And ShotHeader.Allocated Then
                        Dim RowExists As Boolean = False
                        For RowIndex As Int16 = 0 To gvAvailableShots.DataRowCount - 1
                            If gvAvailableShots.IsDataRow(RowIndex) Then
                                ' A shot counts as already listed only when both BLOCK ID and DATE
                                ' - TIME match. A block ID that shows up again with a different
                                ' time is therefore listed as a new shot.
                                If (gvAvailableShots.GetRowCellValue(RowIndex, "BLOCK ID") = ShotHeader.BlockID) And (gvAvailableShots.GetRowCellValue(RowIndex, "DATE - TIME") = ShotHeader.Time.DateTime) Then
                                    RowExists = True
                                    Exit For
                                End If
                            End If
                        Next

                        If Not RowExists Then
                            'see if it's already been added to the processed shots grid.....
                            For RowIndex As Int16 = 0 To gvProcessedShots.DataRowCount - 1
                                If gvProcessedShots.IsDataRow(RowIndex) Then
                                    If (gvProcessedShots.GetRowCellValue(RowIndex, "BLOCK ID") = ShotHeader.BlockID) And (gvProcessedShots.GetRowCellValue(RowIndex, "DATE - TIME") = ShotHeader.Time.DateTime) Then
                                        RowExists = True
                                        Exit For
                                    End If
                                End If
                            Next
                        End If

                        If Not RowExists Then
                            ' Rows go into the DataTable behind gvAvailableShots, and the view
                            ' shows them after EndDataUpdate.
                            DataRecord = Data.NewRow()
                            DataRecord("BLOCK ID") = ShotHeader.BlockID
                            DataRecord("SENT") = ShotHeader.Sent
                            DataRecord("ALLOCATED") = ShotHeader.Allocated
                            DataRecord("COMPLETED") = ShotHeader.Completed
                            DataRecord("DATA LENGTH") = ShotHeader.DataHeader.DataLength
                            DataRecord("DATE - TIME") = ShotHeader.Time.DateTime
                            DataRecord("U.W.I.") = ShotHeader.Well.UWI
                            DataRecord("WELL NAME") = ShotHeader.Well.Name
                            DataRecord("NOTES") = ShotHeader.DataHeader.Notes
                            DataRecord("CURRENT SHOT COUNT NUMBER") = ShotHeader.ShotCount
                            Data.Rows.Add(DataRecord)
                        End If
                    End If
                Next
                ' EndDataUpdate is reached only inside the same non-empty branch as its
                ' BeginDataUpdate, so the begin/end calls always pair up.
                gvAvailableShots.EndDataUpdate()
                '
                With gvAvailableShots
                    .ClearSorting()
                    .Columns("DATE - TIME").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends one read-status command and fills StatusInfo from the reply. Returns "" on success, or
    ''' a retry message ending with GetPacket's last-action text. Wiz_GetClockTimeS2S, Wiz_IsBusyS2S
    ''' and Wiz_GetWellInfo are all built on it.
    ''' </summary>
    Friend Function Wiz_ReadStatus(ByRef ConnectedSerialPort As SerialPort, ByRef StatusInfo As modReadStatus.ReadStatusResponse_Type) As String
        Dim ReceivedBytes() As Byte
        Dim CommandSuccessful As Boolean
        Dim LastAction As String = ""
        Dim AcknowledgementCRC As UInt16
        Dim ReceivedPacketAckCRC As UInt16
        Dim ReadStatusCommandInfo As modReadStatus.ReadStatusCommand_Type
        ReadStatusCommandInfo = New modReadStatus.ReadStatusCommand_Type
        modReadStatus.Init_ReadStatusCommand(ReadStatusCommandInfo)
        StatusInfo.SentPacket = modReadStatus.ToBytes_ReadStatusCommand(ReadStatusCommandInfo, True)
        CommandSuccessful = False
        ' Each command in this module passes GetPacket its own group of TOMS_, TA_, PBMS_ and
        ' PAMS_ settings. GetPacket reports success through CommandSuccessful and returns the two
        ' acknowledgement CRCs ByRef.
        StatusInfo.ReceivedPacket = modPackets.GetPacket(ConnectedSerialPort, My.Settings.TOMS_ReadStatus, CType(My.Settings.TA_ReadStatus, UInt16), My.Settings.PBMS_ReadStatus, My.Settings.PAMS_ReadStatus, CommandSuccessful, LastAction, StatusInfo.SentPacket, ReceivedPacketAckCRC, AcknowledgementCRC)
        If CommandSuccessful Then
            ' The parser gets the sent and received packets, the command's own CRC and both
            ' acknowledgement CRCs. Its result replaces StatusInfo as a whole.
            StatusInfo = modReadStatus.Parse_ReadStatusCommand(StatusInfo.SentPacket, StatusInfo.ReceivedPacket, ReadStatusCommandInfo.CRC, ReceivedPacketAckCRC, AcknowledgementCRC)
            ReadStatusCommandInfo = Nothing
            CommandSuccessful = True
            Wiz_ReadStatus = ""
        Else
            ReadStatusCommandInfo = Nothing
            CommandSuccessful = False
            Wiz_ReadStatus = "Unable to Read Status - please try again!  " & LastAction
        End If
    End Function

    Friend Function Wiz_GetClockTimeS2S(ByRef ConnectedSerialPort As SerialPort) As DateTime
        ' The result starts as the fixed epoch and stays that way when status cannot be read or a
        ' shot is in progress, so that value also serves as the failure result.
        Wiz_GetClockTimeS2S = New DateTime(2006, 1, 1)
        Dim strErrorMessage As String
        Dim StatusInfo As modReadStatus.ReadStatusResponse_Type
        StatusInfo = New modReadStatus.ReadStatusResponse_Type
        strErrorMessage = Wiz_ReadStatus(ConnectedSerialPort, StatusInfo)
        If strErrorMessage.Length = 0 Then
            If StatusInfo.Shot.State = modAcousticShot.ShotState_Enum.ShotState_Idle Then
                Wiz_GetClockTimeS2S = StatusInfo.Time.DateTime
            End If
        End If
    End Function

    Friend Function Wiz_IsBusyS2S(ByRef ConnectedSerialPort As SerialPort) As Boolean
        ' The result starts as True, so a failed status read counts as busy. Only a successful
        ' read that reports the idle shot state returns False.
        Wiz_IsBusyS2S = True
        Dim strErrorMessage As String
        Dim StatusInfo As modReadStatus.ReadStatusResponse_Type
        StatusInfo = New modReadStatus.ReadStatusResponse_Type
        strErrorMessage = Wiz_ReadStatus(ConnectedSerialPort, StatusInfo)
        If strErrorMessage.Length = 0 Then
            If StatusInfo.Shot.State = modAcousticShot.ShotState_Enum.ShotState_Idle Then
                Wiz_IsBusyS2S = False
            End If
        End If
    End Function

    Friend Function Wiz_GetWellInfo(ByRef ConnectedSerialPort As SerialPort, ByRef strUWI As String, ByRef strWellName As String) As String
        ' The well identity comes from the schedule header in the status reply, with padding
        ' trimmed. On failure both outputs are cleared and the read-status message is returned.
        Wiz_GetWellInfo = ""
        Dim strErrorMessage As String
        Dim StatusInfo As modReadStatus.ReadStatusResponse_Type
        StatusInfo = New modReadStatus.ReadStatusResponse_Type
        strErrorMessage = Wiz_ReadStatus(ConnectedSerialPort, StatusInfo)
        If strErrorMessage.Length = 0 Then
            strUWI = StatusInfo.Schedule.Header.Well.UWI.Trim
            strWellName = StatusInfo.Schedule.Header.Well.Name.Trim
        Else
            strUWI = ""
            strWellName = ""
            Wiz_GetWellInfo = strErrorMessage
        End If
    End Function

    Friend Function Wiz_EraseBlock(ByVal BlockID As UInt16, ByRef ConnectedSerialPort As SerialPort) As String
        ' A single block is freed by giving the same ID as both ends of the Free command's range.
        Wiz_EraseBlock = ""
        Dim ReceivedBytes() As Byte
        Dim ReceivedPacketAckCRC As UInt16
        Dim AcknowledgementCRC As UInt16
        Dim CommandSuccessful As Boolean
        Dim FreeInfo As modFree.FreeCommand_Type
        Dim LastVarInfo As modFree.FreeResponse_Type
        FreeInfo = New modFree.FreeCommand_Type
        LastVarInfo = New modFree.FreeResponse_Type
        CommandSuccessful = False
        modFree.Init_FreeCommand(FreeInfo, BlockID, BlockID)
        LastVarInfo.SentPacket = modFree.ToBytes_FreeCommand(FreeInfo, True)
        ' The function's own return variable is passed as GetPacket's message argument. Any text
        ' written through it becomes the result unless a later line here replaces it.
        LastVarInfo.ReceivedPacket = modPackets.GetPacket(ConnectedSerialPort, My.Settings.TOMS_FFSFree, CType(My.Settings.TA_FFSFree, UInt16), My.Settings.PBMS_FFSFree, My.Settings.PAMS_FFSFree, CommandSuccessful, Wiz_EraseBlock, LastVarInfo.SentPacket, ReceivedPacketAckCRC, AcknowledgementCRC)
        If CommandSuccessful Then
            LastVarInfo = modFree.Parse_FreeCommand(LastVarInfo.SentPacket, LastVarInfo.ReceivedPacket, FreeInfo.CRC, ReceivedPacketAckCRC, AcknowledgementCRC)
            ' Success requires the reply to echo the block ID as both LastBlock and ReturnValue.
            ' Any other value means the block was not freed.
            If LastVarInfo.LastBlock.Value <> BlockID Or LastVarInfo.ReturnValue.Value <> BlockID Then
                Wiz_EraseBlock = String.Format("Unable to De-Allocate Block {0:###,##0}!", BlockID)
            End If
        Else
            Wiz_EraseBlock = String.Format("Unable to De-Allocate Block {0:###,##0}!", BlockID)
        End If
    End Function

    Friend Sub Wiz_Vocalize(ByVal strText As String)
        ' Speech can be turned off in settings. In that case nothing is spoken and DoEvents is not
        ' called.
        If My.Settings.SmartShot_Wiz_Speaker_Enabled = False Then
            Exit Sub
        End If
        ' The saved voice name picks the engine. A name containing "Microsoft Server Speech" uses
        ' Microsoft.Speech; any other name uses System.Speech.
        Dim Voice As String = My.Settings.SmartShot_Wiz_Voice.Trim
        'check to see what Synth is being used.....
        If Voice.Contains("Microsoft Server Speech") Then
            'Check to see if Microsoft Server Speech is available.
            Dim msv As New Microsoft.Speech.Synthesis.SpeechSynthesizer
            Dim boolFound As Boolean = False
            ' The server voice is used only if an installed voice has exactly this name. Otherwise
            ' speech falls back to the System.Speech engine with its default voice.
            For Each iv As Microsoft.Speech.Synthesis.InstalledVoice In msv.GetInstalledVoices
                If iv.VoiceInfo.Name = Voice Then
                    boolFound = True
                    Exit For
                End If
            Next
            ' The lookup synthesizer is disposed before speaking, because each speech routine
            ' creates its own.
            msv.Dispose()
            GC.Collect()
            If boolFound Then
                'go for the spontaneous vocalize using Microsoft Server Speech.
                Wiz_Vocalize_Microsoft_Speech_Server(strText, Voice, My.Settings.SmartShot_Wiz_VoiceRate, My.Settings.SmartShot_Wiz_VoiceVolume)
            Else
                'Use primary computer speaker.
                Voice = ""
                Wiz_Vocalize_System_Speech(strText, Voice, My.Settings.SmartShot_Wiz_VoiceRate, My.Settings.SmartShot_Wiz_VoiceVolume)
            End If
        Else
            'check if the user has downloaded and installed other available voices.
            Dim sv As New System.Speech.Synthesis.SpeechSynthesizer
            Dim boolFound As Boolean = False
            For Each iv As System.Speech.Synthesis.InstalledVoice In sv.GetInstalledVoices
                If iv.VoiceInfo.Name = Voice Then
                    boolFound = True
                    Exit For
                End If
            Next
            sv.Dispose()
            GC.Collect()
            ' An empty voice name tells Wiz_Vocalize_System_Speech to keep the synthesizer's
            ' default voice.
            If boolFound = False Then
                Voice = ""
            End If
            'go for the spontaneous vocalize using Native Speech Synthesizer.
            Wiz_Vocalize_System_Speech(strText, Voice, My.Settings.SmartShot_Wiz_VoiceRate, My.Settings.SmartShot_Wiz_VoiceVolume)
        End If
        ' Both speech routines play synchronously, so the UI thread is blocked until playback
        ' ends. DoEvents then lets queued UI messages run.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Renders the text into an in-memory WAV stream with the Microsoft.Speech synthesizer and
    ''' plays it with SoundPlayer. The unqualified SpeechSynthesizer resolves through the
    ''' Microsoft.Speech.Synthesis import. Because of On Error Resume Next, any failure, such as an
    ''' unknown voice, silently skips to the next statement.
    ''' </summary>
    Private Sub Wiz_Vocalize_Microsoft_Speech_Server(ByVal strText As String, Optional ByVal strSpeakerVoice As String = "", Optional ByVal SpeakerRate As Int16 = 0, Optional ByVal SpeakerVolume As Int16 = 100)
        On Error Resume Next
        'Instantiate speaker 
        Dim MicrosoftSpeechServer As SpeechSynthesizer = New SpeechSynthesizer
        MicrosoftSpeechServer.Rate = SpeakerRate
        MicrosoftSpeechServer.Volume = SpeakerVolume
        Dim PlaySpeech As New SoundPlayer()
        Dim PlaySpeechStream As New MemoryStream()
        MicrosoftSpeechServer.SetOutputToWaveStream(PlaySpeechStream)
        MicrosoftSpeechServer.SelectVoice(strSpeakerVoice)
        MicrosoftSpeechServer.Speak(strText)
        ' The stream is rewound so SoundPlayer reads the WAV from its start.
        PlaySpeechStream.Position = 0
        PlaySpeech.Stream = Nothing
        PlaySpeech.Stream = PlaySpeechStream
        ' PlaySync returns only when playback has finished, so the stream and player can be
        ' disposed immediately afterwards.
        PlaySpeech.PlaySync()
        ' The synthesizer output is detached from the stream before the stream is disposed.
        MicrosoftSpeechServer.SetOutputToNull()
        PlaySpeechStream.Dispose()
        PlaySpeech.Dispose()
        MicrosoftSpeechServer.SetOutputToDefaultAudioDevice()
        MicrosoftSpeechServer.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Uses the same render-then-play sequence with System.Speech. Here a voice is selected only
    ''' when a name is given, which is how Wiz_Vocalize falls back to the default voice.
    ''' </summary>
    Private Sub Wiz_Vocalize_System_Speech(ByVal strText As String, Optional ByVal strSpeakerVoice As String = "", Optional ByVal SpeakerRate As Int16 = 0, Optional ByVal SpeakerVolume As Int16 = 100)
        On Error Resume Next
        'Instantiate speaker 
        Dim MicrosoftSpeechServer As System.Speech.Synthesis.SpeechSynthesizer = New System.Speech.Synthesis.SpeechSynthesizer
        MicrosoftSpeechServer.Rate = SpeakerRate
        MicrosoftSpeechServer.Volume = SpeakerVolume
        Dim PlaySpeech As New SoundPlayer()
        Dim PlaySpeechStream As New MemoryStream()
        MicrosoftSpeechServer.SetOutputToWaveStream(PlaySpeechStream)
        If strSpeakerVoice.Length > 0 Then
            MicrosoftSpeechServer.SelectVoice(strSpeakerVoice)
        End If
        MicrosoftSpeechServer.Speak(strText)
        PlaySpeechStream.Position = 0
        PlaySpeech.Stream = Nothing
        PlaySpeech.Stream = PlaySpeechStream
        PlaySpeech.PlaySync()
        MicrosoftSpeechServer.SetOutputToNull()
        PlaySpeechStream.Dispose()
        PlaySpeech.Dispose()
        MicrosoftSpeechServer.SetOutputToDefaultAudioDevice()
        MicrosoftSpeechServer.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Re-detects the fluid kick of a loaded shot file with the SK-filter method, using the file's
    ''' stored DataStart, and updates the structure ByRef. Return time and fixed calliper count are
    ''' recomputed from the new kick. Every joint count, quality value and calliper point is
    ''' cleared, so no result from the earlier kick remains.
    ''' </summary>
    Private Sub Wiz_DetectFluidKickSK_SingleDataFile(ByRef ShotDataFile As modAnalysisInfo.ShotFileInfo_type, _
                                               ByVal IgnoreSecondsAfterStartSK As Double, _
                                               ByVal BoundarySecondsAfterStartSK As Double, _
                                               ByVal PercentOfMaxSK As Double, _
                                               ByVal boolWorkBackwardsSK As Boolean, _
                                               ByVal strZeroCrossingTypeSK As String, _
                                               ByVal ZeroLineElevationPercentageSK As Single, _
                                               ByVal MaxSignalToleranceSK As Single, _
                                               ByVal boolCheckForRepeatsSK As Boolean, _
                                               ByVal RepeatSearchRadiusSecondsSK As Double, _
                                               ByVal RepeatSensitivitySK As Double, _
                                               ByVal LookAheadSecondsSK As Double)

        Dim ShotSampleRate As Single
        Dim ShotSignal As modViewSignals.structAcousticSignal
        Dim ShotDataPoints() As Double
        Dim StartFilteredData() As Double
        Dim AutoAveragedData() As Double
        Dim TotalDataPoints As Integer
        Dim PointIndex As Integer
        Dim OriginalPoints() As Double
        ' The header rate is divided by 1000 and rounded to three places, the same rate form the
        ' detectors and CalcReturnTime get everywhere in this module.
        ShotSampleRate = Math.Round((CType(ShotDataFile.ShotHeader.SampleRate, Single) / 1000), 3)
        TotalDataPoints = ShotDataFile.DataSamples.Length
        ''''''''''''''''''''''''''''''''SIGNAL DISPLAY INITIALIZATION'''''''''''''''''''''
        OriginalPoints = New Double(modViewSignals.cstMaximumSignalPoints) {}
        ShotDataPoints = New Double(modViewSignals.cstMaximumSignalPoints) {}
        StartFilteredData = New Double(modViewSignals.cstMaximumSignalPoints) {}
        AutoAveragedData = New Double(modViewSignals.cstMaximumSignalPoints) {}
        'LoadOriginalValuesToWorkingArray (contains normalized array)
        For PointIndex = 0 To TotalDataPoints - 1
            ' Samples are copied into a Double working array. The three VisualizeData passes below
            ' build the raw, auto-averaged and fluid-kick-filtered traces. The last of these goes
            ' into the array named StartFilteredData and is built with the stored DataStart.
            OriginalPoints(PointIndex) = ShotDataFile.DataSamples(PointIndex)
        Next
        '*****************Raw Signal************************************
        modViewSignals.VisualizeData(OriginalPoints, ShotDataPoints, TotalDataPoints, "Raw Signal - " & My.Settings.DataMassageMethod_RawSignal, ShotSampleRate, 0)
        '****************Auto Averaged************************************
        modViewSignals.VisualizeData(OriginalPoints, AutoAveragedData, TotalDataPoints, "Auto Averaged - " & My.Settings.DataMassageMethod_AutoAveraged, ShotSampleRate, 0)
        '************VisualizeData*****************************************
        modViewSignals.VisualizeData(OriginalPoints, StartFilteredData, TotalDataPoints, "Fluid Kick - " & My.Settings.DataMassageMethod_FluidKick, ShotSampleRate, ShotDataFile.AnalysisInfo.DataStart)
        '
        ShotDataFile.AnalysisInfo.FluidKick = modDetect.DetermineFluidKickViaSKFilter(StartFilteredData, ShotDataFile.AnalysisInfo.DataStart, ShotSampleRate, IgnoreSecondsAfterStartSK, BoundarySecondsAfterStartSK, PercentOfMaxSK, boolWorkBackwardsSK, strZeroCrossingTypeSK, ShotDataPoints, AutoAveragedData, TotalDataPoints, ZeroLineElevationPercentageSK, MaxSignalToleranceSK, boolCheckForRepeatsSK, RepeatSearchRadiusSecondsSK, RepeatSensitivitySK, LookAheadSecondsSK)
        ' Return time is computed only when the new kick lies after the start; otherwise it is 0.
        If ShotDataFile.AnalysisInfo.FluidKick > ShotDataFile.AnalysisInfo.DataStart Then
            ShotDataFile.AnalysisInfo.ReturnTime = modCommonFunctions.CalcReturnTime(ShotDataFile.AnalysisInfo.DataStart, ShotDataFile.AnalysisInfo.FluidKick, ShotSampleRate)
        Else
            ShotDataFile.AnalysisInfo.ReturnTime = 0
        End If
        If ShotDataFile.AnalysisInfo.StartTenCollarSpacing <> ShotDataFile.AnalysisInfo.EndTenCollarSpacing Then
            ' Fixed calliper count divides the start-to-kick distance by the width of the stored
            ' ten-collar spacing and multiplies by ten. For example, kick minus start of 5000
            ' samples with spacing bounds 1000 and 1500 gives 5000 / 500 × 10 = 100.000. Equal
            ' bounds would divide by zero, so they give 0.
            ShotDataFile.AnalysisInfo.FixedCalliperCount = Math.Round(CType(ShotDataFile.AnalysisInfo.FluidKick - ShotDataFile.AnalysisInfo.DataStart, Double) / CType(Math.Abs(ShotDataFile.AnalysisInfo.EndTenCollarSpacing - ShotDataFile.AnalysisInfo.StartTenCollarSpacing), Double) * 10, 3)
        Else
            ShotDataFile.AnalysisInfo.FixedCalliperCount = 0
        End If
        ' All later-stage results are reset here. Wiz_PerformSmartShotCounts_SingleDataFile fills
        ' them in again when it runs next.
        ShotDataFile.AnalysisInfo.AcousticVelocityCount = 0
        ShotDataFile.AnalysisInfo.RollingCalliperCount = 0
        ShotDataFile.AnalysisInfo.PeakBasedCount = 0
        ShotDataFile.AnalysisInfo.EventBasedJointCount = 0
        ShotDataFile.AnalysisInfo.AutoDetectedDepthCount = 0
        ShotDataFile.AnalysisInfo.AutoDetectedDepthSpacingCoverage = 0
        ShotDataFile.AnalysisInfo.AutoDetectedDepthAverageHits = 0
        ShotDataFile.AnalysisInfo.AutoDetectedDepthSpreadUniformity = 0
        ShotDataFile.AnalysisInfo.AutoDetectedDepthConfidenceLevel = ""
        ' CalliperPoints ends up Nothing, because the empty array is replaced at once.
        ShotDataFile.CalliperPoints = New Integer() {}
        ShotDataFile.CalliperPoints = Nothing
        OriginalPoints = Nothing
        ShotDataPoints = Nothing
        StartFilteredData = Nothing
        AutoAveragedData = Nothing
        ' The large working arrays are released and a collection is forced before returning.
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Does the same job as the SK variant using the auto-gained method. The samples are rescaled
    ''' to a full scale of 32767, copied, and gained with RadioKnobGaining.
    ''' DetermineFluidKickViaAutogainedData then reads both the rescaled and the gained arrays.
    ''' Unlike the SK variant, this one forces no garbage collection afterwards.
    ''' </summary>
    Private Sub Wiz_DetectFluidKickAG_SingleDataFile(ByRef ShotDataFile As modAnalysisInfo.ShotFileInfo_type, _
                                            ByVal IgnoreSecondsAfterStartAG As Double, _
                                            ByVal BoundarySecondsAfterStartAG As Double, _
                                            ByVal PercentOfMaxAG As Double, _
                                            ByVal boolWorkBackwardsAG As Boolean, _
                                            ByVal strZeroCrossingTypeAG As String, _
                                            ByVal PeakMultipleAG As Int16, _
                                            ByVal SignificantPeakPercentAG As Double, _
                                            ByVal LookAheadSecondsAG As Double)

        Dim ShotSampleRate As Single
        Dim ShotSignal As modViewSignals.structAcousticSignal
        Dim AutoAveragedData() As Double
        Dim TotalDataPoints As Integer
        Dim PointIndex As Integer
        Dim OriginalPoints() As Double
        ' Convert.ToSingle produces the same single-precision rate as CType elsewhere before the
        ' division by 1000 and rounding.
        ShotSampleRate = Math.Round(Convert.ToSingle(ShotDataFile.ShotHeader.SampleRate) / 1000, 3)
        TotalDataPoints = ShotDataFile.DataSamples.Length
        ''''''''''''''''''''''''''''''''SIGNAL DISPLAY INITIALIZATION'''''''''''''''''''''
        OriginalPoints = New Double(modViewSignals.cstMaximumSignalPoints) {}
        ' Only two working arrays are needed. OriginalPoints is rescaled in place and copied into
        ' AutoAveragedData before gaining, so the detector sees both the ungained and the gained
        ' versions.
        AutoAveragedData = New Double(modViewSignals.cstMaximumSignalPoints) {}
        'LoadOriginalValuesToWorkingArray (contains normalized array)
        For PointIndex = 0 To TotalDataPoints - 1
            OriginalPoints(PointIndex) = ShotDataFile.DataSamples(PointIndex)
        Next
        '********************rescale data******************************
        modViewSignals.ReScaleValues(32767, OriginalPoints, TotalDataPoints)
        '*****************Raw Signal************************************
        Array.Copy(OriginalPoints, 0, AutoAveragedData, 0, TotalDataPoints)
        ''************VisualizeData*****************************************
        modViewSignals.RadioKnobGaining(32767, AutoAveragedData, TotalDataPoints, True, True, 0, False, False, False)
        '
        ShotDataFile.AnalysisInfo.FluidKick = modDetect.DetermineFluidKickViaAutogainedData(ShotDataFile.AnalysisInfo.DataStart, ShotSampleRate, IgnoreSecondsAfterStartAG, BoundarySecondsAfterStartAG, PercentOfMaxAG, boolWorkBackwardsAG, strZeroCrossingTypeAG, OriginalPoints, AutoAveragedData, TotalDataPoints, PeakMultipleAG, SignificantPeakPercentAG, LookAheadSecondsAG)
        ' The return-time and fixed-calliper rules that follow are the same as in the SK variant.
        If ShotDataFile.AnalysisInfo.FluidKick > ShotDataFile.AnalysisInfo.DataStart Then
            ShotDataFile.AnalysisInfo.ReturnTime = modCommonFunctions.CalcReturnTime(ShotDataFile.AnalysisInfo.DataStart, ShotDataFile.AnalysisInfo.FluidKick, ShotSampleRate)
        Else
            ShotDataFile.AnalysisInfo.ReturnTime = 0
        End If
        If ShotDataFile.AnalysisInfo.StartTenCollarSpacing <> ShotDataFile.AnalysisInfo.EndTenCollarSpacing Then
            ShotDataFile.AnalysisInfo.FixedCalliperCount = Math.Round(CType(ShotDataFile.AnalysisInfo.FluidKick - ShotDataFile.AnalysisInfo.DataStart, Double) / CType(Math.Abs(ShotDataFile.AnalysisInfo.EndTenCollarSpacing - ShotDataFile.AnalysisInfo.StartTenCollarSpacing), Double) * 10, 3)
        Else
            ShotDataFile.AnalysisInfo.FixedCalliperCount = 0
        End If
        ' As in the SK variant, every count and quality result is reset, because they were
        ' computed against the previous kick.
        ShotDataFile.AnalysisInfo.AcousticVelocityCount = 0
        ShotDataFile.AnalysisInfo.RollingCalliperCount = 0
        ShotDataFile.AnalysisInfo.PeakBasedCount = 0
        ShotDataFile.AnalysisInfo.EventBasedJointCount = 0
        ShotDataFile.AnalysisInfo.AutoDetectedDepthCount = 0
        ShotDataFile.AnalysisInfo.AutoDetectedDepthSpacingCoverage = 0
        ShotDataFile.AnalysisInfo.AutoDetectedDepthAverageHits = 0
        ShotDataFile.AnalysisInfo.AutoDetectedDepthSpreadUniformity = 0
        ShotDataFile.AnalysisInfo.AutoDetectedDepthConfidenceLevel = ""
        ShotDataFile.CalliperPoints = New Integer() {}
        ShotDataFile.CalliperPoints = Nothing
    End Sub

    ''' <summary>
    ''' Re-detects the start of data for a loaded shot file and updates it ByRef. The traces are
    ''' built with a start of 0, because no start is known yet. Return time and fixed calliper count
    ''' are then recomputed against the existing fluid kick, and all count results and calliper
    ''' points are cleared.
    ''' </summary>
    Private Sub Wiz_MarkStart_SingleDataFile(ByRef ShotDataFile As modAnalysisInfo.ShotFileInfo_type)
        Dim ShotSampleRate As Single
        Dim ShotSignal As modViewSignals.structAcousticSignal
        Dim ShotDataPoints() As Double
        Dim StartFilteredData() As Double
        Dim AutoAveragedData() As Double
        Dim TotalDataPoints As Integer
        Dim PointIndex As Integer
        Dim OriginalPoints() As Double
        ShotSampleRate = Math.Round(CType(ShotDataFile.ShotHeader.SampleRate, Single) / 1000, 3)
        TotalDataPoints = ShotDataFile.DataSamples.Length
        ''''''''''''''''''''''''''''''''SIGNAL DISPLAY INITIALIZATION'''''''''''''''''''''
        OriginalPoints = New Double(modViewSignals.cstMaximumSignalPoints) {}
        ShotDataPoints = New Double(modViewSignals.cstMaximumSignalPoints) {}
        StartFilteredData = New Double(modViewSignals.cstMaximumSignalPoints) {}
        AutoAveragedData = New Double(modViewSignals.cstMaximumSignalPoints) {}
        'LoadOriginalValuesToWorkingArray (contains normalized array)
        For PointIndex = 0 To TotalDataPoints - 1
            OriginalPoints(PointIndex) = ShotDataFile.DataSamples(PointIndex)
        Next
        '*****************Raw Signal************************************
        modViewSignals.VisualizeData(OriginalPoints, ShotDataPoints, TotalDataPoints, "Raw Signal - " & My.Settings.DataMassageMethod_RawSignal, ShotSampleRate, 0)
        '********************Auto Averaged**************************************
        modViewSignals.VisualizeData(OriginalPoints, AutoAveragedData, TotalDataPoints, "Auto Averaged - " & My.Settings.DataMassageMethod_AutoAveraged, ShotSampleRate, 0)
        '************VisualizeData*****************************************
        modViewSignals.VisualizeData(OriginalPoints, StartFilteredData, TotalDataPoints, "Start of Data - " & My.Settings.DataMassageMethod_StartOfData, ShotSampleRate, 0)
        '
        ShotDataFile.AnalysisInfo.DataStart = modDetect.DetermineStartOfData(ShotSampleRate, ShotDataPoints, StartFilteredData, TotalDataPoints)
        ' If the stored kick does not lie after the new start, return time becomes 0. For example,
        ' a new start of 1500 with a kick of 0 gives 0.
        If ShotDataFile.AnalysisInfo.FluidKick > ShotDataFile.AnalysisInfo.DataStart Then
            ShotDataFile.AnalysisInfo.ReturnTime = modCommonFunctions.CalcReturnTime(ShotDataFile.AnalysisInfo.DataStart, ShotDataFile.AnalysisInfo.FluidKick, ShotSampleRate)
        Else
            ShotDataFile.AnalysisInfo.ReturnTime = 0
        End If
        If ShotDataFile.AnalysisInfo.StartTenCollarSpacing <> ShotDataFile.AnalysisInfo.EndTenCollarSpacing Then
            ' This uses the same spacing-based formula as the kick detectors, now with the new
            ' start and the unchanged kick.
            ShotDataFile.AnalysisInfo.FixedCalliperCount = Math.Round(CType(ShotDataFile.AnalysisInfo.FluidKick - ShotDataFile.AnalysisInfo.DataStart, Double) / CType(Math.Abs(ShotDataFile.AnalysisInfo.EndTenCollarSpacing - ShotDataFile.AnalysisInfo.StartTenCollarSpacing), Double) * 10, 3)
        Else
            ShotDataFile.AnalysisInfo.FixedCalliperCount = 0
        End If
        ' Counts depend on the start, so every one is reset and left for the counting step to
        ' recompute.
        ShotDataFile.AnalysisInfo.AcousticVelocityCount = 0
        ShotDataFile.AnalysisInfo.RollingCalliperCount = 0
        ShotDataFile.AnalysisInfo.PeakBasedCount = 0
        ShotDataFile.AnalysisInfo.EventBasedJointCount = 0
        ShotDataFile.AnalysisInfo.AutoDetectedDepthCount = 0
        ShotDataFile.AnalysisInfo.AutoDetectedDepthSpacingCoverage = 0
        ShotDataFile.AnalysisInfo.AutoDetectedDepthAverageHits = 0
        ShotDataFile.AnalysisInfo.AutoDetectedDepthSpreadUniformity = 0
        ShotDataFile.AnalysisInfo.AutoDetectedDepthConfidenceLevel = ""
        ShotDataFile.CalliperPoints = New Integer() {}
        ShotDataFile.CalliperPoints = Nothing
        OriginalPoints = Nothing
        ShotDataPoints = Nothing
        StartFilteredData = Nothing
        AutoAveragedData = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Runs the SmartShot joint count on a file whose start and kick are already set. It builds
    ''' gained, band-pass-filtered and peaks-only traces, finds a first ten-collar window from one
    ''' of the configured base-spacing methods, and walks that window along the trace for as long as
    ''' FindTenCollarSpacing succeeds. The windows are turned into a rolling calliper count, which
    ''' is accepted only if the implied acoustic velocity passes the enabled overall limits. All
    ''' results go into ShotDataFile.AnalysisInfo and CalliperPoints ByRef.
    ''' </summary>
    Private Sub Wiz_PerformSmartShotCounts_SingleDataFile(ByRef ShotDataFile As modAnalysisInfo.ShotFileInfo_type, ByVal boolAutoDetectStarts As Boolean, ByVal boolAutoDetectKicks As Boolean, ByVal strFIRFilterVectorID As String, ByVal FlipForward_NumPeaks As Int16, ByVal ForceSnap As Boolean, ByVal EnsureTenCollars As Boolean, ByVal RollBackToTenCollars As Boolean, ByVal MoveForwardToTenCollars As Boolean, ByVal EnforceRollingTolerance As Boolean, ByVal RollingTolerance_Percentage As Single, ByVal EnsureMinimumHits As Boolean, ByVal MinimumHitsRequired As Int16, ByVal Hit_Tolerance_Joints As Single, ByVal Ensure_Equally_Sized_Collars As Boolean, ByVal Equally_Sized_Collar_Tolerance_Percentage As Single, ByVal InitialSpacing_EnforceAbsoluteAcousticVelocityLimits As Boolean, ByVal InitialSpacing_EnforceAverageAcousticVelocityLimits As Boolean, ByVal InitialSpacing_MinAbsoluteAcousticVelocityLimits As Single, ByVal InitialSpacing_MaxAbsoluteAcousticVelocityLimits As Single, ByVal InitialSpacing_AverageAcousticVelocityVariancePercentage As Single, ByVal strUWI As String, ByVal strWellName As String, ByVal Overall_EnforceAbsoluteAcousticVelocityLimits As Boolean, ByVal Overall_EnforceAverageAcousticVelocityLimits As Boolean, ByVal Overall_MinAbsoluteAcousticVelocityLimits As Single, ByVal Overall_MaxAbsoluteAcousticVelocityLimits As Single, ByVal Overall_AverageAcousticVelocityVariancePercentage As Single, ByVal BaseSpacingOptions_FixedAcousticVelocity As Double)
        Dim shotSignal As modViewSignals.structAcousticSignal = Nothing
        Dim rollCalliperCountSpacings() As modRollingCalliperCount.SpacingsArrayStructure = Nothing
        Dim filterIndex As Int16 = 0
        Dim pointIndex As Integer = 0
        'parse from shotDataFile into new signal structure
        shotSignal = New modViewSignals.structAcousticSignal
        ' Only the two marks are taken from the file; every trace is rebuilt from the raw samples.
        shotSignal.DataStart = ShotDataFile.AnalysisInfo.DataStart
        shotSignal.FluidKick = ShotDataFile.AnalysisInfo.FluidKick
        Dim AutoDetectedKick As Integer = 0
        ' The working arrays are sized to cstMaximumSignalPoints + 1, as elsewhere in this module,
        ' so a longer shot throws in the copy loop.
        shotSignal.DataPoints = New Double(modViewSignals.cstMaximumSignalPoints) {}
        shotSignal.AutoAveragedData = New Double(modViewSignals.cstMaximumSignalPoints) {}
        shotSignal.CollarFilteredData = New Double(modViewSignals.cstMaximumSignalPoints) {}
        shotSignal.PeaksOnlyData = New Double(modViewSignals.cstMaximumSignalPoints) {}
        shotSignal.StartFilteredData = New Double(modViewSignals.cstMaximumSignalPoints) {}
        shotSignal.TotalDataPoints = ShotDataFile.DataSamples.Length
        '
        For pointIndex = 0 To shotSignal.TotalDataPoints - 1
            shotSignal.DataPoints(pointIndex) = ShotDataFile.DataSamples(pointIndex)
        Next
        ' The trace is rescaled to a full scale of 32767 and copied before gaining, so DataPoints
        ' keeps the ungained version for the window searches.
        modViewSignals.ReScaleValues(32767, shotSignal.DataPoints, shotSignal.TotalDataPoints)
        Array.Copy(shotSignal.DataPoints, 0, shotSignal.AutoAveragedData, 0, shotSignal.TotalDataPoints)
        'Create autoAveraged signal for start of data, kick and base spacing options
        modViewSignals.RadioKnobGaining(32767, shotSignal.AutoAveragedData, shotSignal.TotalDataPoints, True, True, 0, False, False, False)
        ' The band-pass stage uses the filter name read from the file, so the same shot is
        ' filtered the same way on every recount unless its FilterName changes. The filter reads
        ' the gained trace before that trace is smoothed on the next lines.
        modViewSignals.ApplyBandPassFilter(shotSignal.AutoAveragedData, shotSignal.CollarFilteredData, 32767, strFIRFilterVectorID)
        modViewSignals.RollingAverage(32767, shotSignal.CollarFilteredData, shotSignal.TotalDataPoints)
        modViewSignals.RollingAverage(32767, shotSignal.AutoAveragedData, shotSignal.TotalDataPoints)
        ' Peaks-only data comes from the smoothed collar trace, so this call has to follow the
        ' rolling average.
        modViewSignals.MakePeaksOnlyData(shotSignal.CollarFilteredData, shotSignal.PeaksOnlyData, shotSignal.TotalDataPoints)
        Dim TotalPasses As Int32 = 0
        Dim NewStart, NewEnd As Integer
        Dim SearchBoxCount As Integer
        Dim StartTenCollarSpacing, EndTenCollarSpacing As Integer
        Dim strThisMessage As String = ""
        '*********************************************************************************
        TotalPasses = 0
        AutoDetectedKick = 0
        NewStart = 0
        NewEnd = 0
        Dim boolContinue As Boolean = True
        ' The interval between start and kick, as measured by GetIntervalWidth, is compared with a
        ' minimum of rate × MinimumIntervalSeconds samples. For example, a SampleRate of 8000 (8.0
        ' after dividing by 1000) and 0.5 seconds gives a minimum of 4, so an interval narrower
        ' than 4 is too short.
        SearchBoxCount = modADDCount.GetIntervalWidth(shotSignal.DataStart, shotSignal.FluidKick, shotSignal)
        If SearchBoxCount < Convert.ToInt32(Math.Round(Convert.ToSingle(ShotDataFile.ShotHeader.SampleRate) / 1000 * My.Settings.SmartShotCount_MinimumIntervalSeconds, 0)) Then
            boolContinue = False
            ' A too-short interval falls back to a peak-based count when the setting names
            ' "Peak-Based Count", and to 0 otherwise. The confidence text comes from settings
            ' rather than "FAILED".
            Select Case My.Settings.SmartShotCount_LessThanMinimumMethod
                Case "Peak-Based Count"
                    ShotDataFile.AnalysisInfo.AutoDetectedDepthCount = Math.Round(modADDCount.GetPeakBasedCount(shotSignal), 3)
                Case Else
                    ShotDataFile.AnalysisInfo.AutoDetectedDepthCount = 0
            End Select
            ShotDataFile.AnalysisInfo.AutoDetectedDepthSpacingCoverage = 0
            ShotDataFile.AnalysisInfo.AutoDetectedDepthAverageHits = 0
            ShotDataFile.AnalysisInfo.AutoDetectedDepthSpreadUniformity = 0
            ShotDataFile.AnalysisInfo.AutoDetectedDepthConfidenceLevel = My.Settings.SmartShotCount_LessThanMinimumText
            ShotDataFile.CalliperPoints = New Integer() {}
            ShotDataFile.CalliperPoints = Nothing
        End If
        ' The initial velocity estimate is the midpoint of the absolute initial limits, read from
        ' My.Settings rather than from the parameters; for example, limits of 40 and 80 give 60.
        ' The same value is passed as both the minimum and maximum estimate, and it is also the
        ' centre of the overall average band checked later.
        Dim initialSpacing_AverageAcousticVelocityMinimum As Double = (My.Settings.SmartShotCount_InitialSpacingOptions_MaxAbsoluteAcousticVelocityLimits + My.Settings.SmartShotCount_InitialSpacingOptions_MinAbsoluteAcousticVelocityLimits) / 2
        Dim initialSpacing_AcousticVelocityMaximum As Double = initialSpacing_AverageAcousticVelocityMinimum
        '
        Dim ShotSampleRate As Object = Math.Round(CType(ShotDataFile.ShotHeader.SampleRate, Single) / 1000, 3)
        '
        Dim BaseSpacing As Int32 = 0
        ' Each base-spacing method in the pipe-separated setting is tried in order. The first one
        ' that gives a positive spacing and a valid ten-collar window wins, and boolContinue is
        ' re-armed only then.
        If boolContinue Then
            boolContinue = False
            Dim boolSpacingFound As Boolean = False
            Dim BaseSpacingMethods() As String = Split(My.Settings.SmartShotCount_BaseSpacingOptions_MethodsList, "|")
            If BaseSpacingMethods IsNot Nothing Then
                For i As Int16 = 0 To BaseSpacingMethods.Length - 1
                    BaseSpacing = modADDCount.GetBaseSpacing(BaseSpacingMethods(i), _
                        shotSignal, initialSpacing_AverageAcousticVelocityMinimum, initialSpacing_AcousticVelocityMaximum, BaseSpacingOptions_FixedAcousticVelocity, ShotSampleRate)
                    If BaseSpacing > 0 Then
                        ' The first window starts just past the ignored lead-in after DataStart
                        ' and is BaseSpacing samples long. For example, start 1000, rate 8.0 and
                        ' 0.5 ignore seconds give 1000 + 4 + 1 = 1005, and a BaseSpacing of 400
                        ' gives an end of 1404.
                        NewStart = shotSignal.DataStart + Convert.ToInt32(Math.Round(ShotSampleRate * My.Settings.SmartShotCount_InitialSpacingOptions_IgnoreStartSeconds, 0)) + 1
                        NewEnd = NewStart + BaseSpacing - 1
                        ' StartTenCollarSpacing and EndTenCollarSpacing go in as the last window
                        ' arguments and are read below as the window that was found, so they must
                        ' hold it whenever this returns True.
                        boolSpacingFound = modADDCount.GetTenCollarInitialSpacing(shotSignal, FlipForward_NumPeaks, ForceSnap, EnsureTenCollars, RollBackToTenCollars, MoveForwardToTenCollars, EnforceRollingTolerance, RollingTolerance_Percentage, EnsureMinimumHits, MinimumHitsRequired, Hit_Tolerance_Joints, Ensure_Equally_Sized_Collars, Equally_Sized_Collar_Tolerance_Percentage, NewStart, NewEnd, StartTenCollarSpacing, EndTenCollarSpacing, ShotSampleRate, _
                        InitialSpacing_EnforceAbsoluteAcousticVelocityLimits, InitialSpacing_EnforceAverageAcousticVelocityLimits, InitialSpacing_MinAbsoluteAcousticVelocityLimits, InitialSpacing_MaxAbsoluteAcousticVelocityLimits, InitialSpacing_AverageAcousticVelocityVariancePercentage, initialSpacing_AverageAcousticVelocityMinimum)
                        If boolSpacingFound Then
                            boolContinue = True
                            Exit For
                        End If
                    End If
                Next
                ' When no method succeeded, or none was listed, the count falls back per
                ' DefaultFailureMethod and the confidence is marked "FAILED".
                If boolSpacingFound = False Then
                    Select Case My.Settings.SmartShotCount_DefaultFailureMethod
                        Case "Peak-Based Count"
                            ShotDataFile.AnalysisInfo.AutoDetectedDepthCount = Math.Round(modADDCount.GetPeakBasedCount(shotSignal), 3)
                        Case Else
                            ShotDataFile.AnalysisInfo.AutoDetectedDepthCount = 0
                    End Select
                    ShotDataFile.AnalysisInfo.AutoDetectedDepthSpacingCoverage = 0
                    ShotDataFile.AnalysisInfo.AutoDetectedDepthAverageHits = 0
                    ShotDataFile.AnalysisInfo.AutoDetectedDepthSpreadUniformity = 0
                    ShotDataFile.AnalysisInfo.AutoDetectedDepthConfidenceLevel = "FAILED"
                    ShotDataFile.CalliperPoints = New Integer() {}
                    ShotDataFile.CalliperPoints = Nothing
                End If
            End If
        End If
        Dim FinalStartTenCollarSpacing, FinalEndTenCollarSpacing As Integer
        Dim strFinalStarts, strFinalKicks As String
        Dim dblStartSeconds, dblEndSeconds As Double

        Dim displayLine1, displayLine2 As String
        Dim ForegroundColorNumber As Integer
        If boolContinue Then
            ' Pass 1 is the initial window. From here on, TotalPasses is both the array length and
            ' the UniqueID of the newest entry.
            TotalPasses = 1

            ReDim rollCalliperCountSpacings(TotalPasses - 1)
            With rollCalliperCountSpacings(TotalPasses - 1)
                .UniqueID = TotalPasses
                .StartTenCollarSpacing = StartTenCollarSpacing
                .EndTenCollarSpacing = EndTenCollarSpacing
                ' Window bounds are also kept in seconds: the sample index divided by the rounded
                ' rate, to four places. For example, 1005 / 8.0 gives 125.625.
                .StartAtSeconds = Math.Round(.StartTenCollarSpacing / Math.Round(Convert.ToSingle(ShotDataFile.ShotHeader.SampleRate) / 1000, 3), 4)
                .EndAtSeconds = Math.Round(.EndTenCollarSpacing / Math.Round(Convert.ToSingle(ShotDataFile.ShotHeader.SampleRate) / 1000, 3), 4)
            End With

            ' Each search starts from the previous window, so the loop steps from window to window
            ' and appends each new one, stopping at the first False.
            NewStart = StartTenCollarSpacing
            NewEnd = EndTenCollarSpacing
            'Now attempt to "roll" that window upwards, from the Base Area? of data
            Dim boolLatestTenCollarSpacingFound As Boolean = False
            While modADDCount.FindTenCollarSpacing(shotSignal, FlipForward_NumPeaks, ForceSnap, EnsureTenCollars, RollBackToTenCollars, MoveForwardToTenCollars, EnforceRollingTolerance, RollingTolerance_Percentage, EnsureMinimumHits, MinimumHitsRequired, Hit_Tolerance_Joints, Ensure_Equally_Sized_Collars, Equally_Sized_Collar_Tolerance_Percentage, NewStart, NewEnd, StartTenCollarSpacing, EndTenCollarSpacing, False)
                TotalPasses += 1
                ' ReDim Preserve grows the array by one entry and keeps every earlier window.
                ReDim Preserve rollCalliperCountSpacings(TotalPasses - 1)
                With rollCalliperCountSpacings(TotalPasses - 1)
                    .UniqueID = TotalPasses
                    .StartTenCollarSpacing = StartTenCollarSpacing
                    .EndTenCollarSpacing = EndTenCollarSpacing
                    .StartAtSeconds = Math.Round(.StartTenCollarSpacing / Math.Round(Convert.ToSingle(ShotDataFile.ShotHeader.SampleRate) / 1000, 3), 4)
                    .EndAtSeconds = Math.Round(.EndTenCollarSpacing / Math.Round(Convert.ToSingle(ShotDataFile.ShotHeader.SampleRate) / 1000, 3), 4)
                End With
                NewStart = StartTenCollarSpacing
                NewEnd = EndTenCollarSpacing
            End While
            Dim Final_RollingCalliperCount As Double
            Dim For_Acoustic_Velocity As Double
            Dim thisShotSignalIntervalSeconds As Double
            '
            Final_RollingCalliperCount = Math.Round(modRollingCalliperCount.CalculateRollingCalliperCount(shotSignal.DataStart, shotSignal.FluidKick, rollCalliperCountSpacings, TotalPasses), 3)
            ' The interval width in samples divided by the rounded rate gives the duration. The
            ' velocity is the count divided by that duration, doubled: 120 joints over 4 seconds
            ' gives 60.
            thisShotSignalIntervalSeconds = Convert.ToDouble(modADDCount.GetIntervalWidth(shotSignal.DataStart, shotSignal.FluidKick, shotSignal)) / Math.Round(Convert.ToSingle(ShotDataFile.ShotHeader.SampleRate) / 1000, 3)
            For_Acoustic_Velocity = (Final_RollingCalliperCount / thisShotSignalIntervalSeconds) * 2
            ' With absolute limits enabled, a velocity outside the minimum to maximum range
            ' rejects the count. For example, 60 fails a range of 20 to 55.
            If Overall_EnforceAbsoluteAcousticVelocityLimits Then
                If For_Acoustic_Velocity < Overall_MinAbsoluteAcousticVelocityLimits Or For_Acoustic_Velocity > Overall_MaxAbsoluteAcousticVelocityLimits Then
                    boolContinue = False
                End If
            End If
            Dim max_next_AverageAcousticVelocity As Double
            Dim min_next_AverageAcousticVelocity As Double
            ' A band around the initial midpoint: 15 % around 60 gives 51 to 69.
            If Overall_EnforceAverageAcousticVelocityLimits And initialSpacing_AverageAcousticVelocityMinimum > 0 Then
                min_next_AverageAcousticVelocity = ((100 - Overall_AverageAcousticVelocityVariancePercentage) / 100) * initialSpacing_AverageAcousticVelocityMinimum
                max_next_AverageAcousticVelocity = ((100 + Overall_AverageAcousticVelocityVariancePercentage) / 100) * initialSpacing_AverageAcousticVelocityMinimum
                ' With the band from the comment above, a velocity of 72 fails the 51 to 69 range.
                ' Either check failing sends the result down the fallback branch, even though
                ' windows were found.
                If For_Acoustic_Velocity < min_next_AverageAcousticVelocity Or For_Acoustic_Velocity > max_next_AverageAcousticVelocity Then
                    boolContinue = False
                End If
            End If
            If boolContinue Then
                ' On acceptance, the rolling count becomes the SmartShot count. Coverage, average
                ' hits and spread uniformity are computed from the same windows, and they are
                ' combined with the stored return time to give the confidence level.
                ShotDataFile.AnalysisInfo.AutoDetectedDepthCount = Final_RollingCalliperCount

                ShotDataFile.AnalysisInfo.AutoDetectedDepthSpacingCoverage = modADDCount.GetSpacingCoveragePercentage(shotSignal, shotSignal.DataStart, shotSignal.FluidKick, rollCalliperCountSpacings, TotalPasses)
                ShotDataFile.AnalysisInfo.AutoDetectedDepthAverageHits = modADDCount.GetAverageHits(shotSignal, shotSignal.DataStart, shotSignal.FluidKick, rollCalliperCountSpacings, TotalPasses, Hit_Tolerance_Joints)
                ShotDataFile.AnalysisInfo.AutoDetectedDepthSpreadUniformity = modADDCount.GetSpreadUniformity(shotSignal, shotSignal.DataStart, shotSignal.FluidKick, rollCalliperCountSpacings, TotalPasses)
                ShotDataFile.AnalysisInfo.AutoDetectedDepthConfidenceLevel = modADDCount.GetConfidenceLevel(ShotDataFile.AnalysisInfo.AutoDetectedDepthSpacingCoverage, ShotDataFile.AnalysisInfo.AutoDetectedDepthAverageHits, ShotDataFile.AnalysisInfo.AutoDetectedDepthSpreadUniformity, ShotDataFile.AnalysisInfo.ReturnTime)
            Else
                ' A rejected count gets the same fallback and "FAILED" text as when no first
                ' window is found.
                Select Case My.Settings.SmartShotCount_DefaultFailureMethod
                    Case "Peak-Based Count"
                        ShotDataFile.AnalysisInfo.AutoDetectedDepthCount = Math.Round(modADDCount.GetPeakBasedCount(shotSignal), 3)
                    Case Else
                        ShotDataFile.AnalysisInfo.AutoDetectedDepthCount = 0
                End Select
                ShotDataFile.AnalysisInfo.AutoDetectedDepthSpacingCoverage = 0
                ShotDataFile.AnalysisInfo.AutoDetectedDepthAverageHits = 0
                ShotDataFile.AnalysisInfo.AutoDetectedDepthSpreadUniformity = 0
                ShotDataFile.AnalysisInfo.AutoDetectedDepthConfidenceLevel = "FAILED"
                ShotDataFile.CalliperPoints = New Integer() {}
                ShotDataFile.CalliperPoints = Nothing
            End If
        End If
        ' This runs after every branch above. Whenever any window was found, all windows are
        ' stored as start/end pairs, even when a velocity check sent the count to the fallback.
        ' For example, windows (1005,1404) and (1404,1810) become [1005, 1404, 1404, 1810]. With
        ' no windows, CalliperPoints is Nothing.
        If TotalPasses = 0 Then
            ShotDataFile.CalliperPoints = Nothing
        Else
            Dim TotalPosts As Int32 = TotalPasses
            Dim m As Int32 = 0
            ReDim ShotDataFile.CalliperPoints(TotalPosts * 2 - 1)
            For t As Int32 = 0 To TotalPasses - 1
                ShotDataFile.CalliperPoints(m * 2) = rollCalliperCountSpacings(t).StartTenCollarSpacing
                ShotDataFile.CalliperPoints(m * 2 + 1) = rollCalliperCountSpacings(t).EndTenCollarSpacing
                m += 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Opens an .nrt file, fills in missing start and kick marks when allowed, runs the SmartShot
    ''' count, returns the results through the ByRef outputs, and rewrites the file with the new
    ''' analysis and calliper points. Returns "" on success, or a message otherwise. When the file
    ''' cannot be read, the outputs are left untouched and nothing is written.
    ''' </summary>
    Friend Function Wiz_PerformSmartShotCount(ByVal strCurrentFilePath As String, ByRef SmartShotCount As Double, ByRef ConfidenceNumber As Double, ByRef ConfidenceLevel As String, ByRef DataStart As Integer, ByRef FluidKick As Integer, ByRef ReturnTime As Double, ByRef ShotDateTime As Date, ByRef AcousticVelocity As Double, ByRef Pressure As Double, ByRef Temperature As Double, ByVal boolAutoDetectStarts As Boolean, ByVal boolAutoDetectKicks As Boolean) As String


        ' All tuning is read from My.Settings at call time. The PostInitial values go to both the
        ' first-window and the rolling searches, while the InitialSpacing velocity limits apply
        ' only to the first window.
        Dim Overall_FlipForward_NumPeaks As Int16 = My.Settings.SmartShotCount_PostInitial_FlipForward_NumPeaks
        Dim Overall_ForceSnap As Boolean = My.Settings.SmartShotCount_PostInitial_ForceSnap
        Dim Overall_EnsureTenCollars As Boolean = My.Settings.SmartShotCount_PostInitial_EnsureTenCollars
        Dim Overall_RollBackToTenCollars As Boolean = My.Settings.SmartShotCount_PostInitial_RollBackToTenCollars
        Dim Overall_MoveForwardToTenCollars As Boolean = My.Settings.SmartShotCount_PostInitial_MoveForwardToTenCollars
        Dim Overall_EnforceRollingTolerance As Boolean = My.Settings.SmartShotCount_PostInitial_EnforceRollingTolerance
        Dim Overall_RollingTolerance_Percentage As Single = My.Settings.SmartShotCount_PostInitial_RollingTolerance_Percentage
        Dim Overall_EnsureMinimumHits As Boolean = My.Settings.SmartShotCount_PostInitial_EnsureMinimumHits
        Dim Overall_MinimumHitsRequired As Int16 = My.Settings.SmartShotCount_PostInitial_MinimumHitsRequired
        Dim Overall_Hit_Tolerance_Joints As Single = My.Settings.SmartShotCount_PostInitial_Hit_Tolerance_Joints
        Dim Overall_Ensure_Equally_Sized_Collars As Boolean = My.Settings.SmartShotCount_PostInitial_Ensure_Equally_Sized_Collars
        Dim Overall_Equally_Sized_Collar_Tolerance_Percentage As Single = My.Settings.SmartShotCount_PostInitial_Equally_Sized_Collar_Tolerance_Percentage
        Dim InitialSpacing_EnforceAbsoluteAcousticVelocityLimits As Boolean = My.Settings.SmartShotCount_InitialSpacingOptions_EnforceAbsoluteAcousticVelocityLimits
        Dim InitialSpacing_EnforceAverageAcousticVelocityLimits As Boolean = My.Settings.SmartShotCount_InitialSpacingOptions_EnforceAverageAcousticVelocityLimits
        Dim InitialSpacing_MinAbsoluteAcousticVelocityLimits As Single = My.Settings.SmartShotCount_InitialSpacingOptions_MinAbsoluteAcousticVelocityLimits
        Dim InitialSpacing_MaxAbsoluteAcousticVelocityLimits As Single = My.Settings.SmartShotCount_InitialSpacingOptions_MaxAbsoluteAcousticVelocityLimits
        Dim InitialSpacing_AverageAcousticVelocityVariancePercentage As Single = My.Settings.SmartShotCount_InitialSpacingOptions_AverageAcousticVelocityVariancePercentage
        '
        Dim Overall_EnforceAbsoluteAcousticVelocityLimits As Boolean = My.Settings.SmartShotCount_EnforceAbsoluteAcousticVelocityLimits
        Dim Overall_EnforceAverageAcousticVelocityLimits As Boolean = My.Settings.SmartShotCount_EnforceAverageAcousticVelocityLimits
        Dim Overall_MinAbsoluteAcousticVelocityLimits As Single = My.Settings.SmartShotCount_MinAbsoluteAcousticVelocityLimits
        Dim Overall_MaxAbsoluteAcousticVelocityLimits As Single = My.Settings.SmartShotCount_MaxAbsoluteAcousticVelocityLimits
        Dim Overall_AverageAcousticVelocityVariancePercentage As Single = My.Settings.SmartShotCount_AverageAcousticVelocityVariancePercentage
        '
        Dim BaseSpacingOptions_FixedAcousticVelocity As Double = My.Settings.SmartShotCount_BaseSpacingOptions_FixedAcousticVelocity
        '
        Dim thisShotDataFile As New modAnalysisInfo.ShotFileInfo_type
        Dim strErrorMessage As String = ""
        thisShotDataFile.FileName = strCurrentFilePath
        Dim fileBytes() As Byte
        ' IsValidFileNRT reports problems through strErrorMessage, and a non-empty message returns
        ' at once with the file name prepended.
        fileBytes = modShotFile.IsValidFileNRT(thisShotDataFile.FileName, strErrorMessage)
        If strErrorMessage.Length > 0 Then
            Return String.Format("Problem opening data file ({0})!", thisShotDataFile.FileName) & vbNewLine & vbNewLine & strErrorMessage
        Else
            ' Of the two remaining outcomes, a result with no bytes is reported as an empty file
            ' and a null result as an open failure.
            If fileBytes IsNot Nothing Then
                '1. should have file bytes correctly read in
                If fileBytes.Length > 0 And strErrorMessage.Length = 0 Then
                    modShotFile.ParseFileBytes(fileBytes, thisShotDataFile, True)
                Else
                    strErrorMessage = String.Format("{0} - File is empty!", thisShotDataFile.FileName)
                    Return strErrorMessage
                End If
            Else
                strErrorMessage = String.Format("{0} - Problem opening data file!", thisShotDataFile.FileName)
                Return strErrorMessage
            End If
        End If
        ' The filter name saved in the file is reused for the band-pass stage of the count.
        Dim strFIRFilterVectorID As String = thisShotDataFile.AnalysisInfo.FilterName
        ' Auto-marking happens only when the file has no start (0 or below) and no kick after it.
        ' A file that already has a start keeps both marks, even if its kick is missing. For
        ' example, start 0 with kick 0 is auto-marked, but start 1200 with kick 0 is not.
        If thisShotDataFile.AnalysisInfo.DataStart <= 0 And thisShotDataFile.AnalysisInfo.FluidKick <= thisShotDataFile.AnalysisInfo.DataStart Then
            'Automatically Mark Start of Data from stored data file.
            If thisShotDataFile.AnalysisInfo.DataStart <= 0 And boolAutoDetectStarts Then
                Wiz_MarkStart_SingleDataFile(thisShotDataFile)
            End If

            'Automatically Mark Fluid-Kick from stored data file.
            If thisShotDataFile.AnalysisInfo.FluidKick <= thisShotDataFile.AnalysisInfo.DataStart And boolAutoDetectKicks Then
                ' The kick check is repeated after the start may have moved, so a kick is detected
                ' only if it still does not lie after the possibly new start. A method setting
                ' that is neither value leaves the kick unchanged.
                Dim FluidKickMethod As String
                FluidKickMethod = My.Settings.KickDetect_DetectionMethod
                Select Case FluidKickMethod
                    Case "SKFILTER"
                        Dim KickDetect_IgnoreAfterStartSK As Double
                        Dim KickDetect_BoundaryAfterStartSK As Double
                        Dim KickDetect_PercentOfMaxSK As Double
                        Dim KickDetect_WorkBackwardsSK As Boolean
                        Dim KickDetect_ZeroCrossingTypeSK As String
                        Dim KickDetect_ZeroLineElevationPercentageSK As Single
                        Dim KickDetect_MaxSignalToleranceSK As Single
                        Dim KickDetect_CheckForRepeats As Boolean
                        Dim KickDetect_RepeatSearchRadiusSecondsSK As Double
                        Dim KickDetect_RepeatSensitivitySK As Double
                        Dim KickDetect_LookAheadSK As Double
                        KickDetect_IgnoreAfterStartSK = My.Settings.KickDetect_IgnoreAfterStartSK
                        KickDetect_BoundaryAfterStartSK = My.Settings.KickDetect_BoundaryAfterStartSK
                        KickDetect_PercentOfMaxSK = My.Settings.KickDetect_PercentOfMaxSK
                        KickDetect_WorkBackwardsSK = My.Settings.KickDetect_WorkBackwardsSK
                        KickDetect_ZeroCrossingTypeSK = My.Settings.KickDetect_ZeroCrossingTypeSK
                        KickDetect_ZeroLineElevationPercentageSK = My.Settings.KickDetect_ZeroLineElevationPercentageSK
                        KickDetect_MaxSignalToleranceSK = My.Settings.KickDetect_MaxSignalToleranceSK
                        KickDetect_CheckForRepeats = My.Settings.KickDetect_CheckForRepeats
                        KickDetect_RepeatSearchRadiusSecondsSK = My.Settings.KickDetect_RepeatSearchRadiusSecondsSK
                        KickDetect_RepeatSensitivitySK = My.Settings.KickDetect_RepeatSensitivitySK
                        KickDetect_LookAheadSK = My.Settings.KickDetect_LookAheadSK
                        Wiz_DetectFluidKickSK_SingleDataFile(thisShotDataFile, KickDetect_IgnoreAfterStartSK, KickDetect_BoundaryAfterStartSK, KickDetect_PercentOfMaxSK, KickDetect_WorkBackwardsSK, KickDetect_ZeroCrossingTypeSK, KickDetect_ZeroLineElevationPercentageSK, KickDetect_MaxSignalToleranceSK, KickDetect_CheckForRepeats, KickDetect_RepeatSearchRadiusSecondsSK, KickDetect_RepeatSensitivitySK, KickDetect_LookAheadSK)
                    Case "AUTOGAINED"
                        Dim KickDetect_IgnoreAfterStartAG As Double
                        Dim KickDetect_BoundaryAfterStartAG As Double
                        Dim KickDetect_PercentofMaxAG As Double
                        Dim KickDetect_WorkBackwardsAG As Boolean
                        Dim KickDetect_ZeroCrossingTypeAG As String
                        Dim KickDetect_MultipleAG As Int16
                        Dim KickDetect_SignificantPeakPercentAG As Double
                        Dim KickDetect_LookAheadAG As Double
                        KickDetect_IgnoreAfterStartAG = My.Settings.KickDetect_IgnoreAfterStartAG
                        KickDetect_BoundaryAfterStartAG = My.Settings.KickDetect_BoundaryAfterStartAG
                        KickDetect_PercentofMaxAG = My.Settings.KickDetect_PercentofMaxAG
                        KickDetect_WorkBackwardsAG = My.Settings.KickDetect_WorkBackwardsAG
                        KickDetect_ZeroCrossingTypeAG = My.Settings.KickDetect_ZeroCrossingTypeAG
                        KickDetect_MultipleAG = My.Settings.KickDetect_MultipleAG
                        KickDetect_SignificantPeakPercentAG = My.Settings.KickDetect_SignificantPeakPercentAG
                        KickDetect_LookAheadAG = My.Settings.KickDetect_LookAheadAG
                        Wiz_DetectFluidKickAG_SingleDataFile(thisShotDataFile, KickDetect_IgnoreAfterStartAG, KickDetect_BoundaryAfterStartAG, KickDetect_PercentofMaxAG, KickDetect_WorkBackwardsAG, KickDetect_ZeroCrossingTypeAG, KickDetect_MultipleAG, KickDetect_SignificantPeakPercentAG, KickDetect_LookAheadAG)
                End Select
            End If
        End If
        ' Start, kick and return time are read out before counting, because the counting step does
        ' not change them.
        DataStart = thisShotDataFile.AnalysisInfo.DataStart
        FluidKick = thisShotDataFile.AnalysisInfo.FluidKick
        ReturnTime = thisShotDataFile.AnalysisInfo.ReturnTime
        ' The trimmed UWI and well name are passed to the counting step along with the settings.
        Dim strUWI As String = thisShotDataFile.ShotHeader.Well.UWI.Trim
        Dim strWellName As String = thisShotDataFile.ShotHeader.Well.Name.Trim
        Wiz_PerformSmartShotCounts_SingleDataFile(thisShotDataFile, boolAutoDetectStarts, boolAutoDetectKicks, strFIRFilterVectorID, Overall_FlipForward_NumPeaks, Overall_ForceSnap, Overall_EnsureTenCollars, Overall_RollBackToTenCollars, Overall_MoveForwardToTenCollars, Overall_EnforceRollingTolerance, Overall_RollingTolerance_Percentage, Overall_EnsureMinimumHits, Overall_MinimumHitsRequired, Overall_Hit_Tolerance_Joints, Overall_Ensure_Equally_Sized_Collars, Overall_Equally_Sized_Collar_Tolerance_Percentage, InitialSpacing_EnforceAbsoluteAcousticVelocityLimits, InitialSpacing_EnforceAverageAcousticVelocityLimits, InitialSpacing_MinAbsoluteAcousticVelocityLimits, InitialSpacing_MaxAbsoluteAcousticVelocityLimits, InitialSpacing_AverageAcousticVelocityVariancePercentage, strUWI, strWellName, Overall_EnforceAbsoluteAcousticVelocityLimits, Overall_EnforceAverageAcousticVelocityLimits, Overall_MinAbsoluteAcousticVelocityLimits, Overall_MaxAbsoluteAcousticVelocityLimits, Overall_AverageAcousticVelocityVariancePercentage, BaseSpacingOptions_FixedAcousticVelocity)
        SmartShotCount = thisShotDataFile.AnalysisInfo.AutoDetectedDepthCount
        ' The confidence number is derived from the three quality percentages the count left
        ' behind, including the zeros a fallback sets.
        ConfidenceNumber = modADDCount.GetConfidenceLevelNumber(thisShotDataFile.AnalysisInfo.AutoDetectedDepthSpacingCoverage, thisShotDataFile.AnalysisInfo.AutoDetectedDepthAverageHits, thisShotDataFile.AnalysisInfo.AutoDetectedDepthSpreadUniformity)
        ConfidenceLevel = thisShotDataFile.AnalysisInfo.AutoDetectedDepthConfidenceLevel
        ShotDateTime = thisShotDataFile.ShotHeader.Time.DateTime
        Pressure = thisShotDataFile.Pressure
        Temperature = thisShotDataFile.Temperature
        ' This is the same velocity rule as the charts: the count divided by the return time,
        ' doubled, or 0 when the return time or header rate is not positive.
        If ReturnTime > 0 And thisShotDataFile.ShotHeader.SampleRate > 0 Then
            AcousticVelocity = ((SmartShotCount / ReturnTime) * 2)
        Else
            AcousticVelocity = 0
        End If
        'write the analysis results back to the data file
        Try
            ' The file is rebuilt from its parsed parts, now including analysis and calliper
            ' points, and overwritten in place. A write error becomes the returned message, while
            ' the ByRef results above are already set.
            Dim tempFileBytes() As Byte = modBinaryFunctions.CreateBinaryFileBytesNRT(thisShotDataFile.DeviceInfo, thisShotDataFile.Coefficients, thisShotDataFile.ShotHeader, thisShotDataFile.JustShotDataBytes, thisShotDataFile.DataSamples, True, thisShotDataFile.AnalysisInfo, True, thisShotDataFile.CalliperPoints)
            My.Computer.FileSystem.WriteAllBytes(thisShotDataFile.FileName, tempFileBytes, False)
        Catch ex As Exception
            strErrorMessage = String.Format("Unable to update file ({0})!", thisShotDataFile.FileName) & vbNewLine & vbNewLine & ex.Message
        End Try
        Return strErrorMessage
    End Function

    ''' <summary>
    ''' Takes a short calibration-log recording on the gauge and polls until the first valid
    ''' pressure and temperature reading appears, the shot goes idle, or time runs out. The reading
    ''' is converted with the gauge's calibration coefficients, and the recording block is then
    ''' freed. Returns "" when a reading was obtained, and a message otherwise. Any runtime error
    ''' jumps to L0 and returns Err.Description.
    ''' </summary>
    Friend Function Wiz_GetCurrentPressure(ByVal numShotLengthSeconds As Double, ByRef ConnectedSerialPort As SerialPort, ByRef ReadingDateTime As Date, ByRef CurrentPressure_kPa As Double, ByRef CurrentTemperature_Celsius As Double) As String
        '
        On Error GoTo L0
        '
        Dim TotalReadings As Int32
        Dim strErrorMessage As String = ""
        ' A busy or unreachable gauge returns "Busy!" before anything is allocated.
        If Wiz_IsBusyS2S(ConnectedSerialPort) Then
            strErrorMessage = String.Format("Busy!")
            Return strErrorMessage
        End If
        '
        Dim CoefficientBlockID As UInt16 = 0
        Dim CoefficientInfo As modCoefficients.CalibrationCoeffients_Type
        CoefficientInfo = modCoefficients.GetCoefficients(ConnectedSerialPort, CoefficientBlockID)
        ' A coefficient header version of 0 or below is treated as the coefficients not being
        ' available. They are needed to convert raw counts.
        If CoefficientInfo.CoefficientHeaderVersion <= 0 Then
            strErrorMessage = "Unable to retrieve calibration coefficents - please try again!"
            Return strErrorMessage
        End If
        '
        Dim StopWatch As Stopwatch
        Dim PrimaryLoopCount As Int32 = 0
        Dim SecondaryLoopCount As Int32
        Dim address As UInt32
        Dim AllocateShotLogPacket As modAcousticShot.ManualShotCommand_Type
        Dim AllocateShotLogResponse As modAcousticShot.ManualShotResponse_Type
        Dim CommandSuccessful As Boolean
        Dim ReadInfo As modRead.FFSReadResponse_Type
        Dim ReadCommandInfo As modRead.FFSReadCommand_Type
        Dim iByte As UInt16
        Dim Pressure As Integer
        Dim Temperature As Integer
        Dim LastAction As String = ""
        Dim PressureTemperatureString As String = ""
        Dim ExtractedDateTime As String = ""
        Dim prevElapsedMilliseconds As Int32 = 0
        Dim elapsedMilliseconds As Int32 = 0
        Dim StatusPressure, StatusTemperature As Double
        Dim iReading As Int32 = 0
        Dim currentElapsedMilliseconds As Int32 = 0
        Dim ReceivedPacketAckCRC As UInt16
        Dim AcknowledgementCRC As UInt16
        ' The stopwatch starts before the shot command is sent, so the timeout below includes
        ' command time.
        StopWatch = New Stopwatch
        StopWatch.Reset()
        StopWatch.Start()
        AllocateShotLogPacket = New modAcousticShot.ManualShotCommand_Type
        AllocateShotLogResponse = New modAcousticShot.ManualShotResponse_Type
        CommandSuccessful = False
        ReadInfo = New modRead.FFSReadResponse_Type
        ReadCommandInfo = New modRead.FFSReadCommand_Type
        iByte = 0
        address = 0
        PressureTemperatureString = ""
        ExtractedDateTime = ""
        SecondaryLoopCount = 0
        PrimaryLoopCount = 0
        StatusPressure = 0
        StatusTemperature = 0
        ' The requested length is rounded to whole seconds before it goes into the manual shot
        ' command, and the recording is tagged as a calibration log.
        modAcousticShot.Init_ManualShotCommand(AllocateShotLogPacket, modPackets.FFSDataType_Type.CALIBRATION_LOG, Math.Round(numShotLengthSeconds), "", "", "Surface Pressure and Temperature Query")
        AllocateShotLogResponse.SentPacket = modAcousticShot.ToBytes_ManualShotCommand(AllocateShotLogPacket, True)
        AllocateShotLogResponse.ReceivedPacket = modPackets.GetPacket(ConnectedSerialPort, My.Settings.TOMS_ManualShot, CType(My.Settings.TA_ManualShot, UInt16), My.Settings.PBMS_ManualShot, My.Settings.PAMS_ManualShot, CommandSuccessful, strErrorMessage, AllocateShotLogResponse.SentPacket, ReceivedPacketAckCRC, AcknowledgementCRC)
        If CommandSuccessful Then
            AllocateShotLogResponse = modAcousticShot.Parse_ManualShotCommand(AllocateShotLogResponse.SentPacket, AllocateShotLogResponse.ReceivedPacket, AllocateShotLogPacket.CRC, ReceivedPacketAckCRC, AcknowledgementCRC)
            ' Negative block values are error codes: -1 means no space, -2 busy and -3 invalid
            ' type. Any other value is the allocated block, which is freed later.
            Select Case AllocateShotLogResponse.Block.Value
                Case Is = -1
                    strErrorMessage = String.Format("Unable to Allocate a space to store the calibration log!")
                    Return strErrorMessage
                Case Is = -2
                    strErrorMessage = String.Format("Busy!")
                    Return strErrorMessage
                Case Is = -3
                    strErrorMessage = String.Format("Invalid shot type!")
                    Return strErrorMessage
            End Select
            ' The rounded shot length is saved to settings and persisted at once.
            My.Settings.CalibrationShotLength = CUInt(Math.Round(numShotLengthSeconds))
            My.Settings.Save()
            ' Polling stops five seconds after the requested length. For example, a 10-second shot
            ' gives a 15000 ms limit.
            Dim timeoutThreshold As UInt32 = CInt(Math.Round((numShotLengthSeconds + 5) * 1000))
            Dim boolShotComplete As Boolean = False

            Dim readStatusCommand As modReadStatus.ReadStatusCommand_Type = New modReadStatus.ReadStatusCommand_Type()
            Dim readStatusResponse As modReadStatus.ReadStatusResponse_Type = New modReadStatus.ReadStatusResponse_Type()
            Dim readItemsRead As UInt16 = 0
            Dim readReadingRead As UInt16 = 0
            ' Each pass reads the status and, when readings exist, fetches only the newest one.
            ' The loop ends on the first valid reading, when the shot reports idle, or at the
            ' timeout.
            While boolShotComplete = False And StopWatch.ElapsedMilliseconds <= timeoutThreshold
                iReading = StopWatch.ElapsedMilliseconds
                modReadStatus.Init_ReadStatusCommand(readStatusCommand)
                readStatusResponse.SentPacket = modReadStatus.ToBytes_ReadStatusCommand(readStatusCommand, True)
                readStatusResponse.ReceivedPacket = modPackets.GetPacket(ConnectedSerialPort, My.Settings.TOMS_ReadStatus, CType(My.Settings.TA_ReadStatus, UInt16), My.Settings.PBMS_ReadStatus, My.Settings.PAMS_ReadStatus, CommandSuccessful, strErrorMessage, readStatusResponse.SentPacket, ReceivedPacketAckCRC, AcknowledgementCRC)
                If CommandSuccessful Then

                    readStatusResponse = modReadStatus.Parse_ReadStatusCommand(readStatusResponse.SentPacket, readStatusResponse.ReceivedPacket, readStatusCommand.CRC, ReceivedPacketAckCRC, AcknowledgementCRC)
                    currentElapsedMilliseconds = StopWatch.ElapsedMilliseconds

                    readReadingRead = readStatusResponse.Shot.ReadingCount
                    ' Readings are 12-byte records starting at offset 136. The newest of n
                    ' readings starts at 136 + (n - 1) × 12, so n = 3 gives 160. The read is
                    ' issued only while all n records fit within DeviceBlockSize.
                    If readReadingRead >= 1 And (136 + (readReadingRead * 12)) <= My.Settings.DeviceBlockSize Then
                        modRead.Init_FFSReadCommand(ReadCommandInfo, _
                            12, _
                            CType(readStatusResponse.Shot.Last.Value, UInt16), _
                            CType(((136 + ((readReadingRead - 1) * 12))), UInt32))

                        ReadInfo.SentPacket = modRead.ToBytes_FFSReadCommand(ReadCommandInfo, True)
                        ReadInfo.ReceivedPacket = modPackets.GetPacket(ConnectedSerialPort, My.Settings.TOMS_FFSRead, CType(My.Settings.TA_FFSRead, UInt16), My.Settings.PBMS_FFSRead, My.Settings.PAMS_FFSRead, CommandSuccessful, strErrorMessage, ReadInfo.SentPacket, ReceivedPacketAckCRC, AcknowledgementCRC)
                        If CommandSuccessful Then
                            ReadInfo = modRead.Parse_FFSReadCommand(ReadInfo.SentPacket, ReadInfo.ReceivedPacket, ReadCommandInfo.CRC, ReceivedPacketAckCRC, AcknowledgementCRC)
                            ' Only a full 12-byte reply is parsed: a 4-byte time, then pressure
                            ' and temperature as 32-bit integers, read in turn as iByte advances.
                            If ReadInfo.Length = 12 Then
                                iByte = 0
                                Dim ReadDateTime As modPackets.TimeDate_Type
                                ReadDateTime.Value = modBinaryFunctions.ReadBinaryUInt32(ReadInfo.BlockData, iByte)
                                ' The time is a count of seconds since the module's fixed epoch,
                                ' added as whole minutes and then the leftover seconds. For
                                ' example, 125 becomes +2 minutes and +5 seconds.
                                ReadDateTime.DateTime = DateAdd(DateInterval.Minute, CType(ReadDateTime.Value, Long) \ 60, New DateTime(2006, 1, 1))
                                ReadDateTime.DateTime = DateAdd(DateInterval.Second, CType((ReadDateTime.Value Mod 60), Double), ReadDateTime.DateTime)
                                Pressure = modBinaryFunctions.ReadBinaryInt32(ReadInfo.BlockData, iByte)
                                Temperature = modBinaryFunctions.ReadBinaryInt32(ReadInfo.BlockData, iByte)
                                ' Raw pressure or temperature values of -1 are treated as missing,
                                ' so that record is skipped and polling continues.
                                If ReadDateTime.Value <> UInt64.MaxValue And Pressure <> -1 And Temperature <> -1 Then
                                    ReadingDateTime = ReadDateTime.DateTime
                                    CurrentPressure_kPa = modCoefficients.CalculateGaugePressure(Pressure, Temperature, CoefficientInfo)
                                    CurrentTemperature_Celsius = modCoefficients.CalculateGaugeTemperature(Temperature, CoefficientInfo)
                                    ' PrimaryLoopCount counts accepted readings. Because the loop
                                    ' exits on the first one, it ends at 0 or 1.
                                    PrimaryLoopCount += 1

                                    Exit While
                                    '*******************************************************************************************************
                                End If
                            End If
                        End If
                    End If
                End If
                Application.DoEvents()
                ' This is checked after every pass: once the gauge reports idle, polling stops
                ' whether or not a reading was found.
                If readStatusResponse.Shot.State = modAcousticShot.ShotState_Enum.ShotState_Idle Then
                    boolShotComplete = True
                    Exit While
                End If
            End While
            StopWatch.Stop()
            ' The calibration-log block is freed after polling, whatever the outcome. A failed
            ' erase message takes precedence over the reading result.
            strErrorMessage = Wiz_EraseBlock(AllocateShotLogResponse.Block.Value, ConnectedSerialPort)
            If strErrorMessage.Length = 0 Then
                ' With the block freed, the result depends only on whether a reading was accepted.
                If PrimaryLoopCount >= 1 Then
                    strErrorMessage = ""
                Else
                    strErrorMessage = "Query failed!  Please try again."
                End If
            End If
        End If
        StopWatch = Nothing
        Return strErrorMessage
L0:
        strErrorMessage = Err.Description
        Return strErrorMessage
    End Function

    ''' <summary>
    ''' Builds a one-segment schedule of TotalShots shots, ShotSpacing minutes apart, starting at
    ''' ScheduleStartTime. The end time is recomputed as start + (TotalShots - 1) × ShotSpacing
    ''' minutes, so ScheduleEndTime does not affect the segment. For example, 4 shots 15 minutes
    ''' apart end 45 minutes after the start.
    ''' </summary>
    Private Function CreateLinearScheduleSegments(ByVal ScheduleStartTime As Date, ByVal ScheduleEndTime As Date, ByVal TotalShots As UInt16, ByVal ShotLength As UInt16, ByVal ShotSpacing As UInt16) As modSchedule.ScheduleSegment_Type()
        Dim ScheduleSegments() As modSchedule.ScheduleSegment_Type
        ScheduleSegments = New modSchedule.ScheduleSegment_Type() {}
        '
        Dim ScheduleTimeDiffMinutes As UInt64
        ReDim ScheduleSegments(0)
        Dim startTime, endTime As Date
        startTime = ScheduleStartTime
        endTime = ScheduleEndTime
        ScheduleTimeDiffMinutes = CType(DateDiff(DateInterval.Minute, startTime, endTime), Decimal)
        endTime = DateAdd(DateInterval.Minute, CType(((TotalShots - 1) * ShotSpacing), Double), startTime)
        With ScheduleSegments(0)
            .StartTime.DateTime = startTime
            ' Both times are also kept as whole seconds since the module's fixed epoch, which is
            ' the form written to the device.
            .StartTime.Value = DateDiff(DateInterval.Second, New DateTime(2006, 1, 1), .StartTime.DateTime)
            .EndTime.DateTime = endTime
            .EndTime.Value = DateDiff(DateInterval.Second, New DateTime(2006, 1, 1), .EndTime.DateTime)
            .Count = TotalShots
            .ShotTypeValue = 0  'Quick Shot or Full Shot?
            .ShotType = modPackets.FFSDataType_Type.ACOUSTIC_SHOT
            .ShotLength = ShotLength
        End With
        Return ScheduleSegments
    End Function

    ''' <summary>
    ''' Replaces the gauge's schedule with one that carries the new UWI and well name. It allocates
    ''' a schedule block, writes a header plus a single one-shot segment starting now, flags the
    ''' block, erases every other schedule block and restarts the shot schedule. Returns "" on
    ''' success, or a message for the first step that failed.
    ''' </summary>
    Friend Function Wiz_UploadNewWellInfo(ByRef ConnectedSerialPort As SerialPort, ByVal strUWI As String, ByVal strWellName As String) As String
        Dim AllocCommand As modAlloc.AllocCommand_Type
        Dim AllocResponse As modAlloc.AllocResponse_Type
        Dim CommandSuccessful As Boolean
        Dim LastAction As String = ""
        Dim AcknowledgementCRC As UInt16
        Dim ReceivedPacketAckCRC As UInt16
        '
        Dim ScheduleHeader As modSchedule.ScheduleHeader_Type
        Dim ScheduleDataLength As UInt16
        Dim NewBlockID As UInt16
        Dim TotalSegments As UInt16
        Dim ScheduleSegments() As modSchedule.ScheduleSegment_Type
        Dim ScheduleDataBytes() As Byte
        Dim address As UInt16
        Dim SpeakerHealth As String


        '
        AllocCommand = New modAlloc.AllocCommand_Type
        modAlloc.Init_AllocCommand(AllocCommand, modPackets.FFSDataType_Type.SCHEDULE)
        AllocResponse = New modAlloc.AllocResponse_Type
        AllocResponse.SentPacket = modAlloc.ToBytes_AllocCommand(AllocCommand, True)
        CommandSuccessful = False
        AllocResponse.ReceivedPacket = modPackets.GetPacket(ConnectedSerialPort, My.Settings.TOMS_FFSAlloc, CType(My.Settings.TA_FFSAlloc, UInt16), My.Settings.PBMS_FFSAlloc, My.Settings.PAMS_FFSAlloc, CommandSuccessful, LastAction, AllocResponse.SentPacket, ReceivedPacketAckCRC, AcknowledgementCRC)
        '****************************UNABLE TO ALLOCATE NEW BLOCK****************************
        If CommandSuccessful Then
            AllocResponse = modAlloc.Parse_AllocCommand(AllocResponse.SentPacket, AllocResponse.ReceivedPacket, AllocCommand.CRC, ReceivedPacketAckCRC, AcknowledgementCRC)
            ' A block value of -1 from the allocate command means no free block.
            If AllocResponse.Block.Value = -1 Then
                CommandSuccessful = False
                Return "There was no room to allocate a new block!"
            End If
        Else
            Return "Block Allocation Failed!  Please try again."
        End If
        ''****************************WRITE NEW SCHEDULE TO BLOCK***************
        ScheduleDataLength = 0
        NewBlockID = CType(AllocResponse.Block.Value, UInt16)
        TotalSegments = 0
        ScheduleSegments = New modSchedule.ScheduleSegment_Type() {}
        ScheduleDataLength = 1
        '
        ScheduleSegments = CreateLinearScheduleSegments(Now, Now, ScheduleDataLength, 1, 1)
        TotalSegments = 1
        '
        ScheduleDataBytes = New Byte() {}
        ' The buffer is a 76-byte header plus 14 bytes per segment, so 90 bytes for the single
        ' segment.
        ReDim ScheduleDataBytes(76 + (TotalSegments * 14) - 1)
        '
        ScheduleHeader = New modSchedule.ScheduleHeader_Type
        ScheduleHeader.Well.UWI = strUWI
        ScheduleHeader.Well.Name = strWellName
        ScheduleHeader.StartTime.DateTime = Now
        ScheduleHeader.StartTime.Value = DateDiff(DateInterval.Second, New DateTime(2006, 1, 1), ScheduleHeader.StartTime.DateTime)
        ScheduleHeader.EndTime.DateTime = Now
        ScheduleHeader.EndTime.Value = DateDiff(DateInterval.Second, New DateTime(2006, 1, 1), ScheduleHeader.EndTime.DateTime)
        ScheduleHeader.TotalCount = ScheduleDataLength
        ' Header layout: the UWI at offset 0 and the well name at 32, each space-padded to 32
        ' characters and UTF-8 encoded, then the start time at 64, the end time at 68 and the
        ' total count at 72.
        System.Text.Encoding.UTF8.GetBytes(ScheduleHeader.Well.UWI.PadRight(32, " ")).CopyTo(ScheduleDataBytes, 0)
        System.Text.Encoding.UTF8.GetBytes(ScheduleHeader.Well.Name.PadRight(32, " ")).CopyTo(ScheduleDataBytes, 32)
        BitConverter.GetBytes(ScheduleHeader.StartTime.Value).CopyTo(ScheduleDataBytes, 64)
        BitConverter.GetBytes(ScheduleHeader.EndTime.Value).CopyTo(ScheduleDataBytes, 68)
        BitConverter.GetBytes(ScheduleHeader.TotalCount).CopyTo(ScheduleDataBytes, 72)
        '
        address = 76
        ' Each 14-byte segment holds the start and end times in 4 bytes each, then the count, shot
        ' type value and shot length in 2 bytes each, at the offsets shown.
        For i As UInt16 = 0 To TotalSegments - 1
            With ScheduleSegments(i)
                BitConverter.GetBytes(.StartTime.Value).CopyTo(ScheduleDataBytes, address)
                BitConverter.GetBytes(.EndTime.Value).CopyTo(ScheduleDataBytes, address + 4)
                BitConverter.GetBytes(.Count).CopyTo(ScheduleDataBytes, address + 4 + 4)
                BitConverter.GetBytes(.ShotTypeValue).CopyTo(ScheduleDataBytes, address + 4 + 4 + 2)
                BitConverter.GetBytes(.ShotLength).CopyTo(ScheduleDataBytes, address + 4 + 4 + 2 + 2)
                address += 14
            End With
        Next
        CommandSuccessful = modWrite.WriteLongBlock(NewBlockID, ConnectedSerialPort, 4, ScheduleDataBytes, ScheduleDataBytes.Length, LastAction, CommandSuccessful)
        If CommandSuccessful Then
            ' The block header flag is set only after the data write has succeeded.
            If Not modWrite.WriteBlockHeaderFlag(NewBlockID, ConnectedSerialPort, False, True) Then
                LastAction = "Unable to upload new well information!  Please try again."
                Return LastAction
            End If
            ' Older schedule blocks are erased only after the new one is written and flagged, so
            ' the new block exists before the old ones are removed.
            SpeakerHealth = Wiz_EraseExistingScheduleBlocks(ConnectedSerialPort, NewBlockID)
            If SpeakerHealth.Length = 0 Then
                ' The schedule is restarted only when every old block was erased.
                If Not modRestartSchedule.RestartShotSchedule(ConnectedSerialPort) Then
                    LastAction = "Unable to restart the shot schedule!  Please try again."
                    Return LastAction
                End If
            Else
                LastAction = "Unable to upload new well information!  Please try again."
                Return LastAction
            End If
        Else
            LastAction = "Unable to upload new well information!  Please try again."
            Return LastAction
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Erases every SCHEDULE block except CurrentBlockID, working from the end of the found list
    ''' back to the start. It stops at the first failure and returns that message, and returns ""
    ''' when every erase succeeds or no block was found.
    ''' </summary>
    Private Function Wiz_EraseExistingScheduleBlocks(ByRef ConnectedSerialPort As SerialPort, ByVal CurrentBlockID As UInt16) As String
        Wiz_EraseExistingScheduleBlocks = ""
        Dim FFSFindList() As modPackets.FFSHandle_Type
        Dim ListType As Object
        Dim m As UInt16 = 0
        Dim LastActionString As String = ""
        m = 0
        ListType = modPackets.FFSDataType_Type.SCHEDULE
        FFSFindList = modFind.GetBlocks(ListType, ConnectedSerialPort)
        If FFSFindList IsNot Nothing Then
            If FFSFindList.Length > 0 Then
                For dblBlockID As Int16 = FFSFindList.Length - 1 To 0 Step -1
                    If CurrentBlockID <> FFSFindList(dblBlockID).Value Then
                        LastActionString = Wiz_EraseBlock(CType(FFSFindList(dblBlockID).Value, UInt16), ConnectedSerialPort)
                        If LastActionString.Length > 0 Then
                            Exit For
                        End If
                    End If
                Next

            End If
        End If
        Return LastActionString
    End Function

    ''' <summary>
    ''' Downloads one shot block into a new .nrt file. On success, strFilePathName (passed in as the
    ''' folder prefix) comes back as the full file path, and the result is "". On failure the path
    ''' is reset to the prefix and the result holds the message. If the block flag cannot be set
    ''' afterwards, the file stays saved, but the path is reset and a message is returned.
    ''' </summary>
    Friend Function Wiz_DownloadNRT(ByRef ConnectedSerialPort As SerialPort, ByVal DownloadBlockID As Int16, ByRef strFilePathName As String, ByVal fMainForm As Form) As String
        Dim ShotInfo As modAcousticShot.ShotHeader_Type = Nothing
        Dim dblAttempt As UInt16
        Dim SaveErrorMessage As String
        '
        Dim DefaultDeviceBlockID As Int16
        Wiz_DownloadNRT = ""
        DefaultDeviceBlockID = 0
        '
        Dim DeviceInfo As modDevicePersonalization.DevicePersonalization_Type
        ' Personalization data and coefficients are read with block ID 0 and embedded in the file,
        ' so a gauge that lacks either cannot produce an .nrt file.
        DeviceInfo = modDevicePersonalization.GetPersonalizationInfo(ConnectedSerialPort, DefaultDeviceBlockID)
        If DeviceInfo.InfoSaveVersion < 1 Then
            Wiz_DownloadNRT = "Unable to retrieve valid Device Personalization data!" & vbNewLine & vbNewLine & _
            "Please upload some data to the Device Personalization Block and try again."
            Exit Function
        End If
        '
        Dim Coefficients As modCoefficients.CalibrationCoeffients_Type
        Coefficients = modCoefficients.GetCoefficients(ConnectedSerialPort, DefaultDeviceBlockID)
        If Coefficients.CoefficientHeaderVersion < 1 Then
            Wiz_DownloadNRT = "Unable to retrieve valid Calibration Coefficients data!" & vbNewLine & vbNewLine & _
            "Please upload some data to the Calibration Coefficients Block and try again."
            Exit Function
        End If
        '
        Dim ErrorMessage As String = ""
        SaveErrorMessage = ""
        Dim ShotSaved As Boolean = False
        Dim strFilePathPrefix As String = strFilePathName
        ' The path is reset to the prefix before each attempt, because Wiz_SaveFileAsNRT appends
        ' the file name to it ByRef.
        For dblAttempt = 1 To My.Settings.MaximumSaveAttemptsManualShotNRT
            strFilePathName = strFilePathPrefix
            If Wiz_SaveFileAsNRT(Coefficients, DeviceInfo, strFilePathName, DownloadBlockID, SaveErrorMessage, dblAttempt, fMainForm, ConnectedSerialPort, True) Then
                Application.DoEvents()
                'The NRT conversion flag is not set here; it is left for after shot processing.
                If modWrite.WriteBlockHeaderFlag(DownloadBlockID, ConnectedSerialPort, True, False) = False Then
                    SaveErrorMessage = "Error occurred while modifying acoustic data Block Header flag!"
                    Wiz_DownloadNRT = SaveErrorMessage
                    strFilePathName = strFilePathPrefix
                End If
                ' ShotSaved is set even when the flag update failed, so no further save attempt is
                ' made in that case.
                ShotSaved = True
                Exit For
            End If
        Next
        If ShotSaved = False Then
            Wiz_DownloadNRT = SaveErrorMessage
            strFilePathName = strFilePathPrefix
        End If
    End Function

    ''' <summary>
    ''' Validates a shot block on the gauge, reads and decodes its samples, writes them to an .nrt
    ''' file with empty analysis, and re-validates the file from disk. Returns True only after that
    ''' validation passes. Each failure sets strErrorMessage, and a file that fails validation is
    ''' deleted.
    ''' </summary>
    Private Function Wiz_SaveFileAsNRT(ByVal Coefficients As modCoefficients.CalibrationCoeffients_Type, ByVal DeviceInfo As modDevicePersonalization.DevicePersonalization_Type, ByRef strFilePathName As String, ByVal BlockID As UInt16, ByRef strErrorMessage As String, ByVal AttemptNumber As UInt16, ByRef fMainForm As Form, ByRef ConnectedSerialPort As SerialPort, ByVal boolDetermineFileName As Boolean) As Boolean
        Dim FinalErrorMessage As String
        Dim UWIPart As String
        Dim DateTimePart As Date
        Dim StartPath As String
        Dim j As Int32
        Dim FailureCause As Boolean = False
        Dim FFSInfo As modRead.FFSHeader_Type
        Dim overallSuccessful As Boolean = False
        Dim sdSamples() As Integer
        Dim MemoryBanks() As Byte
        '
        If BlockID < 0 Or BlockID > My.Settings.TotalDeviceBlocks - 1 Then
            strErrorMessage = String.Format("Block ID: {0:###,##0}" & "There is currently no record of this Block ID!!", BlockID)
            Return False
        End If
        'get block header
        'make sure that Allocated, Completed, data type = "acoustic shot" and other info checks out 
        'in block header acknowledgement....if not then don't waste the user's time....just pop out with the message
        FFSInfo = modRead.ReadBlockHeader(BlockID, ConnectedSerialPort)
        ' The header checks run in order, each with its own message: header readable,
        ' acoustic-shot data type, still allocated, recording completed. These checks come before
        ' the long data read.
        If FFSInfo.SuccessfulHeaderRetrieval = False Then
            strErrorMessage = String.Format("Unable to retrieve header data for Block {0:###,##0}!", BlockID)
            Return False
        Else
            If FFSInfo.DataType <> modPackets.FFSDataType_Type.ACOUSTIC_SHOT Then
                strErrorMessage = String.Format("Block {0:###,##0} does not contain Acoustic Shot data!", BlockID)
                Return False
            Else
                If FFSInfo.Allocated = False Then
                    strErrorMessage = String.Format("Block {0:###,##0} has been de-Allocated!", BlockID)
                    Return False
                Else
                    If FFSInfo.Completed = False Then
                        strErrorMessage = String.Format("Block {0:###,##0} - recording has not been completed!", BlockID)
                        Return False
                    End If
                End If
            End If
        End If
        'get shot device information & data length info so we can save it in the file
        'make sure total number of segments and other info checks out
        'and make sure that data can be read..... in shot information block packet....if not, again, don't waste user's time, just pop out with the message
        Application.DoEvents()
        Dim ShotInfo As modAcousticShot.ShotHeader_Type = modAcousticShot.ReadAcousticShotHeader(BlockID, ConnectedSerialPort)
        If ShotInfo.boolReadSuccessful = False Then
            strErrorMessage = String.Format("Block {0:###,##0} - unable to successfully retrieve Shot Header!", BlockID)
            Return False
        Else
            ' A header with no sample segments or a non-positive rate cannot be decoded, so the
            ' block is rejected before its bytes are read.
            If ShotInfo.TotalSampleSegments = 0 Or ShotInfo.SampleRate <= 0 Then
                strErrorMessage = String.Format("Block {0:###,##0} - does not contain any valid compressed Acoustic Shot Data!", BlockID)
                Return False
            Else
                'begin reading sample data; segment by segment....continuing only if the all of the data is read in.......
                Application.DoEvents()
                ' ReadShotBlockBytes returns the whole block image and reports failure through
                ' overallSuccessful and strErrorMessage. Either one stops the save.
                MemoryBanks = modAcousticShot.ReadShotBlockBytes(fMainForm, ShotInfo, ConnectedSerialPort, BlockID, overallSuccessful, strErrorMessage, False, False)
                If overallSuccessful = False Or strErrorMessage.Length > 0 Then
                    strErrorMessage = strErrorMessage & vbNewLine & String.Format("Block {0:###,##0} - Acoustic Shot Data Retrieve Failed!", BlockID)
                    Return False
                Else
                    'parse byte array into integers to be stored in memory stream.....
                    If MemoryBanks Is Nothing Then
                        strErrorMessage = String.Format("Block {0:###,##0} - no usable data was found!", BlockID)
                        Return False
                    Else
                        Dim JustAcousticData() As Byte
                        JustAcousticData = New Byte() {}
                        ' The acoustic data is DataLength - 252 bytes starting at byte 256 of the
                        ' block image. For example, a DataLength of 10252 copies 10000 bytes from
                        ' offset 256.
                        ReDim JustAcousticData((ShotInfo.DataHeader.DataLength - 252) - 1)
                        Array.Copy(MemoryBanks, 256, JustAcousticData, 0, (ShotInfo.DataHeader.DataLength - 252))
                        ' These raw bytes are stored in the file alongside the decoded samples.
                        sdSamples = modAcousticShot.ParseAcousticShotData(ShotInfo, JustAcousticData)
                        If sdSamples Is Nothing Then
                            strErrorMessage = String.Format("Block {0:###,##0} - no usable samples found!", BlockID)
                            Return False
                        Else
                            If boolDetermineFileName Then
                                UWIPart = ShotInfo.Well.UWI.Trim
                                StartPath = ""
                                ' Characters that Windows forbids in file names are replaced with
                                ' "_", so a UWI of "100/01-02" becomes "100_01-02".
                                For j = 0 To UWIPart.Length - 1
                                    Select Case UWIPart.Substring(j, 1)
                                        Case "\", "/", ":", "*", "?", "<", ">", "|", """"
                                            StartPath &= "_"
                                            Continue For
                                    End Select
                                    StartPath &= Mid(UWIPart, j + 1, 1)
                                Next
                                DateTimePart = ShotInfo.Time.DateTime
                                ' The name is the prefix, the cleaned UWI, " - ", the shot date as
                                ' yyyy-MMM-dd and the shot time in brackets as HH_mm_ss, then
                                ' ".nrt". Two shots of one well made in the same second therefore
                                ' map to the same file.
                                strFilePathName = strFilePathName & StartPath & String.Format(" - {0:yyyy-MMM-dd} [{1:HH_mm_ss}]", DateTimePart, DateTimePart) & ".nrt"
                            End If
                            If strFilePathName <> "" Then
                                'Fails when a file of the same name exists and is currently in use, e.g. by another instance of the program.
                                Try
                                    ' Writing an empty file first both creates it and shows it can
                                    ' be overwritten before the real bytes are built.
                                    My.Computer.FileSystem.WriteAllText(strFilePathName, String.Empty, False)
                                Catch ex As Exception
                                    strErrorMessage = String.Format("Block ID: {0:###,##0} - {1} - Unable to create/overwrite existing file... perhaps, it is already open!", BlockID, strFilePathName)
                                    Return False
                                End Try
                            Else
                                strErrorMessage = String.Format("Block ID: {0:###,##0} - no file name specified!", BlockID)
                                Return False
                            End If
                            Try
                                Dim noCalliperInfo As modAnalysisInfo.AnalysisInfo_Type = New modAnalysisInfo.AnalysisInfo_Type()
                                noCalliperInfo.Initialize()
                                Dim noCalliperPoints() As Integer = New Int32() {}
                                ' The file starts with initialized empty analysis and no calliper
                                ' points. Counting later fills these in by rewriting the file.
                                Dim tempFileBytes() As Byte = modBinaryFunctions.CreateBinaryFileBytesNRT(DeviceInfo, Coefficients, ShotInfo, JustAcousticData, sdSamples, False, noCalliperInfo, False, noCalliperPoints)
                                My.Computer.FileSystem.WriteAllBytes(strFilePathName, tempFileBytes, False)
                            Catch
                                strErrorMessage = strErrorMessage & vbNewLine & _
                                String.Format("Block {0:###,##0} - unable to save .NRT file!", BlockID)
                                Return False
                            End Try
                            Dim NRTerrorMessage As String = ""
                            ' The saved file is read back and validated from disk. A file that
                            ' fails is deleted, so no invalid .nrt is left behind, and a failed
                            ' delete is added to the message.
                            If modShotFile.IsDiskFileValidNRT(strFilePathName, NRTerrorMessage) = False Then
                                strErrorMessage = strErrorMessage & vbNewLine & _
                                String.Format("Block {0:###,##0} - saved .NRT file could not be validated!", BlockID)
                                strErrorMessage = strErrorMessage & vbNewLine & NRTerrorMessage
                                Try
                                    If My.Computer.FileSystem.FileExists(strFilePathName) Then
                                        Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strFilePathName, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                                    End If
                                Catch ex As Exception
                                    strErrorMessage = strErrorMessage & vbNewLine & _
                                    String.Format("Block {0:###,##0} - Unable to delete {1}!", BlockID, strFilePathName)
                                End Try
                                Return False
                            Else
                                Return True
                            End If

                        End If
                    End If
                End If
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Turns English number words into a Decimal; for example, "two hundred and thirty five point
    ''' seven five" gives 235.75. Only lower-case words are recognised, and unknown words are
    ''' ignored.
    ''' </summary>
    Friend Function ConvertNumberWordsToValue(ByVal strWords As String) As System.Decimal
        ConvertNumberWordsToValue = Nothing
        '
        Dim strWordSentence As String = strWords.Trim.Replace(" and", "")
        ' An empty separator array makes String.Split break on whitespace.
        Dim strWordSingleList() As String = strWordSentence.Split(New Char() {})
        If strWordSingleList IsNot Nothing AndAlso strWordSingleList.Length > 0 Then
            Dim DecimalPlaces As Boolean = False
            Dim WholeNumber As Decimal = 0
            ' MainCount holds the group below a thousand that is being read, and WholeNumber
            ' collects the finished thousand and million groups.
            Dim MainCount As Decimal = 0
            Dim DecimalPlacesString As String = ""
            Dim DecimalPlacesNumber As Decimal = 0
            For Each strWordSingle As String In strWordSingleList
                If DecimalPlaces = False Then
                    'do not add this to the mainString if the point had been previously reached.....
                    Select Case strWordSingle
                        Case Is = "zero"
                            MainCount += 0
                        Case Is = "one"
                            MainCount += 1
                        Case Is = "two"
                            MainCount += 2
                        Case Is = "three"
                            MainCount += 3
                        Case Is = "four"
                            MainCount += 4
                        Case Is = "five"
                            MainCount += 5
                        Case Is = "six"
                            MainCount += 6
                        Case Is = "seven"
                            MainCount += 7
                        Case Is = "eight"
                            MainCount += 8
                        Case Is = "nine"
                            MainCount += 9
                        Case Is = "ten"
                            MainCount += 10
                        Case Is = "eleven"
                            MainCount += 11
                        Case Is = "twelve"
                            MainCount += 12
                        Case Is = "thirteen"
                            MainCount += 13
                        Case Is = "fourteen"
                            MainCount += 14
                        Case Is = "fifteen"
                            MainCount += 15
                        Case Is = "sixteen"
                            MainCount += 16
                        Case Is = "seventeen"
                            MainCount += 17
                        Case Is = "eighteen"
                            MainCount += 18
                        Case Is = "nineteen"
                            MainCount += 19
                        Case Is = "twenty"
                            MainCount += 20
                        Case Is = "thirty"
                            MainCount += 30
                        Case Is = "forty"
                            MainCount += 40
                        Case Is = "fifty"
                            MainCount += 50
                        Case Is = "sixty"
                            MainCount += 60
                        Case Is = "seventy"
                            MainCount += 70
                        Case Is = "eighty"
                            MainCount += 80
                        Case Is = "ninety"
                            MainCount += 90
                        ' "hundred" multiplies what has been read so far in the group, so "three
                        ' hundred" gives 300, and "one hundred thousand" gives 100 and then
                        ' 100000.
                        Case Is = "hundred"
                            MainCount *= 100
                        ' "thousand" and "million" move the current group into WholeNumber, scaled
                        ' up, and start a new group. For example, "three thousand four hundred"
                        ' gives 3000 + 400 = 3400.
                        Case Is = "thousand"
                            WholeNumber += (MainCount * 1000)
                            MainCount = 0
                        Case Is = "million"
                            WholeNumber += (MainCount * 1000000)
                            MainCount = 0
                        ' After "point", each digit word adds one digit. Tens and scale words are
                        ' ignored in this part.
                        Case Is = "point"
                            DecimalPlaces = True
                    End Select
                Else
                    Select Case strWordSingle
                        Case Is = "zero"
                            DecimalPlacesString &= "0"
                        Case Is = "one"
                            DecimalPlacesString &= "1"
                        Case Is = "two"
                            DecimalPlacesString &= "2"
                        Case Is = "three"
                            DecimalPlacesString &= "3"
                        Case Is = "four"
                            DecimalPlacesString &= "4"
                        Case Is = "five"
                            DecimalPlacesString &= "5"
                        Case Is = "six"
                            DecimalPlacesString &= "6"
                        Case Is = "seven"
                            DecimalPlacesString &= "7"
                        Case Is = "eight"
                            DecimalPlacesString &= "8"
                        Case Is = "nine"
                            DecimalPlacesString &= "9"
                    End Select
                End If
            Next
            If DecimalPlacesString.Length > 0 Then
                ' The digits are read as a fraction with Val("0." + digits), so "seven five" gives
                ' 0.75.
                DecimalPlacesNumber = Val("0." & DecimalPlacesString)
            Else
                DecimalPlacesNumber = 0
            End If
            ' The result is the finished groups plus the current group plus the fraction. Input
            ' with no recognised words gives 0.
            ConvertNumberWordsToValue = WholeNumber + MainCount + DecimalPlacesNumber
        End If
    End Function

    'Editing Functions
    Friend Function Wiz_EditDataStart(ByVal strFilePathName As String, ByRef GridView1 As GridView, ByVal StartupForm As Form, ByVal data As System.Data.DataTable) As DialogResult
        ' Opens the start-of-data picker for the focused row's .nrt file, which is given as
        ' strFilePathName. On OK it writes the dialog's values back into the file and the row.
        ' Returns the dialog result, or Cancel when no data row is focused; an unreadable file
        ' shows a message and also returns Cancel.
        Dim currentRecordIndex As Integer
        Dim CurrentDataFileInfo As modAnalysisInfo.ShotFileInfo_type
        Dim rowIndex As Int32
        Dim pickStartDialog As dxfrmWiz_PickStart = Nothing
        Dim LoadingForm As dxfrmProgress
        Wiz_EditDataStart = System.Windows.Forms.DialogResult.Cancel
        '*****************************************************************************
        If GridView1.IsDataRow(GridView1.FocusedRowHandle) And GridView1.Columns.Count > 0 Then
            ' The focused row handle is remembered before the dialog opens, so the same row is
            ' updated afterwards.
            currentRecordIndex = GridView1.FocusedRowHandle
            CurrentDataFileInfo = New modAnalysisInfo.ShotFileInfo_type
            CurrentDataFileInfo.FileName = strFilePathName
            Dim fileBytes() As Byte
            Dim ErrorMessage As String = ""
            ' This uses the same validation as the other loaders: the file must return bytes and
            ' no message before it is parsed.
            fileBytes = modShotFile.IsValidFileNRT(CurrentDataFileInfo.FileName, ErrorMessage)
            If fileBytes IsNot Nothing Then
                '1. should have file bytes correctly read in
                If fileBytes.Length > 0 And ErrorMessage.Length = 0 Then
                    'gather file info from disk file
                    CurrentDataFileInfo.Created = My.Computer.FileSystem.GetFileInfo(CurrentDataFileInfo.FileName).CreationTime
                    CurrentDataFileInfo.LastModified = My.Computer.FileSystem.GetFileInfo(CurrentDataFileInfo.FileName).LastWriteTime
                    CurrentDataFileInfo.LastAccessed = My.Computer.FileSystem.GetFileInfo(CurrentDataFileInfo.FileName).LastAccessTime
                    CurrentDataFileInfo.FileLength = My.Computer.FileSystem.GetFileInfo(CurrentDataFileInfo.FileName).Length
                    'parse file byte information
                    modShotFile.ParseFileBytes(fileBytes, CurrentDataFileInfo, True)
                    ' A progress form owned by StartupForm stays up while the dialog builds its
                    ' charts. Refresh and DoEvents let it paint before the long work starts.
                    LoadingForm = New dxfrmProgress
                    With LoadingForm
                        .lcProgressMessage.Text = "Loading Shot Information..."
                        .lcSubMessage.Text = ""
                        '
                        .pbcShowProgress.Visible = False
                        Application.DoEvents()
                        .Refresh()
                        .Show(StartupForm)
                        .Refresh()
                        Application.DoEvents()
                        ' The constructor gets the stored calliper points and the unrounded rate
                        ' (SampleRate / 1000). The ShotSampleRate property set below is the
                        ' rounded form.
                        pickStartDialog = New dxfrmWiz_PickStart(CurrentDataFileInfo.CalliperPoints, Convert.ToSingle(CurrentDataFileInfo.ShotHeader.SampleRate) / 1000, StartupForm)
                    End With

                    With pickStartDialog
                        .strWellName = String.Format("{0}", CurrentDataFileInfo.ShotHeader.Well.Name)
                        .strUWI = String.Format("{0}", CurrentDataFileInfo.ShotHeader.Well.UWI)
                        .strShotDateTime = String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", CurrentDataFileInfo.ShotHeader.Time.DateTime)
                        .strPressure = String.Format("{0:###,##0.0} kPag", CurrentDataFileInfo.Pressure)
                        .strNotes = String.Format("{0}", CurrentDataFileInfo.ShotHeader.DataHeader.Notes)
                        .ShotSampleRate = Math.Round(Convert.ToSingle(CurrentDataFileInfo.ShotHeader.SampleRate) / 1000, 3)
                        ' Every stored analysis value is copied into the dialog's SignalTrace, so
                        ' the dialog opens with the current marks and counts.
                        .SignalTrace.DataStart = CurrentDataFileInfo.AnalysisInfo.DataStart
                        .SignalTrace.FluidKick = CurrentDataFileInfo.AnalysisInfo.FluidKick
                        .SignalTrace.ReturnTime = CurrentDataFileInfo.AnalysisInfo.ReturnTime
                        .SignalTrace.StartTenCollarSpacing = CurrentDataFileInfo.AnalysisInfo.StartTenCollarSpacing
                        .SignalTrace.EndTenCollarSpacing = CurrentDataFileInfo.AnalysisInfo.EndTenCollarSpacing
                        .SignalTrace.FixedCalliperCount = CurrentDataFileInfo.AnalysisInfo.FixedCalliperCount
                        .SignalTrace.AcousticVelocityCount = CurrentDataFileInfo.AnalysisInfo.AcousticVelocityCount
                        .SignalTrace.RollingCalliperCount = CurrentDataFileInfo.AnalysisInfo.RollingCalliperCount
                        .SignalTrace.Pressure = CurrentDataFileInfo.Pressure
                        .SignalTrace.ManuallyEnteredPressure = CurrentDataFileInfo.AnalysisInfo.ManuallyEnteredPressure
                        .SignalTrace.Temperature = CurrentDataFileInfo.Temperature
                        .SignalTrace.PeakBasedCount = CurrentDataFileInfo.AnalysisInfo.PeakBasedCount
                        .SignalTrace.EventLocation = CurrentDataFileInfo.AnalysisInfo.EventLocation
                        .SignalTrace.EventName = CurrentDataFileInfo.AnalysisInfo.EventName
                        .SignalTrace.EventDepth = CurrentDataFileInfo.AnalysisInfo.EventDepth
                        .SignalTrace.EventJointCount = CurrentDataFileInfo.AnalysisInfo.EventJointCount
                        .SignalTrace.EventBasedJointCount = CurrentDataFileInfo.AnalysisInfo.EventBasedJointCount
                        .SignalTrace.AutoDetectedDepthCount = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthCount
                        .SignalTrace.AutoDetectedDepthSpacingCoverage = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage
                        .SignalTrace.AutoDetectedDepthAverageHits = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits
                        .SignalTrace.AutoDetectedDepthSpreadUniformity = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity
                        .SignalTrace.AutoDetectedDepthConfidenceLevel = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel
                        .SignalTrace.FilterName = CurrentDataFileInfo.AnalysisInfo.FilterName
                        ' DisplayShotSignal builds the dialog's traces and receives the progress
                        ' form, which is closed once the traces are ready.
                        .DisplayShotSignal(CurrentDataFileInfo.DataSamples, LoadingForm, CurrentDataFileInfo.ShotHeader)
                        .ztbcZoomFactor.Value = My.Settings.ViewShot_ZoomFactor
                        LoadingForm.Close()
                        LoadingForm.Dispose()
                        GC.Collect()
                        Application.DoEvents()
                        ' ShowDialog blocks until the user closes the picker, and its result
                        ' becomes this function's result.
                        Wiz_EditDataStart = .ShowDialog()
                        If Wiz_EditDataStart = System.Windows.Forms.DialogResult.OK Then
                            CurrentDataFileInfo.AnalysisInfo.DataStart = .SignalTrace.DataStart
                            CurrentDataFileInfo.AnalysisInfo.FluidKick = .SignalTrace.FluidKick
                            ' Returned values are rounded: return time to four places and counts
                            ' to three, as in the other save paths of this module.
                            CurrentDataFileInfo.AnalysisInfo.ReturnTime = Math.Round(.SignalTrace.ReturnTime, 4)
                            CurrentDataFileInfo.AnalysisInfo.StartTenCollarSpacing = .SignalTrace.StartTenCollarSpacing
                            CurrentDataFileInfo.AnalysisInfo.EndTenCollarSpacing = .SignalTrace.EndTenCollarSpacing
                            CurrentDataFileInfo.AnalysisInfo.FixedCalliperCount = Math.Round(.SignalTrace.FixedCalliperCount, 3)
                            CurrentDataFileInfo.AnalysisInfo.AcousticVelocityCount = Math.Round(.SignalTrace.AcousticVelocityCount, 3)
                            CurrentDataFileInfo.AnalysisInfo.RollingCalliperCount = Math.Round(.SignalTrace.RollingCalliperCount, 3)
                            CurrentDataFileInfo.AnalysisInfo.PeakBasedCount = Math.Round(.SignalTrace.PeakBasedCount, 3)
                            CurrentDataFileInfo.AnalysisInfo.EventLocation = .SignalTrace.EventLocation
                            CurrentDataFileInfo.AnalysisInfo.EventName = .SignalTrace.EventName
                            CurrentDataFileInfo.AnalysisInfo.EventDepth = .SignalTrace.EventDepth
                            CurrentDataFileInfo.AnalysisInfo.EventJointCount = Math.Round(.SignalTrace.EventJointCount, 3)
                            CurrentDataFileInfo.AnalysisInfo.EventBasedJointCount = Math.Round(.SignalTrace.EventBasedJointCount, 3)
                            CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthCount = Math.Round(.SignalTrace.AutoDetectedDepthCount, 3)
                            CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage = .SignalTrace.AutoDetectedDepthSpacingCoverage
                            CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits = .SignalTrace.AutoDetectedDepthAverageHits
                            CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity = .SignalTrace.AutoDetectedDepthSpreadUniformity
                            CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel = .SignalTrace.AutoDetectedDepthConfidenceLevel
                            'Spacings associated with Auto-Detected Depth mustn't be overwritten
                            If CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthCount = 0 And CurrentDataFileInfo.AnalysisInfo.RollingCalliperCount = 0 Then
                                ' When either count is non-zero, the stored calliper points are
                                ' kept as loaded.
                                CurrentDataFileInfo.CalliperPoints = New Integer() {}
                                CurrentDataFileInfo.CalliperPoints = Nothing
                            End If
                            CurrentDataFileInfo.AnalysisInfo.FilterName = .SignalTrace.FilterName
                            '
                            If GridView1.IsDataRow(currentRecordIndex) Then
                                ' The table's result columns are read-only, so they are unlocked
                                ' just for this update and locked again. CONFIDENCE NUMBER is set
                                ' to 0 rather than recomputed.
                                data.Columns("SMART-SHOT COUNT").ReadOnly = False
                                data.Columns("CONFIDENCE NUMBER").ReadOnly = False
                                data.Columns("CONFIDENCE LEVEL").ReadOnly = False
                                Dim currentRow As DataRow
                                currentRow = GridView1.GetDataRow(currentRecordIndex)
                                currentRow.Item("SMART-SHOT COUNT") = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthCount
                                currentRow.Item("CONFIDENCE NUMBER") = 0
                                currentRow.Item("CONFIDENCE LEVEL") = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel
                                data.Columns("SMART-SHOT COUNT").ReadOnly = True
                                data.Columns("CONFIDENCE NUMBER").ReadOnly = True
                                data.Columns("CONFIDENCE LEVEL").ReadOnly = True
                            End If
                            Try
                                ' The file is rewritten from its parsed parts with the new
                                ' analysis. A failure is shown in a message box, but the grid row
                                ' has already been changed.
                                Dim tempFileBytes() As Byte = modBinaryFunctions.CreateBinaryFileBytesNRT(CurrentDataFileInfo.DeviceInfo, CurrentDataFileInfo.Coefficients, CurrentDataFileInfo.ShotHeader, CurrentDataFileInfo.JustShotDataBytes, CurrentDataFileInfo.DataSamples, True, CurrentDataFileInfo.AnalysisInfo, True, CurrentDataFileInfo.CalliperPoints)
                                My.Computer.FileSystem.WriteAllBytes(CurrentDataFileInfo.FileName, tempFileBytes, False)
                            Catch ex As Exception
                                ErrorMessage = String.Format("Unable to update file ({0})!", CurrentDataFileInfo.FileName) & vbNewLine & vbNewLine & ex.Message
                                XtraMessageBox.Show(ErrorMessage, "Update failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End Try
                            '***************************************************************************************************************
                            Dim recordIndex As Int32
                            ' The grid is searched again by file path and by the dialog's shot
                            ' time string parsed back to a date, and the first match gets focus.
                            For recordIndex = 0 To GridView1.DataRowCount - 1
                                Dim thisDataSource As DataRow = GridView1.GetDataRow(recordIndex)
                                If thisDataSource.Item("FILE PATH") = strFilePathName And Convert.ToDateTime(pickStartDialog.strShotDateTime) = thisDataSource.Item("DATE - TIME") Then
                                    GridView1.FocusedRowHandle = recordIndex
                                    Exit For
                                End If
                            Next
                        End If
                        ' The dialog is closed and disposed here whatever its result.
                        .Close()
                        .Dispose()
                        GC.Collect()
                    End With
                Else
                    XtraMessageBox.Show(ErrorMessage, "Edit Start-of-Data - Unable to Display Chart!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                XtraMessageBox.Show(ErrorMessage, "Edit Start-of-Data - Unable to Display Chart!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Function

    ''' <summary>
    ''' Follows the same flow as Wiz_EditDataStart, but uses the fluid-kick picker and also updates
    ''' RETURN TIME (seconds) in the grid row.
    ''' </summary>
    Friend Function Wiz_EditFluidKick(ByVal strFilePathName As String, ByRef GridView1 As GridView, ByVal StartupForm As Form, ByVal data As System.Data.DataTable) As DialogResult
        Dim currentRecordIndex As Integer
        Dim CurrentDataFileInfo As modAnalysisInfo.ShotFileInfo_type
        Dim LoadingForm As dxfrmProgress
        Dim rowIndex As Int32
        Dim pickKickDialog As dxfrmWiz_PickKick = Nothing
        Wiz_EditFluidKick = System.Windows.Forms.DialogResult.Cancel
        '*****************************************************************************
        If GridView1.IsDataRow(GridView1.FocusedRowHandle) And GridView1.Columns.Count > 0 Then
            ' The row handle is remembered before the dialog, as in the start-of-data editor.
            currentRecordIndex = GridView1.FocusedRowHandle
            CurrentDataFileInfo = New modAnalysisInfo.ShotFileInfo_type
            CurrentDataFileInfo.FileName = strFilePathName
            Dim fileBytes() As Byte
            Dim ErrorMessage As String = ""
            fileBytes = modShotFile.IsValidFileNRT(CurrentDataFileInfo.FileName, ErrorMessage)
            If fileBytes IsNot Nothing Then
                '1. should have file bytes correctly read in
                If fileBytes.Length > 0 And ErrorMessage.Length = 0 Then
                    'gather file info from disk file
                    CurrentDataFileInfo.Created = My.Computer.FileSystem.GetFileInfo(CurrentDataFileInfo.FileName).CreationTime
                    CurrentDataFileInfo.LastModified = My.Computer.FileSystem.GetFileInfo(CurrentDataFileInfo.FileName).LastWriteTime
                    CurrentDataFileInfo.LastAccessed = My.Computer.FileSystem.GetFileInfo(CurrentDataFileInfo.FileName).LastAccessTime
                    CurrentDataFileInfo.FileLength = My.Computer.FileSystem.GetFileInfo(CurrentDataFileInfo.FileName).Length
                    'parse file byte information
                    modShotFile.ParseFileBytes(fileBytes, CurrentDataFileInfo, True)
                    ' A progress form shows while the picker loads the signal, and it is closed
                    ' before the picker is displayed.
                    LoadingForm = New dxfrmProgress
                    With LoadingForm
                        .lcProgressMessage.Text = "Loading Shot Information..."
                        .lcSubMessage.Text = ""
                        '
                        .pbcShowProgress.Visible = False
                        Application.DoEvents()
                        .Refresh()
                        .Show(StartupForm)
                        .Refresh()
                        Application.DoEvents()
                        ' The picker gets the calliper points and the unrounded rate; the rounded
                        ' rate is set separately below.
                        pickKickDialog = New dxfrmWiz_PickKick(CurrentDataFileInfo.CalliperPoints, Convert.ToSingle(CurrentDataFileInfo.ShotHeader.SampleRate) / 1000, StartupForm)
                    End With

                    With pickKickDialog
                        .strWellName = String.Format("{0}", CurrentDataFileInfo.ShotHeader.Well.Name)
                        .strUWI = String.Format("{0}", CurrentDataFileInfo.ShotHeader.Well.UWI)
                        .strShotDateTime = String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", CurrentDataFileInfo.ShotHeader.Time.DateTime)
                        .strPressure = String.Format("{0:###,##0.0} kPag", CurrentDataFileInfo.Pressure)
                        .strNotes = String.Format("{0}", CurrentDataFileInfo.ShotHeader.DataHeader.Notes)
                        ' The rate is rounded to three places, the form used by the detectors and
                        ' return-time calculation.
                        .ShotSampleRate = Math.Round(Convert.ToSingle(CurrentDataFileInfo.ShotHeader.SampleRate) / 1000, 3)
                        .SignalTrace.DataStart = CurrentDataFileInfo.AnalysisInfo.DataStart
                        .SignalTrace.FluidKick = CurrentDataFileInfo.AnalysisInfo.FluidKick
                        .SignalTrace.ReturnTime = CurrentDataFileInfo.AnalysisInfo.ReturnTime
                        .SignalTrace.StartTenCollarSpacing = CurrentDataFileInfo.AnalysisInfo.StartTenCollarSpacing
                        .SignalTrace.EndTenCollarSpacing = CurrentDataFileInfo.AnalysisInfo.EndTenCollarSpacing
                        .SignalTrace.FixedCalliperCount = CurrentDataFileInfo.AnalysisInfo.FixedCalliperCount
                        .SignalTrace.AcousticVelocityCount = CurrentDataFileInfo.AnalysisInfo.AcousticVelocityCount
                        .SignalTrace.RollingCalliperCount = CurrentDataFileInfo.AnalysisInfo.RollingCalliperCount
                        .SignalTrace.Pressure = CurrentDataFileInfo.Pressure
                        .SignalTrace.ManuallyEnteredPressure = CurrentDataFileInfo.AnalysisInfo.ManuallyEnteredPressure
                        .SignalTrace.Temperature = CurrentDataFileInfo.Temperature
                        .SignalTrace.PeakBasedCount = CurrentDataFileInfo.AnalysisInfo.PeakBasedCount
                        .SignalTrace.EventLocation = CurrentDataFileInfo.AnalysisInfo.EventLocation
                        .SignalTrace.EventName = CurrentDataFileInfo.AnalysisInfo.EventName
                        .SignalTrace.EventDepth = CurrentDataFileInfo.AnalysisInfo.EventDepth
                        .SignalTrace.EventJointCount = CurrentDataFileInfo.AnalysisInfo.EventJointCount
                        .SignalTrace.EventBasedJointCount = CurrentDataFileInfo.AnalysisInfo.EventBasedJointCount
                        .SignalTrace.AutoDetectedDepthCount = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthCount
                        .SignalTrace.AutoDetectedDepthSpacingCoverage = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage
                        .SignalTrace.AutoDetectedDepthAverageHits = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits
                        .SignalTrace.AutoDetectedDepthSpreadUniformity = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity
                        .SignalTrace.AutoDetectedDepthConfidenceLevel = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel
                        .SignalTrace.FilterName = CurrentDataFileInfo.AnalysisInfo.FilterName
                        '
                        .DisplayShotSignal(CurrentDataFileInfo.DataSamples, LoadingForm, CurrentDataFileInfo.ShotHeader)
                        .ztbcZoomFactor.Value = My.Settings.ViewShot_ZoomFactor
                        LoadingForm.Close()
                        LoadingForm.Dispose()
                        GC.Collect()
                        Application.DoEvents()
                        ' The result of the modal picker becomes the function's result.
                        Wiz_EditFluidKick = .ShowDialog()
                        If Wiz_EditFluidKick = System.Windows.Forms.DialogResult.OK Then
                            CurrentDataFileInfo.AnalysisInfo.DataStart = .SignalTrace.DataStart
                            CurrentDataFileInfo.AnalysisInfo.FluidKick = .SignalTrace.FluidKick
                            ' Values are rounded the same way as in the start-of-data editor
                            ' before they are stored.
                            CurrentDataFileInfo.AnalysisInfo.ReturnTime = Math.Round(.SignalTrace.ReturnTime, 4)
                            CurrentDataFileInfo.AnalysisInfo.StartTenCollarSpacing = .SignalTrace.StartTenCollarSpacing
                            CurrentDataFileInfo.AnalysisInfo.EndTenCollarSpacing = .SignalTrace.EndTenCollarSpacing
                            CurrentDataFileInfo.AnalysisInfo.FixedCalliperCount = Math.Round(.SignalTrace.FixedCalliperCount, 3)
                            CurrentDataFileInfo.AnalysisInfo.AcousticVelocityCount = Math.Round(.SignalTrace.AcousticVelocityCount, 3)
                            CurrentDataFileInfo.AnalysisInfo.RollingCalliperCount = Math.Round(.SignalTrace.RollingCalliperCount, 3)
                            CurrentDataFileInfo.AnalysisInfo.PeakBasedCount = Math.Round(.SignalTrace.PeakBasedCount, 3)
                            CurrentDataFileInfo.AnalysisInfo.EventLocation = .SignalTrace.EventLocation
                            CurrentDataFileInfo.AnalysisInfo.EventName = .SignalTrace.EventName
                            CurrentDataFileInfo.AnalysisInfo.EventDepth = .SignalTrace.EventDepth
                            CurrentDataFileInfo.AnalysisInfo.EventJointCount = Math.Round(.SignalTrace.EventJointCount, 3)
                            CurrentDataFileInfo.AnalysisInfo.EventBasedJointCount = Math.Round(.SignalTrace.EventBasedJointCount, 3)
                            CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthCount = Math.Round(.SignalTrace.AutoDetectedDepthCount, 3)
                            CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage = .SignalTrace.AutoDetectedDepthSpacingCoverage
                            CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits = .SignalTrace.AutoDetectedDepthAverageHits
                            CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity = .SignalTrace.AutoDetectedDepthSpreadUniformity
                            CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel = .SignalTrace.AutoDetectedDepthConfidenceLevel
                            'Spacings associated with Auto-Detected Depth mustn't be overwritten
                            If CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthCount = 0 And CurrentDataFileInfo.AnalysisInfo.RollingCalliperCount = 0 Then
                                ' Calliper points are kept unless both counts are zero.
                                CurrentDataFileInfo.CalliperPoints = New Integer() {}
                                CurrentDataFileInfo.CalliperPoints = Nothing
                            End If

                            CurrentDataFileInfo.AnalysisInfo.FilterName = .SignalTrace.FilterName
                            '
                            If GridView1.IsDataRow(currentRecordIndex) Then
                                ' The return time changes with the kick, so this editor also
                                ' unlocks and updates RETURN TIME (seconds) before locking it
                                ' again.
                                data.Columns("RETURN TIME (seconds)").ReadOnly = False
                                data.Columns("SMART-SHOT COUNT").ReadOnly = False
                                data.Columns("CONFIDENCE NUMBER").ReadOnly = False
                                data.Columns("CONFIDENCE LEVEL").ReadOnly = False
                                Dim currentRow As DataRow
                                currentRow = GridView1.GetDataRow(currentRecordIndex)
                                currentRow.Item("RETURN TIME (seconds)") = CurrentDataFileInfo.AnalysisInfo.ReturnTime
                                currentRow.Item("SMART-SHOT COUNT") = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthCount
                                currentRow.Item("CONFIDENCE NUMBER") = 0
                                currentRow.Item("CONFIDENCE LEVEL") = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel
                                data.Columns("RETURN TIME (seconds)").ReadOnly = True
                                data.Columns("SMART-SHOT COUNT").ReadOnly = True
                                data.Columns("CONFIDENCE NUMBER").ReadOnly = True
                                data.Columns("CONFIDENCE LEVEL").ReadOnly = True

                            End If
                            Try
                                ' The file is rewritten with the full updated analysis. A write
                                ' failure is reported, but the grid keeps its new values.
                                Dim tempFileBytes() As Byte = modBinaryFunctions.CreateBinaryFileBytesNRT(CurrentDataFileInfo.DeviceInfo, CurrentDataFileInfo.Coefficients, CurrentDataFileInfo.ShotHeader, CurrentDataFileInfo.JustShotDataBytes, CurrentDataFileInfo.DataSamples, True, CurrentDataFileInfo.AnalysisInfo, True, CurrentDataFileInfo.CalliperPoints)
                                My.Computer.FileSystem.WriteAllBytes(CurrentDataFileInfo.FileName, tempFileBytes, False)
                            Catch ex As Exception
                                ErrorMessage = String.Format("Unable to update file ({0})!", CurrentDataFileInfo.FileName) & vbNewLine & vbNewLine & ex.Message
                                XtraMessageBox.Show(ErrorMessage, "Update failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End Try
                            '***************************************************************************************************************
                            Dim recordIndex As Int32
                            ' The row is found again by file path and shot time, and the first
                            ' match gets focus.
                            For recordIndex = 0 To GridView1.DataRowCount - 1
                                Dim thisDataSource As DataRow = GridView1.GetDataRow(recordIndex)
                                If thisDataSource.Item("FILE PATH") = strFilePathName And Convert.ToDateTime(pickKickDialog.strShotDateTime) = thisDataSource.Item("DATE - TIME") Then
                                    GridView1.FocusedRowHandle = recordIndex
                                    Exit For
                                End If
                            Next
                        End If
                        ' The picker is disposed whether or not OK was pressed.
                        .Close()
                        .Dispose()
                        GC.Collect()
                    End With
                Else
                    XtraMessageBox.Show(ErrorMessage, "Edit Fluid-Kick - Unable to Display Chart!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                XtraMessageBox.Show(ErrorMessage, "Edit Fluid-Kick - Unable to Display Chart!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Function

    ''' <summary>
    ''' Opens the rolling-count dialog for the focused row's file. On OK it saves only the rolling
    ''' count, the SmartShot count and its quality fields, the filter name, and the calliper windows
    ''' from the dialog's spacings grid. The marks and other counts stay as loaded.
    ''' </summary>
    Friend Function Wiz_EditCalliperCount(ByVal strFilePathName As String, ByRef GridView1 As GridView, ByVal StartupForm As Form, ByVal data As System.Data.DataTable, ByVal IsSmartShotFeatureEnabled As Boolean) As DialogResult
        Dim currentRecordIndex As Integer
        Dim CurrentDataFileInfo As modAnalysisInfo.ShotFileInfo_type
        Dim LoadingForm As dxfrmProgress
        Dim rowIndex As Int32
        Wiz_EditCalliperCount = System.Windows.Forms.DialogResult.Cancel
        '*****************************************************************************
        If GridView1.IsDataRow(GridView1.FocusedRowHandle) And GridView1.Columns.Count > 0 Then
            ' The first remembered handle is replaced below, after the grid is re-sorted.
            currentRecordIndex = GridView1.FocusedRowHandle
            CurrentDataFileInfo = New modAnalysisInfo.ShotFileInfo_type
            CurrentDataFileInfo.FileName = strFilePathName
            Dim fileBytes() As Byte
            Dim ErrorMessage As String = ""
            fileBytes = modShotFile.IsValidFileNRT(CurrentDataFileInfo.FileName, ErrorMessage)
            If fileBytes IsNot Nothing Then
                '1. should have file bytes correctly read in
                If fileBytes.Length > 0 And ErrorMessage.Length = 0 Then
                    'gather file info from disk file
                    CurrentDataFileInfo.Created = My.Computer.FileSystem.GetFileInfo(CurrentDataFileInfo.FileName).CreationTime
                    CurrentDataFileInfo.LastModified = My.Computer.FileSystem.GetFileInfo(CurrentDataFileInfo.FileName).LastWriteTime
                    CurrentDataFileInfo.LastAccessed = My.Computer.FileSystem.GetFileInfo(CurrentDataFileInfo.FileName).LastAccessTime
                    CurrentDataFileInfo.FileLength = My.Computer.FileSystem.GetFileInfo(CurrentDataFileInfo.FileName).Length
                    'parse file byte information
                    modShotFile.ParseFileBytes(fileBytes, CurrentDataFileInfo, True)
                    LoadingForm = New dxfrmProgress
                    With LoadingForm
                        .lcProgressMessage.Text = "Loading Shot Information..."
                        .lcSubMessage.Text = ""
                        '
                        .pbcShowProgress.Visible = False
                        Application.DoEvents()
                        .Refresh()
                        .Show(StartupForm)
                        .Refresh()
                        Application.DoEvents()
                        ' The dialog also receives the grid view, the table and the rounded rate.
                        ' The SmartShot-only buttons follow IsSmartShotFeatureEnabled.
                        Dim pickKickDialog As New dxfrmWiz_PerformRollingCount(CurrentDataFileInfo.CalliperPoints, Math.Round(Convert.ToSingle(CurrentDataFileInfo.ShotHeader.SampleRate) / 1000, 3), GridView1, StartupForm, data)
                        pickKickDialog.sbtnAutoChooseBestFilter.Enabled = IsSmartShotFeatureEnabled
                        pickKickDialog.bbiAutomateCount.Enabled = IsSmartShotFeatureEnabled
                        ' The clone buttons are made visible here, and both branches below disable
                        ' them.
                        pickKickDialog.bbiClonePrevious.Visibility = BarItemVisibility.Always
                        pickKickDialog.bbiCloneNext.Visibility = BarItemVisibility.Always
                        pickKickDialog.bbiCloneOther.Visibility = BarItemVisibility.Always
                        'For the time being only calliper count should be able to be cloned.....

                        With pickKickDialog
                            .strUWI = String.Format("{0}", CurrentDataFileInfo.ShotHeader.Well.UWI)
                            .strWellName = String.Format("{0}", CurrentDataFileInfo.ShotHeader.Well.Name)
                            .strShotDateTime = String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", CurrentDataFileInfo.ShotHeader.Time.DateTime)
                            .strPressure = String.Format("{0:###,##0.0} kPag", CurrentDataFileInfo.Pressure)
                            .strNotes = String.Format("{0}", CurrentDataFileInfo.ShotHeader.DataHeader.Notes)

                            .SignalTrace.DataStart = CurrentDataFileInfo.AnalysisInfo.DataStart
                            .SignalTrace.FluidKick = CurrentDataFileInfo.AnalysisInfo.FluidKick
                            .SignalTrace.ReturnTime = CurrentDataFileInfo.AnalysisInfo.ReturnTime
                            .SignalTrace.StartTenCollarSpacing = CurrentDataFileInfo.AnalysisInfo.StartTenCollarSpacing
                            .SignalTrace.EndTenCollarSpacing = CurrentDataFileInfo.AnalysisInfo.EndTenCollarSpacing
                            .SignalTrace.FixedCalliperCount = CurrentDataFileInfo.AnalysisInfo.FixedCalliperCount
                            .SignalTrace.AcousticVelocityCount = CurrentDataFileInfo.AnalysisInfo.AcousticVelocityCount
                            .SignalTrace.RollingCalliperCount = CurrentDataFileInfo.AnalysisInfo.RollingCalliperCount
                            ' Unlike the two pickers, this dialog is also given the manually
                            ' entered count.
                            .SignalTrace.ManuallyEnteredCount = CurrentDataFileInfo.AnalysisInfo.ManuallyEnteredCount
                            .SignalTrace.Pressure = CurrentDataFileInfo.Pressure
                            .SignalTrace.ManuallyEnteredPressure = CurrentDataFileInfo.AnalysisInfo.ManuallyEnteredPressure
                            .SignalTrace.Temperature = CurrentDataFileInfo.Temperature
                            .SignalTrace.PeakBasedCount = CurrentDataFileInfo.AnalysisInfo.PeakBasedCount
                            .SignalTrace.EventLocation = CurrentDataFileInfo.AnalysisInfo.EventLocation
                            .SignalTrace.EventName = CurrentDataFileInfo.AnalysisInfo.EventName
                            .SignalTrace.EventDepth = CurrentDataFileInfo.AnalysisInfo.EventDepth
                            .SignalTrace.EventJointCount = CurrentDataFileInfo.AnalysisInfo.EventJointCount
                            .SignalTrace.EventBasedJointCount = CurrentDataFileInfo.AnalysisInfo.EventBasedJointCount
                            .SignalTrace.AutoDetectedDepthCount = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthCount
                            .SignalTrace.AutoDetectedDepthSpacingCoverage = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage
                            .SignalTrace.AutoDetectedDepthAverageHits = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits
                            .SignalTrace.AutoDetectedDepthSpreadUniformity = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity
                            .SignalTrace.AutoDetectedDepthConfidenceLevel = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel
                            .SignalTrace.FilterName = CurrentDataFileInfo.AnalysisInfo.FilterName
                            '
                            .DisplayCountingTraces(CurrentDataFileInfo.DataSamples, LoadingForm, CurrentDataFileInfo.ShotHeader)
                            .ztbcZoomFactor.Value = My.Settings.RollingCalliperCount_ZoomFactor

                            ' The sort sits inside BeginDataUpdate/EndDataUpdate with a Finally,
                            ' so the update is always closed even if the column lookup throws.
                            GridView1.BeginDataUpdate()
                            Try
                                GridView1.ClearSorting()
                                GridView1.Columns("DATE - TIME").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
                            Finally
                                GridView1.EndDataUpdate()
                                GridView1.RefreshData()
                            End Try

                            ' Row handles change after sorting, so the row is found again by file
                            ' path and passed to the dialog as CurrentRow.
                            Dim rowFound As Boolean = False
                            For rowIndex = 0 To GridView1.DataRowCount - 1
                                Dim thisDataSource As DataRow = GridView1.GetDataRow(rowIndex)
                                If thisDataSource.Item("FILE PATH") = strFilePathName Then
                                    .CurrentRow = rowIndex
                                    currentRecordIndex = rowIndex
                                    rowFound = True
                                    Exit For
                                End If
                            Next
                            If rowFound Then
                                .bbiClonePrevious.Enabled = False
                                .bbiCloneNext.Enabled = False
                                .bbiCloneOther.Enabled = False
                            Else
                                .bbiCloneNext.Enabled = False
                                .bbiClonePrevious.Enabled = False
                                .bbiCloneOther.Enabled = False

                            End If


                            LoadingForm.Close()
                            LoadingForm.Dispose()
                            GC.Collect()
                            Application.DoEvents()
                            Wiz_EditCalliperCount = .ShowDialog()
                            ' Focus is restored after the dialog closes, whatever its result.
                            GridView1.FocusedRowHandle = currentRecordIndex
                            If Wiz_EditCalliperCount = System.Windows.Forms.DialogResult.OK Then

                                CurrentDataFileInfo.AnalysisInfo.RollingCalliperCount = Math.Round(.SignalTrace.RollingCalliperCount, 3)
                                CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthCount = Math.Round(.SignalTrace.AutoDetectedDepthCount, 3)
                                ' Percentages are rounded to two places and counts to three. The
                                ' confidence number is then recomputed from the rounded
                                ' percentages.
                                CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage = Math.Round(.SignalTrace.AutoDetectedDepthSpacingCoverage, 2)
                                CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits = Math.Round(.SignalTrace.AutoDetectedDepthAverageHits, 2)
                                CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity = Math.Round(.SignalTrace.AutoDetectedDepthSpreadUniformity, 2)
                                CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel = .SignalTrace.AutoDetectedDepthConfidenceLevel
                                Dim ConfidenceLevelNumber As Double = modADDCount.GetConfidenceLevelNumber(CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage, CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits, CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity)

                                ' The result columns are unlocked only for the duration of this
                                ' write and then locked again.
                                If GridView1.IsDataRow(currentRecordIndex) Then
                                    data.Columns("SMART-SHOT COUNT").ReadOnly = False
                                    data.Columns("CONFIDENCE NUMBER").ReadOnly = False
                                    data.Columns("CONFIDENCE LEVEL").ReadOnly = False
                                    Dim currentRow As DataRow
                                    currentRow = GridView1.GetDataRow(currentRecordIndex)
                                    currentRow.Item("SMART-SHOT COUNT") = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthCount
                                    currentRow.Item("CONFIDENCE NUMBER") = ConfidenceLevelNumber
                                    currentRow.Item("CONFIDENCE LEVEL") = CurrentDataFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel
                                    data.Columns("SMART-SHOT COUNT").ReadOnly = True
                                    data.Columns("CONFIDENCE NUMBER").ReadOnly = True
                                    data.Columns("CONFIDENCE LEVEL").ReadOnly = True
                                End If
                                ' Calliper points are rebuilt from the dialog's spacings grid as
                                ' start/end pairs. For example, rows (1005,1404) and (1404,1810)
                                ' give [1005, 1404, 1404, 1810]. An empty grid stores Nothing.
                                If .GridViewSpacings.DataRowCount = 0 Then
                                    CurrentDataFileInfo.CalliperPoints = Nothing
                                Else
                                    Dim PointIndex As Int32 = 0
                                    Dim RowCount, iRow As Int32
                                    RowCount = .GridViewSpacings.DataRowCount
                                    ReDim CurrentDataFileInfo.CalliperPoints(RowCount * 2 - 1)
                                    For iRow = 0 To .GridViewSpacings.DataRowCount - 1
                                        If .GridViewSpacings.IsDataRow(iRow) Then
                                            Dim thisRow As DataRow = .GridViewSpacings.GetDataRow(iRow)
                                            CurrentDataFileInfo.CalliperPoints(PointIndex * 2) = thisRow.Item("START TEN COLLAR SPACING")
                                            CurrentDataFileInfo.CalliperPoints(PointIndex * 2 + 1) = thisRow.Item("END TEN COLLAR SPACING")
                                            PointIndex += 1
                                        End If
                                    Next
                                End If
                                CurrentDataFileInfo.AnalysisInfo.FilterName = .SignalTrace.FilterName
                                'Manually Entered Count, Manually Entered Pressure, Peak-Based Count, Event Location, Event Name, Event-Based Count and Fluid-Kick Segments must not be over-written

                                Try
                                    ' The file is rewritten with the updated analysis and windows.
                                    ' A failure is shown in a message box, and the grid row keeps
                                    ' its new values.
                                    Dim tempFileBytes() As Byte = modBinaryFunctions.CreateBinaryFileBytesNRT(CurrentDataFileInfo.DeviceInfo, CurrentDataFileInfo.Coefficients, CurrentDataFileInfo.ShotHeader, CurrentDataFileInfo.JustShotDataBytes, CurrentDataFileInfo.DataSamples, True, CurrentDataFileInfo.AnalysisInfo, True, CurrentDataFileInfo.CalliperPoints)
                                    My.Computer.FileSystem.WriteAllBytes(CurrentDataFileInfo.FileName, tempFileBytes, False)
                                Catch ex As Exception
                                    ErrorMessage = String.Format("Unable to update file ({0})!", CurrentDataFileInfo.FileName) & vbNewLine & vbNewLine & ex.Message
                                    XtraMessageBox.Show(ErrorMessage, "Update failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End Try
                                '***************************************************************************************************************
                                Dim recordIndex As Int32
                                ' The row is found again by file path only, since this dialog has
                                ' no shot time string, and the first match gets focus.
                                For recordIndex = 0 To GridView1.DataRowCount - 1
                                    Dim thisDataSource As DataRow = GridView1.GetDataRow(recordIndex)
                                    If thisDataSource.Item("FILE PATH") = strFilePathName Then
                                        GridView1.FocusedRowHandle = recordIndex
                                        Exit For
                                    End If
                                Next
                            End If
                            ' The dialog is closed and disposed here whatever its result.
                            .Close()
                            .Dispose()
                            GC.Collect()
                        End With
                    End With
                Else
                    XtraMessageBox.Show(ErrorMessage, "Edit Calliper Count - Unable to Display!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                XtraMessageBox.Show(ErrorMessage, "Edit Calliper Count - Unable to Display!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Function

End Module
