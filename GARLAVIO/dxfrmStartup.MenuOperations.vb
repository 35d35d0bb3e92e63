' Handlers for the start-up form's menus, pop-up menus and navigation links that restyle the
' focused grid column, clear the recent-folders list and restore the default grid layout. They
' also recompute elapsed hours for each data row, edit license and option settings, run batch
' counts and copy one column's values into a manually entered column. Most handlers work on the
' shared `GridView1` view and the `data` table behind it, and pass both, with the current folder
' path, to helper routines. Settings dialogs are shown modally and read only when they return OK;
' they are then closed and disposed. Edits that cannot be undone ask for a Yes first.
Imports System.Windows.Forms
Imports System.IO '--- for StreamWriter and StreamReader
Imports System.Math
Imports Microsoft.VisualBasic
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Partial Public Class dxfrmStartup
    Inherits DevExpress.XtraEditors.XtraForm

#Region " GRID PROPERTY PERSISTENCE "

    ''' <summary>
    ''' Acts only when the item becomes checked; it right-aligns both the cells and the header of
    ''' the focused column and unchecks the other two alignment items so that only one stays
    ''' checked. Unchecking it leaves the column's alignment as it is.
    ''' </summary>
    Private Sub bciRightJustified_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bciRightJustified.ItemClick
        '--- this procedure justifies the contents of the current cell to the right
        If GridView1.FocusedColumn Is Nothing Then Exit Sub
        With GridView1.FocusedColumn
            If bciRightJustified.Checked Then
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                bciLeftJustified.Checked = False
                bciCentered.Checked = False
            End If
        End With
    End Sub

#Region " HIDDEN EDITOR DEVEXPRESS GRID PROPERTIES "

    ''' <summary>
    ''' Runs when the bar colour editor closes; cells and header get the same fore colour.
    ''' </summary>
    Private Sub beiFontForeColour_HiddenEditor(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles beiFontForeColour.HiddenEditor
        '--- this property sets the ForeColour for the selected/current column in the DevExpress Grid

        Dim theColor As System.Drawing.Color
        If GridView1.FocusedColumn Is Nothing Then Exit Sub
        With GridView1.FocusedColumn
            ' When nothing was picked, `theColor` is the default `Color` value, because it is
            ' declared and never assigned.
            .AppearanceCell.ForeColor = If(beiFontForeColour.EditValue Is Nothing, theColor, CType(beiFontForeColour.EditValue, Color))
            .AppearanceHeader.ForeColor = If(beiFontForeColour.EditValue Is Nothing, theColor, CType(beiFontForeColour.EditValue, Color))
        End With
    End Sub

    ''' <summary>
    ''' Same pattern as the fore-colour handler, applied to the first background colour of cells and
    ''' header.
    ''' </summary>
    Private Sub beiBackColour1_HiddenEditor(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles beiBackColour1.HiddenEditor
        '--- this property sets the BackColor1 for the selected/current column in the DevExpress Grid

        Dim theColor As System.Drawing.Color
        If GridView1.FocusedColumn Is Nothing Then Exit Sub
        With GridView1.FocusedColumn
            .AppearanceCell.BackColor = If(beiBackColour1.EditValue Is Nothing, theColor, CType(beiBackColour1.EditValue, Color))
            .AppearanceHeader.BackColor = If(beiBackColour1.EditValue Is Nothing, theColor, CType(beiBackColour1.EditValue, Color))
        End With
    End Sub

    ''' <summary>
    ''' Sets the second background colour, which is the end colour of the gradient chosen with
    ''' `bliGradientType`.
    ''' </summary>
    Private Sub beiBackColour2_HiddenEditor(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles beiBackColour2.HiddenEditor
        '--- this property sets the BackColor2 for the selected/current column in the DevExpress Grid

        Dim theColor As System.Drawing.Color
        If GridView1.FocusedColumn Is Nothing Then Exit Sub
        With GridView1.FocusedColumn
            .AppearanceCell.BackColor2 = If(beiBackColour2.EditValue Is Nothing, theColor, CType(beiBackColour2.EditValue, Color))
            .AppearanceHeader.BackColor2 = If(beiBackColour2.EditValue Is Nothing, theColor, CType(beiBackColour2.EditValue, Color))
        End With
    End Sub

    ''' <summary>
    ''' The list index is cast straight to `LinearGradientMode`, so the list entries must follow
    ''' that enum's order: 0 Horizontal, 1 Vertical, 2 ForwardDiagonal, 3 BackwardDiagonal.
    ''' </summary>
    Private Sub bliGradientType_CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bliGradientType.CloseUp
        '--- this property sets the gradient mode for the selected/current column in the DevExpress Grid

        If GridView1.FocusedColumn Is Nothing Then Exit Sub
        With GridView1.FocusedColumn
            .AppearanceCell.GradientMode = CType(bliGradientType.ItemIndex, System.Drawing.Drawing2D.LinearGradientMode)
            .AppearanceHeader.GradientMode = CType(bliGradientType.ItemIndex, System.Drawing.Drawing2D.LinearGradientMode)
        End With
    End Sub

    ''' <summary>
    ''' Builds a numeric display format with a fixed number of decimal places from the spin value.
    ''' Two spaces pad each side of the text, and digit groups are separated.
    ''' </summary>
    Private Sub beiDecimals_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles beiDecimals.EditValueChanged
        '--- this property sets the number of decimals displayed for the selected/current column in the DevExpress Grid
        Dim myDecimalStringFiller As Char
        Dim fs As String

        ' The "updating" tag lets other code set the spin value without rewriting the focused
        ' column's format.
        If beiDecimals.Tag = "updating" Then Exit Sub
        If GridView1.FocusedColumn Is Nothing Then Exit Sub
        With GridView1.FocusedColumn
            ' With zero decimals the decimal point is left out of the format.
            If beiDecimals.EditValue = 0 Then
                .DisplayFormat.FormatString = "  {0:###,###,##0}  "
            Else
                fs = "  {0:###,###,##0."
                myDecimalStringFiller = Convert.ToChar("0")
                ' Appends one '0' for each decimal; for example, 2 gives "  {0:###,###,##0.00}  ",
                ' so 1234.5 shows as "1,234.50".
                fs = fs.PadRight(fs.Length + beiDecimals.EditValue, myDecimalStringFiller)
                fs = fs & "}  "
                .DisplayFormat.FormatString = fs
            End If

        End With

    End Sub

#End Region

#End Region

#Region " MISCELLANEOUS POP-UP MENU OPERATIONS "

    ''' <summary>
    ''' Clears the in-memory recent-folders table behind `gcMRU` after the user confirms. An empty
    ''' list skips the prompt and changes nothing.
    ''' </summary>
    Private Sub bbiEraseListMRU_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiEraseListMRU.ItemClick
        '--- this procedure erases the list of most recently used folders from the working table
        '--- first confirm their intent, because there is no explicit UNDO

        Dim txt As String

        With gcMRU
            If MRU.Rows.Count > 0 Then '--- only warn if there is something to clear out from the list
                txt = String.Format("There is/are {0} item(s) in the list of Recent Data Folders.", MRU.Rows.Count) & _
                            vbNewLine & vbNewLine & _
                            "There is no UNDO for this operation." & vbNewLine & vbNewLine & _
                            "Are you sure you wish to proceed?" & vbNewLine & vbNewLine
                If XtraMessageBox.Show(txt, "Erase List of Recent Data Folders...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    MRU.Clear()
                    ' Begin/EndInit on the grid control makes it redraw from the table that was
                    ' just cleared.
                    .BeginInit()
                    .EndInit()
                End If
            End If
        End With

    End Sub


    ''' <summary>
    ''' Reloads the main grid layout from the default XML file in the user's Documents folder, under
    ''' the application title's "Layouts" subfolder, after the user confirms.
    ''' </summary>
    Private Sub bbiRestoreDefaults_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiRestoreDefaults.ItemClick
        '--- this procedure just restores the defauly table settings by loading the layout from the XML file tha was originally saved when the program was first started

        Dim LayoutFileName As String = "StartUp_MainTable_Default.xml"
        Dim LayoutPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        ' Adds a separator only when needed, so the path has exactly one backslash before the
        ' application title.
        If Not LayoutPath.EndsWith("\") Then LayoutPath &= "\"
        LayoutPath &= My.Application.Info.Title & "\Layouts\" & LayoutFileName

        Dim txt As String

        ' When the file is missing, the user gets an error box and the current layout stays as it
        ' is.
        If DoesLayoutFileExist(LayoutFileName, LayoutPath) Then
            txt = "There is no UNDO for this operation." & vbNewLine & vbNewLine & _
            "You will lose any customization that you may have performed." & vbNewLine & vbNewLine & _
            "Are you sure you wish to proceed?" & vbNewLine & vbNewLine
            If XtraMessageBox.Show(txt, "Grid Layout - Restore Defaults", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Forces the grid to create its view before restoring, so that `MainView` exists
                ' and the layout applies to it.
                Me.GridControl1.ForceInitialize()
                Me.GridControl1.MainView.RestoreLayoutFromXml(LayoutPath)
            End If
        Else
            XtraMessageBox.Show(Me, "The default layout file was not found.  Unable to proceed." & vbNewLine & vbNewLine, "Unable to load default table layout!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub


#Region " SUBROUTINE/FUNCTIONS FOR DeltaRound "

    ''' <summary>
    ''' Forwards the navigation link to the bar button's click, so both run the same code.
    ''' </summary>
    Private Sub nbiAboutDataSet_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiAboutDataSet.LinkPressed
        '--- launches INFORMATION ABOUT CURRENT (SELECTED/DESELECTED) DATA SET

        bbiAboutDataSet.PerformClick()

    End Sub

    ''' <summary>
    ''' Restores a layout held in memory into the given form's grid. The stream's current position
    ''' is where reading starts. The view is created first, as in the restore-defaults handler.
    ''' </summary>
    Private Sub RestoreLayout(ByVal f As dxfrmStartup, ByVal stream As System.IO.MemoryStream)
        With f
            .GridControl1.ForceInitialize()
            .GridControl1.MainView.RestoreLayoutFromStream(stream)
        End With
    End Sub

    ''' <summary>
    ''' Sets `DeltaTimeBase` to the earliest DATE - TIME among rows whose SELECTED flag is true. It
    ''' then writes into HOURS each data row's elapsed hours since that base. The status-bar caption
    ''' shows the base, and is hidden when there are no rows or none selected.
    ''' </summary>
    Private Sub CalculateDeltaTimes()

        '--- find the first time among those that are selected
        With GridView1
            ' Starting from the current time means that any earlier selected time replaces it as
            ' the minimum.
            DeltaTimeBase = Now()
            If .DataRowCount = 0 Then
                bsiDeltaTimeBase.Visibility = BarItemVisibility.Never
                Exit Sub
            End If

            bsiDeltaTimeBase.Caption = "Start DATE - TIME = [Calculating...]"
            bsiDeltaTimeBase.Visibility = BarItemVisibility.Always
            Dim i As Integer
            ' `j` counts the selected rows; if it stays zero, the HOURS column is not touched.
            Dim j As UInt16 = 0
            For i = 0 To GridView1.DataRowCount - 1
                If GridView1.IsDataRow(i) Then
                    With GridView1.GetDataRow(i)
                        If (.Item("SELECTED") = True) Then
                            j += 1
                            If (.Item("DATE - TIME") < DeltaTimeBase) Then DeltaTimeBase = .Item("DATE - TIME")
                        End If
                    End With
                End If
            Next i
            If j = 0 Then
                bsiDeltaTimeBase.Visibility = BarItemVisibility.Never
                Exit Sub
            End If

            '--- now determine the difference (in hours) between each selected measurement date-time and the SOD or PE
            .Tag = "updating"
            ' Begin/EndDataUpdate hold back grid refreshes until every HOURS value has been
            ' written.
            .BeginDataUpdate()
            ' HOURS is read-only for the rest of the program, so it is opened only for this loop
            ' and locked again right after.
            data.Columns("HOURS").ReadOnly = False
            For i = 0 To GridView1.DataRowCount - 1
                If GridView1.IsDataRow(i) Then
                    With GridView1.GetDataRow(i)
                        ' Every data row is updated, selected or not. The difference is taken in
                        ' whole seconds and then divided, so a row 1 h 30 min after the base gets
                        ' 5400 / 3600 = 1.5. A row earlier than the base gets a negative value.
                        .Item("HOURS") = DateDiff(DateInterval.Second, DeltaTimeBase, .Item("DATE - TIME")) / 3600
                    End With
                End If
            Next i
            data.Columns("HOURS").ReadOnly = True
            .EndDataUpdate()
            .Tag = ""

            bsiDeltaTimeBase.Caption = String.Format("Start DATE - TIME = {0:yyyy-MMM-dd  HH:mm:ss}", DeltaTimeBase)
            bsiDeltaTimeBase.Visibility = BarItemVisibility.Always
        End With

    End Sub

    ''' <summary>
    ''' Hides this form while the date-time adjustment routine works on the table and view for the
    ''' current folder. It then shows the form again and brings it to the front.
    ''' </summary>
    Private Sub nbiAdjustShotDateTimes_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiAdjustShotDateTimes.LinkPressed
        '--- this procedure adjusts the date-times of the shots in the current data folder

        Me.Visible = False
        Call AdjustDatesTimes(Me, data, GridView1, lcCurrentFolderPath.Text)
        Me.Visible = True
        Me.Activate()
        Me.BringToFront()

    End Sub

#End Region

#End Region


#Region " MENU OPERATIONS "

    ''' <summary>
    ''' Opens the license dialog filled with the stored user and company. On OK it copies every
    ''' license and feature flag and expiry date back into settings, saves them, and updates the
    ''' in-memory feature flags.
    ''' </summary>
    Private Sub bbiSoftwareLicense_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiSoftwareLicense.ItemClick

        Dim fLAC As New dxfrmExtendApp
        fLAC.Text = My.Application.Info.Title & " - View/Change Software License"
        fLAC.teLicensedUser.Text = My.Settings.LicensedUser
        fLAC.teCompanyName.Text = My.Settings.LicensedCompany
        '#######################################################################
        '#
        '#   LICENSE MODIFICATION HERE
        '#
        '#######################################################################
        fLAC.txtFileName.Text = "GARLAVIO.lf"
        fLAC.txtPassword.Text = "<LICENSE_PASSWORD>"
        ' The license file name, password and seed are fixed inputs to the license dialog.
        fLAC.txtSeedNumber.Text = 999789
        '#######################################################################
        '#
        '#   LICENSE MODIFICATION HERE
        '#
        '#######################################################################


        Dim rslt As DialogResult = fLAC.ShowDialog(Me)
        If rslt = Windows.Forms.DialogResult.OK Then
            '--- and note the effect on whether or not the SmartShot and Wizard-X functionality is available
            My.Settings.AuthorizedCopy = fLAC.Authentic
            My.Settings.DemoCopy = fLAC.Demo
            My.Settings.DemoExpirationDate = fLAC.DemoExpires
            My.Settings.LicensedUser = fLAC.UserName
            My.Settings.LicensedCompany = fLAC.LicensedCompany
            My.Settings.IsSmartShotFeatureEnabled = fLAC.IsSmartShotFeatureEnabled
            My.Settings.IsWizardFeatureEnabled = fLAC.IsWizardFeatureEnabled
            My.Settings.WizardFeatureAuthorizationMode = fLAC.WizardFeatureAuthorizationMode
            My.Settings.WizardFeatureExpirationDate = fLAC.WizardFeatureExpirationDate
            My.Settings.SmartShotFeatureAuthorizationMode = fLAC.SmartShotFeatureAuthorizationMode
            My.Settings.SmartShotFeatureExpirationDate = fLAC.SmartShotFeatureExpirationDate
            ' The SmartShot expiry date is raised so that it is never earlier than the Wizard
            ' expiry date.
            If My.Settings.SmartShotFeatureExpirationDate < My.Settings.WizardFeatureExpirationDate Then My.Settings.SmartShotFeatureExpirationDate = My.Settings.WizardFeatureExpirationDate
            My.Settings.Save()

            ' The settings are copied into form-level flags, so code that checks features later
            ' sees the new license without rereading settings.
            IsSmartShotFeatureEnabled = My.Settings.IsSmartShotFeatureEnabled
            IsWizardFeatureEnabled = My.Settings.IsWizardFeatureEnabled
            '--- and enable/disable the "SMART-SHOT" tools -----------
            nbiCalcADDCount.Enabled = IsSmartShotFeatureEnabled


        End If

        ' The dialog is closed and disposed whatever button closed it. Its values were read only
        ' on OK.
        fLAC.Close()
        fLAC.Dispose()
        GC.Collect()

    End Sub

#End Region

    ''' <summary>
    ''' Loads the start-up and exit options into the options dialog, and on OK writes them back to
    ''' settings and saves them.
    ''' </summary>
    Private Sub bbiOptions_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiOptions.ItemClick

        Dim fOptions As New dxfrmOptions
        fOptions.ceditGoStraightToDeviceCommunications.Checked = My.Settings.OptionStartWithDeviceCommunications

        Dim rslt As DialogResult

        Dim StartHere As String
        ' The default data folder path from `DoesFolderExist("\Data")` is shown only when no start
        ' folder has been saved.
        StartHere = DoesFolderExist("\Data")

        ' The radio group uses the strings "FixedFolder" and "LastFolder", and the fixed-folder
        ' group box is enabled only for the fixed choice.
        If My.Settings.FixedApplicationStartFolder Then
            fOptions.rgStartFolder.EditValue = "FixedFolder"
            fOptions.gcFixedFolder.Enabled = True
        Else
            fOptions.rgStartFolder.EditValue = "LastFolder"
            fOptions.gcFixedFolder.Enabled = False
        End If
        If My.Settings.ApplicationStartFolderPath.Trim.Length = 0 Then
            fOptions.lcStartFolderPath.Text = StartHere
        Else
            fOptions.lcStartFolderPath.Text = My.Settings.ApplicationStartFolderPath
        End If

        fOptions.ceditConfirmApplicationExit.Checked = My.Settings.ConfirmExit
        fOptions.ceditUpdateSELECTED_Before_Exitting_Program.Checked = My.Settings.UpdateSELECTED_Before_Exiting_Program
        fOptions.ceditUpdateSELECTED_Before_Folder_Change.Checked = My.Settings.UpdateSELECTED_Before_Folder_Change
        fOptions.ceditUpdateSELECTED_Before_Refresh.Checked = My.Settings.UpdateSELECTED_Before_Refresh
        fOptions.ceditUpdateSELECTED_Before_Switch_To_Device_Options.Checked = My.Settings.UpdateSELECTED_Before_Switch_To_Device_Options

        rslt = fOptions.ShowDialog(Me)

        If rslt = Windows.Forms.DialogResult.OK Then

            '--- save to "My.Settings"
            My.Settings.OptionStartWithDeviceCommunications = fOptions.ceditGoStraightToDeviceCommunications.Checked
            ' Any value other than "FixedFolder" is saved as false, meaning the last folder is
            ' used.
            If fOptions.rgStartFolder.EditValue = "FixedFolder" Then
                My.Settings.FixedApplicationStartFolder = True
            Else
                My.Settings.FixedApplicationStartFolder = False
            End If
            ' The path shown is saved even when "LastFolder" is chosen, so a blank setting becomes
            ' the default data folder path after an OK.
            My.Settings.ApplicationStartFolderPath = fOptions.lcStartFolderPath.Text
            My.Settings.ConfirmExit = fOptions.ceditConfirmApplicationExit.Checked
            My.Settings.UpdateSELECTED_Before_Exiting_Program = fOptions.ceditUpdateSELECTED_Before_Exitting_Program.Checked
            My.Settings.UpdateSELECTED_Before_Folder_Change = fOptions.ceditUpdateSELECTED_Before_Folder_Change.Checked
            My.Settings.UpdateSELECTED_Before_Refresh = fOptions.ceditUpdateSELECTED_Before_Refresh.Checked
            My.Settings.UpdateSELECTED_Before_Switch_To_Device_Options = fOptions.ceditUpdateSELECTED_Before_Switch_To_Device_Options.Checked
            My.Settings.Save()


        End If

        fOptions.Close()
        fOptions.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Asks for an optional pressure offset and then copies the gauge pressure column into the
    ''' manually entered pressure column for the highlighted rows.
    ''' </summary>
    Private Sub nbiCopyGaugePressureToMEP_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCopyGaugePressureToMEP.LinkPressed

        Dim addOffset As Boolean
        Dim dOffset As Double

        Dim txt As String
        Dim fAddOffset As New dxfrmAddOffset
        Dim rslt As DialogResult = fAddOffset.ShowDialog(Me)
        ' The offset is read and rounded to two places before the result is checked; for example,
        ' 1.234 becomes 1.23, and 0.004 becomes 0.
        dOffset = Math.Round(fAddOffset.seditOffsetValue.EditValue, 2)
        ' The offset is applied only on OK with a non-zero rounded value. Any other result except
        ' Cancel still goes on to the copy, with no offset.
        addOffset = rslt = Windows.Forms.DialogResult.OK And Not dOffset = 0
        fAddOffset.Dispose()
        GC.Collect()
        ' Cancel ends the operation before the confirmation prompt.
        If rslt = Windows.Forms.DialogResult.Cancel Then Exit Sub

        txt = String.Format("Are you sure that you wish to copy the Gauge Pressure value(s) to the Manually Entered Pressure column, for the highlighted row(s)?") & vbNewLine & vbNewLine & _
                            "There is no UNDO for this operation." & vbNewLine & vbNewLine & _
                            "Are you sure you wish to proceed?" & vbNewLine & vbNewLine
        If XtraMessageBox.Show(txt, "Confirm Copy", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Arguments are source column, destination column, whether to add the offset, and the
            ' offset itself.
            CopySelectedColumnValues(Me, data, GridView1, lcCurrentFolderPath.Text, "PRESSURE (kPag)", "MANUALLY ENTERED PRESSURE", addOffset, dOffset)
        End If

    End Sub

    ''' <summary>
    ''' Same confirm-then-copy pattern as the pressure copy, with no offset; the source is the
    ''' rolling calliper count.
    ''' </summary>
    Private Sub nbiCopyRCCtoMEC_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCopyRCCtoMEC.LinkPressed
        Dim txt As String
        txt = String.Format("Are you sure that you wish to copy the Rolling Calliper Count value(s) to the Manually Entered Count column, for the highlighted row(s)?") & vbNewLine & vbNewLine & _
                         "There is no UNDO for this operation." & vbNewLine & vbNewLine & _
                         "Are you sure you wish to proceed?" & vbNewLine & vbNewLine
        If XtraMessageBox.Show(txt, "Confirm Copy", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            CopySelectedColumnValues(Me, data, GridView1, lcCurrentFolderPath.Text, "ROLLING CALLIPER COUNT", "MANUALLY ENTERED COUNT", False, 0)
        End If
    End Sub

    ''' <summary>
    ''' Copies the fixed calliper count into the manually entered count for the highlighted rows,
    ''' with no offset, after confirmation.
    ''' </summary>
    Private Sub nbiCopyFCCtoMEC_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCopyFCCtoMEC.LinkPressed
        Dim txt As String
        txt = String.Format("Are you sure that you wish to copy the Fixed Calliper Count value(s) to the Manually Entered Count column, for the highlighted row(s)?") & vbNewLine & vbNewLine & _
                          "There is no UNDO for this operation." & vbNewLine & vbNewLine & _
                          "Are you sure you wish to proceed?" & vbNewLine & vbNewLine
        If XtraMessageBox.Show(txt, "Confirm Copy", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            CopySelectedColumnValues(Me, data, GridView1, lcCurrentFolderPath.Text, "FIXED CALLIPER COUNT", "MANUALLY ENTERED COUNT", False, 0)
        End If
    End Sub

    ''' <summary>
    ''' Copies the acoustic velocity count into the manually entered count for the highlighted rows,
    ''' with no offset, after confirmation.
    ''' </summary>
    Private Sub nbiCopyAVCtoMEC_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCopyAVCtoMEC.LinkPressed
        Dim txt As String
        txt = String.Format("Are you sure that you wish to copy the Acoustic Velocity Count value(s) to the Manually Entered Count column, for the highlighted row(s)?") & vbNewLine & vbNewLine & _
                          "There is no UNDO for this operation." & vbNewLine & vbNewLine & _
                          "Are you sure you wish to proceed?" & vbNewLine & vbNewLine
        If XtraMessageBox.Show(txt, "Confirm Copy", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            CopySelectedColumnValues(Me, data, GridView1, lcCurrentFolderPath.Text, "ACOUSTIC VELOCITY COUNT", "MANUALLY ENTERED COUNT", False, 0)
        End If
    End Sub

#Region " FUNCTIONS - Calculate Rolling Calliper Counts "

    ''' <summary>
    ''' Works only on the focused row, and only when it is a data row rather than, for example, a
    ''' group row.
    ''' </summary>
    Private Sub PerformRollingCalliperCount()
        Dim r As Integer
        r = GridView1.FocusedRowHandle
        If Not GridView1.IsDataRow(r) Then Exit Sub

        With GridView1.GetDataRow(r)
            ' FLUID KICK must come after START OF DATA; a difference of zero or less means the
            ' markers are not set, so the user is told and nothing runs.
            If (.Item("FLUID KICK") - .Item("START OF DATA")) <= 0 Then
                XtraMessageBox.Show("Please select a START OF DATA and a FLUID KICK first!", "Perform Rolling Calliper Count", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' The rolling calliper view gets the grid, this form, the table and the SmartShot
            ' flag, so it can respect the current license.
            Dim d As DialogResult = ViewRollingCallipers(GridView1, Me, data, IsSmartShotFeatureEnabled)
        End With

    End Sub

#End Region


#Region " WORLD WIDE WEB HELP - SUPPORT "

    ''' <summary>
    ''' Opens the support page through the shell "Open" verb, which uses the default browser.
    ''' </summary>
    Private Sub bbiHelpOnlineSupport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiHelpOnlineSupport.ItemClick

        Dim proc As New Process()
        proc.StartInfo.FileName = "http://software-vendor.example/software/s2sdata/support/welcome.html"
        proc.StartInfo.Verb = "Open"
        proc.StartInfo.WindowStyle = ProcessWindowStyle.Normal

        ' If the page cannot be opened, the exception is caught and nothing is shown to the user.
        Try
            proc.Start()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same shell-launch pattern as the support page, for the online documentation page; failures
    ''' are ignored in the same way.
    ''' </summary>
    Private Sub bbiHelpOnlineDocumentation_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiHelpOnlineDocumentation.ItemClick

        Dim proc As New Process()
        proc.StartInfo.FileName = "http://software-vendor.example/software/s2sdata/support/online_documentation.html"
        proc.StartInfo.Verb = "Open"
        proc.StartInfo.WindowStyle = ProcessWindowStyle.Normal

        Try
            proc.Start()
        Catch ex As Exception

        End Try

    End Sub

#End Region


#Region " BATCH PROCESSES - ALL SHOTS IN CURRENT VIEW "

    ''' <summary>
    ''' Shows the peak-based count options and, on OK, runs the batch count over the selected shots
    ''' with the chosen start-of-data and fluid-kick detection and FIR filter ID.
    ''' </summary>
    Private Sub nbiCalcPeakBasedCount_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCalcPeakBasedCount.LinkPressed

        Dim fPeakBased As New dxfrmPeakBasedCountOptions
        fPeakBased.Text = "Peak-Based Count Calculation Options - All SELECT-ed Shots in Current View"
        Dim r As DialogResult = fPeakBased.ShowDialog(Me)
        Dim DetectStartOfData As Boolean
        Dim DetectFluidKick As Boolean

        If r = Windows.Forms.DialogResult.OK Then
            DetectStartOfData = fPeakBased.ceditDetectStartOfData.Checked
            DetectFluidKick = fPeakBased.ceditDetectFluidKick.Checked
            Dim FIRFilterVectorID As String = fPeakBased.strFIRFilterVectorID
            ' The form is hidden while the batch runs, and grid refreshes are held back until all
            ' rows are written.
            Me.Visible = False
            GridView1.BeginDataUpdate()
            PerformPeakBasedCounts(Me, data, GridView1, lcCurrentFolderPath.Text, DetectStartOfData, DetectFluidKick, FIRFilterVectorID)
            GridView1.EndDataUpdate()
            Me.Visible = True
        End If
        fPeakBased.Close()
        fPeakBased.Dispose()
        GC.Collect()

        ' Runs after both OK and Cancel, so the form is brought back to the front either way.
        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Copies the peak-based count into the manually entered count for the highlighted rows, with
    ''' no offset, after confirmation.
    ''' </summary>
    Private Sub nbiCopyPBCtoMEC_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCopyPBCtoMEC.LinkPressed
        Dim txt As String
        txt = String.Format("Are you sure that you wish to copy the Peak-Based Count value(s) to the Manually Entered Count column, for the highlighted row(s)?") & vbNewLine & vbNewLine & _
                          "There is no UNDO for this operation." & vbNewLine & vbNewLine & _
                          "Are you sure you wish to proceed?" & vbNewLine & vbNewLine
        If XtraMessageBox.Show(txt, "Confirm Copy", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            CopySelectedColumnValues(Me, data, GridView1, lcCurrentFolderPath.Text, "PEAK-BASED COUNT", "MANUALLY ENTERED COUNT", False, 0)
        End If
    End Sub

#End Region

End Class
