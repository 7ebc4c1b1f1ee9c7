Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEftPos
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Variables & Properties"
    ''' <summary>
    ''' Dim at class level makes Xe private to frmEftPos. It is Nothing until some code assigns it,
    ''' so any member reading it before then must allow for Nothing.
    ''' </summary>
    Dim Xe As XElement
#End Region

End Class
