' Handles line entry on the issue form: it keeps the line total in step with quantity and unit
' price, checks an entered line, and appends it to GridView2. When ts_trukhohang is 1 and
' ts_loaidv is 0, cmdAdd_Click first reads available stock for the chosen record and month from
' tbl_tonkho, then raises its choxuat before adding the row. Every accepted row updates the grid's
' column 7 summary, and VAT and grand total are recomputed from it. Pressing Enter in the price
' box runs add or delete, so keyboard entry ends on the same path as the button.
Partial Public Class frmPhieuXuat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Val turns an empty or non-numeric box into 0, so a partly typed quantity gives a total of 0
    ''' rather than an error. For example, 3 × 15000 gives 45000. A checked chkKM always forces the
    ''' total to 0.
    ''' </summary>
    Private Sub txtSL_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSL.TextChanged
        If chkKM.Checked = True Then
            txtTT.EditValue = 0
        Else
            txtTT.EditValue = Val(txtSL.EditValue) * Val(txtDonGia.EditValue)
        End If
    End Sub

    ''' <summary>
    ''' Enter prefers cmdAdd over cmdDelete, whichever is enabled first. Left arrow goes back to the
    ''' quantity box only when the caret is already at position 0, so normal caret movement inside
    ''' the price is unaffected.
    ''' </summary>
    Private Sub txtDonGia_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDonGia.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmdAdd.Enabled = True Then cmdAdd_Click(sender, e) Else If cmdDelete.Enabled = True Then cmdDelete_Click(sender, e)
        ElseIf e.KeyCode = Keys.Left And txtDonGia.SelectionStart <= 0 Then
            txtSL.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors txtSL_TextChanged, so editing either operand recomputes txtTT the same way.
    ''' </summary>
    Private Sub txtDonGia_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDonGia.TextChanged
        If chkKM.Checked = True Then
            txtTT.EditValue = 0
        Else
            txtTT.EditValue = Val(txtSL.EditValue) * Val(txtDonGia.EditValue)
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order: item code, then unit, then quantity. The first failure shows a message,
    ''' focuses that box and adds nothing.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As System.Object, e As System.EventArgs) Handles cmdAdd.Click
        If txtMaMH.Text = "" Then
            MsgBox("Chưa có mặt hàng cần thêm")
            txtMaMH.Focus()
        ElseIf txtDVT.Text = "" Then
            MsgBox("Chưa có đơn vị tính")
            txtDVT.Focus()
        ElseIf txtSL.Text = "" OrElse txtSL.Text <= 0 Then
            MsgBox("Số lượng không hợp lệ")
            txtSL.Focus()
        Else
            ' With chkHuy checked, the price is not checked at all. With chkKM checked, both
            ' EditValue and Text of the price are reset to 0, so the row stores a price of 0.
            If chkHuy.Checked = False Then
                If chkKM.Checked = False Then
                    If txtDonGia.Text = "" OrElse txtDonGia.Text <= 0 Then
                        MsgBox("Đơn giá không hợp lệ")
                        txtDonGia.Focus()
                        Return
                    End If
                Else
                    txtDonGia.EditValue = 0
                    txtDonGia.Text = 0
                End If
            End If

            Dim _da As New ClsDuLieu
            Dim _sotien, dg As Double, st As Integer
            st = Val(txtSL.EditValue)

            'kiểm tra có đủ tồn kho để xuất không
            If ts_trukhohang = 1 Then
                If ts_loaidv = 0 Then
                    ' Column 1 is the available quantity, toncuoi + xuattam − choxuat, for the
                    ' item in the month and year of dNgayLap and record idchon. Rows with nothing
                    ' available are filtered out, so an empty result means no stock.
                    Dim sql As String = "select id,toncuoi+xuattam-choxuat,mamh,dongia,choxuat from tbl_tonkho where (toncuoi+xuattam-choxuat)>0 and mamh=N'" & Replace(txtMaMH.Text, "'", "''") & "' and thang=" & dNgayLap.DateTime.Month & " and nam=" & dNgayLap.DateTime.Year & " and id=" & idchon
                    Dim _reader As SqlClient.SqlDataReader = _da.ExeCuteReader(sql)
                    If _reader.Read Then
                        ' If availability is 5 and st is 8, the message reports 5 and nothing is
                        ' added. If st is 5 or less, the line proceeds.
                        If _reader.GetValue(1) < st Then
                            MsgBox("Số lượng mặt hàng: " & txtTenMH.Text & "[" & txtMaMH.Text & "]" & " trong kho tháng " & dNgayLap.DateTime.Month & "/" & dNgayLap.DateTime.Year & " chỉ còn " & _reader.GetValue(1) & Chr(13) & "Không đủ xuất với số lượng: " & st & Chr(13))
                            ' The reader is closed on every branch before the method leaves or
                            ' issues the update.
                            _reader.Close()
                            txtSL.Focus()
                            Exit Sub
                        Else
                            _reader.Close()
                            dg = Val(txtDonGia.EditValue)
                            If chkKM.Checked = True Then
                                _sotien = 0
                            Else
                                _sotien = st * dg
                            End If
                            'tạo dữ liệu
                            Dim _sql As String = "update tbl_tonkho set choxuat=choxuat+" & st & " where id=" & idchon
                            _da.ExeCuteNonquery(_sql)

                            ' GetRowHandle(DataRowCount) addresses the row just created by
                            ' AddNewRow. Columns 0 to 10 are filled in the same fixed order in all
                            ' three add branches.
                            GridView2.AddNewRow()
                            Dim rowHandle2 As Integer = GridView2.GetRowHandle(GridView2.DataRowCount)
                            GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(0), txtMaMH.Text)
                            GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(1), txtTenMH.Text)
                            GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(2), txtDVT.Text)
                            GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(3), Val(txtBH.EditValue))
                            GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(4), txtSeriAll.Text)
                            GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(5), st)
                            GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(6), dg)
                            GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(7), _sotien)
                            GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(8), ts_loaidv)
                            GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(9), chkKM.CheckState)
                            GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(10), idchon)

                            ' UpdateCurrentRow commits the new row, and UpdateSummary refreshes
                            ' the column 7 total that the VAT below reads.
                            GridView2.UpdateCurrentRow()
                            GridView2.UpdateSummary()
                        End If
                    Else
                        MsgBox("Mặt hàng " & txtTenMH.Text & "[" & txtMaMH.Text & "] không có tồn kho tại thời điểm tháng " & dNgayLap.DateTime.Month & "/" & dNgayLap.DateTime.Year & Chr(13))
                        _reader.Close()
                        Exit Sub
                    End If
                Else
                    dg = Val(txtDonGia.EditValue)
                    If chkKM.Checked = True Then
                        _sotien = 0
                    Else
                        _sotien = st * dg
                    End If

                    GridView2.AddNewRow()
                    Dim rowHandle2 As Integer = GridView2.GetRowHandle(GridView2.DataRowCount)
                    GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(0), txtMaMH.Text)
                    GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(1), txtTenMH.Text)
                    GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(2), txtDVT.Text)
                    GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(3), Val(txtBH.EditValue))
                    GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(4), txtSeriAll.Text)
                    GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(5), st)
                    GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(6), dg)
                    GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(7), _sotien)
                    GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(8), ts_loaidv)
                    GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(9), chkKM.CheckState)
                    GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(10), idchon)

                    GridView2.UpdateCurrentRow()
                    GridView2.UpdateSummary()
                End If
            Else
                dg = Val(txtDonGia.EditValue)
                If chkKM.Checked = True Then
                    _sotien = 0
                Else
                    _sotien = st * dg
                End If

                GridView2.AddNewRow()
                Dim rowHandle2 As Integer = GridView2.GetRowHandle(GridView2.DataRowCount)
                GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(0), txtMaMH.Text)
                GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(1), txtTenMH.Text)
                GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(2), txtDVT.Text)
                GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(3), Val(txtBH.EditValue))
                GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(4), txtSeriAll.Text)
                GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(5), st)
                GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(6), dg)
                GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(7), _sotien)
                GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(8), ts_loaidv)
                GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(9), chkKM.CheckState)
                GridView2.SetRowCellValue(rowHandle2, GridView2.Columns(10), idchon)
                GridView2.UpdateCurrentRow()
                GridView2.UpdateSummary()
            End If

            ' Clearing the item code and refocusing it prepares the form for the next line.
            txtMaMH.Text = ""
            ' VAT is cobVat percent of the column 7 sum, rounded to whole units with halves away
            ' from zero. For example, 10 and 45000 give 4500. The grand total then adds it back,
            ' giving 49500.
            txtTienVat.EditValue = Math.Round((Val(cobVat.EditValue) / 100) * GridView2.Columns(7).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            txtTongtien.EditValue = Math.Round(Val(txtTienVat.EditValue) + GridView2.Columns(7).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            txtMaMH.Focus()
        End If
    End Sub
End Class
