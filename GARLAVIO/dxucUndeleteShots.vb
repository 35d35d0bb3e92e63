' Lists acoustic-shot blocks on a serially connected device that are completed but no longer
' allocated. The user ticks rows and can save each ticked shot to an .nrt file, optionally
' collecting the files into a ZIP archive that is verified before the originals are recycled. A
' scan reads every block header through the shared serial port into a DataTable bound to a
' DevExpress grid. SELECTED is the only user-editable column, and it drives both the selection
' shortcuts and the save loop. Saving marks each shot SENT on the device and in the table. Layout
' persistence, .xls export and a per-column formatting toolbar complete the control.
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraExport
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports C1.C1Zip

Public Class dxucUndeleteShots

    ''' <summary>
    ''' Kept from the constructor. Every device call in this control receives this port, including
    ''' block and shot header reads, coefficient and personalization reads, shot saves and SENT flag
    ''' writes.
    ''' </summary>
    Private ConnectedSerialPort As System.IO.Ports.SerialPort
    Private StatusInfo As FFSReadResponse_Type
    ''' <summary>
    ''' Owning form. It is hidden while scans and saves run, owns the message boxes and dialogs, and
    ''' receives the change-folder choice. It must be assigned before the scan or save buttons are
    ''' used, or those handlers fail on Nothing.
    ''' </summary>
    Friend fMainForm As dxfrmCommunications

#Region "Initialization Routines"

    ''' <summary>
    ''' InitData must run before InitGridColumns, because the grid binds to the table InitData
    ''' builds and creates its columns from it.
    ''' </summary>
    Sub New(ByRef thisSerialPort As System.IO.Ports.SerialPort)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.ConnectedSerialPort = thisSerialPort

        InitData()
        data.Clear()


        InitGridColumns()
        ' Set after InitGridColumns so the SELECTED checkbox stays editable whichever branch ran
        ' there, including when a saved layout was restored.
        GridView1.Columns("SELECTED").OptionsColumn.AllowEdit = True

    End Sub

#End Region

    ''' <summary>
    ''' Backing table for the grid. InitData replaces this initial instance, so the grid is bound to
    ''' the InitData table, and rows are only added by UpdateShotHeaderTable.
    ''' </summary>
    Private data As New Data.DataTable()

    Private Sub InitData()
        ' Column order here sets the default grid order. Column 0, DATE - TIME, carries the footer
        ' count set in InitGridColumns. Only SELECTED is created writable; SENT is unlocked only
        ' temporarily by the save handler.
        data = New Data.DataTable("ColumnsTable")
        data.BeginInit()

        AddColumn(data, "DATE - TIME", GetType(DateTime), True)
        AddColumn(data, "SELECTED", GetType(Boolean), False)
        AddColumn(data, "SENT", GetType(Boolean), True)
        AddColumn(data, "BLOCK ID", GetType(UInt16), True)
        AddColumn(data, "FLAGS", GetType(UInt16), True)
        AddColumn(data, "ALLOCATED", GetType(Boolean), True)
        AddColumn(data, "COMPLETED", GetType(Boolean), True)
        AddColumn(data, "HEADER LENGTH", GetType(UInt16), True)
        AddColumn(data, "HEADER VERSION", GetType(UInt16), True)
        AddColumn(data, "COMPRESSION METHOD", GetType(Byte), True)
        AddColumn(data, "FIRMWARE VERSION", GetType(String), True)
        AddColumn(data, "HARDWARE VERSION", GetType(String), True)
        AddColumn(data, "BATTERY VOLTAGE", GetType(Single), True)
        AddColumn(data, "UNIT ADDRESS", GetType(String), True)
        AddColumn(data, "NOTES", GetType(String), True)
        AddColumn(data, "DATA LENGTH", GetType(UInt16), True)
        AddColumn(data, "SAMPLE RATE", GetType(Single), True)
        AddColumn(data, "U.W.I.", GetType(String), True)
        AddColumn(data, "WELL NAME", GetType(String), True)
        AddColumn(data, "ADC PRESSURE", GetType(Int32), True)
        AddColumn(data, "ADC TEMPERATURE", GetType(Int32), True)
        AddColumn(data, "PRESSURE (kPag)", GetType(Double), True)
        AddColumn(data, "TEMPERATURE (Celsius)", GetType(Double), True)
        data.EndInit()
    End Sub

    ''' <summary>
    ''' Convenience overload that creates a writable column.
    ''' </summary>
    Private Sub AddColumn(ByVal data As Data.DataTable, ByVal name As String, ByVal type As System.Type)
        AddColumn(data, name, type, False)
    End Sub

    ''' <summary>
    ''' The caption equals the field name. ro sets DataColumn.ReadOnly, which blocks writes through
    ''' the DataRow indexer as well as through the grid.
    ''' </summary>
    Private Sub AddColumn(ByVal data As Data.DataTable, ByVal name As String, ByVal type As System.Type, ByVal ro As Boolean)
        Dim column As New Data.DataColumn(name, type)
        column.Caption = name
        column.ReadOnly = ro
        data.Columns.Add(column)
    End Sub

    ''' <summary>
    ''' Binds the grid, then either restores the saved layout or builds the default look and saves
    ''' it to the layout file. The default branch therefore normally runs only until that file first
    ''' exists.
    ''' </summary>
    Private Sub InitGridColumns()
        Me.GridControl1.DataSource = data
        ' PopulateColumns makes one grid column per table column, which the name-based column
        ' lookups below rely on.
        Me.GridControl1.DefaultView.PopulateColumns()

        Dim strGridLayout As String = ""

        ' RestoreLayoutFromXml reads whatever DoesLayoutFileExist leaves in strGridLayout, which
        ' is passed in empty and by reference.
        If DoesLayoutFileExist("Comm_DeallocatedShotsTable.xml", strGridLayout) Then

            ' ForceInitialize makes the grid build its view before a layout is applied to it.
            GridControl1.ForceInitialize()
            GridControl1.MainView.RestoreLayoutFromXml(strGridLayout)

        Else

            Me.GridView1.OptionsView.ShowFooter = True
            ' Puts a count summary in the footer of the first column. With 12 rows it shows
            ' "Total: 12 records".
            Me.GridView1.Columns(0).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
            Me.GridView1.Columns(0).SummaryItem.FieldName = "BLOCK ID"
            Me.GridView1.Columns(0).SummaryItem.DisplayFormat = "Total: {0} records"

            Me.GridView1.Columns("SELECTED").Width = 100
            Me.GridView1.Columns("DATE - TIME").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            Me.GridView1.Columns("DATE - TIME").DisplayFormat.FormatString = "  {0:yyyy-MMM-dd  HH:mm:ss}"
            Me.GridView1.Columns("DATE - TIME").Width = 150
            Me.GridView1.Columns("BLOCK ID").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            ' Each numeric format adds two spaces on both sides and groups thousands. For example,
            ' 1234 shows as "  1,234  " and a battery value of 3.65 shows as "  3.6500  ".
            Me.GridView1.Columns("BLOCK ID").DisplayFormat.FormatString = "  {0:###,###,##0}  "
            Me.GridView1.Columns("HEADER LENGTH").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.GridView1.Columns("HEADER LENGTH").DisplayFormat.FormatString = "  {0:###,###,##0}  "
            Me.GridView1.Columns("BATTERY VOLTAGE").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.GridView1.Columns("BATTERY VOLTAGE").DisplayFormat.FormatString = "  {0:###,###,##0.0000}  "
            Me.GridView1.Columns("NOTES").Width = 200
            Me.GridView1.Columns("DATA LENGTH").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.GridView1.Columns("DATA LENGTH").DisplayFormat.FormatString = "  {0:###,###,##0}  "
            Me.GridView1.Columns("SAMPLE RATE").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.GridView1.Columns("SAMPLE RATE").DisplayFormat.FormatString = "  {0:###,###,##0.000}  "
            Me.GridView1.Columns("ADC PRESSURE").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.GridView1.Columns("ADC PRESSURE").DisplayFormat.FormatString = "  {0:###,###,##0}  "
            Me.GridView1.Columns("ADC TEMPERATURE").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.GridView1.Columns("ADC TEMPERATURE").DisplayFormat.FormatString = "  {0:###,###,##0}  "
            Me.GridView1.Columns("PRESSURE (kPag)").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.GridView1.Columns("PRESSURE (kPag)").DisplayFormat.FormatString = "  {0:###,###,##0.00}  "
            Me.GridView1.Columns("TEMPERATURE (Celsius)").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.GridView1.Columns("TEMPERATURE (Celsius)").DisplayFormat.FormatString = "  {0:###,###,##0.0}  "

            Me.GridView1.BestFitColumns()

            Dim intLoop As Short

            ' Alignment pass. SELECTED is centred and stays editable, and the three flag columns
            ' are centred. Other columns follow their format type. Any column left without a
            ' format, such as FLAGS, COMPRESSION METHOD or the text columns, gets a padded custom
            ' format and left alignment. Every column except SELECTED is then locked against
            ' editing.
            For intLoop = 0 To Me.GridView1.Columns.Count - 1
                ' SELECTED is identified here by the generated column Name rather than the field
                ' name, matching the check in GridView1_CellValueChanging.
                If Me.GridView1.Columns(intLoop).Name = "colSELECTED" Then

                    Me.GridView1.Columns(intLoop).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    Me.GridView1.Columns(intLoop).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                Else
                    If Me.GridView1.Columns(intLoop).FieldName = "SENT" Or _
                        Me.GridView1.Columns(intLoop).FieldName = "ALLOCATED" Or _
                        Me.GridView1.Columns(intLoop).FieldName = "COMPLETED" Then

                        Me.GridView1.Columns(intLoop).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Me.GridView1.Columns(intLoop).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    Else
                        Select Case Me.GridView1.Columns(intLoop).DisplayFormat.FormatType
                            Case DevExpress.Utils.FormatType.DateTime
                                Me.GridView1.Columns(intLoop).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                                Me.GridView1.Columns(intLoop).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                            Case DevExpress.Utils.FormatType.Numeric
                                Me.GridView1.Columns(intLoop).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                                Me.GridView1.Columns(intLoop).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                            Case Else
                                Me.GridView1.Columns(intLoop).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
                                Me.GridView1.Columns(intLoop).DisplayFormat.FormatString = "  {0}  "
                                Me.GridView1.Columns(intLoop).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Near
                                Me.GridView1.Columns(intLoop).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Near
                        End Select
                    End If

                    Me.GridView1.Columns(intLoop).OptionsColumn.AllowEdit = False
                End If

                ' Every caption gets two spaces on each side, so BLOCK ID shows as "  BLOCK ID  ".
                Me.GridView1.Columns(intLoop).Caption = "  " & Me.GridView1.Columns(intLoop).FieldName & "  "
            Next

            ' After this, only DATE - TIME, SELECTED, SENT, BLOCK ID, BATTERY VOLTAGE and WELL
            ' NAME remain visible. Hidden columns keep their data in the table.
            HideColumns(Me.GridView1)

            Dim strSavePath As String

            ' An empty result is treated as failure. Otherwise the file name is appended directly,
            ' so the returned folder path is expected to end with a separator.
            strSavePath = DoesFolderExist("\Layouts")

            If strSavePath.Length > 0 Then
                strSavePath += "Comm_DeallocatedShotsTable.xml"

                Try
                    ' Saving here makes this freshly built look the layout restored by later
                    ' constructions.
                    GridControl1.MainView.SaveLayoutToXml(strSavePath)
                Catch ex As Exception
                    XtraMessageBox.Show(Me, ex.Message & vbCrLf & vbCrLf, "Unable to save default table layout!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                XtraMessageBox.Show(Me, "An error occurred - you will not be able to restore the grid layout to the default value." & vbCrLf & vbCrLf, _
                                                        "Unable to save default table layout!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End If

    End Sub

    Private Sub HideColumns(ByVal gv As DevExpress.XtraGrid.Views.Grid.GridView)

        gv.Columns("FLAGS").Visible = False
        gv.Columns("ALLOCATED").Visible = False
        gv.Columns("COMPLETED").Visible = False
        gv.Columns("HEADER LENGTH").Visible = False
        gv.Columns("HEADER VERSION").Visible = False
        gv.Columns("COMPRESSION METHOD").Visible = False
        gv.Columns("FIRMWARE VERSION").Visible = False
        gv.Columns("HARDWARE VERSION").Visible = False
        gv.Columns("UNIT ADDRESS").Visible = False
        gv.Columns("NOTES").Visible = False
        gv.Columns("DATA LENGTH").Visible = False
        gv.Columns("SAMPLE RATE").Visible = False
        gv.Columns("U.W.I.").Visible = False
        gv.Columns("ADC PRESSURE").Visible = False
        gv.Columns("ADC TEMPERATURE").Visible = False
        gv.Columns("PRESSURE (kPag)").Visible = False
        gv.Columns("TEMPERATURE (Celsius)").Visible = False

    End Sub

    ''' <summary>
    ''' Rescans the device. The main form stays hidden until UpdateShotHeaderTable returns, which
    ''' happens only after its progress form is closed.
    ''' </summary>
    Private Sub sbtnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnGo.Click
        fMainForm.Visible = False

        UpdateShotHeaderTable()

        fMainForm.Visible = True
    End Sub

    ''' <summary>
    ''' Exports the grid view to .xls. The suggested name is the BluetoothAddressS2S setting plus
    ''' "_Deallocated_Shots_Table", after trimming in ShowSaveFileDialog. A cancelled dialog yields
    ''' an empty path and skips the export. Any exception from exporting is reported as a file that
    ''' may already be open.
    ''' </summary>
    Private Sub sbExportToXLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtExportToXLS.Click
        Me.progressBarControl1.Visible = True

        Dim strFilePathName As String

        strFilePathName = ShowSaveFileDialog("Microsoft Excel Document", "Microsoft Excel|*.xls", My.Settings.BluetoothAddressS2S & "_Deallocated_Shots_Table")

        If strFilePathName <> "" Then
            Try
                ExportTo(New ExportXlsProvider(strFilePathName))
                ' OpenFile also resets the progress bar position to 0.
                OpenFile(strFilePathName)
            Catch
                XtraMessageBox.Show(Me.fMainForm, "Unable to access file... perhaps, it is already open.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        Me.progressBarControl1.Visible = False
    End Sub

    ''' <summary>
    ''' Asks first, then launches the file with the shell Open verb, so whatever application is
    ''' registered for the file type opens it. A failure to start is shown in a message rather than
    ''' thrown. The progress bar is reset whether or not the user opens the file.
    ''' </summary>
    Private Sub OpenFile(ByVal fileName As String)
        If XtraMessageBox.Show("Do you want to open this file?", "Export To...", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            Try
                Dim objProcess As Process = New Process()
                objProcess.StartInfo.FileName = fileName
                objProcess.StartInfo.Verb = "Open"
                objProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                objProcess.Start()
            Catch
                XtraMessageBox.Show(Me.fMainForm, "Cannot find an application on your system suitable for opening the file with exported data.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        Me.progressBarControl1.Position = 0
    End Sub

    ''' <summary>
    ''' Returns the chosen path, or an empty string when the dialog is cancelled. Callers use the
    ''' empty string as the no-file signal.
    ''' </summary>
    Private Function ShowSaveFileDialog(ByVal title As String, ByVal filter As String, ByVal strDefaultFileName As String) As String
        Dim sfd As New SaveFileDialog()
        Dim strFileName As String
        Dim intChPos As Integer

        strFileName = strDefaultFileName

        ' Keeps only the text after the last dot, so "a.b_Table" becomes "b_Table". With no dot,
        ' LastIndexOf gives -1, intChPos becomes 0 and the name is kept whole.
        intChPos = strFileName.LastIndexOf(".") + 1

        If intChPos > 0 Then strFileName = strFileName.Substring(intChPos, strFileName.Length - intChPos)

        sfd.Title = "Export To " & title
        sfd.FileName = strFileName
        sfd.Filter = filter
        If sfd.ShowDialog() = DialogResult.OK Then
            Return sfd.FileName
        End If

        Return ""
    End Function

    ''' <summary>
    ''' Shows a wait cursor and exports the view through the given provider. In every case it then
    ''' disposes the provider, detaches the progress handler and restores the previous cursor.
    ''' Exceptions still reach the caller, which reports them.
    ''' </summary>
    Private Sub ExportTo(ByVal provider As IExportProvider)
        Dim prevCursor As System.Windows.Forms.Cursor

        prevCursor = System.Windows.Forms.Cursor.Current
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Refresh repaints the form before the blocking export starts.
        Me.FindForm().Refresh()

        Dim link As DevExpress.XtraGrid.Export.BaseExportLink = GridView1.CreateExportLink(provider)
        ' ExpandAll is turned off on the grid export link, so group rows are not all forced open
        ' in the output.
        TryCast(link, DevExpress.XtraGrid.Export.GridViewExportLink).ExpandAll = False
        AddHandler link.Progress, AddressOf Export_Progress
        ' Raw cell values are exported rather than display text, so the padded format strings set
        ' above do not reach the file.
        link.ExportCellsAsDisplayText = False
        Try
            link.ExportTo(True)
        Finally
            provider.Dispose()
            RemoveHandler link.Progress, AddressOf Export_Progress

            System.Windows.Forms.Cursor.Current = prevCursor
        End Try
    End Sub

    ''' <summary>
    ''' Only the Link phase moves the bar. Update repaints immediately because the UI thread is busy
    ''' with the export.
    ''' </summary>
    Private Sub Export_Progress(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Export.ProgressEventArgs)
        If e.Phase = DevExpress.XtraGrid.Export.ExportPhase.Link Then
            progressBarControl1.Position = e.Position
            Me.Update()
        End If
    End Sub

    Private Sub cbEditSelectShots_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEditSelectShots.SelectedIndexChanged
        Dim intRowLoop As Integer
        Dim currentRow As DataRow

        ' Setting SelectedIndex to -1 at the end re-enters this handler, and the >= 0 test makes
        ' that re-entry do nothing.
        If cbEditSelectShots.SelectedIndex >= 0 Then

            GridView1.BeginDataUpdate()
            ' Each case walks row handles 0 to DataRowCount - 1, which are the data rows the view
            ' currently shows after filtering. Rows hidden by a filter keep their SELECTED value.
            ' "All Unsent Shots" ticks rows whose SENT is False and clears the rest; "All Sent
            ' Shots" does the opposite. BeginDataUpdate and EndDataUpdate bracket the changes so
            ' the grid refreshes once.
            Select Case cbEditSelectShots.Properties.Items.Item(cbEditSelectShots.SelectedIndex)
                Case "None"
                    For intRowLoop = 0 To GridView1.DataRowCount - 1
                        If GridView1.IsDataRow(intRowLoop) Then
                            currentRow = GridView1.GetDataRow(intRowLoop)
                            currentRow("SELECTED") = False
                        End If
                    Next

                Case "All"
                    For intRowLoop = 0 To GridView1.DataRowCount - 1
                        If GridView1.IsDataRow(intRowLoop) Then
                            currentRow = GridView1.GetDataRow(intRowLoop)
                            currentRow("SELECTED") = True
                        End If
                    Next

                Case "All Unsent Shots"
                    For intRowLoop = 0 To GridView1.DataRowCount - 1
                        If GridView1.IsDataRow(intRowLoop) Then
                            currentRow = GridView1.GetDataRow(intRowLoop)
                            If currentRow("SENT") = True Then
                                currentRow("SELECTED") = False
                            Else
                                currentRow("SELECTED") = True
                            End If
                        End If
                    Next

                Case "All Sent Shots"
                    For intRowLoop = 0 To GridView1.DataRowCount - 1
                        If GridView1.IsDataRow(intRowLoop) Then
                            currentRow = GridView1.GetDataRow(intRowLoop)
                            If currentRow("SENT") = True Then
                                currentRow("SELECTED") = True
                            Else
                                currentRow("SELECTED") = False
                            End If
                        End If
                    Next

            End Select
            GridView1.EndDataUpdate()

            ' Clearing the choice lets the same option be picked again and still raise
            ' SelectedIndexChanged.
            cbEditSelectShots.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Writes one shot block as a text file. It first checks that the file is writable, that the
    ''' block ID is in range, and that the block is an allocated, completed acoustic shot. The shot
    ''' header must also read successfully, with a nonzero segment count and a positive sample rate,
    ''' before the samples are read and parsed. Every failure returns False with strErrorMessage
    ''' set. pf and sWatch only feed the progress messages.
    ''' </summary>
    Private Function SaveFileAsS2S(ByVal strFilePathName As String, ByVal BlockID As UInt16, ByRef strErrorMessage As String, ByVal pf As dxfrmProgress, ByVal sWatch As Stopwatch) As Boolean
        SaveFileAsS2S = False

        Dim watch As Stopwatch
        watch = sWatch

        If strFilePathName <> "" Then
            Try
                ' Emptying the file first proves it can be written before any serial traffic, and
                ' lets the final write append to an empty file.
                My.Computer.FileSystem.WriteAllText(strFilePathName, String.Empty, False)
            Catch
                strErrorMessage = String.Format("Block ID: {0:###,##0} - {1} - Unable to create/overwrite existing file... perhaps, it is already open!", BlockID, strFilePathName)
                Return False
            End Try
        Else
            strErrorMessage = String.Format("Block ID: {0:###,##0} - no file name specified!", BlockID)
            Return False
        End If

        Dim blnSuccess As Boolean
        Dim bytReadBlock() As Byte
        Dim FFSBlockHeader As FFSHeader_Type
        Dim PacketData() As Byte
        Dim ShotHeader As ShotHeader_Type
        Dim Samples As Integer()

        blnSuccess = False

        ' Valid IDs run from 0 to TotalDeviceBlocks - 1. With 100 blocks, 99 is the last ID
        ' accepted.
        If BlockID < 0 Or BlockID > My.Settings.TotalDeviceBlocks - 1 Then
            strErrorMessage = String.Format("Block ID: {0:###,##0}There is currently no record of this Block ID!!", BlockID)
            Return False
        End If

        pf.lcProgressMessage.Text = String.Format("Reading Block Header from Block {0:###,##0}...", BlockID)
        pf.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", watch.ElapsedMilliseconds \ 1000)
        pf.Refresh()
        ' DoEvents lets the progress form repaint before the blocking serial read.
        Application.DoEvents()
        FFSBlockHeader = ReadBlockHeader(BlockID, Me.ConnectedSerialPort)

        If FFSBlockHeader.SuccessfulHeaderRetrieval = False Then
            strErrorMessage = String.Format("Unable to retrieve header data for Block {0:###,##0}!", BlockID)
            Return False
        End If

        If FFSBlockHeader.DataType <> FFSDataType_Type.ACOUSTIC_SHOT Then
            strErrorMessage = String.Format("Block {0:###,##0} does not contain Acoustic Shot data!", BlockID)
            Return False
        End If

        If FFSBlockHeader.Allocated = False Then
            strErrorMessage = String.Format("Block {0:###,##0} has been de-Allocated!", BlockID)
            Return False
        End If

        If FFSBlockHeader.Completed = False Then
            strErrorMessage = String.Format("Block {0:###,##0} - recording has not been completed!", BlockID)
            Return False
        End If

        pf.lcProgressMessage.Text = String.Format("Reading Shot Header from Block {0:###,##0}...", BlockID)
        pf.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", watch.ElapsedMilliseconds \ 1000)
        pf.Refresh()
        Application.DoEvents()
        ShotHeader = ReadAcousticShotHeader(BlockID, Me.ConnectedSerialPort)

        If ShotHeader.boolReadSuccessful = False Then
            strErrorMessage = String.Format("Block {0:###,##0} - unable to successfully retrieve Shot Header!", BlockID)
            Return False
        End If

        If ShotHeader.TotalSampleSegments = 0 Or ShotHeader.SampleRate <= 0 Then
            strErrorMessage = String.Format("Block {0:###,##0} - does not contain any valid compressed Acoustic Shot Data!", BlockID)
            Return False
        End If

        pf.lcProgressMessage.Text = String.Format("Reading Shot Data from Block {0:###,##0}...", BlockID)
        pf.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", watch.ElapsedMilliseconds \ 1000)
        pf.Refresh()
        Application.DoEvents()
        ' ReadShotBlockBytes reports through both blnSuccess and strErrorMessage. A False flag or
        ' any message text counts as failure, and the message is extended rather than replaced.
        bytReadBlock = ReadShotBlockBytes(Me.fMainForm, ShotHeader, Me.ConnectedSerialPort, BlockID, blnSuccess, strErrorMessage, False, False)

        If blnSuccess = False Or strErrorMessage.Length > 0 Then
            strErrorMessage &= vbCr & vbLf & String.Format("Block {0:###,##0} - Acoustic Shot Data Retrieve Failed!", BlockID)
            Return False
        End If

        If IsArray(bytReadBlock) = False Then
            strErrorMessage = String.Format("Block {0:###,##0} - no usable data was found!", BlockID)
            Return False
        End If


        Erase PacketData
        ' The payload is DataLength - 252 bytes taken from offset 256 of the read block. For a
        ' DataLength of 1252, that is 1000 bytes: source indices 256 to 1255, placed at 0 to 999.
        ReDim PacketData(ShotHeader.DataHeader.DataLength - 252UI - 1)
        Array.Copy(bytReadBlock, 256L, PacketData, 0L, CLng(ShotHeader.DataHeader.DataLength - 252UI))

        ' ParseAcousticShotData decodes the payload using the shot header. A result that is not an
        ' array is reported as having no usable samples.
        Samples = ParseAcousticShotData(ShotHeader, PacketData)

        If IsArray(Samples) = False Then
            strErrorMessage = String.Format("Block {0:###,##0} - no usable samples found!", BlockID)
            Return False
        End If

        Try
            pf.lcProgressMessage.Text = String.Format("Saving .S2S file using data from Block {0:###,##0}...", BlockID)
            pf.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", watch.ElapsedMilliseconds \ 1000)
            pf.Refresh()
            Application.DoEvents()

            Dim lngReadStart As Long
            Dim lngReadStop As Long
            Dim lngWriteEnd As Long
            lngReadStart = watch.ElapsedMilliseconds
            Dim strData As String
            Dim intSampleLoop As UInt16

            ' Text layout, with every line ending in CRLF: a "Start of Shot" line; the sample rate
            ' divided by 1000 with three decimals (4000 gives "Sample Rate, 4.000"); the shot
            ' start time; one sample per line; and an "End of Shot" line.
            strData = "Start of Shot" & vbCrLf
            strData &= String.Format("Sample Rate, {0:0.000}", ShotHeader.SampleRate / 1000.0) & vbCrLf
            strData &= String.Format("Shot start time: {0:ddd MMM  dd  hh:mm:ss yyyy}", ShotHeader.Time.DateTime) & vbCrLf
            For intSampleLoop = 0 To Samples.Length - 1
                strData &= Samples(intSampleLoop).ToString & vbCrLf
            Next
            strData &= "End of Shot" & vbCrLf
            lngReadStop = watch.ElapsedMilliseconds
            ' Appends to the file emptied at the start, so the file ends up holding exactly
            ' strData. A failure while building or writing the text adds to the message and
            ' returns False.
            My.Computer.FileSystem.WriteAllText(strFilePathName, strData, True)
            lngWriteEnd = watch.ElapsedMilliseconds

        Catch
            strErrorMessage &= vbCr & vbLf & String.Format("Block {0:###,##0} - unable to save .S2S file!", BlockID)
            Return False
        End Try

        watch = Nothing
        Return True
    End Function

#Region "Get Undeletable Shots"

    ''' <summary>
    ''' Rebuilds the table from the header of every block, from 0 to TotalDeviceBlocks - 1. A block
    ''' becomes a row only if its block header reads successfully, is ACOUSTIC_SHOT, is Completed
    ''' and is not Allocated. Its shot header must then also read successfully with the same
    ''' Completed and not-Allocated state. Old rows are cleared first, so an aborted scan leaves
    ''' only the rows found up to that point.
    ''' </summary>
    Private Sub UpdateShotHeaderTable()
        Dim intSystemTimeOffset As Int16
        Dim Coefficients As CalibrationCoeffients_Type

        ' Coefficients are read once, before the loop, and turn each shot's raw ADC readings into
        ' the pressure and temperature columns.
        Coefficients = GetCoefficients(ConnectedSerialPort, intSystemTimeOffset)
        data.Clear()

        Dim pf As dxfrmProgress

        Dim ShotHeader As ShotHeader_Type
        Dim strBuild As String
        Dim primaryVersion As UInt32
        Dim xx As String
        Dim yy As String

        Dim watch As New Stopwatch
        Dim FFSBlockHeader As FFSHeader_Type
        Dim intTotalShots As UInt16
        Dim i As UInt16

        ' The progress form is shown modeless so the loop keeps running, and its boolAbort is
        ' polled after each block. The bar's maximum equals the block count, so position i + 1
        ' reaches it at the last block.
        pf = New dxfrmProgress()
        pf.sbtnAbort.Visible = True

        pf.picWait.Image = My.Resources._1sr04b
        pf.lcProgressMessage.Text = "Previously Erased Acoustic Shots..."
        pf.lcSubMessage.Text = ""
        pf.pbcShowProgress.Properties.Minimum = 0
        pf.pbcShowProgress.Properties.Maximum = My.Settings.TotalDeviceBlocks
        pf.pbcShowProgress.Position = 0
        Application.DoEvents()

        pf.Show(Me.fMainForm)
        pf.Refresh()
        Application.DoEvents()

        With watch
            .Reset()
            .Start()
            ' BeginInit and EndInit on the grid bracket the whole scan while rows are added to the
            ' bound table.
            Me.GridControl1.BeginInit()
            intTotalShots = 0

            For i = 0 To CInt(My.Settings.TotalDeviceBlocks - 1)
                FFSBlockHeader = ReadBlockHeader(i, ConnectedSerialPort)
                If FFSBlockHeader.SuccessfulHeaderRetrieval = True Then
                    If FFSBlockHeader.DataType = FFSDataType_Type.ACOUSTIC_SHOT Then
                        If FFSBlockHeader.Completed = True And FFSBlockHeader.Allocated = False Then

                            ShotHeader = ReadAcousticShotHeader(i, ConnectedSerialPort)
                            ' The shot header is read only for blocks that pass the block-header
                            ' checks, which saves serial round trips. Its own flags must agree
                            ' with the block header.
                            If ShotHeader.Completed = True And ShotHeader.boolReadSuccessful And ShotHeader.Allocated = False Then

                                Dim dr As DataRow
                                dr = data.NewRow()

                                dr("DATE - TIME") = ShotHeader.Time.DateTime
                                dr("SELECTED") = False
                                dr("SENT") = ShotHeader.Sent
                                dr("BLOCK ID") = ShotHeader.BlockID
                                dr("FLAGS") = ShotHeader.Flags
                                dr("ALLOCATED") = ShotHeader.Allocated
                                dr("COMPLETED") = ShotHeader.Completed
                                dr("HEADER LENGTH") = ShotHeader.DataHeader.HeaderLength
                                dr("HEADER VERSION") = ShotHeader.DataHeader.HeaderVersion
                                dr("COMPRESSION METHOD") = ShotHeader.DataHeader.CompressionMethod

                                ' FirmwareVersion is split into bytes with BitConverter, least
                                ' significant byte first on a little-endian machine. Bytes 3 and 2
                                ' form a 16-bit number shown in decimal with at least two digits;
                                ' bytes 1 and 0 are shown as two hex digits each. For the
                                ' four-byte value &H0001020A, the bytes are 0A, 02, 01, 00, giving
                                ' "01.02.0A".
                                primaryVersion = Val("&H" & Hex(BitConverter.GetBytes(ShotHeader.DataHeader.FirmwareVersion)(3)).PadLeft(2, Char.Parse("0")) & Hex(BitConverter.GetBytes(ShotHeader.DataHeader.FirmwareVersion)(2)).PadLeft(2, Char.Parse("0")))
                                strBuild = String.Format("{0:###00}", primaryVersion)
                                yy = Hex(BitConverter.GetBytes(ShotHeader.DataHeader.FirmwareVersion)(1)).PadLeft(2, Char.Parse("0"))
                                xx = Hex(BitConverter.GetBytes(ShotHeader.DataHeader.FirmwareVersion)(0)).PadLeft(2, Char.Parse("0"))
                                dr("FIRMWARE VERSION") = String.Format("{0}.{1}.{2}", strBuild, yy, xx)
                                ' Scaled values: a hardware value of 123 shows as "1.23", a
                                ' battery value of 3650 as 3.65, and a sample rate of 4000 as 4.
                                ' The unit address is shown as hex padded to 12 digits, so &HABC
                                ' becomes "000000000ABC".
                                dr("HARDWARE VERSION") = String.Format("{0:0.00}", ShotHeader.DataHeader.HardwareVersion / 100.0)
                                dr("BATTERY VOLTAGE") = ShotHeader.DataHeader.BatteryVoltage / 1000.0
                                dr("UNIT ADDRESS") = Hex(ShotHeader.DataHeader.UnitAddress).ToString.PadLeft(12, "0")
                                dr("NOTES") = ShotHeader.DataHeader.Notes
                                dr("DATA LENGTH") = ShotHeader.DataHeader.DataLength
                                dr("SAMPLE RATE") = ShotHeader.SampleRate / 1000.0
                                dr("U.W.I.") = ShotHeader.Well.UWI
                                dr("WELL NAME") = ShotHeader.Well.Name
                                dr("ADC PRESSURE") = ShotHeader.ADCPressure
                                dr("ADC TEMPERATURE") = ShotHeader.ADCTemperature
                                ' Pressure and temperature come from the raw ADC pair and the
                                ' coefficients read at the start of the scan.
                                dr("PRESSURE (kPag)") = CalculateGaugePressure(ShotHeader.ADCPressure, ShotHeader.ADCTemperature, Coefficients)
                                dr("TEMPERATURE (Celsius)") = CalculateGaugeTemperature(ShotHeader.ADCTemperature, Coefficients)

                                data.Rows.Add(dr)

                                intTotalShots += 1
                            End If
                        End If
                    End If
                End If

                ' Progress text and bar update for every block, eligible or not. i + 1 makes the
                ' count 1-based, so with 100 blocks the last update reads "block 100 of 100".
                pf.lcProgressMessage.Text = String.Format("Building Table... block {0:###,##0} of {1:###,##0} [Eligible Shots Found = {2:###,##0}]", i + 1, My.Settings.TotalDeviceBlocks, intTotalShots)
                pf.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", watch.ElapsedMilliseconds \ 1000)
                pf.pbcShowProgress.Position = i + 1
                Application.DoEvents()

                ' An abort keeps the rows already added. The grid still gets EndInit, and the
                ' progress form is closed below.
                If pf.boolAbort = True Then
                    Exit For
                End If
            Next

            .Stop()
            Me.GridControl1.EndInit()
        End With

        pf.Close()
        pf.Dispose()
        GC.Collect()
    End Sub

#End Region

    ''' <summary>
    ''' Saves every ticked row as an .nrt file in three stages. First it counts the ticked rows and
    ''' derives a ZIP name. Next it reads personalization and calibration data from the device and
    ''' shows the options dialog. Finally it saves each shot with retries, marks it SENT on the
    ''' device and in the table, and optionally adds the files to a ZIP archive, verifies them and
    ''' recycles them. Nothing is written unless a row is ticked, both device reads report a version
    ''' of at least 1, and the dialog returns OK.
    ''' </summary>
    Private Sub sbtnSaveAsNRT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnSaveAsNRT.Click
        Dim strDefaultFolderName As String
        Dim strRenvivioIDForFileName As String = ""
        Dim intLoop As Integer
        Dim strZIPFileName As String
        Dim currentRow As Data.DataRow
        Dim strZIPFolderName As String
        Dim intShotTotal As UInt16
        Dim intCurrentShot As UInt16
        Dim x As Integer
        Dim k As UInt16
        Dim blnBlockHeaderSENTFlag As Boolean
        Dim Coefficients As CalibrationCoeffients_Type
        Dim PersonalizationValues As DevicePersonalization_Type
        Dim frmsavenrt As dxfrmSaveOptionsNRT
        Dim intSystemTimeOffset As Int16
        Dim pf As dxfrmProgress
        Dim ShotStartTime As DateTime
        Dim blockid As Int16
        Dim SaveInfo As dxfrmSaveShotDataFile
        Dim UWIForFileNaming As String
        Dim strCurrentSaveFilePathName As String
        Dim strShotSaveError As String
        Dim stpwatch As Stopwatch
        Dim ex As Exception
        Dim blnZIPSuccess As Boolean
        Dim strUWIForPathName As String
        Dim ch As String
        Dim InternalZIP As C1ZipEntry
        Dim VerifiedZIPEntries As UInt16

        intShotTotal = 0
        strRenvivioIDForFileName = ""
        strZIPFileName = ""

        ' The first pass only counts ticked rows among the view's data rows. The first ticked
        ' row's U.W.I. names the ZIP file.
        For intLoop = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(intLoop) Then
                currentRow = GridView1.GetDataRow(intLoop)

                If currentRow("SELECTED") = True Then
                    intShotTotal += 1

                    If intShotTotal = 1 Then
                        strRenvivioIDForFileName = currentRow("U.W.I.").ToString.Trim
                        strUWIForPathName = ""
                        ' Characters not allowed in Windows file names (\ / : * ? < > | and the
                        ' double quote) become underscores, so "100/02:A" becomes "100_02_A". The
                        ' ZIP name is that text, then "_NRT_", today's date as yyyy-MMM-dd, the
                        ' time in brackets as HH_mm_ss, and ".zip".
                        For x = 0 To strRenvivioIDForFileName.Length - 1
                            ch = strRenvivioIDForFileName.Substring(x, 1)
                            If ch = "\" Then
                                strUWIForPathName &= "_"
                            ElseIf ch = "/" Then
                                strUWIForPathName &= "_"
                            ElseIf ch = ":" Then
                                strUWIForPathName &= "_"
                            ElseIf ch = "*" Then
                                strUWIForPathName &= "_"
                            ElseIf ch = "?" Then
                                strUWIForPathName &= "_"
                            ElseIf ch = "<" Then
                                strUWIForPathName &= "_"
                            ElseIf ch = ">" Then
                                strUWIForPathName &= "_"
                            ElseIf ch = "|" Then
                                strUWIForPathName &= "_"
                            ElseIf ch = Chr(34) Then
                                strUWIForPathName &= "_"
                            Else
                                strUWIForPathName &= Mid(strRenvivioIDForFileName, x + 1, 1)
                            End If
                        Next x

                        strZIPFileName = strUWIForPathName & "_NRT_" & String.Format("{0:yyyy-MMM-dd}_[{1:HH_mm_ss}]", Now, Now) & ".zip"
                    End If
                End If
            End If
        Next

        If intShotTotal = 0 Then
            XtraMessageBox.Show(fMainForm, "There are no Shots that are SELECTED!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' A version below 1 from either device read stops the save before any dialog opens, with a
        ' message asking for that block to be uploaded.
        PersonalizationValues = GetPersonalizationInfo(ConnectedSerialPort, intSystemTimeOffset)

        If PersonalizationValues.InfoSaveVersion < 1 Then
            XtraMessageBox.Show(fMainForm, "Unable to retrieve valid Device Personalization data!" & vbCrLf & vbCrLf & "Please upload some data to the Device Personalization Block and try again.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Coefficients = GetCoefficients(ConnectedSerialPort, intSystemTimeOffset)

        If Coefficients.CoefficientHeaderVersion < 1 Then
            XtraMessageBox.Show(fMainForm, "Unable to retrieve valid Calibration Coefficients data!" & vbCrLf & vbCrLf & "Please upload some data to the Calibration Coefficients Block and try again.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The save folder is the data folder from DoesFolderExist, unless SaveLocationNRT names an
        ' existing directory. The ZIP folder defaults to the same folder unless
        ' SaveLocationNRTZipFile exists. Both get a trailing backslash so file names can be
        ' appended.
        strDefaultFolderName = DoesFolderExist("\Data")
        If My.Settings.SaveLocationNRT.Trim.Length > 0 Then
            If My.Computer.FileSystem.DirectoryExists(My.Settings.SaveLocationNRT.Trim) = True Then
                strDefaultFolderName = My.Settings.SaveLocationNRT.Trim
            End If
        End If
        If Not strDefaultFolderName.EndsWith("\") Then strDefaultFolderName &= "\"

        frmsavenrt = New dxfrmSaveOptionsNRT()
        frmsavenrt.strCurrentFolderPath = Me.fMainForm.strCurrentFolderPath
        frmsavenrt.lcSaveFolderPath.Text = strDefaultFolderName
        frmsavenrt.seditTotalSaveAttempts.Value = My.Settings.MaximumSaveAttemptsNRT
        frmsavenrt.ceditZIPFiles.Checked = My.Settings.ZipNRTFiles
        strZIPFolderName = strDefaultFolderName
        If My.Settings.SaveLocationNRTZipFile.Trim.Length > 0 Then
            If My.Computer.FileSystem.DirectoryExists(My.Settings.SaveLocationNRTZipFile.Trim) = True Then
                strZIPFolderName = My.Settings.SaveLocationNRTZipFile.Trim
            End If
        End If
        If Not strZIPFolderName.EndsWith("\") Then strZIPFolderName &= "\"
        frmsavenrt.lcZIPFolderPath.Text = strZIPFolderName
        frmsavenrt.teditFileName.Text = strZIPFileName
        frmsavenrt.ceditDeleteNRTFiles.Checked = My.Settings.DeleteNRTFilesAfterZipping

        ' After OK, the save folder, ZIP folder and ZIP file name are read back from the dialog's
        ' controls. The zip, attempt-count, delete and SaveLocationNRT values are read from
        ' My.Settings.
        If frmsavenrt.ShowDialog(Me.fMainForm) = Windows.Forms.DialogResult.OK Then

            SaveInfo = New dxfrmSaveShotDataFile()
            SaveInfo.lcSaveFolderPath.Text = My.Settings.SaveLocationNRT

            intCurrentShot = 0

            Me.fMainForm.Visible = False

            Dim ZipFile As C1ZipFile
            ZipFile = New C1ZipFile
            blnZIPSuccess = True

            ' If the archive cannot be created, blnZIPSuccess stays False. Shots are still saved,
            ' but no entries are added and no verification or deletion follows.
            If My.Settings.ZipNRTFiles = True Then

                SaveInfo.meditZIPFile.Text = String.Format("ZIP File Location:  {0}", frmsavenrt.lcZIPFolderPath.Text) & vbCrLf & vbCrLf
                SaveInfo.meditZIPFile.Text &= String.Format("ZIP File Name:  {0}", frmsavenrt.teditFileName.Text) & vbCrLf & vbCrLf
                ZipFile = New C1ZipFile

                Try
                    ZipFile.Create(frmsavenrt.lcZIPFolderPath.Text & frmsavenrt.teditFileName.Text)
                Catch ex
                    blnZIPSuccess = False
                    SaveInfo.meditZIPFile.Text &= String.Format("Unable to create ZIP file - {0}", ex.Message) & vbCrLf & vbCrLf
                End Try
            Else
                SaveInfo.meditZIPFile.Text = "Option was not selected." & vbCrLf & vbCrLf
            End If

            ' Tells the main form whether to switch to the download folder afterwards, using the
            ' SaveLocationNRT setting as that folder.
            fMainForm.boolChangeToDownloadFolder = frmsavenrt.ceditChangeToDownloadFolder.Checked
            If fMainForm.boolChangeToDownloadFolder Then
                fMainForm.strChangeFolderPath = My.Settings.SaveLocationNRT
            End If

            strDefaultFolderName = frmsavenrt.lcSaveFolderPath.Text
            If Not strDefaultFolderName.EndsWith("\") Then strDefaultFolderName &= "\"
            strCurrentSaveFilePathName = ""
            strShotSaveError = ""
            ShotStartTime = Nothing

            pf = New dxfrmProgress()
            pf.sbtnAbort.Visible = True
            pf.pbcShowProgress.Properties.ShowTitle = True

            pf.picWait.Image = My.Resources.cdrom1_b
            pf.lcProgressMessage.Text = "Saving Acoustic Shot data as .NRT files..."
            pf.lcSubMessage.Text = ""
            pf.pbcShowProgress.Properties.Minimum = 0
            pf.pbcShowProgress.Properties.Maximum = intShotTotal
            pf.pbcShowProgress.Position = 0
            pf.Refresh()
            Application.DoEvents()

            pf.Show(Me.fMainForm)
            pf.Refresh()
            Application.DoEvents()

            stpwatch = New Stopwatch()

            With stpwatch
                .Reset()
                .Start()

                ' SENT is unlocked only for this loop so a successfully flagged row can be
                ' updated. It is locked again once the loop ends.
                data.Columns("SENT").ReadOnly = False

                GridView1.BeginDataUpdate()
                For intLoop = 0 To GridView1.DataRowCount - 1
                    If GridView1.IsDataRow(intLoop) Then
                        currentRow = GridView1.GetDataRow(intLoop)
                        If currentRow("SELECTED") = True Then

                            strShotSaveError = ""
                            blockid = currentRow("BLOCK ID")
                            strRenvivioIDForFileName = currentRow("U.W.I.").ToString.Trim
                            UWIForFileNaming = ""
                            ' Same character replacement as for the ZIP name, applied to this
                            ' row's U.W.I.
                            For x = 0 To strRenvivioIDForFileName.Length - 1
                                ch = strRenvivioIDForFileName.Substring(x, 1)
                                If ch = "\" Then
                                    UWIForFileNaming &= "_"
                                ElseIf ch = "/" Then
                                    UWIForFileNaming &= "_"
                                ElseIf ch = ":" Then
                                    UWIForFileNaming &= "_"
                                ElseIf ch = "*" Then
                                    UWIForFileNaming &= "_"
                                ElseIf ch = "?" Then
                                    UWIForFileNaming &= "_"
                                ElseIf ch = "<" Then
                                    UWIForFileNaming &= "_"
                                ElseIf ch = ">" Then
                                    UWIForFileNaming &= "_"
                                ElseIf ch = "|" Then
                                    UWIForFileNaming &= "_"
                                ElseIf ch = Chr(34) Then
                                    UWIForFileNaming &= "_"
                                Else
                                    UWIForFileNaming &= Mid(strRenvivioIDForFileName, x + 1, 1)
                                End If
                            Next x

                            ShotStartTime = currentRow("DATE - TIME")

                            ' The file is placed in the chosen save folder. Its name is the
                            ' cleaned U.W.I., then " - ", the shot's date as yyyy-MMM-dd, its time
                            ' in brackets as HH_mm_ss, and ".nrt".
                            strCurrentSaveFilePathName = strDefaultFolderName & UWIForFileNaming & String.Format(" - {0:yyyy-MMM-dd} [{1:HH_mm_ss}]", ShotStartTime, ShotStartTime) & ".nrt"

                            blnBlockHeaderSENTFlag = False

                            ' Tries up to MaximumSaveAttemptsNRT times and stops at the first
                            ' success. With the setting at 0 the loop never runs, and the shot is
                            ' reported unsuccessful with an empty error.
                            For k = 1 To CUShort(My.Settings.MaximumSaveAttemptsNRT)
                                pf.lcProgressMessage.Text = String.Format("Attempting to save .NRT file {0:###,##0} [Attempt {1:0} of maximum {2:0} attempt(s)]...", blockid, k, My.Settings.MaximumSaveAttemptsNRT)
                                pf.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", .ElapsedMilliseconds \ 1000)
                                pf.Refresh()
                                If SaveFileAsNRT(Coefficients, PersonalizationValues, strCurrentSaveFilePathName, blockid, strShotSaveError, pf, stpwatch, k, fMainForm, ConnectedSerialPort, False, False) Then
                                    intCurrentShot += 1

                                    pf.lcProgressMessage.Text = String.Format("Saved Acoustic Shot, as .NRT file, from Block {0:###,##0} ({1:###,##0} of {2:###,##0})...", blockid, intCurrentShot, intShotTotal)
                                    pf.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", .ElapsedMilliseconds \ 1000)
                                    pf.pbcShowProgress.Position = intCurrentShot
                                    pf.Refresh()
                                    Application.DoEvents()

                                    pf.lcProgressMessage.Text = String.Format("Writing SENT flag in block header for Block {0:###,##0}...", blockid)
                                    pf.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", .ElapsedMilliseconds \ 1000)
                                    pf.pbcShowProgress.Position = intCurrentShot
                                    pf.Refresh()
                                    Application.DoEvents()

                                    ' A saved file counts as a success even if writing the SENT
                                    ' flag to the device fails. That failure is listed among the
                                    ' unsuccessful saves, and the row's SENT stays unchanged.
                                    If Not WriteBlockHeaderFlag(blockid, ConnectedSerialPort, True, False) Then
                                        strShotSaveError = "Error occurred while modifying Destination Block Header flags!"
                                        ' Substring drops the first SaveLocationNRT.Length
                                        ' characters of the path, so the report shows the name
                                        ' relative to that folder.
                                        SaveInfo.meditUnsuccessfulSave.Text &= strCurrentSaveFilePathName.Substring(My.Settings.SaveLocationNRT.Length) & " - " & strShotSaveError & vbCrLf & vbCrLf
                                    Else
                                        currentRow("SENT") = True
                                        SaveInfo.meditSuccessfulSave.Text &= String.Format("{0} - saved... {1:###,##0} bytes", strCurrentSaveFilePathName.Substring(My.Settings.SaveLocationNRT.Length), My.Computer.FileSystem.GetFileInfo(strCurrentSaveFilePathName).Length) & vbCrLf & vbCrLf
                                    End If
                                    ' Set after any successful save, whether or not the flag write
                                    ' worked, so the check after the attempts loop does not report
                                    ' the shot again.
                                    blnBlockHeaderSENTFlag = True

                                    If My.Settings.ZipNRTFiles = True And blnZIPSuccess = True Then
                                        ' Entries are added by full path as the loop runs. The
                                        ' archive is only verified and closed after all rows have
                                        ' been processed.
                                        ZipFile.Entries.Add(strCurrentSaveFilePathName)
                                        SaveInfo.meditZIPFile.Text &= String.Format("{0} added to ZIP file", strCurrentSaveFilePathName.Substring(My.Settings.SaveLocationNRT.Length)) & vbCrLf & vbCrLf
                                    End If

                                    Exit For
                                End If
                            Next

                            ' Reached only when every attempt failed, and reports the last error
                            ' left by SaveFileAsNRT.
                            If blnBlockHeaderSENTFlag = False Then
                                SaveInfo.meditUnsuccessfulSave.Text &= strCurrentSaveFilePathName.Substring(My.Settings.SaveLocationNRT.Length) & " - " & strShotSaveError & vbCrLf & vbCrLf
                            End If

                        End If

                        ' Abort is polled after every data row, ticked or not. The remaining rows
                        ' are skipped and count as unsuccessful in the totals.
                        If pf.boolAbort = True Then
                            SaveInfo.meditUnsuccessfulSave.Text &= "Abort button was pressed!" & vbCrLf & vbCrLf
                            Exit For
                        End If
                    End If
                Next
                GridView1.EndDataUpdate()

                data.Columns("SENT").ReadOnly = True

                VerifiedZIPEntries = 0

                ' Verification is skipped after an abort, as well as when zipping is off or
                ' creation failed. ZipFile is only closed inside this branch.
                If My.Settings.ZipNRTFiles = True And blnZIPSuccess = True And pf.boolAbort = False Then

                    SaveInfo.meditZIPFile.Text &= "Verifying ZIP file entries..." & vbCrLf & vbCrLf

                    For Each InternalZIP In ZipFile.Entries
                        pf.lcProgressMessage.Text = String.Format("Verifying ZIP file entries {0}...", InternalZIP.FileName)
                        pf.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", .ElapsedMilliseconds \ 1000)
                        pf.Refresh()
                        Application.DoEvents()

                        ' An entry that fails its CRC check keeps its .nrt file. For a verified
                        ' entry, the file at SaveLocationNRT plus the entry's file name is sent to
                        ' the Recycle Bin when DeleteNRTFilesAfterZipping is set.
                        If InternalZIP.CheckCRC32() = False Then
                            SaveInfo.meditZIPFile.Text &= String.Format("{0} has errors within ZIP file!", InternalZIP.FileName) & vbCrLf & vbCrLf
                            If My.Settings.DeleteNRTFilesAfterZipping Then
                                SaveInfo.meditZIPFile.Text &= String.Format("{0} NOT sent to Recycle Bin.", InternalZIP.FileName) & vbCrLf & vbCrLf
                            End If
                        Else
                            SaveInfo.meditZIPFile.Text &= String.Format("{0} verified within ZIP file.", InternalZIP.FileName) & vbCrLf & vbCrLf

                            If My.Settings.DeleteNRTFilesAfterZipping Then
                                Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(My.Settings.SaveLocationNRT & InternalZIP.FileName, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                                SaveInfo.meditZIPFile.Text &= String.Format("{0} sent to Recycle Bin.", InternalZIP.FileName) & vbCrLf & vbCrLf
                            End If

                            VerifiedZIPEntries += 1
                        End If
                    Next

                    ZipFile.Close()
                End If

                If My.Settings.ZipNRTFiles = True Then
                    SaveInfo.lcZIPFile.Text = String.Format("ZIP File (Verified Entries = {0})", VerifiedZIPEntries)
                End If


                .Stop()

            End With

            SaveInfo.lcSuccessfulSaves.Text = String.Format("Successful Saves = {0:###,##0}", intCurrentShot)
            ' The unsuccessful count is the ticked total minus successes. With 5 ticked and 3
            ' saved it shows 2, which includes any rows skipped by an abort.
            SaveInfo.lcUnsuccessfulSaves.Text = String.Format("Unsuccessful = {0:###,##0}", intShotTotal - intCurrentShot)

            pf.Close()
            pf.Dispose()
            GC.Collect()

            SaveInfo.ShowDialog(Me.fMainForm)

            Me.fMainForm.Visible = True
        End If

        ' The options form is closed and disposed whether the user confirmed or cancelled.
        frmsavenrt.Close()
        frmsavenrt.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Hit-tests the cursor position in grid coordinates and focuses the row under it only when
    ''' that is a data row, so group rows and headers are ignored.
    ''' </summary>
    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        Dim hInfo As GridHitInfo, thisRowIndex As Integer

        hInfo = GridView1.CalcHitInfo(GridControl1.PointToClient(System.Windows.Forms.Cursor.Position))
        thisRowIndex = hInfo.RowHandle

        If GridView1.IsDataRow(thisRowIndex) Then
            GridView1.FocusedRowHandle = thisRowIndex
        End If

    End Sub

    ''' <summary>
    ''' Lets the owner save the current layout under the same file name the constructor restores
    ''' from, so the next construction reopens with the user's column setup. An empty folder result
    ''' skips the save silently.
    ''' </summary>
    Public Sub SaveLayouts()
        Dim strSavePath As String

        strSavePath = DoesFolderExist("\Layouts")

        If strSavePath.Length > 0 Then

            Try
                GridControl1.MainView.SaveLayoutToXml(strSavePath & "Comm_DeallocatedShotsTable.xml")
            Catch ex As Exception
                XtraMessageBox.Show(Me, ex.Message & vbCrLf & vbCrLf & ex.Message, "Unable to save Shot Header Table layout!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Handles clicks on the SELECTED checkbox. The editor is closed and the new value is written
    ''' straight into the focused row, so the tick takes effect at once rather than when the cell
    ''' loses focus. The focused row is taken to be the one being edited.
    ''' </summary>
    Private Sub GridView1_CellValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanging
        If e.Column.Name = "colSELECTED" Then

            Dim view As DevExpress.XtraGrid.Views.Base.ColumnView
            Dim blnFlagValue As Boolean

            view = CType(Me.GridControl1.MainView, DevExpress.XtraGrid.Views.Base.ColumnView)
            blnFlagValue = Convert.ToBoolean(e.Value)

            view.HideEditor()

            If view.IsDataRow(view.FocusedRowHandle) Then
                Dim currentRow As Data.DataRow
                currentRow = view.GetDataRow(view.FocusedRowHandle)
                currentRow("SELECTED") = blnFlagValue
            End If
        End If
    End Sub

#Region "Formatting Methods"

    ''' <summary>
    ''' Applies the chosen font to the focused column's cells and header. ColumnPanelRowHeight is
    ''' then raised to the tallest header font height; this handler only ever increases it.
    ''' </summary>
    Private Sub bbiFont_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiFont.ItemClick
        If GridView1.FocusedColumn IsNot Nothing Then
            Dim dlg As FontDialog = New FontDialog
            ' Clones give the dialog and the column appearance separate Font objects.
            dlg.Font = GridView1.FocusedColumn.AppearanceCell.Font.Clone()
            dlg.ShowColor = False
            If (dlg.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                GridView1.FocusedColumn.AppearanceCell.Font = dlg.Font.Clone()
                GridView1.FocusedColumn.AppearanceHeader.Font = dlg.Font.Clone()

                Dim intLoop As UInt16

                For intLoop = 0 To GridView1.Columns.Count - 1
                    If GridView1.Columns(intLoop).AppearanceHeader.Font.Height > GridView1.ColumnPanelRowHeight Then
                        GridView1.ColumnPanelRowHeight = GridView1.Columns(intLoop).AppearanceHeader.Font.Height
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Syncs the formatting toolbar to the newly focused column: alignment checks, colours,
    ''' gradient and, for numeric fields, decimals. With no focused column the toolbar is hidden.
    ''' </summary>
    Private Sub GridView1_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        If e.FocusedColumn IsNot Nothing Then
            barColumnFormatToolbar.Visible = True

            Dim strfmt As Object
            Dim gcol As DevExpress.XtraGrid.Columns.GridColumn = e.FocusedColumn
            Dim IndexOf_Decimal As UInt16
            Dim IndexOf_CloseCurlyBracket As UInt16

            bsiCurrentColumn.Caption = "    Current Column  =  " & e.FocusedColumn.FieldName & "    "
            bciLeftJustified.Checked = gcol.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Near
            bciCentered.Checked = gcol.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            bciRightJustified.Checked = gcol.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            beiFontForeColour.EditValue = gcol.AppearanceCell.ForeColor
            beiBackColour1.EditValue = gcol.AppearanceCell.BackColor
            beiBackColour2.EditValue = gcol.AppearanceCell.BackColor2
            ' The GradientMode enum value is used directly as the list index, so the list items
            ' must follow enum order.
            bliGradientType.ItemIndex = gcol.AppearanceCell.GradientMode

            strfmt = gcol.DisplayFormat.ToString.Trim
            Select Case gcol.FieldName
                Case "HEADER LENGTH", "DATA LENGTH", "SAMPLE RATE", "ADC PRESSURE", "ADC TEMPERATURE", "PRESSURE (kPag)", "TEMPERATURE (Celsius)", "BATTERY VOLTAGE"
                    ' The "updating" tag makes beiDecimals_EditValueChanged ignore the value set
                    ' here, so syncing does not rewrite the column's format.
                    beiDecimals.Tag = "updating"
                    beiDecimals.Visibility = BarItemVisibility.Always
                    ' The decimal count is the gap between the 1-based positions of "." and "}" in
                    ' the format text. In "{0:###,###,##0.00}" the dot is at 15 and the brace at
                    ' 18, giving 18 - 15 - 1 = 2. No dot, or a brace before the dot, gives 0.
                    IndexOf_Decimal = InStr(strfmt, ".")
                    IndexOf_CloseCurlyBracket = InStr(strfmt, "}")
                    If IndexOf_Decimal > 0 And IndexOf_CloseCurlyBracket > IndexOf_Decimal Then
                        beiDecimals.EditValue = IndexOf_CloseCurlyBracket - IndexOf_Decimal - 1
                    Else
                        beiDecimals.EditValue = 0
                    End If
                    beiDecimals.Tag = ""

                Case Else
                    beiDecimals.Visibility = BarItemVisibility.Never
            End Select

            gcol = Nothing
        Else
            barColumnFormatToolbar.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Acts only when the item becomes checked. It sets both cell and header alignment and unchecks
    ''' the other two, so unchecking the current choice leaves the alignment unchanged.
    ''' </summary>
    Private Sub bciLeftJustified_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bciLeftJustified.ItemClick
        If GridView1.FocusedColumn IsNot Nothing Then
            Dim gcol As DevExpress.XtraGrid.Columns.GridColumn = GridView1.FocusedColumn

            If bciLeftJustified.Checked Then
                gcol.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Near
                gcol.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Near
                bciCentered.Checked = False
                bciRightJustified.Checked = False
            End If

            gcol = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the left item, applying centred alignment and clearing the left and right
    ''' checks.
    ''' </summary>
    Private Sub bciCentered_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bciCentered.ItemClick
        If GridView1.FocusedColumn IsNot Nothing Then
            Dim gcol As DevExpress.XtraGrid.Columns.GridColumn = GridView1.FocusedColumn

            If bciCentered.Checked Then
                gcol.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                gcol.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                bciLeftJustified.Checked = False
                bciRightJustified.Checked = False
            End If

            gcol = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the left item, applying right alignment and clearing the left and centre
    ''' checks.
    ''' </summary>
    Private Sub bciRightJustified_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bciRightJustified.ItemClick
        If GridView1.FocusedColumn IsNot Nothing Then
            Dim gcol As DevExpress.XtraGrid.Columns.GridColumn = GridView1.FocusedColumn

            If bciRightJustified.Checked Then
                gcol.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                gcol.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                bciLeftJustified.Checked = False
                bciCentered.Checked = False
            End If

            gcol = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Runs when the colour editor closes. A cleared value falls back to clrTemp, which holds the
    ''' default Color value, Color.Empty. The colour goes to both cell and header.
    ''' </summary>
    Private Sub beiFontForeColour_HiddenEditor(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles beiFontForeColour.HiddenEditor
        Dim gcol As DevExpress.XtraGrid.Columns.GridColumn
        Dim clrTemp As Color

        If GridView1.FocusedColumn IsNot Nothing Then
            gcol = GridView1.FocusedColumn
            gcol.AppearanceCell.ForeColor = If(beiFontForeColour.EditValue Is Nothing, clrTemp, CType(beiFontForeColour.EditValue, Color))
            gcol.AppearanceHeader.ForeColor = If(beiFontForeColour.EditValue Is Nothing, clrTemp, CType(beiFontForeColour.EditValue, Color))

            gcol = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the font colour, for the first background colour of the focused column.
    ''' </summary>
    Private Sub beiBackColour1_HiddenEditor(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles beiBackColour1.HiddenEditor
        Dim gcol As DevExpress.XtraGrid.Columns.GridColumn
        Dim clrTemp As Color

        If GridView1.FocusedColumn IsNot Nothing Then
            gcol = GridView1.FocusedColumn
            gcol.AppearanceCell.BackColor = If(beiBackColour1.EditValue Is Nothing, clrTemp, CType(beiBackColour1.EditValue, Color))
            gcol.AppearanceHeader.BackColor = If(beiBackColour1.EditValue Is Nothing, clrTemp, CType(beiBackColour1.EditValue, Color))

            gcol = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the second background colour, which pairs with the gradient mode.
    ''' </summary>
    Private Sub beiBackColour2_HiddenEditor(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles beiBackColour2.HiddenEditor
        Dim gcol As DevExpress.XtraGrid.Columns.GridColumn
        Dim clrTemp As Color

        If GridView1.FocusedColumn IsNot Nothing Then
            gcol = GridView1.FocusedColumn
            gcol.AppearanceCell.BackColor2 = If(beiBackColour2.EditValue Is Nothing, clrTemp, CType(beiBackColour2.EditValue, Color))
            gcol.AppearanceHeader.BackColor2 = If(beiBackColour2.EditValue Is Nothing, clrTemp, CType(beiBackColour2.EditValue, Color))

            gcol = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Applies the selected index as the gradient mode of both cell and header when the dropdown
    ''' closes.
    ''' </summary>
    Private Sub bliGradientType_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles bliGradientType.CloseUp
        If GridView1.FocusedColumn IsNot Nothing Then
            Dim gcol As DevExpress.XtraGrid.Columns.GridColumn = GridView1.FocusedColumn
            gcol.AppearanceCell.GradientMode = bliGradientType.ItemIndex
            gcol.AppearanceHeader.GradientMode = bliGradientType.ItemIndex
            gcol = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the focused column's format with N decimal places: 0 gives "  {0:###,###,##0}  "
    ''' and 3 gives "  {0:###,###,##0.000}  ". The "updating" tag skips values set while the toolbar
    ''' is being synced.
    ''' </summary>
    Private Sub beiDecimals_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles beiDecimals.EditValueChanged
        If beiDecimals.Tag = "updating" Then Exit Sub
        If GridView1.FocusedColumn IsNot Nothing Then
            Dim strFmt As String
            Dim pad As Char
            Dim gcol As DevExpress.XtraGrid.Columns.GridColumn = GridView1.FocusedColumn

            If beiDecimals.EditValue = 0 Then
                gcol.DisplayFormat.FormatString = "  {0:###,###,##0}  "
            Else
                strFmt = "  {0:###,###,##0."
                pad = Convert.ToChar("0")
                strFmt = strFmt.PadRight(strFmt.Length + beiDecimals.EditValue, pad)
                strFmt = strFmt & "}  "
                gcol.DisplayFormat.FormatString = strFmt
            End If

            gcol = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Restores the layout file found under MyDocuments, the application title and Layouts, after a
    ''' confirmation, because the current customization cannot be recovered. Without that file it
    ''' only reports an error.
    ''' </summary>
    Private Sub bbiRestoreDefaults_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiRestoreDefaults.ItemClick
        Dim strDefaultLayoutFileName As String
        Dim strCompletePath As String
        Dim strMessage As String

        strDefaultLayoutFileName = "Comm_DeallocatedShotsTable.xml"
        strCompletePath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        If Not strCompletePath.EndsWith("\") Then strCompletePath &= "\"
        strCompletePath &= My.Application.Info.Title & "\Layouts\" & strDefaultLayoutFileName

        If DoesLayoutFileExist(strDefaultLayoutFileName, strCompletePath) Then
            strMessage = "There is no UNDO for this operation." & vbCrLf & vbCrLf & _
            "You will lose any customization that you may have performed." & vbCrLf & vbCrLf & _
            "Are you sure you wish to proceed?" & vbCrLf & vbCrLf

            If XtraMessageBox.Show(strMessage, "Grid Layout - Restore Defaults", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.GridControl1.ForceInitialize()
                Me.GridControl1.MainView.RestoreLayoutFromXml(strCompletePath)
            End If
        Else
            XtraMessageBox.Show(Me, "The default layout file was not found.  Unable to proceed." & vbCrLf & vbCrLf, _
                                    "Unable to load default table layout!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the splitter at half the container height using integer division, so a height of 601
    ''' pixels puts it at 300.
    ''' </summary>
    Private Sub SplitContainerControl1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitContainerControl1.Resize
        With SplitContainerControl1
            .SplitterPosition = .Size.Height \ 2
        End With
    End Sub

#End Region

End Class
