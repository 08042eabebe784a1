<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rpPhieuxuat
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpPhieuxuat))
        Dim MsSqlConnectionParameters1 As DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters = New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters()
        Dim CustomSqlQuery1 As DevExpress.DataAccess.Sql.CustomSqlQuery = New DevExpress.DataAccess.Sql.CustomSqlQuery()
        Dim XrSummary2 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary3 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary4 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.tableDetail = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell5 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell6 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.txtBH = New DevExpress.XtraReports.UI.XRTableCell()
        Me.lblSerial = New DevExpress.XtraReports.UI.XRTableCell()
        Me.txtSL = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell13 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.txtDonGia = New DevExpress.XtraReports.UI.XRTableCell()
        Me.txtTT = New DevExpress.XtraReports.UI.XRTableCell()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.lblVersion = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.lblTaikhoanTao = New DevExpress.XtraReports.UI.XRLabel()
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand()
        Me.tableTuaDe = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell10 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell8 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell11 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell9 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell7 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell12 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.lblSoPhieu = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTuaDe = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblNgaylap = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.lblThanhtoan = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblNguoiMua = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblMSTKH = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblNhanvien = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDiachiKH = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTaikho = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblWebsite = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblEmail = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTaikhoanDV = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblMST = New DevExpress.XtraReports.UI.XRLabel()
        Me.plogo = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.lblDiaChi = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDienThoai = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDonVi = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDT = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDonViMua = New DevExpress.XtraReports.UI.XRLabel()
        Me.SqlDataSource1 = New DevExpress.DataAccess.Sql.SqlDataSource()
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.lblGhichu = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDaidienKH = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDieukienBH = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblLapBang = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblBangchu = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTongCong = New DevExpress.XtraReports.UI.XRLabel()
        Me.txtTongCong = New DevExpress.XtraReports.UI.XRLabel()
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand()
        Me.txtTienvat = New DevExpress.XtraReports.UI.XRLabel()
        Me.txtTongtien = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTienvat = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTongtien = New DevExpress.XtraReports.UI.XRLabel()
        CType(Me.tableDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tableTuaDe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tableDetail})
        Me.Detail.HeightF = 30.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'tableDetail
        '
        Me.tableDetail.BackColor = System.Drawing.Color.Empty
        Me.tableDetail.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tableDetail.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tableDetail.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.tableDetail.Name = "tableDetail"
        Me.tableDetail.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow2})
        Me.tableDetail.SizeF = New System.Drawing.SizeF(781.0!, 30.0!)
        Me.tableDetail.StylePriority.UseBackColor = False
        Me.tableDetail.StylePriority.UseBorders = False
        Me.tableDetail.StylePriority.UseFont = False
        Me.tableDetail.StylePriority.UseTextAlignment = False
        Me.tableDetail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell4, Me.XrTableCell5, Me.XrTableCell6, Me.txtBH, Me.lblSerial, Me.txtSL, Me.XrTableCell13, Me.txtDonGia, Me.txtTT})
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'XrTableCell4
        '
        Me.XrTableCell4.Name = "XrTableCell4"
        Me.XrTableCell4.StylePriority.UseTextAlignment = False
        XrSummary1.Func = DevExpress.XtraReports.UI.SummaryFunc.RecordNumber
        XrSummary1.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.XrTableCell4.Summary = XrSummary1
        Me.XrTableCell4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell4.Weight = 0.4242323097463284R
        '
        'XrTableCell5
        '
        Me.XrTableCell5.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Tên MH")})
        Me.XrTableCell5.Name = "XrTableCell5"
        Me.XrTableCell5.Padding = New DevExpress.XtraPrinting.PaddingInfo(3, 0, 0, 0, 100.0!)
        Me.XrTableCell5.StylePriority.UsePadding = False
        Me.XrTableCell5.Weight = 1.9852208595332217R
        '
        'XrTableCell6
        '
        Me.XrTableCell6.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.ĐVT")})
        Me.XrTableCell6.Name = "XrTableCell6"
        Me.XrTableCell6.StylePriority.UseTextAlignment = False
        Me.XrTableCell6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell6.Weight = 0.5107692226692889R
        '
        'txtBH
        '
        Me.txtBH.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Bảo hành")})
        Me.txtBH.Name = "txtBH"
        Me.txtBH.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 3, 0, 0, 100.0!)
        Me.txtBH.StylePriority.UsePadding = False
        Me.txtBH.StylePriority.UseTextAlignment = False
        Me.txtBH.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.txtBH.Weight = 0.557574899072918R
        '
        'lblSerial
        '
        Me.lblSerial.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Serial number")})
        Me.lblSerial.Name = "lblSerial"
        Me.lblSerial.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 3, 0, 0, 100.0!)
        Me.lblSerial.StylePriority.UsePadding = False
        Me.lblSerial.StylePriority.UseTextAlignment = False
        Me.lblSerial.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.lblSerial.Weight = 1.0356120525302288R
        '
        'txtSL
        '
        Me.txtSL.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.SL")})
        Me.txtSL.Name = "txtSL"
        Me.txtSL.StylePriority.UseTextAlignment = False
        Me.txtSL.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.txtSL.Weight = 0.4534692039556234R
        '
        'XrTableCell13
        '
        Me.XrTableCell13.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.KM")})
        Me.XrTableCell13.Name = "XrTableCell13"
        Me.XrTableCell13.StylePriority.UseTextAlignment = False
        Me.XrTableCell13.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell13.Weight = 0.4534686307747413R
        '
        'txtDonGia
        '
        Me.txtDonGia.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Đơn giá", "{0:n0}")})
        Me.txtDonGia.Name = "txtDonGia"
        Me.txtDonGia.StylePriority.UseTextAlignment = False
        Me.txtDonGia.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.txtDonGia.Weight = 0.8406035501795995R
        '
        'txtTT
        '
        Me.txtTT.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Thành tiền", "{0:n0}")})
        Me.txtTT.Name = "txtTT"
        Me.txtTT.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 3, 0, 0, 100.0!)
        Me.txtTT.StylePriority.UsePadding = False
        Me.txtTT.StylePriority.UseTextAlignment = False
        Me.txtTT.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.txtTT.Weight = 1.0734168124709038R
        '
        'TopMargin
        '
        Me.TopMargin.HeightF = 51.66667!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblVersion, Me.XrPageInfo1, Me.lblTaikhoanTao})
        Me.BottomMargin.HeightF = 23.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'lblVersion
        '
        Me.lblVersion.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.lblVersion.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblVersion.SizeF = New System.Drawing.SizeF(294.8878!, 23.0!)
        Me.lblVersion.StylePriority.UseFont = False
        Me.lblVersion.StylePriority.UseTextAlignment = False
        Me.lblVersion.Text = "lblVersion"
        Me.lblVersion.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrPageInfo1
        '
        Me.XrPageInfo1.LocationFloat = New DevExpress.Utils.PointFloat(731.6617!, 0.0!)
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrPageInfo1.SizeF = New System.Drawing.SizeF(49.33923!, 23.0!)
        Me.XrPageInfo1.StylePriority.UseTextAlignment = False
        Me.XrPageInfo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'lblTaikhoanTao
        '
        Me.lblTaikhoanTao.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaikhoanTao.LocationFloat = New DevExpress.Utils.PointFloat(294.8878!, 0.0!)
        Me.lblTaikhoanTao.Name = "lblTaikhoanTao"
        Me.lblTaikhoanTao.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTaikhoanTao.SizeF = New System.Drawing.SizeF(436.7739!, 23.0!)
        Me.lblTaikhoanTao.StylePriority.UseFont = False
        Me.lblTaikhoanTao.StylePriority.UseTextAlignment = False
        Me.lblTaikhoanTao.Text = "Tài khoản"
        Me.lblTaikhoanTao.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tableTuaDe})
        Me.PageHeader.HeightF = 65.41669!
        Me.PageHeader.Name = "PageHeader"
        '
        'tableTuaDe
        '
        Me.tableTuaDe.BackColor = System.Drawing.Color.Empty
        Me.tableTuaDe.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tableTuaDe.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.tableTuaDe.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 2.083333!)
        Me.tableTuaDe.Name = "tableTuaDe"
        Me.tableTuaDe.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1})
        Me.tableTuaDe.SizeF = New System.Drawing.SizeF(781.0!, 63.33336!)
        Me.tableTuaDe.StylePriority.UseBackColor = False
        Me.tableTuaDe.StylePriority.UseBorders = False
        Me.tableTuaDe.StylePriority.UseFont = False
        Me.tableTuaDe.StylePriority.UseTextAlignment = False
        Me.tableTuaDe.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell1, Me.XrTableCell2, Me.XrTableCell3, Me.XrTableCell10, Me.XrTableCell8, Me.XrTableCell11, Me.XrTableCell9, Me.XrTableCell7, Me.XrTableCell12})
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'XrTableCell1
        '
        Me.XrTableCell1.Name = "XrTableCell1"
        Me.XrTableCell1.Text = "Số TT"
        Me.XrTableCell1.Weight = 0.42423238506097205R
        '
        'XrTableCell2
        '
        Me.XrTableCell2.Name = "XrTableCell2"
        Me.XrTableCell2.Text = "Tên hàng hoá"
        Me.XrTableCell2.Weight = 1.9852159752245166R
        '
        'XrTableCell3
        '
        Me.XrTableCell3.Name = "XrTableCell3"
        Me.XrTableCell3.Text = "Đơn vị tính"
        Me.XrTableCell3.Weight = 0.5107681788528429R
        '
        'XrTableCell10
        '
        Me.XrTableCell10.Multiline = True
        Me.XrTableCell10.Name = "XrTableCell10"
        Me.XrTableCell10.Text = "Bảo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "hành" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(tháng" & _
            ")"
        Me.XrTableCell10.Weight = 0.557573723714415R
        '
        'XrTableCell8
        '
        Me.XrTableCell8.Name = "XrTableCell8"
        Me.XrTableCell8.Text = "Serial number"
        Me.XrTableCell8.Weight = 1.035609589983958R
        '
        'XrTableCell11
        '
        Me.XrTableCell11.Multiline = True
        Me.XrTableCell11.Name = "XrTableCell11"
        Me.XrTableCell11.Text = "Số" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "lượng"
        Me.XrTableCell11.Weight = 0.4534688625320464R
        '
        'XrTableCell9
        '
        Me.XrTableCell9.Name = "XrTableCell9"
        Me.XrTableCell9.Text = "KM"
        Me.XrTableCell9.Weight = 0.4534682893523442R
        '
        'XrTableCell7
        '
        Me.XrTableCell7.Multiline = True
        Me.XrTableCell7.Name = "XrTableCell7"
        Me.XrTableCell7.Text = "Đơn giá"
        Me.XrTableCell7.Weight = 0.8406006716151271R
        '
        'XrTableCell12
        '
        Me.XrTableCell12.Name = "XrTableCell12"
        Me.XrTableCell12.Text = "Thành tiền"
        Me.XrTableCell12.Weight = 1.0734147676457495R
        '
        'lblSoPhieu
        '
        Me.lblSoPhieu.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoPhieu.ForeColor = System.Drawing.Color.Blue
        Me.lblSoPhieu.LocationFloat = New DevExpress.Utils.PointFloat(0.00295639!, 188.1667!)
        Me.lblSoPhieu.Name = "lblSoPhieu"
        Me.lblSoPhieu.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSoPhieu.SizeF = New System.Drawing.SizeF(199.3456!, 23.0!)
        Me.lblSoPhieu.StylePriority.UseFont = False
        Me.lblSoPhieu.StylePriority.UseForeColor = False
        Me.lblSoPhieu.StylePriority.UseTextAlignment = False
        Me.lblSoPhieu.Text = "Số phiếu:"
        Me.lblSoPhieu.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'lblTuaDe
        '
        Me.lblTuaDe.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTuaDe.ForeColor = System.Drawing.Color.Red
        Me.lblTuaDe.LocationFloat = New DevExpress.Utils.PointFloat(0.004386902!, 130.875!)
        Me.lblTuaDe.Name = "lblTuaDe"
        Me.lblTuaDe.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTuaDe.SizeF = New System.Drawing.SizeF(780.9955!, 30.00002!)
        Me.lblTuaDe.StylePriority.UseFont = False
        Me.lblTuaDe.StylePriority.UseForeColor = False
        Me.lblTuaDe.StylePriority.UseTextAlignment = False
        Me.lblTuaDe.Text = "PHIẾU XUẤT KHO KIÊM BẢO HÀNH"
        Me.lblTuaDe.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblNgaylap
        '
        Me.lblNgaylap.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNgaylap.LocationFloat = New DevExpress.Utils.PointFloat(0.001430511!, 160.875!)
        Me.lblNgaylap.Name = "lblNgaylap"
        Me.lblNgaylap.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 5, 0, 0, 100.0!)
        Me.lblNgaylap.SizeF = New System.Drawing.SizeF(386.9984!, 27.29169!)
        Me.lblNgaylap.StylePriority.UseFont = False
        Me.lblNgaylap.StylePriority.UsePadding = False
        Me.lblNgaylap.StylePriority.UseTextAlignment = False
        Me.lblNgaylap.Text = "Ngày lập"
        Me.lblNgaylap.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblThanhtoan, Me.lblNguoiMua, Me.lblMSTKH, Me.lblNhanvien, Me.lblDiachiKH, Me.lblTaikho, Me.lblWebsite, Me.lblEmail, Me.lblTaikhoanDV, Me.lblMST, Me.plogo, Me.lblDiaChi, Me.lblDienThoai, Me.lblDonVi, Me.lblDT, Me.lblDonViMua, Me.lblSoPhieu, Me.lblTuaDe, Me.lblNgaylap})
        Me.ReportHeader.HeightF = 321.7919!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblThanhtoan
        '
        Me.lblThanhtoan.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblThanhtoan.ForeColor = System.Drawing.Color.Blue
        Me.lblThanhtoan.LocationFloat = New DevExpress.Utils.PointFloat(386.9998!, 160.875!)
        Me.lblThanhtoan.Name = "lblThanhtoan"
        Me.lblThanhtoan.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 5, 0, 0, 100.0!)
        Me.lblThanhtoan.SizeF = New System.Drawing.SizeF(394.0005!, 27.29169!)
        Me.lblThanhtoan.StylePriority.UseFont = False
        Me.lblThanhtoan.StylePriority.UseForeColor = False
        Me.lblThanhtoan.StylePriority.UsePadding = False
        Me.lblThanhtoan.StylePriority.UseTextAlignment = False
        Me.lblThanhtoan.Text = "Thanh toán:"
        Me.lblThanhtoan.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'lblNguoiMua
        '
        Me.lblNguoiMua.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNguoiMua.LocationFloat = New DevExpress.Utils.PointFloat(0.00295639!, 270.7499!)
        Me.lblNguoiMua.Name = "lblNguoiMua"
        Me.lblNguoiMua.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblNguoiMua.SizeF = New System.Drawing.SizeF(386.9969!, 25.00015!)
        Me.lblNguoiMua.StylePriority.UseFont = False
        Me.lblNguoiMua.Text = "Người mua:"
        '
        'lblMSTKH
        '
        Me.lblMSTKH.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMSTKH.LocationFloat = New DevExpress.Utils.PointFloat(546.6064!, 240.5417!)
        Me.lblMSTKH.Name = "lblMSTKH"
        Me.lblMSTKH.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblMSTKH.SizeF = New System.Drawing.SizeF(234.3936!, 29.37506!)
        Me.lblMSTKH.StylePriority.UseFont = False
        Me.lblMSTKH.Text = "MST"
        '
        'lblNhanvien
        '
        Me.lblNhanvien.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNhanvien.LocationFloat = New DevExpress.Utils.PointFloat(386.9998!, 271.7917!)
        Me.lblNhanvien.Name = "lblNhanvien"
        Me.lblNhanvien.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblNhanvien.SizeF = New System.Drawing.SizeF(394.0003!, 25.00006!)
        Me.lblNhanvien.StylePriority.UseFont = False
        Me.lblNhanvien.Text = "Nhân viên:"
        '
        'lblDiachiKH
        '
        Me.lblDiachiKH.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiachiKH.LocationFloat = New DevExpress.Utils.PointFloat(0.004386902!, 240.5417!)
        Me.lblDiachiKH.Name = "lblDiachiKH"
        Me.lblDiachiKH.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDiachiKH.SizeF = New System.Drawing.SizeF(546.602!, 30.20834!)
        Me.lblDiachiKH.StylePriority.UseFont = False
        Me.lblDiachiKH.Text = "Địa chỉ:"
        '
        'lblTaikho
        '
        Me.lblTaikho.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaikho.LocationFloat = New DevExpress.Utils.PointFloat(0.00295639!, 296.7918!)
        Me.lblTaikho.Name = "lblTaikho"
        Me.lblTaikho.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTaikho.SizeF = New System.Drawing.SizeF(780.9971!, 25.00003!)
        Me.lblTaikho.StylePriority.UseFont = False
        Me.lblTaikho.Text = "Xuất tại kho:"
        '
        'lblWebsite
        '
        Me.lblWebsite.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsite.LocationFloat = New DevExpress.Utils.PointFloat(386.9998!, 73.08334!)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblWebsite.SizeF = New System.Drawing.SizeF(394.0!, 23.0!)
        Me.lblWebsite.StylePriority.UseFont = False
        Me.lblWebsite.StylePriority.UseTextAlignment = False
        Me.lblWebsite.Text = "Website: "
        Me.lblWebsite.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblEmail
        '
        Me.lblEmail.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.LocationFloat = New DevExpress.Utils.PointFloat(386.9998!, 50.08332!)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblEmail.SizeF = New System.Drawing.SizeF(394.0!, 23.0!)
        Me.lblEmail.StylePriority.UseFont = False
        Me.lblEmail.StylePriority.UseTextAlignment = False
        Me.lblEmail.Text = "Email: "
        Me.lblEmail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblTaikhoanDV
        '
        Me.lblTaikhoanDV.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaikhoanDV.LocationFloat = New DevExpress.Utils.PointFloat(161.8621!, 96.08332!)
        Me.lblTaikhoanDV.Name = "lblTaikhoanDV"
        Me.lblTaikhoanDV.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTaikhoanDV.SizeF = New System.Drawing.SizeF(619.1378!, 22.99999!)
        Me.lblTaikhoanDV.StylePriority.UseFont = False
        Me.lblTaikhoanDV.StylePriority.UseTextAlignment = False
        Me.lblTaikhoanDV.Text = "Tài khoản:"
        Me.lblTaikhoanDV.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblMST
        '
        Me.lblMST.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMST.LocationFloat = New DevExpress.Utils.PointFloat(161.8621!, 73.08334!)
        Me.lblMST.Name = "lblMST"
        Me.lblMST.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblMST.SizeF = New System.Drawing.SizeF(225.1377!, 23.0!)
        Me.lblMST.StylePriority.UseFont = False
        Me.lblMST.StylePriority.UseTextAlignment = False
        Me.lblMST.Text = "Mã số thuế:"
        Me.lblMST.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'plogo
        '
        Me.plogo.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.plogo.Image = CType(resources.GetObject("plogo.Image"), System.Drawing.Image)
        Me.plogo.LocationFloat = New DevExpress.Utils.PointFloat(43.00001!, 27.08336!)
        Me.plogo.Name = "plogo"
        Me.plogo.SizeF = New System.Drawing.SizeF(105.0!, 90.0!)
        Me.plogo.Sizing = DevExpress.XtraPrinting.ImageSizeMode.StretchImage
        Me.plogo.StylePriority.UseBorders = False
        '
        'lblDiaChi
        '
        Me.lblDiaChi.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaChi.LocationFloat = New DevExpress.Utils.PointFloat(161.8621!, 25.08335!)
        Me.lblDiaChi.Name = "lblDiaChi"
        Me.lblDiaChi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDiaChi.SizeF = New System.Drawing.SizeF(619.1376!, 23.0!)
        Me.lblDiaChi.StylePriority.UseFont = False
        Me.lblDiaChi.StylePriority.UseTextAlignment = False
        Me.lblDiaChi.Text = "Địa chỉ"
        Me.lblDiaChi.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblDienThoai
        '
        Me.lblDienThoai.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDienThoai.LocationFloat = New DevExpress.Utils.PointFloat(161.8621!, 48.08334!)
        Me.lblDienThoai.Name = "lblDienThoai"
        Me.lblDienThoai.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDienThoai.SizeF = New System.Drawing.SizeF(225.1377!, 23.0!)
        Me.lblDienThoai.StylePriority.UseFont = False
        Me.lblDienThoai.StylePriority.UseTextAlignment = False
        Me.lblDienThoai.Text = "Điện thoại"
        Me.lblDienThoai.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblDonVi
        '
        Me.lblDonVi.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDonVi.LocationFloat = New DevExpress.Utils.PointFloat(161.8621!, 2.083333!)
        Me.lblDonVi.Name = "lblDonVi"
        Me.lblDonVi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDonVi.SizeF = New System.Drawing.SizeF(619.1378!, 23.0!)
        Me.lblDonVi.StylePriority.UseFont = False
        Me.lblDonVi.StylePriority.UseTextAlignment = False
        Me.lblDonVi.Text = "Đơn vị"
        Me.lblDonVi.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblDT
        '
        Me.lblDT.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDT.LocationFloat = New DevExpress.Utils.PointFloat(546.6064!, 210.3333!)
        Me.lblDT.Name = "lblDT"
        Me.lblDT.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDT.SizeF = New System.Drawing.SizeF(234.3936!, 29.37502!)
        Me.lblDT.StylePriority.UseFont = False
        Me.lblDT.Text = "Điện thoại"
        '
        'lblDonViMua
        '
        Me.lblDonViMua.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDonViMua.LocationFloat = New DevExpress.Utils.PointFloat(0.00295639!, 211.1667!)
        Me.lblDonViMua.Name = "lblDonViMua"
        Me.lblDonViMua.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDonViMua.SizeF = New System.Drawing.SizeF(546.6035!, 29.375!)
        Me.lblDonViMua.StylePriority.UseFont = False
        Me.lblDonViMua.Text = "Khách hàng:"
        '
        'SqlDataSource1
        '
        Me.SqlDataSource1.ConnectionName = "localhost_pharmaConnection"
        MsSqlConnectionParameters1.AuthorizationType = DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.Windows
        MsSqlConnectionParameters1.DatabaseName = "pharma"
        MsSqlConnectionParameters1.ServerName = "localhost"
        Me.SqlDataSource1.ConnectionParameters = MsSqlConnectionParameters1
        Me.SqlDataSource1.Name = "SqlDataSource1"
        CustomSqlQuery1.Name = "CustomSqlQuery"
        CustomSqlQuery1.Sql = "SELECT * FROM vPhieuXuat"
        Me.SqlDataSource1.Queries.AddRange(New DevExpress.DataAccess.Sql.SqlQuery() {CustomSqlQuery1})
        Me.SqlDataSource1.ResultSchemaSerializable = resources.GetString("SqlDataSource1.ResultSchemaSerializable")
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblTongtien, Me.lblTienvat, Me.txtTongtien, Me.txtTienvat, Me.lblGhichu, Me.lblDaidienKH, Me.lblDieukienBH, Me.lblLapBang, Me.lblBangchu, Me.lblTongCong, Me.txtTongCong})
        Me.ReportFooter.HeightF = 203.4167!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblGhichu
        '
        Me.lblGhichu.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGhichu.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 148.4166!)
        Me.lblGhichu.Name = "lblGhichu"
        Me.lblGhichu.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblGhichu.SizeF = New System.Drawing.SizeF(780.9995!, 25.00002!)
        Me.lblGhichu.StylePriority.UseFont = False
        Me.lblGhichu.Text = "Ghi chú"
        '
        'lblDaidienKH
        '
        Me.lblDaidienKH.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblDaidienKH.LocationFloat = New DevExpress.Utils.PointFloat(0.002702077!, 180.4167!)
        Me.lblDaidienKH.Name = "lblDaidienKH"
        Me.lblDaidienKH.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDaidienKH.SizeF = New System.Drawing.SizeF(294.8893!, 23.0!)
        Me.lblDaidienKH.StylePriority.UseFont = False
        Me.lblDaidienKH.StylePriority.UseTextAlignment = False
        Me.lblDaidienKH.Text = "Đại diện khách hàng"
        Me.lblDaidienKH.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblDieukienBH
        '
        Me.lblDieukienBH.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDieukienBH.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 123.4166!)
        Me.lblDieukienBH.Name = "lblDieukienBH"
        Me.lblDieukienBH.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDieukienBH.SizeF = New System.Drawing.SizeF(780.9995!, 25.00002!)
        Me.lblDieukienBH.StylePriority.UseFont = False
        Me.lblDieukienBH.Text = "Điều kiện bảo hành: Sản phẩm bảo hành theo tiêu chuẩn nhà sản xuất"
        '
        'lblLapBang
        '
        Me.lblLapBang.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblLapBang.LocationFloat = New DevExpress.Utils.PointFloat(449.497!, 180.4167!)
        Me.lblLapBang.Name = "lblLapBang"
        Me.lblLapBang.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblLapBang.SizeF = New System.Drawing.SizeF(331.499!, 23.00002!)
        Me.lblLapBang.StylePriority.UseFont = False
        Me.lblLapBang.StylePriority.UseTextAlignment = False
        Me.lblLapBang.Text = "Đại diện"
        Me.lblLapBang.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblBangchu
        '
        Me.lblBangchu.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBangchu.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 89.99996!)
        Me.lblBangchu.Name = "lblBangchu"
        Me.lblBangchu.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblBangchu.SizeF = New System.Drawing.SizeF(780.9994!, 31.41669!)
        Me.lblBangchu.StylePriority.UseFont = False
        Me.lblBangchu.Text = "Tổng tiền thanh toán:"
        '
        'lblTongCong
        '
        Me.lblTongCong.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTongCong.LocationFloat = New DevExpress.Utils.PointFloat(6.357829E-05!, 0.0!)
        Me.lblTongCong.Name = "lblTongCong"
        Me.lblTongCong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 3, 0, 0, 100.0!)
        Me.lblTongCong.SizeF = New System.Drawing.SizeF(577.1854!, 30.0!)
        Me.lblTongCong.StylePriority.UseFont = False
        Me.lblTongCong.StylePriority.UsePadding = False
        Me.lblTongCong.StylePriority.UseTextAlignment = False
        Me.lblTongCong.Text = "Tổng cộng:"
        Me.lblTongCong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'txtTongCong
        '
        Me.txtTongCong.BackColor = System.Drawing.Color.Transparent
        Me.txtTongCong.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Thành tiền")})
        Me.txtTongCong.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTongCong.LocationFloat = New DevExpress.Utils.PointFloat(577.1855!, 0.0!)
        Me.txtTongCong.Name = "txtTongCong"
        Me.txtTongCong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 3, 0, 0, 100.0!)
        Me.txtTongCong.SizeF = New System.Drawing.SizeF(203.8147!, 30.0!)
        Me.txtTongCong.StylePriority.UseBackColor = False
        Me.txtTongCong.StylePriority.UseFont = False
        Me.txtTongCong.StylePriority.UsePadding = False
        Me.txtTongCong.StylePriority.UseTextAlignment = False
        XrSummary2.FormatString = "{0:n0}"
        XrSummary2.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.txtTongCong.Summary = XrSummary2
        Me.txtTongCong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'PageFooter
        '
        Me.PageFooter.HeightF = 0!
        Me.PageFooter.Name = "PageFooter"
        '
        'txtTienvat
        '
        Me.txtTienvat.BackColor = System.Drawing.Color.Transparent
        Me.txtTienvat.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTienvat.LocationFloat = New DevExpress.Utils.PointFloat(577.183!, 29.99999!)
        Me.txtTienvat.Name = "txtTienvat"
        Me.txtTienvat.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 3, 0, 0, 100.0!)
        Me.txtTienvat.SizeF = New System.Drawing.SizeF(203.8147!, 30.0!)
        Me.txtTienvat.StylePriority.UseBackColor = False
        Me.txtTienvat.StylePriority.UseFont = False
        Me.txtTienvat.StylePriority.UsePadding = False
        Me.txtTienvat.StylePriority.UseTextAlignment = False
        XrSummary3.FormatString = "{0:n0}"
        Me.txtTienvat.Summary = XrSummary3
        Me.txtTienvat.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'txtTongtien
        '
        Me.txtTongtien.BackColor = System.Drawing.Color.Transparent
        Me.txtTongtien.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTongtien.LocationFloat = New DevExpress.Utils.PointFloat(577.183!, 59.99997!)
        Me.txtTongtien.Name = "txtTongtien"
        Me.txtTongtien.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 3, 0, 0, 100.0!)
        Me.txtTongtien.SizeF = New System.Drawing.SizeF(203.8147!, 30.0!)
        Me.txtTongtien.StylePriority.UseBackColor = False
        Me.txtTongtien.StylePriority.UseFont = False
        Me.txtTongtien.StylePriority.UsePadding = False
        Me.txtTongtien.StylePriority.UseTextAlignment = False
        XrSummary4.FormatString = "{0:n0}"
        Me.txtTongtien.Summary = XrSummary4
        Me.txtTongtien.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'lblTienvat
        '
        Me.lblTienvat.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTienvat.LocationFloat = New DevExpress.Utils.PointFloat(0.004386902!, 29.99999!)
        Me.lblTienvat.Name = "lblTienvat"
        Me.lblTienvat.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 3, 0, 0, 100.0!)
        Me.lblTienvat.SizeF = New System.Drawing.SizeF(577.1786!, 30.0!)
        Me.lblTienvat.StylePriority.UseFont = False
        Me.lblTienvat.StylePriority.UsePadding = False
        Me.lblTienvat.StylePriority.UseTextAlignment = False
        Me.lblTienvat.Text = "Tiền vat:"
        Me.lblTienvat.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'lblTongtien
        '
        Me.lblTongtien.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTongtien.LocationFloat = New DevExpress.Utils.PointFloat(0.004386902!, 59.99997!)
        Me.lblTongtien.Name = "lblTongtien"
        Me.lblTongtien.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 3, 0, 0, 100.0!)
        Me.lblTongtien.SizeF = New System.Drawing.SizeF(577.1786!, 30.0!)
        Me.lblTongtien.StylePriority.UseFont = False
        Me.lblTongtien.StylePriority.UsePadding = False
        Me.lblTongtien.StylePriority.UseTextAlignment = False
        Me.lblTongtien.Text = "Tổng tiền:"
        Me.lblTongtien.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'rpPhieuxuat
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.PageHeader, Me.ReportHeader, Me.ReportFooter, Me.PageFooter})
        Me.ComponentStorage.Add(Me.SqlDataSource1)
        Me.DataMember = "CustomSqlQuery"
        Me.DataSource = Me.SqlDataSource1
        Me.Margins = New System.Drawing.Printing.Margins(24, 22, 52, 23)
        Me.PageHeight = 1169
        Me.PageWidth = 827
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.Version = "14.2"
        Me.Watermark.Font = New System.Drawing.Font("Verdana", 120.0!, System.Drawing.FontStyle.Bold)
        Me.Watermark.TextTransparency = 0
        CType(Me.tableDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tableTuaDe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents lblSoPhieu As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTuaDe As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblNgaylap As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents lblDT As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDonViMua As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents tableDetail As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell5 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell6 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents txtBH As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents txtSL As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents txtTT As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tableTuaDe As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell10 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell11 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell12 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents SqlDataSource1 As DevExpress.DataAccess.Sql.SqlDataSource
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents lblBangchu As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTongCong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtTongCong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents lblLapBang As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents plogo As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents lblDiaChi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDienThoai As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDonVi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblVersion As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtDonGia As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell7 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents lblWebsite As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblEmail As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTaikhoanDV As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblMST As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTaikho As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDieukienBH As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblNhanvien As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDiachiKH As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDaidienKH As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblSerial As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell8 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents lblThanhtoan As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblNguoiMua As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblMSTKH As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents lblTaikhoanTao As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblGhichu As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrTableCell13 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell9 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents lblTongtien As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTienvat As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtTongtien As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtTienvat As DevExpress.XtraReports.UI.XRLabel
End Class
