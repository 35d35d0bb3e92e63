' Each selected shot's time is changed inside its file on disk as well as in the grid, and each
' file can optionally be renamed. AdjustDatesTimes reads the grid once to gather the values
' dxfrmAdjustDatesTimes needs. Unless the dialog is cancelled, it then calls
' AdjustDatesTimes_SingleRow and, when renaming was chosen, RenameFile_SingleRow for each selected
' row. Each file is rewritten in place before the next one starts.
Imports Microsoft.VisualBasic.FileIO

''' <summary>
''' Shifts the recorded time of every selected shot by one user-chosen number of seconds, and can
''' rename each file after its well ID and new time. Rows are handled with the grid's sorting
''' cleared, so no row moves while it is changed; the saved layout puts the sort back afterwards.
''' </summary>
Module modAdjustDatesTimes
	''' <summary>
	''' Nothing changes if no row is selected or the dialog is cancelled. Otherwise the selected
	''' files are rewritten one at a time, and Abort stops between files, so files already handled
	''' stay changed.
	''' </summary>
	Friend Sub AdjustDatesTimes(ByVal f As dxfrmStartup, ByRef data As DataTable, ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, ByVal strCurrentFolderPath As String)
		Dim i As Integer
		Dim intIndex2 As Integer
		Dim dr As DataRow

		Dim dtm1stFile As DateTime = Now
		Dim dtmLastFile As DateTime = Now
		Dim dtmFirstDayOfSampleShot As DateTime = Now
		Dim dtmProcessingStartTime As DateTime = Now

        Dim strSampleShotFileName As String = ""

		Dim strUWI As String = ""
		Dim strCleanUWI As String = ""
		Dim memstreamGridLayout As System.IO.MemoryStream

		Dim boolChangeAllFileNames As Boolean

		Dim dblTotalAdjustmentSeconds As Double
		Dim stpProgress As Stopwatch
		' Both counters are UInt16, so they hold at most 65,535 selected shots.
		Dim intProcessedShots As UInt16
		Dim intCurrentShot As UInt16
		Dim frmProgress As dxfrmProgress
		Dim frmSetAdjustment As dxfrmAdjustDatesTimes
		Dim dlgResult As DialogResult


		intProcessedShots = 0

		For i = 0 To GridView1.DataRowCount - 1
			If GridView1.IsDataRow(i) Then

				dr = GridView1.GetDataRow(i)
				If dr("SELECTED") = True Then

					intProcessedShots += 1

					' The first selected row in grid order alone supplies the sample time, the
					' sample file name and the well ID shown in the dialog, even when other
					' selected rows carry different well IDs.
					If intProcessedShots = 1 Then
						dtmLastFile = dr("DATE - TIME")
						dtm1stFile = dtmLastFile

						dtmFirstDayOfSampleShot = dr("DATE - TIME")

                        strSampleShotFileName = dr("FILE NAME")

                        strUWI = dr("U.W.I.").ToString.Trim
						strCleanUWI = ""
						' Each of the nine characters not allowed in Windows file names becomes an
						' underscore, so "12/34:5" gives "12_34_5". Mid$ is 1-based, so intIndex2
						' + 1 picks the same character that Substring tested.
						For intIndex2 = 0 To strUWI.Length - 1
							Select Case strUWI.Substring(intIndex2, 1)
								Case "\", "/", ":", "*", "?", "<", ">", "|", """"
									strCleanUWI += "_"
								Case Else
									strCleanUWI += Mid$(strUWI, intIndex2 + 1, 1)
							End Select
						Next intIndex2

					Else
						If dr("DATE - TIME") < dtmLastFile Then dtmLastFile = dr("DATE - TIME")
						If dr("DATE - TIME") < dtm1stFile Then dtm1stFile = dr("DATE - TIME")
						' This bound starts at the moment the method began and is only ever
						' raised, so maxDateTime is never earlier than that moment.
						If dr("DATE - TIME") > dtmProcessingStartTime Then dtmProcessingStartTime = dr("DATE - TIME")
					End If
				End If
			End If
		Next i

		'********************
		If intProcessedShots < 1 Then
			' This returns before any layout is saved or dialog opened, so the grid is left
			' untouched.
			XtraMessageBox.Show("No shots have been SELECTED for adjustment!",
			   "Adjust Shot Dates-Times", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Exit Sub
		End If
		' The layout, including the current sort, is captured before sorting is cleared. Rewinding
		' the stream to 0 lets RestoreLayoutFromStream read it from the start after the loop.
		memstreamGridLayout = New System.IO.MemoryStream
		f.GridControl1.MainView.SaveLayoutToStream(memstreamGridLayout)
		memstreamGridLayout.Position = 0

        frmSetAdjustment = New dxfrmAdjustDatesTimes
        frmSetAdjustment.sampleShotDateTime = dtmFirstDayOfSampleShot
        frmSetAdjustment.sampleShotFileName = strSampleShotFileName
        frmSetAdjustment.minDateTime = dtm1stFile
        frmSetAdjustment.maxDateTime = dtmProcessingStartTime
        frmSetAdjustment.strCleanUWI = strCleanUWI

        frmSetAdjustment.lcTotalShots.Text = String.Format("Total of {0} Shot(s) To Be Processed", intProcessedShots)
        frmSetAdjustment.PreviewResults()
		dlgResult = frmSetAdjustment.ShowDialog(f)
		' The offset and the rename choice are read before Close and Dispose, because the form's
		' controls are no longer usable after disposal.
		dblTotalAdjustmentSeconds = frmSetAdjustment.TotalAdjustmentSeconds
		boolChangeAllFileNames = frmSetAdjustment.ceditChangeFileNames.Checked
		frmSetAdjustment.Close()
		frmSetAdjustment.Dispose()
		GC.Collect()
		' Cancel returns before the sort is cleared, so the grid keeps its layout and the saved
		' stream is simply dropped.
		If dlgResult = DialogResult.Cancel Then
			Exit Sub
		End If
		' Unsorted, each row keeps its handle while its DATE - TIME and FILE NAME are written.
		GridView1.BeginDataUpdate()
		GridView1.ClearSorting()
		GridView1.EndDataUpdate()

		frmProgress = New dxfrmProgress

		frmProgress.sbtnAbort.Visible = True
		frmProgress.picWait.Image = My.Resources.wormcogs
		frmProgress.lcProgressMessage.Text = "Adjusting Shot Dates-Times..."
		frmProgress.lcSubMessage.Text = ""
		frmProgress.pbcShowProgress.Properties.Minimum = 0
		' Maximum equals the selected count, so the bar reaches the end only when every selected
		' row is processed without Abort.
		frmProgress.pbcShowProgress.Properties.Maximum = intProcessedShots
		frmProgress.pbcShowProgress.Position = 0
		Application.DoEvents()
		frmProgress.Show(f)
		frmProgress.Refresh()
		Application.DoEvents()

		stpProgress = New Stopwatch
		With stpProgress
			.Reset()
			.Start()
			' Both columns must be writable before the row helpers assign them. They are made
			' read-only again right after the loop, including when Abort ends it early.
			data.Columns("DATE - TIME").ReadOnly = False
			data.Columns("FILE NAME").ReadOnly = False

			intCurrentShot = 0
			' Errors inside the two helpers are shown in a message box and not raised, so one bad
			' file does not stop this loop.
			For i = 0 To GridView1.DataRowCount - 1
				If GridView1.IsDataRow(i) Then
					dr = GridView1.GetDataRow(i)
					If dr("SELECTED") = True Then
						AdjustDatesTimes_SingleRow(GridView1, strCurrentFolderPath, i, dblTotalAdjustmentSeconds, boolChangeAllFileNames)
						If boolChangeAllFileNames = True Then
							' This runs after the time change so the name uses the new DATE -
							' TIME. If the time change failed, the name is built from the row's
							' unchanged time.
							RenameFile_SingleRow(GridView1, strCurrentFolderPath, i)
						End If
						intCurrentShot += 1

						frmProgress.lcProgressMessage.Text = String.Format("Processing: {0}... {1:###,##0} of {2:###,##0}",
						  dr("DATE - TIME"), intCurrentShot, intProcessedShots)
						frmProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)",
						  .ElapsedMilliseconds \ 1000)
						frmProgress.pbcShowProgress.Position = intCurrentShot
						' DoEvents lets a click on Abort set boolAbort. The flag is checked only
						' after a file is finished, never in the middle of one.
						Application.DoEvents()
						If frmProgress.boolAbort Then Exit For
					End If
				End If
			Next i
			data.Columns("FILE NAME").ReadOnly = True
			data.Columns("DATE - TIME").ReadOnly = True
			.Stop()
		End With 'stpProgress
		' Restoring the layout reapplies the original sort, so rows may move to new positions
		' according to their new times.
		f.GridControl1.MainView.RestoreLayoutFromStream(memstreamGridLayout)

		frmProgress.Close()
		frmProgress.Dispose()
		GC.Collect()

	End Sub

	''' <summary>
	''' Reads one shot file, adds TotalAdjustmentSeconds to its header time, copies the new time
	''' into the row and writes the rebuilt file over the original. A file that IsValidFileNRT
	''' rejects leaves both the row and the file unchanged. A runtime error after the row is
	''' assigned but before the write leaves the row holding the new time while the file keeps the
	''' old one. The caller is not told of either case.
	''' </summary>
	Private Sub AdjustDatesTimes_SingleRow(ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
	  ByVal strCurrentFolderPath As String,
	  ByVal SelectedRowHandle As Integer,
	  ByVal TotalAdjustmentSeconds As Double,
	  ByVal boolRenameFiles As Boolean)

		' this code adjusts the DATE- TIME value of a single row within the views assigned grid
		' multi-row updates are performed by utilizing a FOR NEXT loop to call this routine
		' GridColumn field names are not case sensitive, however they must be spaced exactly
		' as they appear in the grid

        Dim strWorkFileName As String
		Dim dr As DataRow
		Dim selShotFileInfo_o As ShotFileInfo_type

		Dim bytesShotFileBinaryImage() As Byte
		Dim strError As String = ""

		On Error GoTo AdjustDatesTimes_SingleRow_Exit

		If GridView1.IsDataRow(SelectedRowHandle) And GridView1.Columns.Count > 0 Then

			dr = GridView1.GetDataRow(SelectedRowHandle)

			strWorkFileName = strCurrentFolderPath & dr("FILE NAME")

			selShotFileInfo_o = New ShotFileInfo_type
			selShotFileInfo_o.FileName = strWorkFileName

			bytesShotFileBinaryImage = IsValidFileNRT(selShotFileInfo_o.FileName, strError)

			If bytesShotFileBinaryImage IsNot Nothing Then
				If bytesShotFileBinaryImage.Length > 0 And strError.Length = 0 Then
					ParseFileBytes(bytesShotFileBinaryImage, selShotFileInfo_o, True)

					' The same number is added to both the numeric Time.Value and Time.DateTime.
					' For example, +3600 turns 10:15:00 into 11:15:00, and -90 turns it into
					' 10:13:30.
					selShotFileInfo_o.ShotHeader.Time.Value = selShotFileInfo_o.ShotHeader.Time.Value + TotalAdjustmentSeconds
					selShotFileInfo_o.ShotHeader.Time.DateTime = DateAdd(DateInterval.Second, TotalAdjustmentSeconds,
					  selShotFileInfo_o.ShotHeader.Time.DateTime)
					dr("DATE - TIME") = selShotFileInfo_o.ShotHeader.Time.DateTime

					' The loop calls this only for rows whose SELECTED is True, so the rewritten
					' file marks the shot as included.
					selShotFileInfo_o.AnalysisInfo.IncludeShot = dr("SELECTED")

					bytesShotFileBinaryImage = CreateBinaryFileBytesNRT(selShotFileInfo_o.DeviceInfo,
					  selShotFileInfo_o.Coefficients,
					  selShotFileInfo_o.ShotHeader,
					  selShotFileInfo_o.JustShotDataBytes,
					  selShotFileInfo_o.DataSamples,
					  True, selShotFileInfo_o.AnalysisInfo,
					  True,
					  selShotFileInfo_o.CalliperPoints)
					' Passing False overwrites rather than appends, so the rebuilt image fully
					' replaces the old bytes.
					My.Computer.FileSystem.WriteAllBytes(selShotFileInfo_o.FileName, bytesShotFileBinaryImage, False)
				Else
					XtraMessageBox.Show(strError, String.Format("{0} - Problem opening data file!",
					  selShotFileInfo_o.FileName), MessageBoxButtons.OK, MessageBoxIcon.Warning)
				End If
			Else
				XtraMessageBox.Show(strError, String.Format("{0} - Problem opening data file!",
				  selShotFileInfo_o.FileName), MessageBoxButtons.OK, MessageBoxIcon.Warning)
			End If
		End If
		Exit Sub

' Any runtime error in this Sub lands here. The message is shown and the Sub ends, so the caller's
' loop moves on to the next row.
AdjustDatesTimes_SingleRow_Exit:
		XtraMessageBox.Show(Err.Description, "Update failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
	End Sub

	''' <summary>
	''' Renames one shot file to "&lt;well ID&gt; - yyyy-MMM-dd [HH_mm_ss].nrt" from the row's
	''' current values and stores the new name in the row. Errors are reported in a message box, not
	''' raised to the caller.
	''' </summary>
	Private Sub RenameFile_SingleRow(ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
	  ByVal strCurrentFolderPath As String,
	  ByVal SelectedRowHandle As Integer)

		On Error GoTo RenameFile_SingleRow_Exit

		If GridView1.IsDataRow(SelectedRowHandle) And GridView1.Columns.Count > 0 Then

			Dim dr As DataRow
			Dim dtmShotDateTime As DateTime

			Dim strWorkFileName As String
			Dim strWorkUWI As String
			Dim strCleanUWI As String
			Dim strNewFileName As String
			Dim strFullNewFileName As String

			dr = GridView1.GetDataRow(SelectedRowHandle)

			strWorkFileName = strCurrentFolderPath & dr("FILE NAME")
			dtmShotDateTime = dr("DATE - TIME")
			' Unlike the first pass in AdjustDatesTimes, this value is not trimmed, so leading or
			' trailing spaces stay in the new name. A DBNull well ID fails the conversion and is
			' reported by the handler.
			strWorkUWI = dr("U.W.I.")
			strCleanUWI = ""
			For intIndex2 As Integer = 0 To strWorkUWI.Length - 1
				Select Case strWorkUWI.Substring(intIndex2, 1)
					Case "\", "/", ":", "*", "?", "<", ">", "|", """"
						strCleanUWI += "_"
					Case Else
						strCleanUWI += Mid$(strWorkUWI, intIndex2 + 1, 1)
				End Select
			Next intIndex2

			' The name depends only on the well ID and the time to the second. The time uses
			' underscores instead of colons because colons are not allowed in file names.
			strNewFileName = strCleanUWI & String.Format(" - {0:yyyy-MMM-dd} [{1:HH_mm_ss}]", dtmShotDateTime, dtmShotDateTime) & ".nrt"
			strFullNewFileName = strCurrentFolderPath & strNewFileName

			' When the file already has the right name, nothing is moved and the row is not
			' touched.
			If strWorkFileName <> strFullNewFileName Then
				If My.Computer.FileSystem.FileExists(strFullNewFileName) Then
					' An existing file with the target name is deleted permanently first. So if
					' two selected shots share the well ID and the same second, the one processed
					' later replaces the earlier one's file.
					Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strFullNewFileName, UIOption.OnlyErrorDialogs, RecycleOption.DeletePermanently)
				End If
				My.Computer.FileSystem.MoveFile(strWorkFileName, strFullNewFileName)
				' The row gets the new name only after MoveFile succeeds. If the move throws, the
				' handler runs and the row keeps the old name.
				dr("FILE NAME") = strNewFileName
			End If
		End If
		Exit Sub

RenameFile_SingleRow_Exit:
		XtraMessageBox.Show(Err.Description, "Rename failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
	End Sub


End Module
