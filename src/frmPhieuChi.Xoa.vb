' Handles the edit and delete buttons of the payment voucher form, plus row numbering in its two
' grids. Both buttons start by requiring a voucher in txtSoPhieu; if none is selected they load
' the first row of GridView1 into the fields and into form-level state (ngays, mnccs, tiennos,
' nos, tienguis, ts, ns, manv, strphieutruno, strtientruno). The delete path later reads that
' state back. Both paths pass the same gate: an approval flag in tbl_phieuchi, then a check that
' the voucher belongs to the logged-in employee. Delete then reverses the voucher's amounts in the
' cash-book and supplier-debt tables, restores linked import vouchers, writes a log entry, removes
' the row and loads the next one.
Imports System.Data.SqlClient
Partial Public Class frmPhieuChi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches the form into edit mode for the voucher shown, or selects the first grid row if
    ''' none is shown yet. A second click is then needed to edit.
    ''' </summary>
    Private Sub cmdSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSua.Click
        If txtSoPhieu.Text = "" Then
            MsgBox("Chưa chọn phiếu cần sửa")

            ' With an empty grid nothing is loaded, and the user only sees the message.
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                spsua = GridView1.GetRowCellValue(indext, "Số phiếu")
                dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                ngays = GridView1.GetRowCellValue(indext, "Ngày lập")
                txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
                mnccs = GridView1.GetRowCellValue(indext, "Mã NCC")
                txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                txtNoiDung.Text = GridView1.GetRowCellValue(indext, "Nội dung")
                ' Val turns a non-numeric or empty cell into 0 instead of throwing. tiennos keeps
                ' the raw cell value for the ledger updates in the delete path.
                txtSoTien.EditValue = Val(GridView1.GetRowCellValue(indext, "Tổng tiền"))
                tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                txtSoCTGoc.Text = Val(GridView1.GetRowCellValue(indext, "Số CT Gốc"))
                txtSophieuTN.Text = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
                strphieutruno = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")

                txtTientungPhieu.Text = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
                strtientruno = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")


                ' Each check box is set by comparing the cell with its exact display text. Any
                ' other text, including an empty cell, leaves the box unchecked and the flag at 0.
                If GridView1.GetRowCellValue(indext, "Chi khác") = "Chi khác" Then
                    chkChiKhac.Checked = True
                Else
                    chkChiKhac.Checked = False
                End If
                If GridView1.GetRowCellValue(indext, "Trừ nợ") = "Trừ nợ" Then
                    chkTruNo.Checked = True
                    nos = 1
                Else
                    chkTruNo.Checked = False
                    nos = 0
                End If
                If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                    chkTiengui.Checked = True
                    tienguis = 1
                Else
                    chkTiengui.Checked = False
                    tienguis = 0
                End If
                ' Month, year and employee code pick the ledger period and the owner that later
                ' checks and updates use.
                ts = GridView1.GetRowCellValue(indext, "Tháng")
                ns = GridView1.GetRowCellValue(indext, "Năm")
                manv = GridView1.GetRowCellValue(indext, "Mã NV")
                LoadPhieuNhap()
                MoButtonP(True, False, False, True, True, True)
            End If
        Else
            Dim cn As New ClsDuLieu
            ' Captures the voucher as it stands before any field can be edited, in the same format
            ' the delete log uses.
            strcapnhatcu = "Số phiếu: " & txtSoPhieu.Text & "; Ngày: " & dNgayLap.Text & "; Người nhận: " & txtTenNCC.Text & "; Số tiền: " & txtSoTien.Text & "; Trừ nợ: " & chkTruNo.CheckState & "; Số phiếu trừ nợ: " & txtSophieuTN.Text
            ' Restrictions apply only when login is enabled and the account is not ADMIN. StrConv
            ' makes the comparison ignore case, so "admin" is also exempt.
            If ts_dangnhap = 1 Then
                If StrConv(taikhoan, vbUpperCase) <> "ADMIN" Then
                    ' Under approval mode, duyetsua 0 or 2 blocks the edit and any other value
                    ' lets it through. A missing voucher also stops here, and the reader is closed
                    ' on every branch before leaving.
                    If ts_duyetphieu = 1 Then
                        Dim strsql As String
                        Dim kqthu As SqlDataReader

                        strsql = "select duyetsua from tbl_phieuchi where sophieu=N'" & Replace(txtSoPhieu.Text, "'", "''") & "'"
                        kqthu = cn.ExeCuteReader(strsql)
                        If kqthu.Read Then
                            If kqthu.GetValue(0) = 0 Then
                                kqthu.Close()
                                MsgBox("Phiếu chi chưa gửi yêu cầu sửa")
                                Exit Sub
                            ElseIf kqthu.GetValue(0) = 2 Then
                                kqthu.Close()
                                MsgBox("Phiếu chi đang chờ duyệt sửa")
                                Exit Sub
                            Else
                                kqthu.Close()
                            End If
                        Else
                            kqthu.Close()
                            MsgBox("Không tìm thấy phiếu chi có số phiếu [" & txtSoPhieu.Text & "]")
                            Exit Sub
                        End If
                    End If
                    ' The ownership check runs even when approval mode is off, for every non-admin
                    ' user.
                    If manv <> manvdn Then
                        MsgBox("Không được sửa phiếu xuất của nhân viên khác")
                        Exit Sub
                    End If
                End If
            End If
            ' The grid used for settling import vouchers is enabled only when the voucher pays off
            ' debt.
            If chkTruNo.Checked = True Then
                gv2.Enabled = True
            Else
                gv2.Enabled = False
            End If

            ' The column filter is cleared before edit mode starts, so GridView1 is not left
            ' showing a filtered subset.
            GridView1.Columns.View.ClearColumnsFilter()
            ' moi=False and sua=True mark the form as editing an existing voucher rather than
            ' creating one.
            moi = False
            sua = True
            LoadPhieuNhap()
            MoTextP(True)
            MoButtonP(False, True, True, False, False, False)
            cmdXem.Enabled = False
            cmdDanhSach.Enabled = False
            ' The cursor starts on the date only if entering the date is allowed; otherwise it
            ' starts on the supplier code.
            If ts_chopepnhapngay = 1 Then
                dNgayLap.Focus()
            Else
                txtMaNCC.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Shared by both grids; writes a 1-based row number into the indicator column. Row handle 0
    ''' shows "1". Negative handles are left with their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator, GridView2.CustomDrawRowIndicator
        Dim i As Integer = e.RowHandle
        If i >= 0 Then
            i += 1
            e.Info.DisplayText = i.ToString
        End If

    End Sub

    ''' <summary>
    ''' Deletes the shown voucher after the same checks as editing, undoing its effect on every
    ''' ledger it touched before removing it.
    ''' </summary>
    Private Sub cmdXoa_Click(sender As Object, e As EventArgs) Handles cmdXoa.Click
        ' As in editing, a first click with nothing selected only loads the first row.
        If txtSoPhieu.Text = "" Then
            MsgBox("Chưa chọn phiếu cần xóa")

            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                spsua = GridView1.GetRowCellValue(indext, "Số phiếu")
                dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                ngays = GridView1.GetRowCellValue(indext, "Ngày lập")
                txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
                mnccs = GridView1.GetRowCellValue(indext, "Mã NCC")
                txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                txtNoiDung.Text = GridView1.GetRowCellValue(indext, "Nội dung")
                txtSoTien.EditValue = Val(GridView1.GetRowCellValue(indext, "Tổng tiền"))
                tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                txtSoCTGoc.Text = Val(GridView1.GetRowCellValue(indext, "Số CT Gốc"))
                txtSophieuTN.Text = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
                strphieutruno = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")

                txtTientungPhieu.Text = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
                strtientruno = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")


                If GridView1.GetRowCellValue(indext, "Chi khác") = "Chi khác" Then
                    chkChiKhac.Checked = True
                Else
                    chkChiKhac.Checked = False
                End If
                If GridView1.GetRowCellValue(indext, "Trừ nợ") = "Trừ nợ" Then
                    chkTruNo.Checked = True
                    nos = 1
                Else
                    chkTruNo.Checked = False
                    nos = 0
                End If
                If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                    chkTiengui.Checked = True
                    tienguis = 1
                Else
                    chkTiengui.Checked = False
                    tienguis = 0
                End If
                ts = GridView1.GetRowCellValue(indext, "Tháng")
                ns = GridView1.GetRowCellValue(indext, "Năm")
                manv = GridView1.GetRowCellValue(indext, "Mã NV")
                LoadPhieuNhap()
                MoButtonP(True, False, False, True, True, True)
            End If
        Else
            Dim ngay, thang, ngay2, str As String
            Dim cn As New ClsDuLieu
            ' Same gate as editing, but it reads duyetxoa. 0 or 2 blocks the delete, and any other
            ' value allows it.
            If ts_dangnhap = 1 Then
                If StrConv(taikhoan, vbUpperCase) <> "ADMIN" Then
                    If ts_duyetphieu = 1 Then
                        Dim strsql As String
                        Dim kq As SqlDataReader

                        strsql = "select duyetxoa from tbl_phieuchi where sophieu=N'" & Replace(txtSoPhieu.Text, "'", "''") & "'"
                        kq = cn.ExeCuteReader(strsql)
                        If kq.Read Then
                            If kq.GetValue(0) = 0 Then
                                kq.Close()
                                MsgBox("Phiếu chi chưa gửi yêu cầu xóa")
                                Exit Sub
                            ElseIf kq.GetValue(0) = 2 Then
                                kq.Close()
                                MsgBox("Phiếu chi đang chờ duyệt xóa")
                                Exit Sub
                            Else
                                kq.Close()
                            End If
                        Else
                            kq.Close()
                            MsgBox("Không tìm thấy phiếu chi có số phiếu [" & txtSoPhieu.Text & "]")
                            Exit Sub
                        End If
                    End If
                    If manv <> manvdn Then
                        MsgBox("Không được sửa phiếu xuất của nhân viên khác")
                        Exit Sub
                    End If
                End If
            End If
            If MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa phiếu chi này không?", MsgBoxStyle.YesNo) Then
                ' Builds the date as mm/dd/yyyy with zero padding, so it matches CONVERT style 101
                ' on ngayps. For example, day 5 of month 3 gives ngay "05", thang "03", and ngay2
                ' "03/05/" followed by the year.
                If ngays.Date.Day < 10 Then
                    ngay = "0" & ngays.Date.Day
                Else
                    ngay = ngays.Date.Day
                End If

                If ngays.Date.Month < 10 Then
                    thang = "0" & ngays.Date.Month
                Else
                    thang = ngays.Date.Month
                End If
                ngay2 = thang & "/" & ngay & "/" & ngays.Date.Year

                ' Takes the amount off the daily cash-book line for that date, only within the
                ' book chosen by tienguis, ts and ns. Replacing a comma with a dot keeps a decimal
                ' amount valid in SQL, for example "1500,5" becomes "1500.5".
                str = "update tbl_ctsoquy set chi=chi-" & Replace(tiennos, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & ngay2 & "'" _
                    & " and stt in (select stt from tbl_soquytienmat where tiengui=" & tienguis & " and thang=" & ts & " and nam=" & ns & ")"
                cn.ExeCuteNonquery(str)
                ' Removing a payment lowers the period's total paid out and raises its closing
                ' balance by the same amount.
                str = "update tbl_soquytienmat set chi=chi-" & Replace(tiennos, ",", ".") & ",cuoiky=cuoiky+" & Replace(tiennos, ",", ".") & " where tiengui=" & tienguis & " and thang=" & ts & " and nam=" & ns
                cn.ExeCuteNonquery(str)
                ' Lines and periods left all-zero after the reversal are removed. This applies to
                ' every such row in the tables, not only this voucher's.
                str = "delete tbl_ctsoquy where thu=0 and chi=0"
                cn.ExeCuteNonquery(str)
                str = "delete tbl_soquytienmat where thu=0 and chi=0 and dauky=0 and cuoiky=0"
                cn.ExeCuteNonquery(str)
                ' The log records the voucher's values before deletion; the "new" part is empty.
                strcapnhatcu = "Số phiếu: " & txtSoPhieu.Text & "; Ngày: " & dNgayLap.Text & "; Người nhận: " & txtTenNCC.Text & "; Số tiền: " & txtSoTien.Text & "; Trừ nợ: " & chkTruNo.CheckState & "; Số phiếu trừ nợ: " & txtSophieuTN.Text
                strcapnhatmoi = ""
                str = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Xoá phiếu chi',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
                cn.ExeCuteNonquery(str)

                ' Only a voucher flagged as debt payment touched the supplier-debt ledger, so only
                ' then is that ledger reversed.
                If nos = 1 Then
                    ' Undoes the credit on the supplier's daily debt line for that date, then in
                    ' the monthly summary lowers psco and raises the closing debt. All-zero rows
                    ' are then cleared as in the cash book.
                    str = "update tbl_ctcnmua set psco=psco-" & Replace(tiennos, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & ngay2 & "' and mancc=N'" & Replace(mnccs, "'", "''") & "'"
                    cn.ExeCuteNonquery(str)
                    str = "update tbl_congnomua set psco=psco-" & Replace(tiennos, ",", ".") & ",cuoiky=cuoiky+" & Replace(tiennos, ",", ".") & " where mancc=N'" & Replace(mnccs, "'", "''") & "' and thang=" & ts & " and nam=" & ns
                    cn.ExeCuteNonquery(str)
                    str = "delete tbl_ctcnmua where psno=0 and psco=0"
                    cn.ExeCuteNonquery(str)
                    str = "delete tbl_congnomua where psno=0 and psco=0 and dauky=0 and cuoiky=0"
                    cn.ExeCuteNonquery(str)
                    ' Per-voucher settlement is undone only when that mode is on and GridView2 has
                    ' selected rows.
                    If ts_trunotheophieu = 1 Then
                        If GridView2.SelectedRowsCount > 0 Then
                            Dim sophieutn, tientn, tt, dta1 As String

                            ' Works on copies of the two comma lists so the form-level strings
                            ' stay intact.
                            sophieutn = strphieutruno
                            tientn = strtientruno
                            ' Walks the two parallel comma lists in step. For example, "PN01,PN02"
                            ' with "100,200" first gives tt "PN01" and dta1 "100", then "PN02" and
                            ' "200". If the amount list runs out first, dta1 becomes empty and Val
                            ' gives 0.
                            Do While sophieutn <> ""
                                If InStr(sophieutn, ",") > 0 Then
                                    tt = Microsoft.VisualBasic.Left(sophieutn, InStr(sophieutn, ",") - 1)
                                    sophieutn = Mid(sophieutn, InStr(sophieutn, ",") + 1)
                                Else
                                    tt = sophieutn
                                    sophieutn = ""
                                End If

                                If InStr(tientn, ",") > 0 Then
                                    dta1 = Microsoft.VisualBasic.Left(tientn, InStr(tientn, ",") - 1)
                                    tientn = Mid(tientn, InStr(tientn, ",") + 1)
                                Else
                                    dta1 = tientn
                                    tientn = ""
                                End If
                                ' Each import voucher gets back its settled amount: datra drops by
                                ' it and conno rises by it.
                                str = "update tbl_phieunhap set datra=datra-" & Val(dta1) & ", conno=conno+" & Val(dta1) & " where sophieu=N'" & Replace(tt, "'", "''") & "'"
                                cn.ExeCuteNonquery(str)
                            Loop
                        End If
                    End If
                End If
                ' The voucher row itself is deleted only after all the ledgers are reversed,
                ' because the code above uses its values.
                str = "delete tbl_phieuchi where sophieu=N'" & Replace(txtSoPhieu.Text, "'", "''") & "'"
                cn.ExeCuteNonquery(str)

                ' The grid row is removed locally as well, so the list updates without a reload.
                GridView1.DeleteRow(indext)
                GridView1.UpdateCurrentRow()
                ' After a debt-payment voucher is deleted, any import voucher whose outstanding
                ' amount equals its total is marked as not settled.
                If txtSophieuTN.Text <> "" Then
                    str = "update tbl_phieunhap set truno=0 where conno=tongtien"
                    cn.ExeCuteNonquery(str)
                End If
                MoButtonP(True, False, False, False, False, False)
                XoaTextP()
                If GridView1.RowCount > 0 Then

                    ' If the last row was deleted, the selection moves back one. For example, with
                    ' 3 rows and indext 2, RowCount drops to 2 and indext becomes 1.
                    If indext > GridView1.RowCount - 1 Then
                        indext = indext - 1
                    End If

                    ' Loads the row now at indext into the fields and shared state, so that a
                    ' following edit or delete acts on it.
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    spsua = GridView1.GetRowCellValue(indext, "Số phiếu")
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    ngays = GridView1.GetRowCellValue(indext, "Ngày lập")
                    txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
                    mnccs = GridView1.GetRowCellValue(indext, "Mã NCC")
                    txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                    txtNoiDung.Text = GridView1.GetRowCellValue(indext, "Nội dung")
                    txtSoTien.EditValue = Val(GridView1.GetRowCellValue(indext, "Tổng tiền"))
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    txtSoCTGoc.Text = Val(GridView1.GetRowCellValue(indext, "Số CT Gốc"))
                    txtSophieuTN.Text = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
                    strphieutruno = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")

                    txtTientungPhieu.Text = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
                    strtientruno = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")


                    If GridView1.GetRowCellValue(indext, "Chi khác") = "Chi khác" Then
                        chkChiKhac.Checked = True
                    Else
                        chkChiKhac.Checked = False
                    End If
                    If GridView1.GetRowCellValue(indext, "Trừ nợ") = "Trừ nợ" Then
                        chkTruNo.Checked = True
                        nos = 1
                    Else
                        chkTruNo.Checked = False
                        nos = 0
                    End If
                    If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                        chkTiengui.Checked = True
                        tienguis = 1
                    Else
                        chkTiengui.Checked = False
                        tienguis = 0
                    End If
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")

                    MoButtonP(True, False, False, True, True, True)
                End If
                ' LoadPhieuNhap runs whether or not rows remain, so the import voucher list
                ' matches the new state.
                LoadPhieuNhap()
                cmdMoi.Focus()
            Else
                ' Declining the confirmation only clears the fields, and nothing in the database
                ' changes.
                XoaTextP()

            End If
        End If
    End Sub
End Class
