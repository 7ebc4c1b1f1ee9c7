''' <summary>
''' Controls, layout and Dispose come from this class's designer partial.
''' </summary>
Public Class frmBackupDatabases

End Class
