<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmADDCountIndividual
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
    Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
    Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
    Dim SuperToolTip26 As DevExpress.Utils.SuperToolTip
    Dim SuperToolTip27 As DevExpress.Utils.SuperToolTip
    Dim SuperToolTip28 As DevExpress.Utils.SuperToolTip
    Dim SuperToolTip29 As DevExpress.Utils.SuperToolTip
    Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem
    Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem
    Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem
    Dim SuperToolTip30 As DevExpress.Utils.SuperToolTip
    Dim SuperToolTip31 As DevExpress.Utils.SuperToolTip
    Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmADDCountIndividual))
    SuperToolTip26 = New DevExpress.Utils.SuperToolTip
    Dim ToolTipTitleItem19 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
    SuperToolTip27 = New DevExpress.Utils.SuperToolTip
    Dim ToolTipTitleItem20 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
    SuperToolTip28 = New DevExpress.Utils.SuperToolTip
    Dim ToolTipTitleItem21 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
    ToolTipItem7 = New DevExpress.Utils.ToolTipItem
    ToolTipSeparatorItem1 = New DevExpress.Utils.ToolTipSeparatorItem
    ToolTipTitleItem15 = New DevExpress.Utils.ToolTipTitleItem
    SuperToolTip30 = New DevExpress.Utils.SuperToolTip
    Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
    SuperToolTip31 = New DevExpress.Utils.SuperToolTip
    ToolTipTitleItem17 = New DevExpress.Utils.ToolTipTitleItem
    Me.sbtnBaseSpacingOptions = New DevExpress.XtraEditors.SimpleButton
    Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
    Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
    Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton
    Me.pic = New System.Windows.Forms.PictureBox
    Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
    Me.sbtnInitialSpacingOption = New DevExpress.XtraEditors.SimpleButton
    Me.sbtnChangeCollarFilter = New DevExpress.XtraEditors.SimpleButton
    Me.lcCurrentFilter = New DevExpress.XtraEditors.LabelControl
    Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
    Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
    Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
    Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
    Me.sbtnTenCollarSpacingOptions = New DevExpress.XtraEditors.SimpleButton
    Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
    Me.sbtnOverallOptions = New DevExpress.XtraEditors.SimpleButton
    CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'sbtnBaseSpacingOptions
    '
    Me.sbtnBaseSpacingOptions.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sbtnBaseSpacingOptions.Appearance.Options.UseFont = True
    Me.sbtnBaseSpacingOptions.Location = New System.Drawing.Point(707, 213)
    Me.sbtnBaseSpacingOptions.Name = "sbtnBaseSpacingOptions"
    Me.sbtnBaseSpacingOptions.Size = New System.Drawing.Size(75, 23)
    ToolTipTitleItem7.Text = "Base Spacing Options..."
    SuperToolTip6.Items.Add(ToolTipTitleItem7)
    Me.sbtnBaseSpacingOptions.SuperTip = SuperToolTip6
    Me.sbtnBaseSpacingOptions.TabIndex = 8
    Me.sbtnBaseSpacingOptions.Text = "Options..."
    '
    'LabelControl1
    '
    Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
    Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl1.Location = New System.Drawing.Point(164, 12)
    Me.LabelControl1.Name = "LabelControl1"
    Me.LabelControl1.Size = New System.Drawing.Size(618, 25)
    Me.LabelControl1.TabIndex = 2
    Me.LabelControl1.Text = "Smart-Shot Count"
    '
    'sbtnOK
    '
    Me.sbtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.sbtnOK.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sbtnOK.Appearance.Options.UseFont = True
    Me.sbtnOK.Location = New System.Drawing.Point(707, 461)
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
    Me.sbtnCancel.Location = New System.Drawing.Point(626, 461)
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
    'LabelControl2
    '
    Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl2.Location = New System.Drawing.Point(164, 87)
    Me.LabelControl2.Name = "LabelControl2"
    Me.LabelControl2.Size = New System.Drawing.Size(603, 52)
    Me.LabelControl2.TabIndex = 4
    Me.LabelControl2.Text = resources.GetString("LabelControl2.Text")
    '
    'sbtnInitialSpacingOption
    '
    Me.sbtnInitialSpacingOption.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sbtnInitialSpacingOption.Appearance.Options.UseFont = True
    Me.sbtnInitialSpacingOption.Location = New System.Drawing.Point(707, 264)
    Me.sbtnInitialSpacingOption.Name = "sbtnInitialSpacingOption"
    Me.sbtnInitialSpacingOption.Size = New System.Drawing.Size(75, 23)
    ToolTipTitleItem19.Text = "Initial 10-Collar Spacing Options..."
    SuperToolTip26.Items.Add(ToolTipTitleItem19)
    Me.sbtnInitialSpacingOption.SuperTip = SuperToolTip26
    Me.sbtnInitialSpacingOption.TabIndex = 10
    Me.sbtnInitialSpacingOption.Text = "Options..."
    '
    'sbtnChangeCollarFilter
    '
    Me.sbtnChangeCollarFilter.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sbtnChangeCollarFilter.Appearance.Options.UseFont = True
    Me.sbtnChangeCollarFilter.Location = New System.Drawing.Point(707, 165)
    Me.sbtnChangeCollarFilter.Name = "sbtnChangeCollarFilter"
    Me.sbtnChangeCollarFilter.Size = New System.Drawing.Size(75, 23)
    ToolTipTitleItem20.Text = "Change current FIR Filter..."
    SuperToolTip27.Items.Add(ToolTipTitleItem20)
    Me.sbtnChangeCollarFilter.SuperTip = SuperToolTip27
    Me.sbtnChangeCollarFilter.TabIndex = 6
    Me.sbtnChangeCollarFilter.Text = "Change..."
    '
    'lcCurrentFilter
    '
    Me.lcCurrentFilter.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lcCurrentFilter.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
    Me.lcCurrentFilter.AutoEllipsis = True
    Me.lcCurrentFilter.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.lcCurrentFilter.LineVisible = True
    Me.lcCurrentFilter.Location = New System.Drawing.Point(164, 165)
    Me.lcCurrentFilter.Name = "lcCurrentFilter"
    Me.lcCurrentFilter.Size = New System.Drawing.Size(415, 23)
    ToolTipTitleItem21.Text = "Currently Chosen FIR Filter"
    ToolTipItem7.LeftIndent = 6
    ToolTipItem7.Text = "This is the name of the FIR filter that is currently chosen."
    ToolTipTitleItem15.LeftIndent = 6
    ToolTipTitleItem15.Text = "Click on the adjacent button to change this filter."
    SuperToolTip28.Items.Add(ToolTipTitleItem21)
    SuperToolTip28.Items.Add(ToolTipItem7)
    SuperToolTip28.Items.Add(ToolTipSeparatorItem1)
    SuperToolTip28.Items.Add(ToolTipTitleItem15)
    Me.lcCurrentFilter.SuperTip = SuperToolTip28
    Me.lcCurrentFilter.TabIndex = 5
    Me.lcCurrentFilter.Text = "Current FIR Filter:  <>"
    '
    'LabelControl3
    '
    Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
    Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl3.Location = New System.Drawing.Point(164, 43)
    Me.LabelControl3.Name = "LabelControl3"
    Me.LabelControl3.Size = New System.Drawing.Size(618, 38)
    Me.LabelControl3.TabIndex = 3
    Me.LabelControl3.Text = "Attempt to, automatically, detect 10-collar spacings within the interval to be re" & _
        "ad." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
    '
    'LabelControl7
    '
    Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl7.Location = New System.Drawing.Point(164, 213)
    Me.LabelControl7.Name = "LabelControl7"
    Me.LabelControl7.Size = New System.Drawing.Size(495, 26)
    Me.LabelControl7.TabIndex = 7
    Me.LabelControl7.Text = "One, or more, method(s) is/are employed, in specified order, until a suitable BAS" & _
        "E SPACING can be found."
    '
    'LabelControl8
    '
    Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl8.Location = New System.Drawing.Point(216, 264)
    Me.LabelControl8.Name = "LabelControl8"
    Me.LabelControl8.Size = New System.Drawing.Size(443, 52)
    Me.LabelControl8.TabIndex = 9
    Me.LabelControl8.Text = resources.GetString("LabelControl8.Text")
    '
    'LabelControl9
    '
    Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl9.Location = New System.Drawing.Point(164, 341)
    Me.LabelControl9.Name = "LabelControl9"
    Me.LabelControl9.Size = New System.Drawing.Size(495, 26)
    Me.LabelControl9.TabIndex = 11
    Me.LabelControl9.Text = "Once an Initial 10-Collar Spacing is found, user-specified criteria will be used" & _
        " to find more 10-COLLAR SPACINGS."
    '
    'sbtnTenCollarSpacingOptions
    '
    Me.sbtnTenCollarSpacingOptions.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sbtnTenCollarSpacingOptions.Appearance.Options.UseFont = True
    Me.sbtnTenCollarSpacingOptions.Location = New System.Drawing.Point(707, 341)
    Me.sbtnTenCollarSpacingOptions.Name = "sbtnTenCollarSpacingOptions"
    Me.sbtnTenCollarSpacingOptions.Size = New System.Drawing.Size(75, 23)
    ToolTipTitleItem2.Text = "10-Collar Spacing Options..."
    SuperToolTip30.Items.Add(ToolTipTitleItem2)
    Me.sbtnTenCollarSpacingOptions.SuperTip = SuperToolTip30
    Me.sbtnTenCollarSpacingOptions.TabIndex = 12
    Me.sbtnTenCollarSpacingOptions.Text = "Options..."
    '
    'LabelControl4
    '
    Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl4.Location = New System.Drawing.Point(164, 392)
    Me.LabelControl4.Name = "LabelControl4"
    Me.LabelControl4.Size = New System.Drawing.Size(495, 13)
    Me.LabelControl4.TabIndex = 13
    Me.LabelControl4.Text = "The OVERALL count is controlled using a number of user-specified criteria."
    '
    'sbtnOverallOptions
    '
    Me.sbtnOverallOptions.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sbtnOverallOptions.Appearance.Options.UseFont = True
    Me.sbtnOverallOptions.Location = New System.Drawing.Point(707, 392)
    Me.sbtnOverallOptions.Name = "sbtnOverallOptions"
    Me.sbtnOverallOptions.Size = New System.Drawing.Size(75, 23)
    ToolTipTitleItem17.Text = "Overall Options..."
    SuperToolTip31.Items.Add(ToolTipTitleItem17)
    Me.sbtnOverallOptions.SuperTip = SuperToolTip31
    Me.sbtnOverallOptions.TabIndex = 14
    Me.sbtnOverallOptions.Text = "Options..."
    '
    'dxfrmADDCountIndividual
    '
    Me.AcceptButton = Me.sbtnOK
    Me.Appearance.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Appearance.Options.UseFont = True
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.sbtnCancel
    Me.ClientSize = New System.Drawing.Size(794, 496)
    Me.ControlBox = False
    Me.Controls.Add(Me.sbtnOverallOptions)
    Me.Controls.Add(Me.LabelControl4)
    Me.Controls.Add(Me.sbtnTenCollarSpacingOptions)
    Me.Controls.Add(Me.LabelControl9)
    Me.Controls.Add(Me.LabelControl8)
    Me.Controls.Add(Me.LabelControl7)
    Me.Controls.Add(Me.LabelControl3)
    Me.Controls.Add(Me.sbtnChangeCollarFilter)
    Me.Controls.Add(Me.sbtnInitialSpacingOption)
    Me.Controls.Add(Me.LabelControl2)
    Me.Controls.Add(Me.sbtnBaseSpacingOptions)
    Me.Controls.Add(Me.lcCurrentFilter)
    Me.Controls.Add(Me.LabelControl1)
    Me.Controls.Add(Me.sbtnOK)
    Me.Controls.Add(Me.sbtnCancel)
    Me.Controls.Add(Me.pic)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "dxfrmADDCountIndividual"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "SmartShot Count (Individual Shot)"
    CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents sbtnBaseSpacingOptions As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents pic As System.Windows.Forms.PictureBox
  Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents sbtnInitialSpacingOption As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents sbtnChangeCollarFilter As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents lcCurrentFilter As DevExpress.XtraEditors.LabelControl
  Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents sbtnTenCollarSpacingOptions As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents sbtnOverallOptions As DevExpress.XtraEditors.SimpleButton
End Class
