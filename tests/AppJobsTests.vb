Imports System.IO
Imports System.Windows.Forms
Imports GARLAVIO

Public Class AppJobsTests
    Implements IDisposable

    ' The settings these tests (and the dialogs they drive) change are put back after each test,
    ' so that the other test classes find them as they were.
    Private Shared ReadOnly Kept() As String = {"ConfirmExit", "UpdateSELECTED_Before_Exiting_Program", "UpdateSELECTED_Before_Folder_Change",
        "UpdateSELECTED_Before_Refresh", "UpdateSELECTED_Before_Switch_To_Device_Options", "FixedApplicationStartFolder",
        "ApplicationStartFolderPath", "OptionStartWithDeviceCommunications", "SmartShot_Wiz_Voice_Recognizer_Enabled",
        "SmartShot_Wiz_Speaker_Enabled", "FirmwareVersionS2S"}
    ''' <summary>
    ''' Values of the Kept settings, captured before each test. xUnit builds a new instance of the
    ''' class for every test, so each test gets its own snapshot, and Dispose undoes only that
    ''' test's changes.
    ''' </summary>
    Private ReadOnly before As New Dictionary(Of String, Object)

    ''' <summary>
    ''' Reads each setting by name through the settings indexer. This runs before the test body, so
    ''' the snapshot holds the values as the previous test left them.
    ''' </summary>
    Public Sub New()
        For Each k As String In Kept
            before(k) = Global.GARLAVIO.My.Settings(k)
        Next
    End Sub

    ''' <summary>
    ''' Writes every kept value back, then saves, so the stored settings file also matches the
    ''' values from before the test. A name added to Kept is captured and restored without further
    ''' code.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each k As String In Kept
            Global.GARLAVIO.My.Settings(k) = before(k)
        Next
        Global.GARLAVIO.My.Settings.Save()
    End Sub

    ' The main window on a folder of the three hand-made shots, as in StartupTests.
    Private Shared Function OpenMain(ByVal folder As String, ByVal confirmExit As Boolean) As dxfrmStartup
        ' Fixes the start folder to the given one, keeps device communications off, and turns all
        ' four UpdateSELECTED flags off. The window then opens on that folder and writes nothing
        ' to the shot files unless a test turns a flag back on. The trailing "/" is trimmed, so
        ' tests compare the stored path with folder.TrimEnd("/"c).
        With Global.GARLAVIO.My.Settings
            .FixedApplicationStartFolder = True
            .ApplicationStartFolderPath = folder.TrimEnd("/"c)
            .OptionStartWithDeviceCommunications = False
            .ConfirmExit = confirmExit
            .UpdateSELECTED_Before_Exiting_Program = False
            .UpdateSELECTED_Before_Folder_Change = False
            .UpdateSELECTED_Before_Refresh = False
            .UpdateSELECTED_Before_Switch_To_Device_Options = False
        End With
        Dim main As New dxfrmStartup()
        ' DoEvents after Show lets Load run and the grid fill before the caller reads rows.
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ' Under Mono a dialog is seen while its Load still runs (and while the message boxes of its Load are
    ' up): acts on it only once ready() holds, as the user would, or after 20 s. Errors go to Failures.
    Private Shared ReadOnly Failures As New List(Of Exception)
    ''' <summary>
    ''' Polls every 100 ms on the UI thread with a Forms timer. The action runs when ready() is
    ''' true, or after 20 s even if it is still false, so a stuck dialog is still answered and the
    ''' test cannot hang. Tests that use it clear Failures first and assert that it is empty at the
    ''' end.
    ''' </summary>
    Private Shared Sub WhenReady(ByVal ready As Func(Of Boolean), ByVal act As Action)
        Dim t As New Timer With {.Interval = 100}
        Dim started As DateTime = Now
        AddHandler t.Tick, Sub()
                               ' Example: at 3 s with ready() false the tick returns and waits. At
                               ' 20 s, or at any tick where ready() is true, it goes on.
                               If Not ready() AndAlso (Now - started).TotalSeconds < 20 Then Return
                               ' Stopping and disposing the timer before act() makes the action
                               ' run once, even if act() takes longer than a tick.
                               t.Stop()
                               t.Dispose()
                               Try
                                   act()
                               Catch ex As Exception
                                   ' An exception thrown in a Tick handler would not reach the
                                   ' test method, so it is kept here for the test to assert on.
                                   Failures.Add(ex)
                               End Try
                           End Sub
        t.Start()
    End Sub

    ' The form is the topmost open window: no message box of its own Load is up any more.
    Private Shared Function OnTop(ByVal f As Form) As Boolean
        ' True when f is the last entry of Application.OpenForms, that is, no form opened after it
        ' is still open.
        Return Application.OpenForms.Cast(Of Form)().Last() Is f
    End Function

    ''' <summary>
    ''' Scans the grid's data rows in view order and returns the first whose "FILE NAME" equals
    ''' fileName. First throws when no row matches, which fails the test. Finding a row by name
    ''' keeps the lookup independent of row position after a refresh.
    ''' </summary>
    Private Shared Function RowOf(ByVal main As dxfrmStartup, ByVal fileName As String) As DataRow
        Dim v = main.GridView1
        Return Enumerable.Range(0, v.DataRowCount).Select(Function(i) v.GetDataRow(i)).First(Function(r) CStr(r("FILE NAME")) = fileName)
    End Function

    ' ---- 68-70 SmartShot wizard: gated by the licence; its pieces that run without a device ----

    <Fact>
    Public Sub WizardButtonStaysDisabledWithoutWizardLicence()
        ' The next assertion checks the premise first: with this firmware value the wizard flag
        ' reads false. A failure there points at the setting, not at the form.
        Global.GARLAVIO.My.Settings.FirmwareVersionS2S = "13568"
        Assert.False(Global.GARLAVIO.My.Settings.IsWizardFeatureEnabled)
        ' Any dialog that opens while the window loads is answered with OK.
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, "OK"))
            ' The flags the main window hands over, from the licence settings.
            Dim comm As New dxfrmCommunications(Global.GARLAVIO.My.Settings.IsSmartShotFeatureEnabled, Global.GARLAVIO.My.Settings.IsWizardFeatureEnabled)
            comm.Show()
            Application.DoEvents()
            Assert.Equal("GARLAVIO - Device Communications", comm.Text)
            ' Disabled because the second constructor argument, the wizard flag, is false.
            Assert.False(comm.sbtnSmartShotWizard.Enabled)
            comm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub WizardStartTimeStartsFromSettingsAndToggles()
        ' Voice off and speaker on set the dialog's first captions. The callback records them
        ' before toggling, so the shown list proves both the starting state and the change.
        Global.GARLAVIO.My.Settings.SmartShot_Wiz_Voice_Recognizer_Enabled = False
        Global.GARLAVIO.My.Settings.SmartShot_Wiz_Speaker_Enabled = True
        Dim picked As New DateTime(2026, 12, 1, 7, 30, 0)
        Dim shown As New List(Of String)
        ' The callback runs while ShowDialog is modal. Clicking OK at its end ends the modal loop,
        ' so ShowDialog returns OK.
        Using d As New DialogDriver(Sub(f)
                                        Dim w = CType(f, dxfrmGetWizardStartTime)
                                        ' Records four values before anything is touched: the two
                                        ' captions, whether "use current time" is ticked, and
                                        ' whether the date editor is enabled.
                                        shown.AddRange({w.sbtnVoiceRecognition.Text, w.sbtnSpeaker.Text, w.ceditUseCurrentTime.Checked.ToString(), w.DateEditSpecificStartTime.Enabled.ToString()})
                                        w.sbtnVoiceRecognition.PerformClick()
                                        w.sbtnSpeaker.PerformClick()
                                        w.ceditUseCurrentTime.Checked = False
                                        ' Unticking "use current time" must enable the date
                                        ' editor. This fifth entry is recorded after the change.
                                        shown.Add(w.DateEditSpecificStartTime.Enabled.ToString())
                                        w.DateEditSpecificStartTime.DateTime = picked
                                        w.sbtnOK.PerformClick()
                                    End Sub)
            Using w As New dxfrmGetWizardStartTime(Nothing)
                Assert.Equal(DialogResult.OK, w.ShowDialog())
                Assert.Contains("GARLAVIO - SmartShot Wizard Start Time", d.Seen)
                ' The caller reads these after OK.
                Assert.Equal("Voice Recognition Enabled", w.sbtnVoiceRecognition.Text)
                Assert.Equal("Audio Feedback Disabled", w.sbtnSpeaker.Text)
                Assert.False(w.ceditUseCurrentTime.Checked)
                Assert.Equal(picked, w.DateEditSpecificStartTime.DateTime)
            End Using
        End Using
        ' Traced order: the four AddRange values (voice disabled, audio enabled, "True", "False"),
        ' then "True" from the Add after unticking.
        Assert.Equal({"Voice Recognition Disabled", "Audio Feedback Enabled", "True", "False", "True"}, shown.ToArray())
    End Sub

    <Fact>
    Public Sub WizardButtonHandlerStoresStartChoicesAndOpensWizard()
        Global.GARLAVIO.My.Settings.SmartShot_Wiz_Voice_Recognizer_Enabled = False
        Global.GARLAVIO.My.Settings.SmartShot_Wiz_Speaker_Enabled = True
        ' Failures is shared by all tests. Clearing it keeps a leftover from an earlier test from
        ' failing this one.
        Failures.Clear()
        Dim wizard As Form = Nothing
        ' Dispatches on the form type. The start-time dialog gets both toggles and OK. The wizard
        ' is recorded and closed once it is topmost. The communications and progress windows are
        ' left alone. Every other dialog is answered with OK.
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmGetWizardStartTime Then
                                            Dim w = CType(f, dxfrmGetWizardStartTime)
                                            w.sbtnVoiceRecognition.PerformClick()
                                            w.sbtnSpeaker.PerformClick()
                                            w.sbtnOK.PerformClick()
                                        ElseIf TypeOf f Is dxfrmS2SWiz Then
                                            wizard = f
                                            WhenReady(Function() OnTop(f), Sub() f.Close())
                                        ElseIf TypeOf f IsNot dxfrmCommunications AndAlso TypeOf f IsNot dxfrmProgress Then
                                            DialogDriver.Press(f, "OK")
                                        End If
                                    End Sub)
            Dim comm As New dxfrmCommunications(False, False)
            comm.Show()
            Application.DoEvents()
            ' The button is disabled (see above): its handler is called directly, as a click would.
            GetType(dxfrmCommunications).GetMethod("sbtnSmartShotWizard_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(comm, {comm.sbtnSmartShotWizard, EventArgs.Empty})
            Assert.Contains("GARLAVIO - SmartShot Wizard Start Time", d.Seen)
            Assert.NotNull(wizard)
            ' Not visible: the close scheduled through WhenReady has already happened by the time
            ' the handler returns.
            Assert.False(wizard.Visible)
            comm.Close()
            Assert.Empty(d.Errors)
        End Using
        Assert.Empty(Failures)
        ' Audio feedback was turned off; voice recognition was turned on, but no recogniser is
        ' installed, so the wizard's own fallback turned it off again.
        Assert.False(Global.GARLAVIO.My.Settings.SmartShot_Wiz_Speaker_Enabled)
        Assert.False(Global.GARLAVIO.My.Settings.SmartShot_Wiz_Voice_Recognizer_Enabled)
    End Sub

    <Fact>
    Public Sub AudioFieldNotesCommitHeardValuesOnSilence()
        ' With both off, the page neither listens nor speaks, so the test alone supplies what is
        ' "heard".
        Global.GARLAVIO.My.Settings.SmartShot_Wiz_Voice_Recognizer_Enabled = False
        Global.GARLAVIO.My.Settings.SmartShot_Wiz_Speaker_Enabled = False
        Dim host As New Form()
        Dim page As New dxucWiz_GetAudioFieldNotes(Nothing, host, Nothing, Nothing)
        host.Controls.Add(page)
        host.Show()
        Application.DoEvents()
        ' Voice input is off: the listening status is hidden and nothing is awaited.
        Assert.False(page.lsliListeningStatus.ContentVisible)
        Assert.Equal("", page.teditCurrentVariable.Text)
        ' What the recogniser would have heard, then the end-of-value silence.
        Heard(page, "Tubing Pressure (kPag)", "250.5")
        ' The text "250.5" from Heard ends up in the calculator editor as the number 250.5.
        Assert.Equal(250.5, CDbl(page.CalcEditTubingPressure.EditValue))
        Heard(page, "Pump Speed (RPM)", "12")
        Assert.Equal(12.0, CDbl(page.CalcEditPumpSpeed.EditValue))
        Heard(page, "Shot Notes", "rods parted at surface")
        Assert.Equal("rods parted at surface", page.teditShotNotes.Text)
        ' After each value the page waits for the next field again.
        Assert.Equal("", page.teditCurrentVariable.Text)
        Assert.Equal("", page.teditValueHeard.Text)
        ' Checked again after two more fields were committed, to show a later value does not
        ' overwrite an earlier field.
        Assert.Equal(250.5, CDbl(page.CalcEditTubingPressure.EditValue))
        host.Close()
    End Sub

    ''' <summary>
    ''' Plays the recognizer: puts a field name and a heard value into the page, then starts the
    ''' page's silence timer. It pumps messages until the page clears the current field, which marks
    ''' the value as committed, or until 5 s pass. A timeout does not fail here; the caller's next
    ''' assertion does.
    ''' </summary>
    Private Shared Sub Heard(ByVal page As dxucWiz_GetAudioFieldNotes, ByVal field As String, ByVal value As String)
        page.teditCurrentVariable.Text = field
        page.teditValueHeard.Text = value
        ' The interval is set before Enabled, so the first tick already uses 50 ms.
        page.TimerSilence.Interval = 50
        page.TimerSilence.Enabled = True
        Dim until As DateTime = Now.AddSeconds(5)
        While page.teditCurrentVariable.Text <> "" AndAlso Now < until
            Application.DoEvents()
            ' The short sleep keeps the loop from spinning the CPU between message pumps.
            Threading.Thread.Sleep(10)
        End While
    End Sub

    <Fact>
    Public Sub WizardCountsANewShotAndWritesItBack()
        Dim folder As String = ShotFiles.NewFolder()
        ' Index 2 of the made folder is the shot without marks, so the count has to detect start
        ' and kick itself.
        Dim file As String = ShotFiles.MakeFolder(folder)(2)
        Dim count, confNumber, returnTime, velocity, pressure, temperature As Double
        Dim confLevel As String = ""
        Dim start, kick As Integer
        Dim taken As Date
        ' An empty string means success. All results come back through the ByRef arguments.
        Assert.Equal("", modSmartShotWizardRoutines.Wiz_PerformSmartShotCount(file, count, confNumber, confLevel, start, kick, returnTime, taken, velocity, pressure, temperature, True, True))
        ' The shot had no marks: start and kick are detected, near where they were made.
        Dim m() As Integer = ShotFiles.Marks(3.9)
        ' Detection need not hit the made marks exactly: start must lie within 5 of the expected
        ' position, and kick within 15.
        Assert.InRange(start, m(0) - 5, m(0) + 5)
        Assert.InRange(kick, m(1) - 15, m(1) + 15)
        Assert.InRange(returnTime, 3.85, 3.95)
        ' Example: 3.9 / 0.054 is about 72.22, so the count must lie between about 70.22 and
        ' 74.22.
        Assert.InRange(count, 3.9 / 0.054 - 2, 3.9 / 0.054 + 2)
        ' Velocity must equal count / returnTime * 2 to 6 decimal places. For example, a count of
        ' 72.22 over 3.9 gives about 37.04.
        Assert.Equal(count / returnTime * 2, velocity, 6)
        ' xUnit compares after rounding both values to 1 decimal place.
        Assert.Equal(502.0, pressure, 1)
        ' The time stored in the hand-made shot comes back unchanged.
        Assert.Equal(New DateTime(2024, 3, 1, 20, 0, 0), taken)
        Assert.NotEqual("", confLevel)
        ' The file now holds the marks and the count.
        Dim err As String = ""
        Dim shot As New modAnalysisInfo.ShotFileInfo_type
        ' Reads the file back from disk instead of trusting the ByRef outputs, so these assertions
        ' prove the marks and the count were written.
        modShotFile.ParseFileBytes(modShotFile.IsValidFileNRT(file, err), shot, True)
        Assert.Equal("", err)
        Assert.Equal(start, shot.AnalysisInfo.DataStart)
        Assert.Equal(kick, shot.AnalysisInfo.FluidKick)
        Assert.Equal(count, shot.AnalysisInfo.AutoDetectedDepthCount)
    End Sub

    <Fact>
    Public Sub WizardCountKeepsStoredMarksAndRefusesOtherFiles()
        Dim folder As String = ShotFiles.NewFolder()
        ' Index 0 is a shot that already holds marks. Exact equality below shows they are kept,
        ' not detected again.
        Dim file As String = ShotFiles.MakeFolder(folder)(0)
        Dim count, confNumber, returnTime, velocity, pressure, temperature As Double
        Dim confLevel As String = ""
        Dim start, kick As Integer
        Dim taken As Date
        Assert.Equal("", modSmartShotWizardRoutines.Wiz_PerformSmartShotCount(file, count, confNumber, confLevel, start, kick, returnTime, taken, velocity, pressure, temperature, True, True))
        Dim m() As Integer = ShotFiles.Marks(4.0)
        Assert.Equal(m(0), start)
        Assert.Equal(m(1), kick)
        ' The folder path ends with a separator, so this file lands inside it.
        Dim bad As String = folder & "not a shot.NRT"
        IO.File.WriteAllText(bad, "hello")
        ' A file that is not a shot is refused with this message. The next line checks that its
        ' contents are left untouched.
        Assert.StartsWith("Problem opening data file (" & bad & ")!", modSmartShotWizardRoutines.Wiz_PerformSmartShotCount(bad, count, confNumber, confLevel, start, kick, returnTime, taken, velocity, pressure, temperature, True, True))
        Assert.Equal("hello", IO.File.ReadAllText(bad))
    End Sub

    ' ---- 77 About box ----

    <Fact>
    Public Sub AboutBoxShowsUnlicensedCopyAndLoadedAssemblies()
        Failures.Clear()
        Dim main As dxfrmStartup = OpenMain(ShotFiles.NewFolder(), False)
        Dim shown As New List(Of String)
        Dim assemblies As New List(Of String)
        ' The About box records six labels, then queues a click on Loaded Assemblies with
        ' BeginInvoke. The click therefore runs after this callback returns, not inside it. The
        ' assemblies dialog waits until its grid has rows, then reads them.
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmAboutBox Then
                                            Dim a = CType(f, dxfrmAboutBox)
                                            shown.AddRange({a.lcLicenseType.Text, a.lcLicensedTo.Text, a.lcComputerID.Text, a.lcProductName.Text, a.lcSmartShotFeature.Text, a.lcWizardFeature.Text})
                                            f.BeginInvoke(New Action(Sub() a.sbtnLoadedAssemblies.PerformClick()))
                                        ElseIf TypeOf f Is dxfrmLoadedAssemblies Then
                                            Dim v = CType(CType(f, dxfrmLoadedAssemblies).GridControl1.MainView, DevExpress.XtraGrid.Views.Grid.GridView)
                                            WhenReady(Function() v.DataRowCount > 0,
                                                      Sub()
                                                          For i As Integer = 0 To v.DataRowCount - 1
                                                              assemblies.Add(CStr(v.GetRowCellValue(i, "Assembly Name")) & " " & CStr(v.GetRowCellValue(i, "Version")))
                                                          Next
                                                          DialogDriver.Press(f, "OK")
                                                          ' The About box's own callback finished long before,
                                                          ' so it is found through OpenForms and closed from
                                                          ' here, after the assemblies list.
                                                          DialogDriver.Press(Application.OpenForms.OfType(Of dxfrmAboutBox)().First(), "OK")
                                                      End Sub)
                                        End If
                                    End Sub)
            main.bbiHelpAbout.PerformClick()
            Assert.Contains("About GARLAVIO", d.Seen)
            Assert.Contains("GARLAVIO - Loaded Assemblies", d.Seen)
            Assert.Empty(d.Errors)
        End Using
        Assert.Empty(Failures)
        ' No licence here: the box says so, and both feature flags are shown off.
        Assert.Equal("<Unauthorized Copy>", shown(0))
        Assert.Equal("", shown(1))
        Assert.Equal("Computer ID:  " & Global.GARLAVIO.My.Settings.ComputerID.ToString, shown(2))
        Assert.Equal("GARLAVIO", shown(3))
        Assert.Equal("    [S]mart[S]hot [T]echnology disabled.", shown(4))
        Assert.Equal("    [WIZ]ard Feature disabled.", shown(5))
        ' The grid must list the program's own executable with the running assembly's version.
        Dim ver As Version = GetType(dxfrmStartup).Assembly.GetName().Version
        Assert.Contains("GARLAVIO.exe " & ver.ToString(), assemblies)
        main.Close()
    End Sub

    ' ---- 72 Unlock, 73 View/Change licence: the licence library is missing, so both refuse ----

    <Fact>
    Public Sub UnlockDialogRefusesWithoutLicenceLibraryAndWritesNoLicence()
        Failures.Clear()
        ' DoesFolderExist returns the folder's path, which the last assertion lists.
        Dim licFolder As String = modCommonFunctions.DoesFolderExist("\Software License Files")
        Dim shown As New List(Of String)
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmUnlockApp Then
                                            Dim u = CType(f, dxfrmUnlockApp)
                                            ' Waits until the unlock window is topmost, so no
                                            ' message box from its Load is still up. Then it types
                                            ' a code, records the three values and cancels.
                                            WhenReady(Function() OnTop(f),
                                                      Sub()
                                                          u.teAuthorizationCode.Text = "123456"
                                                          shown.AddRange({u.teComputerID.Text, u.teRandomNumber.Text, u.sbtnUnlock.Enabled.ToString()})
                                                          DialogDriver.Press(f, "Cancel")
                                                      End Sub)
                                        Else
                                            DialogDriver.Press(f, "OK")
                                        End If
                                    End Sub)
            Dim authentic As Boolean = False, demo As Boolean = False
            Dim expires As String = "", user As String = "Tester", company As String = "Test Co"
            ' Fails, and the ByRef user keeps the "Tester" passed in.
            Assert.False(modMain.Authorization("GARLAVIO", modMain.PPP_FILE_NAME, modMain.PPP_PASSWORD, modMain.PPP_SEED_NUMBER, authentic, demo, expires, user, company))
            Assert.False(authentic)
            Assert.Equal("Tester", user)
            ' The library check warns, and the dialog opens.
            Assert.Contains("Unlock Application", d.Seen)
            Assert.Contains("GARLAVIO - Unlock Application", d.Seen)
        End Using
        Assert.Empty(Failures)
        ' No computer ID or random number can be had, so Unlock stays disabled even with a code typed.
        Assert.Equal({"", "", "False"}, shown.ToArray())
        ' Refusing writes nothing into the licence folder.
        Assert.Empty(Directory.GetFiles(licFolder))
    End Sub

    <Fact>
    Public Sub ViewChangeLicenceRefusesAndKeepsFeaturesOff()
        Failures.Clear()
        Dim main As dxfrmStartup = OpenMain(ShotFiles.NewFolder(), False)
        Dim licFolder As String = modCommonFunctions.DoesFolderExist("\Software License Files")
        Dim shown As New List(Of String)
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmExtendApp Then
                                            Dim x = CType(f, dxfrmExtendApp)
                                            ' Same steps as for the unlock window, but this window
                                            ' is left with Back.
                                            WhenReady(Function() OnTop(f),
                                                      Sub()
                                                          x.teAuthorizationCode.Text = "123456"
                                                          shown.AddRange({x.teComputerID.Text, x.sbtnUnlock.Enabled.ToString()})
                                                          DialogDriver.Press(f, "Back")
                                                      End Sub)
                                        Else
                                            DialogDriver.Press(f, "OK")
                                        End If
                                    End Sub)
            main.bbiSoftwareLicense.PerformClick()
            ' Both Load handlers ask the missing library and warn.
            Assert.Equal(2, d.Seen.Where(Function(t) t = "Unlock Application").Count())
            Assert.Contains("GARLAVIO - View/Change Software License", d.Seen)
        End Using
        Assert.Empty(Failures)
        Assert.Equal({"", "False"}, shown.ToArray())
        ' The refusal leaves every licence flag as it was: not authorized, wizard off, and the
        ' feature's navigation item disabled.
        Assert.False(Global.GARLAVIO.My.Settings.AuthorizedCopy)
        Assert.False(Global.GARLAVIO.My.Settings.IsWizardFeatureEnabled)
        Assert.False(main.nbiCalcADDCount.Enabled)
        Assert.Empty(Directory.GetFiles(licFolder))
        main.Close()
    End Sub

    ' Plays the user at Load From File in the unlock or View/Change window: loads the .lf from src, then
    ' the .zip; in each list the file is clicked (its details are read) and loaded. The lists and the
    ' licence type shown go to shown.
    Private Shared Function LoadLicenceFiles(ByVal src As String, ByVal zip As String, ByVal shown As List(Of String)) As Action(Of Form)
        ' Reads a non-public instance property by name through reflection. A wrong name makes
        ' GetProperty return Nothing, so a renamed control fails with a NullReferenceException.
        Dim member As Func(Of Object, String, Object) = Function(o, n) o.GetType().GetProperty(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(o)
        ' The returned callback dispatches on the form type. The unlock or View/Change window
        ' drives both load buttons. The two list dialogs record and load. The "Open" window takes
        ' the zip path. Every other dialog gets OK.
        Return Sub(f)
                   If TypeOf f Is dxfrmUnlockApp OrElse TypeOf f Is dxfrmExtendApp Then
                       WhenReady(Function() OnTop(f),
                                 Sub()
                                     ' Finally closes the window even when a click throws.
                                     ' Otherwise its modal loop would never end, and the exception
                                     ' (caught by WhenReady) would be lost with a hung test.
                                     Try
                                         CType(member(f, "bbiLoadFromLicenseFiles"), DevExpress.XtraBars.BarItem).PerformClick()
                                         CType(member(f, "bbiLoadFromZipFile"), DevExpress.XtraBars.BarItem).PerformClick()
                                     Finally
                                         ' The two windows label their closing button differently:
                                         ' "Cancel" on the unlock window, "Back" on View/Change.
                                         DialogDriver.Press(f, If(TypeOf f Is dxfrmUnlockApp, "Cancel", "Back"))
                                     End Try
                                 End Sub)
                   ElseIf TypeOf f Is dxfrmLoadFiles OrElse TypeOf f Is dxfrmLoadFromZipFile Then
                       WhenReady(Function() OnTop(f),
                                 Sub()
                                     ' Only the file dialog takes a source path. The zip dialog
                                     ' gets its path through the "Open" window handled below.
                                     If TypeOf f Is dxfrmLoadFiles Then CType(f, dxfrmLoadFiles).lcLicenseFileSourcePath.Text = src
                                     Dim list = CType(member(f, "lbcNewFiles"), DevExpress.XtraEditors.ListBoxControl)
                                     Try
                                         shown.AddRange(list.Items.Cast(Of Object)().Select(Function(o) o.ToString()))
                                         ' Both statements after Then belong to the single-line
                                         ' If. Selecting the first item shows its details, and the
                                         ' licence type label is recorded.
                                         If list.Items.Count > 0 Then list.SelectedIndex = 0 : shown.Add(CType(member(f, "lcNewFileLicenseType"), Control).Text)
                                     Finally
                                         ' "Load File(s)" when there is something to load,
                                         ' otherwise "Cancel", so the dialog always closes.
                                         DialogDriver.Press(f, If(list.Items.Count > 0, "Load File(s)", "Cancel"))
                                     End Try
                                 End Sub)
                   ElseIf f.Text = "Open" Then
                       Dim box As ComboBox = Nothing
                       Dim walk As Action(Of Control) = Sub(c)
                                                            If TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then box = CType(c, ComboBox)
                                                            For Each child As Control In c.Controls : walk(child) : Next
                                                        End Sub
                       walk(f)
                       box.Text = zip
                       DialogDriver.Press(f, "Open")
                   Else
                       DialogDriver.Press(f, "OK")
                   End If
               End Sub
    End Function

    ' A folder holding GARLAVIO.lf (not a licence: the stand-in library opens none) and a zip holding it.
    Private Shared Function LicenceFileAndZip(ByRef zip As String) As String
        ' The source folder holds the plain text file. The zip goes into a second new folder and
        ' holds a copy under the same name. The zip path comes back ByRef, and the source folder
        ' is the return value.
        Dim src As String = ShotFiles.NewFolder()
        File.WriteAllText(src & "GARLAVIO.lf", "not a licence")
        zip = ShotFiles.NewFolder() & "licence.zip"
        Using z = IO.Compression.ZipFile.Open(zip, IO.Compression.ZipArchiveMode.Create)
            IO.Compression.ZipFileExtensions.CreateEntryFromFile(z, src & "GARLAVIO.lf", "GARLAVIO.lf")
        End Using
        Return src
    End Function

    <Fact>
    Public Sub UnlockLoadsALicenceFileAndAZipOfOneAndRefuses()
        Failures.Clear()
        Dim licFolder As String = modCommonFunctions.DoesFolderExist("\Software License Files")
        Dim zip As String = ""
        Dim src As String = LicenceFileAndZip(zip)
        Dim shown As New List(Of String)
        Try
            Using d As New DialogDriver(LoadLicenceFiles(src, zip, shown))
                Dim authentic As Boolean = False, demo As Boolean = False
                Dim expires As String = "", user As String = "", company As String = ""
                Assert.False(modMain.Authorization("GARLAVIO", modMain.PPP_FILE_NAME, modMain.PPP_PASSWORD, modMain.PPP_SEED_NUMBER, authentic, demo, expires, user, company))
                Assert.Empty(d.Errors)
            End Using
            Assert.Empty(Failures)
            ' Both lists show the file and refuse it; the zip's copy replaces the first, and the zip is moved in too.
            Assert.Equal({"GARLAVIO.lf", "<Unauthorized Copy>", "GARLAVIO.lf", "<Unauthorized Copy>"}, shown.ToArray())
            ' Names are sorted, so the order Directory.GetFiles returns them in does not matter.
            Assert.Equal({"GARLAVIO.lf", "licence.zip"}, Directory.GetFiles(licFolder).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n).ToArray())
        Finally
            ' Empties the licence folder even when an assertion failed. The other licence tests
            ' assert that this folder is empty.
            For Each p As String In Directory.GetFiles(licFolder) : File.Delete(p) : Next
        End Try
    End Sub

    <Fact>
    Public Sub ViewChangeLoadsALicenceFileAndAZipOfOneAndRefuses()
        Failures.Clear()
        Dim main As dxfrmStartup = OpenMain(ShotFiles.NewFolder(), False)
        Dim licFolder As String = modCommonFunctions.DoesFolderExist("\Software License Files")
        Dim zip As String = ""
        Dim src As String = LicenceFileAndZip(zip)
        Dim shown As New List(Of String)
        Try
            Using d As New DialogDriver(LoadLicenceFiles(src, zip, shown))
                main.bbiSoftwareLicense.PerformClick()
                Assert.Empty(d.Errors)
            End Using
            Assert.Empty(Failures)
            Assert.Equal({"GARLAVIO.lf", "<Unauthorized Copy>", "GARLAVIO.lf", "<Unauthorized Copy>"}, shown.ToArray())
            Assert.Equal({"GARLAVIO.lf", "licence.zip"}, Directory.GetFiles(licFolder).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n).ToArray())
            Assert.False(Global.GARLAVIO.My.Settings.AuthorizedCopy)
        Finally
            For Each p As String In Directory.GetFiles(licFolder) : File.Delete(p) : Next
            main.Close()
        End Try
    End Sub

    ' ---- 74 Options ----

    <Fact>
    Public Sub OptionsAreSavedAndFollowedByRefreshAndExit()
        Dim folder As String = ShotFiles.NewFolder()
        ShotFiles.MakeFolder(folder)
        ' Confirm Exit starts on, so turning it off in the dialog can be seen in the settings and
        ' at Close.
        Dim main As dxfrmStartup = OpenMain(folder, True)
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmOptions Then
                                            Dim o = CType(f, dxfrmOptions)
                                            o.ceditConfirmApplicationExit.Checked = False
                                            o.ceditUpdateSELECTED_Before_Refresh.Checked = True
                                            ' Choosing the last folder clears
                                            ' FixedApplicationStartFolder, as asserted below. The
                                            ' start path still holds the folder OpenMain stored.
                                            o.rgStartFolder.EditValue = "LastFolder"
                                        End If
                                        ' Pressed for every dialog, including Options after its
                                        ' three changes.
                                        DialogDriver.Press(f, "OK")
                                    End Sub)
            main.bbiOptions.PerformClick()
            With Global.GARLAVIO.My.Settings
                Assert.False(.ConfirmExit)
                Assert.True(.UpdateSELECTED_Before_Refresh)
                Assert.False(.UpdateSELECTED_Before_Exiting_Program)
                Assert.False(.FixedApplicationStartFolder)
                Assert.False(.OptionStartWithDeviceCommunications)
                Assert.Equal(folder.TrimEnd("/"c), .ApplicationStartFolderPath)
            End With
            ' Refresh now writes the SELECTED states into the files first, so an unticked shot stays unticked.
            Dim name As String = CStr(main.GridView1.GetRowCellValue(0, "FILE NAME"))
            Assert.True(CBool(RowOf(main, name)("SELECTED")))
            ' Unticks the row only in the grid's DataRow, not in the file.
            RowOf(main, name)("SELECTED") = False
            main.bbiRefreshFolderContents.PerformClick()
            ' Refresh keeps the three shots of the made folder.
            Assert.Equal(3, main.GridView1.DataRowCount)
            Assert.False(CBool(RowOf(main, name)("SELECTED")))
            ' Confirm Exit is off: closing asks nothing.
            main.Close()
            ' With no confirmation asked, Close disposes the window at once.
            Assert.True(main.IsDisposed)
            Assert.DoesNotContain("GARLAVIO - Confirm Exit", d.Seen)
            Assert.Empty(d.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub RefreshWithoutSavingSelectedRereadsTheFiles()
        ' The counterpart of the test above: OpenMain leaves UpdateSELECTED_Before_Refresh off, so
        ' Refresh reads the files again and the untick made only in the grid is lost.
        Dim folder As String = ShotFiles.NewFolder()
        ShotFiles.MakeFolder(folder)
        Dim main As dxfrmStartup = OpenMain(folder, False)
        Dim name As String = CStr(main.GridView1.GetRowCellValue(0, "FILE NAME"))
        RowOf(main, name)("SELECTED") = False
        main.bbiRefreshFolderContents.PerformClick()
        Assert.True(CBool(RowOf(main, name)("SELECTED")))
        main.Close()
    End Sub

    ' ---- 78 Quit ----

    <Fact>
    Public Sub QuitAsksThenSavesLayoutAndRecentFolders()
        Dim folder As String = ShotFiles.NewFolder()
        ShotFiles.MakeFolder(folder)
        Dim main As dxfrmStartup = OpenMain(folder, True)
        Dim layout As String = modCommonFunctions.DoesFolderExist("\Layouts") & "StartUp_MainTable.xml"
        Dim mru As String = modCommonFunctions.DoesFolderExist("\Settings") & "MRU_Data_Folders.stg"
        ' Deleting the layout first means its presence at the end proves the quit saved it.
        If File.Exists(layout) Then File.Delete(layout)
        Dim answer As String = "No"
        ' The lambda captures the variable answer, not its value, so changing answer later changes
        ' the button the driver presses.
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, answer))
            main.bbiQuit.PerformClick()
            ' No: the window stays and nothing is saved.
            Assert.False(main.IsDisposed)
            Assert.False(File.Exists(layout))
            answer = "Yes, Exit"
            main.bbiQuit.PerformClick()
            Assert.True(main.IsDisposed)
            ' The confirmation was asked once for "No" and once for "Yes, Exit".
            Assert.Equal(2, d.Seen.Where(Function(t) t = "GARLAVIO - Confirm Exit").Count())
        End Using
        Assert.Contains("FILE NAME", File.ReadAllText(layout))
        Assert.Contains(Path.GetFileName(folder.TrimEnd("/"c)), File.ReadAllText(mru))
    End Sub

    <Fact>
    Public Sub QuitSavesSelectedWhenAskedAndDontAskTurnsConfirmOff()
        Dim folder As String = ShotFiles.NewFolder()
        ShotFiles.MakeFolder(folder)
        Dim main As dxfrmStartup = OpenMain(folder, True)
        ' Set after OpenMain, which turned it off, so only the exit writes the SELECTED state.
        Global.GARLAVIO.My.Settings.UpdateSELECTED_Before_Exiting_Program = True
        Dim name As String = CStr(main.GridView1.GetRowCellValue(0, "FILE NAME"))
        RowOf(main, name)("SELECTED") = False
        ' Only the exit confirmation is answered; ticking "don't ask" turns ConfirmExit off for
        ' later runs.
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmConfirmExit Then
                                            CType(f, dxfrmConfirmExit).ceDontAsk.EditValue = True
                                            DialogDriver.Press(f, "Yes, Exit")
                                        End If
                                    End Sub)
            main.bbiQuit.PerformClick()
            Assert.True(main.IsDisposed)
        End Using
        Assert.False(Global.GARLAVIO.My.Settings.ConfirmExit)
        ' The SELECTED state went into the file: a new window on the folder shows it unticked.
        Dim again As dxfrmStartup = OpenMain(folder, False)
        Assert.False(CBool(RowOf(again, name)("SELECTED")))
        again.Close()
    End Sub

    ' ---- 75 PDF guides ----

    <Fact>
    Public Sub GuideIsShownOnlyWithTheMagicNumber()
        ' The smallest PDF-looking file under the name the viewer is given.
        Dim pdf As String = ShotFiles.NewFolder() & "SS OM V1.pdf"
        File.WriteAllText(pdf, "%PDF-1.4" & vbLf & "%%EOF" & vbLf)
        ' Mono's WebBrowser has no engine here, so the page itself stays blank: only the viewer is checked.
        Dim viewers As Integer = 0
        Using d As New DialogDriver(Sub(f)
                                        ' Counts every dialog holding a WebBrowser1 control
                                        ' anywhere among its child controls, then answers it with
                                        ' OK.
                                        viewers += f.Controls.Find("WebBrowser1", True).Length
                                        DialogDriver.Press(f, "OK")
                                    End Sub)
            Call New QuaveDor.clsQuaveDor().DisplayDocument(Nothing, pdf, MagicNumber())
            ' A number 60 lower, which within the same day equals the value computed 60 minutes
            ' earlier.
            Call New QuaveDor.clsQuaveDor().DisplayDocument(Nothing, pdf, MagicNumber() - 60)
            ' The right number opens the viewer; a stale one is refused with a warning.
            Assert.Contains("Basic Operation and Safety Guide(s) - Agreement (PDF Version)", d.Seen)
            Assert.Contains("QuaveDor - DisplayDocument()", d.Seen)
        End Using
        ' Exactly one viewer, from the first call; the second was refused.
        Assert.Equal(1, viewers)
    End Sub

    <Fact>
    Public Sub HelpGuideWarnsWhenTheGuideIsNotBesideTheProgram()
        ' Under the test host the program's folder is the host's, which holds no Guides folder.
        Dim main As dxfrmStartup = OpenMain(ShotFiles.NewFolder(), False)
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, "OK"))
            main.bbiDataLoggerGuide.PerformClick()
            Assert.Contains("Unable to locate PDF file!", d.Seen)
            Assert.DoesNotContain("Basic Operation and Safety Guide(s) - Agreement (PDF Version)", d.Seen)
        End Using
        main.Close()
    End Sub

    <Fact>
    Public Sub GuideViewerLeavesTheMainWindowUsable()
        Dim pdf As String = ShotFiles.NewFolder() & "SS OM V1.pdf"
        File.WriteAllText(pdf, "%PDF-1.4" & vbLf & "%%EOF" & vbLf)
        Dim main As dxfrmStartup = OpenMain(ShotFiles.NewFolder(), False)
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, "OK"))
            ' What Help > Guides calls once it has found the guide beside the program.
            Call New QuaveDor.clsQuaveDor().DisplayDocument(main, pdf, MagicNumber())
            Assert.Contains("Basic Operation and Safety Guide(s) - Agreement (PDF Version)", d.Seen)
        End Using
        Assert.True(main.Enabled)
        main.Close()
    End Sub

    ' The number that the callers compute before they ask QuaveDor for a document.
    Private Shared Function MagicNumber() As Double
        ' Computed at call time: the constant plus year, month and day, plus the minutes elapsed
        ' since the fixed start date in the code. The value therefore grows by 1 each minute, so
        ' two calls in one test can differ when they straddle a minute boundary.
        Return 1330988.2088 + Now.Year + Now.Month + Now.Day + DateDiff(DateInterval.Minute, Convert.ToDateTime("January 01, 2006"), Now)
    End Function

End Class
