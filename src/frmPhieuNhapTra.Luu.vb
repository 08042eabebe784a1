Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns

Partial Public Class frmPhieuNhapTra
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the receipt on screen in one of two modes, chosen by the moi and sua flags. For a new
    ''' receipt it checks that the ID is unused and inserts the header with the detail grid's total.
    ''' It then inserts each GridView2 row as a numbered detail line. When ts_trukhohang is 1, it
    ''' also adds that line to the matching stock row for the receipt's month, or creates one. For
    ''' an edit it calls KiemTraSLTonDaXuat and XoaChiTiet with the stored month and year, updates
    ''' the header, re-inserts the details the same way and writes a log row with the old and new
    ''' text. Both modes refresh the shared receipt fields, reload the list through LoadPhieu and
    ''' lock the inputs again.
    ''' </summary>
    Private Sub cmdLuu_Click(sender As System.Object, e As System.EventArgs) Handles cmdLuu.Click
        Dim dunoheo As Integer
        If TextRongP() = True Then Exit Sub
        If GridView2.RowCount <= 0 Then
            MsgBox("Không có dữ liệu để lưu")
            Exit Sub
        End If
        Dim dl As New ClsDuLieu
        Dim mh, dvt As String
        Dim co, ngaylapmoi, thang, ngay As String

        ' Day and month are zero-padded and joined as month/day/year text, so 5 March 2024 becomes
        ' "03/05/2024". This text goes straight into the SQL as the receipt date.
        If dNgayLap.DateTime.Day < 10 Then
            ngay = "0" & dNgayLap.DateTime.Day
        Else
            ngay = dNgayLap.DateTime.Day
        End If
        If dNgayLap.DateTime.Month < 10 Then
            thang = "0" & dNgayLap.DateTime.Month
        Else
            thang = dNgayLap.DateTime.Month
        End If
        ngaylapmoi = thang & "/" & ngay & "/" & dNgayLap.DateTime.Year
        If moi = True Then
            ' The ID shown by cmdMoi may already be taken by the time of saving. On a clash the
            ' next free id is proposed and the save stops, so the user must press save again.
            co = "select id from tbl_phieunhaptra where id=" & Val(txtID.Text)
            Dim dre As SqlDataReader = dl.ExeCuteReader(co)
            If dre.Read Then
                MsgBox("ID phiếu nhập trả bị trùng")
                txtID.Text = dl.NextIdNum("tbl_phieunhaptra", "id")
                dre.Close()
                Exit Sub
            End If
            dre.Close()
            dre.Close()
            ' The splash form appears only after the duplicate check has passed.
            nhanflash = "Đang thực hiện..."
            frmFlash.Show()
            Application.DoEvents()
            Dim dongia, dg, chiphi, thanhtien, thanhtiencong, stong, soluong As Double
            Dim ngayhandung, solo As String
            Dim ii, idctp, idn, idm As Integer
            ' The header total is the unrounded sum of the detail amounts. The edit path rounds
            ' the same sum to whole units.
            thanhtiencong = GridView2.Columns(8).SummaryItem.SummaryValue
            ' Values follow the table's column order: id, receipt number, date, customer, total,
            ' month, year and the logged-in staff code. Commas in numbers become dots, so a
            ' culture that writes 1234,5 still sends 1234.5 to SQL.
            co = "insert into tbl_phieunhaptra values(" & Val(txtID.Text) & ",N'" & Replace(txtSoPhieu.Text, "'", "''") & "','" & ngaylapmoi & "',N'" & Replace(txtMaKH.Text, "'", "''") & "'," & Replace(thanhtiencong, ",", ".") & "," & dNgayLap.DateTime.Month & "," & dNgayLap.DateTime.Year & ",N'" & Replace(manvdn, "'", "''") & "')"
            dl.ExeCuteNonquery(co)
            ' strcapnhatcu collects a text record of the saved receipt. A later edit uses it as
            ' the "before" text in its log row.
            strcapnhatcu = "Số phiếu: " & txtSoPhieu.Text & "; ngày lập: " & ngaylapmoi & "; Mã KH: " & txtMaKH.Text & "; Tổng tiền: " & Replace(thanhtiencong, ",", ".") & "; Tháng: " & dNgayLap.DateTime.Month & "; Năm: " & dNgayLap.DateTime.Year & " ["
            For ii = 0 To GridView2.RowCount - 1
                mh = GridView2.GetRowCellValue(ii, "Mã MH")
                dvt = GridView2.GetRowCellValue(ii, "ĐVT")
                solo = GridView2.GetRowCellValue(ii, "Số lô")
                ngayhandung = GridView2.GetRowCellValue(ii, "Hạn dùng")
                chiphi = GridView2.GetRowCellValue(ii, "Chi phí")
                dg = GridView2.GetRowCellValue(ii, "Đơn giá")
                soluong = GridView2.GetRowCellValue(ii, "SL")
                thanhtien = GridView2.GetRowCellValue(ii, "Thành tiền")
                idctp = Val(GridView2.GetRowCellValue(ii, "ID"))
                ' Each row gets the sequence number ii + 1, so the first grid row is 1. LoadCTP
                ' sorts by this value to restore the entry order.
                co = "insert into tbl_ctpNhaptra values(" & Val(txtID.Text) & ",N'" & Replace(mh, "'", "''") & "',N'" & Replace(dvt, "'", "''") & "',N'" & Replace(solo, "'", "''") & "',N'" & Replace(ngayhandung, "'", "''") & "'," & Replace(chiphi, ",", ".") & "," & Replace(dg, ",", ".") & "," & Replace(soluong, ",", ".") & "," & Replace(thanhtien, ",", ".") & "," & ii + 1 & ")"
                dl.ExeCuteNonquery(co)
                strcapnhatcu = strcapnhatcu & " Mã MH: " & mh & "; Số lô: " & solo & "; HD: " & ngayhandung & "; CP: " & chiphi & "; SL: " & soluong & "; giá: " & dg & "; thành tiền: " & thanhtien
                If ts_trukhohang = 1 Then
                    ' The cost price is the unit price plus the cost, so price 10000 and cost 500
                    ' give 10500. A stock row matches only when item, cost price, price, lot,
                    ' expiry, month and year are all equal.
                    dongia = dg + chiphi
                    co = "select id from tbl_tonkho where mamh=N'" & Replace(mh, "'", "''") & "' and giavon=" & Replace(dongia, ",", ".") & " and dongia=" & Replace(dg, ",", ".") & " and solo=N'" & Replace(solo, "'", "''") & "' and handung=N'" & Replace(ngayhandung, "'", "''") & "' and thang=" & dNgayLap.DateTime.Month & " and nam=" & dNgayLap.DateTime.Year
                    Dim dre2 As SqlDataReader
                    dre2 = dl.ExeCuteReader(co)
                    If dre2.Read Then
                        ' The matched row's id is copied into the statement text before the reader
                        ' is closed. The reader is closed before the update runs on the same
                        ' helper.
                        co = "update tbl_tonkho set nhap=nhap+" & Replace(soluong, ",", ".") & ",tiennhap=tiennhap+" & Replace(thanhtien, ",", ".") & ",toncuoi=toncuoi+" & Replace(soluong, ",", ".") & ", tientoncuoi=tientoncuoi+" & Replace(thanhtien, ",", ".") & " where id=" & dre2.GetValue(0)
                        dre2.Close()
                        dl.ExeCuteNonquery(co)
                    Else
                        dre2.Close()
                        ' A new stock row starts with zero opening values. The returned quantity
                        ' and amount are entered both as received and as closing values, and the
                        ' cost price comes last.
                        co = "insert into tbl_tonkho values(" & dNgayLap.DateTime.Month & "," & dNgayLap.DateTime.Year & ",N'" & Replace(mh, "'", "''") & "'," & Replace(dg, ",", ".") & ",N'" & Replace(solo, "'", "''") & "',N'" & Replace(ngayhandung, "'", "''") & "',0,0,0," & Replace(soluong, ",", ".") & "," & Replace(thanhtien, ",", ".") & ",0,0," & Replace(soluong, ",", ".") & "," & Replace(dg, ",", ".") & "," & Replace(thanhtien, ",", ".") & ",0,0,0," & Replace(dongia, ",", ".") & ")"
                        dl.ExeCuteNonquery(co)
                    End If
                End If
            Next
            strcapnhatcu = strcapnhatcu & "]"
            frmFlash.Close()
            Application.DoEvents()
            ' The shared fields now describe the receipt just saved, so a later edit or cancel
            ' reads the same values.
            ts = dNgayLap.DateTime.Month
            ns = dNgayLap.DateTime.Year
            nos = dunoheo
            tiennos = Math.Round(GridView2.Columns(8).SummaryItem.SummaryValue, 0)
            makhs = txtMaKH.Text
            ngays = dNgayLap.EditValue
            idsua = txtID.Text
            socts = txtSoPhieu.Text
            manv = manvdn
            ' indext is set to where the new receipt will appear after the reload. In descending
            ' order it is first. In ascending order the old row count is the new last index, so
            ' with 12 rows it lands at index 12.
            If ts_kieusort = "Giảm dần" Then
                indext = 0
            Else
                indext = GridView1.RowCount
            End If
            LoadPhieu()
            MsgBox("Lưu thành công")
            moi = False
            Call MoTextP(False)
            Call MoTextCT(False)
            Call XoaTextCT()
            Call MoButtonP(True, False, False, True, True, True)
            Call MoButtonCT(False, False, False)
            cmdMoi.Focus()
        End If
        'sua
        If sua = True Then
            ' The check uses ts and ns, the month and year stored before the edit. A True result
            ' stops the save before anything is written.
            If KiemTraSLTonDaXuat(ts, ns) = True Then
                Exit Sub
            End If
            Dim giomm, phutmm, thangcu, ngaycu, ngaylap, ngayhandung, solo As String
            If ngays.Date.Day < 10 Then
                ngaycu = "0" & ngays.Date.Day
            Else
                ngaycu = ngays.Date.Day
            End If
            If ngays.Date.Month < 10 Then
                thangcu = "0" & ngays.Date.Month
            Else
                thangcu = ngays.Date.Month
            End If
            ngaylap = thangcu & "/" & ngaycu & "/" & ngays.Date.Year
            nhanflash = "Đang thực hiện..."
            frmFlash.Show()
            Application.DoEvents()
            ' XoaChiTiet runs with the stored id, month and year before the header update and
            ' before the new details are inserted.
            Call XoaChiTiet(Val(txtID.Text), ts, ns)
            Dim dongia, dg, chiphi, thanhtien, thanhtiencong, stong, soluong As Double
            ' Unlike the new path, this total is rounded to whole units. Math.Round sends halves
            ' to the even value.
            thanhtiencong = Math.Round(GridView2.Columns(8).SummaryItem.SummaryValue, 0)
            ' The row is found by idsua, the stored id. The receipt number itself is not changed.
            co = "update tbl_phieunhaptra set ngaylap='" & ngaylapmoi & "',makh=N'" & Replace(txtMaKH.Text, "'", "''") & "',tongtien=" & Replace(thanhtiencong, ",", ".") & ", thang=" & dNgayLap.DateTime.Month & ",nam=" & dNgayLap.DateTime.Year & " where id=" & idsua
            dl.ExeCuteNonquery(co)
            strcapnhatmoi = "Số phiếu: " & txtSoPhieu.Text & "; ngày lập: " & ngaylapmoi & "; Mã KH: " & txtMaKH.Text & "; Tổng tiền: " & Replace(thanhtiencong, ",", ".") & "; Tháng: " & dNgayLap.DateTime.Month & "; Năm: " & dNgayLap.DateTime.Year & " ["
            Dim ii, ictp, idn, idm As Integer
            For ii = 0 To GridView2.RowCount - 1
                mh = GridView2.GetRowCellValue(ii, "Mã MH")
                dvt = GridView2.GetRowCellValue(ii, "ĐVT")
                solo = GridView2.GetRowCellValue(ii, "Số lô")
                ngayhandung = GridView2.GetRowCellValue(ii, "Hạn dùng")
                chiphi = GridView2.GetRowCellValue(ii, "Chi phí")
                dg = GridView2.GetRowCellValue(ii, "Đơn giá")
                soluong = GridView2.GetRowCellValue(ii, "SL")
                thanhtien = GridView2.GetRowCellValue(ii, "Thành tiền")
                ictp = Val(GridView2.GetRowCellValue(ii, "ID"))
                ' Detail rows are inserted again from the grid, with sequence numbers starting
                ' from 1.
                co = "insert into tbl_ctpNhaptra values(" & Val(txtID.Text) & ",N'" & Replace(mh, "'", "''") & "',N'" & Replace(dvt, "'", "''") & "',N'" & Replace(solo, "'", "''") & "',N'" & Replace(ngayhandung, "'", "''") & "'," & Replace(chiphi, ",", ".") & "," & Replace(dg, ",", ".") & "," & Replace(soluong, ",", ".") & "," & Replace(thanhtien, ",", ".") & "," & ii + 1 & ")"
                dl.ExeCuteNonquery(co)
                strcapnhatmoi = strcapnhatmoi & " Mã MH: " & mh & "; Số lô: " & solo & "; HD: " & ngayhandung & "; CP: " & chiphi & "; SL: " & soluong & "; giá: " & dg & "; thành tiền: " & thanhtien
                If ts_trukhohang = 1 Then
                    dongia = dg + chiphi
                    co = "select id from tbl_tonkho where mamh=N'" & Replace(mh, "'", "''") & "' and giavon=" & Replace(dongia, ",", ".") & " and dongia=" & Replace(dg, ",", ".") & " and solo=N'" & Replace(solo, "'", "''") & "' and handung=N'" & Replace(ngayhandung, "'", "''") & "' and thang=" & dNgayLap.DateTime.Month & " and nam=" & dNgayLap.DateTime.Year
                    Dim dre As SqlDataReader
                    dre = dl.ExeCuteReader(co)
                    If dre.Read Then
                        co = "update tbl_tonkho set nhap=nhap+" & Replace(soluong, ",", ".") & ",tiennhap=tiennhap+" & Replace(thanhtien, ",", ".") & ",toncuoi=toncuoi+" & Replace(soluong, ",", ".") & ", tientoncuoi=tientoncuoi+" & Replace(thanhtien, ",", ".") & " where id=" & dre.GetValue(0)
                        dre.Close()
                        dl.ExeCuteNonquery(co)
                    Else
                        dre.Close()
                        co = "insert into tbl_tonkho values(" & dNgayLap.DateTime.Month & "," & dNgayLap.DateTime.Year & ",N'" & Replace(mh, "'", "''") & "'," & Replace(dg, ",", ".") & ",N'" & Replace(solo, "'", "''") & "',N'" & Replace(ngayhandung, "'", "''") & "',0,0,0," & Replace(soluong, ",", ".") & "," & Replace(thanhtien, ",", ".") & ",0,0," & Replace(soluong, ",", ".") & "," & Replace(dg, ",", ".") & "," & Replace(thanhtien, ",", ".") & ",0,0,0," & Replace(dongia, ",", ".") & ")"
                        dl.ExeCuteNonquery(co)
                    End If
                End If
            Next
            strcapnhatmoi = strcapnhatmoi & "]"
            ' The log row holds the current time as month/day/year text, the account, the action
            ' name, and the old and new receipt text. Quotes in each text are doubled.
            co = "insert into tbl_nhatky values(" & "'" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'Cập nhật phiếu nhập trả',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            'Cập nhật nhật ký
            dl.ExeCuteNonquery(co)
            ' The new text becomes the "before" text, so a further edit logs against this version.
            strcapnhatcu = strcapnhatmoi
            frmFlash.Close()
            Application.DoEvents()
            ts = dNgayLap.DateTime.Month
            ns = dNgayLap.DateTime.Year
            nos = dunoheo
            tiennos = Math.Round(GridView2.Columns(8).SummaryItem.SummaryValue, 0)
            makhs = txtMaKH.Text
            ngays = dNgayLap.EditValue
            idsua = txtID.Text
            socts = txtSoPhieu.Text
            manv = manvdn
            ' LoadPhieu reloads with indext unchanged. The edited receipt stays focused as long as
            ' it keeps its position in the list.
            Call LoadPhieu()
            MsgBox("Sửa thành công")
            sua = False
            suact = False
            Call MoTextP(False)
            Call MoTextCT(False)
            Call XoaTextCT()
            Call MoButtonP(True, False, False, True, True, True)
            Call MoButtonCT(False, False, False)
            cmdMoi.Focus()
        End If
        'ket sua
    End Sub
End Class
