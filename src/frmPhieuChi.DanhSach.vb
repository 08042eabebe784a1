' Builds and previews a printed list of payment vouchers, copies a typed amount into the
' per-voucher field, and keeps the split layout proportional. The list button shows a loading
' splash, fills the report header from shared unit and user values, binds a DevExpress
' SqlDataSource running the query held in sqlIn, renders the report and opens it in an MDI preview
' window, then closes the splash.
Imports DevExpress.XtraReports.UI
Imports DevExpress.DataAccess.Sql
Imports DevExpress.DataAccess.ConnectionParameters

Partial Public Class frmPhieuChi
    Inherits System.Windows.Forms.Form

    Private Sub cmdDanhSach_Click(sender As Object, e As EventArgs) Handles cmdDanhSach.Click
        ' Stops before the splash is shown, so nothing is left open when the grid is empty.
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        ' Lets the splash paint before the blocking report work starts.
        System.Windows.Forms.Application.DoEvents()
        Dim rp As New rpDanhSachThuChi
        Dim clsDuLieu As New ClsDuLieu
        Dim ngay As String
        Dim ngayIn As Date = Now
        ' Pads to two digits: day 5 gives "05", day 12 stays "12"; the month below works the same
        ' way.
        If ngayIn.Day < 10 Then
            ngay = "0" & ngayIn.Day
        Else
            ngay = ngayIn.Day
        End If
        Dim thang As String
        If ngayIn.Month < 10 Then
            thang = "0" & ngayIn.Month
        Else
            thang = ngayIn.Month
        End If
        rp.lblDonVi.Text = ts_tendonvi
        rp.lblDiaChi.Text = ts_diachidonvi
        rp.lblDienThoai.Text = "ĐT: " & ts_dienthoaidv
        rp.lblMST.Text = "MST: " & ts_mstdv
        rp.lblTaikhoanDV.Text = "Tài khoản: " & ts_stkdv
        rp.lblEmail.Text = "Email: " & diachimail
        rp.lblWebsite.Text = "Website: " & website
        rp.lblTuaDe.Text = "DANH SÁCH PHIẾU CHI"
        rp.lblDaidien.Text = "Đại diện " & tenviettat
        rp.lblNgayIn.Text = ts_diadanh & ", ngày " & ngay & " tháng " & thang & " năm " & ngayIn.Year
        rp.lblTaikhoan.Text = "Người lập: " & clsDuLieu.Laytendangnhap(manv)
        Dim userParameters As New MsSqlConnectionParameters(servername, databasename, _
            taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
        Dim sqlDataSource As New SqlDataSource(userParameters)
        Dim query As New CustomSqlQuery With {.Name = "CustomSqlQuery", .Sql = sqlIn}
        sqlDataSource.Queries.Add(query)
        rp.DataSource = sqlDataSource
        ' Must match the query Name set above, or the report binds to no rows.
        rp.DataMember = "CustomSqlQuery"
        ' Runs the query and builds the pages before the viewer receives the report.
        rp.CreateDocument()

        Dim frm As New frmIn
        frm.Text = "Danh sách phiếu chi"
        frm.DocumentViewer1.DocumentSource = rp
        frm.cmdCauHinh.Enabled = False
        frm.MdiParent = frmMain
        frm.Show()
        frm.Focus()
        frmFlash.Close()
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub txtSoTien_Leave(sender As Object, e As EventArgs) Handles txtSoTien.Leave
        ' Copies only when exactly one row is selected in GridView2.
        If GridView2.SelectedRowsCount <> 1 Then
            Exit Sub
        End If
        ' Removes both separators, so "1.250.000" becomes "1250000".
        Dim temp As String = Replace(txtSoTien.Text, ".", "")
        temp = Replace(temp, ",", "")
        txtTientungPhieu.Text = temp
    End Sub

    Private Sub frmPhieuChi_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Puts the splitter at 65% of the form width, e.g. 650 for a width of 1000.
        SplitContainerControl1.SplitterPosition = Me.Width * 0.65
    End Sub

End Class
