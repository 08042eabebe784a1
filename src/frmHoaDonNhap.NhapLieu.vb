' Handles data entry on the purchase invoice form: checking the listing's date filter, moving
' focus between fields with Enter and Left, looking up supplier and item codes, and adding item
' lines to GridView2. Supplier and item codes are checked against tbl_nhacungcap and tbl_mathang
' when the field is left. A match fills the name fields; a miss shows a message and clears the
' code. The Enter handlers also record the field's value and reset cochon, and the Leave handlers
' read both to decide whether to query. Each added line updates the column 5 summary, and the VAT
' amount and invoice total are recomputed from it.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Partial Public Class frmHoaDonNhap
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Date checks apply only when chkThang is unchecked; when it is checked, LoadPhieu runs with
    ''' both date editors cleared.
    ''' </summary>
    Private Sub cmdXem_Click(sender As Object, e As EventArgs) Handles cmdXem.Click
        If chkThang.Checked = False Then
            ' A range with only one end filled is rejected, and focus goes to the empty editor.
            If dTuthang.Text = "" And Not dDenthang.Text = "" Then
                MsgBox("Thời gian ngày đầu không thể rổng")
                dTuthang.Focus()
                Return
            ElseIf Not dTuthang.Text = "" And dDenthang.Text = "" Then
                MsgBox("Thời gian ngày sau không thể rổng")
                dDenthang.Focus()
                Return
            ElseIf dTuthang.EditValue > dDenthang.EditValue Then
                MsgBox("Thời gian không hợp lệ (ngày đầu phải <= ngày sau)")
                dDenthang.Focus()
                Return
            End If

        End If
        LoadPhieu()

    End Sub

    ''' <summary>
    ''' Checking the box disables and clears both date editors. Unchecking re-enables them and fills
    ''' in a default range that runs from the first day of the current year to today.
    ''' </summary>
    Private Sub chkThang_CheckedChanged(sender As Object, e As EventArgs) Handles chkThang.CheckedChanged
        If chkThang.Checked = True Then
            dTuthang.Enabled = False
            dDenthang.Enabled = False
            dTuthang.Text = ""
            dDenthang.Text = ""
        Else
            dTuthang.Enabled = True
            dDenthang.Enabled = True
            Dim dDau As Date
            Dim homNay As Date = Now
            ' Worked case: on day 17 of month 5, subtracting 16 days gives day 1 of month 5. The
            ' next line then subtracts 4 months, which gives day 1 of month 1 of the same year.
            dDau = DateAdd("d", -homNay.Day + 1, homNay.Date)
            dDau = DateAdd("m", -dDau.Date.Month + 1, dDau.Date)
            dTuthang.EditValue = dDau
            dDenthang.EditValue = homNay.Date
        End If
    End Sub

    ''' <summary>
    ''' The header fields form an Enter chain: txtSoHD, txtKyHieuHD, dNgayHD, dNgayNhap, txtVat,
    ''' then cobHTTT. Left with the caret at position 0 steps back one field, so Left inside the
    ''' text only moves the caret.
    ''' </summary>
    Private Sub txtSoHD_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSoHD.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtKyHieuHD.Focus()
        End If
    End Sub

    Private Sub txtKyHieuHD_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKyHieuHD.KeyDown
        If e.KeyCode = Keys.Enter Then
            dNgayHD.Focus()
        ElseIf e.KeyCode = Keys.Left And txtKyHieuHD.SelectionStart <= 0 Then
            txtSoHD.Focus()
        End If
    End Sub

    Private Sub dNgayHD_KeyDown(sender As Object, e As KeyEventArgs) Handles dNgayHD.KeyDown
        If e.KeyCode = Keys.Enter Then
            dNgayNhap.Focus()
        ElseIf e.KeyCode = Keys.Left And dNgayHD.SelectionStart <= 0 Then
            txtKyHieuHD.Focus()
        End If
    End Sub

    Private Sub dNgayNhap_KeyDown(sender As Object, e As KeyEventArgs) Handles dNgayNhap.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtVat.Focus()
        ElseIf e.KeyCode = Keys.Left And dNgayNhap.SelectionStart <= 0 Then
            dNgayHD.Focus()
        End If
    End Sub

    ''''''''Nhà cung cấp'''''''''''''''''''''''''''''

    Private Sub txtMaNCC_Enter(sender As Object, e As EventArgs) Handles txtMaNCC.Enter
        ' Storing the code on entry lets txtMaNCC_Leave skip the database lookup when the user
        ' leaves the code unchanged.
        cochon = False
        mncccu = txtMaNCC.Text
        ToolTip.Show("Nhấn phím Enter để chọn đơn vị cung cấp", txtMaNCC)
    End Sub

    Private Sub txtMaNCC_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMaNCC.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The supplier picker opens only when the code is empty. After the dialog closes, the
            ' code and name are read from maloaichon and tenloaichon. If a code is already typed,
            ' Enter just moves on, and txtMaNCC_Leave checks the code.
            If txtMaNCC.Text = "" Then
                ToolTip.RemoveAll()
                bienchonloai = "hoadonnhap"
                Dim f As New frmNhaCungCap
                f.StartPosition = FormStartPosition.CenterScreen
                f.ShowDialog()
                txtMaNCC.Text = maloaichon
                txtTenNCC.Text = tenloaichon
                f.Dispose()
            End If
            txtGhichu.Focus()
        ElseIf e.KeyCode = Keys.Left And txtMaNCC.SelectionStart <= 0 Then
            txtNguoiBan.Focus()
        End If
    End Sub

    Private Sub txtGhichu_KeyDown(sender As Object, e As KeyEventArgs) Handles txtGhichu.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMaMH.Focus()
        ElseIf e.KeyCode = Keys.Left And txtGhichu.SelectionStart <= 0 Then
            txtMaNCC.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Queries the supplier only when the code is not empty and cochon is False, and only when the
    ''' code differs from the value stored on entry or the name is still blank. A code that was
    ''' already resolved is therefore not queried again.
    ''' </summary>
    Private Sub txtMaNCC_Leave(sender As Object, e As EventArgs) Handles txtMaNCC.Leave
        ToolTip.RemoveAll()
        If txtMaNCC.Text <> "" Then
            If txtMaNCC.Text <> mncccu Then
                If cochon = False Then
                    Dim kn As New ClsDuLieu
                    ' Doubling single quotes keeps a typed apostrophe inside the N'...' literal.
                    Dim sql As String = "select mancc, tenncc from tbl_nhacungcap where mancc=N'" & txtMaNCC.Text.Replace("'", "''") & "'"
                    Dim rd As SqlDataReader = kn.ExeCuteReader(sql)
                    If rd.Read Then
                        txtMaNCC.Text = rd.GetString(0)
                        txtTenNCC.Text = rd.GetString(1)
                        rd.Close()
                    Else
                        rd.Close()
                        MsgBox("Không tìm thấy nhà cung cấp có mã số: " & txtMaNCC.Text)
                        ' Clearing the code raises txtMaNCC_TextChanged, and that handler blanks
                        ' txtTenNCC as well.
                        txtMaNCC.Text = ""
                    End If
                End If
            Else
                ' This branch covers a code that is unchanged since entry but has no name yet, for
                ' example one typed before focus last left the field without resolving.
                If txtTenNCC.Text = "" Then
                    If cochon = False Then
                        Dim kn As New ClsDuLieu
                        Dim sql As String = "select mancc, tenncc from tbl_nhacungcap where mancc=N'" & txtMaNCC.Text.Replace("'", "''") & "'"
                        Dim rd As SqlDataReader = kn.ExeCuteReader(sql)
                        If rd.Read Then
                            txtMaNCC.Text = rd.GetString(0)
                            txtTenNCC.Text = rd.GetString(1)
                            rd.Close()
                        Else
                            rd.Close()
                            MsgBox("Không tìm thấy nhà cung cấp có mã số: " & txtMaNCC.Text)
                            txtMaNCC.Text = ""
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty code always blanks the name. While cmdLuu is disabled, every edit queries the
    ''' supplier and fills in the name if one is found. A miss here shows no message and leaves the
    ''' text as typed.
    ''' </summary>
    Private Sub txtMaNCC_TextChanged(sender As Object, e As EventArgs) Handles txtMaNCC.TextChanged
        If txtMaNCC.Text = "" Then
            txtTenNCC.Text = ""
        Else
            If cmdLuu.Enabled = False Then
                Dim kn As New ClsDuLieu
                Dim sql As String = "select mancc, tenncc from tbl_nhacungcap where mancc=N'" & txtMaNCC.Text.Replace("'", "''") & "'"
                Dim rd As SqlDataReader = kn.ExeCuteReader(sql)
                If rd.Read Then
                    txtMaNCC.Text = rd.GetString(0)
                    txtTenNCC.Text = rd.GetString(1)
                    rd.Close()
                Else
                    rd.Close()
                End If
            End If
        End If
    End Sub

    Private Sub txtVat_Enter(sender As Object, e As EventArgs) Handles txtVat.Enter
        ' Stores the VAT value as a number at the moment focus enters the field; Val turns an
        ' empty value into 0.
        vats = Val(txtVat.EditValue)
    End Sub

    Private Sub txtVat_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVat.KeyDown
        ' The flag is reset on every key, so it only ever reflects the most recent key pressed.
        number = False
        If e.KeyCode = Keys.Enter Then
            cobHTTT.Focus()
        ElseIf e.KeyCode <> Keys.Back And e.KeyCode <> Keys.Delete Then
            If e.KeyCode = Keys.Left Then
                If txtVat.SelectionStart <= 0 Then
                    dNgayNhap.Focus()
                End If
            Else
                ' Keys other than the top-row and keypad digits set number to True. Enter, Back,
                ' Delete and Left leave it False.
                If e.KeyCode < Keys.D0 Then
                    number = True
                ElseIf e.KeyCode > Keys.D9 And e.KeyCode < Keys.NumPad0 Then
                    number = True
                ElseIf e.KeyCode > Keys.NumPad9 Then
                    number = True
                End If
            End If
        End If
    End Sub

    ''''''''Mặt hàng'''''''''''''''''''''''''''''''''

    Private Sub txtMaMH_Enter(sender As Object, e As EventArgs) Handles txtMaMH.Enter
        ' Works like the supplier field: cochon is reset and the current code is stored for
        ' txtMaMH_Leave to compare against.
        cochon = False
        mamhcu = txtMaMH.Text
        ToolTip.Show("Nhấn phím Enter để chọn mặt hàng mới", txtMaMH)
    End Sub

    Private Sub txtMaMH_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMaMH.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' With an empty code, Enter opens the item picker with bienchon set to "hoadonnhap".
            ' This handler reads nothing back from the dialog; it only moves focus to the quantity
            ' field.
            If txtMaMH.Text = "" Then
                ToolTip.RemoveAll()
                bienchon = "hoadonnhap"
                Dim f As New frmMatHang
                f.StartPosition = FormStartPosition.CenterScreen
                f.ShowDialog()
                f.Dispose()
            End If
            txtSL.Focus()
        ElseIf e.KeyCode = Keys.Left And txtMaMH.SelectionStart <= 0 Then
            txtGhichu.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Follows the same rules as txtMaNCC_Leave. A match also fills the unit and the purchase price
    ''' and sends focus to the quantity. A miss clears the code and returns focus to it, so the user
    ''' cannot move on with an unknown item.
    ''' </summary>
    Private Sub txtMaMH_Leave(sender As Object, e As EventArgs) Handles txtMaMH.Leave
        ToolTip.RemoveAll()
        If txtMaMH.Text <> "" Then
            If txtMaMH.Text <> mamhcu Then
                If cochon = False Then
                    Dim kn As New ClsDuLieu
                    Dim sql As String = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS [ĐVT], mh.giamuavao AS [Giá nhập] FROM dbo.tbl_mathang AS mh where mh.mamh=N'" & txtMaMH.Text.Replace("'", "''") & "'"
                    Dim rd As SqlDataReader = kn.ExeCuteReader(sql)
                    If rd.Read Then
                        txtMaMH.Text = rd.GetString(0)
                        txtTenMH.Text = rd.GetString(1)
                        txtDVT.Text = rd.GetString(2)
                        ' GetValue reads the price as whatever type the column holds, whereas
                        ' GetString would require a string column.
                        txtDonGia.EditValue = rd.GetValue(3)
                        rd.Close()
                        txtSL.Focus()
                    Else
                        rd.Close()
                        MsgBox("Không tìm thấy mặt hàng có mã số: " & txtMaMH.Text)
                        txtMaMH.Text = ""
                        txtMaMH.Focus()
                    End If
                End If
            Else
                If txtTenMH.Text = "" Then
                    If cochon = False Then
                        Dim kn As New ClsDuLieu
                        Dim sql As String = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS [ĐVT], mh.giamuavao AS [Giá nhập] FROM dbo.tbl_mathang AS mh where mh.mamh=N'" & txtMaMH.Text.Replace("'", "''") & "'"
                        Dim rd As SqlDataReader = kn.ExeCuteReader(sql)
                        If rd.Read Then
                            txtMaMH.Text = rd.GetString(0)
                            txtTenMH.Text = rd.GetString(1)
                            txtDVT.Text = rd.GetString(2)
                            txtDonGia.EditValue = rd.GetValue(3)
                            rd.Close()
                            txtSL.Focus()
                        Else
                            rd.Close()
                            MsgBox("Không tìm thấy mặt hàng có mã số: " & txtMaMH.Text)
                            txtMaMH.Text = ""
                            txtMaMH.Focus()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Blanking the code resets every field of the entry line, including the promotion box.
    ''' cmdAdd_Click relies on this to clear the line after adding it.
    ''' </summary>
    Private Sub txtMaMH_TextChanged(sender As Object, e As EventArgs) Handles txtMaMH.TextChanged
        If txtMaMH.Text = "" Then
            txtTenMH.Text = ""
            txtDVT.Text = ""
            txtDonGia.Text = ""
            txtSL.Text = ""
            txtTT.Text = ""
            chkKM.Checked = False
        End If
    End Sub

    Private Sub txtDonGia_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDonGia.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the price commits the line: an add if cmdAdd is enabled, otherwise a delete
            ' if cmdDelete is enabled. If neither is enabled, nothing happens.
            If cmdAdd.Enabled = True Then
                cmdAdd_Click(sender, e)
            ElseIf cmdDelete.Enabled = True Then
                cmdDelete_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.Left And txtDonGia.SelectionStart <= 0 Then
            txtSL.Focus()
        End If
    End Sub

    Private Sub txtDonGia_TextChanged(sender As Object, e As EventArgs) Handles txtDonGia.TextChanged
        ' The line total is recomputed whenever the price or quantity text changes, and Val treats
        ' an empty field as 0. Example: quantity 3 and price 12500 give 37500.
        txtTT.EditValue = Val(txtSL.EditValue) * Val(txtDonGia.EditValue)
    End Sub

    Private Sub txtSL_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSL.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' When ts_nhapgia is 1, Enter on the quantity goes to the price field. For any other
            ' value, Enter commits the line straight away using the price filled in by the lookup.
            If ts_nhapgia = 1 Then
                txtDonGia.Focus()
            Else
                If cmdAdd.Enabled = True Then
                    cmdAdd_Click(sender, e)
                ElseIf cmdDelete.Enabled = True Then
                    cmdDelete_Click(sender, e)
                End If
            End If
        ElseIf e.KeyCode = Keys.Left And txtSL.SelectionStart <= 0 Then
            txtMaMH.Focus()
        End If
    End Sub

    Private Sub txtSL_TextChanged(sender As Object, e As EventArgs) Handles txtSL.TextChanged
        txtTT.EditValue = Val(txtSL.EditValue) * Val(txtDonGia.EditValue)
    End Sub

    Private Sub txtTT_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTT.KeyDown
        ' Enter here only moves focus to the enabled button and does not click it, unlike the
        ' Enter handlers on the quantity and price fields.
        If e.KeyCode = Keys.Enter Then
            If cmdAdd.Enabled = True Then
                cmdAdd.Focus()
            ElseIf cmdDelete.Enabled = True Then
                cmdDelete.Focus()
            End If
        ElseIf e.KeyCode = Keys.Left And txtTT.SelectionStart <= 0 Then
            txtDonGia.Select()
        End If
    End Sub

    ''' <summary>
    ''' The checks run in order: item code, unit, then a quantity greater than 0. The first failure
    ''' shows a message, focuses the faulty field and ends the add.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        If txtMaMH.Text = "" Then
            MsgBox("Chưa có mặt hàng cần thêm")
            txtMaMH.Focus()
        ElseIf txtDVT.Text = "" Then
            MsgBox("Chưa có đơn vị tính")
            txtDVT.Focus()
        ElseIf Val(txtSL.EditValue) <= 0 Then
            MsgBox("Số lượng không hợp lệ")
            txtSL.Focus()
        Else
            ' A price greater than 0 is required only for non-promotional lines. A promotional
            ' line skips that check and has its price forced to 0.
            If chkKM.Checked = False Then
                If Val(txtDonGia.EditValue) <= 0 Then
                    MsgBox("Đơn giá không hợp lệ")
                    txtDonGia.Focus()
                    Exit Sub
                End If
            Else
                ' Setting the price to 0 raises txtDonGia_TextChanged, which recomputes txtTT as
                ' quantity times 0, so the line's total is 0.
                txtDonGia.EditValue = 0
                txtDonGia.Text = 0
            End If
            ' Grid columns 0 to 6 take the code, name, unit, quantity, price, line total and
            ' promotion state, in that order.
            GridView2.AddNewRow()
            'dem vi tri cuoi cung
            Dim RowHandle As Integer = GridView2.GetRowHandle(GridView2.DataRowCount)
            'gan gia tri cac cot vao vi tri trong luoi
            GridView2.SetRowCellValue(RowHandle, GridView2.Columns(0), txtMaMH.Text)

            GridView2.SetRowCellValue(RowHandle, GridView2.Columns(1), txtTenMH.Text)
            GridView2.SetRowCellValue(RowHandle, GridView2.Columns(2), txtDVT.Text)
            GridView2.SetRowCellValue(RowHandle, GridView2.Columns(3), Val(txtSL.EditValue))
            GridView2.SetRowCellValue(RowHandle, GridView2.Columns(4), Val(txtDonGia.EditValue))
            GridView2.SetRowCellValue(RowHandle, GridView2.Columns(5), Val(txtTT.EditValue))
            GridView2.SetRowCellValue(RowHandle, GridView2.Columns(6), chkKM.CheckState)
            ' The row is committed before UpdateSummary runs, so the column 5 summary used below
            ' already includes the new line.
            GridView2.UpdateCurrentRow()
            GridView2.UpdateSummary()
            ' Clearing the code resets the entry line through txtMaMH_TextChanged. The VAT lines
            ' below read only txtVat and the grid summary, so the reset does not change them.
            txtMaMH.Text = ""
            txtMaMH.Focus()

            ' VAT is the rate percentage applied to the column 5 summary, rounded to a whole
            ' amount with halves rounded away from zero. Example: a rate of 10 on 250000 gives
            ' 25000 and a total of 275000. A rate of 5 on 1010 gives 50.5, which rounds to 51.
            txtTienVat.EditValue = Math.Round((Val(txtVat.EditValue) / 100) * GridView2.Columns.Item(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            txtTongTienP.EditValue = Math.Round(Val(txtTienVat.EditValue) + GridView2.Columns.Item(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            ' After an add, cmdAdd is the only line button left enabled, so Enter on the quantity
            ' or price fields adds rather than deletes.
            cmdDelete.Enabled = False
            cmdUpdate.Enabled = False
        End If
    End Sub
End Class
