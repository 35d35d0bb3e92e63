' Loads the .nrt shot files in one folder into a DataTable behind a DevExpress grid, and writes
' edits made through that grid back into the files. RefreshFileList checks each file with
' IsValidFileNRT, decodes it with ParseFileBytes and adds one row per valid file, formatting
' header values (firmware, hardware, unit address) for display and looking up a serial number. The
' editing routines share one pattern: an outer routine walks the selected rows (or all rows)
' behind a progress window with an abort button, and its _SingleRow partner re-reads that row's
' file, changes analysis values, mirrors them into the grid row, rebuilds the bytes with
' CreateBinaryFileBytesNRT and overwrites the file. Every file path is rebuilt as folder path &
' the FILE NAME cell, so the relative names RefreshFileList stores must stay compatible with that
' join. Each rewrite also copies the row's SELECTED checkbox into IncludeShot, and the columns a
' routine writes are unlocked only for the length of that routine.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns

''' <summary>
''' The module keeps no state of its own; the caller passes in the grid, its DataTable and the
''' startup form, whose folder label, DeltaTimeBase value and GridView1 tag are the values shared
''' between these routines.
''' </summary>
Module modMainGrid

    '=======================================================================
    'NAME:          RefreshFileList
    'PURPOSE:       Goes through the specified folder and creates data table items.
    'DATE:          01/05/4
    '=======================================================================
    Friend Sub RefreshFileList(ByVal f As dxfrmStartup, _
                               ByRef data As DataTable, _
                               ByRef GridControl1 As DevExpress.XtraGrid.GridControl, _
                               ByVal MRU As DataTable)

        ' The startup form stays hidden for the whole scan and is shown again on both normal
        ' exits: the empty-folder return and the end of the routine.
        f.Hide()

        Dim intFWVersion As UInt32
        Dim intMajorVer As String
        Dim intMinorVer As String
        Dim intBuildVer As String
        Dim GARLAVIOProgressWindow As dxfrmProgress
        Dim strFileName As String
        ' Each entry of this list is parsed below as "serial|unit address". When the list is
        ' Nothing the serial lookup is skipped and every row gets an empty SERIAL NUMBER.
        Dim strLiteFilter() As String = GetAuthorizedList()

        ' The MRU update runs before the file count, so the folder is added to the MRU list even
        ' when it holds no shot files.
        GridControl1.SuspendLayout()

        ' Update MRU Menu Items
        '==============================================================================================
        UpdateListMRU(f.lcCurrentFolderPath.Text, MRU, GridControl1.MainView)
        GridControl1.ResumeLayout()

        'Now read in the files in the specified folder!
        '===============================================================================================================
        data.Clear()

        ' Counts only top-level *.NRT files (either case: the shots are saved as .nrt, and file
        ' names are case-sensitive under Mono). The same search runs again for the loop, and this
        ' count sets the progress maximum. It is held in UInt16, so at most 65,535.
        Dim iFileCount As UInt16 = My.Computer.FileSystem.GetFiles(f.lcCurrentFolderPath.Text, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.NRT", "*.nrt").Count

        ' The table has already been cleared, so an empty folder leaves the grid with no rows; no
        ' progress window is created in this case.
        If (iFileCount = 0) Then
            f.Show()
            Exit Sub
        End If

        ' The progress window is built only once at least one file is known to exist. Its maximum
        ' is the file count, and the position advances once per file visited, valid or not.
        GARLAVIOProgressWindow = New dxfrmProgress
        GARLAVIOProgressWindow.sbtnAbort.Visible = True

        GARLAVIOProgressWindow.picWait.Image = My.Resources._1sr04b
        GARLAVIOProgressWindow.lcProgressMessage.Text = "Building Shot Information Table..."
        GARLAVIOProgressWindow.lcSubMessage.Text = ""
        GARLAVIOProgressWindow.pbcShowProgress.Properties.Minimum = 0
        GARLAVIOProgressWindow.pbcShowProgress.Properties.Maximum = iFileCount
        GARLAVIOProgressWindow.pbcShowProgress.Position = 0
        ' DoEvents here and after Show lets the window paint before the loop below keeps the UI
        ' thread busy.
        Application.DoEvents()

        GARLAVIOProgressWindow.Show(f)
        GARLAVIOProgressWindow.Refresh()
        Application.DoEvents()

        ' The stopwatch only feeds the elapsed-seconds line in the progress window; it has no
        ' effect on the data.
        Dim sw As New Stopwatch

        With sw
            .Reset()
            .Start()

            ' BeginUpdate stops the grid from repainting while rows are added one at a time; it is
            ' paired with EndUpdate after the loop.
            GridControl1.BeginUpdate()

            ' The tag reads "updating" for the length of the load and is reset to an empty string
            ' afterwards, so any code that reads it can tell a load is under way.
            f.GridView1.Tag = "updating"

            ' Counts every file visited, including ones rejected as invalid, so the "n of m" text
            ' and the progress bar match the file count used as the maximum.
            Dim intShotCount As Int16 = 0
            Dim strReason As String = ""

            ' DeltaTimeBase starts at the current time and is lowered below to the earliest shot
            ' time found. If no file yields a row it stays at the current time.
            f.DeltaTimeBase = Now
            ' The same search runs a second time here. If files are added or removed between the
            ' count and this loop, the number visited will differ from the progress maximum.
            For Each strFileName In My.Computer.FileSystem.GetFiles(f.lcCurrentFolderPath.Text, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.NRT", "*.nrt")
                ' A new ShotFileInfo_type for each file, so no value from a previous file carries
                ' into this one.
                Dim ot As New ShotFileInfo_type
                ot.FileName = strFileName
                ' Created, modified, accessed times and length come from the file system entry,
                ' not from the file contents.
                ot.Created = My.Computer.FileSystem.GetFileInfo(ot.FileName).CreationTime
                ot.LastModified = My.Computer.FileSystem.GetFileInfo(ot.FileName).LastWriteTime
                ot.LastAccessed = My.Computer.FileSystem.GetFileInfo(ot.FileName).LastAccessTime
                ot.FileLength = My.Computer.FileSystem.GetFileInfo(ot.FileName).Length

                intShotCount = intShotCount + 1

                ' Cleared before each file so a reason left over from the previous file cannot
                ' cause this one to be rejected.
                strReason = ""

                ' IsValidFileNRT hands back the file bytes and fills strReason. A row is added
                ' only when the bytes are non-empty and the reason is empty; other files are
                ' skipped with no message but still counted.
                Dim bytes() As Byte = IsValidFileNRT(strFileName, strReason)
                If (Not (bytes Is Nothing)) Then
                    If ((bytes.Length > 0) And (strReason.Length = 0)) Then
                        ' This scan passes False as ParseFileBytes' third argument, while each
                        ' routine below that rewrites a file passes True.
                        ParseFileBytes(bytes, ot, False)

                        Dim MyDataRow As DataRow = data.NewRow()

                        ' SELECTED shows the IncludeShot flag stored in the file; every rewrite
                        ' below copies the checkbox back into that flag.
                        MyDataRow("SELECTED") = ot.AnalysisInfo.IncludeShot
                        ' Strips the folder text so the grid shows a name relative to it. With
                        ' folder "C:\Shots\" and file "C:\Shots\A1.nrt" the cell holds "A1.nrt";
                        ' the edit routines prepend the folder path again to rebuild the full
                        ' path.
                        MyDataRow("FILE NAME") = strFileName.Substring(f.lcCurrentFolderPath.Text.Length)
                        MyDataRow("CREATED") = ot.Created
                        MyDataRow("MODIFIED") = ot.LastModified
                        MyDataRow("LAST ACCESSED") = ot.LastAccessed
                        MyDataRow("FILE LENGTH") = ot.FileLength
                        MyDataRow("U.W.I.") = ot.ShotHeader.Well.UWI
                        MyDataRow("WELL NAME") = ot.ShotHeader.Well.Name
                        MyDataRow("DATE - TIME") = ot.ShotHeader.Time.DateTime
                        ' Keeps the earliest shot time of all rows added so far, tracking the
                        ' minimum across the whole folder.
                        If (ot.ShotHeader.Time.DateTime < f.DeltaTimeBase) Then
                            f.DeltaTimeBase = ot.ShotHeader.Time.DateTime
                        End If
                        MyDataRow("SENT") = ot.ShotHeader.Sent
                        MyDataRow("FLAGS") = ot.ShotHeader.Flags
                        MyDataRow("ALLOCATED") = ot.ShotHeader.Allocated
                        MyDataRow("COMPLETED") = ot.ShotHeader.Completed
                        MyDataRow("HEADER LENGTH") = ot.ShotHeader.DataHeader.HeaderLength
                        MyDataRow("HEADER VERSION") = ot.ShotHeader.DataHeader.HeaderVersion
                        MyDataRow("COMPRESSION METHOD") = ot.ShotHeader.DataHeader.CompressionMethod
                        ' Bytes 3 and 2 of FirmwareVersion, in BitConverter's order, are joined as
                        ' a hex string and read back as a number. For a value of &H000C0105 on a
                        ' little-endian machine the bytes are 05 01 0C 00, so "&H000C" gives 12.
                        intFWVersion = CUInt(Val("&H" & Hex(BitConverter.GetBytes(ot.ShotHeader.DataHeader.FirmwareVersion)(3)).PadLeft(2, "0") _
                                                   & Hex(BitConverter.GetBytes(ot.ShotHeader.DataHeader.FirmwareVersion)(2)).PadLeft(2, "0")))
                        ' "###00" prints the major number in decimal with at least two digits: 7
                        ' becomes "07", 123 stays "123".
                        intMajorVer = String.Format("{0:###00}", intFWVersion)
                        ' Minor and build are the two low bytes printed as two hex digits each, so
                        ' the example value above shows as "12.01.05".
                        intMinorVer = Hex(BitConverter.GetBytes(ot.ShotHeader.DataHeader.FirmwareVersion)(1)).PadLeft(2, "0")
                        intBuildVer = Hex(BitConverter.GetBytes(ot.ShotHeader.DataHeader.FirmwareVersion)(0)).PadLeft(2, "0")
                        MyDataRow("FIRMWARE VERSION") = String.Format("{0}.{1}.{2}", intMajorVer, intMinorVer, intBuildVer)
                        ' HardwareVersion is shown divided by 100 with two decimals: 215 displays
                        ' as "2.15".
                        MyDataRow("HARDWARE VERSION") = String.Format("{0:0.00}", ot.ShotHeader.DataHeader.HardwareVersion / 100.0#)
                        ' BatteryVoltage is stored divided by 1000 as a number, not a formatted
                        ' string: 3650 becomes 3.65.
                        MyDataRow("BATTERY VOLTAGE") = ot.ShotHeader.DataHeader.BatteryVoltage / 1000.0#
                        ' The unit address is written as uppercase hex padded with zeros to 12
                        ' characters: &H1A2B becomes "000000001A2B". The serial lookup below
                        ' compares against this exact text.
                        MyDataRow("UNIT ADDRESS") = Hex(ot.ShotHeader.DataHeader.UnitAddress).ToString.PadLeft(12, "0")

                        'Now that we have the Unit Address assigned, we should determine if there is a Serial Number associated with this device to display!
                        '=======================================================================================================================================
                        Dim strUnitAddressSearch As String = CStr(MyDataRow("UNIT ADDRESS"))
                        Dim strSerialNumberFound As String = ""

                        ' The first entry whose address part equals the padded hex text supplies
                        ' the serial number; with no match, or no list, the cell is an empty
                        ' string.
                        If (Not (strLiteFilter Is Nothing)) Then
                            Dim q As Int16
                            For q = 0 To strLiteFilter.Length - 1
                                Dim s As String = strLiteFilter(q)
                                Dim parts() As String = s.Split("|")

                                If (Not (parts Is Nothing)) Then
                                    ' Entries that do not split into exactly two parts are
                                    ' skipped. The comparison is an exact, case-sensitive string
                                    ' match, so an address in the list must be uppercase and
                                    ' padded to 12 characters to be found.
                                    If ((parts.Length = 2) AndAlso (strUnitAddressSearch = parts(1))) Then
                                        strSerialNumberFound = parts(0)
                                        Exit For
                                    End If
                                End If
                            Next
                        End If

                        'Set the serial number!
                        MyDataRow("SERIAL NUMBER") = strSerialNumberFound

                        'Reset values after assignment!
                        '===========================================================================
                        strSerialNumberFound = ""
                        strUnitAddressSearch = ""
                        '=============================================================================================================================================================================

                        MyDataRow("NOTES") = ot.ShotHeader.DataHeader.Notes


                        ' If DATA LENGTH cannot take the stored value, the cell gets 0 rather than
                        ' the exception ending the whole scan.
                        Try
                            MyDataRow("DATA LENGTH") = ot.ShotHeader.DataHeader.DataLength
                        Catch
                            MyDataRow("DATA LENGTH") = 0
                        End Try

                        ' SampleRate is shown divided by 1000 and rounded to three decimals: 12345
                        ' shows as 12.345, and 12345.6 as 12.346.
                        MyDataRow("SAMPLE RATE") = Math.Round(ot.ShotHeader.SampleRate / 1000.0#, 3)
                        MyDataRow("ADC PRESSURE") = ot.ShotHeader.ADCPressure
                        MyDataRow("ADC TEMPERATURE") = ot.ShotHeader.ADCTemperature
                        MyDataRow("PRESSURE (kPag)") = ot.Pressure
                        MyDataRow("TEMPERATURE (Celsius)") = ot.Temperature
                        MyDataRow("START OF DATA") = ot.AnalysisInfo.DataStart
                        MyDataRow("FLUID KICK") = ot.AnalysisInfo.FluidKick
                        MyDataRow("RETURN TIME (seconds)") = ot.AnalysisInfo.ReturnTime
                        MyDataRow("TEN COLLAR SPACING START") = ot.AnalysisInfo.StartTenCollarSpacing
                        MyDataRow("TEN COLLAR SPACING END") = ot.AnalysisInfo.EndTenCollarSpacing
                        MyDataRow("FIXED CALLIPER COUNT") = ot.AnalysisInfo.FixedCalliperCount
                        MyDataRow("ROLLING CALLIPER COUNT") = ot.AnalysisInfo.RollingCalliperCount
                        MyDataRow("ACOUSTIC VELOCITY COUNT") = ot.AnalysisInfo.AcousticVelocityCount
                        MyDataRow("MANUALLY ENTERED COUNT") = ot.AnalysisInfo.ManuallyEnteredCount
                        MyDataRow("MANUALLY ENTERED PRESSURE") = ot.AnalysisInfo.ManuallyEnteredPressure
                        MyDataRow("PEAK-BASED COUNT") = ot.AnalysisInfo.PeakBasedCount
                        MyDataRow("EVENT LOCATION") = ot.AnalysisInfo.EventLocation
                        MyDataRow("EVENT NAME") = ot.AnalysisInfo.EventName
                        MyDataRow("EVENT DEPTH (m)") = ot.AnalysisInfo.EventDepth
                        MyDataRow("EVENT JOINT COUNT") = ot.AnalysisInfo.EventJointCount
                        MyDataRow("EVENT-BASED COUNT") = ot.AnalysisInfo.EventBasedJointCount

                        'Checking to see if we need to calculate the ADD level or not!
                        '================================================================================================
                        MyDataRow("SMART-SHOT COUNT") = ot.AnalysisInfo.AutoDetectedDepthCount
                        ' The three auto-detected-depth figures are shown as stored; the condition
                        ' below decides whether the confidence level is recomputed from them.
                        MyDataRow("SPACING COVERAGE (%)") = ot.AnalysisInfo.AutoDetectedDepthSpacingCoverage
                        MyDataRow("AVERAGE HITS (%)") = ot.AnalysisInfo.AutoDetectedDepthAverageHits
                        MyDataRow("SPREAD UNIFORMITY (%)") = ot.AnalysisInfo.AutoDetectedDepthSpreadUniformity

                        ' When any of the three figures is above zero the level is recomputed with
                        ' GetConfidenceLevel, which also takes ReturnTime. When all three are zero
                        ' or less, the level parsed from the file is kept.
                        If ((ot.AnalysisInfo.AutoDetectedDepthSpacingCoverage > 0) Or _
                            (ot.AnalysisInfo.AutoDetectedDepthAverageHits > 0) Or _
                            (ot.AnalysisInfo.AutoDetectedDepthSpreadUniformity > 0)) Then

                            ot.AnalysisInfo.AutoDetectedDepthConfidenceLevel = GetConfidenceLevel(ot.AnalysisInfo.AutoDetectedDepthSpacingCoverage, _
                                                                                                  ot.AnalysisInfo.AutoDetectedDepthAverageHits, _
                                                                                                  ot.AnalysisInfo.AutoDetectedDepthSpreadUniformity, _
                                                                                                  ot.AnalysisInfo.ReturnTime)

                        End If

                        ' The recomputed level only reaches this grid cell; nothing in this scan
                        ' writes it back to the file.
                        MyDataRow("CONFIDENCE LEVEL") = ot.AnalysisInfo.AutoDetectedDepthConfidenceLevel
                        '================================================================================================================
                        '==============================================================================================================================================

                        MyDataRow("TUBING PRESSURE (kPag)") = ot.AnalysisInfo.TubingPressure
                        MyDataRow("STROKE LENGTH (inches)") = ot.AnalysisInfo.StrokeLength
                        MyDataRow("PUMPING SPEED (SPM)") = ot.AnalysisInfo.PumpingSpeed
                        MyDataRow("PUMP SPEED (RPM)") = ot.AnalysisInfo.PumpSpeed

                        ' The row joins the table only after every column is filled, so a file
                        ' that throws while its row is built never appears half-filled.
                        data.Rows.Add(MyDataRow)
                    End If
                End If

                ' The text is refreshed after every file, for example "Building Shot Information
                ' Table... 1,234 of 2,000".
                GARLAVIOProgressWindow.lcProgressMessage.Text = "Building Shot Information Table... " & String.Format("{0:###,##0} of {1:###,##0}", intShotCount, iFileCount)
                ' Integer division of milliseconds by 1000, so 2,999 ms shows as 2 seconds.
                GARLAVIOProgressWindow.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", .ElapsedMilliseconds \ 1000)
                GARLAVIOProgressWindow.pbcShowProgress.Position = intShotCount
                Application.DoEvents()

                ' The abort flag is checked once per file, after the progress update. Rows added
                ' before the abort stay in the table, so an aborted load shows a partial list.
                If (GARLAVIOProgressWindow.boolAbort) Then
                    Exit For
                End If
            Next

            .Stop()

            ' Reset before EndUpdate, so the grid repaints with the tag already showing no load
            ' under way.
            f.GridView1.Tag = ""

            GridControl1.EndUpdate()

            GridControl1.Refresh()
        End With

        ' MoveFirst, MoveLast, MoveFirst leaves the focus on the first row once the new rows are
        ' in place.
        Dim gridview As DevExpress.XtraGrid.Views.Base.ColumnView = GridControl1.MainView
        gridview.MoveFirst()
        gridview.MoveLast()
        gridview.MoveFirst()

        ' The progress window is closed and disposed before the forced collection, and the startup
        ' form is shown last.
        GARLAVIOProgressWindow.Close()
        GARLAVIOProgressWindow.Dispose()

        System.GC.Collect()

        f.Show()
    End Sub

    '=======================================================================
    'ROUTINE NAME:  CopySelectedColumnValues
    'PURPOSE:       Copies the values in the source column to the destination column
    '               for those items selected by the user!
    '=======================================================================
    Friend Sub CopySelectedColumnValues(ByVal f As dxfrmStartup, _
                                        ByRef data As DataTable, _
                                        ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                                        ByVal strCurrentFolderPath As String, _
                                        ByVal strSourceColumnName As String, _
                                        ByVal strDestinationColumnName As String, _
                                        ByVal boolAddOffset As Boolean, _
                                        ByVal OffsetValue As Double)

        ' The form is hidden for the whole copy and brought back, activated and raised to the
        ' front once the copy ends or is refused.
        f.Visible = False

        ' BeginDataUpdate/EndDataUpdate wrap the whole batch so the view does not refresh on each
        ' cell change. The folder passed on to CopyColumnValues is the form's label text, not the
        ' strCurrentFolderPath argument.
        GridView1.BeginDataUpdate()

        'Process column value copy!
        '========================================================================================================================================================
        CopyColumnValues(f, data, GridView1, f.lcCurrentFolderPath.Text, strSourceColumnName, strDestinationColumnName, boolAddOffset, OffsetValue)
        '========================================================================================================================================================

        GridView1.EndDataUpdate()

        ' Activate and BringToFront return focus to the form after the progress window has closed.
        f.Visible = True
        f.Activate()
        f.BringToFront()

    End Sub

    '=======================================================================
    'ROUTINE NAME:  CopyColumnValues
    'PURPOSE:       Copies the values in the source column to the destination column
    '               for those items selected by the user!
    '=======================================================================
    Friend Sub CopyColumnValues(ByVal f As dxfrmStartup, _
                                ByRef data As DataTable, _
                                ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                                ByVal strCurrentFolderPath As String, _
                                ByVal strSourceColumnName As String, _
                                ByVal strDestinationColumnName As String, _
                                ByVal boolAddOffset As Boolean, _
                                ByVal OffsetValue As Double)

        ' Copying needs multi-select in row-select mode. Any other selection setup, or a Nothing
        ' selection array, shows the warning and changes nothing.
        If ((GridView1.OptionsSelection.MultiSelect = False) Or _
           (GridView1.OptionsSelection.MultiSelectMode <> DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.RowSelect) Or _
           (GridView1.GetSelectedRows() Is Nothing)) Then
            XtraMessageBox.Show("There are no rows that are highlighted!", "Copy Value(s)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' An empty selection gets the same warning, before any progress window or column change.
        Dim intNumberOfSelectedRows As Integer = GridView1.GetSelectedRows().Length
        If (intNumberOfSelectedRows = 0) Then
            XtraMessageBox.Show("There are no rows that are highlighted!", "Copy Value(s)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The progress maximum is the number of selected handles; group rows among them are
        ' skipped below and never counted, so the bar may stop short of the maximum.
        Dim GARLAVIOProgressWindow As New dxfrmProgress
        GARLAVIOProgressWindow.sbtnAbort.Visible = True

        GARLAVIOProgressWindow.picWait.Image = My.Resources.wormcogs
        GARLAVIOProgressWindow.lcProgressMessage.Text = "Copying value(s)..."
        GARLAVIOProgressWindow.lcSubMessage.Text = ""
        GARLAVIOProgressWindow.pbcShowProgress.Properties.Minimum = 0
        GARLAVIOProgressWindow.pbcShowProgress.Properties.Maximum = intNumberOfSelectedRows
        GARLAVIOProgressWindow.pbcShowProgress.Position = 0
        Application.DoEvents()

        GARLAVIOProgressWindow.Show(f)
        GARLAVIOProgressWindow.Refresh()
        Application.DoEvents()

        Dim sw As New Stopwatch

        With sw
            .Reset()
            .Start()

            'Set the column of interest so that "Save Changes required logic can operate as expected"
            data.Columns(strDestinationColumnName).ReadOnly = False

            ' strDestinationColumnName must name a column of data: the ReadOnly toggles
            ' dereference data.Columns(name), which is Nothing for an unknown name.
            Dim intShotCount As UInt16 = 0
            Dim intSelectedRowHandle As Integer
            Dim MyDataRow As DataRow

            ' Rows are handled in the order GetSelectedRows returns them, and each one is written
            ' to its file before the next is read.
            For Each intSelectedRowHandle In GridView1.GetSelectedRows()
                If (GridView1.IsDataRow(intSelectedRowHandle)) Then
                    MyDataRow = GridView1.GetDataRow(intSelectedRowHandle)

                    ' The full path is the folder path joined with the row's relative FILE NAME,
                    ' the reverse of the stripping done in RefreshFileList.
                    CopyColumnValues_SingleRow(GridView1, _
                                               strCurrentFolderPath & MyDataRow("FILE NAME"), _
                                               intSelectedRowHandle, _
                                               strSourceColumnName, _
                                               strDestinationColumnName, _
                                               boolAddOffset, _
                                               OffsetValue)

                    ' Only data rows are counted, so the count and progress position track rows
                    ' actually handed to the single-row routine.
                    intShotCount = intShotCount + 1

                    GARLAVIOProgressWindow.lcProgressMessage.Text = String.Format("Processing [copying value(s)]: {0}... {1:###,##0} of {2:###,##0}", MyDataRow("DATE - TIME"), intShotCount, intNumberOfSelectedRows)
                    GARLAVIOProgressWindow.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", .ElapsedMilliseconds \ 1000)
                    GARLAVIOProgressWindow.pbcShowProgress.Position = intShotCount
                    Application.DoEvents()

                    ' Files rewritten before the abort keep their new values; the abort only stops
                    ' the remaining rows.
                    If (GARLAVIOProgressWindow.boolAbort) Then
                        Exit For
                    End If
                End If
            Next

            'Set the column of interest so that "Save Changes required logic can operate as expected"
            data.Columns(strDestinationColumnName).ReadOnly = True

            ' The destination column is locked again before the stopwatch stops, so it is writable
            ' only while the loop runs.
            .Stop()
        End With

        GARLAVIOProgressWindow.Close()
        GARLAVIOProgressWindow.Dispose()

        System.GC.Collect()

    End Sub

    '=======================================================================
    'ROUTINE NAME:  CopyColumnValues_SingleRow
    'PURPOSE:       Copies the values in the source column to the destination column
    '               for those items selected by the user!
    '=======================================================================
    Friend Sub CopyColumnValues_SingleRow(ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                                     ByVal strCurrentFilePath As String, _
                                     ByVal SelectedRowHandle As Integer, _
                                     ByVal strSourceColumnName As String, _
                                     ByVal strDestinationColumnName As String, _
                                     ByVal boolAddOffset As Boolean, _
                                     ByVal OffsetValue As Double)

        ' Group rows, or a view with no columns, are passed over with no message and no file
        ' access.
        If ((GridView1.IsDataRow(SelectedRowHandle)) And (GridView1.Columns.Count > 0)) Then

            Dim ot As New ShotFileInfo_type
            ' The file is read fresh from disk, so the rewrite starts from what is on disk, not
            ' from the grid's other cells.
            ot.FileName = strCurrentFilePath


            Dim strReason As String = ""
            ' The file is rewritten only when IsValidFileNRT returns non-empty bytes and no
            ' reason; otherwise its reason is shown.
            Dim bytes() As Byte = IsValidFileNRT(ot.FileName, strReason)
            If (Not (bytes Is Nothing)) Then
                If ((bytes.Length > 0) And (strReason.Length = 0)) Then
                    ParseFileBytes(bytes, ot, True)

                    Dim MyDataRow As DataRow = GridView1.GetDataRow(SelectedRowHandle)

                    ' Starts at 0 so the "ZERO" source yields 0 before any offset is added.
                    Dim dblDestinationValue As Double = 0.0#

                    ' "ZERO" is a source name meaning start from 0 instead of reading a column.
                    ' Otherwise the source cell is converted to Double, so it must hold a numeric
                    ' value.
                    If (Not (strSourceColumnName = "ZERO")) Then
                        dblDestinationValue = MyDataRow(strSourceColumnName)
                    End If

                    ' The offset is added after the source value is read: source 120 with offset
                    ' -5 gives 115, and "ZERO" with offset 3.5 gives 3.5.
                    If (boolAddOffset = True) Then
                        dblDestinationValue = dblDestinationValue + OffsetValue
                    End If

                    ' Only these two destination names change the file's analysis values. For any
                    ' other column the file is still rewritten, carrying the parsed values plus
                    ' the SELECTED state, and only the grid cell changes.
                    Select Case strDestinationColumnName
                        Case "MANUALLY ENTERED COUNT"
                            ot.AnalysisInfo.ManuallyEnteredCount = dblDestinationValue
                        Case "MANUALLY ENTERED PRESSURE"
                            ot.AnalysisInfo.ManuallyEnteredPressure = dblDestinationValue
                    End Select

                    ' The checkbox is copied into IncludeShot so the rewritten file carries the
                    ' row's current SELECTED state.
                    ot.AnalysisInfo.IncludeShot = CBool(MyDataRow("SELECTED"))

                    ' The grid cell is set before the write, so a failed write leaves the grid
                    ' showing the new value while the file keeps the old one.
                    MyDataRow(strDestinationColumnName) = dblDestinationValue

                Try
                    ' The whole file is rebuilt from the parsed parts and overwritten (append is
                    ' False), not patched in place.
                    bytes = CreateBinaryFileBytesNRT(ot.DeviceInfo, ot.Coefficients, ot.ShotHeader, ot.JustShotDataBytes, ot.DataSamples, True, ot.AnalysisInfo, True, ot.CalliperPoints)
                    My.Computer.FileSystem.WriteAllBytes(ot.FileName, bytes, False)
                Catch ex As Exception
                    strReason = String.Format("Unable to update file ({0})!", ot.FileName) & vbCrLf & vbCrLf & ex.Message
                    XtraMessageBox.Show(strReason, "Update failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
                Else
                    ' Shown when the bytes are empty or IsValidFileNRT gave a reason; the file and
                    ' the grid row are left unchanged.
                    XtraMessageBox.Show(strReason, String.Format("{0} - Problem opening data file!", ot.FileName), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

            Else
                ' Shown when IsValidFileNRT returned Nothing, with whatever reason it filled in.
                XtraMessageBox.Show(strReason, String.Format("{0} - Problem opening data file!", ot.FileName), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    '=======================================================================
    'ROUTINE NAME:  EraseMarksAndCounts
    '=======================================================================
    Friend Sub EraseMarksAndCounts(ByVal f As dxfrmStartup, _
                                   ByRef data As DataTable, _
                                   ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                                   ByVal strCurrentFolderPath As String, _
                                   ByVal OptionsForm As dxfrmEraseColumnContents)

        ' The same selection rules as CopyColumnValues: row-select multi-select is required,
        ' otherwise a warning and no change.
        If ((GridView1.OptionsSelection.MultiSelect = False) Or _
           (GridView1.OptionsSelection.MultiSelectMode <> DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.RowSelect) Or _
           (GridView1.GetSelectedRows() Is Nothing)) Then
            XtraMessageBox.Show("There are no rows that are highlighted!", "Erase Marks and Counts", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim intNumberOfSelectedRows As Integer = GridView1.GetSelectedRows().Length
        ' An empty selection stops here, before any column is unlocked.
        If (intNumberOfSelectedRows = 0) Then
            XtraMessageBox.Show("There are no rows that are highlighted!", "Erase Marks and Counts", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The maximum counts every selected handle; group rows are skipped in the loop and never
        ' advance the bar.
        Dim GARLAVIOProgressWindow As New dxfrmProgress
        GARLAVIOProgressWindow.sbtnAbort.Visible = True

        GARLAVIOProgressWindow.picWait.Image = My.Resources.wormcogs
        GARLAVIOProgressWindow.lcProgressMessage.Text = "Erasing marks and counts..."
        GARLAVIOProgressWindow.lcSubMessage.Text = ""
        GARLAVIOProgressWindow.pbcShowProgress.Properties.Minimum = 0
        GARLAVIOProgressWindow.pbcShowProgress.Properties.Maximum = intNumberOfSelectedRows
        GARLAVIOProgressWindow.pbcShowProgress.Position = 0
        Application.DoEvents()

        GARLAVIOProgressWindow.Show(f)
        GARLAVIOProgressWindow.Refresh()
        Application.DoEvents()

        Dim sw As New Stopwatch

        With sw
            .Reset()
            .Start()

            'Set the column of interest so that "Save Changes required logic can operate as expected"

            data.Columns("START OF DATA").ReadOnly = False
            data.Columns("FLUID KICK").ReadOnly = False
            data.Columns("RETURN TIME (seconds)").ReadOnly = False
            data.Columns("TEN COLLAR SPACING START").ReadOnly = False
            data.Columns("TEN COLLAR SPACING END").ReadOnly = False
            data.Columns("FIXED CALLIPER COUNT").ReadOnly = False
            data.Columns("ROLLING CALLIPER COUNT").ReadOnly = False
            data.Columns("ACOUSTIC VELOCITY COUNT").ReadOnly = False
            data.Columns("MANUALLY ENTERED COUNT").ReadOnly = False
            data.Columns("MANUALLY ENTERED PRESSURE").ReadOnly = False
            data.Columns("NOTES").ReadOnly = False
            data.Columns("PEAK-BASED COUNT").ReadOnly = False
            data.Columns("EVENT LOCATION").ReadOnly = False
            data.Columns("EVENT NAME").ReadOnly = False
            data.Columns("EVENT DEPTH (m)").ReadOnly = False
            data.Columns("EVENT JOINT COUNT").ReadOnly = False
            data.Columns("EVENT-BASED COUNT").ReadOnly = False
            data.Columns("SMART-SHOT COUNT").ReadOnly = False
            data.Columns("SPACING COVERAGE (%)").ReadOnly = False
            data.Columns("AVERAGE HITS (%)").ReadOnly = False
            data.Columns("SPREAD UNIFORMITY (%)").ReadOnly = False
            data.Columns("CONFIDENCE LEVEL").ReadOnly = False
            data.Columns("TUBING PRESSURE (kPag)").ReadOnly = False
            data.Columns("STROKE LENGTH (inches)").ReadOnly = False
            data.Columns("PUMPING SPEED (SPM)").ReadOnly = False
            data.Columns("PUMP SPEED (RPM)").ReadOnly = False

            ' The 26 columns unlocked above are exactly those EraseMarksAndCounts_SingleRow writes
            ' back for each row, so a column added to that routine's write list must be added to
            ' both the unlock and the relock lists here.
            Dim intShotCount As UInt16 = 0
            Dim intSelectedRowHandle As Integer
            Dim MyDataRow As DataRow

            ' Each selected data row is read, cleared and rewritten to its file in turn; nothing
            ' is batched.
            For Each intSelectedRowHandle In GridView1.GetSelectedRows()
                If (GridView1.IsDataRow(intSelectedRowHandle)) Then
                    MyDataRow = GridView1.GetDataRow(intSelectedRowHandle)

                    ' The full path is rebuilt from the folder path and the row's relative FILE
                    ' NAME.
                    EraseMarksAndCounts_SingleRow(GridView1, _
                                                  strCurrentFolderPath & MyDataRow("FILE NAME"), _
                                                  intSelectedRowHandle, _
                                                  OptionsForm)

                    intShotCount = intShotCount + 1

                    GARLAVIOProgressWindow.lcProgressMessage.Text = String.Format("Processing [Erasing Marks and Counts]: {0}... {1:###,##0} of {2:###,##0}", MyDataRow("DATE - TIME"), intShotCount, intNumberOfSelectedRows)
                    GARLAVIOProgressWindow.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", .ElapsedMilliseconds \ 1000)
                    GARLAVIOProgressWindow.pbcShowProgress.Position = intShotCount
                    Application.DoEvents()

                    ' Rows finished before the abort keep their erased values on disk and in the
                    ' grid.
                    If (GARLAVIOProgressWindow.boolAbort) Then
                        Exit For
                    End If
                End If
            Next

            'Set the column of interest so that "Save Changes required logic can operate as expected"
            data.Columns("START OF DATA").ReadOnly = True
            ' Every column unlocked before the loop is locked again here, after the loop ends or
            ' is aborted.
            data.Columns("FLUID KICK").ReadOnly = True
            data.Columns("RETURN TIME (seconds)").ReadOnly = True
            data.Columns("TEN COLLAR SPACING START").ReadOnly = True
            data.Columns("TEN COLLAR SPACING END").ReadOnly = True
            data.Columns("FIXED CALLIPER COUNT").ReadOnly = True
            data.Columns("ROLLING CALLIPER COUNT").ReadOnly = True
            data.Columns("ACOUSTIC VELOCITY COUNT").ReadOnly = True
            data.Columns("MANUALLY ENTERED COUNT").ReadOnly = True
            data.Columns("MANUALLY ENTERED PRESSURE").ReadOnly = True
            data.Columns("NOTES").ReadOnly = True
            data.Columns("PEAK-BASED COUNT").ReadOnly = True
            data.Columns("EVENT LOCATION").ReadOnly = True
            data.Columns("EVENT NAME").ReadOnly = True
            data.Columns("EVENT DEPTH (m)").ReadOnly = True
            data.Columns("EVENT JOINT COUNT").ReadOnly = True
            data.Columns("EVENT-BASED COUNT").ReadOnly = True
            data.Columns("SMART-SHOT COUNT").ReadOnly = True
            data.Columns("SPACING COVERAGE (%)").ReadOnly = True
            data.Columns("AVERAGE HITS (%)").ReadOnly = True
            data.Columns("SPREAD UNIFORMITY (%)").ReadOnly = True
            data.Columns("CONFIDENCE LEVEL").ReadOnly = True
            data.Columns("TUBING PRESSURE (kPag)").ReadOnly = True
            data.Columns("STROKE LENGTH (inches)").ReadOnly = True
            data.Columns("PUMPING SPEED (SPM)").ReadOnly = True
            data.Columns("PUMP SPEED (RPM)").ReadOnly = True

            .Stop()
        End With

        GARLAVIOProgressWindow.Close()
        GARLAVIOProgressWindow.Dispose()

        System.GC.Collect()

    End Sub

    '=======================================================================
    'ROUTINE NAME:      EraseMarksAndCounts_SingleRow
    'PURPOSE:           Erases the chosen marks and counts of one row and saves its file
    '=======================================================================
    Private Sub EraseMarksAndCounts_SingleRow(ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                                              ByVal strCurrentFilePath As String, _
                                              ByVal SelectedRowHandle As Integer, _
                                              ByVal OptionsForm As dxfrmEraseColumnContents)

        ' Group rows, or a view with no columns, are skipped with no message.
        If ((GridView1.IsDataRow(SelectedRowHandle)) And (GridView1.Columns.Count > 0)) Then

            Dim ot As New ShotFileInfo_type
            ot.FileName = strCurrentFilePath

            Dim strReason As String = ""
            Dim bytes() As Byte = IsValidFileNRT(ot.FileName, strReason)
            If (Not (bytes Is Nothing)) Then
                If ((bytes.Length > 0) And (strReason.Length = 0)) Then

                    ' The file is parsed fresh so that any field whose option is not ticked keeps
                    ' the value stored on disk.
                    ParseFileBytes(bytes, ot, True)

                    'Start of data is stored separately in the analysis structure!
                    '=============================================================
                    If (OptionsForm.ceditStartOfData.Checked = True) Then
                        ' Each ticked option zeroes its field; unticked options leave the parsed
                        ' value as it is.
                        ot.AnalysisInfo.DataStart = 0
                    End If

                    If (OptionsForm.ceditFluidKick.Checked = True) Then
                        ot.AnalysisInfo.FluidKick = 0
                    End If

                    ' ReturnTime has no option of its own: it is cleared whenever START OF DATA or
                    ' FLUID KICK is cleared.
                    If ((OptionsForm.ceditStartOfData.Checked = True) Or _
                       (OptionsForm.ceditFluidKick.Checked = True)) Then
                        ot.AnalysisInfo.ReturnTime = 0.0#
                    End If

                    If (OptionsForm.ceditTenCollarSpacingStart.Checked = True) Then
                        ot.AnalysisInfo.StartTenCollarSpacing = 0
                    End If

                    If (OptionsForm.ceditTenCollarSpacingEnd.Checked = True) Then
                        ot.AnalysisInfo.EndTenCollarSpacing = 0
                    End If

                    If (OptionsForm.ceditFixedCalliperCount.Checked = True) Then
                        ot.AnalysisInfo.FixedCalliperCount = 0.0#
                    End If

                    If (OptionsForm.ceditAcousticVelocityCount.Checked = True) Then
                        ot.AnalysisInfo.AcousticVelocityCount = 0.0#
                    End If

                    If (OptionsForm.ceditRollingCalliperCount.Checked = True) Then
                        ot.AnalysisInfo.RollingCalliperCount = 0.0#
                    End If

                    If (OptionsForm.ceditManuallyEnteredCount.Checked = True) Then
                        ot.AnalysisInfo.ManuallyEnteredCount = 0.0#
                    End If

                    If (OptionsForm.ceditManuallyEnteredPressure.Checked = True) Then
                        ot.AnalysisInfo.ManuallyEnteredPressure = 0.0#
                    End If

                    If (OptionsForm.ceditNotes.Checked = True) Then
                        ' Notes live in the shot header's data header, not in the analysis block,
                        ' but are cleared and rewritten the same way.
                        ot.ShotHeader.DataHeader.Notes = ""
                    End If


                    If (OptionsForm.ceditPeakBasedCount.Checked = True) Then
                        ot.AnalysisInfo.PeakBasedCount = 0.0#
                    End If

                    If (OptionsForm.ceditEventLocation.Checked = True) Then
                        ot.AnalysisInfo.EventLocation = 0
                    End If

                    If (OptionsForm.ceditEventName.Checked = True) Then
                        ot.AnalysisInfo.EventName = ""
                    End If

                    If (OptionsForm.ceditEventDepth.Checked = True) Then
                        ot.AnalysisInfo.EventDepth = 0.0#
                    End If

                    If (OptionsForm.ceditEventJointCount.Checked = True) Then
                        ot.AnalysisInfo.EventJointCount = 0.0#
                    End If

                    If (OptionsForm.ceditEventBasedCount.Checked = True) Then
                        ot.AnalysisInfo.EventBasedJointCount = 0.0#
                    End If

                    If (OptionsForm.ceditADDCount.Checked = True) Then
                        ot.AnalysisInfo.AutoDetectedDepthCount = 0.0#
                    End If

                    If (OptionsForm.ceditADDSpacingCoverage.Checked = True) Then
                        ot.AnalysisInfo.AutoDetectedDepthSpacingCoverage = 0.0#
                    End If

                    If (OptionsForm.ceditADDAverageHits.Checked = True) Then
                        ot.AnalysisInfo.AutoDetectedDepthAverageHits = 0.0#
                    End If

                    If (OptionsForm.ceditADDSpreadUniformity.Checked = True) Then
                        ot.AnalysisInfo.AutoDetectedDepthSpreadUniformity = 0.0#
                    End If

                    If (OptionsForm.ceditADDConfidenceLevel.Checked = True) Then
                        ' The confidence level is text, so it is cleared to an empty string rather
                        ' than zero.
                        ot.AnalysisInfo.AutoDetectedDepthConfidenceLevel = ""
                    End If

                    If (OptionsForm.ceditTubingPressure.Checked = True) Then
                        ot.AnalysisInfo.TubingPressure = 0.0#
                    End If

                    If (OptionsForm.ceditStrokeLength.Checked = True) Then
                        ot.AnalysisInfo.StrokeLength = 0.0#
                    End If

                    If (OptionsForm.ceditPumpingSpeed.Checked = True) Then
                        ot.AnalysisInfo.PumpingSpeed = 0.0#
                    End If

                    If (OptionsForm.ceditPumpSpeed.Checked = True) Then
                        ot.AnalysisInfo.PumpSpeed = 0.0#
                    End If

                    ' All 26 columns are refreshed from the file values, ticked or not, so any
                    ' unticked column in the grid ends up showing what is stored on disk.
                    Dim MyDataRow As DataRow = GridView1.GetDataRow(SelectedRowHandle)

                    MyDataRow("START OF DATA") = ot.AnalysisInfo.DataStart
                    MyDataRow("FLUID KICK") = ot.AnalysisInfo.FluidKick
                    MyDataRow("RETURN TIME (seconds)") = ot.AnalysisInfo.ReturnTime
                    MyDataRow("TEN COLLAR SPACING START") = ot.AnalysisInfo.StartTenCollarSpacing
                    MyDataRow("TEN COLLAR SPACING END") = ot.AnalysisInfo.EndTenCollarSpacing
                    MyDataRow("FIXED CALLIPER COUNT") = ot.AnalysisInfo.FixedCalliperCount
                    MyDataRow("ROLLING CALLIPER COUNT") = ot.AnalysisInfo.RollingCalliperCount
                    MyDataRow("ACOUSTIC VELOCITY COUNT") = ot.AnalysisInfo.AcousticVelocityCount
                    MyDataRow("MANUALLY ENTERED COUNT") = ot.AnalysisInfo.ManuallyEnteredCount
                    MyDataRow("MANUALLY ENTERED PRESSURE") = ot.AnalysisInfo.ManuallyEnteredPressure
                    MyDataRow("NOTES") = ot.ShotHeader.DataHeader.Notes
                    MyDataRow("PEAK-BASED COUNT") = ot.AnalysisInfo.PeakBasedCount
                    MyDataRow("EVENT LOCATION") = ot.AnalysisInfo.EventLocation
                    MyDataRow("EVENT NAME") = ot.AnalysisInfo.EventName
                    MyDataRow("EVENT DEPTH (m)") = ot.AnalysisInfo.EventDepth
                    MyDataRow("EVENT JOINT COUNT") = ot.AnalysisInfo.EventJointCount
                    MyDataRow("EVENT-BASED COUNT") = ot.AnalysisInfo.EventBasedJointCount
                    MyDataRow("SMART-SHOT COUNT") = ot.AnalysisInfo.AutoDetectedDepthCount
                    MyDataRow("SPACING COVERAGE (%)") = ot.AnalysisInfo.AutoDetectedDepthSpacingCoverage
                    MyDataRow("AVERAGE HITS (%)") = ot.AnalysisInfo.AutoDetectedDepthAverageHits
                    MyDataRow("SPREAD UNIFORMITY (%)") = ot.AnalysisInfo.AutoDetectedDepthSpreadUniformity
                    MyDataRow("CONFIDENCE LEVEL") = ot.AnalysisInfo.AutoDetectedDepthConfidenceLevel
                    MyDataRow("TUBING PRESSURE (kPag)") = ot.AnalysisInfo.TubingPressure
                    MyDataRow("STROKE LENGTH (inches)") = ot.AnalysisInfo.StrokeLength
                    MyDataRow("PUMPING SPEED (SPM)") = ot.AnalysisInfo.PumpingSpeed
                    MyDataRow("PUMP SPEED (RPM)") = ot.AnalysisInfo.PumpSpeed

                    ' The SELECTED checkbox is copied into IncludeShot so the rewrite keeps the
                    ' row's current state.
                    ot.AnalysisInfo.IncludeShot = CBool(MyDataRow("SELECTED"))

                Try
                    ' The file is rebuilt and overwritten in full; on failure the grid already
                    ' shows the erased values while the file keeps its old ones.
                    bytes = CreateBinaryFileBytesNRT(ot.DeviceInfo, ot.Coefficients, ot.ShotHeader, ot.JustShotDataBytes, ot.DataSamples, True, ot.AnalysisInfo, True, ot.CalliperPoints)
                    My.Computer.FileSystem.WriteAllBytes(ot.FileName, bytes, False)
                Catch ex As Exception
                    strReason = String.Format("Unable to update file ({0})!", ot.FileName) & vbCrLf & vbCrLf & ex.Message
                    XtraMessageBox.Show(strReason, "Update failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
                Else
                    ' Shown when the bytes are empty or IsValidFileNRT gave a reason; nothing is
                    ' changed for this row.
                    XtraMessageBox.Show(strReason, String.Format("{0} - Problem opening data file!", ot.FileName), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

            Else
                ' Shown when IsValidFileNRT returned Nothing, with whatever reason it filled in.
                XtraMessageBox.Show(strReason, String.Format("{0} - Problem opening data file!", ot.FileName), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    '=======================================================================
    'NAME:              CopyToManualPressure_SingleRow
    'PURPOSE:           Copies Average Pressure to persistent Manually Entered Pressure column field.
    'DATE:              05/13/10
    '=======================================================================
    Friend Sub CopyToManualPressure_SingleRow(ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                                              ByVal strFileName As String, _
                                              ByVal f As Form, _
                                              ByVal data As DataTable, _
                                              ByVal boolMakeZero As Boolean)

        Dim i As DialogResult = Windows.Forms.DialogResult.Cancel

        ' Works on the focused row only, not on the selection; a focused group row, or a view with
        ' no columns, does nothing.
        If ((GridView1.IsDataRow(GridView1.FocusedRowHandle) = True) And (GridView1.Columns.Count > 0)) Then

            Dim intSelectedRowHandle As Integer = GridView1.FocusedRowHandle
            Dim ot As New ShotFileInfo_type
            ' strFileName is the folder part; the focused row's FILE NAME cell supplies the rest
            ' of the path.
            ot.FileName = strFileName & GridView1.GetFocusedRowCellValue(GridView1.Columns.Item("FILE NAME"))


            Dim strReason As String = ""
            Dim bytes() As Byte = IsValidFileNRT(ot.FileName, strReason)
            If (Not (bytes Is Nothing)) Then
                If ((bytes.Length > 0) And (strReason.Length = 0)) Then
                    ParseFileBytes(bytes, ot, True)

                    Dim dblAverage As Double
                    ' ot.Pressure is the value parsed from the file, the same value
                    ' RefreshFileList shows in PRESSURE (kPag).
                    dblAverage = ot.Pressure

                    ' boolMakeZero clears the manual pressure instead of copying the parsed
                    ' pressure into it.
                    If (boolMakeZero = True) Then
                        ot.AnalysisInfo.ManuallyEnteredPressure = 0.0#
                    Else
                        ot.AnalysisInfo.ManuallyEnteredPressure = dblAverage
                    End If

                    ' The row handle is checked again before the grid is touched. When it no
                    ' longer refers to a data row, the file is still rewritten, but with
                    ' IncludeShot as parsed rather than taken from the checkbox.
                    If GridView1.IsDataRow(intSelectedRowHandle) = True Then
                        ' The column is unlocked only around this one cell assignment and locked
                        ' straight after.
                        data.Columns("MANUALLY ENTERED PRESSURE").ReadOnly = False

                        Dim MyDataRow As DataRow = GridView1.GetDataRow(intSelectedRowHandle)
                        MyDataRow("MANUALLY ENTERED PRESSURE") = ot.AnalysisInfo.ManuallyEnteredPressure

                        data.Columns("MANUALLY ENTERED PRESSURE").ReadOnly = True

                        ot.AnalysisInfo.IncludeShot = CBool(MyDataRow("SELECTED"))
                    End If

                    Try
                        bytes = CreateBinaryFileBytesNRT(ot.DeviceInfo, ot.Coefficients, ot.ShotHeader, ot.JustShotDataBytes, ot.DataSamples, True, ot.AnalysisInfo, True, ot.CalliperPoints)
                        ' The whole file is overwritten; a failure is reported and the grid keeps
                        ' the value already assigned.
                        My.Computer.FileSystem.WriteAllBytes(ot.FileName, bytes, False)
                    Catch ex As Exception
                        strReason = String.Format("Unable to update file ({0})!", ot.FileName) & vbCrLf & vbCrLf & ex.Message
                        XtraMessageBox.Show(strReason, "Update failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End Try


                Else
                    ' Shown when the bytes are empty or IsValidFileNRT gave a reason.
                    XtraMessageBox.Show(strReason, "Set Manually Entered Pressure Value - Failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                ' Shown when IsValidFileNRT returned Nothing.
                XtraMessageBox.Show(strReason, "Set Manually Entered Pressure Value - Failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    ' ##### BATCH ROUTINES #####
    '========================================================================================================================
    Friend Function UpdateStatesSELECTED(ByVal f As dxfrmStartup, _
                                         ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                                         ByVal strCurrentFolderPath As String) As Boolean

        ' An empty grid counts as success: no form hiding, no progress window, no file access.
        If (GridView1.DataRowCount = 0) Then
            Return True ' Nothing to do.
        End If

        f.Visible = False

        Dim boolAborted As Boolean
        ' Progress is refreshed every DataRowCount \ 5 rows when there are more than 5 rows,
        ' otherwise on every row. With 23 rows the step is 4, so the bar moves at rows 4, 8, 12,
        ' 16 and 20.
        Dim intStatsUpdate As Integer = 5
        Dim strMessage As String = ""
        Dim i As System.Windows.Forms.DialogResult
        Dim intTotalShotCount As UInt16 = GridView1.DataRowCount
        If (intTotalShotCount > 5) Then
            intStatsUpdate = intTotalShotCount \ 5
        End If

        ' The abort button is shown, and its flag is read after every row.
        Dim GARLAVIOProgressWindow As New dxfrmProgress
        GARLAVIOProgressWindow.sbtnAbort.Visible = True

        GARLAVIOProgressWindow.picWait.Image = My.Resources.disk1_b
        GARLAVIOProgressWindow.lcProgressMessage.Text = "Updating [SELECTED states]"
        GARLAVIOProgressWindow.lcSubMessage.Text = ""
        GARLAVIOProgressWindow.pbcShowProgress.Properties.Minimum = 0
        GARLAVIOProgressWindow.pbcShowProgress.Properties.Maximum = intTotalShotCount
        GARLAVIOProgressWindow.pbcShowProgress.Position = 0
        Application.DoEvents()

        GARLAVIOProgressWindow.Show(f)
        GARLAVIOProgressWindow.Refresh()
        Application.DoEvents()

        Dim sw As New Stopwatch

        strMessage = ""

        With sw
            .Reset()
            .Start()

            Dim intShotCount As UInt16 = 0
            ' Visits every data row of the view, not just the selected ones, writing each row's
            ' SELECTED state to its file.
            For intCurrentRowHandle As Integer = 0 To GridView1.DataRowCount - 1
                Dim MyDataRow As DataRow
                If (GridView1.IsDataRow(intCurrentRowHandle)) Then
                    MyDataRow = GridView1.GetDataRow(intCurrentRowHandle)
                Else
                    Continue For
                End If


                ' Each failing row adds one line ending in a line break; rows that succeed or need
                ' no change add an empty string.
                strMessage = strMessage & UpdateStateSELECTED_SingleRow(GridView1, _
                                                                        strCurrentFolderPath & MyDataRow("FILE NAME"), _
                                                                        intCurrentRowHandle, _
                                                                        CBool(MyDataRow("SELECTED")))
                intShotCount = intShotCount + 1

                ' The progress text and position change only on multiples of the step, so they can
                ' lag behind the real count by up to one step.
                If ((intShotCount Mod intStatsUpdate) = 0) Then
                    GARLAVIOProgressWindow.lcProgressMessage.Text = String.Format("Updating [SELECTED state]: {0}... {1:###,##0} of {2:###,##0}", MyDataRow("DATE - TIME"), intShotCount, intTotalShotCount)
                    GARLAVIOProgressWindow.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", .ElapsedMilliseconds \ 1000)
                    GARLAVIOProgressWindow.pbcShowProgress.Position = intShotCount
                    Application.DoEvents()
                End If

                ' Checked on every row, even when the progress text was not refreshed.
                If (GARLAVIOProgressWindow.boolAbort) Then
                    Exit For
                End If
            Next

            .Stop()
        End With

        ' The abort flag is read before the window is disposed, since it is not read from the
        ' window afterwards.
        boolAborted = GARLAVIOProgressWindow.boolAbort
        GARLAVIOProgressWindow.Close()
        GARLAVIOProgressWindow.Dispose()

        System.GC.Collect()

        ' An aborted run returns False and discards any error lines collected so far without
        ' showing them.
        If (boolAborted) Then
            f.Visible = True
            f.Activate()
            f.BringToFront()
            Return False
        End If

        ' Collected errors are shown in the notes dialog. The result is True only when that dialog
        ' returns OK, otherwise False; the form is restored either way.
        If (strMessage.Length > 0) Then
            i = ShowNotes(f, "Update/Save SELECTED Settings", "error", strMessage, False, False)

            f.Visible = True
            f.Activate()
            f.BringToFront()

            If (i = DialogResult.OK) Then
                f.Visible = True
                f.Activate()
                f.BringToFront()
                Return True
            End If
            Return False
        End If

        ' No abort and no errors: the form is restored and the run reports success.
        f.Visible = True
        f.Activate()
        f.BringToFront()
        Return True

    End Function

    '=======================================================================
    Private Function UpdateStateSELECTED_SingleRow(ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                                                   ByVal strCurrentFilePath As String, _
                                                   ByVal SelectedRowHandle As Integer, _
                                                   ByVal booIsRowSELECTED As Boolean) As String

        ' The function result starts empty, so a row skipped by the check below returns an empty
        ' string and counts as success.
        UpdateStateSELECTED_SingleRow = ""

        If ((GridView1.IsDataRow(SelectedRowHandle) = True) And (GridView1.Columns.Count > 0)) Then

            Dim ot As New ShotFileInfo_type
            ot.FileName = strCurrentFilePath

            Dim bytes() As Byte
            Dim strReason As String = ""
            bytes = IsValidFileNRT(ot.FileName, strReason)
            ' A reason from IsValidFileNRT returns an error line at once, before the bytes are
            ' looked at.
            If (strReason.Length > 0) Then
                Return (String.Format("Unable to update file ({0})!  {1}", ot.FileName, strReason) & vbCrLf)
            End If
            If (Not (bytes Is Nothing)) Then
                If ((bytes.Length > 0) And (strReason.Length = 0)) Then
                    ParseFileBytes(bytes, ot, True)

                    ' When the file already holds the row's state the function returns without
                    ' writing, so unchanged files are not rewritten.
                    If (ot.AnalysisInfo.IncludeShot = booIsRowSELECTED) Then
                        Return ("")
                    Else
                        ot.AnalysisInfo.IncludeShot = booIsRowSELECTED
                    End If
                End If

                ' The file is rebuilt with the new IncludeShot and overwritten in full; a failure
                ' returns the exception message as this row's error line.
                Try
                    bytes = CreateBinaryFileBytesNRT(ot.DeviceInfo, ot.Coefficients, ot.ShotHeader, ot.JustShotDataBytes, ot.DataSamples, True, ot.AnalysisInfo, True, ot.CalliperPoints)
                    My.Computer.FileSystem.WriteAllBytes(ot.FileName, bytes, False)
                Catch ex As Exception
                    Return (String.Format("Unable to update file ({0})!  {1}", ot.FileName, ex.Message) & vbCrLf)
                End Try

            Else
                ' Reached when IsValidFileNRT returned Nothing, reporting the file name with
                ' whatever reason it gave.
                Return (String.Format("{0} - Problem opening data file!  {1}", ot.FileName, strReason) & vbCrLf)
            End If
        End If

    End Function
    '========================================================================================================================

End Module
