Imports System.IO.Ports
Imports DevExpress.XtraEditors
Imports GARLAVIO.modPackets
Imports GARLAVIO.modRead
Imports GARLAVIO.modReadStatus
Imports GARLAVIO.modAcousticShot
Imports GARLAVIO.modCoefficients
Imports GARLAVIO.modViewSignals
Imports GARLAVIO.modPlotDeviceShot
Imports ChartFX.WinForms

''' <summary>
''' This user control fetches the device's most recent acoustic shot on Go, checks it step by step
''' and charts four traces with show/hide switches. The serial port is supplied by the caller, and
''' this class never opens, closes or disposes it.
''' </summary>
Public Class dxucViewLastShot

  '{ ------------------------------------------------------------------------------------------------
  '{ COMMUNICATIONS PORT CONFIGURED
  '{ ------------------------------------------------------------------------------------------------
  '{ This structure contains the handle to the S2S device, and the configured port settings
  Private ConnectedSerialPort As SerialPort
  '}

  Public Sub New(ByRef thisSerialPort As SerialPort)

    '{ This call is required by the designer.
    InitializeComponent()
    '}

    '{ Set the passed serial port to be our local port
    ConnectedSerialPort = thisSerialPort
    '}

  End Sub

  ''' <summary>
  ''' This field is passed to ReadShotBlockBytes on each Go click. This class never assigns it.
  ''' </summary>
  Friend fMainForm As dxfrmCommunications

  Private Sub sbtnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnGo.Click

    '{ Initialize
    xtcMostRecentShot.Visible = False
    ' Both panels stay hidden until both charts plot, so an early Exit Sub never leaves a previous
    ' shot on screen.
    gcViews.Visible = False
    '}

    '{ Declarations
    Dim boolResult As Boolean = False  'Boolean indicating success or failure of operation   

    Const intShot_ReadStatus As Integer = 0           'Constant indicating the Read Status for the Shot  
    Const intSchedule_ReadStatus As Integer = 1       'Constant indicating the Read Status for the Schedule

    Dim uintLastShotBlockID As Int16            'The Block ID for the last shot
    Dim bFFSHeader As FFSHeader_Type            'The FFS Header for this block
    Dim strMessage As String = ""               '{ReadStatus} Message returned from the Packet Processor
    '}

    '{ We first need to update the status of the S2S device
    Dim bReadStatusSent As New ReadStatusCommand_Type
    Dim bReadStatus As New ReadStatusResponse_Type

    modReadStatus.Init_ReadStatusCommand(bReadStatusSent)
    bReadStatus.SentPacket = ToBytes_ReadStatusCommand(bReadStatusSent, True)

    Dim rCode As UInt16
    Dim dataLength As UInt16

    ' boolResult, strMessage, rCode and dataLength are filled by reference. rCode and dataLength
    ' are passed to the parse below.
    bReadStatus.ReceivedPacket = GetPacket(ConnectedSerialPort, _
                                           My.Settings.TOMS_ReadStatus, _
                                           My.Settings.TA_ReadStatus, _
                                           My.Settings.PBMS_ReadStatus, _
                                           My.Settings.PAMS_ReadStatus, _
                                           boolResult, _
                                           strMessage, _
                                           bReadStatus.SentPacket, _
                                           rCode, _
                                           dataLength)

    '{ If the Packet process was successful, continue.
    If boolResult = True Then
      ' The parse needs the CRC of the command that was sent, so bReadStatusSent must be the same
      ' structure that was serialised above.
      bReadStatus = modReadStatus.Parse_ReadStatusCommand(bReadStatus.SentPacket, bReadStatus.ReceivedPacket, bReadStatusSent.CRC, rCode, dataLength)

      '{ Update the READ STATUS Information local variables
      '{ Record in the application (user) settings the current semaphore of the S2S device.
      My.Settings.FirmwareVersionS2S = bReadStatus.FirmwareVersion.ToString()
      ' These settings are saved before the shot block is checked, so they hold the latest device
      ' status even when a later check stops the display.
      My.Settings.DeviceClockTime = bReadStatus.Time.DateTime
      My.Settings.TotalDeviceBlocks = bReadStatus.FFSInfo.TotalBlocks
      My.Settings.DeviceLastShotBlockID = bReadStatus.Shot.Last.Value
      My.Settings.DeviceBlockSize = bReadStatus.FFSInfo.BlockSize
      My.Settings.DeviceWellName = bReadStatus.Schedule.Header.Well.Name
      My.Settings.DeviceUWI = bReadStatus.Schedule.Header.Well.UWI
      My.Settings.ScheduleBlockID = bReadStatus.Schedule.Handle.Value
      My.Settings.ScheduleState = bReadStatus.Schedule.StateValue

      '{ Store the updated ReadStatus parameters to the system environment
      My.Settings.Save()
      '}
    Else
      XtraMessageBox.Show("Unable to read status information - please try again!", _
                          "View Most Recent Shot Failed!", _
                          MessageBoxButtons.OK, _
                          MessageBoxIcon.Exclamation)
      Exit Sub
    End If

    '{ Make sure that the Last Known acoustic shot is within the recording range
    uintLastShotBlockID = bReadStatus.Shot.Last.Value
    ' Valid block IDs run from 0 to TotalDeviceBlocks - 1. For example, with 4096 blocks the range
    ' is 0 to 4095.
    If uintLastShotBlockID < 0 Or _
      uintLastShotBlockID > My.Settings.TotalDeviceBlocks - 1 Then
      XtraMessageBox.Show("There is currently no record of the last shot Block ID!", _
                          "No Record of Shot!", _
                          MessageBoxButtons.OK, _
                          MessageBoxIcon.Exclamation)
      Exit Sub
    End If
    '}

    '{ Read the FFS header at the shot block location
    '{ READ THE FFS HEADER
    bFFSHeader = ReadBlockHeader(uintLastShotBlockID, ConnectedSerialPort)

    '{ Ensure that the block contains an ACOUSTIC SHOT record
    If bFFSHeader.DataType <> modPackets.FFSDataType_Type.ACOUSTIC_SHOT Then
      ' The format groups thousands, so block 12345 shows as "12,345".
      XtraMessageBox.Show(String.Format("Block {0:###,##0} does not contain Acoustic Shot data!", uintLastShotBlockID), _
                          "No Shot Data in Block!", _
                          MessageBoxButtons.OK, _
                          MessageBoxIcon.Exclamation)
      Exit Sub
    End If

    '{ Check to see if deallocated
    If bFFSHeader.Allocated = False Then
      XtraMessageBox.Show(String.Format("Block {0:###,##0} has been De-Allocated!", uintLastShotBlockID), _
                          "Block Erased!", _
                          MessageBoxButtons.OK, _
                          MessageBoxIcon.Exclamation)
      Exit Sub
    End If

    '{ Check to see if block is completed
    If bFFSHeader.Completed = False Then
      XtraMessageBox.Show(String.Format("Block {0:###,##0} - recording has not been completed - please try again!", uintLastShotBlockID), _
                          "Record Incomplete!", _
                          MessageBoxButtons.OK, _
                          MessageBoxIcon.Exclamation)
      Exit Sub
    End If

    '{ Read the acoustic shot header
    Dim ShotHeader As ShotHeader_Type

    ' The header is read only after the block is known to be an allocated, completed acoustic
    ' shot.
    ShotHeader = ReadAcousticShotHeader(uintLastShotBlockID, _
                                                      ConnectedSerialPort)
    If ShotHeader.boolReadSuccessful = False Then
      XtraMessageBox.Show(String.Format("Block {0:###,##0} - unable to successfully retrieve Shot Header - please try again!", uintLastShotBlockID), _
                          "Shot Header Error!", _
                          MessageBoxButtons.OK, _
                          MessageBoxIcon.Exclamation)
      Exit Sub
    End If

    '{ Ensure that the Acoustic Shot info in the header is valid
    If ShotHeader.TotalSampleSegments = 0 Or _
        ShotHeader.SampleRate <= 0 Then
      XtraMessageBox.Show(String.Format("Block {0:###,##0} does not contain any valid compressed Acoustic Shot Data!", uintLastShotBlockID), _
                          "Shot Header Error!", _
                          MessageBoxButtons.OK, _
                          MessageBoxIcon.Exclamation)
      Exit Sub
    End If

    '{ Read entire block to enable collar check
    Dim bBytes() As Byte = modAcousticShot.ReadShotBlockBytes(fMainForm, _
                                                              ShotHeader, _
                                                              ConnectedSerialPort, _
                                                              uintLastShotBlockID, _
                                                              boolResult, _
                                                              strMessage, True, True)
    ' A non-empty message is treated as a failure even when boolResult came back True.
    If boolResult = False Or _
      strMessage.Length > 0 Then
      boolResult = False
      XtraMessageBox.Show(strMessage, _
                          "Shot Data Retrieve Failed!", _
                          MessageBoxButtons.OK, _
                          MessageBoxIcon.Exclamation)
      Exit Sub
    End If

    '{ Create a new array for holding the Raw Signal only
    Dim bRaw(-1) As Byte
    ' The raw signal is the block from byte 256 onward, DataLength - 252 bytes long. For example,
    ' DataLength 1252 gives a 1000-byte array filled from bBytes(256) to bBytes(1255). Array.Copy
    ' throws if bBytes holds fewer than DataLength + 4 bytes.
    ReDim bRaw(0 To ShotHeader.DataHeader.DataLength - 252 - 1)

    '{ copy the contents of the returned array into the new array from element 256 to the end
    Array.Copy(bBytes, 256, bRaw, 0, ShotHeader.DataHeader.DataLength - 252)
    '}

    '{ Parse the shot data from the raw bytes returned from the device
    Dim aShotData() As Integer = _
        modAcousticShot.ParseAcousticShotData(ShotHeader, bRaw)
    ' Nothing means no usable samples were decoded. Nothing is plotted in that case.
    If aShotData Is Nothing Then
      XtraMessageBox.Show("No usable samples found!", _
                          "Shot Data Retrieve Failed!", _
                          MessageBoxButtons.OK, _
                          MessageBoxIcon.Exclamation)
      Exit Sub
    End If
    '}

    '{ Declare the arrays to hold the plot data
    Dim dblRaw(0 To cstMaximumSignalPoints) As Double             'Raw acoustic signal, geophone data
    ' Each trace gets its own output array from VisualizeData, all built from the same dblRaw
    ' input.
    Dim dblFiltered(0 To cstMaximumSignalPoints) As Double
    Dim dblStartOfShotFiltered(0 To cstMaximumSignalPoints) As Double
    Dim dblFullExpFilter(0 To cstMaximumSignalPoints) As Double
    Dim dblStartOfData(0 To cstMaximumSignalPoints) As Double

    '{ Copy the raw shot array into an array of doubles (As Required by VisualizeData() Subroutine)    
    Dim intTotalSamples As Int32 = aShotData.Length
    Dim intSample As Integer = 0
    ' Each dblXxx array holds cstMaximumSignalPoints + 1 values, so aShotData must not be longer
    ' than that or this loop throws IndexOutOfRangeException.
    For intSample = 0 To intTotalSamples - 1
      dblRaw(intSample) = aShotData(intSample)
    Next intSample
    '}

    '{ Calculate the Sample interval (msec)
    Dim singleSamplingInterval As Single = CSng(Math.Round(Convert.ToSingle(ShotHeader.SampleRate) / 1000, 3))

    '{ Plot the Raw Acoustic Data
    Call VisualizeData(dblRaw, _
                      dblFiltered, _
                       intTotalSamples, _
                       "Raw Signal - " & My.Settings.DataMassageMethod_RawSignal, _
                       singleSamplingInterval, _
                       0, _
                       "")
    '}

    '{ Plot Signal Averaged Acoustic Data
    Call VisualizeData(dblRaw, _
                       dblFullExpFilter, _
                       intTotalSamples, _
                       "Auto Averaged - " & My.Settings.DataMassageMethod_AutoAveraged, _
                       singleSamplingInterval, _
                       0, _
                       "")
    '}

    '{ Plot Start of Data Acoustic Data
    Call VisualizeData(dblRaw, _
                       dblStartOfData, _
                       intTotalSamples, _
                       "Start of Data - " & My.Settings.DataMassageMethod_StartOfData, _
                       singleSamplingInterval, _
                       0, _
                       "")
    '}

    '{ Plot Filtered Acoustic Data
    Call VisualizeData(dblRaw, _
                       dblStartOfShotFiltered, _
                       intTotalSamples, _
                       "Fluid Kick - " & My.Settings.DataMassageMethod_FluidKick, _
                       singleSamplingInterval, _
                       0, _
                       "")
    '}

    '{ Initialize the calibration coefficients
    Dim Coeffs As CalibrationCoeffients_Type
    Dim intErrCode As Int16 = 0

    Coeffs = GetCoefficients(ConnectedSerialPort, _
                             intErrCode)
    Dim strGaugePressure As String
    ' The pressure is worked out from the ADC pressure and temperature in the shot header and the
    ' device's calibration coefficients. It is shown with one decimal, for example "101.3 kPag".
    strGaugePressure = String.Format("{0:0.0} kPag", CalculateGaugePressure(ShotHeader.ADCPressure, ShotHeader.ADCTemperature, Coeffs))
    '}

    '{ Small 2.5 second Charts 
    Dim boolPlotResult As Boolean

    ' The check boxes toggle series 0 to 3 by fixed index on both charts: raw, fluid-kick,
    ' auto-gained and start-of-data. Keep that mapping in step with the order in which these
    ' routines fill the series.
    boolPlotResult = modPlotDeviceShot.PlotFullChartFromDevice(cfxFull, ShotHeader, _
                                        dblFiltered, _
                                        dblStartOfShotFiltered, _
                                        dblFullExpFilter, _
                                        dblStartOfData, _
                                        intTotalSamples _
                                        )
    ' The strip chart is plotted only if the full chart succeeded.
    If boolPlotResult = True Then

      boolPlotResult = modPlotDeviceShot.PlotStripChartFromDevice(cfxStripChart, _
                                                                  ShotHeader, _
                                                                  strGaugePressure, _
                                                                  dblFiltered, _
                                                                  dblStartOfShotFiltered, _
                                                                  dblFullExpFilter, _
                                                                  dblStartOfData, _
                                                                  intTotalSamples _
                                                                 )
      ' The views are shown only when both charts plotted. Otherwise they stay hidden.
      If boolPlotResult = True Then
        '{ Turn ON the Views
        xtcMostRecentShot.Visible = True
        gcViews.Visible = True
        '}
      Else
        XtraMessageBox.Show("Unable to plot strip chart!", _
                            "Charting Error!", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
      End If
    Else
      XtraMessageBox.Show("Unable to plot full chart!", _
                          "Charting Error!", _
                          MessageBoxButtons.OK, _
                          MessageBoxIcon.Exclamation)
    End If
    '}

    '{ Deallocate Memory
    Erase dblRaw
    Erase dblFiltered
    Erase dblStartOfShotFiltered
    Erase dblFullExpFilter
    Erase dblStartOfData
    GC.Collect()
    '}

  End Sub

  '{ Go to the left side of the chart on mouse click
  Private Sub cfxFull_MouseClick(ByVal sender As Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxFull.MouseClick

    '{ Get the value of the X (seconds) based on the passed Pixel
    Dim dblClicked As Double = cfxFull.AxisX.PixelToValue(e.X)

    '{ If the user clicks on the Waveform bar, line, or points, Then zoom in on the waveform
    Select Case e.HitType
      ' Clicks on any other hit type, such as an axis or the background, leave the strip chart
      ' view unchanged.
      Case HitType.Point, HitType.Beyond, HitType.Bar, HitType.MultiBar, HitType.Line, HitType.NearestPoint, HitType.Span

        Dim dblStart As Double             'Double containing the current scroll bar start value
        Dim dblEnd As Double               'Double containing the current scroll bar end value
        Dim dblNewZoomMin As Double        'New scrollbar starting value after user click
        Dim dblNewZoomMax As Double        'New scrollbar ending value after user click

        '{ Get the scrollview and the range of values it shows
        cfxStripChart.AxisX.GetScrollView(dblStart, dblEnd)
        '}

        '{ Do a Bounds check on the Minimum value
        If dblClicked - (dblEnd - dblStart) / 2 < 0 Then
          '{ OVERRUN LEFT BOUNDARY
          dblNewZoomMin = 0
          ' Near the left edge the window is pinned at 0 and keeps its width. For example, a 2.5 s
          ' view with a click at 1.0 becomes 0 to 2.5.
          dblNewZoomMax = 0 + (dblEnd - dblStart)
          '}
        Else
          ' Otherwise the window is centred on the click. For example, a 2.5 s view with a click
          ' at 10.0 becomes 8.75 to 11.25.
          dblNewZoomMin = dblClicked - ((dblEnd - dblStart) / 2)
          dblNewZoomMax = dblClicked + ((dblEnd - dblStart) / 2)
        End If
        '}

        '{ Reset the scroll view of the Strip Chart
        cfxStripChart.AxisX.SetScrollView(dblNewZoomMin, dblNewZoomMax)
        '}

    End Select
    '}

  End Sub

  '{ Controls the Display of data - Raw Data Trace
  Private Sub ceditViewRawSignal_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditViewRawSignal.CheckedChanged

    With cfxFull
      ' The change applies only while this control is enabled. A toggle made while it is disabled
      ' is not replayed later.
      If CBool(Me.Enabled) = True Then
        ' Series 0 is the raw signal on both the full and strip charts.
        .Series(0).Visible = CBool(ceditViewRawSignal.Checked)
      End If
    End With

    With cfxStripChart
      If CBool(Me.Enabled) = True Then
        .Series(0).Visible = CBool(ceditViewRawSignal.Checked)
      End If
    End With

  End Sub

  '{ Controls the Display of data - Data Filtered on Fluid Kick
  Private Sub ceditViewStartKickFilter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditViewStartKickFilter.CheckedChanged

    With cfxFull
      If CBool(Me.Enabled) = True Then
        ' Series 1 is the fluid-kick trace on both charts.
        .Series(1).Visible = CBool(ceditViewStartKickFilter.Checked)
      End If
    End With

    With cfxStripChart
      If CBool(Me.Enabled) = True Then
        .Series(1).Visible = CBool(ceditViewStartKickFilter.Checked)
      End If
    End With

  End Sub

  '{ Controls the Display of data - Data Exponentially Filtered
  Private Sub ceditViewAveragedData_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditViewAveragedData.CheckedChanged

    With cfxFull
      If CBool(Me.Enabled) = True Then
        ' Series 2 is the auto-gained trace on both charts.
        .Series(2).Visible = CBool(ceditViewAveragedData.Checked)
      End If
    End With

    With cfxStripChart
      If CBool(Me.Enabled) = True Then
        .Series(2).Visible = CBool(ceditViewAveragedData.Checked)
      End If
    End With

  End Sub

  '{ Controls the Display of data - Data Thresholded to Start of Data
  Private Sub ceditStartDataTrace_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditStartDataTrace.CheckedChanged

    With cfxFull
      If CBool(Me.Enabled) = True Then
        ' Series 3 is the start-of-data trace on both charts.
        .Series(3).Visible = CBool(ceditStartDataTrace.Checked)
      End If
    End With

    With cfxStripChart
      If CBool(Me.Enabled) = True Then
        .Series(3).Visible = CBool(ceditStartDataTrace.Checked)
      End If
    End With

  End Sub

End Class
