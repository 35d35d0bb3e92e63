<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmTestDongle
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmTestDongle))
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.picPort = New System.Windows.Forms.PictureBox()
        Me.pcShowTesting = New DevExpress.XtraEditors.PanelControl()
        Me.lcCurrentTask = New DevExpress.XtraEditors.LabelControl()
        Me.pbcActivityProgress = New DevExpress.XtraEditors.ProgressBarControl()
        Me.meditActivity = New DevExpress.XtraEditors.MemoEdit()
        Me.lbcBaudRates = New DevExpress.XtraEditors.ListBoxControl()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.sbtnCommenceTesting = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.lcInstructions = New DevExpress.XtraEditors.LabelControl()
        Me.lbcPorts = New DevExpress.XtraEditors.ListBoxControl()
        CType(Me.picPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcShowTesting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcShowTesting.SuspendLayout()
        CType(Me.pbcActivityProgress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meditActivity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbcBaudRates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.lbcPorts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'pcShowTesting
        '
        Me.pcShowTesting.Controls.Add(Me.lcCurrentTask)
        Me.pcShowTesting.Controls.Add(Me.pbcActivityProgress)
        Me.pcShowTesting.Controls.Add(Me.meditActivity)
        Me.pcShowTesting.Controls.Add(Me.lbcBaudRates)
        Me.pcShowTesting.Location = New System.Drawing.Point(173, 12)
        Me.pcShowTesting.Name = "pcShowTesting"
        Me.pcShowTesting.Size = New System.Drawing.Size(277, 214)
        Me.pcShowTesting.TabIndex = 1
        Me.pcShowTesting.Visible = False
        '
        'lcCurrentTask
        '
        Me.lcCurrentTask.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcCurrentTask.Location = New System.Drawing.Point(9, 191)
        Me.lcCurrentTask.Name = "lcCurrentTask"
        Me.lcCurrentTask.Size = New System.Drawing.Size(262, 13)
        Me.lcCurrentTask.TabIndex = 2
        Me.lcCurrentTask.Text = "Testing..."
        '
        'pbcActivityProgress
        '
        Me.pbcActivityProgress.Location = New System.Drawing.Point(9, 166)
        Me.pbcActivityProgress.Name = "pbcActivityProgress"
        Me.pbcActivityProgress.Properties.DisplayFormat.FormatString = "{0:0}%"
        Me.pbcActivityProgress.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.pbcActivityProgress.Properties.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.pbcActivityProgress.Properties.ReadOnly = True
        Me.pbcActivityProgress.Properties.ShowTitle = True
        Me.pbcActivityProgress.Size = New System.Drawing.Size(262, 19)
        Me.pbcActivityProgress.TabIndex = 1
        '
        'meditActivity
        '
        Me.meditActivity.EditValue = ""
        Me.meditActivity.Location = New System.Drawing.Point(9, 5)
        Me.meditActivity.Name = "meditActivity"
        Me.meditActivity.Size = New System.Drawing.Size(262, 151)
        Me.meditActivity.TabIndex = 0
        '
        'lbcBaudRates
        '
        Me.lbcBaudRates.Items.AddRange(New Object() {"921600", "460800", "230400", "115200", "57600", "38400", "19200", "14400", "9600", "7200", "4800", "2400", "1800", "1200", "600", "300"})
        Me.lbcBaudRates.Location = New System.Drawing.Point(163, 64)
        Me.lbcBaudRates.Name = "lbcBaudRates"
        Me.lbcBaudRates.Size = New System.Drawing.Size(108, 136)
        Me.lbcBaudRates.TabIndex = 16
        Me.lbcBaudRates.Visible = False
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
        Me.TableLayoutPanel1.Controls.Add(Me.sbtnCommenceTesting, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.sbtnCancel, 5, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 243)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(438, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'sbtnCommenceTesting
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.sbtnCommenceTesting, 2)
        Me.sbtnCommenceTesting.Location = New System.Drawing.Point(3, 3)
        Me.sbtnCommenceTesting.Name = "sbtnCommenceTesting"
        Me.sbtnCommenceTesting.Size = New System.Drawing.Size(140, 23)
        Me.sbtnCommenceTesting.TabIndex = 0
        Me.sbtnCommenceTesting.Text = "Commence Testing"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(368, 3)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(67, 23)
        Me.sbtnCancel.TabIndex = 1
        Me.sbtnCancel.Text = "Cancel"
        '
        'lcInstructions
        '
        Me.lcInstructions.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcInstructions.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lcInstructions.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lcInstructions.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcInstructions.Location = New System.Drawing.Point(173, 12)
        Me.lcInstructions.Name = "lcInstructions"
        Me.lcInstructions.Size = New System.Drawing.Size(274, 160)
        Me.lcInstructions.TabIndex = 17
        Me.lcInstructions.Text = resources.GetString("lcInstructions.Text")
        '
        'lbcPorts
        '
        Me.lbcPorts.Location = New System.Drawing.Point(179, 62)
        Me.lbcPorts.Name = "lbcPorts"
        Me.lbcPorts.Size = New System.Drawing.Size(151, 150)
        Me.lbcPorts.TabIndex = 15
        Me.lbcPorts.Visible = False
        '
        'dxfrmTestDongle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(462, 284)
        Me.ControlBox = False
        Me.Controls.Add(Me.pcShowTesting)
        Me.Controls.Add(Me.lcInstructions)
        Me.Controls.Add(Me.lbcPorts)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.picPort)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmTestDongle"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Test Dongle"
        CType(Me.picPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcShowTesting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcShowTesting.ResumeLayout(False)
        CType(Me.pbcActivityProgress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meditActivity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbcBaudRates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.lbcPorts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picPort As System.Windows.Forms.PictureBox
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents pcShowTesting As DevExpress.XtraEditors.PanelControl
    Friend WithEvents meditActivity As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents lcCurrentTask As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pbcActivityProgress As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCommenceTesting As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lbcBaudRates As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lcInstructions As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbcPorts As DevExpress.XtraEditors.ListBoxControl
End Class
