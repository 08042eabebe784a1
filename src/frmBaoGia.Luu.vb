Imports System.Data.SqlClient

Partial Public Class frmBaoGia
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the quote shown on screen: in add mode it inserts the header and items, and in edit
    ''' mode it updates the header and replaces the items. Each branch then writes a log entry,
    ''' copies the saved values into the shared mirror fields and calls LoadPhieu to rebind both
    ''' grids.
    ''' </summary>
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        'bien du lieu
        Dim d As ClsDuLieu
        Dim sql, ngay, mahang, serial, dvt, thang As String
        Dim dongia, thanhtien, sl, tongtien As Double
        Dim dtr As SqlDataReader
        Dim ngaythang, ngaysua As String

        With Me
            ' A quote needs filled header fields, checked by TextRongP, and at least one item
            ' line. Either failure stops the save before anything is written.
            If .TextRongP = True Then Exit Sub
            'neu so dong chi tiet lon hon 0
            If .GridView2.RowCount <= 0 Then
                MsgBox("Không có dữ liệu để lưu")
                Exit Sub
            End If
            d = New ClsDuLieu

            'lay ngay va ngay truyen vao database
            If .dNgayLap.DateTime.Day < 10 Then
                ngay = "0" & .dNgayLap.DateTime.Day
            Else
                ngay = .dNgayLap.DateTime.Day
            End If
            If .dNgayLap.DateTime.Month < 10 Then
                thang = "0" & .dNgayLap.DateTime.Month
            Else
                thang = .dNgayLap.DateTime.Month
            End If
            ' The date becomes MM/dd/yyyy, the same layout LoadPhieu uses. For example, day 5 of
            ' month 3 gives "03/05/" plus the year.
            ngay = thang & "/" & ngay & "/" & .dNgayLap.DateTime.Year
            ' The add and edit branches are separate If blocks. cmdMoi_Click sets sua to False, so
            ' only one branch runs per click.
            If moi = True Then 'threm moi
                'kiểm tra ID trùng
                sql = "select id from tbl_baogia where id=" & Val(txtID.Text)
                ' A matching id stops the save and puts a fresh NextIdNum value in txtID, so the
                ' next click retries with that id.
                dtr = d.ExeCuteReader(sql)
                If dtr.Read Then 'bi trung
                    MsgBox("ID phiếu báo giá bị trùng")
                    .txtID.Text = d.NextIdNum("tbl_baogia", "id")
                    dtr.Close()
                    Exit Sub
                End If
                dtr.Close()
                dtr.Close()

                'thuc hien
                nhanflash = "Đang thực hiện..."
                frmFlash.Show()
                Application.DoEvents()
                'lay tong tien 
                tongtien = GridView2.Columns(7).SummaryItem.SummaryValue

                'luu du lieu vao tbl_baogia
                sql = "insert into tbl_baogia values(" & Val(txtID.Text) & ",N'" & Replace(txtSoPhieu.Text, "'", "''") & "','" & ngay & "',N'" & Replace(txtMaKH.Text, "'", "''") & "'," & Replace(tongtien, ",", ".") & "," & .dNgayLap.DateTime.Month & "," & .dNgayLap.DateTime.Year & ",N'" & Replace(txtGhichu.Text, "'", "''") & "')"

                ' The header insert lists no columns, so values go in table order: id, number,
                ' date, customer, total, month, year, notes. Replace on the total turns a comma
                ' decimal from the current culture into the dot SQL expects.
                d.ExeCuteNonquery(sql)
                ' The log text lists the header values and then each item inside brackets.
                strcapnhatmoi = "Số phiếu: " & txtSoPhieu.Text & "; Ngày lập: " & ngay & "; Mã KH: " & txtMaKH.Text & "; Tổng tiền: " & Replace(tongtien, ",", ".") & "; Tháng: " & .dNgayLap.DateTime.Month & "; Năm: " & .dNgayLap.DateTime.Year & " ["
                ' Items are inserted in grid order with stt = i + 1, so row 0 gets stt 1. LoadCTP
                ' sorts by stt, so the saved order reappears. The value order is id, item code,
                ' unit, serial, quantity, price, line total, stt.
                For i As Integer = 0 To GridView2.RowCount - 1
                    mahang = GridView2.GetRowCellValue(i, "Mã MH")
                    dvt = GridView2.GetRowCellValue(i, "ĐVT")
                    serial = GridView2.GetRowCellValue(i, "Serial")
                    dongia = GridView2.GetRowCellValue(i, "Đơn giá")
                    sl = GridView2.GetRowCellValue(i, "SL")
                    thanhtien = GridView2.GetRowCellValue(i, "Thành tiền")
                    sql = "insert into tbl_ctbaogia values(" & Val(txtID.Text) & ",N'" & Replace(mahang, "'", "''") & "',N'" & Replace(dvt, "'", "''") & "',N'" & Replace(serial, "'", "''") & "'," & Replace(sl, ",", ".") & "," & Replace(dongia, ",", ".") & "," & Replace(thanhtien, ",", ".") & "," & i + 1 & ")"
                    d.ExeCuteNonquery(sql)
                    strcapnhatmoi &= " Mã MH: " & mahang & " Serial: " & serial & "; Số lượng: " & sl & "; Đơn giá: " & dongia & "; Thành tiền: " & thanhtien
                Next
                strcapnhatmoi &= "]"
                ' A new quote has no earlier state, so the log's old-value part is empty.
                strcapnhatcu = ""

                frmFlash.Close()
                Application.DoEvents()
                ' The mirror fields now describe the quote just saved, before LoadPhieu rereads
                ' them from the focused row.
                ts = .dNgayLap.DateTime.Month
                ns = .dNgayLap.DateTime.Year
                makhs = .txtMaKH.Text
                ngays = .dNgayLap.EditValue
                idsua = txtID.Text
                socts = txtSoPhieu.Text
                indext = 0
                'luu du lieu vao tbl_nhat ky
                sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Thêm mới phiếu báo giá',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
                d.ExeCuteNonquery(sql)
                'end
                If ts_kieusort = "Giảm dần" Then indext = 0 Else indext = GridView1.RowCount
                ' The reload rebinds the quote list and the item grid for the focused row.
                LoadPhieu()
                MsgBox("Lưu thành công")
                moi = False
                MoTextP(False)
                MoTextCT(False)
                XoaTextCT()
                MoButtonP(True, False, False, True, True, True)
                MoButtonCT(False, False, False)
                cmdMoi.Focus()
            End If
            'sua
            If sua = True Then

                If ngays.Date.Day < 10 Then
                    ngaysua = "0" & ngays.Date.Day
                Else
                    ngaysua = ngays.Date.Day
                End If

                If ngays.Date.Month < 10 Then
                    ngaythang = "0" & ngays.Date.Month
                Else

                    ngaythang = ngays.Date.Month
                End If
                ngaythang = ngaythang & "/" & ngaysua & "/" & ngays.Date.Year
                nhanflash = "Đang thực hiện..."
                frmFlash.Show()
                Application.DoEvents()
                'xoa du lieu cu
                sql = "delete tbl_ctbaogia where id=" & Val(txtID.Text) & ""
                ' An edit does not update items line by line. Every item row for this id is
                ' deleted, and the grid rows are inserted again further down with new stt values.
                d.ExeCuteNonquery(sql)

                'lay tong tien
                tongtien = Math.Round(GridView2.Columns(7).SummaryItem.SummaryValue, 0)
                'sua du lieu
                sql = "update tbl_baogia set ngaylap='" & ngay & "',makh=N'" & Replace(txtMaKH.Text, "'", "''") & "',tongtien=" & Replace(tongtien, ",", ".") & ",ghichu=N'" & Replace(txtGhichu.Text, "'", "''") & "', thang=" & .dNgayLap.DateTime.Month & ",nam=" & .dNgayLap.DateTime.Year & " where id=" & idsua
                ' This branch rounds the total with Math.Round's default to-even rule, so 1234.5
                ' becomes 1234. The WHERE clause uses idsua, which was set from the same row as
                ' txtID.
                d.ExeCuteNonquery(sql)
                'ct
                strcapnhatmoi = "Số phiếu: " & txtSoPhieu.Text & "; Ngày lập: " & ngay & "; Mã KH: " & txtMaKH.Text & "; Tổng tiền: " & Replace(tongtien, ",", ".") & "; Tháng: " & .dNgayLap.DateTime.Month & "; Năm: " & .dNgayLap.DateTime.Year & " ["
                ' Same insert layout and stt numbering as the add branch.
                For i As Integer = 0 To GridView2.RowCount - 1
                    mahang = GridView2.GetRowCellValue(i, "Mã MH")
                    dvt = GridView2.GetRowCellValue(i, "ĐVT")
                    serial = GridView2.GetRowCellValue(i, "Serial")
                    dongia = GridView2.GetRowCellValue(i, "Đơn giá")
                    sl = GridView2.GetRowCellValue(i, "SL")
                    thanhtien = GridView2.GetRowCellValue(i, "Thành tiền")
                    sql = "insert into tbl_ctbaogia values(" & Val(txtID.Text) & ",N'" & Replace(mahang, "'", "''") & "',N'" & Replace(dvt, "'", "''") & "',N'" & Replace(serial, "'", "''") & "'," & Replace(sl, ",", ".") & "," & Replace(dongia, ",", ".") & "," & Replace(thanhtien, ",", ".") & "," & i + 1 & ")"
                    d.ExeCuteNonquery(sql)
                    strcapnhatmoi &= " Mã MH: " & mahang & " Serial: " & serial & "; Số lượng: " & sl & "; Đơn giá: " & dongia & "; Thành tiền: " & thanhtien
                Next
                strcapnhatmoi &= "]"

                'luu du lieu vao tbl_nhat ky
                sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Cập nhật phiếu báo giá',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
                ' The old-value text was captured by cmdSua_Click before editing began, so the log
                ' holds the quote before and after the change.
                d.ExeCuteNonquery(sql)
                'end
                frmFlash.Close()
                Application.DoEvents()
                ts = .dNgayLap.DateTime.Month
                ns = .dNgayLap.DateTime.Year
                makhs = .txtMaKH.Text
                ngays = .dNgayLap.EditValue
                idsua = txtID.Text
                socts = txtSoPhieu.Text
                ' indext is not changed here, so the edited quote stays focused if it is still in
                ' the list.
                LoadPhieu()
                MsgBox("Sửa thành công")
                sua = False
                suact = False
                MoTextP(False)
                MoTextCT(False)
                XoaTextCT()
                MoButtonP(True, False, False, True, True, True)
                MoButtonCT(False, False, False)
                cmdMoi.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Puts the current quote into edit mode. Before any field can change, it records the quote's
    ''' values as the log's old state.
    ''' </summary>
    Private Sub cmdSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSua.Click
        With Me
            ' With no quote number on screen, the row at indext is read back into the fields, as
            ' in cmdBoQua_Click. The method then exits without entering edit mode. A negative
            ' indext falls back to row 0.
            If txtSoPhieu.Text = "" Then
                MsgBox("Chưa chọn phiếu cần sửa")
                If GridView1.RowCount > 0 Then
                    If indext >= 0 Then
                        .txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                        .txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                        .socts = .txtSoPhieu.Text

                        .txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                        .idsua = .txtID.Text
                        .dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                        .ngays = dNgayLap.EditValue
                        .txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                        .makhs = .txtMaKH.Text
                        .ts = GridView1.GetRowCellValue(indext, "Tháng")
                        .ns = GridView1.GetRowCellValue(indext, "Năm")
                        .MoButtonP(True, False, False, True, True, True)
                        .LoadCTP(Val(.txtID.EditValue))
                    Else
                        .GridView1.Focus()
                        .GridView1.FocusedRowHandle = 0
                        indext = 0
                        .txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                        .txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                        .socts = .txtSoPhieu.Text
                        .txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                        .idsua = .txtID.Text
                        .dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                        .ngays = .dNgayLap.EditValue
                        .txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                        .makhs = .txtMaKH.Text
                        .ts = GridView1.GetRowCellValue(indext, "Tháng")
                        .ns = GridView1.GetRowCellValue(indext, "Năm")
                        .MoButtonP(True, False, False, True, True, True)
                        .LoadCTP(Val(.txtID.EditValue))

                    End If
                End If
                Exit Sub
            End If
            'neu so phieu ghi ra
            Dim mahang, serial, dvt As String
            Dim thanhtien, dongia As Double
            Dim idct As Integer
            Dim sl, tongtien As Double
            ' The old state comes from the footer sum and each visible item row, at the moment
            ' editing starts.
            tongtien = GridView2.Columns(7).SummaryItem.SummaryValue
            strcapnhatcu = "Số phiếu: " & txtSoPhieu.Text & "; Ngày lập: " & .dNgayLap.Text & "; Mã KH: " & txtMaKH.Text & "; Tổng tiền: " & Replace(tongtien, ",", ".") & "; Tháng: " & dNgayLap.DateTime.Month & "; Năm: " & .dNgayLap.DateTime.Year & " ["
            For i As Integer = 0 To GridView2.RowCount - 1
                mahang = GridView2.GetRowCellValue(i, "Mã MH")
                dvt = GridView2.GetRowCellValue(i, "ĐVT")
                serial = GridView2.GetRowCellValue(i, "Serial")
                dongia = GridView2.GetRowCellValue(i, "Đơn giá")
                sl = GridView2.GetRowCellValue(i, "SL")
                thanhtien = GridView2.GetRowCellValue(i, "Thành tiền")
                idct = Val(GridView2.GetRowCellValue(i, "ID"))
                strcapnhatcu &= " Mã MH: " & mahang & " Serial: " & serial & "; Số lượng: " & sl & "; Đơn giá: " & dongia & "; Thành tiền: " & thanhtien
            Next
            strcapnhatcu &= "]"
            'end
            moi = False
            ' sua = True with moi = False sends the next cmdLuu_Click into the update branch.
            sua = True
            MoTextP(True)
            MoTextCT(True)
            MoButtonP(False, True, True, False, False, False)
            MoButtonCT(True, False, False)
            ' cmdLuu_Click loops over RowCount and saves only the rows it counts. Clearing the
            ' item filters makes every item line count.
            GridView2.Columns.View.ClearColumnsFilter()
            .txtSoPhieu.Focus()
        End With
    End Sub

    ''' <summary>
    ''' Shows 1-based row numbers in the indicator column, so row handle 0 displays "1". Negative
    ''' handles are left with their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim i As Integer = e.RowHandle
        If i < 0 Then Exit Sub
        i += 1
        e.Info.DisplayText = i.ToString
    End Sub

    ''' <summary>
    ''' Same numbering for the item grid.
    ''' </summary>
    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim i As Integer = e.RowHandle
        If i < 0 Then Exit Sub
        i += 1
        e.Info.DisplayText = i.ToString
    End Sub
End Class
