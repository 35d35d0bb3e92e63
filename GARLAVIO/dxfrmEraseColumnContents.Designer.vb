<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmEraseColumnContents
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmEraseColumnContents))
        Me.picPanel = New System.Windows.Forms.PictureBox
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.ceditStartOfData = New DevExpress.XtraEditors.CheckEdit
        Me.ceditFluidKick = New DevExpress.XtraEditors.CheckEdit
        Me.ceditTenCollarSpacingStart = New DevExpress.XtraEditors.CheckEdit
        Me.ceditTenCollarSpacingEnd = New DevExpress.XtraEditors.CheckEdit
        Me.ceditFixedCalliperCount = New DevExpress.XtraEditors.CheckEdit
        Me.ceditRollingCalliperCount = New DevExpress.XtraEditors.CheckEdit
        Me.ceditAcousticVelocityCount = New DevExpress.XtraEditors.CheckEdit
        Me.ceditManuallyEnteredCount = New DevExpress.XtraEditors.CheckEdit
        Me.ceditManuallyEnteredPressure = New DevExpress.XtraEditors.CheckEdit
        Me.ceditNotes = New DevExpress.XtraEditors.CheckEdit
        Me.ceditPeakBasedCount = New DevExpress.XtraEditors.CheckEdit
        Me.ceditEventBasedCount = New DevExpress.XtraEditors.CheckEdit
        Me.ceditEventLocation = New DevExpress.XtraEditors.CheckEdit
        Me.ceditEventName = New DevExpress.XtraEditors.CheckEdit
        Me.ceditEventDepth = New DevExpress.XtraEditors.CheckEdit
        Me.ceditEventJointCount = New DevExpress.XtraEditors.CheckEdit
        Me.ceditADDConfidenceLevel = New DevExpress.XtraEditors.CheckEdit
        Me.ceditADDSpreadUniformity = New DevExpress.XtraEditors.CheckEdit
        Me.ceditADDAverageHits = New DevExpress.XtraEditors.CheckEdit
        Me.ceditADDSpacingCoverage = New DevExpress.XtraEditors.CheckEdit
        Me.ceditADDCount = New DevExpress.XtraEditors.CheckEdit
        Me.ceditTubingPressure = New DevExpress.XtraEditors.CheckEdit
        Me.ceditStrokeLength = New DevExpress.XtraEditors.CheckEdit
        Me.ceditPumpingSpeed = New DevExpress.XtraEditors.CheckEdit
        Me.ceditPumpSpeed = New DevExpress.XtraEditors.CheckEdit
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditStartOfData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditFluidKick.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditTenCollarSpacingStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditTenCollarSpacingEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditFixedCalliperCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditRollingCalliperCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditAcousticVelocityCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditManuallyEnteredCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditManuallyEnteredPressure.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditPeakBasedCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditEventBasedCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditEventLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditEventName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditEventDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditEventJointCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditADDConfidenceLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditADDSpreadUniformity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditADDAverageHits.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditADDSpacingCoverage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditADDCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditTubingPressure.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditStrokeLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditPumpingSpeed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditPumpSpeed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picPanel
        '
        Me.picPanel.Image = CType(resources.GetObject("picPanel.Image"), System.Drawing.Image)
        Me.picPanel.Location = New System.Drawing.Point(12, 12)
        Me.picPanel.Name = "picPanel"
        Me.picPanel.Size = New System.Drawing.Size(128, 128)
        Me.picPanel.TabIndex = 12
        Me.picPanel.TabStop = False
        '
        'sbtnOK
        '
        Me.sbtnOK.Location = New System.Drawing.Point(707, 417)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 1
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(626, 417)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 0
        Me.sbtnCancel.Text = "Cancel"
        '
        'ceditStartOfData
        '
        Me.ceditStartOfData.Location = New System.Drawing.Point(164, 12)
        Me.ceditStartOfData.Name = "ceditStartOfData"
        Me.ceditStartOfData.Properties.Caption = "START OF DATA"
        Me.ceditStartOfData.Size = New System.Drawing.Size(187, 19)
        Me.ceditStartOfData.TabIndex = 2
        '
        'ceditFluidKick
        '
        Me.ceditFluidKick.Location = New System.Drawing.Point(164, 60)
        Me.ceditFluidKick.Name = "ceditFluidKick"
        Me.ceditFluidKick.Properties.Caption = "FLUID KICK"
        Me.ceditFluidKick.Size = New System.Drawing.Size(187, 19)
        Me.ceditFluidKick.TabIndex = 3
        '
        'ceditTenCollarSpacingStart
        '
        Me.ceditTenCollarSpacingStart.Location = New System.Drawing.Point(164, 109)
        Me.ceditTenCollarSpacingStart.Name = "ceditTenCollarSpacingStart"
        Me.ceditTenCollarSpacingStart.Properties.Caption = "TEN COLLAR SPACING START"
        Me.ceditTenCollarSpacingStart.Size = New System.Drawing.Size(187, 19)
        Me.ceditTenCollarSpacingStart.TabIndex = 4
        '
        'ceditTenCollarSpacingEnd
        '
        Me.ceditTenCollarSpacingEnd.Location = New System.Drawing.Point(164, 135)
        Me.ceditTenCollarSpacingEnd.Name = "ceditTenCollarSpacingEnd"
        Me.ceditTenCollarSpacingEnd.Properties.Caption = "TEN COLLAR SPACING END"
        Me.ceditTenCollarSpacingEnd.Size = New System.Drawing.Size(187, 19)
        Me.ceditTenCollarSpacingEnd.TabIndex = 5
        '
        'ceditFixedCalliperCount
        '
        Me.ceditFixedCalliperCount.Location = New System.Drawing.Point(164, 161)
        Me.ceditFixedCalliperCount.Name = "ceditFixedCalliperCount"
        Me.ceditFixedCalliperCount.Properties.Caption = "FIXED CALLIPER COUNT"
        Me.ceditFixedCalliperCount.Size = New System.Drawing.Size(187, 19)
        Me.ceditFixedCalliperCount.TabIndex = 6
        '
        'ceditRollingCalliperCount
        '
        Me.ceditRollingCalliperCount.Location = New System.Drawing.Point(164, 211)
        Me.ceditRollingCalliperCount.Name = "ceditRollingCalliperCount"
        Me.ceditRollingCalliperCount.Properties.Caption = "ROLLING CALLIPER COUNT"
        Me.ceditRollingCalliperCount.Size = New System.Drawing.Size(187, 19)
        Me.ceditRollingCalliperCount.TabIndex = 7
        '
        'ceditAcousticVelocityCount
        '
        Me.ceditAcousticVelocityCount.Location = New System.Drawing.Point(164, 261)
        Me.ceditAcousticVelocityCount.Name = "ceditAcousticVelocityCount"
        Me.ceditAcousticVelocityCount.Properties.Caption = "ACOUSTIC VELOCITY COUNT"
        Me.ceditAcousticVelocityCount.Size = New System.Drawing.Size(187, 19)
        Me.ceditAcousticVelocityCount.TabIndex = 8
        '
        'ceditManuallyEnteredCount
        '
        Me.ceditManuallyEnteredCount.Location = New System.Drawing.Point(164, 312)
        Me.ceditManuallyEnteredCount.Name = "ceditManuallyEnteredCount"
        Me.ceditManuallyEnteredCount.Properties.Caption = "MANUALLY ENTERED COUNT"
        Me.ceditManuallyEnteredCount.Size = New System.Drawing.Size(187, 19)
        Me.ceditManuallyEnteredCount.TabIndex = 9
        '
        'ceditManuallyEnteredPressure
        '
        Me.ceditManuallyEnteredPressure.Location = New System.Drawing.Point(394, 312)
        Me.ceditManuallyEnteredPressure.Name = "ceditManuallyEnteredPressure"
        Me.ceditManuallyEnteredPressure.Properties.Caption = "MANUALLY ENTERED PRESSURE"
        Me.ceditManuallyEnteredPressure.Size = New System.Drawing.Size(187, 19)
        Me.ceditManuallyEnteredPressure.TabIndex = 21
        '
        'ceditNotes
        '
        Me.ceditNotes.Location = New System.Drawing.Point(394, 363)
        Me.ceditNotes.Name = "ceditNotes"
        Me.ceditNotes.Properties.Caption = "NOTES"
        Me.ceditNotes.Size = New System.Drawing.Size(187, 19)
        Me.ceditNotes.TabIndex = 22
        '
        'ceditPeakBasedCount
        '
        Me.ceditPeakBasedCount.Location = New System.Drawing.Point(164, 363)
        Me.ceditPeakBasedCount.Name = "ceditPeakBasedCount"
        Me.ceditPeakBasedCount.Properties.Caption = "PEAK-BASED COUNT"
        Me.ceditPeakBasedCount.Size = New System.Drawing.Size(187, 19)
        Me.ceditPeakBasedCount.TabIndex = 10
        '
        'ceditEventBasedCount
        '
        Me.ceditEventBasedCount.Location = New System.Drawing.Point(392, 10)
        Me.ceditEventBasedCount.Name = "ceditEventBasedCount"
        Me.ceditEventBasedCount.Properties.Caption = "EVENT-BASED COUNT"
        Me.ceditEventBasedCount.Size = New System.Drawing.Size(187, 19)
        Me.ceditEventBasedCount.TabIndex = 11
        '
        'ceditEventLocation
        '
        Me.ceditEventLocation.Location = New System.Drawing.Point(392, 35)
        Me.ceditEventLocation.Name = "ceditEventLocation"
        Me.ceditEventLocation.Properties.Caption = "EVENT LOCATION"
        Me.ceditEventLocation.Size = New System.Drawing.Size(187, 19)
        Me.ceditEventLocation.TabIndex = 12
        '
        'ceditEventName
        '
        Me.ceditEventName.Location = New System.Drawing.Point(392, 60)
        Me.ceditEventName.Name = "ceditEventName"
        Me.ceditEventName.Properties.Caption = "EVENT NAME"
        Me.ceditEventName.Size = New System.Drawing.Size(187, 19)
        Me.ceditEventName.TabIndex = 13
        '
        'ceditEventDepth
        '
        Me.ceditEventDepth.Location = New System.Drawing.Point(392, 85)
        Me.ceditEventDepth.Name = "ceditEventDepth"
        Me.ceditEventDepth.Properties.Caption = "EVENT DEPTH"
        Me.ceditEventDepth.Size = New System.Drawing.Size(187, 19)
        Me.ceditEventDepth.TabIndex = 14
        '
        'ceditEventJointCount
        '
        Me.ceditEventJointCount.Location = New System.Drawing.Point(392, 110)
        Me.ceditEventJointCount.Name = "ceditEventJointCount"
        Me.ceditEventJointCount.Properties.Caption = "EVENT JOINT COUNT"
        Me.ceditEventJointCount.Size = New System.Drawing.Size(187, 19)
        Me.ceditEventJointCount.TabIndex = 15
        '
        'ceditADDConfidenceLevel
        '
        Me.ceditADDConfidenceLevel.Enabled = False
        Me.ceditADDConfidenceLevel.Location = New System.Drawing.Point(411, 261)
        Me.ceditADDConfidenceLevel.Name = "ceditADDConfidenceLevel"
        Me.ceditADDConfidenceLevel.Properties.Caption = "CONFIDENCE LEVEL"
        Me.ceditADDConfidenceLevel.Size = New System.Drawing.Size(187, 19)
        Me.ceditADDConfidenceLevel.TabIndex = 20
        '
        'ceditADDSpreadUniformity
        '
        Me.ceditADDSpreadUniformity.Enabled = False
        Me.ceditADDSpreadUniformity.Location = New System.Drawing.Point(411, 236)
        Me.ceditADDSpreadUniformity.Name = "ceditADDSpreadUniformity"
        Me.ceditADDSpreadUniformity.Properties.Caption = "SPREAD UNIFORMITY (%)"
        Me.ceditADDSpreadUniformity.Size = New System.Drawing.Size(187, 19)
        Me.ceditADDSpreadUniformity.TabIndex = 19
        '
        'ceditADDAverageHits
        '
        Me.ceditADDAverageHits.Enabled = False
        Me.ceditADDAverageHits.Location = New System.Drawing.Point(411, 211)
        Me.ceditADDAverageHits.Name = "ceditADDAverageHits"
        Me.ceditADDAverageHits.Properties.Caption = "AVERAGE HITS (%)"
        Me.ceditADDAverageHits.Size = New System.Drawing.Size(187, 19)
        Me.ceditADDAverageHits.TabIndex = 18
        '
        'ceditADDSpacingCoverage
        '
        Me.ceditADDSpacingCoverage.Enabled = False
        Me.ceditADDSpacingCoverage.Location = New System.Drawing.Point(411, 186)
        Me.ceditADDSpacingCoverage.Name = "ceditADDSpacingCoverage"
        Me.ceditADDSpacingCoverage.Properties.Caption = "SPACING COVERAGE (%)"
        Me.ceditADDSpacingCoverage.Size = New System.Drawing.Size(187, 19)
        Me.ceditADDSpacingCoverage.TabIndex = 17
        '
        'ceditADDCount
        '
        Me.ceditADDCount.Location = New System.Drawing.Point(392, 161)
        Me.ceditADDCount.Name = "ceditADDCount"
        Me.ceditADDCount.Properties.Caption = "SMART-SHOT COUNT"
        Me.ceditADDCount.Size = New System.Drawing.Size(187, 19)
        Me.ceditADDCount.TabIndex = 16
        '
        'ceditTubingPressure
        '
        Me.ceditTubingPressure.Location = New System.Drawing.Point(620, 10)
        Me.ceditTubingPressure.Name = "ceditTubingPressure"
        Me.ceditTubingPressure.Properties.Caption = "TUBING PRESSURE (kpag)"
        Me.ceditTubingPressure.Size = New System.Drawing.Size(162, 19)
        Me.ceditTubingPressure.TabIndex = 23
        '
        'ceditStrokeLength
        '
        Me.ceditStrokeLength.Location = New System.Drawing.Point(620, 35)
        Me.ceditStrokeLength.Name = "ceditStrokeLength"
        Me.ceditStrokeLength.Properties.Caption = "STROKE LENGTH (inches)"
        Me.ceditStrokeLength.Size = New System.Drawing.Size(162, 19)
        Me.ceditStrokeLength.TabIndex = 24
        '
        'ceditPumpingSpeed
        '
        Me.ceditPumpingSpeed.Location = New System.Drawing.Point(620, 60)
        Me.ceditPumpingSpeed.Name = "ceditPumpingSpeed"
        Me.ceditPumpingSpeed.Properties.Caption = "PUMPING SPEED (SPM)"
        Me.ceditPumpingSpeed.Size = New System.Drawing.Size(162, 19)
        Me.ceditPumpingSpeed.TabIndex = 25
        '
        'ceditPumpSpeed
        '
        Me.ceditPumpSpeed.Location = New System.Drawing.Point(620, 85)
        Me.ceditPumpSpeed.Name = "ceditPumpSpeed"
        Me.ceditPumpSpeed.Properties.Caption = "PUMP SPEED (RPM)"
        Me.ceditPumpSpeed.Size = New System.Drawing.Size(162, 19)
        Me.ceditPumpSpeed.TabIndex = 26
        '
        'dxfrmEraseColumnContents
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(794, 452)
        Me.ControlBox = False
        Me.Controls.Add(Me.ceditPumpSpeed)
        Me.Controls.Add(Me.ceditPumpingSpeed)
        Me.Controls.Add(Me.ceditStrokeLength)
        Me.Controls.Add(Me.ceditTubingPressure)
        Me.Controls.Add(Me.ceditADDConfidenceLevel)
        Me.Controls.Add(Me.ceditADDSpreadUniformity)
        Me.Controls.Add(Me.ceditADDAverageHits)
        Me.Controls.Add(Me.ceditADDSpacingCoverage)
        Me.Controls.Add(Me.ceditADDCount)
        Me.Controls.Add(Me.ceditEventJointCount)
        Me.Controls.Add(Me.ceditEventDepth)
        Me.Controls.Add(Me.ceditEventName)
        Me.Controls.Add(Me.ceditEventLocation)
        Me.Controls.Add(Me.ceditEventBasedCount)
        Me.Controls.Add(Me.ceditPeakBasedCount)
        Me.Controls.Add(Me.ceditNotes)
        Me.Controls.Add(Me.ceditManuallyEnteredPressure)
        Me.Controls.Add(Me.ceditManuallyEnteredCount)
        Me.Controls.Add(Me.ceditAcousticVelocityCount)
        Me.Controls.Add(Me.ceditRollingCalliperCount)
        Me.Controls.Add(Me.ceditFixedCalliperCount)
        Me.Controls.Add(Me.ceditTenCollarSpacingEnd)
        Me.Controls.Add(Me.ceditTenCollarSpacingStart)
        Me.Controls.Add(Me.ceditFluidKick)
        Me.Controls.Add(Me.ceditStartOfData)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.picPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmEraseColumnContents"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Erase Column Contents - for all highlighted Grid Rows"
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditStartOfData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditFluidKick.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditTenCollarSpacingStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditTenCollarSpacingEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditFixedCalliperCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditRollingCalliperCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditAcousticVelocityCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditManuallyEnteredCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditManuallyEnteredPressure.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditPeakBasedCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditEventBasedCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditEventLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditEventName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditEventDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditEventJointCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditADDConfidenceLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditADDSpreadUniformity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditADDAverageHits.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditADDSpacingCoverage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditADDCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditTubingPressure.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditStrokeLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditPumpingSpeed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditPumpSpeed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picPanel As System.Windows.Forms.PictureBox
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ceditStartOfData As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditFluidKick As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditTenCollarSpacingStart As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditTenCollarSpacingEnd As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditFixedCalliperCount As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditRollingCalliperCount As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditAcousticVelocityCount As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditManuallyEnteredCount As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditManuallyEnteredPressure As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditNotes As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditPeakBasedCount As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditEventBasedCount As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditEventLocation As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditEventName As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditEventDepth As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditEventJointCount As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditADDConfidenceLevel As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditADDSpreadUniformity As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditADDAverageHits As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditADDSpacingCoverage As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditADDCount As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditTubingPressure As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditStrokeLength As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditPumpingSpeed As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditPumpSpeed As DevExpress.XtraEditors.CheckEdit
End Class
