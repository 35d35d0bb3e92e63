Imports System.Windows.Forms
Imports DevExpress.XtraEditors

Public Class QuaveDorTests

    ' The number that My.MyApplication computes before it asks for the agreement.
    Private Shared Function MagicNumber() As Double
        ' The constant is summed with today's year, month and day and the minutes since 1 January
        ' 2006; as it reads Now, the value changes each minute, and subtracting 60 gives the value
        ' from an hour earlier.
        Return 1330988.2088 + Now.Year + Now.Month + Now.Day + DateDiff(DateInterval.Minute, Convert.ToDateTime("January 01, 2006"), Now)
    End Function

    <Fact>
    Public Sub SafetyAgreementIsAcceptedOnlyByTickAndOK()
        ' The handler ticks the agreement box before pressing OK, the only path on which the test
        ' expects acceptance.
        Using d As New DialogDriver(Sub(f)
                                        DialogDriver.Find(Of CheckEdit)(f, "ceditAgreement").Checked = True
                                        DialogDriver.Find(Of SimpleButton)(f, "sbtnOK").PerformClick()
                                    End Sub)
            Assert.True(New QuaveDor.clsQuaveDor().GetUserAgreement("SS BOSG V1.pdf", "DL BOSG V1.pdf", MagicNumber()))
            ' Single requires that exactly one window was shown, and its title must mention the
            ' Safety Guide.
            Assert.Contains("Safety Guide", d.Seen.Single())
        End Using
    End Sub

    <Fact>
    Public Sub SafetyAgreementRefusesCancelAndWrongNumber()
        ' OK is pressed first to show that it does nothing while the box is clear; Cancel then
        ' closes the dialog and GetUserAgreement returns False.
        Using d As New DialogDriver(Sub(f)
                                        DialogDriver.Find(Of SimpleButton)(f, "sbtnOK").PerformClick()
                                        DialogDriver.Find(Of SimpleButton)(f, "sbtnCancel").PerformClick()
                                    End Sub)
            ' OK stays disabled until the box is ticked, so only Cancel acts.
            Assert.False(New QuaveDor.clsQuaveDor().GetUserAgreement("a.pdf", "b.pdf", MagicNumber()))
        End Using
        ' With a wrong number a single window whose title ends in GetUserAgreement() is expected
        ' instead of the agreement; it is answered with OK and the call returns False.
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, "OK"))
            Assert.False(New QuaveDor.clsQuaveDor().GetUserAgreement("a.pdf", "b.pdf", MagicNumber() - 60))
            Assert.EndsWith("GetUserAgreement()", d.Seen.Single())
        End Using
    End Sub

    <Fact>
    Public Sub AgreementAnswersAgainAfterItsPdfViewerIsClosed()
        ' The file name is appended directly to the folder, so this relies on NewFolder ending
        ' with a path separator.
        Dim pdf As String = ShotFiles.NewFolder() & "SS BOSG V1.pdf"
        ' Writes a two-line file holding only a PDF header and an end-of-file marker.
        IO.File.WriteAllText(pdf, "%PDF-1.4" & vbLf & "%%EOF" & vbLf)
        Dim usable As Boolean = False
        Using d As New DialogDriver(Sub(f)
                                        ' The PDF viewer is told apart by the end of its title and
                                        ' closed with OK; any other form is taken to be the
                                        ' agreement dialog.
                                        If f.Text.EndsWith("(PDF Version)") Then
                                            DialogDriver.Press(f, "OK")
                                        Else
                                            f.BeginInvoke(New Action(Sub()
                                                                         DialogDriver.Find(Of SimpleButton)(f, "sbtnShowSmartShotAgreementPDF").PerformClick()
                                                                         ' As the user: tick and OK only if the agreement answers again.
                                                                         usable = f.Enabled
                                                                         ' When the agreement stays disabled after the viewer
                                                                         ' closes, setting the DialogResult to Cancel ends
                                                                         ' the dialog, so the call returns and the assert on
                                                                         ' usable fails instead of the test waiting.
                                                                         If Not usable Then f.DialogResult = DialogResult.Cancel : Return
                                                                         DialogDriver.Find(Of CheckEdit)(f, "ceditAgreement").Checked = True
                                                                         DialogDriver.Find(Of SimpleButton)(f, "sbtnOK").PerformClick()
                                                                     End Sub))
                                        End If
                                    End Sub)
            ' The same file is passed for both documents, so either viewer button opens it.
            Dim accepted As Boolean = New QuaveDor.clsQuaveDor().GetUserAgreement(pdf, pdf, MagicNumber())
            Assert.Contains("Basic Operation and Safety Guide(s) - Agreement (PDF Version)", d.Seen)
            Assert.True(usable)
            Assert.True(accepted)
        End Using
    End Sub
End Class
