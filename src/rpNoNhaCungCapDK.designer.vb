<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rpNoNhaCungCapDK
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

    'NOTE: The following procedure is required by the Report Designer 
    'It can be modified using the Report Designer.  
    'Do not modify it using the code editor. 
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
Dim Summary4 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
Dim Summary3 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
Dim MsSqlConnectionParameters1 As DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters = New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters()
Dim CustomSqlQuery As DevExpress.DataAccess.Sql.TableQuery = New DevExpress.DataAccess.Sql.TableQuery()
Dim Tableinfo1 As DevExpress.DataAccess.Sql.TableInfo = New DevExpress.DataAccess.Sql.TableInfo()
Dim Columninfo13 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
Dim Columninfo11 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
Dim Columninfo8 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
Dim Columninfo9 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
Dim Columninfo12 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
Dim Columninfo10 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
Dim Columninfo6 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
Dim Columninfo4 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
Dim Columninfo5 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
Dim Columninfo7 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpNoNhaCungCapDK))
Dim Summary2 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
Me.tableDetail = New DevExpress.XtraReports.UI.XRTable()
Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell()
Me.XrTableCell5 = New DevExpress.XtraReports.UI.XRTableCell()
Me.XrTableCell6 = New DevExpress.XtraReports.UI.XRTableCell()
Me.XrTableCell17 = New DevExpress.XtraReports.UI.XRTableCell()
Me.txtDonGia = New DevExpress.XtraReports.UI.XRTableCell()
Me.XrTableCell19 = New DevExpress.XtraReports.UI.XRTableCell()
Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo()
Me.lblTaikhoan = New DevExpress.XtraReports.UI.XRLabel()
Me.lblVersion = New DevExpress.XtraReports.UI.XRLabel()
Me.SqlDataSource1 = New DevExpress.DataAccess.Sql.SqlDataSource()
Me.lblTuaDe = New DevExpress.XtraReports.UI.XRLabel()
Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
Me.plogo = New DevExpress.XtraReports.UI.XRPictureBox()
Me.lblDienThoai = New DevExpress.XtraReports.UI.XRLabel()
Me.lblDiaChi = New DevExpress.XtraReports.UI.XRLabel()
Me.lblDonVi = New DevExpress.XtraReports.UI.XRLabel()
Me.lblGiaiDoan = New DevExpress.XtraReports.UI.XRLabel()
Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand()
Me.lblBangChu = New DevExpress.XtraReports.UI.XRLabel()
Me.lblNgay = New DevExpress.XtraReports.UI.XRLabel()
Me.tableSum = New DevExpress.XtraReports.UI.XRTable()
Me.XrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow()
Me.XrTableCell27 = New DevExpress.XtraReports.UI.XRTableCell()
Me.XrTableCell29 = New DevExpress.XtraReports.UI.XRTableCell()
Me.XrTableCell30 = New DevExpress.XtraReports.UI.XRTableCell()
Me.XrTableCell31 = New DevExpress.XtraReports.UI.XRTableCell()
Me.lblTongCong = New DevExpress.XtraReports.UI.XRTableCell()
Me.txtTongCong = New DevExpress.XtraReports.UI.XRTableCell()
Me.lblLapBang = New DevExpress.XtraReports.UI.XRLabel()
Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand()
Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand()
Me.tableTuade = New DevExpress.XtraReports.UI.XRTable()
Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell()
Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell()
Me.XrTableCell7 = New DevExpress.XtraReports.UI.XRTableCell()
Me.XrTableCell8 = New DevExpress.XtraReports.UI.XRTableCell()
Me.XrTableCell9 = New DevExpress.XtraReports.UI.XRTableCell()
CType(Me.tableDetail, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.tableSum, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.tableTuade, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
'
'Detail
'
Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tableDetail})
Me.Detail.HeightF = 29.16667!
Me.Detail.Name = "Detail"
Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
'
'tableDetail
'
Me.tableDetail.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
Me.tableDetail.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.tableDetail.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
Me.tableDetail.Name = "tableDetail"
Me.tableDetail.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow2})
Me.tableDetail.SizeF = New System.Drawing.SizeF(742.9999!, 29.16667!)
Me.tableDetail.StylePriority.UseBorders = False
Me.tableDetail.StylePriority.UseFont = False
Me.tableDetail.StylePriority.UseTextAlignment = False
Me.tableDetail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
'
'XrTableRow2
'
Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell4, Me.XrTableCell5, Me.XrTableCell6, Me.XrTableCell17, Me.txtDonGia, Me.XrTableCell19})
Me.XrTableRow2.Name = "XrTableRow2"
Me.XrTableRow2.Weight = 1.0R
'
'XrTableCell4
'
Me.XrTableCell4.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.mancc")})
Me.XrTableCell4.Name = "XrTableCell4"
Me.XrTableCell4.StylePriority.UseTextAlignment = False
Summary4.FormatString = "{0:n0}"
Summary4.Func = DevExpress.XtraReports.UI.SummaryFunc.RecordNumber
Summary4.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
Me.XrTableCell4.Summary = Summary4
Me.XrTableCell4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
Me.XrTableCell4.Weight = 0.35453734900632551R
'
'XrTableCell5
'
Me.XrTableCell5.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.mancc")})
Me.XrTableCell5.Name = "XrTableCell5"
Me.XrTableCell5.StylePriority.UseTextAlignment = False
Me.XrTableCell5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
Me.XrTableCell5.Weight = 0.43252538899474062R
'
'XrTableCell6
'
Me.XrTableCell6.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.tenncc")})
Me.XrTableCell6.Name = "XrTableCell6"
Me.XrTableCell6.Weight = 1.5682638076711219R
'
'XrTableCell17
'
Me.XrTableCell17.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.diachi")})
Me.XrTableCell17.Name = "XrTableCell17"
Me.XrTableCell17.StylePriority.UseTextAlignment = False
Me.XrTableCell17.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
Me.XrTableCell17.Weight = 1.3027189739507543R
'
'txtDonGia
'
Me.txtDonGia.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.dienthoai", "{0:n0}")})
Me.txtDonGia.Name = "txtDonGia"
Me.txtDonGia.StylePriority.UseTextAlignment = False
Me.txtDonGia.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
Me.txtDonGia.Weight = 0.67797321437326805R
'
'XrTableCell19
'
Me.XrTableCell19.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.dauky", "{0:n0}")})
Me.XrTableCell19.Name = "XrTableCell19"
Me.XrTableCell19.StylePriority.UseTextAlignment = False
Me.XrTableCell19.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
Me.XrTableCell19.Weight = 0.83064881801875489R
'
'TopMargin
'
Me.TopMargin.HeightF = 54.0!
Me.TopMargin.Name = "TopMargin"
Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
'
'BottomMargin
'
Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPageInfo1, Me.lblTaikhoan, Me.lblVersion})
Me.BottomMargin.HeightF = 24.00002!
Me.BottomMargin.Name = "BottomMargin"
Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
'
'XrPageInfo1
'
Me.XrPageInfo1.LocationFloat = New DevExpress.Utils.PointFloat(623.5474!, 0.0!)
Me.XrPageInfo1.Name = "XrPageInfo1"
Me.XrPageInfo1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
Me.XrPageInfo1.SizeF = New System.Drawing.SizeF(119.4523!, 23.0!)
Me.XrPageInfo1.StylePriority.UseTextAlignment = False
Me.XrPageInfo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
'
'lblTaikhoan
'
Me.lblTaikhoan.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblTaikhoan.LocationFloat = New DevExpress.Utils.PointFloat(449.1667!, 1.000023!)
Me.lblTaikhoan.Name = "lblTaikhoan"
Me.lblTaikhoan.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
Me.lblTaikhoan.SizeF = New System.Drawing.SizeF(174.3807!, 23.0!)
Me.lblTaikhoan.StylePriority.UseFont = False
Me.lblTaikhoan.StylePriority.UseTextAlignment = False
Me.lblTaikhoan.Text = "Tài khoản"
Me.lblTaikhoan.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
'
'lblVersion
'
Me.lblVersion.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
Me.lblVersion.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
Me.lblVersion.Name = "lblVersion"
Me.lblVersion.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
Me.lblVersion.SizeF = New System.Drawing.SizeF(449.1667!, 23.0!)
Me.lblVersion.StylePriority.UseFont = False
Me.lblVersion.StylePriority.UseTextAlignment = False
Me.lblVersion.Text = "lblVersion"
Me.lblVersion.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
'
'SqlDataSource1
'
Me.SqlDataSource1.ConnectionName = "localhost_sysalinConnection"
MsSqlConnectionParameters1.AuthorizationType = DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.Windows
MsSqlConnectionParameters1.DatabaseName = "sysalin"
MsSqlConnectionParameters1.ServerName = "localhost"
Me.SqlDataSource1.ConnectionParameters = MsSqlConnectionParameters1
Me.SqlDataSource1.Name = "SqlDataSource1"
CustomSqlQuery.Name = "CustomSqlQuery"
Columninfo13.Name = "thang"
Columninfo11.Name = "nam"
Columninfo8.Name = "mancc"
Columninfo9.Name = "tenncc"
Columninfo12.Name = "diachi"
Columninfo10.Name = "dienthoai"
Columninfo6.Name = "dauky"
Columninfo4.Name = "psno"
Columninfo5.Name = "psco"
Columninfo7.Name = "cuoiky"
Tableinfo1.Name = "vNoNhaCungCapDK"
Tableinfo1.SelectedColumns.AddRange(New DevExpress.DataAccess.Sql.ColumnInfo() {Columninfo13, Columninfo11, Columninfo8, Columninfo9, Columninfo12, Columninfo10, Columninfo6, Columninfo4, Columninfo5, Columninfo7})
CustomSqlQuery.Tables.AddRange(New DevExpress.DataAccess.Sql.TableInfo() {Tableinfo1})
Me.SqlDataSource1.Queries.AddRange(New DevExpress.DataAccess.Sql.SqlQuery() {CustomSqlQuery})
Me.SqlDataSource1.ResultSchemaSerializable = resources.GetString("SqlDataSource1.ResultSchemaSerializable")
'
'lblTuaDe
'
Me.lblTuaDe.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblTuaDe.LocationFloat = New DevExpress.Utils.PointFloat(9.536743E-05!, 77.49996!)
Me.lblTuaDe.Name = "lblTuaDe"
Me.lblTuaDe.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
Me.lblTuaDe.SizeF = New System.Drawing.SizeF(742.9998!, 23.0!)
Me.lblTuaDe.StylePriority.UseFont = False
Me.lblTuaDe.StylePriority.UseTextAlignment = False
Me.lblTuaDe.Text = "CÔNG NỢ NHÀ CUNG CẤP ĐẦU KỲ"
Me.lblTuaDe.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
'
'ReportHeader
'
Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.plogo, Me.lblDienThoai, Me.lblDiaChi, Me.lblDonVi, Me.lblGiaiDoan, Me.lblTuaDe})
Me.ReportHeader.HeightF = 130.4583!
Me.ReportHeader.Name = "ReportHeader"
'
'plogo
'
Me.plogo.Image = CType(resources.GetObject("plogo.Image"), System.Drawing.Image)
Me.plogo.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
Me.plogo.Name = "plogo"
Me.plogo.SizeF = New System.Drawing.SizeF(68.55074!, 68.99998!)
Me.plogo.Sizing = DevExpress.XtraPrinting.ImageSizeMode.StretchImage
'
'lblDienThoai
'
Me.lblDienThoai.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblDienThoai.LocationFloat = New DevExpress.Utils.PointFloat(68.55078!, 45.99997!)
Me.lblDienThoai.Name = "lblDienThoai"
Me.lblDienThoai.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
Me.lblDienThoai.SizeF = New System.Drawing.SizeF(674.449!, 23.0!)
Me.lblDienThoai.StylePriority.UseFont = False
Me.lblDienThoai.StylePriority.UseTextAlignment = False
Me.lblDienThoai.Text = "Điện thoại"
Me.lblDienThoai.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
'
'lblDiaChi
'
Me.lblDiaChi.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblDiaChi.LocationFloat = New DevExpress.Utils.PointFloat(68.55074!, 22.99999!)
Me.lblDiaChi.Name = "lblDiaChi"
Me.lblDiaChi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
Me.lblDiaChi.SizeF = New System.Drawing.SizeF(674.4493!, 23.0!)
Me.lblDiaChi.StylePriority.UseFont = False
Me.lblDiaChi.StylePriority.UseTextAlignment = False
Me.lblDiaChi.Text = "Địa chỉ"
Me.lblDiaChi.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
'
'lblDonVi
'
Me.lblDonVi.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblDonVi.LocationFloat = New DevExpress.Utils.PointFloat(68.55074!, 0.0!)
Me.lblDonVi.Name = "lblDonVi"
Me.lblDonVi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
Me.lblDonVi.SizeF = New System.Drawing.SizeF(674.4493!, 23.0!)
Me.lblDonVi.StylePriority.UseFont = False
Me.lblDonVi.StylePriority.UseTextAlignment = False
Me.lblDonVi.Text = "Đơn vị"
Me.lblDonVi.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
'
'lblGiaiDoan
'
Me.lblGiaiDoan.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblGiaiDoan.LocationFloat = New DevExpress.Utils.PointFloat(9.536743E-05!, 100.5!)
Me.lblGiaiDoan.Name = "lblGiaiDoan"
Me.lblGiaiDoan.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
Me.lblGiaiDoan.SizeF = New System.Drawing.SizeF(742.9998!, 22.99998!)
Me.lblGiaiDoan.StylePriority.UseFont = False
Me.lblGiaiDoan.StylePriority.UseTextAlignment = False
Me.lblGiaiDoan.Text = "Giai đoạn"
Me.lblGiaiDoan.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
'
'ReportFooter
'
Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblBangChu, Me.lblNgay, Me.tableSum, Me.lblLapBang})
Me.ReportFooter.HeightF = 94.00005!
Me.ReportFooter.Name = "ReportFooter"
'
'lblBangChu
'
Me.lblBangChu.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblBangChu.LocationFloat = New DevExpress.Utils.PointFloat(9.536743E-05!, 25.0!)
Me.lblBangChu.Name = "lblBangChu"
Me.lblBangChu.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
Me.lblBangChu.SizeF = New System.Drawing.SizeF(742.9999!, 23.0!)
Me.lblBangChu.StylePriority.UseFont = False
Me.lblBangChu.StylePriority.UseTextAlignment = False
Me.lblBangChu.Text = "Bằng chữ"
Me.lblBangChu.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
'
'lblNgay
'
Me.lblNgay.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblNgay.LocationFloat = New DevExpress.Utils.PointFloat(446.8749!, 48.00002!)
Me.lblNgay.Name = "lblNgay"
Me.lblNgay.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
Me.lblNgay.SizeF = New System.Drawing.SizeF(296.125!, 23.0!)
Me.lblNgay.StylePriority.UseFont = False
Me.lblNgay.StylePriority.UseTextAlignment = False
Me.lblNgay.Text = "Ngày"
Me.lblNgay.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
'
'tableSum
'
Me.tableSum.Borders = DevExpress.XtraPrinting.BorderSide.None
Me.tableSum.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.tableSum.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
Me.tableSum.Name = "tableSum"
Me.tableSum.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow3})
Me.tableSum.SizeF = New System.Drawing.SizeF(742.9999!, 25.0!)
Me.tableSum.StylePriority.UseBorders = False
Me.tableSum.StylePriority.UseFont = False
Me.tableSum.StylePriority.UseTextAlignment = False
Me.tableSum.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
'
'XrTableRow3
'
Me.XrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell27, Me.XrTableCell29, Me.XrTableCell30, Me.XrTableCell31, Me.lblTongCong, Me.txtTongCong})
Me.XrTableRow3.Name = "XrTableRow3"
Me.XrTableRow3.Weight = 1.0R
'
'XrTableCell27
'
Me.XrTableCell27.Name = "XrTableCell27"
Me.XrTableCell27.StylePriority.UseTextAlignment = False
Summary3.FormatString = "{0:n0}"
Summary3.Func = DevExpress.XtraReports.UI.SummaryFunc.RecordNumber
Me.XrTableCell27.Summary = Summary3
Me.XrTableCell27.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
Me.XrTableCell27.Weight = 0.44232736347871149R
'
'XrTableCell29
'
Me.XrTableCell29.Name = "XrTableCell29"
Me.XrTableCell29.Weight = 0.53962672694927872R
'
'XrTableCell30
'
Me.XrTableCell30.Name = "XrTableCell30"
Me.XrTableCell30.StylePriority.UseTextAlignment = False
Me.XrTableCell30.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
Me.XrTableCell30.Weight = 1.9565943738272589R
'
'XrTableCell31
'
Me.XrTableCell31.Name = "XrTableCell31"
Me.XrTableCell31.StylePriority.UseTextAlignment = False
Me.XrTableCell31.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
Me.XrTableCell31.Weight = 1.6252967916483498R
'
'lblTongCong
'
Me.lblTongCong.BackColor = System.Drawing.Color.Transparent
Me.lblTongCong.Name = "lblTongCong"
Me.lblTongCong.StylePriority.UseBackColor = False
Me.lblTongCong.StylePriority.UseTextAlignment = False
Me.lblTongCong.Text = "Tổng cộng"
Me.lblTongCong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
Me.lblTongCong.Weight = 0.84585300317561479R
'
'txtTongCong
'
Me.txtTongCong.BackColor = System.Drawing.Color.Transparent
Me.txtTongCong.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.dauky")})
Me.txtTongCong.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtTongCong.Name = "txtTongCong"
Me.txtTongCong.StylePriority.UseBackColor = False
Me.txtTongCong.StylePriority.UseFont = False
Me.txtTongCong.StylePriority.UseTextAlignment = False
Summary2.FormatString = "{0:n0}"
Summary2.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
Me.txtTongCong.Summary = Summary2
Me.txtTongCong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
Me.txtTongCong.Weight = 1.0363319127996786R
'
'lblLapBang
'
Me.lblLapBang.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblLapBang.LocationFloat = New DevExpress.Utils.PointFloat(446.875!, 71.00004!)
Me.lblLapBang.Name = "lblLapBang"
Me.lblLapBang.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
Me.lblLapBang.SizeF = New System.Drawing.SizeF(296.125!, 23.00001!)
Me.lblLapBang.StylePriority.UseFont = False
Me.lblLapBang.StylePriority.UseTextAlignment = False
Me.lblLapBang.Text = "Lập bảng"
Me.lblLapBang.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
'
'PageFooter
'
Me.PageFooter.HeightF = 0.0!
Me.PageFooter.Name = "PageFooter"
'
'PageHeader
'
Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tableTuade})
Me.PageHeader.HeightF = 25.41666!
Me.PageHeader.Name = "PageHeader"
'
'tableTuade
'
Me.tableTuade.BackColor = System.Drawing.Color.LightGray
Me.tableTuade.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
Me.tableTuade.Font = New System.Drawing.Font("Tahoma", 10.0!)
Me.tableTuade.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.4166603!)
Me.tableTuade.Name = "tableTuade"
Me.tableTuade.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1})
Me.tableTuade.SizeF = New System.Drawing.SizeF(743.0!, 25.0!)
Me.tableTuade.StylePriority.UseBackColor = False
Me.tableTuade.StylePriority.UseBorders = False
Me.tableTuade.StylePriority.UseFont = False
Me.tableTuade.StylePriority.UseTextAlignment = False
Me.tableTuade.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
'
'XrTableRow1
'
Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell1, Me.XrTableCell2, Me.XrTableCell3, Me.XrTableCell7, Me.XrTableCell8, Me.XrTableCell9})
Me.XrTableRow1.Name = "XrTableRow1"
Me.XrTableRow1.Weight = 1.0R
'
'XrTableCell1
'
Me.XrTableCell1.Name = "XrTableCell1"
Me.XrTableCell1.Text = "Số TT"
Me.XrTableCell1.Weight = 0.35453725355251922R
'
'XrTableCell2
'
Me.XrTableCell2.Name = "XrTableCell2"
Me.XrTableCell2.Text = "Mã NCC"
Me.XrTableCell2.Weight = 0.43252533995461967R
'
'XrTableCell3
'
Me.XrTableCell3.Name = "XrTableCell3"
Me.XrTableCell3.Text = "Tên nhà cung cấp"
Me.XrTableCell3.Weight = 1.5682631279485266R
'
'XrTableCell7
'
Me.XrTableCell7.Name = "XrTableCell7"
Me.XrTableCell7.Text = "Địa chỉ"
Me.XrTableCell7.Weight = 1.3027185373020573R
'
'XrTableCell8
'
Me.XrTableCell8.Name = "XrTableCell8"
Me.XrTableCell8.Text = "Điện thoại"
Me.XrTableCell8.Weight = 0.67797344447242045R
'
'XrTableCell9
'
Me.XrTableCell9.Name = "XrTableCell9"
Me.XrTableCell9.Text = "Nợ đầu kỳ"
Me.XrTableCell9.Weight = 0.83064916688704469R
'
'rpNoNhaCungCapDK
'
Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.ReportHeader, Me.ReportFooter, Me.PageFooter, Me.PageHeader})
Me.ComponentStorage.AddRange(New System.ComponentModel.IComponent() {Me.SqlDataSource1})
Me.DataMember = "CustomSqlQuery"
Me.DataSource = Me.SqlDataSource1
Me.Margins = New System.Drawing.Printing.Margins(45, 39, 54, 24)
Me.PageHeight = 1169
Me.PageWidth = 827
Me.PaperKind = System.Drawing.Printing.PaperKind.A4
Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
Me.Version = "14.2"
Me.Watermark.Font = New System.Drawing.Font("Verdana", 120.0!, System.Drawing.FontStyle.Bold)
CType(Me.tableDetail, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.tableSum, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.tableTuade, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents SqlDataSource1 As DevExpress.DataAccess.Sql.SqlDataSource
    Friend WithEvents tableDetail As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell5 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell6 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell17 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents txtDonGia As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell19 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents lblTuaDe As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents lblGiaiDoan As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents tableSum As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell27 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell29 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell30 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell31 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents lblTongCong As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents txtTongCong As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents lblLapBang As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents tableTuade As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell7 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell8 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell9 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents lblNgay As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDienThoai As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDiaChi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDonVi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblBangChu As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents plogo As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents lblVersion As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTaikhoan As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo
End Class
