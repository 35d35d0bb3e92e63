Public Class dxucWiz_UploadWellInfo
    Private ConnectedSerialPort As System.IO.Ports.SerialPort
    Private fMainForm As Form
    Private fWiz As dxfrmS2SWiz
    Private oskProcess As System.Diagnostics.Process = Nothing

    Public Sub New(ByRef thisSerialPort As System.IO.Ports.SerialPort, ByRef MainForm As Form, ByRef fWizardForm As dxfrmS2SWiz)

        InitializeComponent()    'This call is required by the designer.
        ConnectedSerialPort = thisSerialPort
        fMainForm = MainForm
        fWiz = fWizardForm
    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        Dim ErrStr As String
        Dim VocStr As String

        ' An empty return means the upload succeeded. Any other text is spoken as the error and
        ' the page stays open.
        ErrStr = Wiz_UploadNewWellInfo(ConnectedSerialPort, teditUWI.Text, teditWellName.Text)
        VocStr = ""
        If (ErrStr.Length > 0) Then
            VocStr = ErrStr
            Wiz_Vocalize(VocStr)
        Else
            'Go to pageGatherShots
            VocStr = String.Format("New well information has been uploaded.")
            Wiz_Vocalize(VocStr)
            fWiz.WindowsUIView1.Controller.Activate(fWiz.pageGatherShots)

        End If
    End Sub

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        ' Cancel returns to the wizard's tile container without sending anything to the
        ' instrument.
        fWiz.WindowsUIView1.Controller.Activate(fWiz.TileContainer1)
    End Sub

    Private Sub sbtnShowOnscreenKeyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnShowOnscreenKeyboard.Click
        Dim runningKeyboard As Boolean
        runningKeyboard = False
        If oskProcess IsNot Nothing Then
            If Not oskProcess.HasExited Then
                'osk process is still running
                Try
                    runningKeyboard = True
                Catch ex As Exception
                End Try
            End If
        End If
        ' The keyboard counts as running only when a tracked process exists and has not exited.
        ' Otherwise a new one is launched.
        If runningKeyboard = True Then
            HideKeyboard()
        Else
            ShowKeyboard()
        End If
    End Sub
    Private Sub ShowKeyboard()
        Try

            'Check to see if the osk process is currently running,
            '        if it is, don't try to start another one.
            If oskProcess Is Nothing OrElse oskProcess.HasExited Then
                'In Windows 7 the osk.exe process is relaunched immediately,
                '   the original process immediately exits leaving ExitCode
                '   pointing to a non-existing process. This tries to get the
                '   new process. Our bug is that we need to reference the 
                '   process that is doing the display in order to kill it when
                '   we want to close it.
                If Not oskProcess Is Nothing Then
                    If oskProcess.HasExited Then
                        ' Release the handle of the exited process before it is replaced.
                        oskProcess.Close()
                        oskProcess = Nothing
                    End If
                End If

                Dim op As New System.Diagnostics.Process
                op.StartInfo = New ProcessStartInfo("StartWinOSK.exe")
                op.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                op.Start()
                ' ExitCode can only be read after the launcher exits, so this blocks the UI thread
                ' until it does.
                op.WaitForExit()
                ' The launcher's exit code is taken as the id of the running keyboard process, so
                ' HideKeyboard can kill that process later. If no process has that id,
                ' GetProcessById throws, the catch below swallows it, and oskProcess stays
                ' Nothing.
                oskProcess = Diagnostics.Process.GetProcessById(op.ExitCode)
                op.Close()
                op.Dispose()
                GC.Collect()
            End If
        Catch ex As Exception
            'usually an exception for a bug in when windows really exits the osk process.
        End Try
    End Sub
    Private Sub HideKeyboard()
        Try
            If Not oskProcess Is Nothing Then
                If Not oskProcess.HasExited Then
                    oskProcess.Kill()
                End If
                oskProcess.Close()
                ' Clearing the field makes the next toggle launch a fresh keyboard.
                oskProcess = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub teditUWI_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles teditUWI.Enter


    End Sub
    Private Sub teditUWI_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles teditUWI.Leave


    End Sub
    Private Sub teditWellName_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles teditWellName.Enter

    End Sub
    Private Sub teditWellName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles teditWellName.Leave


    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim IsBusy
        IsBusy = Wiz_IsBusyS2S(ConnectedSerialPort)
    End Sub

    Private Sub dxucWiz_UploadWellInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The setting is in seconds and replaces the designer's 5000 ms. For example, 3 gives 3000
        ' ms.
        Timer1.Interval = My.Settings.SmartShot_Wiz_Slow_PollingIntervalSeconds * 1000
        Timer1.Enabled = True
    End Sub
End Class
