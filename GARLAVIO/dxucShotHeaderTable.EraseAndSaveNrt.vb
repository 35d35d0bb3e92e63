' Handles the shot header grid's bulk actions against a device reached through
' ConnectedSerialPort, working on the grid rows whose SELECTED column is True. Both the erase and
' the save handlers make one pass to count the selected rows, then a second pass that works on
' each of them while a progress form polls for an abort. Erasing sends a free command for each
' selected block and stops at the first block the device does not confirm. Saving reads the
' personalization and coefficient blocks from the device once, writes one .nrt file for each
' selected block with retries, sets the SENT flag in the device header and the grid, and can
' optionally zip, check and recycle the files before a summary dialog opens. The rest routes
' double-clicks to the chart view, saves the grid layout to XML, and shows or hides the raw signal
' series on both charts.
Imports DevExpress
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Skins
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports System.IO.Ports
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo


Partial Public Class dxucShotHeaderTable
    Inherits DevExpress.XtraEditors.XtraUserControl

    '#Region "Local Variable Declarations..."
    '#End Region

    '#Region "Delete Block(s)..."
    Private Sub sbtnEraseShots_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnEraseShots.Click
        ' The method makes two passes over the grid: the first only counts and confirms, and the
        ' second erases. Because it exits at the first failed block, blocks erased before that
        ' failure stay erased and the grid is not refreshed.
        Dim Result As DialogResult

        ' The count is held in a UShort, so it ranges from 0 to 65,535, and it also serves as the
        ' progress bar maximum below.
        Dim total_selected_shots As UShort = 0
        For row As Int32 = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(row) Then
                With GridView1.GetDataRow(row)
                    If .Item("SELECTED") = True Then
                        total_selected_shots = total_selected_shots + 1
                    End If
                End With
            End If
        Next row

        ' With nothing selected the method returns before any device traffic and before the main
        ' form is hidden.
        If total_selected_shots = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show(fMainForm, "There are no Shots that are SELECTED!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The count is shown with the {0:###,##0} format, so 1234 selected blocks read as "1,234".
        ' Only Yes goes on to the erase loop.
        Result = DevExpress.XtraEditors.XtraMessageBox.Show(fMainForm, _
                                                            String.Format("You have selected a total of {0:###,##0} Acoustic Shot data Block(s) to erase." & vbCrLf & vbCrLf & "Are you sure you wish to proceed?", _
                                                                          total_selected_shots), _
                                                            "Erase Shot(s)", _
                                                            MessageBoxButtons.YesNo, _
                                                            MessageBoxIcon.Question)
        If Result = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' The main form is hidden for the whole erase run and made visible again at the end of
        ' this method or when an erase fails.
        fMainForm.Visible = False

        ' ErrorMessage, Successful, block_index and response_length are passed to GetPacket, and
        ' the last two are then passed on to Parse_FreeCommand for the same exchange.
        Dim ErrorMessage As String = ""
        Dim command As FreeCommand_Type = Nothing
        Dim response As FreeResponse_Type = Nothing
        Dim Successful As Boolean = True
        Dim block_index As UShort = 0
        Dim response_length As UShort

        response_length = 0

        ' The progress maximum equals the selected count, so each confirmed erase moves the bar by
        ' one step; for example, 3 of 5 fills 60%. The DoEvents calls let the form repaint and
        ' take input while this loop runs on the UI thread.
        Dim ProgressForm As New GARLAVIO.dxfrmProgress
        ProgressForm.sbtnAbort.Visible = True
        ProgressForm.pbcShowProgress.Properties.ShowTitle = True
        ProgressForm.picWait.Image = My.Resources.potloodd
        ProgressForm.lcProgressMessage.Text = "Erase Acoustic Shot data..."
        ProgressForm.lcSubMessage.Text = ""
        ProgressForm.pbcShowProgress.Properties.Minimum = 0
        ProgressForm.pbcShowProgress.Properties.Maximum = total_selected_shots
        ProgressForm.pbcShowProgress.Position = 0
        ProgressForm.Refresh()
        Application.DoEvents()

        ProgressForm.Show(fMainForm)
        ProgressForm.Refresh()
        Application.DoEvents()

        Dim blocks_erased As UShort = 0

        ' The stopwatch only feeds the elapsed-time text, which uses integer division by 1000, so
        ' 2,750 ms shows as 2 seconds.
        Dim sw As Stopwatch = New Stopwatch
        With sw
            .Reset()
            .Start()
        End With

        Dim block_id As UShort
        For row As Int32 = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(row) Then
                With GridView1.GetDataRow(row)
                    If .Item("SELECTED") = True Then
                        ErrorMessage = ""

                        ' Each selected row produces its own command, built from that row's BLOCK
                        ' ID passed in both block positions of Init_FreeCommand.
                        block_id = .Item("BLOCK ID")

                        ' set up free command...
                        Init_FreeCommand(command, block_id, block_id)
                        ' The serialized command is stored in response so that the same bytes are
                        ' both sent and later handed to the parser.
                        response.SentPacket = ToBytes_FreeCommand(command, True)

                        ' The four My.Settings values passed here are the ones named for the free
                        ' command. Successful, checked next, decides between parsing the reply and
                        ' the failure path.
                        response.ReceivedPacket = modPackets.GetPacket(ConnectedSerialPort, _
                                                              My.Settings.TOMS_FFSFree, My.Settings.TA_FFSFree, _
                                                              My.Settings.PBMS_FFSFree, My.Settings.PAMS_FFSFree, _
                                                              Successful, ErrorMessage, _
                                                              response.SentPacket, _
                                                              block_index, response_length)

                        If Successful Then
                            ' This assignment replaces the whole response structure, including the
                            ' packets set above; the next row builds them again.
                            response = Parse_FreeCommand(response.SentPacket, response.ReceivedPacket, command.CRC, _
                                                         block_index, response_length)

                            ' A block counts as erased only when the reply's LastBlock and
                            ' ReturnValue both equal the requested id. For example, a request for
                            ' block 42 must come back as 42 and 42. Any other value leads to the
                            ' failure path.
                            If (response.LastBlock.Value <> block_id) Or (response.ReturnValue.Value <> block_id) Then
                                ' erase failed...
                                DevExpress.XtraEditors.XtraMessageBox.Show(String.Format("Unable to de-Allocate Acoustic Shot data Block {0:###,##0}!", block_id), _
                                                                           "Erase Shot Failed!", _
                                                                           MessageBoxButtons.OK, _
                                                                           MessageBoxIcon.Exclamation)
                                '---------------------------------------------------------------------------
                                ProgressForm.Close()
                                ' Cleanup on failure matches the normal end of the method so that
                                ' the progress form does not outlive the run.
                                ProgressForm.Dispose()
                                GC.Collect()
                                ' The main form was hidden before the loop, so every exit after
                                ' that point has to show it again or the window stays hidden.
                                fMainForm.Visible = True
                                Exit Sub
                            End If

                            ' Only blocks the device confirmed are counted, and this count drives
                            ' both the progress bar and the final summary.
                            blocks_erased = blocks_erased + 1

                            ProgressForm.lcProgressMessage.Text = String.Format("Erased Acoustic Shot from Block {0:###,##0} ({1:###,##0} of {2:###,##0})...", block_id, blocks_erased, total_selected_shots)
                            ProgressForm.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sw.ElapsedMilliseconds \ 1000)
                            ProgressForm.pbcShowProgress.Position = blocks_erased

                            ProgressForm.Refresh()
                            Application.DoEvents()
                            '-----------------------------------------------------------------------------
                        Else
                            ' erase failed...
                            DevExpress.XtraEditors.XtraMessageBox.Show(String.Format("Unable to de-Allocate Acoustic Shot data Block {0:###,##0}!", block_id), _
                                                                       "Erase Shot Failed!", _
                                                                       MessageBoxButtons.OK, _
                                                                       MessageBoxIcon.Exclamation)
                            ProgressForm.Close()
                            ProgressForm.Dispose()
                            GC.Collect()
                            fMainForm.Visible = True
                            Exit Sub
                        End If

                    End If

                    ' Abort is checked after each data row, whether it is selected or not, so a
                    ' command already in progress always finishes before the loop ends.
                    If ProgressForm.boolAbort Then
                        Exit For
                    End If
                End With
            End If
        Next row

        ' From here on the run has either finished or been aborted. Failures left the method
        ' earlier.
        sw.Stop()
        sw = Nothing

        ProgressForm.Close()
        ProgressForm.Dispose()
        GC.Collect()

        ' The grid still shows erased rows until UpdateShotHeaderTable runs, so the refresh is
        ' offered only when at least one block was erased. An abort before the first erase falls
        ' through to the warning.
        If blocks_erased > 0 Then
            Result = DevExpress.XtraEditors.XtraMessageBox.Show(fMainForm, _
                                                                String.Format("A total of {0:###,##0} Block(s) was/were processed." & vbCrLf & vbCrLf & "Would you like to refresh the table?", _
                                                                              blocks_erased), _
                                                                Application.ProductName, _
                                                                MessageBoxButtons.YesNo, _
                                                                MessageBoxIcon.Question)

            If Result = Windows.Forms.DialogResult.Yes Then
                Me.UpdateShotHeaderTable()
            End If
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show(fMainForm, _
                                                       String.Format("No Shot Data Blocks were processed!"), _
                                                       Application.ProductName, _
                                                       MessageBoxButtons.OK, _
                                                       MessageBoxIcon.Exclamation)
        End If

        ' This is the normal exit's matching step for the hide done before the loop.
        fMainForm.Visible = True
    End Sub
    '#End Region

    Private Sub sbtnSaveAsNRT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnSaveAsNRT.Click
        ' block_id is still 0 when it is passed to GetPersonalizationInfo and GetCoefficients.
        ' Inside the save loop it is reassigned from each row's BLOCK ID.
        Dim block_id As Short
        Dim coefficients As modCoefficients.CalibrationCoeffients_Type
        Dim device_personalization As modDevicePersonalization.DevicePersonalization_Type

        Dim SaveOptions As dxfrmSaveOptionsNRT
        Dim UserFolder As String
        Dim ZipFolder As String
        Dim ZipFile As String = ""
        Dim uwi As String = ""
        Dim sFileName As String = ""

        ' must allow for a minimum of 1 shot data to be saved...
        ' if select by time, est time of first selected shot
        ' if select by depth, est depth of first selected shot
        Dim selected_shots As UShort = 0
        ' The first pass counts the selected rows and builds the default ZIP name from the U.W.I.
        ' of the first selected row only.
        For row As Int32 = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(row) Then
                With GridView1.GetDataRow(row)
                    If .Item("SELECTED") = True Then
                        selected_shots = selected_shots + 1
                        If selected_shots = 1 Then
                            uwi = .Item("U.W.I.").ToString.Trim
                            sFileName = ""
                            ' Each character that Windows forbids in file names (\ / : * ? < > |
                            ' and the double quote, Chr(34)) becomes "_", and all other characters
                            ' are copied through. Mid is 1-based, so Mid(uwi, i + 1, 1) is the
                            ' same character as Substring(i, 1). For example, "AB/C:1" becomes
                            ' "AB_C_1".
                            For i As Integer = 0 To uwi.Length - 1
                                Select Case uwi.Substring(i, 1)
                                    Case "\", "/", ":", "*", "?", "<", ">", "|"
                                        sFileName = sFileName & "_"
                                    Case Chr(34)
                                        sFileName = sFileName & "_"
                                    Case Else
                                        sFileName = sFileName & Mid(uwi, i + 1, 1)
                                End Select
                            Next
                            ' The name is the sanitized U.W.I., then "_NRT_", then the current
                            ' date as year, abbreviated month and day, then the time in brackets
                            ' with underscores in place of colons, then ".zip".
                            ZipFile = sFileName & "_NRT_" & String.Format("{0:yyyy-MMM-dd}_[{1:HH_mm_ss}]", Now, Now) & ".zip"
                        End If
                    End If
                End With
            End If
        Next row

        ' The method stops here before the device is queried for either header block.
        If selected_shots = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show(fMainForm, "There are no Shots that are SELECTED!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' need a device personalization block
        '-----------------------------------------
        device_personalization = GetPersonalizationInfo(ConnectedSerialPort, block_id)
        ' A save version below 1 is treated as no valid personalization data, and the method stops
        ' before the options dialog opens.
        If device_personalization.InfoSaveVersion < 1 Then
            DevExpress.XtraEditors.XtraMessageBox.Show(fMainForm, _
                                                       "Unable to retrieve valid Device Personalization data!" & vbCrLf & vbCrLf & _
                                                       "Please upload some data to the Device Personalization Block and try again.", _
                                                       Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' need a valid calibration coefficients data block...
        '------------------------------------------------------------------
        coefficients = GetCoefficients(ConnectedSerialPort, block_id)
        ' The coefficients are read once and reused for every file saved in this run. A header
        ' version below 1 stops the method just as the personalization check does.
        If coefficients.CoefficientHeaderVersion < 1 Then
            DevExpress.XtraEditors.XtraMessageBox.Show(fMainForm, _
                                                       "Unable to retrieve valid Calibration Coefficients data!" & vbCrLf & vbCrLf & _
                                                       "Please upload some data to the Calibration Coefficients Block and try again.", _
                                                       Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' present user with SaveNRTOptions
        '--------------------------------------------------------------
        UserFolder = modCommonFunctions.DoesFolderExist("\Data")
        If My.Settings.SaveLocationNRT.Trim.Length > 0 Then
            If My.Computer.FileSystem.DirectoryExists(My.Settings.SaveLocationNRT.Trim) Then
                UserFolder = My.Settings.SaveLocationNRT.Trim
            End If
        End If
        ' A trailing backslash is added so that file names can be joined by plain concatenation;
        ' for example, "C:\Shots" becomes "C:\Shots\".
        If Not UserFolder.EndsWith("\") Then UserFolder = UserFolder & "\"

        SaveOptions = New dxfrmSaveOptionsNRT
        SaveOptions.strCurrentFolderPath = fMainForm.strCurrentFolderPath

        SaveOptions.lcSaveFolderPath.Text = UserFolder
        SaveOptions.seditTotalSaveAttempts.Value = My.Settings.MaximumSaveAttemptsNRT
        SaveOptions.ceditZIPFiles.Checked = My.Settings.ZipNRTFiles

        ' ZIP folder
        '--------------
        ZipFolder = UserFolder
        If My.Settings.SaveLocationNRTZipFile.Trim.Length > 0 Then
            If My.Computer.FileSystem.DirectoryExists(My.Settings.SaveLocationNRTZipFile.Trim) Then
                ZipFolder = My.Settings.SaveLocationNRTZipFile.Trim
            End If
        End If
        If Not ZipFolder.EndsWith("\") Then ZipFolder = ZipFolder & "\"
        SaveOptions.lcZIPFolderPath.Text = ZipFolder
        SaveOptions.teditFileName.Text = ZipFile
        SaveOptions.ceditDeleteNRTFiles.Checked = My.Settings.DeleteNRTFilesAfterZipping

        ' Only OK starts the save. In every case SaveOptions is closed and disposed at the end of
        ' the method.
        If SaveOptions.ShowDialog(fMainForm) = Windows.Forms.DialogResult.OK Then
            Dim DataIsSaved As New dxfrmSaveShotDataFile
            ' DataIsSaved gathers the report text in three memo editors (successful saves,
            ' unsuccessful saves and ZIP steps) and is shown once at the end.
            DataIsSaved.lcSaveFolderPath.Text = My.Settings.SaveLocationNRT

            ' by default it returns TRUE
            ' if the File can't be created, then this var = FALSE
            Dim ZipFileCreated As Boolean
            Dim Zip As C1.C1Zip.C1ZipFile

            ' how to handle ZIP file...
            ' if user wants to save as ZIP
            ' then don't delete, if any user refuses to delete a file...
            Dim total_successful_saves As UShort = 0
            ' Like the erase handler, the main form stays hidden until the summary dialog closes.
            fMainForm.Visible = False
            Zip = New C1.C1Zip.C1ZipFile
            ' ZipFileCreated becomes False only when Create throws. Every later ZIP step also
            ' checks My.Settings.ZipNRTFiles, so the True value does nothing when zipping is off.
            ZipFileCreated = True
            ' Whether to zip is read from My.Settings.ZipNRTFiles and not from the dialog's check
            ' box, so it follows whatever that setting holds once the dialog has closed.
            If My.Settings.ZipNRTFiles Then
                DataIsSaved.meditZIPFile.Text = _
                    String.Format("ZIP File Location:  {0}", SaveOptions.lcZIPFolderPath.Text) & vbCrLf & vbCrLf
                DataIsSaved.meditZIPFile.Text = DataIsSaved.meditZIPFile.Text & _
                    String.Format("ZIP File Name:  {0}", SaveOptions.teditFileName.Text) & vbCrLf & vbCrLf

                Zip = New C1.C1Zip.C1ZipFile

                Try

                    ' The archive path is the ZIP folder text with the file name text appended
                    ' directly.
                    Zip.Create(SaveOptions.lcZIPFolderPath.Text & SaveOptions.teditFileName.Text)

                Catch ex As Exception
                    ZipFileCreated = False

                    DataIsSaved.meditZIPFile.Text = DataIsSaved.meditZIPFile.Text & _
                        String.Format("Unable to create ZIP file - {0}", ex.Message) & vbCrLf & vbCrLf
                End Try
            Else
                DataIsSaved.meditZIPFile.Text = "Option was not selected." & vbCrLf & vbCrLf
            End If

            ' This option is copied to the main form, and the folder it records is the
            ' SaveLocationNRT setting, not the folder chosen in the dialog.
            fMainForm.boolChangeToDownloadFolder = SaveOptions.ceditChangeToDownloadFolder.Checked
            If fMainForm.boolChangeToDownloadFolder Then
                fMainForm.strChangeFolderPath = My.Settings.SaveLocationNRT
            End If

            ' Files are written to the folder shown in the dialog, which can differ from
            ' SaveLocationNRT.
            UserFolder = SaveOptions.lcSaveFolderPath.Text
            If Not UserFolder.EndsWith("\") Then UserFolder = UserFolder & "\"

            Dim full_file_name As String = ""
            Dim sError As String = ""
            Dim est_datetime As Date = Nothing

            Dim ProgressForm As New GARLAVIO.dxfrmProgress
            ProgressForm.sbtnAbort.Visible = True
            ProgressForm.pbcShowProgress.Properties.ShowTitle = True
            ProgressForm.picWait.Image = My.Resources.cdrom1_b
            ProgressForm.lcProgressMessage.Text = "Saving Acoustic Shot data as .NRT files..."
            ProgressForm.lcSubMessage.Text = ""
            ProgressForm.pbcShowProgress.Properties.Minimum = 0
            ProgressForm.pbcShowProgress.Properties.Maximum = selected_shots
            ProgressForm.pbcShowProgress.Position = 0
            ProgressForm.Refresh()
            Application.DoEvents()

            ProgressForm.Show(fMainForm)
            ProgressForm.Refresh()
            Application.DoEvents()

            ' Now process each selected shot...
            '-----------------------------------------------------------------------
            ' if acoustic_shot = nothing after processing the function GetShotData(...),
            ' then an error has occured AND should automatically be reported...
            ' either in the function or from/in this block of code...
            ' if no shots are found or if the scan area defined is too small (does not capture both
            ' Tx and Rx pulses, then acoustic_shot is set to nothing...
            Dim sw As Stopwatch = New Stopwatch
            With sw
                .Reset()
                .Start()
            End With

            ' The SENT column is made writable only for this loop so that saved rows can be
            ' tagged, and it is locked again after EndDataUpdate. BeginDataUpdate batches the
            ' grid's refresh until the loop ends.
            data.Columns("SENT").ReadOnly = False

            GridView1.BeginDataUpdate()
            For row As Int32 = 0 To GridView1.DataRowCount - 1
                If GridView1.IsDataRow(row) Then
                    With GridView1.GetDataRow(row)
                        If .Item("SELECTED") = True Then
                            sError = ""
                            block_id = .Item("BLOCK ID")
                            uwi = .Item("U.W.I.").ToString.Trim

                            ' This is the same sanitizing as the first pass, now applied to each
                            ' row's own U.W.I.
                            sFileName = ""
                            For i As Integer = 0 To uwi.Length - 1
                                Select Case uwi.Substring(i, 1)
                                    Case "\", "/", ":", "*", "?", "<", ">", "|"
                                        sFileName = sFileName & "_"
                                    Case Chr(34)
                                        sFileName = sFileName & "_"
                                    Case Else
                                        sFileName = sFileName & Mid(uwi, i + 1, 1)
                                End Select
                            Next

                            ' The file name joins the U.W.I. to the row's DATE - TIME down to the
                            ' second, so two rows with the same U.W.I. and the same second map to
                            ' the same path.
                            est_datetime = .Item("DATE - TIME")

                            full_file_name = UserFolder & sFileName & _
                                String.Format(" - {0:yyyy-MMM-dd} [{1:HH_mm_ss}]", est_datetime, est_datetime) & ".nrt"

                            Dim SavedAttempt As Boolean = False
                            ' The loop tries up to MaximumSaveAttemptsNRT times and leaves at the
                            ' first success. If that setting is 0 the body never runs, and the row
                            ' is reported as unsuccessful with whatever sError holds.
                            For save_attempt_index As UInt16 = 1 To My.Settings.MaximumSaveAttemptsNRT
                                ProgressForm.lcProgressMessage.Text = _
                                    String.Format("Attempting to save .NRT file {0:###,##0} [Attempt {1:0} of maximum {2:0} attempt(s)]...", _
                                                  block_id, save_attempt_index, My.Settings.MaximumSaveAttemptsNRT)
                                ProgressForm.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", _
                                                                               sw.ElapsedMilliseconds \ 1000)
                                ProgressForm.Refresh()

                                If SaveFileAsNRT(coefficients, device_personalization, full_file_name, block_id, sError, ProgressForm, sw, save_attempt_index, fMainForm, ConnectedSerialPort, False, True) Then
                                    ' A save counts as successful once the file is written, even
                                    ' if the header flag write below fails.
                                    total_successful_saves = total_successful_saves + 1

                                    ProgressForm.lcProgressMessage.Text = String.Format("Saved Acoustic Shot, as .NRT file, from Block {0:###,##0} ({1:###,##0} of {2:###,##0})...", _
                                                                                         block_id, total_successful_saves, selected_shots)
                                    ProgressForm.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", _
                                                                                   sw.ElapsedMilliseconds \ 1000)
                                    ProgressForm.pbcShowProgress.Position = total_successful_saves
                                    ProgressForm.Refresh()
                                    Application.DoEvents()

                                    ' here, you will change one bit...
                                    ' Block Status at Bytes 24 and 25...MSB byte 24, LSB byte 25
                                    ' bit 14 - is SENT
                                    ProgressForm.lcProgressMessage.Text = _
                                        String.Format("Writing SENT flag in block header for Block {0:###,##0}...", block_id)
                                    ProgressForm.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", _
                                                                                   sw.ElapsedMilliseconds \ 1000)
                                    ProgressForm.pbcShowProgress.Position = total_successful_saves
                                    ProgressForm.Refresh()
                                    Application.DoEvents()
                                    ' Only when the device accepts the header flag change is the
                                    ' grid row tagged as SENT. When the write fails, the file is
                                    ' still counted as saved and can still be zipped.
                                    If Not modWrite.WriteBlockHeaderFlag(block_id, ConnectedSerialPort, True, False) Then
                                        ' error occured so report
                                        '--------------------------
                                        sError = "Error occurred while modifying Destination Block Header flags!"

                                        ' Report names drop the first SaveLocationNRT.Length
                                        ' characters of the path, so they come out relative only
                                        ' when the save folder begins with that setting's path.
                                        ' For example, with "C:\Shots\" a file in that folder is
                                        ' listed by its bare name.
                                        DataIsSaved.meditUnsuccessfulSave.Text = _
                                            DataIsSaved.meditUnsuccessfulSave.Text & full_file_name.Substring(My.Settings.SaveLocationNRT.Length) & _
                                            " - " & sError & vbCrLf & vbCrLf
                                    Else
                                        ' tag Shot
                                        '-------------
                                        .Item("SENT") = True

                                        ' The byte count is read from the file just written.
                                        DataIsSaved.meditSuccessfulSave.Text = _
                                            DataIsSaved.meditSuccessfulSave.Text & _
                                            String.Format("{0} - saved... {1:###,##0} bytes", _
                                                          full_file_name.Substring(My.Settings.SaveLocationNRT.Length), _
                                                          My.Computer.FileSystem.GetFileInfo(full_file_name).Length) & vbCrLf & vbCrLf
                                    End If

                                    SavedAttempt = True

                                    ' add new file to ZIP folder
                                    ' if successful...
                                    If My.Settings.ZipNRTFiles And ZipFileCreated Then
                                        Zip.Entries.Add(full_file_name)
                                        DataIsSaved.meditZIPFile.Text = DataIsSaved.meditZIPFile.Text & _
                                            String.Format("{0} added to ZIP file", full_file_name.Substring(My.Settings.SaveLocationNRT.Length)) & _
                                            vbCrLf & vbCrLf
                                    End If

                                    Exit For
                                End If
                            Next save_attempt_index

                            ' A row reaches this report only when every attempt failed.
                            If Not SavedAttempt Then
                                ' should report here...
                                DataIsSaved.meditUnsuccessfulSave.Text = _
                                    DataIsSaved.meditUnsuccessfulSave.Text & full_file_name.Substring(My.Settings.SaveLocationNRT.Length) & _
                                    " - " & sError & vbCrLf & vbCrLf
                            End If
                        End If

                        ' Abort is checked after each data row. Rows not yet reached are neither
                        ' saved nor reported one by one; they count toward Unsuccessful.
                        If ProgressForm.boolAbort Then
                            DataIsSaved.meditUnsuccessfulSave.Text = DataIsSaved.meditUnsuccessfulSave.Text & "Abort button was pressed!" & vbCrLf & vbCrLf
                            Exit For
                        End If
                    End With
                End If
            Next row
            GridView1.EndDataUpdate()

            data.Columns("SENT").ReadOnly = True

            Dim total_zip_files_verified As UInt16 = 0

            ' if SHOULD zip and IF a zip file WAS created AND operation NOT aborted
            If My.Settings.ZipNRTFiles And ZipFileCreated And Not ProgressForm.boolAbort Then
                DataIsSaved.meditZIPFile.Text = DataIsSaved.meditZIPFile.Text & "Verifying ZIP file entries..." & vbCrLf & vbCrLf
                For Each ZipEntry As C1.C1Zip.C1ZipEntry In Zip.Entries

                    ProgressForm.lcProgressMessage.Text = _
                        String.Format("Verifying ZIP file entries {0}...", ZipEntry.FileName)
                    ProgressForm.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", _
                                                                   sw.ElapsedMilliseconds \ 1000)
                    ProgressForm.Refresh()
                    Application.DoEvents()

                    ' Entries that fail their CRC32 check stay on disk, even when deletion after
                    ' zipping is enabled.
                    If Not ZipEntry.CheckCRC32() Then
                        DataIsSaved.meditZIPFile.Text = DataIsSaved.meditZIPFile.Text & String.Format("{0} has errors within ZIP file!", ZipEntry.FileName) & _
                            vbCrLf & vbCrLf

                        If My.Settings.DeleteNRTFilesAfterZipping Then
                            DataIsSaved.meditZIPFile.Text = DataIsSaved.meditZIPFile.Text & String.Format("{0} NOT sent to Recycle Bin.", ZipEntry.FileName) & vbCrLf & vbCrLf
                        End If

                    Else
                        DataIsSaved.meditZIPFile.Text = DataIsSaved.meditZIPFile.Text & String.Format("{0} verified within ZIP file.", ZipEntry.FileName) & vbCrLf & vbCrLf

                        ' delete NRT files that were verified within the ZIP file...
                        If My.Settings.DeleteNRTFilesAfterZipping Then
                            ' send file to recycle bin
                            Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(My.Settings.SaveLocationNRT & ZipEntry.FileName, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                            ' The deleted path is rebuilt as SaveLocationNRT followed by the
                            ' entry's FileName, and the file goes to the Recycle Bin, with a
                            ' dialog shown only on error.
                            DataIsSaved.meditZIPFile.Text = DataIsSaved.meditZIPFile.Text & String.Format("{0} sent to Recycle Bin.", ZipEntry.FileName) & vbCrLf & vbCrLf
                        End If

                        total_zip_files_verified = total_zip_files_verified + 1
                    End If
                Next ZipEntry
                Zip.Close()
            End If

            If My.Settings.ZipNRTFiles Then
                ' This label is set only when zipping is on, and it shows how many entries passed
                ' the CRC check.
                DataIsSaved.lcZIPFile.Text = String.Format("ZIP File (Verified Entries = {0})", total_zip_files_verified)
            End If

            sw.Stop()
            sw = Nothing

            DataIsSaved.lcSuccessfulSaves.Text = String.Format("Successful Saves = {0:###,##0}", total_successful_saves)
            ' Unsuccessful is the selected count minus the successes, so it never goes below zero.
            ' For example, if 5 rows are selected and an abort comes after 2 saves, it shows 3.
            DataIsSaved.lcUnsuccessfulSaves.Text = String.Format("Unsuccessful = {0:###,##0}", selected_shots - total_successful_saves)

            ProgressForm.Close()
            ProgressForm.Dispose()
            GC.Collect()

            ' The summary is modal, so the main form is shown again only after the user closes it.
            DataIsSaved.ShowDialog(fMainForm)
            fMainForm.Visible = True
        End If

        ' SaveOptions is released here whether the dialog returned OK or not.
        SaveOptions.Close()
        SaveOptions.Dispose()
        GC.Collect()
    End Sub

    ' if the default action of double clicking on a specific row is (show shot data)
    ' then the following code will view the shot data...
    '--------------------------------------------------------------------------
    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles GridView1.DoubleClick

        ' The cursor's screen position is converted to grid coordinates so that the hit test finds
        ' the row under the pointer at the moment of the double-click.
        Dim p As Point = GridControl1.PointToClient(Cursor.Position)
        Dim info As GridHitInfo = GridView1.CalcHitInfo(p)

        ' Group rows and clicks outside any row are ignored. A data row is focused first, and then
        ' the View Charts button's click is raised.
        If GridView1.IsDataRow(info.RowHandle) Then
            GridView1.FocusedRowHandle = info.RowHandle

            sbtnViewCharts.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' The grid's main view layout is written to Comm_ShotHeaderTable.xml under the folder returned
    ''' by DoesFolderExist("\Layouts"). An empty path skips the save, and the file name is appended
    ''' with no separator added.
    ''' </summary>
    Public Sub SaveLayouts()
        ' dxucShotHeaderTable...
        '------------------------------------------------------------------------
        Dim FolderPath As String = modCommonFunctions.DoesFolderExist("\Layouts")

        If FolderPath.Length > 0 Then
            ' A write failure is shown in a message box and not rethrown, so callers carry on as
            ' normal.
            Try
                GridControl1.MainView.SaveLayoutToXml(FolderPath & "Comm_ShotHeaderTable.xml")
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, _
                                                       ex.Message & vbCrLf & vbCrLf & ex.Message, _
                                                       "Unable to save Shot Header Table layout!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The first series on both the full chart and the strip chart follows the check box. While the
    ''' control is disabled the change is not passed to either chart.
    ''' </summary>
    Private Sub ceditViewRawSignal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditViewRawSignal.CheckedChanged
        With Me.cfxFull
            If Me.Enabled Then
                .Series(0).Visible = ceditViewRawSignal.Checked
            End If
        End With

        With Me.cfxStripChart
            If Me.Enabled Then
                .Series(0).Visible = ceditViewRawSignal.Checked
            End If
        End With
    End Sub
End Class
