Public Class UploadSFiles
    Inherits DevExpress.XtraEditors.XtraForm
End Class
