' Shows a dialog for picking a serial port and baud rate, preselecting the values saved in
' My.Settings.CommPort and My.Settings.BaudRate. Selecting a port enables Test and OK, while both
' buttons check the baud rate themselves. Test prepares SerialPort1 through InitializeCommPort and
' reports whether DetectDongle succeeds. OK and Cancel only set DialogResult and close; the form
' writes nothing back to My.Settings.
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports System.IO.Ports

Public Class dxfrmSelectPortBaudRate
    Private Sub dxfrmSelectPortBaudRate_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim extent As Integer, index1 As Integer

        lbcPorts.Items.Clear()
        extent = SerialPort.GetPortNames().Length - 1

        ' Ports are listed in reverse of the order GetPortNames returns. With no ports, extent is
        ' -1, so both loops are skipped and no port is selected.
        For index = extent To 0 Step -1
            lbcPorts.Items.Add(SerialPort.GetPortNames()(index))
        Next index

        ' Changing SelectedIndex raises lbcPorts_SelectedIndexChanged, which sets whether Test and
        ' OK are enabled.
        lbcPorts.SelectedIndex = -1

        For index = extent To 0 Step -1
            If lbcPorts.Items(index) = My.Settings.CommPort.ToString Then
                lbcPorts.SelectedIndex = index
            ElseIf My.Settings.CommPort = "" And index = 0 Then
                lbcPorts.SelectedIndex = index
            End If
        Next

        lbcBaudRates.SelectedIndex = -1

        extent = lbcBaudRates.Items.Count

        For index1 = 0 To extent - 1
            If lbcBaudRates.Items(index1) = My.Settings.BaudRate Then
                lbcBaudRates.SelectedIndex = index1
            ElseIf My.Settings.BaudRate = "" And lbcBaudRates.Items(index1) = "230400" Then
                lbcBaudRates.SelectedIndex = index1
                Exit Sub
            End If
        Next

    End Sub

    Private Sub sbtnOK_Click(sender As System.Object, e As System.EventArgs) Handles sbtnOK.Click
        If lbcBaudRates.SelectedIndex < 0 Then
            XtraMessageBox.Show("Please select a Baud Rate setting.", "No Baud Rate selected", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub sbtnCancel_Click(sender As System.Object, e As System.EventArgs) Handles sbtnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub lbcPorts_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lbcPorts.SelectedIndexChanged
        If lbcPorts.SelectedIndex >= 0 Then
            sbtnTest.Enabled = True
            sbtnOK.Enabled = True
        Else
            sbtnTest.Enabled = False
            sbtnOK.Enabled = False
        End If
    End Sub

    Private Sub sbtnTest_Click(sender As System.Object, e As System.EventArgs) Handles sbtnTest.Click
        If lbcBaudRates.SelectedIndex < 0 Then
            XtraMessageBox.Show("Please select a Baud Rate setting.", "No Baud Rate selected", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The form stays disabled while the port is set up and probed, so no further clicks arrive
        ' before the result is shown.
        Me.Enabled = False
        InitializeCommPort(SerialPort1, lbcPorts.Items(lbcPorts.SelectedIndex), lbcBaudRates.Items(lbcBaudRates.SelectedIndex))
        If DetectDongle(SerialPort1, lbcPorts.Items(lbcPorts.SelectedIndex), lbcBaudRates.Items(lbcBaudRates.SelectedIndex)) = True Then
            XtraMessageBox.Show("An S2S Bluetooth Dongle was detected at the selected COM port using the selected Baud Rate setting.", "Success!", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            XtraMessageBox.Show("An S2S Bluetooth Dongle was NOT detected at the selected COM port using the selected Baud Rate setting!", "Unable to detect dongle!", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        Me.Enabled = True
    End Sub

End Class
