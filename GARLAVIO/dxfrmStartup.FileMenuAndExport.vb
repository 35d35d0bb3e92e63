' These are the main form's menu and navigation handlers: folder changes, appearance skins, the
' about box, the communications dialog, shutdown and exports of the shot grid. Three paths change
' the current folder: the folder browser, the recent-folder grid and the communications dialog.
' Each can first save the "SELECTED" states through UpdateStatesSELECTED if the matching setting
' is on, and each then calls RefreshFileList followed by CalculateDeltaTimes. The Excel export
' goes through ShowSaveFileDialog, ExportTo and Export_Progress, then OpenFile. The .DAT export
' builds fixed-width text from the selected grid rows. The boolQuitApplication flag links the
' communications handler to FormClosing.
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraExport
Imports System.IO
Imports System.Collections.ObjectModel
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Export

Partial Class dxfrmStartup
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Hides this form while the communications dialog runs modally, then acts on what the dialog
    ''' reports. If it asks to quit, the quit item is clicked. If data was downloaded into another
    ''' folder, that folder becomes current. If the folder is unchanged, the current folder is
    ''' refreshed.
    ''' </summary>
    Private Sub bbiCommunications_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCommunications.ItemClick
        Dim CommApps As dxfrmCommunications
        Dim strCurrentFolderPath As String
        Dim boolChangeToDownloadFolder As Boolean

        ' If the save of the SELECTED states fails, the dialog never opens and nothing else
        ' changes.
        If My.Settings.UpdateSELECTED_Before_Switch_To_Device_Options Then
            'make sure to have "SELECTED" state saved before switching to device testing mode
            If UpdateStatesSELECTED(Me, GridView1, Me.lcCurrentFolderPath.Text) = False Then Return
        End If


        CommApps = New dxfrmCommunications(IsSmartShotFeatureEnabled, IsWizardFeatureEnabled)

        ' Both paths start as the current folder, so the old and new paths are equal unless the
        ' dialog changes strChangeFolderPath.
        CommApps.strCurrentFolderPath = Me.lcCurrentFolderPath.Text
        CommApps.strChangeFolderPath = Me.lcCurrentFolderPath.Text

        Me.Visible = False
        CommApps.ShowDialog(Me)
        ' The flag is kept on this form so that FormClosing can still see it if the user then
        ' declines to exit.
        Me.boolQuitApplication = CommApps.boolQuitApplication

        ' The form is shown again before the quit item is clicked, so any exit confirmation
        ' appears over a visible, active window.
        If Me.boolQuitApplication Then
            CommApps.Dispose()
            GC.Collect()
            Me.Visible = True
            Me.Activate()
            Me.BringToFront()

            Me.bbiQuit.PerformClick()

            Exit Sub
        End If
        ' Both results are read before Dispose, because the dialog object must not be used once it
        ' is disposed.
        strCurrentFolderPath = CommApps.strChangeFolderPath
        boolChangeToDownloadFolder = CommApps.boolChangeToDownloadFolder
        CommApps.Dispose()
        GC.Collect()


        ' Example: current folder C:\A\ and the dialog downloaded into C:\B\ gives a switch to
        ' C:\B\ and a reload. A download into C:\A\ gives only a refresh of C:\A\.
        If boolChangeToDownloadFolder = True Then
            If Me.lcCurrentFolderPath.Text <> strCurrentFolderPath Then
                'make sure to have "SELECTED" state saved before changing, if the system is set up this way
                If (Not My.Settings.UpdateSELECTED_Before_Folder_Change) OrElse UpdateStatesSELECTED(Me, GridView1, Me.lcCurrentFolderPath.Text) = True Then
                    Me.lcCurrentFolderPath.Text = strCurrentFolderPath

                    RefreshFileList(Me, data, GridControl1, MRU)
                    CalculateDeltaTimes()
                End If
            Else
                'refresh current folder contents if current folder is same as old folder
                Me.bbiRefreshFolderContents.PerformClick()
            End If
        Else
            'user canceled out of communication program but no data was downloaded
            If Me.lcCurrentFolderPath.Text = strCurrentFolderPath Then
                ' If nothing was downloaded and the path differs from the current one, nothing is
                ' refreshed; only the equal-path case reloads.
                Me.bbiRefreshFolderContents.PerformClick()
            End If
        End If

        Me.Visible = True
        Me.Activate()
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Runs in this order: exit confirmation, then the optional SELECTED save, then saving the grid
    ''' layout, then saving the recent-folder list. A refusal at either of the first two steps
    ''' cancels the close before anything is written.
    ''' </summary>
    Private Sub dxfrmStartup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim strImports As String


        'ask user if they are sure that the want to exit the program.
        If Confirm_Exit() = False Then
            'cancel cancel form closing if user decides not to quit program
            e.Cancel = True

            ' A cancelled exit that began from the communications dialog's quit request reloads
            ' the folder, so shots imported there appear in the grid.
            If Me.boolQuitApplication Then
                'must refresh the file list afterwards if form closing is canceled and there was an imported signal file.
                RefreshFileList(Me, data, Me.GridControl1, MRU)
                'refresh the delta times after adding new shots to table of shot data
                CalculateDeltaTimes()

                ' The flag is cleared so a later, ordinary close attempt does not reload again.
                Me.boolQuitApplication = False
            End If

            'finished
            Exit Sub
        End If


        If My.Settings.UpdateSELECTED_Before_Exiting_Program Then
            'update the state of the "SELECTED" if system is set up this way.
            If UpdateStatesSELECTED(Me, GridView1, Me.lcCurrentFolderPath.Text) = False Then
                ' A failed SELECTED save keeps the application open, so unsaved states are not
                ' lost.
                e.Cancel = True
                Exit Sub
            End If
        End If


        'save the layout of the gridview table before quitting, if the layouts folder exists under the bin.
        strImports = DoesFolderExist("\Layouts")
        ' An empty result from DoesFolderExist means the Layouts folder is missing, and the layout
        ' save is skipped. The file name is appended to the result with no separator added.
        If strImports.Length > 0 Then
            Try
                Me.GridControl1.MainView.SaveLayoutToXml(strImports + "StartUp_MainTable.xml")
            Catch ex As Exception
                XtraMessageBox.Show(Me, ex.Message & vbNewLine & vbNewLine & ex.Message, "Unable to save table layout!", MessageBoxButtons.OK, MessageBoxIcon.Error)


            End Try

        End If


        'save the MRU list before exiting
        SaveFoldersMRU(Me.gcMRU_GridView)
    End Sub

    ''' <summary>
    ''' Fills the about box from the licence settings. A demo copy shows its expiration setting in
    ''' place of the licence type. An unauthorized copy blanks the user and company fields.
    ''' </summary>
    Private Sub bbiAboutApplication_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiHelpAbout.ItemClick
        Dim AboutBoxForm As New dxfrmAboutBox

        If My.Settings.AuthorizedCopy = True Then
            If My.Settings.DemoCopy = True Then
                AboutBoxForm.lcLicenseType.Text = My.Settings.DemoExpirationDate
            Else
                AboutBoxForm.lcLicenseType.Text = "<Authorized Copy>"
            End If
            AboutBoxForm.lcLicensedTo.Text = "Licensed To:  " + My.Settings.LicensedUser
            AboutBoxForm.lcCompanyName.Text = "    " + My.Settings.LicensedCompany
        Else
            AboutBoxForm.lcLicenseType.Text = "<Unauthorized Copy>"
            AboutBoxForm.lcLicensedTo.Text = ""
            AboutBoxForm.lcCompanyName.Text = ""
        End If

        ' The computer ID is shown in every licence case.
        AboutBoxForm.lcComputerID.Text = "Computer ID:  " + My.Settings.ComputerID.ToString
        AboutBoxForm.ShowDialog(Me)
        AboutBoxForm.Dispose()
        System.GC.Collect() 'needed for full garbage collection
    End Sub

    ''' <summary>
    ''' One handler serves every skin menu item. It marks the clicked item with a glyph, clears the
    ''' glyph from the other skin items, applies the matching DevExpress skin and saves the caption
    ''' to settings.
    ''' </summary>
    Private Sub Appearance_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiDefault.ItemClick, bbiCaramel.ItemClick, bbiPink.ItemClick, bbiGreen.ItemClick, bbiBlue.ItemClick, bbiSilver.ItemClick, bbiBlack.ItemClick, bbiValentine.ItemClick, bbiChristmas.ItemClick, bbiSummer.ItemClick, bbiHalloween.ItemClick, bbiSpring.ItemClick, bbiMcSkin.ItemClick
        Dim i As Int16

        ' Any error inside the loop moves on to the next statement, so the chosen caption is still
        ' saved to settings at the end.
        On Error Resume Next

        For i = 0 To MainBarManager.Items.Count - 1

            If TypeOf MainBarManager.Items.Item(i) Is DevExpress.XtraBars.BarButtonItem Then
                Select Case MainBarManager.Items.Item(i).Caption
                    ' Only buttons with these captions count as skin items. Other bar buttons are
                    ' left untouched.
                    Case "Default", "Caramel", "Blue", "Pink", "Green", "Black", _
                         "Silver", "Christmas", "X-mas", "Xmas", "Valentine", "McSkin", _
                         "Summer", "Halloween", "Spring"
                        If MainBarManager.Items.Item(i).Caption = e.Item.Caption Then
                            MainBarManager.Items.Item(i).PaintStyle = BarItemPaintStyle.CaptionGlyph


                            Me.SuspendLayout()

                            ' Most captions map to a fixed skin name. Valentine, Caramel and
                            ' McSkin are used as they are. Any other caption gets the "Office 2007
                            ' " prefix, so "Blue" becomes "Office 2007 Blue".
                            Select Case e.Item.Caption
                                Case "Default"
                                    UserLookAndFeel.Default.SetSkinStyle("Money Twins")
                                Case "Christmas", "X-mas", "Xmas"
                                    UserLookAndFeel.Default.SetSkinStyle("Xmas 2008 Blue")
                                Case "Valentine", "Caramel", "McSkin"
                                    UserLookAndFeel.Default.SetSkinStyle(e.Item.Caption)
                                Case "Summer"
                                    UserLookAndFeel.Default.SetSkinStyle("Summer 2008")
                                Case "Halloween"
                                    UserLookAndFeel.Default.SetSkinStyle("Pumpkin")
                                Case "Spring"
                                    UserLookAndFeel.Default.SetSkinStyle("Springtime")
                                Case Else
                                    UserLookAndFeel.Default.SetSkinStyle("Office 2007 " + e.Item.Caption)
                            End Select

                            Me.bsiMenuAppearance.Caption = "Appearance: " + e.Item.Caption
                            Me.ResumeLayout()
                        Else
                            MainBarManager.Items.Item(i).PaintStyle = BarItemPaintStyle.Caption

                        End If
                End Select
            End If
        Next

        ' The caption, not the skin name, is what gets stored, so whatever reads the setting at
        ' startup must map it the same way.
        My.Settings.Appearance = e.Item.Caption
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Lets the user pick a new current folder, starting from the current one. Cancelling the
    ''' browser, or a failed SELECTED save, leaves the folder and grid unchanged.
    ''' </summary>
    Private Sub ChangeCurrentFolder()
        Dim strNewFolderPath As String

        With Me.FolderBrowserDialog1
            .Description = "Change Current Folder Path"
            .SelectedPath = Me.lcCurrentFolderPath.Text

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                If My.Settings.UpdateSELECTED_Before_Folder_Change Then
                    'make sure to have "SELECTED" state saved before changing
                    If UpdateStatesSELECTED(Me, GridView1, Me.lcCurrentFolderPath.Text) = False Then Exit Sub
                End If

                strNewFolderPath = .SelectedPath
                strNewFolderPath = .SelectedPath

                ' The stored path always ends with a backslash, so "C:\Data" is stored as
                ' "C:\Data\". This matches the form the recent-folder handler produces.
                If strNewFolderPath.EndsWith("\") Then
                    Me.lcCurrentFolderPath.Text = strNewFolderPath
                Else
                    Me.lcCurrentFolderPath.Text = strNewFolderPath + "\"
                End If


                ' The delta times are recalculated only after the file list has been reloaded for
                ' the new folder.
                RefreshFileList(Me, data, Me.GridControl1, MRU)
                CalculateDeltaTimes()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Shows the signal of the focused shot row through DisplaySelectedShot.
    ''' </summary>
    Private Sub bbiViewShotSignal_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiViewShotSignal.ItemClick
        Dim result As DialogResult

        result = DisplaySelectedShot(Me.GridView1, Me, data)

    End Sub

    ''' <summary>
    ''' Exports the grid to an .xls file chosen by the user and offers to open it. The progress bar
    ''' is visible only for the length of this handler.
    ''' </summary>
    Private Sub bbiExportToExcel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiExportToExcel.ItemClick
        Dim DefaultFileName As String
        Dim fileName As String



        Me.progressBarControl1.Visible = True
        DefaultFileName = "Acoustic Data Analysis Info"
        fileName = ShowSaveFileDialog("Microsoft Excel Document", "Microsoft Excel|*.xls", DefaultFileName)

        ' An empty name means the save dialog was cancelled, so nothing is written.
        If fileName <> "" Then
            Try
                Me.ExportTo(New ExportXlsProvider(fileName))
                OpenFile(fileName)
            Catch
                XtraMessageBox.Show(Me, "Unable to access file... perhaps, it is already open.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' handle file access exception here
            End Try
        End If


        Me.progressBarControl1.Visible = False
    End Sub

    ''' <summary>
    ''' Asks the user first, then launches the file through the shell "Open" verb, so the program
    ''' registered for the file type opens it. The progress bar is reset to zero whether or not the
    ''' file was opened.
    ''' </summary>
    Private Sub OpenFile(ByVal fileName As String)
        If XtraMessageBox.Show("Do you want to open this file?", _
                "Export To...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Try
                Dim proc As New Process()
                proc.StartInfo.FileName = fileName
                proc.StartInfo.Verb = "Open"
                proc.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                proc.Start()
            Catch
                XtraMessageBox.Show(Me, "Cannot find an application on your system suitable for opening the file with exported data.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        progressBarControl1.Position = 0
    End Sub

    ''' <summary>
    ''' Returns the chosen path, or an empty string on cancel, which callers treat as the signal to
    ''' do nothing.
    ''' </summary>
    Private Function ShowSaveFileDialog(ByVal title As String, ByVal filter As String, _
            ByVal strDefaultFileName As String) As String
        Dim fileName As String
        Dim i As Integer
        Dim dlg As New SaveFileDialog()

        fileName = strDefaultFileName
        ' LastIndexOf returns -1 when there is no dot, so i becomes 0 and the name is kept. For
        ' "Acoustic Data Analysis Info" the default name is used unchanged.
        i = fileName.LastIndexOf(".") + 1
        If i > 0 Then fileName = fileName.Substring(i, fileName.Length - i)

        dlg.Title = "Export To " & title
        dlg.FileName = fileName
        dlg.Filter = filter
        If dlg.ShowDialog() = DialogResult.OK Then
            Return dlg.FileName
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Exports GridView1 through the given provider, showing a wait cursor and sending progress to
    ''' Export_Progress.
    ''' </summary>
    Private Sub ExportTo(ByVal provider As IExportProvider)
        Dim currentCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Me.FindForm.Refresh()
        Dim link As BaseExportLink = Me.GridView1.CreateExportLink(provider)
        ' Groups are exported collapsed rather than fully expanded.
        TryCast(link, GridViewExportLink).ExpandAll = False
        AddHandler link.Progress, New ProgressEventHandler(AddressOf Export_Progress)

        ' Specifies whether to export only the text displayed in cells or cell values.
        link.ExportCellsAsDisplayText = False

        Try
            link.ExportTo(True)
        Finally
            ' The provider is disposed and the handler removed in Finally, so the output file is
            ' released and the cursor restored even if the export throws.
            provider.Dispose()

            RemoveHandler link.Progress, New ProgressEventHandler(AddressOf Export_Progress)
            Cursor.Current = currentCursor
        End Try
    End Sub

    ''' <summary>
    ''' Only progress from the Link phase moves the bar. Update repaints the form right away,
    ''' because the export runs on the UI thread and would otherwise block painting.
    ''' </summary>
    Private Sub Export_Progress(ByVal sender As Object, ByVal e As ProgressEventArgs)
        If e.Phase = ExportPhase.Link Then
            Me.progressBarControl1.Position = e.Position
            Me.Update()
        End If
    End Sub

    ''' <summary>
    ''' Writes the SELECTED rows to a text .DAT file. Each line holds the date-time, a pressure,
    ''' half the return time and a joint count, and the user picks which pressure and count columns
    ''' to use.
    ''' </summary>
    Private Sub bbiExportToDAT_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiExportToDAT.ItemClick
        Dim fileName As String
        Dim strData As String
        Dim row As DataRow
        Dim i As Integer


        Dim MsgBoxResult As DialogResult
        Dim strDateTime As String
        Dim strCallCount As String
        Dim strPressure As String
        Dim strReturnTime As String
        Dim NumSelectedShots As UInt16 = 0

        'Exit if no data is SELECTED.
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                row = GridView1.GetDataRow(i)

                If row("SELECTED") = True Then NumSelectedShots = NumSelectedShots + 1
            End If
        Next

        If NumSelectedShots = 0 Then
            XtraMessageBox.Show(Me, "There are no Shots that are SELECTED!", "Export to .DAT File...", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If


        'ask which count and pressure to export.
        Dim strWhichCount As String
        Dim strWhichPressure As String

        ' The dialog is closed and disposed on both paths. Its radio-group values are read before
        ' disposal.
        With New dxfrmWhichCountAndPressure
            MsgBoxResult = .ShowDialog(Me)

            If MsgBoxResult = Windows.Forms.DialogResult.Cancel Then
                .Close()
                .Dispose()
                GC.Collect()
                Exit Sub
            Else
                strWhichCount = .rgJointCountType.EditValue.ToString
                strWhichPressure = .rgPressureType.EditValue.ToString

                .Close()
                .Dispose()
                GC.Collect()
            End If
        End With


        ' The text starts with a newline, so the file begins with an empty line before the first
        ' shot.
        strData = vbNewLine
        For i = 0 To GridView1.DataRowCount - 1

            If GridView1.IsDataRow(i) Then
                row = GridView1.GetDataRow(i)

                If row("SELECTED") = True Then
                    ' The date and time are written with no space between them, followed by a
                    ' single space.
                    strDateTime = String.Format("{0:yy/MM/ddHH:mm:ss} ", row("DATE - TIME"))


                    ' Only the exact text "PRESSURE (kPag)" selects the measured pressure. Any
                    ' other choice uses the manually entered pressure. Example: 123.4 becomes
                    ' "123.40", padded to "  123.40" plus a trailing space.
                    Select Case strWhichPressure
                        Case "PRESSURE (kPag)"
                            strPressure = String.Format("{0:0.00}", row("PRESSURE (kPag)")).PadLeft(8, " "c) + " "
                        Case Else
                            strPressure = String.Format("{0:0.00}", row("MANUALLY ENTERED PRESSURE")).PadLeft(8, " "c) + " "
                    End Select


                    ' The return time is halved before formatting. Example: 2.5 seconds gives
                    ' "1.2500", padded to " 1.2500" plus a space.
                    strReturnTime = String.Format("{0:0.0000}", row("RETURN TIME (seconds)") / 2).PadLeft(7, " "c) + " "
                    ' The count column is picked by the dialog's exact text. Anything that matches
                    ' no case falls back to the manually entered count.
                    Select Case strWhichCount
                        Case "Fixed Calliper Count"
                            strCallCount = String.Format("{0:0.00}", row("FIXED CALLIPER COUNT")).PadLeft(8, " "c) + " "
                        Case "Rolling Calliper Count"
                            strCallCount = String.Format("{0:0.00}", row("ROLLING CALLIPER COUNT")).PadLeft(8, " "c) + " "
                        Case "Acoustic Velocity Count"
                            strCallCount = String.Format("{0:0.00}", row("ACOUSTIC VELOCITY COUNT")).PadLeft(8, " "c) + " "
                        Case "Peak-Based Count"
                            strCallCount = String.Format("{0:0.00}", row("PEAK-BASED COUNT")).PadLeft(8, " "c) + " "
                        Case "Event-Based Count"
                            strCallCount = String.Format("{0:0.00}", row("EVENT-BASED COUNT")).PadLeft(8, " "c) + " "
                        Case "SMART-SHOT COUNT"
                            strCallCount = String.Format("{0:0.00}", row("SMART-SHOT COUNT")).PadLeft(8, " "c) + " "
                        Case Else
                            strCallCount = String.Format("{0:0.00}", row("MANUALLY ENTERED COUNT")).PadLeft(8, " "c) + " "
                    End Select

                    strData = strData + strDateTime + strPressure + strReturnTime + strCallCount + vbNewLine

                End If
            End If
        Next


        fileName = ShowSaveFileDialog("AWS Import File (.DAT)", "AWS Import Files (*.dat)|*.dat", "Acoustic Data Analysis Info")

        If fileName <> "" Then
            Try
                ' Any existing file is overwritten, and the text is written as UTF-8.
                My.Computer.FileSystem.WriteAllText(fileName, strData, False, System.Text.Encoding.UTF8)

                XtraMessageBox.Show(Me, "Data exported to " + fileName, "Export to .DAT File...", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                XtraMessageBox.Show(Me, "Unable to save file!" + vbNewLine + vbNewLine + ex.Message, "Export to .DAT File...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' handle file access exception here
            End Try
        End If


    End Sub

    ''' <summary>
    ''' Opens the product web address through the shell. A failure to start the browser is ignored
    ''' without a message.
    ''' </summary>
    Private Sub bbiWeb_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiWeb.ItemClick
        Dim ProcessObject As New Process

        ProcessObject.StartInfo.FileName = "http://www.vendor.example"
        ProcessObject.StartInfo.Verb = "Open"
        ProcessObject.StartInfo.WindowStyle = ProcessWindowStyle.Normal

        Try
            ProcessObject.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking a data row focuses it and then shows its signal. With Alt held, it runs the
    ''' rolling calliper count instead.
    ''' </summary>
    Private Sub GridView1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        ' Double-clicks with Shift or Ctrl held are ignored, so clicks that extend a selection do
        ' not open anything.
        If My.Computer.Keyboard.ShiftKeyDown Or My.Computer.Keyboard.CtrlKeyDown Then Return

        Dim pt As Point
        Dim info As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
        ' The screen cursor position is converted to grid coordinates, because CalcHitInfo expects
        ' client coordinates. Clicks on headers or empty space give a non-data handle and are
        ' ignored.
        pt = Me.GridControl1.PointToClient(Cursor.Position)
        info = GridView1.CalcHitInfo(pt)

        Dim selRow As Integer = info.RowHandle

        If GridView1.IsDataRow(selRow) Then
            GridView1.FocusedRowHandle = selRow

            If My.Computer.Keyboard.AltKeyDown Then
                PerformRollingCalliperCount()
            Else
                Dim result As DialogResult
                result = DisplaySelectedShot(Me.GridView1, Me, data)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Marks every data row as SELECTED in one batch, then recalculates the delta times.
    ''' </summary>
    Private Sub nbiSelectRowsAll_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiSelectRowsAll.LinkPressed
        Dim i As Integer
        Dim Row As DataRow

        ' The Tag marks the view as in a bulk update for the length of the loop, and is cleared at
        ' the end.
        GridView1.Tag = "updating"

        ' BeginDataUpdate and EndDataUpdate hold back the view's refresh until every row has been
        ' changed.
        Me.GridView1.BeginDataUpdate()
        For i = 0 To Me.GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                Row = GridView1.GetDataRow(i)
                Row("SELECTED") = True
            End If
        Next

        Me.GridView1.EndDataUpdate()

        CalculateDeltaTimes()

        GridView1.Tag = ""
    End Sub

    ''' <summary>
    ''' Clears SELECTED on every data row, with the same batching, Tag marking and delta
    ''' recalculation as the select-all handler.
    ''' </summary>
    Private Sub nbiSelectRowsNone_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiSelectRowsNone.LinkPressed
        Dim i As Integer
        Dim Row As DataRow

        GridView1.Tag = "updating"

        Me.GridView1.BeginDataUpdate()

        For i = 0 To Me.GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                Row = GridView1.GetDataRow(i)
                Row("SELECTED") = False
            End If
        Next
        Me.GridView1.EndDataUpdate()

        CalculateDeltaTimes()

        GridView1.Tag = ""
    End Sub

    Private Sub nbiChangeCurrentFolder_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiChangeCurrentFolder.LinkPressed
        ChangeCurrentFolder()
    End Sub

    Private Sub nbiRefreshCurrentFolder_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiRefreshCurrentFolder.LinkPressed
        Me.bbiRefreshFolderContents.PerformClick()
    End Sub

    Private Sub lcCurrentFolderPath_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lcCurrentFolderPath.DoubleClick
        ChangeCurrentFolder()
    End Sub

    ''' <summary>
    ''' Double-clicking a recent folder makes it the current folder if it still exists on disk.
    ''' Otherwise it warns and leaves the current folder unchanged.
    ''' </summary>
    Private Sub gcMRU_GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gcMRU_GridView.DoubleClick
        Dim pt As Point
        Dim info As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
        Dim selRow As Integer
        Dim strPath As String

        pt = Me.gcMRU.PointToClient(Cursor.Position)
        info = gcMRU_GridView.CalcHitInfo(pt)

        selRow = info.RowHandle

        If gcMRU_GridView.IsDataRow(selRow) Then
            ' The path is read from the focused row, and a backslash is appended when missing, so
            ' "C:\Data" and "C:\Data\" both become "C:\Data\".
            strPath = CStr(gcMRU_GridView.GetFocusedRowCellValue(gcMRU_GridView.Columns("RECENT FOLDER PATH")))
            If strPath.EndsWith("\") = False Then strPath = strPath & "\"

            If My.Computer.FileSystem.DirectoryExists(strPath) Then
                ' The SELECTED save happens only after the folder is known to exist. A failed save
                ' keeps the old folder.
                If My.Settings.UpdateSELECTED_Before_Folder_Change Then
                    'make sure to have "SELECTED" state saved before changing
                    If UpdateStatesSELECTED(Me, GridView1, Me.lcCurrentFolderPath.Text) = False Then Exit Sub
                End If

                Me.lcCurrentFolderPath.Text = strPath


                RefreshFileList(Me, data, Me.GridControl1, MRU)
                CalculateDeltaTimes()
            Else
                XtraMessageBox.Show(strPath & " - does not exist!", "Folder does not exist!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

End Class
