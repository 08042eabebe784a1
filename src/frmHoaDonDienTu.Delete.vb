' Handles the one button that either saves an edited invoice detail line or deletes the selected
' one, chosen by its caption. Both paths read form state held elsewhere in the class: indextct
' (grid row), idsuact and sls (stock row id and old quantity of the line), loaidvsua, suact and
' the ts_ settings. When ts_trukhohd is 1 and loaidvsua is 0, the pending-issue column choxuat in
' tbl_tonkhohd gives up the old quantity, and on save takes the new one. Both paths then change
' GridView2 and recompute VAT and total from its column 5 summary.
Imports System.Math
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient

Partial Public Class frmHoaDonDienTu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caption Lưu marks save mode; any other caption runs the delete path further down.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If cmdDelete.Text = "Lưu" Then
            If txtMaMH.Text = "" Then
                MsgBox("Chưa có mặt hàng cần lưu")
                Me.txtMaMH.Focus()
                Exit Sub
            End If
            If txtDVT.Text = "" Then
                MsgBox("Chưa chọn đơn vị tính")
                Me.txtDVT.Focus()
                Exit Sub
            End If

            ' Comparing the text with 0 relies on implicit numeric conversion of the string;
            ' OrElse catches an empty box first, so an empty box is never converted.
            If txtSL.Text = "" OrElse txtSL.Text <= 0 Then
                MsgBox("Số lượng không hợp lệ")
                Me.txtSL.Focus()
                Exit Sub
            End If
            ' A promotional line (chkKM checked) skips the price check and is forced to a price of
            ' 0, so its line total becomes 0.
            If chkKM.Checked = False Then
                If txtDonGia.Text = "" OrElse txtDonGia.Text <= 0 Then
                    MsgBox("Đơn giá không hợp lệ")
                    Me.txtDonGia.Focus()
                    Exit Sub
                End If
            Else
                txtDonGia.Text = 0
                txtDonGia.EditValue = 0
            End If
            Dim cnn As New ClsDuLieu
            Dim sqlt, sql As String
            Dim ck As Double
            Dim idd As Integer
            Dim reader As SqlDataReader
            ' Val reads the leading number of the edit value, and the result is stored as an
            ' Integer, so quantities are handled as whole numbers from here on.
            Dim soluong As Integer = Val(txtSL.EditValue)
            If ts_trukhohd = 1 Then
                If loaidvsua = 0 Then
                    ' Only the stock row idsuact is matched. If no row is read, the grid row
                    ' stays unchanged, but the totals are still recalculated and the form is reset
                    ' below.
                    sqlt = "select id,toncuoi+xuattam-choxuat,mamh,dongia,choxuat from tbl_tonkhohd where mamh=N'" & Replace(txtMaMH.Text, "'", "''") & "' and thang=" & dNgayHD.DateTime.Month & " and nam=" & dNgayHD.DateTime.Year & " and id=" & idsuact
                    reader = cnn.ExeCuteReader(sqlt)

                    If reader.Read Then
                        ' Available stock is toncuoi+xuattam-choxuat plus sls, because this line's
                        ' old quantity is already counted in choxuat and is being released.
                        ' Example: 10 available, sls 4, new quantity 15 gives 14 < 15, so the save
                        ' stops with nothing written.
                        If reader.GetValue(1) + sls < soluong Then
                            MsgBox("Số lượng mặt hàng: " & txtTenMH.Text & "[" & txtMaMH.Text & "]" & " trong kho tháng " & dNgayHD.DateTime.Month & "/" & dNgayHD.DateTime.Year & " chỉ còn " & reader.GetValue(1) + sls & Chr(13) & "Không đủ xuất với số lượng " & soluong)
                            reader.Close()
                            txtSL.Focus()
                            Exit Sub
                        Else
                            ' sls is released from choxuat first; Replace turns a comma decimal
                            ' separator into a dot so the SQL number literal parses.
                            sql = "update tbl_tonkhohd set choxuat=choxuat-" & Replace(sls, ",", ".") & " where id=" & idsuact
                            cnn.ExeCuteNonquery(sql)
                            ' The id must be read before the reader closes. Because the query
                            ' filtered on id=idsuact, idd is that same row, so the two updates
                            ' together leave choxuat + soluong - sls.
                            idd = reader.GetValue(0)
                            reader.Close()
                            sqlt = "update tbl_tonkhohd set choxuat=choxuat+" & soluong & " where id=" & idd
                            cnn.ExeCuteNonquery(sqlt)
                            ' Logs the old item code, quantity and id beside the new ones, with
                            ' the timestamp written month first.
                            sqlt = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'Cập nhật hoá đơn xuất, sửa chi tiết hàng đổi thành hàng khác',N' -Mã hàng sửa: " & Replace(mamhs, "'", "''") & "; Số lượng sửa: " & sls & "; ID sửa: " & idsuact & "',N' -Mã hàng mới: " & Replace(txtMaMH.Text, "'", "''") & "; Số lượng mới: " & Replace(txtSL.Text, "'", "''") & "; ID mới: " & idd & "')"
                            cnn.ExeCuteNonquery(sqlt)

                            ' Grid price: with ts_tinhgiaxuat 0 the entered price is kept, rounded
                            ' to ts_sole decimals; otherwise VAT is taken out, e.g. 110 at 10% VAT
                            ' gives 100, rounded only when ts_tinhsolamtron is not 0.
                            If ts_tinhgiaxuat = 0 Then
                                ck = Math.Round(txtDonGia.EditValue, ts_sole)
                            Else
                                If ts_tinhsolamtron = 0 Then
                                    ck = txtDonGia.EditValue / (1 + (Val(txtVat.EditValue) / 100))
                                Else
                                    ck = Math.Round(txtDonGia.EditValue / (1 + (Val(txtVat.EditValue) / 100)), ts_sole)
                                End If
                            End If
                            Dim tt As Double = soluong * ck
                            ' Writes columns 0 to 5, 7 and 8 (the stock id) at row indextct;
                            ' column 6 is left as it was.
                            GridView2.SetRowCellValue(indextct, GridView2.Columns(0), txtMaMH.Text)
                            GridView2.SetRowCellValue(indextct, GridView2.Columns(1), txtTenMH.Text)
                            GridView2.SetRowCellValue(indextct, GridView2.Columns(2), txtDVT.Text)
                            GridView2.SetRowCellValue(indextct, GridView2.Columns(3), soluong)
                            GridView2.SetRowCellValue(indextct, GridView2.Columns(4), ck)
                            GridView2.SetRowCellValue(indextct, GridView2.Columns(5), tt)
                            GridView2.SetRowCellValue(indextct, GridView2.Columns(7), chkKM.CheckState)
                            GridView2.SetRowCellValue(indextct, GridView2.Columns(8), idd)

                        End If
                    Else
                        reader.Close()
                    End If
                Else
                    ' When loaidvsua is not 0, no stock row is touched. idd has not been assigned,
                    ' so the log shows it as 0, and only columns 3, 4, 5 and 7 (quantity, price,
                    ' total, promo flag) are rewritten.
                    sqlt = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'Cập nhật hoá đơn điện tử, sửa chi tiết hàng đổi thành hàng khác',N' -Mã hàng sửa: " & Replace(mamhs, "'", "''") & "; Số lượng sửa: " & sls & "; ID sửa: " & idsuact & "',N' -Mã hàng mới: " & Replace(txtMaMH.Text, "'", "''") & "; Số lượng mới: " & Replace(txtSL.Text, "'", "''") & "; ID mới: " & idd & "')"
                    cnn.ExeCuteNonquery(sqlt)

                    If ts_tinhgiaxuat = 0 Then
                        ck = Math.Round(txtDonGia.EditValue, ts_sole)
                    Else
                        If ts_tinhsolamtron = 0 Then
                            ck = txtDonGia.EditValue / (1 + (Val(txtVat.EditValue) / 100))
                        Else
                            ck = Math.Round(txtDonGia.EditValue / (1 + (Val(txtVat.EditValue) / 100)), ts_sole)
                        End If
                    End If
                    Dim tt As Double = soluong * ck
                    GridView2.SetRowCellValue(indextct, GridView2.Columns(3), soluong)
                    GridView2.SetRowCellValue(indextct, GridView2.Columns(4), ck)
                    GridView2.SetRowCellValue(indextct, GridView2.Columns(5), tt)
                    GridView2.SetRowCellValue(indextct, GridView2.Columns(7), chkKM.CheckState)
                End If
            Else
                ' With ts_trukhohd not 1, stock is not tracked. idd is set to 0 for the log, and
                ' the same four columns are rewritten.
                idd = 0
                sqlt = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'Cập nhật hoá đơn điện tử, sửa chi tiết hàng đổi thành hàng khác',N' -Mã hàng sửa: " & Replace(mamhs, "'", "''") & "; Số lượng sửa: " & sls & "; ID sửa: " & idsuact & "',N' -Mã hàng mới: " & Replace(txtMaMH.Text, "'", "''") & "; Số lượng mới: " & Replace(txtSL.Text, "'", "''") & "; ID mới: " & idd & "')"
                cnn.ExeCuteNonquery(sqlt)

                If ts_tinhgiaxuat = 0 Then
                    ck = Math.Round(txtDonGia.EditValue, ts_sole)
                Else
                    If ts_tinhsolamtron = 0 Then
                        ck = txtDonGia.EditValue / (1 + (Val(txtVat.EditValue) / 100))
                    Else
                        ck = Math.Round(txtDonGia.EditValue / (1 + (Val(txtVat.EditValue) / 100)), ts_sole)
                    End If
                End If
                Dim tt As Double = soluong * ck
                GridView2.SetRowCellValue(indextct, GridView2.Columns(3), soluong)
                GridView2.SetRowCellValue(indextct, GridView2.Columns(4), ck)
                GridView2.SetRowCellValue(indextct, GridView2.Columns(5), tt)
                GridView2.SetRowCellValue(indextct, GridView2.Columns(7), chkKM.CheckState)
            End If

            ' The row is committed before UpdateSummary so the column 5 sum includes the new
            ' total. VAT is that sum times the rate, rounded to whole units with halves away from
            ' zero: 12345 at 10% gives 1234.5, then 1235, and a total of 13580.
            GridView2.UpdateCurrentRow()
            GridView2.UpdateSummary()
            txtTienVat.EditValue = Math.Round(Val(txtVat.EditValue) / 100 * GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            txtTongTien.EditValue = Math.Round(Val(txtTienVat.EditValue) + GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)

            ' Resets the captions to Xóa and Sửa and clears suact, so the next click on this
            ' button takes the delete path.
            cmdAdd.Enabled = True
            cmdDelete.Enabled = False
            cmdUpdate.Enabled = False
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
            Me.txtMaMH.Enabled = True
            suact = False
            txtMaMH.Text = ""
            Me.txtMaMH.Focus()
            Exit Sub
        End If
        ' Delete needs a selected grid row (indextct not negative) and an invoice number.
        If indextct < 0 Or txtSoHD.Text = "" Then
            MsgBox("Chưa chọn hoá đơn để xóa")
            Exit Sub
        End If
        Dim cnn1 As New ClsDuLieu
        Dim sql1 As String
        If MsgBoxResult.Yes = MsgBox("Bạn muốn xóa mặt hàng này không", MsgBoxStyle.YesNo) Then
            If ts_trukhohd = 1 Then
                If loaidvsua = 0 Then
                    ' Releases the quantity sls that this line holds in choxuat on stock row
                    ' idsuact. This is the same release the save path makes before it reserves the
                    ' new quantity.
                    sql1 = "update tbl_tonkhohd set choxuat=choxuat-" & Replace(sls, ",", ".") & " where id=" & idsuact

                    cnn1.ExeCuteNonquery(sql1)

                End If

            End If

            ' The row is removed before the summary refresh, so VAT and total are recomputed
            ' without it.
            GridView2.DeleteRow(indextct)

            GridView2.UpdateCurrentRow()
            GridView2.UpdateSummary()
            txtTienVat.EditValue = Math.Round(Val(txtVat.EditValue) / 100 * GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            txtTongTien.EditValue = Math.Round(Val(txtTienVat.EditValue) + GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)

            ' With indextct reset to -1 below, a second click on delete is stopped by the row
            ' check until another row is selected.
            cmdDelete.Enabled = False
            cmdUpdate.Enabled = False
            txtMaMH.Text = ""
            'reset index
            indextct = -1
            Me.txtMaMH.Focus()
        End If
    End Sub
End Class
