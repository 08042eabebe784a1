' Validates the item entry fields and appends one line to GridView2, then recomputes the VAT
' amount and the grand total from the summary of grid column 5. When ts_trukhohd is 1 and
' ts_loaidv is 0, the item must have a tbl_tonkhohd row for the invoice date's month and year with
' id idchon, and that row must hold enough stock. The requested quantity is then added to that
' row's choxuat before the grid line is added. The unit price is either the entered price rounded
' to ts_sole decimals or the entered price with VAT taken out, depending on ts_tinhgiaxuat and
' ts_tinhsolamtron.
Imports System.Net.Mail
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Web.Services.Protocols
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security


Partial Public Class frmHoaDonDienTu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks run in order and stop at the first failure, putting focus back on the field at fault.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        If txtMaMH.Text = "" Then
            MsgBox("Chưa có mặt hàng cần thêm")
            txtMaMH.Focus()
            Exit Sub
        End If
        If txtDVT.Text = "" Then
            MsgBox("Chưa có đơn vị tính")
            txtDVT.Focus()
            Exit Sub
        End If
        ' The text is converted to a number for the comparison, so text that is not numeric raises
        ' a cast error instead of showing the message.
        If txtSL.Text = "" OrElse txtSL.Text <= 0 Then
            MsgBox("Số lượng không hợp lệ")
            txtSL.Focus()
            Exit Sub
        End If
        If chkKM.Checked = False Then
            If txtDonGia.Text = "" OrElse txtDonGia.Text <= 0 Then
                MsgBox("Đơn giá không hợp lệ")
                txtDonGia.Focus()
                Exit Sub
            End If
        Else
            ' A promotional line skips the price check and is forced to price 0, so both gia and
            ' thanhtien become 0 and the line adds nothing to the column 5 summary.
            txtDonGia.EditValue = 0
            txtDonGia.Text = 0
        End If
        Dim cnn As New ClsDuLieu
        Dim gia As Double
        Dim thanhtien As Double
        ' Val gives 0 for a value it cannot read as a number.
        Dim soluong As Double = Val(txtSL.EditValue)
        Dim str As String
        Dim strxuat As String
        ' Only the stock-tracked branch with ts_loaidv 0 reads or writes the database; the other
        ' two branches work out the price the same way and add the row directly.
        If ts_trukhohd = 1 Then
            If ts_loaidv = 0 Then
                ' Column 1 is the available quantity, toncuoi+xuattam-choxuat, as in cmdDelete_Click.
                ' Apostrophes are doubled so the item code stays one SQL literal.
                str = "select id,toncuoi+xuattam-choxuat,mamh,dongia,choxuat from tbl_tonkhohd where mamh=N'" & txtMaMH.Text.Replace("'", "''") & "' and thang=" & dNgayHD.DateTime.Month & " and nam=" & dNgayHD.DateTime.Year & " and id=" & idchon
                Dim rdro As SqlClient.SqlDataReader = cnn.ExeCuteReader(str)
                If rdro.Read = True Then
                    ' Equal quantities pass. With 5 available, a request for 5 is accepted and a
                    ' request for 6 is rejected.
                    If rdro.GetValue(1) < soluong Then
                        MsgBox("Số lượng " & txtTenMH.Text & "[" & txtMaMH.Text & "]" & " trong kho tháng " & dNgayHD.DateTime.Month & "/" & dNgayHD.DateTime.Year & " chỉ còn " & rdro.GetValue(1) & Chr(13) & "Không đủ xuất với số lượng: " & soluong)
                        rdro.Close()
                        txtSL.Focus()
                        Exit Sub
                    Else
                        ' For example, a price of 110 with VAT 10 becomes 110 / 1.1 = 100. A price
                        ' of 100 becomes 90.909…, which is kept as is when ts_tinhsolamtron is 0
                        ' and becomes 90.91 when ts_sole is 2.
                        If ts_tinhgiaxuat = 0 Then
                            gia = Math.Round(txtDonGia.EditValue, ts_sole)
                        Else
                            If ts_tinhsolamtron = 0 Then
                                gia = txtDonGia.EditValue / (1 + Val(txtVat.EditValue) / 100)
                            Else
                                gia = Math.Round(txtDonGia.EditValue / (1 + Val(txtVat.EditValue) / 100), ts_sole)
                            End If
                        End If
                        thanhtien = soluong * gia
                        rdro.Close()
                        ' InvariantCulture makes the quantity use a point as its decimal separator
                        ' in the SQL text, so 2.5 stays 2.5 whatever the machine's locale.
                        strxuat = "update tbl_tonkhohd set choxuat=choxuat+" & soluong.ToString(System.Globalization.CultureInfo.InvariantCulture) & " where id=" & idchon
                        cnn.ExeCuteNonquery(strxuat)

                        GridView2.AddNewRow()
                        ' Columns 0 to 8 receive the code, name, unit, quantity, price, amount,
                        ' ts_loaidv, promotion state and idchon; the totals below depend on column
                        ' 5 holding the amount.
                        Dim mrow As Integer = GridView2.GetRowHandle(GridView2.DataRowCount)
                        GridView2.SetRowCellValue(mrow, GridView2.Columns(0), txtMaMH.Text)
                        GridView2.SetRowCellValue(mrow, GridView2.Columns(1), txtTenMH.Text)
                        GridView2.SetRowCellValue(mrow, GridView2.Columns(2), txtDVT.Text)
                        GridView2.SetRowCellValue(mrow, GridView2.Columns(3), soluong)
                        GridView2.SetRowCellValue(mrow, GridView2.Columns(4), gia)
                        GridView2.SetRowCellValue(mrow, GridView2.Columns(5), thanhtien)
                        GridView2.SetRowCellValue(mrow, GridView2.Columns(6), ts_loaidv)
                        GridView2.SetRowCellValue(mrow, GridView2.Columns(7), chkKM.CheckState)
                        GridView2.SetRowCellValue(mrow, GridView2.Columns(8), idchon)
                        GridView2.UpdateCurrentRow()
                        GridView2.UpdateSummary()
                    End If
                Else
                    ' No stock row was found for that month and id, so no grid line is added and
                    ' choxuat is left unchanged.
                    MsgBox("Mặt hàng " & txtTenMH.Text & "[" & txtMaMH.Text & "] không có tồn kho tại thời điểm tháng " & dNgayHD.DateTime.Month & "/" & dNgayHD.DateTime.Year & Chr(13))
                    rdro.Close()
                    Exit Sub
                End If
            Else
                ' When ts_loaidv is not 0, no stock check or reservation is made, even with stock
                ' tracking on.
                If ts_tinhgiaxuat = 0 Then
                    gia = Math.Round(txtDonGia.EditValue, ts_sole)
                Else
                    If ts_tinhsolamtron = 0 Then
                        gia = txtDonGia.EditValue / (1 + Val(txtVat.EditValue) / 100)
                    Else
                        gia = Math.Round(txtDonGia.EditValue / (1 + Val(txtVat.EditValue) / 100), ts_sole)
                    End If
                End If
                thanhtien = soluong * gia
                GridView2.AddNewRow()
                Dim mrow As Integer = GridView2.GetRowHandle(GridView2.DataRowCount)
                GridView2.SetRowCellValue(mrow, GridView2.Columns(0), txtMaMH.Text)
                GridView2.SetRowCellValue(mrow, GridView2.Columns(1), txtTenMH.Text)
                GridView2.SetRowCellValue(mrow, GridView2.Columns(2), txtDVT.Text)
                GridView2.SetRowCellValue(mrow, GridView2.Columns(3), Val(txtSL.EditValue))
                GridView2.SetRowCellValue(mrow, GridView2.Columns(4), gia)
                GridView2.SetRowCellValue(mrow, GridView2.Columns(5), thanhtien)
                GridView2.SetRowCellValue(mrow, GridView2.Columns(6), ts_loaidv)
                GridView2.SetRowCellValue(mrow, GridView2.Columns(7), chkKM.CheckState)
                GridView2.SetRowCellValue(mrow, GridView2.Columns(8), idchon)
                GridView2.UpdateCurrentRow()
                GridView2.UpdateSummary()
            End If
        Else
            If ts_tinhgiaxuat = 0 Then
                gia = Math.Round(txtDonGia.EditValue, ts_sole)
            Else
                If ts_tinhsolamtron = 0 Then
                    gia = txtDonGia.EditValue / (1 + Val(txtVat.EditValue) / 100)
                Else
                    gia = Math.Round(txtDonGia.EditValue / (1 + Val(txtVat.EditValue) / 100), ts_sole)
                End If
            End If
            thanhtien = soluong * gia
            GridView2.AddNewRow()
            Dim mrow As Integer = GridView2.GetRowHandle(GridView2.DataRowCount)
            GridView2.SetRowCellValue(mrow, GridView2.Columns(0), txtMaMH.Text)
            GridView2.SetRowCellValue(mrow, GridView2.Columns(1), txtTenMH.Text)
            GridView2.SetRowCellValue(mrow, GridView2.Columns(2), txtDVT.Text)
            GridView2.SetRowCellValue(mrow, GridView2.Columns(3), Val(txtSL.EditValue))
            GridView2.SetRowCellValue(mrow, GridView2.Columns(4), gia)
            GridView2.SetRowCellValue(mrow, GridView2.Columns(5), thanhtien)
            GridView2.SetRowCellValue(mrow, GridView2.Columns(6), ts_loaidv)
            GridView2.SetRowCellValue(mrow, GridView2.Columns(7), chkKM.CheckState)
            GridView2.SetRowCellValue(mrow, GridView2.Columns(8), idchon)
            GridView2.UpdateCurrentRow()
            GridView2.UpdateCurrentRow()
            GridView2.UpdateSummary()
        End If
        ' The VAT is taken on the summed amounts and rounded to whole units. For example, a sum of
        ' 1234.5 with VAT 10 gives 123.45, which rounds to 123; the total 1357.5 then rounds away
        ' from zero to 1358.
        Me.txtTienVat.EditValue = Math.Round(Val(txtVat.EditValue) / 100 * GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
        Me.txtTongTien.EditValue = Math.Round(Val(txtTienVat.EditValue) + GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
        ' Only the item code is cleared for the next entry; unit, quantity and price keep their
        ' values.
        txtMaMH.Text = ""
        txtMaMH.Focus()
    End Sub

End Class
