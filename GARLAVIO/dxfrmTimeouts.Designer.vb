<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmTimeouts
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picDongleStatus As System.Windows.Forms.PictureBox
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnDefaults As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sedit_PAMS_ReadStatus As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sedit_TOMS_ReadStatus As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TA_ReadStatus As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PBMS_ReadStatus As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sedit_TOMS_SetTime As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TA_SetTime As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PBMS_SetTime As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PAMS_SetTime As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TOMS_FFSFind As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TA_FFSFind As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PBMS_FFSFind As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PAMS_FFSFind As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TOMS_FFSFree As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TA_FFSFree As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PBMS_FFSFree As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PAMS_FFSFree As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TOMS_FFSAlloc As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TA_FFSAlloc As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PBMS_FFSAlloc As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PAMS_FFSAlloc As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TOMS_FFSWrite As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TA_FFSWrite As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PBMS_FFSWrite As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PAMS_FFSWrite As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TOMS_FFSRead As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TA_FFSRead As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PBMS_FFSRead As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PAMS_FFSRead As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TOMS_ManualAcousticShot As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TA_ManualAcousticShot As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PBMS_ManualAcousticShot As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PAMS_ManualAcousticShot As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sedit_TOMS_KillConnection As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TA_KillConnection As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PBMS_KillConnection As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PAMS_KillConnection As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TOMS_SetFastMode As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TA_SetFastMode As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PBMS_SetFastMode As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PAMS_SetFastMode As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TOMS_GetDongleAddress As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TA_GetDongleAddress As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PBMS_GetDongleAddress As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PAMS_GetDongleAddress As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TOMS_GetDongleVersion As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TA_GetDongleVersion As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PBMS_GetDongleVersion As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PAMS_GetDongleVersion As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TOMS_ConnectedViaBluetooth As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TA_ConnectedViaBluetooth As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PBMS_ConnectedViaBluetooth As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PAMS_ConnectedViaBluetooth As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TOMS_RebootDongle As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TA_RebootDongle As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PBMS_RebootDongle As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PAMS_RebootDongle As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TOMS_EndCommandMode As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TA_EndCommandMode As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PBMS_EndCommandMode As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PAMS_EndCommandMode As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sedit_TOMS_SetCommandMode As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TA_SetCommandMode As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PBMS_SetCommandMode As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PAMS_SetCommandMode As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TOMS_ConnectToDevice As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_TA_ConnectToDevice As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PBMS_ConnectToDevice As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sedit_PAMS_ConnectToDevice As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnMaxTimeouts As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnSlowComm As DevExpress.XtraEditors.SimpleButton
End Class
