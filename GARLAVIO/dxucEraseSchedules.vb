' Lists the schedule blocks on an S2S device reached over a serial port and lets the user free
' chosen ones. Refresh gets block handles from GetScheduleBlocks, reads each block's header and
' fills a DataTable that the grid shows. Selecting grid rows writes one "BLOCK ID,handle,TYPE"
' line per row into the memo edit, and non-blank memo text enables the erase button. Erase parses
' those lines, sends one free command per block and removes each confirmed block's row. Both
' handlers hide and reshow fMainForm and parent their progress form to it, so the host sets it
' before either button is used; the grid can also be exported to an xls file.
#Region " IMPORTS "
Imports System.IO.Ports
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
#End Region

Public Class dxucEraseSchedules

#Region " INTERFACE "

#Region " FIELDS "

    ' Serial Port to communicate on.
    Private ConnectedSerialPort As SerialPort

    ' Status information about the S2S.
    Private StatusInfo As New FFSReadResponse_Type

#End Region

#End Region


#Region " MANAGEMENT "

#Region " CONSTRUCTION "

    ''' <summary>
    ''' Keeps the caller's port for every device call in this control. The order matters: InitData
    ''' builds a new table with five columns, Clear leaves it with no rows, and only then does
    ''' InitGridColumns bind the grid to that table.
    ''' </summary>
    Public Sub New(ByRef thisSerialPort As SerialPort)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ConnectedSerialPort = thisSerialPort
        InitData()
        data.Clear()
        InitGridColumns()
    End Sub

#End Region

#End Region


#Region " IMPLEMENTATION "

#Region " FIELDS "

    ''' <summary>
    ''' Set by the hosting code. The refresh and erase handlers hide this form while the device is
    ''' being read and parent their progress form to it.
    ''' </summary>
    Friend fMainForm As dxfrmCommunications

#Region " DATA FOR GRIDS "

    ''' <summary>
    ''' Replaced by the table InitData builds, so the grid is bound to that new instance, not to
    ''' this one.
    ''' </summary>
    Private data As New DataTable()

#End Region

#End Region

#Region " METHODS "

#Region " DATA INITIALIZATION "

    ''' <summary>
    ''' The column names set here double as the keys used by GetSelectedRows and by the BLOCK ID
    ''' filter in the erase handler, so renaming one means changing those too.
    ''' </summary>
    Private Sub InitData()

        data = New DataTable("ColumnsTable")

        data.BeginInit()

        ' Every column is read-only, which blocks edits to existing rows but still lets Rows.Add
        ' and Rows.Remove change the table.
        AddColumn(data, "BLOCK ID", Type.GetType("System.UInt16"), True)
        AddColumn(data, "TYPE", Type.GetType("System.String"), True)
        AddColumn(data, "SENT", Type.GetType("System.Boolean"), True)
        AddColumn(data, "ALLOCATED", Type.GetType("System.Boolean"), True)
        AddColumn(data, "COMPLETED", Type.GetType("System.Boolean"), True)

        data.EndInit()

    End Sub

    ''' <summary>
    ''' Delegates to the four-argument overload with ro set to False, giving an editable column.
    ''' </summary>
    Private Sub AddColumn(ByVal data As DataTable, _
                        ByVal name As String, _
                        ByVal type As Type)

        AddColumn(data, name, type, False)
    End Sub

    Private Sub AddColumn(ByVal data As DataTable, _
                        ByVal name As String, _
                        ByVal type As Type, _
                        ByVal ro As Boolean)

        Dim col As New DataColumn(name, type)
        col.Caption = name
        col.[ReadOnly] = ro
        data.Columns.Add(col)

    End Sub

    ''' <summary>
    ''' PopulateColumns makes one grid column for each table column. BestFitColumns runs while the
    ''' table is still empty, so the widths come from the captions.
    ''' </summary>
    Private Sub InitGridColumns()

        ' Because we will populate the columns in code.
        GridControl1.DataSource = data
        GridControl1.DefaultView.PopulateColumns()
        GridView1.BestFitColumns()

    End Sub

#End Region

    ''' <summary>
    ''' The device is read one block at a time, which can take long, so the main form is hidden and
    ''' a progress form with an abort button is shown instead.
    ''' </summary>
    Private Sub sbtnRefreshList_Click(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) Handles sbtnRefreshList.Click

        Me.fMainForm.Visible = False

        ' Instantiate a new ScheduleHeader...
        Dim Header As New FFSHeader_Type

        ' A Nothing result and an empty array both lead to the same "unable to find" message.
        Dim BlockHandles() As FFSHandle_Type = GetScheduleBlocks(ConnectedSerialPort)
        ' Emptied before any check, so a repeated refresh never duplicates rows and a failed one
        ' leaves the grid empty.
        data.Clear()

        If BlockHandles IsNot Nothing Then

            If BlockHandles.Length > 0 Then

                ' Instantiate the Progress Form...
                Dim fProgress As New dxfrmProgress()
                fProgress.sbtnAbort.Visible = True

                ' Show it...
                fProgress.picWait.Image = My.Resources._1sr04b
                fProgress.lcProgressMessage.Text = "Finding Schedule Blocks..."
                fProgress.lcSubMessage.Text = ""
                fProgress.pbcShowProgress.Properties.Minimum = 0
                ' The maximum equals the handle count, and the position is set to Counter + 1
                ' after each header, so it reaches the maximum on the last block.
                fProgress.pbcShowProgress.Properties.Maximum = BlockHandles.Length
                fProgress.pbcShowProgress.Position = 0
                fProgress.Show(fMainForm)
                fProgress.Refresh()
                Application.DoEvents()

                Dim swatch As New Stopwatch()

                Dim Counter As Int16

                swatch.Reset()
                swatch.Start()


                GridControl1.BeginInit()

                ' Each header is read synchronously on the UI thread. The DoEvents call further
                ' down repaints the progress form and lets the abort click set boolAbort.
                For Counter = 0 To CShort(BlockHandles.Length - 1)

                    ' Read the header of the Block.
                    Header = ReadBlockHeader(CUShort(BlockHandles(Counter).Value), ConnectedSerialPort)

                    ' The values follow the column order from InitData: block ID, data type as
                    ' text, then the three flags.
                    data.Rows.Add(Header.ID, Header.DataType.ToString(), Header.Sent, Header.Allocated, Header.Completed)


                    fProgress.lcProgressMessage.Text = _
                        String.Format("Finding Schedule Blocks - Retrieving Block Headers...block {0:###,##0} of {1:###,##0}", _
                                      Counter + 1, BlockHandles.Length)
                    ' Integer division truncates, so 2500 ms shows as 2 seconds.
                    fProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", _
                                                                   swatch.ElapsedMilliseconds \ 1000)

                    ' Step the progress bar in the progress form.
                    fProgress.pbcShowProgress.Position = Counter + 1
                    Application.DoEvents()

                    ' Check to see if the cancel button on the Progress bar was pressed.
                    If fProgress.boolAbort Then
                        ' Stopping early keeps the rows already added, so the grid lists only the
                        ' blocks read so far.
                        Exit For
                    End If

                Next

                swatch.Stop()
                GridControl1.EndInit()
                swatch = Nothing

                ' Close the Progress form...
                fProgress.Close()
                fProgress.Dispose()
                GC.Collect()
            Else
                XtraMessageBox.Show(String.Format("Unable to find any Schedule Blocks on the S2S device."), _
                                    "Erase Schedule Block(s)", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show(String.Format("Unable to find any Schedule Blocks on the S2S device."), _
                                    "Erase Schedule Block(s)", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Information)


        End If

        Me.fMainForm.Visible = True

    End Sub

#Region " GRID FUNCTIONS "

    ''' <summary>
    ''' Builds one line per selected data row, joined by CrLf. For example, block 12 at handle 0 and
    ''' block 15 at handle 3 give "12,0,&lt;type&gt;" and "15,3,&lt;type&gt;". It returns an empty
    ''' string unless the view is in RowSelect multi-select mode. IsDataRow skips group rows, which
    ''' have no DataRow.
    ''' </summary>
    Private Function GetSelectedRows(ByVal view As GridView) As String
        Dim str As String = ""
        Dim rowHandle As Integer = -1

        If view.OptionsSelection.MultiSelectMode = GridMultiSelectMode.RowSelect AndAlso _
           GridView1.GetSelectedRows() IsNot Nothing Then

            Dim handle As Integer
            Dim row As DataRow

            For Each handle In GridView1.GetSelectedRows()
                If GridView1.IsDataRow(handle) Then
                    row = GridView1.GetDataRow(handle)
                    If str <> "" Then
                        str = str & ControlChars.CrLf
                    End If
                    str = str & String.Format("{0},{1},{2}", row("BLOCK ID"), handle, row("TYPE"))
                End If

            Next ' handle

        End If
        Return str
    End Function

#Region " GRID EVENTS "

    Private Sub GridView1_SelectionChanged(ByVal sender As System.Object, _
                                           ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged

        ' Setting the text raises TextChanged, which enables or disables the erase button.
        meditBlocksToErase.Text = GetSelectedRows(GridView1)

    End Sub

#End Region

#End Region

    Private Sub sbtnErase_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles sbtnErase.Click

        ' The memo can also be typed into, so each line is split into fields and only lines with
        ' exactly three fields are acted on. Empty text yields one empty line, which is skipped.
        Dim SelectedRows() As String = Split(meditBlocksToErase.Text, ControlChars.CrLf)

        Me.fMainForm.Visible = False

        ' Instantiate the Progress Form...
        Dim fProgress As New dxfrmProgress()
        fProgress.sbtnAbort.Visible = True

        ' Show it...
        fProgress.picWait.Image = My.Resources.potloodd
        fProgress.lcProgressMessage.Text = "Erasing (de-allocating) block(s)..."
        fProgress.lcSubMessage.Text = ""
        fProgress.pbcShowProgress.Properties.Minimum = 0
        ' The maximum counts every line, including any that are skipped or fail, so the bar may
        ' not reach the end.
        fProgress.pbcShowProgress.Properties.Maximum = SelectedRows.Length
        fProgress.pbcShowProgress.Position = 0
        fProgress.Show(fMainForm)
        fProgress.Refresh()
        Application.DoEvents()

        Dim swatch As New Stopwatch()

        Dim Counter As Int16

        swatch.Reset()
        swatch.Start()

        GridControl1.BeginInit()

        Dim Command As New FreeCommand_Type()
        Dim Response As New FreeResponse_Type()
        Dim CommandOK As Boolean = False
        Dim ReceivedPacketCRC As UInt16
        Dim ReceivedLoader As UInt16
        Dim strProblem As String = ""

        ' Walks the lines from last to first.
        For Counter = CShort(SelectedRows.Length - 1) To 0 Step -1

            With Split(SelectedRows(Counter), ",")
                If .Length = 3 Then

                    ' Val turns non-numeric text into 0. CUShort throws if the number is outside 0
                    ' to 65535.
                    Dim uint16BlockID As UInt16 = CUShort(Val(.GetValue(0)))
                    Dim intRowIndex As Integer = CInt(Val(.GetValue(1)))
                    Dim strType As String = CStr(.GetValue(2))

                    ' The same block ID is passed as both range arguments, and the reply is later
                    ' checked against it.
                    Init_FreeCommand(Command, _
                                     uint16BlockID, _
                                     uint16BlockID)

                    Response.SentPacket = ToBytes_FreeCommand(Command, True)
                    ' Sends the serialized command using the four FFSFree settings. CommandOK is
                    ' then read as the transport's success flag, and the received CRC and loader
                    ' values go on to the parser.
                    Response.ReceivedPacket = GetPacket(ConnectedSerialPort, _
                                                        My.Settings.TOMS_FFSFree, _
                                                        CUShort(My.Settings.TA_FFSFree), _
                                                        My.Settings.PBMS_FFSFree, _
                                                        My.Settings.PAMS_FFSFree, _
                                                        CommandOK, _
                                                        strProblem, _
                                                        Response.SentPacket, _
                                                        ReceivedPacketCRC, _
                                                        ReceivedLoader _
                                                       )

                    If CommandOK Then

                        ' Response is overwritten with the parsed reply. The free counts as done
                        ' only when both LastBlock and ReturnValue equal the requested block ID.
                        Response = Parse_FreeCommand(Response.SentPacket, Response.ReceivedPacket, Command.CRC, ReceivedPacketCRC, ReceivedLoader)

                        If (Not Response.LastBlock.Value = uint16BlockID) Or _
                            (Not Response.ReturnValue.Value = uint16BlockID) Then
                            XtraMessageBox.Show(String.Format("Unable to De-Allocate Block {0:###,##0}!", _
                                                              uint16BlockID), "Erase Failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Else
                            ' The row is removed only after the device has confirmed the free. The
                            ' row is found by its BLOCK ID, not by the recorded grid row handle.
                            For Each matchRow As DataRow In data.Select(String.Format("[BLOCK ID] = {0}", uint16BlockID))
                                ' Select returns a separate array, so removing rows inside this
                                ' loop does not disturb the enumeration.
                                data.Rows.Remove(matchRow)
                            Next
                            ' Progress and the abort check are reached only after a confirmed
                            ' free. A failed block shows a message and the loop goes on to the
                            ' next line.
                            fProgress.lcProgressMessage.Text = _
                                String.Format("Erasing (de-allocating) block(s)...block {0:###,##0} of {1:###,##0}", _
                                              SelectedRows.Length - Counter, SelectedRows.Length)
                            fProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", _
                                                                           swatch.ElapsedMilliseconds \ 1000)

                            ' Step the progress bar in the progress form.
                            fProgress.pbcShowProgress.Position = SelectedRows.Length - Counter
                            Application.DoEvents()

                            ' Check to see if the cancel button on the Progress bar was pressed.
                            If fProgress.boolAbort Then
                                Exit For
                            End If
                        End If
                    Else

                        ' The exchange itself failed, so the reply is not parsed and the row stays
                        ' in the grid.
                        XtraMessageBox.Show(String.Format("Unable to De-Allocate Block {0:###,##0}!", _
                                                          uint16BlockID), "Erase Failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If

            End With ' Split( SelectedRows( Counter ), "," )

        Next

        swatch.Stop()
        GridControl1.EndInit()
        swatch = Nothing

        ' Close the Progress form...
        fProgress.Close()
        fProgress.Dispose()
        GC.Collect()

        ' Reached on every path out of the loop, including abort, so the main form always
        ' reappears.
        Me.fMainForm.Visible = True

    End Sub

    Private Sub meditBlocksToErase_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles meditBlocksToErase.TextChanged

        ' Whitespace-only text counts as empty, so Erase stays disabled.
        If meditBlocksToErase.Text.Trim.Length > 0 Then
            sbtnErase.Enabled = True
        Else
            sbtnErase.Enabled = False
        End If

    End Sub

#Region " IMPLEMENTATION OF EXPORT TO XLS - IS DEPENDANT ON MEMBERS AND COMPONTENS IN THE FORM. "

    Private Sub sbExportToXLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtExportToXLS.Click
        progressBarControl1.Visible = True
        ' The suggested name is the Bluetooth address setting plus a fixed suffix. An empty return
        ' means the dialog was cancelled and nothing is exported.
        Dim fileName As String = ShowSaveFileDialog("Microsoft Excel Document", "Microsoft Excel|*.xls", My.Settings.BluetoothAddressS2S & "_Erase_Schedule_Blocks")
        If (fileName <> "") Then
            Try
                ExportTo(New DevExpress.XtraExport.ExportXlsProvider(fileName))
                OpenFile(fileName)
            Catch
                ' Catches exceptions from ExportTo and OpenFile, though OpenFile handles its own
                ' launch errors.
                XtraMessageBox.Show(fMainForm, "Unable to access file... perhaps, it is already open.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        progressBarControl1.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the exported file through the shell's file association with the "Open" verb, but only
    ''' if the user answers Yes.
    ''' </summary>
    Private Sub OpenFile(ByVal fileName As String)
        If XtraMessageBox.Show("Do you want to open this file?", "Export To...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Try
                Dim proc = New Process()
                proc.StartInfo.FileName = fileName
                proc.StartInfo.Verb = "Open"
                proc.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                proc.Start()
            Catch
                XtraMessageBox.Show(fMainForm, "Cannot find an application on your system suitable for opening the file with exported data.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        ' Resets the bar that Export_Progress moved during the export.
        progressBarControl1.Position = 0
    End Sub

    Private Function ShowSaveFileDialog(ByVal title As String, ByVal filter As String, _
            ByVal strDefaultFileName As String) As String
        Dim fileName As String
        Dim dlg = New SaveFileDialog()
        ' LastIndexOf returns -1 when there is no dot, which makes ind 0. Otherwise only the text
        ' after the last dot is kept, so "a.b_Erase" becomes "b_Erase".
        Dim ind As Integer = strDefaultFileName.LastIndexOf(".") + 1
        If ind > 0 Then
            fileName = strDefaultFileName.Substring(ind, strDefaultFileName.Length - ind)
        Else
            fileName = strDefaultFileName
        End If
        dlg.Title = "Export To " & title
        dlg.FileName = fileName
        dlg.Filter = filter
        If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Return dlg.FileName
        End If
        Return ""
    End Function

    ''' <summary>
    ''' The Finally block disposes the provider, unhooks the progress handler and restores the
    ''' cursor even when the export throws. The exception still reaches the caller's Catch.
    ''' </summary>
    Private Sub ExportTo(ByVal provider As DevExpress.XtraExport.IExportProvider)
        Dim currentCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Me.FindForm().Refresh()

        Dim link As DevExpress.XtraGrid.Export.BaseExportLink
        link = Me.GridView1.CreateExportLink(provider)

        ' Optionally allow expand all before export.
        TryCast(link, DevExpress.XtraGrid.Export.GridViewExportLink).ExpandAll = False
        AddHandler link.Progress, New DevExpress.XtraGrid.Export.ProgressEventHandler(AddressOf Export_Progress)
        ' Exports the underlying cell values, not their formatted display text.
        link.ExportCellsAsDisplayText = False
        Try
            link.ExportTo(True)
        Finally
            ' Allow optional additional operations on the provider.
            provider.Dispose()
            ' VB removes a handler by delegate equality, so this new delegate for the same method
            ' detaches the one added above.
            RemoveHandler link.Progress, New DevExpress.XtraGrid.Export.ProgressEventHandler(AddressOf Export_Progress)
            Cursor.Current = currentCursor
        End Try
    End Sub

    ''' <summary>
    ''' Only the Link phase moves the bar. Update repaints the control at once, since the export
    ''' runs on the UI thread.
    ''' </summary>
    Private Sub Export_Progress(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Export.ProgressEventArgs)
        If e.Phase = DevExpress.XtraGrid.Export.ExportPhase.Link Then
            progressBarControl1.Position = e.Position
            Me.Update()
        End If
    End Sub

#End Region

#End Region

#End Region

End Class
