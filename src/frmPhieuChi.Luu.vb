' Saves the payment voucher on the form, inserting a new row when moi is True or rewriting the
' existing one when sua is True. Both paths check the supplier's closing debt and, when
' ts_rangbuottienmat is 1, the fund's closing balance. They then write the voucher row, flag the
' linked receipts in tbl_phieunhap, append a log row to tbl_nhatky, and call CapNhatSoquy and, for
' debt deductions, CapNhatCongNo. The edit path first reverses the old voucher's effect using the
' form-level fields ts, ns, nos, mnccs, ngays, tiennos, tienguis, strphieutruno and strtientruno.
' Both paths refill those fields after a successful save, so the next edit reverses the amounts
' just stored.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmPhieuChi
    Inherits System.Windows.Forms.Form


    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        ' Stops before any database work when TextRongP returns True.
        If TextRongP() Then Exit Sub
        Dim data As New ClsDuLieu
        'bat loi ngay, thang
        Dim ngayy As String
        ' Pads the day to two digits, so day 5 becomes "05"; the month below is padded the same
        ' way.
        If dNgayLap.DateTime.Day < 10 Then
            ngayy = "0" & dNgayLap.DateTime.Day
        Else
            ngayy = dNgayLap.DateTime.Day
        End If
        Dim thangg As String
        If dNgayLap.DateTime.Month < 10 Then
            thangg = "0" & dNgayLap.DateTime.Month
        Else
            thangg = dNgayLap.DateTime.Month
        End If
        Dim sql As String
        ' Takes the date from the picker but the time from the clock, in month/day/year order.
        ' Month 2, day 3 and a clock time of 9:05:07 give "02/03/" plus the year, then "
        ' 09:05:07".
        Dim str As String = thangg & "/" & ngayy & "/" & dNgayLap.DateTime.Year
        Dim bayGio As Date = Date.Now
        If bayGio.Hour < 10 Then
            str = str & " 0" & bayGio.Hour
        Else
            str = str & " " & bayGio.Hour
        End If
        If bayGio.Minute < 10 Then
            str = str & ":0" & bayGio.Minute
        Else
            str = str & ":" & bayGio.Minute
        End If
        If bayGio.Second < 10 Then
            str = str & ":0" & bayGio.Second
        Else
            str = str & ":" & bayGio.Second
        End If

        ' The three check boxes become 0/1 integers because they are written straight into the SQL
        ' text as numbers.
        Dim chikhac As Integer
        If chkChiKhac.Checked = False Then
            chikhac = 0
        Else
            chikhac = 1
        End If

        Dim tru As Integer
        If chkTruNo.Checked = False Then
            tru = 0
        Else
            tru = 1
        End If

        ' tg picks the fund: 0 gives the cash-shortage message and 1 the deposit message further
        ' down, and it is stored in the tiengui column.
        Dim tg As Integer
        If chkTiengui.Checked = False Then
            tg = 0
        Else
            tg = 1
        End If

        'kiem tra xem no so tru da chuyen ket ky trc hay chua
        If tru = 1 Then
            ' Reads the supplier's closing debt for the voucher's month and year. The rows are
            ' sorted by stt descending, so the single Read below sees the row with the highest
            ' stt.
            sql = "select cuoiky from tbl_congnomua where thang=" & dNgayLap.DateTime.Month & " and nam=" & dNgayLap.DateTime.Year _
                & " and mancc=N'" & Replace(txtMaNCC.Text, "'", "''") & "' group by cuoiky, stt order by stt desc"
            Dim dr As SqlDataReader = data.ExeCuteReader(sql)
            ' With no debt row for that month, a deduction cannot be checked, so the save stops
            ' and focus goes back to the deduction box.
            If dr.Read = False Then
                MsgBox("Nhà cung cấp không có nợ cuối kỳ để trừ, vui lòng kết chuyển số dư nợ kỳ trước sang")
                chkTruNo.Focus()
                dr.Close()
                Exit Sub
            End If
            If sua = True Then
                ' When editing a voucher that deducted debt for the same supplier and month, the debt
                ' already carries its old deduction, so tiennos is added back. For example, a debt of 1,000 with an old
                ' amount of 400 allows up to 1,400.
                Dim tienhoan As Double = 0
                If nos = 1 AndAlso mnccs = txtMaNCC.Text AndAlso ts = dNgayLap.DateTime.Month AndAlso ns = dNgayLap.DateTime.Year Then tienhoan = tiennos
                ' Val on the amount gives 0 for empty or non-numeric text, so such an amount
                ' always passes this check.
                If dr.GetValue(0) + tienhoan < Val(txtSoTien.EditValue) Then
                    MsgBox("Số tiền nợ nhà cung cấp còn: " & FormatNumber(dr.GetValue(0) + tienhoan, 0) & " số tiền trừ nợ không thể > số nợ cuối kỳ đang nợ")
                    txtSoTien.Focus()
                    dr.Close()
                    Exit Sub
                End If
                dr.Close()
            End If
            ' A new voucher has nothing to add back, so the whole amount must fit in the closing
            ' debt. For example, a debt of 1,000 rejects 1,200.
            If moi = True Then
                If dr.GetValue(0) < Val(txtSoTien.EditValue) Then
                    MsgBox("Số tiền nợ nhà cung cấp còn: " & FormatNumber(dr.GetValue(0), 0) & " số tiền trừ nợ không thể > số nợ cuối kỳ đang nợ")
                    txtSoTien.Focus()
                    dr.Close()
                    Exit Sub
                End If
                dr.Close()
            End If
        End If
        ' Text summary of the new values, stored as the new-value column of the log row.
        strcapnhatmoi = "Số phiếu: " & txtSoPhieu.Text & "; Ngày: " & dNgayLap.Text & "; Mã người nhận: " & txtMaNCC.Text & "; Số tiền: " & txtSoTien.Text _
            & "; Trừ nợ: " & tru & "; Số phiếu trừ nợ: " & txtSophieuTN.Text

        If moi = True Then
            ' Looks for an existing voucher with the same number. On a match it puts the next free
            ' number from NextId into the box and stops, so the user must press save again.
            sql = "select sophieu from tbl_phieuchi where sophieu=N'" & Replace(txtSoPhieu.Text, "'", "''") & "'"
            Dim dr1 As SqlDataReader = data.ExeCuteReader(sql)
            If dr1.Read = True Then
                MsgBox("Số phiếu bị trùng")
                txtSoPhieu.Text = data.NextId("tbl_phieuchi", "sophieu", 5)
                dr1.Close()
                Exit Sub
            End If
            dr1.Close()
            dr1.Close()
            ' The splash form is shown and DoEvents lets it paint before the slow chain of queries
            ' starts.
            nhanflash = "Đang thực hiện..."
            My.Forms.frmFlash.Show()
            Application.DoEvents()
            'kiem tra xem co quan tri dc ben rang buoc tien mat

            If ts_rangbuottienmat = 1 Then
                ' Requires a fund row for this month, year and fund whose cuoiky is at least the
                ' amount. Commas become dots so a decimal written as "1500,5" reaches SQL as
                ' 1500.5.
                sql = "select cuoiky from tbl_soquytienmat where tiengui=" & tg & " and cuoiky>=" & Replace(txtSoTien.EditValue, ",", ".") & " and thang=" & dNgayLap.DateTime.Month _
                    & " and nam=" & dNgayLap.DateTime.Year
                Dim dzz As SqlDataReader = data.ExeCuteReader(sql)
                If dzz.Read = False Then
                    dzz.Close()
                    ' Every exit after the splash is shown closes it first, so it does not stay on
                    ' screen behind the message box.
                    My.Forms.frmFlash.Close()
                    Application.DoEvents()
                    If tg = 0 Then
                        MsgBox("Tiền mặt cuối kỳ không đủ lập phiếu chi này")
                    Else
                        MsgBox("Tiền gửi cuối kỳ không đủ lập phiếu chi này")
                    End If
                    Exit Sub
                Else
                    dzz.Close()
                End If
            End If
            ' Positional insert, so the order of values must match the column order of
            ' tbl_phieuchi: number, date-time string, supplier, content, amount, original document
            ' count, month, year, deduction flag, manvdn, receipt list, fund, two zeros,
            ' other-expense flag, amount list.
            sql = "insert into tbl_phieuchi values(N'" & Replace(txtSoPhieu.Text, "'", "''") & "','" & str & "',N'" & Replace(txtMaNCC.Text, "'", "''") & "',N'" & Replace(txtNoiDung.Text, "'", "''") _
                & "'," & Replace(txtSoTien.EditValue, ",", ".") & "," & Val(txtSoCTGoc.EditValue) & "," & dNgayLap.DateTime.Month _
                & "," & dNgayLap.DateTime.Year & "," & tru & ",N'" & Replace(manvdn, "'", "''") & "',N'" & Replace(txtSophieuTN.Text, "'", "''") & "'," & tg & ",0,0," & chikhac _
                & ",N'" & Replace(txtTientungPhieu.Text, "'", "''") & "')"
            data.ExeCuteNonquery(sql)
            ' Flags every receipt named in the deduction list as paid by deduction.
            If txtSophieuTN.Text <> "" Then
                sql = "update tbl_phieunhap set truno=1 where sophieu in (" & DanhSachSoPhieu(txtSophieuTN.Text) & ")"
                data.ExeCuteNonquery(sql)
            End If
            ' Log row with time, account, action name, old summary and new summary.
            sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'" & "Lập mới phiếu chi" & "',N'" & Replace(strcapnhatcu, "'", "''") _
                & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            data.ExeCuteNonquery(sql)
            ' Runs only after the voucher row is stored, with the voucher's own month, year and
            ' fund.
            CapNhatSoquy(dNgayLap.DateTime.Month, dNgayLap.DateTime.Year, tg)
            If tru = 1 Then
                CapNhatCongNo(txtMaNCC.Text, dNgayLap.DateTime.Month, dNgayLap.DateTime.Year)
                'TRU NO THEO CHUNG TU GOC
                If ts_trunotheophieu = 1 Then
                    ' Per-receipt payments are applied only when rows are selected in GridView2
                    ' and ts_trunotheophieu is 1.
                    If GridView2.SelectedRowsCount > 0 Then
                        Dim chuoi As String = txtSophieuTN.Text
                        Dim schuoitien As String = txtTientungPhieu.Text
                        Dim str1 As String
                        Dim strtinh As String
                        ' Walks the receipt list and the amount list in step, pairing the i-th
                        ' number with the i-th amount. "PN1,PN2" with "300,200" adds 300 to datra
                        ' and takes 300 from conno on PN1, then does the same with 200 on PN2. A
                        ' shorter amount list yields "" and Val turns that into 0.
                        Do While chuoi <> ""
                            If InStr(chuoi, ",") > 0 Then
                                str1 = Microsoft.VisualBasic.Left(chuoi, InStr(chuoi, ",") - 1)
                                chuoi = Mid(chuoi, InStr(chuoi, ",") + 1)
                            Else
                                str1 = chuoi
                                chuoi = ""
                            End If
                            If InStr(schuoitien, ",") > 0 Then
                                strtinh = Microsoft.VisualBasic.Left(schuoitien, InStr(schuoitien, ",") - 1)
                                schuoitien = Mid(schuoitien, InStr(schuoitien, ",") + 1)
                            Else
                                strtinh = schuoitien
                                schuoitien = ""
                            End If
                            sql = "update tbl_phieunhap set datra=datra+" & Val(strtinh) & ", conno=conno-" & Val(strtinh) & " where sophieu=N'" & Replace(str1, "'", "''") & "'"
                            data.ExeCuteNonquery(sql)
                        Loop
                    End If
                End If
            End If


            My.Forms.frmFlash.Close()
            Application.DoEvents()

            ' Remembers what was just saved, so a following edit can undo exactly these amounts,
            ' dates and receipts.
            ts = dNgayLap.DateTime.Month
            ns = dNgayLap.DateTime.Year
            nos = tru
            mnccs = txtMaNCC.Text
            ngays = CDate(dNgayLap.EditValue)
            tiennos = Val(txtSoTien.EditValue)
            spsua = txtSoPhieu.Text
            tienguis = tg
            strphieutruno = txtSophieuTN.Text
            strtientruno = txtTientungPhieu.Text
            ' Leaves insert mode and locks the inputs; the button states match the ones set after
            ' an edit.
            moi = False
            MoTextP(False)
            MoButtonP(True, False, False, True, True, True)
            gv2.Enabled = False
            indext = GridView1.RowCount
            LoadPhieu()
            MsgBox("Lưu thành công")
            cmdXem.Enabled = True
            cmdDanhSach.Enabled = True
            cmdMoi.Focus()
        End If


        ' Edit path: check the balance, rewrite the row, undo the old fund and debt effects, then
        ' apply the new ones.
        If sua = True Then
            ' Rebuilds the old voucher date as mm/dd/yyyy so it matches CONVERT(VARCHAR(10),
            ' ngayps, 101), which produces that layout in SQL Server.
            Dim ngaycu0, thangcu0, ngayyc As String
            If ngays.Date.Day < 10 Then
                ngaycu0 = "0" & ngays.Date.Day
            Else
                ngaycu0 = ngays.Date.Day
            End If
            If ngays.Date.Month < 10 Then
                thangcu0 = "0" & ngays.Date.Month
            Else
                thangcu0 = ngays.Date.Month
            End If

            ngayyc = thangcu0 & "/" & ngaycu0 & "/" & ngays.Date.Year
            nhanflash = "Đang thực hiện..."
            My.Forms.frmFlash.Show()
            Application.DoEvents()

            If ts_rangbuottienmat = 1 Then
                ' In the same month, year and money type, the old amount was already taken out of
                ' cuoiky, so it is added back before comparing. Otherwise the whole new amount
                ' must fit. For example, cuoiky 200 with an old amount of 500 passes a new amount
                ' of 700.
                If ts = dNgayLap.DateTime.Month And ns = dNgayLap.DateTime.Year And tienguis = tg Then
                    sql = "select cuoiky from tbl_soquytienmat where tiengui=" & tg & " and cuoiky+" & Strings.Replace(tiennos, ",", ".") & ">=" & Replace(txtSoTien.EditValue, ",", ".") _
                        & " and thang=" & dNgayLap.DateTime.Month _
                        & " and nam=" & dNgayLap.DateTime.Year
                Else
                    sql = "select cuoiky from tbl_soquytienmat where tiengui=" & tg & " and cuoiky>=" & Replace(txtSoTien.EditValue, ",", ".") & " and thang=" & dNgayLap.DateTime.Month _
                        & " and nam=" & dNgayLap.DateTime.Year
                End If
                Dim dzz As SqlDataReader = data.ExeCuteReader(sql)
                If dzz.Read = False Then
                    dzz.Close()
                    My.Forms.frmFlash.Close()
                    Application.DoEvents()
                    If tg = 0 Then
                        MsgBox("Tiền mặt cuối kỳ không đủ lập phiếu chi này")
                    Else
                        MsgBox("Tiền gửi cuối kỳ không đủ lập phiếu chi này")
                    End If

                    Exit Sub
                Else
                    dzz.Close()
                End If
            End If
            ' The rewrite also resets duyetsua to 0 and moves the voucher to the new month and
            ' year.
            sql = "update tbl_phieuchi set duyetsua=0, ngaylap='" & str & "',mancc=N'" & Replace(txtMaNCC.Text, "'", "''") & "',noidung=N'" & Replace(txtNoiDung.Text, "'", "''") _
                & "',sotien=" & Replace(txtSoTien.EditValue, ",", ".") & ",soctgoc=" & Val(txtSoCTGoc.EditValue) & ",idphieunhap=N'" & Replace(txtSophieuTN.Text, "'", "''") & "',strtien=N'" & Replace(txtTientungPhieu.Text, "'", "''") & "',thang=" _
                & dNgayLap.DateTime.Month & ",nam=" & dNgayLap.DateTime.Year _
                & ",truno=" & tru & ",tiengui=" & tg & ",chikhac=" & chikhac & " where sophieu=N'" & Replace(txtSoPhieu.Text, "'", "''") & "'"
            data.ExeCuteNonquery(sql)
            ' Clears the flag on the old receipts before setting it on the new ones. A receipt in
            ' both lists ends up flagged because the second update runs last.
            If strphieutruno <> "" Then
                sql = "update tbl_phieunhap set truno=0 where sophieu in (" & DanhSachSoPhieu(strphieutruno) & ")"
                data.ExeCuteNonquery(sql)
            End If
            If txtSophieuTN.Text <> "" Then
                sql = "update tbl_phieunhap set truno=1 where sophieu in (" & DanhSachSoPhieu(txtSophieuTN.Text) & ")"
                data.ExeCuteNonquery(sql)
            End If
            ' Takes the old amount off the fund detail rows dated on the old day that belong to
            ' the old fund's month rows.
            sql = "update tbl_ctSoQuy set chi=chi-" & Strings.Replace(tiennos, ",", ".") _
                & " where CONVERT (VARCHAR(10), ngayps, 101)='" & ngayyc & "'" _
                & " and stt in (select stt from tbl_soquytienmat where tiengui=" & tienguis & " and thang=" & ts & " and nam=" & ns & ")"
            data.ExeCuteNonquery(sql)
            ' Undoes the old amount on the fund summary. For example, chi 900 and cuoiky 100 with
            ' an old amount of 400 become chi 500 and cuoiky 500.
            sql = "update tbl_soquytienmat set chi=chi-" & Strings.Replace(tiennos, ",", ".") _
                & ",cuoiky=cuoiky+" & Strings.Replace(tiennos, ",", ".") & " where tiengui=" & tienguis & " and thang=" & ts & " and nam=" & ns
            data.ExeCuteNonquery(sql)
            ' Removes detail and summary rows that the reversal left empty. These deletes cover
            ' the whole table, not just the rows touched here.
            sql = "delete tbl_ctsoquy where thu=0 and chi=0"
            data.ExeCuteNonquery(sql)
            sql = "delete tbl_soquytienmat where thu=0 and chi=0 and dauky=0 and cuoiky=0"
            data.ExeCuteNonquery(sql)
            ' Rebuilt here because the balance check above can still exit without saving.
            strcapnhatmoi = "Số phiếu: " & txtSoPhieu.Text & "; Ngày: " & dNgayLap.Text & "; Mã người nhận: " & txtMaNCC.Text & "; Số tiền: " & txtSoTien.Text _
                & "; Trừ nợ: " & tru & "; Số phiếu trừ nợ: " & txtSophieuTN.Text
            sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'" & "Cập nhật phiếu chi" & "',N'" & Replace(strcapnhatcu, "'", "''") _
                & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            data.ExeCuteNonquery(sql)

            ' nos is the old voucher's deduction flag, so the old debt effect is undone only if
            ' the old voucher deducted debt, even when the new one does not.
            If nos = 1 Then
                ' Removes the old amount from the old supplier's credit detail on the old date,
                ' then from that supplier's month summary, adding it back to cuoiky.
                sql = "update tbl_ctcnmua set psco=psco-" & Replace(tiennos, ",", ".") _
                    & " where CONVERT (VARCHAR(10), ngayps, 101)='" & ngayyc & "' and mancc=N'" & Replace(mnccs, "'", "''") & "'"
                data.ExeCuteNonquery(sql)

                sql = "update tbl_congnomua set psco=psco-" & Replace(tiennos, ",", ".") & ",cuoiky=cuoiky+" & Replace(tiennos, ",", ".") _
                    & " where mancc=N'" & Replace(mnccs, "'", "''") & "' and thang=" & ts & " and nam=" & ns
                data.ExeCuteNonquery(sql)
                ' As with the fund tables, rows emptied by the reversal are deleted across the
                ' whole table.
                sql = "delete tbl_ctcnmua where psno=0 and psco=0"
                data.ExeCuteNonquery(sql)
                sql = "delete tbl_congnomua where psno=0 and psco=0 and dauky=0 and cuoiky=0"
                data.ExeCuteNonquery(sql)
                If ts_trunotheophieu = 1 Then
                    If strphieutruno <> "" Then
                        ' Uses the receipt and amount lists from before the edit and gives those
                        ' payments back. This must run before the loop further down that applies the
                        ' new lists, because the same receipt can appear in both lists.
                        Dim chuoi As String = strphieutruno
                        Dim schuoitien As String = strtientruno
                        Dim str1 As String
                        Dim strtinh As String
                        Do While chuoi <> ""
                            If InStr(chuoi, ",") > 0 Then
                                str1 = Microsoft.VisualBasic.Left(chuoi, InStr(chuoi, ",") - 1)
                                chuoi = Mid(chuoi, InStr(chuoi, ",") + 1)
                            Else
                                str1 = chuoi
                                chuoi = ""
                            End If
                            If InStr(schuoitien, ",") > 0 Then
                                strtinh = Microsoft.VisualBasic.Left(schuoitien, InStr(schuoitien, ",") - 1)
                                schuoitien = Mid(schuoitien, InStr(schuoitien, ",") + 1)
                            Else
                                strtinh = schuoitien
                                schuoitien = ""
                            End If
                            sql = "update tbl_phieunhap set datra=datra-" & Val(strtinh) & ", conno=conno+" & Val(strtinh) & " where sophieu=N'" & Replace(str1, "'", "''") & "'"
                            data.ExeCuteNonquery(sql)
                        Loop
                    End If
                End If
            End If
            ' With the old effects removed, the fund and debt are applied again from the values
            ' now on the form.
            CapNhatSoquy(dNgayLap.DateTime.Month, dNgayLap.DateTime.Year, tg)
            If tru = 1 Then
                CapNhatCongNo(txtMaNCC.Text, dNgayLap.DateTime.Month, dNgayLap.DateTime.Year)
                'TRU NO THEO CHUNG TU GOC
                If ts_trunotheophieu = 1 Then
                    ' Same pairing walk as in the insert path, now adding the new per-receipt
                    ' amounts after the old ones were given back.
                    If GridView2.SelectedRowsCount > 0 Then
                        Dim chuoi As String = txtSophieuTN.Text
                        Dim schuoitien As String = txtTientungPhieu.Text
                        Dim str1 As String
                        Dim strtinh As String
                        Do While chuoi <> ""
                            If InStr(chuoi, ",") > 0 Then
                                str1 = Microsoft.VisualBasic.Left(chuoi, InStr(chuoi, ",") - 1)
                                chuoi = Mid(chuoi, InStr(chuoi, ",") + 1)
                            Else
                                str1 = chuoi
                                chuoi = ""
                            End If
                            If InStr(schuoitien, ",") > 0 Then
                                strtinh = Microsoft.VisualBasic.Left(schuoitien, InStr(schuoitien, ",") - 1)
                                schuoitien = Mid(schuoitien, InStr(schuoitien, ",") + 1)
                            Else
                                strtinh = schuoitien
                                schuoitien = ""
                            End If
                            sql = "update tbl_phieunhap set datra=datra+" & Val(strtinh) & ", conno=conno-" & Val(strtinh) & " where sophieu=N'" & Replace(str1, "'", "''") & "'"
                            data.ExeCuteNonquery(sql)
                        Loop
                    End If
                End If
            End If
            My.Forms.frmFlash.Close()
            Application.DoEvents()

            ' Stores the edited values as the new baseline for the next edit.
            ts = dNgayLap.DateTime.Month
            ns = dNgayLap.DateTime.Year
            nos = tru
            mnccs = txtMaNCC.Text
            ngays = CDate(dNgayLap.EditValue)
            tiennos = Val(txtSoTien.EditValue)
            spsua = txtSoPhieu.Text
            tienguis = tg
            strphieutruno = txtSophieuTN.Text
            strtientruno = txtTientungPhieu.Text
            sua = False
            MoTextP(False)
            MoButtonP(True, False, False, True, True, True)
            gv2.Enabled = False
            LoadPhieu()
            MsgBox("Sửa thành công")
            cmdXem.Enabled = True
            cmdDanhSach.Enabled = True
            cmdMoi.Focus()
            ' Ends the handler here so nothing after the edit block runs.
            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' Turns a comma list of receipt numbers into the body of an SQL IN list. It trims each part,
    ''' drops blank parts and doubles apostrophes, so "PN1, PN2,," gives "N'PN1',N'PN2'". An input
    ''' with no usable parts gives "N''" so that "in ()" never appears.
    ''' </summary>
    Private Function DanhSachSoPhieu(ByVal chuoi As String) As String
        Dim ds As New System.Collections.Generic.List(Of String)
        For Each s As String In chuoi.Split(","c)
            Dim sp As String = s.Trim()
            If sp <> "" Then ds.Add("N'" & Replace(sp, "'", "''") & "'")
        Next
        If ds.Count = 0 Then Return "N''"
        Return String.Join(",", ds.ToArray())
    End Function


End Class
