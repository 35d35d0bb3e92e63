' Lists the completed acoustic shot blocks found over a serial port within a chosen time window,
' and exports that list to an Excel file. The constructor builds a table of columns and binds it
' to the grid. The Go button asks GetShotBlocks for block handles between the two date editors and
' reads each block's header. It adds a row only for headers that were read successfully and are
' both allocated and completed. Export runs through a save dialog and the grid's export link,
' which drives a progress bar, then offers to open the file. fMainForm must be set before Go is
' clicked, because the search hides it and uses it as the progress dialog's owner.
Imports System.IO.Ports
Imports S2SAudio
Imports GARLAVIO.modPackets
Imports CDINTShotData

Public Class dxucFindAcousticShots
    Inherits DevExpress.XtraEditors.XtraUserControl
    ''' <summary>
    ''' Port handed in by the constructor; every block query and header read in this control goes
    ''' through it.
    ''' </summary>
    Private ConnectedSerialPort As SerialPort
    Dim StatusInfo As FFSReadResponse_Type = New FFSReadResponse_Type
    Public fMainForm As Form
    ''' <summary>
    ''' Backs the grid. Each search clears it, so results replace the previous search rather than
    ''' being added to it.
    ''' </summary>
    Private data As DataTable

    Sub New(ByRef thisSerialPort As SerialPort)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ConnectedSerialPort = thisSerialPort

        ' InitData must run before InitGridColumns, because the grid's columns are populated from
        ' this table's columns.
        InitData()
        data.Clear()
        InitGridColumns()

    End Sub

    Private Sub InitData()
        data = New DataTable("ColumnsTable")
        data.BeginInit()

        ' Every column is read-only so grid users cannot edit device data; the search fills each
        ' new row before adding it to the table.
        AddColumn(data, "BLOCK ID", Type.GetType("System.UInt16"), True)
        AddColumn(data, "SENT", Type.GetType("System.Boolean"), True)
        AddColumn(data, "ALLOCATED", Type.GetType("System.Boolean"), True)
        AddColumn(data, "COMPLETED", Type.GetType("System.Boolean"), True)
        AddColumn(data, "DATA LENGTH", Type.GetType("System.UInt16"), True)
        AddColumn(data, "DATE - TIME", Type.GetType("System.DateTime"), True)
        AddColumn(data, "U.W.I.", Type.GetType("System.String"), True)
        AddColumn(data, "WELL NAME", Type.GetType("System.String"), True)
        AddColumn(data, "NOTES", Type.GetType("System.String"), True)
        AddColumn(data, "CURRENT SHOT COUNT NUMBER", Type.GetType("System.UInt32"), True)

        data.EndInit()
    End Sub

    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type)
        AddColumn(data, name, type, False)
    End Sub

    ''' <summary>
    ''' The caption is set to the name, so the grid header shows the same text as the column key.
    ''' </summary>
    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type, ByVal ro As Boolean)
        Dim dc As DataColumn = New DataColumn(name, type)
        dc.Caption = name
        dc.ReadOnly = ro
        data.Columns.Add(dc)
    End Sub

    Private Sub InitGridColumns()
        GridControl1.DataSource = data

        ' Grid columns are created in table order, so Columns(0) below is BLOCK ID, which carries
        ' the record count in the footer.
        GridControl1.DefaultView.PopulateColumns()
        GridView1.BestFitColumns()
        GridView1.OptionsView.ShowFooter = True
        GridView1.Columns(0).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        GridView1.Columns(0).SummaryItem.FieldName = "BLOCK ID"
        GridView1.Columns(0).SummaryItem.DisplayFormat = "Total: {0} records"
        GridView1.Columns("DATE - TIME").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        ' Uses a 12-hour clock with an AM/PM marker.
        GridView1.Columns("DATE - TIME").DisplayFormat.FormatString = "{0:yyyy-MMM-dd  hh:mm:ss tt}"
        GridView1.Columns("CURRENT SHOT COUNT NUMBER").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' The third, blank section is used for zero, so 1234567 shows as 1,234,567 and 0 shows as
        ' an empty cell.
        GridView1.Columns("CURRENT SHOT COUNT NUMBER").DisplayFormat.FormatString = "###,###,##0;; "

    End Sub

    Private Sub sbtnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnGo.Click
        ' A Nothing or empty result means there is nothing to read, and the grid is left empty.
        Dim mem As FFSHandle_Type() = GetShotBlocks(ConnectedSerialPort, DateEditStartTime.EditValue, DateEditEndTime.EditValue)
        ' The table is cleared before the check, so an empty search still wipes the old rows.
        data.Clear()
        If Not mem Is Nothing AndAlso mem.Length > 0 Then
            ' The main form stays hidden while the progress dialog runs and is shown again once
            ' the loop ends.
            fMainForm.Visible = False
            Dim sh As ShotHeader_Type
            Dim fProgress As New dxfrmProgress
            fProgress.sbtnAbort.Visible = True
            fProgress.picWait.Image = My.Resources._1sr04b
            fProgress.lcProgressMessage.Text = "Finding Acoustic Shots..."
            fProgress.lcSubMessage.Text = ""
            fProgress.pbcShowProgress.Properties.Minimum = 0
            ' The maximum equals the block count and the position is set to rec + 1, so the bar is
            ' full after the last block.
            fProgress.pbcShowProgress.Properties.Maximum = mem.Length
            fProgress.pbcShowProgress.Position = 0
            fProgress.Show(fMainForm)
            fProgress.Refresh()
            ' Lets the dialog paint before the blocking serial reads begin.
            Application.DoEvents()

            Dim sw As New Stopwatch
            With sw
                .Reset()
                .Start()
                GridControl1.BeginInit()
                For rec As Integer = 0 To mem.Length - 1
                    ' Reads one header per block synchronously over the port.
                    sh = ReadAcousticShotHeader(mem(rec).Value, ConnectedSerialPort)
                    ' Blocks that fail any of the three tests are skipped but still advance the
                    ' progress counter.
                    If sh.Completed And sh.boolReadSuccessful And sh.Allocated Then
                        Dim row As DataRow
                        row = data.NewRow()
                        row("BLOCK ID") = sh.BlockID
                        row("SENT") = sh.Sent
                        row("ALLOCATED") = sh.Allocated
                        row("COMPLETED") = sh.Completed
                        row("DATA LENGTH") = sh.DataHeader.DataLength
                        row("DATE - TIME") = sh.Time.DateTime
                        row("U.W.I.") = sh.Well.UWI
                        row("WELL NAME") = sh.Well.Name
                        row("NOTES") = sh.DataHeader.Notes
                        row("CURRENT SHOT COUNT NUMBER") = sh.ShotCount
                        data.Rows.Add(row)
                    End If
                    fProgress.lcProgressMessage.Text = String.Format("Finding Acoustic Shots - Retrieving Headers...block {0:###,##0} of {1:###,##0}", rec + 1, mem.Length)
                    ' Integer division truncates the time, so 2999 ms shows as 2 seconds.
                    fProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", .ElapsedMilliseconds \ 1000)
                    fProgress.pbcShowProgress.Position = rec + 1
                    ' Pumping messages here is what lets a click on the Abort button set
                    ' boolAbort. On abort, rows already added stay in the grid.
                    Application.DoEvents()
                    If fProgress.boolAbort Then
                        Exit For
                    End If
                Next rec
                .Stop()
                GridControl1.EndInit()
            End With
            fProgress.Close()
            fProgress.Dispose()
            GC.Collect()
            fMainForm.Visible = True
        End If
    End Sub

    Private Sub sbExportToXLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtExportToXLS.Click
        progressBarControl1.Visible = True
        ' The default name is built from the BluetoothAddressS2S setting plus "_Find_Blocks", and
        ' ShowSaveFileDialog may trim it further.
        Dim FileName As String = ShowSaveFileDialog("Microsoft Excel Document", "Microsoft Excel|*.xls", My.Settings.BluetoothAddressS2S & "_Find_Blocks")
        ' An empty string means the dialog was cancelled.
        If FileName <> "" Then
            Try
                ExportTo(New DevExpress.XtraExport.ExportXlsProvider(FileName))
                OpenFile(FileName)
            Catch
                ' Any exception thrown by the export reaches this handler and is reported as a
                ' file-access problem.
                DevExpress.XtraEditors.XtraMessageBox.Show(fMainForm, "Unable to access file... perhaps, it is already open.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        ' The bar is hidden again whether or not an export took place.
        progressBarControl1.Visible = False
    End Sub

    Private Sub OpenFile(ByVal fileName As String)
        If (DevExpress.XtraEditors.XtraMessageBox.Show("Do you want to open this file?", "Export To...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes) Then
            Try
                Dim p As New Process
                ' Starting a process on the document path opens it with whatever application the
                ' shell associates with the file type.
                p.StartInfo.FileName = fileName
                p.StartInfo.Verb = "Open"
                p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                p.Start()
            Catch
                DevExpress.XtraEditors.XtraMessageBox.Show(fMainForm, "Cannot find an application on your system suitable for opening the file with exported data.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        ' Resets the bar whatever the user answered.
        progressBarControl1.Position = 0
    End Sub

    ''' <summary>
    ''' Returns the chosen path, or "" when the user cancels.
    ''' </summary>
    Private Function ShowSaveFileDialog(ByVal title As String, ByVal filter As String, ByVal strDefaultFileName As String) As String
        Dim fd As New SaveFileDialog()
        ' LastIndexOf gives -1 when there is no dot, making index 0 and keeping the name whole.
        ' "abc.xls" keeps only the text after the last dot, "xls".
        Dim index As Integer = strDefaultFileName.LastIndexOf(".") + 1
        If index > 0 Then
            strDefaultFileName = strDefaultFileName.Substring(index, strDefaultFileName.Length - index)
        End If
        fd.Title = "Export To " & title
        fd.FileName = strDefaultFileName
        fd.Filter = filter
        If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return fd.FileName
        End If
        Return ""
    End Function

    Private Sub ExportTo(ByVal provider As DevExpress.XtraExport.IExportProvider)
        Dim savedCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Me.FindForm().Refresh()
        Dim link As DevExpress.XtraGrid.Export.BaseExportLink = GridView1.CreateExportLink(provider)
        TryCast(link, DevExpress.XtraGrid.Export.GridViewExportLink).ExpandAll = False
        AddHandler link.Progress, New DevExpress.XtraGrid.Export.ProgressEventHandler(AddressOf Export_Progress)
        ' Cells are exported as values rather than display text, so a shot count goes out as
        ' 1234567, not "1,234,567".
        link.ExportCellsAsDisplayText = False
        Try
            link.ExportTo(True)
        Finally
            ' The Finally block closes the provider and restores the cursor even when the export
            ' fails. The exception still reaches the caller's Catch.
            provider.Dispose()
            RemoveHandler link.Progress, New DevExpress.XtraGrid.Export.ProgressEventHandler(AddressOf Export_Progress)
            Cursor.Current = savedCursor
        End Try
    End Sub

    Private Sub Export_Progress(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Export.ProgressEventArgs)
        ' Only the row phase moves the bar, using the position reported by the export.
        If (e.Phase = DevExpress.XtraGrid.Export.ExportPhase.Row) Then
            progressBarControl1.Position = e.Position
            ' Repaints at once, since the export runs on the UI thread.
            Me.Update()
        End If
    End Sub

    Private Sub dxucFindAcousticShots_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The default window runs from 24 hours before now to 24 hours after that start, which is
        ' the present moment.
        DateEditStartTime.DateTime = DateAdd(DateInterval.Day, -1, Now)
        DateEditEndTime.DateTime = DateAdd(DateInterval.Day, 1, DateEditStartTime.DateTime)
    End Sub

    Private Sub DateEditEndTime_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEditEndTime.EditValueChanged
        ' If the start editor's minimum exceeds the new end value, that minimum is lowered to the
        ' end value.
        If DateEditStartTime.Properties.MinValue > DateEditEndTime.EditValue Then
            DateEditStartTime.Properties.MinValue = DateEditEndTime.EditValue
        End If
    End Sub

    Private Sub DateEditStartTime_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEditStartTime.EditValueChanged
        ' The end editor cannot be set earlier than the start. This handler also fires when Load
        ' sets the start date.
        DateEditEndTime.Properties.MinValue = DateEditStartTime.EditValue
    End Sub
End Class
