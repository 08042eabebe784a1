' Builds and previews a delivery slip report for the slip number shown on the form. Header labels
' come from form fields and shared globals, the amount in words comes from the grid's summary
' total, and the detail rows come from a parameterized SQL query run by the report's data source.
' The select buttons record in the shared bienchon which choice is being made, then open a modal
' picker form.
Imports DevExpress.XtraReports.UI
Imports DevExpress.DataAccess.Sql
Imports DevExpress.DataAccess.ConnectionParameters

Partial Public Class frmPhieuGiaoHang
    Inherits System.Windows.Forms.Form

    Private Sub cmdIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIn.Click
        ' Printing needs at least one grid row, because the amount in words below is read from a
        ' grid column summary.
        If GridView2.RowCount <= 0 Then
            MsgBox("Không có dữ liệu in")
            Exit Sub
        End If

        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        ' DoEvents lets the splash form paint before the slow report build starts.
        Application.DoEvents()

        Dim report As New rpPhieuGiaoHang
        Dim dl As New ClsDuLieu

        '-------------------------------
        report.lblSoPhieu.Text = "Số phiếu: " & txtSoPhieu.Text
        report.lblTuaDe.Text = "PHIẾU GIAO HÀNG"

        report.lblTaikhoan.Text = "Người lập: " & dl.Laytendangnhap(manvdn)
        report.lblDonVi.Text = ts_tendonvi
        report.lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        report.lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        report.lblNgaylap.Text = dNgayLap.Text
        report.lblTenxe.Text = "Xe tải: " & txtTenXe.Text
        report.lblTaixe.Text = "Tài xế: " & txtTaixe.Text
        report.lblNhanvien.Text = "Nhân viên: " & txtNhanVien1.Text & " " & txtNhanVien2.Text
        ' Rounds the summary of grid column 6 to whole units and converts it to a string; for
        ' example, 1250.6 becomes "1251".
        Dim tien As String = Math.Round(GridView2.Columns(6).SummaryItem.SummaryValue, 0)
        report.lblBangchu.Text = DoiDonVi.TienBangChu(tien)
        ' The binding path must match both query.Name and the column alias in the SQL below.
        report.XrTableCell5.DataBindings.AddRange(New XRBinding() {New XRBinding("Text", Nothing, "CustomSqlQuery.Tên mặt hàng")})
        '-------------------------------
        Dim connectionParams = New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
        Dim dataSource = New SqlDataSource(connectionParams)
        Dim query = New CustomSqlQuery()
        query.Name = "CustomSqlQuery"


        ' Ordering by stt keeps the report rows in the slip's own line order.
        query.Sql = "SELECT ctpgh.sophieugiaohang AS [Số phiếu], kh.makh AS [Mã KH], kh.tenkh AS [Tên khách hàng], kh.diachi AS [Địa chỉ], " & _
            "kh.dienthoai AS [Điện thoại], mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], ctpx.dvt AS ĐVT, ctpx.sl AS SL," & _
            " ctpx.dg AS ĐG, ctpx.tt AS [Thành tiền] " & _
                    "FROM dbo.tbl_ctpgiaohang AS ctpgh " & _
                    "INNER JOIN dbo.tbl_phieuxuat AS px ON ctpgh.idphieuxuat = px.id " & _
                    "INNER JOIN dbo.tbl_ctpxuat AS ctpx ON px.id = ctpx.id " & _
                    "INNER JOIN dbo.tbl_mathang AS mh ON ctpx.mamh = mh.mamh " & _
                    "INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh " & _
             "where ctpgh.sophieugiaohang=@sophieu order by ctpgh.stt"
        ' The slip number is passed as a query parameter and is never concatenated into the SQL.
        query.Parameters.Add(New QueryParameter("sophieu", GetType(String), txtSoPhieu.Text))

        dataSource.Queries.Add(query)

        report.DataSource = dataSource
        ' DataMember must equal the query name given above, or no rows are bound.
        report.DataMember = "CustomSqlQuery"

        ' Builds the pages before the viewer is shown.
        report.CreateDocument()

        Dim frm As New frmIn
        frm.Text = "In phiếu giao hàng"
        frm.DocumentViewer1.DocumentSource = report
        frm.MdiParent = frmMain
        frm.Show()
        frm.Focus()
        ' The splash form is closed only after the viewer is open.
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub cmdChonPhieu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChonPhieu.Click
        ' The flag is set before ShowDialog.
        bienchon = "phieugiaohang"
        frmChonPhieuXuat.ShowDialog()
    End Sub

    Private Sub cmdChonTX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChonTX.Click
        bienchon = "taixe"
        frmNhanVien.ShowDialog()
    End Sub

    Private Sub cmdChonNV1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChonNV1.Click
        bienchon = "nhanvien1"
        frmNhanVien.ShowDialog()
    End Sub

    Private Sub cmdChonNV2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChonNV2.Click
        bienchon = "nhanvien2"
        frmNhanVien.ShowDialog()
    End Sub
End Class
