Public Class frmIssuerInfo
    Inherits DevExpress.XtraEditors.XtraForm
End Class
