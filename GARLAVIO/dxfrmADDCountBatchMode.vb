''' <summary>
''' Collects batch-mode settings for the ADD count through a dialog whose buttons each open a modal
''' sub-dialog for one group of options. The FIR filter choice is the only setting held on this
''' form, in a Friend field that the filter dialog is seeded from and writes back to, and that the
''' label mirrors. Two check boxes enable or disable the start-of-data and kick option buttons. When
''' the confidence-level or translation dialog is accepted, confidence levels are recomputed using
''' the startup form, data table and grid given at construction. OK and Cancel only set the result
''' and hide the form, leaving the caller to read it.
''' </summary>
Public Class dxfrmADDCountBatchMode

    Private Sub sbtnChangeCollarFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnChangeCollarFilter.Click
        Dim NewFilterChoice As New dxfrmChooseFilter
        ' Seeding the radio group with the current ID makes the dialog open on the active filter
        ' rather than on its own default.
        NewFilterChoice.rgFilterChoice.EditValue = strFIRFilterVectorID

        Dim DialogResult = NewFilterChoice.ShowDialog(Me)
        If DialogResult = Windows.Forms.DialogResult.OK Then
            ' Only an OK result overwrites the ID, so cancelling leaves both the field and the
            ' label unchanged.
            strFIRFilterVectorID = NewFilterChoice.rgFilterChoice.EditValue.ToString
            lcCurrentFilter.Text = String.Format("Current FIR Filter:  <{0}>", strFIRFilterVectorID)

        End If
        ' Each sub-dialog is closed, disposed and followed by a forced collection before focus
        ' returns to this form.
        NewFilterChoice.Close()
        NewFilterChoice.Dispose()
        GC.Collect()

        ' DoEvents processes queued window messages before this form is reactivated and raised.
        System.Windows.Forms.Application.DoEvents()
        Me.Activate()
        Me.BringToFront()
    End Sub

    Private StartupForm As dxfrmStartup = Nothing
    Private MainData As DataTable = Nothing

    ''' <summary>
    ''' This is the initial filter ID shown when the form opens. Because the field is Friend, other
    ''' code in the project can read it.
    ''' </summary>
    Friend strFIRFilterVectorID As String = "BP201PTS 13-21"
    Public Sub New(ByVal MainForm As dxfrmStartup, ByVal data As DataTable)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        lcCurrentFilter.Text = String.Format("Current FIR Filter:  <{0}>", strFIRFilterVectorID)
        ' The startup form and table are kept only so the calculation and translation handlers can
        ' pass them on.
        Me.StartupForm = MainForm
        Me.MainData = data

    End Sub

    Private Sub sbtnDetectStartOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnDetectStartOptions.Click
        Dim frm As New dxfrmDetectStartOptions()
        frm.Text = "Start-of-Data Detection Options"

        ' The result is not checked here. Whatever the options dialog does with its settings
        ' happens inside that dialog.
        Dim DialogResult = frm.ShowDialog(Me)

        frm.Close()
        frm.Dispose()
        GC.Collect()

        System.Windows.Forms.Application.DoEvents()
        Me.Activate()
        Me.BringToFront()
    End Sub

    Private Sub sbtnDetectKickOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnDetectKickOptions.Click
        Dim frm As New dxfrmDetectKickOptions()
        frm.Text = "Kick Detection Options"

        Dim DialogResult = frm.ShowDialog(Me)

        frm.Close()
        frm.Dispose()
        GC.Collect()

        System.Windows.Forms.Application.DoEvents()
        Me.Activate()
        Me.BringToFront()
    End Sub

    Private Sub ceditDetectStartOfData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditDetectStartOfData.CheckedChanged
        ' The button's enabled state follows the check box only when the box changes, so its state
        ' at startup must already match the box's initial value.
        sbtnDetectStartOptions.Enabled = ceditDetectStartOfData.Checked
    End Sub

    Private Sub ceditDetectFluidKick_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditDetectFluidKick.CheckedChanged
        sbtnDetectKickOptions.Enabled = ceditDetectFluidKick.Checked
    End Sub

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' Hiding rather than closing keeps this instance and its filter ID available to the code
        ' that showed it.
        Me.Hide()
    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub sbtnBaseSpacingOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnBaseSpacingOptions.Click
        Dim frm = New dxfrmBaseSpacingSpacingOptions

        frm.ShowDialog(Me)

        frm.Close()
        frm.Dispose()
        GC.Collect()

        Me.Activate()
        Me.BringToFront()
    End Sub

    Private Sub sbtnInitialSpacingOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnInitialSpacingOption.Click
        Dim frm As New dxfrmInitialSpacingOptions()

        frm.ShowDialog(Me)

        frm.Close()
        frm.Dispose()
        GC.Collect()

        Me.Activate()
        Me.BringToFront()
    End Sub

    Private Sub sbtnTenCollarSpacingOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnTenCollarSpacingOptions.Click
        Dim frm As New dxfrmTenCollarSelectionOptions()

        frm.ShowDialog(Me)

        frm.Close()
        frm.Dispose()
        GC.Collect()

        Me.Activate()
        Me.BringToFront()
    End Sub

    Private Sub sbtnOverallOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOverallOptions.Click
        Dim frm As New dxfrmADDCountOverallOptions()

        frm.ShowDialog(Me)

        frm.Close()
        frm.Dispose()
        GC.Collect()

        Me.Activate()
        Me.BringToFront()
    End Sub

    Private Sub sbtnCalculationOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCalculationOptions.Click
        Dim frm As New dxfrmConfidenceLevelOptions()
        Dim DialogResult = frm.ShowDialog(Me)
        ' Confidence levels are recomputed only on OK, and the startup form's GridView1 is passed
        ' along with the data table.
        If DialogResult = Windows.Forms.DialogResult.OK Then
            'reload the data
            UpdateConfidenceLevels(Me.StartupForm, Me.MainData, Me.StartupForm.GridView1)
        End If
        frm.Close()
        frm.Dispose()
        GC.Collect()
    End Sub

    Private Sub sbtnTranslationOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnTranslationOptions.Click
        Dim frm As New dxfrmTranslationOptions()
        Dim DialogResult = frm.ShowDialog(Me)
        ' Accepting the translation options triggers the same confidence-level recomputation as
        ' the calculation options.
        If DialogResult = Windows.Forms.DialogResult.OK Then
            'reload the data
            UpdateConfidenceLevels(Me.StartupForm, Me.MainData, Me.StartupForm.GridView1)
        End If
        frm.Close()
        frm.Dispose()
        GC.Collect()
    End Sub

End Class
