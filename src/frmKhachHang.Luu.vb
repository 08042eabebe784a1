' Handles saving, cancelling, deleting and editing customer records from a form whose text boxes
' mirror one row of GridView1, and numbers that grid's rows. The form-level flags moi and sua
' choose between insert and update on save. The row index indext ties the text boxes to a grid
' row, so cancel, delete and the empty-key guards can reload the boxes from it. Every insert,
' update or delete also writes a row to tbl_nhatky, pairing the strcapnhatcu snapshot taken before
' the change with strcapnhatmoi taken after. Every SQL statement is built by string concatenation,
' with each text value first passed through ChuoiSql.
Imports System.Data.SqlClient

Partial Public Class frmKhachHang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles every single quote so a value can sit inside a quoted SQL literal without ending it
    ''' early. For example, O'Neil becomes O''Neil, which the database reads back as O'Neil. It does
    ''' nothing else to the text.
    ''' </summary>
    Private Function ChuoiSql(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function

    ''' <summary>
    ''' Saves the form in one of two ways, chosen by the moi or sua flag. For each, it checks in
    ''' order for a duplicate tax code, then a duplicate phone number, then a second default
    ''' customer. The first check that fails shows a message, focuses the offending control and
    ''' returns before any write.
    ''' </summary>
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        ' TextRong decides whether the form may be saved. When it returns True nothing is checked
        ' or written.
        If TextRong() = True Then
            Exit Sub
        End If
        Dim kn As New ClsDuLieu
        Dim macdinh As Integer
        Dim str As String
        ' The checkbox becomes 0 or 1, because the value is concatenated straight into the SQL
        ' text as a number.
        If chkMacDinh.Checked = True Then
            macdinh = 1
        Else
            macdinh = 0
        End If
        ' The after-change snapshot is built before validation. If a check returns early, this
        ' value is still overwritten by the next save attempt.
        strcapnhatmoi = "Mã KH: " & txtMaKH.Text & "; Tên KH: " & txtTenKH.Text & "; Địa chỉ: " & txtDiaChi.Text & "; Điện thoại: " & txtDienThoai.Text & "; Fax: " & txtFax.Text & "; Mail: " & txtMail.Text & "; Mã số thuế: " & txtMST.Text & "; Số TK: " & txtSoTK.Text & "; Chủ TK: " & txtChuTK.Text & "; Ngân hàng: " & txtNganHang.Text & "; Mặc định: " & chkMacDinh.CheckState
        If moi = True Then
            ' An empty tax code or phone number skips its duplicate check, so several customers
            ' may leave these fields blank.
            If txtMST.Text <> "" Then
                str = "select makh from tbl_khachhang where mst=N'" & ChuoiSql(txtMST.Text) & "'"
                Dim myda As SqlDataReader = kn.ExeCuteReader(str)
                ' Only the existence of a row matters. The reader is closed on both branches so
                ' that ClsDuLieu can run the next statement.
                If (myda.Read = True) Then
                    myda.Close()
                    MsgBox("Khách hàng trùng mã số thuế")
                    txtMST.Focus()
                    Return
                Else
                    myda.Close()
                End If
            End If
            If txtDienThoai.Text <> "" Then
                str = "select makh from tbl_khachhang where dienthoai=N'" & ChuoiSql(txtDienThoai.Text) & "'"
                Dim myda As SqlDataReader = kn.ExeCuteReader(str)
                If (myda.Read = True) Then
                    myda.Close()
                    MsgBox("Khách hàng trùng điện thoại")
                    txtDienThoai.Focus()
                    Return
                Else
                    myda.Close()
                End If
            End If
            ' At most one customer may carry macdinh=1. A new default is refused while any other
            ' default exists, rather than the old one being cleared.
            If macdinh = 1 Then
                str = "select makh from tbl_khachhang where macdinh=1"
                Dim myda As SqlDataReader = kn.ExeCuteReader(str)
                If (myda.Read = True) Then
                    myda.Close()
                    MsgBox("Trong danh mục khách hàng có mặc định rồi, không thể mặc định cùng lúc 2 khách hàng")
                    chkMacDinh.Focus()
                    Return
                Else
                    myda.Close()
                End If
            End If
            ' The values are positional, so their order must match the table's column order: makh,
            ' tenkh, diachi, dienthoai, fax, email, mst, stk, chutk, nganhang, macdinh. Fax and
            ' account number are written without the N prefix, unlike the other text fields.
            str = "insert into tbl_khachhang values(N'" & ChuoiSql(txtMaKH.Text) & "',N'" & ChuoiSql(txtTenKH.Text) & "',N'" & ChuoiSql(txtDiaChi.Text) & "',N'" & ChuoiSql(txtDienThoai.Text) & "','" _
                    & ChuoiSql(txtFax.Text) & "',N'" & ChuoiSql(txtMail.Text) & "',N'" & ChuoiSql(txtMST.Text) & "','" & ChuoiSql(txtSoTK.Text) & "',N'" _
                    & ChuoiSql(txtChuTK.Text) & "',N'" & ChuoiSql(txtNganHang.Text) & "'," & macdinh & ")"
            kn.ExeCuteNonquery(str)
            ' Sets which grid row counts as current after the reload. When ts_kieusort equals the
            ' literal here, indext is 0. Otherwise it is the row count before reload; with 7 rows
            ' it is 7, the position just past the old last row.
            If ts_kieusort = "Giảm dần" Then
                indext = 0
            Else
                indext = GridView1.RowCount
            End If
            ' The log for an insert still carries strcapnhatcu, which holds whatever snapshot was
            ' taken last.
            str = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & ChuoiSql(taikhoan) & "',N'Thêm mới khách hàng',N'" & ChuoiSql(strcapnhatcu) & "',N'" & ChuoiSql(strcapnhatmoi) & "')"
            kn.ExeCuteNonquery(str)
            LoadKhachHang()
            MsgBox("Lưu thành công")
            MoText(False)
            MoButton(True, False, False, True, True, True)
            cmdImport.Enabled = True
            ' moi is cleared before the sua check below, so one click never runs both the insert
            ' and the update branch.
            moi = False
            cmdMoi.Focus()
        End If

        If sua = True Then
            If txtMST.Text <> "" Then
                ' Each check excludes the customer's own key with makh<>. Without that, keeping an
                ' unchanged tax code, phone or default flag would match the row itself and block
                ' the save.
                str = "select makh from tbl_khachhang where makh<>N'" & ChuoiSql(txtMaKH.Text) & "' and mst=N'" & ChuoiSql(txtMST.Text) & "'"
                Dim myda As SqlDataReader = kn.ExeCuteReader(str)
                If (myda.Read = True) Then
                    myda.Close()
                    MsgBox("Khách hàng trùng mã số thuế")
                    txtMST.Focus()
                    Return
                Else
                    myda.Close()
                End If
            End If
            If txtDienThoai.Text <> "" Then
                str = "select makh from tbl_khachhang where makh<>N'" & ChuoiSql(txtMaKH.Text) & "' and dienthoai=N'" & ChuoiSql(txtDienThoai.Text) & "'"
                Dim myda As SqlDataReader = kn.ExeCuteReader(str)
                If (myda.Read = True) Then
                    myda.Close()
                    MsgBox("Khách hàng trùng số điện thoại")
                    txtDienThoai.Focus()
                    Return
                Else
                    myda.Close()
                End If
            End If
            If macdinh = 1 Then
                str = "select makh from tbl_khachhang where makh<>N'" & ChuoiSql(txtMaKH.Text) & "' and macdinh=1"
                Dim myda As SqlDataReader = kn.ExeCuteReader(str)
                If (myda.Read = True) Then
                    myda.Close()
                    MsgBox("Trong danh mục khách hàng có mặc định rồi, không thể mặc định cùng lúc 2 khách hàng")
                    chkMacDinh.Focus()
                    Return
                Else
                    myda.Close()
                End If
            End If
            ' The key makh is only used in the where clause. cmdSua disables txtMaKH, so the
            ' edited row keeps its key.
            str = "update tbl_khachhang set tenkh=N'" & ChuoiSql(txtTenKH.Text) & "',diachi=N'" & ChuoiSql(txtDiaChi.Text) & "',dienthoai=N'" & ChuoiSql(txtDienThoai.Text) _
                    & "',fax='" & ChuoiSql(txtFax.Text) & "',email=N'" & ChuoiSql(txtMail.Text) & "',mst=N'" & ChuoiSql(txtMST.Text) & "',stk='" & ChuoiSql(txtSoTK.Text) & "',chutk=N'" _
                    & ChuoiSql(txtChuTK.Text) & "',nganhang=N'" & ChuoiSql(txtNganHang.Text) & "', macdinh=" & macdinh & " where makh=N'" & ChuoiSql(txtMaKH.Text) & "'"
            kn.ExeCuteNonquery(str)
            str = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & ChuoiSql(taikhoan) & "',N'Cập nhật thông tin khách hàng',N'" & ChuoiSql(strcapnhatcu) & "',N'" & ChuoiSql(strcapnhatmoi) & "')"
            kn.ExeCuteNonquery(str)
            LoadKhachHang()
            MsgBox("Sửa thành công")
            MoText(False)
            MoButton(True, False, False, True, True, True)
            cmdImport.Enabled = True
            sua = False
            cmdMoi.Focus()
        End If
        ' Refreshes the before-change snapshot from the boxes as they now stand. After a
        ' successful save, the next edit or delete then logs the saved values as the old state. An
        ' early Return above skips this line.
        strcapnhatcu = "Mã KH: " & txtMaKH.Text & "; Tên KH: " & txtTenKH.Text & "; Địa chỉ: " & txtDiaChi.Text & "; Điện thoại: " & txtDienThoai.Text & "; Fax: " & txtFax.Text & "; Mail: " & txtMail.Text & "; Mã số thuế: " & txtMST.Text & "; Số TK: " & txtSoTK.Text & "; Chủ TK: " & txtChuTK.Text & "; Ngân hàng: " & txtNganHang.Text & "; Mặc định: " & chkMacDinh.CheckState
    End Sub

    ''' <summary>
    ''' Cancels an insert or edit and reloads the text boxes from grid row indext. During an insert,
    ''' if indext is negative, row 0 is focused and shown instead. If the grid is empty the boxes
    ''' are cleared, and a different MoButton pattern is used.
    ''' </summary>
    Private Sub cmdBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoQua.Click
        MoText(False)
        If moi = True Then
            If GridView1.RowCount > 0 Then
                If indext >= 0 Then
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã số")
                    txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
                    txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                    txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
                    txtFax.Text = GridView1.GetRowCellValue(indext, "Fax")
                    txtMail.Text = GridView1.GetRowCellValue(indext, "Mail")
                    txtMST.Text = GridView1.GetRowCellValue(indext, "Mã số thuế")
                    txtSoTK.Text = GridView1.GetRowCellValue(indext, "Số tài khoản")
                    txtChuTK.Text = GridView1.GetRowCellValue(indext, "Chủ tài khoản")
                    txtNganHang.Text = GridView1.GetRowCellValue(indext, "Ngân hàng")
                    chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
                    MoButton(True, False, False, True, True, True)
                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã số")
                    txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
                    txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                    txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
                    txtFax.Text = GridView1.GetRowCellValue(indext, "Fax")
                    txtMail.Text = GridView1.GetRowCellValue(indext, "Mail")
                    txtMST.Text = GridView1.GetRowCellValue(indext, "Mã số thuế")
                    txtSoTK.Text = GridView1.GetRowCellValue(indext, "Số tài khoản")
                    txtChuTK.Text = GridView1.GetRowCellValue(indext, "Chủ tài khoản")
                    txtNganHang.Text = GridView1.GetRowCellValue(indext, "Ngân hàng")
                    chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
                    MoButton(True, False, False, True, True, True)
                End If
            Else
                XoaText()
                MoButton(True, False, False, False, False, True)
            End If
            cmdImport.Enabled = True
            moi = False
        Else
            ' The edit branch reads row indext without checking the row count. It relies on cmdSua
            ' having run only with a selected customer.
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã số")
            txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
            txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
            txtFax.Text = GridView1.GetRowCellValue(indext, "Fax")
            txtMail.Text = GridView1.GetRowCellValue(indext, "Mail")
            txtMST.Text = GridView1.GetRowCellValue(indext, "Mã số thuế")
            txtSoTK.Text = GridView1.GetRowCellValue(indext, "Số tài khoản")
            txtChuTK.Text = GridView1.GetRowCellValue(indext, "Chủ tài khoản")
            txtNganHang.Text = GridView1.GetRowCellValue(indext, "Ngân hàng")
            chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
            MoButton(True, False, False, True, True, True)
            cmdImport.Enabled = True
            sua = False
        End If
    End Sub

    ''' <summary>
    ''' Deletes the customer in the text boxes. It refuses to delete when the key is empty, when the
    ''' customer is used elsewhere, or when the user does not confirm.
    ''' </summary>
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        ' With no key, the handler selects and shows row 0 and then returns. The user must click
        ' again to delete that row.
        If txtMaKH.Text = "" Then
            MsgBox("Chưa chọn khách hàng")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã số")
                txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
                txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
                txtFax.Text = GridView1.GetRowCellValue(indext, "Fax")
                txtMail.Text = GridView1.GetRowCellValue(indext, "Mail")
                txtMST.Text = GridView1.GetRowCellValue(indext, "Mã số thuế")
                txtSoTK.Text = GridView1.GetRowCellValue(indext, "Số tài khoản")
                txtChuTK.Text = GridView1.GetRowCellValue(indext, "Chủ tài khoản")
                txtNganHang.Text = GridView1.GetRowCellValue(indext, "Ngân hàng")
                chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
                MoButton(True, False, False, True, True, True)
            End If
            Return
        End If
        Dim kn As New ClsDuLieu
        Dim str As String
        ' Returns a row only if the customer exists in tbl_khachhang and its key appears in any of
        ' tbl_phieuxuat, tbl_hoadonxuat, tbl_congnoban, tbl_baogia or tbl_phieunhaptra. One match
        ' anywhere blocks the delete.
        str = "select makh from tbl_khachhang as kh where makh in (select makh from tbl_phieuxuat where makh=N'" & ChuoiSql(txtMaKH.Text) & "') or makh in (select makh from tbl_hoadonxuat where makh=N'" & ChuoiSql(txtMaKH.Text) & "') or makh in (select makh from tbl_congnoban where makh=N'" & ChuoiSql(txtMaKH.Text) & "') or makh in (select makh from tbl_baogia where makh=N'" & ChuoiSql(txtMaKH.Text) & "') or makh in (select makh from tbl_phieunhaptra where makh=N'" & ChuoiSql(txtMaKH.Text) & "')"
        Dim myda As SqlDataReader = kn.ExeCuteReader(str)
        If (myda.Read = True) Then
            MsgBox("Khách hàng cấp đã sử dụng trong phiếu xuất hoặc hoá đơn xuất hoặc công nợ bán hàng, không thể xóa")
            myda.Close()
            Exit Sub
        End If
        myda.Close()
        If MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa khách hàng này không?", MsgBoxStyle.YesNo) Then
            Dim kn1 As New ClsDuLieu
            Dim str1 As String
            ' For a delete, the after-change snapshot is empty and the before-change snapshot is
            ' the record being removed.
            strcapnhatmoi = ""
            strcapnhatcu = "Mã KH: " & txtMaKH.Text & "; Tên KH: " & txtTenKH.Text & "; Địa chỉ: " & txtDiaChi.Text & "; Điện thoại: " & txtDienThoai.Text & "; Fax: " & txtFax.Text & "; Mail: " & txtMail.Text & "; Mã số thuế: " & txtMST.Text & "; Số TK: " & txtSoTK.Text & "; Chủ TK: " & txtChuTK.Text & "; Ngân hàng: " & txtNganHang.Text & "; Mặc định: " & chkMacDinh.CheckState
            ' The log row is written before the delete statement runs.
            str1 = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & ChuoiSql(taikhoan) & "',N'Xóa nhà cung cấp',N'" & ChuoiSql(strcapnhatcu) & "',N'" & ChuoiSql(strcapnhatmoi) & "')"
            kn1.ExeCuteNonquery(str1)
            str1 = "delete from tbl_khachhang where makh=N'" & ChuoiSql(txtMaKH.Text) & "'"
            kn1.ExeCuteNonquery(str1)
            ' Removes the row from the grid directly instead of reloading from the database, so
            ' the rows below shift up by one.
            GridView1.DeleteRow(indext)
            GridView1.UpdateCurrentRow()
            If GridView1.RowCount > 0 Then
                ' Keeps indext in range after the removal. With 5 rows and indext 4, the count
                ' drops to 4, so indext becomes 3, the new last row. Deleting an earlier row
                ' leaves indext on the row that moved into its place.
                If indext >= GridView1.RowCount Then
                    indext = indext - 1
                End If
                txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã số")
                txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
                txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
                txtFax.Text = GridView1.GetRowCellValue(indext, "Fax")
                txtMail.Text = GridView1.GetRowCellValue(indext, "Mail")
                txtMST.Text = GridView1.GetRowCellValue(indext, "Mã số thuế")
                txtSoTK.Text = GridView1.GetRowCellValue(indext, "Số tài khoản")
                txtChuTK.Text = GridView1.GetRowCellValue(indext, "Chủ tài khoản")
                txtNganHang.Text = GridView1.GetRowCellValue(indext, "Ngân hàng")
                chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
                MoButton(True, False, False, True, True, True)
            Else
                XoaText()
                MoButton(True, False, False, False, False, False)
            End If
            cmdMoi.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Switches the form into edit mode for the customer shown. It unlocks the text boxes except
    ''' the key and sets sua, so the next save runs the update branch.
    ''' </summary>
    Private Sub cmdSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSua.Click
        ' Same guard as in cmdXoa. This branch also refreshes strcapnhatcu from row 0, so a later
        ' update logs that row's values as the old state.
        If txtMaKH.Text = "" Then
            MsgBox("Chưa chọn khách hàng")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã số")
                txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
                txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
                txtFax.Text = GridView1.GetRowCellValue(indext, "Fax")
                txtMail.Text = GridView1.GetRowCellValue(indext, "Mail")
                txtMST.Text = GridView1.GetRowCellValue(indext, "Mã số thuế")
                txtSoTK.Text = GridView1.GetRowCellValue(indext, "Số tài khoản")
                txtChuTK.Text = GridView1.GetRowCellValue(indext, "Chủ tài khoản")
                txtNganHang.Text = GridView1.GetRowCellValue(indext, "Ngân hàng")
                chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
                strcapnhatcu = "Mã KH: " & txtMaKH.Text & "; Tên KH: " & txtTenKH.Text & "; Địa chỉ: " & txtDiaChi.Text & "; Điện thoại: " & txtDienThoai.Text & "; Fax: " & txtFax.Text & "; Mail: " & txtMail.Text & "; Mã số thuế: " & txtMST.Text & "; Số TK: " & txtSoTK.Text & "; Chủ TK: " & txtChuTK.Text & "; Ngân hàng: " & txtNganHang.Text & "; Mặc định: " & chkMacDinh.CheckState
                MoButton(True, False, False, True, True, True)
            End If
            Return
        End If
        MoText(True)
        txtMaKH.Enabled = False
        MoButton(False, True, True, False, False, False)
        cmdImport.Enabled = False
        txtTenKH.Focus()
        moi = False
        sua = True
    End Sub

    ''' <summary>
    ''' A filter change alters which rows are visible, so indext may no longer point at the shown
    ''' customer. The boxes are cleared and the buttons reset instead.
    ''' </summary>
    Private Sub GridView1_ColumnFilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.ColumnFilterChanged
        MoButton(True, False, False, False, False, False)
        XoaText()
    End Sub

    ''' <summary>
    ''' Writes a 1-based row number into each row indicator, so row handle 0 shows 1. Negative
    ''' handles, which DevExpress uses for rows that are not data rows such as group rows, keep
    ''' their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim s As Integer = e.RowHandle
        If s >= 0 Then
            s = s + 1
            e.Info.DisplayText = s.ToString
        End If
    End Sub

End Class
