' Deletes a cash receipt (phiếu thu) chosen in GridView1 and reverses everything it posted. The
' shared form fields (spsua, ngays, makhs, tiennos, nos, tienguis, ts, ns, manv, strphieutruno,
' strtientruno) are filled from the focused grid row, either by GridView1_KeyUp or by the
' first-row fallback in cmdXoa_Click. cmdXoa_Click then reads those fields, not the text boxes, to
' undo the cash-book totals, the customer debt rows and the per-invoice paid amounts. Only after
' that does it delete the receipt, reload the list and select a neighbouring row. The three
' row-to-form copy blocks must stay in step, because deletion trusts whatever they last loaded.
Imports System.Data.SqlClient

Partial Public Class frmPhieuThu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A click with no receipt number only selects a row and exits. Otherwise the user must pass
    ''' the permission checks and confirm. After that, cash book, log, debt and invoice updates run
    ''' as separate statements, and the receipt row is deleted last.
    ''' </summary>
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        If txtSoPhieu.Text = "" Then
            MsgBox("Chưa chọn phiếu cần xóa")
            ' With rows present, row 0 is loaded into the controls and shared fields so that a
            ' second click can delete it. With an empty grid only the message is shown.
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                spsua = GridView1.GetRowCellValue(indext, "Số phiếu")
                dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                ngays = GridView1.GetRowCellValue(indext, "Ngày lập")
                txtMaKH.Text = GridView1.GetRowCellValue(indext, "makh")
                makhs = GridView1.GetRowCellValue(indext, "makh")
                txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                txtNoiDung.Text = GridView1.GetRowCellValue(indext, "Nội dung")
                ' The text box shows the Val result, while tiennos keeps the raw cell value. The
                ' SQL statements below use tiennos, with commas turned into dots.
                txtSoTien.EditValue = Val(GridView1.GetRowCellValue(indext, "Tổng tiền"))
                tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                txtSoCTGoc.Text = Val(GridView1.GetRowCellValue(indext, "Số CT Gốc"))
                txtSoPhieuTN.Text = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
                strphieutruno = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
                txtTienTungPhieu.Text = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
                strtientruno = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
                If GridView1.GetRowCellValue(indext, "Thu khác") = "Thu khác" Then
                    chkThukhac.Checked = True
                Else : chkThukhac.Checked = False
                End If
                ' nos = 1 is what later enables the debt-reversal branch. Any other cell text
                ' leaves it 0.
                If GridView1.GetRowCellValue(indext, "Trừ nợ") = "Trừ nợ" Then
                    chkTruNo.Checked = True
                    nos = 1
                Else
                    chkTruNo.Checked = False
                    nos = 0
                End If
                ' tienguis becomes the tiengui filter in every cash-book statement, so it decides
                ' which book (0 or 1) is reversed.
                If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                    chkTienGui.Checked = True
                    tienguis = 1
                Else
                    chkTienGui.Checked = False
                    tienguis = 0
                End If
                ts = GridView1.GetRowCellValue(indext, "Tháng")
                ns = GridView1.GetRowCellValue(indext, "Năm")
                manv = GridView1.GetRowCellValue(indext, "Mã NV")
                LoadPhieuXuat()
                MoButtonP(True, False, False, True, True, True)
            End If
            ' This path never deletes anything, even when a row was just loaded.
            Exit Sub
        End If


        Dim p As New ClsDuLieu
        Dim sSQL, Tg, Td, so, so1 As String
        Dim da As SqlDataReader
        Dim dNgay As String
        Dim dt As SqlDataReader
        ' The checks run only when ts_dangnhap is 1, and the account name is compared after
        ' upper-casing, so "admin" in any case skips them.
        If ts_dangnhap = 1 Then
            If StrConv(taikhoan, VbStrConv.Uppercase) <> "ADMIN" Then
                ' A duyetxoa value of 0 or 2 blocks the delete. Any other value, and the case
                ' where approval checking is off, lets it go on. The reader is closed on every
                ' path before leaving.
                If ts_duyetphieu = 1 Then
                    sSQL = "select duyetxoa from tbl_phieuthu where sophieu=N'" & Replace(txtSoPhieu.Text, "'", "''") & "'"
                    da = p.ExeCuteReader(sSQL)
                    If da.Read Then
                        If da.GetValue(0) = 0 Then
                            da.Close()
                            MsgBox("Phiếu thu chưa gửi yêu cầu xóa")
                            Exit Sub
                        ElseIf da.GetValue(0) = 2 Then
                            da.Close()
                            MsgBox("Phiếu thu đang chờ duyệt xóa")
                            Exit Sub
                        End If
                        da.Close()
                    Else
                        da.Close()
                        MsgBox("Không tìm thấy phiếu thu có số phiếu [" & txtSoPhieu.Text & "]")
                        Exit Sub
                    End If
                End If
                ' manv holds the value loaded from the selected row's "Mã NV" column. A non-admin
                ' may only delete rows whose value equals manvdn.
                If manv <> manvdn Then
                    MsgBox("Không được sửa phiếu xuất của nhân viên khác")
                    Exit Sub
                End If
            End If
        End If

        ' Answering No clears the form through XoaTextP, and nothing is written.
        If MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa phiếu thu này không?", MsgBoxStyle.YesNo) Then
            ' Td is built as zero-padded month/day/year to match CONVERT(..., 101) text. For
            ' example, day 5 of month 3 gives "03/05/" followed by the year, compared as a string
            ' against ngayps.
            If ngays.Date.Day < 10 Then
                dNgay = "0" & ngays.Date.Day
            Else
                dNgay = ngays.Date.Day
            End If
            If ngays.Date.Month < 10 Then
                Tg = "0" & ngays.Date.Month
            Else
                Tg = ngays.Date.Month
            End If
            Td = Tg & "/" & dNgay & "/" & ngays.Date.Year
            ' This only warns. If no row for that month, year and book has cuoiky at least the
            ' amount, the message shows and the delete still goes ahead. Commas in tiennos are
            ' replaced by dots before the value goes into the SQL text.
            sSQL = "select cuoiky from tbl_soquytienmat where cuoiky-" & Replace(tiennos, ",", ".") & ">=0 and tiengui=" & tienguis & " and thang=" & ts & " and nam=" & ns
            dt = p.ExeCuteReader(sSQL)
            If dt.Read = False Then
                MsgBox("Cảnh báo nếu xóa phiếu thu này thì sổ quỹ tháng " & ts & " năm " & ns & " sẽ âm")
            End If
            dt.Close()
            ' Detail rows are matched by date and by the receipt's own book (tiengui, ts, ns), not by
            ' receipt number.
            sSQL = "update tbl_ctsoquy set thu=thu-" & Replace(tiennos, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & Td & "'" _
                & " and stt in (select stt from tbl_soquytienmat where tiengui=" & tienguis & " and thang=" & ts & " and nam=" & ns & ")"
            p.ExeCuteNonquery(sSQL)
            ' The amount comes off both the month's thu total and its closing balance cuoiky, in
            ' the same book chosen by tienguis, ts and ns.
            sSQL = "update tbl_soquytienmat set thu=thu-" & Replace(tiennos, ",", ".") & ",cuoiky=cuoiky-" & Replace(tiennos, ",", ".") & " where tiengui=" & tienguis & " and thang=" & ts & " and nam=" & ns
            p.ExeCuteNonquery(sSQL)
            ' These cleanup deletes have no receipt filter, so they remove every row in the table
            ' that has reached zero, not only rows touched here.
            sSQL = "delete tbl_ctsoquy where thu=0 and chi=0" : p.ExeCuteNonquery(sSQL)
            sSQL = "delete tbl_soquytienmat where thu=0 and chi=0 and dauky=0 and cuoiky=0" : p.ExeCuteNonquery(sSQL)

            ' The log keeps the receipt as it was shown on screen. strcapnhatmoi is empty because
            ' nothing replaces it, and quotes are doubled before insertion.
            strcapnhatcu = "Số phiếu: " & txtSoPhieu.Text & "; Ngày: " & dNgayLap.Text & "; Người nhận: " & txtTenKH.Text & "; Số tiền: " & txtSoTien.Text & "; Trừ nợ: " & chkTruNo.CheckState & "; Số phiếu trừ nợ: " & txtSoPhieuTN.Text
            strcapnhatmoi = ""
            sSQL = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Xoá phiếu thu',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            p.ExeCuteNonquery(sSQL)

            ' Reversing a debt payment lowers psco (credit) and raises cuoiky, because the
            ' customer's balance no longer has this payment taken off.
            If nos = 1 Then

                sSQL = "update tbl_ctcnban set psco=psco-" & Replace(tiennos, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & Td & "' and makh=N'" & Replace(makhs, "'", "''") & "'"
                p.ExeCuteNonquery(sSQL)
                sSQL = "update tbl_congnoban set psco=psco-" & Replace(tiennos, ",", ".") & ",cuoiky=cuoiky+" & Replace(tiennos, ",", ".") & " where makh=N'" & Replace(makhs, "'", "''") & "' and thang=" & ts & " and nam=" & ns
                p.ExeCuteNonquery(sSQL)
                sSQL = "delete tbl_ctcnban where psno=0 and psco=0" : p.ExeCuteNonquery(sSQL)
                sSQL = "delete tbl_congnoban where psno=0 and psco=0 and dauky=0 and cuoiky=0" : p.ExeCuteNonquery(sSQL)

                ' This runs only when per-invoice debt mode is on and GridView2 has a selection.
                ' strphieutruno and strtientruno are parallel comma lists paired by position. For
                ' example, "A,B" with "100,50" adds 100 back to invoice A (datra -100, conno +100)
                ' and 50 to invoice B. A missing amount becomes "" and Val turns it into 0.
                If ts_trunotheophieu = 1 Then
                    If GridView2.SelectedRowsCount > 0 Then

                        so = strphieutruno
                        so1 = strtientruno
                        Do While so <> ""
                            If InStr(so, ",") > 0 Then
                                ' Td and Tg are reused here as the invoice number and the amount,
                                ' so they no longer hold the date text.
                                Td = Microsoft.VisualBasic.Left(so, InStr(so, ",") - 1)
                                so = Mid(so, InStr(so, ",") + 1)
                            Else
                                Td = so
                                so = ""
                            End If
                            If InStr(so1, ",") > 0 Then
                                Tg = Microsoft.VisualBasic.Left(so1, InStr(so1, ",") - 1)
                                so1 = Mid(so1, InStr(so1, ",") + 1)
                            Else
                                Tg = so1
                                so1 = ""
                            End If
                            sSQL = "update tbl_phieuxuat set datra=datra-" & Val(Tg) & ", conno=conno+" & Val(Tg) & " where sophieu=N'" & Replace(Td, "'", "''") & "'" : p.ExeCuteNonquery(sSQL)
                        Loop

                    End If
                End If

            End If
            ' The receipt row goes only after the cash book, debt and invoice rows have been
            ' adjusted from the shared fields.
            sSQL = "delete tbl_phieuthu where sophieu=N'" & Replace(txtSoPhieu.Text, "'", "''") & "'" : p.ExeCuteNonquery(sSQL)
            GridView1.DeleteRow(indext)
            GridView1.UpdateCurrentRow()
            ' txtSoPhieuTN is read here, before XoaTextP runs below. Every listed invoice is
            ' trimmed, quoted and has truno reset to 0, whether or not nos was 1.
            If txtSoPhieuTN.Text <> "" Then
                Dim dsPhieuTN As New System.Collections.Generic.List(Of String)
                For Each spTN As String In txtSoPhieuTN.Text.Split(","c)
                    dsPhieuTN.Add("N'" & Replace(Trim(spTN), "'", "''") & "'")
                Next
                sSQL = "update tbl_phieuxuat set truno=0 where sophieu in (" & String.Join(",", dsPhieuTN.ToArray()) & ")" : p.ExeCuteNonquery(sSQL)
            End If

            MoButtonP(True, False, False, False, False, False)
            XoaTextP()
            LoadPhieu()

            ' indext still points at the deleted row's old position. Stepping back one (but never
            ' below 0) selects its neighbour, and the shared fields are reloaded so that a further
            ' delete acts on the row shown.
            If GridView1.RowCount > 0 Then
                If indext > 0 Then indext = indext - 1
                txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                spsua = GridView1.GetRowCellValue(indext, "Số phiếu")
                dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                ngays = GridView1.GetRowCellValue(indext, "Ngày lập")
                txtMaKH.Text = GridView1.GetRowCellValue(indext, "makh")
                makhs = GridView1.GetRowCellValue(indext, "makh")
                txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                txtNoiDung.Text = GridView1.GetRowCellValue(indext, "Nội dung")
                txtSoTien.EditValue = Val(GridView1.GetRowCellValue(indext, "Tổng tiền"))
                tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                txtSoCTGoc.Text = Val(GridView1.GetRowCellValue(indext, "Số CT Gốc"))
                txtSoPhieuTN.Text = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
                strphieutruno = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
                txtTienTungPhieu.Text = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
                strtientruno = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
                If GridView1.GetRowCellValue(indext, "Thu khác") = "Thu khác" Then
                    chkThukhac.Checked = True
                Else : chkThukhac.Checked = False
                End If
                If GridView1.GetRowCellValue(indext, "Trừ nợ") = "Trừ nợ" Then
                    chkTruNo.Checked = True
                    nos = 1
                Else
                    chkTruNo.Checked = False
                    nos = 0
                End If
                If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                    chkTienGui.Checked = True
                    tienguis = 1
                Else
                    chkTienGui.Checked = False
                    tienguis = 0
                End If
                ts = GridView1.GetRowCellValue(indext, "Tháng")
                ns = GridView1.GetRowCellValue(indext, "Năm")
                manv = GridView1.GetRowCellValue(indext, "Mã NV")
                MoButtonP(True, False, False, True, True, True)
            End If
            LoadPhieuXuat()
            cmdMoi.Focus()
        Else
            XoaTextP()
        End If
    End Sub

    ''' <summary>
    ''' Rows are loaded only for non-negative row handles, and only while cmdMoi is enabled. indext
    ''' records the row so that cmdXoa_Click can remove and re-select it. The fields copied here
    ''' must match the ones cmdXoa_Click reads.
    ''' </summary>
    Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        If (GridView1.FocusedRowHandle >= 0) And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            spsua = GridView1.GetRowCellValue(indext, "Số phiếu")
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            ngays = GridView1.GetRowCellValue(indext, "Ngày lập")
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "makh")
            makhs = GridView1.GetRowCellValue(indext, "makh")
            txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtNoiDung.Text = GridView1.GetRowCellValue(indext, "Nội dung")
            txtSoTien.EditValue = Val(GridView1.GetRowCellValue(indext, "Tổng tiền"))
            tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
            txtSoCTGoc.Text = Val(GridView1.GetRowCellValue(indext, "Số CT Gốc"))
            txtSoPhieuTN.Text = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
            strphieutruno = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
            txtTienTungPhieu.Text = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
            strtientruno = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
            If GridView1.GetRowCellValue(indext, "Thu khác") = "Thu khác" Then
                chkThukhac.Checked = True
            Else : chkThukhac.Checked = False
            End If
            If GridView1.GetRowCellValue(indext, "Trừ nợ") = "Trừ nợ" Then
                chkTruNo.Checked = True
                nos = 1
            Else
                chkTruNo.Checked = False
                nos = 0
            End If
            If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                chkTienGui.Checked = True
                tienguis = 1
            Else
                chkTienGui.Checked = False
                tienguis = 0
            End If
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            LoadPhieuXuat()
            MoButtonP(True, False, False, True, True, True)
        End If
    End Sub

End Class
