<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmADDCountBatchMode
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
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem25 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem4 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem18 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmADDCountBatchMode))
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem26 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem27 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem19 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem24 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Me.ceditDetectStartOfData = New DevExpress.XtraEditors.CheckEdit
        Me.sbtnDetectStartOptions = New DevExpress.XtraEditors.SimpleButton
        Me.lcCurrentFilter = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.pic = New System.Windows.Forms.PictureBox
        Me.ceditDetectFluidKick = New DevExpress.XtraEditors.CheckEdit
        Me.sbtnDetectKickOptions = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnChangeCollarFilter = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.sbtnOverallOptions = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.sbtnTenCollarSpacingOptions = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.sbtnInitialSpacingOption = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnBaseSpacingOptions = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnCalculationOptions = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnTranslationOptions = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        CType(Me.ceditDetectStartOfData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditDetectFluidKick.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ceditDetectStartOfData
        '
        Me.ceditDetectStartOfData.Location = New System.Drawing.Point(204, 167)
        Me.ceditDetectStartOfData.Name = "ceditDetectStartOfData"
        Me.ceditDetectStartOfData.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditDetectStartOfData.Properties.Appearance.Options.UseFont = True
        Me.ceditDetectStartOfData.Properties.Appearance.Options.UseTextOptions = True
        Me.ceditDetectStartOfData.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ceditDetectStartOfData.Properties.Caption = "Detect Start-of-Data, automatically, when Start-of-Data and Fluid Kick have not be" & _
            "en initialized"
        Me.ceditDetectStartOfData.Size = New System.Drawing.Size(497, 19)
        Me.ceditDetectStartOfData.TabIndex = 5
        '
        'sbtnDetectStartOptions
        '
        Me.sbtnDetectStartOptions.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnDetectStartOptions.Appearance.Options.UseFont = True
        Me.sbtnDetectStartOptions.Enabled = False
        Me.sbtnDetectStartOptions.Location = New System.Drawing.Point(707, 169)
        Me.sbtnDetectStartOptions.Name = "sbtnDetectStartOptions"
        Me.sbtnDetectStartOptions.Size = New System.Drawing.Size(75, 23)
        ToolTipTitleItem25.Text = "Detect Start-of-Data Options..."
        SuperToolTip2.Items.Add(ToolTipTitleItem25)
        Me.sbtnDetectStartOptions.SuperTip = SuperToolTip2
        Me.sbtnDetectStartOptions.TabIndex = 6
        Me.sbtnDetectStartOptions.Text = "Options..."
        '
        'lcCurrentFilter
        '
        Me.lcCurrentFilter.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcCurrentFilter.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcCurrentFilter.AutoEllipsis = True
        Me.lcCurrentFilter.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcCurrentFilter.LineVisible = True
        Me.lcCurrentFilter.Location = New System.Drawing.Point(206, 271)
        Me.lcCurrentFilter.Name = "lcCurrentFilter"
        Me.lcCurrentFilter.Size = New System.Drawing.Size(467, 23)
        ToolTipTitleItem17.Text = "Currently Chosen FIR Filter"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "This is the name of the FIR filter that is currently chosen."
        ToolTipTitleItem18.LeftIndent = 6
        ToolTipTitleItem18.Text = "Click on the adjacent button to change this filter."
        SuperToolTip3.Items.Add(ToolTipTitleItem17)
        SuperToolTip3.Items.Add(ToolTipItem8)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip3.Items.Add(ToolTipTitleItem18)
        Me.lcCurrentFilter.SuperTip = SuperToolTip3
        Me.lcCurrentFilter.TabIndex = 10
        Me.lcCurrentFilter.Text = "Current FIR Filter:  <>"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(164, 93)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(618, 65)
        Me.LabelControl1.TabIndex = 4
        Me.LabelControl1.Text = resources.GetString("LabelControl1.Text")
        '
        'sbtnOK
        '
        Me.sbtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnOK.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnOK.Appearance.Options.UseFont = True
        Me.sbtnOK.Location = New System.Drawing.Point(707, 517)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 1
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnCancel.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnCancel.Appearance.Options.UseFont = True
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(626, 517)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 0
        Me.sbtnCancel.Text = "Cancel"
        '
        'pic
        '
        Me.pic.Image = CType(resources.GetObject("pic.Image"), System.Drawing.Image)
        Me.pic.Location = New System.Drawing.Point(12, 12)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(128, 128)
        Me.pic.TabIndex = 11
        Me.pic.TabStop = False
        '
        'ceditDetectFluidKick
        '
        Me.ceditDetectFluidKick.Location = New System.Drawing.Point(204, 195)
        Me.ceditDetectFluidKick.Name = "ceditDetectFluidKick"
        Me.ceditDetectFluidKick.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditDetectFluidKick.Properties.Appearance.Options.UseFont = True
        Me.ceditDetectFluidKick.Properties.Appearance.Options.UseTextOptions = True
        Me.ceditDetectFluidKick.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ceditDetectFluidKick.Properties.Caption = "Detect Fluid Kick, automatically, when Start-of-Data and Fluid Kick have not been " & _
            "initialized"
        Me.ceditDetectFluidKick.Size = New System.Drawing.Size(497, 19)
        Me.ceditDetectFluidKick.TabIndex = 7
        '
        'sbtnDetectKickOptions
        '
        Me.sbtnDetectKickOptions.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnDetectKickOptions.Appearance.Options.UseFont = True
        Me.sbtnDetectKickOptions.Enabled = False
        Me.sbtnDetectKickOptions.Location = New System.Drawing.Point(707, 197)
        Me.sbtnDetectKickOptions.Name = "sbtnDetectKickOptions"
        Me.sbtnDetectKickOptions.Size = New System.Drawing.Size(75, 23)
        ToolTipTitleItem26.Text = "Detect Fluid Kick Options..."
        SuperToolTip5.Items.Add(ToolTipTitleItem26)
        Me.sbtnDetectKickOptions.SuperTip = SuperToolTip5
        Me.sbtnDetectKickOptions.TabIndex = 8
        Me.sbtnDetectKickOptions.Text = "Options..."
        '
        'sbtnChangeCollarFilter
        '
        Me.sbtnChangeCollarFilter.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnChangeCollarFilter.Appearance.Options.UseFont = True
        Me.sbtnChangeCollarFilter.Location = New System.Drawing.Point(707, 271)
        Me.sbtnChangeCollarFilter.Name = "sbtnChangeCollarFilter"
        Me.sbtnChangeCollarFilter.Size = New System.Drawing.Size(75, 23)
        ToolTipTitleItem27.Text = "Change current FIR Filter..."
        SuperToolTip4.Items.Add(ToolTipTitleItem27)
        Me.sbtnChangeCollarFilter.SuperTip = SuperToolTip4
        Me.sbtnChangeCollarFilter.TabIndex = 11
        Me.sbtnChangeCollarFilter.Text = "Change..."
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(164, 46)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(618, 38)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "Attempt to, automatically, detect 10-collar spacings, for all SELECTED rows, and " & _
            "calculate the SmartShot Count, with qualitative information."
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(164, 223)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(618, 39)
        Me.LabelControl4.TabIndex = 9
        Me.LabelControl4.Text = resources.GetString("LabelControl4.Text")
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(164, 12)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(618, 25)
        Me.LabelControl5.TabIndex = 2
        Me.LabelControl5.Text = "Smart-Shot Counts"
        '
        'sbtnOverallOptions
        '
        Me.sbtnOverallOptions.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnOverallOptions.Appearance.Options.UseFont = True
        Me.sbtnOverallOptions.Location = New System.Drawing.Point(707, 434)
        Me.sbtnOverallOptions.Name = "sbtnOverallOptions"
        Me.sbtnOverallOptions.Size = New System.Drawing.Size(75, 23)
        ToolTipTitleItem1.Text = "Overall Options..."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        Me.sbtnOverallOptions.SuperTip = SuperToolTip1
        Me.sbtnOverallOptions.TabIndex = 19
        Me.sbtnOverallOptions.Text = "Options..."
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(164, 434)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(495, 13)
        Me.LabelControl2.TabIndex = 18
        Me.LabelControl2.Text = "The OVERALL count is controlled using a number of user-specified criteria."
        '
        'sbtnTenCollarSpacingOptions
        '
        Me.sbtnTenCollarSpacingOptions.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnTenCollarSpacingOptions.Appearance.Options.UseFont = True
        Me.sbtnTenCollarSpacingOptions.Location = New System.Drawing.Point(707, 399)
        Me.sbtnTenCollarSpacingOptions.Name = "sbtnTenCollarSpacingOptions"
        Me.sbtnTenCollarSpacingOptions.Size = New System.Drawing.Size(75, 23)
        ToolTipTitleItem11.Text = "10-Collar Spacing Options..."
        SuperToolTip8.Items.Add(ToolTipTitleItem11)
        Me.sbtnTenCollarSpacingOptions.SuperTip = SuperToolTip8
        Me.sbtnTenCollarSpacingOptions.TabIndex = 17
        Me.sbtnTenCollarSpacingOptions.Text = "Options..."
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl9.Location = New System.Drawing.Point(164, 399)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(495, 26)
        Me.LabelControl9.TabIndex = 16
        Me.LabelControl9.Text = "Once an Initial 10-Collar Spacing is found, user-specified criteria will be used " & _
            "to find more 10-COLLAR SPACINGS."
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl8.Location = New System.Drawing.Point(216, 338)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(443, 52)
        Me.LabelControl8.TabIndex = 14
        Me.LabelControl8.Text = resources.GetString("LabelControl8.Text")
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl7.Location = New System.Drawing.Point(164, 303)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(495, 26)
        Me.LabelControl7.TabIndex = 12
        Me.LabelControl7.Text = "One, or more, method(s) is/are employed, in specified order, until a suitable BASE" & _
            " SPACING can be found."
        '
        'sbtnInitialSpacingOption
        '
        Me.sbtnInitialSpacingOption.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnInitialSpacingOption.Appearance.Options.UseFont = True
        Me.sbtnInitialSpacingOption.Location = New System.Drawing.Point(707, 338)
        Me.sbtnInitialSpacingOption.Name = "sbtnInitialSpacingOption"
        Me.sbtnInitialSpacingOption.Size = New System.Drawing.Size(75, 23)
        ToolTipTitleItem19.Text = "Initial 10-Collar Spacing Options..."
        SuperToolTip9.Items.Add(ToolTipTitleItem19)
        Me.sbtnInitialSpacingOption.SuperTip = SuperToolTip9
        Me.sbtnInitialSpacingOption.TabIndex = 15
        Me.sbtnInitialSpacingOption.Text = "Options..."
        '
        'sbtnBaseSpacingOptions
        '
        Me.sbtnBaseSpacingOptions.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnBaseSpacingOptions.Appearance.Options.UseFont = True
        Me.sbtnBaseSpacingOptions.Location = New System.Drawing.Point(707, 303)
        Me.sbtnBaseSpacingOptions.Name = "sbtnBaseSpacingOptions"
        Me.sbtnBaseSpacingOptions.Size = New System.Drawing.Size(75, 23)
        ToolTipTitleItem24.Text = "Base Spacing Options..."
        SuperToolTip10.Items.Add(ToolTipTitleItem24)
        Me.sbtnBaseSpacingOptions.SuperTip = SuperToolTip10
        Me.sbtnBaseSpacingOptions.TabIndex = 13
        Me.sbtnBaseSpacingOptions.Text = "Options..."
        '
        'sbtnCalculationOptions
        '
        Me.sbtnCalculationOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnCalculationOptions.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnCalculationOptions.Appearance.Options.UseFont = True
        Me.sbtnCalculationOptions.Location = New System.Drawing.Point(504, 469)
        Me.sbtnCalculationOptions.Name = "sbtnCalculationOptions"
        Me.sbtnCalculationOptions.Size = New System.Drawing.Size(136, 23)
        Me.sbtnCalculationOptions.TabIndex = 21
        Me.sbtnCalculationOptions.Text = "Calculation Options..."
        '
        'sbtnTranslationOptions
        '
        Me.sbtnTranslationOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnTranslationOptions.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnTranslationOptions.Appearance.Options.UseFont = True
        Me.sbtnTranslationOptions.Location = New System.Drawing.Point(646, 469)
        Me.sbtnTranslationOptions.Name = "sbtnTranslationOptions"
        Me.sbtnTranslationOptions.Size = New System.Drawing.Size(136, 23)
        Me.sbtnTranslationOptions.TabIndex = 22
        Me.sbtnTranslationOptions.Text = "Translation Options..."
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(164, 469)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(321, 26)
        Me.LabelControl6.TabIndex = 20
        Me.LabelControl6.Text = "It is possible to configure how CONFIDENCE LEVEL is calculated and how that number" & _
            " is translated into text."
        '
        'dxfrmADDCountBatchMode
        '
        Me.AcceptButton = Me.sbtnOK
        Me.Appearance.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(794, 552)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.sbtnCalculationOptions)
        Me.Controls.Add(Me.sbtnTranslationOptions)
        Me.Controls.Add(Me.sbtnOverallOptions)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.sbtnTenCollarSpacingOptions)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.sbtnInitialSpacingOption)
        Me.Controls.Add(Me.sbtnBaseSpacingOptions)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.sbtnChangeCollarFilter)
        Me.Controls.Add(Me.sbtnDetectKickOptions)
        Me.Controls.Add(Me.ceditDetectFluidKick)
        Me.Controls.Add(Me.sbtnDetectStartOptions)
        Me.Controls.Add(Me.ceditDetectStartOfData)
        Me.Controls.Add(Me.lcCurrentFilter)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.pic)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmADDCountBatchMode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SmartShot Count (Batch Mode)"
        CType(Me.ceditDetectStartOfData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditDetectFluidKick.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ceditDetectStartOfData As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents sbtnDetectStartOptions As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcCurrentFilter As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents ceditDetectFluidKick As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents sbtnDetectKickOptions As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnChangeCollarFilter As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnOverallOptions As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnTenCollarSpacingOptions As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnInitialSpacingOption As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnBaseSpacingOptions As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCalculationOptions As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnTranslationOptions As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
End Class
