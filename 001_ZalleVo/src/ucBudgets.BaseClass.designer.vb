Partial Class ucBudgets
    Inherits DevExpress.XtraEditors.XtraUserControl

End Class
