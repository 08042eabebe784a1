<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rpPhieuThu
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the XtraReport Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the XtraReport Designer
    ' It can be modified using the XtraReport Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpPhieuThu))
        Dim MsSqlConnectionParameters1 As DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters = New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters()
        Dim TableQuery1 As DevExpress.DataAccess.Sql.TableQuery = New DevExpress.DataAccess.Sql.TableQuery()
        Dim TableInfo1 As DevExpress.DataAccess.Sql.TableInfo = New DevExpress.DataAccess.Sql.TableInfo()
        Dim ColumnInfo1 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo2 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo3 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo4 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo5 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo6 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Dim ColumnInfo7 As DevExpress.DataAccess.Sql.ColumnInfo = New DevExpress.DataAccess.Sql.ColumnInfo()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.lblDTKH = New DevExpress.XtraReports.UI.XRLabel()
        Me.chkTienGui = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.lblCTGoc = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblSoTien = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblLyDo = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDiaChiNop = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTenNguoiNop = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.lblCo = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblNo = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblNgayLap = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblSoQuyen = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDienThoai = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDonVi = New DevExpress.XtraReports.UI.XRLabel()
        Me.plogo = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.lblDiaChi = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblMau = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTuaDe = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblSoPhieu = New DevExpress.XtraReports.UI.XRLabel()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.lblTaikhoanTao = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTaikhoan = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblVersion = New DevExpress.XtraReports.UI.XRLabel()
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand()
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.lblNgayIn = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblThuQuy = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblNguoiLap = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblNguoiNop = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblKetoan = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblGiamDoc = New DevExpress.XtraReports.UI.XRLabel()
        Me.SqlDataSource1 = New DevExpress.DataAccess.Sql.SqlDataSource()
        Me.lblTK = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblNganhang = New DevExpress.XtraReports.UI.XRLabel()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblNganhang, Me.lblTK, Me.lblDTKH, Me.chkTienGui, Me.lblCTGoc, Me.lblSoTien, Me.lblLyDo, Me.lblDiaChiNop, Me.lblTenNguoiNop})
        Me.Detail.HeightF = 148.9583!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'lblDTKH
        '
        Me.lblDTKH.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDTKH.LocationFloat = New DevExpress.Utils.PointFloat(532.4166!, 26.04167!)
        Me.lblDTKH.Name = "lblDTKH"
        Me.lblDTKH.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDTKH.SizeF = New System.Drawing.SizeF(241.5833!, 23.0!)
        Me.lblDTKH.StylePriority.UseFont = False
        Me.lblDTKH.Text = "Điện thoại:"
        '
        'chkTienGui
        '
        Me.chkTienGui.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTienGui.LocationFloat = New DevExpress.Utils.PointFloat(594.2081!, 122.1251!)
        Me.chkTienGui.Name = "chkTienGui"
        Me.chkTienGui.SizeF = New System.Drawing.SizeF(156.25!, 23.0!)
        Me.chkTienGui.StylePriority.UseFont = False
        Me.chkTienGui.Text = "Tiền gửi"
        '
        'lblCTGoc
        '
        Me.lblCTGoc.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCTGoc.LocationFloat = New DevExpress.Utils.PointFloat(48.04169!, 122.1251!)
        Me.lblCTGoc.Name = "lblCTGoc"
        Me.lblCTGoc.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCTGoc.SizeF = New System.Drawing.SizeF(539.4999!, 23.00001!)
        Me.lblCTGoc.StylePriority.UseFont = False
        Me.lblCTGoc.Text = "Kèm theo chứng từ gốc"
        '
        'lblSoTien
        '
        Me.lblSoTien.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoTien.LocationFloat = New DevExpress.Utils.PointFloat(48.04169!, 95.04172!)
        Me.lblSoTien.Name = "lblSoTien"
        Me.lblSoTien.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSoTien.SizeF = New System.Drawing.SizeF(725.9583!, 23.0!)
        Me.lblSoTien.StylePriority.UseFont = False
        Me.lblSoTien.Text = "Số tiền"
        '
        'lblLyDo
        '
        Me.lblLyDo.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLyDo.LocationFloat = New DevExpress.Utils.PointFloat(48.04162!, 72.0417!)
        Me.lblLyDo.Name = "lblLyDo"
        Me.lblLyDo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblLyDo.SizeF = New System.Drawing.SizeF(725.9583!, 23.0!)
        Me.lblLyDo.StylePriority.UseFont = False
        Me.lblLyDo.Text = "Lý do"
        '
        'lblDiaChiNop
        '
        Me.lblDiaChiNop.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaChiNop.LocationFloat = New DevExpress.Utils.PointFloat(48.04168!, 26.04167!)
        Me.lblDiaChiNop.Name = "lblDiaChiNop"
        Me.lblDiaChiNop.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDiaChiNop.SizeF = New System.Drawing.SizeF(484.3749!, 23.0!)
        Me.lblDiaChiNop.StylePriority.UseFont = False
        Me.lblDiaChiNop.Text = "Địa chỉ"
        '
        'lblTenNguoiNop
        '
        Me.lblTenNguoiNop.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTenNguoiNop.LocationFloat = New DevExpress.Utils.PointFloat(48.04167!, 0.0!)
        Me.lblTenNguoiNop.Name = "lblTenNguoiNop"
        Me.lblTenNguoiNop.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTenNguoiNop.SizeF = New System.Drawing.SizeF(725.9583!, 23.0!)
        Me.lblTenNguoiNop.StylePriority.UseFont = False
        Me.lblTenNguoiNop.Text = "Họ tên người nộp tiền"
        '
        'TopMargin
        '
        Me.TopMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblCo, Me.lblNo, Me.lblNgayLap, Me.lblSoQuyen, Me.lblDienThoai, Me.lblDonVi, Me.plogo, Me.lblDiaChi, Me.lblMau, Me.lblTuaDe, Me.lblSoPhieu})
        Me.TopMargin.HeightF = 210.7083!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'lblCo
        '
        Me.lblCo.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCo.LocationFloat = New DevExpress.Utils.PointFloat(588.7084!, 187.7083!)
        Me.lblCo.Name = "lblCo"
        Me.lblCo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCo.SizeF = New System.Drawing.SizeF(185.2918!, 22.99998!)
        Me.lblCo.StylePriority.UseFont = False
        Me.lblCo.Text = "Có:............................"
        '
        'lblNo
        '
        Me.lblNo.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNo.LocationFloat = New DevExpress.Utils.PointFloat(588.7084!, 164.7084!)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblNo.SizeF = New System.Drawing.SizeF(185.2918!, 22.99999!)
        Me.lblNo.StylePriority.UseFont = False
        Me.lblNo.Text = "Nợ:............................"
        '
        'lblNgayLap
        '
        Me.lblNgayLap.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNgayLap.LocationFloat = New DevExpress.Utils.PointFloat(248.0417!, 141.7084!)
        Me.lblNgayLap.Name = "lblNgayLap"
        Me.lblNgayLap.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblNgayLap.SizeF = New System.Drawing.SizeF(302.0834!, 23.0!)
        Me.lblNgayLap.StylePriority.UseFont = False
        Me.lblNgayLap.StylePriority.UseTextAlignment = False
        Me.lblNgayLap.Text = "Ngày lập"
        Me.lblNgayLap.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'lblSoQuyen
        '
        Me.lblSoQuyen.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoQuyen.LocationFloat = New DevExpress.Utils.PointFloat(588.7084!, 118.7083!)
        Me.lblSoQuyen.Name = "lblSoQuyen"
        Me.lblSoQuyen.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSoQuyen.SizeF = New System.Drawing.SizeF(185.2917!, 23.0!)
        Me.lblSoQuyen.StylePriority.UseFont = False
        Me.lblSoQuyen.Text = "Quyển:....................."
        '
        'lblDienThoai
        '
        Me.lblDienThoai.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDienThoai.LocationFloat = New DevExpress.Utils.PointFloat(119.9167!, 81.79163!)
        Me.lblDienThoai.Name = "lblDienThoai"
        Me.lblDienThoai.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDienThoai.SizeF = New System.Drawing.SizeF(412.5001!, 23.0!)
        Me.lblDienThoai.StylePriority.UseFont = False
        Me.lblDienThoai.StylePriority.UseTextAlignment = False
        Me.lblDienThoai.Text = "Điện thoại"
        Me.lblDienThoai.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblDonVi
        '
        Me.lblDonVi.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDonVi.LocationFloat = New DevExpress.Utils.PointFloat(119.9166!, 35.79166!)
        Me.lblDonVi.Name = "lblDonVi"
        Me.lblDonVi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDonVi.SizeF = New System.Drawing.SizeF(412.5!, 23.0!)
        Me.lblDonVi.StylePriority.UseFont = False
        Me.lblDonVi.StylePriority.UseTextAlignment = False
        Me.lblDonVi.Text = "Đơn vị"
        Me.lblDonVi.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'plogo
        '
        Me.plogo.Image = CType(resources.GetObject("plogo.Image"), System.Drawing.Image)
        Me.plogo.LocationFloat = New DevExpress.Utils.PointFloat(48.04167!, 35.79166!)
        Me.plogo.Name = "plogo"
        Me.plogo.SizeF = New System.Drawing.SizeF(71.875!, 68.99998!)
        Me.plogo.Sizing = DevExpress.XtraPrinting.ImageSizeMode.StretchImage
        '
        'lblDiaChi
        '
        Me.lblDiaChi.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaChi.LocationFloat = New DevExpress.Utils.PointFloat(119.9166!, 58.79165!)
        Me.lblDiaChi.Name = "lblDiaChi"
        Me.lblDiaChi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDiaChi.SizeF = New System.Drawing.SizeF(412.5!, 23.0!)
        Me.lblDiaChi.StylePriority.UseFont = False
        Me.lblDiaChi.StylePriority.UseTextAlignment = False
        Me.lblDiaChi.Text = "Địa chỉ"
        Me.lblDiaChi.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblMau
        '
        Me.lblMau.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMau.LocationFloat = New DevExpress.Utils.PointFloat(532.4167!, 35.79165!)
        Me.lblMau.Multiline = True
        Me.lblMau.Name = "lblMau"
        Me.lblMau.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblMau.SizeF = New System.Drawing.SizeF(241.5833!, 68.99998!)
        Me.lblMau.StylePriority.UseFont = False
        Me.lblMau.StylePriority.UseTextAlignment = False
        Me.lblMau.Text = "Mẫu số: 01 - TT" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ban hành theo QĐ số: 48/2006/QĐ- BTC" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ngày 14/9" & _
    "/2006 của Bộ trưởng BTC)"
        Me.lblMau.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'lblTuaDe
        '
        Me.lblTuaDe.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTuaDe.LocationFloat = New DevExpress.Utils.PointFloat(248.0417!, 118.7083!)
        Me.lblTuaDe.Name = "lblTuaDe"
        Me.lblTuaDe.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTuaDe.SizeF = New System.Drawing.SizeF(302.0834!, 23.0!)
        Me.lblTuaDe.StylePriority.UseFont = False
        Me.lblTuaDe.StylePriority.UseTextAlignment = False
        Me.lblTuaDe.Text = "PHIẾU THU"
        Me.lblTuaDe.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'lblSoPhieu
        '
        Me.lblSoPhieu.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoPhieu.LocationFloat = New DevExpress.Utils.PointFloat(588.7084!, 141.7083!)
        Me.lblSoPhieu.Name = "lblSoPhieu"
        Me.lblSoPhieu.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSoPhieu.SizeF = New System.Drawing.SizeF(185.2917!, 23.0!)
        Me.lblSoPhieu.StylePriority.UseFont = False
        Me.lblSoPhieu.Text = "lblSoPhieu"
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblTaikhoanTao, Me.lblTaikhoan, Me.lblVersion})
        Me.BottomMargin.HeightF = 23.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'lblTaikhoanTao
        '
        Me.lblTaikhoanTao.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaikhoanTao.LocationFloat = New DevExpress.Utils.PointFloat(279.6666!, 0.0!)
        Me.lblTaikhoanTao.Name = "lblTaikhoanTao"
        Me.lblTaikhoanTao.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTaikhoanTao.SizeF = New System.Drawing.SizeF(219.7083!, 23.0!)
        Me.lblTaikhoanTao.StylePriority.UseFont = False
        Me.lblTaikhoanTao.StylePriority.UseTextAlignment = False
        Me.lblTaikhoanTao.Text = "Tài khoản"
        Me.lblTaikhoanTao.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'lblTaikhoan
        '
        Me.lblTaikhoan.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaikhoan.LocationFloat = New DevExpress.Utils.PointFloat(501.1667!, 0.0!)
        Me.lblTaikhoan.Name = "lblTaikhoan"
        Me.lblTaikhoan.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTaikhoan.SizeF = New System.Drawing.SizeF(219.7083!, 23.0!)
        Me.lblTaikhoan.StylePriority.UseFont = False
        Me.lblTaikhoan.StylePriority.UseTextAlignment = False
        Me.lblTaikhoan.Text = "Tài khoản"
        Me.lblTaikhoan.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'lblVersion
        '
        Me.lblVersion.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.lblVersion.LocationFloat = New DevExpress.Utils.PointFloat(13.0!, 0.0!)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblVersion.SizeF = New System.Drawing.SizeF(252.0832!, 23.0!)
        Me.lblVersion.StylePriority.UseFont = False
        Me.lblVersion.StylePriority.UseTextAlignment = False
        Me.lblVersion.Text = "lblVersion"
        Me.lblVersion.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'PageFooter
        '
        Me.PageFooter.HeightF = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'ReportHeader
        '
        Me.ReportHeader.HeightF = 0.0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'PageHeader
        '
        Me.PageHeader.HeightF = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblNgayIn, Me.lblThuQuy, Me.lblNguoiLap, Me.lblNguoiNop, Me.lblKetoan, Me.lblGiamDoc})
        Me.ReportFooter.HeightF = 48.87503!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblNgayIn
        '
        Me.lblNgayIn.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNgayIn.LocationFloat = New DevExpress.Utils.PointFloat(501.1667!, 0.0!)
        Me.lblNgayIn.Name = "lblNgayIn"
        Me.lblNgayIn.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblNgayIn.SizeF = New System.Drawing.SizeF(272.8333!, 23.0!)
        Me.lblNgayIn.StylePriority.UseFont = False
        Me.lblNgayIn.StylePriority.UseTextAlignment = False
        Me.lblNgayIn.Text = "Ngày in"
        Me.lblNgayIn.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'lblThuQuy
        '
        Me.lblThuQuy.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThuQuy.LocationFloat = New DevExpress.Utils.PointFloat(588.7083!, 25.87496!)
        Me.lblThuQuy.Name = "lblThuQuy"
        Me.lblThuQuy.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblThuQuy.SizeF = New System.Drawing.SizeF(105.4999!, 23.0!)
        Me.lblThuQuy.StylePriority.UseFont = False
        Me.lblThuQuy.StylePriority.UseTextAlignment = False
        Me.lblThuQuy.Text = "Thủ quỹ"
        Me.lblThuQuy.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'lblNguoiLap
        '
        Me.lblNguoiLap.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNguoiLap.LocationFloat = New DevExpress.Utils.PointFloat(429.5834!, 25.87503!)
        Me.lblNguoiLap.Name = "lblNguoiLap"
        Me.lblNguoiLap.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblNguoiLap.SizeF = New System.Drawing.SizeF(135.7083!, 23.0!)
        Me.lblNguoiLap.StylePriority.UseFont = False
        Me.lblNguoiLap.StylePriority.UseTextAlignment = False
        Me.lblNguoiLap.Text = "Người lập phiếu"
        Me.lblNguoiLap.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'lblNguoiNop
        '
        Me.lblNguoiNop.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNguoiNop.LocationFloat = New DevExpress.Utils.PointFloat(279.6666!, 25.87503!)
        Me.lblNguoiNop.Name = "lblNguoiNop"
        Me.lblNguoiNop.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblNguoiNop.SizeF = New System.Drawing.SizeF(137.5!, 23.0!)
        Me.lblNguoiNop.StylePriority.UseFont = False
        Me.lblNguoiNop.StylePriority.UseTextAlignment = False
        Me.lblNguoiNop.Text = "Người nộp tiền"
        Me.lblNguoiNop.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'lblKetoan
        '
        Me.lblKetoan.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKetoan.LocationFloat = New DevExpress.Utils.PointFloat(130.7082!, 25.87503!)
        Me.lblKetoan.Name = "lblKetoan"
        Me.lblKetoan.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblKetoan.SizeF = New System.Drawing.SizeF(134.375!, 23.0!)
        Me.lblKetoan.StylePriority.UseFont = False
        Me.lblKetoan.StylePriority.UseTextAlignment = False
        Me.lblKetoan.Text = "Kế toán trưởng"
        Me.lblKetoan.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'lblGiamDoc
        '
        Me.lblGiamDoc.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGiamDoc.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 25.87503!)
        Me.lblGiamDoc.Name = "lblGiamDoc"
        Me.lblGiamDoc.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblGiamDoc.SizeF = New System.Drawing.SizeF(119.9167!, 23.0!)
        Me.lblGiamDoc.StylePriority.UseFont = False
        Me.lblGiamDoc.StylePriority.UseTextAlignment = False
        Me.lblGiamDoc.Text = "Giám đốc"
        Me.lblGiamDoc.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'SqlDataSource1
        '
        Me.SqlDataSource1.ConnectionName = "localhost_Buysell managerConnection"
        MsSqlConnectionParameters1.AuthorizationType = DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.Windows
        MsSqlConnectionParameters1.DatabaseName = "Buysell manager"
        MsSqlConnectionParameters1.ServerName = "localhost"
        Me.SqlDataSource1.ConnectionParameters = MsSqlConnectionParameters1
        Me.SqlDataSource1.Name = "SqlDataSource1"
        TableQuery1.Name = "vInPhieuThu"
        TableInfo1.Name = "vInPhieuThu"
        ColumnInfo1.Name = "Số phiếu"
        ColumnInfo2.Name = "Ngày lập"
        ColumnInfo3.Name = "Người nộp"
        ColumnInfo4.Name = "Địa chỉ"
        ColumnInfo5.Name = "Nội dung"
        ColumnInfo6.Name = "Số tiền"
        ColumnInfo7.Name = "Số CT Gốc"
        TableInfo1.SelectedColumns.AddRange(New DevExpress.DataAccess.Sql.ColumnInfo() {ColumnInfo1, ColumnInfo2, ColumnInfo3, ColumnInfo4, ColumnInfo5, ColumnInfo6, ColumnInfo7})
        TableQuery1.Tables.AddRange(New DevExpress.DataAccess.Sql.TableInfo() {TableInfo1})
        Me.SqlDataSource1.Queries.AddRange(New DevExpress.DataAccess.Sql.SqlQuery() {TableQuery1})
        Me.SqlDataSource1.ResultSchemaSerializable = resources.GetString("SqlDataSource1.ResultSchemaSerializable")
        '
        'lblTK
        '
        Me.lblTK.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTK.LocationFloat = New DevExpress.Utils.PointFloat(48.04168!, 49.04168!)
        Me.lblTK.Name = "lblTK"
        Me.lblTK.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTK.SizeF = New System.Drawing.SizeF(217.0415!, 23.0!)
        Me.lblTK.StylePriority.UseFont = False
        Me.lblTK.Text = "Tài khoản:"
        '
        'lblNganhang
        '
        Me.lblNganhang.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNganhang.LocationFloat = New DevExpress.Utils.PointFloat(265.0832!, 49.04168!)
        Me.lblNganhang.Name = "lblNganhang"
        Me.lblNganhang.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblNganhang.SizeF = New System.Drawing.SizeF(508.9167!, 23.0!)
        Me.lblNganhang.StylePriority.UseFont = False
        Me.lblNganhang.Text = "Ngân hàng:"
        '
        'rpPhieuThu
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.PageFooter, Me.ReportHeader, Me.PageHeader, Me.ReportFooter})
        Me.ComponentStorage.Add(Me.SqlDataSource1)
        Me.Landscape = True
        Me.Margins = New System.Drawing.Printing.Margins(26, 27, 211, 23)
        Me.PageHeight = 583
        Me.PageWidth = 827
        Me.PaperKind = System.Drawing.Printing.PaperKind.A5
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.Version = "14.2"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents lblVersion As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDienThoai As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDonVi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents plogo As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents lblDiaChi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents lblCTGoc As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblSoTien As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblLyDo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDiaChiNop As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTenNguoiNop As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblCo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblNo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblNgayLap As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblSoQuyen As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblMau As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTuaDe As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblSoPhieu As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblNguoiLap As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblNguoiNop As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblKetoan As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblGiamDoc As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents SqlDataSource1 As DevExpress.DataAccess.Sql.SqlDataSource
    Friend WithEvents lblThuQuy As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblNgayIn As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTaikhoan As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents chkTienGui As DevExpress.XtraReports.UI.XRCheckBox
    Friend WithEvents lblTaikhoanTao As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDTKH As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblNganhang As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTK As DevExpress.XtraReports.UI.XRLabel
End Class
