Public Class dxfrmCoefficients

    ''' <summary>
    ''' Fills the form from a calibration record: each of the seven coefficient series (a to f and
    ''' t), indexed 0 to 4, goes into its matching text editor, and then the two caption labels are
    ''' set; nothing is read back from the editors here.
    ''' </summary>
    Friend Sub DisplayCoefficients(ByVal Coefficients As CalibrationCoeffients_Type)
        ' Plain ToString uses the current culture, so the decimal separator and the number of
        ' digits shown follow the machine's regional settings.
        tedit_a0.Text = Coefficients.a0.ToString
        tedit_a1.Text = Coefficients.a1.ToString
        tedit_a2.Text = Coefficients.a2.ToString
        tedit_a3.Text = Coefficients.a3.ToString
        tedit_a4.Text = Coefficients.a4.ToString

        tedit_b0.Text = Coefficients.b0.ToString
        tedit_b1.Text = Coefficients.b1.ToString
        tedit_b2.Text = Coefficients.b2.ToString
        tedit_b3.Text = Coefficients.b3.ToString
        tedit_b4.Text = Coefficients.b4.ToString

        tedit_c0.Text = Coefficients.c0.ToString
        tedit_c1.Text = Coefficients.c1.ToString
        tedit_c2.Text = Coefficients.c2.ToString
        tedit_c3.Text = Coefficients.c3.ToString
        tedit_c4.Text = Coefficients.c4.ToString

        tedit_d0.Text = Coefficients.d0.ToString
        tedit_d1.Text = Coefficients.d1.ToString
        tedit_d2.Text = Coefficients.d2.ToString
        tedit_d3.Text = Coefficients.d3.ToString
        tedit_d4.Text = Coefficients.d4.ToString

        tedit_e0.Text = Coefficients.e0.ToString
        tedit_e1.Text = Coefficients.e1.ToString
        tedit_e2.Text = Coefficients.e2.ToString
        tedit_e3.Text = Coefficients.e3.ToString
        tedit_e4.Text = Coefficients.e4.ToString

        tedit_f0.Text = Coefficients.f0.ToString
        tedit_f1.Text = Coefficients.f1.ToString
        tedit_f2.Text = Coefficients.f2.ToString
        tedit_f3.Text = Coefficients.f3.ToString
        tedit_f4.Text = Coefficients.f4.ToString

        tedit_t0.Text = Coefficients.t0.ToString
        tedit_t1.Text = Coefficients.t1.ToString
        tedit_t2.Text = Coefficients.t2.ToString
        tedit_t3.Text = Coefficients.t3.ToString
        tedit_t4.Text = Coefficients.t4.ToString

        ' The yyyy-MMM-dd pattern gives a four-digit year, the culture's abbreviated month name
        ' and a two-digit day.
        lcCalibrationDate.Text = String.Format("Calibration Date: {0:yyyy-MMM-dd}", Coefficients.CalibrationDate)
        ' The custom format 0 shows no decimal places, so a fractional version such as 2.6 would
        ' appear as 3.
        lcHeaderVersion.Text = String.Format("Header Version: {0:0}", Coefficients.CoefficientHeaderVersion)


    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        ' Hide only makes the form invisible and does not dispose it, so the same instance can be
        ' filled by DisplayCoefficients and shown again.
        Me.Hide()
    End Sub
End Class
