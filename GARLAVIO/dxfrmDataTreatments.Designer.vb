<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmDataTreatments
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmDataTreatments))
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnApply = New DevExpress.XtraEditors.SimpleButton()
        Me.xtcDataTreatments = New DevExpress.XtraTab.XtraTabControl()
        Me.xtpFluidKick = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.ceditFluidKick_Custom = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditFluidKick_Extreme = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditFluidKick_Aggressive = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditFluidKick_Moderate = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditFluidKick_Minimal = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditFluidKick_2_Original_Method = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditFluidKick_1_Newer_Method = New DevExpress.XtraEditors.CheckEdit()
        Me.xtpRawSignal = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.ceditRawSignal_Custom = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditRawSignal_Standard = New DevExpress.XtraEditors.CheckEdit()
        Me.xtpAutoAveraged = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.ceditAutoAveraged_Custom = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditAutoAveraged_Standard = New DevExpress.XtraEditors.CheckEdit()
        Me.xtpCollars = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.ceditCollarFiltered_Original = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditCollarFiltered_CO2_Fine = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditCollarFiltered_CO2_Narrow = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditCollarFiltered_CO2_Standard = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditCollarFiltered_Normal_Fine = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditCollarFiltered_Custom = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditCollarFiltered_Normal_Narrow = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditCollarFiltered_Normal_Standard = New DevExpress.XtraEditors.CheckEdit()
        Me.xtpPeaksOnly = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.ceditPeaksOnly_Custom = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditPeaksOnly_Standard = New DevExpress.XtraEditors.CheckEdit()
        Me.xtpStartOfData = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.ceditStartOfData_Custom = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditStartOfData_Autogained = New DevExpress.XtraEditors.CheckEdit()
        Me.ceditStartOfData_Standard = New DevExpress.XtraEditors.CheckEdit()
        Me.rgApplyType = New DevExpress.XtraEditors.RadioGroup()
        Me.sbtnSetDefaults = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.xtcDataTreatments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcDataTreatments.SuspendLayout()
        Me.xtpFluidKick.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.ceditFluidKick_Custom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditFluidKick_Extreme.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditFluidKick_Aggressive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditFluidKick_Moderate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditFluidKick_Minimal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditFluidKick_2_Original_Method.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditFluidKick_1_Newer_Method.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpRawSignal.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.ceditRawSignal_Custom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditRawSignal_Standard.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpAutoAveraged.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.ceditAutoAveraged_Custom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditAutoAveraged_Standard.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpCollars.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.ceditCollarFiltered_Original.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditCollarFiltered_CO2_Fine.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditCollarFiltered_CO2_Narrow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditCollarFiltered_CO2_Standard.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditCollarFiltered_Normal_Fine.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditCollarFiltered_Custom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditCollarFiltered_Normal_Narrow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditCollarFiltered_Normal_Standard.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpPeaksOnly.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.ceditPeaksOnly_Custom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditPeaksOnly_Standard.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpStartOfData.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.ceditStartOfData_Custom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditStartOfData_Autogained.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditStartOfData_Standard.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgApplyType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnCancel.Location = New System.Drawing.Point(517, 524)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(127, 23)
        Me.sbtnCancel.TabIndex = 0
        Me.sbtnCancel.Text = "Cancel"
        Me.sbtnCancel.ToolTip = "Discard changes"
        '
        'sbtnApply
        '
        Me.sbtnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnApply.Location = New System.Drawing.Point(650, 524)
        Me.sbtnApply.Name = "sbtnApply"
        Me.sbtnApply.Size = New System.Drawing.Size(127, 23)
        Me.sbtnApply.TabIndex = 1
        Me.sbtnApply.Text = "Apply"
        Me.sbtnApply.ToolTip = "Apply changes"
        '
        'xtcDataTreatments
        '
        Me.xtcDataTreatments.Location = New System.Drawing.Point(25, 21)
        Me.xtcDataTreatments.Name = "xtcDataTreatments"
        Me.xtcDataTreatments.SelectedTabPage = Me.xtpFluidKick
        Me.xtcDataTreatments.Size = New System.Drawing.Size(752, 337)
        Me.xtcDataTreatments.TabIndex = 2
        Me.xtcDataTreatments.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpRawSignal, Me.xtpFluidKick, Me.xtpAutoAveraged, Me.xtpCollars, Me.xtpPeaksOnly, Me.xtpStartOfData})
        '
        'xtpFluidKick
        '
        Me.xtpFluidKick.Controls.Add(Me.GroupControl1)
        Me.xtpFluidKick.Name = "xtpFluidKick"
        Me.xtpFluidKick.Size = New System.Drawing.Size(746, 309)
        Me.xtpFluidKick.Text = "Fluid Kick Trace"
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.Appearance.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.ceditFluidKick_Custom)
        Me.GroupControl1.Controls.Add(Me.ceditFluidKick_Extreme)
        Me.GroupControl1.Controls.Add(Me.ceditFluidKick_Aggressive)
        Me.GroupControl1.Controls.Add(Me.ceditFluidKick_Moderate)
        Me.GroupControl1.Controls.Add(Me.ceditFluidKick_Minimal)
        Me.GroupControl1.Controls.Add(Me.ceditFluidKick_2_Original_Method)
        Me.GroupControl1.Controls.Add(Me.ceditFluidKick_1_Newer_Method)
        Me.GroupControl1.Location = New System.Drawing.Point(17, 17)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.ShowCaption = False
        Me.GroupControl1.Size = New System.Drawing.Size(709, 275)
        Me.GroupControl1.TabIndex = 19
        '
        'ceditFluidKick_Custom
        '
        Me.ceditFluidKick_Custom.Location = New System.Drawing.Point(102, 239)
        Me.ceditFluidKick_Custom.Name = "ceditFluidKick_Custom"
        Me.ceditFluidKick_Custom.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditFluidKick_Custom.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditFluidKick_Custom.Properties.Appearance.Options.UseBackColor = True
        Me.ceditFluidKick_Custom.Properties.Appearance.Options.UseFont = True
        Me.ceditFluidKick_Custom.Properties.Caption = "Custom"
        Me.ceditFluidKick_Custom.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditFluidKick_Custom.Properties.RadioGroupIndex = 0
        Me.ceditFluidKick_Custom.Size = New System.Drawing.Size(160, 19)
        Me.ceditFluidKick_Custom.TabIndex = 6
        Me.ceditFluidKick_Custom.TabStop = False
        '
        'ceditFluidKick_Extreme
        '
        Me.ceditFluidKick_Extreme.Location = New System.Drawing.Point(102, 202)
        Me.ceditFluidKick_Extreme.Name = "ceditFluidKick_Extreme"
        Me.ceditFluidKick_Extreme.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditFluidKick_Extreme.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditFluidKick_Extreme.Properties.Appearance.Options.UseBackColor = True
        Me.ceditFluidKick_Extreme.Properties.Appearance.Options.UseFont = True
        Me.ceditFluidKick_Extreme.Properties.Caption = "Extreme"
        Me.ceditFluidKick_Extreme.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditFluidKick_Extreme.Properties.RadioGroupIndex = 0
        Me.ceditFluidKick_Extreme.Size = New System.Drawing.Size(160, 19)
        Me.ceditFluidKick_Extreme.TabIndex = 5
        Me.ceditFluidKick_Extreme.TabStop = False
        '
        'ceditFluidKick_Aggressive
        '
        Me.ceditFluidKick_Aggressive.EditValue = True
        Me.ceditFluidKick_Aggressive.Location = New System.Drawing.Point(102, 165)
        Me.ceditFluidKick_Aggressive.Name = "ceditFluidKick_Aggressive"
        Me.ceditFluidKick_Aggressive.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditFluidKick_Aggressive.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditFluidKick_Aggressive.Properties.Appearance.Options.UseBackColor = True
        Me.ceditFluidKick_Aggressive.Properties.Appearance.Options.UseFont = True
        Me.ceditFluidKick_Aggressive.Properties.Caption = "Aggressive"
        Me.ceditFluidKick_Aggressive.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditFluidKick_Aggressive.Properties.RadioGroupIndex = 0
        Me.ceditFluidKick_Aggressive.Size = New System.Drawing.Size(160, 19)
        Me.ceditFluidKick_Aggressive.TabIndex = 4
        '
        'ceditFluidKick_Moderate
        '
        Me.ceditFluidKick_Moderate.Location = New System.Drawing.Point(102, 128)
        Me.ceditFluidKick_Moderate.Name = "ceditFluidKick_Moderate"
        Me.ceditFluidKick_Moderate.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditFluidKick_Moderate.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditFluidKick_Moderate.Properties.Appearance.Options.UseBackColor = True
        Me.ceditFluidKick_Moderate.Properties.Appearance.Options.UseFont = True
        Me.ceditFluidKick_Moderate.Properties.Caption = "Moderate"
        Me.ceditFluidKick_Moderate.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditFluidKick_Moderate.Properties.RadioGroupIndex = 0
        Me.ceditFluidKick_Moderate.Size = New System.Drawing.Size(160, 19)
        Me.ceditFluidKick_Moderate.TabIndex = 3
        Me.ceditFluidKick_Moderate.TabStop = False
        '
        'ceditFluidKick_Minimal
        '
        Me.ceditFluidKick_Minimal.Location = New System.Drawing.Point(102, 91)
        Me.ceditFluidKick_Minimal.Name = "ceditFluidKick_Minimal"
        Me.ceditFluidKick_Minimal.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditFluidKick_Minimal.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditFluidKick_Minimal.Properties.Appearance.Options.UseBackColor = True
        Me.ceditFluidKick_Minimal.Properties.Appearance.Options.UseFont = True
        Me.ceditFluidKick_Minimal.Properties.Caption = "Minimal"
        Me.ceditFluidKick_Minimal.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditFluidKick_Minimal.Properties.RadioGroupIndex = 0
        Me.ceditFluidKick_Minimal.Size = New System.Drawing.Size(160, 19)
        Me.ceditFluidKick_Minimal.TabIndex = 2
        Me.ceditFluidKick_Minimal.TabStop = False
        '
        'ceditFluidKick_2_Original_Method
        '
        Me.ceditFluidKick_2_Original_Method.Location = New System.Drawing.Point(102, 54)
        Me.ceditFluidKick_2_Original_Method.Name = "ceditFluidKick_2_Original_Method"
        Me.ceditFluidKick_2_Original_Method.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditFluidKick_2_Original_Method.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditFluidKick_2_Original_Method.Properties.Appearance.Options.UseBackColor = True
        Me.ceditFluidKick_2_Original_Method.Properties.Appearance.Options.UseFont = True
        Me.ceditFluidKick_2_Original_Method.Properties.Caption = "2 (Original Method)"
        Me.ceditFluidKick_2_Original_Method.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditFluidKick_2_Original_Method.Properties.RadioGroupIndex = 0
        Me.ceditFluidKick_2_Original_Method.Size = New System.Drawing.Size(160, 19)
        Me.ceditFluidKick_2_Original_Method.TabIndex = 1
        Me.ceditFluidKick_2_Original_Method.TabStop = False
        '
        'ceditFluidKick_1_Newer_Method
        '
        Me.ceditFluidKick_1_Newer_Method.Location = New System.Drawing.Point(102, 17)
        Me.ceditFluidKick_1_Newer_Method.Name = "ceditFluidKick_1_Newer_Method"
        Me.ceditFluidKick_1_Newer_Method.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditFluidKick_1_Newer_Method.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditFluidKick_1_Newer_Method.Properties.Appearance.Options.UseBackColor = True
        Me.ceditFluidKick_1_Newer_Method.Properties.Appearance.Options.UseFont = True
        Me.ceditFluidKick_1_Newer_Method.Properties.Caption = "1 (Newer Method)"
        Me.ceditFluidKick_1_Newer_Method.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditFluidKick_1_Newer_Method.Properties.RadioGroupIndex = 0
        Me.ceditFluidKick_1_Newer_Method.Size = New System.Drawing.Size(160, 19)
        Me.ceditFluidKick_1_Newer_Method.TabIndex = 0
        Me.ceditFluidKick_1_Newer_Method.TabStop = False
        '
        'xtpRawSignal
        '
        Me.xtpRawSignal.Controls.Add(Me.GroupControl3)
        Me.xtpRawSignal.Name = "xtpRawSignal"
        Me.xtpRawSignal.Size = New System.Drawing.Size(746, 309)
        Me.xtpRawSignal.Text = "Raw Signal"
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupControl3.Appearance.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.Appearance.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.ceditRawSignal_Custom)
        Me.GroupControl3.Controls.Add(Me.ceditRawSignal_Standard)
        Me.GroupControl3.Location = New System.Drawing.Point(19, 17)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.ShowCaption = False
        Me.GroupControl3.Size = New System.Drawing.Size(709, 275)
        Me.GroupControl3.TabIndex = 0
        '
        'ceditRawSignal_Custom
        '
        Me.ceditRawSignal_Custom.Location = New System.Drawing.Point(102, 241)
        Me.ceditRawSignal_Custom.Name = "ceditRawSignal_Custom"
        Me.ceditRawSignal_Custom.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditRawSignal_Custom.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditRawSignal_Custom.Properties.Appearance.Options.UseBackColor = True
        Me.ceditRawSignal_Custom.Properties.Appearance.Options.UseFont = True
        Me.ceditRawSignal_Custom.Properties.Caption = "Custom"
        Me.ceditRawSignal_Custom.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditRawSignal_Custom.Properties.RadioGroupIndex = 0
        Me.ceditRawSignal_Custom.Size = New System.Drawing.Size(160, 19)
        Me.ceditRawSignal_Custom.TabIndex = 1
        Me.ceditRawSignal_Custom.TabStop = False
        '
        'ceditRawSignal_Standard
        '
        Me.ceditRawSignal_Standard.EditValue = True
        Me.ceditRawSignal_Standard.Location = New System.Drawing.Point(102, 17)
        Me.ceditRawSignal_Standard.Name = "ceditRawSignal_Standard"
        Me.ceditRawSignal_Standard.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditRawSignal_Standard.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditRawSignal_Standard.Properties.Appearance.Options.UseBackColor = True
        Me.ceditRawSignal_Standard.Properties.Appearance.Options.UseFont = True
        Me.ceditRawSignal_Standard.Properties.Caption = "Standard"
        Me.ceditRawSignal_Standard.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditRawSignal_Standard.Properties.RadioGroupIndex = 0
        Me.ceditRawSignal_Standard.Size = New System.Drawing.Size(160, 19)
        Me.ceditRawSignal_Standard.TabIndex = 0
        '
        'xtpAutoAveraged
        '
        Me.xtpAutoAveraged.Controls.Add(Me.GroupControl4)
        Me.xtpAutoAveraged.Name = "xtpAutoAveraged"
        Me.xtpAutoAveraged.Size = New System.Drawing.Size(746, 309)
        Me.xtpAutoAveraged.Text = "Auto-Gained Data"
        '
        'GroupControl4
        '
        Me.GroupControl4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupControl4.Appearance.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl4.Appearance.Options.UseBackColor = True
        Me.GroupControl4.Appearance.Options.UseFont = True
        Me.GroupControl4.Controls.Add(Me.ceditAutoAveraged_Custom)
        Me.GroupControl4.Controls.Add(Me.ceditAutoAveraged_Standard)
        Me.GroupControl4.Location = New System.Drawing.Point(19, 17)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.ShowCaption = False
        Me.GroupControl4.Size = New System.Drawing.Size(709, 275)
        Me.GroupControl4.TabIndex = 21
        '
        'ceditAutoAveraged_Custom
        '
        Me.ceditAutoAveraged_Custom.Location = New System.Drawing.Point(102, 241)
        Me.ceditAutoAveraged_Custom.Name = "ceditAutoAveraged_Custom"
        Me.ceditAutoAveraged_Custom.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditAutoAveraged_Custom.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditAutoAveraged_Custom.Properties.Appearance.Options.UseBackColor = True
        Me.ceditAutoAveraged_Custom.Properties.Appearance.Options.UseFont = True
        Me.ceditAutoAveraged_Custom.Properties.Caption = "Custom"
        Me.ceditAutoAveraged_Custom.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditAutoAveraged_Custom.Properties.RadioGroupIndex = 0
        Me.ceditAutoAveraged_Custom.Size = New System.Drawing.Size(160, 19)
        Me.ceditAutoAveraged_Custom.TabIndex = 6
        Me.ceditAutoAveraged_Custom.TabStop = False
        '
        'ceditAutoAveraged_Standard
        '
        Me.ceditAutoAveraged_Standard.EditValue = True
        Me.ceditAutoAveraged_Standard.Location = New System.Drawing.Point(102, 17)
        Me.ceditAutoAveraged_Standard.Name = "ceditAutoAveraged_Standard"
        Me.ceditAutoAveraged_Standard.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditAutoAveraged_Standard.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditAutoAveraged_Standard.Properties.Appearance.Options.UseBackColor = True
        Me.ceditAutoAveraged_Standard.Properties.Appearance.Options.UseFont = True
        Me.ceditAutoAveraged_Standard.Properties.Caption = "Standard"
        Me.ceditAutoAveraged_Standard.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditAutoAveraged_Standard.Properties.RadioGroupIndex = 0
        Me.ceditAutoAveraged_Standard.Size = New System.Drawing.Size(160, 19)
        Me.ceditAutoAveraged_Standard.TabIndex = 0
        '
        'xtpCollars
        '
        Me.xtpCollars.Controls.Add(Me.GroupControl5)
        Me.xtpCollars.Name = "xtpCollars"
        Me.xtpCollars.Size = New System.Drawing.Size(746, 309)
        Me.xtpCollars.Text = "Collar-Filtered Data"
        '
        'GroupControl5
        '
        Me.GroupControl5.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupControl5.Appearance.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.Appearance.Options.UseBackColor = True
        Me.GroupControl5.Appearance.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.ceditCollarFiltered_Original)
        Me.GroupControl5.Controls.Add(Me.ceditCollarFiltered_CO2_Fine)
        Me.GroupControl5.Controls.Add(Me.ceditCollarFiltered_CO2_Narrow)
        Me.GroupControl5.Controls.Add(Me.ceditCollarFiltered_CO2_Standard)
        Me.GroupControl5.Controls.Add(Me.ceditCollarFiltered_Normal_Fine)
        Me.GroupControl5.Controls.Add(Me.ceditCollarFiltered_Custom)
        Me.GroupControl5.Controls.Add(Me.ceditCollarFiltered_Normal_Narrow)
        Me.GroupControl5.Controls.Add(Me.ceditCollarFiltered_Normal_Standard)
        Me.GroupControl5.Location = New System.Drawing.Point(19, 17)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.ShowCaption = False
        Me.GroupControl5.Size = New System.Drawing.Size(709, 275)
        Me.GroupControl5.TabIndex = 0
        '
        'ceditCollarFiltered_Original
        '
        Me.ceditCollarFiltered_Original.Location = New System.Drawing.Point(102, 17)
        Me.ceditCollarFiltered_Original.Name = "ceditCollarFiltered_Original"
        Me.ceditCollarFiltered_Original.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditCollarFiltered_Original.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditCollarFiltered_Original.Properties.Appearance.Options.UseBackColor = True
        Me.ceditCollarFiltered_Original.Properties.Appearance.Options.UseFont = True
        Me.ceditCollarFiltered_Original.Properties.Caption = "Original"
        Me.ceditCollarFiltered_Original.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditCollarFiltered_Original.Properties.RadioGroupIndex = 0
        Me.ceditCollarFiltered_Original.Size = New System.Drawing.Size(160, 19)
        Me.ceditCollarFiltered_Original.TabIndex = 0
        Me.ceditCollarFiltered_Original.TabStop = False
        '
        'ceditCollarFiltered_CO2_Fine
        '
        Me.ceditCollarFiltered_CO2_Fine.Location = New System.Drawing.Point(102, 203)
        Me.ceditCollarFiltered_CO2_Fine.Name = "ceditCollarFiltered_CO2_Fine"
        Me.ceditCollarFiltered_CO2_Fine.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditCollarFiltered_CO2_Fine.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditCollarFiltered_CO2_Fine.Properties.Appearance.Options.UseBackColor = True
        Me.ceditCollarFiltered_CO2_Fine.Properties.Appearance.Options.UseFont = True
        Me.ceditCollarFiltered_CO2_Fine.Properties.Caption = "CO2 - Fine"
        Me.ceditCollarFiltered_CO2_Fine.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditCollarFiltered_CO2_Fine.Properties.RadioGroupIndex = 0
        Me.ceditCollarFiltered_CO2_Fine.Size = New System.Drawing.Size(160, 19)
        Me.ceditCollarFiltered_CO2_Fine.TabIndex = 6
        Me.ceditCollarFiltered_CO2_Fine.TabStop = False
        '
        'ceditCollarFiltered_CO2_Narrow
        '
        Me.ceditCollarFiltered_CO2_Narrow.Location = New System.Drawing.Point(102, 172)
        Me.ceditCollarFiltered_CO2_Narrow.Name = "ceditCollarFiltered_CO2_Narrow"
        Me.ceditCollarFiltered_CO2_Narrow.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditCollarFiltered_CO2_Narrow.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditCollarFiltered_CO2_Narrow.Properties.Appearance.Options.UseBackColor = True
        Me.ceditCollarFiltered_CO2_Narrow.Properties.Appearance.Options.UseFont = True
        Me.ceditCollarFiltered_CO2_Narrow.Properties.Caption = "CO2 - Narrow"
        Me.ceditCollarFiltered_CO2_Narrow.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditCollarFiltered_CO2_Narrow.Properties.RadioGroupIndex = 0
        Me.ceditCollarFiltered_CO2_Narrow.Size = New System.Drawing.Size(160, 19)
        Me.ceditCollarFiltered_CO2_Narrow.TabIndex = 5
        Me.ceditCollarFiltered_CO2_Narrow.TabStop = False
        '
        'ceditCollarFiltered_CO2_Standard
        '
        Me.ceditCollarFiltered_CO2_Standard.Location = New System.Drawing.Point(102, 141)
        Me.ceditCollarFiltered_CO2_Standard.Name = "ceditCollarFiltered_CO2_Standard"
        Me.ceditCollarFiltered_CO2_Standard.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditCollarFiltered_CO2_Standard.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditCollarFiltered_CO2_Standard.Properties.Appearance.Options.UseBackColor = True
        Me.ceditCollarFiltered_CO2_Standard.Properties.Appearance.Options.UseFont = True
        Me.ceditCollarFiltered_CO2_Standard.Properties.Caption = "CO2 - Standard"
        Me.ceditCollarFiltered_CO2_Standard.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditCollarFiltered_CO2_Standard.Properties.RadioGroupIndex = 0
        Me.ceditCollarFiltered_CO2_Standard.Size = New System.Drawing.Size(160, 19)
        Me.ceditCollarFiltered_CO2_Standard.TabIndex = 4
        Me.ceditCollarFiltered_CO2_Standard.TabStop = False
        '
        'ceditCollarFiltered_Normal_Fine
        '
        Me.ceditCollarFiltered_Normal_Fine.Location = New System.Drawing.Point(102, 110)
        Me.ceditCollarFiltered_Normal_Fine.Name = "ceditCollarFiltered_Normal_Fine"
        Me.ceditCollarFiltered_Normal_Fine.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditCollarFiltered_Normal_Fine.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditCollarFiltered_Normal_Fine.Properties.Appearance.Options.UseBackColor = True
        Me.ceditCollarFiltered_Normal_Fine.Properties.Appearance.Options.UseFont = True
        Me.ceditCollarFiltered_Normal_Fine.Properties.Caption = "Normal - Fine"
        Me.ceditCollarFiltered_Normal_Fine.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditCollarFiltered_Normal_Fine.Properties.RadioGroupIndex = 0
        Me.ceditCollarFiltered_Normal_Fine.Size = New System.Drawing.Size(160, 19)
        Me.ceditCollarFiltered_Normal_Fine.TabIndex = 3
        Me.ceditCollarFiltered_Normal_Fine.TabStop = False
        '
        'ceditCollarFiltered_Custom
        '
        Me.ceditCollarFiltered_Custom.Location = New System.Drawing.Point(102, 234)
        Me.ceditCollarFiltered_Custom.Name = "ceditCollarFiltered_Custom"
        Me.ceditCollarFiltered_Custom.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditCollarFiltered_Custom.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditCollarFiltered_Custom.Properties.Appearance.Options.UseBackColor = True
        Me.ceditCollarFiltered_Custom.Properties.Appearance.Options.UseFont = True
        Me.ceditCollarFiltered_Custom.Properties.Caption = "Custom"
        Me.ceditCollarFiltered_Custom.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditCollarFiltered_Custom.Properties.RadioGroupIndex = 0
        Me.ceditCollarFiltered_Custom.Size = New System.Drawing.Size(160, 19)
        Me.ceditCollarFiltered_Custom.TabIndex = 7
        Me.ceditCollarFiltered_Custom.TabStop = False
        '
        'ceditCollarFiltered_Normal_Narrow
        '
        Me.ceditCollarFiltered_Normal_Narrow.Location = New System.Drawing.Point(102, 79)
        Me.ceditCollarFiltered_Normal_Narrow.Name = "ceditCollarFiltered_Normal_Narrow"
        Me.ceditCollarFiltered_Normal_Narrow.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditCollarFiltered_Normal_Narrow.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditCollarFiltered_Normal_Narrow.Properties.Appearance.Options.UseBackColor = True
        Me.ceditCollarFiltered_Normal_Narrow.Properties.Appearance.Options.UseFont = True
        Me.ceditCollarFiltered_Normal_Narrow.Properties.Caption = "Normal - Narrow"
        Me.ceditCollarFiltered_Normal_Narrow.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditCollarFiltered_Normal_Narrow.Properties.RadioGroupIndex = 0
        Me.ceditCollarFiltered_Normal_Narrow.Size = New System.Drawing.Size(160, 19)
        Me.ceditCollarFiltered_Normal_Narrow.TabIndex = 2
        Me.ceditCollarFiltered_Normal_Narrow.TabStop = False
        '
        'ceditCollarFiltered_Normal_Standard
        '
        Me.ceditCollarFiltered_Normal_Standard.EditValue = True
        Me.ceditCollarFiltered_Normal_Standard.Location = New System.Drawing.Point(102, 48)
        Me.ceditCollarFiltered_Normal_Standard.Name = "ceditCollarFiltered_Normal_Standard"
        Me.ceditCollarFiltered_Normal_Standard.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditCollarFiltered_Normal_Standard.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditCollarFiltered_Normal_Standard.Properties.Appearance.Options.UseBackColor = True
        Me.ceditCollarFiltered_Normal_Standard.Properties.Appearance.Options.UseFont = True
        Me.ceditCollarFiltered_Normal_Standard.Properties.Caption = "Normal - Standard"
        Me.ceditCollarFiltered_Normal_Standard.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditCollarFiltered_Normal_Standard.Properties.RadioGroupIndex = 0
        Me.ceditCollarFiltered_Normal_Standard.Size = New System.Drawing.Size(160, 19)
        Me.ceditCollarFiltered_Normal_Standard.TabIndex = 1
        '
        'xtpPeaksOnly
        '
        Me.xtpPeaksOnly.Controls.Add(Me.GroupControl6)
        Me.xtpPeaksOnly.Name = "xtpPeaksOnly"
        Me.xtpPeaksOnly.Size = New System.Drawing.Size(746, 309)
        Me.xtpPeaksOnly.Text = "Peaks only"
        '
        'GroupControl6
        '
        Me.GroupControl6.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupControl6.Appearance.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl6.Appearance.Options.UseBackColor = True
        Me.GroupControl6.Appearance.Options.UseFont = True
        Me.GroupControl6.Controls.Add(Me.ceditPeaksOnly_Custom)
        Me.GroupControl6.Controls.Add(Me.ceditPeaksOnly_Standard)
        Me.GroupControl6.Location = New System.Drawing.Point(19, 17)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.ShowCaption = False
        Me.GroupControl6.Size = New System.Drawing.Size(709, 275)
        Me.GroupControl6.TabIndex = 21
        '
        'ceditPeaksOnly_Custom
        '
        Me.ceditPeaksOnly_Custom.Location = New System.Drawing.Point(102, 241)
        Me.ceditPeaksOnly_Custom.Name = "ceditPeaksOnly_Custom"
        Me.ceditPeaksOnly_Custom.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditPeaksOnly_Custom.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditPeaksOnly_Custom.Properties.Appearance.Options.UseBackColor = True
        Me.ceditPeaksOnly_Custom.Properties.Appearance.Options.UseFont = True
        Me.ceditPeaksOnly_Custom.Properties.Caption = "Custom"
        Me.ceditPeaksOnly_Custom.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditPeaksOnly_Custom.Properties.RadioGroupIndex = 0
        Me.ceditPeaksOnly_Custom.Size = New System.Drawing.Size(160, 19)
        Me.ceditPeaksOnly_Custom.TabIndex = 6
        Me.ceditPeaksOnly_Custom.TabStop = False
        '
        'ceditPeaksOnly_Standard
        '
        Me.ceditPeaksOnly_Standard.EditValue = True
        Me.ceditPeaksOnly_Standard.Location = New System.Drawing.Point(102, 17)
        Me.ceditPeaksOnly_Standard.Name = "ceditPeaksOnly_Standard"
        Me.ceditPeaksOnly_Standard.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditPeaksOnly_Standard.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditPeaksOnly_Standard.Properties.Appearance.Options.UseBackColor = True
        Me.ceditPeaksOnly_Standard.Properties.Appearance.Options.UseFont = True
        Me.ceditPeaksOnly_Standard.Properties.Caption = "Standard"
        Me.ceditPeaksOnly_Standard.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditPeaksOnly_Standard.Properties.RadioGroupIndex = 0
        Me.ceditPeaksOnly_Standard.Size = New System.Drawing.Size(160, 19)
        Me.ceditPeaksOnly_Standard.TabIndex = 0
        '
        'xtpStartOfData
        '
        Me.xtpStartOfData.Controls.Add(Me.GroupControl2)
        Me.xtpStartOfData.Name = "xtpStartOfData"
        Me.xtpStartOfData.Size = New System.Drawing.Size(746, 309)
        Me.xtpStartOfData.Text = "Start-of-Data Trace"
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupControl2.Appearance.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.Appearance.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.ceditStartOfData_Custom)
        Me.GroupControl2.Controls.Add(Me.ceditStartOfData_Autogained)
        Me.GroupControl2.Controls.Add(Me.ceditStartOfData_Standard)
        Me.GroupControl2.Location = New System.Drawing.Point(17, 17)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.ShowCaption = False
        Me.GroupControl2.Size = New System.Drawing.Size(709, 275)
        Me.GroupControl2.TabIndex = 20
        '
        'ceditStartOfData_Custom
        '
        Me.ceditStartOfData_Custom.Location = New System.Drawing.Point(102, 241)
        Me.ceditStartOfData_Custom.Name = "ceditStartOfData_Custom"
        Me.ceditStartOfData_Custom.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditStartOfData_Custom.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditStartOfData_Custom.Properties.Appearance.Options.UseBackColor = True
        Me.ceditStartOfData_Custom.Properties.Appearance.Options.UseFont = True
        Me.ceditStartOfData_Custom.Properties.Caption = "Custom"
        Me.ceditStartOfData_Custom.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditStartOfData_Custom.Properties.RadioGroupIndex = 0
        Me.ceditStartOfData_Custom.Size = New System.Drawing.Size(160, 19)
        Me.ceditStartOfData_Custom.TabIndex = 6
        Me.ceditStartOfData_Custom.TabStop = False
        '
        'ceditStartOfData_Autogained
        '
        Me.ceditStartOfData_Autogained.Location = New System.Drawing.Point(102, 129)
        Me.ceditStartOfData_Autogained.Name = "ceditStartOfData_Autogained"
        Me.ceditStartOfData_Autogained.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditStartOfData_Autogained.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditStartOfData_Autogained.Properties.Appearance.Options.UseBackColor = True
        Me.ceditStartOfData_Autogained.Properties.Appearance.Options.UseFont = True
        Me.ceditStartOfData_Autogained.Properties.Caption = "Autogained"
        Me.ceditStartOfData_Autogained.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditStartOfData_Autogained.Properties.RadioGroupIndex = 0
        Me.ceditStartOfData_Autogained.Size = New System.Drawing.Size(160, 19)
        Me.ceditStartOfData_Autogained.TabIndex = 1
        Me.ceditStartOfData_Autogained.TabStop = False
        '
        'ceditStartOfData_Standard
        '
        Me.ceditStartOfData_Standard.EditValue = True
        Me.ceditStartOfData_Standard.Location = New System.Drawing.Point(102, 17)
        Me.ceditStartOfData_Standard.Name = "ceditStartOfData_Standard"
        Me.ceditStartOfData_Standard.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ceditStartOfData_Standard.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditStartOfData_Standard.Properties.Appearance.Options.UseBackColor = True
        Me.ceditStartOfData_Standard.Properties.Appearance.Options.UseFont = True
        Me.ceditStartOfData_Standard.Properties.Caption = "Standard"
        Me.ceditStartOfData_Standard.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.ceditStartOfData_Standard.Properties.RadioGroupIndex = 0
        Me.ceditStartOfData_Standard.Size = New System.Drawing.Size(160, 19)
        Me.ceditStartOfData_Standard.TabIndex = 0
        '
        'rgApplyType
        '
        Me.rgApplyType.EditValue = "Both"
        Me.rgApplyType.Location = New System.Drawing.Point(26, 388)
        Me.rgApplyType.Name = "rgApplyType"
        Me.rgApplyType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType("Current", Object), "Apply to current shot only (temporary)"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType("Global", Object), "Apply only to Global/Default settings"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType("Both", Object), "Apply to both current shot (temporary) and Global/Default settings")})
        Me.rgApplyType.Size = New System.Drawing.Size(751, 106)
        Me.rgApplyType.TabIndex = 3
        '
        'sbtnSetDefaults
        '
        Me.sbtnSetDefaults.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnSetDefaults.Location = New System.Drawing.Point(25, 524)
        Me.sbtnSetDefaults.Name = "sbtnSetDefaults"
        Me.sbtnSetDefaults.Size = New System.Drawing.Size(127, 23)
        Me.sbtnSetDefaults.TabIndex = 4
        Me.sbtnSetDefaults.Text = "Set Defaults"
        Me.sbtnSetDefaults.ToolTip = "Set to original default settings"
        '
        'dxfrmDataTreatments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(794, 560)
        Me.ControlBox = False
        Me.Controls.Add(Me.sbtnSetDefaults)
        Me.Controls.Add(Me.rgApplyType)
        Me.Controls.Add(Me.xtcDataTreatments)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.sbtnApply)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dxfrmDataTreatments"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Data Treatments Options"
        CType(Me.xtcDataTreatments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcDataTreatments.ResumeLayout(False)
        Me.xtpFluidKick.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.ceditFluidKick_Custom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditFluidKick_Extreme.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditFluidKick_Aggressive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditFluidKick_Moderate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditFluidKick_Minimal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditFluidKick_2_Original_Method.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditFluidKick_1_Newer_Method.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpRawSignal.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.ceditRawSignal_Custom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditRawSignal_Standard.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpAutoAveraged.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.ceditAutoAveraged_Custom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditAutoAveraged_Standard.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpCollars.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.ceditCollarFiltered_Original.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditCollarFiltered_CO2_Fine.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditCollarFiltered_CO2_Narrow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditCollarFiltered_CO2_Standard.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditCollarFiltered_Normal_Fine.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditCollarFiltered_Custom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditCollarFiltered_Normal_Narrow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditCollarFiltered_Normal_Standard.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpPeaksOnly.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.ceditPeaksOnly_Custom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditPeaksOnly_Standard.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpStartOfData.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.ceditStartOfData_Custom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditStartOfData_Autogained.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditStartOfData_Standard.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgApplyType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents xtcDataTreatments As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpFluidKick As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ceditFluidKick_Minimal As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditFluidKick_2_Original_Method As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditFluidKick_1_Newer_Method As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents xtpStartOfData As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ceditStartOfData_Autogained As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditStartOfData_Standard As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rgApplyType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents ceditFluidKick_Extreme As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditFluidKick_Aggressive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditFluidKick_Moderate As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditFluidKick_Custom As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditStartOfData_Custom As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents xtpRawSignal As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpAutoAveraged As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpCollars As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpPeaksOnly As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ceditRawSignal_Custom As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditRawSignal_Standard As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ceditAutoAveraged_Custom As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditAutoAveraged_Standard As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ceditCollarFiltered_Custom As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditCollarFiltered_Normal_Narrow As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditCollarFiltered_Normal_Standard As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ceditPeaksOnly_Custom As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditPeaksOnly_Standard As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditCollarFiltered_CO2_Fine As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditCollarFiltered_CO2_Narrow As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditCollarFiltered_CO2_Standard As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditCollarFiltered_Normal_Fine As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditCollarFiltered_Original As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents sbtnSetDefaults As DevExpress.XtraEditors.SimpleButton
End Class
