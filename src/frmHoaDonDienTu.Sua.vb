' Handles the Edit button in two stages, and numbers the rows of both grids. When txtSoHD is
' empty, a click fills the header fields and form-level variables from the row in GridView1 given
' by indext (or row 0) and calls LoadCTP with that row's ID. When txtSoHD is filled, a click
' checks the rules for editing, saves the current header and detail lines as text in strcapnhatcu,
' and switches the form into edit mode. So one click loads an invoice and the next click starts
' editing it. Both stages read and write form-level state such as indext, manv, phathanh and
' xoabo.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class frmHoaDonDienTu
    Inherits System.Windows.Forms.Form

    Private Sub cmdSua_Click(sender As System.Object, e As System.EventArgs) Handles cmdSua.Click
        ' The branch depends only on whether txtSoHD is empty, not on which grid row is focused
        ' now.
        If txtSoHD.Text = "" Then
            MsgBox("Chưa chọn hoá đơn cần sửa")
            ' With an empty grid nothing is loaded, and the message is the only effect.
            If GridView1.RowCount > 0 Then
                ' A negative indext means no row was recorded, so the Else branch falls back to
                ' row 0.
                If indext >= 0 Then
                    ' Val turns an empty or non-numeric ID into 0, so the CInt on the next line
                    ' reads "0".
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = CInt(txtID.Text)
                    txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
                    socts = GridView1.GetRowCellValue(indext, "Số HĐ")
                    txtKHHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
                    kyhieus = GridView1.GetRowCellValue(indext, "KHHĐ")
                    dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
                    ngays = CDate(dNgayHD.EditValue)
                    txtNgayPH.Text = GridView1.GetRowCellValue(indext, "Ngày PH")
                    thanhtoan = GridView1.GetRowCellValue(indext, "Thanh toán")
                    phathanh = GridView1.GetRowCellValue(indext, "Phát hành")
                    xoabo = GridView1.GetRowCellValue(indext, "Xoá")
                    txtNguoiMua.Text = GridView1.GetRowCellValue(indext, "Người mua")
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    makhs = txtMaKH.Text
                    cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                    txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                    ' A payment method of exactly "Công nợ" sets nos to 1; any other text,
                    ' including an empty cell, sets it to 0.
                    If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                        nos = 1
                    Else
                        nos = 0
                    End If
                    txtVat.EditValue = GridView1.GetRowCellValue(indext, "Vat")
                    vats = txtVat.EditValue
                    txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    txtTongTien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    Call MoButtonP(True, False, False, True, True, True)
                    ' A row whose Xoá value is 1 gets Delete and Edit disabled after MoButtonP,
                    ' overriding whatever that call set for those two buttons.
                    If xoabo = 1 Then
                        cmdXoa.Enabled = False
                        cmdSua.Enabled = False
                    End If
                    ' LoadCTP receives the numeric ID that was just written to txtID.
                    Call LoadCTP(Val(txtID.EditValue))
                Else
                    ' Focusing row 0 and setting indext to 0 keeps the grid highlight in step with
                    ' the row being loaded.
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = CInt(txtID.Text)
                    txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
                    socts = GridView1.GetRowCellValue(indext, "Số HĐ")
                    txtKHHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
                    kyhieus = GridView1.GetRowCellValue(indext, "KHHĐ")
                    dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
                    ngays = CDate(dNgayHD.EditValue)
                    txtNgayPH.Text = GridView1.GetRowCellValue(indext, "Ngày PH")
                    thanhtoan = GridView1.GetRowCellValue(indext, "Thanh toán")
                    phathanh = GridView1.GetRowCellValue(indext, "Phát hành")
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
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    Call MoButtonP(True, False, False, True, True, True)
                    If xoabo = 1 Then
                        cmdXoa.Enabled = False
                        cmdSua.Enabled = False
                    End If
                    Call LoadCTP(Val(txtID.EditValue))
                End If
            End If
        Else
            ' Only a login whose upper-cased name is ADMIN skips this check; every other user may
            ' edit only invoices whose manv equals manvdn.
            If StrConv(taikhoan, vbUpperCase) <> "ADMIN" Then
                If manv <> manvdn Then
                    MsgBox("Không được sửa hoá đơn của nhân viên khác")
                    Exit Sub
                End If
            End If
            ' An issued invoice needs a Yes answer to go on; an unissued one must be dated in the
            ' current calendar month.
            If phathanh = 1 Then
                If MsgBoxResult.No = MsgBox("Hoá đơn đã phát hành, nếu chỉnh sửa hoá đơn bạn cần huỷ phát hành trước, bạn muốn thực hiện không? (Y/N)", MsgBoxStyle.YesNo, "Cảnh báo") Then
                    Exit Sub
                End If
            Else
                Dim homNay As Date = Now
                ' The month and the year are compared with today.
                If homNay.Month <> dNgayHD.DateTime.Month Or homNay.Year <> dNgayHD.DateTime.Year Then
                    ' An invoice dated in the same month of the previous year is refused, because
                    ' the year differs.
                    MsgBox("Không chỉnh được hoá đơn chưa phát hành khác tháng hiện tại")
                    Exit Sub
                End If
            End If
            ' TraSLChoXuat runs with the invoice ID only when ts_trukhohd is 1, and it runs before
            ' the form enters edit mode.
            If ts_trukhohd = 1 Then Call TraSLChoXuat(CInt(Val(txtID.Text)))
            Dim dvt As String
            Dim i, vi, j, k As Integer
            Dim mas As String
            Dim sl, dongia, thanhtien As Double
            ' The text records the invoice as it was before editing. The buyer name has its quotes
            ' doubled, and commas in the amounts become periods. The pre-VAT amount is the total
            ' minus the VAT, so 110000 minus 10000 gives 100000. The Thanh toán, Phát hành and Xoá
            ' parts are fixed as 1, 1 and 0 rather than read from the row.
            strcapnhatcu = "Số HĐ: " & txtSoHD.Text & "; Ngày HĐ: " & dNgayHD.Text & "; Ngày PH: " & txtNgayPH.Text & "; Người mua: " & Replace(txtNguoiMua.Text, "'", "''") & "; Khách hàng: " & txtTenKH.Text & "; HTTT: " & cobHTTT.Text & "; Vat: " & Val(txtVat.EditValue) & "; Tiền chưa Vat: " & Replace(Val(txtTongTien.EditValue) - Val(txtTienVat.EditValue), ",", ".") & "; Tiền vat: " & Replace(CStr(txtTienVat.EditValue), ",", ".") & "; Tiền có Vat: " & Replace(CStr(txtTongTien.EditValue), ",", ".") & "; Thanh toán: 1; Phát hành: 1; Xoá: 0; Tháng: " & dNgayHD.DateTime.Month & "; Năm: " & dNgayHD.DateTime.Year & "; Ghi chú: " & txtGhichu.Text & " ["
            ' Each detail row adds one " -Mã MH:" segment; with no rows, the text ends in " []".
            For i = 0 To GridView2.RowCount - 1
                mas = GridView2.GetRowCellValue(i, "Mã MH")
                dvt = GridView2.GetRowCellValue(i, "ĐVT")
                dongia = GridView2.GetRowCellValue(i, "Đơn giá")
                sl = GridView2.GetRowCellValue(i, "SL")
                thanhtien = GridView2.GetRowCellValue(i, "Thành tiền")
                ' Val maps empty DV, KM and ID cells to 0.
                vi = Val(GridView2.GetRowCellValue(i, "DV"))
                k = Val(GridView2.GetRowCellValue(i, "KM"))
                j = Val(GridView2.GetRowCellValue(i, "ID"))
                strcapnhatcu = strcapnhatcu & " -Mã MH: " & mas & "; Số lượng: " & sl & "; Đơn giá: " & dongia & "; Thành tiền: " & thanhtien & "; DV: " & vi & "; MK: " & k & "; ID: " & j
            Next
            strcapnhatcu = strcapnhatcu & "]"
            ' The flags are set before the fields and buttons are opened, so the form is marked as
            ' editing an existing invoice rather than creating a new one.
            moi = False
            sua = True
            Call MoTextP(True)
            Call MoTextCT(True)
            Call MoButtonP(False, True, True, False, False, False)
            Call MoButtonCT(True, False, False)
            ' Clearing the column filters makes every detail row visible while editing.
            GridView2.Columns.View.ClearColumnsFilter()
            txtSoHD.Focus()
            Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' Row handles start at 0, so handle 0 is shown as 1. Negative handles, such as group rows,
    ''' keep their default indicator text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(sender As Object, e As RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim row As Integer = e.RowHandle
        If row >= 0 Then
            row = row + 1
            e.Info.DisplayText = row.ToString()
        End If

    End Sub

    ''' <summary>
    ''' The detail grid is numbered the same way, from 1 for handle 0.
    ''' </summary>
    Private Sub GridView2_CustomDrawRowIndicator(sender As Object, e As RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim row As Integer = e.RowHandle
        If row >= 0 Then
            row = row + 1
            e.Info.DisplayText = row.ToString()
        End If
    End Sub

End Class
