' Displays two safety documents, loaded from embedded resources, in rich-edit viewers and asks the
' user to accept them before continuing. The caller passes two PDF paths to the constructor, and
' each PDF button checks that its file exists before opening it in a separate modal dialog. OK is
' enabled only while the agreement box is checked. OK and Cancel set DialogResult and hide the
' form, so the caller reads the result.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports System.IO

Public Class dxfrmShowSafetyAgreements
    Dim SmartShotGuidePDF As String = ""
    Dim DataLoggerGuidePDF As String = ""
    Private Sub dxfrmShowSafetyAgreements_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MS As New MemoryStream
        MS.Write(My.Resources.SS_OM_V1, 0, My.Resources.SS_OM_V1.Length)
        ' Write leaves the position at the end of the data, so rewind before LoadDocument reads.
        MS.Position = 0
        RichEditSmartShot.LoadDocument(MS, DocumentFormat.Doc)

        ' The same stream is reused, and the second resource is written starting at offset 0.
        MS.Position = 0
        MS.Write(My.Resources.DL_BOSG_V1, 0, My.Resources.DL_BOSG_V1.Length)
        MS.Position = 0
        RichEditDataLogger.LoadDocument(MS, DocumentFormat.Doc)

        MS.Close()
        MS.Dispose()
        GC.Collect()
    End Sub

    Private Sub ceditAgreement_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditAgreement.CheckedChanged
        ' Keeps OK enabled only while the agreement box is checked.
        sbtnOK.Enabled = ceditAgreement.Checked
    End Sub

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub sbtnShowSmartShotAgreementPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnShowSmartShotAgreementPDF.Click
        ' A missing path produces a warning and returns without creating the viewer dialog.
        If My.Computer.FileSystem.FileExists(SmartShotGuidePDF) = False Then
            XtraMessageBox.Show(SmartShotGuidePDF & " - does not exist!" & vbCrLf & vbCrLf & "Please re-install the application!", "Unable to locate PDF file!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim dxAbout As New dxfrmShowAgreementPDF
        Try
            ' Errors from navigating or showing are reported in the Catch, and the dialog is still
            ' closed and disposed below.
            dxAbout.WebBrowser1.Navigate(SmartShotGuidePDF)
            dxAbout.ShowDialog(Me)
        Catch ex As Exception
            XtraMessageBox.Show(SmartShotGuidePDF & " - " & ex.Message, "PDF file display error!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        dxAbout.Close()
        dxAbout.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' The paths are only stored here and are not checked until a PDF button is pressed.
    ''' </summary>
    Public Sub New(ByVal strSmartShotGuidePDF As String, ByVal strDataLoggerGuidePDF As String)
        InitializeComponent()
        SmartShotGuidePDF = strSmartShotGuidePDF
        DataLoggerGuidePDF = strDataLoggerGuidePDF
    End Sub

    Private Sub sbtnShowDataLoggerAgreementPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnShowDataLoggerAgreementPDF.Click
        ' Same flow as the SmartShot handler, but using the data logger path.
        If My.Computer.FileSystem.FileExists(DataLoggerGuidePDF) = False Then
            XtraMessageBox.Show(DataLoggerGuidePDF & " - does not exist!" & vbCrLf & vbCrLf & "Please re-install the application!", "Unable to locate PDF file!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim dxAbout As New dxfrmShowAgreementPDF
        Try
            dxAbout.WebBrowser1.Navigate(DataLoggerGuidePDF)
            dxAbout.ShowDialog(Me)
        Catch ex As Exception
            XtraMessageBox.Show(DataLoggerGuidePDF & " - " & ex.Message, "PDF file display error!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        dxAbout.Close()
        dxAbout.Dispose()
        GC.Collect()
    End Sub
End Class
