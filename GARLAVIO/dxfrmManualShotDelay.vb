''' <summary>
''' Shows a dialog that stays open until its Abort button is clicked. The click sets a public flag,
''' which the closing handler checks. On load, the window is titled from the application title, or
''' from the assembly name when the title is empty.
''' </summary>
Public Class dxfrmManualShotDelay
    Public boolAbort As Boolean = False
    Private Sub dxfrmManualShotDelay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ApplicationTitle As String
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("{0} - Manual Shot Delay", ApplicationTitle)
    End Sub

    Private Sub sbtnAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnAbort.Click
        boolAbort = True

    End Sub

    Private Sub dxfrmManualShotDelay_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not boolAbort Then
            ' Cancelling here turns down every close request until the Abort click has set the
            ' flag.
            e.Cancel = True
        End If

    End Sub
End Class
