<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rpCTNoKhachHangTungPhieu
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
        Dim XrSummary1 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim MsSqlConnectionParameters1 As DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters = New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters()
        Dim TableQuery1 As DevExpress.DataAccess.Sql.TableQuery = New DevExpress.DataAccess.Sql.TableQuery()
        Dim TableInfo1 As DevExpress.DataAccess.Sql.TableInfo = New DevExpress.DataAccess.Sql.TableInfo()
        Dim ColumnInfo1 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo2 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo3 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo4 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo5 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo6 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpCTNoKhachHangTungPhieu))
        Dim XrSummary2 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary3 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.tblDetaile = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell14 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell5 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell15 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.lblTaikhoan = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblVerSion = New DevExpress.XtraReports.UI.XRLabel()
        Me.SqlDataSource1 = New DevExpress.DataAccess.Sql.SqlDataSource()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.lblDiaChi = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDonVi = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDienThoai = New DevExpress.XtraReports.UI.XRLabel()
        Me.plogo = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.lblNoDK = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDienThoaiKH = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDiaChiKH = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblKhachHang = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTuaDe = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblGaiDoan = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblNoCK = New DevExpress.XtraReports.UI.XRLabel()
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand()
        Me.tblTuaDe = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell7 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell8 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell12 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell9 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell13 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.lblBangchu = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblLapBang = New DevExpress.XtraReports.UI.XRLabel()
        Me.tblTong = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell6 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell10 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell11 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.lblNgayin = New DevExpress.XtraReports.UI.XRLabel()
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand()
        Me.XrTableCell16 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell17 = New DevExpress.XtraReports.UI.XRTableCell()
        CType(Me.tblDetaile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tblTuaDe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tblTong, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tblDetaile})
        Me.Detail.HeightF = 25.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'tblDetaile
        '
        Me.tblDetaile.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tblDetaile.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tblDetaile.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.tblDetaile.Name = "tblDetaile"
        Me.tblDetaile.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1})
        Me.tblDetaile.SizeF = New System.Drawing.SizeF(761.0!, 25.0!)
        Me.tblDetaile.StylePriority.UseBorders = False
        Me.tblDetaile.StylePriority.UseFont = False
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell2, Me.XrTableCell3, Me.XrTableCell17, Me.XrTableCell14, Me.XrTableCell4, Me.XrTableCell5, Me.XrTableCell15})
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 11.5R
        '
        'XrTableCell2
        '
        Me.XrTableCell2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "tbl_Inctcongno.sohieu")})
        Me.XrTableCell2.Name = "XrTableCell2"
        Me.XrTableCell2.StylePriority.UseTextAlignment = False
        XrSummary1.FormatString = "{0:n0}"
        XrSummary1.Func = DevExpress.XtraReports.UI.SummaryFunc.RecordNumber
        XrSummary1.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.XrTableCell2.Summary = XrSummary1
        Me.XrTableCell2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell2.Weight = 0.5609649220151764R
        '
        'XrTableCell3
        '
        Me.XrTableCell3.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "tbl_Inctcongno.ngay", "{0:dd/MM/yyyy}")})
        Me.XrTableCell3.Name = "XrTableCell3"
        Me.XrTableCell3.StylePriority.UseTextAlignment = False
        Me.XrTableCell3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell3.Weight = 1.3538720527904455R
        '
        'XrTableCell14
        '
        Me.XrTableCell14.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "tbl_Inctcongno.diengiai")})
        Me.XrTableCell14.Name = "XrTableCell14"
        Me.XrTableCell14.StylePriority.UseTextAlignment = False
        Me.XrTableCell14.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell14.Weight = 3.1586568130507082R
        '
        'XrTableCell4
        '
        Me.XrTableCell4.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "tbl_Inctcongno.thu", "{0:n0}")})
        Me.XrTableCell4.Name = "XrTableCell4"
        Me.XrTableCell4.StylePriority.UseTextAlignment = False
        Me.XrTableCell4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.XrTableCell4.Weight = 1.4459339421264639R
        '
        'XrTableCell5
        '
        Me.XrTableCell5.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "tbl_Inctcongno.chi", "{0:n0}")})
        Me.XrTableCell5.Name = "XrTableCell5"
        Me.XrTableCell5.StylePriority.UseTextAlignment = False
        Me.XrTableCell5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.XrTableCell5.Weight = 1.4858825809805012R
        '
        'XrTableCell15
        '
        Me.XrTableCell15.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "tbl_Inctcongno.ton", "{0:n0}")})
        Me.XrTableCell15.Name = "XrTableCell15"
        Me.XrTableCell15.StylePriority.UseTextAlignment = False
        Me.XrTableCell15.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.XrTableCell15.Weight = 1.5291279880719622R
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
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblTaikhoan, Me.lblVerSion})
        Me.BottomMargin.HeightF = 23.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'lblTaikhoan
        '
        Me.lblTaikhoan.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaikhoan.LocationFloat = New DevExpress.Utils.PointFloat(352.0832!, 0.0!)
        Me.lblTaikhoan.Name = "lblTaikhoan"
        Me.lblTaikhoan.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTaikhoan.SizeF = New System.Drawing.SizeF(274.9166!, 23.0!)
        Me.lblTaikhoan.StylePriority.UseFont = False
        Me.lblTaikhoan.StylePriority.UseTextAlignment = False
        Me.lblTaikhoan.Text = "Tài khoản"
        Me.lblTaikhoan.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'lblVerSion
        '
        Me.lblVerSion.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.lblVerSion.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.lblVerSion.Name = "lblVerSion"
        Me.lblVerSion.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblVerSion.SizeF = New System.Drawing.SizeF(352.0833!, 23.0!)
        Me.lblVerSion.StylePriority.UseFont = False
        Me.lblVerSion.Text = "lblVerSion"
        '
        'SqlDataSource1
        '
        Me.SqlDataSource1.ConnectionName = "localhost_pharmaConnection"
        MsSqlConnectionParameters1.AuthorizationType = DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.Windows
        MsSqlConnectionParameters1.DatabaseName = "pharma"
        MsSqlConnectionParameters1.ServerName = "localhost"
        Me.SqlDataSource1.ConnectionParameters = MsSqlConnectionParameters1
        Me.SqlDataSource1.Name = "SqlDataSource1"
        TableQuery1.Name = "tbl_Inctcongno"
        TableInfo1.Name = "tbl_insoquy"
        ColumnInfo1.Name = "ngay"
        ColumnInfo2.Name = "sohieu"
        ColumnInfo3.Name = "diengiai"
        ColumnInfo4.Name = "thu"
        ColumnInfo5.Name = "chi"
        ColumnInfo6.Name = "ton"
        TableInfo1.SelectedColumns.AddRange(New DevExpress.DataAccess.Sql.ColumnInfo() {ColumnInfo1, ColumnInfo2, ColumnInfo3, ColumnInfo4, ColumnInfo5, ColumnInfo6})
        TableQuery1.Tables.AddRange(New DevExpress.DataAccess.Sql.TableInfo() {TableInfo1})
        Me.SqlDataSource1.Queries.AddRange(New DevExpress.DataAccess.Sql.SqlQuery() {TableQuery1})
        Me.SqlDataSource1.ResultSchemaSerializable = resources.GetString("SqlDataSource1.ResultSchemaSerializable")
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblDiaChi, Me.lblDonVi, Me.lblDienThoai, Me.plogo, Me.lblNoDK, Me.lblDienThoaiKH, Me.lblDiaChiKH, Me.lblKhachHang, Me.lblTuaDe, Me.lblGaiDoan, Me.lblNoCK})
        Me.ReportHeader.HeightF = 192.0833!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblDiaChi
        '
        Me.lblDiaChi.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaChi.LocationFloat = New DevExpress.Utils.PointFloat(76.04166!, 22.99999!)
        Me.lblDiaChi.Name = "lblDiaChi"
        Me.lblDiaChi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDiaChi.SizeF = New System.Drawing.SizeF(684.9583!, 23.0!)
        Me.lblDiaChi.StylePriority.UseFont = False
        Me.lblDiaChi.StylePriority.UseTextAlignment = False
        Me.lblDiaChi.Text = "Địa chỉ"
        Me.lblDiaChi.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblDonVi
        '
        Me.lblDonVi.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDonVi.LocationFloat = New DevExpress.Utils.PointFloat(76.04166!, 0.0!)
        Me.lblDonVi.Name = "lblDonVi"
        Me.lblDonVi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDonVi.SizeF = New System.Drawing.SizeF(684.9583!, 23.0!)
        Me.lblDonVi.StylePriority.UseFont = False
        Me.lblDonVi.StylePriority.UseTextAlignment = False
        Me.lblDonVi.Text = "Đơn vị"
        Me.lblDonVi.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblDienThoai
        '
        Me.lblDienThoai.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDienThoai.LocationFloat = New DevExpress.Utils.PointFloat(76.04173!, 45.99997!)
        Me.lblDienThoai.Name = "lblDienThoai"
        Me.lblDienThoai.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDienThoai.SizeF = New System.Drawing.SizeF(684.9583!, 23.0!)
        Me.lblDienThoai.StylePriority.UseFont = False
        Me.lblDienThoai.StylePriority.UseTextAlignment = False
        Me.lblDienThoai.Text = "Điện thoại"
        Me.lblDienThoai.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'plogo
        '
        Me.plogo.Image = CType(resources.GetObject("plogo.Image"), System.Drawing.Image)
        Me.plogo.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.plogo.Name = "plogo"
        Me.plogo.SizeF = New System.Drawing.SizeF(76.04166!, 68.99998!)
        Me.plogo.Sizing = DevExpress.XtraPrinting.ImageSizeMode.StretchImage
        '
        'lblNoDK
        '
        Me.lblNoDK.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoDK.LocationFloat = New DevExpress.Utils.PointFloat(181.7623!, 163.875!)
        Me.lblNoDK.Name = "lblNoDK"
        Me.lblNoDK.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblNoDK.SizeF = New System.Drawing.SizeF(263.2862!, 28.20833!)
        Me.lblNoDK.StylePriority.UseFont = False
        Me.lblNoDK.Text = "lblNoDK"
        '
        'lblDienThoaiKH
        '
        Me.lblDienThoaiKH.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDienThoaiKH.LocationFloat = New DevExpress.Utils.PointFloat(352.0833!, 138.5833!)
        Me.lblDienThoaiKH.Name = "lblDienThoaiKH"
        Me.lblDienThoaiKH.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDienThoaiKH.SizeF = New System.Drawing.SizeF(274.9166!, 16.75!)
        Me.lblDienThoaiKH.StylePriority.UseFont = False
        Me.lblDienThoaiKH.Text = "lblDienThoaiKH"
        '
        'lblDiaChiKH
        '
        Me.lblDiaChiKH.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblDiaChiKH.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 138.5833!)
        Me.lblDiaChiKH.Name = "lblDiaChiKH"
        Me.lblDiaChiKH.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDiaChiKH.SizeF = New System.Drawing.SizeF(352.0833!, 16.75!)
        Me.lblDiaChiKH.StylePriority.UseFont = False
        Me.lblDiaChiKH.Text = "lblDiaChiKH"
        '
        'lblKhachHang
        '
        Me.lblKhachHang.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKhachHang.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 121.8333!)
        Me.lblKhachHang.Name = "lblKhachHang"
        Me.lblKhachHang.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblKhachHang.SizeF = New System.Drawing.SizeF(627.0!, 16.74999!)
        Me.lblKhachHang.StylePriority.UseFont = False
        Me.lblKhachHang.Text = "lblKhachHang"
        '
        'lblTuaDe
        '
        Me.lblTuaDe.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTuaDe.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 73.91666!)
        Me.lblTuaDe.Name = "lblTuaDe"
        Me.lblTuaDe.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTuaDe.SizeF = New System.Drawing.SizeF(761.0001!, 23.0!)
        Me.lblTuaDe.StylePriority.UseFont = False
        Me.lblTuaDe.StylePriority.UseTextAlignment = False
        Me.lblTuaDe.Text = "CHI TIẾT CÔNG NỢ THEO KHÁCH HÀNG"
        Me.lblTuaDe.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblGaiDoan
        '
        Me.lblGaiDoan.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblGaiDoan.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 96.91664!)
        Me.lblGaiDoan.Name = "lblGaiDoan"
        Me.lblGaiDoan.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblGaiDoan.SizeF = New System.Drawing.SizeF(761.0001!, 17.79167!)
        Me.lblGaiDoan.StylePriority.UseFont = False
        Me.lblGaiDoan.StylePriority.UseTextAlignment = False
        Me.lblGaiDoan.Text = "lblGaiDoan"
        Me.lblGaiDoan.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblNoCK
        '
        Me.lblNoCK.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoCK.LocationFloat = New DevExpress.Utils.PointFloat(445.0485!, 163.875!)
        Me.lblNoCK.Name = "lblNoCK"
        Me.lblNoCK.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblNoCK.SizeF = New System.Drawing.SizeF(315.9514!, 28.20833!)
        Me.lblNoCK.StylePriority.UseFont = False
        Me.lblNoCK.Text = "lblNoCK"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tblTuaDe})
        Me.PageHeader.HeightF = 27.08333!
        Me.PageHeader.Name = "PageHeader"
        '
        'tblTuaDe
        '
        Me.tblTuaDe.BackColor = System.Drawing.Color.Gainsboro
        Me.tblTuaDe.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tblTuaDe.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.tblTuaDe.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.tblTuaDe.Name = "tblTuaDe"
        Me.tblTuaDe.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow2})
        Me.tblTuaDe.SizeF = New System.Drawing.SizeF(761.0!, 27.08333!)
        Me.tblTuaDe.StylePriority.UseBackColor = False
        Me.tblTuaDe.StylePriority.UseBorders = False
        Me.tblTuaDe.StylePriority.UseFont = False
        Me.tblTuaDe.StylePriority.UseTextAlignment = False
        Me.tblTuaDe.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell7, Me.XrTableCell8, Me.XrTableCell16, Me.XrTableCell12, Me.XrTableCell9, Me.XrTableCell1, Me.XrTableCell13})
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'XrTableCell7
        '
        Me.XrTableCell7.Name = "XrTableCell7"
        Me.XrTableCell7.Text = "Số TT"
        Me.XrTableCell7.Weight = 0.3787878787878788R
        '
        'XrTableCell8
        '
        Me.XrTableCell8.Name = "XrTableCell8"
        Me.XrTableCell8.Text = "Ngày phát sinh"
        Me.XrTableCell8.Weight = 0.9141932017708426R
        '
        'XrTableCell12
        '
        Me.XrTableCell12.Name = "XrTableCell12"
        Me.XrTableCell12.Text = "Diễn giải"
        Me.XrTableCell12.Weight = 2.132862517727577R
        '
        'XrTableCell9
        '
        Me.XrTableCell9.Name = "XrTableCell9"
        Me.XrTableCell9.Text = "Phát sinh nợ"
        Me.XrTableCell9.Weight = 0.9763579454087834R
        '
        'XrTableCell1
        '
        Me.XrTableCell1.BackColor = System.Drawing.Color.Gainsboro
        Me.XrTableCell1.Name = "XrTableCell1"
        Me.XrTableCell1.StylePriority.UseBackColor = False
        Me.XrTableCell1.Text = "Phát sinh có"
        Me.XrTableCell1.Weight = 1.0033320243068657R
        '
        'XrTableCell13
        '
        Me.XrTableCell13.BackColor = System.Drawing.Color.Gainsboro
        Me.XrTableCell13.Name = "XrTableCell13"
        Me.XrTableCell13.StylePriority.UseBackColor = False
        Me.XrTableCell13.Text = "Dư cuối"
        Me.XrTableCell13.Weight = 1.032533714215981R
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblBangchu, Me.lblLapBang, Me.tblTong, Me.lblNgayin})
        Me.ReportFooter.HeightF = 84.87505!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblBangchu
        '
        Me.lblBangchu.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBangchu.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 44.75002!)
        Me.lblBangchu.Name = "lblBangchu"
        Me.lblBangchu.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblBangchu.SizeF = New System.Drawing.SizeF(352.0833!, 38.95836!)
        Me.lblBangchu.StylePriority.UseFont = False
        Me.lblBangchu.Text = "lblBangchu"
        '
        'lblLapBang
        '
        Me.lblLapBang.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblLapBang.LocationFloat = New DevExpress.Utils.PointFloat(352.0832!, 43.95835!)
        Me.lblLapBang.Name = "lblLapBang"
        Me.lblLapBang.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblLapBang.SizeF = New System.Drawing.SizeF(408.9169!, 39.75002!)
        Me.lblLapBang.StylePriority.UseFont = False
        Me.lblLapBang.StylePriority.UseTextAlignment = False
        Me.lblLapBang.Text = "Lập bảng"
        Me.lblLapBang.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'tblTong
        '
        Me.tblTong.BackColor = System.Drawing.Color.Transparent
        Me.tblTong.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.tblTong.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tblTong.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.tblTong.Name = "tblTong"
        Me.tblTong.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow3})
        Me.tblTong.SizeF = New System.Drawing.SizeF(652.6978!, 28.0!)
        Me.tblTong.StylePriority.UseBackColor = False
        Me.tblTong.StylePriority.UseBorders = False
        Me.tblTong.StylePriority.UseFont = False
        '
        'XrTableRow3
        '
        Me.XrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell6, Me.XrTableCell10, Me.XrTableCell11})
        Me.XrTableRow3.Name = "XrTableRow3"
        Me.XrTableRow3.Weight = 1.0R
        '
        'XrTableCell6
        '
        Me.XrTableCell6.BackColor = System.Drawing.Color.Transparent
        Me.XrTableCell6.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrTableCell6.Name = "XrTableCell6"
        Me.XrTableCell6.StylePriority.UseBackColor = False
        Me.XrTableCell6.StylePriority.UseBorders = False
        Me.XrTableCell6.StylePriority.UseTextAlignment = False
        Me.XrTableCell6.Text = "Tổng cộng:"
        Me.XrTableCell6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.XrTableCell6.Weight = 1.190988695452998R
        '
        'XrTableCell10
        '
        Me.XrTableCell10.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrTableCell10.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "tbl_Inctcongno.thu")})
        Me.XrTableCell10.Name = "XrTableCell10"
        Me.XrTableCell10.StylePriority.UseBorders = False
        Me.XrTableCell10.StylePriority.UseTextAlignment = False
        XrSummary2.FormatString = "{0:n0}"
        XrSummary2.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.XrTableCell10.Summary = XrSummary2
        Me.XrTableCell10.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.XrTableCell10.Weight = 1.4284288608432854R
        '
        'XrTableCell11
        '
        Me.XrTableCell11.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrTableCell11.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "tbl_Inctcongno.chi")})
        Me.XrTableCell11.Name = "XrTableCell11"
        Me.XrTableCell11.StylePriority.UseBorders = False
        Me.XrTableCell11.StylePriority.UseTextAlignment = False
        XrSummary3.FormatString = "{0:n0}"
        XrSummary3.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.XrTableCell11.Summary = XrSummary3
        Me.XrTableCell11.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.XrTableCell11.Weight = 0.5035372807621653R
        '
        'lblNgayin
        '
        Me.lblNgayin.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNgayin.LocationFloat = New DevExpress.Utils.PointFloat(352.0832!, 28.00001!)
        Me.lblNgayin.Name = "lblNgayin"
        Me.lblNgayin.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblNgayin.SizeF = New System.Drawing.SizeF(408.9169!, 15.95834!)
        Me.lblNgayin.StylePriority.UseFont = False
        Me.lblNgayin.StylePriority.UseTextAlignment = False
        Me.lblNgayin.Text = "lblNgayin"
        Me.lblNgayin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'PageFooter
        '
        Me.PageFooter.HeightF = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'XrTableCell16
        '
        Me.XrTableCell16.Name = "XrTableCell16"
        Me.XrTableCell16.Text = "Số hiệu"
        Me.XrTableCell16.Weight = 0.8171675940071601R
        '
        'XrTableCell17
        '
        Me.XrTableCell17.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "tbl_Inctcongno.sohieu")})
        Me.XrTableCell17.Name = "XrTableCell17"
        Me.XrTableCell17.StylePriority.UseTextAlignment = False
        Me.XrTableCell17.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell17.Weight = 1.2101827873150837R
        '
        'rpCTNoKhachHangTungPhieu
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.ReportHeader, Me.PageHeader, Me.ReportFooter, Me.PageFooter})
        Me.ComponentStorage.Add(Me.SqlDataSource1)
        Me.DataMember = "tbl_Inctcongno"
        Me.DataSource = Me.SqlDataSource1
        Me.Margins = New System.Drawing.Printing.Margins(32, 34, 54, 23)
        Me.PageHeight = 1169
        Me.PageWidth = 827
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.Version = "14.2"
        CType(Me.tblDetaile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tblTuaDe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tblTong, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents SqlDataSource1 As DevExpress.DataAccess.Sql.SqlDataSource
    Friend WithEvents tblDetaile As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell5 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents lblGaiDoan As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents tblTuaDe As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell7 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell8 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell9 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents lblNoCK As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblNoDK As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDienThoaiKH As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDiaChiKH As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblKhachHang As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTuaDe As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents lblNgayin As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblBangchu As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblLapBang As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents tblTong As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell6 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell10 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell11 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents lblVerSion As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDiaChi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDonVi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDienThoai As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents plogo As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents lblTaikhoan As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrTableCell12 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell13 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell14 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell15 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell17 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell16 As DevExpress.XtraReports.UI.XRTableCell

End Class
