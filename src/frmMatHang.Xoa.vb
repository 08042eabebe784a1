' Handles the delete and edit buttons, the grid and the first fields of the item entry form.
' Clicking or pressing a key on a grid row copies that row's cells into the text boxes and stores
' its row handle in the shared indext, which the delete handler then uses to remove the row from
' the grid. Delete first checks the item code against six detail tables, writes an entry to
' tbl_nhatky and then deletes. Enter moves focus forward through the fields and Left at the caret
' start moves back. The type code field looks up its name in tbl_loaihang, using maloaicu and
' cochon to avoid repeating the lookup.
Imports DevExpress.Data
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports System.Data.SqlClient

Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors
Imports System.Text
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraBars.Internal

Partial Public Class frmMatHang
    Inherits System.Windows.Forms.Form

    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        ' With no item loaded, the handler shows a message and, if the grid has rows, loads the
        ' first row (handle 0) into the fields instead of deleting anything. The user must click
        ' again to delete.
        If txtMaMH.Text = "" Then
            MsgBox("Chưa chọn mặt hàng")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtMaMH.Text = GridView1.GetRowCellValue(indext, "Mã MH")
                txtTenMH.Text = GridView1.GetRowCellValue(indext, "Tên mặt hàng")
                txtHoatChat.Text = GridView1.GetRowCellValue(indext, "Hoạt chất")
                txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
                txtGiaMuaVao.EditValue = GridView1.GetRowCellValue(indext, "Giá mua vào")
                txtGiaBanRa.EditValue = GridView1.GetRowCellValue(indext, "Giá bán ra")
                gialuukho = GridView1.GetRowCellValue(indext, "Giá lưu kho")
                txtBH.Text = GridView1.GetRowCellValue(indext, "BH (Tháng)")
                txtSLCB.Text = GridView1.GetRowCellValue(indext, "SLCB")
                txtSNCB.Text = GridView1.GetRowCellValue(indext, "SNCB")
                txtMaLoai.Text = GridView1.GetRowCellValue(indext, "Mã loại")
                txtMaNSX.Text = GridView1.GetRowCellValue(indext, "Mã nhà SX")
                txtMaNuocSX.Text = GridView1.GetRowCellValue(indext, "Mã nước SX")
                ' The ID column is read only when either setting equals 1; otherwise idchon is
                ' reset to 0 so no stale ID from an earlier row remains.
                If ts_trukhohang = 1 Or ts_trukhohd = 1 Then
                    idchon = GridView1.GetRowCellValue(indext, "ID")
                Else
                    idchon = 0
                End If
                MoButton(True, False, False, True, True, True)
            End If
        Else
            Dim cn As New ClsDuLieu
            Dim sql, capnhat As String
            ' Single quotes are doubled so the code stays a valid SQL string literal. The doubled
            ' value is reused below in the delete statement and the log text.
            Dim mamh As String = Replace(txtMaMH.Text, "'", "''")
            ' Any returned row means the code appears in at least one of the six detail tables
            ' (import and export invoices and slips, electronic invoices, quotations). Only a code
            ' with no such references reaches the delete branch.
            sql = "select mamh from tbl_mathang as mh where mamh in (select mamh from tbl_cthdnhap where mamh=N'" & mamh & "') or mamh in (select mamh from tbl_ctpnhap  where mamh=N'" & mamh & "') or mamh in (select mamh from tbl_cthdxuat where mamh=N'" & mamh & "') or mamh in (select mamh from tbl_ctpxuat where mamh=N'" & mamh & "') or mamh in (select mamh from tbl_cthddientu where mamh=N'" & mamh & "') or mamh in (select mamh from tbl_ctbaogia where mamh=N'" & mamh & "')"
            Dim Check_tk As SqlDataReader = cn.ExeCuteReader(sql)
            ' The reader is closed on both branches before anything else runs, so no second
            ' command waits behind an open reader.
            If Check_tk.Read() = True Then
                MsgBox("Mặt hàng đã sử dụng trong các trường hợp sau: Hoá đơn nhập, hoá đơn xuất, phiếu nhập, phiếu xuất, không thể xóa")
                Check_tk.Close()
            Else
                Check_tk.Close()
                Dim tb As New MsgBoxResult
                tb = MsgBox("Bạn có chắc xóa mặt hàng này không?", MsgBoxStyle.YesNo)
                If MsgBoxResult.Yes = tb Then
                    Dim cnn As New ClsDuLieu
                    ' Snapshot of the item as shown in the fields. Every text part has its quotes
                    ' doubled because the whole string is embedded in the insert below; numeric
                    ' parts go through Val, so an empty or non-numeric field logs as 0.
                    strcapnhatcu = "Mã MH: " & mamh & "; Tên mh: " & Replace(txtTenMH.Text, "'", "''") & "; Hoạt chất: " & Replace(txtHoatChat.Text, "'", "''") & "; ĐVT: " & Replace(txtDVT.Text, "'", "''") & "; Giá mua: " & Val(txtGiaMuaVao.EditValue) & "; Giá bán: " & Val(txtGiaBanRa.EditValue) & "; BH: " & Val(txtBH.EditValue) & "; SL cảnh báo kho: " & Val(txtSLCB.EditValue) & ": số ngày cảnh báo hạn dùng: " & Val(txtSNCB.EditValue) & "; Nhà SX: " & Replace(txtTenNSX.Text, "'", "''") & "; Loại: " & Replace(txtTenLoai.Text, "'", "''") & "; Nước SX:  " & Replace(txtTenNuocSX.Text, "'", "''")
                    strcapnhatmoi = ""
                    ' The log row holds the action time, the account, the action name, the old
                    ' values and an empty new-value text, and it is written before the delete
                    ' statement runs.
                    capnhat = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Xoá mặt hàng',N'" & strcapnhatcu & "',N'" & strcapnhatmoi & "')"
                    cnn.ExeCuteNonquery(capnhat)
                    sql = "delete from tbl_mathang where mamh=N'" & mamh & "'"
                    cnn.ExeCuteNonquery(sql)
                    ' indext must still be the handle of the loaded row here. Removing it from the
                    ' grid keeps the view in step with the table without reloading.
                    GridView1.DeleteRow(indext)
                    GridView1.UpdateCurrentRow()
                    If GridView1.RowCount > 0 Then
                        ' When the deleted row was the last one, the index steps back. Example:
                        ' with 5 rows and indext 4, deleting leaves 4 rows, 4 >= 4, so indext
                        ' becomes 3. Otherwise the next row moves up into the same position.
                        If indext >= GridView1.RowCount Then
                            indext = indext - 1
                        End If
                        txtMaMH.Text = GridView1.GetRowCellValue(indext, "Mã MH")
                        txtTenMH.Text = GridView1.GetRowCellValue(indext, "Tên mặt hàng")
                        txtHoatChat.Text = GridView1.GetRowCellValue(indext, "Hoạt chất")
                        txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
                        txtGiaMuaVao.EditValue = GridView1.GetRowCellValue(indext, "Giá mua vào")
                        txtGiaBanRa.EditValue = GridView1.GetRowCellValue(indext, "Giá bán ra")
                        gialuukho = GridView1.GetRowCellValue(indext, "Giá lưu kho")
                        txtBH.Text = GridView1.GetRowCellValue(indext, "BH (Tháng)")
                        txtSLCB.Text = GridView1.GetRowCellValue(indext, "SLCB")
                        txtSNCB.Text = GridView1.GetRowCellValue(indext, "SNCB")
                        txtMaLoai.Text = GridView1.GetRowCellValue(indext, "Mã loại")
                        txtMaNSX.Text = GridView1.GetRowCellValue(indext, "Mã nhà SX")
                        txtMaNuocSX.Text = GridView1.GetRowCellValue(indext, "Mã nước SX")
                        If ts_trukhohang = 1 Or ts_trukhohd = 1 Then
                            idchon = GridView1.GetRowCellValue(indext, "ID")
                        Else
                            idchon = 0
                        End If
                        MoButton(True, False, False, True, True, True)
                    Else
                        ' The grid is now empty, so the fields are cleared and MoButton gets all
                        ' False after the first argument.
                        XoaText()
                        MoButton(True, False, False, False, False, False)
                    End If
                    cmdMoi.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub cmdSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSua.Click
        ' Same fallback as delete: with no item loaded, the first grid row is loaded and editing
        ' does not start.
        If txtMaMH.Text = "" Then
            MsgBox("Chưa chọn mặt hàng")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtMaMH.Text = GridView1.GetRowCellValue(indext, "Mã MH")
                txtTenMH.Text = GridView1.GetRowCellValue(indext, "Tên mặt hàng")
                txtHoatChat.Text = GridView1.GetRowCellValue(indext, "Hoạt chất")
                txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
                txtGiaMuaVao.EditValue = GridView1.GetRowCellValue(indext, "Giá mua vào")
                txtGiaBanRa.EditValue = GridView1.GetRowCellValue(indext, "Giá bán ra")
                gialuukho = GridView1.GetRowCellValue(indext, "Giá lưu kho")
                txtBH.Text = GridView1.GetRowCellValue(indext, "BH (Tháng)")
                txtSLCB.Text = GridView1.GetRowCellValue(indext, "SLCB")
                txtSNCB.Text = GridView1.GetRowCellValue(indext, "SNCB")
                txtMaLoai.Text = GridView1.GetRowCellValue(indext, "Mã loại")
                txtMaNSX.Text = GridView1.GetRowCellValue(indext, "Mã nhà SX")
                txtMaNuocSX.Text = GridView1.GetRowCellValue(indext, "Mã nước SX")
                If ts_trukhohang = 1 Or ts_trukhohd = 1 Then
                    idchon = GridView1.GetRowCellValue(indext, "ID")
                Else
                    idchon = 0
                End If
                MoButton(True, False, False, True, True, True)
            End If
        Else
            ' Old values are captured before editing begins, in the same format as the delete log,
            ' and kept in the shared strcapnhatcu.
            strcapnhatcu = "Mã MH: " & Replace(txtMaMH.Text, "'", "''") & "; Tên mh: " & Replace(txtTenMH.Text, "'", "''") & "; Hoạt chất: " & Replace(txtHoatChat.Text, "'", "''") & "; ĐVT: " & Replace(txtDVT.Text, "'", "''") & "; Giá mua: " & Val(txtGiaMuaVao.EditValue) & "; Giá bán: " & Val(txtGiaBanRa.EditValue) & "; BH: " & Val(txtBH.EditValue) & "; SL cảnh báo kho: " & Val(txtSLCB.EditValue) & ": số ngày cảnh báo hạn dùng: " & Val(txtSNCB.EditValue) & "; Nhà SX: " & Replace(txtTenNSX.Text, "'", "''") & "; Loại: " & Replace(txtTenLoai.Text, "'", "''") & "; Nước SX:  " & Replace(txtTenNuocSX.Text, "'", "''")
            MoText(True)
            ' The code field stays locked during an edit because it is the key the item is stored
            ' under.
            txtMaMH.Enabled = False
            MoButton(False, True, True, False, False, False)
            cmdImport.Enabled = False
            txtTenMH.Focus()
            ' moi False and sua True mark an edit session; the grid handlers read sua to decide
            ' whether to re-enable cmdSua and cmdXoa.
            moi = False
            sua = True
        End If
    End Sub


    ''' <summary>
    ''' A filter change can give rows new handles, so the loaded fields and indext may no longer
    ''' match a visible row. The fields are cleared and both mode flags reset.
    ''' </summary>
    Private Sub GridView1_ColumnFilterChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridView1.ColumnFilterChanged
        MoButton(True, False, False, False, False, False)
        XoaText()
        moi = False
        sua = False
    End Sub

    ''' <summary>
    ''' Row handles start at 0, so the indicator shows handle + 1; handle 0 displays "1". Negative
    ''' handles are left with their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim i As Integer = e.RowHandle
        If i >= 0 Then
            i = i + 1
            e.Info.DisplayText = i.ToString()
        End If
    End Sub

    Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        ' The event is ignored unless a data row is focused and cmdMoi is enabled, so fields being
        ' typed while that button is disabled are not overwritten.
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtMaMH.Text = GridView1.GetRowCellValue(indext, "Mã MH")
            txtTenMH.Text = GridView1.GetRowCellValue(indext, "Tên mặt hàng")
            txtHoatChat.Text = GridView1.GetRowCellValue(indext, "Hoạt chất")
            txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
            txtGiaMuaVao.EditValue = GridView1.GetRowCellValue(indext, "Giá mua vào")
            txtGiaBanRa.EditValue = GridView1.GetRowCellValue(indext, "Giá bán ra")
            gialuukho = GridView1.GetRowCellValue(indext, "Giá lưu kho")
            txtBH.Text = GridView1.GetRowCellValue(indext, "BH (Tháng)")
            txtSLCB.Text = GridView1.GetRowCellValue(indext, "SLCB")
            txtSNCB.Text = GridView1.GetRowCellValue(indext, "SNCB")
            txtMaLoai.Text = GridView1.GetRowCellValue(indext, "Mã loại")
            txtMaNSX.Text = GridView1.GetRowCellValue(indext, "Mã nhà SX")
            txtMaNuocSX.Text = GridView1.GetRowCellValue(indext, "Mã nước SX")
            If ts_trukhohang = 1 Or ts_trukhohd = 1 Then
                idchon = GridView1.GetRowCellValue(indext, "ID")
            Else
                idchon = 0
            End If
            ' DV is read only here and in RowClick, not in the fallback loads of the delete and
            ' edit handlers.
            ts_loaidv = GridView1.GetRowCellValue(indext, "DV")
            MoButton(True, False, False, True, True, True)
            ' While an edit is active (sua True), MoButton's settings are left as they are and the
            ' two buttons are not forced on.
            If sua = False Then
                cmdSua.Enabled = True
                cmdXoa.Enabled = True
            End If
        End If
    End Sub

    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        ' Same copy as KeyUp, for mouse clicks; both handlers must be kept in step when columns
        ' change.
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtMaMH.Text = GridView1.GetRowCellValue(indext, "Mã MH")
            txtTenMH.Text = GridView1.GetRowCellValue(indext, "Tên mặt hàng")
            txtHoatChat.Text = GridView1.GetRowCellValue(indext, "Hoạt chất")
            txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
            txtGiaMuaVao.EditValue = GridView1.GetRowCellValue(indext, "Giá mua vào")
            txtGiaBanRa.EditValue = GridView1.GetRowCellValue(indext, "Giá bán ra")
            gialuukho = GridView1.GetRowCellValue(indext, "Giá lưu kho")
            txtBH.Text = GridView1.GetRowCellValue(indext, "BH (Tháng)")
            txtSLCB.Text = GridView1.GetRowCellValue(indext, "SLCB")
            txtSNCB.Text = GridView1.GetRowCellValue(indext, "SNCB")
            txtMaLoai.Text = GridView1.GetRowCellValue(indext, "Mã loại")
            txtMaNSX.Text = GridView1.GetRowCellValue(indext, "Mã nhà SX")
            txtMaNuocSX.Text = GridView1.GetRowCellValue(indext, "Mã nước SX")
            If ts_trukhohang = 1 Or ts_trukhohd = 1 Then
                idchon = GridView1.GetRowCellValue(indext, "ID")
            Else
                idchon = 0
            End If
            ts_loaidv = GridView1.GetRowCellValue(indext, "DV")
            MoButton(True, False, False, True, True, True)
            If sua = False Then
                cmdSua.Enabled = True
                cmdXoa.Enabled = True
            End If
        End If
    End Sub
    Private Sub txtMaMH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaMH.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtTenMH.Select()
        End If
    End Sub

    Private Sub txtTenMH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenMH.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtHoatChat.Select()
        ElseIf e.KeyCode = Keys.Left And txtTenMH.SelectionStart <= 0 Then
            txtMaMH.Select()
        End If
    End Sub

    Private Sub txtHoatChat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHoatChat.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDVT.Select()
        ElseIf e.KeyCode = Keys.Left And txtHoatChat.SelectionStart <= 0 Then
            txtTenMH.Select()
        End If
    End Sub

    Private Sub txtDVT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDVT.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtGiaMuaVao.Select()
        ElseIf e.KeyCode = Keys.Left And txtDVT.SelectionStart <= 0 Then
            txtHoatChat.Select()
        End If
    End Sub

    Private Sub txtGiaMuaVao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGiaMuaVao.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtGiaBanRa.Select()
        ElseIf e.KeyCode = Keys.Left And txtGiaMuaVao.SelectionStart <= 0 Then
            txtDVT.Select()
        End If
    End Sub

    Private Sub txtGiaBanRa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGiaBanRa.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Focus moves into txtMaLoai and raises its Enter event, which records the current
            ' code in maloaicu before any typing.
            txtMaLoai.Focus()
        ElseIf e.KeyCode = Keys.Left And txtGiaBanRa.SelectionStart <= 0 Then
            txtGiaMuaVao.Select()
        End If
    End Sub
    ''' <summary>
    ''' Records the code present on entry and clears cochon. LostFocus compares against both to
    ''' decide whether a lookup is needed.
    ''' </summary>
    Private Sub txtMaLoai_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaLoai.Enter
        maloaicu = txtMaLoai.Text
        cochon = False
    End Sub
    Private Sub txtMaLoai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaLoai.KeyDown
        If e.KeyCode = Keys.Enter Then

            ' An empty code on Enter opens frmLoaiHang as a modal picker; bienchonloai tells it
            ' which form is asking. After it closes, the shared maloaichon and tenloaichon are
            ' copied into the fields.
            If txtMaLoai.Text = "" Then
                bienchonloai = "mathang"
                Dim f2 As New frmLoaiHang
                f2.StartPosition = FormStartPosition.CenterScreen
                f2.ShowDialog()
                txtMaLoai.Text = maloaichon
                txtTenLoai.Text = tenloaichon
                ' The dialog is disposed only after its result has been read from the shared
                ' values.
                f2.Dispose()
            End If
            ' A non-empty code skips the picker; LostFocus on leaving the field validates it.
            txtMaNSX.Focus()
        ElseIf e.KeyCode = Keys.Left And txtMaLoai.SelectionStart <= 0 Then
            txtGiaBanRa.Select()
        End If
    End Sub

    Private Sub txtMaLoai_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaLoai.LostFocus
        ' Because TextChanged clears maloaicu once the text differs from the entry value, any
        ' edited non-empty code is checked here. Example: entering with "A" and typing to "AB"
        ' sets maloaicu to "", and "AB" <> "" triggers the lookup. A field cleared to empty
        ' compares equal to "" and is not checked.
        If txtMaLoai.Text <> maloaicu And cochon = False Then
            Dim cn As New ClsDuLieu
            Dim sql As String = "select maloai, tenloai from tbl_loaihang where maloai=N'" & Replace(txtMaLoai.Text, "'", "''") & "'"
            Dim Check_tk As SqlDataReader = cn.ExeCuteReader(sql)
            ' On a match, the code is rewritten with the stored value and the type name is filled
            ' in. On no match, the user is told and the code is cleared, which also clears the
            ' name through TextChanged.
            If Check_tk.Read() = True Then
                txtMaLoai.Text = Check_tk.GetString(0)
                txtTenLoai.Text = Check_tk.GetString(1)
                Check_tk.Close()
            Else
                Check_tk.Close()
                MsgBox("Không tìm thấy loại có mã số: " & txtMaLoai.Text)
                txtMaLoai.Text = ""
            End If
        End If
    End Sub
    Private Sub txtMaLoai_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaLoai.TextChanged
        ' Once the text departs from the value on entry, maloaicu is emptied, so going back to the
        ' original text still counts as changed for LostFocus.
        If txtMaLoai.Text <> maloaicu Then
            maloaicu = ""
        End If
        ' An empty code always clears the name and skips the lookup.
        If txtMaLoai.Text = "" Then
            txtTenLoai.Text = ""
            Exit Sub
        End If
        ' The name is looked up only while cmdLuu is disabled. This covers text set by a grid
        ' selection or the picker rather than typed during an add or edit; a missing code then
        ' leaves the name unchanged without any message.
        If cmdLuu.Enabled = False Then
            Dim cn As New ClsDuLieu
            Dim sql As String = "select maloai, tenloai from tbl_loaihang where maloai=N'" & Replace(txtMaLoai.Text, "'", "''") & "'"
            Dim Check_tk As SqlDataReader = cn.ExeCuteReader(sql)
            If Check_tk.Read() = True Then
                txtMaLoai.Text = Check_tk.GetString(0)
                txtTenLoai.Text = Check_tk.GetString(1)
                Check_tk.Close()
            Else
                Check_tk.Close()
            End If
        End If
    End Sub


End Class
