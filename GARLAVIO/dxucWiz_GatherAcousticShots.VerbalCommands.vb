Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports System.IO.Ports
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Columns
Imports DevExpress
Imports DevExpress.Utils.Menu
Imports ChartFX.WinForms
Imports ChartFX.WinForms.Adornments
Imports DevExpress.XtraBars
Imports System.Speech
Imports System.Speech.Recognition
Imports System.Speech.Synthesis
Imports System.Resources
Imports System.Threading
Imports Microsoft.Win32
Imports DevExpress.XtraEditors
Imports System.IO

Partial Public Class dxucWiz_GatherAcousticShots
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Private Class-Level Variables"

  Private boolProcessingData As Boolean = False
  Private RecognizedWord As String = ""

  ''' <summary>
  ''' Field initializers run after MyBase.New and before InitializeComponent, so this holds the back
  ''' color from before the designer settings are applied.
  ''' </summary>
  Private DefaultBackgroundColour As Drawing.Color = Me.BackColor

#End Region

  Private Sub HideColumns()

    ' These columns were placed in the AVAILABLE SHOTs and PROCESSED SHOTS tab
    ' to assist with either getting cell values needed for computations and/or
    ' allow for some manual manipulation of field values
    '
    ' Here we turn them off, after obtaining the below values for computational purposes
    With Me.gvAvailableShots
      ' These names must match the grid column names exactly for the lookups to find them.
      .Columns("SENT").Visible = False
      .Columns("ALLOCATED").Visible = False
      .Columns("COMPLETED").Visible = False
      .Columns("DATA LENGTH").Visible = False
      .Columns("U.W.I.").Visible = False
      .Columns("WELL NAME").Visible = False
      .Columns("NOTES").Visible = False

      .Columns("CURRENT SHOT COUNT NUMBER").Visible = False
    End With

    With Me.gvProcessedShots

      .Columns("BLOCK ID").Visible = False
      .Columns("U.W.I.").Visible = False
      .Columns("WELL NAME").Visible = False
      .Columns("NOTES").Visible = False
      .Columns("FILE PATH").Visible = False
      .Columns("PRESSURE (kPag)").Visible = False
      .Columns("TEMPERATURE (Celsius)").Visible = False
      .Columns("RETURN TIME (seconds)").Visible = False
      .Columns("SMART-SHOT COUNT").Visible = False
      .Columns("CONFIDENCE NUMBER").Visible = False
      .Columns("CONFIDENCE LEVEL").Visible = False

    End With

  End Sub

  ''' <summary>
  ''' LastQueryTime starts at the wizard start time and is passed to Wiz_FindShots on every poll.
  ''' </summary>
  Public Sub New(ByRef thisSerialPort As Ports.SerialPort, ByRef MainForm As Form, ByRef SpeechReco As SpeechRecognitionEngine, ByVal WizardStartTime As DateTime, ByRef fWizardForm As dxfrmS2SWiz)

    MyBase.New()

    ' This call is required by the designer.
    InitializeComponent()

    ConnectedSerialPort = thisSerialPort
    fMainForm = MainForm
    reco = SpeechReco
    LastQueryTime = WizardStartTime
    fWiz = fWizardForm

  End Sub

  Private Sub dxucWiz_GatherAcousticShots_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    Dim strError As String
    Dim uwi As String = ""
    Dim wellname As String = ""
    Dim DownloadPath As String

    ' InitData must run before data is touched. Clear then empties any rows, so the panel starts
    ' with no available shots.
    InitData()

    ' Clear out the data.
    data.Clear()

    ' Because I'm going to allow for multiple wizard windows to be active at any one time,
    ' I really need to allow myself to open up a particular configuration column format
    ' not the one I've configured in the gridview originally.
    InitGridColumns()

    ' With the configuration of the column formats and already having the ProcessedData table
    ' loaded with it's respective values found in the log file; there is some parts that need
    ' to be performed before any real processing routines are called.

    ' I need to call the 'GETWELLINFO' routine and set the Well Name and UWI Text properties
    ' to their respective LayoutControlItems on the pgGatherAcousticData tabpage
    strError = modSmartShotWizardRoutines.Wiz_GetWellInfo(ConnectedSerialPort, uwi, wellname)
    ' An empty error string means the well info was read. On failure both labels are blanked to a
    ' single space.
    If strError.Length = 0 Then
      Me.lsliUWI.Text = uwi & " "
      Me.lsliWellName.Text = wellname & " "
    Else
      Me.lsliUWI.Text = " "
      Me.lsliWellName.Text = " "
    End If

    ' The default DOWNLOAD Path
    DownloadPath = DoesFolderExist("\Data\SmartShots")
    Try
      ' The saved path wins only when it is non-empty and the folder still exists; otherwise the
      ' default folder is kept.
      If My.Settings.Wiz_GatherAcousticShots_DownloadPath.Length > 0 _
          AndAlso My.Computer.FileSystem.DirectoryExists(My.Settings.Wiz_GatherAcousticShots_DownloadPath) Then
        DownloadPath = My.Settings.Wiz_GatherAcousticShots_DownloadPath
      End If
    Catch ex As Exception
    Finally
      ' Finally always shows and saves the chosen path, so an exception while reading the setting
      ' still leaves the default shown and persisted.
      Me.lsliDownloadPath.Text = DownloadPath
      Me.lsliDownloadPath.OptionsToolTip.ToolTip = Me.lsliDownloadPath.Text
      My.Settings.Wiz_GatherAcousticShots_DownloadPath = DownloadPath
      My.Settings.Save()
    End Try

    ' Here we're going to set the checked properties of the chart display option buttons
    With My.Settings
      Dim obtn As Docking2010.WindowsUIButton
      For Each obtn In Me.wuibpChartDisplayOptions.Buttons
        ' Buttons are matched by caption, so renaming a caption breaks its link to the saved
        ' setting.
        Select Case obtn.Caption
          Case "Raw Signal"
            obtn.Checked = .SmartShot_Wiz_ViewShot_ShowRawSignal

          Case "Fluid-Kick Trace"
            obtn.Checked = .SmartShot_Wiz_ViewShot_ShowFluidKickTrace

          Case "Auto-Gained Data"
            obtn.Checked = .SmartShot_Wiz_ViewShot_ShowAGData

          Case "Collar-Filtered Data"
            obtn.Checked = .SmartShot_Wiz_ViewShot_ShowCFData

          Case "Peaks Only"
            obtn.Checked = .SmartShot_Wiz_ViewShot_ShowPeaksOnlyData

          Case "Start-of-Data Trace"
            obtn.Checked = .SmartShot_Wiz_ViewShot_ShowStartDataTrace

        End Select
      Next

    End With

    SetColor(DefaultBackgroundColour)

    ' Starting to listen also sets and enables the polling timer, so polling begins only once the
    ' grids, labels and buttons above are set up.
    GatherShots_StartListening()

  End Sub

  Private Sub wuibpVerbalCommands_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.ButtonEventArgs) Handles wuibpVerbalCommands.ButtonClick
    Select Case e.Button.Properties.Caption
      Case "Exit Wizard"
        ' Leaving the wizard goes through the wizard form's view controller rather than closing
        ' this panel directly.
        fWiz.WindowsUIView1.Controller.Exit()

      Case "Pressure"
        sbtnPressure_Click()

      Case "Temperature"
        sbtnTemperature_Click()

      Case "Count"
        sbtnCount_Click()

      Case "Return Time"
        sbtnReturnTime_Click()

      Case "Acoustic Velocity"
        sbtnAcousticVelocity_Click()

      Case "Update / Fast"
        sbtnUpdate_Click()

      Case "Normal"
        sbtnNormal_Click()

      Case "Audio / Field Notes"
        sbtnAudioFieldNotes_Click()

      Case "Menu"

        ' *****************************************************************
        ' The below code just allows for the RadialMenu to be displayed
        ' so that the selected menu option is centered under the mouse...
        ' *****************************************************************
        '
        ' Ensure that the MOUSE cursor is set to the DEFAULT one
        Me.Cursor = New System.Windows.Forms.Cursor(System.Windows.Forms.Cursor.Current.Handle)

        ' Calculate the location for the Cursor to be placed...
        Dim cursorLocation As Point = Cursor.Position
        ' The cursor is moved up and left by the menu radius before ShowPopup, which opens the
        ' menu at the new cursor position.
        cursorLocation.X -= Me.RadialMenuEdit.MenuRadius
        cursorLocation.Y -= Me.RadialMenuEdit.MenuRadius

        ' Now set the cursor to that location
        Cursor.Position = cursorLocation

        ' Show the 'Radial Menu'
        Me.RadialMenuEdit.ShowPopup(Cursor.Position)

        ' Expand the List of values
        Me.RadialMenuEdit.Expand()


    End Select
  End Sub

  Private Sub sbtnAudioFieldNotes_Click()
    ' SWITCH TO THE AUDIO FIELD NOTES WIZARD
    fWiz.WindowsUIView1.Controller.Activate(fWiz.pageGetAudioFieldNotes)
  End Sub

  Private Sub sbtnPressure_Click()

    ' Commands are ignored while a download or another spoken reply holds the busy flag.
    If boolProcessingData Then Exit Sub

    Dim currentTemperature As Double
    Dim currentPressure As Double
    Dim TimeOfReading As DateTime

    Dim strError As String
    Dim strResult As String = ""

    Call SetToBusy()

    ' Here we're going to attempt to call the modSmartShotWizardRoutines 'GetCurrentPressure' routine
    strError = modSmartShotWizardRoutines.Wiz_GetCurrentPressure(30, ConnectedSerialPort, TimeOfReading, currentPressure, currentTemperature)
    If strError.Length > 0 Then
      strResult = strError
    Else
      ' Format the "DONE" text
      strResult = String.Format("The current surface pressure is {0:###,##0} kilopascals", currentPressure)
    End If

    ' Vocalize the result
    modSmartShotWizardRoutines.Wiz_Vocalize(strResult)

    ' Make sure to reset ALL volume SPEAKERs to ON
    Call SetToAvailable()

  End Sub

  Private Sub sbtnTemperature_Click()

    If boolProcessingData Then Exit Sub

    Dim currentTemperature As Double
    Dim currentPressure As Double
    Dim TimeOfReading As DateTime

    Dim strError As String
    Dim strResult As String = ""

    Call SetToBusy()

    ' Here we're going to attempt to call the modSmartShotWizardRoutines 'GetCurrentPressure' routine
    strError = modSmartShotWizardRoutines.Wiz_GetCurrentPressure(30, ConnectedSerialPort, TimeOfReading, currentPressure, currentTemperature)
    If strError.Length > 0 Then
      strResult = strError
    Else
      ' Format the "DONE" text
      strResult = String.Format("The current temperature is {0:###,##0} degrees-Celsius", currentTemperature)
    End If

    ' Vocalize the result
    modSmartShotWizardRoutines.Wiz_Vocalize(strResult)

    ' Make sure to reset ALL volume SPEAKERs to ON
    Call SetToAvailable()

  End Sub

  Private Sub sbtnCount_Click()

    If boolProcessingData Then Exit Sub

    Call SetToBusy()

    Dim strResult As String
    Dim rowHandle As Integer

    ' Find the last Shot that has been PROCESSED and for which
    ' has an assigned SMART-SHOT COUNT and CONFIDENCE LEVEL ranking
    rowHandle = modSmartShotWizardRoutines.Wiz_GetLastProcessedShotTimeRow(Me.gvProcessedShots)

    If rowHandle < 0 Then
      strResult = "There are no processed shots that are currently available!"
    Else
      ' hh:mm tt voices the shot time on a 12-hour clock with AM or PM, and the count keeps two
      ' decimals.
      strResult = _
        String.Format("The SmartShot Count, for the reading taken at {0:hh:mm tt}, is {1:###,##0.00} joints.  The confidence level is {2}!", _
                    Me.gvProcessedShots.GetRowCellValue(rowHandle, "DATE - TIME"), _
                    Me.gvProcessedShots.GetRowCellValue(rowHandle, "SMART-SHOT COUNT"), _
                    Me.gvProcessedShots.GetRowCellValue(rowHandle, "CONFIDENCE LEVEL"))
    End If

    ' Vocalize the result
    modSmartShotWizardRoutines.Wiz_Vocalize(strResult)

    ' Make sure to reset ALL volume SPEAKERs to ON
    Call SetToAvailable()

  End Sub

  Private Sub sbtnReturnTime_Click()

    If boolProcessingData Then Exit Sub

    Call SetToBusy()

    Dim strResult As String
    Dim rowHandle As Integer

    ' Find the last Shot that has been PROCESSED and for which
    ' has an assigned SMART-SHOT COUNT and CONFIDENCE LEVEL ranking
    rowHandle = modSmartShotWizardRoutines.Wiz_GetLastProcessedShotTimeRow(Me.gvProcessedShots)

    If rowHandle < 0 Then
      strResult = "There are no processed shots that are currently available!"
    Else
      strResult = _
        String.Format("The Return Time, for the reading taken at {0:hh:mm tt}, is {1:###,##0.00} seconds!", _
                      Me.gvProcessedShots.GetRowCellValue(rowHandle, "DATE - TIME"), _
                      Me.gvProcessedShots.GetRowCellValue(rowHandle, "RETURN TIME (seconds)"))
    End If

    ' Vocalize the result
    modSmartShotWizardRoutines.Wiz_Vocalize(strResult)

    ' Make sure to reset ALL volume SPEAKERs to ON
    Call SetToAvailable()

  End Sub

  Private Sub sbtnAcousticVelocity_Click()

    If boolProcessingData Then Exit Sub

    Call SetToBusy()

    Dim strResult As String
    Dim rowHandle As Integer

    Dim SmartConut As Double
    Dim ReturnTime As Double
    Dim AcousticVelocity As Double

    ' Find the last Shot that has been PROCESSED and for which
    ' has an assigned SMART-SHOT COUNT and CONFIDENCE LEVEL ranking
    rowHandle = modSmartShotWizardRoutines.Wiz_GetLastProcessedShotTimeRow(Me.gvProcessedShots)

    If rowHandle < 0 Then
      strResult = "There are no processed shots that are currently available!"
    Else
      SmartConut = gvProcessedShots.GetRowCellValue(rowHandle, "SMART-SHOT COUNT")
      ReturnTime = gvProcessedShots.GetRowCellValue(rowHandle, "RETURN TIME (seconds)")

      ' The SmartShot count over the return time is doubled. For example, a count of 100 joints
      ' with a 4 second return time gives (100 / 4) * 2 = 50 joints per second.
      AcousticVelocity = 0
      ' A zero or negative return time reports 0 instead of dividing, since Double division by
      ' zero would give an infinite value.
      If ReturnTime > 0 Then
        AcousticVelocity = (SmartConut / ReturnTime) * 2
      Else
        AcousticVelocity = 0
      End If

      strResult = _
        String.Format("The Acoustic Velocity, for the reading taken at {0:hh:mm tt}, is {1:###,##0.00} joints per second!", _
                      Me.gvProcessedShots.GetRowCellValue(rowHandle, "DATE - TIME"), _
                      AcousticVelocity)
    End If

    ' Vocalize the result
    modSmartShotWizardRoutines.Wiz_Vocalize(strResult)

    ' Make sure to reset ALL volume SPEAKERs to ON
    Call SetToAvailable()

  End Sub

  Private Sub sbtnUpdate_Click()

    If boolProcessingData Then Exit Sub


    ' Switching to the fast interval also saves it as the current one, so the next
    ' GatherShots_StartListening starts at this speed. Processing then runs at once instead of
    ' waiting for a tick.
    Me.Timer1.Interval = My.Settings.SmartShot_Wiz_Fast_PollingIntervalSeconds * 1000
    ' Integer division shows whole seconds only, e.g. an interval of 2500 ms displays as 2.
    Me.lsliTimerInterval.Text = String.Format("Timer Interval = {0:###,##0} second(s)", Me.Timer1.Interval \ 1000)
    My.Settings.SmartShot_Wiz_Current_PollingIntervalSeconds = Me.Timer1.Interval \ 1000
    My.Settings.Save()

    ' Lets the new interval text paint before DoProcessing holds the thread.
    Windows.Forms.Application.DoEvents()

    Call DoProcessing()


  End Sub

  Private Sub sbtnNormal_Click()

    ' No processing is run here; the next tick simply comes at the normal interval.
    Me.Timer1.Interval = My.Settings.SmartShot_Wiz_Normal_PollingIntervalSeconds * 1000
    Me.lsliTimerInterval.Text = String.Format("Timer Interval = {0:###,##0} second(s)", Me.Timer1.Interval \ 1000)
    My.Settings.SmartShot_Wiz_Current_PollingIntervalSeconds = Me.Timer1.Interval \ 1000
    My.Settings.Save()

    Windows.Forms.Application.DoEvents()

  End Sub

  Private Sub DoProcessing()

    Dim iLastRecordNumber As Short
    Dim iLastRecordNumber_After As Short
    Dim iLastProcessedShotTime_After As Short

    Dim strFilePath As String

    ' Disable the way that the timer works
    Call SetToBusy()

    ' This procedure looks for ALL EXISTING SHOTS, set during the configuration process.
    '
    ' This is called each time the Timer INTERVAL is met , is the WIDGET. It simply performs a 
    ' query of the existing data.
    modSmartShotWizardRoutines.Wiz_FindShots(ConnectedSerialPort, LastQueryTime, data, Me.gvAvailableShots, Me.gvProcessedShots)

    ' Re-enable the timer
    Call SetToAvailable()


    ' The flag is checked again because the DoEvents calls in SetToAvailable let queued clicks,
    ' ticks and speech events run before this line.
    If Not boolProcessingData Then
      ' Now set the data
      Call SetToBusy()

      ' Here we get the CURRENT number of ROWS found in the PROCESSED table
      iLastRecordNumber = gvProcessedShots.DataRowCount

      ' Now we can call the main wizard routine that performs all of the downloading 
      ' and calculations to find the condition of the shot and it's numeric value.
      modSmartShotWizardRoutines.Wiz_Download_And_Process_Shots(ConnectedSerialPort, data, Me.gvAvailableShots, ProcessedData, Me.gvProcessedShots, fMainForm, Me.lsliDownloadPath.Text)


      ' Here we get the NEW number of ROWS found in the PROCESSED table
      iLastRecordNumber_After = gvProcessedShots.DataRowCount


      ' Re-enable the timer
      Call SetToAvailable()


      ' Now if the iLastRecordNumber_After is greater than the iLastRecordNumber, that means
      ' new data was added to the PROCESSED tables...
      ' ... so setup the needed charts and present to the User.  Also update the Shot Count and
      ' Velocity may have added to the PROCESSED table..
      If Not boolProcessingData Then
        ' Charts and results refresh only when processing added rows, e.g. 5 processed rows before
        ' and 6 after. An unchanged or smaller count leaves the current chart alone.
        If iLastRecordNumber_After > iLastRecordNumber Then
          ' Now set the data
          Call SetToBusy()

          ' Here we will attempt to establish / find the LAST TIME that a SHOT was Taken
          iLastProcessedShotTime_After = modSmartShotWizardRoutines.Wiz_GetLastProcessedShotTimeRow(Me.gvProcessedShots)

          ' If that call was successful, then take cycle in the relationship to each
          ' AVAILABLE SHOT and check to see what needs to be updated in the SPREADSHEET, 
          ' and perform the needed task of having to DOWNLOAD and update all PROCESSED SHOTS
          ' that have yet to be analyzed / QUERIED and calculated...
          If iLastProcessedShotTime_After >= 0 Then

            ' Set the FOCUS row onto the last displayed record of the PROCESSED SHOTS tab
            ' and the values that go along with that row.
            If Me.gvProcessedShots.IsDataRow(iLastProcessedShotTime_After) Then

              Me.gvProcessedShots.FocusedRowHandle = iLastProcessedShotTime_After

              ' The chart is drawn from the file named in this row's FILE PATH, so the focused row
              ' must be set first.
              strFilePath = Me.gvProcessedShots.GetFocusedRowCellValue(Me.gvProcessedShots.Columns("FILE PATH"))

              modSmartShotWizardRoutines.Wiz_UpdateCharts(strFilePath, cfxFull, cfxStripChart, cfxStartOfData, cfxFluidKick, wuibpChartDisplayOptions, meditShotInfo, True)

              UpdateShotResults(iLastProcessedShotTime_After)

            End If
          End If

          Call SetToAvailable()

        End If
      End If ' --> If Not boolProcessingData Then
    End If ' --> If Not boolProcessingData Then

  End Sub

  Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

    ' Make sure that if you already processing data, by re-calling
    ' the 'DoProcessing' method, you don't mean up a whole bunch
    ' of needless duplicated processing...
    If boolProcessingData Then Exit Sub

    ' *****************************************************************
    ' This timer kicks in at every polling interval and determines if
    ' there is ANY processing that could be done to assist in the
    ' ultimate GOAL of taking the raw data graphs and turning them into
    ' the respective Processed values.
    ' *****************************************************************
    '
    Call DoProcessing()


  End Sub

  ' ********************************************************************
  ' The below two functions just set the booleans for indicating that
  ' the processing is currently taken place and it must be left alone
  ' until it completes...
  ' ********************************************************************
  '
  Private Sub SetToBusy()
    ' Stopping the timer and raising boolProcessingData together keep Timer1_Tick and every
    ' command handler out until SetToAvailable runs. Listening is paused only when the voice
    ' recognizer setting is on.
    Me.Timer1.Enabled = True
    Me.Timer1.Stop()
    Me.Timer1.Enabled = False
    boolProcessingData = True

    If My.Settings.SmartShot_Wiz_Voice_Recognizer_Enabled Then
      Call GatherShots_PauseListening()
    End If

    Windows.Forms.Application.DoEvents()

  End Sub

  Private Sub SetToAvailable()
    If My.Settings.SmartShot_Wiz_Voice_Recognizer_Enabled Then
      Call GatherShots_ResumeListening()
    End If
    ' The flag is cleared only after listening resumes. The timer is then restarted, so the next
    ' tick comes one full interval from now.
    boolProcessingData = False
    Me.Timer1.Enabled = True
    Me.Timer1.Start()
    Windows.Forms.Application.DoEvents()
  End Sub

  Private Sub RepeatVerbalCommand()
    If Me.RecognizedWord.Trim.Length > 0 Then
      Call SetToBusy()
      Call modSmartShotWizardRoutines.Wiz_Vocalize(Me.RecognizedWord)
      ' The word is cleared after it is spoken, so a second call says nothing until a new word is
      ' stored.
      RecognizedWord = ""
      Call SetToAvailable()
    End If
  End Sub

  Private Sub GatherShots_PauseListening()

    ' Any recognizer exception is swallowed, so the status label below is still updated.
    Try
      reco.RecognizeAsyncCancel()
      Windows.Forms.Application.DoEvents()

      reco.RequestRecognizerUpdate()
      Windows.Forms.Application.DoEvents()

      ' This wait has no timeout and ends only once the recognizer reports Stopped. It pumps
      ' messages meanwhile so the recognizer's events can still be raised.
      Do Until reco.AudioState = AudioState.Stopped
        Windows.Forms.Application.DoEvents()
      Loop

      ' Detaching the input frees the audio device while processing runs.
      reco.SetInputToNull()
      Windows.Forms.Application.DoEvents()

      reco.RequestRecognizerUpdate()
      Windows.Forms.Application.DoEvents()

    Catch ex As Exception

    End Try

    Me.lsliListeningStatus.Text = "NOT Listening..."
    Windows.Forms.Application.DoEvents()

  End Sub

  Private Sub GatherShots_ResumeListening()

    Try
      reco.RecognizeAsyncCancel()
      Windows.Forms.Application.DoEvents()

      reco.RequestRecognizerUpdate()
      Windows.Forms.Application.DoEvents()

      Do Until reco.AudioState = AudioState.Stopped
        Windows.Forms.Application.DoEvents()
      Loop

      ' With no usable default audio device the recognizer gets null input. RecognizeAsync can
      ' still start, though it hears nothing.
      Try
        reco.SetInputToDefaultAudioDevice()
      Catch
        reco.SetInputToNull()
      End Try
      Windows.Forms.Application.DoEvents()

      ' Multiple mode keeps recognizing after each phrase instead of stopping at the first result.
      reco.RecognizeAsync(RecognizeMode.Multiple)
      Windows.Forms.Application.DoEvents()

      reco.RequestRecognizerUpdate()
      Windows.Forms.Application.DoEvents()

    Catch ex As Exception

    End Try

    Me.lsliListeningStatus.Text = "Listening..."
    Windows.Forms.Application.DoEvents()

  End Sub

  Friend Sub GatherShots_StopListening()

    ' The timer is disabled before the setting check, so polling stops even when voice recognition
    ' is off.
    Me.Timer1.Enabled = False

    If Not My.Settings.SmartShot_Wiz_Voice_Recognizer_Enabled Then
      Exit Sub
    End If

    Try
      ' Handlers come off first so no recognizer event reaches this control while it shuts down.
      ' They match the AddHandler calls in GatherShots_StartListening.
      RemoveHandler reco.SpeechRecognized, AddressOf reco_SpeechRecognized
      RemoveHandler reco.SpeechRecognitionRejected, AddressOf reco_SpeechRecognitionRejected
      RemoveHandler reco.AudioLevelUpdated, AddressOf reco_AudioLevelUpdated
      RemoveHandler reco.AudioStateChanged, AddressOf reco_AudioStateChanged

    Catch ex As Exception
    End Try

    Try
      reco.RequestRecognizerUpdate()
      ' RecognizeAsyncStop lets a phrase in progress finish. When audio is already stopped,
      ' cancelling ends at once.
      If reco.AudioState = AudioState.Stopped Then
        reco.RecognizeAsyncCancel()
        Windows.Forms.Application.DoEvents()
      Else
        reco.RecognizeAsyncStop()
        Windows.Forms.Application.DoEvents()
      End If

      reco.RequestRecognizerUpdate()
      Windows.Forms.Application.DoEvents()

      Do Until reco.AudioState = AudioState.Stopped
        Windows.Forms.Application.DoEvents()
      Loop

    Catch ex As Exception

    End Try

    Windows.Forms.Application.DoEvents()

  End Sub

  Friend Sub GatherShots_StartListening()

    If My.Settings.SmartShot_Wiz_Voice_Recognizer_Enabled Then

      Try
        reco.SetInputToDefaultAudioDevice()
      Catch
        reco.SetInputToNull()
      End Try

      ' Grammars are unloaded first so repeated calls do not stack copies of the same grammar.
      ' Each call still adds the event handlers again, and only GatherShots_StopListening removes
      ' them.
      reco.UnloadAllGrammars()

      Dim g As Grammar
      Dim gb As GrammarBuilder

      ' Create the grammar.
      Dim ch As Choices
      ch = New Choices()
      ch.Add(New String() _
      {"red", _
       "green", _
       "blue", _
       "purple", _
       "orange", _
       "pink", _
       "reset", _
       "pressure", _
       "surface pressure", _
       "current pressure", _
       "temperature", _
       "current temperature", _
       "smartshot count", _
       "count", _
       "return time", _
       "time", _
       "acoustic velocity", _
       "velocity", _
       "update", _
       "fast", _
       "normal", _
       "audio notes", _
       "field notes", _
       "audio field notes"})

      gb = New GrammarBuilder()
      ' The grammar's culture is taken from the recognizer so the two match when the grammar is
      ' loaded.
      gb.Culture = reco.RecognizerInfo.Culture
      gb.Append(ch)

      ' Create a Grammar object and load it to the recognizer. 
      g = New Grammar(gb)

      reco.LoadGrammar(g)

      AddHandler reco.SpeechRecognized, AddressOf reco_SpeechRecognized
      AddHandler reco.SpeechRecognitionRejected, AddressOf reco_SpeechRecognitionRejected
      AddHandler reco.AudioLevelUpdated, AddressOf reco_AudioLevelUpdated
      AddHandler reco.AudioStateChanged, AddressOf reco_AudioStateChanged

      reco.RequestRecognizerUpdate()
      reco.RecognizeAsync(RecognizeMode.Multiple)

      Me.lsliListeningStatus.Text = "Listening..."
      Me.lsliListeningStatus.ContentVisible = True
      Me.lsliWordRecognition.Text = ""
      Me.lsliWordRecognition.ContentVisible = True
    Else
      Me.lsliListeningStatus.ContentVisible = False
      Me.lsliWordRecognition.ContentVisible = False
    End If

    ' The setting is in seconds and Interval is in milliseconds, e.g. 5 seconds gives 5000. A
    ' result under 1 makes the WinForms Timer throw.
    Me.Timer1.Interval = CDbl(My.Settings.SmartShot_Wiz_Current_PollingIntervalSeconds) * 1000
    Me.lsliTimerInterval.Text = String.Format("Timer Interval = {0:###,##0} second(s)", Me.Timer1.Interval \ 1000)
    Me.Timer1.Enabled = True

    ' Writing back uses integer division, so only whole seconds are stored, e.g. 2500 ms saves as
    ' 2.
    My.Settings.SmartShot_Wiz_Current_PollingIntervalSeconds = Me.Timer1.Interval \ 1000
    My.Settings.Save()

    Windows.Forms.Application.DoEvents()

  End Sub

  Private Sub reco_SpeechRecognitionRejected(ByVal sender As Object, ByVal e As System.Speech.Recognition.SpeechRecognitionRejectedEventArgs)

    ' Rejections that arrive while busy are ignored, so the label is not overwritten mid-command.
    If Me.boolProcessingData Then Exit Sub

    ' Set the display text for the 'Rejected' word to let the user know
    ' that the just stated word was not considered
    Me.lsliWordRecognition.Text = e.Result.Text & " [Rejected]"
    Me.lsliWordRecognition.AppearanceItemCaption.BackColor = Drawing.Color.LightPink

  End Sub

  Private Sub reco_AudioLevelUpdated(ByVal sender As Object, ByVal e As System.Speech.Recognition.AudioLevelUpdatedEventArgs)

    Dim i As Integer
    i = e.AudioLevel
    ' The progress bar takes 0 to 100, and any level outside that range shows as 0.
    If i >= 0 AndAlso i <= 100 Then
      Me.pbcSpeechVolume.Position = e.AudioLevel
    Else
      Me.pbcSpeechVolume.Position = 0
    End If

  End Sub

  Private Sub reco_AudioStateChanged(ByVal sender As Object, ByVal e As System.Speech.Recognition.AudioStateChangedEventArgs)

    Select Case e.AudioState
      Case System.Speech.Recognition.AudioState.Silence
        Me.lsliListeningStatus.Text = "Silence"
      Case System.Speech.Recognition.AudioState.Speech
        Me.lsliListeningStatus.Text = "Listening"
      Case System.Speech.Recognition.AudioState.Stopped
        Me.lsliListeningStatus.Text = "Not Listening"
    End Select

  End Sub

End Class
