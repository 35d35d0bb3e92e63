''' <summary>
''' A dialog that keeps a selected FIR filter vector ID, lets the user replace it through a
''' filter-chooser dialog, and opens several option dialogs modally. The constructor seeds the ID
''' and its label. OK and Cancel set DialogResult and hide the form instead of closing it, so the
''' instance and its ID stay readable once ShowDialog returns.
''' </summary>
Public Class dxfrmADDCountIndividual

    ''' <summary>
    ''' Declared Friend, so other code in the assembly can read the chosen ID.
    ''' </summary>
    Friend strFIRFilterVectorID As String = ""

    Private Sub sbtnChangeCollarFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnChangeCollarFilter.Click
        Dim dlg As New dxfrmChooseFilter()
        ' Presets the chooser to the current ID, so it opens on the existing selection.
        dlg.rgFilterChoice.EditValue = strFIRFilterVectorID

        Dim result As DialogResult = dlg.ShowDialog(Me)

        ' On Cancel or any other result, the ID and label keep their old values.
        If (result = DialogResult.OK) Then
            strFIRFilterVectorID = dlg.rgFilterChoice.EditValue.ToString
            lcCurrentFilter.Text = String.Format("Current FIR Filter:  <{0}>", strFIRFilterVectorID)
        End If

        ' Close Dialog
        dlg.Close()
        ' Disposes the child, forces a collection and pumps pending messages before focus returns
        ' to this form.
        dlg.Dispose()
        GC.Collect()
        Application.DoEvents()

        Me.Activate()
        Me.BringToFront()
    End Sub

    Public Sub New(ByVal strFilter As String)
        InitializeComponent()

        strFIRFilterVectorID = strFilter

        lcCurrentFilter.Text = String.Format("Current FIR Filter:  <{0}>", strFIRFilterVectorID)
    End Sub
    
    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        ' Setting DialogResult ends a modal ShowDialog, and Hide keeps this instance alive.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub sbtnOverallOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOverallOptions.Click
        Dim dlgOver As New dxfrmADDCountOverallOptions
        ' The result is ignored, because this form keeps no state from these option dialogs.
        dlgOver.ShowDialog(Me)

        dlgOver.Close()
        dlgOver.Dispose()
        GC.Collect()

        Me.Activate()
        Me.BringToFront()
    End Sub

    Private Sub sbtnBaseSpacingOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnBaseSpacingOptions.Click
        Dim dlg As New dxfrmBaseSpacingSpacingOptions
        dlg.ShowDialog(Me)

        dlg.Close()
        dlg.Dispose()
        GC.Collect()

        Me.Activate()
        Me.BringToFront()
    End Sub

    Private Sub sbtnInitialSpacingOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnInitialSpacingOption.Click
        Dim dlg As New dxfrmInitialSpacingOptions
        dlg.ShowDialog(Me)

        dlg.Close()
        dlg.Dispose()
        GC.Collect()

        Me.Activate()
        Me.BringToFront()
    End Sub

    Private Sub sbtnTenCollarSpacingOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnTenCollarSpacingOptions.Click
        Dim dlg As New dxfrmTenCollarSelectionOptions
        dlg.ShowDialog(Me)

        dlg.Close()
        dlg.Dispose()
        GC.Collect()

        Me.Activate()
        Me.BringToFront()
    End Sub

End Class
