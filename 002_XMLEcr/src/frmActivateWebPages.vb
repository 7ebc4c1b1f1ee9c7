Public Class frmActivateWebPages
    Inherits DevExpress.XtraEditors.XtraForm
End Class
