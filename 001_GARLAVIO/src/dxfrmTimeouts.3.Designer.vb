Partial Class dxfrmTimeouts
    Inherits DevExpress.XtraEditors.XtraForm

End Class
