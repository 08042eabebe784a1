' Saves delivery slips from this form. The Save handler writes a header row to tbl_phieugiaohang
' and one row per grid line to tbl_ctpgiaohang, either as a new slip or by replacing an existing
' one. An update needs the Edit handler to run first: it snapshots the slip's current header and
' lines into strcapnhatcu and sets sua. The Save handler then logs that snapshot beside the new
' state in tbl_nhatky. The form-level flags moi and sua choose the save path, both paths build SQL
' text through ChuoiSQL and SoSQL with dates written as month/day/year, and a third handler
' numbers the rows of the slip list.
Imports System.Data.SqlClient

Partial Public Class frmPhieuGiaoHang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns a value into text for a quoted SQL literal by doubling every single quote, so it's
    ''' becomes it''s. Nothing and DBNull give an empty string, which callers then place between the
    ''' quotes.
    ''' </summary>
    Private Function ChuoiSQL(ByVal giatri As Object) As String
        If giatri Is Nothing OrElse IsDBNull(giatri) Then Return ""
        Return Replace(CStr(giatri), "'", "''")
    End Function

    ''' <summary>
    ''' Formats a number for SQL with the invariant culture so the decimal separator is a dot:
    ''' 1250.5 is written as 1250.5 even where the regional setting shows 1250,5. Nothing and DBNull
    ''' give an empty string, and a value Convert.ToDecimal cannot read throws.
    ''' </summary>
    Private Function SoSQL(ByVal giatri As Object) As String
        If giatri Is Nothing OrElse IsDBNull(giatri) Then Return ""
        Return Convert.ToDecimal(giatri).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub cmdLuu_Click(sender As System.Object, e As System.EventArgs) Handles cmdLuu.Click
        Dim QrySQL, ngay, thang, ngaylap As String
        Dim i As Integer
        Dim ngaythangnam As Date
        Dim bien, mang() As String
        Dim kt As Boolean
        ' When TextRongP returns True the save ends before anything is written.
        kt = TextRongP()
        If kt = True Then Exit Sub

        ' An empty detail grid is refused, so a slip is never saved without lines.
        kt = GridView2.RowCount <= 0
        If kt = True Then
            MsgBox("Không có dữ liệu để lưu")
            Exit Sub
        End If
        'kiểm tra xem trong bảng phiếu đã tồn tại chưa
        Dim HamSQL As New ClsDuLieu
        Dim dr As SqlDataReader
        'cập nhật bảng phiếu
        Dim mang2(4) As String
        Dim ngay2, thang2 As Date
        ' The header date is built as MM/dd/yyyy text with manual zero padding: day 5 of month 3
        ' becomes "03/05/" followed by the four-digit year. Both parts come from the same dNgayLap
        ' value.
        ngay2 = dNgayLap.DateTime
        kt = ngay2.Day < 10
        If kt = True Then
            ngay = "0" & ngay2.Day
        Else
            ngay = ngay2.Day
        End If
        thang2 = dNgayLap.DateTime
        kt = thang2.Month < 10
        If kt = True Then
            thang = "0" & ngay2.Month
        Else
            thang = thang2.Month
        End If
        mang2(0) = thang
        mang2(1) = "/"
        mang2(2) = ngay
        mang2(3) = "/"
        mang2(4) = thang2.Year
        ngaylap = String.Concat(mang2)

        ' The new-slip path first checks that the number is free, then inserts the header and its
        ' lines inside one transaction.
        If moi = True Then

            'Them moi, kiểm tra trùng mã
            QrySQL = "select sophieu from tbl_phieugiaohang where sophieu=N'" & ChuoiSQL(txtSoPhieu.Text) & "'"
            dr = HamSQL.ExeCuteReader(QrySQL)
            kt = dr.Read
            ' On a clash the slip number is replaced with the value from NextId and the save
            ' stops. The user must press Save again to use the new number.
            If kt = True Then
                MsgBox("Số phiếu giao hàng bị trùng")
                txtSoPhieu.Text = HamSQL.NextId("tbl_phieugiaohang", "sophieu", 5)
                dr.Close()
                Exit Sub
            End If
            dr.Close()
            'them mot phieu
            nhanflash = "Đang thực hiện..."
            frmFlash.Show()
            Application.DoEvents()
            ' The header insert depends on the table's column order: slip number, date, vehicle,
            ' driver, two staff, then the column 6 and column 7 footer totals. Each total becomes
            ' text with any comma turned into a dot, so 1250,5 is written as 1250.5.
            mang = {"insert into tbl_phieugiaohang values(N'", ChuoiSQL(txtSoPhieu.Text), "','", _
                    ngaylap, "',N'", ChuoiSQL(txtMaXe.Text), "',N'", ChuoiSQL(txtTaixe.Text), "',N'", ChuoiSQL(txtNhanVien1.Text), _
                    "',N'", ChuoiSQL(txtNhanVien2.Text), "',", Replace(GridView2.Columns(6).SummaryItem.SummaryValue, ",", "."), _
                    ",", Replace(GridView2.Columns(7).SummaryItem.SummaryValue, ",", "."), ")"}
            QrySQL = String.Concat(mang)
            ' The header and the lines are committed together, so a failing line leaves no
            ' half-saved slip and the form stays in new mode for another try.
            Try
                HamSQL.BatDauGiaoDich()
                HamSQL.ExeCuteNonquery(QrySQL)
                ' Builds a readable record of the saved header. Each line is appended inside the
                ' bracket, which is closed only after the commit succeeds.
                strcapnhatcu = "Số phiếu: " & txtSoPhieu.Text & "; ngày lập: " & _
                            dNgayLap.Text & "; Mã xe: " & _
                            txtMaXe.Text & "; Tài xế: " & txtTaixe.Text & "; Nhân viên 1: " & txtNhanVien1.Text & _
                            "; Nhân viên 2: " & txtNhanVien2.Text & "; Tổng tiền: " & _
                            Replace(GridView2.Columns(6).SummaryItem.SummaryValue, ",", ".") & "; TL: " & _
                            Replace(GridView2.Columns(7).SummaryItem.SummaryValue, ",", ".") & " ["
                'them CTphieu
                For i = 0 To GridView2.RowCount - 1
                    ' Each line's own date is formatted in the same MM/dd/yyyy way as the header
                    ' date.
                    ngaythangnam = GridView2.GetRowCellValue(i, "Ngày lập")
                    kt = ngaythangnam.Date.Day < 10
                    If kt = True Then
                        ngay = "0" & ngaythangnam.Date.Day
                    Else
                        ngay = ngaythangnam.Date.Day
                    End If
                    kt = ngaythangnam.Date.Month < 10
                    If kt = True Then
                        thang = "0" & ngaythangnam.Date.Month
                    Else
                        thang = ngaythangnam.Date.Month
                    End If
                    mang2(0) = thang
                    mang2(1) = "/"
                    mang2(2) = ngay
                    mang2(3) = "/"
                    mang2(4) = ngaythangnam.Date.Year
                    ngaylap = String.Concat(mang2)
                    ' Line rows are numbered from 1 by grid position. The number is followed by
                    ' the slip number, the ID phiếu and Số phiếu cells, the date, customer,
                    ' address, phone, Tổng tiền and TL. Numeric cells go through SoSQL and text
                    ' cells through ChuoiSQL.
                    QrySQL = "insert into tbl_ctpgiaohang values(" & i + 1 & ",N'" & ChuoiSQL(txtSoPhieu.Text) & "'," & _
                        SoSQL(GridView2.GetRowCellValue(i, "ID phiếu")) & ",N'" & ChuoiSQL(GridView2.GetRowCellValue(i, "Số phiếu")) & "',N'" & _
                        ngaylap & "',N'" & ChuoiSQL(GridView2.GetRowCellValue(i, "Khách hàng")) & "',N'" & _
                        ChuoiSQL(GridView2.GetRowCellValue(i, "Địa chỉ")) & "',N'" & _
                        ChuoiSQL(GridView2.GetRowCellValue(i, "Điện thoại")) & "'," & _
                        SoSQL(GridView2.GetRowCellValue(i, "Tổng tiền")) & "," & SoSQL(GridView2.GetRowCellValue(i, "TL")) & ")"
                    HamSQL.ExeCuteNonquery(QrySQL)
                    strcapnhatcu = strcapnhatcu & " ID phiếu: " & GridView2.GetRowCellValue(i, "ID phiếu") & "; Số phiếu: " & _
                                GridView2.GetRowCellValue(i, "Số phiếu") & "; Ngày lập: " & ngaylap & "; Khách hàng: " & _
                                GridView2.GetRowCellValue(i, "Khách hàng") & "; Địa chỉ: " & GridView2.GetRowCellValue(i, "Địa chỉ") & _
                                "; Điện thoại: " & GridView2.GetRowCellValue(i, "Điện thoại") & _
                                "; Tổng tiền: " & GridView2.GetRowCellValue(i, "Tổng tiền") & "; TL: " & GridView2.GetRowCellValue(i, "TL")
                Next
                HamSQL.KetThucGiaoDich(True)
            Catch ex As Exception
                HamSQL.KetThucGiaoDich(False)
                frmFlash.Close()
                Application.DoEvents()
                MsgBox(ex.Message)
                Exit Sub
            End Try
            strcapnhatcu = strcapnhatcu & "]"
            frmFlash.Close()
            Application.DoEvents()
            'refresh load lai
            If ts_kieusort = "Giảm dần" Then
                indext = 0
            Else
                indext = GridView1.RowCount
            End If
            LoadPhieu()
            MsgBox("Lưu thành công")
            ' Leaving new mode locks the fields and restores the idle button set. The pick buttons
            ' stay disabled until the next edit.
            moi = False
            MoTextP(False)
            MoButtonP(True, False, False, True, True, True)
            cmdChonTX.Enabled = False
            cmdChonNV1.Enabled = False
            cmdChonNV2.Enabled = False
            cmdChonPhieu.Enabled = False
            cmdMoi.Focus()
        End If
        ' The lines are deleted before the header update and reinsert, so the saved set fully
        ' replaces the old one and numbering restarts at 1. All of it and the log are committed
        ' together, so a failing statement leaves the slip as it was and the form in edit mode.
        If sua = True Then
            nhanflash = "Đang thực hiện..."
            frmFlash.Show()
            Application.DoEvents()
            Try
                HamSQL.BatDauGiaoDich()
                'Sua phieu: xoa tat ca ct phieu, update phieu, them lai
                'xoa ct phieu
                QrySQL = "delete tbl_ctpgiaohang where sophieugiaohang=N'" & ChuoiSQL(txtSoPhieu.Text) & "'"
                HamSQL.ExeCuteNonquery(QrySQL)
                'cập nhật phieu
                mang = {"update tbl_phieugiaohang set ngaylap='", ngaylap, "',maxe=N'", _
                        ChuoiSQL(txtMaXe.Text), "',taixe=N'", ChuoiSQL(txtTaixe.Text), "',nhanvien1=N'", _
                        ChuoiSQL(txtNhanVien1.Text), "',nhanvien2=N'", ChuoiSQL(txtNhanVien2.Text), "',trongluong=", Replace(GridView2.Columns(7).SummaryItem.SummaryValue, ",", "."), ",tongtien=", _
                        Replace(GridView2.Columns(6).SummaryItem.SummaryValue, ",", "."), " where sophieu=N'", ChuoiSQL(txtSoPhieu.Text), "'"}
                QrySQL = String.Concat(mang)
                HamSQL.ExeCuteNonquery(QrySQL)
                ' The new-state text uses the same layout as the snapshot cmdSua built in
                ' strcapnhatcu, so the two halves of the log row can be compared field by field.
                strcapnhatmoi = "Số phiếu: " & txtSoPhieu.Text & "; ngày lập: " & _
                            dNgayLap.Text & "; Mã xe: " & _
                            txtMaXe.Text & "; Tài xế: " & _
                            txtTaixe.Text & "; Nhân viên 1: " & txtNhanVien1.Text & "; Nhân viên 2: " & _
                            txtNhanVien2.Text & "; Tổng tiền: " & Replace(GridView2.Columns(6).SummaryItem.SummaryValue, ",", ".") & _
                            "; TL: " & Replace(GridView2.Columns(7).SummaryItem.SummaryValue, ",", ".") & " ["
                'them Ctphieu
                For i = 0 To GridView2.RowCount - 1
                    ngaythangnam = GridView2.GetRowCellValue(i, "Ngày lập")
                    kt = ngaythangnam.Date.Day < 10
                    If kt = True Then
                        ngay = "0" & ngaythangnam.Date.Day
                    Else
                        ngay = ngaythangnam.Date.Day
                    End If
                    kt = ngaythangnam.Date.Month < 10
                    If kt = True Then
                        thang = "0" & ngaythangnam.Date.Month
                    Else
                        thang = ngaythangnam.Date.Month
                    End If
                    mang2(0) = thang
                    mang2(1) = "/"
                    mang2(2) = ngay
                    mang2(3) = "/"
                    mang2(4) = ngaythangnam.Date.Year
                    ngaylap = String.Concat(mang2)
                    QrySQL = "insert into tbl_ctpgiaohang values(" & i + 1 & ",N'" & ChuoiSQL(txtSoPhieu.Text) & "'," & _
                        SoSQL(GridView2.GetRowCellValue(i, "ID phiếu")) & ",N'" & ChuoiSQL(GridView2.GetRowCellValue(i, "Số phiếu")) & "',N'" & _
                        ngaylap & "',N'" & ChuoiSQL(GridView2.GetRowCellValue(i, "Khách hàng")) & "',N'" & _
                        ChuoiSQL(GridView2.GetRowCellValue(i, "Địa chỉ")) & _
                        "',N'" & ChuoiSQL(GridView2.GetRowCellValue(i, "Điện thoại")) & "'," & _
                        SoSQL(GridView2.GetRowCellValue(i, "Tổng tiền")) & "," & SoSQL(GridView2.GetRowCellValue(i, "TL")) & ")"
                    HamSQL.ExeCuteNonquery(QrySQL)
                    strcapnhatmoi = strcapnhatmoi & " ID phiếu: " & GridView2.GetRowCellValue(i, "ID phiếu") & "; Số phiếu: " & _
                                GridView2.GetRowCellValue(i, "Số phiếu") & "; Ngày lập: " & ngaylap & "; Khách hàng: " & _
                                GridView2.GetRowCellValue(i, "Khách hàng") & "; Địa chỉ: " & GridView2.GetRowCellValue(i, "Địa chỉ") & _
                                "; Điện thoại: " & GridView2.GetRowCellValue(i, "Điện thoại") & _
                                "; Tổng tiền: " & GridView2.GetRowCellValue(i, "Tổng tiền") & "; TL: " & GridView2.GetRowCellValue(i, "TL")
                Next
                strcapnhatmoi = strcapnhatmoi & "]"
                ' The log row holds the current time as MM/dd/yyyy HH:mm:ss, the account in
                ' taikhoan, the action name, and the before and after texts, each escaped through
                ' ChuoiSQL.
                bien = String.Concat("insert into tbl_nhatky values('", Now.ToString("MM/dd/yyyy HH:mm:ss"), "','", _
                                        ChuoiSQL(taikhoan), "',N'Cập nhật phiếu giao hàng',N'", ChuoiSQL(strcapnhatcu), "',N'", _
                                        ChuoiSQL(strcapnhatmoi), "')")
                HamSQL.ExeCuteNonquery(bien)
                HamSQL.KetThucGiaoDich(True)
            Catch ex As Exception
                HamSQL.KetThucGiaoDich(False)
                frmFlash.Close()
                Application.DoEvents()
                MsgBox(ex.Message)
                Exit Sub
            End Try
            ' After a commit the saved state becomes the old-state text held by the form.
            strcapnhatcu = strcapnhatmoi
            frmFlash.Close()
            Application.DoEvents()
            LoadPhieu()
            MsgBox("Sửa thành công")
            sua = False
            suact = False
            MoTextP(False)
            MoButtonP(True, False, False, True, True, True)
            cmdChonTX.Enabled = False
            cmdChonNV1.Enabled = False
            cmdChonNV2.Enabled = False
            cmdChonPhieu.Enabled = False
            cmdMoi.Focus()
        End If
    End Sub

    Private Sub cmdSua_Click(sender As System.Object, e As System.EventArgs) Handles cmdSua.Click
        Dim ngay, thang, ngaylap As String
        Dim i As Integer
        Dim ngaythangnam As Date

        ' With no slip number on the form, the slip at indext in the list is loaded with its
        ' lines, or row 0 when indext is negative. Edit mode is not entered in that case, so a
        ' second click is needed to start editing.
        If txtSoPhieu.Text = "" Then
            MsgBox("Chưa chọn hoá đơn cần sửa")
            If GridView1.RowCount > 0 Then
                If indext >= 0 Then
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    txtMaXe.Text = GridView1.GetRowCellValue(indext, "Mã xe")
                    txtTaixe.Text = GridView1.GetRowCellValue(indext, "Tài xế")
                    txtNhanVien1.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 1")
                    txtNhanVien2.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 2")
                    MoButtonP(True, False, False, True, True, True)
                    LoadCTP(txtSoPhieu.Text)
                Else
                    GridView1.Focus()
                    ' Focusing row 0 keeps the list selection in step with the row loaded below
                    ' it.
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    txtMaXe.Text = GridView1.GetRowCellValue(indext, "Mã xe")
                    txtTaixe.Text = GridView1.GetRowCellValue(indext, "Tài xế")
                    txtNhanVien1.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 1")
                    txtNhanVien2.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 2")
                    MoButtonP(True, False, False, True, True, True)
                    LoadCTP(txtSoPhieu.Text)
                End If

            End If
        Else
            'lấy CT chung
            Dim mang(16) As String
            ' Takes a snapshot of the slip before editing, in the same layout as the text built on
            ' save. It is kept in strcapnhatcu for the log row written when the edit is saved.
            strcapnhatcu = "Số phiếu: " & txtSoPhieu.Text & "; ngày lập: " & _
                                    dNgayLap.Text & "; Mã xe: " & _
                                    txtMaXe.Text & "; Tài xế: " & txtTaixe.Text & "; Nhân viên 1: " & txtNhanVien1.Text & "; Nhân viên 2: " & txtNhanVien2.Text & "; Tổng tiền: " & _
                                    Replace(GridView2.Columns(6).SummaryItem.SummaryValue, ",", ".") & "; TL: " & _
                                    Replace(GridView2.Columns(7).SummaryItem.SummaryValue, ",", ".") & " ["
            For i = 0 To GridView2.RowCount - 1
                'lấy CT cũ..
                ngaythangnam = GridView2.GetRowCellValue(i, "Ngày lập")
                ' ToString("00") gives the same zero-padded month and day as the manual padding in
                ' cmdLuu_Click, so month 3 gives 03.
                mang(0) = ngaythangnam.Date.Month.ToString("00")
                mang(1) = "/"
                mang(2) = ngaythangnam.Date.Day.ToString("00")
                mang(3) = "/"
                mang(4) = ngaythangnam.Date.Year
                ngaylap = String.Concat(mang)
                strcapnhatcu = strcapnhatcu & " ID phiếu: " & GridView2.GetRowCellValue(i, "ID phiếu") & "; Số phiếu: " & _
                            GridView2.GetRowCellValue(i, "Số phiếu") & "; Ngày lập: " & ngaylap & "; Khách hàng: " & _
                            GridView2.GetRowCellValue(i, "Khách hàng") & "; Địa chỉ: " & GridView2.GetRowCellValue(i, "Địa chỉ") & _
                            "; Điện thoại: " & GridView2.GetRowCellValue(i, "Điện thoại") & _
                            "; Tổng tiền: " & GridView2.GetRowCellValue(i, "Tổng tiền") & "; TL: " & GridView2.GetRowCellValue(i, "TL")
            Next
            strcapnhatcu = strcapnhatcu & "]"
            ' From here the form is in edit mode: the Save handler takes the sua path, which
            ' replaces the slip's lines and writes the log row.
            moi = False
            sua = True
            MoTextP(True)
            MoButtonP(False, True, True, False, False, False)
            ' Clearing the detail filter makes RowCount cover every line, because the save loop
            ' walks only the rows the view exposes.
            GridView2.Columns.View.ClearColumnsFilter()
            ' When ts_chopepnhapngay is 1, focus goes to the date field. Otherwise it starts at
            ' the vehicle code.
            If ts_chopepnhapngay = 1 Then
                dNgayLap.Focus()
            Else
                txtMaXe.Focus()
            End If
            ' The pick buttons are enabled only while editing and are turned off again after a
            ' successful save.
            cmdChonTX.Enabled = True
            cmdChonNV1.Enabled = True
            cmdChonNV2.Enabled = True
            cmdChonPhieu.Enabled = True
        End If
    End Sub

    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        ' Negative handles, such as group or new-item rows, get no number. Data row handle 0 shows
        ' 1.
        If e.RowHandle >= 0 Then
            Dim kq As Integer = e.RowHandle + 1
            e.Info.DisplayText = kq.ToString
        End If
    End Sub
End Class
