Imports System.Data.SqlClient

Partial Public Class frmPhieuThu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two modes depending on whether a receipt number is already shown. With none, it
    ''' reports that, loads the first grid row into the form and returns without entering edit mode.
    ''' With one, it runs the permission checks, then unlocks the inputs for editing.
    ''' </summary>
    Private Sub cmdSua_Click(sender As Object, e As EventArgs) Handles cmdSua.Click
        If txtSoPhieu.Text = "" Then
            MsgBox("Chưa chọn phiếu cần sửa")
            ' With an empty grid only the message is shown and nothing is loaded.
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                ' Each value is written both to its control and to a form-level variable, so the
                ' loaded values are still available after the user edits the controls.
                spsua = GridView1.GetRowCellValue(indext, "Số phiếu")
                dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                ngays = GridView1.GetRowCellValue(indext, "Ngày lập")
                txtMaKH.Text = GridView1.GetRowCellValue(indext, "makh")
                makhs = GridView1.GetRowCellValue(indext, "makh")
                txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                txtNoiDung.Text = GridView1.GetRowCellValue(indext, "Nội dung")
                txtSoTien.EditValue = Val(GridView1.GetRowCellValue(indext, "Tổng tiền"))
                tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                ' Val turns a non-numeric "Số CT Gốc" into 0 before it is shown as text.
                txtSoCTGoc.Text = Val(GridView1.GetRowCellValue(indext, "Số CT Gốc"))
                txtSoPhieuTN.Text = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
                strphieutruno = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
                txtTienTungPhieu.Text = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
                strtientruno = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
                ' The grid stores these flags as display text, so a cell matching the label text
                ' checks the box; nos and tienguis mirror the state as 1 or 0.
                If GridView1.GetRowCellValue(indext, "Thu khác") = "Thu khác" Then
                    chkThukhac.Checked = True
                Else
                    chkThukhac.Checked = False
                End If
                If GridView1.GetRowCellValue(indext, "Trừ nợ") = "Trừ nợ" Then
                    chkTruNo.Checked = True
                    nos = 1
                Else
                    chkTruNo.Checked = False
                    nos = 0
                End If
                If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                    chkTienGui.Checked = True
                    tienguis = 1
                Else
                    chkTienGui.Checked = False
                    tienguis = 0
                End If
                ts = GridView1.GetRowCellValue(indext, "Tháng")
                ns = GridView1.GetRowCellValue(indext, "Năm")
                manv = GridView1.GetRowCellValue(indext, "Mã NV")
                LoadPhieuXuat()
                MoButtonP(True, False, False, True, True, True)
            End If
        Else
            Dim us As New ClsDuLieu
            ' Snapshot of the receipt before editing, kept in strcapnhatcu; CheckState writes the
            ' Trừ nợ flag as a number, for example "Trừ nợ: 1" when checked.
            Dim st = "Số phiếu: " & txtSoPhieu.Text & "; Ngày: " & dNgayLap.Text & "; Người trả: " & txtTenKH.Text & "; Số tiền: " & txtSoTien.Text & "; Trừ nợ: " & chkTruNo.CheckState & "; Số phiếu trừ nợ: " & txtSoPhieuTN.Text
            strcapnhatcu = st
            'Kiểm tra ND: ko phải admin kiểm tra đã gửi yêu cầu sửa
            If ts_dangnhap = 1 Then
                ' Upper-casing makes the match case-insensitive, so "admin" or "Admin" also skip
                ' every check below.
                If StrConv(taikhoan, vbUpperCase) <> "ADMIN" Then
                    If ts_duyetphieu = 1 Then
                        ' Doubling single quotes keeps a receipt number containing an apostrophe
                        ' inside the N'...' literal.
                        Dim str = "select duyetsua from tbl_phieuthu where sophieu=N'" & txtSoPhieu.Text.Replace("'", "''") & "'"
                        Dim sqd As SqlDataReader = us.ExeCuteReader(str)
                        If sqd.Read Then
                            ' duyetsua 0 means no edit request was sent and 2 means it awaits
                            ' approval; any other value lets the edit go on. The reader is closed
                            ' on every branch before leaving or continuing.
                            If sqd.GetValue(0) = 0 Then
                                sqd.Close()
                                MsgBox("Phiếu thu chưa gửi yêu cầu sửa")
                                Exit Sub
                            ElseIf sqd.GetValue(0) = 2 Then
                                sqd.Close()
                                MsgBox("Phiếu thu đang chờ duyệt sửa")
                                Exit Sub
                            Else
                                sqd.Close()
                            End If
                        Else
                            sqd.Close()
                            MsgBox("Không tìm thấy phiếu thu có số phiếu [" & txtSoPhieu.Text & "]")
                            Exit Sub
                        End If
                    End If
                    ' manv comes from the row loaded into the form, so a non-admin can only edit
                    ' receipts whose Mã NV matches the logged-in user.
                    If Not manv = manvdn Then
                        MsgBox("Không được sửa phiếu xuất của nhân viên khác")
                        Exit Sub
                    End If
                End If
            End If
            ' The second grid is editable only when the receipt is marked Trừ nợ.
            If chkTruNo.Checked = True Then
                gv2.Enabled = True
            Else
                gv2.Enabled = False
            End If
            moi = False
            sua = True
            ' The column filter is cleared before LoadPhieuXuat reloads the data.
            GridView1.Columns.View.ClearColumnsFilter()
            LoadPhieuXuat()
            MoTextP(True)
            MoButtonP(False, True, True, False, False, False)
            cmdXem.Enabled = False
            cmdDanhSach.Enabled = False
            ' The cursor starts on the date only when date entry is allowed by the
            ' ts_chopepnhapngay setting.
            If ts_chopepnhapngay = 1 Then
                dNgayLap.Focus()
            Else
                txtMaKH.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Numbers the row indicator from 1 for both grids, so row handle 0 shows "1". Negative handles
    ''' are not data rows and keep their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator, GridView2.CustomDrawRowIndicator
        Dim i As Integer
        i = e.RowHandle
        If i >= 0 Then
            i = i + 1
            e.Info.DisplayText = i.ToString
        End If
    End Sub

End Class
