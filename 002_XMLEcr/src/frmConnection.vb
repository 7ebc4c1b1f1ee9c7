Public Class frmConnection
    Inherits DevExpress.XtraEditors.XtraForm
End Class
