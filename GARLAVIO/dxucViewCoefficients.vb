' Reads a set of calibration coefficients from a device over a serial port and shows them on a
' user control. The constructor keeps the port it is given. Each press of the Go button reads the
' coefficients through that port. It then fills seven rows of five values, plus the block, date
' and header labels.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports System.IO.Ports

Public Class dxucViewCoefficients

    Private ConnectedSerialPort As SerialPort
    Private StatusInfo As modSetTime.SetTimeResponse_Type

    Sub New(ByRef thisSerialPort As SerialPort)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The port is only stored here, and nothing in this control opens or closes it, so it must
        ' be ready before Go is pressed.
        ConnectedSerialPort = thisSerialPort

    End Sub

    Private Sub sbtnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnGo.Click

        Dim Coeffs As modCoefficients.CalibrationCoeffients_Type
        ' BlockID starts at zero and is handed to GetCoefficients, and the label shows whatever
        ' value it holds after that call.
        Dim BlockID As UInt16

        Coeffs = modCoefficients.GetCoefficients(ConnectedSerialPort, BlockID)

        With Coeffs
            tedit_a0.Text = .a0.ToString()
            tedit_a1.Text = .a1.ToString()
            tedit_a2.Text = .a2.ToString()
            tedit_a3.Text = .a3.ToString()
            tedit_a4.Text = .a4.ToString()

            tedit_b0.Text = .b0.ToString()
            tedit_b1.Text = .b1.ToString()
            tedit_b2.Text = .b2.ToString()
            tedit_b3.Text = .b3.ToString()
            tedit_b4.Text = .b4.ToString()

            tedit_c0.Text = .c0.ToString()
            tedit_c1.Text = .c1.ToString()
            tedit_c2.Text = .c2.ToString()
            tedit_c3.Text = .c3.ToString()
            tedit_c4.Text = .c4.ToString()

            tedit_d0.Text = .d0.ToString()
            tedit_d1.Text = .d1.ToString()
            tedit_d2.Text = .d2.ToString()
            tedit_d3.Text = .d3.ToString()
            tedit_d4.Text = .d4.ToString()

            tedit_e0.Text = .e0.ToString()
            tedit_e1.Text = .e1.ToString()
            tedit_e2.Text = .e2.ToString()
            tedit_e3.Text = .e3.ToString()
            tedit_e4.Text = .e4.ToString()

            tedit_f0.Text = .f0.ToString()
            tedit_f1.Text = .f1.ToString()
            tedit_f2.Text = .f2.ToString()
            tedit_f3.Text = .f3.ToString()
            tedit_f4.Text = .f4.ToString()

            tedit_t0.Text = .t0.ToString()
            tedit_t1.Text = .t1.ToString()
            tedit_t2.Text = .t2.ToString()
            tedit_t3.Text = .t3.ToString()
            tedit_t4.Text = .t4.ToString()

            ' The ###,##0 pattern adds group separators and always shows at least one digit, so
            ' 1234 appears as 1,234 under a comma-separator culture and 0 appears as 0.
            lcBlockID.Text = String.Format("Block ID: [{0:###,##0}]", BlockID)
            lcCalibrationDate.Text = String.Format("Calibration Date: {0:yyyy-MMM-dd}", .CalibrationDate)
            lcHeaderVersion.Text = String.Format("Header Version: {0:0}", .CoefficientHeaderVersion)
        End With

    End Sub

End Class
