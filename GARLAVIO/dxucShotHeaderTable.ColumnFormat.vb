' Links the shot pressure chart checkboxes and a column-format toolbar to a DevExpress grid. Three
' checkboxes each show or hide one fixed series index on both charts, cfxFull and cfxStripChart.
' When the grid's focused column changes, its current alignment, colours, gradient and decimal
' places are loaded into the toolbar. Toolbar edits are then written back to both the cell and
' header appearance of whichever column is focused at that moment. The beiDecimals Tag value
' "updating" keeps that loading step from rewriting the column's format, and a Restore Defaults
' command reloads a saved XML layout after confirmation.
Imports System.IO
Imports System.Speech.Synthesis
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid


Partial Public Class dxucShotHeaderTable
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Shot Pressure Trace"

    ''' <summary>
    ''' Series index 1 on both charts follows this checkbox. While the control is disabled the
    ''' change is ignored, so the checkbox and the series can disagree until the checkbox changes
    ''' again.
    ''' </summary>
    Private Sub ceditViewFluidKickFilter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditViewFluidKickFilter.CheckedChanged
        With cfxFull
            If Me.Enabled Then .Series(1).Visible = ceditViewFluidKickFilter.Checked
        End With

        With cfxStripChart
            If Me.Enabled Then .Series(1).Visible = ceditViewFluidKickFilter.Checked
        End With
    End Sub

    ''' <summary>
    ''' Same pattern as the kick filter checkbox, but drives series index 2 on both charts.
    ''' </summary>
    Private Sub ceditViewAveragedData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditViewAveragedData.CheckedChanged
        With cfxFull
            If Me.Enabled Then .Series(2).Visible = ceditViewAveragedData.Checked
        End With

        With cfxStripChart
            If Me.Enabled Then .Series(2).Visible = ceditViewAveragedData.Checked
        End With
    End Sub

    ''' <summary>
    ''' Same pattern again, for series index 3 on both charts.
    ''' </summary>
    Private Sub ceditStartDataTrace_CheckedChanged(sender As Object, e As EventArgs) Handles ceditStartDataTrace.CheckedChanged
        With cfxFull
            If Me.Enabled Then .Series(3).Visible = ceditStartDataTrace.Checked
        End With

        With cfxStripChart
            If Me.Enabled Then .Series(3).Visible = ceditStartDataTrace.Checked
        End With
    End Sub

#End Region

#Region "Grid"

    ''' <summary>
    ''' Runs while the check editor is still open: the new value is pushed straight into the
    ''' underlying DataRow, and HideEditor closes the editor, so a click on the SELECTED cell takes
    ''' effect at once. The row written is the focused row, not e.RowHandle, so it relies on the
    ''' edited cell being in the focused row.
    ''' </summary>
    Private Sub GridView1_CellValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanging
        If e.Column.Name = "colSELECTED" Then
            With CType(GridControl1.MainView, ColumnView)
                Dim bSelected = Convert.ToBoolean(e.Value)
                .HideEditor()

                ' IsDataRow is false for group rows and invalid handles, which have no DataRow to
                ' write to.
                If .IsDataRow(.FocusedRowHandle) Then
                    With .GetDataRow(.FocusedRowHandle)
                        .Item("SELECTED") = bSelected
                    End With
                End If
            End With
        End If
    End Sub

    Private Sub bbiFont_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiFont.ItemClick
        If GridView1.FocusedColumn Is Nothing Then Exit Sub

        Dim dlgFont As New System.Windows.Forms.FontDialog

        ' Each appearance gets its own cloned Font, so the dialog, the cell appearance and the
        ' header appearance never share one instance.
        dlgFont.Font = CType(GridView1.FocusedColumn.AppearanceCell.Font.Clone(), System.Drawing.Font)
        dlgFont.ShowColor = False

        If dlgFont.ShowDialog() = Windows.Forms.DialogResult.OK Then
            GridView1.FocusedColumn.AppearanceCell.Font = CType(dlgFont.Font.Clone(), System.Drawing.Font)
            GridView1.FocusedColumn.AppearanceHeader.Font = CType(dlgFont.Font.Clone(), System.Drawing.Font)

            ' Raises the header panel height to the tallest header font among all columns. It only
            ' ever grows: with header fonts 15 and 20 high and a panel height of 18, it becomes
            ' 20, and choosing a smaller font later does not shrink it.
            For i As UInt16 = 0 To GridView1.Columns.Count - 1
                With GridView1.Columns(i)
                    If .AppearanceHeader.Font.Height > GridView1.ColumnPanelRowHeight Then
                        GridView1.ColumnPanelRowHeight = .AppearanceHeader.Font.Height
                    End If
                End With
            Next
        End If
    End Sub

    Private Sub GridView1_FocusedColumnChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        ' With no focused column, no target exists for the format handlers, so the toolbar is
        ' hidden.
        If e.FocusedColumn Is Nothing Then
            barColumnFormatToolbar.Visible = False
            Exit Sub
        End If

        barColumnFormatToolbar.Visible = True

        With e.FocusedColumn
            bsiCurrentColumn.Caption = "    Current Column  =  " & e.FocusedColumn.FieldName & "    "
            ' Exactly one of the three alignment items can show as checked. With any other
            ' HAlignment, such as Default, none is checked.
            bciLeftJustified.Checked = (.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near)
            bciCentered.Checked = (.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center)
            bciRightJustified.Checked = (.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far)
            beiFontForeColour.EditValue = .AppearanceCell.ForeColor
            beiBackColour1.EditValue = .AppearanceCell.BackColor
            beiBackColour2.EditValue = .AppearanceCell.BackColor2
            ' Stores the gradient enum as a list index, and bliGradientType_CloseUp casts it back.
            ' The list's item order must therefore match the LinearGradientMode values.
            bliGradientType.ItemIndex = CInt(.AppearanceCell.GradientMode)


            Dim sFormatDisplay As Object = .DisplayFormat.ToString.Trim()


            ' Only these numeric fields offer the decimals editor. For every other column it is
            ' hidden.
            Select Case .FieldName
                Case "HEADER LENGTH",
                    "DATA LENGTH",
                    "SAMPLE RATE",
                    "ADC PRESSURE",
                    "ADC TEMPERATURE",
                    "PRESSURE (kPag)",
                    "TEMPERATURE (Celsius)",
                    "BATTERY VOLTAGE"

                    ' The Tag marks this as a load, not a user edit, so setting EditValue below
                    ' does not make beiDecimals_EditValueChanged overwrite the column's format.
                    beiDecimals.Tag = "updating"
                    beiDecimals.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

                    ' InStr is 1-based and returns 0 when the character is absent. For text such
                    ' as "  {0:###,###,##0.00}  ", the dot is at 17 and the brace at 20, giving 20
                    ' - 17 - 1 = 2 decimals.
                    Dim nPosDot As UInt16 = CType(InStr(sFormatDisplay, "."), UInt16)
                    Dim nPosClosingCurlyBrace As UInt16 = CType(InStr(sFormatDisplay, "}"), UInt16)

                    ' Without a dot, or with the brace before the dot, the format has no
                    ' fractional digits, so 0 is shown.
                    If (nPosDot > 0 And nPosClosingCurlyBrace > nPosDot) Then
                        beiDecimals.EditValue = (nPosClosingCurlyBrace - nPosDot) - 1
                    Else
                        beiDecimals.EditValue = 0
                    End If

                    beiDecimals.Tag = ""

                Case Else
                    beiDecimals.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Acts only when the click leaves the item checked. It applies the alignment to both cell and
    ''' header and unchecks the other two, so the three items behave as a radio group. Clicking a
    ''' checked item to uncheck it changes nothing on the column.
    ''' </summary>
    Private Sub bciLeftJustified_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bciLeftJustified.ItemClick
        If GridView1.FocusedColumn Is Nothing Then Exit Sub

        With GridView1.FocusedColumn
            If bciLeftJustified.Checked Then
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near

                bciCentered.Checked = False
                bciRightJustified.Checked = False
            End If
        End With
    End Sub

    Private Sub bciCentered_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bciCentered.ItemClick
        If GridView1.FocusedColumn Is Nothing Then Exit Sub

        With GridView1.FocusedColumn
            If bciCentered.Checked Then
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                bciLeftJustified.Checked = False
                bciRightJustified.Checked = False
            End If
        End With
    End Sub

    Private Sub bciRightJustified_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bciRightJustified.ItemClick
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

    ''' <summary>
    ''' Applies the chosen colour when the colour editor closes, not on every change, to both cell
    ''' and header.
    ''' </summary>
    Private Sub beiFontForeColour_HiddenEditor(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles beiFontForeColour.HiddenEditor
        If GridView1.FocusedColumn Is Nothing Then Exit Sub

        With GridView1.FocusedColumn
            .AppearanceCell.ForeColor = CType(beiFontForeColour.EditValue, System.Drawing.Color)
            .AppearanceHeader.ForeColor = CType(beiFontForeColour.EditValue, System.Drawing.Color)
        End With
    End Sub

    ''' <summary>
    ''' Same close-time update, for the first background colour.
    ''' </summary>
    Private Sub beiBackColour1_HiddenEditor(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles beiBackColour1.HiddenEditor
        If GridView1.FocusedColumn Is Nothing Then Exit Sub

        With GridView1.FocusedColumn
            .AppearanceCell.BackColor = CType(beiBackColour1.EditValue, System.Drawing.Color)
            .AppearanceHeader.BackColor = CType(beiBackColour1.EditValue, System.Drawing.Color)
        End With
    End Sub

    ''' <summary>
    ''' Same close-time update, for the second background colour used as the gradient's end colour.
    ''' </summary>
    Private Sub beiBackColour2_HiddenEditor(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles beiBackColour2.HiddenEditor
        If GridView1.FocusedColumn Is Nothing Then Exit Sub

        With GridView1.FocusedColumn
            .AppearanceCell.BackColor2 = CType(beiBackColour2.EditValue, System.Drawing.Color)
            .AppearanceHeader.BackColor2 = CType(beiBackColour2.EditValue, System.Drawing.Color)
        End With
    End Sub

    ''' <summary>
    ''' Converts the selected list position back to LinearGradientMode. This is the reverse of the
    ''' mapping done in GridView1_FocusedColumnChanged.
    ''' </summary>
    Private Sub bliGradientType_CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bliGradientType.CloseUp
        If GridView1.FocusedColumn Is Nothing Then Exit Sub

        With GridView1.FocusedColumn
            .AppearanceCell.GradientMode = CType(bliGradientType.ItemIndex, System.Drawing.Drawing2D.LinearGradientMode)
            .AppearanceHeader.GradientMode = CType(bliGradientType.ItemIndex, System.Drawing.Drawing2D.LinearGradientMode)
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the focused column's format from the decimals count. For example, 3 pads "
    ''' {0:###,###,##0." with three zeros, giving "  {0:###,###,##0.000}  ", so 1234.5 shows as "
    ''' 1,234.500  ". A count of 0 drops the decimal point entirely.
    ''' </summary>
    Private Sub beiDecimals_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles beiDecimals.EditValueChanged
        ' Skips the rebuild while GridView1_FocusedColumnChanged is loading the value into the
        ' editor.
        If beiDecimals.Tag <> "updating" Then
            If Not GridView1.FocusedColumn Is Nothing Then
                Dim chrPad As Char
                Dim sFormatter As String
                With GridView1.FocusedColumn
                    If beiDecimals.EditValue = 0 Then
                        .DisplayFormat.FormatString = "  {0:###,###,##0}  "
                    Else
                        sFormatter = "  {0:###,###,##0."
                        chrPad = Convert.ToChar("0")
                        sFormatter = sFormatter.PadRight(sFormatter.Length + beiDecimals.EditValue, chrPad)
                        sFormatter = sFormatter & "}  "
                        .DisplayFormat.FormatString = sFormatter
                    End If
                End With
            End If
        End If
    End Sub

    Private Sub bbiRestoreDefaults_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiRestoreDefaults.ItemClick
        ' The full path is built as My Documents, then the application title, then Layouts, then
        ' this file name.
        Dim sLayoutName As String = "Comm_ShotHeaderTable_Default.xml"
        Dim sLayoutFileName As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments

        ' Adds a separator only when the folder path lacks one, so the result never has a doubled
        ' backslash.
        If Not sLayoutFileName.EndsWith("\") Then sLayoutFileName &= "\"
        sLayoutFileName &= My.Application.Info.Title
        sLayoutFileName &= "\Layouts\"
        sLayoutFileName &= sLayoutName

        If DoesLayoutFileExist(sLayoutName, sLayoutFileName) Then
            Dim msg As String = ""
            msg &= "There is no UNDO for this operation." & vbCrLf
            msg &= vbCrLf
            msg &= "You will lose any customization that you may have performed." & vbCrLf
            msg &= vbCrLf
            msg &= "Are you sure you wish to proceed?" & vbCrLf
            msg &= vbCrLf

            If Windows.Forms.DialogResult.Yes = XtraMessageBox.Show(msg, "Grid Layout - Restore Defaults", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) Then
                ' ForceInitialize makes sure the grid and its view are fully created before the
                ' saved layout is applied to them.
                GridControl1.ForceInitialize()
                GridControl1.MainView.RestoreLayoutFromXml(sLayoutFileName)
            End If
        Else
            ' When DoesLayoutFileExist reports no file, the grid is left unchanged and only an
            ' error box is shown.
            XtraMessageBox.Show(Me, "The default layout file was not found.  Unable to proceed." & vbCrLf & vbCrLf, "Unable to load default table layout!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Exit Sub
        End If

    End Sub

#End Region


    ''' <summary>
    ''' Keeps the splitter at half the container's height on every resize. Integer division
    ''' truncates, so a height of 601 puts it at 300.
    ''' </summary>
    Private Sub SplitContainerControl1_Resize(sender As Object, e As EventArgs) Handles SplitContainerControl1.Resize
        With SplitContainerControl1
            .SplitterPosition = .Size.Height \ 2
        End With
    End Sub
End Class
