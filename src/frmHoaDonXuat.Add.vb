' Adds one line item to the export invoice grid when the add button is clicked. It first validates
' the item code, unit, quantity and price fields. When ts_trukhohd is 1 and ts_loaidv is 0, it
' checks available stock in tbl_tonkhohd for the invoice month and reserves the quantity by
' raising choxuat before appending the row. Otherwise it appends the row without touching stock.
' After each successful add, VAT and the invoice total are recomputed from the summary of grid
' column 5.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class frmHoaDonXuat
    Inherits System.Windows.Forms.Form

    Private Sub cmdAdd_Click(sender As System.Object, e As System.EventArgs) Handles cmdAdd.Click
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
        ' OrElse stops before the numeric comparison when the box is empty, so an empty string is
        ' never converted to a number; any non-empty text is compared to 0 through late-bound
        ' conversion.
        If txtSL.Text = "" OrElse txtSL.Text <= 0 Then
            MsgBox("Số lượng không hợp lệ")
            txtSL.Focus()
            Exit Sub
        End If
        ' When the promotion box is checked, price validation is skipped and the price is forced
        ' to 0, so the line's dongia and thanhtien both come out as 0.
        If chkKM.Checked = False Then
            If txtDonGia.Text = "" OrElse txtDonGia.Text <= 0 Then
                MsgBox("Đơn giá không hợp lệ")
                txtDonGia.Focus()
                Exit Sub
            End If
        Else
            txtDonGia.EditValue = 0
            txtDonGia.Text = 0
        End If

        Dim da As New ClsDuLieu
        ' Val reads the leading numeric part and yields 0 for non-numeric input; the check above
        ' has already rejected quantities of 0 or less.
        Dim sl As Double = Val(txtSL.EditValue)
        Dim amtrukho As Boolean = False
        Dim dongia As Double
        Dim thanhtien As Double
        ' Stock is reserved only on this path and only for ts_loaidv = 0; every other combination
        ' just appends a grid row with 0 in column 8.
        If ts_trukhohd = 1 Then

            If ts_loaidv = 0 Then
                ' Column 1 is the quantity still available, toncuoi + xuattam - choxuat; for
                ' example 10 + 2 - 5 gives 7. The row is filtered by item, the invoice date's
                ' month and year, and the current idchon.
                Dim query As String = "select id,toncuoi+xuattam-choxuat,mamh,dongia,choxuat from tbl_tonkhohd where mamh=N'" + txtMaMH.Text.Replace("'", "''") + "' and thang=" + dNgayHD.DateTime.Month.ToString + " and nam=" + dNgayHD.DateTime.Year.ToString + " and id=" + idchon.ToString
                Dim sq As String
                Dim dr As SqlDataReader = da.ExeCuteReader(query)
                If dr.Read = True Then
                    idchon = dr.GetValue(0)
                    ' With 7 available and sl = 8, the request exceeds stock and falls into the
                    ' negative-stock handling below.
                    If dr.GetValue(1) < sl Then

                        amtrukho = True
                        ' ts_amkho = 1 lets the user confirm exporting into negative stock; any
                        ' other value refuses the line and returns focus to the quantity box.
                        If ts_amkho = 1 Then
                            If MsgBox("Số lượng mặt hàng: " + txtTenMH.Text + "[" + txtMaMH.Text + "]" + " trong kho tháng " + dNgayHD.DateTime.Month.ToString + "/" + dNgayHD.DateTime.Year.ToString + " chỉ còn " & dr.GetValue(1) & vbCr & "Không đủ xuất với số lượng: " & sl & vbCr & "Bạn muốn xuất âm kho không?", vbYesNo) = vbYes Then
                                ' Each path closes the reader before leaving this branch, so it is
                                ' not left open when the update below runs on the same helper.
                                dr.Close()
                            Else
                                dr.Close()
                                Exit Sub
                            End If

                        Else
                            MsgBox("Số lượng mặt hàng: " + txtTenMH.Text + "[" + txtMaMH.Text + "]" + " trong kho tháng " + dNgayHD.DateTime.Month.ToString + "/" + dNgayHD.DateTime.Year.ToString + " chỉ còn " & dr.GetValue(1) & vbCr & "Không đủ xuất với số lượng: " & sl & vbCr)
                            dr.Close()
                            txtSL.Focus()
                            Exit Sub
                        End If

                    End If
                    dr.Close()
                    ' With ts_tinhgiaxuat = 0 the entered price is used as is, rounded to ts_sole
                    ' decimals. Otherwise VAT is removed from it, for example 110 with VAT 10
                    ' gives 110 / 1.1 = 100, rounded only when ts_tinhsolamtron is nonzero.
                    If ts_tinhgiaxuat = 0 Then
                        If txtDonGia.EditValue > 0 Then
                            dongia = Math.Round(txtDonGia.EditValue, ts_sole)
                        Else
                            dongia = 0
                        End If
                    Else
                        If ts_tinhsolamtron = 0 Then
                            dongia = txtDonGia.EditValue / (1 + Val(txtVat.EditValue) / 100)
                        Else
                            dongia = Math.Round(txtDonGia.EditValue / (1 + Val(txtVat.EditValue) / 100), ts_sole)
                        End If
                    End If

                    thanhtien = sl * dongia

                    ' InvariantCulture keeps the decimal point as '.' in the SQL text whatever the
                    ' machine locale, so 2.5 is written as 2.5 and not 2,5. The reservation is
                    ' written before the grid row is added.
                    sq = "update tbl_tonkhohd set choxuat=choxuat+" + sl.ToString(System.Globalization.CultureInfo.InvariantCulture) + " where id=" + idchon.ToString
                    da.ExeCuteNonquery(sq)

                    Dim i As Integer
                    ' Cells are filled by column position, so columns 0–8 must stay in this order:
                    ' code, name, unit, quantity, unit price, amount, ts_loaidv, promotion state,
                    ' stock row id.
                    GridView2.AddNewRow()
                    i = GridView2.GetRowHandle(GridView2.DataRowCount)
                    GridView2.SetRowCellValue(i, GridView2.Columns(0), txtMaMH.Text)
                    GridView2.SetRowCellValue(i, GridView2.Columns(1), txtTenMH.Text)
                    GridView2.SetRowCellValue(i, GridView2.Columns(2), txtDVT.Text)
                    GridView2.SetRowCellValue(i, GridView2.Columns(3), sl)
                    GridView2.SetRowCellValue(i, GridView2.Columns(4), dongia)
                    GridView2.SetRowCellValue(i, GridView2.Columns(5), thanhtien)
                    GridView2.SetRowCellValue(i, GridView2.Columns(6), ts_loaidv)
                    GridView2.SetRowCellValue(i, GridView2.Columns(7), chkKM.CheckState)
                    GridView2.SetRowCellValue(i, GridView2.Columns(8), idchon)
                    GridView2.UpdateCurrentRow()
                    ' Refreshing the summary here makes column 5's SummaryValue include the new
                    ' amount before VAT and the total are recalculated at the end.
                    GridView2.UpdateSummary()
                Else
                    ' No stock row exists for this item and month, so the same ts_amkho rule
                    ' decides whether the line may go negative.
                    If ts_amkho = 1 Then
                        If MsgBox("Mặt hàng " + txtTenMH.Text + "[" + txtMaMH.Text + "]" + " không có tồn kho tại thời điểm tháng " + dNgayHD.DateTime.Month.ToString + "/" + dNgayHD.DateTime.Year.ToString + vbCr + "Bạn muốn xuất âm kho không?", vbYesNo) = vbYes Then
                            dr.Close()
                            ' After the user confirms, the id returned by Layid for this item,
                            ' month and year becomes the row whose choxuat is raised and is stored
                            ' in column 8.
                            idchon = Layid(txtMaMH.Text, dNgayHD.DateTime.Month, dNgayHD.DateTime.Year)
                        Else
                            dr.Close()
                            Exit Sub
                        End If
                    Else
                        ' Without negative-stock permission, the message reports 0 available, and
                        ' the line is rejected.
                        MsgBox("Số lượng mặt hàng: " + txtTenMH.Text + "[" + txtMaMH.Text + "]" + " trong kho tháng " + dNgayHD.DateTime.Month.ToString + "/" + dNgayHD.DateTime.Year.ToString + " chỉ còn 0" & vbCr & "Không đủ xuất với số lượng: " & sl & vbCr)
                        dr.Close()
                        Exit Sub
                    End If

                    sq = "update tbl_tonkhohd set choxuat=choxuat+" + sl.ToString(System.Globalization.CultureInfo.InvariantCulture) + " where id=" + idchon.ToString
                    da.ExeCuteNonquery(sq)

                    If ts_tinhgiaxuat = 0 Then
                        If txtDonGia.EditValue > 0 Then
                            dongia = Math.Round(txtDonGia.EditValue, ts_sole)
                        Else
                            dongia = 0
                        End If
                    Else
                        If ts_tinhsolamtron = 0 Then
                            dongia = txtDonGia.EditValue / (1 + Val(txtVat.EditValue) / 100)
                        Else
                            dongia = Math.Round(txtDonGia.EditValue / (1 + Val(txtVat.EditValue) / 100), ts_sole)
                        End If
                    End If

                    thanhtien = sl * dongia

                    Dim i As Integer
                    GridView2.AddNewRow()
                    i = GridView2.GetRowHandle(GridView2.DataRowCount)
                    GridView2.SetRowCellValue(i, GridView2.Columns(0), txtMaMH.Text)
                    GridView2.SetRowCellValue(i, GridView2.Columns(1), txtTenMH.Text)
                    GridView2.SetRowCellValue(i, GridView2.Columns(2), txtDVT.Text)
                    GridView2.SetRowCellValue(i, GridView2.Columns(3), sl)
                    GridView2.SetRowCellValue(i, GridView2.Columns(4), dongia)
                    GridView2.SetRowCellValue(i, GridView2.Columns(5), thanhtien)
                    GridView2.SetRowCellValue(i, GridView2.Columns(6), ts_loaidv)
                    GridView2.SetRowCellValue(i, GridView2.Columns(7), chkKM.CheckState)
                    GridView2.SetRowCellValue(i, GridView2.Columns(8), idchon)
                    GridView2.UpdateCurrentRow()
                    GridView2.UpdateSummary()
                End If
            Else
                Dim i As Integer
                ' On this path no stock query runs; the price rules match those above, and the
                ' inner repeated test gives the same result as the outer one.
                If ts_tinhgiaxuat = 0 Then
                    If txtDonGia.EditValue > 0 Then
                        If txtDonGia.EditValue > 0 Then
                            dongia = Math.Round(txtDonGia.EditValue, ts_sole)
                        Else
                            dongia = 0
                        End If
                    Else
                        dongia = 0
                    End If
                Else
                    If ts_tinhsolamtron = 0 Then
                        dongia = txtDonGia.EditValue / (1 + Val(txtVat.EditValue) / 100)
                    Else
                        dongia = Math.Round(txtDonGia.EditValue / (1 + Val(txtVat.EditValue) / 100), ts_sole)
                    End If
                End If

                thanhtien = sl * dongia

                ' Column 8 is set to 0 because no tbl_tonkhohd row was reserved for this line.
                GridView2.AddNewRow()
                i = GridView2.GetRowHandle(GridView2.DataRowCount)
                GridView2.SetRowCellValue(i, GridView2.Columns(0), txtMaMH.Text)
                GridView2.SetRowCellValue(i, GridView2.Columns(1), txtTenMH.Text)
                GridView2.SetRowCellValue(i, GridView2.Columns(2), txtDVT.Text)
                GridView2.SetRowCellValue(i, GridView2.Columns(3), Val(txtSL.EditValue))
                GridView2.SetRowCellValue(i, GridView2.Columns(4), dongia)
                GridView2.SetRowCellValue(i, GridView2.Columns(5), thanhtien)
                GridView2.SetRowCellValue(i, GridView2.Columns(6), ts_loaidv)
                GridView2.SetRowCellValue(i, GridView2.Columns(7), chkKM.CheckState)
                GridView2.SetRowCellValue(i, GridView2.Columns(8), 0)
                GridView2.UpdateCurrentRow()
                GridView2.UpdateSummary()
            End If
        Else
            ' When ts_trukhohd is not 1, stock is neither checked nor reserved; the price and row
            ' are built the same way as on the path that does not reserve stock.
            Dim i As Integer
            If ts_tinhgiaxuat = 0 Then
                If txtDonGia.EditValue > 0 Then
                    dongia = Math.Round(txtDonGia.EditValue, ts_sole)
                Else
                    dongia = 0
                End If
            Else
                If ts_tinhsolamtron = 0 Then
                    dongia = txtDonGia.EditValue / (1 + Val(txtVat.EditValue) / 100)
                Else
                    dongia = Math.Round(txtDonGia.EditValue / (1 + Val(txtVat.EditValue) / 100), ts_sole)
                End If
            End If
            thanhtien = sl * dongia
            GridView2.AddNewRow()
            i = GridView2.GetRowHandle(GridView2.DataRowCount)
            GridView2.SetRowCellValue(i, GridView2.Columns(0), txtMaMH.Text)
            GridView2.SetRowCellValue(i, GridView2.Columns(1), txtTenMH.Text)
            GridView2.SetRowCellValue(i, GridView2.Columns(2), txtDVT.Text)
            GridView2.SetRowCellValue(i, GridView2.Columns(3), Val(txtSL.EditValue))
            GridView2.SetRowCellValue(i, GridView2.Columns(4), dongia)
            GridView2.SetRowCellValue(i, GridView2.Columns(5), thanhtien)
            GridView2.SetRowCellValue(i, GridView2.Columns(6), ts_loaidv)
            GridView2.SetRowCellValue(i, GridView2.Columns(7), chkKM.CheckState)
            GridView2.SetRowCellValue(i, GridView2.Columns(8), 0)
            GridView2.UpdateCurrentRow()
            GridView2.UpdateSummary()
        End If


        ' VAT is charged on the sum of all line amounts, not per line, and is rounded to whole
        ' units half away from zero. For example, a sum of 1005 at 10% gives 100.5, which rounds
        ' to 101.
        txtTienVat.EditValue = Math.Round((Val(txtVat.EditValue) / 100 * GridView2.Columns(5).SummaryItem.SummaryValue), 0, MidpointRounding.AwayFromZero)
        ' The total is that rounded VAT plus the line sum, so 101 + 1005 = 1106.
        txtTongTien.EditValue = Math.Round((Val(txtTienVat.EditValue) + GridView2.Columns(5).SummaryItem.SummaryValue), 0, MidpointRounding.AwayFromZero)
        ' The item code is cleared and focused for the next entry; the other input fields keep
        ' their values.
        txtMaMH.Text = ""
        txtMaMH.Focus()


    End Sub

End Class
