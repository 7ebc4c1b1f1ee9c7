Imports DevExpress.XtraEditors.Repository
Imports System.Net.Http
Imports Newtonsoft.Json
Imports DevExpress.Utils
Imports System.Xml.Linq
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Xml
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPLU
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' On the finalizer path disposing is False and managed objects must not be touched;
        ' components is Nothing when the designer added no container-owned components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the base form can release its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Grid1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents btnDownload As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpload As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rdRowsAffected As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents Progress As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents txtDebug As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents listBx As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LayoutControl2 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControl3 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents layDebug As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lblItem As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem

    ''' <summary>
    ''' Shared, so every frmPLU instance reads and writes the same value for the life of the
    ''' process; a change made through one form applies to all of them. Starts at 1.
    ''' </summary>
    Public Shared T23FixDefaultDepartment As Integer = 1
    Private Dt As DataTable
    Private UniqueID As String = ""
    Private CustomTag As String = ""
    Private Xe As XElement = Nothing
    Private TSql As New ToSql
    Dim repository As DevExpress.XtraEditors.Repository.PersistentRepository
    Dim RowsEdited As New List(Of Integer)
    Dim Rs As New Rs232MAT
    Dim DoDownload As Boolean
    Dim emptyBarcodeCounter As Integer = 0
    Dim Number As Integer
    Dim ExCaption As String = ""
    ''' <summary>
    ''' Created with the form but not added to components, so the Dispose override does not release
    ''' it.
    ''' </summary>
    Private myConn As OleDbConnection = New OleDbConnection
    Dim Cmd As OleDbCommand
    Private Trans As OleDbTransaction

    ''' <summary>
    ''' The WithEvents control fields stay Nothing until InitializeComponent creates them, so any
    ''' setup code must come after this call.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The field types a table element's children name in their type attribute.
    ''' </summary>
    Public Enum Types
        AMOUNT
        BIT
        DATE6
        DATE8
        DATETIME
        ENUMS
        FLAGS
        [INTEGER]
        PERCENT
        QUANTITY
        RATE
        [STRING]
        TIME
    End Enum
End Class
