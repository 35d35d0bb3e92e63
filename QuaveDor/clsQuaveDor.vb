' Gates two modal dialogs behind a check value computed from a fixed constant, the current year,
' month and day, and the minutes elapsed since January 1 2006. Each method continues only if the
' caller's MagicNumber is within 5 of that value. GetUserAgreement returns whether the agreements
' form closed with OK. DisplayDocument shows a file path in the PDF form over an owner form. Both
' then close and dispose their form and force a garbage collection.
Imports DevExpress.XtraEditors


Public Class clsQuaveDor

    Public Function GetUserAgreement(ByVal strSmartShotGuidePDF As String, ByVal strDataLoggerGuidePDF As String, Optional ByVal MagicNumber As Double = 0) As Boolean
        Dim retVal As Boolean = False
        Dim dxfrmShowSafetysA As dxfrmShowSafetyAgreements
        Dim TestValue As Double

        ' The caller must build MagicNumber by the same sum at almost the same moment. The minute
        ' term grows by one each minute, so a value computed six minutes earlier already fails the
        ' check.
        TestValue = 1330988.2088#
        TestValue = TestValue + Now.Year
        TestValue = TestValue + Now.Month
        TestValue = TestValue + Now.Day
        TestValue = TestValue + DateDiff(DateInterval.Minute,
                                         Convert.ToDateTime("January 01, 2006"),
                                         Now)
        ' If MagicNumber is omitted it stays 0, which is far below TestValue, so the call always
        ' warns and returns False.
        If Math.Abs(MagicNumber - TestValue) > 5 Then
            XtraMessageBox.Show("Unauthorized DLL Access!",
                                My.Application.Info.ProductName + " - GetUserAgreement()",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Warning)
            Return retVal
        End If

        dxfrmShowSafetysA = New dxfrmShowSafetyAgreements(strSmartShotGuidePDF, strDataLoggerGuidePDF)

        dxfrmShowSafetysA.ShowDialog()
        ' Any close other than OK, such as the window's close box, leaves the result False.
        If dxfrmShowSafetysA.DialogResult = Windows.Forms.DialogResult.OK Then
            retVal = True
        End If

        dxfrmShowSafetysA.Close()
        dxfrmShowSafetysA.Dispose()
        GC.Collect()

        Return retVal
    End Function

    Public Sub DisplayDocument(ByVal f As Form, ByVal strFilePath As String, Optional ByVal MagicNumber As Double = 0)
        Dim TestValue As Double
        Dim dxfrmShowPDF As dxfrmShowAgreementPDF

        TestValue = 1330988.2088#
        TestValue = TestValue + Now.Year
        TestValue = TestValue + Now.Month
        TestValue = TestValue + Now.Day
        TestValue = TestValue + DateDiff(DateInterval.Minute,
                                         Convert.ToDateTime("January 01, 2006"),
                                         Now)
        If Math.Abs(MagicNumber - TestValue) > 5 Then
            XtraMessageBox.Show("Unauthorized DLL Access!",
                                My.Application.Info.ProductName + " - DisplayDocument()",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Warning)
            Return
        End If

        dxfrmShowPDF = New dxfrmShowAgreementPDF

        Try
            ' Navigate starts before the dialog opens. Errors from loading or showing are reported
            ' with the path instead of being propagated.
            dxfrmShowPDF.WebBrowser1.Navigate(strFilePath)
            dxfrmShowPDF.ShowDialog(f)

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(strFilePath + " - " + ex.Message, "PDF file display error!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
        End Try

        ' This runs whether or not the Try failed, so the form is always released.
        dxfrmShowPDF.Close()
        dxfrmShowPDF.Dispose()
        GC.Collect()

    End Sub

End Class
