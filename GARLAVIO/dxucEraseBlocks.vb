' Lists a device's non-erased storage blocks in a grid and erases (de-allocates) the ones the user
' selects, talking to the device over a serial port. Refresh asks for the handles of non-erased
' blocks, reads each block's header and fills a read-only DataTable bound to the grid. Selecting
' rows writes one "BLOCK ID,row handle,TYPE" line per row into a text box, and Erase reads that
' text back, sends one free command per line and removes each confirmed block's row. The grid can
' also be exported to an Excel file, which may then be opened.
Imports System.ComponentModel
Imports System.Data
Imports DevExpress.Data
Imports DevExpress.XtraEditors

Public Class dxucEraseBlocks

    Private ConnectedSerialPort As System.IO.Ports.SerialPort
    Private StatusInfo As FFSReadResponse_Type
    ''' <summary>
    ''' Owner for the progress dialogs; Erase sets its Visible property, so it must be assigned
    ''' before Erase is clicked.
    ''' </summary>
    Friend fMainForm As dxfrmCommunications

#Region " Constructors "

    ''' <summary>
    ''' The table must be built by InitData before InitGridColumns binds it, since the grid's
    ''' columns are populated from the table's columns.
    ''' </summary>
    Public Sub New(ByRef thisSerialPort As System.IO.Ports.SerialPort)
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()
        ConnectedSerialPort = thisSerialPort
        InitData()
        data.Clear()
        InitGridColumns()
    End Sub

#End Region

    ''' <summary>
    ''' Replaced by a new named table in InitData, so this initial instance is only used until the
    ''' constructor runs.
    ''' </summary>
    Private data As New DataTable()

    ''' <summary>
    ''' All five columns are read-only, so grid rows can be selected but their cells cannot be
    ''' edited.
    ''' </summary>
    Private Sub InitData()
        data = New DataTable("ColumnsTable")

        data.BeginInit()

        AddColumn(data, "BLOCK ID", Type.GetType("System.UInt16"), True)
        AddColumn(data, "TYPE", Type.GetType("System.String"), True)
        AddColumn(data, "SENT", Type.GetType("System.Boolean"), True)
        AddColumn(data, "ALLOCATED", Type.GetType("System.Boolean"), True)
        AddColumn(data, "COMPLETED", Type.GetType("System.Boolean"), True)

        data.EndInit()

    End Sub

    ''' <summary>
    ''' Overload that leaves the column writable.
    ''' </summary>
    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type)
        AddColumn(data, name, type, False)
    End Sub

    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type, ByVal ro As Boolean)
        Dim column As New DataColumn(name, type)
        column.Caption = name
        column.ReadOnly = ro
        data.Columns.Add(column)
    End Sub

    ''' <summary>
    ''' PopulateColumns creates one grid column per DataTable column, using each column's caption as
    ''' its header.
    ''' </summary>
    Private Sub InitGridColumns()
        Me.GridControl1.DataSource = data
        Me.GridControl1.DefaultView.PopulateColumns()
        Me.GridView1.BestFitColumns()
    End Sub

    ''' <summary>
    ''' The table is cleared first, so it stays empty when the device returns Nothing or no handles.
    ''' Rows added before an abort stay in the grid.
    ''' </summary>
    Private Sub sbtnRefreshList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnRefreshList.Click
        Dim myFactoryID() As FFSHandle_Type
        myFactoryID = GetNonErasedBlocks(ConnectedSerialPort)
        Dim ReadHeader As FFSHeader_Type
        data.Clear()
        If Not myFactoryID Is Nothing Then
            If myFactoryID.Length > 0 Then
                Dim myProgress As New dxfrmProgress()
                myProgress.sbtnAbort.Visible = True
                myProgress.picWait.Image = My.Resources._1sr04b
                myProgress.lcProgressMessage.Text = "Finding Block by Type..."
                myProgress.lcSubMessage.Text = ""
                myProgress.pbcShowProgress.Properties.Minimum = 0
                myProgress.pbcShowProgress.Properties.Maximum = myFactoryID.Length
                myProgress.pbcShowProgress.Position = 0
                myProgress.Show(Me.fMainForm)
                myProgress.Refresh()
                System.Windows.Forms.Application.DoEvents()

                Dim timer As New Stopwatch()
                With timer
                    .Reset()
                    .Start()
                End With
                Dim I As Int16
                Me.GridControl1.BeginInit()
                For I = 0 To myFactoryID.Length - 1
                    ' One serial request per handle; the progress bar maximum equals the handle
                    ' count, so position I + 1 reaches it on the last block.
                    ReadHeader = ReadBlockHeader(myFactoryID(I).Value, ConnectedSerialPort)
                    data.Rows.Add(ReadHeader.ID, ReadHeader.DataType.ToString, ReadHeader.Sent, _
                                  ReadHeader.Allocated, ReadHeader.Completed)
                    myProgress.lcProgressMessage.Text = String.Format("Finding Non-Erased Blocks - " & _
                        "Retrieving Block Headers...block {0:###,##0} of {1:###,##0}", I + 1, myFactoryID.Length)
                    myProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", _
                                                                 timer.ElapsedMilliseconds \ 1000)
                    myProgress.pbcShowProgress.Position = I + 1
                    System.Windows.Forms.Application.DoEvents()
                    ' The abort flag is only seen because DoEvents above lets the progress form
                    ' handle its button click.
                    If myProgress.boolAbort Then
                        Exit For
                    End If
                Next
                timer.Stop()
                Me.GridControl1.EndInit()
                timer = Nothing
                myProgress.Close()
                myProgress.Dispose()
                GC.Collect()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns "" unless the view is in row multi-select mode. Group rows are skipped through
    ''' IsDataRow, and lines are joined with CRLF.
    ''' </summary>
    Private Function GetSelectedRows(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView) As String
        Dim str As String = ""
        Dim row As Integer = -1
        If view.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.RowSelect AndAlso GridView1.GetSelectedRows() IsNot Nothing Then
            Dim rowData As DataRow
            For Each selectedRow As Integer In GridView1.GetSelectedRows()
                If GridView1.IsDataRow(selectedRow) Then
                    rowData = GridView1.GetDataRow(selectedRow)
                    If Not str = "" Then str &= vbCrLf
                    ' For example, block 12 shown at row handle 3 with type X gives the line
                    ' "12,3,X", which sbtnErase_Click splits back on commas.
                    str &= String.Format("{0},{1},{2}", rowData("BLOCK ID"), selectedRow, rowData("TYPE"))
                End If
            Next selectedRow
        End If
        Return str
    End Function

    ''' <summary>
    ''' The text box mirrors the current selection, which in turn enables or disables Erase through
    ''' its TextChanged handler.
    ''' </summary>
    Private Sub GridView1_SelectionChanged(ByVal sender As Object, ByVal e As SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        meditBlocksToErase.Text = GetSelectedRows(GridView1)
    End Sub

    ''' <summary>
    ''' Works from the text box content, not the live selection, so any text in that box in the
    ''' three-field form is acted on.
    ''' </summary>
    Private Sub sbtnErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnErase.Click
        Dim BlocksToErase() As String
        BlocksToErase = Split(meditBlocksToErase.Text, vbCrLf)
        ' The main form is hidden for the whole erase and shown again at the end of this handler.
        Me.fMainForm.Visible = False

        Dim myProgress As New dxfrmProgress()
        myProgress.sbtnAbort.Visible = True
        myProgress.picWait.Image = My.Resources.potloodd
        myProgress.lcProgressMessage.Text = "Erasing (de-allocating) block(s)..."
        myProgress.lcSubMessage.Text = ""
        myProgress.pbcShowProgress.Properties.Minimum = 0
        myProgress.pbcShowProgress.Properties.Maximum = BlocksToErase.Length
        myProgress.pbcShowProgress.Position = 0
        myProgress.Show(Me.fMainForm)
        myProgress.Refresh()
        System.Windows.Forms.Application.DoEvents()

        Dim timer As New Stopwatch()
        With timer
            .Reset()
            .Start()
        End With

        Dim I As Int16
        Me.GridControl1.BeginInit()

        Dim FreeCommand As FreeCommand_Type = Nothing
        Dim FreeResponse As New FreeResponse_Type
        Dim Success As Boolean = False
        Dim RespDID As UShort
        Dim RespID As UShort
        Dim ErrMessage As String = ""
        ' Lines are handled last to first. An erased block's row is found by its BLOCK ID, so
        ' removing it does not depend on the row handle in the line.
        For I = BlocksToErase.Length - 1 To 0 Step -1
            Dim SplitArray() As String
            SplitArray = Split(BlocksToErase(I), ",")
            ' Lines without exactly three comma-separated fields are skipped with no message,
            ' including a line whose TYPE itself contains a comma.
            If SplitArray.Length = 3 Then
                ' Val reads the leading number of the field, so a field that does not start with a
                ' digit becomes block 0.
                Dim Block As UShort = CType(Val(SplitArray(0)), UShort)
                Dim Row As Integer = CType(Val(SplitArray(1)), Integer)
                Dim Type As String = SplitArray(2)

                ' The same block is passed as both ends of the range, so each command covers a
                ' single block.
                Init_FreeCommand(FreeCommand, Block, Block) 'Erase (de-allocate) the block.  Only erases 1 block at a time!
                FreeResponse.SentPacket = ToBytes_FreeCommand(FreeCommand, True)

                ' GetPacket reports through the ByRef Success, ErrMessage, RespDID and RespID
                ' arguments; the timing values come from application settings.
                FreeResponse.ReceivedPacket = GetPacket(ConnectedSerialPort, My.Settings.TOMS_FFSFree, My.Settings.TA_FFSFree, _
                                                        My.Settings.PBMS_FFSFree, My.Settings.PAMS_FFSFree, Success, _
                                                        ErrMessage, FreeResponse.SentPacket, RespDID, RespID)

                ' A reply counts as an erase only if both LastBlock and ReturnValue echo the
                ' requested block; otherwise a warning is shown and the loop goes on to the next
                ' line.
                If Success Then
                    FreeResponse = Parse_FreeCommand(FreeResponse.SentPacket, FreeResponse.ReceivedPacket, FreeCommand.CRC, RespDID, RespID)
                    If Not (FreeResponse.LastBlock.Value = Block) Or Not (FreeResponse.ReturnValue.Value = Block) Then
                        XtraMessageBox.Show(String.Format("Unable to De-Allocate Block {0:###,##0}!", Block), "Erase Failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        'Remove the erased block!
                        For Each erasedRow As DataRow In data.Select(String.Format("[BLOCK ID] = {0}", Block))
                            ' The filter is built as, for example, "[BLOCK ID] = 12", and only the
                            ' first matching row is removed.
                            data.Rows.Remove(erasedRow)
                            Exit For
                        Next
                        ' The position counts lines handled so far: with 3 lines, I = 2 gives "1
                        ' of 3" and I = 0 gives "3 of 3".
                        myProgress.lcProgressMessage.Text = String.Format("Erasing (de-allocating) block(s)...block {0:###,##0} of {1:###,##0}", BlocksToErase.Length - I, BlocksToErase.Length)
                        myProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", timer.ElapsedMilliseconds \ 1000)
                        myProgress.pbcShowProgress.Position = BlocksToErase.Length - I
                        System.Windows.Forms.Application.DoEvents()
                        ' Progress and the abort check are only reached after a successful erase,
                        ' so a failed block neither moves the bar nor lets an abort stop the loop.
                        If myProgress.boolAbort Then
                            Exit For
                        End If
                    End If
                Else
                    ' A failed transfer reports the same message as a rejected reply; ErrMessage
                    ' is not shown.
                    XtraMessageBox.Show(String.Format("Unable to De-Allocate Block {0:###,##0}!", Block), "Erase Failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        Next
        timer.Stop()
        Me.GridControl1.EndInit()
        timer = Nothing
        myProgress.Close()
        myProgress.Dispose()
        GC.Collect()
        ' Restores the main form hidden at the start of the handler.
        Me.fMainForm.Visible = True

    End Sub

    ''' <summary>
    ''' The button is enabled only when the text box holds something other than white space.
    ''' </summary>
    Private Sub meditBlocksToErase_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles meditBlocksToErase.TextChanged
        If meditBlocksToErase.Text.Trim.Length > 0 Then
            sbtnErase.Enabled = True
        Else
            sbtnErase.Enabled = False
        End If
    End Sub

#Region " Export Shown Table To Various Formats "

    ''' <summary>
    ''' The suggested file name is the Bluetooth address setting followed by "_Erase_Blocks". Any
    ''' exception during export or opening is reported as a file-access problem.
    ''' </summary>
    Private Sub sbExportToXLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtExportToXLS.Click
        progressBarControl1.Visible = True
        Dim path As String = _
          ShowSaveFileDialog("Microsoft Excel Document", _
            "Microsoft Excel|*.xls", My.Settings.BluetoothAddressS2S & "_Erase_Blocks")
        ' ShowSaveFileDialog returns "" when the dialog is cancelled, so nothing is exported.
        If path <> "" Then
            Try
                ExportTo(New DevExpress.XtraExport.ExportXlsProvider(path))
                OpenFile(path)
            Catch
                XtraMessageBox.Show(Me.fMainForm, "Unable to access file... " & _
                    "perhaps, it is already open.", Application.ProductName, _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        progressBarControl1.Visible = False
    End Sub

    ''' <summary>
    ''' Starting a process with the "Open" verb on a document path lets the shell pick the program
    ''' registered for that file type.
    ''' </summary>
    Private Sub OpenFile(ByVal fileName As String)
        If XtraMessageBox.Show("Do you want to open this file?", "Export To...", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                Dim proc As New Process()
                proc.StartInfo.FileName = fileName
                proc.StartInfo.Verb = "Open"
                proc.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                proc.Start()
            Catch
                XtraMessageBox.Show(Me.fMainForm, "Cannot find an application on your " & _
                    "system suitable for opening the file with exported data.", _
                    Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        progressBarControl1.Position = 0
    End Sub

    ''' <summary>
    ''' Returns the chosen path, or "" if the dialog was not confirmed with OK.
    ''' </summary>
    Private Function ShowSaveFileDialog(ByVal title As String, ByVal filter As String, _
            ByVal strDefaultFileName As String) As String
        Dim dlg As New SaveFileDialog()
        Dim index As Integer
        Dim strDefaultFileNamePart As String
        strDefaultFileNamePart = strDefaultFileName
        ' Keeps only the text after the last dot: "abc.def_Erase_Blocks" becomes
        ' "def_Erase_Blocks", and a name with no dot is kept whole.
        index = strDefaultFileNamePart.LastIndexOf(".") + 1
        If index > 0 Then
            strDefaultFileNamePart = strDefaultFileNamePart.Substring( _
            index, strDefaultFileNamePart.Length - index)
        End If
        dlg.Title = "Export To " & title
        dlg.FileName = strDefaultFileNamePart
        dlg.Filter = filter
        If dlg.ShowDialog() = DialogResult.OK Then
            Return dlg.FileName
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' The cursor, provider and event handler are restored, disposed and detached in Finally, so a
    ''' failed export does not leave the wait cursor or a dangling handler.
    ''' </summary>
    Private Sub ExportTo(ByVal provider As DevExpress.XtraExport.IExportProvider)
        Dim currentCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Me.FindForm().Refresh()
        Dim link As DevExpress.XtraGrid.Export.BaseExportLink = Nothing
        Try
            link = GridView1.CreateExportLink(provider)
            ' Collapsed groups are not expanded in the output.
            TryCast(link, DevExpress.XtraGrid.Export.GridViewExportLink).ExpandAll = False
            AddHandler link.Progress, AddressOf Export_Progress
            ' Cells are written as their underlying values, for example booleans as booleans
            ' rather than as displayed text.
            link.ExportCellsAsDisplayText = False
            link.ExportTo(True)
        Finally
            provider.Dispose()
            If link IsNot Nothing Then
                RemoveHandler link.Progress, AddressOf Export_Progress
            End If
            Cursor.Current = currentCursor
        End Try
    End Sub

    ''' <summary>
    ''' Only the Link phase moves the bar; Update repaints it, since the export runs on the UI
    ''' thread.
    ''' </summary>
    Private Sub Export_Progress(ByVal sender As Object, _
        ByVal e As DevExpress.XtraGrid.Export.ProgressEventArgs)
        If e.Phase = DevExpress.XtraGrid.Export.ExportPhase.Link Then
            progressBarControl1.Position = e.Position
            Me.Update()
        End If
    End Sub

#End Region

End Class
