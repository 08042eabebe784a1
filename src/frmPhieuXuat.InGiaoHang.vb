' Builds the A5 and A4 delivery-note reports for the current issue slip, guards the cancel-issue
' checkbox against grid rows that conflict with it, and sizes the splitter when the form is
' resized. Both print handlers follow the same order: stop when there is no slip number, show a
' loading splash, fill the header labels from global settings and form fields, look up the
' customer by code, bind the report to a query on vPhieuXuat for this slip's id, then render it
' into an MDI child viewer. ChonXH and BoChonXH scan GridView2 and decide whether
' chkHuy_CheckStateChanged must undo a checkbox change.
Partial Public Class frmPhieuXuat
    Inherits System.Windows.Forms.Form

    Private Sub cmdGiaoHangA5_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdGiaoHangA5.ItemClick
        If txtSoPhieu.Text = "" Then
            MsgBox("Vui lòng chọn dữ liệu cần in")
            Exit Sub
        End If

        ' The splash form is shown first, and DoEvents lets it paint, because the report is built
        ' on the UI thread and would otherwise block it.
        nhanflash = "Đang nạp dữ liệu..." : frmFlash.Show() : Application.DoEvents()
        Dim rp As New rpPhieuGiaoHangA5
        Dim duLieu As New ClsDuLieu
        rp.lblDonVi.Text = ts_tendonvi
        rp.lblDiaChi.Text = ts_diachidonvi
        rp.lblDienThoai.Text = "ĐT: " & ts_dienthoaidv
        rp.lblMST.Text = "MST: " & ts_mstdv

        rp.lblTaikhoanDV.Text = "Tài khoản: " & ts_stkdv
        ' The day, month and year are joined as plain integers, so day 5 prints as "ngày 5" and
        ' not "ngày 05".
        rp.lblNgaylap.Text = ts_diadanh & ", ngày " & dNgayLap.DateTime.Day & " tháng " & dNgayLap.DateTime.Month & " năm " & dNgayLap.DateTime.Year
        rp.lblSoPhieu.Text = "Số: " & txtSoPhieu.Text

        ' Only the value 1 selects the cancel-issue title; any other value, including 0, gives the
        ' delivery-and-warranty title.
        If xuathuy = 1 Then
            rp.lblTuaDe.Text = "PHIẾU GIAO HÀNG XUẤT HUỶ"
        Else
            rp.lblTuaDe.Text = "PHIẾU GIAO HÀNG KIÊM BẢO HÀNH"
        End If


        rp.lblThanhtoan.Text = "Thanh toán: " & cobHTTT.Text
        rp.lblNguoiMua.Text = "Người mua: " & txtNguoiMua.Text

        rp.lblEmail.Text = "Email: " & diachimail
        rp.lblWebsite.Text = "Website: " & website


        rp.lblLapBang.Text = "Đại diện " & tenviettat

        rp.lblTaikhoanTao.Text = "Nhân viên lập: " & duLieu.Laytendangnhap(manvlap)

        Dim sStr As String
        ' Single quotes in the customer code are doubled, so a code such as O'B becomes O''B and
        ' stays inside the literal; the N prefix keeps the comparison Unicode.
        sStr = "select tenkh, diachi, dienthoai, mst from tbl_khachhang where makh=N'" & txtMaKH.Text.Replace("'", "''") & "'"
        Dim sqlReader As SqlClient.SqlDataReader
        sqlReader = duLieu.ExeCuteReader(sStr)
        ' Only the first matching row is read. When no customer matches, the labels keep their
        ' captions with empty values. GetString(0) throws if tenkh is DBNull, while ToString on
        ' the other columns turns DBNull into an empty string.
        If sqlReader.Read Then
            rp.lblDonViMua.Text = "Khách hàng: " & sqlReader.GetString(0)
            rp.lblDiachiKH.Text = "Địa chỉ: " & sqlReader(1).ToString()
            rp.lblDT.Text = "SĐT: " & sqlReader(2).ToString()
            rp.lblMSTKH.Text = "MST: " & sqlReader(3).ToString()
        Else
            rp.lblDonViMua.Text = "Khách hàng:"
            rp.lblDiachiKH.Text = "Địa chỉ:"
            rp.lblDT.Text = "SĐT:"
            rp.lblMSTKH.Text = "MST:"
        End If
        ' The reader is closed here, before the report's own data source opens a separate
        ' connection.
        sqlReader.Close()

        rp.lblNhanvien.Text = "Nhân viên sell: " & txtTenNV.Text

        rp.lblTaikho.Text = "Xuất tại kho: " & ts_tendonvi

        ' The report gets its own connection from the global server, database and login values,
        ' using SQL Server authentication.
        Dim ms As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)

        Dim sql As New DevExpress.DataAccess.Sql.SqlDataSource(ms)

        ' Create a new SQL query.
        Dim sqlQuery1 As New DevExpress.DataAccess.Sql.CustomSqlQuery()
        sqlQuery1.Name = "CustomSqlQuery"
        ' Val reads the leading number in txtID, so "12abc" gives 12 and non-numeric text gives 0.
        ' Ordering by stt keeps the lines in slip order.
        sqlQuery1.Sql = "SELECT * FROM vPhieuXuat where id=" & Val(txtID.Text) & " order by stt"

        ' Add the query to the SqlDataSource.
        sql.Queries.Add(sqlQuery1)

        rp.DataSource = sql
        ' DataMember must equal the query Name set above, or the report binds to no rows.
        rp.DataMember = "CustomSqlQuery"
        ' The pages are generated before the viewer receives the report, so the viewer opens on a
        ' finished document.
        rp.CreateDocument()
        Dim fr As New frmIn
        fr.Text = "In phiếu giao hàng"
        fr.DocumentViewer1.DocumentSource = rp

        ' The settings button is disabled, so this viewer is used only to view and print the
        ' ready-made report.
        fr.cmdCauHinh.Enabled = False
        fr.MdiParent = frmMain

        fr.Show()
        fr.Focus()

        ' The splash closes only after the viewer is shown, so it covers the whole build.
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Follows the same steps as the A5 handler but uses the A4 report class. It shows a different
    ''' empty-slip message and sets the email and website labels earlier.
    ''' </summary>
    Private Sub cmdGiaohangA4_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdGiaohangA4.ItemClick
        If txtSoPhieu.Text = "" Then
            MsgBox("Không có dữ liệu cần in")
            Exit Sub
        End If

        nhanflash = "Đang nạp dữ liệu..." : frmFlash.Show() : Application.DoEvents()
        Dim rp As New rpPhieugiaoHang
        Dim duLieu As New ClsDuLieu
        rp.lblDonVi.Text = ts_tendonvi
        rp.lblDiaChi.Text = ts_diachidonvi
        rp.lblDienThoai.Text = "ĐT: " & ts_dienthoaidv
        rp.lblMST.Text = "MST: " & ts_mstdv

        rp.lblTaikhoanDV.Text = "Tài khoản: " & ts_stkdv
        rp.lblEmail.Text = "Email: " & diachimail
        rp.lblWebsite.Text = "Website: " & website

        rp.lblNgaylap.Text = ts_diadanh & ", ngày " & dNgayLap.DateTime.Day & " tháng " & dNgayLap.DateTime.Month & " năm " & dNgayLap.DateTime.Year
        rp.lblSoPhieu.Text = "Số: " & txtSoPhieu.Text


        If xuathuy = 1 Then
            rp.lblTuaDe.Text = "PHIẾU GIAO HÀNG XUẤT HUỶ"
        Else
            rp.lblTuaDe.Text = "PHIẾU GIAO HÀNG KIÊM BẢO HÀNH"
        End If


        rp.lblThanhtoan.Text = "Thanh toán: " & cobHTTT.Text
        rp.lblNguoiMua.Text = "Người mua: " & txtNguoiMua.Text

        rp.lblLapBang.Text = "Đại diện " & tenviettat

        rp.lblTaikhoanTao.Text = "Nhân viên lập: " & duLieu.Laytendangnhap(manvlap)

        Dim sStr As String
        sStr = "select tenkh, diachi, dienthoai, mst from tbl_khachhang where makh=N'" & txtMaKH.Text.Replace("'", "''") & "'"
        Dim sqlReader As SqlClient.SqlDataReader
        sqlReader = duLieu.ExeCuteReader(sStr)
        If sqlReader.Read Then
            rp.lblDonViMua.Text = "Khách hàng: " & sqlReader.GetString(0)
            rp.lblDiachiKH.Text = "Địa chỉ: " & sqlReader(1).ToString()
            rp.lblDT.Text = "SĐT: " & sqlReader(2).ToString()
            rp.lblMSTKH.Text = "MST: " & sqlReader(3).ToString()
        Else
            rp.lblDonViMua.Text = "Khách hàng:"
            rp.lblDiachiKH.Text = "Địa chỉ:"
            rp.lblDT.Text = "SĐT:"
            rp.lblMSTKH.Text = "MST:"
        End If
        sqlReader.Close()

        rp.lblNhanvien.Text = "Nhân viên sell: " & txtTenNV.Text

        rp.lblTaikho.Text = "Xuất tại kho: " & ts_tendonvi

        Dim ms As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)

        Dim sql As New DevExpress.DataAccess.Sql.SqlDataSource(ms)

        ' Create a new SQL query.
        Dim sqlQuery1 As New DevExpress.DataAccess.Sql.CustomSqlQuery()
        sqlQuery1.Name = "CustomSqlQuery"
        sqlQuery1.Sql = "SELECT * FROM vPhieuXuat where id=" & Val(txtID.Text) & " order by stt"

        ' Add the query to the SqlDataSource.
        sql.Queries.Add(sqlQuery1)

        rp.DataSource = sql
        rp.DataMember = "CustomSqlQuery"
        rp.CreateDocument()
        Dim fr As New frmIn
        fr.Text = "In phiếu giao hàng"
        fr.DocumentViewer1.DocumentSource = rp
        fr.cmdCauHinh.Enabled = False
        fr.MdiParent = frmMain
        fr.Show()
        fr.Focus()
        frmFlash.Close()
        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Returns True at the first row whose DV or KM cell equals 1. When no row matches, or the grid
    ''' is empty, the function returns its default value, False.
    ''' </summary>
    Private Function ChonXH() As Boolean
        For i As Integer = 0 To Me.GridView2.RowCount - 1
            If Me.GridView2.GetRowCellValue(i, "DV") = 1 Then
                ChonXH = True
                Exit Function
            ElseIf Me.GridView2.GetRowCellValue(i, "KM") = 1 Then
                ChonXH = True
                Exit Function
            End If
        Next
    End Function
    ''' <summary>
    ''' Returns True at the first row with KM equal to 0 and "Đơn giá" at or below 0, for example KM
    ''' 0 and price 0. Because VB And does not short-circuit, both cells are read on every row.
    ''' </summary>
    Private Function BoChonXH() As Boolean
        For i As Integer = 0 To Me.GridView2.RowCount - 1
            If Me.GridView2.GetRowCellValue(i, "KM") = 0 And Me.GridView2.GetRowCellValue(i, "Đơn giá") <= 0 Then
                BoChonXH = True
                Exit Function
            End If
        Next
    End Function
    ''' <summary>
    ''' The checks run only while cmdLuu is enabled. Restoring Checked below raises this handler
    ''' again, and that call is skipped, so the restored state is not checked a second time.
    ''' </summary>
    Private Sub chkHuy_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHuy.CheckStateChanged
        ' The Static variable keeps its value between calls to this handler, so it is still set
        ' while the handler raises itself again.
        Static tralai As Boolean
        If cmdLuu.Enabled = True And Not tralai Then
            If chkHuy.Checked = True Then
                If ChonXH() = True Then
                    MsgBox("Trong phiếu đã có mặt hàng xuất khuyến mãi hoặc dịch vụ nên không thể xuất huỷ được, nên chọn chức năng bỏ qua để lập lại phiếu khác")
                    ' Unchecking raises this handler again, and that call does nothing because
                    ' tralai is True. The flag is cleared right after, so later user clicks are
                    ' checked as usual.
                    tralai = True : chkHuy.Checked = False : tralai = False
                    Exit Sub
                Else
                    ' After a cancel issue is accepted, the promotion option is cleared and locked
                    ' so it cannot be combined with the cancel issue.
                    chkKM.Checked = False
                    chkKM.Enabled = False
                End If
            Else
                If BoChonXH() = True Then
                    MsgBox("Trong phiếu đã có mặt hàng xuất huỷ với giá <=0 nên không thể bỏ chọn xuất huỷ được, nên chọn chức năng bỏ qua để lập lại phiếu khác")
                    tralai = True : chkHuy.Checked = True : tralai = False
                    Exit Sub
                Else
                    ' Once cancel-issue is turned off, the promotion option is unlocked again but
                    ' left unchecked.
                    chkKM.Checked = False
                    chkKM.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub frmPhieuXuat_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The room left to the right of cmdUpdate, minus a margin of 30, sets the splitter
        ' position, capped at 670. For example, width 1000 with cmdUpdate at left 400 and width
        ' 100 gives 470, while width 1200 gives 670.
        If Me.Width - cmdUpdate.Left - cmdUpdate.Width - 30 >= 670 Then
            SplitContainerControl1.SplitterPosition = 670
        Else
            SplitContainerControl1.SplitterPosition = Me.Width - cmdUpdate.Left - cmdUpdate.Width - 30

        End If
    End Sub
End Class
