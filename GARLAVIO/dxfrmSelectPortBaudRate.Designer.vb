<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmSelectPortBaudRate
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmSelectPortBaudRate))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.sbtnTest = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.lbcPorts = New DevExpress.XtraEditors.ListBoxControl()
        Me.lcInstructions = New DevExpress.XtraEditors.LabelControl()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.lbcBaudRates = New DevExpress.XtraEditors.ListBoxControl()
        Me.lcBaudRateList = New DevExpress.XtraEditors.LabelControl()
        Me.picPort = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.lbcPorts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbcBaudRates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPort, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TableLayoutPanel1.Controls.Add(Me.sbtnTest, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.sbtnOK, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.sbtnCancel, 4, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 243)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(438, 29)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'sbtnTest
        '
        Me.sbtnTest.Enabled = False
        Me.sbtnTest.Location = New System.Drawing.Point(3, 3)
        Me.sbtnTest.Name = "sbtnTest"
        Me.sbtnTest.Size = New System.Drawing.Size(67, 23)
        Me.sbtnTest.TabIndex = 0
        Me.sbtnTest.Text = "Test"
        '
        'sbtnOK
        '
        Me.sbtnOK.Enabled = False
        Me.sbtnOK.Location = New System.Drawing.Point(368, 3)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(67, 23)
        Me.sbtnOK.TabIndex = 1
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(295, 3)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(67, 23)
        Me.sbtnCancel.TabIndex = 2
        Me.sbtnCancel.Text = "Cancel"
        '
        'lbcPorts
        '
        Me.lbcPorts.Location = New System.Drawing.Point(176, 60)
        Me.lbcPorts.Name = "lbcPorts"
        Me.lbcPorts.Size = New System.Drawing.Size(160, 165)
        Me.lbcPorts.TabIndex = 0
        '
        'lcInstructions
        '
        Me.lcInstructions.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcInstructions.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lcInstructions.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lcInstructions.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcInstructions.Location = New System.Drawing.Point(176, 12)
        Me.lcInstructions.Name = "lcInstructions"
        Me.lcInstructions.Size = New System.Drawing.Size(274, 32)
        Me.lcInstructions.TabIndex = 4
        Me.lcInstructions.Text = "Please select the (virtual) COM port that your S2S Bluetooth dongle is connected " & _
            "to:"
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 230400
        Me.SerialPort1.Handshake = System.IO.Ports.Handshake.RequestToSend
        '
        'lbcBaudRates
        '
        Me.lbcBaudRates.Items.AddRange(New Object() {"921600", "460800", "230400", "115200", "57600", "38400", "19200", "14400", "9600", "7200", "4800", "2400", "1800", "1200", "600", "300"})
        Me.lbcBaudRates.Location = New System.Drawing.Point(342, 89)
        Me.lbcBaudRates.Name = "lbcBaudRates"
        Me.lbcBaudRates.Size = New System.Drawing.Size(108, 136)
        Me.lbcBaudRates.TabIndex = 1
        '
        'lcBaudRateList
        '
        Me.lcBaudRateList.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcBaudRateList.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lcBaudRateList.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lcBaudRateList.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcBaudRateList.Location = New System.Drawing.Point(342, 60)
        Me.lcBaudRateList.Name = "lcBaudRateList"
        Me.lcBaudRateList.Size = New System.Drawing.Size(108, 23)
        Me.lcBaudRateList.TabIndex = 6
        Me.lcBaudRateList.Text = "Baud Rate:"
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
        'dxfrmSelectPortBaudRate
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(462, 284)
        Me.ControlBox = False
        Me.Controls.Add(Me.lcBaudRateList)
        Me.Controls.Add(Me.lbcBaudRates)
        Me.Controls.Add(Me.lcInstructions)
        Me.Controls.Add(Me.picPort)
        Me.Controls.Add(Me.lbcPorts)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmSelectPortBaudRate"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Communications Port and Baud Rate"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.lbcPorts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbcBaudRates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lbcPorts As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents picPort As System.Windows.Forms.PictureBox
    Friend WithEvents lcInstructions As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnTest As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents lbcBaudRates As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lcBaudRateList As DevExpress.XtraEditors.LabelControl

End Class
