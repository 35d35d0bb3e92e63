' Lists the device's blocks of one chosen type in a grid and can export that grid to an Excel
' file. The Go handler gets block handles from modFind.GetBlocks over the serial port given to the
' constructor, reads each block's header and adds one row per header to a DataTable bound to the
' grid. The table's columns are built in the constructor before the grid is bound, so the grid can
' generate its columns from them. While blocks are read, a progress dialog shows the count and
' elapsed time and can stop the loop early, and the main form stays hidden until the loop ends.
Imports System.Type
Imports System.IO

Public Class dxucFindBlocks

    Private ConnectedSerialPort As System.IO.Ports.SerialPort
    Private StatusInfo As modRead.FFSReadResponse_Type = New modRead.FFSReadResponse_Type   'Holder for the current status information
    ''' <summary>
    ''' The owner must assign this before Go is clicked, because the Go handler hides and reshows
    ''' this form without checking it for Nothing.
    ''' </summary>
    Friend fMainForm As dxfrmCommunications
    Private data As DataTable = New DataTable

    Public Sub New(ByRef thisSerialPort As System.IO.Ports.SerialPort)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        ConnectedSerialPort = thisSerialPort

        ' InitData replaces the data field with a new table, so it must run before InitGridColumns
        ' binds the grid to that field.
        InitData()

        data.Clear()
        InitGridColumns()

    End Sub

    ' Create the DataTable and its columns.
    Private Sub InitData()

        data = New DataTable("ColumnsTable")
        data.BeginInit()
        ' The last argument True makes every column read-only, so users cannot edit cells in the
        ' grid, while code still fills rows through Rows.Add.
        AddColumn(data, "BLOCK ID", Type.GetType("System.UInt16"), True)
        AddColumn(data, "TYPE", Type.GetType("System.String"), True)
        AddColumn(data, "SENT", Type.GetType("System.Boolean"), True)
        AddColumn(data, "ALLOCATED", Type.GetType("System.Boolean"), True)
        AddColumn(data, "COMPLETED", Type.GetType("System.Boolean"), True)
        data.EndInit()

    End Sub

    ''' <summary>
    ''' Passes False for the last argument, giving an editable column.
    ''' </summary>
    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type)
        AddColumn(data, name, type, False)
    End Sub

    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type, ByVal ro As Boolean)
        Dim column As DataColumn = New DataColumn(name, type)
        column.Caption = name
        column.ReadOnly = ro
        data.Columns.Add(column)
    End Sub

    Private Sub InitGridColumns()
        ' Assign the DataTable to be the data source of the grid.
        GridControl1.DataSource = data

        ' Enable automatic generation of GridColumns.
        GridControl1.DefaultView.PopulateColumns()

        ' Autosize Column width
        GridView1.BestFitColumns()
    End Sub

    Private Sub sbtnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnGo.Click
        Dim sh As modRead.FFSHeader_Type
        ' The radio group's value is boxed here and cast to the block type enum in the GetBlocks
        ' call, so a value that is not of that enum makes the cast throw.
        Dim ffsDataType As Object = rgBlockType.EditValue
        Dim objHandle() As modPackets.FFSHandle_Type

        objHandle = modFind.GetBlocks(CType(ffsDataType, modPackets.FFSDataType_Type), ConnectedSerialPort)

        ' Runs even when no handles come back, so an empty search leaves the grid empty rather
        ' than showing old results.
        data.Clear()                 ' Clear data from previous finding

        If (objHandle IsNot Nothing) AndAlso (objHandle.Length > 0) Then

            Dim i As Short      ' the number of the current shot

            Me.fMainForm.Visible = False

            Dim dxfrmProg As New dxfrmProgress()
            dxfrmProg.sbtnAbort.Visible = True
            dxfrmProg.picWait.Image = My.Resources._1sr04b
            dxfrmProg.lcProgressMessage.Text = "Finding Block by Type..."
            dxfrmProg.lcSubMessage.Text = ""
            dxfrmProg.pbcShowProgress.Properties.Minimum = 0
            ' Maximum equals the handle count and Position is set to i + 1 on each pass, so the
            ' bar is full after the last block.
            dxfrmProg.pbcShowProgress.Properties.Maximum = objHandle.Length
            dxfrmProg.pbcShowProgress.Position = 0
            dxfrmProg.Show(Me.fMainForm)
            dxfrmProg.Refresh()
            Application.DoEvents()

            Dim thisWatch As New System.Diagnostics.Stopwatch

            With thisWatch
                .Reset()
                .Start()
            End With

            GridControl1.BeginInit()

            ' The Finally block always closes the dialog and shows the main form again, even if a
            ' header read throws; the exception still propagates afterwards.
            Try
            ' Go through the blocks list
            For i = 0 To objHandle.Length - 1

                ' Headers are read one at a time over the same port, in the order GetBlocks
                ' returned the handles.
                sh = modRead.ReadBlockHeader(CUShort(objHandle(i).Value), ConnectedSerialPort)

                ' Values follow the column order set in InitData, and the block type enum is
                ' stored as its name text.
                data.Rows.Add(sh.ID, sh.DataType.ToString, sh.Sent, sh.Allocated, sh.Completed)

                ' update the progress dialog
                dxfrmProg.lcProgressMessage.Text = String.Format("Finding Blocks - Retrieving Block Headers...block {0:###,##0} of {1:###,##0}", i + 1, objHandle.Length)
                ' Integer division rounds down to whole seconds, so 2500 ms shows as 2.
                dxfrmProg.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", thisWatch.ElapsedMilliseconds \ 1000)
                dxfrmProg.pbcShowProgress.Position = i + 1
                ' Pumping messages lets the dialog handle an Abort click and set boolAbort, which
                ' is checked next; rows added before the abort stay in the grid.
                Application.DoEvents()

                If dxfrmProg.boolAbort = True Then Exit For

            Next i

            Finally
            thisWatch.Stop()

            GridControl1.EndInit()

            thisWatch = Nothing
            ' Cleanup
            dxfrmProg.Close()
            dxfrmProg.Dispose()
            System.GC.Collect()

            Me.fMainForm.Visible = True
            End Try
        End If

    End Sub

    Private Sub sbExportToXLS_Click(sender As System.Object, e As System.EventArgs) Handles sbtExportToXLS.Click
        Me.progressBarControl1.Visible = True
        Dim filePath As String = ShowSaveFileDialog("Microsoft Excel Document", "Microsoft Excel|*.xls", My.Settings.BluetoothAddressS2S & "_Find_Blocks")

        ' ShowSaveFileDialog returns an empty string when the user cancels, and then nothing is
        ' exported.
        If filePath <> "" Then
            Try
                ExportTo(New DevExpress.XtraExport.ExportXlsProvider(filePath))
                OpenFile(filePath)
            Catch
                DevExpress.XtraEditors.XtraMessageBox.Show(Me.fMainForm, "Unable to access file... perhaps, it is already open.",
                    Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Me.progressBarControl1.Visible = False
    End Sub

    Private Sub OpenFile(ByVal fileName As String)
        If DevExpress.XtraEditors.XtraMessageBox.Show("Do you want to open this file?", "Export To...",
           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                Dim openFileDialog1 As New Process()
                openFileDialog1.StartInfo.FileName = fileName
                openFileDialog1.StartInfo.Verb = "Open"
                openFileDialog1.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                openFileDialog1.Start()
            Catch
                DevExpress.XtraEditors.XtraMessageBox.Show(Me.fMainForm,
                    "Cannot find an application on your system suitable for opening the file with exported data.",
                    Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        progressBarControl1.Position = 0
    End Sub

    Private Function ShowSaveFileDialog(ByVal title As String, ByVal filter As String, ByVal strDefaultFileName As String) As String
        Dim saveFileDialog1 As New SaveFileDialog()
        Dim i As Integer
        Dim name As String = strDefaultFileName
        ' LastIndexOf gives -1 when there is no dot, so i is 0 and the name is kept; for
        ' "a.b_Find_Blocks", i is 2 and the name becomes "b_Find_Blocks".
        i = name.LastIndexOf(".") + 1
        If (i > 0) Then name = name.Substring(i, name.Length - i)
        saveFileDialog1.Title = "Export To " & title
        saveFileDialog1.FileName = name
        saveFileDialog1.Filter = filter
        If (saveFileDialog1.ShowDialog() = DialogResult.OK) Then
            Return saveFileDialog1.FileName
        End If
        Return ""
    End Function

    Private Sub ExportTo(ByVal provider As DevExpress.XtraExport.IExportProvider)
        Dim currentCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Me.FindForm().Refresh()
        Try
        Dim link As DevExpress.XtraGrid.Export.BaseExportLink = GridView1.CreateExportLink(provider)
        TryCast(link, DevExpress.XtraGrid.Export.GridViewExportLink).ExpandAll = False
        AddHandler link.Progress, AddressOf Export_Progress
        ' Exports the underlying cell values instead of the text the grid shows.
        link.ExportCellsAsDisplayText = False
        link.ExportTo(True)
        RemoveHandler link.Progress, AddressOf Export_Progress
        Finally
        ' The provider is disposed here even when the export throws, so the file is released
        ' before the caller reports the error.
        provider.Dispose()
        Cursor.Current = currentCursor
        End Try
    End Sub

    Private Sub Export_Progress(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Export.ProgressEventArgs)
        ' Only the link phase moves the bar; Update repaints it at once because the export runs on
        ' the UI thread.
        If (e.Phase = DevExpress.XtraGrid.Export.ExportPhase.Link) Then
            progressBarControl1.Position = e.Position
            Me.Update()
        End If
    End Sub


End Class
