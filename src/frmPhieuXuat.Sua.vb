' Handles switching an export voucher into edit mode, plus the stock bookkeeping that undoes its
' detail lines in tbl_tonkho. cmdSua_Click has two paths. If no voucher number is shown, it loads
' a GridView1 row into the header controls and form-level variables. Otherwise it checks the
' database and the form settings before unlocking the form for editing. The helpers each read the
' detail rows of one voucher id, or the rows of GridView2, and adjust the xuattam, choxuat or
' posted export columns of tbl_tonkho. Every quantity written into SQL text goes through
' Replace(..., ",", ".").
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports System.Data.SqlClient

Partial Public Class frmPhieuXuat
    Inherits System.Windows.Forms.Form

#Region "Xoa xuat tam"
    ''' <summary>
    ''' Releases the temporary-export quantity held by voucher idp. For each detail row whose dv is
    ''' 0, the row's sl is subtracted from xuattam of the tbl_tonkho row named by idtk. Rows with
    ''' any other dv leave stock untouched.
    ''' </summary>
    Private Sub XoaXuatTam(ByVal idp As Integer)
        Dim Conn As New ClsDuLieu
        Dim sql As String
        Dim rdd As SqlDataReader
        Dim idtk As Integer
        Dim sls As Double
        ' Columns are read by position below: 0 is idtk, 1 is sl and 2 is dv, so this select list
        ' must keep that order.
        sql = "select idtk,sl,dv from tbl_ctpxuat where id=" & idp
        rdd = Conn.ExeCuteReader(sql)
        While rdd.Read
            If rdd.GetValue(2) = 0 Then
                idtk = rdd.GetValue(0)
                sls = rdd.GetValue(1)
                ' A Double turned into text uses the current culture, so 2.5 can become "2,5".
                ' Replacing the comma gives "2.5", which SQL parses as one number instead of two.
                sql = "update tbl_tonkho set xuattam=xuattam-" & Replace(sls, ",", ".") & " where id=" & idtk
                Conn.ExeCuteNonquery(sql)
            End If
        End While
        rdd.Close()
    End Sub

    ''' <summary>
    ''' Subtracts each GridView2 row's SL from choxuat of the tbl_tonkho row whose id is the row's
    ''' ID cell. It works from the grid rather than the database, so it reflects whatever detail
    ''' rows the grid currently holds.
    ''' </summary>
    Private Sub XoaSLChoXuat()
        Dim idd As Integer = 0
        Dim i As Integer
        Dim idtk As Integer
        Dim sls As Double
        Dim sql As String
        Dim Conn As New ClsDuLieu
        ' idd is fixed at 0, so the loop covers grid rows 0 through RowCount - 1. An empty grid
        ' runs no updates.
        For i = idd To GridView2.RowCount - 1
            idtk = Val(GridView2.GetRowCellValue(i, "ID"))
            sls = GridView2.GetRowCellValue(i, "SL")
            sql = "update tbl_tonkho set choxuat=choxuat-" & Replace(sls, ",", ".") & " where id=" & idtk
            Conn.ExeCuteNonquery(sql)
        Next
    End Sub

    ''' <summary>
    ''' Does the reverse of XoaXuatTam for voucher idp, and also restores choxuat. Each dv = 0
    ''' detail row adds its sl to both xuattam and choxuat in one update. For example, sl 3 raises
    ''' both columns by 3.
    ''' </summary>
    Private Sub TraSLChoXuat(ByVal idp As Integer)
        Dim Conn As New ClsDuLieu
        Dim sql As String
        Dim rdd As SqlDataReader
        Dim idtk As Integer
        Dim sls As Double

        sql = "select idtk,sl, dv from tbl_ctpxuat where id=" & idp
        rdd = Conn.ExeCuteReader(sql)
        While rdd.Read
            If rdd.GetValue(2) = 0 Then
                idtk = rdd.GetValue(0)
                sls = rdd.GetValue(1)
                sql = "update tbl_tonkho set xuattam=xuattam+" & Replace(sls, ",", ".") & ",choxuat=choxuat+" & Replace(sls, ",", ".") & " where id=" & idtk
                Conn.ExeCuteNonquery(sql)
            End If
        End While
        rdd.Close()
    End Sub

    ''' <summary>
    ''' Reverses the posted export of voucher id and then deletes its detail rows. The stock is
    ''' restored before the delete, because the select needs the detail rows to still exist.
    ''' </summary>
    Private Sub XoaChiTiet(ByVal id As Integer)
        Dim idtk As Integer
        Dim sl As Double
        Dim ttvat As Double
        Dim Conn As New ClsDuLieu
        Dim rdd As SqlDataReader
        ' The join with tbl_phieuxuat supplies the voucher's vat percentage (column 5) next to
        ' each detail row's idtk, sl, dg, tt and dv.
        Dim sql As String = "select ct.idtk, ct.sl, ct.dg, ct.tt, ct.dv, p.vat from tbl_ctpxuat as ct, tbl_phieuxuat as p where ct.id=" & id & " and ct.id=p.id"
        rdd = Conn.ExeCuteReader(sql)
        While rdd.Read
            idtk = rdd.GetValue(0)
            sl = rdd.GetValue(1)
            ' Gives the line total including VAT. For example, tt 1000 with vat 10 gives 1000 +
            ' 10000/100 = 1100.
            ttvat = rdd.GetValue(3) + (rdd.GetValue(3) * rdd.GetValue(5)) / 100
            ' Stock is adjusted only when ts_trukhohang is 1 and the row's dv is 0. In that case
            ' xuat and tienxuat drop by sl and ttvat, toncuoi rises by sl, and tientoncuoi rises
            ' by sl valued at giatoncuoi.
            If ts_trukhohang = 1 Then
                If rdd.GetValue(4) = 0 Then
                    sql = "update tbl_tonkho set xuat=xuat-" & Replace(sl, ",", ".") & ", tienxuat=tienxuat-" & Replace(ttvat, ",", ".") & ",toncuoi=toncuoi+" & Replace(sl, ",", ".") & ", tientoncuoi=tientoncuoi+(giatoncuoi*" & Replace(sl, ",", ".") & ") where id=" & idtk
                    Conn.ExeCuteNonquery(sql)
                End If
            End If
        End While
        rdd.Close()
        ' This runs whatever ts_trukhohang is, so the detail rows are removed even when stock was
        ' not adjusted.
        sql = "delete tbl_ctpxuat where id=" & id
        Conn.ExeCuteNonquery(sql)
        If ts_trukhohang = 1 Then
            ' Removes tbl_tonkho rows whose five quantity columns are all zero, across the whole
            ' table and not only the items of this voucher.
            sql = "delete tbl_tonkho where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0"
            Conn.ExeCuteNonquery(sql)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Works in two stages. With no voucher number shown, it loads a row and returns in view mode,
    ''' so a second click is needed to actually edit.
    ''' </summary>
    Private Sub cmdSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSua.Click
        ' A message is shown first. The handler then still fills the form from GridView1 when the
        ' grid has rows.
        If txtSoPhieu.Text = "" Then
            MsgBox("Chưa chọn phiếu cần sửa")
            If GridView1.RowCount > 0 Then
                ' indext is the remembered row of GridView1. When it is negative, the else branch
                ' focuses row 0 and loads that row with the same field mapping.
                If indext >= 0 Then
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    txtNguoiMua.Text = GridView1.GetRowCellValue(indext, "Người mua")
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                    txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV Sell")
                    chkHuy.Checked = GridView1.GetRowCellValue(indext, "Huỷ")
                    txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                    cobVat.Text = GridView1.GetRowCellValue(indext, "VAT")
                    txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    txtTongtien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ' nos becomes 1 only when the payment-method cell equals "Công nợ" exactly.
                    ' Any other text gives 0.
                    If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                        nos = 1
                    Else
                        nos = 0
                    End If
                    ' These form-level variables keep the loaded voucher's original values. manv
                    ' is compared with manvdn later in the edit path.
                    idsua = txtID.Text
                    socts = txtSoPhieu.Text
                    ngays = dNgayLap.EditValue
                    makhs = txtMaKH.Text
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV Sell")
                    manvlap = GridView1.GetRowCellValue(indext, "Mã NV")
                    truno = GridView1.GetRowCellValue(indext, "Trừ nợ")
                    xuathuy = GridView1.GetRowCellValue(indext, "Huỷ")
                    MoButtonP(True, False, False, True, True, True, False)
                    LoadCTP(Val(txtID.EditValue))
                Else
                    ' Focusing the grid and setting indext to 0 makes the first row the current
                    ' one, so later clicks use it.
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    txtNguoiMua.Text = GridView1.GetRowCellValue(indext, "Người mua")
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                    txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV Sell")
                    chkHuy.Checked = GridView1.GetRowCellValue(indext, "Huỷ")
                    txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                    cobVat.Text = GridView1.GetRowCellValue(indext, "VAT")
                    txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    txtTongtien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                        nos = 1
                    Else
                        nos = 0
                    End If
                    idsua = txtID.Text
                    socts = txtSoPhieu.Text
                    ngays = dNgayLap.EditValue
                    makhs = txtMaKH.Text
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV Sell")
                    manvlap = GridView1.GetRowCellValue(indext, "Mã NV")
                    truno = GridView1.GetRowCellValue(indext, "Trừ nợ")
                    xuathuy = GridView1.GetRowCellValue(indext, "Huỷ")
                    MoButtonP(True, False, False, True, True, True, False)
                    LoadCTP(Val(txtID.EditValue))
                End If
            End If
        Else
            Dim Conn As New ClsDuLieu
            ' A voucher stored with truno = 1 is refused outright. Any returned row is enough to
            ' block the edit, before the login checks run.
            Dim sql As String = "select sophieu from tbl_phieuxuat where truno=1 and id=" & Val(txtID.Text)
            Dim rd As SqlDataReader = Conn.ExeCuteReader(sql)
            If rd.Read Then
                MsgBox("Phiếu xuất đã được trừ nợ, không được sửa")
                rd.Close()
            Else
                rd.Close()
                ' Permission checks apply only when ts_dangnhap is 1 and the account name,
                ' compared in upper case, is not ADMIN. Otherwise editing goes straight on.
                If ts_dangnhap = 1 Then
                    If StrConv(taikhoan, vbUpperCase) <> "ADMIN" Then
                        If ts_duyetphieu = 1 Then
                            sql = "select duyetsua from tbl_phieuxuat where id=" & Val(txtID.Text)
                            Dim rd2 As SqlDataReader = Conn.ExeCuteReader(sql)
                            If rd2.Read Then
                                ' With ts_duyetphieu set, duyetsua 0 and 2 each stop the edit with
                                ' its own message. Any other value lets it continue, and a missing
                                ' voucher row also stops it.
                                If rd2.GetValue(0) = 0 Then
                                    rd2.Close()
                                    MsgBox("Phiếu xuất chưa gửi yêu cầu sửa")
                                    Exit Sub
                                ElseIf rd2.GetValue(0) = 2 Then
                                    rd2.Close()
                                    MsgBox("Phiếu xuất đang chờ duyệt sửa")
                                    Exit Sub
                                Else
                                    rd2.Close()
                                End If
                            Else
                                rd2.Close()
                                MsgBox("Không tìm thấy phiếu xuất có ID [" & txtID.Text & "], số phiếu [" & txtSoPhieu.Text & "]")
                                Exit Sub
                            End If
                        End If
                        ' Outside the ADMIN account, the salesperson code loaded with the voucher
                        ' must match manvdn.
                        If manv <> manvdn Then
                            MsgBox("Không được sửa phiếu xuất của nhân viên khác")
                            Exit Sub
                        End If
                    End If
                End If
                ' Stock reserved by the voucher is added back to xuattam and choxuat before the
                ' form is unlocked.
                If ts_trukhohang = 1 Then
                    TraSLChoXuat(Val(txtID.Text))
                End If
                Dim idp, dv, km As Integer
                Dim dg, tt, sl As Double
                Dim mah, dvt, seri As String
                ' Snapshot of the voucher before it is edited, kept for the audit trail. It must
                ' be built before the fields are unlocked.
                strcapnhatcu = "Số phiếu: " & txtSoPhieu.Text _
                    & "; Ngày lập: " & dNgayLap.Text _
                    & "; Người mua: " & txtNguoiMua.Text _
                    & "; Khách hàng: " & txtTenKH.Text _
                    & "; HTTT: " & cobHTTT.Text _
                    & "; Nhân viên lập: " & Conn.Laytendangnhap(manvlap) _
                    & "; Tổng tiền: " & Replace(CDbl(GridView2.Columns(7).SummaryItem.SummaryValue), ",", ".") _
                    & "; Xuất huỷ: " & chkHuy.CheckState _
                    & "; Tháng: " & dNgayLap.DateTime.Month _
                    & "; Năm: " & dNgayLap.DateTime.Year _
                    & "; Ghi chú: " & txtGhichu.Text _
                    & "; VAT: " & Val(cobVat.Text) _
                    & "; Tiền vat: " & Replace(txtTienVat.EditValue, ",", ".") _
                    & "; Tiền có vat: " & Replace(txtTongtien.EditValue, ",", ".") _
                    & "; Nhân viên sell: " & Conn.Laytendangnhap(Me.txtMaNV.Text) _
                    & " ["

                ' Each detail row is appended inside the brackets as " -Mã hàng: … ID: n". The
                ' numbers are written in the current culture format, unlike the header totals.
                For i As Integer = 0 To GridView2.RowCount - 1
                    mah = GridView2.GetRowCellValue(i, "Mã MH")
                    dvt = GridView2.GetRowCellValue(i, "ĐVT")
                    seri = GridView2.GetRowCellValue(i, "Serial")
                    dg = GridView2.GetRowCellValue(i, "Đơn giá")
                    sl = GridView2.GetRowCellValue(i, "SL")
                    tt = GridView2.GetRowCellValue(i, "Thành tiền")
                    idp = Val(GridView2.GetRowCellValue(i, "ID"))
                    dv = Val(GridView2.GetRowCellValue(i, "DV"))
                    km = Val(GridView2.GetRowCellValue(i, "KM"))
                    strcapnhatcu = strcapnhatcu _
                    & " -Mã hàng: " & mah _
                    & " Serial: " & seri _
                    & "; Số lượng: " & sl _
                    & "; Đơn giá: " & dg _
                    & "; Thành tiền: " & tt _
                    & "; DV: " & dv _
                    & "; KM: " & km _
                    & "; ID: " & idp
                Next
                strcapnhatcu = strcapnhatcu & "]"
                ' moi False with sua True marks the form as editing an existing voucher rather
                ' than creating one.
                moi = False
                sua = True
                MoTextP(True)
                MoTextCT(True)
                MoButtonP(False, True, True, False, False, False, True)
                MoButtonCT(True, False, False)
                ' Removes any column filter on GridView2, so every detail row shows while editing.
                GridView2.Columns.View.ClearColumnsFilter()
                txtSoPhieu.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Numbers data rows from 1 in the row indicator, so row handle 0 shows "1". Negative handles,
    ''' which DevExpress uses for rows such as group rows, keep their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim stt As Integer = e.RowHandle
        If stt >= 0 Then
            stt = stt + 1
            e.Info.DisplayText = stt.ToString
        End If
    End Sub

    ''' <summary>
    ''' Applies the same 1-based numbering to the detail grid.
    ''' </summary>
    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim stt As Integer = e.RowHandle
        If stt >= 0 Then
            stt = stt + 1
            e.Info.DisplayText = stt.ToString
        End If
    End Sub

End Class
