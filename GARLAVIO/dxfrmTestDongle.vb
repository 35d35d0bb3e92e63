' Scans serial ports for a dongle by trying each listed port with each listed baud rate. Load
' fills the port list, and the commence handler loops over every port and baud pair, passing
' SerialPort1 to InitializeCommPort and then DetectDongle. It logs each pair where detection
' returns True and advances a progress bar. While a scan runs, Cancel only clears boolTesting, and
' the DoEvents calls let that click be handled so the loop stops at its next check.
Imports DevExpress.XtraEditors
Public Class dxfrmTestDongle
    ''' <summary>
    ''' True only while the scan loop runs, and Cancel reads it to decide between closing the form
    ''' and stopping the scan.
    ''' </summary>
    Dim boolTesting As Boolean = False

    Private Sub dxfrmTestDongle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Add in ports
        lbcPorts.Items.Clear()
        Dim intNumContainers As Integer = IO.Ports.SerialPort.GetPortNames.Length

        ' Adds ports in reverse order of GetPortNames, so COM1, COM3 appear as COM3, COM1.
        For i As Integer = intNumContainers - 1 To 0 Step -1
            lbcPorts.Items.Add(IO.Ports.SerialPort.GetPortNames()(i))
        Next

        ' Leaves no port selected, because the scan uses every listed port whatever the selection.
        lbcPorts.SelectedIndex = -1

    End Sub

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click

        If boolTesting = False Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Else
            ' The pair already being tested finishes first; both loops exit at their next flag
            ' check.
            boolTesting = False
        End If

    End Sub

    Private Sub sbtnCommenceTesting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCommenceTesting.Click
        sbtnCommenceTesting.Enabled = False
        boolTesting = True

        lcInstructions.Visible = False
        pcShowTesting.Visible = True

        Dim intNumPorts As Int16
        Dim intNumBaudRates As Int16
        Dim intTotalNumTests As Int16
        Dim intFound As Int16

        intNumPorts = (lbcPorts.Items.Count)
        intNumBaudRates = (lbcBaudRates.Items.Count)

        ' For example, 3 ports and 4 baud rates give 12 tests. With no ports or no baud rates the
        ' scan is skipped and only the Cancel caption changes.
        intTotalNumTests = intNumPorts * intNumBaudRates
        intFound = 0
        If intTotalNumTests >= 1 Then
            meditActivity.Visible = True
            pbcActivityProgress.Visible = True
            lcCurrentTask.Visible = True


            ' Repaints the newly shown controls before the blocking scan starts.
            Application.DoEvents()


            pbcActivityProgress.Properties.Minimum = 0
            meditActivity.Text = ""

            pbcActivityProgress.Properties.Maximum = intTotalNumTests
            pbcActivityProgress.Position = 0

            For intPort As Int16 = 0 To intNumPorts - 1
                If boolTesting = False Then Exit For
                For intBaud As Int16 = 0 To intNumBaudRates - 1
                    If boolTesting = False Then Exit For
                    Me.lcCurrentTask.Text = "Testing " & lbcPorts.Items(intPort) & " using Baud Rate = " & lbcBaudRates.Items(intBaud) & "..."

                    'Try to initialize
                    InitializeCommPort(SerialPort1, lbcPorts.Items(intPort), lbcBaudRates.Items(intBaud))

                    'Now check for dongle 
                    If DetectDongle(SerialPort1, lbcPorts.Items(intPort), lbcBaudRates.Items(intBaud)) = True Then
                        meditActivity.Text += lbcPorts.Items(intPort) & " @ " & lbcBaudRates.Items(intBaud) & " - found!" & vbCrLf & vbCrLf
                        intFound += 1
                    End If

                    ' Counts the pairs completed so far: with 4 baud rates, port index 1 and baud
                    ' index 2 give 1*4+3 = 7 of 12.
                    Me.pbcActivityProgress.Position = (intPort * intNumBaudRates) + (intBaud + 1)
                    Application.DoEvents()
                Next

            Next

            Me.lcCurrentTask.Text = "Done!"
            If intFound > 0 Then
                XtraMessageBox.Show(intFound.ToString & " S2S Buetooth Dongle(s) was/were found.", "Dongle(s) Found.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                XtraMessageBox.Show("No S2S Bluetooth Dongles were detected at any of the available COM ports using any of the available Baud Rate settings!", "No dongles detected!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End If
        ' boolTesting is now False, so clicking the relabelled button closes the form with a
        ' Cancel result.
        sbtnCancel.Text = "OK"
        boolTesting = False
    End Sub
End Class
