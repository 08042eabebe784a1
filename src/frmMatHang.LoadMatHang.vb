Imports System.Data.SqlClient

Partial Public Class frmMatHang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks which of the three loaders fills the product grid, then handles opening and closing
    ''' the form and the new, save and cancel buttons. bienchon names the calling screen and,
    ''' together with ts_trukhohang or ts_trukhohd, decides whether the stock radio buttons pick the
    ''' loader. moi and sua mark whether cmdLuu inserts or updates. indext carries the focused row
    ''' across each reload so the loaders can focus it again. After a save, LoadMatHang runs again
    ''' and refills the fields from the grid, while cancel refills them from the row at indext
    ''' without requerying.
    ''' </summary>
    Private Sub LoadMatHang()
        Select Case bienchon
            Case "phieuxuat"
                ' For phieuxuat the flag is ts_trukhohang, while the three other cases below test
                ' ts_trukhohd. With the flag at 1 the checked radio button picks the loader. If
                ' none is checked, no loader runs and the grid keeps its previous data.
                If ts_trukhohang = 1 Then
                    If rdoTrongkho.Checked = True Then
                        LoadMHTrongKho()
                    ElseIf rdoNgoaikho.Checked = True Then
                        LoadMHNgoaiKho()
                    ElseIf rdoDichvu.Checked = True Then
                        LoadDV()
                    End If
                Else
                    LoadMHNgoaiKho()
                End If
            Case "hoadonxuat"
                If ts_trukhohd = 1 Then
                    If rdoTrongkho.Checked = True Then
                        LoadMHTrongKho()
                    ElseIf rdoNgoaikho.Checked = True Then
                        LoadMHNgoaiKho()
                    ElseIf rdoDichvu.Checked = True Then
                        LoadDV()
                    End If
                Else
                    LoadMHNgoaiKho()
                End If
            Case "hoadondientu"
                If ts_trukhohd = 1 Then
                    If rdoTrongkho.Checked = True Then
                        LoadMHTrongKho()
                    ElseIf rdoNgoaikho.Checked = True Then
                        LoadMHNgoaiKho()
                    ElseIf rdoDichvu.Checked = True Then
                        LoadDV()
                    End If
                Else
                    LoadMHNgoaiKho()
                End If
            ' baogia tests the same flag as hoadonxuat and hoadondientu, so it follows the same
            ' radio-button rule.
            Case "baogia"
                If ts_trukhohd = 1 Then
                    If rdoTrongkho.Checked = True Then
                        LoadMHTrongKho()
                    ElseIf rdoNgoaikho.Checked = True Then
                        LoadMHNgoaiKho()
                    ElseIf rdoDichvu.Checked = True Then
                        LoadDV()
                    End If
                Else
                    LoadMHNgoaiKho()
                End If
            Case Else
                LoadMHNgoaiKho()
        End Select
        ' When another screen opened the form, focus lands in the auto-filter row on Tên mặt hàng
        ' with its editor open, so typed text filters the list at once. When the form is opened on
        ' its own, focus goes to cmdMoi instead.
        If bienchon <> "" Then
            GridView1.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
            GridView1.FocusedColumn = GridView1.Columns("Tên mặt hàng")
            GridView1.ShowEditor()
        Else
            cmdMoi.Select()
        End If
    End Sub

    Private Sub frmMatHang_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing bienchon makes the next opening of this form act as a standalone list unless
        ' the caller sets it again.
        bienchon = ""
    End Sub

    Private Sub frmMatHang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' While cmdLuu is enabled, Escape only moves focus to it, so the form does not close in
        ' the middle of an edit. Otherwise Escape closes the form.
        If e.KeyCode = Keys.Escape Then
            If cmdLuu.Enabled = True Then
                cmdLuu.Focus()
            Else
                Me.Close()
            End If
        End If
    End Sub

    Private Sub frmMatHang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        ' Starts in browse mode with the fields locked. LoadMatHang then resets the buttons from
        ' what it loads, so this button state only stays if no loader runs.
        moi = False
        sua = False
        MoText(False)
        MoButton(True, False, False, False, False, False)
        LoadMatHang()
        ' The radio buttons appear only when a stock flag is 1 and the caller is one of the four
        ' screens LoadMatHang branches on. They are shown after LoadMatHang has already read their
        ' checked state.
        If (ts_trukhohang = 1 Or ts_trukhohd = 1) And (bienchon = "phieuxuat" Or bienchon = "hoadonxuat" Or bienchon = "hoadondientu" Or bienchon = "baogia") Then
            rdoNgoaikho.Visible = True
            rdoTrongkho.Visible = True
            rdoDichvu.Visible = True
            If bienchon = "phieuxuat" Then
                ' From phieuxuat the product-only choice cannot be picked, and services are
                ' blocked while frmPhieuXuat has chkHuy checked.
                rdoNgoaikho.Enabled = False
                If frmPhieuXuat.chkHuy.Checked = True Then
                    rdoDichvu.Enabled = False
                Else
                    rdoDichvu.Enabled = True
                End If
            End If

        Else
            rdoNgoaikho.Visible = False
            rdoTrongkho.Visible = False
            rdoDichvu.Visible = False

        End If
        ' Repeats the focus step that ends LoadMatHang, now that the radio buttons are set.
        If bienchon <> "" Then
            GridView1.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
            GridView1.FocusedColumn = GridView1.Columns("Tên mặt hàng")
            GridView1.ShowEditor()
        Else
            cmdMoi.Select()
        End If
    End Sub


    Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
        MoText(True)
        XoaText()
        MoButton(False, True, True, False, False, False)

        ' Import stays off until the new row is saved or cancelled, and both cmdLuu and cmdBoQua
        ' turn it back on.
        cmdImport.Enabled = False

        Dim cls As New ClsDuLieu
        ' The proposed code comes from cls.NextId over tbl_mathang.mamh with ts_lenmamh passed in.
        ' LoadMacDinh then fills the remaining fields.
        txtMaMH.Text = cls.NextId("tbl_mathang", "mamh", ts_lenmamh)
        LoadMacDinh()
        txtMaMH.Focus()
        ' moi makes the next cmdLuu an insert and the next cmdBoQua a cancel of a new row.
        moi = True
        sua = False

    End Sub
    ''' <summary>
    ''' Builds the log timestamp as month/day/year hour:minute:second on a 24-hour clock, padding
    ''' every part except the year to two digits. For month 3, day 5, hour 9, minute 7 and second 3,
    ''' the text starts 03/05/ and ends 09:07:03.
    ''' </summary>
    Function ngaythaotac() As String
        Dim strngay As String = ""
        Dim day1, month1 As String
        Dim ngay As DateTime = DateTime.Now
        If ngay.Day < 10 Then
            day1 = "0" & ngay.Day
        Else
            day1 = ngay.Day
        End If
        If ngay.Month < 10 Then
            month1 = "0" & ngay.Month
        Else
            month1 = ngay.Month
        End If
        Dim arr() As String = {month1, "/", day1, "/", ngay.Year}
        strngay = String.Concat(arr)
        If ngay.Hour < 10 Then
            strngay = strngay & " 0" & ngay.Hour
        Else
            strngay = strngay & " " & ngay.Hour
        End If
        If ngay.Minute < 10 Then
            strngay = strngay & ":0" & ngay.Minute
        Else
            strngay = strngay & ":" & ngay.Minute
        End If
        If ngay.Second < 10 Then
            strngay = strngay & ":0" & ngay.Second
        Else
            strngay = strngay & ":" & ngay.Second
        End If
        Return strngay
    End Function

    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        Dim strSQL As String
        ' When TextRong returns True, the save stops and nothing is written.
        If TextRong() = True Then

        Else
            Dim cls As New ClsDuLieu
            ' Single quotes are doubled because strcapnhatmoi is later placed inside an N'...'
            ' literal in the log insert. Numbers go through Val, which reads the leading number,
            ' so empty text becomes 0.
            strcapnhatmoi = "Mã MH: " & Replace(txtMaMH.Text, "'", "''") & "; Tên mh: " & Replace(txtTenMH.Text, "'", "''") & "; Hoạt chất: " & Replace(txtHoatChat.Text, "'", "''") & "; ĐVT: " & Replace(txtDVT.Text, "'", "''") & "; Giá mua: " & Val(txtGiaMuaVao.EditValue) & "; Giá bán: " & Val(txtGiaBanRa.EditValue) & "; BH: " & Val(txtBH.EditValue) & "; SL cảnh báo kho: " & Val(txtSLCB.EditValue) & ": số ngày cảnh báo hạn dùng: " & Val(txtSNCB.EditValue) & "; Nhà SX: " & Replace(txtTenNSX.Text, "'", "''") & "; Loại: " & Replace(txtTenLoai.Text, "'", "''") & "; Nước SX:  " & Replace(txtTenNuocSX.Text, "'", "''")
            If moi = True Then
                'Viết thêm sp
                'kiểm tra xem có trùng mã hàng không
                strSQL = "select mamh from tbl_mathang where mamh=N'" & Replace(txtMaMH.Text, "'", "''") & "'"
                Dim data As System.Data.SqlClient.SqlDataReader
                data = cls.ExeCuteReader(strSQL)
                ' A matching row means the code is taken. A fresh code is proposed and the method
                ' exits with moi still True, so pressing cmdLuu again retries the insert.
                If data.Read = True Then
                    MsgBox("Mặt hàng trùng mã số")
                    txtMaMH.Text = cls.NextId("tbl_mathang", "mamh", ts_lenmamh)
                    data.Close()
                    Exit Sub
                Else
                    data.Close()
                End If
                data.Close()
                ' The insert names no columns, so its twelve values must stay in tbl_mathang's
                ' column order.
                strSQL = "insert into tbl_mathang values(N'" & Replace(txtMaMH.Text, "'", "''") & "',N'" & Replace(txtTenMH.Text, "'", "''") & "',N'" & Replace(txtHoatChat.Text, "'", "''") & "',N'" & Replace(txtDVT.Text, "'", "''") & "'," & Val(txtGiaMuaVao.EditValue) & "," & Val(txtGiaBanRa.EditValue) & "," & Val(txtBH.EditValue) & "," & Val(txtSLCB.EditValue) & "," & Val(txtSNCB.EditValue) & ",N'" & Replace(txtMaLoai.Text, "'", "''") & "',N'" & Replace(txtMaNSX.Text, "'", "''") & "',N'" & Replace(txtMaNuocSX.Text, "'", "''") & "')"
                cls.ExeCuteNonquery(strSQL)
                ' indext is set before the reload so the loader focuses the new row. With Giảm
                ' dần, row 0 is chosen. Otherwise the old RowCount becomes the last index once one
                ' row is added, so 20 rows before gives index 20 of 21. If the reloaded list lacks
                ' that row, the loaders fall back to row 0.
                If ts_kieusort = "Giảm dần" Then
                    indext = 0
                Else
                    indext = GridView1.RowCount
                End If
                ' The log row stores the timestamp, taikhoan, an action label, strcapnhatcu and
                ' strcapnhatmoi.
                strSQL = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Thêm mói mặt hàng',N'" & strcapnhatcu & "',N'" & strcapnhatmoi & "')"

                cls.ExeCuteNonquery(strSQL)
                LoadMatHang()
                MsgBox("Lưu thành công")
                MoText(False)
                MoButton(True, False, False, True, True, True)
                cmdImport.Enabled = True
                moi = False
                cmdMoi.Focus()
            End If

            If sua = True Then
                ' mamh is only the WHERE key and is not set, so an edit keeps the product's code.
                strSQL = "update tbl_mathang set tenmh=N'" & Replace(txtTenMH.Text, "'", "''") & "',hoatchat=N'" & Replace(txtHoatChat.Text, "'", "''") & "',dvt=N'" & Replace(txtDVT.Text, "'", "''") & "',giamuavao=" & Val(txtGiaMuaVao.EditValue) & ",giabanra=" & Val(txtGiaBanRa.EditValue) & ", bh=" & Val(txtBH.EditValue) & ",canhbaosl=" & Val(txtSLCB.EditValue) & ",canhbaohd=" & Val(txtSNCB.EditValue) & ",maloai=N'" & Replace(txtMaLoai.Text, "'", "''") & "',manhasx=N'" & Replace(txtMaNSX.Text, "'", "''") & "',manuocsx=N'" & Replace(txtMaNuocSX.Text, "'", "''") & "' where mamh=N'" & Replace(txtMaMH.Text, "'", "''") & "'"
                cls.ExeCuteNonquery(strSQL)
                strSQL = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Chập nhật mặt hàng',N'" & strcapnhatcu & "',N'" & strcapnhatmoi & "')"

                cls.ExeCuteNonquery(strSQL)
                ' The reload refills the fields from the row at indext, which is unchanged by the
                ' edit.
                LoadMatHang()
                MsgBox("Sửa thành công")
                MoText(False)
                MoButton(True, False, False, True, True, True)
                cmdImport.Enabled = True
                sua = False
                cmdMoi.Focus()

            End If
        End If
    End Sub


    ''' <summary>
    ''' Cancel restores the fields from the grid row at indext. The grid still holds the data from
    ''' the last load.
    ''' </summary>
    Private Sub cmdBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoQua.Click
        MoText(False)
        MoButton(True, False, False, False, False, False)
        cmdImport.Enabled = True
        If moi = True Then
            ' After cancelling a new row, an empty grid clears the fields, and a negative indext
            ' is reset to row 0, which is then focused.
            If GridView1.RowCount > 0 Then
                If indext >= 0 Then
                    txtMaMH.Text = GridView1.GetRowCellValue(indext, "Mã MH")
                    txtTenMH.Text = GridView1.GetRowCellValue(indext, "Tên mặt hàng")
                    txtHoatChat.Text = GridView1.GetRowCellValue(indext, "Hoạt chất")
                    txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
                    txtGiaMuaVao.EditValue = GridView1.GetRowCellValue(indext, "Giá mua vào")
                    txtGiaBanRa.EditValue = GridView1.GetRowCellValue(indext, "Giá bán ra")
                    gialuukho = GridView1.GetRowCellValue(indext, "Giá lưu kho")
                    txtBH.Text = GridView1.GetRowCellValue(indext, "BH (Tháng)")
                    txtSLCB.Text = GridView1.GetRowCellValue(indext, "SLCB")
                    txtSNCB.Text = GridView1.GetRowCellValue(indext, "SNCB")
                    txtMaLoai.Text = GridView1.GetRowCellValue(indext, "Mã loại")
                    txtMaNSX.Text = GridView1.GetRowCellValue(indext, "Mã nhà SX")
                    txtMaNuocSX.Text = GridView1.GetRowCellValue(indext, "Mã nước SX")
                    ' ID is read only when either stock flag is 1. Otherwise idchon is set to
                    ' Nothing.
                    If ts_trukhohang = 1 Or ts_trukhohd = 1 Then
                        idchon = GridView1.GetRowCellValue(indext, "ID")
                    Else
                        idchon = Nothing
                    End If
                    MoButton(True, False, False, True, True, True)
                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtMaMH.Text = GridView1.GetRowCellValue(indext, "Mã MH")
                    txtTenMH.Text = GridView1.GetRowCellValue(indext, "Tên mặt hàng")
                    txtHoatChat.Text = GridView1.GetRowCellValue(indext, "Hoạt chất")
                    txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
                    txtGiaMuaVao.EditValue = GridView1.GetRowCellValue(indext, "Giá mua vào")
                    txtGiaBanRa.EditValue = GridView1.GetRowCellValue(indext, "Giá bán ra")
                    gialuukho = GridView1.GetRowCellValue(indext, "Giá lưu kho")
                    txtBH.Text = GridView1.GetRowCellValue(indext, "BH (Tháng)")
                    txtSLCB.Text = GridView1.GetRowCellValue(indext, "SLCB")
                    txtSNCB.Text = GridView1.GetRowCellValue(indext, "SNCB")
                    txtMaLoai.Text = GridView1.GetRowCellValue(indext, "Mã loại")
                    txtMaNSX.Text = GridView1.GetRowCellValue(indext, "Mã nhà SX")
                    txtMaNuocSX.Text = GridView1.GetRowCellValue(indext, "Mã nước SX")
                    If ts_trukhohang = 1 Or ts_trukhohd = 1 Then
                        idchon = GridView1.GetRowCellValue(indext, "ID")
                    Else
                        idchon = Nothing
                    End If
                    MoButton(True, False, False, True, True, True)
                End If

            Else
                XoaText()
                MoButton(True, False, False, False, False, False)

            End If
            cmdImport.Enabled = True
            moi = False

        Else
            ' Cancelling an edit reads indext directly, without the row-count check used for a new
            ' row, so it relies on indext still pointing at the edited row.
            txtMaMH.Text = GridView1.GetRowCellValue(indext, "Mã MH")
            txtTenMH.Text = GridView1.GetRowCellValue(indext, "Tên mặt hàng")
            txtHoatChat.Text = GridView1.GetRowCellValue(indext, "Hoạt chất")
            txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
            txtGiaMuaVao.EditValue = GridView1.GetRowCellValue(indext, "Giá mua vào")
            txtGiaBanRa.EditValue = GridView1.GetRowCellValue(indext, "Giá bán ra")
            gialuukho = GridView1.GetRowCellValue(indext, "Giá lưu kho")
            txtBH.Text = GridView1.GetRowCellValue(indext, "BH (Tháng)")
            txtSLCB.Text = GridView1.GetRowCellValue(indext, "SLCB")
            txtSNCB.Text = GridView1.GetRowCellValue(indext, "SNCB")
            txtMaLoai.Text = GridView1.GetRowCellValue(indext, "Mã loại")
            txtMaNSX.Text = GridView1.GetRowCellValue(indext, "Mã nhà SX")
            txtMaNuocSX.Text = GridView1.GetRowCellValue(indext, "Mã nước SX")
            If ts_trukhohang = 1 Or ts_trukhohd = 1 Then
                idchon = GridView1.GetRowCellValue(indext, "ID")
            Else
                idchon = Nothing
            End If
            MoButton(True, False, False, True, True, True)
            cmdImport.Enabled = True
            sua = False
        End If

    End Sub

End Class
