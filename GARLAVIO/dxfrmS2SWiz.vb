' A three-page wizard form, built on a DevExpress WindowsUI view, for uploading well information,
' gathering acoustic shots and getting audio field notes. All three pages share one serial port
' and the main form, and the last two also share a speech recognition engine that is set up in
' Load. Each page is built when the view first asks for it in QueryControl, started when activated
' and stopped when deactivated. Load opens the upload page last, so it starts after the recognizer
' exists. Closing can be cancelled over unprocessed shots; otherwise listening stops and the chart
' display options are copied into settings.
Imports GARLAVIO.modCommonFunctions
Imports GARLAVIO.modSmartShotWizardRoutines
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars.Docking2010.Views
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraPrinting.BarCode
Imports DevExpress.XtraBars.Docking2010.Views.WindowsUI
Imports DevExpress.XtraBars.Docking2010
Imports System.IO.Ports
Imports GARLAVIO.modADPtoCSV
Public Class dxfrmS2SWiz
  Private CurrentLookAndFeel As String
  Dim ConnectedSerialPort As SerialPort
  ''' <summary>
  ''' Stays Nothing unless voice recognition is enabled in settings and a recognizer is installed;
  ''' it is handed to the shot and field-note pages when they are built.
  ''' </summary>
  Dim reco As System.Speech.Recognition.SpeechRecognitionEngine
  Dim fMainForm As Form
  ''' <summary>
  ''' Passed on to the shot-gathering page when it is built.
  ''' </summary>
  Private WizardStartTime As Date

  ''' <summary>
  ''' Stores the shared objects the pages are built with and adds a right-edge "Start New Well"
  ''' context action to the view's content containers.
  ''' </summary>
  Public Sub New(ByRef thisSerialPort As SerialPort, ByRef MainForm As Form, ByVal StartWizardTime As Date)
    InitializeComponent()
    ConnectedSerialPort = thisSerialPort
    Me.fMainForm = MainForm
    WizardStartTime = StartWizardTime

    Dim newAction As DelegateAction = New DelegateAction(AddressOf canExecuteFunction, AddressOf actionFunction)
    newAction.Caption = "Start New Well"
    newAction.Type = ActionType.Context
    newAction.Edge = ActionEdge.Right
    newAction.Behavior = ActionBehavior.Default

    WindowsUIView1.ContentContainerActions.Add(newAction)
  End Sub

  ''' <summary>
  ''' Always True, so the "Start New Well" action is never disabled.
  ''' </summary>
  Public Shared Function canExecuteFunction() As Boolean
    Return True
  End Function

  ''' <summary>
  ''' Handler for the "Start New Well" action; FormClosing also calls it when processed shots
  ''' remain. It shows a message box.
  ''' </summary>
  Public Shared Sub actionFunction()
    MsgBox("Under Development!")
  End Sub

  ''' <summary>
  ''' Starts each page's polling or listening when it becomes the active document;
  ''' DocumentDeactivated undoes the same work.
  ''' </summary>
  Private Sub WindowsUIView1_DocumentActivated(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.Views.DocumentEventArgs) Handles WindowsUIView1.DocumentActivated
    Select Case e.Document.ControlName
      Case "docUploadWellInfo"
        Dim wuc As dxucWiz_UploadWellInfo = TryCast(e.Document.Control, dxucWiz_UploadWellInfo)

        If wuc IsNot Nothing Then
          ' The setting is in seconds and the timer wants milliseconds, so a setting of 5 gives
          ' 5000.
          wuc.Timer1.Interval = My.Settings.SmartShot_Wiz_Slow_PollingIntervalSeconds * 1000
          wuc.Timer1.Enabled = True
        End If
      Case "docGatherShots"
        Dim wuc As dxucWiz_GatherAcousticShots = TryCast(e.Document.Control, dxucWiz_GatherAcousticShots)

        If wuc IsNot Nothing Then
          Dim ErrMsg As String
          Dim UWI As String = ""
          Dim WellName As String = ""
          ' Reads the UWI and well name through the serial port; an empty returned string is taken
          ' as success.
          ErrMsg = Wiz_GetWellInfo(ConnectedSerialPort, UWI, WellName)

          If ErrMsg.Length = 0 Then
            wuc.lsliUWI.Text = UWI & " "
            wuc.lsliWellName.Text = WellName & " "
          Else
            ' On failure the labels are blanked to a space so no earlier well's values stay on
            ' screen.
            wuc.lsliUWI.Text = " "
            wuc.lsliWellName.Text = " "
          End If

          ' The default folder is only replaced by the saved path when that path is non-empty and
          ' still exists on disk.
          Dim DownloadPath As String = DoesFolderExist("\Data\SmartShots")
          Try
            If My.Settings.Wiz_GatherAcousticShots_DownloadPath.Length > 0 Then
              If My.Computer.FileSystem.DirectoryExists(My.Settings.Wiz_GatherAcousticShots_DownloadPath) Then
                DownloadPath = My.Settings.Wiz_GatherAcousticShots_DownloadPath
              End If
            End If
          Catch ex As Exception
          Finally
            wuc.lsliDownloadPath.Text = DownloadPath
            My.Settings.Wiz_GatherAcousticShots_DownloadPath = DownloadPath
            My.Settings.Save()
          End Try

          ' Listening starts only after the well labels and download path are filled in.
          wuc.GatherShots_StartListening()
        End If
      Case "docGetAudioFieldNotes"
        Dim wuc As dxucWiz_GetAudioFieldNotes = TryCast(e.Document.Control, dxucWiz_GetAudioFieldNotes)

        If wuc IsNot Nothing Then
          wuc.Timer1.Interval = My.Settings.SmartShot_Wiz_Slow_PollingIntervalSeconds * 1000
          wuc.Timer1.Enabled = True
          ' The page is initialised before listening begins.
          wuc.InitPage()
          wuc.GetAudioFieldNotes_StartListening()
        End If
    End Select
  End Sub

  ''' <summary>
  ''' Stops timers and listeners so a hidden page does no background work.
  ''' </summary>
  Private Sub WindowsUIView1_DocumentDeactivated(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.Views.DocumentEventArgs) Handles WindowsUIView1.DocumentDeactivated
    Select Case e.Document.ControlName
      Case "docUploadWellInfo"
        Dim wuc As dxucWiz_UploadWellInfo = TryCast(e.Document.Control, dxucWiz_UploadWellInfo)

        If wuc IsNot Nothing Then
          wuc.Timer1.Enabled = False
        End If
      Case "docGatherShots"
        Dim wuc As dxucWiz_GatherAcousticShots = TryCast(e.Document.Control, dxucWiz_GatherAcousticShots)

        If wuc IsNot Nothing Then
          wuc.GatherShots_StopListening()
        End If
      Case "docGetAudioFieldNotes"
        Dim wuc As dxucWiz_GetAudioFieldNotes = TryCast(e.Document.Control, dxucWiz_GetAudioFieldNotes)

        If wuc IsNot Nothing Then
          wuc.Timer1.Enabled = False
          ' The silence timer is stopped here too, although activation never starts it.
          wuc.TimerSilence.Enabled = False
          wuc.GetAudioFieldNotes_StopListening()
        End If
    End Select
  End Sub

  ''' <summary>
  ''' Builds each page on first request from the view, passing in the shared port, forms and current
  ''' recognizer. An engine created later would not reach a page that was already built.
  ''' </summary>
  Private Sub WindowsUIView1_QueryControl(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.Views.QueryControlEventArgs) Handles WindowsUIView1.QueryControl
    Select Case e.Document.ControlName
      Case "docUploadWellInfo"
        e.Control = New dxucWiz_UploadWellInfo(ConnectedSerialPort, fMainForm, Me)
        e.Control.Dock = DockStyle.Fill
      Case "docGatherShots"
        e.Control = New dxucWiz_GatherAcousticShots(ConnectedSerialPort, fMainForm, reco, WizardStartTime, Me)
        e.Control.Dock = DockStyle.Fill
      Case "docGetAudioFieldNotes"
        e.Control = New dxucWiz_GetAudioFieldNotes(ConnectedSerialPort, fMainForm, reco, Me)
        e.Control.Dock = DockStyle.Fill
    End Select
  End Sub

  ''' <summary>
  ''' Works in two passes. The first may cancel the close, and because it exits early, the second
  ''' pass's cleanup runs only when closing goes ahead.
  ''' </summary>
  Private Sub dxfrmS2SWiz_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    Dim tmpDocument As DevExpress.XtraBars.Docking2010.Views.WindowsUI.Document

    '1) Look for some unprocessed acoustic shots.
    '   If there are still some unprocessed shots,
    '   give user change to process first.
    For Each tmpDocument In WindowsUIView1.Documents
      Select Case tmpDocument.ControlName
        Case "docGatherShots"
          Dim wuc As dxucWiz_GatherAcousticShots = TryCast(tmpDocument.Control, dxucWiz_GatherAcousticShots)

          If wuc IsNot Nothing Then
            ' Any row left in the available-shots grid counts as unprocessed; answering No keeps
            ' the wizard open.
            If wuc.gvAvailableShots.DataRowCount >= 1 Then
              Dim ErrMsg As String
              Dim DialogResult As DialogResult

              ErrMsg = "There are still unprocessed shot(s)." & vbCr & vbCrLf &
                       "Are you sure you wish to continue?" & vbCr & vbCrLf
              DialogResult = XtraMessageBox.Show(ErrMsg, "Quit Wizard", Windows.Forms.MessageBoxButtons.YesNo, MessageBoxIcon.Question)
              If DialogResult = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
              End If
            End If

            ' Processed shots lead to the "Start New Well" action before the wizard closes.
            If wuc.gvProcessedShots.DataRowCount >= 1 Then
              actionFunction()
            End If
          End If
      End Select
    Next

    '2) Now regardless, everytime exit.
    For Each tmpDocument In WindowsUIView1.Documents
      Select Case tmpDocument.ControlName
        ' The upload page needs no cleanup at close.
        Case "docUploadWellInfo"
        Case "docGatherShots"
          Dim wuc As dxucWiz_GatherAcousticShots = TryCast(tmpDocument.Control, dxucWiz_GatherAcousticShots)

          If wuc IsNot Nothing Then
            wuc.GatherShots_StopListening()

            'Save some of the grid options.
            With My.Settings
              ' Matches buttons by caption; any button whose caption is not listed is ignored.
              For Each BtnChartOptions As WindowsUIButton In wuc.wuibpChartDisplayOptions.Buttons
                Select Case BtnChartOptions.Caption
                  Case "Raw Signal"
                    .SmartShot_Wiz_ViewShot_ShowRawSignal = BtnChartOptions.Checked
                  Case "Fluid-Kick Trace"
                    .SmartShot_Wiz_ViewShot_ShowFluidKickTrace = BtnChartOptions.Checked
                  Case "Auto-Gained Data"
                    .SmartShot_Wiz_ViewShot_ShowAGData = BtnChartOptions.Checked
                  Case "Collar-Filtered Data"
                    .SmartShot_Wiz_ViewShot_ShowCFData = BtnChartOptions.Checked
                  Case "Peaks Only"
                    .SmartShot_Wiz_ViewShot_ShowPeaksOnlyData = BtnChartOptions.Checked
                  Case "Start-of-Data Trace"
                    .SmartShot_Wiz_ViewShot_ShowStartDataTrace = BtnChartOptions.Checked
                End Select

              Next
            End With
          End If
      End Select
    Next

  End Sub

  Private Sub dxfrmS2SWiz_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    ' Remembers the active skin name.
    CurrentLookAndFeel = DevExpress.LookAndFeel.UserLookAndFeel.Default.ActiveSkinName

    'Create a ProgressMessage form to show a message while new form is loading.
    Dim pfrmProgress As dxfrmProgress = New dxfrmProgress
    pfrmProgress.lcProgressMessage.Text = "Loading Wizard..."
    pfrmProgress.lcSubMessage.Text = ""
    pfrmProgress.pbcShowProgress.Visible = False

    'Force the "Progress" Form to be redrawn and information displayed.
    System.Windows.Forms.Application.DoEvents()
    pfrmProgress.Refresh()
    pfrmProgress.Show(Me)
    pfrmProgress.Refresh()
    System.Windows.Forms.Application.DoEvents()

    Wiz_Vocalize("Welcome to the Wizard!")

    If My.Settings.SmartShot_Wiz_Voice_Recognizer_Enabled = True Then
      Dim CultureName As String = ""
      Dim CultureNativeName As String = ""

      For Each ri As System.Speech.Recognition.RecognizerInfo In System.Speech.Recognition.SpeechRecognitionEngine.InstalledRecognizers()
        ' First try: a recognizer whose culture name is exactly "en".
        If ri.Culture.Name.Equals("en") = True And ri.Culture.Name.Equals("en") = True Then
          CultureName = ri.Culture.Name
          CultureNativeName = ri.Culture.NativeName
          reco = New System.Speech.Recognition.SpeechRecognitionEngine(ri)
          Exit For
        End If
      Next

      ' Second try: any English culture, such as "en-US". A match disposes the engine from the
      ' first loop, replaces it and saves the culture names. An "en" match in the first loop also
      ' matches here, so this loop's result wins whenever it finds one.
      For Each ri As System.Speech.Recognition.RecognizerInfo In System.Speech.Recognition.SpeechRecognitionEngine.InstalledRecognizers()
        If ri.Culture.TwoLetterISOLanguageName.Equals("en") = True Then
          CultureName = ri.Culture.Name

          CultureNativeName = ri.Culture.NativeName
          My.Settings.SmartShot_Wiz_Speech_Recognizer_Culture_Name = CultureName
          My.Settings.SmartShot_Wiz_Speech_Recognizer_Culture_NativeName = CultureNativeName
          My.Settings.Save()
          If reco IsNot Nothing Then reco.Dispose()
          reco = New System.Speech.Recognition.SpeechRecognitionEngine(ri)
          Exit For
        End If
      Next

      ' CultureName is empty only if neither loop matched. The first installed recognizer is then
      ' used; if none is installed, voice recognition is switched off and saved, so later loads
      ' skip this search.
      If CultureName.Length = 0 Then
        If System.Speech.Recognition.SpeechRecognitionEngine.InstalledRecognizers().Count >= 1 Then
          reco = New System.Speech.Recognition.SpeechRecognitionEngine(System.Speech.Recognition.SpeechRecognitionEngine.InstalledRecognizers()(0))
        Else
          My.Settings.SmartShot_Wiz_Voice_Recognizer_Enabled = False
          My.Settings.Save()
        End If
      End If
    End If

    'Close the "Progress Form"
    pfrmProgress.Close()
    pfrmProgress.Dispose()

    'Reclaim:
    GC.Collect()

    ' Activating the upload tile makes the view raise QueryControl and then DocumentActivated,
    ' which builds that page and starts its timer.
    Me.WindowsUIView1.Controller.Activate(Me.tileUploadWellInfo)
  End Sub
End Class
