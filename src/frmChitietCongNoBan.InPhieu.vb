' Builds and previews the printouts for the voucher held in this form's fields (sophieu, ngaylap,
' idphieu, makh and others set elsewhere in the class). The two slip handlers fill rpPhieuxuat or
' rpPhieuxuatA5 header labels from global ts_ settings. They look up the customer through
' ClsDuLieu and bind detail rows to a DevExpress SqlDataSource query on vPhieuXuat. The invoice
' handler either fetches HTML from a portal web service or builds rpHoaDonXuat. Every path shows
' frmFlash while loading and closes it before the viewer dialog opens.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports DevExpress.DataAccess
Imports DevExpress.DataAccess.Sql
Imports DevExpress.DataAccess.ConnectionParameters

Partial Public Class frmChitietCongNoBan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An empty sophieu means there is nothing to print, so only a message is shown and no report
    ''' is built.
    ''' </summary>
    Private Sub cmdInA4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdInA4.ItemClick
        If sophieu = "" Then
            MsgBox("Không có dữ liệu cần in")
        Else
            ' nhanflash is set before frmFlash.Show, and DoEvents lets the splash paint before the
            ' blocking report work runs on the UI thread.
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()
            Dim rspx As New rpPhieuxuat
            Dim cls As New ClsDuLieu
            rspx.lblDonVi.Text = ts_tendonvi
            rspx.lblDiaChi.Text = ts_diachidonvi
            rspx.lblDienThoai.Text = "ĐT: " & ts_dienthoaidv
            rspx.lblMST.Text = "MST: " & ts_mstdv
            rspx.lblTaikhoanDV.Text = "Tài khoản: " & ts_stkdv
            rspx.lblEmail.Text = "Email: " & diachimail
            rspx.lblWebsite.Text = "Website: " & website

            ' Reads ngaylap by character position, so it must look like dd/mm/yyyy: characters 1-2
            ' are the day, 4-5 the month and the last four the year.
            rspx.lblNgaylap.Text = ts_diadanh & ", ngày " & Microsoft.VisualBasic.Left(ngaylap, 2) & " tháng " & Mid(ngaylap, 4, 2) & " năm " & Microsoft.VisualBasic.Right(ngaylap, 4)
            rspx.lblSoPhieu.Text = "Số: " & sophieu
            rspx.lblThanhtoan.Text = "Thanh toán: " & httt
            rspx.lblNguoiMua.Text = "Người mua: " & nguoimua
            rspx.lblLapBang.Text = "Đại diện " & tenviettat
            rspx.lblTaikhoanTao.Text = "Nhân viên lập: " & tennv
            ' Doubling single quotes keeps a makh that contains an apostrophe inside the N'...'
            ' literal.
            Dim sql As String = "select tenkh, diachi, dienthoai, mst from tbl_khachhang where makh=N'" & Replace(makh, "'", "''") & "'"
            Dim reader As SqlDataReader = cls.ExeCuteReader(sql)
            ' The Finally block closes the reader even if filling a label throws.
            Try
                If reader.Read Then
                    ' GetString(0) needs a non-null tenkh, while columns 1-3 go through ToString,
                    ' which turns DBNull into empty text.
                    rspx.lblDonViMua.Text = "Khách hàng: " & reader.GetString(0)
                    rspx.lblDiachiKH.Text = "Địa chỉ: " & reader(1).ToString()
                    rspx.lblDT.Text = "SĐT: " & reader(2).ToString()
                    rspx.lblMSTKH.Text = "MST: " & reader(3).ToString()
                Else
                    rspx.lblDonViMua.Text = "Khách hàng:"
                    rspx.lblDiachiKH.Text = "Địa chỉ:"
                    rspx.lblDT.Text = "SĐT:"
                    rspx.lblMSTKH.Text = "MST:"
                End If
            Finally
                reader.Close()
            End Try
            rspx.lblNhanvien.Text = "Nhân viên sell: " & cls.Laytendangnhap(manvsell)
            rspx.lblTaikho.Text = "Xuất tại kho: " & ts_tendonvi
            ' With ts_sole = 2 the format becomes "{0:n2}", giving two decimals. The
            ' "CustomSqlQuery." prefix must match the query name set below.
            rspx.txtDonGia.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Đơn giá", "{0:n" & ts_sole & "}")})
            ' Takes the summary of GridView2 column index 7, rounds it to whole units and stores
            ' it as a String for vndABC. For example, 1234567.6 becomes "1234568".
            Dim TotalAmount As String = Math.Round(GridView2.Columns(7).SummaryItem.SummaryValue, 0)
            rspx.lblBangchu.Text = "Bằng chữ: " & DoiDonVi.vndABC(TotalAmount)

            ' Report rows come from a separate DevExpress data source using SQL Server
            ' authentication with the global connection fields, not from cls.
            Dim msconnectionparameters = New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
            Dim sqlds = New SqlDataSource(msconnectionparameters)
            Dim cs = New CustomSqlQuery
            cs.Name = "CustomSqlQuery"
            cs.Sql = "SELECT * FROM vPhieuXuat where id=" & idphieu & " order by stt"
            sqlds.Queries.Add(cs)

            ' DataMember must equal cs.Name, or the report and the Đơn giá binding find no rows.
            rspx.DataSource = sqlds
            rspx.DataMember = "CustomSqlQuery"
            ' CreateDocument runs the query and builds the pages before the viewer receives the
            ' report.
            rspx.CreateDocument()

            Dim frm As New frmIn
            frm.Text = "In phiếu xuất kho"
            frm.DocumentViewer1.DocumentSource = rspx
            ' The splash is closed before ShowDialog so it does not stay over the modal viewer.
            frmFlash.Close()
            Application.DoEvents()
            frm.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' A5 layout of the slip: the same steps as the A4 handler, but it returns early on an empty
    ''' sophieu and disables the viewer's configuration button.
    ''' </summary>
    Private Sub cmdInA5_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdInA5.ItemClick
        If sophieu = "" Then
            MsgBox("Vui lòng chọn dữ liệu cần in")
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim rspx As New rpPhieuxuatA5
        Dim cls As New ClsDuLieu
        rspx.lblDonVi.Text = ts_tendonvi
        rspx.lblDiaChi.Text = ts_diachidonvi
        rspx.lblDienThoai.Text = "ĐT: " & ts_dienthoaidv
        rspx.lblMST.Text = "MST: " & ts_mstdv
        rspx.lblTaikhoanDV.Text = "Tài khoản: " & ts_stkdv

        rspx.lblNgaylap.Text = ts_diadanh & ", ngày " & Microsoft.VisualBasic.Left(ngaylap, 2) & " tháng " & Mid(ngaylap, 4, 2) & " năm " & Microsoft.VisualBasic.Right(ngaylap, 4)
        rspx.lblSoPhieu.Text = "Số: " & sophieu
        rspx.lblThanhtoan.Text = "Thanh toán: " & httt

        rspx.lblNguoiMua.Text = "Người mua: " & nguoimua
        rspx.lblEmail.Text = "Email: " & diachimail
        rspx.lblWebsite.Text = "Website: " & website
        rspx.lblLapBang.Text = "Đại diện " & tenviettat
        rspx.lblTaikhoanTao.Text = "Nhân viên lập: " & tennv
        Dim sql As String = "select tenkh, diachi, dienthoai, mst from tbl_khachhang where makh=N'" & Replace(makh, "'", "''") & "'"
        Dim reader As SqlDataReader = cls.ExeCuteReader(sql)
        If reader.Read Then
            rspx.lblDonViMua.Text = "Khách hàng: " & reader.GetString(0)
            rspx.lblDiachiKH.Text = "Địa chỉ: " & reader(1).ToString()
            rspx.lblDT.Text = "SĐT: " & reader(2).ToString()
            rspx.lblMSTKH.Text = "MST: " & reader(3).ToString()
        Else
            rspx.lblDonViMua.Text = "Khách hàng:"
            rspx.lblDiachiKH.Text = "Địa chỉ:"
            rspx.lblDT.Text = "SĐT:"
            rspx.lblMSTKH.Text = "MST:"
        End If
        reader.Close()
        rspx.lblNhanvien.Text = "Nhân viên sell: " & cls.Laytendangnhap(manvsell)
        rspx.lblTaikho.Text = "Xuất tại kho: " & ts_tendonvi
        ' Uses the same ts_sole number format and query-name prefix as the A4 layout.
        rspx.txtDonGia.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Đơn giá", "{0:n" & ts_sole & "}")})

        Dim TotalAmount As String = Math.Round(GridView2.Columns(7).SummaryItem.SummaryValue, 0)
        rspx.lblBangchu.Text = "Bằng chữ: " & DoiDonVi.vndABC(TotalAmount)

        Dim msconnectionparameters = New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
        Dim sqlds = New SqlDataSource(msconnectionparameters)
        Dim cs = New CustomSqlQuery
        cs.Name = "CustomSqlQuery"
        cs.Sql = "SELECT * FROM vPhieuXuat where id=" & idphieu & " order by stt"
        sqlds.Queries.Add(cs)
        rspx.DataSource = sqlds
        rspx.DataMember = "CustomSqlQuery"
        rspx.CreateDocument()

        Dim frm As New frmIn
        frm.Text = "In phiếu xuất kho"
        frm.DocumentViewer1.DocumentSource = rspx
        ' cmdCauHinh is turned off in the viewer for this layout only.
        frm.cmdCauHinh.Enabled = False
        frmFlash.Close()
        Application.DoEvents()
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' ts_sdhddt = 1 selects the web-service HTML path, and any other value builds the local
    ''' rpHoaDonXuat report.
    ''' </summary>
    Private Sub cmdIn1_Click(sender As Object, e As System.EventArgs) Handles cmdIn1.Click
        If ts_sdhddt = 1 Then
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()
            Dim cls As New ClsDuLieu
            Dim ws As New protalcal.PortalService
            ws.Url = ts_serviceprotalcal
            ' Sends ts_mauhd, ts_khhd and sophieu joined by semicolons, so values A, B and C give
            ' "A;B;C". It also passes ts_taikhoanph and the decrypted ts_matkhauph, then loads the
            ' returned text as the browser's HTML.
            WebBrowser1.DocumentText = ws.convertForStore(ts_mauhd & ";" & ts_khhd & ";" & sophieu, ts_taikhoanph, cls.Decrypt(ts_matkhauph))
            frmFlash.Close()
            Application.DoEvents()
            WebBrowser1.ShowPrintPreviewDialog()
        Else
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()
            Dim rspx As New rpHoaDonXuat
            Dim cls As New ClsDuLieu
            ' Unlike the slips, lblNam takes only the last two characters of ngaylap.
            rspx.lblNgay.Text = Microsoft.VisualBasic.Left(ngaylap, 2)
            rspx.lblThang.Text = Mid(ngaylap, 4, 2)
            rspx.lblNam.Text = Microsoft.VisualBasic.Right(ngaylap, 2)

            rspx.lblTaikhoanTao.Text = "Tài khoản tạo: " & cls.Laytendangnhap(manv)

            ' A positive vat shows the rate and tienvat. Zero or less shows "X" and the no-VAT
            ' text instead.
            If vat > 0 Then
                rspx.lblVat.Text = vat
                rspx.lblTienVat.Text = tienvat
            Else
                rspx.lblVat.Text = "X"
                rspx.lblTienVat.Text = "Không chịu VAT"
            End If
            rspx.lbldg.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Đơn giá", "{0:n" & ts_sole & "}")})
            rspx.lblTongtien.Text = tiencov
            ' The query below has no WHERE clause, so every vHoaDonxuat row is fetched and this
            ' filter keeps those whose ID equals idphieu.
            rspx.FilterString = "[ID]=" & idphieu
            ' The amount in words uses tiencov rounded to whole units, not the grid summary used
            ' by the slips.
            Dim TotalAmount As String = Math.Round(tiencov, 0)
            rspx.lblBangChu.Text = DoiDonVi.vndABC(TotalAmount)


            ' Each ts_hien flag shows its value only when it equals 1, and any other value blanks
            ' the label.
            If ts_hienstk = 1 Then rspx.lblSoTKDV.Text = ts_stkdv Else rspx.lblSoTKDV.Text = ""
            If ts_hientenbanhang = 1 Then rspx.lblTenBanHang.Text = ts_tenbanhang Else rspx.lblTenBanHang.Text = ""
            If ts_hiententhutruong = 1 Then rspx.lblTenThuTruong.Text = ts_tenthutruong Else rspx.lblTenThuTruong.Text = ""

            Dim msconnectionparameters = New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
            Dim sqlds = New SqlDataSource(msconnectionparameters)
            Dim cs = New CustomSqlQuery
            cs.Name = "CustomSqlQuery"
            cs.Sql = "SELECT * FROM vHoaDonxuat order by stt"
            sqlds.Queries.Add(cs)
            rspx.DataSource = sqlds
            rspx.DataMember = "CustomSqlQuery"
            rspx.CreateDocument()

            Dim frm As New frmIn
            frm.Text = "In hóa đơn bán hàng"
            frm.DocumentViewer1.DocumentSource = rspx
            ' As in the A5 slip, the configuration button is disabled for the invoice viewer.
            frm.cmdCauHinh.Enabled = False
            frmFlash.Close()
            Application.DoEvents()
            frm.ShowDialog()
        End If
    End Sub
End Class
