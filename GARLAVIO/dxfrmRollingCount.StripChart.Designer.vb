Partial Class dxfrmRollingCount
    Inherits DevExpress.XtraEditors.XtraForm

    Private WithEvents cfxStripChart As ChartFX.WinForms.Chart
End Class
