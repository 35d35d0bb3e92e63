' Provides the grid actions for shot files: showing device information or calibration
' coefficients, erasing a file, and editing its notes or manual readings. Each action builds the
' full path by joining the folder string passed in with the focused row's FILE NAME cell. The view
' and edit actions then read and check the file through modShotFile.IsValidFileNRT and fill a
' ShotFileInfo_type with modShotFile.ParseFileBytes before opening a modal dialog. The two edit
' actions write the changed values into the focused grid row, rebuild the whole file with
' modBinaryFunctions.CreateBinaryFileBytesNRT and overwrite it on disk, so the grid and the file
' stay in step. The erase action asks for confirmation, deletes the file to the Recycle Bin or
' permanently, and then removes the grid row.
Option Explicit On

Imports DevExpress

''' <summary>
''' The module holds no state of its own; every call works only from the grid view, folder string,
''' owner form and table passed to it.
''' </summary>
Module modFileFunctions
    '**********************************************************************************************************************************************************
    Friend Sub ShowDeviceInfo(ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, ByVal strFileName As String, ByVal f As Windows.Forms.Form)
        '******************************************************************************************************************************************************
        'This subroutine displays device information for a shot file
        '******************************************************************************************************************************************************
        If GridView1.IsDataRow(GridView1.FocusedRowHandle) = True And GridView1.Columns.Count > 0 Then
            Dim rowSource As Integer = GridView1.FocusedRowHandle
            Dim shotFileInfo As modAnalysisInfo.ShotFileInfo_type = New modAnalysisInfo.ShotFileInfo_type
            ' The folder string is joined to the FILE NAME cell with no separator added, so
            ' strFileName has to end with a path separator already; for example "D:\Shots\" and
            ' "shot01.dat" give "D:\Shots\shot01.dat", while "D:\Shots" would give
            ' "D:\Shotsshot01.dat".
            shotFileInfo.FileName = strFileName & GridView1.GetFocusedRowCellValue(GridView1.Columns("FILE NAME"))
            Dim strBinaryDataBytes As Byte() = Nothing, strErrMsg As String = ""
            ' IsValidFileNRT returns the file's bytes, and any problem is reported through the
            ' text it leaves in strErrMsg; the bytes are used only when the array is not Nothing,
            ' is not empty and the message is still empty.
            strBinaryDataBytes = modShotFile.IsValidFileNRT(shotFileInfo.FileName, strErrMsg)
            If strBinaryDataBytes Is Nothing = False Then
                ' And does not short-circuit in Visual Basic, so both tests always run; that is
                ' harmless here because the Nothing check above has already ruled out a null
                ' array.
                If strBinaryDataBytes.Length > 0 And strErrMsg.Length = 0 Then
                    '*** Get the file information
                    modShotFile.ParseFileBytes(strBinaryDataBytes, shotFileInfo, True)
                    ' ParseFileBytes fills shotFileInfo in place from the bytes. The dialog then
                    ' receives the parsed structure together with the unit address, firmware
                    ' version and hardware version, and those three strings come from the grid row
                    ' rather than from the file.
                    Dim f1 As dxfrmDeviceInfo = New dxfrmDeviceInfo
                    f1.Text = GridView1.GetFocusedRowCellValue(GridView1.Columns("FILE NAME")) & " - Device Information"
                    f1.DisplayDeviceInformation(shotFileInfo, CStr(GridView1.GetFocusedRowCellValue(GridView1.Columns("UNIT ADDRESS"))), CStr(GridView1.GetFocusedRowCellValue(GridView1.Columns("FIRMWARE VERSION"))), _
                                                    CStr(GridView1.GetFocusedRowCellValue(GridView1.Columns("HARDWARE VERSION"))))
                    ' ShowDialog blocks until the user closes the window, so Close and Dispose run
                    ' only afterwards; the explicit Dispose is needed because a form shown modally
                    ' is not disposed when it closes.
                    f1.ShowDialog()
                    f1.Close()
                    f1.Dispose()
                    GC.Collect()
                Else
                    ' Reached when the array is empty or a message was set; the box shows whatever
                    ' IsValidFileNRT left in strErrMsg, which can be blank when an empty array
                    ' came back with no message.
                    DevExpress.XtraEditors.XtraMessageBox.Show(CStr(strErrMsg), "Device Information - Unable to Display!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                End If
            Else
                ' Reached when no bytes came back at all, with the same title as the branch above.
                DevExpress.XtraEditors.XtraMessageBox.Show(CStr(strErrMsg), "Device Information - Unable to Display!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            End If
        End If
    End Sub
    '**********************************************************************************************************************************************************
    Friend Sub ShowCoefficients(ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, ByVal strFileName As String, ByVal f As Windows.Forms.Form)
        '******************************************************************************************************************************************************
        'This subroutine displays calibration coefficients for a shot file
        '******************************************************************************************************************************************************
        If GridView1.IsDataRow(GridView1.FocusedRowHandle) = True And GridView1.Columns.Count > 0 Then
            Dim rowSource As Integer = GridView1.FocusedRowHandle
            Dim shotFileInfo As modAnalysisInfo.ShotFileInfo_type = New modAnalysisInfo.ShotFileInfo_type
            shotFileInfo.FileName = strFileName & GridView1.GetFocusedRowCellValue(GridView1.Columns("FILE NAME"))
            Dim strBinaryDataBytes As Byte() = Nothing, strErrMsg As String = ""
            ' Uses the same read, check and parse steps as ShowDeviceInfo, so a file that fails
            ' validation gives the same warning path.
            strBinaryDataBytes = modShotFile.IsValidFileNRT(shotFileInfo.FileName, strErrMsg)
            If strBinaryDataBytes Is Nothing = False Then
                If strBinaryDataBytes.Length > 0 And strErrMsg.Length = 0 Then
                    '*** Get the coefficients
                    modShotFile.ParseFileBytes(strBinaryDataBytes, shotFileInfo, True)

                    Dim f1 As dxfrmCoefficients = New dxfrmCoefficients
                    f1.Text = GridView1.GetFocusedRowCellValue(GridView1.Columns("FILE NAME")) & " - Calibration Coefficients"
                    ' Only the Coefficients part of the parsed structure is passed to the dialog;
                    ' the rest of the parse result is discarded with shotFileInfo when the method
                    ' ends.
                    f1.DisplayCoefficients(shotFileInfo.Coefficients)
                    f1.ShowDialog()
                    f1.Close()
                    f1.Dispose()
                    GC.Collect()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show(CStr(strErrMsg), "Calibration Coefficients - Unable to Display!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                End If
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show(CStr(strErrMsg), "Calibration Coefficients - Unable to Display!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            End If
        End If
    End Sub
    '**********************************************************************************************************************************************************
    Friend Sub EraseShotFile(ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, ByVal strFileName As String, ByVal f As Windows.Forms.Form, ByVal data As DataTable, ByVal boolErasePermanently As Boolean)
        '******************************************************************************************************************************************************
        'This subroutine erases a shot file that is selected from the grid
        '******************************************************************************************************************************************************
        Dim fileToErase As String = strFileName & GridView1.GetFocusedRowCellValue(GridView1.Columns("FILE NAME"))

        '### if the file doesn't exist than exit the subroutine
        If My.Computer.FileSystem.FileExists(fileToErase) = False Then
            ' This catches a file that was removed outside the program after the grid was filled;
            ' the grid row is left in place, and nothing is deleted.
            DevExpress.XtraEditors.XtraMessageBox.Show(fileToErase & " - no longer exists!", "File Doesn't Exist!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' boolErasePermanently picks between the two branches, which differ only in the prompt
        ' text and the RecycleOption passed to DeleteFile.
        If boolErasePermanently = False Then
            '### Verify that the user wishes to erase the selected shot file
            Dim DialogResult As Windows.Forms.DialogResult = DevExpress.XtraEditors.XtraMessageBox.Show(f, String.Format("Are you sure that you wish to send {0} to the Recycle Bin?", fileToErase), "Confirm Sending of Shot File to Recycle Bin", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question)
            ' The prompt is owned by f, so it stays modal to the calling form; any answer other
            ' than Yes leaves both the file and the grid row untouched.
            If (DialogResult = Windows.Forms.DialogResult.Yes) Then
                '### delete file from file system
                Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(fileToErase, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
                ' The row is removed only after DeleteFile returns, so an exception raised by the
                ' delete leaves the row showing in the grid.
                GridView1.DeleteRow(GridView1.FocusedRowHandle)
            End If
        Else
            '### Verify that the user wishes to erase the selected shot file
            Dim DialogResult As Windows.Forms.DialogResult = DevExpress.XtraEditors.XtraMessageBox.Show(f, String.Format("Are you sure that you wish to erase {0} PERMANENTLY?", fileToErase), "Confirm Shot File Erase", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question)
            If (DialogResult = Windows.Forms.DialogResult.Yes) Then
                '### delete shot file
                Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(fileToErase, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                ' Follows the same order as the Recycle Bin branch: the file is deleted first,
                ' then the focused row.
                GridView1.DeleteRow(GridView1.FocusedRowHandle)
            End If
        End If
    End Sub
    '**********************************************************************************************************************************************************
    Friend Sub EditShotFileNotes(ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, ByVal strFileName As String, ByVal f As Windows.Forms.Form, ByVal data As DataTable)
        '******************************************************************************************************************************************************
        'This subroutine edits the notes for the currently selected shot file
        '******************************************************************************************************************************************************
        Dim dlgResult As Windows.Forms.DialogResult = Windows.Forms.DialogResult.Cancel
        ' Nothing happens at all when the focus is not on a data row (for example a group row) or
        ' the view has no columns.
        If GridView1.IsDataRow(GridView1.FocusedRowHandle) = True And GridView1.Columns.Count > 0 Then
            ' The row handle is saved before the modal dialog opens so the same row is updated
            ' afterwards, and it is checked again with IsDataRow once the dialog has closed.
            Dim rowSource As Integer = GridView1.FocusedRowHandle

            '=== Set the filename for the selected file
            Dim shotFileInfo As modAnalysisInfo.ShotFileInfo_type = New modAnalysisInfo.ShotFileInfo_type
            shotFileInfo.FileName = strFileName & GridView1.GetFocusedRowCellValue(GridView1.Columns("FILE NAME"))

            '=== Check to make sure the file is still a valid GARLAVIO binary file
            Dim strBinaryDataBytes As Byte() = Nothing, strErrMsg As String = ""
            ' The file is read again from disk rather than taken from the grid, so the later
            ' rewrite starts from the file's current content.
            strBinaryDataBytes = modShotFile.IsValidFileNRT(shotFileInfo.FileName, strErrMsg)
            If strBinaryDataBytes Is Nothing = False Then
                If strBinaryDataBytes.Length > 0 And strErrMsg.Length = 0 Then
                    '*** get the shot file information for the selected file 
                    modShotFile.ParseFileBytes(strBinaryDataBytes, shotFileInfo, True)

                    '*** Edit the notes for the shot
                    Dim strOldNotes As String = shotFileInfo.ShotHeader.DataHeader.Notes
                    Dim f1 As dxfrmEditShotNotes = New dxfrmEditShotNotes
                    f1.Text = GridView1.GetFocusedRowCellValue(GridView1.Columns("FILE NAME")) & " - Edit Shot Notes"
                    f1.teditNotes.Text = strOldNotes
                    ' The editor is owned by f, and only an OK result leads to any change in the
                    ' structure, the grid or the file.
                    dlgResult = f1.ShowDialog(f)
                    ' On OK the structure is changed in memory and copied into the grid row. It is
                    ' then fully re-encoded with CreateBinaryFileBytesNRT and written with append
                    ' set to False, so the whole file is replaced rather than extended.
                    If dlgResult = Windows.Forms.DialogResult.OK Then
                        '*** Update the shot header information with the new notes
                        shotFileInfo.ShotHeader.DataHeader.Notes = f1.teditNotes.Text
                        '*** Update the grid view with the new notes
                        If GridView1.IsDataRow(rowSource) Then
                            ' The NOTES column is kept read-only in the table, so it is unlocked
                            ' only for this assignment and locked again straight after; assigning
                            ' to a read-only DataColumn would throw.
                            data.Columns("NOTES").ReadOnly = False
                            Dim rowAnalysis As DataRow = GridView1.GetDataRow(rowSource)
                            rowAnalysis("NOTES") = shotFileInfo.ShotHeader.DataHeader.Notes
                            ' After relocking, the row's SELECTED cell is copied into IncludeShot
                            ' so the rewritten file carries the grid's current inclusion flag;
                            ' when the row check fails, the value parsed from the file is kept.
                            data.Columns("NOTES").ReadOnly = True
                            '*** Get the include shot flag
                            shotFileInfo.AnalysisInfo.IncludeShot = CBool(rowAnalysis("SELECTED"))
                        End If
                        '*** Now that the shot object has been updated, save the entire shot object to file
                        Try
                            '*** Create the binary file data bytes
                            strBinaryDataBytes = modBinaryFunctions.CreateBinaryFileBytesNRT(shotFileInfo.DeviceInfo, shotFileInfo.Coefficients, shotFileInfo.ShotHeader, shotFileInfo.JustShotDataBytes, shotFileInfo.DataSamples, True, shotFileInfo.AnalysisInfo, True, shotFileInfo.CalliperPoints)
                            '*** Save the file to disk
                            My.Computer.FileSystem.WriteAllBytes(shotFileInfo.FileName, strBinaryDataBytes, False)
                        Catch ex As Exception
                            ' Any failure while building or writing the bytes ends here. The grid
                            ' row already shows the new notes at this point, while the file on
                            ' disk was not updated.
                            strErrMsg = String.Format("Unable to update file ({0})!", shotFileInfo.FileName) & vbNewLine & vbNewLine & ex.Message
                            DevExpress.XtraEditors.XtraMessageBox.Show(strErrMsg, "Update failed!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        End Try
                    End If
                    '*** close the input dialog
                    f1.Close()
                    '*** Release the resources used by the dialog
                    f1.Dispose()
                    ' The dialog is closed and disposed whether the user pressed OK or cancelled,
                    ' and also after a failed write.
                    GC.Collect()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show(CStr(strErrMsg), "Edit Notes - Failed!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                End If
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show(CStr(strErrMsg), "Edit Notes - Failed!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            End If
        End If
    End Sub
    '**********************************************************************************************************************************************************
    Friend Sub EditShotFileManualReadings(ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, ByVal strFileName As String, ByVal f As Windows.Forms.Form, ByVal data As DataTable)
        '******************************************************************************************************************************************************
        'This subroutine edits the manual readings for the currently selected shot file
        '******************************************************************************************************************************************************
        Dim dlgResult As Windows.Forms.DialogResult = Windows.Forms.DialogResult.Cancel
        ' Same guard as EditShotFileNotes: when the focus is not on a data row or there are no
        ' columns, the method does nothing.
        If GridView1.IsDataRow(GridView1.FocusedRowHandle) = True And GridView1.Columns.Count > 0 Then
            Dim rowSource As Integer = GridView1.FocusedRowHandle

            '=== Set the filename for the selected file
            Dim shotFileInfo As modAnalysisInfo.ShotFileInfo_type = New modAnalysisInfo.ShotFileInfo_type
            shotFileInfo.FileName = strFileName & GridView1.GetFocusedRowCellValue(GridView1.Columns("FILE NAME"))

            '=== Check to make sure the file is still a valid GARLAVIO binary file
            Dim strBinaryDataBytes As Byte() = Nothing, strErrMsg As String = ""
            ' The file is read again and validated before the dialog opens, so readings are never
            ' edited for a file that no longer parses.
            strBinaryDataBytes = modShotFile.IsValidFileNRT(shotFileInfo.FileName, strErrMsg)
            If strBinaryDataBytes Is Nothing = False Then
                If strBinaryDataBytes.Length > 0 And strErrMsg.Length = 0 Then
                    '*** get the shot file information for the selected file 
                    modShotFile.ParseFileBytes(strBinaryDataBytes, shotFileInfo, True)

                    '*** Edit the manual readings for the shot
                    Dim dOldCount As Double = shotFileInfo.AnalysisInfo.ManuallyEnteredCount
                    Dim dOldPressure As Double = shotFileInfo.AnalysisInfo.ManuallyEnteredPressure
                    Dim f1 As dxfrmEnterManualReadings = New dxfrmEnterManualReadings
                    f1.Text = GridView1.GetFocusedRowCellValue(GridView1.Columns("FILE NAME")) & " - Enter Manual Readings"
                    ' The spin editors are seeded with the count and pressure stored in the file,
                    ' so pressing OK without changes writes the same values back.
                    f1.seditManuallyEnteredCount.EditValue = dOldCount
                    f1.seditManuallyEnteredPressure.EditValue = dOldPressure
                    ' Only an OK result changes anything, in the same way as the notes editor.
                    dlgResult = f1.ShowDialog(f)
                    If dlgResult = Windows.Forms.DialogResult.OK Then
                        '*** Update the shot header information with the user entered readings
                        shotFileInfo.AnalysisInfo.ManuallyEnteredCount = CDbl(f1.seditManuallyEnteredCount.EditValue)
                        ' CDbl converts each editor's EditValue; if an EditValue is Nothing, CDbl
                        ' yields 0, and that zero is what gets stored and written.
                        shotFileInfo.AnalysisInfo.ManuallyEnteredPressure = CDbl(f1.seditManuallyEnteredPressure.EditValue)
                        '*** Update the grid view with the new readings
                        If GridView1.IsDataRow(rowSource) Then
                            ' Both columns are unlocked together, written, and then relocked,
                            ' using the same pattern as the NOTES column in EditShotFileNotes.
                            data.Columns("MANUALLY ENTERED COUNT").ReadOnly = False
                            data.Columns("MANUALLY ENTERED PRESSURE").ReadOnly = False
                            Dim rowAnalysis As DataRow = GridView1.GetDataRow(rowSource)
                            ' For example, a count of 12 and a pressure of 3.5 entered in the
                            ' dialog land in both cells and in AnalysisInfo, so the file written
                            ' below holds the same two numbers.
                            rowAnalysis("MANUALLY ENTERED COUNT") = shotFileInfo.AnalysisInfo.ManuallyEnteredCount
                            rowAnalysis("MANUALLY ENTERED PRESSURE") = shotFileInfo.AnalysisInfo.ManuallyEnteredPressure
                            data.Columns("MANUALLY ENTERED COUNT").ReadOnly = True
                            data.Columns("MANUALLY ENTERED PRESSURE").ReadOnly = True
                            '*** Get the include shot flag
                            shotFileInfo.AnalysisInfo.IncludeShot = CBool(rowAnalysis("SELECTED"))
                        End If
                        '*** Now that the shot object has been updated, save the entire shot object to file
                        Try
                            '*** Create the binary file data bytes
                            strBinaryDataBytes = modBinaryFunctions.CreateBinaryFileBytesNRT(shotFileInfo.DeviceInfo, shotFileInfo.Coefficients, shotFileInfo.ShotHeader, shotFileInfo.JustShotDataBytes, shotFileInfo.DataSamples, True, shotFileInfo.AnalysisInfo, True, shotFileInfo.CalliperPoints)
                            '*** Save the file to disk
                            My.Computer.FileSystem.WriteAllBytes(shotFileInfo.FileName, strBinaryDataBytes, False)
                        Catch ex As Exception
                            ' Uses the same failure message as the notes edit, and again the grid
                            ' already shows the new readings while the file keeps the old ones.
                            strErrMsg = String.Format("Unable to update file ({0})!", shotFileInfo.FileName) & vbNewLine & vbNewLine & ex.Message
                            DevExpress.XtraEditors.XtraMessageBox.Show(strErrMsg, "Update failed!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        End Try
                    End If
                    '*** close the input dialog
                    f1.Close()
                    '*** Release the resources used by the dialog
                    f1.Dispose()
                    ' The dialog is released on every path past validation, whether the user
                    ' confirmed or not.
                    GC.Collect()
                Else
                    ' Shown when validation returned an empty array or an error message, using the
                    ' title of this action.
                    DevExpress.XtraEditors.XtraMessageBox.Show(CStr(strErrMsg), "Enter Manual Readings - Failed!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                End If
            Else
                ' Shown when validation returned no bytes at all.
                DevExpress.XtraEditors.XtraMessageBox.Show(CStr(strErrMsg), "Enter Manual Readings - Failed!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            End If
        End If
    End Sub
End Module
