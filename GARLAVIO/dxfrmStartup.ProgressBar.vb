' Adds a DevExpress progress bar field to this partial startup form.
Partial Public Class dxfrmStartup
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Component Menu "


    ''' <summary>
    ''' WithEvents lets methods of this class handle the bar's events through Handles clauses.
    ''' </summary>
    Private WithEvents progressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
#End Region

End Class
