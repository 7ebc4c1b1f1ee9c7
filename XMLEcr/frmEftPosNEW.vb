''' <summary>
''' The EFTPOS screen for registers that are not old devices (frmMain.IsOldDevice False).
''' </summary>
Friend Class frmEftPosNEW
    Inherits frmEftPos
End Class
