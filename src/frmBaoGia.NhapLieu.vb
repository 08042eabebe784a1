' Handles line-item entry and printing for a quote form. Leaving the item-code box looks the code
' up in tbl_mathang and fills the name, unit, BH and price editors, and any change to quantity or
' price recomputes txtTT. Enter moves focus from serial to quantity to price, and Enter on the
' last field commits the line through cmdAdd or cmdDelete. Lines go into GridView2, and clicking a
' row loads it back into the editors and sets indextct. cmdUpdate switches between normal mode and
' edit mode, relabelling cmdDelete and recording the mode in suact; printing builds an rpBaoGia
' report from the database.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmBaoGia
    Inherits System.Windows.Forms.Form

#Region "Xử lý ctbaogia"

    ''' <summary>
    ''' The lookup runs only when the code is non-empty and cochon is False. If the code differs
    ''' from mamhcu it always queries; if it equals mamhcu it queries only when txtTenMH is empty,
    ''' so leaving an unchanged, already loaded code keeps the values the user edited.
    ''' </summary>
    Private Sub txtMaMH_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaMH.Leave
        ToolTip.RemoveAll()
        If Not txtMaMH.Text = "" Then
            If txtMaMH.Text <> mamhcu Then
                If cochon = False Then
                    Dim DulieuMH As New ClsDuLieu
                    ' The reader takes the fields by ordinal 0–4, so they must stay in the same
                    ' order as this SELECT. Single quotes in the code are doubled so it fits
                    ' inside the N'' literal.
                    Dim SQL1 As String = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS [ĐVT], bh as [BH], mh.giabanra AS [Giá bán] FROM dbo.tbl_mathang AS mh where mh.mamh=N'" & Replace(txtMaMH.Text, "'", "''") & "'"
                    Dim rd As SqlClient.SqlDataReader
                    rd = DulieuMH.ExeCuteReader(SQL1)
                    If rd.Read = True Then
                        ' The code box takes the stored value from the database, replacing what
                        ' the user typed.
                        txtMaMH.Text = rd.GetString(0)
                        txtTenMH.Text = rd.GetString(1)
                        txtDVT.EditValue = rd.GetString(2)
                        txtBH.EditValue = rd.GetValue(3)
                        txtDonGia.EditValue = rd.GetValue(4)
                        rd.Close()
                    Else
                        ' The reader is closed on both branches before the message box is shown.
                        rd.Close()
                        MsgBox("Không tìm thấy mặt hàng có mã số: " & txtMaMH.Text)
                        ' Clearing the code fires txtMaMH_TextChanged, which empties every
                        ' dependent field.
                        txtMaMH.Text = ""
                        txtMaMH.Focus()
                    End If
                End If
            Else
                ' Same code as mamhcu: the database is read only when no name is loaded yet.
                If txtTenMH.Text = "" Then
                    If cochon = False Then
                        Dim DulieuMH As New ClsDuLieu
                        Dim SQL1 As String = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS [ĐVT], bh as [BH], mh.giabanra AS [Giá bán] FROM dbo.tbl_mathang AS mh where mh.mamh=N'" & Replace(txtMaMH.Text, "'", "''") & "'"
                        Dim rd As SqlClient.SqlDataReader
                        rd = DulieuMH.ExeCuteReader(SQL1)
                        If rd.Read = True Then
                            txtMaMH.Text = rd.GetString(0)
                            txtTenMH.Text = rd.GetString(1)
                            txtDVT.EditValue = rd.GetValue(2)
                            txtBH.EditValue = rd.GetValue(3)
                            txtDonGia.EditValue = rd.GetValue(4)
                            rd.Close()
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

    Private Sub txtMaMH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaMH.TextChanged
        ' Only a fully empty code clears the other fields. A partly edited code keeps the old
        ' values until the Leave lookup replaces them or reports a miss.
        If txtMaMH.Text = "" Then
            txtTenMH.Text = ""
            txtDVT.Text = ""
            txtBH.Text = ""
            txtSeriAll.Text = ""
            txtDonGia.Text = ""
            txtSL.Text = ""
            txtTT.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Left only moves focus back when the caret is at position 0, so normal caret movement inside
    ''' the text still works. txtMaMH is skipped while cmdUpdate has it disabled in edit mode.
    ''' </summary>
    Private Sub txtSerial_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeriAll.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSL.Focus()
        ElseIf e.KeyCode = Keys.Left And txtSeriAll.SelectionStart <= 0 Then
            If txtMaMH.Enabled = True Then txtMaMH.Focus()
        End If
    End Sub

    Private Sub txtSL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSL.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' When ts_nhapgia is 1, Enter leads on to the price field. Otherwise Enter commits the
            ' line: it adds while cmdAdd is enabled, and in edit mode (cmdAdd disabled) it calls
            ' cmdDelete, which is then labelled "Lưu" and saves.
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
            txtSeriAll.Focus()
        End If
    End Sub

    Private Sub txtSL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSL.TextChanged
        ' This handler and txtDonGia_TextChanged keep the line total in step with both inputs. Val
        ' gives 0 for empty or non-numeric text, so SL 3 with price 1500 shows 4500, and SL 3 with
        ' an empty price shows 0.
        txtTT.EditValue = Val(txtSL.EditValue) * Val(txtDonGia.EditValue)
    End Sub

    ''' <summary>
    ''' Enter always commits from here, whatever ts_nhapgia is, using the same add-or-save choice as
    ''' the quantity field.
    ''' </summary>
    Private Sub txtDonGia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDonGia.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmdAdd.Enabled = True Then
                cmdAdd_Click(sender, e)
            ElseIf cmdDelete.Enabled = True Then
                cmdDelete_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.Left And txtDonGia.SelectionStart <= 0 Then
            txtSL.Focus()
        End If
    End Sub

    Private Sub txtDonGia_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDonGia.TextChanged
        txtTT.EditValue = Val(txtSL.EditValue) * Val(txtDonGia.EditValue)
    End Sub

    ''' <summary>
    ''' The checks run in order: code, unit, quantity, price. The first one that fails focuses its
    ''' field and exits before the grid is touched.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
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
        If Val(txtSL.Text) <= 0 Then
            MsgBox("Số lượng không hợp lệ")
            txtSL.Focus()
            Exit Sub
        End If
        If Val(txtDonGia.Text) <= 0 Then
            MsgBox("Đơn giá không hợp lệ")
            txtDonGia.Focus()
            Exit Sub
        End If

        ' CInt rounds the parsed quantity with banker's rounding. SL "2.6" at price 100 gives sl 3
        ' and a total of 300, while "2.5" gives 2.
        Dim sl As Integer = CInt(Val(txtSL.EditValue))
        Dim dongia As Double = Val(txtDonGia.EditValue)
        Dim thanhtien As Double = sl * dongia
        GridView2.AddNewRow()
        ' The handle is fetched right after AddNewRow so the cell writes below go to the row just
        ' added.
        Dim rh As Integer = GridView2.GetRowHandle(GridView2.DataRowCount) 'lay handle cua record hien tai

        ' Cells are written by column index 0–7 (code, name, unit, BH, serial, SL, price, total).
        ' GridView2's column order must match this, and the captions read back in
        ' GridView2_RowClick must match too.
        GridView2.SetRowCellValue(rh, GridView2.Columns(0), txtMaMH.Text)
        GridView2.SetRowCellValue(rh, GridView2.Columns(1), txtTenMH.Text)
        GridView2.SetRowCellValue(rh, GridView2.Columns(2), txtDVT.Text)
        GridView2.SetRowCellValue(rh, GridView2.Columns(3), Val(txtBH.EditValue))
        GridView2.SetRowCellValue(rh, GridView2.Columns(4), txtSeriAll.Text)
        GridView2.SetRowCellValue(rh, GridView2.Columns(5), sl)
        GridView2.SetRowCellValue(rh, GridView2.Columns(6), dongia)
        GridView2.SetRowCellValue(rh, GridView2.Columns(7), thanhtien)
        GridView2.UpdateCurrentRow()
        GridView2.UpdateCurrentRow()
        ' Refreshing the summaries keeps the column 7 total up to date. cmdIn_Click_1 reads that
        ' total for the amount in words.
        GridView2.UpdateSummary()

        ' Clearing the code empties the other editors through TextChanged, ready for the next
        ' item.
        txtMaMH.Text = ""
        txtMaMH.Focus()
    End Sub

    ''' <summary>
    ''' The button's caption decides its role. As "Lưu" it writes the edited serial, SL, price and
    ''' total into row indextct; code, name, unit and BH stay as they are because txtMaMH is locked
    ''' in edit mode. Under any other caption it deletes row indextct after a confirmation.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If cmdDelete.Text = "Lưu" Then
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
            If Val(txtSL.Text) <= 0 Then
                MsgBox("Số lượng không hợp lệ")
                txtSL.Focus()
                Exit Sub
            End If
            If Val(txtDonGia.Text) <= 0 Then
                MsgBox("Đơn giá không hợp lệ")
                txtDonGia.Focus()
                Exit Sub
            End If

            Dim sl As Integer = CInt(Val(txtSL.EditValue))

            GridView2.SetRowCellValue(indextct, GridView2.Columns(4), txtSeriAll.Text)
            GridView2.SetRowCellValue(indextct, GridView2.Columns(5), sl)
            GridView2.SetRowCellValue(indextct, GridView2.Columns(6), Val(txtDonGia.EditValue))
            ' The total uses the rounded quantity, as the add path does.
            GridView2.SetRowCellValue(indextct, GridView2.Columns(7), sl * Val(txtDonGia.EditValue))
            GridView2.UpdateCurrentRow()
            GridView2.UpdateSummary()

            ' Restores normal mode, the same state the "Hủy" branch of cmdUpdate_Click sets.
            cmdAdd.Enabled = True
            cmdDelete.Enabled = False
            cmdUpdate.Enabled = False
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
            txtMaMH.Enabled = True
            suact = False
            txtMaMH.Text = ""
            txtMaMH.Focus()
        Else
            ' Deleting needs a row chosen by GridView2_RowClick (indextct not negative) and a
            ' non-empty quote number.
            If indextct < 0 Or txtSoPhieu.Text = "" Then
                MsgBox("Chưa chọn phiếu báo giá để xóa")
                Exit Sub
            End If
            If MsgBoxResult.Yes = MsgBox("Bạn muốn xóa mặt hàng này không", MsgBoxStyle.YesNo) Then
                GridView2.DeleteRow(indextct)
                GridView2.UpdateCurrentRow()
                GridView2.UpdateSummary()
                cmdDelete.Enabled = False
                cmdUpdate.Enabled = False
                txtMaMH.Text = ""
                ' Resetting indextct to -1 means a second delete needs a new row click first.
                indextct = -1
                txtMaMH.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rows load only for a data row (handle not negative), outside edit mode (caption "Xóa") and
    ''' while cmdLuu is enabled. mamhs and sls keep the row's original code and quantity alongside
    ''' the editors.
    ''' </summary>
    Private Sub GridView2_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView2.RowClick
        If GridView2.FocusedRowHandle >= 0 And cmdDelete.Text = "Xóa" And cmdLuu.Enabled = True Then
            indextct = GridView2.FocusedRowHandle
            txtMaMH.Text = GridView2.GetRowCellValue(indextct, "Mã MH")
            mamhs = GridView2.GetRowCellValue(indextct, "Mã MH")
            txtTenMH.Text = GridView2.GetRowCellValue(indextct, "Tên mặt hàng")
            txtDVT.Text = GridView2.GetRowCellValue(indextct, "ĐVT")
            txtBH.Text = GridView2.GetRowCellValue(indextct, "BH")
            txtSeriAll.Text = GridView2.GetRowCellValue(indextct, "Serial")
            txtSL.EditValue = GridView2.GetRowCellValue(indextct, "SL")
            txtBH.EditValue = GridView2.GetRowCellValue(indextct, "BH (Tháng)")
            sls = GridView2.GetRowCellValue(indextct, "SL")
            txtDonGia.EditValue = GridView2.GetRowCellValue(indextct, "Đơn giá")
            txtTT.EditValue = GridView2.GetRowCellValue(indextct, "Thành tiền")

            ' Update and delete become available only when no edit is in progress.
            If suact = False Then
                cmdUpdate.Enabled = True
                cmdDelete.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The caption toggles between "Sửa" and "Hủy". "Sửa" enters edit mode: it locks the code,
    ''' disables adding, relabels cmdDelete to "Lưu" and sets suact. "Hủy" restores normal mode
    ''' without writing to the grid.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        If txtMaMH.Text = "" Then
            MsgBox("Chưa chọn mặt hàng cần sửa")
            ' With nothing loaded, focus moves to the grid so the user can pick a row.
            gv1.Select()
            Exit Sub
        End If
        If cmdUpdate.Text = "Sửa" Then
            cmdDelete.Text = "Lưu"
            cmdUpdate.Text = "Hủy"
            cmdAdd.Enabled = False
            txtMaMH.Enabled = False
            txtSL.Focus()
            suact = True
        Else
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
            cmdAdd.Enabled = True
            cmdDelete.Enabled = False
            cmdUpdate.Enabled = False
            txtMaMH.Enabled = True
            suact = False
            txtMaMH.Text = ""
            txtMaMH.Focus()
        End If
    End Sub

    Private Sub cmdDong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDong.Click
        Me.Close()
    End Sub

    Private Sub dTuthang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dTuthang.KeyDown
        If e.KeyCode = Keys.Enter Then
            dDenthang.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the end date runs the same handler as the cmdXem button, so Enter in dTuthang then
    ''' dDenthang runs the search from the keyboard.
    ''' </summary>
    Private Sub dDenthang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dDenthang.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The splash form is shown and DoEvents lets it paint before the report work blocks the UI
    ''' thread. Header labels come from ts_ values and other shared settings.
    ''' </summary>
    Private Sub cmdIn_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIn.Click
        If txtSoPhieu.Text = "" Then
            MsgBox("Vui lòng chọn dữ liệu cần in")
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        System.Windows.Forms.Application.DoEvents()
        Dim rep As New rpBaoGia
        Dim dl As New ClsDuLieu
        rep.lblDonVi.Text = ts_tendonvi
        rep.lblDiaChi.Text = ts_diachidonvi
        rep.lblDienThoai.Text = "ĐT: " & ts_dienthoaidv
        rep.lblMST.Text = "MST: " & ts_mstdv
        rep.lblTaikhoanDV.Text = "Tài khoản: " & ts_stkdv
        rep.lblNgaylap.Text = ts_diadanh & ", ngày " & dNgayLap.DateTime.Day & " tháng " & dNgayLap.DateTime.Month & " năm " & dNgayLap.DateTime.Year
        rep.lblEmail.Text = "Email: " & diachimail
        rep.lblWebsite.Text = "Website: " & website
        rep.lblSoPhieu.Text = "Số phiếu: " & txtSoPhieu.Text
        rep.lblLapBang.Text = "Đại diện " & tenviettat
        rep.lblKinhGui.Text = tenviettat & " xin gửi đến quý khách hàng bảng báo giá chi tiết như sau:"
        ' When the customer is not found, the labels keep only their captions. Address and phone
        ' go through ToString, while the name is read with GetString.
        Dim SQL1 As String = "select tenkh, diachi, dienthoai from tbl_khachhang where makh=N'" & Replace(txtMaKH.Text, "'", "''") & "'"
        Dim rd As SqlClient.SqlDataReader
        rd = dl.ExeCuteReader(SQL1)
        If rd.Read = True Then
            rep.lblDonViMua.Text = "Khách hàng: " & rd.GetString(0)
            rep.lblDiachiKH.Text = "Địa chỉ: " & rd(1).ToString()
            rep.lblDT.Text = "Điện thoại: " & rd(2).ToString()
        Else
            rep.lblDonViMua.Text = "Khách hàng:"
            rep.lblDiachiKH.Text = ""
            rep.lblDT.Text = "Điện thoại:"
        End If
        rd.Close()
        rep.lblTaikhoan.Text = "Người lập: " & dl.Laytendangnhap(manvdn)
        rep.lblNdGhichu.Text = txtGhichu.Text
        ' The price format takes its decimal places from ts_sole. For example, ts_sole 2 gives
        ' "{0:n2}", which shows 1234.5 as 1,234.50.
        rep.txtDonGia.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() { _
                                            New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.dg", "{0:n" & ts_sole & "}")})
        ' The amount in words uses GridView2's column 7 summary rounded to whole units, so
        ' 1234567.6 becomes "1234568" before TienBangChu.
        Dim bangchu As String = Math.Round(GridView2.Columns(7).SummaryItem.SummaryValue, 0)
        rep.lblBangchu.Text = "Bằng chữ: " & DoiDonVi.TienBangChu(bangchu)

        ' The report opens its own SQL Server connection with SQL authentication from servername,
        ' databasename, taikhoankn and matkhaukn.
        Dim connectionParameters1 As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
        Dim sqlDataSource1 As New DevExpress.DataAccess.Sql.SqlDataSource(connectionParameters1)
        Dim customSqlQuery1 As New DevExpress.DataAccess.Sql.CustomSqlQuery
        customSqlQuery1.Name = "CustomSqlQuery"
        ' The report rows come from the lines stored under txtID, ordered by ct.stt, not from the
        ' grid's current contents. Val turns a non-numeric id into 0.
        customSqlQuery1.Sql = "SELECT bg.id, bg.sophieu, bg.ngaylap, kh.tenkh AS [Đơn vị], kh.dienthoai, mh.mamh AS [Mã MH], mh.tenmh AS [Tên MH], ct.dvt, mh.bh, ct.sl, ct.dg, ct.tt " & _
                            "FROM dbo.tbl_baogia AS bg INNER JOIN dbo.tbl_khachhang AS kh ON bg.makh = kh.makh INNER JOIN dbo.tbl_ctbaogia AS ct ON bg.id = ct.id INNER JOIN " & _
                            "dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE (bg.id = " & Val(txtID.Text) & ") ORDER BY ct.stt"
        sqlDataSource1.Queries.Add(customSqlQuery1)
        rep.DataSource = sqlDataSource1
        rep.DataMember = "CustomSqlQuery"
        rep.CreateDocument()

        ' The viewer opens as an MDI child of frmMain with its configuration button disabled, and
        ' the splash form closes only after the viewer is shown.
        Dim frm As New frmIn
        frm.Text = "In báo giá"
        frm.DocumentViewer1.DocumentSource = rep
        frm.cmdCauHinh.Enabled = False
        frm.MdiParent = frmMain
        frm.Show()
        frm.Focus()
        frmFlash.Close()
        System.Windows.Forms.Application.DoEvents()
    End Sub

#End Region

#Region "Bắt sự kiện form"
    Private Sub frmBaoGia_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The splitter stays 30 pixels right of cmdUpdate's right edge, capped at 670. For
        ' example, width 1200 with cmdUpdate at left 400 and width 90 gives dw 680, so 670 is
        ' used; width 1000 gives 480.
        Dim dw As Integer = Me.Width - cmdUpdate.Left - cmdUpdate.Width - 30

        If dw < 670 Then
            SplitContainerControl1.SplitterPosition = dw
        Else
            SplitContainerControl1.SplitterPosition = 670
        End If
    End Sub
#End Region

End Class
