' Lets the user smooth a chosen pressure series across the selected shots in the main grid, then
' writes the results back into each shot file. DoPressureSmoothing asks which pressure to use,
' scans the selected rows, sorts the grid by date, and loads one structPressureSmoothing per row
' in that order for the smoothing form. If the user accepts, each smoothed value goes into the
' grid's MANUALLY ENTERED PRESSURE cell. DoPressureSmoothing_SingleRow also writes it into the
' file through modShotFile's validate, parse and rebuild path. The grid layout is saved before
' sorting and restored on both the cancel and the finish path.
Imports System.IO
Imports DevExpress.XtraEditors
Module modSmoothPressures

    '********* | THIS IS A PUBLIC INTERFACE ONLY | **********
    'Choose a pressure type and smooth pressures of all selected rows
    ''' <summary>
    ''' PressureType should be precisely:
    ''' "ANALYZER PRESSURE" or "GAUGE PRESSURE" or "MANUALLY ENTERED PRESSURE" or "AMALGAMATED"
    ''' </summary>
    Friend Sub DoPressureSmoothing(f As dxfrmStartup, ByRef data As DataTable, ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, strCurrentFolderPath As String)
        Dim whichPressure As New dxfrmWhichPressure
        Dim result As DialogResult = whichPressure.ShowDialog(f)
        ' The choice is read from the dialog's radio group before the dialog is disposed.
        ' Uppercased, it is used directly as a DataTable column name in every case except
        ' AMALGAMATED.
        Dim strPressureFieldWithChoice As String = whichPressure.rgPressureType.EditValue.ToString.ToUpper
        'call destructors
        whichPressure.Close()
        whichPressure.Dispose()
        GC.Collect()

        ' Any result other than Cancel continues, including a dialog closed some other way.
        If (Not result = System.Windows.Forms.DialogResult.Cancel) Then
            '--- count selected rows, find the wellname, UWI, min pressure value, and max pressure value ---
            Dim maxPressure As Double = 0
            ' Under AMALGAMATED, min and max start at 0 and are only pushed outward; the other
            ' branch seeds both from the first selected row. For example, values 250, 300 and 275
            ' give 250 and 300 there, but 0 and 300 under AMALGAMATED.
            Dim minPressure As Double = 0
            Dim shotFirstDateTime As Date = Now

            Dim cntSelected As UShort = 0
            Dim cntGauge As UShort = 0
            Dim cntAnalyzer As UShort = 0
            ' cntAnalyzer counts positive values, cntGauge negative ones and cntZero zeros of
            ' whichever pressure is in use.
            Dim cntZero As UShort = 0

            For ii = 0 To GridView1.DataRowCount - 1
                If GridView1.IsDataRow(ii) Then
                    Dim selectedRow As DataRow = GridView1.GetDataRow(ii)    ' grid row number
                    If selectedRow("SELECTED") = True Then
                        cntSelected += 1
                        Select Case strPressureFieldWithChoice
                            Case "AMALGAMATED"
                                ' AMALGAMATED prefers a non-zero manually entered value per row
                                ' and falls back to the gauge column PRESSURE (kPag) when it is 0.
                                ' That is why a row with a manual value never lands in cntZero.
                                If selectedRow("MANUALLY ENTERED PRESSURE") <> 0 Then
                                    If selectedRow("MANUALLY ENTERED PRESSURE") > 0 Then
                                        cntAnalyzer += 1
                                    Else
                                        cntGauge += 1
                                    End If
                                    If selectedRow("MANUALLY ENTERED PRESSURE") < minPressure Then minPressure = CDbl(selectedRow("MANUALLY ENTERED PRESSURE"))
                                    If selectedRow("MANUALLY ENTERED PRESSURE") > maxPressure Then maxPressure = CDbl(selectedRow("MANUALLY ENTERED PRESSURE"))
                                Else
                                    If selectedRow("PRESSURE (kPag)") = 0 Then
                                        cntZero += 1
                                    ElseIf selectedRow("PRESSURE (kPag)") > 0 Then
                                        cntAnalyzer += 1
                                    Else
                                        cntGauge += 1
                                    End If
                                    If selectedRow("PRESSURE (kPag)") < minPressure Then minPressure = CDbl(selectedRow("PRESSURE (kPag)"))
                                    If selectedRow("PRESSURE (kPag)") > maxPressure Then maxPressure = CDbl(selectedRow("PRESSURE (kPag)"))
                                End If
                            Case Else
                                If selectedRow.Item(strPressureFieldWithChoice) = 0 Then
                                    cntZero += 1
                                ElseIf selectedRow.Item(strPressureFieldWithChoice) > 0 Then
                                    cntAnalyzer += 1
                                Else
                                    cntGauge += 1
                                End If
                                If cntSelected = 1 Then
                                    minPressure = selectedRow.Item(strPressureFieldWithChoice)
                                    maxPressure = selectedRow.Item(strPressureFieldWithChoice)
                                Else
                                    If selectedRow.Item(strPressureFieldWithChoice) < minPressure Then minPressure = CDbl(selectedRow.Item(strPressureFieldWithChoice))
                                    If selectedRow.Item(strPressureFieldWithChoice) > maxPressure Then maxPressure = CDbl(selectedRow.Item(strPressureFieldWithChoice))
                                End If
                        End Select
                        ' The first selected row seeds the earliest date and later rows replace it
                        ' only when earlier, so the result is the minimum DATE - TIME over the
                        ' selection whatever the grid order.
                        If cntSelected = 1 Then shotFirstDateTime = CDate(selectedRow("DATE - TIME")) Else If selectedRow("DATE - TIME") < shotFirstDateTime Then shotFirstDateTime = CDate(selectedRow("DATE - TIME"))
                    End If
                End If
            Next

            ' This check comes after the full scan, so nothing on the grid has been changed yet
            ' when it exits.
            If cntSelected < 3 Then
                XtraMessageBox.Show("Please SELECT at least 3 Shots to be compensated!", "Pressure Compensation for Temperature", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            '--- Save the current look of the grid ---
            Dim stream As New MemoryStream
            ' The layout is captured before the date sort so the user's own sorting and column
            ' setup can be put back afterwards.
            f.GridControl1.MainView.SaveLayoutToStream(stream)
            'set the position of the stream back to the beginning
            stream.Position = 0
            '--- sort the grid by date ---
            GridView1.BeginDataUpdate()
            Try
                GridView1.ClearSorting()
                ' Sorting by date makes the next loop visit rows oldest first, so the array below
                ' is in time order.
                GridView1.Columns("DATE - TIME").SortOrder = _
                    DevExpress.Data.ColumnSortOrder.Ascending
            Finally
                GridView1.EndDataUpdate()
                GridView1.RefreshData()
            End Try
            '------------------------------------------

            '--- Load the values into the smoother ---
            Dim structPressureValues(cntSelected - 1) As structPressureSmoothing
            ' onePressureState is the next free slot. It ends at cntSelected because this loop
            ' applies the same SELECTED test as the counting pass.
            Dim onePressureState As UShort = 0
            For ii = 0 To GridView1.DataRowCount - 1
                If GridView1.IsDataRow(ii) Then
                    Dim selectedRow As DataRow = GridView1.GetDataRow(ii)    ' grid row number
                    If selectedRow("SELECTED") = True Then
                        With structPressureValues(onePressureState)
                            ' The loop index is kept as the row handle for later GetDataRow calls,
                            ' which rely on the date sort set above.
                            .GridRow = ii
                            .ShotDateTime = CDate(selectedRow("DATE - TIME"))

                            .GaugePressure = CDbl(selectedRow("PRESSURE (kPag)"))
                            .ManuallyEnteredPressure = CDbl(selectedRow("MANUALLY ENTERED PRESSURE"))
                            Select Case strPressureFieldWithChoice
                                Case "AMALGAMATED"
                                    ' A Double used as a condition is true when non-zero, so a
                                    ' manual 0 falls back to the gauge value: manual 0 with gauge
                                    ' 312.5 gives 312.5.
                                    If .ManuallyEnteredPressure Then
                                        .CurrentValue = .ManuallyEnteredPressure
                                    Else
                                        .CurrentValue = .GaugePressure
                                    End If
                                Case Else
                                    .CurrentValue = CDbl(selectedRow.Item(strPressureFieldWithChoice))
                            End Select

                            ' Every loaded point starts as a waypoint.
                            .WayPoint = True
                        End With
                        onePressureState = onePressureState + 1
                    End If
                End If
            Next
            ' Element 0 is the earliest selected shot after the sort, so its UWI and well name are
            ' the ones passed to the smoothing form.
            Dim firstRowThisWellname As DataRow = GridView1.GetDataRow(structPressureValues(0).GridRow)
            Dim firstUWI As String = firstRowThisWellname.Item("U.W.I.")
            Dim firstWellname As String = firstRowThisWellname.Item("WELL NAME")
            '------------------------------------------

            '--- get results back from the form while displaying the chosen values ---
            Dim PressureSmoothingForm As New dxfrmPressureSmoothing(f, GridView1, data, shotFirstDateTime, cntSelected, firstUWI, firstWellname, strPressureFieldWithChoice)
            ' The array is handed to the form, plotted and shown; its contents change only through
            ' CopyValuesBack.
            PressureSmoothingForm.InitValues(structPressureValues)
            PressureSmoothingForm.UpdatePlot()
            result = PressureSmoothingForm.ShowDialog(f)
            If Not result = Windows.Forms.DialogResult.Cancel Then
                ' Only an accepted dialog copies results back. The write loop below reads
                ' SmoothedValue from this array.
                PressureSmoothingForm.CopyValuesBack(structPressureValues)
            End If
            'call destuctors
            PressureSmoothingForm.Close()
            PressureSmoothingForm.Dispose()
            GC.Collect()
            '------------------------------------------

            If result = Windows.Forms.DialogResult.Cancel Then
                ' On cancel the layout is restored and no file or grid cell is touched.
                RestoreLayout(f, stream)
                stream.Dispose()
                GC.Collect()
                Exit Sub
            End If

            Dim f2 = New dxfrmProgress

            '--- Set the progress bar's max ---
            f2.sbtnAbort.Visible = True

            f2.picWait.Image = My.Resources.wormcogs


            f2.lcProgressMessage.Text = "Smoothing pressure data..."
            f2.lcSubMessage.Text = ""
            f2.pbcShowProgress.Properties.Minimum = 0
            ' There is one progress step per selected shot, and Position is set to ii + 1 after
            ' each file.
            f2.pbcShowProgress.Properties.Maximum = cntSelected
            f2.pbcShowProgress.Position = 0
            ' DoEvents around Show and Refresh lets the progress form paint before the long loop
            ' starts.
            Application.DoEvents()
            f2.Show(f)
            f2.Refresh()
            Application.DoEvents()

            ' set up timer:
            Dim Watch As New Stopwatch
            With Watch
                .Reset()
                .Start()
                ' The column is unlocked only for the write loop, so DoPressureSmoothing_SingleRow
                ' can set the cell; it is locked again afterwards.
                data.Columns("MANUALLY ENTERED PRESSURE").ReadOnly = False
                ' Now use pressure values in a Sub to write them one by one to their files
                For ii = 0 To structPressureValues.Length - 1
                    Dim currentRow As DataRow = GridView1.GetDataRow(structPressureValues(ii).GridRow)

                    ' The path is the current folder and the row's FILE NAME joined with no
                    ' separator, so strCurrentFolderPath must already end in one.
                    DoPressureSmoothing_SingleRow(GridView1, strCurrentFolderPath & currentRow("FILE NAME"), structPressureValues(ii).GridRow, structPressureValues(ii).SmoothedValue)
                    f2.lcProgressMessage.Text = $"Processing: {currentRow("DATE - TIME")}... {ii + 1:###,##0} of {cntSelected:###,##0}"
                    f2.lcSubMessage.Text = $"Elapsed time: {.ElapsedMilliseconds \ 1000:###,##0} second(s)"
                    f2.pbcShowProgress.Position = ii + 1
                    Application.DoEvents()
                    ' Abort is checked only after a file has been written, and the DoEvents call
                    ' above is what lets the button click be processed. Files already written keep
                    ' their new value.
                    If f2.boolAbort Then Exit For

                Next
                data.Columns("MANUALLY ENTERED PRESSURE").ReadOnly = True
                .Stop()
            End With
            ' Restoring the saved layout undoes the date sort applied earlier.
            RestoreLayout(f, stream)
            stream.Dispose()
            f2.Close()
            f2.Dispose()
            GC.Collect()

        End If

    End Sub

    'Called from DoPressureSmoothing
    ''' <summary>
    ''' Reset the grid to its original state.
    ''' </summary>
    Private Sub RestoreLayout(f As dxfrmStartup, stream As MemoryStream)
        ' ForceInitialize makes sure the grid is set up before the layout is applied. The stream
        ' was rewound right after saving and is read once per run, on either the cancel or the
        ' finish path.
        f.GridControl1.ForceInitialize()
        f.GridControl1.MainView.RestoreLayoutFromStream(stream)
    End Sub

    ''' <summary>
    ''' Validates and fully parses one shot file, sets its manually entered pressure to
    ''' SmoothedValue and its IncludeShot flag from the row's SELECTED cell, then rebuilds the bytes
    ''' and overwrites the file. Errors are shown in a message box and the caller's loop carries on.
    ''' Rows that are not data rows, and grids with no columns, are skipped without a message.
    ''' </summary>
    Private Sub DoPressureSmoothing_SingleRow(ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, strCurrentFilePath As String, SelectedRowHandle As Integer, SmoothedValue As Double)
        If GridView1.IsDataRow(SelectedRowHandle) And GridView1.Columns.Count > 0 Then
            Dim aShotFileInfo As New modAnalysisInfo.ShotFileInfo_type
            aShotFileInfo.FileName = strCurrentFilePath
            Dim strErrorMessage As String = ""
            Dim aryFileBytes() As Byte = IsValidFileNRT(aShotFileInfo.FileName, strErrorMessage)
            If aryFileBytes IsNot Nothing AndAlso aryFileBytes.Length > 0 And strErrorMessage.Length = 0 Then
                ' Samples are parsed too because the rebuild below passes JustShotDataBytes and
                ' DataSamples back in.
                ParseFileBytes(aryFileBytes, aShotFileInfo, True)
                ' set the property to true or false depending on the current selected row's state

                aShotFileInfo.AnalysisInfo.ManuallyEnteredPressure = SmoothedValue
                Dim datarow1 As DataRow = GridView1.GetDataRow(SelectedRowHandle)
                ' The grid cell is set before the file is written, so it holds the new value even
                ' if the write below throws.
                datarow1.Item("MANUALLY ENTERED PRESSURE") = SmoothedValue
                aShotFileInfo.AnalysisInfo.IncludeShot = CBool(datarow1("SELECTED"))
                ' update the file
                Try
                    ' ALWAYS CHECK THE CRC IS BEING CREATED
                    aryFileBytes = CreateBinaryFileBytesNRT(aShotFileInfo.DeviceInfo, aShotFileInfo.Coefficients, aShotFileInfo.ShotHeader, aShotFileInfo.JustShotDataBytes, aShotFileInfo.DataSamples, True, aShotFileInfo.AnalysisInfo, True, aShotFileInfo.CalliperPoints)
                    'ALWAYS CHECK THE CRC IS BEING SAVED
                    My.Computer.FileSystem.WriteAllBytes(aShotFileInfo.FileName, aryFileBytes, False)
                Catch ex As Exception
                    strErrorMessage = $"Unable to update file ({aShotFileInfo.FileName})!" & vbCrLf & vbCrLf & ex.Message
                    XtraMessageBox.Show(strErrorMessage, "Update failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            Else
                ' A validation failure shows the message IsValidFileNRT set, with the file name in
                ' the caption.
                XtraMessageBox.Show(strErrorMessage, $"{aShotFileInfo.FileName} - Problem opening data file!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End If

    End Sub

    ''' <summary>
    ''' One selected shot as passed to and from the smoothing form. GridRow points back into the
    ''' date-sorted grid, and GaugePressure and ManuallyEnteredPressure are the row's raw values.
    ''' CurrentValue is the series chosen for smoothing, SmoothedValue is what gets written back,
    ''' and WayPoint is set on every entry when it is loaded.
    ''' </summary>
    Friend Structure structPressureSmoothing
        Dim GridRow As Integer
        Dim ShotDateTime As Date
        Dim GaugePressure As Double
        Dim ManuallyEnteredPressure As Double
        Dim CurrentValue As Double
        Dim SmoothedValue As Double
        Dim WayPoint As Boolean
    End Structure
    '*********************** | END PUBLIC INTERFACE | ************************

End Module
