' Maintains the employee list: it loads employees joined with their department into a grid,
' mirrors the focused row into the edit fields, and lets the user add, edit, delete or print
' employees, or, when opened for picking, hand an employee code back to a voucher form. The flags
' moi and sua, together with MoText and MoButton, switch the form between browsing and editing.
' Browsing enables Moi, Xoa and Sua with the fields locked; editing enables only Luu and BoQua
' with the fields open. The field indext holds the grid row mirrored into the fields and is shared
' by LoadNhanVien, the grid events and every button. Each successful add, edit or delete also
' writes a before/after text row into tbl_nhatky.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraBars

Public Class frmNhanVien
    ''' <summary>
    ''' Holds the rows LoadNhanVien fetches. It is replaced by a new table on every load, so nothing
    ''' from an earlier load survives.
    ''' </summary>
    Private dt_table As New DataTable
    ''' <summary>
    ''' View over dt_table that is bound to gv1. Grid row handles and GetRowCellValue read through
    ''' it.
    ''' </summary>
    Private dt_view As New DataView
    Private dt_adapter As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' These flags choose which branch cmdLuu_Click runs. cmdMoi_Click sets moi and clears sua, and
    ''' cmdSua_Click does the reverse. A successful save or a cancel clears the flag again, so at
    ''' most one of them is True at a time.
    ''' </summary>
    Private moi, sua As Boolean
    ''' <summary>
    ''' Row handle of the grid row currently shown in the fields. LoadNhanVien resets it to 0 when
    ''' it is out of range. cmdLuu_Click sets it before reloading so that the newly added row gets
    ''' focus, and cmdXoa_Click steps it back after deleting the last row.
    ''' </summary>
    Private indext As Integer
    ''' <summary>
    ''' Set by txtNS_KeyDown when the key is not a digit. txtNS_KeyPress, which is raised after
    ''' KeyDown for the same key, reads and clears it.
    ''' </summary>
    Private number As Boolean
    ''' <summary>
    ''' Account of the row last copied into the fields. The edit path's duplicate-account check
    ''' excludes this value, so keeping one's own account does not count as a clash.
    ''' </summary>
    Private taikhoans As String
    ''' <summary>
    ''' Department code captured when txtMatKhau gains focus. txtMaBP_Leave skips the database
    ''' lookup while the code still equals this value, and txtMaBP_TextChanged clears it as soon as
    ''' the text differs.
    ''' </summary>
    Private mabpcu As String
    ''' <summary>
    ''' Before and after texts for the tbl_nhatky log. An add logs an empty before text, a delete
    ''' logs an empty after text, and an edit takes its before text from cmdSua_Click.
    ''' </summary>
    Private strcapnhatcu, strcapnhatmoi As String
    ''' <summary>
    ''' Doubles every single quote so a value can sit inside a quoted SQL literal; for example
    ''' O'Hara becomes O''Hara.
    ''' </summary>
    Private Function SqlText(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function
    ''' <summary>
    ''' Font settings apply only when ts_fontName is non-empty, while focus colours and button
    ''' layout are always applied. The buttons are packed left to right by setting each Left to the
    ''' previous button's Left plus Width.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont

            lblMaNV.AppearanceItemCaption.Font = ts_myFont
            lblHoten.AppearanceItemCaption.Font = ts_myFont
            lblNS.AppearanceItemCaption.Font = ts_myFont
            lblGT.AppearanceItemCaption.Font = ts_myFont
            lblDiaChi.AppearanceItemCaption.Font = ts_myFont
            lblDienThoai.AppearanceItemCaption.Font = ts_myFont
            lblTaiKhoan.AppearanceItemCaption.Font = ts_myFont
            lblMatKhau.AppearanceItemCaption.Font = ts_myFont

            txtMaNV.Font = ts_myFont
            txtHoTen.Font = ts_myFont
            txtNS.Font = ts_myFont
            cobGT.Font = ts_myFont
            cobGT.Properties.AppearanceDropDown.Font = ts_myFont
            cobGT.Properties.AppearanceFocused.Font = ts_myFont
            cobGT.Properties.AppearanceDisabled.Font = ts_myFont
            txtDiaChi.Font = ts_myFont
            txtDienThoai.Font = ts_myFont
            txtTaiKhoan.Font = ts_myFont
            txtMatKhau.Font = ts_myFont
            chkHoatDong.Font = ts_myFont
            chkMd.Font = ts_myFont

            cmdMoi.Font = ts_myFont
            cmdLuu.Font = ts_myFont
            cmdBoQua.Font = ts_myFont
            cmdXoa.Font = ts_myFont
            cmdSua.Font = ts_myFont
            cmdChon.Font = ts_myFont
            cmdInDS.Font = ts_myFont
            cmdDongLai.Font = ts_myFont
        End If
        ' Focus colours come from the globals ts_colorGrid and ts_colorText and are set even when
        ' no custom font is configured.
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        txtMaNV.Properties.AppearanceFocused.BackColor = ts_colorText
        txtHoTen.Properties.AppearanceFocused.BackColor = ts_colorText
        txtNS.Properties.AppearanceFocused.BackColor = ts_colorText
        cobGT.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDiaChi.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDienThoai.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTaiKhoan.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMatKhau.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMaBP.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTenBP.Properties.AppearanceFocused.BackColor = ts_colorText
        chkHoatDong.Properties.AppearanceFocused.BackColor = ts_colorText
        chkMd.Properties.AppearanceFocused.BackColor = ts_colorText
        ' Chaining example: if cmdMoi sits at Left 10 with Width 75, cmdLuu lands at 85 and
        ' cmdBoQua at 160, and so on along the row.
        cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
        cmdBoQua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoQua.Left + cmdBoQua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width
        ' A non-empty bienchon means the form was opened to pick an employee. In that case cmdChon
        ' is shown inside the chain and the print and close buttons shift one slot to the right;
        ' otherwise cmdChon is hidden and skipped.
        If bienchon <> "" Then
            cmdChon.Visible = True
            cmdChon.Left = cmdSua.Left + cmdSua.Width
            cmdInDS.Left = cmdChon.Left + cmdChon.Width
            cmdDongLai.Left = cmdInDS.Left + cmdInDS.Width
        Else
            cmdChon.Visible = False
            cmdInDS.Left = cmdSua.Left + cmdSua.Width
            cmdDongLai.Left = cmdInDS.Left + cmdInDS.Width
        End If
    End Sub
    ''' <summary>
    ''' Locks or unlocks every editor together; txtTenBP is not toggled here. While the fields are
    ''' editable the grid's auto filter row is hidden, and it returns when the fields lock. Changing
    ''' a filter clears the fields through GridView1_ColumnFilterChanged.
    ''' </summary>
    Private Sub MoText(ByVal gt As Boolean)
        txtMaNV.Enabled = gt
        txtHoTen.Enabled = gt
        txtNS.Enabled = gt
        cobGT.Enabled = gt
        txtDiaChi.Enabled = gt
        txtDienThoai.Enabled = gt
        txtTaiKhoan.Enabled = gt
        txtMatKhau.Enabled = gt
        txtMaBP.Enabled = gt
        chkHoatDong.Enabled = gt
        chkMd.Enabled = gt
        If gt = True Then
            GridView1.OptionsView.ShowAutoFilterRow = False
        Else
            GridView1.OptionsView.ShowAutoFilterRow = True
        End If
    End Sub
    ''' <summary>
    ''' Blanks every field and unchecks both boxes. Clearing txtMaBP also raises
    ''' txtMaBP_TextChanged, which blanks txtTenBP a second time.
    ''' </summary>
    Private Sub XoaText()
        txtMaNV.Text = ""
        txtHoTen.Text = ""
        txtNS.Text = ""
        cobGT.Text = ""
        txtDiaChi.Text = ""
        txtDienThoai.Text = ""
        txtTaiKhoan.Text = ""
        txtMatKhau.Text = ""
        txtMaBP.Text = ""
        txtTenBP.Text = ""
        chkHoatDong.Checked = False
        chkMd.Checked = False
    End Sub
    ''' <summary>
    ''' The flags map in order to Moi, Luu, BoQua, Xoa and Sua. The form uses three patterns:
    ''' (T,F,F,T,T) when browsing with a row shown, (T,F,F,F,F) when no row is shown, and
    ''' (F,T,T,F,F) while editing. Other handlers read cmdMoi.Enabled and cmdLuu.Enabled as "not
    ''' editing" and "editing".
    ''' </summary>
    Private Sub MoButton(ByVal m As Boolean, ByVal l As Boolean, ByVal bq As Boolean, ByVal x As Boolean, ByVal s As Boolean)
        cmdMoi.Enabled = m
        cmdLuu.Enabled = l
        cmdBoQua.Enabled = bq
        cmdXoa.Enabled = x
        cmdSua.Enabled = s
    End Sub
    ''' <summary>
    ''' Returns True at the first empty required field, after showing a message and focusing that
    ''' field where possible, so only one problem is reported per click. txtDienThoai is not
    ''' checked, so a phone number may be left empty.
    ''' </summary>
    Private Function TextRong() As Boolean
        ' txtMaNV gets no focus call here; during an edit it is disabled.
        If txtMaNV.Text = "" Then
            MsgBox("Chưa có mã nhân viên")
            Return True
        End If
        If txtHoTen.Text = "" Then
            MsgBox("Chưa có họ tên nhân viên")
            txtHoTen.Focus()
            Return True
        End If
        If txtNS.Text = "" Then
            MsgBox("Chưa có năm sinh")
            txtNS.Focus()
            Return True
        End If
        If cobGT.Text = "" Then
            MsgBox("Chưa có giới tính")
            cobGT.Focus()
            Return True
        End If
        If txtDiaChi.Text = "" Then
            MsgBox("Chưa có địa chỉ")
            txtDiaChi.Focus()
            Return True
        End If
        If txtTaiKhoan.Text = "" Then
            MsgBox("Chưa có tài khoản")
            txtTaiKhoan.Focus()
            Return True
        End If
        If txtMatKhau.Text = "" Then
            MsgBox("Chưa có mật khẩu")
            txtMatKhau.Focus()
            Return True
        End If
        If txtMaBP.Text = "" Then
            MsgBox("Chưa có bộ phận")
            txtMaBP.Focus()
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Re-queries the whole list, rebinds the grid, sets the column filters, refocuses row indext
    ''' and copies that row into the fields. A splash form stays up during the query, and DoEvents
    ''' lets it paint before the blocking Fill call.
    ''' </summary>
    Private Sub LoadNhanVien()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim ts_dl As New ClsDuLieu
        Dim ts_sort, ts_sql As String
        ' An unrecognised ts_kieusort leaves ts_sort empty, so ORDER BY nv.stt uses SQL Server's
        ' default ascending order.
        Select Case ts_kieusort
            Case "Tăng dần"
                ts_sort = "ASC"
            Case "Giảm dần"
                ts_sort = "DESC"
            Case Else
                ts_sort = ""
        End Select
        ' The aliases become the grid column captions and are also the keys that GetRowCellValue
        ' reads, so renaming one requires renaming it everywhere. Their order fixes the column
        ' indexes used below. Because the filter uses OR, a row is left out only when its account
        ' is admin and its name is administrator together.
        ts_sql = "SELECT nv.manv AS [Mã NV], nv.hoten AS [Họ tên], nv.ns AS [Năm sinh], " & _
                            "nv.gt AS [Giới tính], nv.diachi AS [Địa chỉ], nv.dienthoai AS [Điện thoại]," & _
                            "nv.taikhoan AS [Tài khoản], nv.matkhau AS [Mật khẩu], bp.mabp as [Mã BP], " & _
                            "bp.tenbp as [Tên bộ phận], nv.hoatdong as [Hoạt động], nv.md as [Mặc định] " & _
                "FROM dbo.tbl_nhanvien AS nv " & _
                "INNER JOIN dbo.tbl_bophan AS bp ON nv.mabp = bp.mabp " & _
                "where taikhoan<>N'admin' or hoten<>N'administrator' order by nv.stt " & ts_sort
        dt_adapter = New SqlClient.SqlDataAdapter(ts_sql, connectstring)
        dt_table = New DataTable("tbl_nhanvien")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ' Columns 0 through 9 filter by substring in the auto filter row. Columns 10 and 11 (Hoạt
        ' động, Mặc định) keep the grid's default condition.
        For i As Integer = 0 To 9
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        ' Index 8 is Mã BP in the SELECT order. The department name column stays visible.
        GridView1.Columns(8).Visible = False
        If GridView1.RowCount > 0 Then
            ' Example: with 4 rows and indext set to 4 before an ascending-order add, the reload
            ' returns 5 rows, 4 ≤ 4 holds, and the new last row is focused. A stale index such as
            ' 7 falls to row 0 instead.
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            ' Same row-to-field copy used by the other handlers. The password column is passed
            ' through ClsDuLieu.Decrypt before display, and taikhoans records the loaded account
            ' for the edit check.
            txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV")
            txtHoTen.Text = GridView1.GetRowCellValue(indext, "Họ tên")
            txtNS.Text = GridView1.GetRowCellValue(indext, "Năm sinh")
            cobGT.Text = GridView1.GetRowCellValue(indext, "Giới tính")
            txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
            txtTaiKhoan.Text = GridView1.GetRowCellValue(indext, "Tài khoản")
            taikhoans = txtTaiKhoan.Text
            txtMatKhau.Text = ts_dl.Decrypt(GridView1.GetRowCellValue(indext, "Mật khẩu"))
            ' The grid's department name is not copied here. Setting txtMaBP raises
            ' txtMaBP_TextChanged, and while cmdLuu is disabled that handler looks up the name and
            ' fills txtTenBP.
            txtMaBP.Text = GridView1.GetRowCellValue(indext, "Mã BP")
            ' Only a stored value equal to 1 checks the box; every other value leaves it
            ' unchecked.
            If GridView1.GetRowCellValue(indext, "Hoạt động") = 1 Then
                chkHoatDong.Checked = True
            Else
                chkHoatDong.Checked = False
            End If
            If GridView1.GetRowCellValue(indext, "Mặc định") = 1 Then
                chkMd.Checked = True
            Else
                chkMd.Checked = False
            End If
            MoButton(True, False, False, True, True)
        Else
            ' No rows: the fields are blanked and only Moi stays enabled, since there is nothing
            ' to delete or edit.
            XoaText()
            MoButton(True, False, False, False, False)
        End If
        GridView1.BestFitColumns()
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Resets pick mode so the next open of this form starts in normal mode and hides cmdChon.
    ''' </summary>
    Private Sub frmNhanVien_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        bienchon = ""
    End Sub
    ''' <summary>
    ''' While editing, Escape moves focus to the save button instead of closing the form. Outside
    ''' editing, Escape closes the form.
    ''' </summary>
    Private Sub frmNhanVien_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If cmdLuu.Enabled = True Then
                cmdLuu.Focus()
            Else
                Me.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' SetFont must run first because it reads bienchon to lay out cmdChon. The fields are then
    ''' locked before LoadNhanVien fills them. In pick mode with rows, focus goes into the auto
    ''' filter cell of the Họ tên column with its editor open, so the user can type straight away to
    ''' narrow the list.
    ''' </summary>
    Private Sub frmNhanVien_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        moi = False
        sua = False
        MoText(False)
        MoButton(True, False, False, False, False)
        LoadNhanVien()
        If bienchon <> "" Then
            If GridView1.RowCount > 0 Then
                ' The auto filter row exists at this point because MoText(False) turned it on.
                GridView1.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
                GridView1.FocusedColumn = GridView1.Columns("Họ tên")
                GridView1.ShowEditor()
            Else
                cmdMoi.Select()
            End If
        Else
            cmdMoi.Select()
        End If
        ' Clears the global pick flag that txtMaBP_Leave consults.
        cochon = False
    End Sub
    ''' <summary>
    ''' XoaText must run before NextId fills txtMaNV, otherwise the proposed code would be cleared
    ''' again. moi switches cmdLuu_Click to its insert branch.
    ''' </summary>
    Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
        MoText(True)
        XoaText()
        MoButton(False, True, True, False, False)
        Dim ts_dl As New ClsDuLieu
        ' The code is proposed when the form enters add mode. cmdLuu_Click checks it again and
        ' replaces it if it already exists.
        txtMaNV.Text = ts_dl.NextId("tbl_nhanvien", "manv", 5)
        txtMaNV.Focus()
        moi = True
        sua = False
    End Sub
    ''' <summary>
    ''' Builds "MM/dd/yyyy HH:mm:ss" with manual zero padding and a 24-hour clock. For example, day
    ''' 5, month 3, 9:07:03 in the morning gives "03/05/" followed by the year and " 09:07:03". The
    ''' month comes before the day.
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim ngay, thang, ts_string As String
        Dim bayGio As DateTime = DateTime.Now
        If bayGio.Day < 10 Then
            ngay = "0" & bayGio.Day
        Else
            ngay = bayGio.Day
        End If
        If bayGio.Month < 10 Then
            thang = "0" & bayGio.Month
        Else
            thang = bayGio.Month
        End If
        ts_string = thang & "/" & ngay & "/" & bayGio.Year
        If bayGio.Hour < 10 Then
            ts_string &= " 0" & bayGio.Hour
        Else
            ts_string &= " " & bayGio.Hour
        End If
        If bayGio.Minute < 10 Then
            ts_string &= ":0" & bayGio.Minute
        Else
            ts_string &= ":" & bayGio.Minute
        End If
        If bayGio.Second < 10 Then
            ts_string &= ":0" & bayGio.Second
        Else
            ts_string &= ":" & bayGio.Second
        End If
        Return ts_string
    End Function
    ''' <summary>
    ''' Validates the fields, then runs either the add or the edit branch. Every failed check exits
    ''' early with the fields still open, so the user can correct them and click again. On success
    ''' the list reloads, a log row is written and the form returns to browsing.
    ''' </summary>
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        If TextRong() = True Then Exit Sub
        Dim ts_dl As New ClsDuLieu
        Dim ts_sql, ts_matkhau As String
        Dim ts_kt As SqlClient.SqlDataReader
        Dim hd, md As Integer
        ' The password is encrypted once here and is used by both the insert and the update.
        ts_matkhau = ts_dl.Encrypt(txtMatKhau.Text)
        If chkHoatDong.Checked = True Then hd = 1 Else hd = 0
        If chkMd.Checked = True Then md = 1 Else md = 0
        ' The after text records the department name and the checkbox states as True/False, but
        ' not the password.
        strcapnhatmoi = "Mã NV: " & txtMaNV.Text & _
                    "; họ tên: " & txtHoTen.Text & _
                    "; năm sinh: " & txtNS.EditValue & _
                    "; giới tính: " & cobGT.Text & _
                    "; địa chỉ: " & txtDiaChi.Text & _
                    "; điện thoại: " & txtDienThoai.Text & _
                    "; tài khoản: " & txtTaiKhoan.Text & _
                    "; Bộ phận: " & txtTenBP.Text & _
                    "; Hoạt động: " & chkHoatDong.Checked & _
                    "; Mặc đinh: " & chkMd.Checked
        ' The add branch runs three checks in order, each of which can stop the save: the code is
        ' already used, the account is already used, or another employee already holds the default
        ' flag.
        If moi = True Then
            ts_sql = "select manv from tbl_nhanvien where manv=N'" & SqlText(txtMaNV.Text) & "'"
            ts_kt = ts_dl.ExeCuteReader(ts_sql)
            ' On a duplicate code a fresh code is proposed right away, so clicking Luu again can
            ' succeed without any typing.
            If ts_kt.Read = True Then
                MsgBox("Nhân viên trùng mã số")
                txtMaNV.Text = ts_dl.NextId("tbl_nhanvien", "manv", 5)
                ts_kt.Close()
                Exit Sub
            End If
            ts_kt.Close()

            ts_sql = "select manv from tbl_nhanvien where taikhoan=N'" & SqlText(txtTaiKhoan.Text) & "'"
            Dim ts_kt2 As SqlClient.SqlDataReader
            ts_kt2 = ts_dl.ExeCuteReader(ts_sql)
            If ts_kt2.Read = True Then
                MsgBox("Tài khoản nhân viên đã tồn tại")
                ts_kt2.Close()
                txtTaiKhoan.Focus()
                Exit Sub
            End If
            ts_kt2.Close()
            ' At most one employee may carry md = 1. On an add, any existing md = 1 row blocks the
            ' save.
            If md = 1 Then
                ts_sql = "select manv from tbl_nhanvien where md=1"
                Dim ts_kt3 As SqlClient.SqlDataReader
                ts_kt3 = ts_dl.ExeCuteReader(ts_sql)
                If ts_kt3.Read = True Then
                    ts_kt3.Close()
                    MsgBox("Trong danh mục nhân viên có mặc định rồi, không thể mặc định cùng lúc 2 nhân viên")
                    chkMd.Focus()
                    Exit Sub
                End If
                ts_kt3.Close()
            End If
            ' A positional insert with no column list, so the values must follow the table's
            ' column order: manv, hoten, ns, gt, diachi, dienthoai, taikhoan, matkhau, mabp,
            ' hoatdong, md. Val turns the year text into a number, and text that does not start
            ' with digits becomes 0.
            ts_sql = "insert into tbl_nhanvien values(N'" & SqlText(txtMaNV.Text) & "',N'" & SqlText(txtHoTen.Text) & "'," & _
                     Val(txtNS.EditValue) & ",N'" & SqlText(cobGT.Text) & "',N'" & SqlText(txtDiaChi.Text) & _
                     "',N'" & SqlText(txtDienThoai.Text) & "',N'" & SqlText(txtTaiKhoan.Text) & _
                     "',N'" & SqlText(ts_matkhau) & "',N'" & SqlText(txtMaBP.Text) & "'," & hd & "," & md & ")"
            ts_dl.ExeCuteNonquery(ts_sql)
            ' Chooses the row to focus after the reload. Descending order uses row 0. Otherwise
            ' the current RowCount is used, which is the index of the last row once the list holds
            ' one more row.
            If ts_kieusort = "Giảm dần" Then indext = 0 Else indext = GridView1.RowCount
            strcapnhatcu = ""
            ' Positional log row: time text, the signed-in user from the global taikhoan (not this
            ' form's taikhoans), the action text, the before text and the after text.
            ts_sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & _
                                                        SqlText(taikhoan) & "',N'Thêm mới nhân viên',N'" & _
                                                        SqlText(strcapnhatcu) & "',N'" & _
                                                        SqlText(strcapnhatmoi) & "')"
            ts_dl.ExeCuteNonquery(ts_sql)
            LoadNhanVien()
            ' After the reload the fields show row indext, so taikhoans is synced to the account
            ' now displayed.
            taikhoans = txtTaiKhoan.Text
            MsgBox("Lưu thành công")
            MoText(False)
            MoButton(True, False, False, True, True)
            moi = False
            cmdMoi.Focus()
        End If

        ' Example: the loaded account is "an". Keeping "an" makes the query ask for taikhoan =
        ' 'an' and taikhoan <> 'an', which returns no row, so the save passes. Changing it to an
        ' account another employee owns returns that row and blocks the save.
        If sua = True Then
            ts_sql = "select manv from tbl_nhanvien where taikhoan=N'" & SqlText(txtTaiKhoan.Text) & "' and taikhoan<>N'" & SqlText(taikhoans) & "'"
            Dim ts_kt2 As SqlClient.SqlDataReader
            ts_kt2 = ts_dl.ExeCuteReader(ts_sql)
            If ts_kt2.Read = True Then
                MsgBox("Tài khoản nhân viên đã tồn tại")
                ts_kt2.Close()
                txtTaiKhoan.Focus()
                Exit Sub
            End If
            ts_kt2.Close()
            ' Unlike the add branch, this check skips the employee being edited, so re-saving the
            ' current default employee is allowed.
            If md = 1 Then
                ts_sql = "select manv from tbl_nhanvien where manv<>N'" & SqlText(txtMaNV.Text) & "' and md=1"
                Dim ts_kt3 As SqlClient.SqlDataReader
                ts_kt3 = ts_dl.ExeCuteReader(ts_sql)
                If ts_kt3.Read = True Then
                    ts_kt3.Close()
                    MsgBox("Trong danh mục nhân viên có mặc định rồi, không thể mặc định cùng lúc 2 nhân viên")
                    chkMd.Focus()
                    Exit Sub
                End If
                ts_kt3.Close()
            End If
            ' The update is keyed by manv and never changes it; cmdSua_Click disabled txtMaNV so
            ' the key cannot change during an edit.
            ts_sql = "update tbl_nhanvien set hoten=N'" & SqlText(txtHoTen.Text) & "',ns=" & Val(txtNS.EditValue) & ",gt=N'" & SqlText(cobGT.Text) & _
                "',diachi=N'" & SqlText(txtDiaChi.Text) & "',dienthoai=N'" & SqlText(txtDienThoai.Text) & "',taikhoan=N'" & SqlText(txtTaiKhoan.Text) & "',matkhau=N'" & SqlText(ts_matkhau) & _
                "',mabp=N'" & SqlText(txtMaBP.Text) & "', hoatdong=" & hd & ", md=" & md & " where manv=N'" & SqlText(txtMaNV.Text) & "'"
            ts_dl.ExeCuteNonquery(ts_sql)
            strcapnhatmoi = "Mã NV: " & txtMaNV.Text & _
                    "; họ tên: " & txtHoTen.Text & _
                    "; năm sinh: " & txtNS.EditValue & _
                    "; giới tính: " & cobGT.Text & _
                    "; địa chỉ: " & txtDiaChi.Text & _
                    "; điện thoại: " & txtDienThoai.Text & _
                    "; tài khoản: " & txtTaiKhoan.Text & _
                    "; Bộ phận: " & txtTenBP.Text & _
                    "; Hoạt động: " & chkHoatDong.Checked & _
                    "; Mặc đinh: " & chkMd.Checked
            ' Logs strcapnhatcu, which cmdSua_Click captured from the fields before any typing
            ' started.
            ts_sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & _
                                                        SqlText(taikhoan) & "',N'Chập nhật nhân viên',N'" & _
                                                        SqlText(strcapnhatcu) & "',N'" & _
                                                        SqlText(strcapnhatmoi) & "')"
            ts_dl.ExeCuteNonquery(ts_sql)
            ' indext is left unchanged, so the reload refocuses the same position. That is the
            ' edited employee unless the sort order moved it.
            LoadNhanVien()
            MsgBox("Sửa thành công")
            taikhoans = txtTaiKhoan.Text
            MoText(False)
            MoButton(True, False, False, True, True)
            sua = False
            cmdMoi.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Discards the typed values by re-reading the row at indext, without touching the database.
    ''' Cancelling an add falls back to row 0 when indext is negative, and clears the fields when
    ''' the grid is empty. Both branches relock the fields and restore browse buttons.
    ''' </summary>
    Private Sub cmdBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoQua.Click
        MoText(False)
        Dim ts_dl As New ClsDuLieu
        If moi = True Then
            If GridView1.RowCount > 0 Then
                ' indext starts at 0 and LoadNhanVien keeps it in range whenever rows exist, so
                ' the negative-index branch is a fallback.
                If indext >= 0 Then
                    txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV")
                    txtHoTen.Text = GridView1.GetRowCellValue(indext, "Họ tên")
                    txtNS.Text = GridView1.GetRowCellValue(indext, "Năm sinh")
                    cobGT.Text = GridView1.GetRowCellValue(indext, "Giới tính")
                    txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                    txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
                    txtTaiKhoan.Text = GridView1.GetRowCellValue(indext, "Tài khoản")
                    taikhoans = txtTaiKhoan.Text
                    txtMatKhau.Text = ts_dl.Decrypt(GridView1.GetRowCellValue(indext, "Mật khẩu"))
                    txtMaBP.Text = GridView1.GetRowCellValue(indext, "Mã BP")
                    If GridView1.GetRowCellValue(indext, "Hoạt động") = 1 Then
                        chkHoatDong.Checked = True
                    Else
                        chkHoatDong.Checked = False
                    End If
                    If GridView1.GetRowCellValue(indext, "Mặc định") = 1 Then
                        chkMd.Checked = True
                    Else
                        chkMd.Checked = False
                    End If
                    MoButton(True, False, False, True, True)
                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV")
                    txtHoTen.Text = GridView1.GetRowCellValue(indext, "Họ tên")
                    txtNS.Text = GridView1.GetRowCellValue(indext, "Năm sinh")
                    cobGT.Text = GridView1.GetRowCellValue(indext, "Giới tính")
                    txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                    txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
                    txtTaiKhoan.Text = GridView1.GetRowCellValue(indext, "Tài khoản")
                    taikhoans = txtTaiKhoan.Text
                    txtMatKhau.Text = ts_dl.Decrypt(GridView1.GetRowCellValue(indext, "Mật khẩu"))
                    txtMaBP.Text = GridView1.GetRowCellValue(indext, "Mã BP")
                    If GridView1.GetRowCellValue(indext, "Hoạt động") = 1 Then
                        chkHoatDong.Checked = True
                    Else
                        chkHoatDong.Checked = False
                    End If
                    If GridView1.GetRowCellValue(indext, "Mặc định") = 1 Then
                        chkMd.Checked = True
                    Else
                        chkMd.Checked = False
                    End If
                    MoButton(True, False, False, True, True)
                End If
            Else
                XoaText()
                MoButton(True, False, False, False, False)
            End If
            moi = False
        Else
            ' Cancelling an edit re-reads row indext, which restores the values shown before
            ' cmdSua_Click was pressed.
            txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV")
            txtHoTen.Text = GridView1.GetRowCellValue(indext, "Họ tên")
            txtNS.Text = GridView1.GetRowCellValue(indext, "Năm sinh")
            cobGT.Text = GridView1.GetRowCellValue(indext, "Giới tính")
            txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
            txtTaiKhoan.Text = GridView1.GetRowCellValue(indext, "Tài khoản")
            taikhoans = txtTaiKhoan.Text
            txtMatKhau.Text = ts_dl.Decrypt(GridView1.GetRowCellValue(indext, "Mật khẩu"))
            txtMaBP.Text = GridView1.GetRowCellValue(indext, "Mã BP")
            If GridView1.GetRowCellValue(indext, "Hoạt động") = 1 Then
                chkHoatDong.Checked = True
            Else
                chkHoatDong.Checked = False
            End If
            If GridView1.GetRowCellValue(indext, "Mặc định") = 1 Then
                chkMd.Checked = True
            Else
                chkMd.Checked = False
            End If
            MoButton(True, False, False, True, True)
            sua = False
        End If
    End Sub
    ''' <summary>
    ''' Deletes the employee shown in the fields. It first refuses when no employee is shown
    ''' (loading row 0 instead), then refuses when the code is referenced in the listed tables, and
    ''' only then asks for confirmation, writes the log row and deletes.
    ''' </summary>
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        Dim ts_dl As New ClsDuLieu
        Dim ts_sql As String
        Dim ts_kt As SqlClient.SqlDataReader
        If txtMaNV.Text = "" Then
            MsgBox("Chưa chọn nhân viên")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV")
                txtHoTen.Text = GridView1.GetRowCellValue(indext, "Họ tên")
                txtNS.Text = GridView1.GetRowCellValue(indext, "Năm sinh")
                cobGT.Text = GridView1.GetRowCellValue(indext, "Giới tính")
                txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
                txtTaiKhoan.Text = GridView1.GetRowCellValue(indext, "Tài khoản")
                taikhoans = txtTaiKhoan.Text
                txtMatKhau.Text = ts_dl.Decrypt(GridView1.GetRowCellValue(indext, "Mật khẩu"))
                txtMaBP.Text = GridView1.GetRowCellValue(indext, "Mã BP")
                If GridView1.GetRowCellValue(indext, "Hoạt động") = 1 Then
                    chkHoatDong.Checked = True
                Else
                    chkHoatDong.Checked = False
                End If
                If GridView1.GetRowCellValue(indext, "Mặc định") = 1 Then
                    chkMd.Checked = True
                Else
                    chkMd.Checked = False
                End If
                MoButton(True, False, False, True, True)
            End If
            Exit Sub
        End If
        ' Returns the employee code when it appears as manv in any of the listed tables, or as
        ' manvsell in tbl_phieuxuat or tbl_phieunhap. A single row is enough to refuse the delete.
        ts_sql = "select manv from tbl_nhanvien as nv where manv in (select manv from tbl_hoadonnhap where manv=N'" & SqlText(txtMaNV.Text) & "') " & _
            "or manv in (select manv from tbl_phieunhap  where manv=N'" & SqlText(txtMaNV.Text) & "') " & _
            "or manv in (select manv from tbl_hoadonxuat where manv=N'" & SqlText(txtMaNV.Text) & "') " & _
            "or manv in (select manv from tbl_phieuxuat where manv=N'" & SqlText(txtMaNV.Text) & "') " & _
            "or manv in (select manv from tbl_phieuthu where manv=N'" & SqlText(txtMaNV.Text) & "') " & _
            "or manv in (select manv from tbl_phieuchi where manv=N'" & SqlText(txtMaNV.Text) & "') " & _
            "or manv in (select manv from tbl_quyen where manv=N'" & SqlText(txtMaNV.Text) & "') " & _
            "or manv in (select manv from tbl_hoadondientu where manv=N'" & SqlText(txtMaNV.Text) & "') " & _
            "or manv in (select manvsell from tbl_phieuxuat where manvsell=N'" & SqlText(txtMaNV.Text) & "') " & _
            "or manv in (select manvsell from tbl_phieunhap where manvsell=N'" & SqlText(txtMaNV.Text) & "')"
        ts_kt = ts_dl.ExeCuteReader(ts_sql)
        If ts_kt.Read = True Then
            MsgBox("Nhân viên đã sử dụng trong các trường hợp sau: Hoá đơn nhập, phiếu nhập, " & _
                   "hoá đơn xuất, phiếu xuất, phiếu thu, phiếu chi, không thể xóa")
            ts_kt.Close()
            Exit Sub
        End If
        ts_kt.Close()
        ' Only a Yes answer continues; No leaves the database and the fields unchanged.
        If MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa nhân viên này không?", MsgBoxStyle.YesNo) Then
            strcapnhatcu = "Mã NV: " & txtMaNV.Text & _
                    "; họ tên: " & txtHoTen.Text & _
                    "; năm sinh: " & txtNS.EditValue & _
                    "; giới tính: " & cobGT.Text & _
                    "; địa chỉ: " & txtDiaChi.Text & _
                    "; điện thoại: " & txtDienThoai.Text & _
                    "; tài khoản: " & txtTaiKhoan.Text & _
                    "; Bộ phận: " & txtTenBP.Text & _
                    "; Hoạt động: " & chkHoatDong.Checked & _
                    "; Mặc đinh: " & chkMd.Checked
            strcapnhatmoi = ""
            ts_sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & _
                                                        SqlText(taikhoan) & "',N'Xoá nhân viên',N'" & _
                                                        SqlText(strcapnhatcu) & "',N'" & _
                                                        SqlText(strcapnhatmoi) & "')"
            ' The log row is written before the delete runs, while the employee still exists.
            ts_dl.ExeCuteNonquery(ts_sql)
            ts_sql = "delete from tbl_nhanvien where manv=N'" & SqlText(txtMaNV.Text) & "'"
            ts_dl.ExeCuteNonquery(ts_sql)
            ' The row is removed from the bound view locally instead of calling LoadNhanVien, so
            ' the rows keep their positions apart from the removed one.
            GridView1.DeleteRow(indext)
            GridView1.UpdateCurrentRow()
            If GridView1.RowCount > 0 Then
                ' Example: with 5 rows, deleting index 4 leaves 4 rows, and 4 ≥ 4 steps indext
                ' back to 3. Deleting index 2 keeps indext at 2, which now shows the following
                ' employee.
                If indext >= GridView1.RowCount Then indext = indext - 1
                txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV")
                txtHoTen.Text = GridView1.GetRowCellValue(indext, "Họ tên")
                txtNS.Text = GridView1.GetRowCellValue(indext, "Năm sinh")
                cobGT.Text = GridView1.GetRowCellValue(indext, "Giới tính")
                txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
                txtTaiKhoan.Text = GridView1.GetRowCellValue(indext, "Tài khoản")
                taikhoans = txtTaiKhoan.Text
                txtMatKhau.Text = ts_dl.Decrypt(GridView1.GetRowCellValue(indext, "Mật khẩu"))
                txtMaBP.Text = GridView1.GetRowCellValue(indext, "Mã BP")
                If GridView1.GetRowCellValue(indext, "Hoạt động") = 1 Then
                    chkHoatDong.Checked = True
                Else
                    chkHoatDong.Checked = False
                End If
                If GridView1.GetRowCellValue(indext, "Mặc định") = 1 Then
                    chkMd.Checked = True
                Else
                    chkMd.Checked = False
                End If
                MoButton(True, False, False, True, True)
            Else
                XoaText()
                MoButton(True, False, False, False, False)
            End If
            cmdMoi.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Uses the same empty-field guard as cmdXoa_Click. It then snapshots the current fields as the
    ''' before text and opens every field except txtMaNV, which the update uses as its key.
    ''' </summary>
    Private Sub cmdSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSua.Click
        Dim ts_dl As New ClsDuLieu
        If txtMaNV.Text = "" Then
            MsgBox("Chưa chọn nhân viên")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV")
                txtHoTen.Text = GridView1.GetRowCellValue(indext, "Họ tên")
                txtNS.Text = GridView1.GetRowCellValue(indext, "Năm sinh")
                cobGT.Text = GridView1.GetRowCellValue(indext, "Giới tính")
                txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
                txtTaiKhoan.Text = GridView1.GetRowCellValue(indext, "Tài khoản")
                taikhoans = txtTaiKhoan.Text
                txtMatKhau.Text = ts_dl.Decrypt(GridView1.GetRowCellValue(indext, "Mật khẩu"))
                txtMaBP.Text = GridView1.GetRowCellValue(indext, "Mã BP")
                If GridView1.GetRowCellValue(indext, "Hoạt động") = 1 Then
                    chkHoatDong.Checked = True
                Else
                    chkHoatDong.Checked = False
                End If
                If GridView1.GetRowCellValue(indext, "Mặc định") = 1 Then
                    chkMd.Checked = True
                Else
                    chkMd.Checked = False
                End If
                MoButton(True, False, False, True, True)
            End If
            Exit Sub
        End If
        strcapnhatcu = "Mã NV: " & txtMaNV.Text & _
                    "; họ tên: " & txtHoTen.Text & _
                    "; năm sinh: " & txtNS.EditValue & _
                    "; giới tính: " & cobGT.Text & _
                    "; địa chỉ: " & txtDiaChi.Text & _
                    "; điện thoại: " & txtDienThoai.Text & _
                    "; tài khoản: " & txtTaiKhoan.Text & _
                    "; Bộ phận: " & txtTenBP.Text & _
                    "; Hoạt động: " & chkHoatDong.Checked & _
                    "; Mặc định: " & chkMd.Checked
        MoText(True)
        txtMaNV.Enabled = False
        MoButton(False, True, True, False, False)
        txtHoTen.Focus()
        moi = False
        sua = True
    End Sub
    ''' <summary>
    ''' A filter change may leave indext pointing at another row. Clearing the fields and enabling
    ''' only Moi forces the user to pick a row again before Xoa or Sua.
    ''' </summary>
    Private Sub GridView1_ColumnFilterChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView1.ColumnFilterChanged
        MoButton(True, False, False, False, False)
        XoaText()
    End Sub
    ''' <summary>
    ''' Data rows get a 1-based number, so row handle 0 shows "1". Negative handles such as the auto
    ''' filter row keep their default indicator.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim ts_vt As Integer = e.RowHandle
        If ts_vt >= 0 Then
            ts_vt = ts_vt + 1
            e.Info.DisplayText = ts_vt.ToString
        End If
    End Sub
    ''' <summary>
    ''' Enter in the grid picks the focused employee only in pick mode; otherwise it does nothing
    ''' here.
    ''' </summary>
    Private Sub gv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If bienchon <> "" Then
                cmdChon_Click(sender, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' After keyboard navigation, copies the newly focused row into the fields. This happens only
    ''' while browsing, so moving around the grid during an edit cannot overwrite typed values. The
    ''' auto filter row has a negative handle and is skipped.
    ''' </summary>
    Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            Dim ts_dl As New ClsDuLieu
            indext = GridView1.FocusedRowHandle
            txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV")
            txtHoTen.Text = GridView1.GetRowCellValue(indext, "Họ tên")
            txtNS.Text = GridView1.GetRowCellValue(indext, "Năm sinh")
            cobGT.Text = GridView1.GetRowCellValue(indext, "Giới tính")
            txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
            txtTaiKhoan.Text = GridView1.GetRowCellValue(indext, "Tài khoản")
            taikhoans = txtTaiKhoan.Text
            txtMatKhau.Text = ts_dl.Decrypt(GridView1.GetRowCellValue(indext, "Mật khẩu"))
            txtMaBP.Text = GridView1.GetRowCellValue(indext, "Mã BP")
            If GridView1.GetRowCellValue(indext, "Hoạt động") = 1 Then
                chkHoatDong.Checked = True
            Else
                chkHoatDong.Checked = False
            End If
            If GridView1.GetRowCellValue(indext, "Mặc định") = 1 Then
                chkMd.Checked = True
            Else
                chkMd.Checked = False
            End If
            MoButton(True, False, False, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Same copy as the KeyUp handler, triggered by a mouse click on a row.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            Dim ts_dl As New ClsDuLieu
            indext = GridView1.FocusedRowHandle
            txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV")
            txtHoTen.Text = GridView1.GetRowCellValue(indext, "Họ tên")
            txtNS.Text = GridView1.GetRowCellValue(indext, "Năm sinh")
            cobGT.Text = GridView1.GetRowCellValue(indext, "Giới tính")
            txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
            txtTaiKhoan.Text = GridView1.GetRowCellValue(indext, "Tài khoản")
            taikhoans = txtTaiKhoan.Text
            txtMatKhau.Text = ts_dl.Decrypt(GridView1.GetRowCellValue(indext, "Mật khẩu"))
            txtMaBP.Text = GridView1.GetRowCellValue(indext, "Mã BP")
            If GridView1.GetRowCellValue(indext, "Hoạt động") = 1 Then
                chkHoatDong.Checked = True
            Else
                chkHoatDong.Checked = False
            End If
            If GridView1.GetRowCellValue(indext, "Mặc định") = 1 Then
                chkMd.Checked = True
            Else
                chkMd.Checked = False
            End If
            MoButton(True, False, False, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter walks forward through the fields (MaNV, HoTen, NS, GT, DiaChi, DienThoai, TaiKhoan,
    ''' MatKhau, MaBP, then Luu). Left with the caret at position 0 steps back one field.
    ''' </summary>
    Private Sub txtMaNV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaNV.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtHoTen.Focus()
        End If
    End Sub
    Private Sub txtHoTen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHoTen.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNS.Focus()
        ElseIf e.KeyCode = Keys.Left And txtHoTen.SelectionStart <= 0 Then
            txtMaNV.Select()
        End If
    End Sub
    ''' <summary>
    ''' Flags any key outside the top-row and numpad digit ranges so that the following KeyPress
    ''' swallows its character; Backspace and Delete are never flagged. Example: Keys.A (65) lies
    ''' between D9 (57) and NumPad0 (96), so it is flagged, while D5 (53) is not. The flag is reset
    ''' on every key.
    ''' </summary>
    Private Sub txtNS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNS.KeyDown
        number = False
        If e.KeyCode = Keys.Enter Then
            cobGT.Focus()
        ElseIf e.KeyCode = Keys.Left Then
            If txtNS.SelectionStart <= 0 Then
                txtHoTen.Focus()
            End If
        ElseIf e.KeyCode <> Keys.Back And e.KeyCode <> Keys.Delete Then
            If e.KeyCode < Keys.D0 Then
                number = True
            ElseIf e.KeyCode > Keys.D9 And e.KeyCode < Keys.NumPad0 Then
                number = True
            ElseIf e.KeyCode > Keys.NumPad9 Then
                number = True
            End If
        End If
    End Sub
    Private Sub cobGT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobGT.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDiaChi.Focus()
        ElseIf e.KeyCode = Keys.Left And cobGT.SelectionStart <= 0 Then
            txtNS.Select()
        End If
    End Sub
    Private Sub txtDiaChi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDiaChi.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDienThoai.Focus()
        ElseIf e.KeyCode = Keys.Left And txtDiaChi.SelectionStart <= 0 Then
            cobGT.Select()
        End If
    End Sub
    Private Sub txtDienThoai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDienThoai.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtTaiKhoan.Focus()
        ElseIf e.KeyCode = Keys.Left And txtDienThoai.SelectionStart <= 0 Then
            txtDiaChi.Select()
        End If
    End Sub
    Private Sub txtTaiKhoan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTaiKhoan.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMatKhau.Focus()
        ElseIf e.KeyCode = Keys.Left And txtTaiKhoan.SelectionStart <= 0 Then
            txtDienThoai.Select()
        End If
    End Sub
    Private Sub txtMatKhau_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMatKhau.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMaBP.Focus()
        ElseIf e.KeyCode = Keys.Left And txtMatKhau.SelectionStart <= 0 Then
            txtTaiKhoan.Select()
        End If
    End Sub
    ''' <summary>
    ''' Resets the pick flag and records the department code before the user reaches txtMaBP.
    ''' txtMaBP_Leave can then tell whether the code was changed.
    ''' </summary>
    Private Sub txtMatKhau_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMatKhau.Enter
        cochon = False
        mabpcu = txtMaBP.Text
    End Sub

    ''' <summary>
    ''' Enter on an empty code opens frmBophan as a modal dialog and copies back the globals
    ''' maloaichon and tenloaichon afterwards. Focus then moves to Luu, and a typed code is
    ''' validated by txtMaBP_Leave when focus leaves.
    ''' </summary>
    Private Sub txtMaBP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaBP.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtMaBP.Text = "" Then
                bienchonloai = "nhanvien"
                Dim frm As New frmBophan
                frm.StartPosition = FormStartPosition.CenterScreen
                frm.ShowDialog()
                txtMaBP.Text = maloaichon
                txtTenBP.Text = tenloaichon
                frm.Dispose()
            End If
            cmdLuu.Select()
        ElseIf e.KeyCode = Keys.Left And txtMaBP.SelectionStart <= 0 Then
            txtMatKhau.Select()
        End If
    End Sub
    ''' <summary>
    ''' For a non-empty code that differs from mabpcu while cochon is False, looks the code up in
    ''' tbl_bophan. A match rewrites the code as stored and fills the name. No match shows a message
    ''' and blanks the code, which also blanks the name through TextChanged. An unchanged code skips
    ''' the query.
    ''' </summary>
    Private Sub txtMaBP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaBP.Leave
        If txtMaBP.Text <> "" Then
            If txtMaBP.Text <> mabpcu Then
                If cochon = False Then
                    Dim ts_dl As New ClsDuLieu()
                    Dim ts_kt As SqlClient.SqlDataReader
                    Dim ts_sql As String
                    ts_sql = "select mabp, tenbp from tbl_bophan where mabp=N'" & SqlText(txtMaBP.Text) & "'"
                    ts_kt = ts_dl.ExeCuteReader(ts_sql)
                    If ts_kt.Read = True Then
                        txtMaBP.Text = ts_kt.GetString(0)
                        txtTenBP.Text = ts_kt.GetString(1)
                        ts_kt.Close()
                    Else
                        ts_kt.Close()
                        MsgBox("Không tìm thấy bộ phận có mã số: " & txtMaBP.Text)
                        txtMaBP.Text = ""
                    End If
                End If
            Else
                If txtMaBP.Text = "" Then
                    If cochon = False Then
                        Dim ts_dl As New ClsDuLieu()
                        Dim ts_kt As SqlClient.SqlDataReader
                        Dim ts_sql As String
                        ts_sql = "select mabp, tenbp from tbl_bophan where mabp=N'" & SqlText(txtMaBP.Text) & "'"
                        ts_kt = ts_dl.ExeCuteReader(ts_sql)
                        If ts_kt.Read = True Then
                            txtMaBP.Text = ts_kt.GetString(0)
                            txtTenBP.Text = ts_kt.GetString(1)
                            ts_kt.Close()
                        Else
                            ts_kt.Close()
                            MsgBox("Không tìm thấy bộ phận có mã số: " & txtMaBP.Text)
                            txtMaBP.Text = ""
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any text that differs from mabpcu clears it, so a later Leave looks the code up even if the
    ''' original text is typed back. Example: mabpcu "BP01", typing "BP0" clears it, and "BP01" then
    ''' differs from "". While not editing, this handler is what fills txtTenBP for rows copied from
    ''' the grid.
    ''' </summary>
    Private Sub txtMaBP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaBP.TextChanged
        If txtMaBP.Text <> mabpcu Then mabpcu = ""
        If txtMaBP.Text = "" Then
            txtTenBP.Text = ""
        Else
            ' During an edit (cmdLuu enabled) no query runs on each keystroke; validation is left
            ' to txtMaBP_Leave.
            If cmdLuu.Enabled = False Then
                Dim ts_dl As New ClsDuLieu()
                Dim ts_kt As SqlClient.SqlDataReader
                Dim ts_sql As String
                ts_sql = "select mabp, tenbp from tbl_bophan where mabp=N'" & SqlText(txtMaBP.Text) & "'"
                ts_kt = ts_dl.ExeCuteReader(ts_sql)
                If ts_kt.Read = True Then
                    txtMaBP.Text = ts_kt.GetString(0)
                    txtTenBP.Text = ts_kt.GetString(1)
                    ts_kt.Close()
                Else
                    ts_kt.Close()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Closing raises FormClosing, which resets bienchon.
    ''' </summary>
    Private Sub cmdDongLai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDongLai.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reformats the name after each key according to ts_dinhdangvb, for example ProperCase turns
    ''' "abc def" into "Abc Def". The caret position is saved and restored because assigning Text
    ''' resets it. Any other setting leaves the text as typed.
    ''' </summary>
    Private Sub txtHoten_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHoTen.KeyUp
        Select Case ts_dinhdangvb
            Case "Chữ hoa"
                Dim st As Integer = txtHoTen.SelectionStart
                txtHoTen.Text = StrConv(txtHoTen.Text, VbStrConv.Uppercase)
                txtHoTen.SelectionStart = st
            Case "Chữ thường"
                Dim st As Integer = txtHoTen.SelectionStart
                txtHoTen.Text = StrConv(txtHoTen.Text, VbStrConv.Lowercase)
                txtHoTen.SelectionStart = st
            Case "Hoa đầu từ"
                Dim st As Integer = txtHoTen.SelectionStart
                txtHoTen.Text = StrConv(txtHoTen.Text, VbStrConv.ProperCase)
                txtHoTen.SelectionStart = st
        End Select
    End Sub
    ''' <summary>
    ''' Same case handling as the name field, applied to the address.
    ''' </summary>
    Private Sub txtDiaChi_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDiaChi.KeyUp
        Select Case ts_dinhdangvb
            Case "Chữ hoa"
                Dim st As Integer = txtDiaChi.SelectionStart
                txtDiaChi.Text = StrConv(txtDiaChi.Text, VbStrConv.Uppercase)
                txtDiaChi.SelectionStart = st
            Case "Chữ thường"
                Dim st As Integer = txtDiaChi.SelectionStart
                txtDiaChi.Text = StrConv(txtDiaChi.Text, VbStrConv.Lowercase)
                txtDiaChi.SelectionStart = st
            Case "Hoa đầu từ"
                Dim st As Integer = txtDiaChi.SelectionStart
                txtDiaChi.Text = StrConv(txtDiaChi.Text, VbStrConv.ProperCase)
                txtDiaChi.SelectionStart = st
        End Select
    End Sub
    ''' <summary>
    ''' Suppresses the character of a key that txtNS_KeyDown flagged as non-digit, then clears the
    ''' flag for the next key.
    ''' </summary>
    Private Sub txtNS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNS.KeyPress
        If number = True Then
            e.Handled = True
            number = False
        End If
    End Sub
    ''' <summary>
    ''' Writes the current employee code into the calling form's txtMaNV and closes this form. Only
    ''' the two voucher pick modes are handled; any other bienchon value leaves the click without
    ''' effect.
    ''' </summary>
    Private Sub cmdChon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChon.Click
        Select Case bienchon
            Case "phieuxuat"
                frmPhieuXuat.txtMaNV.Text = txtMaNV.Text
                Me.Close()
            Case "phieunhap"
                frmPhieuNhap.txtMaNV.Text = txtMaNV.Text
                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' Prints the list through the rpDanhSachNhanVien report shown in an frmIn MDI child. The
    ''' report runs its own copy of the list query through a DevExpress SqlDataSource that uses SQL
    ''' Server authentication from the global connection settings. The grid's active filter is
    ''' applied to the report, so the printout lists the same rows the user filtered.
    ''' </summary>
    Private Sub cmdInDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInDS.Click
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim rpdsnv As New rpDanhSachNhanVien
        Dim ts_dl As New ClsDuLieu
        Dim ngay_thang, thang_thang, ts_sql, ts_tu, ts_den, ts_sort As String
        Dim ngayIn As Date = Now
        ' Day and month are padded to two digits for the place-and-date line of the report header.
        If ngayIn.Day < 10 Then
            ngay_thang = "0" & ngayIn.Day
        Else
            ngay_thang = CStr(ngayIn.Day)
        End If
        If ngayIn.Month < 10 Then
            thang_thang = "0" & ngayIn.Month
        Else
            thang_thang = CStr(ngayIn.Month)
        End If
        rpdsnv.lblDonVi.Text = ts_tendonvi
        rpdsnv.lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        rpdsnv.lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        rpdsnv.lblNgayin.Text = ts_diadanh & ", ngày " & ngay_thang & " tháng " & thang_thang & " năm " & ngayIn.Year
        rpdsnv.lblTuade.Text = "DANH SÁCH NHÂN VIÊN"

        ' Same sort mapping as LoadNhanVien, so the printed order matches the grid.
        Select Case ts_kieusort
            Case "Tăng dần"
                ts_sort = "ASC"
            Case "Giảm dần"
                ts_sort = "DESC"
            Case Else
                ts_sort = ""
        End Select

        Dim ts_query As String

        ' Uses the same aliases as the grid query, so the grid's filter string, which names
        ' columns by these captions, also resolves against the report data.
        ts_query = "SELECT nv.manv AS [Mã NV], nv.hoten AS [Họ tên], nv.ns AS [Năm sinh], " & _
                              "nv.gt AS [Giới tính], nv.diachi AS [Địa chỉ], nv.dienthoai AS [Điện thoại]," & _
                              "nv.taikhoan AS [Tài khoản], nv.matkhau AS [Mật khẩu], bp.mabp as [Mã BP], " & _
                              "bp.tenbp as [Tên bộ phận] " & _
                  "FROM dbo.tbl_nhanvien AS nv " & _
                  "INNER JOIN dbo.tbl_bophan AS bp ON nv.mabp = bp.mabp " & _
                  "where taikhoan<>N'admin' or hoten<>N'administrator' order by nv.stt " & ts_sort
        Dim connectionParameter As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
        Dim sqlDataSource As New DevExpress.DataAccess.Sql.SqlDataSource(connectionParameter)
        Dim customSqlQuery As New DevExpress.DataAccess.Sql.CustomSqlQuery
        customSqlQuery.Name = "CustomSqlQuery"
        customSqlQuery.Sql = ts_query
        sqlDataSource.Queries.Add(customSqlQuery)

        ' Copies the filter built in the grid's auto filter row onto the report.
        rpdsnv.FilterString = GridView1.ActiveFilterString
        rpdsnv.DataSource = sqlDataSource
        rpdsnv.DataMember = "CustomSqlQuery"

        ' The document is generated before it is handed to the viewer. Configuration in the viewer
        ' form is disabled for this list.
        rpdsnv.CreateDocument()
        Dim frm As New frmIn
        frm.Text = "Danh sách nhân viên"
        frm.DocumentViewer1.DocumentSource = rpdsnv
        frm.cmdCauHinh.Enabled = False
        frm.MdiParent = frmMain
        frm.Show()
        frm.Focus()
        ' The splash form closes only after the preview window is shown.
        frmFlash.Close()
        Application.DoEvents()
    End Sub
End Class
