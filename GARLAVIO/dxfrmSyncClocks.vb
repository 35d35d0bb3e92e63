''' <summary>
''' Yes/no dialog titled "&lt;application&gt; - Synchronize Clocks"; each button stores its answer
''' in DialogResult and hides the form, so the caller reads the choice afterwards.
''' </summary>
Public Class dxfrmSyncClocks


    Private Sub dxfrmConfirmExit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim _sAssemblyTitle As String
        'Set the appplications title...
        If My.Application.Info.Title <> "" Then
            _sAssemblyTitle = My.Application.Info.Title
        Else
            ' An empty Title falls back to the assembly name, stripped of any extension.
            _sAssemblyTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("{0} - Synchronize Clocks", _sAssemblyTitle)
    End Sub

#Region "Button Related:"
    Private Sub sbtnDontExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnNo.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        ' Hiding rather than closing leaves the form undisposed, so DialogResult stays readable.
        Me.Hide()
    End Sub

    Private Sub sbtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnYes.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Hide()
    End Sub

#End Region
End Class
