' Shows an options dialog that titles itself from the application's info and returns OK or Cancel
' by hiding, so the form instance and its control values stay usable after ShowDialog returns. The
' start folder is chosen through a folder browser and is always shown with a trailing backslash.
' The fixed-folder group is enabled only when the start-folder radio group holds "FixedFolder".
' The folder location panel is disabled while going straight to device communications is checked.
' A data-treatments dialog can be opened, seeded from six saved settings.
Imports DevExpress.XtraEditors

Public Class dxfrmOptions

#Region "Form Traits"


    Private Sub dxfrmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Set the title of the form.
        Dim ApplicationTitle As String
        ' Falls back to the assembly name when no title is set; e.g. an empty title and assembly
        ' "Garlavio" give "Garlavio - Options".
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("{0} - Options", ApplicationTitle)

    End Sub

#End Region

#Region "Form Button Controls"

    Private Sub sbtnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        ' Setting DialogResult and then hiding ends a modal ShowDialog without destroying the
        ' form.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub sbtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub

#End Region

#Region "Start Folder Location"

    Private Sub sbtnChangeFolderPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbtnChangeFolderPath.Click
        With Me.FolderBrowserDialog1
            .Description = "Change Start Application Folder Path"
            ' Opens the browser at the path currently shown.
            .SelectedPath = lcStartFolderPath.Text

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim NewPath As String = .SelectedPath
                NewPath = .SelectedPath
                ' Normalizes to a trailing backslash; e.g. C:\Data becomes C:\Data\, while C:\ is
                ' kept unchanged.
                If NewPath.EndsWith("\") Then
                    Me.lcStartFolderPath.Text = NewPath
                Else
                    Me.lcStartFolderPath.Text = NewPath & "\"
                End If
            End If

        End With
    End Sub

    Private Sub rgStartFolder_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgStartFolder.SelectedIndexChanged
        ' Any other radio value, including none, disables the fixed-folder group.
        If Me.rgStartFolder.EditValue = "FixedFolder" Then
            Me.gcFixedFolder.Enabled = True
        Else
            Me.gcFixedFolder.Enabled = False
        End If
    End Sub

#End Region

#Region "Go straight to device communications check box."

    Private Sub ceditGoStraightToDeviceCommunications_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditGoStraightToDeviceCommunications.CheckedChanged
        Me.pcFolderLocation.Enabled = Not ceditGoStraightToDeviceCommunications.Checked
    End Sub

#End Region

    Private Sub sbtnDataTreatments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnDataTreatments.Click
        Dim Settings As My.MySettings = My.Settings
        With New dxfrmDataTreatments(Settings.DataMassageMethod_RawSignal,
                                     Settings.DataMassageMethod_AutoAveraged,
                                     Settings.DataMassageMethod_Collars,
                                     Settings.DataMassageMethod_PeaksOnly,
                                     Settings.DataMassageMethod_FluidKick,
                                     Settings.DataMassageMethod_StartOfData)
            ' Forces the global apply type and hides that choice from the user.
            .rgApplyType.EditValue = "Global"
            .rgApplyType.Visible = False
            Dim dr As Windows.Forms.DialogResult = .ShowDialog(Me)
            ' Closes and disposes the dialog once the modal call returns.
            .Close()
            .Dispose()
            GC.Collect()
        End With
    End Sub

End Class
