' Exports selected acoustic shot recordings from the connected device to .S2S text files, exports
' the grid to an Excel file, rebuilds the shot table from device headers, and sets row selection
' in bulk. These share the DataTable data shown by GridView1; its SELECTED column is set by the
' user or the selection combo and read by the S2S export, which sets SENT after each save and
' block flag update succeed. The S2S path goes from the button handler into SaveFileAsS2S and then
' WriteBlockHeaderFlag. The Excel path runs ShowSaveFileDialog, ExportTo with Export_Progress,
' then OpenFile.
Imports System.IO.Ports
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Export

Partial Public Class dxucShotHeaderTable
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Counts the selected rows, asks for a target folder, then saves each selected shot to its own
    ''' .S2S file and collects per-file results into a summary dialog. The main form is hidden
    ''' during the run and shown again only after that dialog closes.
    ''' </summary>
    Private Sub sbtnSaveAsS2S_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnSaveAsS2S.Click
        Const Err_Source As String = "sbtnSaveAsS2S_Click"
        Dim intNumSelectedRows As UShort = 0
        Dim intFirstRowHandle As Integer = 0
        Dim i As Integer
        Dim drShot As DataRow
        Dim fProgress As dxfrmProgress
        Dim datShotStartTime As Date
        Dim usBlockID As UShort
        Dim successfulSaves As UShort
        Dim fSaveDataFile As dxfrmSaveShotDataFile
        Dim strErrorMessage As String
        Dim strNewFileDirectory As String
        Dim strRandomFileName As String
        Dim strFileName As String
        Dim strFileDirectory As String
        Dim watch As Stopwatch
        Dim idx As Integer
        Dim strChar As String
        'First, determine if there are any rows selected for export...
        For i = intFirstRowHandle To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) = True Then
                drShot = GridView1.GetDataRow(i)
                If drShot.Item("SELECTED") = True Then intNumSelectedRows += 1
            End If
        Next
        If intNumSelectedRows = 0 Then
            XtraMessageBox.Show(fMainForm, "There are no Shots that are SELECTED!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The trailing backslash is needed because file paths are later built by plain string
        ' concatenation of folder and file name.
        strNewFileDirectory = DoesFolderExist("\Data")
        If strNewFileDirectory.EndsWith("\") = False Then strNewFileDirectory = strNewFileDirectory & "\"
        fbd.SelectedPath = strNewFileDirectory
        If fbd.ShowDialog(fMainForm) = DialogResult.OK Then
            fMainForm.Visible = False
            strNewFileDirectory = fbd.SelectedPath
            If strNewFileDirectory.EndsWith("\") = False Then strNewFileDirectory = strNewFileDirectory & "\"
            strFileDirectory = ""
            strErrorMessage = ""
            datShotStartTime = Nothing
            strFileName = ""
            strRandomFileName = ""
            fProgress = New dxfrmProgress
            fProgress.sbtnAbort.Visible = True
            fProgress.pbcShowProgress.Properties.ShowTitle = True
            fProgress.picWait.Image = My.Resources.cdrom1_b
            fProgress.lcProgressMessage.Text = "Saving Acoustic Shot data as .S2S files..."
            fProgress.lcSubMessage.Text = ""
            fProgress.pbcShowProgress.Properties.Minimum = 0
            fProgress.pbcShowProgress.Properties.Maximum = intNumSelectedRows
            fProgress.pbcShowProgress.Position = 0
            fProgress.Refresh()
            Application.DoEvents()
            fProgress.Show(fMainForm)
            fProgress.Refresh()
            Application.DoEvents()
            fSaveDataFile = New dxfrmSaveShotDataFile
            successfulSaves = 0
            watch = New Stopwatch
            With watch
                .Reset()
                .Start()
            End With
            ' SENT is normally read-only and is opened only for this loop so that successful rows
            ' can be marked. It is locked again after the loop, including after an abort.
            data.Columns.Item("SENT").ReadOnly = False
            ' BeginDataUpdate holds back grid redraws while SENT values change; EndDataUpdate
            ' after the loop refreshes it once.
            GridView1.BeginDataUpdate()
            For i = 0 To GridView1.DataRowCount - 1
                If GridView1.IsDataRow(i) = True Then
                    drShot = GridView1.GetDataRow(i)
                    If drShot.Item("SELECTED") = True Then
                        ' The message must be cleared before each save, because SaveFileAsS2S
                        ' treats any leftover text as a read failure.
                        strErrorMessage = ""
                        usBlockID = drShot.Item("BLOCK ID")
                        strFileName = drShot.Item("U.W.I.").ToString.Trim()
                        strRandomFileName = ""
                        ' Builds a file name from the U.W.I. value, turning each character Windows
                        ' forbids in file names into an underscore, so "100/01-02" becomes
                        ' "100_01-02".
                        For idx = 0 To strFileName.Length - 1
                            strChar = strFileName.Substring(idx, 1)
                            If strChar = "\" OrElse _
                                    strChar = "/" OrElse _
                                    strChar = ":" OrElse _
                                    strChar = "*" OrElse _
                                    strChar = "?" OrElse _
                                    strChar = "<" OrElse _
                                    strChar = ">" OrElse _
                                    strChar = "|" OrElse _
                                    strChar = """" Then
                                strRandomFileName = strRandomFileName & "_"
                            Else
                                strRandomFileName = strRandomFileName & Mid$(strFileName, idx + 1, 1)
                            End If
                        Next
                        datShotStartTime = drShot.Item("DATE - TIME")
                        ' The final name is "<sanitized U.W.I.> - yyyy-MMM-dd [HH_mm_ss].s2s",
                        ' taken from the shot's start time. Underscores stand in for the colons in
                        ' the time, and two shots of one well get distinct files unless they share
                        ' the same second.
                        strFileDirectory = strNewFileDirectory & strRandomFileName & String.Format(" - {0:yyyy-MMM-dd} [{1:HH_mm_ss}]", datShotStartTime, datShotStartTime) & ".s2s"
                        ' On failure, SaveFileAsS2S fills strErrorMessage through its ByRef
                        ' parameter, and that text goes into the unsuccessful list.
                        If SaveFileAsS2S(strFileDirectory, usBlockID, strErrorMessage, fProgress, watch) = True Then
                            successfulSaves += 1
                            fProgress.lcProgressMessage.Text = String.Format("Saved Acoustic Shot, as .S2S file, from Block {0:###,##0} ({1:###,##0} of {2:###,##0})...", usBlockID, successfulSaves, intNumSelectedRows)
                            ' Whole seconds come from integer division, so 2500 ms shows as 2.
                            fProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", watch.ElapsedMilliseconds \ 1000)
                            fProgress.pbcShowProgress.Position = successfulSaves
                            fProgress.Refresh()
                            Application.DoEvents()
                            fProgress.lcProgressMessage.Text = String.Format("Writing SENT flag in block header for Block {0:###,##0}...", usBlockID)
                            fProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", watch.ElapsedMilliseconds \ 1000)
                            fProgress.pbcShowProgress.Position = successfulSaves
                            fProgress.Refresh()
                            Application.DoEvents()
                            ' The device's block header flag is written only after the file was
                            ' saved. The grid row is marked SENT and listed as saved only when
                            ' this write succeeds.
                            If WriteBlockHeaderFlag(usBlockID, ConnectedSerialPort, True, False) = False Then
                                strErrorMessage = "Error occurred while modifying Destination Block Header flags!"
                                With fSaveDataFile.meditUnsuccessfulSave
                                    .Text = .Text & strFileDirectory & " - " & strErrorMessage & vbCrLf & vbCrLf
                                End With
                            Else
                                drShot("SENT") = True
                                With fSaveDataFile.meditSuccessfulSave
                                    ' The reported size is read back from the written file on
                                    ' disk, not taken from the data in memory.
                                    .Text = .Text & String.Format("{0} - saved... {1:###,##0} bytes", strFileDirectory, My.Computer.FileSystem.GetFileInfo(strFileDirectory).Length) & vbCrLf & vbCrLf
                                End With
                            End If
                        Else
                            With fSaveDataFile.meditUnsuccessfulSave
                                .Text = .Text & strFileDirectory & " - " & strErrorMessage & vbCrLf & vbCrLf
                            End With
                        End If
                    End If
                    ' Abort is checked after every data row, selected or not, so the loop stops
                    ' within one shot of the button press.
                    If fProgress.boolAbort Then Exit For
                End If
            Next
            GridView1.EndDataUpdate()
            data.Columns.Item("SENT").ReadOnly = True
            watch.Stop()
            watch = Nothing

            fSaveDataFile.lcSuccessfulSaves.Text = String.Format("Successful Saves = {0:###,##0}", successfulSaves)
            ' Unsuccessful attempts are taken as selected minus successful, not counted directly.
            fSaveDataFile.lcUnsuccessfulSaves.Text = String.Format("Unsuccessful Save Attempts = {0:###,##0}", intNumSelectedRows - successfulSaves)

            'Display completion...
            fProgress.Close()
            fProgress.Dispose()
            ' Forces a collection after the progress form is disposed, before the modal summary is
            ' shown.
            GC.Collect()
            fSaveDataFile.ShowDialog(fMainForm)
            fMainForm.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the progress bar, asks for an .xls path, exports the grid and offers to open the
    ''' result. Any exception from the export or open step is reported as the file being in use.
    ''' </summary>
    Private Sub sbExportToXLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtExportToXLS.Click
        Const Err_Source As String = "sbExportToXLS_Click"
        progressBarControl1.Visible = True
        ' The default file name is built from a saved setting plus a fixed suffix;
        ' ShowSaveFileDialog then keeps only the part after its last dot.
        Dim fileName As String = ShowSaveFileDialog("Microsoft Excel Document", "Microsoft Excel|*.xls", My.Settings.BluetoothAddressS2S & "_Shot_Header_Table")
        If fileName <> "" Then
            Try
                ExportTo(New DevExpress.XtraExport.ExportXlsProvider(fileName))
                OpenFile(fileName)
            Catch
                XtraMessageBox.Show(fMainForm, "Unable to access file... perhaps, it is already open.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        progressBarControl1.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the exported file with whatever program the shell associates with it, if the user
    ''' agrees. The progress bar is reset to zero either way.
    ''' </summary>
    Private Sub OpenFile(ByVal fileName As String)
        If XtraMessageBox.Show("Do you want to open this file?", "Export To...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            Try
                Dim myProcess As Process = New Process()
                myProcess.StartInfo.FileName = fileName
                myProcess.StartInfo.Verb = "Open"
                myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                myProcess.Start()
            Catch
                ' Cannot Find The Application...
                XtraMessageBox.Show(fMainForm, "Cannot find an application on your system suitable for opening the file with exported data.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        progressBarControl1.Position = 0
    End Sub
    ''' <summary>
    ''' Returns the chosen path, or "" when the dialog is cancelled, which the caller uses to skip
    ''' exporting. If the default name has a dot, only the text after the last one is kept, so
    ''' "x.y_Table" becomes "y_Table"; with no dot, LastIndexOf gives -1, Index is 0 and the name is
    ''' kept whole.
    ''' </summary>
    Private Function ShowSaveFileDialog(ByVal title As String, ByVal filter As String, ByVal strDefaultFileName As String) As String
        Dim dlg As New SaveFileDialog
        Dim Result As String
        Dim Index As Integer
        Result = strDefaultFileName
        Index = Result.LastIndexOf(".") + 1
        If Index > 0 Then Result = Result.Substring(Index, Result.Length - Index)
        dlg.Title = "Export To " + title
        dlg.FileName = Result
        dlg.Filter = filter
        If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Return dlg.FileName
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Exports GridView1 through the given provider with a wait cursor. The Finally block always
    ''' disposes the provider, detaches the progress handler and restores the cursor, even if the
    ''' export throws.
    ''' </summary>
    Private Sub ExportTo(ByVal provider As DevExpress.XtraExport.IExportProvider)
        Dim prevCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Me.FindForm.Refresh()
        Dim link As BaseExportLink = GridView1.CreateExportLink(provider)
        ' Groups are exported collapsed as they are set in the link, and ExportCellsAsDisplayText
        ' False writes underlying cell values rather than their formatted display text.
        TryCast(link, GridViewExportLink).ExpandAll = False
        AddHandler link.Progress, New ProgressEventHandler(AddressOf Export_Progress)
        link.ExportCellsAsDisplayText = False
        Try
            link.ExportTo(True)
        Finally
            provider.Dispose()
            RemoveHandler link.Progress, New ProgressEventHandler(AddressOf Export_Progress)
            Cursor.Current = prevCursor
        End Try
    End Sub
    ''' <summary>
    ''' Only progress from the link phase moves the bar. Update() repaints the control right away,
    ''' because the export runs on the UI thread.
    ''' </summary>
    Private Sub Export_Progress(ByVal sender As Object, ByVal e As ProgressEventArgs)
        If e.Phase = ExportPhase.Link Then
            progressBarControl1.Position = e.Position
            Update()
        End If
    End Sub

    ''' <summary>
    ''' Clears the table and rebuilds it from every acoustic shot block the device reports, reading
    ''' each block's shot header over the serial port. Calibration coefficients are read once, for
    ''' index 0, and used for every row's pressure and temperature.
    ''' </summary>
    Private Sub UpdateShotHeaderTable()
        Const Err_Source As String = "UpdateRecordingBlocksTable"
        Dim CalCoeffs As CalibrationCoeffients_Type = GetCoefficients(ConnectedSerialPort, 0)
        Dim scheduledSessions() As FFSHandle_Type = GetBlocks(FFSDataType_Type.ACOUSTIC_SHOT, ConnectedSerialPort)
        Dim index As Short
        Dim shotHeader As ShotHeader_Type
        Dim FirmwareVersion As UInt32
        Dim majorVersion As String
        Dim minorVersion As String
        Dim inspectionVersion As String
        Dim row As DataRow
        Dim watch As Stopwatch
        Dim fProgress As dxfrmProgress

        data.Clear()
        ' With no blocks, the table simply stays empty and no progress form is shown.
        If scheduledSessions IsNot Nothing AndAlso scheduledSessions.Length > 0 Then

            fProgress = New dxfrmProgress
            With fProgress
                .sbtnAbort.Visible = True
                .picWait.Image = My.Resources._1sr04b
                .lcProgressMessage.Text = "Acoustic Shot Header Table..."
                .lcSubMessage.Text = ""
                .pbcShowProgress.Properties.Minimum = 0
                .pbcShowProgress.Properties.Maximum = scheduledSessions.Length
                .pbcShowProgress.Position = 0
            End With
            Application.DoEvents()
            fProgress.Show(fMainForm)
            fProgress.Refresh()
            Application.DoEvents()

            watch = New Stopwatch
            With watch
                .Reset()
                .Start()
            End With

            ' BeginInit and EndInit bracket the bulk row adds so the grid is not reinitialized on
            ' each added row.
            GridControl1.BeginInit()
            For index = 0 To scheduledSessions.Length - 1
                shotHeader = ReadAcousticShotHeader(scheduledSessions(index).Value, ConnectedSerialPort)
                ' Only blocks that are completed, allocated and read cleanly become rows; skipped
                ' blocks still advance the progress bar.
                If shotHeader.Completed = True And
                        shotHeader.boolReadSuccessful = True And
                        shotHeader.Allocated = True Then
                    row = data.NewRow
                    row.Item("DATE - TIME") = shotHeader.Time.DateTime
                    row.Item("SELECTED") = False
                    row.Item("SENT") = shotHeader.Sent
                    row.Item("BLOCK ID") = shotHeader.BlockID
                    row.Item("FLAGS") = shotHeader.Flags
                    row.Item("ALLOCATED") = shotHeader.Allocated
                    row.Item("COMPLETED") = shotHeader.Completed
                    row.Item("HEADER LENGTH") = shotHeader.DataHeader.HeaderLength
                    row.Item("HEADER VERSION") = shotHeader.DataHeader.HeaderVersion
                    row.Item("COMPRESSION METHOD") = shotHeader.DataHeader.CompressionMethod
                    ' Splits the firmware word into bytes with BitConverter. The hex of bytes 3
                    ' and 2 is joined and parsed back as one hex number, which then prints in
                    ' decimal as the major part; bytes 1 and 0 print as two-digit hex. Bytes 3..0
                    ' of 01 02 03 0A give "&H0102" = 258, so the result is "258.03.0A".
                    FirmwareVersion = Val("&H" & Hex(BitConverter.GetBytes(shotHeader.DataHeader.FirmwareVersion).GetValue(3)).PadLeft(2, "0") &
                                          Hex(BitConverter.GetBytes(shotHeader.DataHeader.FirmwareVersion).GetValue(2)).PadLeft(2, "0"))
                    majorVersion = String.Format("{0:###00}", FirmwareVersion)
                    minorVersion = Hex(BitConverter.GetBytes(shotHeader.DataHeader.FirmwareVersion).GetValue(1)).PadLeft(2, "0")
                    inspectionVersion = Hex(BitConverter.GetBytes(shotHeader.DataHeader.FirmwareVersion).GetValue(0)).PadLeft(2, "0")
                    row.Item("FIRMWARE VERSION") = String.Format("{0}.{1}.{2}", majorVersion, minorVersion, inspectionVersion)
                    ' Raw integer values are scaled for display: hardware 123 becomes "1.23",
                    ' battery 3650 becomes 3.65, and sample rate is divided by 1000 as well.
                    row.Item("HARDWARE VERSION") = String.Format("{0:0.00}", shotHeader.DataHeader.HardwareVersion / 100)
                    row.Item("BATTERY VOLTAGE") = shotHeader.DataHeader.BatteryVoltage / 1000
                    ' The unit address is shown as hex, left-padded with zeros to 12 digits.
                    row.Item("UNIT ADDRESS") = Hex(shotHeader.DataHeader.UnitAddress).ToString.PadLeft(12, "0")
                    row.Item("NOTES") = shotHeader.DataHeader.Notes
                    row.Item("DATA LENGTH") = shotHeader.DataHeader.DataLength
                    row.Item("SAMPLE RATE") = shotHeader.SampleRate / 1000
                    row.Item("U.W.I.") = shotHeader.Well.UWI
                    row.Item("WELL NAME") = shotHeader.Well.Name
                    row.Item("ADC PRESSURE") = shotHeader.ADCPressure
                    row.Item("ADC TEMPERATURE") = shotHeader.ADCTemperature
                    row.Item("PRESSURE (kPag)") = CalculateGaugePressure(shotHeader.ADCPressure, shotHeader.ADCTemperature, CalCoeffs)
                    row.Item("TEMPERATURE (Celsius)") = CalculateGaugeTemperature(shotHeader.ADCTemperature, CalCoeffs)
                    data.Rows.Add(row)
                End If
                fProgress.lcProgressMessage.Text = String.Format("Building Table... Acoustic Shot {0:###,##0} of {1:###,##0}", index + 1, scheduledSessions.Length)
                fProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", watch.ElapsedMilliseconds \ 1000)
                fProgress.pbcShowProgress.Position = index + 1
                Application.DoEvents()
                ' Aborting keeps the rows read so far; the grid is still closed with EndInit
                ' below.
                If fProgress.boolAbort Then Exit For
            Next
            watch.Stop()
            GridControl1.EndInit()
            watch = Nothing

            fProgress.Close()
            fProgress.Dispose()
            GC.Collect()
        End If
    End Sub
    ''' <summary>
    ''' Reads one shot block from the device and writes it as an .S2S text file. It returns True on
    ''' success; on failure it returns False and leaves the reason in strErrorMessage. Each check is
    ''' done in order and the first failure returns at once, and the progress form is updated before
    ''' every slow device read.
    ''' </summary>
    Private Function SaveFileAsS2S(ByVal strFilePathName As String, ByVal BlockID As UShort, ByRef strErrorMessage As String, ByVal pf As dxfrmProgress, ByVal sWatch As System.Diagnostics.Stopwatch) As Boolean
        Const Err_Source As String = "SaveFileAsS2S"
        Dim boolSuccessfulWrite As Boolean = False
        Dim boolGlobalLogout As Boolean
        Dim shotHeader As ShotHeader_Type
        Dim byteFileContents() As Byte
        Dim SessionHeader As FFSHeader_Type
        Dim usIndex As Integer
        Dim strShotData As String
        Dim watch As Stopwatch = sWatch
        Dim ticks1 As Long
        Dim ticks2 As Long
        Dim ticks3 As Long

        ' The file is emptied first so a locked or unwritable path fails before any device
        ' traffic. The later write then appends to this empty file.
        If strFilePathName <> "" Then
            Try
                My.Computer.FileSystem.WriteAllText(strFilePathName, String.Empty, False)
            Catch
                strErrorMessage = String.Format("Block ID: {0:###,##0} - {1} - Unable to create/overwrite existing file... perhaps, it is already open!", BlockID, strFilePathName)
                Return False
            End Try
        Else
            strErrorMessage = String.Format("Block ID: {0:###,##0} - no file name specified!", BlockID)
            Return False
        End If

        boolGlobalLogout = False
        ' The block ID must fall below the device block count kept in settings.
        If (BlockID < 0) Or (BlockID > My.Settings.TotalDeviceBlocks - 1) Then
            strErrorMessage = String.Format("Block ID: {0:###,##0}" & _
                "There is currently no record of this Block ID!!", BlockID)
            Return False
        End If

        'Read the SessionHeader
        pf.lcProgressMessage.Text = String.Format("Reading Block Header from Block {0:###,##0}...", BlockID)
        pf.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", watch.ElapsedMilliseconds \ 1000)
        pf.Refresh()
        Application.DoEvents()
        ' The block header is checked for successful retrieval, acoustic shot data type,
        ' allocation and completion before the shot header is read.
        SessionHeader = ReadBlockHeader(BlockID, ConnectedSerialPort)
        If SessionHeader.SuccessfulHeaderRetrieval = False Then
            strErrorMessage = String.Format("Unable to retrieve header data for Block {0:###,##0}!", BlockID)
            Return False
        End If

        If (SessionHeader.DataType <> FFSDataType_Type.ACOUSTIC_SHOT) Then
            strErrorMessage = String.Format("Block {0:###,##0} does not contain Acoustic Shot data!", BlockID)
            Return False
        End If

        If SessionHeader.Allocated = False Then
            strErrorMessage = String.Format("Block {0:###,##0} has been de-Allocated!", BlockID)
            Return False
        End If

        If SessionHeader.Completed = False Then
            strErrorMessage = String.Format("Block {0:###,##0} - recording has not been completed!", BlockID)
            Return False
        End If

        'Read the shotHeader
        pf.lcProgressMessage.Text = String.Format("Reading Shot Header from Block {0:###,##0}...", BlockID)
        pf.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", watch.ElapsedMilliseconds \ 1000)
        pf.Refresh()
        Application.DoEvents()
        shotHeader = ReadAcousticShotHeader(BlockID, ConnectedSerialPort)
        If shotHeader.boolReadSuccessful = False Then
            strErrorMessage = String.Format("Block {0:###,##0} - unable to successfully retrieve Shot Header!", BlockID)
            Return False
        End If

        ' A header with no sample segments or a non-positive sample rate has nothing to decode.
        If shotHeader.TotalSampleSegments = 0 Or shotHeader.SampleRate <= 0 Then
            strErrorMessage = String.Format("Block {0:###,##0} - does not contain any valid compressed Acoustic Shot Data!", BlockID)
            Return False
        End If

        'Collect all of the 'compressed' Shot Data bytes
        pf.lcProgressMessage.Text = String.Format("Reading Shot Data from Block {0:###,##0}...", BlockID)
        pf.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", watch.ElapsedMilliseconds \ 1000)
        pf.Refresh()
        Application.DoEvents()

        ' The read counts as successful only if it sets boolGlobalLogout to True and leaves
        ' strErrorMessage empty; otherwise its own message is kept and a failure line is added.
        byteFileContents = ReadShotBlockBytes(fMainForm, shotHeader, ConnectedSerialPort, BlockID, boolGlobalLogout, strErrorMessage, False, False)
        If boolGlobalLogout = False Or strErrorMessage.Length > 0 Then
            strErrorMessage = strErrorMessage & vbCrLf & String.Format("Block {0:###,##0} - Acoustic Shot Data Retrieve Failed!", BlockID)
            Return False
        End If

        If byteFileContents Is Nothing Then
            strErrorMessage = String.Format("Block {0:###,##0} - no usable data was found!", BlockID)
            Return False
        End If
        ' The shot payload starts at offset 256 of the returned bytes and is DataLength - 252
        ' bytes long, so the buffer must hold at least DataLength + 4 bytes. For DataLength 1252,
        ' 1000 bytes are copied and at least 1256 are needed. The CLng casts keep the subtraction
        ' from going wrong on unsigned types.
        If shotHeader.DataHeader.DataLength < 252 OrElse byteFileContents.Length < 256 OrElse _
                CLng(shotHeader.DataHeader.DataLength) - 252 > CLng(byteFileContents.Length) - 256 Then
            strErrorMessage = String.Format("Block {0:###,##0} - no usable data was found!", BlockID)
            Return False
        End If
        Dim byteShotData(-1) As Byte
        ReDim byteShotData(shotHeader.DataHeader.DataLength - 252 - 1)
        Array.Copy(byteFileContents, 256, byteShotData, 0, shotHeader.DataHeader.DataLength - 252)

        'Parse the Acoustic Shot data...
        Dim intShotSamples() As Integer
        ' Nothing from the parser means the compressed data gave no samples.
        intShotSamples = ParseAcousticShotData(shotHeader, byteShotData)
        If intShotSamples Is Nothing Then
            strErrorMessage = String.Format("Block {0:###,##0} - no usable samples found!", BlockID)
            Return False
        End If

        'Save to S2S file... ASCII txt
        Try
            pf.lcProgressMessage.Text = String.Format("Saving .S2S file using data from Block {0:###,##0}...", BlockID)
            pf.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", watch.ElapsedMilliseconds \ 1000)
            pf.Refresh()
            Application.DoEvents()

            ticks1 = watch.ElapsedMilliseconds

            ' The file is plain text: a "Start of Shot" line, the sample rate divided by 1000 with
            ' three decimals, the start time, one integer sample per line, and a closing "End of
            ' Shot" line.
            strShotData = "Start of Shot" & vbCrLf
            strShotData = strShotData & String.Format("Sample Rate, {0:0.000}", shotHeader.SampleRate / 1000) & vbCrLf
            strShotData = strShotData & String.Format("Shot start time: {0:ddd MMM  dd  hh:mm:ss yyyy}", shotHeader.Time.DateTime) & vbCrLf
            ' The loop counter is Integer, so it covers every index of the sample array.
            For usIndex = 0 To intShotSamples.Length - 1
                strShotData = strShotData & intShotSamples.GetValue(usIndex).ToString & vbCrLf
            Next
            strShotData = strShotData & "End of Shot" & vbCrLf

            ticks2 = watch.ElapsedMilliseconds

            ' Append mode writes into the file that was emptied at the start.
            My.Computer.FileSystem.WriteAllText(strFilePathName, strShotData, True)

            ticks3 = watch.ElapsedMilliseconds
        Catch
            strErrorMessage = strErrorMessage & vbCrLf & String.Format("Block {0:###,##0} - unable to save .S2S file!", BlockID)
            Return False
        End Try

        watch = Nothing

        'Successful save...
        Return True

    End Function
    ''' <summary>
    ''' Sets SELECTED on every data row to match the chosen option: none, all, unsent only, or sent
    ''' only. Sent-only and unsent-only also clear the rows that don't match.
    ''' </summary>
    Private Sub cbEditSelectShots_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEditSelectShots.SelectedIndexChanged
        Dim i As Integer
        Dim drShot As DataRow

        ' Resetting SelectedIndex to -1 at the end fires this handler again; this guard makes that
        ' call do nothing.
        If Me.cbEditSelectShots.SelectedIndex < 0 Then Exit Sub
        GridView1.BeginDataUpdate()
        Select Case Me.cbEditSelectShots.Properties.Items.Item(Me.cbEditSelectShots.SelectedIndex)
            Case "None"
                For i = 0 To GridView1.DataRowCount - 1
                    If GridView1.IsDataRow(i) = True Then
                        drShot = GridView1.GetDataRow(i)
                        drShot.Item("SELECTED") = False
                    End If
                Next
            Case "All"
                For i = 0 To GridView1.DataRowCount - 1
                    If GridView1.IsDataRow(i) = True Then
                        drShot = GridView1.GetDataRow(i)
                        drShot.Item("SELECTED") = True
                    End If
                Next
            Case "All Unsent Shots"
                For i = 0 To GridView1.DataRowCount - 1
                    If GridView1.IsDataRow(i) = True Then
                        drShot = GridView1.GetDataRow(i)
                        If drShot.Item("SENT") = True Then
                            drShot.Item("SELECTED") = False
                        Else
                            drShot.Item("SELECTED") = True
                        End If
                    End If
                Next
            Case "All Sent Shots"
                For i = 0 To GridView1.DataRowCount - 1
                    If GridView1.IsDataRow(i) = True Then
                        drShot = GridView1.GetDataRow(i)
                        If drShot.Item("SENT") = True Then
                            drShot.Item("SELECTED") = True
                        Else
                            drShot.Item("SELECTED") = False
                        End If
                    End If
                Next
        End Select
        GridView1.EndDataUpdate()

        ' Clearing the choice lets the user pick the same option again and still raise the event,
        ' for example to reselect after SENT values change.
        Me.cbEditSelectShots.SelectedIndex = -1
    End Sub

End Class
