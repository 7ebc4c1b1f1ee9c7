Public Class frmControls
    Inherits DevExpress.XtraEditors.XtraForm

    Public Enum LoadControl
        Labeling
    End Enum

    Public Sub New(Control As LoadControl)
    End Sub
End Class
