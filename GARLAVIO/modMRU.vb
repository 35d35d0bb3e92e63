' Keeps a most-recently-used list of folder paths in a DataTable with RECENT FOLDER PATH and
' FOLDER NAME columns, stored on disk as a text file with one path per line. LoadFoldersMRU fills
' the table from that file, and UpdateListMRU puts the current folder at row 0 each time it is
' called. SaveFoldersMRU writes the grid's rows back to the file. Load and save both build the
' file path from DoesFolderExist("\Settings") followed by MRU_Data_Folders.stg. Load and update
' cap the table at cstMaxItemsMRU rows, and both derive FOLDER NAME as the last two segments of
' the path.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports System.IO
Module modMRU

    '' Maximum number of items allowable in an MRU. 
    '' Each element contains a folder path and another item with the folder name
    Const cstMaxItemsMRU As UInt16 = 50 

    ''' <summary>  
    ''' Saves existing folder path to MRU settings file.
    ''' </summary>  
    Friend Sub SaveFoldersMRU(FolderView As DevExpress.XtraGrid.Views.Grid.GridView)
        ' Rows are read in the view's order, so the grid's current sorting decides the order in
        ' the file. Each path ends with CR LF.
        Dim strLineContents As String = ""
        For FolderRow As Integer = 0 To FolderView.DataRowCount - 1
            If FolderView.IsDataRow(FolderRow) Then
                Dim currentRow As DataRow = FolderView.GetDataRow(FolderRow)
                strLineContents = strLineContents & currentRow("RECENT FOLDER PATH") & vbNewLine
            End If
        Next
        Try
            Dim FileName As String = DoesFolderExist("\Settings") & "MRU_Data_Folders.stg"
            ' Append is False, so each save replaces the whole file, and an empty grid writes an
            ' empty file.
            My.Computer.FileSystem.WriteAllText(FileName, strLineContents, False)
        Catch ex As Exception
            ' A write error is shown to the user and not rethrown, so the caller carries on.
            XtraMessageBox.Show(String.Format("Unable to successfully save MRU folder paths!" & vbNewLine & vbNewLine & ex.Message), "MRU Folder Paths Saving Failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>  
    ''' Loads existing folder paths (if any) from MRU settings file.
    ''' Splitting each line of read data into strings in the array for processing. 
    ''' </summary>  
    Friend Sub LoadFoldersMRU(ByRef gcMRU As GridControl, ByRef MRU As DataTable)
        Dim LastSlashPosition As Int16 = 0
        Dim SecondLastSlashPosition As Int16 = 0
        Dim MRUCount As UInt16 = 0
        Dim lastDirectory As String = ""
        With gcMRU
            ' The table is cleared before the file is read, so a missing or unreadable file leaves
            ' an empty list.
            MRU.Clear()
            .BeginInit()
            Dim MRUFilespecPath As String = DoesFolderExist("\Settings") & "MRU_Data_Folders.stg"
            Dim MRUData() As String = {}
            Dim MRULines As String = ""
            If My.Computer.FileSystem.FileExists(MRUFilespecPath) Then
                Try
                    MRULines = My.Computer.FileSystem.ReadAllText(MRUFilespecPath)
                    ' Splitting on CR alone leaves the LF from each CR LF at the start of the next
                    ' piece. The Trim below removes it, and blank pieces are skipped.
                    MRUData = MRULines.Split(Chr(13))
                Catch ex As Exception
                    XtraMessageBox.Show(String.Format("Unable to successfully read MRU settings file contents!" & vbNewLine & vbNewLine & ex.Message), "MRU List Loading Failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Finally
                    ' This loop sits in Finally, so it also runs after a read error. MRUData is
                    ' then still the empty array and no rows are added.
                    For DataIndex = 0 To MRUData.Length - 1
                        If MRUData(DataIndex).Trim.Length > 0 Then
                            Dim MRU_Item As DataRow = MRU.NewRow
                            MRU_Item("RECENT FOLDER PATH") = MRUData(DataIndex).Trim
                            ' Example: "C:\Data\Wells\" loses its trailing slash and becomes
                            ' "C:\Data\Wells". The last slash is at index 7, the text before index
                            ' 6 is "C:\Dat" with its last slash at 2, so FOLDER NAME is
                            ' "Data\Wells". With one slash, as in "C:\Wells", the second search
                            ' finds none and the name is "Wells". With no slash, the whole text is
                            ' used.
                            If MRU_Item("RECENT FOLDER PATH").ToString.EndsWith("\") Then
                                lastDirectory = MRU_Item("RECENT FOLDER PATH").ToString.Substring(0, MRU_Item("RECENT FOLDER PATH").ToString.Length - 1)
                            Else
                                lastDirectory = MRU_Item("RECENT FOLDER PATH").ToString
                            End If
                            LastSlashPosition = CShort(lastDirectory.LastIndexOf("\"))
                            If LastSlashPosition < 0 Then
                                MRU_Item("FOLDER NAME") = lastDirectory
                            Else
                                SecondLastSlashPosition = CShort(lastDirectory.Substring(0, LastSlashPosition - 1).LastIndexOf("\"))
                                If SecondLastSlashPosition < 0 Then
                                    MRU_Item("FOLDER NAME") = lastDirectory.Substring(LastSlashPosition + 1)
                                Else
                                    MRU_Item("FOLDER NAME") = lastDirectory.Substring(SecondLastSlashPosition + 1)
                                End If
                            End If
                            MRU.Rows.Add(MRU_Item)
                            MRUCount += 1
                            ' Loading stops after cstMaxItemsMRU rows, so any further lines in the
                            ' file are ignored.
                            If MRUCount >= cstMaxItemsMRU Then
                                Exit For
                            End If
                        End If
                    Next
                End Try
            End If
            .EndInit()
        End With
    End Sub

    ''' <summary>  
    ''' Update list of recent folders being accessed. 
    ''' Maintain a maximum of cstMaxItemsMRU in the list.
    ''' </summary>  
    Friend Sub UpdateListMRU(ByVal strCurrentFolderPath As String, ByRef MRU As DataTable, ByVal View As ColumnView)
        Dim blnFirstRun As Boolean = True
        Dim blnRowFound As Boolean = False
        Dim nLastSlashPosition As Int16 = 0
        Dim nSecondLastSlashPosition As Int16 = 0
        Dim LastDirectory As String = ""
        Dim MovedRow As DataRow = Nothing
        Dim DataRowIgnore As DataRow = Nothing

        Dim DataRowIndex As Integer = 0
        ' The comparison is case-insensitive. After Exit For, DataRowIndex still holds the
        ' matching row's index, which RemoveAt uses below.
        For DataRowIndex = 0 To MRU.Rows.Count - 1
            If (strCurrentFolderPath.ToUpper = MRU.Rows(DataRowIndex)("RECENT FOLDER PATH").ToString.ToUpper) Then
                blnRowFound = True
                Exit For
            End If
        Next
        If (Not blnRowFound) Then ' Add row
            ' A new path gets a row built with the same two-segment FOLDER NAME rule as
            ' LoadFoldersMRU.
            DataRowIgnore = MRU.NewRow
            DataRowIgnore("RECENT FOLDER PATH") = strCurrentFolderPath
            If DataRowIgnore("RECENT FOLDER PATH").ToString.EndsWith("\") Then
                LastDirectory = DataRowIgnore("RECENT FOLDER PATH").ToString.Substring(0, DataRowIgnore("RECENT FOLDER PATH").ToString.Length - 1)
            Else
                LastDirectory = DataRowIgnore("RECENT FOLDER PATH").ToString
            End If
            nLastSlashPosition = CShort(LastDirectory.LastIndexOf("\"))
            If nLastSlashPosition < 0 Then
                DataRowIgnore("FOLDER NAME") = LastDirectory
            Else
                nSecondLastSlashPosition = CShort(LastDirectory.Substring(0, nLastSlashPosition - 1).LastIndexOf("\"))
                If nSecondLastSlashPosition < 0 Then
                    DataRowIgnore("FOLDER NAME") = LastDirectory.Substring(nLastSlashPosition + 1)
                Else
                    DataRowIgnore("FOLDER NAME") = LastDirectory.Substring(nSecondLastSlashPosition + 1)
                End If
            End If

            ' When the table already holds cstMaxItemsMRU rows, the last row (the least recent) is
            ' dropped before the insert at the top. The count therefore never grows past the cap.
            If (MRU.Rows.Count < cstMaxItemsMRU) Then ' Doing add first time.
                MRU.Rows.InsertAt(DataRowIgnore, 0)
            Else
                MRU.Rows.RemoveAt(MRU.Rows.Count - 1)
                MRU.Rows.InsertAt(DataRowIgnore, 0)
            End If

        Else
            If (blnRowFound = blnFirstRun) Then
                ' The matching row is removed, and a fresh row built from strCurrentFolderPath is
                ' inserted at row 0. The entry moves to the top and takes the letter case of the
                ' path just passed in. The row count stays the same.
                MRU.Rows.RemoveAt(DataRowIndex)
                MovedRow = MRU.NewRow
                MovedRow("RECENT FOLDER PATH") = strCurrentFolderPath
                If MovedRow("RECENT FOLDER PATH").ToString.EndsWith("\") Then
                    LastDirectory = MovedRow("RECENT FOLDER PATH").ToString.Substring(0, MovedRow("RECENT FOLDER PATH").ToString.Length - 1)
                Else
                    LastDirectory = MovedRow("RECENT FOLDER PATH").ToString
                End If
                nLastSlashPosition = CShort(LastDirectory.LastIndexOf("\"))
                If nLastSlashPosition < 0 Then
                    MovedRow("FOLDER NAME") = LastDirectory
                Else
                    nSecondLastSlashPosition = CShort(LastDirectory.Substring(0, nLastSlashPosition - 1).LastIndexOf("\"))
                    If nSecondLastSlashPosition < 0 Then
                        MovedRow("FOLDER NAME") = LastDirectory.Substring(nLastSlashPosition + 1)
                    Else
                        MovedRow("FOLDER NAME") = LastDirectory.Substring(nSecondLastSlashPosition + 1)
                    End If
                End If
                MRU.Rows.InsertAt(MovedRow, 0)
            End If
        End If
    End Sub
End Module
