''' <summary>
''' Shows a note with a title, an image chosen by key from ImageList1 and the message text, and can
''' shrink to minimum size or open maximized. Any exception during that setup is swallowed and skips
''' the remaining steps. Cancel and Ignore set DialogResult to Cancel or OK and hide the form rather
''' than close it.
''' </summary>
Public Class dxfrmShowNotes
    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click

        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()

    End Sub
    Public Sub New(ByVal strFormTitle As String, ByVal strPicName As String, ByVal strMessage As String,
                   Optional ByVal boolShrinkToMinSize As Boolean = False, Optional ByVal boolExpandToMaxSize As Boolean = False)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Try
            Me.Text = strFormTitle

            pic.Image = ImageList1.Images(strPicName)
            meditNotes.Text = strMessage

            If boolShrinkToMinSize Then
                Me.Size = Me.MinimumSize
            End If

            If boolExpandToMaxSize Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Catch
        End Try
    End Sub

    Private Sub sbtnIgnore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnIgnore.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub
End Class
