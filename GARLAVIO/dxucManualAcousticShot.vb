' Fires a manual acoustic shot over a serial port handed in by the caller, then optionally
' downloads the result as an NRT file. The Go handler checks the well identifiers, saves the
' form's options to My.Settings, optionally runs a countdown through ShowDelay, sends the shot
' command, and then polls device status until the shot state returns to idle, the time budget runs
' out, or the user stops monitoring. When automatic download is on and idle was seen, DownloadNRT
' reads the personalization and coefficient headers, retries the file save, and writes the block's
' SENT flag. The Load handler fills the controls from My.Settings, and Go writes them back before
' firing.
Imports DevExpress.XtraEditors

Public Class dxucManualAcousticShot
    ''' <summary>
    ''' Feature switches from the constructor, passed on unchanged to the single-shot menu shown
    ''' after a successful download.
    ''' </summary>
    Private IsSmartShotFeatureEnabled As Boolean = False
    Private IsWizardFeatureEnabled As Boolean = False
    ''' <summary>
    ''' Event cue codes passed as the second PlayVoice argument. They are zero or negative, while
    ''' ShowDelay passes the positive remaining seconds through that same argument.
    ''' </summary>
    Const cstSampleRecording As Integer = -4
    Const cstShotAbortedByUser As Integer = -3
    Const cstWarningErrorOccurredShotAborted As Integer = -2
    Const cstRecordingComplete As Integer = -1
    Const cstRecordingHasStarted As Integer = -99
    Const cstSendingShotCommand As Integer = 0
    ''' <summary>
    ''' Passed unchanged as the first argument to every PlayVoice and PlaySoundFX call in this
    ''' class.
    ''' </summary>
    Const cstSecretNumber As Integer = 21

    ''' <summary>
    ''' Port supplied by the constructor. Every device command here and in the download helpers goes
    ''' through it, and this class never opens or closes it.
    ''' </summary>
    Private ConnectedSerialPort As System.IO.Ports.SerialPort
    ''' <summary>
    ''' Owning form. Go and DownloadNRT hide it while a progress window is up and show it again
    ''' afterward, and it parents the dialogs. It is not set in this class, so the creator must
    ''' assign it before Go is clicked.
    ''' </summary>
    Friend fMainForm As dxfrmCommunications

    Private SentPacketByteViewer As System.ComponentModel.Design.ByteViewer
    Private ReceivedPacketByteViewer As System.ComponentModel.Design.ByteViewer
    ''' <summary>
    ''' Stores the port and the feature switches. The instrument panel's visibility follows
    ''' IsManualShotInstrument only as it stands at construction.
    ''' </summary>
    Public Sub New(ByRef thisSerialPort As System.IO.Ports.SerialPort, ByVal SmartShotFeatureEnabled As Boolean, ByVal WizardFeatureEnabled As Boolean)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        ConnectedSerialPort = thisSerialPort
        pcManualShotInstrument.Visible = My.Settings.IsManualShotInstrument
        IsSmartShotFeatureEnabled = SmartShotFeatureEnabled
        IsWizardFeatureEnabled = WizardFeatureEnabled

    End Sub
    Private Sub sbtnGo_Click(sender As Object, e As EventArgs) Handles sbtnGo.Click
        ' Checks well name and UWI separately, and each missing combination gets its own OK/Cancel
        ' prompt. Cancel returns before anything is saved or sent, and focus goes to the first
        ' empty field.
        If teditWellName.Text.Trim.Length = 0 Then
            If teditUWI.Text.Trim.Length = 0 Then
                Dim UserResponse As DialogResult
                UserResponse = XtraMessageBox.Show("Are you sure you wish to proceed without specifying an UWI and a Well Name?" + vbNewLine + vbNewLine + "Doing so will make it difficult to identify the shot." + vbNewLine + vbNewLine, "Take a Manual Shot", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If UserResponse = Windows.Forms.DialogResult.Cancel Then
                    teditUWI.SelectAll()
                    teditWellName.SelectAll()
                    teditUWI.Focus()
                    Exit Sub
                End If
            Else
                Dim UserResponse As DialogResult
                UserResponse = XtraMessageBox.Show("Are you sure you wish to proceed without specifying a Well Name?" + vbNewLine + vbNewLine, "Take a Manual Shot", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If UserResponse = Windows.Forms.DialogResult.Cancel Then
                    teditWellName.SelectAll()
                    teditWellName.Focus()
                    Exit Sub
                End If
            End If
        Else
            If teditUWI.Text.Trim.Length = 0 Then
                Dim UserResponse As DialogResult
                UserResponse = XtraMessageBox.Show("Are you sure you wish to proceed without specifying an UWI?" + vbNewLine + vbNewLine, "Take a Manual Shot", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If UserResponse = Windows.Forms.DialogResult.Cancel Then
                    teditUWI.SelectAll()
                    teditUWI.Focus()
                    Exit Sub
                End If
            End If
        End If


        ' Options are saved before firing, so the rest of this handler and DownloadNRT read them
        ' from My.Settings rather than from the controls.
        My.Settings.DownloadShotAfterFiring = ceditDownloadShotAutomatically.Checked
        My.Settings.SaveLocationManualShotNRT = lcSaveFolderPath.Text
        ' DownloadNRT uses this value as the upper bound of its retry loop.
        My.Settings.MaximumSaveAttemptsManualShotNRT = seditTotalSaveAttempts.EditValue

        My.Settings.S2SM_DelayBeforeShot = ceditDelayBeforeShot.Checked
        My.Settings.S2SM_ShotDelaySeconds = seditDelayBeforeShotSeconds.EditValue
        My.Settings.S2SM_PlayAudioCues = ceditPlayAudioCues.Checked

        My.Settings.Save()

        ' The countdown runs only for the manual-shot instrument with the delay enabled. ShowDelay
        ' returns True when the user aborted, which plays the abort cue and leaves without sending
        ' anything to the device.
        If My.Settings.IsManualShotInstrument And My.Settings.S2SM_DelayBeforeShot Then
            If ShowDelay(My.Settings.S2SM_ShotDelaySeconds, My.Settings.S2SM_PlayAudioCues, My.Settings.S2SM_UseVoiceCues, My.Settings.S2SM_VoiceName, My.Settings.S2SM_SFXName) = True Then
                If My.Settings.S2SM_PlayAudioCues Then
                    S2SAudio.AudioS2S.PlayVoice(cstSecretNumber, cstShotAbortedByUser, My.Settings.S2SM_VoiceName)
                End If
                Exit Sub
            End If
        End If


        If My.Settings.IsManualShotInstrument And My.Settings.S2SM_PlayAudioCues Then
            S2SAudio.AudioS2S.PlayVoice(cstSecretNumber, cstSendingShotCommand, My.Settings.S2SM_VoiceName)
        End If

        Dim PackSerialNumber As UInt16
        Dim MajorVersion As UInt16

        ' Started before the command is sent, so the monitoring budget below also covers the
        ' command round trip.
        Dim RunTime As New Stopwatch
        With RunTime
            .Reset()
            .Start()
        End With

        Dim ManualShotCommand As GARLAVIO.ManualShotCommand_Type = Nothing
        Dim ManualShotResponse As GARLAVIO.ManualShotResponse_Type = Nothing

        Dim boolPacketValid As Boolean = False
        Dim strErrorMessage As String = ""
        ' Builds the acoustic-shot command from the shot length and the untrimmed text fields,
        ' then serializes it into SentPacket.
        Init_ManualShotCommand(ManualShotCommand, FFSDataType_Type.ACOUSTIC_SHOT, seditShotLength.EditValue, teditWellName.Text, teditUWI.Text, teditNotes.Text)
        ManualShotResponse.SentPacket = ToBytes_ManualShotCommand(ManualShotCommand, True)

        ' GetPacket sends the bytes and returns the reply. It reports validity and an error text
        ' through the ByRef arguments, along with the serial number and major version that the
        ' parser needs.
        ManualShotResponse.ReceivedPacket = GetPacket(ConnectedSerialPort, My.Settings.TOMS_ManualShot, My.Settings.TA_ManualShot, My.Settings.PBMS_ManualShot, My.Settings.PAMS_ManualShot, boolPacketValid, strErrorMessage, ManualShotResponse.SentPacket, PackSerialNumber, MajorVersion)

        If boolPacketValid Then
            'Go ahead and parse the response packet and load it into the ManualShotResponse structure
            ManualShotResponse = Parse_ManualShotCommand(ManualShotResponse.SentPacket, ManualShotResponse.ReceivedPacket, ManualShotCommand.CRC, PackSerialNumber, MajorVersion)
            ' Parsing replaces the whole response structure. Each negative block value listed here
            ' plays the abort cue, explains the refusal and stops. Any other value is treated as
            ' the block that holds the shot.
            Select Case ManualShotResponse.Block.Value
                Case -1
                    If My.Settings.IsManualShotInstrument And My.Settings.S2SM_PlayAudioCues Then
                        S2SAudio.AudioS2S.PlayVoice(cstSecretNumber, cstWarningErrorOccurredShotAborted, My.Settings.S2SM_VoiceName)
                    End If
                    XtraMessageBox.Show(String.Format("Unable to Allocate a space to store the shot data!"), "Manual Shot Failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                Case -2
                    If My.Settings.IsManualShotInstrument And My.Settings.S2SM_PlayAudioCues Then
                        S2SAudio.AudioS2S.PlayVoice(cstSecretNumber, cstWarningErrorOccurredShotAborted, My.Settings.S2SM_VoiceName)
                    End If
                    XtraMessageBox.Show(String.Format("A shot is already in progress!"), "Manual Shot Failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                Case -3
                    If My.Settings.IsManualShotInstrument And My.Settings.S2SM_PlayAudioCues Then
                        S2SAudio.AudioS2S.PlayVoice(cstSecretNumber, cstWarningErrorOccurredShotAborted, My.Settings.S2SM_VoiceName)
                    End If
                    XtraMessageBox.Show(String.Format("Invalid shot type!"), "Manual Shot Failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
            End Select


            ' The main form stays hidden until monitoring and any download have finished.
            Me.fMainForm.Visible = False

            Dim fProgress As New dxfrmProgress
            fProgress.sbtnAbort.Text = "Stop Monitoring Progress"
            ' Moves the abort button left by two widths and triples its width, so its right edge
            ' stays put. For example, a 75-pixel button at Left 300 becomes 225 wide at Left 150
            ' and still ends at 375.
            fProgress.sbtnAbort.Left = fProgress.sbtnAbort.Left - (fProgress.sbtnAbort.Width * 2)
            fProgress.sbtnAbort.Width = (fProgress.sbtnAbort.Width * 3)
            ' Stopping early is offered only when no download follows, because the download needs
            ' the idle state to be observed.
            fProgress.sbtnAbort.Visible = Not My.Settings.DownloadShotAfterFiring


            fProgress.picWait.Image = My.Resources.microphone1_b
            fProgress.lcProgressMessage.Text = "Manual acoustic shot..."
            fProgress.lcSubMessage.Text = ""
            fProgress.pbcShowProgress.Properties.Minimum = 0
            ' Time budget in milliseconds, equal to the shot length plus 30 s. A 60 s shot gives
            ' 90,000 ms and a bar maximum of 90, so each bar step is one elapsed second.
            Dim ProgressBarMaxSeconds As UInt32 = (seditShotLength.EditValue + 15 + 15) * 1000
            fProgress.pbcShowProgress.Properties.Maximum = ProgressBarMaxSeconds \ 1000
            fProgress.pbcShowProgress.Position = 0
            fProgress.Show(Me.fMainForm)
            fProgress.Refresh()
            ' This handler runs on the UI thread, so DoEvents is what lets the progress form paint
            ' and, later, lets its abort button register clicks.
            Application.DoEvents()


            'now that we know that the command was accepted, we can begin monitoring the device's progress during the shot.
            Dim boolRecordingHasBeenAnnounced As Boolean = False
            ' Set only when a status poll reports the idle state. It gates the automatic download
            ' below.
            Dim boolShotHasActuallyStarted As Boolean = False
            Dim ReadStatusCommand As New ReadStatusCommand_Type
            Dim ps As New ReadStatusResponse_Type

            ' Sends one status command per pass with no added wait, so the pace depends on
            ' GetPacket's timing settings. The loop ends on idle, on the abort flag, or once the
            ' elapsed time passes the budget.
            While boolShotHasActuallyStarted = False And RunTime.ElapsedMilliseconds <= ProgressBarMaxSeconds
                Init_ReadStatusCommand(ReadStatusCommand)
                ps.SentPacket = ToBytes_ReadStatusCommand(ReadStatusCommand, True)
                ps.ReceivedPacket = GetPacket(ConnectedSerialPort, My.Settings.TOMS_ReadStatus, My.Settings.TA_ReadStatus, My.Settings.PBMS_ReadStatus, My.Settings.PAMS_ReadStatus, boolPacketValid, strErrorMessage, ps.SentPacket, PackSerialNumber, MajorVersion)
                If boolPacketValid Then
                    ps = Parse_ReadStatusCommand(ps.SentPacket, ps.ReceivedPacket, ReadStatusCommand.CRC, PackSerialNumber, MajorVersion)

                    'update the Settings value to the current time which will cause 
                    ' the value box, at the top of the form, to update
                    My.Settings.FirmwareVersionS2S = ps.FirmwareVersion.ToString
                    My.Settings.DeviceClockTime = ps.Time.DateTime
                    My.Settings.TotalDeviceBlocks = ps.FFSInfo.TotalBlocks
                    My.Settings.DeviceLastShotBlockID = ps.Shot.Last.Value
                    My.Settings.DeviceBlockSize = ps.FFSInfo.BlockSize

                    ' The well identity stored here comes from the device's schedule header, not
                    ' from the text fields sent with the shot.
                    My.Settings.DeviceWellName = ps.Schedule.Header.Well.Name
                    My.Settings.DeviceUWI = ps.Schedule.Header.Well.UWI

                    My.Settings.ScheduleBlockID = ps.Schedule.Handle.Value
                    My.Settings.ScheduleState = ps.Schedule.StateValue

                    My.Settings.Save()


                    ' Only the read-data state shows the reading count and announces recording,
                    ' and the flag keeps that announcement to once per shot. Other states just
                    ' show their name.
                    If ps.Shot.State = ShotState_Enum.ShotState_ReadData Then
                        fProgress.lcProgressMessage.Text = String.Format("Shot progress ({0})...Block [{1:###,##0}] - Readings collected: {2:###,##0}", ps.Shot.State.ToString, ManualShotResponse.Block.Value, ps.Shot.ReadingCount)
                        If boolRecordingHasBeenAnnounced = False And My.Settings.IsManualShotInstrument And My.Settings.S2SM_PlayAudioCues Then
                            S2SAudio.AudioS2S.PlayVoice(cstSecretNumber, cstRecordingHasStarted, My.Settings.S2SM_VoiceName)
                            boolRecordingHasBeenAnnounced = True
                        End If
                    Else
                        fProgress.lcProgressMessage.Text = String.Format("Monitoring Shot progress - Block: [{0:###,##0}] - {1}", ManualShotResponse.Block.Value, ps.Shot.State.ToString)
                    End If

                    fProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", RunTime.ElapsedMilliseconds \ 1000)
                    ' The position counts whole elapsed seconds, the same unit as the bar maximum.
                    fProgress.pbcShowProgress.Position = CInt(RunTime.ElapsedMilliseconds \ 1000)
                End If
                Application.DoEvents()
                ' Checked even after an invalid poll. In that case the state from the last valid
                ' parse is reused, and before any valid parse it is the default of the new
                ' response.
                If ps.Shot.State = ShotState_Enum.ShotState_Idle Then
                    boolShotHasActuallyStarted = True
                    fProgress.lcProgressMessage.Text = "Complete!"
                    fProgress.pbcShowProgress.Position = fProgress.pbcShowProgress.Properties.Maximum
                    Application.DoEvents()
                    If My.Settings.IsManualShotInstrument And My.Settings.S2SM_PlayAudioCues Then
                        S2SAudio.AudioS2S.PlayVoice(cstSecretNumber, cstRecordingComplete, My.Settings.S2SM_VoiceName)
                    End If
                    Exit While
                Else
                    ' The abort flag is set through the progress form's own handling, which
                    ' DoEvents above gives a chance to run. Leaving here skips the download.
                    If fProgress.boolAbort Then
                        Exit While
                    End If
                End If
            End While

            RunTime.Stop()
            fProgress.Close()
            fProgress.Dispose()
            GC.Collect()

            ' The download runs only when idle was observed. If the budget runs out with download
            ' enabled, nothing further is shown.
            If My.Settings.DownloadShotAfterFiring Then
                If boolShotHasActuallyStarted Then
                    'this is where we want to download. A call to a subroutine and then it handles the entire download. Should be pretty straightforward.
                    'Yeah, right...
                    Dim strTheErrorMessage As String
                    Dim strFilePathName As String = My.Settings.SaveLocationManualShotNRT
                    ' The folder path goes in ByRef and is passed on to SaveFileAsNRT, which may
                    ' replace it. An empty return string means success.
                    strTheErrorMessage = DownloadNRT(ManualShotResponse.Block.Value, strFilePathName)
                    If strTheErrorMessage.Trim.Length = 0 Then
                        'No errors..that we know of currently
                        Dim SingleShotMenu As New dxfrmSingleShotMenu(IsSmartShotFeatureEnabled, IsWizardFeatureEnabled)
                        SingleShotMenu.lcFolderLocation.Text = My.Settings.SaveLocationManualShotNRT
                        SingleShotMenu.lcFolderLocation.ToolTip = My.Settings.SaveLocationManualShotNRT
                        ' The file name is whatever follows the folder prefix, so the returned
                        ' path must begin with the saved folder. For example, D:\Shots\ with
                        ' D:\Shots\a.nrt gives a.nrt.
                        SingleShotMenu.lcFileName.Text = strFilePathName.Substring(My.Settings.SaveLocationManualShotNRT.Length)
                        SingleShotMenu.lcFileName.ToolTip = strFilePathName.Substring(My.Settings.SaveLocationManualShotNRT.Length)
                        SingleShotMenu.UpdateInfo()
                        SingleShotMenu.ShowDialog(Me.fMainForm)
                        SingleShotMenu.Close()
                        SingleShotMenu.Dispose()
                        GC.Collect()
                    Else
                        XtraMessageBox.Show(strTheErrorMessage, "Manual Acoustic Shot - Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If


                End If
            Else
                ' Without automatic download, the user is only told which block holds the data.
                XtraMessageBox.Show(String.Format("Shot data will be stored in Block {0:###,##0}", ManualShotResponse.Block.Value), "Manual Acoustic Shot", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Me.fMainForm.Visible = True
        Else
            ' Reached when the reply to the shot command itself is invalid. The main form was not
            ' hidden yet, so nothing needs restoring.
            XtraMessageBox.Show(strErrorMessage, "Manual Shot Failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub
    ''' <summary>
    ''' Returns an empty string on success, otherwise an error text. Both headers are read first, so
    ''' a save never starts without them.
    ''' </summary>
    Private Function DownloadNRT(ByVal DownloadBlockID As Int16, ByRef strFilePathName As String) As String
        Dim ErrorMessage As String = ""
        'Used to download the specific NRT file from the unit using Block Download.
        ' The idea here is that this is pretty straigth forward compared to automated downloads.
        'Get the Calibration Coefficients and Device Personalization info
        Dim Location As Int16 = 0
        Dim CoefHeader As CalibrationCoeffients_Type
        Dim DPHeader As DevicePersonalization_Type

        DPHeader = GetPersonalizationInfo(ConnectedSerialPort, Location)

        ' A header version below 1 is treated as missing data, and the function returns before any
        ' window is hidden.
        If DPHeader.InfoSaveVersion < 1 Then
            ErrorMessage = "Unable to retrieve valid Device Personalization data!" + vbNewLine + vbNewLine + "Please upload some data to the Device Personalization Block and try again."
            Return ErrorMessage
        End If

        CoefHeader = GetCoefficients(ConnectedSerialPort, Location)

        If CoefHeader.CoefficientHeaderVersion < 1 Then
            ErrorMessage = "Unable to retrieve valid Calibration Coefficients data!" + vbNewLine + vbNewLine + "Please upload some data to the Calibration Coefficients Block and try again."
            Return ErrorMessage
        End If

        Me.fMainForm.Visible = False

        'now that we know we have a place to save the file
        Dim strErrorMessage As String = ""
        ' The abort button is hidden, so the save attempts always run to the end. The bar has a
        ' single step.
        Dim fProgress As New dxfrmProgress
        fProgress.sbtnAbort.Visible = False
        fProgress.pbcShowProgress.Properties.ShowTitle = True
        fProgress.picWait.Image = My.Resources.cdrom1_b
        fProgress.lcProgressMessage.Text = "Saving Manual Acoustic Shot data as .NRT file..."
        fProgress.lcSubMessage.Text = ""
        fProgress.pbcShowProgress.Properties.Minimum = 0
        fProgress.pbcShowProgress.Properties.Maximum = 1
        fProgress.pbcShowProgress.Position = 0
        fProgress.Refresh()
        Application.DoEvents()

        fProgress.Show(Me.fMainForm)
        fProgress.Refresh()
        Application.DoEvents()
        Dim RunTime As New Stopwatch
        With RunTime
            .Reset()
            .Start()
        End With

        strErrorMessage = ""
        Dim SaveFileAsNRT_Successful As Boolean = False
        ' Retries the save up to the configured count and stops at the first success. The attempt
        ' number, timer and progress form are passed so SaveFileAsNRT can update the display. With
        ' a count of 0 the loop never runs and the empty error text is returned.
        For i As UInt16 = 1 To My.Settings.MaximumSaveAttemptsManualShotNRT
            fProgress.lcProgressMessage.Text = String.Format("Attempting to download .NRT file {0:###,##0} [Attempt {1:0} of maximum {2:0} attempt(s)]...", DownloadBlockID, i, My.Settings.MaximumSaveAttemptsManualShotNRT)
            fProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", RunTime.ElapsedMilliseconds \ 1000)
            fProgress.Refresh()
            If SaveFileAsNRT(CoefHeader, DPHeader, strFilePathName, DownloadBlockID, strErrorMessage, fProgress, RunTime, i, Me.fMainForm, ConnectedSerialPort, True, True) Then
                ' Counts are fixed at 1 of 1 because this path downloads a single block.
                fProgress.lcProgressMessage.Text = String.Format("Saved Acoustic Shot, as .NRT file, from Block {0:###,##0} ({1:###,##0} of {2:###,##0})...", DownloadBlockID, 1, 1)
                fProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", RunTime.ElapsedMilliseconds \ 1000)
                fProgress.pbcShowProgress.Position = 1
                fProgress.Refresh()
                Application.DoEvents()

                '-----------------------
                'so now we have to write the block to the unit
                'Since we already have the raw data we just switch to the destination block
                '( saves, so many, commands. )
                fProgress.lcProgressMessage.Text = String.Format("Writing SENT flag in block header for Block {0:###,##0}...", DownloadBlockID)
                fProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", RunTime.ElapsedMilliseconds \ 1000)
                fProgress.pbcShowProgress.Position = 1
                fProgress.Refresh()
                Application.DoEvents()
                ' Once the file is saved, the block header's SENT flag is written. A failure here
                ' shows a box, but the attempt still counts as successful, so the function returns
                ' an empty string.
                If WriteBlockHeaderFlag(DownloadBlockID, ConnectedSerialPort, True, False) = False Then
                    strErrorMessage = "Error occurred while modifying Destination Block Header flags!"
                    XtraMessageBox.Show("Error occurred while modifying Destination Block Header flag (SENT)!", "Manual Acoustic Shot", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                '-----------------------

                'exit the for loop
                SaveFileAsNRT_Successful = True
                Exit For

            End If
        Next
        ' Only when no save succeeded is the last attempt's error text returned.
        If SaveFileAsNRT_Successful = False Then
            ErrorMessage = strErrorMessage
        End If

        RunTime.Stop()

        fProgress.Close()
        fProgress.Dispose()
        GC.Collect()
        ' Shows the main form here, and the caller also shows it again after returning.
        Me.fMainForm.Visible = True
        Return ErrorMessage
    End Function

    ''' <summary>
    ''' Keeps the chosen folder ending in a backslash, the same form Load produces, because Go cuts
    ''' the file name off after that prefix.
    ''' </summary>
    Private Sub sbtnChangeFolderPath_Click(sender As Object, e As EventArgs) Handles sbtnChangeFolderPath.Click
        With Me.FolderBrowserDialog1
            .Description = "Change Folder Path (for Manual Acoustic Shot [NRT] file)"
            .SelectedPath = lcSaveFolderPath.Text
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim strFolderPath As String
                strFolderPath = .SelectedPath
                strFolderPath = .SelectedPath
                If strFolderPath.EndsWith("\") Then
                    lcSaveFolderPath.Text = strFolderPath
                Else
                    lcSaveFolderPath.Text = strFolderPath + "\"
                End If
            End If
        End With
    End Sub

    Private Sub ceditDownloadShotAutomatically_CheckedChanged(sender As Object, e As EventArgs) Handles ceditDownloadShotAutomatically.CheckedChanged
        ' Download options can be edited only while automatic download is checked.
        pcDownloadShot.Enabled = ceditDownloadShotAutomatically.Checked
    End Sub

    ''' <summary>
    ''' The folder falls back to whatever DoesFolderExist returns for \Data when the saved location
    ''' is blank or no longer exists.
    ''' </summary>
    Private Sub dxucManualAcousticShot_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ceditDownloadShotAutomatically.Checked = My.Settings.DownloadShotAfterFiring

        Dim strFolderPath As String = ""
        strFolderPath = DoesFolderExist("\Data")

        If My.Settings.SaveLocationManualShotNRT.Trim.Length > 0 Then
            If My.Computer.FileSystem.DirectoryExists(My.Settings.SaveLocationManualShotNRT.Trim) Then
                strFolderPath = My.Settings.SaveLocationManualShotNRT.Trim
            End If
        End If

        If Not strFolderPath.EndsWith("\") Then
            strFolderPath = strFolderPath + "\"
        End If

        lcSaveFolderPath.Text = strFolderPath
        seditTotalSaveAttempts.EditValue = My.Settings.MaximumSaveAttemptsManualShotNRT

        ceditDelayBeforeShot.Checked = My.Settings.S2SM_DelayBeforeShot
        seditDelayBeforeShotSeconds.EditValue = My.Settings.S2SM_ShotDelaySeconds
        ceditPlayAudioCues.Checked = My.Settings.S2SM_PlayAudioCues
    End Sub
    ''' <summary>
    ''' Shows a modeless countdown form for the given number of seconds. Each time the shown number
    ''' changes, it plays either a voice cue with the remaining seconds or a sound effect. It
    ''' returns True only if the user pressed abort on that form; with zero seconds it exits at once
    ''' and plays no cue.
    ''' </summary>
    Private Function ShowDelay(ByVal ShotDelaySeconds As Integer, ByVal PlayAudioCues As Boolean, ByVal UseVoiceCues As Boolean, ByVal VoiceName As String, ByVal SFXName As String) As Boolean
        Dim boolAbort As Boolean = False
        Dim fManualShotDelay As New dxfrmManualShotDelay

        fManualShotDelay.Show(Me.fMainForm)
        fManualShotDelay.Refresh()
        Application.DoEvents()

        Dim PreviousSecondsValue As Integer = -1
        Dim DelaySeconds As Integer = ShotDelaySeconds

        Dim RunTime As New Stopwatch
        With RunTime
            .Reset()
            .Start()
        End With

        While fManualShotDelay.boolAbort = False And RunTime.ElapsedMilliseconds <= ShotDelaySeconds * 1000
            ' The remaining time counts down in whole seconds. With a 5 s delay it shows 5 from 0 to
            ' 999 ms, 4 from 1000 to 1999 ms, and so on down to 1. It reaches 0 at 5000 ms and exits
            ' without a cue for 0.
            DelaySeconds = ShotDelaySeconds - System.Math.Floor(RunTime.ElapsedMilliseconds / 1000)
            If DelaySeconds <= 0 Then Exit While

            ' Comparing with the last shown value makes the display and cues fire once per second
            ' rather than on every 100 ms pass.
            If DelaySeconds <> PreviousSecondsValue Then
                fManualShotDelay.DigitalGaugeTimeLeft.Text = String.Format("{0:00}", DelaySeconds)
                fManualShotDelay.Refresh()
                Application.DoEvents()
                If PlayAudioCues Then
                    If UseVoiceCues Then
                        S2SAudio.AudioS2S.PlayVoice(cstSecretNumber, DelaySeconds, VoiceName)
                    Else
                        S2SAudio.AudioS2S.PlaySoundFX(cstSecretNumber, SFXName)
                    End If
                End If
                PreviousSecondsValue = DelaySeconds
            End If

            WaitMilliSeconds(100)
        End While
        RunTime.Stop()

        ' The abort flag is read before the form is disposed.
        boolAbort = fManualShotDelay.boolAbort
        fManualShotDelay.Close()
        fManualShotDelay.Dispose()
        GC.Collect()

        Return boolAbort

    End Function

    Private Sub ceditDelayBeforeShot_CheckedChanged(sender As Object, e As EventArgs) Handles ceditDelayBeforeShot.CheckedChanged
        ' The delay seconds can be edited only while the delay is checked.
        seditDelayBeforeShotSeconds.Enabled = ceditDelayBeforeShot.Checked
    End Sub

    ''' <summary>
    ''' Go reads the voice name, sound effect and voice-cue choice straight from My.Settings rather
    ''' than from this control.
    ''' </summary>
    Private Sub sbtnAudioCueSettings_Click(sender As Object, e As EventArgs) Handles sbtnAudioCueSettings.Click
        Dim fAudio As New dxfrmAudioSettings
        fAudio.ShowDialog(Me.fMainForm)
        fAudio.Close()
        fAudio.Dispose()
        GC.Collect()
    End Sub
End Class
