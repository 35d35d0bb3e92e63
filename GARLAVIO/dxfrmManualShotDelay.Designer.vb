<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmManualShotDelay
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmManualShotDelay))
        Me.sbtnAbort = New DevExpress.XtraEditors.SimpleButton
        Me.gaugeTimeLeft = New DevExpress.XtraGauges.Win.GaugeControl
        Me.DigitalGaugeTimeLeft = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge
        Me.DigitalBackgroundLayerComponent5 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
        Me.LabelComponent1 = New DevExpress.XtraGauges.Win.Base.LabelComponent
        Me.DigitalBackgroundLayerComponent1 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
        Me.DigitalBackgroundLayerComponent2 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
        Me.DigitalBackgroundLayerComponent3 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
        Me.DigitalBackgroundLayerComponent4 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
        CType(Me.DigitalGaugeTimeLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalBackgroundLayerComponent5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalBackgroundLayerComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalBackgroundLayerComponent2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalBackgroundLayerComponent3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalBackgroundLayerComponent4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sbtnAbort
        '
        Me.sbtnAbort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnAbort.Cursor = System.Windows.Forms.Cursors.Hand
        Me.sbtnAbort.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnAbort.Location = New System.Drawing.Point(328, 543)
        Me.sbtnAbort.Name = "sbtnAbort"
        Me.sbtnAbort.Size = New System.Drawing.Size(143, 23)
        Me.sbtnAbort.TabIndex = 6
        Me.sbtnAbort.TabStop = False
        Me.sbtnAbort.Text = "Abort Shot"
        '
        'gaugeTimeLeft
        '
        Me.gaugeTimeLeft.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gaugeTimeLeft.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.DigitalGaugeTimeLeft})
        Me.gaugeTimeLeft.Location = New System.Drawing.Point(12, 12)
        Me.gaugeTimeLeft.Name = "gaugeTimeLeft"
        Me.gaugeTimeLeft.Size = New System.Drawing.Size(772, 525)
        Me.gaugeTimeLeft.TabIndex = 0
        Me.gaugeTimeLeft.TabStop = False
        '
        'DigitalGaugeTimeLeft
        '
        Me.DigitalGaugeTimeLeft.AppearanceOff.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#20E0E0E0")
        Me.DigitalGaugeTimeLeft.AppearanceOn.BorderBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Gray")
        Me.DigitalGaugeTimeLeft.AppearanceOn.BorderWidth = 1.0!
        Me.DigitalGaugeTimeLeft.AppearanceOn.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Red")
        Me.DigitalGaugeTimeLeft.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent5})
        Me.DigitalGaugeTimeLeft.Bounds = New System.Drawing.Rectangle(6, 6, 760, 513)
        Me.DigitalGaugeTimeLeft.DigitCount = 2
        Me.DigitalGaugeTimeLeft.DisplayMode = CType(0, DevExpress.XtraGauges.Core.Model.DigitalGaugeDisplayMode)
        Me.DigitalGaugeTimeLeft.Labels.AddRange(New DevExpress.XtraGauges.Win.Base.LabelComponent() {Me.LabelComponent1})
        Me.DigitalGaugeTimeLeft.Name = "DigitalGaugeTimeLeft"
        Me.DigitalGaugeTimeLeft.Text = "25"
        '
        'DigitalBackgroundLayerComponent5
        '
        Me.DigitalBackgroundLayerComponent5.BottomRight = New DevExpress.XtraGauges.Core.Base.PointF2D(112.55!, 106.075!)
        Me.DigitalBackgroundLayerComponent5.Name = "digitalBackgroundLayerComponent13"
        Me.DigitalBackgroundLayerComponent5.ShapeType = CType(13, DevExpress.XtraGauges.Core.Model.DigitalBackgroundShapeSetType)
        Me.DigitalBackgroundLayerComponent5.TopLeft = New DevExpress.XtraGauges.Core.Base.PointF2D(20.0!, 0.0!)
        Me.DigitalBackgroundLayerComponent5.ZOrder = 1000
        '
        'LabelComponent1
        '
        Me.LabelComponent1.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.LabelComponent1.Name = "DigitalGaugeTimeLeft_Label1"
        Me.LabelComponent1.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(165.0!, -33.0!)
        Me.LabelComponent1.Size = New System.Drawing.SizeF(250.0!, 25.0!)
        Me.LabelComponent1.Text = "Seconds Remaining"
        Me.LabelComponent1.ZOrder = -1001
        '
        'DigitalBackgroundLayerComponent1
        '
        Me.DigitalBackgroundLayerComponent1.BottomRight = New DevExpress.XtraGauges.Core.Base.PointF2D(451.6625!, 99.9625!)
        Me.DigitalBackgroundLayerComponent1.Name = "digitalBackgroundLayerComponent7"
        Me.DigitalBackgroundLayerComponent1.ShapeType = CType(7, DevExpress.XtraGauges.Core.Model.DigitalBackgroundShapeSetType)
        Me.DigitalBackgroundLayerComponent1.TopLeft = New DevExpress.XtraGauges.Core.Base.PointF2D(20.0!, 0.0!)
        Me.DigitalBackgroundLayerComponent1.ZOrder = 1000
        '
        'DigitalBackgroundLayerComponent2
        '
        Me.DigitalBackgroundLayerComponent2.BottomRight = New DevExpress.XtraGauges.Core.Base.PointF2D(403.7!, 99.9625!)
        Me.DigitalBackgroundLayerComponent2.Name = "b1"
        Me.DigitalBackgroundLayerComponent2.ShapeType = CType(2, DevExpress.XtraGauges.Core.Model.DigitalBackgroundShapeSetType)
        Me.DigitalBackgroundLayerComponent2.TopLeft = New DevExpress.XtraGauges.Core.Base.PointF2D(20.0!, 0.0!)
        Me.DigitalBackgroundLayerComponent2.ZOrder = 1000
        '
        'DigitalBackgroundLayerComponent3
        '
        Me.DigitalBackgroundLayerComponent3.BottomRight = New DevExpress.XtraGauges.Core.Base.PointF2D(451.6625!, 99.9625!)
        Me.DigitalBackgroundLayerComponent3.Name = "digitalBackgroundLayerComponent7"
        Me.DigitalBackgroundLayerComponent3.ShapeType = CType(7, DevExpress.XtraGauges.Core.Model.DigitalBackgroundShapeSetType)
        Me.DigitalBackgroundLayerComponent3.TopLeft = New DevExpress.XtraGauges.Core.Base.PointF2D(20.0!, 0.0!)
        Me.DigitalBackgroundLayerComponent3.ZOrder = 1000
        '
        'DigitalBackgroundLayerComponent4
        '
        Me.DigitalBackgroundLayerComponent4.BottomRight = New DevExpress.XtraGauges.Core.Base.PointF2D(499.625!, 99.9625!)
        Me.DigitalBackgroundLayerComponent4.Name = "b1"
        Me.DigitalBackgroundLayerComponent4.ShapeType = CType(2, DevExpress.XtraGauges.Core.Model.DigitalBackgroundShapeSetType)
        Me.DigitalBackgroundLayerComponent4.TopLeft = New DevExpress.XtraGauges.Core.Base.PointF2D(20.0!, 0.0!)
        Me.DigitalBackgroundLayerComponent4.ZOrder = 1000
        '
        'dxfrmManualShotDelay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 550)
        Me.ControlBox = False
        Me.Controls.Add(Me.gaugeTimeLeft)
        Me.Controls.Add(Me.sbtnAbort)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(792, 552)
        Me.Name = "dxfrmManualShotDelay"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DigitalGaugeTimeLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalBackgroundLayerComponent5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalBackgroundLayerComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalBackgroundLayerComponent2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalBackgroundLayerComponent3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalBackgroundLayerComponent4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sbtnAbort As DevExpress.XtraEditors.SimpleButton
    Private WithEvents DigitalBackgroundLayerComponent1 As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
    Private WithEvents DigitalBackgroundLayerComponent2 As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
    Private WithEvents DigitalBackgroundLayerComponent3 As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
    Private WithEvents DigitalBackgroundLayerComponent4 As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
    Friend WithEvents gaugeTimeLeft As DevExpress.XtraGauges.Win.GaugeControl
    Friend WithEvents DigitalGaugeTimeLeft As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge
    Private WithEvents DigitalBackgroundLayerComponent5 As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
    Private WithEvents LabelComponent1 As DevExpress.XtraGauges.Win.Base.LabelComponent
End Class
