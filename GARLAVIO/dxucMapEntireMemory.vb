' Reads the header of every memory block on a device over a serial port, lists each block's ID,
' type and status flags in a read-only grid, and charts how many blocks fall into each data type
' as a pie. The constructor builds the DataTable and binds it to the grid once. The Go handler
' then clears and refills that same table while a progress form with an abort button is shown. The
' export button writes the grid to an Excel file through a DevExpress export link, shows progress
' on a bar, and can then open the file with its associated application.
Imports DevExpress.XtraEditors

Public Class dxucMapEntireMemory

    Private ConnectedSerialPort As System.IO.Ports.SerialPort

    Private StatusInfo As modRead.FFSReadResponse_Type = New modRead.FFSReadResponse_Type
    ''' <summary>
    ''' Owner window: it is hidden while mapping runs, owns the progress form and parents the error
    ''' messages.
    ''' </summary>
    Friend fMainForm As dxfrmCommunications
    ''' <summary>
    ''' Shared by the constructor, the grid binding and the Go handler; the handler clears and
    ''' refills it rather than replacing it, so the grid stays bound to this instance.
    ''' </summary>
    Private data As New DataTable()


    Sub New(ByRef thisSerialPort As System.IO.Ports.SerialPort)

        ' This call is required by the designer.
        InitializeComponent()

        ' The port is kept for every later ReadBlockHeader call in the Go handler.
        ConnectedSerialPort = thisSerialPort
        InitData()
        Me.data.Clear()
        ' Columns must exist in the table before the grid binds, because PopulateColumns creates
        ' grid columns from the table's schema.
        InitGridColumns()

    End Sub 'New

    ''' <summary>
    ''' All five columns are read-only, so grid users can view the map but not edit it.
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
    ''' Overload that defaults to an editable column.
    ''' </summary>
    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type)
        AddColumn(data, name, type, False)
    End Sub

    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type, ByVal ro As Boolean)
        Dim col As DataColumn = New DataColumn(name, type)
        col.Caption = name
        col.ReadOnly = ro
        data.Columns.Add(col)
    End Sub

    Private Sub InitGridColumns()
        GridControl1.DataSource = data
        ' PopulateColumns makes one grid column per DataTable column, using the captions set in
        ' AddColumn.
        GridControl1.DefaultView.PopulateColumns()
        GridView1.BestFitColumns()
    End Sub

    Private Sub sbtnGo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbtnGo.Click
        ' Any failing statement is skipped rather than thrown, so a failed block read must be
        ' detected through Err.Number below.
        On Error Resume Next

        fMainForm.Visible = False

        Dim thisProgressForm As New dxfrmProgress()

        '***************************
        'FORM PROGRESS/ABORT
        thisProgressForm.sbtnAbort.Visible = True
        thisProgressForm.picWait.Image = My.Resources.m_glass_a
        thisProgressForm.lcProgressMessage.Text = "Mapping Entire Memory..."
        thisProgressForm.lcSubMessage.Text = ""
        thisProgressForm.pbcShowProgress.Properties.Minimum = 0
        thisProgressForm.pbcShowProgress.Properties.Maximum = My.Settings.TotalDeviceBlocks
        thisProgressForm.pbcShowProgress.Position = 0

        thisProgressForm.Show(fMainForm)
        thisProgressForm.Refresh()
        ' Lets the progress form paint before the long read loop takes over the UI thread.
        Application.DoEvents()

        '***************************
        Dim stopwatch As New Stopwatch()

        With stopwatch
            .Reset()
            .Start()
        End With

        'MAP THE ENTIRE MEMORY

        Dim i As UShort
        Dim typeShot, typePressureLog, typeCalibrationLog, typeSchedule, typeCalibrationCoefficients, typeDevicePersonalization, typeErased, typeOther As UShort
        Dim thisBlockAddress As modRead.FFSHeader_Type

        typeShot = 0
        typePressureLog = 0
        typeCalibrationLog = 0
        typeSchedule = 0
        typeCalibrationCoefficients = 0
        typeDevicePersonalization = 0
        typeErased = 0
        typeOther = 0

        Me.data.Clear()

        GridControl1.BeginInit()

        ' Blocks are read in order from 0. Each pass updates the progress text and bar, then
        ' checks the abort flag.
        For i = 0 To My.Settings.TotalDeviceBlocks - 1

            ' Clearing first means Err.Number reflects only this block's read. A failed read adds
            ' no row and no count, but still advances the progress.
            Err.Clear()
            thisBlockAddress = ReadBlockHeader(i, ConnectedSerialPort)

            If Err.Number = 0 Then
            ' Tallies this block's type for the pie chart. Any type not listed explicitly goes
            ' into typeOther.
            Select Case thisBlockAddress.DataType
                Case modPackets.FFSDataType_Type.ACOUSTIC_SHOT
                    typeShot = typeShot + 1
                Case modPackets.FFSDataType_Type.PRESSURE_LOG
                    typePressureLog = typePressureLog + 1
                Case modPackets.FFSDataType_Type.CALIBRATION_LOG
                    typeCalibrationLog = typeCalibrationLog + 1
                Case modPackets.FFSDataType_Type.SCHEDULE
                    typeSchedule = typeSchedule + 1
                Case modPackets.FFSDataType_Type.CALIBRATION_COEFFICIENTS
                    typeCalibrationCoefficients = typeCalibrationCoefficients + 1
                Case modPackets.FFSDataType_Type.DEVICE_PERSONALIZATION
                    typeDevicePersonalization = typeDevicePersonalization + 1
                Case modPackets.FFSDataType_Type.ERASED
                    typeErased = typeErased + 1
                Case Else
                    typeOther = typeOther + 1
            End Select

            Me.data.Rows.Add(New Object() {thisBlockAddress.ID, thisBlockAddress.DataType.ToString(), thisBlockAddress.Sent, _
                                           thisBlockAddress.Allocated, thisBlockAddress.Completed})
            End If

            thisProgressForm.lcProgressMessage.Text = String.Format("Mapping Entire Memory...block {0:###,##0} of {1:###,##0}", i + 1, My.Settings.TotalDeviceBlocks)
            ' Integer division by 1000 gives whole elapsed seconds, for example 2,750 ms shows as
            ' 2.
            thisProgressForm.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", stopwatch.ElapsedMilliseconds \ 1000)


            thisProgressForm.pbcShowProgress.Position = i + 1
            ' Pumps messages so a click on the Abort button can be handled and set boolAbort
            ' during the loop.
            Application.DoEvents()

            ' Abort is checked after the row is added, so a block just read successfully is always
            ' in the table.
            If thisProgressForm.boolAbort Then Exit For

        Next

        ' Replaces the loop's tally with every block not counted in a named type. This includes
        ' failed reads and blocks never reached after an abort. For example, 1,024 total blocks
        ' with 20 shots and 1,000 erased gives 4 here.
        typeOther = My.Settings.TotalDeviceBlocks - (typeShot + typePressureLog + typeCalibrationLog + typeSchedule + typeCalibrationCoefficients + typeDevicePersonalization + typeErased)

        GridControl1.EndInit()

        Dim currentSeries As UShort

        'display this as a pie chart:

        'Create Logs Pie Chart            
        cfxBlocks.Data.Series = 1

        ' The erased slice is always charted, so the point count starts at 1 and each non-zero
        ' category adds one.
        currentSeries = 1

        If typeShot > 0 Then currentSeries += 1
        If typePressureLog > 0 Then currentSeries += 1
        If typeCalibrationLog > 0 Then currentSeries += 1
        If typeSchedule > 0 Then currentSeries += 1
        If typeCalibrationCoefficients > 0 Then currentSeries += 1
        If typeDevicePersonalization > 0 Then currentSeries += 1
        If typeOther > 0 Then currentSeries += 1

        ' With 1,000 erased, 20 shots and all else zero, Points is 2. Erased fills index 0 and
        ' shots index 1.
        cfxBlocks.Data.Points = currentSeries

        currentSeries = 1
        cfxBlocks.Data.Labels(currentSeries - 1) = String.Format("Free (Erased): {0:###,##0}", typeErased)
        ' Index 0 is always the erased count, even when that count is zero.
        cfxBlocks.Data(0, currentSeries - 1) = typeErased

        If typeShot > 0 Then
            ' Each category present takes the next free index, so indices stay contiguous in the
            ' fixed order used by the code.
            currentSeries = currentSeries + 1
            cfxBlocks.Data.Labels(currentSeries - 1) = String.Format("Acoustic Shots: {0:###,##0}", typeShot)
            cfxBlocks.Data(0, currentSeries - 1) = typeShot
        End If

        If typePressureLog > 0 Then
            currentSeries = currentSeries + 1
            cfxBlocks.Data.Labels(currentSeries - 1) = String.Format("Pressure Logs: {0:###,##0}", typePressureLog)
            cfxBlocks.Data(0, currentSeries - 1) = typePressureLog
        End If

        If typeCalibrationLog > 0 Then
            currentSeries = currentSeries + 1
            cfxBlocks.Data.Labels(currentSeries - 1) = String.Format("Calibration Logs: {0:###,##0}", typeCalibrationLog)
            cfxBlocks.Data(0, currentSeries - 1) = typeCalibrationLog
        End If

        If typeSchedule > 0 Then
            currentSeries = currentSeries + 1
            cfxBlocks.Data.Labels(currentSeries - 1) = String.Format("Schedule: {0:###,##0}", typeSchedule)
            cfxBlocks.Data(0, currentSeries - 1) = typeSchedule
        End If

        If typeCalibrationCoefficients > 0 Then
            currentSeries = currentSeries + 1
            cfxBlocks.Data.Labels(currentSeries - 1) = String.Format("Calibration Coefficients: {0:###,##0}", typeCalibrationCoefficients)
            cfxBlocks.Data(0, currentSeries - 1) = typeCalibrationCoefficients
        End If


        If typeDevicePersonalization > 0 Then
            currentSeries = currentSeries + 1
            cfxBlocks.Data.Labels(currentSeries - 1) = String.Format("Device Personalization: {0:###,##0}", typeDevicePersonalization)
            cfxBlocks.Data(0, currentSeries - 1) = typeDevicePersonalization
        End If

        If typeOther > 0 Then
            currentSeries = currentSeries + 1
            cfxBlocks.Data.Labels(currentSeries - 1) = String.Format("Other/Unknown: {0:###,##0}", typeOther)
            cfxBlocks.Data(0, currentSeries - 1) = typeOther
        End If

        'With Analysis Results...
        cfxBlocks.View3D.Enabled = False
        pcPieChart.Visible = True
        stopwatch.Stop()
        stopwatch = Nothing

        thisProgressForm.Close()
        thisProgressForm.Dispose()

        ' Forces a collection after the large read loop before the main form is shown again.
        System.GC.Collect()

        fMainForm.Visible = True
    End Sub

    Private Sub sbExportToXLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtExportToXLS.Click
        Dim fileName As String

        progressBarControl1.Visible = True

        ' The default file name is the configured Bluetooth address followed by
        ' "_Map_Entire_Memory".
        fileName = ShowSaveFileDialog("Microsoft Excel Document", "Microsoft Excel|*.xls", My.Settings.BluetoothAddressS2S & "_Map_Entire_Memory")
        ' An empty string means the save dialog was cancelled, so nothing is exported.
        If fileName <> "" Then
            Try
                ExportTo(New DevExpress.XtraExport.ExportXlsProvider(fileName))
                OpenFile(fileName)
            Catch
                XtraMessageBox.Show(fMainForm, "Unable to access file... perhaps, it is already open.", Application.ProductName, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            End Try
        End If

        progressBarControl1.Visible = False
    End Sub

    Private Sub OpenFile(ByVal fileName As String)
        ' The file is opened only if the user answers Yes. The "Open" verb uses the shell's file
        ' association for the file type.
        If XtraMessageBox.Show("Do you want to open this file?", "Export To...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                Dim proc As New Diagnostics.Process()
                proc.StartInfo.FileName = fileName
                proc.StartInfo.Verb = "Open"
                proc.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                proc.Start()
            Catch
                XtraMessageBox.Show(fMainForm, "Cannot find an application on your system suitable for opening the file with exported data.", Application.ProductName, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            End Try
        End If
        ' Resets the export bar whether or not the file was opened.
        progressBarControl1.Position = 0
    End Sub

    Private Function ShowSaveFileDialog(ByVal title As String, ByVal filter As String, ByVal strDefaultFileName As String) As String
        Dim dialog As New SaveFileDialog()
        Dim dirChar As Integer
        Dim strFileName As String

        strFileName = strDefaultFileName
        ' If the default name contains a ".", only the text after the last dot is kept. For
        ' example "a.b_Map" becomes "b_Map"; with no dot, LastIndexOf gives -1, dirChar is 0 and
        ' the name is used unchanged.
        dirChar = strFileName.LastIndexOf(".") + 1
        If dirChar > 0 Then
            strFileName = strFileName.Substring(dirChar, strFileName.Length - (dirChar))
        End If

        dialog.Title = "Export To " & title
        dialog.FileName = strFileName
        dialog.Filter = filter
        If dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Return dialog.FileName
        Else
            Return ""
        End If
    End Function

    Private Sub ExportTo(ByVal provider As DevExpress.XtraExport.IExportProvider)
        Dim prevCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        ' Refreshing the form makes the wait cursor and the visible progress bar show before the
        ' export blocks the UI.
        Me.FindForm().Refresh()

        Dim link As DevExpress.XtraGrid.Export.BaseExportLink = GridView1.CreateExportLink(provider)
        ' Grouped rows are not expanded, and raw cell values rather than display text are written
        ' to the file.
        TryCast(link, DevExpress.XtraGrid.Export.GridViewExportLink).ExpandAll = False
        AddHandler link.Progress, AddressOf Export_Progress
        link.ExportCellsAsDisplayText = False
        Try
            link.ExportTo(True)
        Finally
            provider.Dispose()

            RemoveHandler link.Progress, AddressOf Export_Progress
            Cursor.Current = prevCursor
        End Try
    End Sub
    Private Sub Export_Progress(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Export.ProgressEventArgs)
        ' Only the Link phase drives the bar. Update repaints it right away, since the export runs
        ' on the UI thread.
        If e.Phase = DevExpress.XtraGrid.Export.ExportPhase.Link Then
            progressBarControl1.Position = e.Position
            Me.Update()
        End If
    End Sub

End Class
