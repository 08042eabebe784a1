' Handles editing of a return-receipt slip, and removes a slip's detail lines from stock.
' cmdSua_Click first loads the selected GridView1 row into the header fields and module-level
' variables; a later click checks the slip against stock and user rules, records the old values in
' strcapnhatcu, and puts the form into edit mode. KiemTraSLTonDaXuat and XoaChiTiet match
' tbl_tonkho rows on the same keys: item, lot, expiry, cost price, unit price, month and year. The
' two row-indicator handlers number the grid rows.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmPhieuNhapTra
    Inherits System.Windows.Forms.Form

#Region "Khai bao bien"

#End Region


    ''' <summary>
    ''' Works in two steps. A click with no slip number only loads a slip and exits. A later click
    ''' with the fields filled runs the checks and opens editing.
    ''' </summary>
    Private Sub cmdSua_Click(sender As System.Object, e As System.EventArgs) Handles cmdSua.Click
        Dim tsd As Double

        ' With no slip selected, copies the focused row, or row 0 if indext is negative, into the
        ' fields and the socts/idsua/ngays/makhs/tiennos/ts/ns/manv variables. It then loads the
        ' detail lines and returns without entering edit mode.
        If txtSoPhieu.Text = "" Then
            MsgBox("Chưa chọn phiếu cần sửa")
            If GridView1.RowCount > 0 Then
                If indext >= 0 Then

                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    socts = txtSoPhieu.Text
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = txtID.Text

                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    ngays = dNgayLap.EditValue
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "makh")
                    makhs = txtMaKH.Text
                    tiennos = CDbl(GridView1.GetRowCellValue(indext, "Tổng tiền"))
                    ts = CInt(GridView1.GetRowCellValue(indext, "Tháng"))
                    ns = CInt(GridView1.GetRowCellValue(indext, "Năm"))
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    MoButtonP(True, False, False, True, True, True)
                    LoadCTP(Val(txtID.EditValue))
                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    socts = txtSoPhieu.Text
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = txtID.Text

                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    ngays = dNgayLap.EditValue
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "makh")
                    makhs = txtMaKH.Text
                    tiennos = CDbl(GridView1.GetRowCellValue(indext, "Tổng tiền"))
                    ts = CInt(GridView1.GetRowCellValue(indext, "Tháng"))
                    ns = CInt(GridView1.GetRowCellValue(indext, "Năm"))
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    MoButtonP(True, False, False, True, True, True)
                    LoadCTP(Val(txtID.EditValue))
                End If

            End If
            Exit Sub
        End If

        ' Uses the month and year stored in ts and ns when the slip was loaded. Editing stops if
        ' any detail line's stock has already been issued below its quantity.
        If KiemTraSLTonDaXuat(ts, ns) = True Then
            Exit Sub
        End If

        ' When ts_dangnhap is 1, only the ADMIN account (compared case-insensitively) may edit
        ' another employee's slip. Everyone else must match manvdn.
        If ts_dangnhap = 1 Then
            If StrConv(taikhoan, vbUpperCase) <> "ADMIN" Then
                If manv <> manvdn Then
                    MsgBox("Không được sửa phiếu xuất của nhân viên khác")
                    Exit Sub
                End If
            End If
        End If

        ' Builds a text snapshot of the slip before editing. Header values come first, then each
        ' detail line inside square brackets. The total has its comma replaced by a dot.
        strcapnhatcu = "Số phiếu: " & "" & txtSoPhieu.Text & "" & _
                    "; ngày lập: " & dNgayLap.Text & _
                     "; Mã KH: " & txtMaKH.Text & _
                     "; Tổng tiền: " & Replace(tiennos, ",", ".") & _
                    "; Tháng: " & dNgayLap.DateTime.Month & _
                    "; Năm: " & dNgayLap.DateTime.Year & _
                     " ["
        Dim mamhct, dvtct, solocts, handct As String
        Dim coptct As Double
        Dim spct, sl As Double
        Dim idct As Integer
        ' Each detail row adds one "Mã MH … thành tiền" segment to the snapshot. CDbl on an empty
        ' (DBNull) cell would throw here.
        For i As Integer = 0 To GridView2.RowCount - 1
            mamhct = GridView2.GetRowCellValue(i, "Mã MH")
            dvtct = GridView2.GetRowCellValue(i, "ĐVT")
            solocts = GridView2.GetRowCellValue(i, "Số lô")
            handct = GridView2.GetRowCellValue(i, "Hạn dùng")
            coptct = CDbl(GridView2.GetRowCellValue(i, "Chi phí"))
            spct = CDbl(GridView2.GetRowCellValue(i, "Đơn giá"))
            sl = CDbl(GridView2.GetRowCellValue(i, "SL"))
            tsd = CDbl(GridView2.GetRowCellValue(i, "Thành tiền"))
            idct = Val(GridView2.GetRowCellValue(i, "ID"))
            strcapnhatcu = strcapnhatcu & " " & "Mã MH: " & mamhct & "; Số lô: " & solocts & "; HD: " & handct & "; CP: " & coptct & "; SL: " & sl & "; giá: " & spct & "; thành tiền: " & tsd
        Next
        strcapnhatcu = strcapnhatcu & "]"
        ' Marks the form as editing an existing slip rather than creating a new one.
        moi = False
        sua = True
        MoTextP(True)
        MoTextCT(True)
        MoButtonP(False, True, True, False, False, False)
        MoButtonCT(True, False, False)
        ' Clears column filters so every detail line is visible while editing.
        GridView2.Columns.View.ClearColumnsFilter()
        txtSoPhieu.Focus()
    End Sub
    ''' <summary>
    ''' Returns True at the first detail line whose matching stock row has less available than the
    ''' line's SL. Available means toncuoi+xuattam-choxuat. Example: SL 10, toncuoi 8, xuattam 0,
    ''' choxuat 1 gives 7 &lt; 10, so it returns True and shows 7. If no stock row matches, the line
    ''' passes.
    ''' </summary>
    Private Function KiemTraSLTonDaXuat(ByVal thang As Integer, ByVal nam As Integer) As Boolean
        Dim kt As Boolean = False
        Dim ck As New clsDuLieu
        Dim mamhct, solocts, handct, tenmh, dvtct, sql As String
        Dim coptct As Double
        Dim spct, sl, giact As Double
        Dim i As Integer
        For i = 0 To GridView2.RowCount - 1
            mamhct = GridView2.GetRowCellValue(i, "Mã MH")
            tenmh = GridView2.GetRowCellValue(i, "Tên mặt hàng")
            sl = GridView2.GetRowCellValue(i, "SL")
            coptct = GridView2.GetRowCellValue(i, "Chi phí")
            spct = GridView2.GetRowCellValue(i, "Đơn giá")
            solocts = GridView2.GetRowCellValue(i, "Số lô")
            handct = GridView2.GetRowCellValue(i, "Hạn dùng")

            ' The stock row's giavon is stored as unit price plus cost, so the key is rebuilt the
            ' same way.
            giact = spct + coptct

            Dim objctt As SqlClient.SqlDataReader
            ' Commas in numbers are swapped for dots to form SQL decimal literals, e.g. 12,5
            ' becomes 12.5. Quotes in text keys are doubled.
            sql = "select toncuoi+xuattam-choxuat from tbl_tonkho where mamh=N'" & Replace(mamhct, "'", "''") & "' and solo=N'" & Replace(solocts, "'", "''") & "' and handung=N'" & Replace(handct, "'", "''") & "' and giavon=" & Replace(giact, ",", ".") & " and dongia=" & Replace(spct, ",", ".") & " and thang=" & thang & " and nam=" & nam & " and toncuoi+xuattam-choxuat<" & Replace(sl, ",", ".")
            objctt = ck.ExeCuteReader(sql)
            If objctt.Read = True Then
                MsgBox("Mặt hàng: " & tenmh & "[" & mamhct & "] trong phiếu nhập trả này đã có xuất rồi, tồn cuổi chỉ còn:[" & objctt.GetValue(0) & "]" & vbCr & "Không thể sửa/xóa hóa đơn này được")
                objctt.Close()
                kt = True
                Exit For
            End If
            objctt.Close()
        Next
        Return kt
    End Function

    ''' <summary>
    ''' Shows 1-based row numbers in the indicator column. Negative handles, which are not data
    ''' rows, keep their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim v As Integer = e.RowHandle
        If v < 0 Then Exit Sub
        v += 1
        e.Info.DisplayText = v.ToString
    End Sub

    Private Sub GridView2_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim v As Integer = e.RowHandle
        If v < 0 Then Exit Sub
        v += 1
        e.Info.DisplayText = v.ToString
    End Sub

    ''' <summary>
    ''' Undoes the stock effect of slip id for the given month and year. Each detail line's SL and
    ''' amount are subtracted from nhap/tiennhap and toncuoi/tientoncuoi of the matching stock row.
    ''' Example: SL 5 with amount 100 lowers nhap and toncuoi by 5 and both money columns by 100.
    ''' </summary>
    Private Sub XoaChiTiet(ByVal id As Integer, ByVal thang As Integer, ByVal nam As Integer)
        Dim ocks As New clsDuLieu
        Dim sql As String
        Dim mamhtemp, solotemp, handtemp As String
        Dim cptemp, dgiatemp, sltemp, tttemp, giatemp As Double
        sql = ("SELECT ct.mamh,ct.solo,ct.handung, ct.chiphi, ct.dg, ct.sl,ct.tt FROM dbo.tbl_ctpNhaptra AS ct INNER JOIN " & _
                "dbo.tbl_phieunhaptra AS pn ON ct.id = pn.id WHERE (ct.id = " & id & ")")
        Dim ob As SqlClient.SqlDataReader
        ob = ocks.ExeCuteReader(sql)
        While (ob.Read())
            mamhtemp = ob.GetString(0)
            solotemp = ob.GetString(1)
            handtemp = ob.GetString(2)
            cptemp = CDbl(ob.GetValue(3))
            dgiatemp = CDbl(ob.GetValue(4))
            sltemp = CDbl(ob.GetValue(5))
            tttemp = CDbl(ob.GetValue(6))
            ' Rebuilds the giavon key as unit price plus cost, matching KiemTraSLTonDaXuat.
            giatemp = dgiatemp + cptemp

            sql = "update tbl_tonkho set nhap=nhap-" & Replace(sltemp, ",", ".") & ",tiennhap=tiennhap-" & Replace(tttemp, ",", ".") & ", toncuoi=toncuoi-" & Replace(sltemp, ",", ".") & ", tientoncuoi=tientoncuoi-" & Replace(tttemp, ",", ".") & " where mamh=N'" & Replace(mamhtemp, "'", "''") & "' and giavon=" & Replace(giatemp, ",", ".") & " and dongia=" & Replace(dgiatemp, ",", ".") & " and solo=N'" & Replace(solotemp, "'", "''") & "' and handung=N'" & Replace(handtemp, "'", "''") & "' and thang=" & thang & " and nam=" & nam
            ocks.ExeCuteNonquery(sql)

        End While
        ' The details must be read and reversed before they are deleted below, or the stock
        ' amounts would be lost.
        ob.Close()

        sql = "delete from tbl_ctpNhaptra where id=" & id
        ocks.ExeCuteNonquery(sql)

        ' Removes every all-zero stock row in the table, not only those touched by this slip.
        sql = "delete tbl_tonkho where tondau=0 and nhap=0 and xuat=0 and toncuoi=0"
        ocks.ExeCuteNonquery(sql)
    End Sub

End Class
