' Shows acoustic shot block headers in a DevExpress grid bound to a DataTable and, for the focused
' row, reads that block from the connected device over a serial port and charts it. The
' constructor must run InitData before InitGridColumns, because the grid builds its columns from
' the table's schema. InitGridColumns either restores a saved XML layout or applies default
' formatting and saves it as the default layout file. Focusing a data row stores its BLOCK ID in
' the View Charts button's Tag, and the button's click handler reads that ID back to drive the
' whole device read and plot sequence.
Imports System.Data.DataColumn
Imports System.Data.DataRow
Imports ChartFX.WinForms.Adornments

Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils

Imports System.Runtime.InteropServices

Partial Public Class dxucShotHeaderTable
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Class Level Variables"

#End Region

    ''' <summary>
    ''' Bound to GridControl1 as its DataSource; InitData replaces this instance with a new table
    ''' that carries the 23 defined columns.
    ''' </summary>
    Private data As New DataTable

    Public Sub New(ByRef thisSerialPort As System.IO.Ports.SerialPort)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Kept in ConnectedSerialPort because every device read in sbtnViewCharts_Click goes
        ' through this port.
        ConnectedSerialPort = thisSerialPort
        Call InitData()
        'initialize and populate the DataTable

        data.Clear()

        Call InitGridColumns()

        ' Runs after either layout branch. The restore branch never reaches the loop in
        ' InitGridColumns, so this line keeps the SELECTED checkbox editable whether the layout
        ' was restored or built from defaults.
        GridView1.Columns("SELECTED").OptionsColumn.AllowEdit = True

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub InitData()

        ' Column order matters: PopulateColumns creates grid columns in this order, and
        ' InitGridColumns relies on index 0 being DATE - TIME.
        data = New DataTable("ColumnsTable")
        data.BeginInit()
        'add standard columns

        AddColumn(data, "DATE - TIME", GetType(Date), True)                             '0
        ' SELECTED is the only column left writable, matching the grid, where it is the only
        ' column with editing allowed.
        AddColumn(data, "SELECTED", GetType(Boolean), False)                            '1

        AddColumn(data, "SENT", GetType(Boolean), True)                                 '2
        AddColumn(data, "BLOCK ID", GetType(UInt16), True)                              '3

        AddColumn(data, "FLAGS", GetType(UInt16), True)                                 '4
        AddColumn(data, "ALLOCATED", GetType(Boolean), True)                            '5
        AddColumn(data, "COMPLETED", GetType(Boolean), True)                            '6
        AddColumn(data, "HEADER LENGTH", GetType(UInt16), True)                         '7
        AddColumn(data, "HEADER VERSION", GetType(UInt16), True)                        '8
        AddColumn(data, "COMPRESSION METHOD", GetType(Byte), True)                      '9

        AddColumn(data, "FIRMWARE VERSION", GetType(String), True)                      '10
        AddColumn(data, "HARDWARE VERSION", GetType(String), True)                      '11
        AddColumn(data, "BATTERY VOLTAGE", GetType(Single), True)                       '12
        AddColumn(data, "UNIT ADDRESS", GetType(String), True)                          '13
        AddColumn(data, "NOTES", GetType(String), True)                                 '14

        AddColumn(data, "DATA LENGTH", GetType(UInt16), True)                           '15
        AddColumn(data, "SAMPLE RATE", GetType(Single), True)                           '16
        AddColumn(data, "U.W.I.", GetType(String), True)                                '17
        AddColumn(data, "WELL NAME", GetType(String), True)                             '18
        AddColumn(data, "ADC PRESSURE", GetType(Integer), True)                         '19
        AddColumn(data, "ADC TEMPERATURE", GetType(Integer), True)                      '20
        AddColumn(data, "PRESSURE (kPag)", GetType(Double), True)                       '21
        AddColumn(data, "TEMPERATURE (Celsius)", GetType(Double), True)                 '22

        data.EndInit()

    End Sub

    ''' <summary>
    ''' Shorthand overload that adds a writable column.
    ''' </summary>
    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type)

        AddColumn(data, name, type, False)

    End Sub

    ''' <summary>
    ''' Caption is set to the raw name here; InitGridColumns later pads the grid captions with
    ''' spaces on each side.
    ''' </summary>
    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type, ByVal ro As Boolean)

        Dim col As DataColumn = New DataColumn(name, type)
        col.Caption = name
        col.ReadOnly = ro
        data.Columns.Add(col)

    End Sub

    Private Sub InitGridColumns()
        GridControl1.DataSource = data
        ' Creates one grid column per DataTable column, named "col" plus the field name, which is
        ' how the loop below recognises "colSELECTED".
        GridControl1.DefaultView.PopulateColumns()

        Dim thisFolderName As String = ""
        ' When a saved layout is found, it replaces all of the default formatting in the Else
        ' branch, including column visibility and alignment.
        If DoesLayoutFileExist("Comm_ShotHeaderTable.xml", thisFolderName) Then
            ' Forces the grid to build its view before the restore, so the stored column settings
            ' have columns to apply to.
            GridControl1.ForceInitialize()
            GridControl1.MainView.RestoreLayoutFromXml(thisFolderName)

        Else

            GridView1.OptionsView.ShowFooter = True
            ' Column 0 is DATE - TIME. The footer shows a Count summary on it, which counts rows;
            ' for example, 12 rows display as "Total: 12 records".
            GridView1.Columns(0).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
            GridView1.Columns(0).SummaryItem.FieldName = "BLOCK ID"
            GridView1.Columns(0).SummaryItem.DisplayFormat = "Total: {0} records"

            GridView1.Columns("SELECTED").Width = 100

            GridView1.Columns("DATE - TIME").DisplayFormat.FormatType = FormatType.DateTime
            GridView1.Columns("DATE - TIME").DisplayFormat.FormatString = "  {0:yyyy-MMM-dd  HH:mm:ss}"
            GridView1.Columns("DATE - TIME").Width = 150

            GridView1.Columns("BLOCK ID").DisplayFormat.FormatType = FormatType.Numeric
            GridView1.Columns("BLOCK ID").DisplayFormat.FormatString = "  {0:###,###,##0}  "

            GridView1.Columns("HEADER LENGTH").DisplayFormat.FormatType = FormatType.Numeric
            GridView1.Columns("HEADER LENGTH").DisplayFormat.FormatString = "  {0:###,###,##0}  "

            GridView1.Columns("BATTERY VOLTAGE").DisplayFormat.FormatType = FormatType.Numeric
            GridView1.Columns("BATTERY VOLTAGE").DisplayFormat.FormatString = "  {0:###,###,##0.0000}  "

            GridView1.Columns("NOTES").Width = 200

            GridView1.Columns("DATA LENGTH").DisplayFormat.FormatType = FormatType.Numeric
            GridView1.Columns("DATA LENGTH").DisplayFormat.FormatString = "  {0:###,###,##0}  "

            GridView1.Columns("SAMPLE RATE").DisplayFormat.FormatType = FormatType.Numeric
            GridView1.Columns("SAMPLE RATE").DisplayFormat.FormatString = "  {0:###,###,##0.000}  "

            GridView1.Columns("ADC PRESSURE").DisplayFormat.FormatType = FormatType.Numeric
            GridView1.Columns("ADC PRESSURE").DisplayFormat.FormatString = "  {0:###,###,##0}  "

            GridView1.Columns("ADC TEMPERATURE").DisplayFormat.FormatType = FormatType.Numeric
            GridView1.Columns("ADC TEMPERATURE").DisplayFormat.FormatString = "  {0:###,###,##0}  "

            GridView1.Columns("PRESSURE (kPag)").DisplayFormat.FormatType = FormatType.Numeric
            GridView1.Columns("PRESSURE (kPag)").DisplayFormat.FormatString = "  {0:###,###,##0.00}  "

            GridView1.Columns("TEMPERATURE (Celsius)").DisplayFormat.FormatType = FormatType.Numeric
            GridView1.Columns("TEMPERATURE (Celsius)").DisplayFormat.FormatString = "  {0:###,###,##0.0}  "

            GridView1.BestFitColumns()


            Dim i As Short
            ' Sets alignment by kind of column: the Boolean status columns are centred, DateTime
            ' is centred, Numeric is right aligned, and everything else is switched to a padded
            ' custom format and left aligned. Columns given no format above, such as FLAGS or
            ' HEADER VERSION, fall into the Case Else branch. Every column except SELECTED is made
            ' non-editable.
            For i = 0 To GridView1.Columns.Count - 1

                ' This test uses the grid column Name, not the FieldName, so it depends on the
                ' "col" prefix that PopulateColumns generates.
                If GridView1.Columns(i).Name <> "colSELECTED" Then
                    If GridView1.Columns(i).FieldName = "SENT" Or _
                            GridView1.Columns(i).FieldName = "ALLOCATED" Or _
                            GridView1.Columns(i).FieldName = "COMPLETED" Then

                        GridView1.Columns(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        GridView1.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    Else

                        Select Case GridView1.Columns(i).DisplayFormat.FormatType
                            Case FormatType.DateTime
                                GridView1.Columns(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                                GridView1.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                            Case FormatType.Numeric
                                GridView1.Columns(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                                GridView1.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                            Case Else
                                GridView1.Columns(i).DisplayFormat.FormatType = FormatType.Custom
                                GridView1.Columns(i).DisplayFormat.FormatString = "  {0}  "
                                GridView1.Columns(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Near
                                GridView1.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Near
                        End Select
                    End If
                    GridView1.Columns(i).OptionsColumn.AllowEdit = False
                Else
                    GridView1.Columns(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    GridView1.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                End If
                ' For example, the caption for BLOCK ID becomes "  BLOCK ID  ".
                GridView1.Columns(i).Caption = "  " & GridView1.Columns(i).FieldName & "  "

            Next

            ' Columns are hidden before the save below, so the saved default layout already has
            ' them hidden.
            Call HideColumns(GridView1)

            Dim thisFileName As String = "Comm_ShotHeaderTable_Default.xml"

            ' An empty string from DoesFolderExist means there is no folder, so no default layout
            ' is written. The file name is appended directly, so the returned folder must already
            ' end with a separator.
            Dim FilePath As String = DoesFolderExist("\Layouts")
            If FilePath.Length > 0 Then
                FilePath &= thisFileName
                Try
                    GridControl1.MainView.SaveLayoutToXml(FilePath)
                Catch ex As Exception
                    XtraMessageBox.Show(Me, ex.Message & Chr(13) & Chr(10) & Chr(13) & Chr(10), _
                                    "Unable to save default table layout!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try 'GET DEFAULT GRID LAYOUT

            Else
                XtraMessageBox.Show(Me, "An error occurred - you will not be able to restore the grid layout to the default value." & Chr(13) & Chr(10) & Chr(13) & Chr(10), _
                                    "Unable to save default table layout!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Hides every column except DATE - TIME, SELECTED, SENT, BLOCK ID, BATTERY VOLTAGE and WELL
    ''' NAME. Each name must match a DataTable column, or the indexer finds no column.
    ''' </summary>
    Private Sub HideColumns(ByVal gv As GridView)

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

    Private Sub sbtnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnGo.Click

        fMainForm.Visible = False
        Call UpdateShotHeaderTable()
        fMainForm.Visible = True

    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged

        ' The button is enabled only while the control is visible, the focused handle is a data
        ' row (not a group or new-item row), and the grid has columns.
        If Me.Visible And GridView1.IsDataRow(e.FocusedRowHandle) And GridView1.Columns.Count > 0 Then
            ' BLOCK ID is kept as text in the button's Tag, which sbtnViewCharts_Click later
            ' converts back to a number with Val.
            sbtnViewCharts.Tag = CType(GridView1.GetFocusedRowCellValue(GridView1.Columns("BLOCK ID")), Object).ToString
            sbtnViewCharts.Enabled = True
        Else
            sbtnViewCharts.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Runs the checks in order and stops at the first failure with a message: block ID range,
    ''' header read, acoustic data type, allocated, completed, shot header read, segment and rate
    ''' sanity, byte read, then parsing. The charts are hidden first, so they only reappear after
    ''' both plots succeed.
    ''' </summary>
    Private Sub sbtnViewCharts_Click(sender As System.Object, e As System.EventArgs) Handles sbtnViewCharts.Click

        xtcCharts.Visible = False
        gcViews.Visible = False

        Dim thisID As Short = Val(sbtnViewCharts.Tag)

        ' Valid IDs run from 0 to TotalDeviceBlocks - 1; for example, with 1024 blocks, 0 to 1023
        ' is accepted.
        If thisID < 0 Or thisID > (My.Settings.TotalDeviceBlocks - 1) Then
            XtraMessageBox.Show("There is currently no record of the last shot Block ID!", "No Record of Shot!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim thisRecordHeader As FFSHeader_Type = ReadBlockHeader(thisID, ConnectedSerialPort)

        If Not thisRecordHeader.SuccessfulHeaderRetrieval Then
            XtraMessageBox.Show(String.Format("Unable to retrieve block header data for Block {0:###,##0}!!", thisID), "Block Header Retrieval Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The block header must have been read successfully before its DataType, Allocated and
        ' Completed flags are checked.
        If thisRecordHeader.DataType <> FFSDataType_Type.ACOUSTIC_SHOT Then
            XtraMessageBox.Show(String.Format("Block {0:###,##0} does not contain Acoustic Shot data!", thisID), "No Shot Data in Block!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub

        End If

        If Not thisRecordHeader.Allocated Then
            XtraMessageBox.Show(String.Format("Block {0:###,##0} has been De-Allocated!", thisID), "Block Erased!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Not thisRecordHeader.Completed Then
            XtraMessageBox.Show(String.Format("Block {0:###,##0} - recording has not been completed - please try again!", thisID), "Record Incomplete!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim thisShotHeader As ShotHeader_Type = ReadAcousticShotHeader(thisID, ConnectedSerialPort)

        If Not thisShotHeader.boolReadSuccessful Then
            XtraMessageBox.Show(String.Format("Block {0:###,##0} - unable to successfully retrieve Shot Header - please try again!", thisID), "Shot Header Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Requires at least one sample segment and a positive rate; the rate is later divided by
        ' 1000 to give the chart rate.
        If thisShotHeader.TotalSampleSegments = 0 Or thisShotHeader.SampleRate <= 0 Then
            XtraMessageBox.Show(String.Format("Block {0:###,##0} does not contain any valid compressed Acoustic Shot Data!", thisID), "Shot Header Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim bytesData As Byte() = Nothing
        Dim boolAborted As Boolean = False
        Dim strError As String = ""

        ' boolAborted and strError are passed in for ReadShotBlockBytes to set, and both are
        ' tested right after the call.
        bytesData = ReadShotBlockBytes(fMainForm, thisShotHeader, ConnectedSerialPort, thisID, boolAborted, strError, True, False)

        If Not boolAborted Or strError.Length > 0 Then
            boolAborted = False
            XtraMessageBox.Show(strError, "Shot Data Retrieve Failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If bytesData Is Nothing Then
            XtraMessageBox.Show("No usable data found!", "Shot Data Retrieve Failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' In VB the array bound is the upper index, so the buffer holds DataLength - 252 bytes;
        ' for example, a DataLength of 1252 gives a buffer of 1000 bytes.
        Dim bytesCompressedAudio(thisShotHeader.DataHeader.DataLength - 252 - 1) As Byte
        ' The copy starts at offset 256 of the block bytes, so bytesData must hold at least 256 +
        ' DataLength - 252 bytes, or Array.Copy throws.
        Array.Copy(bytesData, 256, bytesCompressedAudio, 0, thisShotHeader.DataHeader.DataLength - 252) 'start of multiple audio sample array

        Dim thisData() As Integer = ParseAcousticShotData(thisShotHeader, bytesCompressedAudio)

        If thisData Is Nothing Then
            XtraMessageBox.Show("No usable samples found!", "Shot Data Retrieve Failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Each array has cstMaximumSignalPoints + 1 elements, because VB array bounds are
        ' inclusive; the loop below fills only the first thisData.Length entries of the raw array.
        Dim dblRawSignal() As Double = New Double(cstMaximumSignalPoints) {}
        Dim dblAutoAveragedSignal() As Double = New Double(cstMaximumSignalPoints) {}
        Dim dblStartOfDataSignal() As Double = New Double(cstMaximumSignalPoints) {}
        Dim dblFluidKickSignal() As Double = New Double(cstMaximumSignalPoints) {}
        Dim dblNoDataGapSignal() As Double = New Double(cstMaximumSignalPoints) {}

        Dim i As Integer

        For i = 0 To thisData.Length - 1
            dblRawSignal(i) = thisData(i)
        Next
        ' Rate divided by 1000 and rounded to 3 decimals; for example, 44100 becomes 44.1.
        Dim intThisSampleRate As Single = Math.Round(Convert.ToSingle(thisShotHeader.SampleRate) / 1000.0F, 3)



        ' Each call gets the raw signal, one of the four other arrays, the sample count, a title
        ' built from a method name in My.Settings, and the scaled rate. These four arrays are the
        ' ones passed to both plot functions below.
        Call VisualizeData(dblRawSignal, dblAutoAveragedSignal, thisData.Length, "Raw Signal - " & My.Settings.DataMassageMethod_RawSignal, intThisSampleRate, 0, "")
        Call VisualizeData(dblRawSignal, dblNoDataGapSignal, thisData.Length, "Auto Averaged - " & My.Settings.DataMassageMethod_AutoAveraged, intThisSampleRate, 0, "")
        Call VisualizeData(dblRawSignal, dblStartOfDataSignal, thisData.Length, "Start of Data - " & My.Settings.DataMassageMethod_StartOfData, intThisSampleRate, 0, "")
        Call VisualizeData(dblRawSignal, dblFluidKickSignal, thisData.Length, "Fluid Kick - " & My.Settings.DataMassageMethod_FluidKick, intThisSampleRate, 0, "")

        ' The strip chart is attempted only after the full chart succeeds. The chart area and view
        ' panel become visible only when both plots return True.
        If PlotFullChartFromDevice(cfxFull, thisShotHeader, dblAutoAveragedSignal, dblFluidKickSignal, dblNoDataGapSignal, dblStartOfDataSignal, thisData.Length) Then
            If PlotStripChartFromDevice(cfxStripChart, thisShotHeader, "", dblAutoAveragedSignal, dblFluidKickSignal, _
                                        dblNoDataGapSignal, dblStartOfDataSignal, thisData.Length) Then
                xtcCharts.Visible = True
                gcViews.Visible = True
            Else
                XtraMessageBox.Show("Unable to plot strip chart!", "Charting Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            XtraMessageBox.Show("Unable to plot full chart!", "Charting Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        ' Drops the large signal arrays and then requests a collection, so their memory can be
        ' reclaimed before the handler returns.
        dblRawSignal = Nothing
        dblAutoAveragedSignal = Nothing
        dblFluidKickSignal = Nothing
        dblNoDataGapSignal = Nothing
        dblStartOfDataSignal = Nothing
        GC.Collect()

    End Sub

End Class
