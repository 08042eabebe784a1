' Event handlers for the purchase-receipt form, covering printing, approval requests, employee
' lookup and layout. The two print handlers follow the same sequence. They check that a receipt
' number exists, show the splash form, fill report labels from global settings and form fields,
' and look up the supplier by code. They then bind the line items to a SqlDataSource query keyed
' by txtID, generate the document and open it in an MDI viewer before closing the splash. The
' request handlers set ts_guiyeucau and open frmInButBox only when the receipt's approval flag is
' not already 1 or 2.
Imports DevExpress.XtraReports.UI
Imports DevExpress.DataAccess.Sql
Imports DevExpress.DataAccess.ConnectionParameters
Imports System.Data.SqlClient

Partial Public Class frmPhieuNhap
    Inherits System.Windows.Forms.Form

    Private Sub cmdInA4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdInA4.ItemClick
        ' An empty receipt number means no receipt is loaded, so nothing is built and the splash
        ' never opens.
        If txtSoPhieu.Text = "" Then
            MsgBox("Vui lòng chọn dữ liệu cần in")
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        ' Lets the splash form paint before the report work blocks the UI thread.
        Application.DoEvents()
        Dim xrpt As New rpPhieuNhap
        Dim dt As New ClsDuLieu
        xrpt.lblDonvi.Text = ts_tendonvi
        xrpt.lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        xrpt.lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        xrpt.lblNgaylap.Text = "Ngày lập: " & dNgayLap.Text
        xrpt.lblSoHD.Text = "Số phiếu: " & txtSoPhieu.Text
        xrpt.lblTuaDe.Text = ts_tuadephieunhap
        ' The creator label uses manvlap, while the seller label further down uses manv.
        xrpt.lblTaikhoanTao.Text = "Nhân viên lập: " & dt.Laytendangnhap(manvlap)

        Dim sql, giatri As String
        ' Doubling single quotes keeps the code inside the N'...' literal, so a code such as O'K
        ' is sent as O''K.
        sql = "select tenncc, diachi, dienthoai from tbl_nhacungcap where mancc=N'" & txtMaNCC.Text.Replace("'", "''") & "'"
        Dim rd As SqlClient.SqlDataReader = dt.ExeCuteReader(sql)
        ' Column 0 is read with GetString, which throws on a NULL name. Columns 1 and 2 go through
        ' ToString, so a NULL address or phone prints as an empty string.
        If rd.Read = True Then
            xrpt.lblDonViBan.Text = "Đơn vị bán hàng: " & rd.GetString(0)
            xrpt.lblDiaChiBan.Text = "Địa chỉ: " & rd(1).ToString()
            xrpt.lblDT.Text = "Điện thoại: " & rd(2).ToString()
        Else
            xrpt.lblDonViBan.Text = "Đơn vị bán hàng:"
            xrpt.lblDiaChiBan.Text = "Địa chỉ:"
            xrpt.lblDT.Text = "Điện thoại::"
        End If
        ' The reader is closed on both branches before the next database call.
        rd.Close()
        xrpt.lblTaikhoan.Text = "Nhân viên sell: " & dt.Laytendangnhap(manv)
        xrpt.lblGhichu.Text = "Chi chú: " & txtGhichu.Text
        xrpt.lblHTTT.Text = "Hình thức thanh toán: " & cobHTTT.Text
        xrpt.lblTienVat.Text = "Tiền vat (" & cobVat.Text & " %): "
        xrpt.txtTienVat.Text = txtTienVat.Text

        xrpt.txtTongtien.Text = txtTongtien.Text

        ' The format takes its decimal places from ts_sole. For example, ts_sole = 2 gives {0:n2},
        ' which shows 1234.5 as 1,234.50 with the current culture's separators. The field path
        ' must match the query name CustomSqlQuery set below.
        xrpt.txtDongia.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Đơn giá", "{0:n" & ts_sole & "}")})

        ' Math.Round uses banker's rounding by default, so 1500.5 becomes 1500 and 1501.5 becomes
        ' 1502. The whole number is stored as a string before being turned into words.
        giatri = Math.Round(txtTongtien.EditValue, 0)
        xrpt.lblBangChu.Text = "Số tiền bằng chữ: " & DoiDonVi.vndABC(giatri)
        Dim ngayIn As Date = Now
        ' Day and month are concatenated without padding, so the 5th of March prints as ngày 5
        ' tháng 3.
        xrpt.lblNgay.Text = ts_diadanh & ", ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year
        Dim masterConnectionParameters As New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
        Dim masterDataSource As New SqlDataSource(masterConnectionParameters)
        Dim masterQuery As New CustomSqlQuery()
        masterQuery.Name = "CustomSqlQuery"
        ' Val keeps the leading number of the text, so "15abc" gives 15 and an empty box gives 0.
        ' The query therefore always receives a number, and rows are ordered by stt.
        masterQuery.Sql = "SELECT * FROM vPhieuNhap where id=" & Val(txtID.Text) & " order by stt"
        masterDataSource.Queries.Add(masterQuery)
        xrpt.DataSource = masterDataSource
        ' DataMember must equal masterQuery.Name, or the report finds no rows for its bindings.
        xrpt.DataMember = "CustomSqlQuery"

        ' The pages are generated here, before the viewer receives the report.
        xrpt.CreateDocument()
        Dim Frm As New frmIn
        Frm.Text = "In phiếu mua hàng"
        Frm.DocumentViewer1.DocumentSource = xrpt
        ' The configuration button in the viewer is disabled for this report.
        Frm.cmdCauHinh.Enabled = False
        Frm.MdiParent = frmMain
        Frm.Show()
        Frm.Focus()

        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub cmdInA5_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdInA5.ItemClick
        If txtSoPhieu.Text = "" Then
            MsgBox("Vui lòng chọn dữ liệu cần in")
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        ' This is the same build as the A4 handler, but with the A5 layout. The differences are a
        ' blank phone label when the supplier is missing, the lblNgayin date label and a different
        ' window title.
        Dim xrpt As New rpPhieuNhapA5
        Dim dt As New ClsDuLieu
        xrpt.lblDonVi.Text = ts_tendonvi
        xrpt.lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        xrpt.lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        xrpt.lblNgaylap.Text = "Ngày lập: " & dNgayLap.Text
        xrpt.lblSoHD.Text = "Số phiếu: " & txtSoPhieu.Text
        xrpt.lblTuaDe.Text = ts_tuadephieunhap
        xrpt.lblTaikhoanTao.Text = "Nhân viên lập: " & dt.Laytendangnhap(manvlap)

        Dim sql, giatri As String
        sql = "select tenncc, diachi, dienthoai from tbl_nhacungcap where mancc=N'" & txtMaNCC.Text.Replace("'", "''") & "'"
        Dim rd As SqlClient.SqlDataReader = dt.ExeCuteReader(sql)
        If rd.Read = True Then
            xrpt.lblDonViBan.Text = "Đơn vị bán hàng: " & rd.GetString(0)
            xrpt.lblDiaChiBan.Text = "Địa chỉ: " & rd(1).ToString()
            xrpt.lblDT.Text = "Điện thoại: " & rd(2).ToString()
        Else
            xrpt.lblDonViBan.Text = "Đơn vị bán hàng:"
            xrpt.lblDiaChiBan.Text = "Địa chỉ:"
            xrpt.lblDT.Text = ""
        End If
        rd.Close()

        xrpt.lblGhichu.Text = "Chi chú: " & txtGhichu.Text
        xrpt.lblHTTT.Text = "Hình thức thanh toán: " & cobHTTT.Text
        xrpt.lblTaikhoan.Text = "Nhân viên sell: " & dt.Laytendangnhap(manv)
        xrpt.lblTienvat.Text = "Tiền vat (" & cobVat.Text & " %): "
        xrpt.txtTienvat.Text = txtTienVat.Text

        xrpt.txtTongtien.Text = txtTongtien.Text
        xrpt.txtDongia.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Đơn giá", "{0:n" & ts_sole & "}")})

        giatri = Math.Round(txtTongtien.EditValue, 0)
        xrpt.lblBangChu.Text = "Số tiền bằng chữ: " & DoiDonVi.vndABC(giatri)
        Dim ngayIn As Date = Now
        xrpt.lblNgayin.Text = ts_diadanh & ", ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year

        Dim masterConnectionParameters As New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
        Dim masterDataSource As New SqlDataSource(masterConnectionParameters)
        Dim masterQuery As New CustomSqlQuery()
        masterQuery.Name = "CustomSqlQuery"
        masterQuery.Sql = "SELECT * FROM vPhieuNhap where id=" & Val(txtID.Text) & " order by stt"
        masterDataSource.Queries.Add(masterQuery)
        xrpt.DataSource = masterDataSource
        xrpt.DataMember = "CustomSqlQuery"

        xrpt.CreateDocument()
        Dim Frm As New frmIn
        Frm.Text = "In phiếu nhập kho"
        Frm.DocumentViewer1.DocumentSource = xrpt
        Frm.cmdCauHinh.Enabled = False
        Frm.MdiParent = frmMain
        Frm.Show()
        Frm.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub chkKM_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles chkKM.KeyDown
        ' Any key on the checkbox runs the add action when it is enabled, otherwise the delete
        ' action. If neither is enabled, nothing happens. The KeyEventArgs is passed through as
        ' the click's EventArgs.
        If cmdAdd.Enabled = True Then
            cmdAdd_Click(sender, e)
        ElseIf cmdDelete.Enabled = True Then
            cmdDelete_Click(sender, e)
        End If
    End Sub

    Private Sub GridView1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GridView1.MouseDown
        ' The context menu appears only for a right click while at least one grid row is selected,
        ' and it is placed at the mouse coordinates.
        If e.Button = Windows.Forms.MouseButtons.Right And GridView1.SelectedRowsCount > 0 Then
            ContextMenuStrip1.Show(gv1, e.X, e.Y)
        End If
    End Sub

    Private Sub cmdGuiXoa_Click(sender As System.Object, e As System.EventArgs) Handles cmdGuiXoa.Click
        Dim db As New ClsDuLieu
        ' Set before the status check, so the value is already changed even when the method exits
        ' early.
        ts_guiyeucau = "guixoaphieunhap"
        Dim sql As String
        sql = "select duyetxoa from tbl_phieunhap where id=" & Val(txtID.Text)
        Dim rd As SqlDataReader = db.ExeCuteReader(sql)
        If rd.Read = True Then
            ' A flag of 2 means a deletion request is waiting for approval, and 1 means it was
            ' approved and awaits deletion. Both block a new request, and any other value falls
            ' through to the dialog.
            If rd.GetValue(0) = 2 Then
                ' Each branch closes the reader before showing its message, so no reader stays
                ' open while the modal box waits.
                rd.Close()
                MsgBox("Phiếu nhập đã gửi yêu cầu xóa, đang chờ duyệt nên không thể gửi thêm yêu cầu")
                Exit Sub
            ElseIf rd.GetValue(0) = 1 Then
                rd.Close()
                MsgBox("Phiếu nhập đã được duyệt yêu cầu xóa, đang chờ thao tác xóa nên không thể gửi thêm yêu cầu")
                Exit Sub
            Else
                rd.Close()
            End If
        Else
            rd.Close()
            ' No row means the id from Val(txtID.Text) matched nothing, for example 0 when txtID
            ' is empty.
            MsgBox("Không tìm thấy phiếu nhập có ID [" & txtID.Text & "], số phiếu [" & txtSoPhieu.Text & "]")
            Exit Sub
        End If

        ' Opened modally, so the form waits until the request dialog closes.
        frmInButBox.ShowDialog()
    End Sub

    Private Sub cmdGuiSua_Click(sender As System.Object, e As System.EventArgs) Handles cmdGuiSua.Click
        Dim db As New ClsDuLieu
        ts_guiyeucau = "guisuaphieunhap"
        Dim sql As String
        ' The edit request mirrors the delete request but reads the duyetsua flag, with the same
        ' meanings for 2 and 1.
        sql = "select duyetsua from tbl_phieunhap where id=" & Val(txtID.Text)
        Dim rd As SqlDataReader = db.ExeCuteReader(sql)
        If rd.Read = True Then
            If rd.GetValue(0) = 2 Then
                rd.Close()
                MsgBox("Phiếu nhập đã gửi yêu cầu sửa, đang chờ duyệt nên không thể gửi thêm yêu cầu")
                Exit Sub
            ElseIf rd.GetValue(0) = 1 Then
                rd.Close()
                MsgBox("Phiếu nhập đã được duyệt yêu cầu sửa, đang chờ thao tác sửa nên không thể gửi thêm yêu cầu")
                Exit Sub
            Else
                rd.Close()
            End If
        Else
            rd.Close()
            MsgBox("Không tìm thấy phiếu nhập có ID [" & txtID.Text & "], số phiếu [" & txtSoPhieu.Text & "]")
            Exit Sub
        End If

        frmInButBox.ShowDialog()
    End Sub

    Private Sub frmPhieuNhap_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' This is the space to the right of cmdUpdate minus a 30-pixel margin, capped at 670. For
        ' example, a form 1200 wide with cmdUpdate at Left 400 and Width 100 gives 670, while a
        ' form 1000 wide gives 470.
        If Me.Width - cmdUpdate.Left - cmdUpdate.Width - 30 >= 670 Then
            SplitContainerControl1.SplitterPosition = 670
        Else
            SplitContainerControl1.SplitterPosition = Me.Width - cmdUpdate.Left - cmdUpdate.Width - 30
        End If
    End Sub

    Private Sub txtMaNV_Leave(sender As Object, e As System.EventArgs) Handles txtMaNV.Leave
        ToolTip.RemoveAll()
        ' A non-empty code is checked against tbl_nhanvien when focus leaves the box. An empty
        ' code just clears both boxes.
        If txtMaNV.Text <> "" Then
            Dim db As New ClsDuLieu
            Dim sql As String
            sql = "select manv, hoten from tbl_nhanvien where manv=N'" & txtMaNV.Text.Replace("'", "''") & "'"
            Dim rd As SqlClient.SqlDataReader = db.ExeCuteReader(sql)
            If rd.Read = True Then
                ' The box is rewritten with the code as stored in the table, and the name is
                ' filled from hoten.
                txtMaNV.Text = rd.GetString(0)
                txtTenNV.Text = rd.GetString(1)
                rd.Close()
            Else
                rd.Close()
                MsgBox("Không tìm thấy nhân viên có mã số: " & txtMaNV.Text)
                ' Clearing an unknown code also raises TextChanged, which takes the empty branch
                ' and clears the name.
                txtMaNV.Text = ""
                txtTenNV.Text = ""
            End If
        Else
            txtMaNV.Text = ""
            txtTenNV.Text = ""
        End If
    End Sub

    Private Sub txtMaNV_TextChanged(sender As Object, e As System.EventArgs) Handles txtMaNV.TextChanged
        If txtMaNV.Text = "" Then
            txtTenNV.Text = ""
        Else
            ' Lookup while typing runs only when cmdLuu is disabled. When the code is unknown, it
            ' clears both boxes silently instead of showing a message.
            If cmdLuu.Enabled = False Then
                Dim db As New ClsDuLieu
                Dim sql As String
                sql = "select manv, hoten from tbl_nhanvien where manv=N'" & txtMaNV.Text.Replace("'", "''") & "'"
                Dim rd As SqlClient.SqlDataReader = db.ExeCuteReader(sql)
                If rd.Read = True Then
                    txtMaNV.Text = rd.GetString(0)
                    txtTenNV.Text = rd.GetString(1)
                    rd.Close()
                Else
                    rd.Close()
                    txtMaNV.Text = ""
                    txtTenNV.Text = ""
                End If
            End If
        End If
    End Sub
End Class
