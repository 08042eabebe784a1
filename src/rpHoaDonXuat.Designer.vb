<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rpHoaDonXuat
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Designer
    'It can be modified using the Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim SummaryRunning1 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim ConnectionParameters1 As DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters = New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters()
        Dim CustomSqlQuery1 As DevExpress.DataAccess.Sql.TableQuery = New DevExpress.DataAccess.Sql.TableQuery()
        Dim TableInfo1 As DevExpress.DataAccess.Sql.TableInfo = New DevExpress.DataAccess.Sql.TableInfo()
        Dim ColumnInfo1 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo2 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo3 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo4 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo5 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo6 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo7 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo8 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo9 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo10 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo11 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo12 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo13 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo14 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo15 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo16 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo17 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo18 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo19 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo20 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo21 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpHoaDonXuat))
        Dim SummaryRunning2 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim SummaryRunning3 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim SummaryRunning4 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim SummaryRunning5 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim SummaryRunning6 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim SummaryRunning7 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim ShapeLine1 As DevExpress.XtraPrinting.Shape.ShapeLine = New DevExpress.XtraPrinting.Shape.ShapeLine()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.lbltt = New DevExpress.XtraReports.UI.XRLabel()
        Me.lbldg = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblsl = New DevExpress.XtraReports.UI.XRLabel()
        Me.lbldvt = New DevExpress.XtraReports.UI.XRLabel()
        Me.lbltenhang = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblstt = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.lblTaikhoan = New DevExpress.XtraReports.UI.XRLabel()
        Me.SqlDataSource1 = New DevExpress.DataAccess.Sql.SqlDataSource()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.lblSoTKDV = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblNam = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblThang = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblNgay = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblstk = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblhinhthuc = New DevExpress.XtraReports.UI.XRLabel()
        Me.lbldiachi = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblmst = New DevExpress.XtraReports.UI.XRLabel()
        Me.lbldonvi = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblnguoimua = New DevExpress.XtraReports.UI.XRLabel()
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand()
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.lblTenThuTruong = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTenBanHang = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblBangChu = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTongtien = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTienVat = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblVat = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblCongtien = New DevExpress.XtraReports.UI.XRLabel()
        Me.line = New DevExpress.XtraReports.UI.XRShape()
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand()
        Me.lblVersion = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTaikhoanTao = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.BackColor = System.Drawing.Color.White
        Me.Detail.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lbltt, Me.lbldg, Me.lblsl, Me.lbldvt, Me.lbltenhang, Me.lblstt})
        Me.Detail.HeightF = 30.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.StylePriority.UseBackColor = False
        Me.Detail.StylePriority.UseBorders = False
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'lbltt
        '
        Me.lbltt.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lbltt.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Thành tiền", "{0:n0}")})
        Me.lbltt.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltt.LocationFloat = New DevExpress.Utils.PointFloat(614.5837!, 0.0!)
        Me.lbltt.Name = "lbltt"
        Me.lbltt.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lbltt.SizeF = New System.Drawing.SizeF(134.4164!, 30.0!)
        Me.lbltt.StylePriority.UseBorders = False
        Me.lbltt.StylePriority.UseFont = False
        Me.lbltt.StylePriority.UseTextAlignment = False
        Me.lbltt.Text = "lbltt"
        Me.lbltt.TextAlignment = DevExpress.XtraPrinting.TextAlignment.BottomRight
        '
        'lbldg
        '
        Me.lbldg.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lbldg.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Đơn giá", "{0:n0}")})
        Me.lbldg.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldg.LocationFloat = New DevExpress.Utils.PointFloat(472.9584!, 0.0!)
        Me.lbldg.Name = "lbldg"
        Me.lbldg.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lbldg.SizeF = New System.Drawing.SizeF(141.6254!, 30.0!)
        Me.lbldg.StylePriority.UseBorders = False
        Me.lbldg.StylePriority.UseFont = False
        Me.lbldg.StylePriority.UseTextAlignment = False
        Me.lbldg.Text = "lbldg"
        Me.lbldg.TextAlignment = DevExpress.XtraPrinting.TextAlignment.BottomRight
        '
        'lblsl
        '
        Me.lblsl.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblsl.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.SL", "{0:n0}")})
        Me.lblsl.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsl.LocationFloat = New DevExpress.Utils.PointFloat(397.9584!, 0.0!)
        Me.lblsl.Name = "lblsl"
        Me.lblsl.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblsl.SizeF = New System.Drawing.SizeF(75.0!, 30.0!)
        Me.lblsl.StylePriority.UseBorders = False
        Me.lblsl.StylePriority.UseFont = False
        Me.lblsl.StylePriority.UseTextAlignment = False
        Me.lblsl.Text = "lblsl"
        Me.lblsl.TextAlignment = DevExpress.XtraPrinting.TextAlignment.BottomCenter
        '
        'lbldvt
        '
        Me.lbldvt.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lbldvt.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.ĐVT")})
        Me.lbldvt.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldvt.LocationFloat = New DevExpress.Utils.PointFloat(330.25!, 0.0!)
        Me.lbldvt.Name = "lbldvt"
        Me.lbldvt.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lbldvt.SizeF = New System.Drawing.SizeF(67.70834!, 30.0!)
        Me.lbldvt.StylePriority.UseBorders = False
        Me.lbldvt.StylePriority.UseFont = False
        Me.lbldvt.StylePriority.UseTextAlignment = False
        Me.lbldvt.TextAlignment = DevExpress.XtraPrinting.TextAlignment.BottomCenter
        '
        'lbltenhang
        '
        Me.lbltenhang.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lbltenhang.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Tên MH")})
        Me.lbltenhang.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltenhang.LocationFloat = New DevExpress.Utils.PointFloat(50.00003!, 0.0!)
        Me.lbltenhang.Name = "lbltenhang"
        Me.lbltenhang.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lbltenhang.SizeF = New System.Drawing.SizeF(280.25!, 30.0!)
        Me.lbltenhang.StylePriority.UseBorders = False
        Me.lbltenhang.StylePriority.UseFont = False
        Me.lbltenhang.StylePriority.UseTextAlignment = False
        Me.lbltenhang.Text = "lbltenhang"
        Me.lbltenhang.TextAlignment = DevExpress.XtraPrinting.TextAlignment.BottomLeft
        '
        'lblstt
        '
        Me.lblstt.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblstt.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.stt")})
        Me.lblstt.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstt.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.lblstt.Name = "lblstt"
        Me.lblstt.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblstt.SizeF = New System.Drawing.SizeF(50.00003!, 30.0!)
        Me.lblstt.StylePriority.UseBorders = False
        Me.lblstt.StylePriority.UseFont = False
        Me.lblstt.StylePriority.UseTextAlignment = False
        SummaryRunning1.FormatString = "{0:n0}"
        SummaryRunning1.Func = DevExpress.XtraReports.UI.SummaryFunc.RecordNumber
        SummaryRunning1.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.lblstt.Summary = SummaryRunning1
        Me.lblstt.TextAlignment = DevExpress.XtraPrinting.TextAlignment.BottomCenter
        '
        'TopMargin
        '
        Me.TopMargin.HeightF = 39.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPageInfo1, Me.lblTaikhoanTao, Me.lblVersion, Me.lblTaikhoan})
        Me.BottomMargin.HeightF = 23.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'lblTaikhoan
        '
        Me.lblTaikhoan.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblTaikhoan.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaikhoan.LocationFloat = New DevExpress.Utils.PointFloat(495.8334!, 0.0!)
        Me.lblTaikhoan.Name = "lblTaikhoan"
        Me.lblTaikhoan.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTaikhoan.SizeF = New System.Drawing.SizeF(203.1247!, 23.0!)
        Me.lblTaikhoan.StylePriority.UseBorders = False
        Me.lblTaikhoan.StylePriority.UseFont = False
        Me.lblTaikhoan.StylePriority.UseTextAlignment = False
        Me.lblTaikhoan.Text = "Tài khoản"
        Me.lblTaikhoan.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'SqlDataSource1
        '
        Me.SqlDataSource1.ConnectionName = "(local)_pharmaConnection"
        ConnectionParameters1.AuthorizationType = DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.Windows
        ConnectionParameters1.DatabaseName = "pharma"
        ConnectionParameters1.ServerName = "(local)"
        Me.SqlDataSource1.ConnectionParameters = ConnectionParameters1
        Me.SqlDataSource1.Name = "SqlDataSource1"
        CustomSqlQuery1.Name = "CustomSqlQuery"
        TableInfo1.Name = "vHoadonxuat"
        ColumnInfo1.Name = "Số HĐ"
        ColumnInfo2.Name = "KHHĐ"
        ColumnInfo3.Name = "Ngày HĐ"
        ColumnInfo4.Name = "Người mua"
        ColumnInfo5.Name = "Đơn vị"
        ColumnInfo6.Name = "mst"
        ColumnInfo7.Name = "Địa chỉ"
        ColumnInfo8.Name = "Hình thức TT"
        ColumnInfo9.Name = "Số TK"
        ColumnInfo10.Name = "Mã MH"
        ColumnInfo11.Name = "Tên MH"
        ColumnInfo12.Name = "ĐVT"
        ColumnInfo13.Name = "sl"
        ColumnInfo14.Name = "Đơn giá"
        ColumnInfo15.Name = "Thành tiền"
        ColumnInfo16.Name = "stt"
        ColumnInfo17.Name = "vat"
        ColumnInfo18.Name = "Tiền Vat"
        ColumnInfo19.Name = "Tiền chưa Vat"
        ColumnInfo20.Name = "Tiền có Vat"
        ColumnInfo21.Name = "id"
        TableInfo1.SelectedColumns.AddRange(New DevExpress.DataAccess.Sql.ColumnInfo() {ColumnInfo1, ColumnInfo2, ColumnInfo3, ColumnInfo4, ColumnInfo5, ColumnInfo6, ColumnInfo7, ColumnInfo8, ColumnInfo9, ColumnInfo10, ColumnInfo11, ColumnInfo12, ColumnInfo13, ColumnInfo14, ColumnInfo15, ColumnInfo16, ColumnInfo17, ColumnInfo18, ColumnInfo19, ColumnInfo20, ColumnInfo21})
        CustomSqlQuery1.Tables.AddRange(New DevExpress.DataAccess.Sql.TableInfo() {TableInfo1})
        Me.SqlDataSource1.Queries.AddRange(New DevExpress.DataAccess.Sql.SqlQuery() {CustomSqlQuery1})
        Me.SqlDataSource1.ResultSchemaSerializable = resources.GetString("SqlDataSource1.ResultSchemaSerializable")
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblSoTKDV, Me.lblNam, Me.lblThang, Me.lblNgay, Me.lblstk, Me.lblhinhthuc, Me.lbldiachi, Me.lblmst, Me.lbldonvi, Me.lblnguoimua})
        Me.ReportHeader.HeightF = 314.9583!
        Me.ReportHeader.Name = "ReportHeader"
        Me.ReportHeader.Scripts.OnAfterPrint = "ReportHeader_AfterPrint"
        '
        'lblSoTKDV
        '
        Me.lblSoTKDV.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblSoTKDV.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoTKDV.LocationFloat = New DevExpress.Utils.PointFloat(196.875!, 104.7916!)
        Me.lblSoTKDV.Name = "lblSoTKDV"
        Me.lblSoTKDV.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSoTKDV.SizeF = New System.Drawing.SizeF(502.0831!, 23.0!)
        Me.lblSoTKDV.StylePriority.UseBorders = False
        Me.lblSoTKDV.StylePriority.UseFont = False
        Me.lblSoTKDV.StylePriority.UseTextAlignment = False
        Me.lblSoTKDV.Text = "lblSoTKDV"
        Me.lblSoTKDV.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblNam
        '
        Me.lblNam.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNam.LocationFloat = New DevExpress.Utils.PointFloat(410.4583!, 21.45831!)
        Me.lblNam.Name = "lblNam"
        Me.lblNam.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblNam.SizeF = New System.Drawing.SizeF(59.37503!, 23.0!)
        Me.lblNam.StylePriority.UseFont = False
        Me.lblNam.StylePriority.UseTextAlignment = False
        Me.lblNam.Text = "1980"
        Me.lblNam.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblThang
        '
        Me.lblThang.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThang.LocationFloat = New DevExpress.Utils.PointFloat(317.75!, 21.45831!)
        Me.lblThang.Name = "lblThang"
        Me.lblThang.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblThang.SizeF = New System.Drawing.SizeF(46.83337!, 23.0!)
        Me.lblThang.StylePriority.UseFont = False
        Me.lblThang.StylePriority.UseTextAlignment = False
        Me.lblThang.Text = "lblThang"
        Me.lblThang.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblNgay
        '
        Me.lblNgay.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNgay.LocationFloat = New DevExpress.Utils.PointFloat(211.4584!, 21.45831!)
        Me.lblNgay.Name = "lblNgay"
        Me.lblNgay.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblNgay.SizeF = New System.Drawing.SizeF(40.625!, 23.0!)
        Me.lblNgay.StylePriority.UseFont = False
        Me.lblNgay.StylePriority.UseTextAlignment = False
        Me.lblNgay.Text = "lblNgay"
        Me.lblNgay.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblstk
        '
        Me.lblstk.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblstk.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Số TK")})
        Me.lblstk.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstk.LocationFloat = New DevExpress.Utils.PointFloat(495.8334!, 291.9583!)
        Me.lblstk.Name = "lblstk"
        Me.lblstk.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblstk.SizeF = New System.Drawing.SizeF(203.125!, 23.0!)
        Me.lblstk.StylePriority.UseBorders = False
        Me.lblstk.StylePriority.UseFont = False
        Me.lblstk.Text = "lblstk"
        '
        'lblhinhthuc
        '
        Me.lblhinhthuc.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblhinhthuc.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Hình thức TT")})
        Me.lblhinhthuc.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblhinhthuc.LocationFloat = New DevExpress.Utils.PointFloat(196.875!, 291.9583!)
        Me.lblhinhthuc.Name = "lblhinhthuc"
        Me.lblhinhthuc.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblhinhthuc.SizeF = New System.Drawing.SizeF(152.0833!, 23.0!)
        Me.lblhinhthuc.StylePriority.UseBorders = False
        Me.lblhinhthuc.StylePriority.UseFont = False
        Me.lblhinhthuc.Text = "lblhinhthuc"
        '
        'lbldiachi
        '
        Me.lbldiachi.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lbldiachi.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Địa chỉ")})
        Me.lbldiachi.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldiachi.LocationFloat = New DevExpress.Utils.PointFloat(196.875!, 268.9583!)
        Me.lbldiachi.Name = "lbldiachi"
        Me.lbldiachi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lbldiachi.SizeF = New System.Drawing.SizeF(502.0834!, 22.99997!)
        Me.lbldiachi.StylePriority.UseBorders = False
        Me.lbldiachi.StylePriority.UseFont = False
        Me.lbldiachi.Text = "lbldiachi"
        '
        'lblmst
        '
        Me.lblmst.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblmst.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.MST")})
        Me.lblmst.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmst.LocationFloat = New DevExpress.Utils.PointFloat(196.875!, 245.9584!)
        Me.lblmst.Name = "lblmst"
        Me.lblmst.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblmst.SizeF = New System.Drawing.SizeF(502.0834!, 23.00002!)
        Me.lblmst.StylePriority.UseBorders = False
        Me.lblmst.StylePriority.UseFont = False
        Me.lblmst.Text = "lblmst"
        '
        'lbldonvi
        '
        Me.lbldonvi.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lbldonvi.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Đơn vị")})
        Me.lbldonvi.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldonvi.LocationFloat = New DevExpress.Utils.PointFloat(196.875!, 222.9584!)
        Me.lbldonvi.Name = "lbldonvi"
        Me.lbldonvi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lbldonvi.SizeF = New System.Drawing.SizeF(502.0834!, 23.0!)
        Me.lbldonvi.StylePriority.UseBorders = False
        Me.lbldonvi.StylePriority.UseFont = False
        Me.lbldonvi.Text = "lbldonvi"
        '
        'lblnguoimua
        '
        Me.lblnguoimua.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblnguoimua.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Người mua")})
        Me.lblnguoimua.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnguoimua.LocationFloat = New DevExpress.Utils.PointFloat(196.875!, 199.9583!)
        Me.lblnguoimua.Name = "lblnguoimua"
        Me.lblnguoimua.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblnguoimua.SizeF = New System.Drawing.SizeF(502.0834!, 23.0!)
        Me.lblnguoimua.StylePriority.UseBorders = False
        Me.lblnguoimua.StylePriority.UseFont = False
        Me.lblnguoimua.Text = "lblnguoimua"
        '
        'PageHeader
        '
        Me.PageHeader.HeightF = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblTenThuTruong, Me.lblTenBanHang, Me.lblBangChu, Me.lblTongtien, Me.lblTienVat, Me.lblVat, Me.lblCongtien, Me.line})
        Me.ReportFooter.HeightF = 160.9584!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblTenThuTruong
        '
        Me.lblTenThuTruong.AutoWidth = True
        Me.lblTenThuTruong.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblTenThuTruong.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTenThuTruong.LocationFloat = New DevExpress.Utils.PointFloat(495.8334!, 132.9584!)
        Me.lblTenThuTruong.Name = "lblTenThuTruong"
        Me.lblTenThuTruong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTenThuTruong.SizeF = New System.Drawing.SizeF(226.0416!, 28.00002!)
        Me.lblTenThuTruong.StylePriority.UseBorders = False
        Me.lblTenThuTruong.StylePriority.UseFont = False
        Me.lblTenThuTruong.StylePriority.UseTextAlignment = False
        SummaryRunning2.FormatString = "{0:n0}"
        Me.lblTenThuTruong.Summary = SummaryRunning2
        Me.lblTenThuTruong.Text = "Thủ trưởng"
        Me.lblTenThuTruong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblTenBanHang
        '
        Me.lblTenBanHang.AutoWidth = True
        Me.lblTenBanHang.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblTenBanHang.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTenBanHang.LocationFloat = New DevExpress.Utils.PointFloat(150.0001!, 132.9584!)
        Me.lblTenBanHang.Name = "lblTenBanHang"
        Me.lblTenBanHang.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTenBanHang.SizeF = New System.Drawing.SizeF(226.0415!, 28.00002!)
        Me.lblTenBanHang.StylePriority.UseBorders = False
        Me.lblTenBanHang.StylePriority.UseFont = False
        Me.lblTenBanHang.StylePriority.UseTextAlignment = False
        SummaryRunning3.FormatString = "{0:n0}"
        Me.lblTenBanHang.Summary = SummaryRunning3
        Me.lblTenBanHang.Text = "Bán hàng"
        Me.lblTenBanHang.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblBangChu
        '
        Me.lblBangChu.AutoWidth = True
        Me.lblBangChu.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblBangChu.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBangChu.LocationFloat = New DevExpress.Utils.PointFloat(150.0001!, 104.9584!)
        Me.lblBangChu.Name = "lblBangChu"
        Me.lblBangChu.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblBangChu.SizeF = New System.Drawing.SizeF(102.0833!, 28.0!)
        Me.lblBangChu.StylePriority.UseBorders = False
        Me.lblBangChu.StylePriority.UseFont = False
        Me.lblBangChu.StylePriority.UseTextAlignment = False
        SummaryRunning4.FormatString = "{0:n0}"
        Me.lblBangChu.Summary = SummaryRunning4
        Me.lblBangChu.Text = "Bang chữ"
        Me.lblBangChu.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblTongtien
        '
        Me.lblTongtien.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblTongtien.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Tiền có Vat", "{0:n0}")})
        Me.lblTongtien.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTongtien.LocationFloat = New DevExpress.Utils.PointFloat(614.5838!, 86.20834!)
        Me.lblTongtien.Name = "lblTongtien"
        Me.lblTongtien.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTongtien.SizeF = New System.Drawing.SizeF(134.4164!, 28.0!)
        Me.lblTongtien.StylePriority.UseBorders = False
        Me.lblTongtien.StylePriority.UseFont = False
        Me.lblTongtien.StylePriority.UseTextAlignment = False
        SummaryRunning5.FormatString = "{0:n0}"
        Me.lblTongtien.Summary = SummaryRunning5
        Me.lblTongtien.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'lblTienVat
        '
        Me.lblTienVat.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblTienVat.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTienVat.LocationFloat = New DevExpress.Utils.PointFloat(614.5838!, 58.20834!)
        Me.lblTienVat.Name = "lblTienVat"
        Me.lblTienVat.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTienVat.SizeF = New System.Drawing.SizeF(134.4164!, 28.0!)
        Me.lblTienVat.StylePriority.UseBorders = False
        Me.lblTienVat.StylePriority.UseFont = False
        Me.lblTienVat.StylePriority.UseTextAlignment = False
        Me.lblTienVat.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'lblVat
        '
        Me.lblVat.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblVat.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVat.LocationFloat = New DevExpress.Utils.PointFloat(150.0001!, 58.20834!)
        Me.lblVat.Name = "lblVat"
        Me.lblVat.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblVat.SizeF = New System.Drawing.SizeF(147.9582!, 28.0!)
        Me.lblVat.StylePriority.UseBorders = False
        Me.lblVat.StylePriority.UseFont = False
        Me.lblVat.StylePriority.UseTextAlignment = False
        SummaryRunning6.Func = DevExpress.XtraReports.UI.SummaryFunc.Custom
        Me.lblVat.Summary = SummaryRunning6
        Me.lblVat.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblCongtien
        '
        Me.lblCongtien.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblCongtien.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Thành tiền")})
        Me.lblCongtien.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCongtien.LocationFloat = New DevExpress.Utils.PointFloat(614.5837!, 30.20833!)
        Me.lblCongtien.Name = "lblCongtien"
        Me.lblCongtien.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCongtien.SizeF = New System.Drawing.SizeF(134.4164!, 28.0!)
        Me.lblCongtien.StylePriority.UseBorders = False
        Me.lblCongtien.StylePriority.UseFont = False
        Me.lblCongtien.StylePriority.UseTextAlignment = False
        SummaryRunning7.FormatString = "{0:n0}"
        SummaryRunning7.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.lblCongtien.Summary = SummaryRunning7
        Me.lblCongtien.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'line
        '
        Me.line.Angle = 227
        Me.line.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.line.LocationFloat = New DevExpress.Utils.PointFloat(72.9167!, 0.0!)
        Me.line.Name = "line"
        Me.line.Shape = ShapeLine1
        Me.line.SizeF = New System.Drawing.SizeF(676.0835!, 28.0!)
        Me.line.Stretch = True
        Me.line.StylePriority.UseBorders = False
        '
        'PageFooter
        '
        Me.PageFooter.HeightF = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblVersion
        '
        Me.lblVersion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.lblVersion.LocationFloat = New DevExpress.Utils.PointFloat(0.9996948!, 0.0!)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblVersion.SizeF = New System.Drawing.SizeF(299.5003!, 23.0!)
        Me.lblVersion.StylePriority.UseFont = False
        Me.lblVersion.StylePriority.UseTextAlignment = False
        Me.lblVersion.Text = "lblVersion"
        Me.lblVersion.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblTaikhoanTao
        '
        Me.lblTaikhoanTao.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaikhoanTao.LocationFloat = New DevExpress.Utils.PointFloat(300.9997!, 0.0!)
        Me.lblTaikhoanTao.Name = "lblTaikhoanTao"
        Me.lblTaikhoanTao.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTaikhoanTao.SizeF = New System.Drawing.SizeF(194.8337!, 23.0!)
        Me.lblTaikhoanTao.StylePriority.UseFont = False
        Me.lblTaikhoanTao.StylePriority.UseTextAlignment = False
        Me.lblTaikhoanTao.Text = "Tài khoản"
        Me.lblTaikhoanTao.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'XrPageInfo1
        '
        Me.XrPageInfo1.LocationFloat = New DevExpress.Utils.PointFloat(698.9581!, 0.0!)
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrPageInfo1.SizeF = New System.Drawing.SizeF(51.04224!, 23.0!)
        Me.XrPageInfo1.StylePriority.UseTextAlignment = False
        Me.XrPageInfo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'rpHoaDonXuat
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.ReportHeader, Me.PageHeader, Me.ReportFooter, Me.PageFooter})
        Me.ComponentStorage.Add(Me.SqlDataSource1)
        Me.DataMember = "CustomSqlQuery"
        Me.DataSource = Me.SqlDataSource1
        Me.DrawWatermark = True
        Me.Margins = New System.Drawing.Printing.Margins(38, 38, 39, 23)
        Me.PageHeight = 1169
        Me.PageWidth = 827
        Me.PaperKind = System.Drawing.Printing.PaperKind.Custom
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.ScriptsSource = vbCrLf & "Private Sub ReportHeader_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs)" & vbCrLf & vbCrLf & "End Sub" & vbCrLf
        Me.Version = "14.2"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents SqlDataSource1 As DevExpress.DataAccess.Sql.SqlDataSource
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents lblstk As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblhinhthuc As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lbldiachi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblmst As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lbldonvi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblnguoimua As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents lbltt As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lbldg As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblsl As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lbldvt As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lbltenhang As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblBangChu As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTongtien As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTienVat As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblVat As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblCongtien As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblNam As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblThang As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblNgay As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblstt As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents line As DevExpress.XtraReports.UI.XRShape
    Friend WithEvents lblSoTKDV As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTenThuTruong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTenBanHang As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTaikhoan As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents lblTaikhoanTao As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblVersion As DevExpress.XtraReports.UI.XRLabel
End Class
