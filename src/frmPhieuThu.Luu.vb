' Saves a receipt voucher, either inserting a new one or rewriting an existing one, and keeps the
' cash book, the customer debt ledger and the linked delivery vouchers in step with it.
' cmdLuu_Click validates the input and checks any debt deduction against the customer's closing
' debt. On the new path it inserts the voucher and applies its effects; on the edit path it first
' reverses the effects of the previously saved state, then applies the new ones. That previous
' state lives in shared form fields (ts, ns, nos, makhs, ngays, tiennos, tienguis, strphieutruno,
' strtientruno), which both paths refresh after saving, so the edit path relies on them matching
' what the database holds. DanhSachSoPhieu and SoTienSql turn user text into SQL fragments for the
' inline statements.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI

Partial Public Class frmPhieuThu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read as the before-value written into every tbl_nhatky row, paired with strcapnhatmoi as the
    ''' after-value.
    ''' </summary>
    Dim strcapnhatcu As String
    Dim strcapnhatmoi As String

    ''' <summary>
    ''' Which path runs depends on the moi and sua flags. Each path ends by clearing its own flag,
    ''' so a second click saves nothing until a mode is set again.
    ''' </summary>
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        ' Nothing is written when TextRongP returns True.
        If (TextRongP()) Then Exit Sub
        Dim cnn As New ClsDuLieu
        Dim b As Integer
        Dim ngayls, strsql, strday, strmonth, strsearch As String
        Dim flag As Integer
        Dim thukhac As Integer
        Dim dr, dr2 As SqlDataReader
        Dim strtienso, strphieuso, strphieuchu, strphieuhet, recTien, recSoPhieu, strtiencon, strtiennho, strphieutenho, strsophieunho As String
        ' ngayls takes the date from dNgayLap and the clock time from Now, as MM/dd/yyyy HH:mm:ss.
        ' For example, day 5 of month 3 saved at 9:07:03 gives 03/05/ then the year, then
        ' 09:07:03. This string is stored as ngaylap.
        If dNgayLap.DateTime.Day < 10 Then
            strday = "0" & CStr(dNgayLap.DateTime.Day)
        Else
            strday = CStr(dNgayLap.DateTime.Day)
        End If
        If dNgayLap.DateTime.Month < 10 Then
            strmonth = "0" & CStr(dNgayLap.DateTime.Month)
        Else
            strmonth = CStr(dNgayLap.DateTime.Month)
        End If
        ngayls = strmonth & "/" & strday & "/" & dNgayLap.DateTime.Year
        Dim hientai As Date = Now
        If hientai.Hour < 10 Then
            ngayls = ngayls & " " & "0" & CStr(hientai.Hour)
        Else
            ngayls = ngayls & " " & CStr(hientai.Hour)
        End If
        If hientai.Minute < 10 Then
            ngayls = ngayls & ":" & "0" & CStr(hientai.Minute)
        Else
            ngayls = ngayls & ":" & CStr(hientai.Minute)
        End If
        If hientai.Second < 10 Then
            ngayls = ngayls & ":" & "0" & CStr(hientai.Second)
        Else
            ngayls = ngayls & ":" & CStr(hientai.Second)
        End If
        ' The checkboxes become 0/1 integers because they are concatenated straight into the SQL
        ' text.
        If chkThukhac.Checked = False Then
            thukhac = 0
        Else
            thukhac = 1
        End If
        If chkTruNo.Checked = False Then
            flag = 0
        Else
            flag = 1
        End If
        If chkTienGui.Checked = False Then
            b = 0
        Else
            b = 1
        End If
        ' The closing-debt check runs only when the voucher deducts debt. Ordering by stt
        ' descending makes the first row read the latest closing balance for that customer, month
        ' and year. If there is no row, no balance was carried into the month, so the save is
        ' refused.
        If flag = 1 Then
            strsql = "select cuoiky from tbl_congnoban where thang=" & dNgayLap.DateTime.Date.Month & " and nam=" & dNgayLap.DateTime.Date.Year & " and makh=N'" & Replace(txtMaKH.Text, "'", "''") & "' group by cuoiky, stt order by stt desc"
            dr = cnn.ExeCuteReader(strsql)
            If dr.Read = False Then
                MsgBox("Khách hàng không có nợ cuối kỳ để trừ, vui lòng kết chuyển số dư nợ kỳ trước sang")
                chkTruNo.Focus()
                dr.Close()
                Exit Sub
            Else
                If sua = True Then
                    ' When editing a voucher that already deducted debt for the same customer and
                    ' month, its earlier amount (tiennos) was already taken off the closing debt,
                    ' so it is added back before comparing. Otherwise re-saving the same amount
                    ' could fail the check.
                    Dim tienhoan As Double = 0
                    If nos = 1 AndAlso makhs = txtMaKH.Text AndAlso ts = dNgayLap.DateTime.Date.Month AndAlso ns = dNgayLap.DateTime.Date.Year Then tienhoan = tiennos
                    ' Example: a previous deduction of 500000 for the same customer and month,
                    ' with a closing debt now of 2000000. Entering 2300000 compares 2500000
                    ' against it and passes, while 2600000 is refused.
                    If dr.GetValue(0) + tienhoan < Val(txtSoTien.EditValue) Then
                        MsgBox("Số tiền khách hàng còn nợ: " & FormatNumber(dr.GetValue(0) + tienhoan, 0) & " số tiền trừ nợ không thể > số nợ cuối kỳ đang nợ")
                        txtSoTien.Focus()
                        dr.Close()
                        Exit Sub
                    Else
                        dr.Close()
                    End If
                End If
                If moi = True Then
                    ' A new voucher is compared with the closing debt as it stands. Only a
                    ' strictly larger amount is refused, so clearing the whole debt is allowed.
                    If dr.GetValue(0) < Val(txtSoTien.EditValue) Then
                        MsgBox("Số tiền khách hàng còn nợ: " & FormatNumber(dr.GetValue(0), 0) & " số tiền trừ nợ không thể > số nợ cuối kỳ đang nợ")
                        txtSoTien.Focus()
                        dr.Close()
                        Exit Sub
                    Else
                        dr.Close()
                    End If
                End If
            End If
        End If
        ' Built from the edit fields, i.e. the values being saved.
        strcapnhatmoi = "Số phiếu: " & txtSoPhieu.Text & "; Ngày: " & Format(dNgayLap.DateTime, "dd/MM/yyyy") & "; Người trả: " & txtTenKH.Text & "; Số tiền: " & FormatNumber(Val(txtSoTien.EditValue), 0) & "; Trừ nợ: " & flag & "; Số phiếu trừ nợ: " & txtSoPhieuTN.Text
        If moi = True Then
            ' On a number clash the next id from NextId is put in the box and the method exits, so
            ' the user must press save again.
            strsql = "select sophieu from tbl_phieuthu where sophieu=N'" & Replace(txtSoPhieu.Text, "'", "''") & "'"
            dr2 = cnn.ExeCuteReader(strsql)
            If dr2.Read = True Then
                MsgBox("Số phiếu bị trùng")
                txtSoPhieu.Text = cnn.NextId("tbl_phieuthu", "sophieu", 5)
                dr2.Close()
                Exit Sub
            Else
                dr2.Close()
                ' DoEvents lets the progress form paint before the blocking statements below run.
                nhanflash = "Đang thực hiện..."
                frmFlash.Show()
                Application.DoEvents()
                ' The values are positional, so their order must match the column order of
                ' tbl_phieuthu. The amount goes through SoTienSql so its decimal separator is a
                ' dot.
                strsql = "insert into tbl_phieuthu values(N'" & Replace(txtSoPhieu.Text, "'", "''") & "','" & ngayls & "',N'" & Replace(txtMaKH.Text, "'", "''") & "',N'" & Replace(txtNoiDung.Text, "'", "''") & "'," & SoTienSql() & "," & Val(txtSoCTGoc.Text) & "," & dNgayLap.DateTime.Month & "," & dNgayLap.DateTime.Year & "," & flag & ",N'" & manvdn & "',N'" & Replace(txtSoPhieuTN.Text, "'", "''") & "'," & b & ",0,0," & thukhac & ",N'" & Replace(txtTienTungPhieu.Text, "'", "''") & "')"
                cnn.ExeCuteNonquery(strsql)
                If txtSoPhieuTN.Text <> "" Then
                    ' Every delivery voucher named in the comma list is marked as deducted by this
                    ' receipt.
                    strsql = "update tbl_phieuxuat set truno=1 where sophieu in (" & DanhSachSoPhieu(txtSoPhieuTN.Text) & ")"
                    cnn.ExeCuteNonquery(strsql)
                End If
                strsql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & taikhoan & "',N'Lập mới phiếu thu',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
                cnn.ExeCuteNonquery(strsql)
                ' The cash book for the voucher's month and year is recomputed, with b passed to
                ' pick the tiengui side. The debt ledger is touched only when the voucher deducts
                ' debt.
                Me.CapNhatSoquy(dNgayLap.DateTime.Date.Month, dNgayLap.DateTime.Date.Year, b)
                If flag = 1 Then
                    Me.CapNhatCongNo(txtMaKH.Text, dNgayLap.DateTime.Date.Month, dNgayLap.DateTime.Date.Year)
                    If ts_trunotheophieu = 1 Then
                        If GridView2.SelectedRowsCount > 0 Then
                            strphieuso = txtSoPhieuTN.Text
                            strtienso = txtTienTungPhieu.Text
                            ' The voucher list and the amount list are walked in step, pairing
                            ' items by position. For example, PX01,PX02 with 300000,200000 adds
                            ' 300000 to datra of PX01 and takes it off conno, then does the same
                            ' with 200000 for PX02. If the amount list runs out first, the
                            ' remaining vouchers get Val("") = 0.
                            Do While strphieuso <> ""
                                If InStr(strphieuso, ",") > 0 Then
                                    recSoPhieu = Strings.Left(strphieuso, InStr(strphieuso, ",") - 1)
                                    strphieuso = Mid(strphieuso, InStr(strphieuso, ",") + 1)
                                Else
                                    recSoPhieu = strphieuso
                                    strphieuso = ""
                                End If
                                If InStr(strtienso, ",") > 0 Then
                                    recTien = Strings.Left(strtienso, InStr(strtienso, ",") - 1)
                                    strtienso = Mid(strtienso, InStr(strtienso, ",") + 1)
                                Else
                                    recTien = strtienso
                                    strtienso = ""
                                End If
                                strsql = "update tbl_phieuxuat set datra=datra+" & Val(recTien) & ", conno=conno-" & Val(recTien) & " where sophieu=N'" & Replace(recSoPhieu, "'", "''") & "'"
                                cnn.ExeCuteNonquery(strsql)
                            Loop
                        End If
                    End If
                End If
                frmFlash.Close()
                ' This snapshot records what was just written. The edit path later subtracts
                ' exactly these values, so it must be refreshed after every successful save.
                ts = dNgayLap.DateTime.Month
                ns = dNgayLap.DateTime.Year
                nos = flag
                makhs = txtMaKH.Text
                ngays = dNgayLap.EditValue
                tiennos = Val(txtSoTien.EditValue)
                tienguis = b
                spsua = txtSoPhieu.Text
                strtientruno = txtTienTungPhieu.Text
                strphieutruno = txtSoPhieuTN.Text
                moi = False
                MoTextP(False) : MoButtonP(True, False, False, True, True, True)
                gv2.Enabled = False
                ' The row count is captured before LoadPhieu reloads the grid.
                indext = GridView1.RowCount
                Call LoadPhieu()
                MsgBox("Lưu thành công")
                cmdXem.Enabled = True : cmdDanhSach.Enabled = True
                cmdMoi.Focus()
            End If
        End If
        If sua = True Then
            ' strsearch is built from the old date ngays as mm/dd/yyyy. This matches SQL Server
            ' CONVERT style 101, so the detail-row updates below hit only rows of the voucher's
            ' previous day.
            If ngays.Date.Day < 10 Then
                strday = "0" & CStr(ngays.Date.Day)
            Else
                strday = CStr(ngays.Date.Day)
            End If
            If ngays.Date.Month < 10 Then
                strmonth = "0" & CStr(ngays.Date.Month)
            Else
                strmonth = CStr(ngays.Date.Month)
            End If
            strsearch = strmonth & "/" & strday & "/" & ngays.Date.Year
            nhanflash = "Đang thực hiện..."
            frmFlash.Show()
            Application.DoEvents()
            ' The row is found by txtSoPhieu.Text, and every edit resets duyetsua to 0. The month,
            ' year, flags and amount all take their new values here.
            strsql = "update tbl_phieuthu set duyetsua=0, ngaylap='" & ngayls & "',makh=N'" & Replace(txtMaKH.Text, "'", "''") & "',noidung=N'" & Replace(txtNoiDung.Text, "'", "''") & "',sotien=" & SoTienSql() & ",soctgoc=" & Val(txtSoCTGoc.EditValue) & ",idphieuxuat=N'" & Replace(txtSoPhieuTN.Text, "'", "''") & "',strtien=N'" & Replace(txtTienTungPhieu.Text, "'", "''") & "',thang=" & dNgayLap.DateTime.Month & ",nam=" & dNgayLap.DateTime.Year & ",truno=" & flag & ",tiengui=" & b & ",thukhac=" & thukhac & " where sophieu=N'" & Replace(txtSoPhieu.Text, "'", "''") & "'"
            cnn.ExeCuteNonquery(strsql)
            ' The old list is cleared before the new list is set. A delivery voucher that appears
            ' in both lists therefore ends with truno=1; doing it the other way round would clear
            ' it.
            If strphieutruno <> "" Then
                strsql = "update tbl_phieuxuat set truno=0 where sophieu in (" & DanhSachSoPhieu(strphieutruno) & ")"
                cnn.ExeCuteNonquery(strsql)
            End If
            If txtSoPhieuTN.Text <> "" Then
                strsql = "update tbl_phieuxuat set truno=1 where sophieu in (" & DanhSachSoPhieu(txtSoPhieuTN.Text) & ")"
                cnn.ExeCuteNonquery(strsql)
            End If
            ' The old amount is reversed using the old tiengui, month and year. tiennos is a
            ' Double turned into text under the current culture, so a decimal comma is swapped for
            ' a dot before SQL reads it.
            strsql = "update tbl_ctSoQuy set thu=thu-" & Replace(tiennos, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & strsearch & "'" _
                & " and stt in (select stt from tbl_soquytienmat where tiengui=" & tienguis & " and thang=" & ts & " and nam=" & ns & ")"
            cnn.ExeCuteNonquery(strsql)
            strsql = "update tbl_soquytienmat set thu=thu-" & Replace(tiennos, ",", ".") & ",cuoiky=cuoiky-" & Replace(tiennos, ",", ".") & " where tiengui=" & tienguis & " and thang=" & ts & " and nam=" & ns
            cnn.ExeCuteNonquery(strsql)
            ' These deletes drop every row the reversal left at zero. They apply to the whole
            ' table, not just to this voucher.
            strsql = "delete tbl_ctsoquy where thu=0 and chi=0"
            cnn.ExeCuteNonquery(strsql)
            strsql = "delete tbl_soquytienmat where thu=0 and chi=0 and dauky=0 and cuoiky=0"
            cnn.ExeCuteNonquery(strsql)
            strsql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & taikhoan & "',N'Cập nhật phiếu thu',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            cnn.ExeCuteNonquery(strsql)
            ' Debt is reversed only if the previously saved state deducted debt. The credit goes
            ' down and the closing debt goes up by the same amount, because the earlier deduction
            ' had lowered it.
            If nos = 1 Then
                strsql = "update tbl_ctcnban set psco=psco-" & Replace(tiennos, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & strsearch & "' and makh=N'" & Replace(makhs, "'", "''") & "'"
                cnn.ExeCuteNonquery(strsql)
                strsql = "update tbl_congnoban set psco=psco-" & Replace(tiennos, ",", ".") & ",cuoiky=cuoiky+" & Replace(tiennos, ",", ".") & " where makh=N'" & Replace(makhs, "'", "''") & "' and thang=" & ts & " and nam=" & ns
                cnn.ExeCuteNonquery(strsql)
                strsql = "delete tbl_ctcnban where psno=0 and psco=0"
                cnn.ExeCuteNonquery(strsql)
                strsql = "delete tbl_congnoban where psno=0 and psco=0 and dauky=0 and cuoiky=0"
                cnn.ExeCuteNonquery(strsql)
                ' This mirrors the add loop: it walks the previously saved voucher and amount
                ' lists and gives back each paid amount, so the new lists can be applied afresh
                ' below.
                If ts_trunotheophieu = 1 Then
                    If strphieutruno <> "" Then
                        strphieuchu = strphieutruno
                        strtiencon = strtientruno
                        Do While strphieuchu <> ""
                            If InStr(strphieuchu, ",") > 0 Then
                                strphieuhet = Strings.Left(strphieuchu, InStr(strphieuchu, ",") - 1)
                                strphieuchu = Mid(strphieuchu, InStr(strphieuchu, ",") + 1)
                            Else
                                strphieuhet = strphieuchu
                                strphieuchu = ""
                            End If
                            If InStr(strtiencon, ",") > 0 Then
                                strtiennho = Strings.Left(strtiencon, InStr(strtiencon, ",") - 1)
                                strtiencon = Mid(strtiencon, InStr(strtiencon, ",") + 1)
                            Else
                                strtiennho = strtiencon
                                strtiencon = ""
                            End If
                            strsql = "update tbl_phieuxuat set datra=datra-" & Val(strtiennho) & ", conno=conno+" & Val(strtiennho) & " where sophieu=N'" & Replace(strphieuhet, "'", "''") & "'"
                            cnn.ExeCuteNonquery(strsql)
                        Loop
                    End If
                End If
            End If
            ' With the old effects removed, the new state is applied the same way as on the
            ' new-voucher path.
            Me.CapNhatSoquy(dNgayLap.DateTime.Month, dNgayLap.DateTime.Year, b)
            If flag = 1 Then
                Me.CapNhatCongNo(txtMaKH.Text, dNgayLap.DateTime.Month, dNgayLap.DateTime.Year)
                If ts_trunotheophieu = 1 Then
                    If GridView2.SelectedRowsCount > 0 Then
                        strsophieunho = txtSoPhieuTN.Text
                        strphieutenho = txtTienTungPhieu.Text
                        Do While strsophieunho <> ""
                            If InStr(strsophieunho, ",") > 0 Then
                                recSoPhieu = Strings.Left(strsophieunho, InStr(strsophieunho, ",") - 1)
                                strsophieunho = Mid(strsophieunho, InStr(strsophieunho, ",") + 1)
                            Else
                                recSoPhieu = strsophieunho
                                strsophieunho = ""
                            End If
                            If InStr(strphieutenho, ",") > 0 Then
                                recTien = Strings.Left(strphieutenho, InStr(strphieutenho, ",") - 1)
                                strphieutenho = Mid(strphieutenho, InStr(strphieutenho, ",") + 1)
                            Else
                                recTien = strphieutenho
                                strphieutenho = ""
                            End If
                            strsql = "update tbl_phieuxuat set datra=datra+" & Val(recTien) & ", conno=conno-" & Val(recTien) & " where sophieu=N'" & Replace(recSoPhieu, "'", "''") & "'"
                            cnn.ExeCuteNonquery(strsql)
                        Loop
                    End If
                End If
            End If
            frmFlash.Close()
            ' The snapshot is refreshed so that a further edit reverses this save rather than the
            ' earlier one.
            ts = dNgayLap.DateTime.Month
            ns = dNgayLap.DateTime.Year
            nos = flag
            makhs = txtMaKH.Text
            ngays = dNgayLap.EditValue
            tiennos = Val(txtSoTien.EditValue)
            tienguis = b
            spsua = txtSoPhieu.Text
            strtientruno = txtTienTungPhieu.Text
            strphieutruno = txtSoPhieuTN.Text
            sua = False
            MoTextP(False) : MoButtonP(True, False, False, True, True, True)
            gv2.Enabled = False
            Call LoadPhieu()
            MsgBox("Sửa thành công")
            cmdXem.Enabled = True : cmdDanhSach.Enabled = True
            cmdMoi.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Turns a comma list into a quoted SQL IN list, trimming items, dropping blanks and doubling
    ''' quotes. For example, " PX01, ,PX02" gives N'PX01',N'PX02'.
    ''' </summary>
    Private Function DanhSachSoPhieu(ByVal ds As String) As String
        Dim kq As New System.Collections.Generic.List(Of String)
        For Each sp As String In ds.Split(","c)
            If sp.Trim() <> "" Then kq.Add("N'" & Replace(sp.Trim(), "'", "''") & "'")
        Next
        ' An empty list still returns a literal, which keeps the IN clause syntactically valid.
        If kq.Count = 0 Then Return "N''"
        Return String.Join(",", kq.ToArray())
    End Function

    ''' <summary>
    ''' The amount text has any comma turned into a dot, is read by Val (which stops at the first
    ''' character that is not part of a number), and is written back with the invariant culture. For
    ''' example, 1234,5 becomes 1234.5.
    ''' </summary>
    Private Function SoTienSql() As String
        Return Val(Replace(CStr(txtSoTien.EditValue), ",", ".")).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
