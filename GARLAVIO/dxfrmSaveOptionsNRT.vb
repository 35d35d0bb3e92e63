''' <summary>
''' Lets the user edit the NRT save settings: the save folder, the maximum save attempts, zipping,
''' the ZIP folder and the download-folder switch. OK copies every control into My.Settings and
''' saves it, while Cancel writes nothing. Both buttons only set DialogResult and hide the form, so
''' the caller reads the result and can show the same instance again. The two folder buttons share
''' FolderBrowserDialog1 and always store the chosen path with a trailing backslash. Load fills only
''' the download-folder checkbox from settings.
''' </summary>
Public Class dxfrmSaveOptionsNRT
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Starts empty, so the refresh warning matches only an empty save path until this is assigned.
    ''' </summary>
    Friend strCurrentFolderPath As String = ""

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles sbtnOK.Click
        DialogResult = Windows.Forms.DialogResult.OK

        My.Settings.SaveLocationNRT = lcSaveFolderPath.Text
        ' Convert.ToInt32 rounds a fractional value to the nearest even number, so 2.5 saves as 2.
        My.Settings.MaximumSaveAttemptsNRT = Convert.ToInt32(seditTotalSaveAttempts.Value)
        My.Settings.ZipNRTFiles = ceditZIPFiles.Checked
        My.Settings.SaveLocationNRTZipFile = lcZIPFolderPath.Text
        My.Settings.DeleteNRTFilesAfterZipping = ceditDeleteNRTFiles.Checked
        My.Settings.ChangeToDownloadFolder = ceditChangeToDownloadFolder.Checked
        My.Settings.Save()

        Me.Hide()
    End Sub

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles sbtnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub sbtnChangeFolderPath_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles sbtnChangeFolderPath.Click
        With FolderBrowserDialog1
            .Description = "Change Folder Path (for saved NRT files)"
            .SelectedPath = lcSaveFolderPath.Text
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim strNewFolderPath As String = .SelectedPath
                strNewFolderPath = .SelectedPath
                ' C:\Data becomes C:\Data\, but a drive root such as C:\ already ends in a
                ' backslash and is kept as it is.
                If strNewFolderPath.EndsWith("\") Then
                    lcSaveFolderPath.Text = strNewFolderPath
                Else
                    lcSaveFolderPath.Text = strNewFolderPath & "\"
                End If
            End If
        End With
    End Sub

    Private Sub dxfrmSaveOptionsNRT_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles MyBase.Load
        ceditChangeToDownloadFolder.Checked = My.Settings.ChangeToDownloadFolder
    End Sub

    Private Sub ceditChangeToDownloadFolder_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles ceditChangeToDownloadFolder.CheckedChanged
        ' Hidden first, so the warning stays off when the box is unchecked or the paths differ.
        lcFolderWillBeRefreshed.Visible = False

        If ceditChangeToDownloadFolder.Checked Then
            ' This is an exact, case-sensitive comparison, so C:\A\ and c:\a\ count as different.
            If lcSaveFolderPath.Text = strCurrentFolderPath Then
                lcFolderWillBeRefreshed.Visible = True
            End If
        End If
    End Sub

    Private Sub sbtnChangeZIPPath_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles sbtnChangeZIPPath.Click
        With FolderBrowserDialog1
            .Description = "Change ZIP File Folder Path"
            .SelectedPath = lcZIPFolderPath.Text
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim strNewFolderPath As String = .SelectedPath
                strNewFolderPath = .SelectedPath
                If strNewFolderPath.EndsWith("\") Then
                    lcZIPFolderPath.Text = strNewFolderPath
                Else
                    lcZIPFolderPath.Text = strNewFolderPath & "\"
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Also runs when the ZIP folder picker sets the label text, so the existence flag follows the
    ''' new folder.
    ''' </summary>
    Private Sub CheckIfZIPFileExists(ByVal sender As System.Object, ByVal e As EventArgs) Handles teditFileName.EditValueChanged, lcZIPFolderPath.TextChanged
        If teditFileName.EditValue IsNot Nothing Then
            Dim i As UShort

            lcInvalidFileName.Visible = False
            Dim strFileName As String = CStr(teditFileName.EditValue)
            If strFileName.Trim.Length = 0 Then
                lcInvalidFileName.Visible = True
            Else
                ' Stops at the first reserved character, so a:b.zip shows the warning.
                For i = 1 To strFileName.Length
                    Select Case strFileName.Chars(i - 1)
                        Case "\"c, "/"c, ":"c, "*"c, "?"c, "<"c, ">"c, "|"c, """"c
                            lcInvalidFileName.Visible = True
                            Exit For
                    End Select
                Next
            End If

            Dim strZIPPath As String = lcZIPFolderPath.Text.Trim()

            If Not strZIPPath.EndsWith("\") Then
                strZIPPath = strZIPPath & "\"
            End If

            ' Folder D:\zips with the name " out.zip " gives D:\zips\out.zip.
            strZIPPath = strZIPPath & teditFileName.EditValue.ToString.Trim

            ' A missing folder clears the flag without checking for the file.
            If My.Computer.FileSystem.DirectoryExists(lcZIPFolderPath.Text.Trim) Then
                If My.Computer.FileSystem.FileExists(strZIPPath) Then
                    ceditFileExists.Checked = True
                Else
                    ceditFileExists.Checked = False
                End If
            Else
                ceditFileExists.Checked = False
            End If

        End If
    End Sub

    Private Sub ceditZIPFiles_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles ceditZIPFiles.CheckedChanged
        ' The panel's controls are only disabled, so their values are still saved on OK.
        pcZIPFiles.Enabled = ceditZIPFiles.Checked
    End Sub

End Class
