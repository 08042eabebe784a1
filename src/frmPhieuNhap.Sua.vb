' Handles the edit command for goods-received notes and numbers the rows of the form's two grids.
' When no receipt number is shown yet, a press of cmdSua copies the focused GridView1 row into the
' header controls and the shared form fields (idsua, ts, ns, manvlap and others), passes its ID to
' LoadCTP, and stops there. The next press runs the guards in order: the note must not be offset
' against debt, none of its lines may already be issued (KiemTraAmKho), and for non-ADMIN users
' under login control it must be approved for editing and be their own. Only after every guard
' passes does it store a text snapshot of the old note in strcapnhatcu and switch the form into
' edit mode.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors

Partial Public Class frmPhieuNhap
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works as two clicks. The first fills the form from the grid, and the second checks whether
    ''' the note may be edited and then unlocks the controls.
    ''' </summary>
    Private Sub cmdSua_Click(sender As System.Object, e As System.EventArgs) Handles cmdSua.Click
        ' An empty number means nothing is loaded. After the message a row is still copied in, but
        ' the method always exits here, so edit mode needs another click.
        If txtSoPhieu.Text = "" Then
            MsgBox("Chưa chọn phiếu cần sửa")
            ' With zero rows in GridView1 nothing is loaded and only the message shows.
            If GridView1.RowCount > 0 Then
                If indext >= 0 Then
                    ' nos is 1 only when the payment method is exactly "Công nợ", and 0 for every
                    ' other value.
                    If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                        nos = 1
                    Else
                        nos = 0
                    End If
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    txtNguoiBan.Text = GridView1.GetRowCellValue(indext, "Người bán")
                    txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
                    cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                    txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                    txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV")
                    cobVat.Text = GridView1.GetRowCellValue(indext, "VAT")
                    txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    txtTongtien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ' These captured values outlive this click. idsua, ts and ns feed KiemTraAmKho
                    ' on the next click, and manvlap feeds the audit snapshot.
                    idsua = txtID.Text
                    socts = txtSoPhieu.Text
                    ngays = dNgayLap.EditValue
                    mnccs = txtMaNCC.Text
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    manvlap = GridView1.GetRowCellValue(indext, "Mã NV lập")

                    truno = GridView1.GetRowCellValue(indext, "Trừ nợ")
                    vats = GridView1.GetRowCellValue(indext, "VAT")
                    MoButtonP(True, False, False, True, True, True)
                    LoadCTP(Val(Me.txtID.EditValue))
                Else
                    ' A negative indext means no row was remembered, so the first row is focused
                    ' and indext is set to 0. The copy below matches the branch above.
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                        nos = 1
                    Else
                        nos = 0
                    End If
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    txtNguoiBan.Text = GridView1.GetRowCellValue(indext, "Người bán")
                    txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
                    cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                    txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                    txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV")
                    cobVat.Text = GridView1.GetRowCellValue(indext, "VAT")
                    txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    txtTongtien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    idsua = txtID.Text
                    socts = txtSoPhieu.Text
                    ngays = dNgayLap.EditValue
                    mnccs = txtMaNCC.Text
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    manvlap = GridView1.GetRowCellValue(indext, "Mã NV lập")

                    truno = GridView1.GetRowCellValue(indext, "Trừ nợ")
                    vats = GridView1.GetRowCellValue(indext, "VAT")
                    MoButtonP(True, False, False, True, True, True)
                    LoadCTP(Val(Me.txtID.EditValue))
                End If
            End If
            Exit Sub
        End If
        Dim cn As New ClsDuLieu
        ' Val turns non-numeric text into 0. Any returned row means the note has truno = 1 and
        ' blocks the edit.
        Dim so As String = "select sophieu from tbl_phieunhap where truno=1 and id=" & Val(Me.txtID.Text)
        Dim rs As SqlClient.SqlDataReader = cn.ExeCuteReader(so)
        If rs.Read Then
            MsgBox("Phiếu nhập đã được trừ nợ, không được sửa")
            rs.Close()
            Exit Sub
        End If
        rs.Close()
        'Kiểm tra xem hàng đã bị xuất đi chưa
        Dim kiemt As String = KiemTraAmKho(idsua, ts, ns)
        If kiemt <> "" Then
            MsgBox(kiemt)
            Exit Sub
        End If
        ' Extra checks apply only when ts_dangnhap is 1. The account name is compared in
        ' uppercase, so "admin" in any case is exempt.
        If ts_dangnhap = 1 Then
            If Not StrConv(taikhoan, VbStrConv.Uppercase) = "ADMIN" Then
                'Truong hop cho phep duyet phieu
                If ts_duyetphieu = 1 Then
                    so = "select duyetsua from tbl_phieunhap where id=" & Val(Me.txtID.Text)
                    Dim rs1 As SqlClient.SqlDataReader = cn.ExeCuteReader(so)
                    ' A missing row for this ID is reported as "not found" and stops the edit.
                    If rs1.Read Then
                        ' duyetsua 0 means no edit request was sent and 2 means approval is
                        ' pending. Any other value lets the edit continue.
                        If rs1.GetValue(0) = 0 Then
                            rs1.Close()
                            MsgBox("Phiếu nhập chưa gửi yêu cầu sửa")
                            Exit Sub
                        End If
                        If rs1.GetValue(0) = 2 Then
                            rs1.Close()
                            MsgBox("Phiếu nhập đang chờ duyệt sửa")
                            Exit Sub
                        End If
                        rs1.Close()
                    Else
                        rs1.Close()
                        MsgBox("Không tìm thấy phiếu nhập có ID [" & Me.txtID.Text & "], số phiếu [" & Me.txtSoPhieu.Text & "]")
                        Exit Sub
                    End If
                End If
                'Truong hop chi cho phep thanh vien sua phieu cua minh lap
                so = "select manv from tbl_phieunhap where manv <> N'" & Replace(manvdn, "'", "''") & "' and id=" & Val(Me.txtID.Text)
                ' manvdn has its single quotes doubled so it fits inside the N'' literal. A row
                ' comes back only when the note's manv differs from the logged-in employee.
                Dim rs2 As SqlClient.SqlDataReader = cn.ExeCuteReader(so)
                If rs2.Read Then
                    MsgBox("Không được sửa phiếu nhập của nhân viên khác lập")
                    rs2.Close()
                    Exit Sub
                End If
                rs2.Close()
            End If
        End If
        ' The old total is the summary of column index 7 in GridView2. Numbers in the snapshot
        ' have commas replaced by dots, so "1500,5" is written as "1500.5".
        Dim tien As Double = CDbl(GridView2.Columns(7).SummaryItem.SummaryValue)
        strcapnhatcu = "Số phiếu: " & txtSoPhieu.Text & "; Ngày lập: " & dNgayLap.Text & "; Nhân viên lập: " & cn.Laytendangnhap(manvlap) & "; Người bán: " & txtNguoiBan.Text & "; Nhà CC: " & txtTenNCC.Text & "; HTTT: " & cobHTTT.Text & "; Tổng tiền: " & Replace(tien, ",", ".") & "; Tháng: " & dNgayLap.DateTime.Month & "; Năm: " & dNgayLap.DateTime.Year & "; Ghi chú: " & txtGhichu.Text & ": VAT: " & Val(cobVat.Text) & "; Tiền vat: " & Replace(txtTienVat.EditValue, ",", ".") & "; Tiền có VAT: " & Replace(txtTongtien.EditValue, ",", ".") & "; Mã nhân viên Sell: " & txtMaNV.Text & " ["
        ' Each detail row is appended as " -Mã hàng: …" inside the square bracket opened above.
        ' The variable tien is reused for each row's line total.
        For i As Integer = 0 To GridView2.RowCount - 1
            Dim mact As String = GridView2.GetRowCellValue(i, "Mã MH")
            Dim dvtt As String = GridView2.GetRowCellValue(i, "ĐVT")
            Dim Sol As String = GridView2.GetRowCellValue(i, "Số lô")
            Dim handd As String = GridView2.GetRowCellValue(i, "Hạn dùng")
            Dim dgt As Double = GridView2.GetRowCellValue(i, "Đơn giá")
            Dim slt As Double = GridView2.GetRowCellValue(i, "SL")
            tien = GridView2.GetRowCellValue(i, "Thành tiền")
            Dim km As Integer = Val(GridView2.GetRowCellValue(i, "KM"))

            strcapnhatcu = strcapnhatcu & " -Mã hàng: " & mact & "; Số lô: " & Sol & "; Hạn dùng: " & handd & "; Số lương: " & slt & "; Đơn giá: " & dgt & "; Thành tiền: " & tien & "; KM: " & km
        Next
        strcapnhatcu = strcapnhatcu & "]"

        ' moi = False with sua = True marks an edit rather than a new note. Header and detail
        ' controls are enabled, and the GridView2 column filter is cleared.
        moi = False
        sua = True
        MoTextP(True)
        MoTextCT(True)
        MoButtonP(False, True, True, False, False, False)
        MoButtonCT(True, False, False)
        GridView2.Columns.View.ClearColumnsFilter()
        txtSoPhieu.Focus()

    End Sub
    ''' <summary>
    ''' Returns "" when no line of the note is short in stock for month thang and year nam.
    ''' Otherwise it returns a message naming the first item whose summed closing stock in
    ''' tbl_tonkho is below the quantity received on this note.
    ''' </summary>
    Private Function KiemTraAmKho(ByVal idp As Integer, ByVal thang As Integer, ByVal nam As Integer) As String
        Dim msg As String = ""
        Dim iC As Integer
        Dim lenh As String
        Dim cn As New ClsDuLieu
        Dim cmd As SqlClient.SqlCommand
        Dim conn As SqlClient.SqlConnection
        Dim da As SqlClient.SqlDataAdapter
        Dim dt As DataTable
        Dim dv As DataView
        Dim rs As SqlClient.SqlDataReader
        ' With ts_tinhgiabinhquan = 1, lines are grouped by item, lot and expiry only. Otherwise
        ' unit price and VAT are also grouped, and stock is matched by price.
        If ts_tinhgiabinhquan = 1 Then
            lenh = "SELECT dbo.tbl_ctpnhap.mamh, SUM(dbo.tbl_ctpnhap.sl) AS SL, dbo.tbl_ctpnhap.id, dbo.tbl_phieunhap.thang, dbo.tbl_phieunhap.nam, dbo.tbl_ctpnhap.solo, dbo.tbl_ctpnhap.handung " & _
                "FROM dbo.tbl_ctpnhap INNER JOIN " & _
                      "dbo.tbl_phieunhap ON dbo.tbl_ctpnhap.id = dbo.tbl_phieunhap.id " & _
                "GROUP BY dbo.tbl_ctpnhap.mamh, dbo.tbl_ctpnhap.id, dbo.tbl_phieunhap.thang, dbo.tbl_phieunhap.nam, dbo.tbl_ctpnhap.solo, dbo.tbl_ctpnhap.handung " & _
                "HAVING (dbo.tbl_ctpnhap.id = " & idp & ") AND (dbo.tbl_phieunhap.thang = " & thang & ") AND (dbo.tbl_phieunhap.nam = " & nam & ")"
            da = New SqlClient.SqlDataAdapter(lenh, connectstring)
            dt = New DataTable("tbl_chitietphieunhap")
            da.Fill(dt)
            dv = New DataView(dt)
            conn = cn.GetConnect
            Try
            conn.Open()
            For iC = 0 To dt.Rows.Count - 1
                ' The item, lot and expiry are bound as parameters, while month and year are
                ' inlined integers. Only the first returned group is read.
                lenh = "SELECT id, mamh, solo, handung, SUM(toncuoi) AS SL, thang, nam FROM dbo.tbl_tonkho GROUP BY id, mamh, solo, handung, thang, nam HAVING (mamh = @mamh) AND (solo = @solo) AND (handung = @handung) AND (thang = " & thang & ") AND (nam = " & nam & ")"
                cmd = New SqlClient.SqlCommand(lenh, conn)
                cmd.Parameters.AddWithValue("@mamh", dt.Rows(iC).Item(0))
                cmd.Parameters.AddWithValue("@solo", dt.Rows(iC).Item(5))
                cmd.Parameters.AddWithValue("@handung", dt.Rows(iC).Item(6))
                rs = cmd.ExecuteReader
                If rs.Read Then
                    ' Example: 10 units received against 6 in closing stock gives 6 - 10 = -4, so
                    ' part of the received stock has already gone out and the loop stops with the
                    ' message. A line with no matching stock row is skipped.
                    If rs.GetValue(4) - dt.Rows(iC).Item(1) < 0 Then
                        msg = "Mặt hàng có mã số: " & rs.GetString(1) & " đã được xuất, không cho phép xoá/sửa"
                        cmd.Dispose()
                        rs.Close()
                        Exit For
                    End If
                    cmd.Dispose()
                    rs.Close()
                Else
                    cmd.Dispose()
                    rs.Close()
                End If
            Next
            Finally
                ' Closes a reader left open by an exception and releases the connection on every
                ' path.
                If rs IsNot Nothing AndAlso Not rs.IsClosed Then rs.Close()
                conn.Dispose()
            End Try
        Else
            lenh = "SELECT ct.mamh, SUM(ct.sl) AS SL, ct.dg, pn.vat, ct.id, pn.thang, pn.nam, ct.solo, ct.handung " & _
                "FROM dbo.tbl_ctpnhap AS ct INNER JOIN dbo.tbl_phieunhap AS pn ON ct.id = pn.id " & _
                "GROUP BY ct.mamh, ct.dg, pn.vat, ct.id, pn.thang, pn.nam, ct.solo, ct.handung " & _
                "HAVING (ct.id = " & idp & ") AND (pn.thang = " & thang & ") AND (pn.nam = " & nam & ")"
            da = New SqlClient.SqlDataAdapter(lenh, connectstring)
            dt = New DataTable("tbl_chitietphieunhap")
            da.Fill(dt)
            dv = New DataView(dt)
            conn = cn.GetConnect
            Try
            conn.Open()
            For iC = 0 To dt.Rows.Count - 1
                ' Stock rows are matched on the price including VAT, dg + dg * vat / 100. For
                ' example, 100 at 10% gives 110. A comma decimal separator is replaced by a dot so
                ' the number is valid SQL.
                lenh = "SELECT id, mamh, solo, handung, SUM(toncuoi) AS SL, thang, nam FROM dbo.tbl_tonkho where (dongia = " & Replace(dt.Rows(iC).Item(2) + dt.Rows(iC).Item(2) * (dt.Rows(iC).Item(3) / 100), ",", ".") & ") GROUP BY id, mamh, solo, handung, thang, nam HAVING (mamh = @mamh) AND (solo = @solo) AND (handung = @handung) AND (thang = " & thang & ") AND (nam = " & nam & ")"
                cmd = New SqlClient.SqlCommand(lenh, conn)
                cmd.Parameters.AddWithValue("@mamh", dt.Rows(iC).Item(0))
                cmd.Parameters.AddWithValue("@solo", dt.Rows(iC).Item(7))
                cmd.Parameters.AddWithValue("@handung", dt.Rows(iC).Item(8))
                rs = cmd.ExecuteReader
                If rs.Read Then
                    If rs.GetValue(4) - dt.Rows(iC).Item(1) < 0 Then
                        msg = "Mặt hàng có mã số: " & rs.GetString(1) & " đã được xuất, không cho phép xoá/sửa"
                        cmd.Dispose()
                        rs.Close()
                        Exit For
                    End If
                    cmd.Dispose()
                    rs.Close()
                Else
                    cmd.Dispose()
                    rs.Close()
                End If
            Next
            Finally
                If rs IsNot Nothing AndAlso Not rs.IsClosed Then rs.Close()
                conn.Dispose()
            End Try
        End If
        Return msg
    End Function
    ''' <summary>
    ''' Shows 1-based row numbers in the indicator column. Rows with negative handles keep their
    ''' default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim rowHandle As Integer = e.RowHandle
        If rowHandle >= 0 Then
            rowHandle += 1
            e.Info.DisplayText = rowHandle.ToString()
        End If
    End Sub
    ''' <summary>
    ''' Numbers the GridView2 rows the same way, so handle 0 displays as 1.
    ''' </summary>
    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim rowHandle As Integer = e.RowHandle
        If rowHandle >= 0 Then
            rowHandle += 1
            e.Info.DisplayText = rowHandle.ToString()
        End If
    End Sub
End Class
