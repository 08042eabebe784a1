' Handles the invoice-detail button, which either saves an edited export-invoice line or deletes
' the selected one, depending on its caption. Saving first checks the item, unit, quantity and
' price. When stock deduction is on and the line uses the base unit, it also checks stock in
' tbl_tonkhohd for the invoice's month and moves the pending-export reservation from the old
' quantity to the new one. Each successful save writes an audit row to tbl_nhatky, works out the
' unit price from the VAT settings, writes it into GridView2 and recomputes VAT and grand total
' from the amount column's summary. The form fields idsuact, sls, mamhs, loaidvsua and indextct
' are read here but never set, so they must already describe the selected line.
Imports System.Data.SqlClient
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraGrid
Imports DevExpress.XtraReports.UI

Partial Public Class frmHoaDonXuat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caption picks the mode: "Lưu" saves an edit and any other caption deletes. idmoi copies
    ''' idsuact only for the log text.
    ''' </summary>
    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        Dim idmoi As Integer = idsuact
        If cmdDelete.Text = "Lưu" Then
            Dim gia As Double
            If txtMaMH.Text = "" Then
                MsgBox("Chưa có mặt hàng cần lưu")
                txtMaMH.Focus()
                Exit Sub
            End If
            If txtDVT.Text = "" Then
                MsgBox("Chưa chọn đơn vị tính")
                txtDVT.Focus()
                Exit Sub
            End If
            ' OrElse short-circuits, so empty text is rejected before the numeric comparison is
            ' tried.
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
                ' On a promotional line the price check is skipped and the price is forced to
                ' zero, so the line adds nothing to the amount total.
                txtDonGia.EditValue = 0
                txtDonGia.Text = 0
            End If
            Dim st As ClsDuLieu = New ClsDuLieu
            ' Val reads the leading numeric part, and assigning it to Integer rounds any
            ' fractional quantity to a whole number.
            Dim sln As Integer = Val(txtSL.EditValue)
            Dim capnhat As Boolean = False
            If ts_trukhohd = 1 Then
                If loaidvsua = loai.dvgoc Then
                    ' Column 1 is the quantity still free: closing stock plus temporary exports
                    ' minus what is already reserved, for the invoice's month and year and the row
                    ' idsuact.
                    Dim sql As String = "select id,toncuoi+xuattam-choxuat,mamh,dongia,choxuat from tbl_tonkhohd where mamh=N'" & Replace(txtMaMH.Text, "'", "''") & "' and thang=" & dNgayHD.DateTime.Month & " and nam=" & dNgayHD.DateTime.Year & " and id=" & idsuact
                    Dim dr As SqlDataReader = st.ExeCuteReader(sql)
                    If dr.Read = True Then
                        idchon = dr.GetValue(0)
                        ' The line's old quantity sls is added back because it is already counted
                        ' in choxuat. For example, free 5 plus old 3 gives 8, so a new quantity of
                        ' 10 fails and 7 passes.
                        If dr.GetValue(1) + sls < sln Then
                            capnhat = True
                            ' Only when ts_amkho = 1 may the user choose to go below zero.
                            If ts_amkho = 1 Then
                                ' Answering Yes only closes the reader and lets the save continue,
                                ' which allows the stock to go negative.
                                If MsgBox("Số lượng mặt hàng: " & txtTenMH.Text & "[" & txtMaMH.Text & "]" & " trong kho tháng " & dNgayHD.DateTime.Month & "/" & dNgayHD.DateTime.Year & " chỉ còn " & dr.GetValue(1) + sls & Chr(13) &
                                    "Không đủ xuất với số lượng: " & sln & Chr(13) & "Bạn muốn xuất âm kho không?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                    dr.Close()
                                Else
                                    dr.Close()
                                    Exit Sub
                                End If
                            Else
                                ' Without permission to go negative, the user is only told the
                                ' shortfall and nothing is changed.
                                MsgBox("Số lượng mặt hàng: " & txtTenMH.Text & "[" & txtMaMH.Text & "]" & " trong kho tháng " & dNgayHD.DateTime.Month & "/" & dNgayHD.DateTime.Year & " chỉ còn " & dr.GetValue(1) + sls & Chr(13) &
                                    "Không đủ xuất với số lượng: " & sln & Chr(13))
                                dr.Close()
                                Exit Sub
                            End If
                        End If
                        dr.Close()
                        ' The reservation moves in two steps: the old quantity is released from
                        ' idsuact, then the new quantity is added to idchon. The query filtered on
                        ' id=idsuact, so both are the same row. Replace turns a comma decimal
                        ' separator into a point for SQL.
                        Dim sqltg As String = "update tbl_tonkhohd set choxuat=choxuat-" & Replace(sls, ",", ".") & " where id=" & idsuact
                        st.ExeCuteNonquery(sqltg)
                        Dim sql2 As String = "update tbl_tonkhohd set choxuat=choxuat+" & sln & " where id=" & idchon
                        st.ExeCuteNonquery(sql2)
                        'Trong trường hợp chọn dvgoc
                        sql2 = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'Cập nhật hoá đơn xuất, sửa chi tiết hàng đổi thành hàng khác',N'Mã hàng sửa: " & Replace(mamhs, "'", "''") & "; Số lượng sửa: " & sls & "; ID sửa: " & idsuact & "',N'Mã hàng mới: " & Replace(txtMaMH.Text, "'", "''") & "; Số lượng mới: " & Replace(txtSL.Text, "'", "''") & "; ID mới: " & idmoi & "')"
                        ' The audit row records the old item code, quantity and id next to the new
                        ' ones.
                        st.ExeCuteNonquery(sql2)

                        ' A setting of 0 keeps the entered price, rounded to ts_sole decimals.
                        ' Otherwise the entered price is treated as VAT-inclusive and divided by
                        ' 1+VAT/100, for example 110000 at VAT 10 gives 100000. It is rounded only
                        ' when ts_tinhsolamtron is nonzero.
                        If ts_tinhgiaxuat = 0 Then
                            gia = Math.Round(txtDonGia.EditValue, ts_sole)
                        Else
                            If ts_tinhsolamtron = 0 Then
                                gia = txtDonGia.EditValue / (1 + Val(txtVat.EditValue) / 100)
                            Else
                                gia = Math.Round(txtDonGia.EditValue / (1 + Val(txtVat.EditValue) / 100), ts_sole)
                            End If
                        End If
                        ' For example, 7 units at 100000 give an amount of 700000.
                        Dim tien As Double = sln * gia
                        ' This branch rewrites the whole row, including the unit type, promotion
                        ' flag and stock-row id in columns 6 to 8.
                        GridView2.SetRowCellValue(indextct, GridView2.Columns.Item(0), txtMaMH.Text)
                        GridView2.SetRowCellValue(indextct, GridView2.Columns.Item(1), txtTenMH.Text)
                        GridView2.SetRowCellValue(indextct, GridView2.Columns.Item(2), txtDVT.Text)
                        GridView2.SetRowCellValue(indextct, GridView2.Columns.Item(3), sln)
                        GridView2.SetRowCellValue(indextct, GridView2.Columns(4), gia)
                        GridView2.SetRowCellValue(indextct, GridView2.Columns(5), tien)
                        GridView2.SetRowCellValue(indextct, GridView2.Columns(6), loaidvsua)
                        GridView2.SetRowCellValue(indextct, GridView2.Columns(7), chkKM.CheckState)
                        GridView2.SetRowCellValue(indextct, GridView2.Columns(8), idchon)
                    Else
                        ' If no stock row matches, nothing is logged or written to the grid, but
                        ' the code below still recomputes totals and returns to add mode.
                        dr.Close()
                    End If
                Else
                    'Cũng cập nhật sửa nhật ký
                    Dim sql2 As String = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'Cập nhật hoá đơn xuất, sửa chi tiết hàng đổi thành hàng khác',N'Mã hàng sửa: " & Replace(mamhs, "'", "''") & "; Số lượng sửa: " & sls & "; ID sửa: " & idsuact & "',N'Mã hàng mới: " & Replace(txtMaMH.Text, "'", "''") & "; Số lượng mới: " & Replace(txtSL.Text, "'", "''") & "; ID mới: " & idmoi & "')"
                    ' This branch does no stock check and no reservation change. It updates only
                    ' quantity, price, amount and the promotion flag, so the item columns keep
                    ' their old values.
                    st.ExeCuteNonquery(sql2)
                    If ts_tinhgiaxuat = 0 Then
                        gia = Math.Round(txtDonGia.EditValue, ts_sole)
                    Else
                        If ts_tinhsolamtron = 0 Then
                            gia = txtDonGia.EditValue / (1 + Val(txtVat.EditValue) / 100)
                        Else
                            gia = Math.Round(txtDonGia.EditValue / (1 + Val(txtVat.EditValue) / 100), ts_sole)
                        End If
                    End If
                    Dim tien As Double = sln * gia
                    GridView2.SetRowCellValue(indextct, GridView2.Columns.Item(3), sln)
                    GridView2.SetRowCellValue(indextct, GridView2.Columns(4), gia)
                    GridView2.SetRowCellValue(indextct, GridView2.Columns(5), tien)
                    GridView2.SetRowCellValue(indextct, GridView2.Columns(7), chkKM.CheckState)
                End If
            Else
                Dim sql2 As String = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'Cập nhật hoá đơn xuất, sửa chi tiết hàng đổi thành hàng khác',N'Mã hàng sửa: " & Replace(mamhs, "'", "''") & "; Số lượng sửa: " & sls & "; ID sửa: " & idsuact & "',N'Mã hàng mới: " & Replace(txtMaMH.Text, "'", "''") & "; Số lượng mới: " & Replace(txtSL.Text, "'", "''") & "; ID mới: " & idmoi & "')"
                ' With stock deduction off, the save is logged and priced the same way, again
                ' without touching stock.
                st.ExeCuteNonquery(sql2)
                If ts_tinhgiaxuat = 0 Then
                    gia = Math.Round(txtDonGia.EditValue, ts_sole)
                Else
                    If ts_tinhsolamtron = 0 Then
                        gia = txtDonGia.EditValue / (1 + Val(txtVat.EditValue) / 100)
                    Else
                        gia = Math.Round(txtDonGia.EditValue / (1 + Val(txtVat.EditValue) / 100), ts_sole)
                    End If
                End If
                Dim tien As Double = sln * gia
                GridView2.SetRowCellValue(indextct, GridView2.Columns(3), sln)
                GridView2.SetRowCellValue(indextct, GridView2.Columns(4), gia)
                GridView2.SetRowCellValue(indextct, GridView2.Columns(5), tien)
                GridView2.SetRowCellValue(indextct, GridView2.Columns(7), chkKM.CheckState)
            End If
            ' Pending cell edits are committed before UpdateSummary so the column 5 sum includes
            ' the new amount.
            GridView2.UpdateCurrentRow()
            GridView2.UpdateSummary()
            ' VAT is rounded to whole units away from zero. For example, a sum of 1234565 at VAT
            ' 10 gives 123456.5, which becomes 123457, for a total of 1358022.
            txtTienVat.EditValue = Math.Round(Val(txtVat.EditValue) / 100 * GridView2.Columns.Item(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            txtTongTien.EditValue = Math.Round(Val(txtTienVat.EditValue) + GridView2.Columns.Item(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            ' Puts the form back into add mode with the captions restored and suact cleared.
            cmdAdd.Enabled = True
            cmdDelete.Enabled = False
            cmdUpdate.Enabled = False
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
            txtMaMH.Enabled = True
            suact = False
            txtMaMH.Text = ""
            txtMaMH.Focus()
        Else 'xóa
            ' A selected grid row and an invoice number are both required.
            If indextct < 0 Or txtSoHD.Text = "" Then
                MsgBox("Chưa chọn hoá đơn xuất để xóa")
                Exit Sub
            End If
            Dim st As ClsDuLieu = New ClsDuLieu
            If MsgBoxResult.Yes = MsgBox("Bạn muốn xóa mặt hàng này không", MsgBoxStyle.YesNo) Then
                ' The reservation is released only for base-unit lines with stock deduction on,
                ' matching how saving reserved it.
                If ts_trukhohd = 1 Then
                    If loaidvsua = loai.dvgoc Then
                        Dim sql As String = "update tbl_tonkhohd set choxuat=choxuat-" & Replace(sls, ",", ".") & " where id=" & idsuact
                        st.ExeCuteNonquery(sql)
                    End If
                End If
                GridView2.DeleteRow(indextct)
                GridView2.UpdateCurrentRow()
                GridView2.UpdateSummary()
                ' Totals are recomputed with the same formula as on save, now without the deleted
                ' row.
                txtTienVat.EditValue = Math.Round(Val(txtVat.EditValue) / 100 * GridView2.Columns.Item(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
                txtTongTien.EditValue = Math.Round(Val(txtTienVat.EditValue) + GridView2.Columns.Item(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
                cmdDelete.Enabled = False
                cmdUpdate.Enabled = False
                txtMaMH.Text = ""
                ' -1 marks that no row is selected, so a repeated click is stopped by the check
                ' above.
                indextct = -1
                txtMaMH.Focus()
            End If
        End If
    End Sub
End Class
