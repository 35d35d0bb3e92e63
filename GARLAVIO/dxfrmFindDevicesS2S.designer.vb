<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmFindDevicesS2S
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmFindDevicesS2S))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.lcBluetoothAddress = New DevExpress.XtraEditors.LabelControl
        Me.lcRadioName = New DevExpress.XtraEditors.LabelControl
        Me.sbtnScan = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.picPort = New System.Windows.Forms.PictureBox
        Me.ceUseCOD = New DevExpress.XtraEditors.CheckEdit
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.lcScanWindow = New DevExpress.XtraEditors.LabelControl
        Me.seditScanSeconds = New DevExpress.XtraEditors.SpinEdit
        Me.meditSerialPortData = New DevExpress.XtraEditors.MemoEdit
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.picPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceUseCOD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditScanSeconds.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meditSerialPortData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.Controls.Add(Me.lcBluetoothAddress, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lcRadioName, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.sbtnScan, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.sbtnCancel, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.sbtnOK, 5, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 331)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(549, 29)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'lcBluetoothAddress
        '
        Me.lcBluetoothAddress.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel1.SetColumnSpan(Me.lcBluetoothAddress, 2)
        Me.lcBluetoothAddress.Location = New System.Drawing.Point(227, 8)
        Me.lcBluetoothAddress.Name = "lcBluetoothAddress"
        Me.lcBluetoothAddress.Size = New System.Drawing.Size(92, 13)
        Me.lcBluetoothAddress.TabIndex = 11
        Me.lcBluetoothAddress.Text = "lcBluetoothAddress"
        '
        'lcRadioName
        '
        Me.lcRadioName.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lcRadioName.Location = New System.Drawing.Point(106, 8)
        Me.lcRadioName.Name = "lcRadioName"
        Me.lcRadioName.Size = New System.Drawing.Size(61, 13)
        Me.lcRadioName.TabIndex = 10
        Me.lcRadioName.Text = "lcRadioName"
        '
        'sbtnScan
        '
        Me.sbtnScan.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.sbtnScan.Location = New System.Drawing.Point(3, 3)
        Me.sbtnScan.Name = "sbtnScan"
        Me.sbtnScan.Size = New System.Drawing.Size(67, 23)
        Me.sbtnScan.TabIndex = 0
        Me.sbtnScan.Text = "Scan"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(385, 3)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(67, 23)
        Me.sbtnCancel.TabIndex = 2
        Me.sbtnCancel.Text = "Cancel"
        '
        'sbtnOK
        '
        Me.sbtnOK.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.sbtnOK.Enabled = False
        Me.sbtnOK.Location = New System.Drawing.Point(479, 3)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(67, 23)
        Me.sbtnOK.TabIndex = 1
        Me.sbtnOK.Text = "OK"
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 230400
        Me.SerialPort1.Handshake = System.IO.Ports.Handshake.RequestToSend
        '
        'picPort
        '
        Me.picPort.Image = CType(resources.GetObject("picPort.Image"), System.Drawing.Image)
        Me.picPort.Location = New System.Drawing.Point(12, 12)
        Me.picPort.Name = "picPort"
        Me.picPort.Size = New System.Drawing.Size(128, 128)
        Me.picPort.TabIndex = 3
        Me.picPort.TabStop = False
        '
        'ceUseCOD
        '
        Me.ceUseCOD.Location = New System.Drawing.Point(174, 12)
        Me.ceUseCOD.Name = "ceUseCOD"
        Me.ceUseCOD.Properties.Caption = "Use C(lass) O(f) D(evice) code = 081F00 to filter devices"
        Me.ceUseCOD.Size = New System.Drawing.Size(384, 19)
        Me.ceUseCOD.TabIndex = 7
        '
        'GridControl1
        '
        Me.GridControl1.Location = New System.Drawing.Point(176, 86)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(382, 233)
        Me.GridControl1.TabIndex = 8
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.AllowCellMerge = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowForFocusedRow
        '
        'lcScanWindow
        '
        Me.lcScanWindow.Location = New System.Drawing.Point(176, 50)
        Me.lcScanWindow.Name = "lcScanWindow"
        Me.lcScanWindow.Size = New System.Drawing.Size(102, 13)
        Me.lcScanWindow.TabIndex = 9
        Me.lcScanWindow.Text = "Scan Time (seconds):"
        '
        'seditScanSeconds
        '
        Me.seditScanSeconds.EditValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.seditScanSeconds.Location = New System.Drawing.Point(284, 47)
        Me.seditScanSeconds.Name = "seditScanSeconds"
        Me.seditScanSeconds.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.seditScanSeconds.Properties.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.seditScanSeconds.Properties.MaxLength = 2
        Me.seditScanSeconds.Properties.MaxValue = New Decimal(New Integer() {60, 0, 0, 0})
        Me.seditScanSeconds.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.seditScanSeconds.Size = New System.Drawing.Size(100, 20)
        Me.seditScanSeconds.TabIndex = 10
        '
        'meditSerialPortData
        '
        Me.meditSerialPortData.Location = New System.Drawing.Point(12, 169)
        Me.meditSerialPortData.Name = "meditSerialPortData"
        Me.meditSerialPortData.Size = New System.Drawing.Size(158, 150)
        Me.meditSerialPortData.TabIndex = 11
        Me.meditSerialPortData.Visible = False
        '
        'dxfrmFindDevicesS2S
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(572, 372)
        Me.ControlBox = False
        Me.Controls.Add(Me.meditSerialPortData)
        Me.Controls.Add(Me.seditScanSeconds)
        Me.Controls.Add(Me.lcScanWindow)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.ceUseCOD)
        Me.Controls.Add(Me.picPort)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmFindDevicesS2S"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scan for S2S Devices"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.picPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceUseCOD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditScanSeconds.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meditSerialPortData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picPort As System.Windows.Forms.PictureBox
    Friend WithEvents sbtnScan As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents ceUseCOD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lcScanWindow As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditScanSeconds As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents meditSerialPortData As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents lcBluetoothAddress As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcRadioName As DevExpress.XtraEditors.LabelControl
End Class
