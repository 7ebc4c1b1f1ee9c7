<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XtraReport1
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Report Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Report Designer
    ' It can be modified using the Report Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Code128Generator7 As DevExpress.XtraPrinting.BarCode.Code128Generator = New DevExpress.XtraPrinting.BarCode.Code128Generator()
        Dim Code128Generator8 As DevExpress.XtraPrinting.BarCode.Code128Generator = New DevExpress.XtraPrinting.BarCode.Code128Generator()
        Dim Code128Generator9 As DevExpress.XtraPrinting.BarCode.Code128Generator = New DevExpress.XtraPrinting.BarCode.Code128Generator()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.DbDataSet1 = New XMLEcr.DBDataSet()
        Me.XpCollection1 = New DevExpress.Xpo.XPCollection(Me.components)
        Me._Index = New DevExpress.XtraReports.UI.XRLabel()
        Me._ClientCode = New DevExpress.XtraReports.UI.XRLabel()
        Me._ClientDescription = New DevExpress.XtraReports.UI.XRLabel()
        Me._MaxBonus = New DevExpress.XtraReports.UI.XRLabel()
        Me._Bonus = New DevExpress.XtraReports.UI.XRLabel()
        Me._DiscountAmount = New DevExpress.XtraReports.UI.XRLabel()
        Me._ComLine1 = New DevExpress.XtraReports.UI.XRLabel()
        Me._ComLine2 = New DevExpress.XtraReports.UI.XRLabel()
        Me._ComLine3 = New DevExpress.XtraReports.UI.XRLabel()
        Me._ComLine4 = New DevExpress.XtraReports.UI.XRLabel()
        Me._DiscountType = New DevExpress.XtraReports.UI.XRLabel()
        Me._ActiveClient = New DevExpress.XtraReports.UI.XRLabel()
        Me._CouponType = New DevExpress.XtraReports.UI.XRLabel()
        Me._IndexItem = New DevExpress.XtraReports.UI.XRLabel()
        Me._CommLine1 = New DevExpress.XtraReports.UI.XRLabel()
        Me._CommLine2 = New DevExpress.XtraReports.UI.XRLabel()
        Me._CommLine3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.barcode1 = New DevExpress.XtraReports.UI.XRBarCode()
        Me.barcode2 = New DevExpress.XtraReports.UI.XRBarCode()
        Me.barcode3 = New DevExpress.XtraReports.UI.XRBarCode()
        CType(Me.DbDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XpCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.barcode3, Me.barcode2, Me.barcode1, Me._CommLine3, Me._CommLine2, Me._CommLine1, Me._IndexItem, Me._CouponType, Me._ActiveClient, Me._DiscountType, Me._ComLine4, Me._ComLine3, Me._ComLine2, Me._ComLine1, Me._DiscountAmount, Me._Bonus, Me._MaxBonus, Me._ClientDescription, Me._ClientCode, Me._Index})
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'TopMargin
        '
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'DbDataSet1
        '
        Me.DbDataSet1.DataSetName = "DBDataSet"
        Me.DbDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        '_Index
        '
        Me._Index.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me._Index.Name = "_Index"
        Me._Index.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me._Index.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me._Index.Text = "_Index"
        '
        '_ClientCode
        '
        Me._ClientCode.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 22.99999!)
        Me._ClientCode.Name = "_ClientCode"
        Me._ClientCode.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me._ClientCode.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me._ClientCode.Text = "_ClientCode"
        '
        '_ClientDescription
        '
        Me._ClientDescription.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 45.99997!)
        Me._ClientDescription.Name = "_ClientDescription"
        Me._ClientDescription.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me._ClientDescription.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me._ClientDescription.Text = "_ClientDescription"
        '
        '_MaxBonus
        '
        Me._MaxBonus.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 68.99995!)
        Me._MaxBonus.Name = "_MaxBonus"
        Me._MaxBonus.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me._MaxBonus.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me._MaxBonus.Text = "_MaxBonus"
        '
        '_Bonus
        '
        Me._Bonus.LocationFloat = New DevExpress.Utils.PointFloat(117.7083!, 0.0!)
        Me._Bonus.Name = "_Bonus"
        Me._Bonus.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me._Bonus.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me._Bonus.Text = "_Bonus"
        '
        '_DiscountAmount
        '
        Me._DiscountAmount.LocationFloat = New DevExpress.Utils.PointFloat(117.7083!, 22.99999!)
        Me._DiscountAmount.Name = "_DiscountAmount"
        Me._DiscountAmount.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me._DiscountAmount.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me._DiscountAmount.Text = "_DiscountAmount"
        '
        '_ComLine1
        '
        Me._ComLine1.LocationFloat = New DevExpress.Utils.PointFloat(117.7083!, 45.99997!)
        Me._ComLine1.Name = "_ComLine1"
        Me._ComLine1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me._ComLine1.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me._ComLine1.Text = "_ComLine1"
        '
        '_ComLine2
        '
        Me._ComLine2.LocationFloat = New DevExpress.Utils.PointFloat(117.7083!, 68.99995!)
        Me._ComLine2.Name = "_ComLine2"
        Me._ComLine2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me._ComLine2.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me._ComLine2.Text = "_ComLine2"
        '
        '_ComLine3
        '
        Me._ComLine3.LocationFloat = New DevExpress.Utils.PointFloat(230.2083!, 0.0!)
        Me._ComLine3.Name = "_ComLine3"
        Me._ComLine3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me._ComLine3.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me._ComLine3.Text = "_ComLine3"
        '
        '_ComLine4
        '
        Me._ComLine4.LocationFloat = New DevExpress.Utils.PointFloat(230.2083!, 22.99999!)
        Me._ComLine4.Name = "_ComLine4"
        Me._ComLine4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me._ComLine4.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me._ComLine4.Text = "_ComLine4"
        '
        '_DiscountType
        '
        Me._DiscountType.LocationFloat = New DevExpress.Utils.PointFloat(230.2083!, 45.99997!)
        Me._DiscountType.Name = "_DiscountType"
        Me._DiscountType.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me._DiscountType.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me._DiscountType.Text = "_DiscountType"
        '
        '_ActiveClient
        '
        Me._ActiveClient.LocationFloat = New DevExpress.Utils.PointFloat(230.2083!, 68.99995!)
        Me._ActiveClient.Name = "_ActiveClient"
        Me._ActiveClient.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me._ActiveClient.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me._ActiveClient.Text = "_ActiveClient"
        '
        '_CouponType
        '
        Me._CouponType.LocationFloat = New DevExpress.Utils.PointFloat(334.375!, 0.0!)
        Me._CouponType.Name = "_CouponType"
        Me._CouponType.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me._CouponType.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me._CouponType.Text = "_CouponType"
        '
        '_IndexItem
        '
        Me._IndexItem.LocationFloat = New DevExpress.Utils.PointFloat(334.375!, 22.99999!)
        Me._IndexItem.Name = "_IndexItem"
        Me._IndexItem.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me._IndexItem.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me._IndexItem.Text = "_IndexItem"
        '
        '_CommLine1
        '
        Me._CommLine1.LocationFloat = New DevExpress.Utils.PointFloat(334.375!, 45.99997!)
        Me._CommLine1.Name = "_CommLine1"
        Me._CommLine1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me._CommLine1.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me._CommLine1.Text = "_CommLine1"
        '
        '_CommLine2
        '
        Me._CommLine2.LocationFloat = New DevExpress.Utils.PointFloat(334.375!, 68.99995!)
        Me._CommLine2.Name = "_CommLine2"
        Me._CommLine2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me._CommLine2.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me._CommLine2.Text = "_CommLine2"
        '
        '_CommLine3
        '
        Me._CommLine3.LocationFloat = New DevExpress.Utils.PointFloat(452.0833!, 0.0!)
        Me._CommLine3.Name = "_CommLine3"
        Me._CommLine3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me._CommLine3.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me._CommLine3.Text = "_CommLine3"
        '
        'barcode1
        '
        Me.barcode1.LocationFloat = New DevExpress.Utils.PointFloat(452.0833!, 22.99999!)
        Me.barcode1.Name = "barcode1"
        Me.barcode1.Padding = New DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 0, 100.0!)
        Me.barcode1.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me.barcode1.Symbology = Code128Generator7
        '
        'barcode2
        '
        Me.barcode2.LocationFloat = New DevExpress.Utils.PointFloat(452.0833!, 45.99997!)
        Me.barcode2.Name = "barcode2"
        Me.barcode2.Padding = New DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 0, 100.0!)
        Me.barcode2.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me.barcode2.Symbology = Code128Generator8
        '
        'barcode3
        '
        Me.barcode3.LocationFloat = New DevExpress.Utils.PointFloat(452.0833!, 68.99995!)
        Me.barcode3.Name = "barcode3"
        Me.barcode3.Padding = New DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 0, 100.0!)
        Me.barcode3.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me.barcode3.Symbology = Code128Generator9
        '
        'XtraReport1
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.DataSource = Me.DbDataSet1
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.Version = "13.2"
        CType(Me.DbDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XpCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents DbDataSet1 As DBDataSet
    Friend WithEvents XpCollection1 As DevExpress.Xpo.XPCollection
    Friend WithEvents _ActiveClient As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents _DiscountType As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents _ComLine4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents _ComLine3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents _ComLine2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents _ComLine1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents _DiscountAmount As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents _Bonus As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents _MaxBonus As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents _ClientDescription As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents _ClientCode As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents _Index As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents _CommLine2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents _CommLine1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents _IndexItem As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents _CouponType As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents _CommLine3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents barcode3 As DevExpress.XtraReports.UI.XRBarCode
    Friend WithEvents barcode2 As DevExpress.XtraReports.UI.XRBarCode
    Friend WithEvents barcode1 As DevExpress.XtraReports.UI.XRBarCode
End Class
