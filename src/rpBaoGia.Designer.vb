<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rpBaoGia
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Microsoft Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Microsoft Designer
    'It can be modified using the Microsoft Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim XrSummary1 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpBaoGia))
        Dim MsSqlConnectionParameters1 As DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters = New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters()
        Dim CustomSqlQuery1 As DevExpress.DataAccess.Sql.CustomSqlQuery = New DevExpress.DataAccess.Sql.CustomSqlQuery()
        Dim XrSummary2 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.tableDetail = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell5 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell6 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.txtBH = New DevExpress.XtraReports.UI.XRTableCell()
        Me.txtSL = New DevExpress.XtraReports.UI.XRTableCell()
        Me.txtDonGia = New DevExpress.XtraReports.UI.XRTableCell()
        Me.txtTT = New DevExpress.XtraReports.UI.XRTableCell()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.lblVersion = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTaikhoan = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand()
        Me.tableTuaDe = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell10 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell11 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell7 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell12 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.lblSoPhieu = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTuaDe = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblNgaylap = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.lblDiachiKH = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblKinhGui = New DevExpress.XtraReports.UI.XRLabel()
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
        Me.lblNdGhichu = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblGhichu = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblLapBang = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblBangchu = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTongCong = New DevExpress.XtraReports.UI.XRLabel()
        Me.txtTongCong = New DevExpress.XtraReports.UI.XRLabel()
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand()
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
        Me.tableDetail.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
        Me.tableDetail.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tableDetail.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.tableDetail.Name = "tableDetail"
        Me.tableDetail.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow2})
        Me.tableDetail.SizeF = New System.Drawing.SizeF(748.9998!, 30.0!)
        Me.tableDetail.StylePriority.UseBackColor = False
        Me.tableDetail.StylePriority.UseBorders = False
        Me.tableDetail.StylePriority.UseFont = False
        Me.tableDetail.StylePriority.UseTextAlignment = False
        Me.tableDetail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell4, Me.XrTableCell5, Me.XrTableCell6, Me.txtBH, Me.txtSL, Me.txtDonGia, Me.txtTT})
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
        Me.XrTableCell5.Weight = 2.611280256247096R
        '
        'XrTableCell6
        '
        Me.XrTableCell6.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.dvt")})
        Me.XrTableCell6.Name = "XrTableCell6"
        Me.XrTableCell6.StylePriority.UseTextAlignment = False
        Me.XrTableCell6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell6.Weight = 0.655305379432103R
        '
        'txtBH
        '
        Me.txtBH.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.bh")})
        Me.txtBH.Name = "txtBH"
        Me.txtBH.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 3, 0, 0, 100.0!)
        Me.txtBH.StylePriority.UsePadding = False
        Me.txtBH.StylePriority.UseTextAlignment = False
        Me.txtBH.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.txtBH.Weight = 0.4895487890950242R
        '
        'txtSL
        '
        Me.txtSL.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.sl", "{0:n0}")})
        Me.txtSL.Name = "txtSL"
        Me.txtSL.StylePriority.UseTextAlignment = False
        Me.txtSL.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.txtSL.Weight = 0.4632505357072541R
        '
        'txtDonGia
        '
        Me.txtDonGia.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.dg", "{0:n0}")})
        Me.txtDonGia.Name = "txtDonGia"
        Me.txtDonGia.StylePriority.UseTextAlignment = False
        Me.txtDonGia.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.txtDonGia.Weight = 0.7232123801178829R
        '
        'txtTT
        '
        Me.txtTT.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.tt", "{0:n0}")})
        Me.txtTT.Name = "txtTT"
        Me.txtTT.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 3, 0, 0, 100.0!)
        Me.txtTT.StylePriority.UsePadding = False
        Me.txtTT.StylePriority.UseTextAlignment = False
        Me.txtTT.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.txtTT.Weight = 1.177466910913219R
        '
        'TopMargin
        '
        Me.TopMargin.HeightF = 60.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblVersion, Me.lblTaikhoan, Me.XrPageInfo1})
        Me.BottomMargin.HeightF = 23.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'lblVersion
        '
        Me.lblVersion.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.lblVersion.LocationFloat = New DevExpress.Utils.PointFloat(0.001430511!, 0.0!)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblVersion.SizeF = New System.Drawing.SizeF(478.4442!, 23.0!)
        Me.lblVersion.StylePriority.UseFont = False
        Me.lblVersion.StylePriority.UseTextAlignment = False
        Me.lblVersion.Text = "lblVersion"
        Me.lblVersion.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblTaikhoan
        '
        Me.lblTaikhoan.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaikhoan.LocationFloat = New DevExpress.Utils.PointFloat(478.4461!, 0.0!)
        Me.lblTaikhoan.Name = "lblTaikhoan"
        Me.lblTaikhoan.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTaikhoan.SizeF = New System.Drawing.SizeF(230.0706!, 23.0!)
        Me.lblTaikhoan.StylePriority.UseFont = False
        Me.lblTaikhoan.StylePriority.UseTextAlignment = False
        Me.lblTaikhoan.Text = "Tài khoản"
        Me.lblTaikhoan.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'XrPageInfo1
        '
        Me.XrPageInfo1.LocationFloat = New DevExpress.Utils.PointFloat(708.5167!, 0.0!)
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrPageInfo1.SizeF = New System.Drawing.SizeF(40.48212!, 23.0!)
        Me.XrPageInfo1.StylePriority.UseTextAlignment = False
        Me.XrPageInfo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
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
        Me.tableTuaDe.SizeF = New System.Drawing.SizeF(748.9995!, 63.33336!)
        Me.tableTuaDe.StylePriority.UseBackColor = False
        Me.tableTuaDe.StylePriority.UseBorders = False
        Me.tableTuaDe.StylePriority.UseFont = False
        Me.tableTuaDe.StylePriority.UseTextAlignment = False
        Me.tableTuaDe.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell1, Me.XrTableCell2, Me.XrTableCell3, Me.XrTableCell10, Me.XrTableCell11, Me.XrTableCell7, Me.XrTableCell12})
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
        Me.XrTableCell2.Weight = 2.6112812936162357R
        '
        'XrTableCell3
        '
        Me.XrTableCell3.Name = "XrTableCell3"
        Me.XrTableCell3.Text = "Đơn vị tính"
        Me.XrTableCell3.Weight = 0.6553035442594556R
        '
        'XrTableCell10
        '
        Me.XrTableCell10.Multiline = True
        Me.XrTableCell10.Name = "XrTableCell10"
        Me.XrTableCell10.Text = "Bảo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "hành" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(tháng)"
        Me.XrTableCell10.Weight = 0.48954943834789294R
        '
        'XrTableCell11
        '
        Me.XrTableCell11.Multiline = True
        Me.XrTableCell11.Name = "XrTableCell11"
        Me.XrTableCell11.Text = "Số" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "lượng"
        Me.XrTableCell11.Weight = 0.4632511772144111R
        '
        'XrTableCell7
        '
        Me.XrTableCell7.Multiline = True
        Me.XrTableCell7.Name = "XrTableCell7"
        Me.XrTableCell7.Text = "Đơn giá"
        Me.XrTableCell7.Weight = 0.7232125974448488R
        '
        'XrTableCell12
        '
        Me.XrTableCell12.Name = "XrTableCell12"
        Me.XrTableCell12.Text = "Thành tiền"
        Me.XrTableCell12.Weight = 1.1774654516782874R
        '
        'lblSoPhieu
        '
        Me.lblSoPhieu.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoPhieu.ForeColor = System.Drawing.Color.Blue
        Me.lblSoPhieu.LocationFloat = New DevExpress.Utils.PointFloat(549.6548!, 119.0833!)
        Me.lblSoPhieu.Name = "lblSoPhieu"
        Me.lblSoPhieu.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSoPhieu.SizeF = New System.Drawing.SizeF(199.3456!, 23.0!)
        Me.lblSoPhieu.StylePriority.UseFont = False
        Me.lblSoPhieu.StylePriority.UseForeColor = False
        Me.lblSoPhieu.StylePriority.UseTextAlignment = False
        Me.lblSoPhieu.Text = "Số phiếu:"
        Me.lblSoPhieu.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'lblTuaDe
        '
        Me.lblTuaDe.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTuaDe.ForeColor = System.Drawing.Color.Red
        Me.lblTuaDe.LocationFloat = New DevExpress.Utils.PointFloat(247.3339!, 141.875!)
        Me.lblTuaDe.Name = "lblTuaDe"
        Me.lblTuaDe.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTuaDe.SizeF = New System.Drawing.SizeF(252.3212!, 30.00002!)
        Me.lblTuaDe.StylePriority.UseFont = False
        Me.lblTuaDe.StylePriority.UseForeColor = False
        Me.lblTuaDe.StylePriority.UseTextAlignment = False
        Me.lblTuaDe.Text = "BẢNG BÁO GIÁ"
        Me.lblTuaDe.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblNgaylap
        '
        Me.lblNgaylap.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNgaylap.LocationFloat = New DevExpress.Utils.PointFloat(400.6956!, 172.875!)
        Me.lblNgaylap.Name = "lblNgaylap"
        Me.lblNgaylap.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 5, 0, 0, 100.0!)
        Me.lblNgaylap.SizeF = New System.Drawing.SizeF(348.3033!, 19.99998!)
        Me.lblNgaylap.StylePriority.UseFont = False
        Me.lblNgaylap.StylePriority.UsePadding = False
        Me.lblNgaylap.StylePriority.UseTextAlignment = False
        Me.lblNgaylap.Text = "Ngày lập"
        Me.lblNgaylap.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblDiachiKH, Me.lblKinhGui, Me.lblWebsite, Me.lblEmail, Me.lblTaikhoanDV, Me.lblMST, Me.plogo, Me.lblDiaChi, Me.lblDienThoai, Me.lblDonVi, Me.lblDT, Me.lblDonViMua, Me.lblSoPhieu, Me.lblTuaDe, Me.lblNgaylap})
        Me.ReportHeader.HeightF = 302.7083!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblDiachiKH
        '
        Me.lblDiachiKH.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiachiKH.LocationFloat = New DevExpress.Utils.PointFloat(0.001430511!, 237.2083!)
        Me.lblDiachiKH.Name = "lblDiachiKH"
        Me.lblDiachiKH.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDiachiKH.SizeF = New System.Drawing.SizeF(531.4655!, 25.00002!)
        Me.lblDiachiKH.StylePriority.UseFont = False
        Me.lblDiachiKH.Text = "Điện thoại"
        '
        'lblKinhGui
        '
        Me.lblKinhGui.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKinhGui.LocationFloat = New DevExpress.Utils.PointFloat(6.357829E-05!, 267.7083!)
        Me.lblKinhGui.Name = "lblKinhGui"
        Me.lblKinhGui.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblKinhGui.SizeF = New System.Drawing.SizeF(748.999!, 25.00002!)
        Me.lblKinhGui.StylePriority.UseFont = False
        Me.lblKinhGui.Text = "Công ty Mẫu "
        '
        'lblWebsite
        '
        Me.lblWebsite.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsite.LocationFloat = New DevExpress.Utils.PointFloat(407.6956!, 73.08334!)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblWebsite.SizeF = New System.Drawing.SizeF(300.821!, 23.0!)
        Me.lblWebsite.StylePriority.UseFont = False
        Me.lblWebsite.StylePriority.UseTextAlignment = False
        Me.lblWebsite.Text = "Website: congtymau.example"
        Me.lblWebsite.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblEmail
        '
        Me.lblEmail.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.LocationFloat = New DevExpress.Utils.PointFloat(407.6956!, 50.08332!)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblEmail.SizeF = New System.Drawing.SizeF(300.821!, 23.0!)
        Me.lblEmail.StylePriority.UseFont = False
        Me.lblEmail.StylePriority.UseTextAlignment = False
        Me.lblEmail.Text = "Email: info@congtymau.example"
        Me.lblEmail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblTaikhoanDV
        '
        Me.lblTaikhoanDV.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaikhoanDV.LocationFloat = New DevExpress.Utils.PointFloat(161.8621!, 96.08332!)
        Me.lblTaikhoanDV.Name = "lblTaikhoanDV"
        Me.lblTaikhoanDV.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTaikhoanDV.SizeF = New System.Drawing.SizeF(546.6547!, 22.99999!)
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
        Me.lblMST.SizeF = New System.Drawing.SizeF(245.8335!, 23.0!)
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
        Me.lblDiaChi.SizeF = New System.Drawing.SizeF(546.6545!, 23.0!)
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
        Me.lblDienThoai.SizeF = New System.Drawing.SizeF(245.8335!, 23.0!)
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
        Me.lblDonVi.SizeF = New System.Drawing.SizeF(546.6547!, 23.0!)
        Me.lblDonVi.StylePriority.UseFont = False
        Me.lblDonVi.StylePriority.UseTextAlignment = False
        Me.lblDonVi.Text = "Đơn vị"
        Me.lblDonVi.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblDT
        '
        Me.lblDT.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDT.LocationFloat = New DevExpress.Utils.PointFloat(531.4667!, 237.2083!)
        Me.lblDT.Name = "lblDT"
        Me.lblDT.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDT.SizeF = New System.Drawing.SizeF(217.5334!, 25.00002!)
        Me.lblDT.StylePriority.UseFont = False
        Me.lblDT.Text = "Điện thoại"
        '
        'lblDonViMua
        '
        Me.lblDonViMua.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDonViMua.LocationFloat = New DevExpress.Utils.PointFloat(6.357829E-05!, 201.8333!)
        Me.lblDonViMua.Name = "lblDonViMua"
        Me.lblDonViMua.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDonViMua.SizeF = New System.Drawing.SizeF(749.0001!, 29.375!)
        Me.lblDonViMua.StylePriority.UseFont = False
        Me.lblDonViMua.Text = "Đơn vị mua"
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
        CustomSqlQuery1.Sql = resources.GetString("CustomSqlQuery1.Sql")
        Me.SqlDataSource1.Queries.AddRange(New DevExpress.DataAccess.Sql.SqlQuery() {CustomSqlQuery1})
        Me.SqlDataSource1.ResultSchemaSerializable = resources.GetString("SqlDataSource1.ResultSchemaSerializable")
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblNdGhichu, Me.lblGhichu, Me.lblLapBang, Me.lblBangchu, Me.lblTongCong, Me.txtTongCong})
        Me.ReportFooter.HeightF = 115.4585!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblNdGhichu
        '
        Me.lblNdGhichu.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblNdGhichu.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 90.45843!)
        Me.lblNdGhichu.Multiline = True
        Me.lblNdGhichu.Name = "lblNdGhichu"
        Me.lblNdGhichu.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblNdGhichu.SizeF = New System.Drawing.SizeF(478.4461!, 25.00002!)
        Me.lblNdGhichu.StylePriority.UseFont = False
        Me.lblNdGhichu.Text = "Nội dung ghi chú"
        '
        'lblGhichu
        '
        Me.lblGhichu.Font = New System.Drawing.Font("Tahoma", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.lblGhichu.LocationFloat = New DevExpress.Utils.PointFloat(0.001430511!, 64.41675!)
        Me.lblGhichu.Name = "lblGhichu"
        Me.lblGhichu.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblGhichu.SizeF = New System.Drawing.SizeF(748.999!, 25.00002!)
        Me.lblGhichu.StylePriority.UseFont = False
        Me.lblGhichu.Text = "* Ghi chú:"
        '
        'lblLapBang
        '
        Me.lblLapBang.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblLapBang.LocationFloat = New DevExpress.Utils.PointFloat(478.4461!, 90.45843!)
        Me.lblLapBang.Name = "lblLapBang"
        Me.lblLapBang.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblLapBang.SizeF = New System.Drawing.SizeF(270.5544!, 25.00002!)
        Me.lblLapBang.StylePriority.UseFont = False
        Me.lblLapBang.StylePriority.UseTextAlignment = False
        Me.lblLapBang.Text = "Đại diện Công ty Mẫu"
        Me.lblLapBang.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblBangchu
        '
        Me.lblBangchu.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBangchu.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 31.00005!)
        Me.lblBangchu.Name = "lblBangchu"
        Me.lblBangchu.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblBangchu.SizeF = New System.Drawing.SizeF(748.9989!, 31.41669!)
        Me.lblBangchu.StylePriority.UseFont = False
        Me.lblBangchu.Text = "Tổng tiền thanh toán:"
        '
        'lblTongCong
        '
        Me.lblTongCong.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTongCong.LocationFloat = New DevExpress.Utils.PointFloat(6.357829E-05!, 0.0!)
        Me.lblTongCong.Name = "lblTongCong"
        Me.lblTongCong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 3, 0, 0, 100.0!)
        Me.lblTongCong.SizeF = New System.Drawing.SizeF(583.5489!, 30.0!)
        Me.lblTongCong.StylePriority.UseFont = False
        Me.lblTongCong.StylePriority.UsePadding = False
        Me.lblTongCong.StylePriority.UseTextAlignment = False
        Me.lblTongCong.Text = "Cộng tiền hàng:"
        Me.lblTongCong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'txtTongCong
        '
        Me.txtTongCong.BackColor = System.Drawing.Color.Transparent
        Me.txtTongCong.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.tt")})
        Me.txtTongCong.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTongCong.LocationFloat = New DevExpress.Utils.PointFloat(583.5489!, 0.0!)
        Me.txtTongCong.Name = "txtTongCong"
        Me.txtTongCong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 3, 0, 0, 100.0!)
        Me.txtTongCong.SizeF = New System.Drawing.SizeF(165.451!, 30.0!)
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
        Me.PageFooter.HeightF = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'rpBaoGia
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.PageHeader, Me.ReportHeader, Me.ReportFooter, Me.PageFooter})
        Me.ComponentStorage.Add(Me.SqlDataSource1)
        Me.DataMember = "CustomSqlQuery"
        Me.DataSource = Me.SqlDataSource1
        Me.Margins = New System.Drawing.Printing.Margins(39, 39, 60, 23)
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
    Friend WithEvents lblTaikhoan As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtDonGia As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell7 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents lblWebsite As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblEmail As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTaikhoanDV As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblMST As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblKinhGui As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblGhichu As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents lblDiachiKH As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblNdGhichu As DevExpress.XtraReports.UI.XRLabel
End Class
