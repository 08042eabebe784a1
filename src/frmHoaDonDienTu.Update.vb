' Event handlers for an invoice form. A click on a line-item row copies it into the edit boxes and
' module-level fields such as indextct, idsuact and idchon. cmdUpdate then toggles edit mode
' through button captions and the suact flag. A change of VAT rate recomputes the line prices and
' the totals. The print handler fetches invoice HTML from a portal web service into a WebBrowser.
' Other handlers move focus on Enter, apply casing to the buyer name and keep the splitter in
' proportion when the form is resized.
Partial Public Class frmHoaDonDienTu
    Inherits System.Windows.Forms.Form

    Private Sub GridView2_RowClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView2.RowClick
        ' A "Xóa" caption means the form is not in edit mode, because cmdUpdate_Click renames this
        ' button to "Lưu" while editing. The check stops a row click from overwriting a line that
        ' is being edited.
        If GridView2.FocusedRowHandle >= 0 And Me.cmdDelete.Text = "Xóa" And cmdLuu.Enabled Then
            Dim vat As Double, dongia As Double
            indextct = GridView2.FocusedRowHandle
            txtMaMH.Text = GridView2.GetRowCellValue(indextct, "Mã MH")
            mamhs = GridView2.GetRowCellValue(indextct, "Mã MH")
            txtTenMH.Text = GridView2.GetRowCellValue(indextct, "Tên mặt hàng")
            txtDVT.Text = GridView2.GetRowCellValue(indextct, "ĐVT")
            txtSL.EditValue = GridView2.GetRowCellValue(indextct, "SL")
            sls = GridView2.GetRowCellValue(indextct, "SL")
            vat = Val(txtVat.EditValue) / 100
            dongia = GridView2.GetRowCellValue(indextct, "Đơn giá")
            ' With ts_tinhgiaxuat = 1 the price is shown VAT-inclusive. For example, a stored 100
            ' at a txtVat of 10 shows as 110, rounded to ts_sole decimals.
            If ts_tinhgiaxuat = 1 Then dongia = dongia + dongia * vat
            txtDonGia.EditValue = Math.Round(dongia, ts_sole, MidpointRounding.AwayFromZero)
            ' Commas become dots because Val only reads "." as a decimal separator, so "12,5"
            ' gives 12.5 and not 12.
            txtTT.Text = txtSL.EditValue * Val(Replace(txtDonGia.EditValue, ",", "."))
            txtTT.EditValue = txtSL.EditValue * Val(Replace(txtDonGia.EditValue, ",", "."))
            loaidvsua = GridView2.GetRowCellValue(indextct, "DV")
            chkKM.Checked = GridView2.GetRowCellValue(indextct, "KM")
            idsuact = GridView2.GetRowCellValue(indextct, "ID")
            idchon = GridView2.GetRowCellValue(indextct, "ID")
            ' The edit and delete buttons are enabled only while not already editing.
            If suact = False Then
                Me.cmdUpdate.Enabled = True
                Me.cmdDelete.Enabled = True
            End If
        End If
    End Sub
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        If txtMaMH.Text = "" Then
            MsgBox("Chưa chọn mặt hàng cần sửa")
            gv1.Select()
        Else
            ' The caption is the state: "Sửa" enters edit mode and the other branch cancels it.
            ' Cancelling resets the captions, disables both buttons and clears the selected item
            ' code.
            If Me.cmdUpdate.Text = "Sửa" Then
                Me.cmdDelete.Text = "Lưu"
                Me.cmdUpdate.Text = "Hủy"
                Me.cmdAdd.Enabled = False
                txtMaMH.Enabled = False
                txtSL.Focus()
                suact = True
            Else
                Me.cmdDelete.Text = "Xóa"
                Me.cmdUpdate.Text = "Sửa"
                Me.cmdAdd.Enabled = True
                Me.cmdDelete.Enabled = False
                Me.cmdUpdate.Enabled = False
                txtMaMH.Enabled = True
                suact = False
                txtMaMH.Text = ""
                txtMaMH.Focus()
            End If
        End If
    End Sub
    Private Sub cmdDong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDong.Click
        Me.Close()
    End Sub
    Private Sub txtNguoiMua_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNguoiMua.KeyUp
        Dim viTriCrsor As Integer
        ' The caret position is saved because reassigning Text moves the caret; it is restored
        ' after the casing change.
        viTriCrsor = txtNguoiMua.SelectionStart


        ' Any ts_dinhdangvb value other than these three leaves the text as typed. Only letter,
        ' space and backspace keys trigger the conversion.
        Select Case ts_dinhdangvb

            Case "Hoa đầu từ"
                If (e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z) Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.Back Then
                    txtNguoiMua.Text = StrConv(txtNguoiMua.Text, VbStrConv.ProperCase)
                End If
            Case "Chữ thường"
                If (e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z) Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.Back Then
                    txtNguoiMua.Text = StrConv(txtNguoiMua.Text, VbStrConv.Lowercase)
                End If
            Case "Chữ hoa"

                If (e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z) Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.Back Then
                    txtNguoiMua.Text = StrConv(txtNguoiMua.Text, VbStrConv.Uppercase)
                End If
        End Select

        txtNguoiMua.SelectionStart = viTriCrsor

    End Sub
    Private Sub dTuthang_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dTuthang.KeyDown
        If e.KeyCode = Keys.Enter Then
            dDenthang.Focus()
        End If
    End Sub
    Private Sub dDenthang_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dDenthang.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the end-date box runs the same search as the view button.
            cmdXem_Click(sender, e)
        End If
    End Sub
    Private Sub cmdIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIn.Click
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        ' DoEvents lets the flash form paint before the blocking web-service call.
        Application.DoEvents()
        Dim cmh As New ClsDuLieu
        Dim myservice1 As New protalcal.PortalService
        myservice1.Url = ts_serviceprotalcal
        ' The document key is form, series and invoice number joined by semicolons. The stored
        ' password is decrypted by ClsDuLieu just for this call.
        WebBrowser1.DocumentText = myservice1.convertForStore(ts_mauhd & ";" & ts_khhd & ";" & txtSoHD.Text, ts_taikhoanph, cmh.Decrypt(ts_matkhauph))
        frmFlash.Close()
        Application.DoEvents()
        WebBrowser1.ShowPrintPreviewDialog()
    End Sub
    Private Sub txtVat_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVat.Leave
        If txtVat.Text <> "" Then
            ' Recalculation runs only when the rate differs from the previously stored rate vats.
            If vats <> Val(txtVat.EditValue) Then
                If ts_tinhgiaxuat = 0 Then
                    ' For net prices, VAT is the rate times the column 5 sum, rounded to whole
                    ' units; for example 10% of 1,234,567 gives 123,457. The total is that VAT
                    ' plus the sum.
                    txtTienVat.Text = Math.Round(Val(txtVat.EditValue) / 100 * GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
                    txtTienVat.EditValue = Math.Round(Val(txtVat.EditValue) / 100 * GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
                    txtTongTien.Text = Val(Replace(txtTienVat.EditValue, ",", ".")) + GridView2.Columns(5).SummaryItem.SummaryValue
                    txtTongTien.EditValue = Val(Replace(txtTienVat.EditValue, ",", ".")) + GridView2.Columns(5).SummaryItem.SummaryValue
                Else
                    If GridView2.RowCount > 0 Then
                        For i As Integer = 0 To GridView2.RowCount - 1
                            Dim sl As Integer, dongia As Double, tt As Double
                            sl = GridView2.GetRowCellValue(i, "SL")
                            ' Each price is first grossed up with the old rate vats and then
                            ' divided by the new rate. For example, 100 at an old 10% becomes 110,
                            ' and at a new 5% that gives 110/1.05 ≈ 104.76.
                            dongia = GridView2.GetRowCellValue(i, "Đơn giá") + GridView2.GetRowCellValue(i, "Đơn giá") * (vats / 100)
                            If ts_tinhsolamtron = 0 Then
                                dongia = dongia / (1 + Val(txtVat.EditValue) / 100)
                            Else
                                ' Rounding to ts_sole decimals is applied only when
                                ' ts_tinhsolamtron is nonzero.
                                dongia = Math.Round(dongia / (1 + Val(txtVat.EditValue) / 100), ts_sole)
                            End If
                            tt = sl * dongia
                            GridView2.SetRowCellValue(i, GridView2.Columns(4), dongia) 'trả lại giá trị dongia//Đơn giá
                            GridView2.SetRowCellValue(i, GridView2.Columns(5), tt) 'trả lại gái trị tt//Thành tiền
                        Next
                    End If
                    ' The row and the summary are committed before the totals, so the column 5
                    ' summary reflects the new amounts.
                    GridView2.UpdateCurrentRow()
                    GridView2.UpdateSummary()
                    txtTienVat.Text = Math.Round(Val(txtVat.EditValue) / 100 * GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
                    txtTienVat.EditValue = Math.Round(Val(txtVat.EditValue) / 100 * GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
                    txtTongTien.Text = Val(Replace(txtTienVat.EditValue, ",", ".")) + GridView2.Columns(5).SummaryItem.SummaryValue
                    txtTongTien.EditValue = Val(Replace(txtTienVat.EditValue, ",", ".")) + GridView2.Columns(5).SummaryItem.SummaryValue
                End If
            End If
        End If
    End Sub
    Private Sub GridView1_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView1.RowStyle
        ' Unissued invoices ("Phát hành" = 0) are painted red on white. Negative handles, such as
        ' group rows, are excluded.
        If GridView1.GetRowCellValue(e.RowHandle, "Phát hành") = 0 And e.RowHandle >= 0 Then
            e.Appearance.BackColor = Color.Red
            e.Appearance.ForeColor = Color.White
        End If
    End Sub
    Private Sub chkKM_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkKM.KeyDown
        ' Any key on the promotion checkbox confirms the line: it adds when adding is possible,
        ' otherwise it saves through cmdDelete.
        If cmdAdd.Enabled = True Then
            cmdAdd_Click(sender, e)
        ElseIf cmdDelete.Enabled = True Then
            cmdDelete_Click(sender, e)
        End If
    End Sub
    Private Sub txtTT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTT.LostFocus
        If Val(txtSL.EditValue) > 0 Then
            ' The unit price is derived back from the amount, for example 250 / 4 = 62.5. A
            ' quantity of zero or less sets it to 0 rather than dividing.
            txtDonGia.EditValue = Val(txtTT.EditValue) / Val(txtSL.EditValue)
        Else
            txtDonGia.EditValue = 0
        End If
    End Sub
    Private Sub txtTT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTT.KeyDown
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
    Private Sub frmHoaDonDienTu_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The splitter is capped at 670 and otherwise uses the width right of cmdUpdate less a 30
        ' margin. For example, a width of 1000 with a Left of 400 and a Width of 80 gives 490.
        If Me.Width - cmdUpdate.Left - cmdUpdate.Width - 30 >= 670 Then
            SplitContainerControl1.SplitterPosition = 670
        Else
            SplitContainerControl1.SplitterPosition = Me.Width - cmdUpdate.Left - cmdUpdate.Width - 30
        End If
    End Sub
End Class
