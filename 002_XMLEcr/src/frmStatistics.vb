Public Class frmStatistics
    Inherits DevExpress.XtraEditors.XtraForm
End Class
