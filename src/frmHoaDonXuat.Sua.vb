' Adjusts stock records for a sales invoice form and lets the user pick an invoice to edit. Helper
' routines read an invoice's detail rows from tbl_cthdxuat and change the matching tbl_tonkhohd
' rows. TraSLChoXuat adds quantities to xuattam and choxuat, and XoaXuatTam and XoaSLChoXuat take
' them back off. XoaChiTiet and ChiXoaChiTiet undo the xuat, tienxuat, toncuoi and tientoncuoi
' changes. cmdSua_Click fills the form from the selected GridView1 row on a first click; once an
' invoice number is present, it updates stock, saves the old values into strcapnhatcu and switches
' to edit mode.
Imports System.Data.SqlClient

Partial Public Class frmHoaDonXuat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lowers xuattam by the quantity of each dv = 0 line of invoice idp, the arithmetic opposite
    ''' of the xuattam half of TraSLChoXuat; other dv values are skipped, and ts_trukhohd is not
    ''' tested here.
    ''' </summary>
    Private Sub XoaXuatTam(ByVal idp As Integer)
        Dim cls As New ClsDuLieu
        Dim sql As String = "select idtk,sl,dv from tbl_cthdxuat where id=" & idp
        Dim r As SqlDataReader = cls.ExeCuteReader(sql)
        Dim idtk As Integer
        Dim sl As Double
        While r.Read
            If (r.GetValue(2) = 0) Then 'Hang binh thuong
                idtk = r.GetValue(0)
                sl = r.GetValue(1)
                ' Replace turns a comma decimal separator from the number-to-string conversion
                ' into a dot so the SQL text parses, e.g. 2,5 becomes 2.5.
                sql = "update tbl_tonkhohd set xuattam=xuattam-" & Replace(sl, ",", ".") & " where id=" & idtk
                cls.ExeCuteNonquery(sql)
            End If
        End While
        r.Close()
    End Sub
    ''' <summary>
    ''' Works from the GridView2 rows rather than the stored detail, taking each row's SL off
    ''' choxuat of the tbl_tonkhohd row whose id is the grid's ID column; there is no dv filter, so
    ''' each row the grid reports counts.
    ''' </summary>
    Private Sub XoaSLChoXuat()
        Dim cls As New ClsDuLieu

        Dim sql As String


        Dim id As Integer


        For i = 0 To GridView2.RowCount - 1

            id = Val(GridView2.GetRowCellValue(i, "ID"))
            Dim sl As Double = GridView2.GetRowCellValue(i, "SL")
            sql = "update tbl_tonkhohd set choxuat=choxuat-" & Replace(sl, ",", ".") & " where id=" & id
            cls.ExeCuteNonquery(sql)


        Next i


    End Sub
    ''' <summary>
    ''' Adds each dv = 0 quantity of invoice idp to both xuattam and choxuat in a single update;
    ''' cmdSua_Click calls it on entering edit mode when ts_trukhohd = 1.
    ''' </summary>
    Private Sub TraSLChoXuat(ByVal idp As Integer)
        Dim cls As New ClsDuLieu
        Dim sql As String = "select idtk,sl, dv from tbl_cthdxuat where id=" & idp
        Dim r As SqlDataReader = cls.ExeCuteReader(sql)
        Dim idtk As Integer
        Dim sl As Double
        While r.Read
            If (r.GetValue(2) = 0) Then 'Hang binh thuong
                idtk = r.GetValue(0)
                sl = r.GetValue(1)
                sql = "update tbl_tonkhohd set xuattam=xuattam+" & Replace(sl, ",", ".") & ",choxuat=choxuat+" & Replace(sl, ",", ".") & " where id=" & idtk
                cls.ExeCuteNonquery(sql)
            End If
        End While
        r.Close()
    End Sub
    Private Sub XoaChiTiet(ByVal id As Integer)

        Dim cls As New ClsDuLieu
        ' The inner join on ct.id = hd.id brings in the invoice's vat rate. Detail rows whose
        ' header row is gone are not returned, so their stock is not restored, although the delete
        ' below still removes them.
        Dim sql As String = "select ct.idtk, ct.sl, ct.dg, ct.tt, ct.dv, hd.vat from tbl_cthdxuat as ct, tbl_hoadonxuat as hd where ct.id=" & id & " and ct.id=hd.id"
        Dim r As SqlDataReader = cls.ExeCuteReader(sql)
        Dim idt As Integer
        Dim sl, tt As Double
        While r.Read
            idt = r.GetValue(0)
            sl = r.GetValue(1)
            tt = r.GetValue(3)
            If ts_trukhohd = 1 Then
                If (r.GetValue(4) = 0) Then 'Hang binh thuong
                    ' Adds the VAT percent to the line total: tt = 1000 with vat = 10 gives 1000 +
                    ' 100 = 1100, which is the amount taken off tienxuat.
                    tt = tt + ((tt * r.GetValue(5)) / 100)
                    ' Moves sl from the issued column back into closing stock. It values the
                    ' returned quantity at the row's current giatoncuoi rather than at tt.
                    sql = "update tbl_tonkhohd set xuat=xuat-" & Replace(sl, ",", ".") & ", tienxuat=tienxuat-" & Replace(tt, ",", ".") & ",toncuoi=toncuoi+" & Replace(sl, ",", ".") & ", tientoncuoi=tientoncuoi+(giatoncuoi*" & Replace(sl, ",", ".") & ") where id=" & idt
                    cls.ExeCuteNonquery(sql)
                End If
            End If
        End While
        r.Close()

        ' Detail rows are deleted whatever ts_trukhohd is, and only after the reader has been
        ' closed.
        sql = "delete tbl_cthdxuat where id=" & id
        cls.ExeCuteNonquery(sql)

        If ts_trukhohd = 1 Then
            ' Applies to the whole table: any tbl_tonkhohd row left with all six quantities at
            ' zero is removed, not only the rows updated above.
            sql = "delete tbl_tonkhohd where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0 and choxuat=0"
            cls.ExeCuteNonquery(sql)
        End If


    End Sub
    ''' <summary>
    ''' When xoabo = 1, only the header row of invoice id is deleted and stock is untouched.
    ''' Otherwise stock is reversed as in XoaChiTiet, but the tbl_cthdxuat rows are kept.
    ''' </summary>
    Private Sub ChiXoaChiTiet(ByVal id As Integer)
        Dim cls As New ClsDuLieu
        ' Xet bo hay khong
        If xoabo = 1 Then
            Dim swl As String = "delete tbl_hoadonxuat where id=" & id
            cls.ExeCuteNonquery(swl)
        Else
            Dim id1 As Integer
            Dim sl, tt As Double
            Dim sql As String = "select ct.idtk, ct.sl, ct.dg, ct.tt, ct.dv, hd.vat from tbl_cthdxuat as ct, tbl_hoadonxuat as hd where ct.id=" & id & " and ct.id=hd.id"
            Dim r As SqlDataReader = cls.ExeCuteReader(sql)
            While r.Read
                id1 = r.GetValue(0)
                sl = r.GetValue(1)
                tt = r.GetValue(3)

                If ts_trukhohd = 1 Then
                    If (r.GetValue(4) = 0) Then 'Hang binh thuong
                        tt = tt + ((tt * r.GetValue(5)) / 100)
                        sql = "update tbl_tonkhohd set xuat=xuat-" & Replace(sl, ",", ".") & ", tienxuat=tienxuat-" & Replace(tt, ",", ".") & ",toncuoi=toncuoi+" & Replace(sl, ",", ".") & ", tientoncuoi=tientoncuoi+(giatoncuoi*" & Replace(sl, ",", ".") & ") where id=" & id1
                        cls.ExeCuteNonquery(sql)
                    End If
                End If
            End While
            r.Close()
            If ts_trukhohd = 1 Then
                ' Like the clean-up in XoaChiTiet, this condition also tests choxuat, so a
                ' row holding only a pending dispatch quantity is kept.
                sql = "delete tbl_tonkhohd where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0 and choxuat=0"
                cls.ExeCuteNonquery(sql)
            End If
        End If
    End Sub

    Private Sub cmdSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSua.Click
        ' An empty invoice number means nothing is loaded yet. The click only shows a message and
        ' fills the form from GridView1, so a second click is needed to enter edit mode.
        If txtSoHD.Text = "" Then
            MsgBox("Chưa chọn hoá đơn cần sửa")
            If (GridView1.RowCount > 0) Then
                ' indext is the remembered selected row; when it is negative, the first row is
                ' focused and used instead.
                If (indext >= 0) Then
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    Me.idsua = txtID.Text
                    txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
                    Me.socts = GridView1.GetRowCellValue(indext, "Số HĐ")

                    txtKHHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
                    Me.kyhieus = GridView1.GetRowCellValue(indext, "KHHĐ")

                    dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
                    Me.ngays = dNgayHD.EditValue
                    ' xoabo comes from the Xoá column and later decides, here and in
                    ' ChiXoaChiTiet, whether editing is blocked and what deletion removes.
                    xoabo = GridView1.GetRowCellValue(indext, "Xoá")
                    txtNguoiMua.Text = GridView1.GetRowCellValue(indext, "Người mua")
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    makhs = txtMaKH.Text
                    cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                    txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                    ' nos is 1 only when the payment text is exactly "Công nợ", and 0 for any
                    ' other value.
                    If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                        nos = 1
                    Else
                        nos = 0
                    End If

                    txtVat.EditValue = GridView1.GetRowCellValue(indext, "Vat")
                    vats = txtVat.EditValue
                    txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    txtTongTien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    Me.tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")

                    Me.ts = GridView1.GetRowCellValue(indext, "Tháng")
                    Me.ns = GridView1.GetRowCellValue(indext, "Năm")
                    Me.manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    ' This flag pattern is the exact inverse of the one passed when edit mode
                    ' starts below.
                    MoButtonP(True, False, False, True, True, True, False)
                    ' For a row with xoabo = 1, editing is blocked and only the delete button is
                    ' left enabled.
                    If xoabo = 1 Then
                        cmdXoa.Enabled = True
                        cmdSua.Enabled = False
                    End If
                    LoadCTP(Val(txtID.EditValue))

                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    Me.idsua = txtID.Text
                    txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
                    Me.socts = GridView1.GetRowCellValue(indext, "Số HĐ")

                    txtKHHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
                    Me.kyhieus = GridView1.GetRowCellValue(indext, "KHHĐ")

                    dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
                    Me.ngays = dNgayHD.EditValue
                    xoabo = GridView1.GetRowCellValue(indext, "Xoá")
                    txtNguoiMua.Text = GridView1.GetRowCellValue(indext, "Người mua")
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    makhs = txtMaKH.Text
                    cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                    txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                    If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                        nos = 1
                    Else
                        nos = 0
                    End If

                    txtVat.EditValue = GridView1.GetRowCellValue(indext, "Vat")
                    vats = txtVat.EditValue
                    txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    txtTongTien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    Me.tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")

                    Me.ts = GridView1.GetRowCellValue(indext, "Tháng")
                    Me.ns = GridView1.GetRowCellValue(indext, "Năm")
                    Me.manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    MoButtonP(True, False, False, True, True, True, False)
                    If xoabo = 1 Then
                        cmdXoa.Enabled = True
                        cmdSua.Enabled = False
                    End If
                    LoadCTP(Val(txtID.EditValue))
                End If
            End If

        Else

            ' Upper-casing makes the ADMIN check case-insensitive; any other account may only edit
            ' invoices whose manv equals manvdn.
            If StrConv(taikhoan, VbStrConv.Uppercase) <> "ADMIN" Then
                If manv <> manvdn Then
                    MsgBox("Không được sửa hoá đơn của nhân viên khác")
                    Exit Sub
                End If
            End If

            If ts_trukhohd = 1 Then
                ' This runs before the snapshot and before the form switches to edit mode, so the
                ' xuattam and choxuat increase is written to the table before anything else is
                ' saved.
                TraSLChoXuat(Val(txtID.Text))
            End If
            Dim maspstr, dvts As String
            Dim ids, dvs, kms As Integer
            Dim dgs, sls, tts As Double
            ' strcapnhatcu records the invoice as it was before editing; only the buyer name has
            ' its apostrophes doubled, as in an SQL string literal. The amount before VAT is the
            ' total minus the VAT amount, e.g. 1100 − 100 = 1000, with commas turned into dots.
            strcapnhatcu = "Số HĐ: " & txtSoHD.Text & "; Ngày HĐ: " & dNgayHD.Text & "; Người mua: " & Replace(txtNguoiMua.Text, "'", "''") & "; Khách hàng: " & txtTenKH.Text & "; HTTT: " & cobHTTT.Text & "; Vat: " & Val(txtVat.EditValue) & "; Tiền chưa Vat: " & Replace(Val(txtTongTien.EditValue) - Val(txtTienVat.EditValue), ",", ".") & "; Tiền vat: " & Replace(txtTienVat.EditValue, ",", ".") & "; Tiền có Vat: " & Replace(txtTongTien.EditValue, ",", ".") & "; Tháng: " & dNgayHD.DateTime.Month & "; Năm: " & dNgayHD.DateTime.Year & "; Ghi chú: " & txtGhichu.Text & " ["
            ' Each GridView2 row adds one " -Mã MH: ...; ID: ..." entry; the closing bracket is
            ' added after the loop.
            For i = 0 To GridView2.RowCount() - 1
                maspstr = GridView2.GetRowCellValue(i, "Mã MH")
                dvts = GridView2.GetRowCellValue(i, "ĐVT")
                dgs = GridView2.GetRowCellValue(i, "Đơn giá")
                sls = GridView2.GetRowCellValue(i, "SL")
                tts = GridView2.GetRowCellValue(i, "Thành tiền")
                ids = Val(GridView2.GetRowCellValue(i, "ID"))
                dvs = Val(GridView2.GetRowCellValue(i, "DV"))
                kms = Val(GridView2.GetRowCellValue(i, "KM"))
                strcapnhatcu += " -Mã MH: " & maspstr & "; SL: " & sls & "; ĐƠn giá: " & dgs & "; Thành tiền: " & tts & "; DV: " & dvs & "; KM: " & kms & "; ID: " & ids

            Next
            strcapnhatcu += "]"

            ' moi = False together with sua = True marks the form as editing an existing invoice
            ' rather than creating a new one.
            moi = False
            sua = True

            Call MoTextP(True)
            Call MoTextCT(True)
            Call MoButtonP(False, True, True, False, False, False, True)
            Call MoButtonCT(True, False, False)
            ' Clearing the column filters shows every detail row of the invoice while editing.
            GridView2.Columns.View.ClearColumnsFilter()
            txtSoHD.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Row handles below zero are not data rows and keep their default indicator; data row handle 0
    ''' shows "1" and handle 4 shows "5".
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim hang As Integer = e.RowHandle
        If hang < 0 Then
            Exit Sub
        Else
            hang = hang + 1
            e.Info.DisplayText = hang.ToString
        End If

    End Sub

    ''' <summary>
    ''' Gives the detail grid the same 1-based row numbering as GridView1.
    ''' </summary>
    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim hang As Integer = e.RowHandle
        If hang < 0 Then
            Exit Sub
        Else
            hang = hang + 1
            e.Info.DisplayText = hang.ToString
        End If

    End Sub

End Class
