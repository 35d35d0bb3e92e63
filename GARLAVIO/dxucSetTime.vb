' Sets a device's clock over a serial port handed in by the caller. The user either picks a time
' or checks synchronize to use the PC clock. Clicking Go builds a set-time command, sends it
' through GetPacket with per-command timing settings, and reports the outcome in a message box.
' The chosen time is saved to the DeviceClockTime setting only on the branch that reports success.
Imports System
Imports System.IO.Ports
Imports Microsoft.Win32
Imports System.Windows.Forms
Public Class dxucSetTime
    Private ConnectedSerialPort As SerialPort
    Private StatusInfo As SetTimeResponse_Type = Nothing


    Public Sub New(ByRef thisSerialPort As SerialPort)
        InitializeComponent()
        ConnectedSerialPort = thisSerialPort
        ' The editor starts at the PC's current time, so pressing Go without editing sends the
        ' present moment.
        Me.DateEditDevice.DateTime = Now
    End Sub

    ''' <summary>
    ''' The editor is hidden while synchronizing because Go replaces its value with Now at click
    ''' time.
    ''' </summary>
    Private Sub chkeditSynchronize_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkeditSynchronize.CheckStateChanged
        Select Case chkeditSynchronize.CheckState
            Case CheckState.Checked
                DateEditDevice.Visible = False
            Case Else
                DateEditDevice.Visible = True
        End Select
    End Sub

    Private Sub sbtnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnGo.Click
        Dim C As SetTimeCommand_Type = Nothing
        Dim CheckSum As UShort
        Dim L As UShort
        Dim Err As String
        Dim BadPacket As Boolean

        If chkeditSynchronize.CheckState = CheckState.Checked Then
            Me.DateEditDevice.DateTime = Now
        Else
            ' A manual time beyond the editor's MaxValue is clamped to it before sending; no lower
            ' bound is checked here.
            If Me.DateEditDevice.DateTime > Me.DateEditDevice.Properties.MaxValue Then
                Me.DateEditDevice.DateTime = Me.DateEditDevice.Properties.MaxValue
            End If
        End If

        Init_SetTimeCommand(C, Me.DateEditDevice.DateTime)

        StatusInfo.SentPacket = ToBytes_SetTimeCommand(C, True)

        BadPacket = False
        Err = ""
        ' The timeout, attempt and pause values all come from per-command settings.
        StatusInfo.ReceivedPacket = GetPacket(ConnectedSerialPort, My.Settings.TOMS_SetTime, CUShort(My.Settings.TA_SetTime), My.Settings.PBMS_SetTime, My.Settings.PAMS_SetTime, BadPacket, Err, StatusInfo.SentPacket, CheckSum, L)
        ' Only a True BadPacket leads to parsing, saving and the success message; False shows Err
        ' as a warning.
        If BadPacket = True Then
            'NOTE: COMMAND STILL SUCCEEDS, EVEN THOUGH THERE WAS A TIMEOUT ISSUE WITH THE RESPONSE PACKET
            StatusInfo = Parse_SetTimeCommand(StatusInfo.SentPacket, StatusInfo.ReceivedPacket, C.CRC, CheckSum, L)
            BadPacket = True

            My.Settings.DeviceClockTime = Me.DateEditDevice.DateTime

            DevExpress.XtraEditors.XtraMessageBox.Show(Me.DateEditDevice.DateTime.ToString, "Device Clock Set", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            BadPacket = False
            DevExpress.XtraEditors.XtraMessageBox.Show(Err, "Unable to Set Device Clock!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

End Class
