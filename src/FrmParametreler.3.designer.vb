Partial Class FrmParametreler
    Inherits DevExpress.XtraEditors.XtraForm

End Class
