Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base.ViewInfo
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraSplashScreen
Imports System.Data.SqlClient

Partial Public Class frmThongKeXuat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the statistics for the active tab. Each of the three tabs builds its own report class
    ''' and query, picks one of two SQL variants with rdoKM, and splices in the filter dk. The tab's
    ''' grid filter is applied to the report, which opens in an MDI child frmIn.
    ''' </summary>
    Private Sub cmdIn_Click(sender As System.Object, e As System.EventArgs) Handles cmdIn.Click
        ' XemTK runs first, and the dk it leaves is the filter text spliced into every query
        ' below. An empty dk stops printing.
        XemTK()
        If dk = "" Then Exit Sub

        ' The tab index picks the report: 0 gives per-receipt totals, 1 gives receipt lines
        ' grouped under a receipt caption, and 2 gives item totals.
        Select Case XtraTabControl1.SelectedTabPageIndex
            Case 0
                ' Each tab checks its own grid, so an empty visible result prints nothing.
                If GridView1.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in", MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ' The splash text is set before Show, and DoEvents lets the splash paint before
                ' the report build blocks the UI thread.
                nhanflash = "Đang nạp dữ liệu..."
                frmFlash.Show()
                Application.DoEvents()

                Dim rpTKPXK As New rpThongKePhieuXuat
                '-- Thiết lập tiêu đề báo cáo
                rpTKPXK.lblTuaDe.Text = "THỐNG KÊ"
                rpTKPXK.lblBoLoc.Text = strboloc

                ' The report gets its own SQL Server-authenticated connection from the shared
                ' credentials and queries the database itself rather than reusing the grid's rows.
                Dim connectionParameters As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
                Dim rpDataSource As New DevExpress.DataAccess.Sql.SqlDataSource(connectionParameters)

                Dim query As New DevExpress.DataAccess.Sql.CustomSqlQuery()
                ' This name must equal the DataMember set below, or the report binds to nothing.
                query.Name = "vThongKeXuatPhieu"
                Dim sql As String

                ' Each header label tests the code combo but displays the matching name combo. An
                ' empty code shows "Tất cả".
                If cobMaBP.Text <> "" Then
                    rpTKPXK.lblBophan.Text = "Bộ phận: " & cobTenBP.Text
                Else
                    rpTKPXK.lblBophan.Text = "Bộ phận: Tất cả"
                End If

                If cobMaNV.Text <> "" Then
                    rpTKPXK.lblNhanvien.Text = "Nhân viên lập: " & cobTenNV.Text
                Else
                    rpTKPXK.lblNhanvien.Text = "Nhân viên lập: Tất cả"
                End If

                If cobMaNVSell.Text <> "" Then
                    rpTKPXK.lblNhanVienSell.Text = "Nhân viên sell: " & cobNhanVienSel.Text
                Else
                    rpTKPXK.lblNhanVienSell.Text = "Nhân viên sell: Tất cả"
                End If

                If cobThanhToan.Text <> "" Then
                    rpTKPXK.lblHTTT.Text = "Thanh toán: " & cobThanhToan.Text
                Else
                    rpTKPXK.lblHTTT.Text = "Thanh toán: Tất cả"
                End If

                If cobMaloai.Text <> "" Then
                    rpTKPXK.lblLoai.Text = "Loại hàng: " & cobTenLoai.Text
                Else
                    rpTKPXK.lblLoai.Text = "Loại hàng: Tất cả"

                End If
                If cobMaKH.Text <> "" Then
                    rpTKPXK.lblKH.Text = "Khách hàng: " & cobKhachHang.Text
                Else
                    rpTKPXK.lblKH.Text = "Khách hàng: Tất cả"
                End If
                rpTKPXK.lblBoLoc.Text = strboloc

                ' rdoKM switches to the variant that values lines at the stock price k.dongia,
                ' reached through ct.idtk, and reports VAT as 0. The other variant sums ct.tt and
                ' adds hd.vat percent. For example, ct.tt 1,000,000 with vat 10 gives Tiền vat
                ' 100,000 and Tiền có vat 1,100,000.
                If rdoKM.Checked = True Then
                    ' Each payment column sums only lines whose httt equals that exact text. A
                    ' payment form outside these four counts in none of them. dk sits between the
                    ' joins and GROUP BY, so it must be valid SQL at that position.
                    sql = "SELECT hd.sophieu AS [Số phiếu], hd.ngaylap AS [Ngày lập], ncc.tenkh AS [Khách hàng], ncc.diachi AS [Địa chỉ], ncc.dienthoai AS [Điện thoại], hd.vat AS VAT, SUM(ct.sl * k.dongia) AS [Tiền chưa vat], 0 AS [Tiền vat], SUM(ct.sl * k.dongia) AS [Tiền có vat], SUM(CASE WHEN hd.httt = N'Chuyển khoản' THEN ct.sl * k.dongia ELSE 0 END) AS [Chuyển khoản], SUM(CASE WHEN hd.httt = N'Tiền mặt' THEN ct.sl * k.dongia ELSE 0 END) AS [Tiền mặt], SUM(CASE WHEN hd.httt = N'TM/CK' THEN ct.sl * k.dongia ELSE 0 END) AS [TM/CK], SUM(CASE WHEN hd.httt = N'Công nợ' THEN ct.sl * k.dongia ELSE 0 END) AS [Công nợ], hd.thang AS Tháng, hd.nam AS Năm, hd.id, hd.xuathuy, hd.manv, nv.mabp FROM dbo.tbl_phieuxuat AS hd INNER JOIN dbo.tbl_khachhang AS ncc ON hd.makh = ncc.makh INNER JOIN dbo.tbl_ctpxuat AS ct ON hd.id = ct.id INNER JOIN dbo.tbl_nhanvien AS nv ON hd.manv = nv.manv INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh INNER JOIN dbo.tbl_tonkho AS k ON ct.idtk = k.id " & dk & "  GROUP BY hd.sophieu, hd.ngaylap, ncc.tenkh, ncc.diachi, ncc.dienthoai, hd.thang, hd.nam, hd.id, hd.xuathuy, hd.manv, nv.mabp, hd.vat ORDER BY hd.id"
                Else
                    ' Here the payment columns recompute the amount from sl × dg plus the VAT
                    ' share instead of using ct.tt.
                    sql = "SELECT hd.sophieu AS [Số phiếu], hd.ngaylap AS [Ngày lập], ncc.tenkh AS [Khách hàng], ncc.diachi AS [Địa chỉ], ncc.dienthoai AS [Điện thoại], hd.vat as VAT, SUM(ct.tt) AS [Tiền chưa vat], SUM(ct.tt * hd.vat / 100) AS [Tiền vat], SUM(ct.tt + ct.tt * hd.vat / 100) AS [Tiền có vat], SUM(CASE WHEN hd.httt = N'Chuyển khoản' THEN (ct.sl * ct.dg) + (ct.sl * ct.dg * hd.vat / 100) ELSE 0 END) AS [Chuyển khoản], SUM(CASE WHEN hd.httt = N'Tiền mặt' THEN (ct.sl * ct.dg) + (ct.sl * ct.dg * hd.vat / 100) ELSE 0 END) AS [Tiền mặt], SUM(CASE WHEN hd.httt = N'TM/CK' THEN (ct.sl * ct.dg) + (ct.sl * ct.dg * hd.vat / 100) ELSE 0 END) AS [TM/CK], SUM(CASE WHEN hd.httt = N'Công nợ' THEN (ct.sl * ct.dg) + (ct.sl * ct.dg * hd.vat / 100) ELSE 0 END) AS [Công nợ], hd.thang AS Tháng, hd.nam AS Năm, hd.id, hd.xuathuy, hd.manv, nv.mabp FROM dbo.tbl_phieuxuat AS hd INNER JOIN dbo.tbl_khachhang AS ncc ON hd.makh = ncc.makh INNER JOIN dbo.tbl_ctpxuat AS ct ON hd.id = ct.id INNER JOIN dbo.tbl_nhanvien AS nv ON hd.manv = nv.manv INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh " & dk & "  GROUP BY hd.sophieu, hd.ngaylap, ncc.tenkh, ncc.diachi, ncc.dienthoai, hd.thang, hd.nam, hd.id, hd.xuathuy, hd.manv, nv.mabp, hd.vat order by hd.id"
                End If


                query.Sql = sql
                rpDataSource.Queries.Add(query)
                '-- Lưu nguồn dữ liệu vào báo cáo
                rpTKPXK.DataSource = rpDataSource
                ' Copying the grid's active filter keeps the printout consistent with the screen.
                ' The filter names grid columns, so the query aliases must match those column
                ' names.
                rpTKPXK.FilterString = GridView1.ActiveFilterString

                rpTKPXK.DataMember = "vThongKeXuatPhieu"

                rpTKPXK.lblDonVi.Text = ts_tendonvi
                rpTKPXK.lblDiaChi.Text = ts_diachidonvi
                rpTKPXK.lblDienThoai.Text = ts_dienthoaidv
                rpTKPXK.lblGiaiDoan.Text = gd
                rpTKPXK.lblBoLoc.Text = strboloc
                ' The print date is formatted as "place, ngày d tháng m năm yyyy" from the current
                ' clock.
                Dim ngayIn As Date = Now
                rpTKPXK.lblNgay.Text = ts_diadanh & ", ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year
                ' The document is generated before the viewer receives it, so the window opens
                ' already rendered.
                rpTKPXK.CreateDocument()
                Dim frm As New frmIn
                frm.Text = "In thống kê phiếu xuất"
                frm.DocumentViewer1.DocumentSource = rpTKPXK
                frm.cmdCauHinh.Enabled = False
                ' The viewer opens as an MDI child of frmMain with cmdCauHinh disabled.
                frm.MdiParent = frmMain
                frm.Show()
                frm.Focus()
                ' The splash closes only after the viewer is shown, covering the whole build.
                frmFlash.Close()

                Application.DoEvents()
            Case 1
                If GridView2.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in", MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                nhanflash = "Đang nạp dữ liệu..."
                frmFlash.Show()
                Application.DoEvents()
                ' The grouped report gives one row per receipt, item, unit, price and VAT. The
                ' receipt caption joins the number, the date in dd/mm/yyyy (style 103), the
                ' customer and the employee name.
                Dim rpTKPXK As New rpThongKePhieuXuatGroup
                '-- Thiết lập tiêu đề báo cáo
                rpTKPXK.lblTuaDe.Text = "THỐNG KÊ"
                rpTKPXK.lblBoLoc.Text = strboloc

                Dim connectionParameters2 As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
                Dim rpDataSource2 As New DevExpress.DataAccess.Sql.SqlDataSource(connectionParameters2)

                Dim query2 As New DevExpress.DataAccess.Sql.CustomSqlQuery()
                ' Must match the DataMember "vThongKeXuatGroupPhieu" set below.
                query2.Name = "vThongKeXuatGroupPhieu"
                Dim sql2 As String

                If cobMaBP.Text <> "" Then
                    rpTKPXK.lblBophan.Text = "Bộ phận: " & cobTenBP.Text
                Else
                    rpTKPXK.lblBophan.Text = "Bộ phận: Tất cả"
                End If

                If cobMaNV.Text <> "" Then
                    rpTKPXK.lblNhanvien.Text = "Nhân viên lập: " & cobTenNV.Text
                Else
                    rpTKPXK.lblNhanvien.Text = "Nhân viên lập: Tất cả"
                End If

                If cobMaNVSell.Text <> "" Then
                    rpTKPXK.lblNhanVienSell.Text = "Nhân viên sell: " & cobNhanVienSel.Text
                Else
                    rpTKPXK.lblNhanVienSell.Text = "Nhân viên sell: Tất cả"
                End If

                If cobThanhToan.Text <> "" Then
                    rpTKPXK.lblHTTT.Text = "Thanh toán: " & cobThanhToan.Text
                Else
                    rpTKPXK.lblHTTT.Text = "Thanh toán: Tất cả"
                End If

                If cobMaloai.Text <> "" Then
                    rpTKPXK.lblLoai.Text = "Loại hàng: " & cobTenLoai.Text
                Else
                    rpTKPXK.lblLoai.Text = "Loại hàng: Tất cả"

                End If
                If cobMaKH.Text <> "" Then
                    rpTKPXK.lblKH.Text = "Khách hàng: " & cobKhachHang.Text
                Else
                    rpTKPXK.lblKH.Text = "Khách hàng: Tất cả"
                End If
                rpTKPXK.lblBoLoc.Text = strboloc
                If rdoKM.Checked = True Then
                    ' In the KM variant, a line with km = 1 uses the stock price and other lines
                    ' use ct.dg. The same CASE appears in GROUP BY so that each price forms its
                    ' own group. Tiền vat is SUM(0), and the payment columns always use sl ×
                    ' k.dongia.
                    sql2 = "SELECT hd.sophieu + N' -Ngày: ' + CONVERT(VARCHAR(10), hd.ngaylap, 103) + N' - Khách hàng: ' + KH.tenkh + N' - Nhân viên: ' + nv.hoten AS [Số phiếu], mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, SUM(ct.sl) AS SL, CASE WHEN ct.km = 1 THEN k.dongia ELSE ct.dg END AS ĐG, hd.vat as VAT, SUM(CASE WHEN ct.km = 1 THEN k.dongia * ct.sl ELSE ct.tt END) AS [Tiền chưa vat], sum(0) as [Tiền vat], SUM(CASE WHEN ct.km = 1 THEN k.dongia * ct.sl ELSE ct.tt END) AS [Tiền có vat], SUM(CASE WHEN hd.httt = N'Chuyển khoản' THEN ct.sl * k.dongia ELSE 0 END) AS [Chuyển khoản], SUM(CASE WHEN hd.httt = N'Tiền mặt' THEN ct.sl * k.dongia ELSE 0 END) AS [Tiền mặt], SUM(CASE WHEN hd.httt = N'TM/CK' THEN ct.sl * k.dongia ELSE 0 END) AS [TM/CK], SUM(CASE WHEN hd.httt = N'Công nợ' THEN ct.sl * k.dongia ELSE 0 END) AS [Công nợ], hd.thang AS Tháng, hd.nam AS Năm, hd.id, hd.xuathuy, hd.manv, nv.mabp FROM dbo.tbl_ctpxuat AS ct INNER JOIN dbo.tbl_phieuxuat AS hd ON ct.id = hd.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh INNER JOIN dbo.tbl_nhanvien AS nv ON hd.manv = nv.manv INNER JOIN dbo.tbl_khachhang AS KH ON hd.makh = KH.makh INNER JOIN dbo.tbl_tonkho AS k ON ct.idtk = k.id " & dk & "  GROUP BY mh.mamh, mh.tenmh, ct.dvt, CASE WHEN ct.km = 1 THEN k.dongia ELSE ct.dg END, hd.thang, hd.nam, hd.id, hd.xuathuy, hd.sophieu + N' -Ngày: ' + CONVERT(VARCHAR(10), hd.ngaylap, 103) + N' - Khách hàng: ' + KH.tenkh + N' - Nhân viên: ' + nv.hoten, hd.manv, nv.mabp, hd.vat"
                Else
                    ' In this variant, the amounts include VAT, computed as ct.tt × hd.vat / 100
                    ' per line.
                    sql2 = "SELECT hd.sophieu + N' -Ngày: ' + CONVERT(VARCHAR(10), hd.ngaylap, 103) + N' - Khách hàng: ' + kh.tenkh + N' - Nhân viên: ' + nv.hoten AS [Số phiếu], mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, SUM(ct.sl) AS SL, ct.dg AS ĐG, hd.vat as [VAT], SUM(ct.tt) AS [Tiền chưa vat], sum(ct.tt*hd.vat/100) as [Tiền vat], sum(ct.tt + ct.tt*hd.vat/100) as [Tiền có vat], SUM(CASE WHEN hd.httt = N'Chuyển khoản' THEN (ct.sl * ct.dg) + (ct.sl * ct.dg*hd.vat/100) ELSE 0 END) AS [Chuyển khoản], SUM(CASE WHEN hd.httt = N'Tiền mặt' THEN (ct.sl * ct.dg) + (ct.sl * ct.dg*hd.vat/100) ELSE 0 END) AS [Tiền mặt], SUM(CASE WHEN hd.httt = N'TM/CK' THEN (ct.sl * ct.dg) + (ct.sl * ct.dg*hd.vat/100) ELSE 0 END) AS [TM/CK], SUM(CASE WHEN hd.httt = N'Công nợ' THEN (ct.sl * ct.dg) + (ct.sl * ct.dg*hd.vat/100) ELSE 0 END) AS [Công nợ], hd.thang AS Tháng, hd.nam AS Năm, hd.id, hd.xuathuy, hd.manv, nv.mabp FROM dbo.tbl_ctpxuat AS ct INNER JOIN dbo.tbl_phieuxuat AS hd ON ct.id = hd.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh INNER JOIN dbo.tbl_nhanvien AS nv ON hd.manv = nv.manv INNER JOIN dbo.tbl_khachhang AS KH ON hd.makh = KH.makh " & dk & "  GROUP BY mh.mamh, mh.tenmh, ct.dvt, ct.dg, hd.thang, hd.nam, hd.id, hd.xuathuy, hd.sophieu + N' -Ngày: ' + CONVERT(VARCHAR(10), hd.ngaylap, 103) + N' - Khách hàng: ' + kh.tenkh + N' - Nhân viên: ' + nv.hoten, hd.manv, nv.mabp, hd.vat"
                End If

                query2.Sql = sql2
                rpDataSource2.Queries.Add(query2)
                '-- Lưu nguồn dữ liệu vào báo cáo
                rpTKPXK.DataSource = rpDataSource2
                ' The filter comes from GridView2, which is the grid shown on this tab.
                rpTKPXK.FilterString = GridView2.ActiveFilterString

                rpTKPXK.DataMember = "vThongKeXuatGroupPhieu"

                rpTKPXK.lblDonVi.Text = ts_tendonvi
                rpTKPXK.lblDiaChi.Text = ts_diachidonvi
                rpTKPXK.lblDienThoai.Text = ts_dienthoaidv
                rpTKPXK.lblGiaiDoan.Text = gd
                Dim ngayIn As Date = Now
                rpTKPXK.lblNgay.Text = ts_diadanh & ", ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year
                rpTKPXK.CreateDocument()
                Dim frm2 As New frmIn
                frm2.Text = "In thống kê phiếu xuất"
                frm2.DocumentViewer1.DocumentSource = rpTKPXK
                frm2.cmdCauHinh.Enabled = False
                frm2.MdiParent = frmMain
                frm2.Show()
                frm2.Focus()
                frmFlash.Close()

                Application.DoEvents()

            Case 2
                If GridView3.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in", MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                nhanflash = "Đang nạp dữ liệu..."
                frmFlash.Show()
                Application.DoEvents()
                ' The item report has no receipt ID or customer. Lines are summed per item, unit,
                ' price, month, year, xuathuy, employee, department and VAT, so the same item
                ' spread over many receipts collapses into one row.
                Dim rpTKPXK As New rpThongKeXuatCT
                '-- Thiết lập tiêu đề báo cáo
                rpTKPXK.lblTuaDe.Text = "THỐNG KÊ"
                rpTKPXK.lblBoLoc.Text = strboloc

                Dim connectionParameters3 As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
                Dim rpDataSource3 As New DevExpress.DataAccess.Sql.SqlDataSource(connectionParameters3)

                Dim query3 As New DevExpress.DataAccess.Sql.CustomSqlQuery()
                query3.Name = "vThongKeXuatChiTiet"
                Dim sql3 As String

                If cobMaBP.Text <> "" Then
                    rpTKPXK.lblBophan.Text = "Bộ phận: " & cobTenBP.Text
                Else
                    rpTKPXK.lblBophan.Text = "Bộ phận: Tất cả"
                End If

                If cobMaNV.Text <> "" Then
                    rpTKPXK.lblNhanvien.Text = "Nhân viên lập: " & cobTenNV.Text
                Else
                    rpTKPXK.lblNhanvien.Text = "Nhân viên lập: Tất cả"
                End If

                If cobMaNVSell.Text <> "" Then
                    rpTKPXK.lblNhanVienSell.Text = "Nhân viên sell: " & cobNhanVienSel.Text
                Else
                    rpTKPXK.lblNhanVienSell.Text = "Nhân viên sell: Tất cả"
                End If

                If cobThanhToan.Text <> "" Then
                    rpTKPXK.lblHTTT.Text = "Thanh toán: " & cobThanhToan.Text
                Else
                    rpTKPXK.lblHTTT.Text = "Thanh toán: Tất cả"
                End If

                If cobMaloai.Text <> "" Then
                    rpTKPXK.lblLoai.Text = "Loại hàng: " & cobTenLoai.Text
                Else
                    rpTKPXK.lblLoai.Text = "Loại hàng: Tất cả"

                End If
                If cobMaKH.Text <> "" Then
                    rpTKPXK.lblKH.Text = "Khách hàng: " & cobKhachHang.Text
                Else
                    rpTKPXK.lblKH.Text = "Khách hàng: Tất cả"
                End If
                rpTKPXK.lblBoLoc.Text = strboloc

                If rdoKM.Checked = True Then
                    ' As in tab 1, the km = 1 lines use the stock price, and VAT is a constant 0.
                    sql3 = "SELECT mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, SUM(ct.sl) AS SL, CASE WHEN ct.km = 1 THEN k.dongia ELSE ct.dg END AS ĐG, hd.vat as [VAT], SUM(CASE WHEN ct.km = 1 THEN k.dongia * ct.sl ELSE ct.tt END) AS [Tiền chưa vat], 0 as [Tiền vat], SUM(CASE WHEN ct.km = 1 THEN k.dongia * ct.sl ELSE ct.tt END) AS [Tiền có vat], hd.thang AS Tháng, hd.nam AS Năm, hd.xuathuy, hd.manv, nv.mabp FROM dbo.tbl_ctpxuat AS ct INNER JOIN dbo.tbl_phieuxuat AS hd ON ct.id = hd.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh INNER JOIN dbo.tbl_nhanvien AS nv ON hd.manv = nv.manv INNER JOIN dbo.tbl_tonkho AS k ON ct.idtk = k.id " & dk & "  GROUP BY mh.mamh, mh.tenmh, ct.dvt, CASE WHEN ct.km = 1 THEN k.dongia ELSE ct.dg END, hd.thang, hd.nam, hd.xuathuy, hd.manv, nv.mabp, hd.vat"
                Else
                    ' Here the rows of every receipt with the same item and price in a month add
                    ' into one SL and amount.
                    sql3 = "SELECT mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, SUM(ct.sl) AS SL, ct.dg AS ĐG, hd.vat as [VAT], SUM(ct.tt) AS [Tiền chưa vat], sum(ct.tt*hd.vat/100) as [Tiền vat], sum(ct.tt + ct.tt*hd.vat/100) as [Tiền có vat], hd.thang AS Tháng, hd.nam AS Năm, hd.xuathuy, hd.manv, nv.mabp FROM dbo.tbl_ctpxuat AS ct INNER JOIN dbo.tbl_phieuxuat AS hd ON ct.id = hd.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh INNER JOIN dbo.tbl_nhanvien AS nv ON hd.manv = nv.manv " & dk & "  GROUP BY mh.mamh, mh.tenmh, ct.dvt, ct.dg, hd.thang, hd.nam, hd.xuathuy, hd.manv, nv.mabp, hd.vat"
                End If

                query3.Sql = sql3
                rpDataSource3.Queries.Add(query3)
                '-- Lưu nguồn dữ liệu vào báo cáo
                rpTKPXK.DataSource = rpDataSource3
                ' The filter comes from GridView3, so grid columns there must match these aliases.
                rpTKPXK.FilterString = GridView3.ActiveFilterString

                rpTKPXK.DataMember = "vThongKeXuatChiTiet"

                rpTKPXK.lblDonVi.Text = ts_tendonvi
                rpTKPXK.lblDiaChi.Text = ts_diachidonvi
                rpTKPXK.lblDienThoai.Text = ts_dienthoaidv
                rpTKPXK.lblGiaiDoan.Text = gd
                Dim ngayIn As Date = Now
                rpTKPXK.lblNgay.Text = ts_diadanh & ", ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year
                rpTKPXK.CreateDocument()
                Dim frm3 As New frmIn
                frm3.Text = "In thống kê hàng hoá xuất kho"
                frm3.DocumentViewer1.DocumentSource = rpTKPXK
                ' HoaDon is enabled only for the item report.
                frm3.HoaDon.Enabled = True
                frm3.cmdCauHinh.Enabled = False
                frm3.MdiParent = frmMain
                frm3.Show()
                frm3.Focus()
                ' The splash closes after this third viewer is shown, as in the other tabs.
                frmFlash.Close()

                Application.DoEvents()

        End Select
    End Sub
End Class
