' Maintains the supplier list in tbl_nhacungcap on a single form, with a DevExpress grid on one
' side and a set of editors that mirror the focused grid row on the other. LoadNhaCungCap fills
' the grid and copies row indext into the editors, and grid focus changes keep doing that while no
' edit is open. The moi and sua flags pick what cmdLuu_Click does: it validates, writes with the
' shared ClsDuLieu helper, logs before and after snapshots to tbl_nhatky, and reloads. When
' bienchonloai is set, the form also serves as a picker for other forms. It can also print the
' list through a report and import rows from an Excel sheet named Nha_cung_cap.
Imports DevExpress.XtraGrid.Views.Grid
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.XtraBars

Public Class frmNhaCungCap

    ''' <summary>
    ''' Grid data: LoadNhaCungCap replaces the adapter, table and view on every load, and gv1 is
    ''' bound to dt_view.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Mode flags. moi is set by cmdMoi and sua by cmdSua, at most one is True at a time, and
    ''' cmdLuu_Click and cmdBoQua_Click branch on them.
    ''' </summary>
    Dim moi As Boolean
    Dim sua As Boolean
    ''' <summary>
    ''' Row handle of the supplier shown in the editors. It is clamped into range by LoadNhaCungCap
    ''' and used as the row to restore after save, cancel and delete.
    ''' </summary>
    Dim indext As Integer
    ''' <summary>
    ''' Text snapshots of all eleven fields. strcapnhatcu is the state before an edit and
    ''' strcapnhatmoi the state after it, and both are written to tbl_nhatky.
    ''' </summary>
    Dim strcapnhatcu As String
    Dim strcapnhatmoi As String

    ''' <summary>
    ''' Applies the shared font only when ts_fontName is set, while focus colours and button layout
    ''' are applied every time.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            GridView1.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont
            lblMaNCC.AppearanceItemCaption.Font = ts_myFont
            lblTenNCC.AppearanceItemCaption.Font = ts_myFont
            lblDiachi.AppearanceItemCaption.Font = ts_myFont
            lblDienthoai.AppearanceItemCaption.Font = ts_myFont
            lblFax.AppearanceItemCaption.Font = ts_myFont
            lblMail.AppearanceItemCaption.Font = ts_myFont
            lblMST.AppearanceItemCaption.Font = ts_myFont
            lblSTK.AppearanceItemCaption.Font = ts_myFont
            lblChuTK.AppearanceItemCaption.Font = ts_myFont
            lblNganHang.AppearanceItemCaption.Font = ts_myFont
            chkMacDinh.Font = ts_myFont
            txtMaNCC.Font = ts_myFont
            txtTenNCC.Font = ts_myFont
            txtDiaChi.Font = ts_myFont
            txtDienThoai.Font = ts_myFont
            txtFax.Font = ts_myFont
            txtMail.Font = ts_myFont
            txtMST.Font = ts_myFont
            txtSoTK.Font = ts_myFont
            txtChuTK.Font = ts_myFont
            txtNganHang.Font = ts_myFont
            cmdMoi.Font = ts_myFont
            cmdLuu.Font = ts_myFont
            cmdBoQua.Font = ts_myFont
            cmdXoa.Font = ts_myFont
            cmdSua.Font = ts_myFont
            cmdInDS.Font = ts_myFont
            cmdDongLai.Font = ts_myFont
            cmdImport.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont
        End If
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        txtMaNCC.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTenNCC.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDiaChi.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDienThoai.Properties.AppearanceFocused.BackColor = ts_colorText
        txtFax.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMail.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMST.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSoTK.Properties.AppearanceFocused.BackColor = ts_colorText
        txtChuTK.Properties.AppearanceFocused.BackColor = ts_colorText
        txtNganHang.Properties.AppearanceFocused.BackColor = ts_colorText
        chkMacDinh.Properties.AppearanceFocused.BackColor = ts_colorText
        ' Lays the buttons out in a row, each starting where the previous one ends. cmdChon is
        ' only placed, and shown, when the form was opened as a picker.
        cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
        cmdBoQua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoQua.Left + cmdBoQua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width
        If bienchonloai <> "" Then
            cmdChon.Visible = True
            cmdChon.Left = cmdSua.Left + cmdSua.Width
            cmdInDS.Left = cmdChon.Left + cmdChon.Width
        Else
            cmdChon.Visible = False
            cmdInDS.Left = cmdSua.Left + cmdSua.Width
        End If
        cmdImport.Left = cmdInDS.Left + cmdInDS.Width
        cmdDongLai.Left = cmdImport.Left + cmdImport.Width
        cmdImport.Height = cmdLuu.Height
    End Sub
    ''' <summary>
    ''' gt = True enables the editors for typing and hides the grid's auto-filter row. gt = False
    ''' does the reverse, so filtering is only available while browsing.
    ''' </summary>
    Private Sub MoText(ByVal gt As Boolean)
        txtMaNCC.Enabled = gt
        txtTenNCC.Enabled = gt
        txtDiaChi.Enabled = gt
        txtDienThoai.Enabled = gt
        txtFax.Enabled = gt
        txtMail.Enabled = gt
        txtMST.Enabled = gt
        txtSoTK.Enabled = gt
        txtChuTK.Enabled = gt
        txtNganHang.Enabled = gt
        chkMacDinh.Enabled = gt
        If gt = True Then
            GridView1.OptionsView.ShowAutoFilterRow = False
        Else
            GridView1.OptionsView.ShowAutoFilterRow = True
        End If
    End Sub
    ''' <summary>
    ''' Blanks every editor and unchecks chkMacDinh, for new entry or when no row is shown.
    ''' </summary>
    Private Sub XoaText()
        txtMaNCC.Text = ""
        txtTenNCC.Text = ""
        txtDiaChi.Text = ""
        txtDienThoai.Text = ""
        txtFax.Text = ""
        txtMail.Text = ""
        txtMST.Text = ""
        txtSoTK.Text = ""
        txtChuTK.Text = ""
        txtNganHang.Text = ""
        chkMacDinh.Checked = False
    End Sub
    ''' <summary>
    ''' Arguments map in order to cmdMoi, cmdLuu, cmdBoQua, cmdXoa, cmdSua and cmdChon.
    ''' (True,False,False,True,True,True) is browsing with a row shown, and
    ''' (False,True,True,False,False,False) is an open edit.
    ''' </summary>
    Private Sub MoButton(ByVal m As Boolean, ByVal l As Boolean, ByVal bq As Boolean, ByVal x As Boolean, ByVal s As Boolean, ByVal c As Boolean)
        cmdMoi.Enabled = m
        cmdLuu.Enabled = l
        cmdBoQua.Enabled = bq
        cmdXoa.Enabled = x
        cmdSua.Enabled = s
        cmdChon.Enabled = c
    End Sub
    ''' <summary>
    ''' Returns True, after showing a message, when the code, name or address editor is empty, and
    ''' the save is then abandoned. Only the name and address editors get focus, because the code
    ''' box is disabled during an edit.
    ''' </summary>
    Private Function TextRong() As Boolean
        If txtMaNCC.Text = "" Then
            MsgBox("Chưa có mã nhà cung cấp")
            Return True
        End If
        If txtTenNCC.Text = "" Then
            MsgBox("Chưa có họ tên nhà cung cấp")
            txtTenNCC.Focus()
            Return True
        End If
        If txtDiaChi.Text = "" Then
            MsgBox("Chưa có địa chỉ nhà cung cấp")
            txtDiaChi.Focus()
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Doubles every single quote so the value fits inside a quoted SQL literal; for example O'Hara
    ''' becomes O''Hara.
    ''' </summary>
    Private Function SqlStr(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
    ''' <summary>
    ''' Rebuilds the grid from the database, keeps indext on a valid row and copies that row into
    ''' the editors. It also sets the button state and takes a fresh strcapnhatcu snapshot.
    ''' </summary>
    Private Sub LoadNhaCungCap()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim tselect As String
        ' Sort direction on stt follows ts_kieusort, and any other value leaves the ORDER BY with
        ' no direction, which SQL Server treats as ascending.
        Select Case ts_kieusort
            Case "Tăng dần"
                tselect = "ASC"
            Case "Giảm dần"
                tselect = "DESC"
            Case Else
                tselect = ""
        End Select
        ' The column aliases are the captions that every GetRowCellValue call in this form uses to
        ' read the row, so a renamed alias must be renamed there too.
        Dim sSQL As String = "select mancc as [Mã số], tenncc as [Tên nhà cung cấp], diachi as [Địa chỉ], dienthoai as [Điện thoại], fax as [Fax], email as [Mail], mst as [Mã số thuế], stk as [Số tài khoản],chutk as [Chủ tài khoản], nganhang as [Ngân hàng], macdinh as [Mặc định] from tbl_nhacungcap order by stt " & tselect
        dt_adapter = New SqlDataAdapter(sSQL, connectstring)
        dt_table = New DataTable("tbl_nhacungcap")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ' Zero-based positions in the select list: 4 is Fax, 5 is Mail, 8 is Chủ tài khoản and 9
        ' is Ngân hàng. These are hidden from the grid but still read into the editors.
        GridView1.Columns(4).Visible = False
        GridView1.Columns(5).Visible = False
        GridView1.Columns(8).Visible = False
        GridView1.Columns(9).Visible = False
        ' Covers all 11 selected columns (0 to 10), so the auto-filter row does substring matching
        ' on every column.
        For i As Integer = 0 To 10
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        ' An indext outside 0..RowCount-1 falls back to the first row. For example, indext 7 after
        ' a load of 5 rows becomes 0.
        If GridView1.RowCount > 0 Then
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã số")
            txtTenNCC.Text = GridView1.GetRowCellValue(indext, "Tên nhà cung cấp")
            txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
            txtFax.Text = GridView1.GetRowCellValue(indext, "Fax")
            txtMail.Text = GridView1.GetRowCellValue(indext, "Mail")
            txtMST.Text = GridView1.GetRowCellValue(indext, "Mã số thuế")
            txtSoTK.Text = GridView1.GetRowCellValue(indext, "Số tài khoản")
            txtChuTK.Text = GridView1.GetRowCellValue(indext, "Chủ tài khoản")
            txtNganHang.Text = GridView1.GetRowCellValue(indext, "Ngân hàng")
            chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
            ' Taken from the loaded row so that a later edit logs it as the old value.
            strcapnhatcu = "Mã NCC: " & txtMaNCC.Text & "; Tên NCC: " & txtTenNCC.Text & "; Địa chỉ: " & txtDiaChi.Text & "; Điện thoại: " & txtDienThoai.Text & "; Fax: " & txtFax.Text & "; Mail: " & txtMail.Text & "; Mã số thuế: " & txtMST.Text & "; Số TK: " & txtSoTK.Text & "; Chủ TK: " & txtChuTK.Text & "; Ngân hàng: " & txtNganHang.Text & "; Mặc định: " & chkMacDinh.CheckState
            MoButton(True, False, False, True, True, True)
        Else
            XoaText()
            MoButton(True, False, False, False, False, False)
        End If
        ' The print button is enabled only when there is at least one row.
        GridView1.BestFitColumns()
        If GridView1.RowCount <= 0 Then
            cmdInDS.Enabled = False
        Else
            cmdInDS.Enabled = True
        End If
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Clears picker mode so that the next normal opening of the form hides cmdChon.
    ''' </summary>
    Private Sub frmNhaCungCap_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        bienchonloai = ""
    End Sub
    ''' <summary>
    ''' Escape moves focus to cmdLuu instead of closing while an edit is open, and closes the form
    ''' otherwise.
    ''' </summary>
    Private Sub frmNhaCC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If cmdLuu.Enabled = True Then
                cmdLuu.Focus()
            Else
                Me.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Order matters: SetFont places cmdChon from bienchonloai, the mode is reset to browsing, and
    ''' only then does LoadNhaCungCap fill the grid and editors.
    ''' </summary>
    Private Sub frmNhaCungCap_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        moi = False
        sua = False
        MoText(False)
        MoButton(True, False, False, False, False, False)
        LoadNhaCungCap()
        ' In picker mode with rows, focus goes to the name cell of the auto-filter row with its
        ' editor open, so typing filters straight away.
        If bienchonloai <> "" Then
            If GridView1.RowCount > 0 Then
                GridView1.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
                GridView1.FocusedColumn = GridView1.Columns("Tên nhà cung cấp")
                GridView1.ShowEditor()
            Else
                cmdMoi.Select()
            End If
        Else
            cmdMoi.Select()
        End If
        ' cochon starts False each time the form opens and is set True only by a successful pick
        ' in cmdChon_Click.
        cochon = False
    End Sub
    ''' <summary>
    ''' Starts a new entry: editors cleared and enabled, only save and cancel usable, import
    ''' disabled until the entry is saved or cancelled.
    ''' </summary>
    Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
        MoText(True)
        XoaText()
        MoButton(False, True, True, False, False, False)
        cmdImport.Enabled = False
        Dim dl As New ClsDuLieu
        ' The proposed code comes from dl.NextId for column mancc of tbl_nhacungcap and can still
        ' be edited before saving.
        txtMaNCC.Text = dl.NextId("tbl_nhacungcap", "mancc", 5)
        txtMaNCC.Focus()
        moi = True
        sua = False
    End Sub
    ''' <summary>
    ''' Builds the current time as month/day/year hour:minute:second, padding each part except the
    ''' year to two digits. For example, day 5 of month 3 at 9:07:03 gives "03/05/&lt;year&gt;
    ''' 09:07:03", and Hour gives 0 to 23.
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim str, tn, tg As String
        Dim bayGio As Date = Date.Now
        If bayGio.Day < 10 Then
            tn = "0" & DateAndTime.Day(bayGio)
        Else
            tn = DateAndTime.Day(bayGio)
        End If
        If Month(bayGio) < 10 Then
            tg = "0" & Month(bayGio)
        Else
            tg = Month(bayGio)
        End If
        str = tg & "/" & tn & "/" & Year(bayGio)
        If Hour(bayGio) < 10 Then
            str = str & " 0" & Hour(bayGio)
        Else
            str = str & " " & Hour(bayGio)
        End If
        If Minute(bayGio) < 10 Then
            str = str & ":0" & Minute(bayGio)
        Else
            str = str & ":" & Minute(bayGio)
        End If
        If Second(bayGio) < 10 Then
            str = str & ":0" & Second(bayGio)
        Else
            str = str & ":" & Second(bayGio)
        End If
        ngaythaotac = str
    End Function
    ''' <summary>
    ''' Saves the open entry. The moi branch inserts and the sua branch updates, and each first
    ''' rejects a duplicate tax code, a duplicate phone number or a second default supplier. Any
    ''' rejection exits before anything is written.
    ''' </summary>
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        If TextRong() = True Then
            Exit Sub
        End If
        Dim dl As New ClsDuLieu
        Dim s As String
        Dim sreader, sreader1, sreader2, sreader3, sreader4 As SqlDataReader
        Dim mdinh As Integer
        ' macdinh is written to SQL as 1 or 0.
        If chkMacDinh.Checked = True Then
            mdinh = 1
        Else
            mdinh = 0
        End If
        ' The after-snapshot is built before validation, from what is typed in the editors.
        strcapnhatmoi = "Mã NCC: " & txtMaNCC.Text & "; Tên NCC: " & txtTenNCC.Text & "; Địa chỉ: " & txtDiaChi.Text & "; Điện thoại: " & txtDienThoai.Text & "; Fax: " & txtFax.Text & "; Mail: " & txtMail.Text & "; Mã số thuế: " & txtMST.Text & "; Số TK: " & txtSoTK.Text & "; Chủ TK: " & txtChuTK.Text & "; Ngân hàng: " & txtNganHang.Text & "; Mặc định: " & chkMacDinh.CheckState
        If moi = True Then
            ' The tax code and phone duplicate checks run only for non-empty values, so any number
            ' of suppliers may leave them blank.
            If txtMST.Text <> "" Then
                s = "select mancc from tbl_nhacungcap where mst=N'" & SqlStr(txtMST.Text) & "'"
                sreader = dl.ExeCuteReader(s)
                If sreader.Read() = True Then
                    sreader.Close()
                    MsgBox("Nhà cung cấp trùng mã số thuế")
                    txtMST.Focus()
                    Exit Sub
                Else
                    sreader.Close()
                End If
            End If
            If txtDienThoai.Text <> "" Then
                s = "select mancc from tbl_nhacungcap where dienthoai=N'" & SqlStr(txtDienThoai.Text) & "'"
                sreader1 = dl.ExeCuteReader(s)
                If sreader1.Read() = True Then
                    sreader1.Close()
                    MsgBox("Nhà cung cấp trùng điện thoại")
                    txtDienThoai.Focus()
                    Exit Sub
                Else
                    sreader1.Close()
                End If
            End If
            ' Only one row may have macdinh = 1, so a new default is refused while any other
            ' default exists.
            If mdinh = 1 Then
                s = "select mancc from tbl_nhacungcap where macdinh=1"
                sreader2 = dl.ExeCuteReader(s)
                If sreader2.Read() = True Then
                    sreader2.Close()
                    MsgBox("Trong danh mục nhà cung cấp có mặc định rồi, không thể mặc định cùng lúc 2 nhà cung cấp")
                    chkMacDinh.Focus()
                    Exit Sub
                Else
                    sreader2.Close()
                End If
            End If
            ' Positional insert: the eleven values must stay in the table's column order, from
            ' code through macdinh.
            s = "insert into tbl_nhacungcap values(N'" & SqlStr(txtMaNCC.Text) & "',N'" & SqlStr(txtTenNCC.Text) & "',N'" & SqlStr(txtDiaChi.Text) & "',N'" & SqlStr(txtDienThoai.Text) & "','" & SqlStr(txtFax.Text) & "',N'" & SqlStr(txtMail.Text) & "',N'" & SqlStr(txtMST.Text) & "','" & SqlStr(txtSoTK.Text) & "',N'" & SqlStr(txtChuTK.Text) & "',N'" & SqlStr(txtNganHang.Text) & "'," & mdinh & ")"
            dl.ExeCuteNonquery(s)
            ' Predicts where the new row lands after the reload: first when sorting descending,
            ' otherwise last. For example, with 7 rows ascending, indext = 7 is the handle of the
            ' new eighth row.
            If ts_kieusort = "Giảm dần" Then
                indext = 0
            Else
                indext = GridView1.RowCount
            End If
            ' A new supplier has no previous state, so the log row gets an empty old value.
            strcapnhatcu = ""
            s = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & SqlStr(taikhoan) & "',N'Cập nhật thông tin nhà cung cấp',N'" & SqlStr(strcapnhatcu) & "',N'" & SqlStr(strcapnhatmoi) & "')"
            dl.ExeCuteNonquery(s)
            ' Reloading puts the editors on row indext and refreshes strcapnhatcu.
            LoadNhaCungCap()
            MsgBox("Lưu thành công")
            MoText(False)
            MoButton(True, False, False, True, True, True)
            cmdImport.Enabled = True
            moi = False
            cmdMoi.Focus()
        End If
        ' The checks here exclude the row's own mancc, so keeping an unchanged tax code, phone or
        ' default flag does not count as a duplicate.
        If sua = True Then
            If txtMST.Text <> "" Then
                s = "select mancc from tbl_nhacungcap where mancc<>N'" & SqlStr(txtMaNCC.Text) & "' and mst=N'" & SqlStr(txtMST.Text) & "'"
                sreader3 = dl.ExeCuteReader(s)
                If sreader3.Read() = True Then
                    sreader3.Close()
                    MsgBox("Nhà cung cấp trùng mã số thuế")
                    txtMST.Focus()
                    Exit Sub
                Else
                    sreader3.Close()
                End If
            End If
            If txtDienThoai.Text <> "" Then
                s = "select mancc from tbl_nhacungcap where mancc<>N'" & SqlStr(txtMaNCC.Text) & "' and dienthoai=N'" & SqlStr(txtDienThoai.Text) & "'"
                sreader4 = dl.ExeCuteReader(s)
                If sreader4.Read() = True Then
                    sreader4.Close()
                    MsgBox("Nhà cung cấp trùng số điện thoại")
                    txtDienThoai.Focus()
                    Exit Sub
                Else
                    sreader4.Close()
                End If
            End If
            If mdinh = 1 Then
                s = "select mancc from tbl_nhacungcap where mancc<>N'" & SqlStr(txtMaNCC.Text) & "' and macdinh=1"
                sreader2 = dl.ExeCuteReader(s)
                If sreader2.Read() = True Then
                    sreader2.Close()
                    MsgBox("Trong danh mục nhà cung cấp có mặc định rồi, không thể mặc định cùng lúc 2 nhà cung cấp")
                    chkMacDinh.Focus()
                    Exit Sub
                Else
                    sreader2.Close()
                End If
            End If
            ' mancc only identifies the row and is never changed, which is why cmdSua_Click
            ' disables txtMaNCC.
            s = "update tbl_nhacungcap set tenncc=N'" & SqlStr(txtTenNCC.Text) & "',diachi=N'" & SqlStr(txtDiaChi.Text) & "',dienthoai=N'" & SqlStr(txtDienThoai.Text) & "',fax='" & SqlStr(txtFax.Text) _
                                   & "',email=N'" & SqlStr(txtMail.Text) & "',mst=N'" & SqlStr(txtMST.Text) & "',stk='" & SqlStr(txtSoTK.Text) & "',chutk=N'" & SqlStr(txtChuTK.Text) & "',nganhang=N'" & SqlStr(txtNganHang.Text) _
                                   & "', macdinh=" & mdinh & " where mancc=N'" & SqlStr(txtMaNCC.Text) & "'"
            dl.ExeCuteNonquery(s)
            ' strcapnhatcu still holds the snapshot taken when the row was focused or loaded, so
            ' it is the pre-edit state.
            s = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & SqlStr(taikhoan) & "',N'Cập nhật thông tin nhà cung cấp',N'" & SqlStr(strcapnhatcu) & "',N'" & SqlStr(strcapnhatmoi) & "')"
            dl.ExeCuteNonquery(s)
            LoadNhaCungCap()
            MsgBox("Sửa thành công")
            MoText(False)
            MoButton(True, False, False, True, True, True)
            cmdImport.Enabled = True
            sua = False
            cmdMoi.Focus()
        End If
        ' Reached after a successful save, or when neither flag is set. It re-snapshots the
        ' editors so that the next edit logs against the saved values.
        strcapnhatcu = "Mã NCC: " & txtMaNCC.Text & "; Tên NCC: " & txtTenNCC.Text & "; Địa chỉ: " & txtDiaChi.Text & "; Điện thoại: " & txtDienThoai.Text & "; Fax: " & txtFax.Text & "; Mail: " & txtMail.Text & "; Mã số thuế: " & txtMST.Text & "; Số TK: " & txtSoTK.Text & "; Chủ TK: " & txtChuTK.Text & "; Ngân hàng: " & txtNganHang.Text & "; Mặc định: " & chkMacDinh.CheckState
    End Sub
    ''' <summary>
    ''' Abandons the open entry and refills the editors from grid row indext, because the grid
    ''' itself was never changed.
    ''' </summary>
    Private Sub cmdBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoQua.Click
        MoText(False)
        ' A cancelled new entry may leave no row to show. With an empty grid the editors are
        ' cleared, and of the edit buttons only new and cmdChon stay enabled.
        If moi = True Then
            If GridView1.RowCount > 0 Then
                If indext >= 0 Then
                    txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã số")
                    txtTenNCC.Text = GridView1.GetRowCellValue(indext, "Tên nhà cung cấp")
                    txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                    txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
                    txtFax.Text = GridView1.GetRowCellValue(indext, "Fax")
                    txtMail.Text = GridView1.GetRowCellValue(indext, "Mail")
                    txtMST.Text = GridView1.GetRowCellValue(indext, "Mã số thuế")
                    txtSoTK.Text = GridView1.GetRowCellValue(indext, "Số tài khoản")
                    txtChuTK.Text = GridView1.GetRowCellValue(indext, "Chủ tài khoản")
                    txtNganHang.Text = GridView1.GetRowCellValue(indext, "Ngân hàng")
                    chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
                    MoButton(True, False, False, True, True, True)
                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã số")
                    txtTenNCC.Text = GridView1.GetRowCellValue(indext, "Tên nhà cung cấp")
                    txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                    txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
                    txtFax.Text = GridView1.GetRowCellValue(indext, "Fax")
                    txtMail.Text = GridView1.GetRowCellValue(indext, "Mail")
                    txtMST.Text = GridView1.GetRowCellValue(indext, "Mã số thuế")
                    txtSoTK.Text = GridView1.GetRowCellValue(indext, "Số tài khoản")
                    txtChuTK.Text = GridView1.GetRowCellValue(indext, "Chủ tài khoản")
                    txtNganHang.Text = GridView1.GetRowCellValue(indext, "Ngân hàng")
                    chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
                    MoButton(True, False, False, True, True, True)
                End If
            Else
                XoaText()
                MoButton(True, False, False, False, False, True)
            End If
            cmdImport.Enabled = True
            moi = False
        Else
            txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã số")
            txtTenNCC.Text = GridView1.GetRowCellValue(indext, "Tên nhà cung cấp")
            txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
            txtFax.Text = GridView1.GetRowCellValue(indext, "Fax")
            txtMail.Text = GridView1.GetRowCellValue(indext, "Mail")
            txtMST.Text = GridView1.GetRowCellValue(indext, "Mã số thuế")
            txtSoTK.Text = GridView1.GetRowCellValue(indext, "Số tài khoản")
            txtChuTK.Text = GridView1.GetRowCellValue(indext, "Chủ tài khoản")
            txtNganHang.Text = GridView1.GetRowCellValue(indext, "Ngân hàng")
            chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
            MoButton(True, False, False, True, True, True)
            cmdImport.Enabled = True
            sua = False
        End If
    End Sub
    ''' <summary>
    ''' Deletes the shown supplier after checks and confirmation. With no supplier shown, it instead
    ''' focuses the first row and stops.
    ''' </summary>
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        If txtMaNCC.Text = "" Then
            MsgBox("Chưa chọn nhà cung cấp")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã số")
                txtTenNCC.Text = GridView1.GetRowCellValue(indext, "Tên nhà cung cấp")
                txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
                txtFax.Text = GridView1.GetRowCellValue(indext, "Fax")
                txtMail.Text = GridView1.GetRowCellValue(indext, "Mail")
                txtMST.Text = GridView1.GetRowCellValue(indext, "Mã số thuế")
                txtSoTK.Text = GridView1.GetRowCellValue(indext, "Số tài khoản")
                txtChuTK.Text = GridView1.GetRowCellValue(indext, "Chủ tài khoản")
                txtNganHang.Text = GridView1.GetRowCellValue(indext, "Ngân hàng")
                chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
                MoButton(True, False, False, True, True, True)
            End If
            Exit Sub
        End If
        Dim dl As New ClsDuLieu
        Dim s As String
        ' Returns a row if the code appears in tbl_phieunhap, tbl_hoadonnhap or tbl_congnomua, and
        ' any such row blocks the delete.
        s = "select mancc from tbl_nhacungcap as ncc where mancc in (select mancc from tbl_phieunhap where mancc=N'" & SqlStr(txtMaNCC.Text) & "') or mancc in (select mancc from tbl_hoadonnhap where mancc=N'" & SqlStr(txtMaNCC.Text) & "') or mancc in (select mancc from tbl_congnomua where mancc=N'" & SqlStr(txtMaNCC.Text) & "')"
        Dim sreader As SqlDataReader = dl.ExeCuteReader(s)
        Dim strxoa As String
        If sreader.Read() = True Then
            MsgBox("Nhà cung cấp đã sử dụng trong phiếu nhập hoặc hoá đơn nhập hoặc công nợ mua hàng, không thể xóa")
            sreader.Close()
        Else
            sreader.Close()
            If MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa nhà cung cấp này không?", MsgBoxStyle.YesNo) Then
                Dim st As New ClsDuLieu
                strcapnhatmoi = ""
                strcapnhatcu = "Mã NCC: " & txtMaNCC.Text & "; Tên NCC: " & txtTenNCC.Text & "; Địa chỉ: " & txtDiaChi.Text & "; Điện thoại: " & txtDienThoai.Text & "; Fax: " & txtFax.Text & "; Mail: " & txtMail.Text & "; Mã số thuế: " & txtMST.Text & "; Số TK: " & txtSoTK.Text & "; Chủ TK: " & txtChuTK.Text & "; Ngân hàng: " & txtNganHang.Text & "; Mặc định: " & chkMacDinh.CheckState
                ' The log row, with the old snapshot and an empty new one, is written before the
                ' delete runs.
                strxoa = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & SqlStr(taikhoan) & "',N'Xóa nhà cung cấp',N'" & SqlStr(strcapnhatcu) & "',N'" & SqlStr(strcapnhatmoi) & "')"
                st.ExeCuteNonquery(strxoa)
                strxoa = "delete from tbl_nhacungcap where mancc=N'" & SqlStr(txtMaNCC.Text) & "'"
                st.ExeCuteNonquery(strxoa)
                ' Removes the row from the grid's view instead of reloading from the database.
                GridView1.DeleteRow(indext)
                GridView1.UpdateCurrentRow()
                ' Keeps indext in range after the delete. For example, deleting handle 4 of 5 rows
                ' leaves 4 rows, so indext becomes 3; with no rows left the editors are cleared.
                If GridView1.RowCount > 0 Then
                    If indext >= GridView1.RowCount Then
                        indext = indext - 1
                    End If
                    txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã số")
                    txtTenNCC.Text = GridView1.GetRowCellValue(indext, "Tên nhà cung cấp")
                    txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                    txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
                    txtFax.Text = GridView1.GetRowCellValue(indext, "Fax")
                    txtMail.Text = GridView1.GetRowCellValue(indext, "Mail")
                    txtMST.Text = GridView1.GetRowCellValue(indext, "Mã số thuế")
                    txtSoTK.Text = GridView1.GetRowCellValue(indext, "Số tài khoản")
                    txtChuTK.Text = GridView1.GetRowCellValue(indext, "Chủ tài khoản")
                    txtNganHang.Text = GridView1.GetRowCellValue(indext, "Ngân hàng")
                    chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
                    MoButton(True, False, False, True, True, True)
                Else
                    XoaText()
                    MoButton(True, False, False, False, False, False)
                End If
                cmdMoi.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the shown supplier for editing; if none is shown, it selects the first row and stops,
    ''' like cmdXoa_Click.
    ''' </summary>
    Private Sub cmdSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSua.Click
        If txtMaNCC.Text = "" Then
            MsgBox("Chưa chọn nhà cung cấp")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã số")
                txtTenNCC.Text = GridView1.GetRowCellValue(indext, "Tên nhà cung cấp")
                txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
                txtFax.Text = GridView1.GetRowCellValue(indext, "Fax")
                txtMail.Text = GridView1.GetRowCellValue(indext, "Mail")
                txtMST.Text = GridView1.GetRowCellValue(indext, "Mã số thuế")
                txtSoTK.Text = GridView1.GetRowCellValue(indext, "Số tài khoản")
                txtChuTK.Text = GridView1.GetRowCellValue(indext, "Chủ tài khoản")
                txtNganHang.Text = GridView1.GetRowCellValue(indext, "Ngân hàng")
                chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
                strcapnhatcu = "Mã NCC: " & txtMaNCC.Text & "; Tên NCC: " & txtTenNCC.Text & "; Địa chỉ: " & txtDiaChi.Text & "; Điện thoại: " & txtDienThoai.Text & "; Fax: " & txtFax.Text & "; Mail: " & txtMail.Text & "; Mã số thuế: " & txtMST.Text & "; Số TK: " & txtSoTK.Text & "; Chủ TK: " & txtChuTK.Text & "; Ngân hàng: " & txtNganHang.Text & "; Mặc định: " & chkMacDinh.CheckState
                MoButton(True, False, False, True, True, True)
            End If
            Exit Sub
        End If
        MoText(True)
        ' The code stays locked because the update's WHERE clause finds the row by it.
        txtMaNCC.Enabled = False
        MoButton(False, True, True, False, False, False)
        cmdImport.Enabled = False
        txtTenNCC.Focus()
        moi = False
        sua = True
    End Sub

    ''' <summary>
    ''' After a filter change, indext may no longer match a visible row, so the editors are cleared
    ''' and edit, delete and pick are disabled until a row is chosen.
    ''' </summary>
    Private Sub GridView1_ColumnFilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.ColumnFilterChanged
        MoButton(True, False, False, False, False, False)
        XoaText()
    End Sub

    ''' <summary>
    ''' Shows 1-based row numbers in the indicator column. Negative handles, such as the auto-filter
    ''' row, keep their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim i As Integer = e.RowHandle
        If i >= 0 Then
            i = i + 1
            e.Info.DisplayText = i.ToString
        End If
    End Sub
    ''' <summary>
    ''' Copies the newly focused row into the editors only while browsing. cmdMoi is disabled during
    ''' an edit, so moving in the grid then leaves the typed values alone.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã số")
            txtTenNCC.Text = GridView1.GetRowCellValue(indext, "Tên nhà cung cấp")
            txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
            txtFax.Text = GridView1.GetRowCellValue(indext, "Fax")
            txtMail.Text = GridView1.GetRowCellValue(indext, "Mail")
            txtMST.Text = GridView1.GetRowCellValue(indext, "Mã số thuế")
            txtSoTK.Text = GridView1.GetRowCellValue(indext, "Số tài khoản")
            txtChuTK.Text = GridView1.GetRowCellValue(indext, "Chủ tài khoản")
            txtNganHang.Text = GridView1.GetRowCellValue(indext, "Ngân hàng")
            chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
            strcapnhatcu = "Mã NCC: " & txtMaNCC.Text & "; Tên NCC: " & txtTenNCC.Text & "; Địa chỉ: " & txtDiaChi.Text & "; Điện thoại: " & txtDienThoai.Text & "; Fax: " & txtFax.Text & "; Mail: " & txtMail.Text & "; Mã số thuế: " & txtMST.Text & "; Số TK: " & txtSoTK.Text & "; Chủ TK: " & txtChuTK.Text & "; Ngân hàng: " & txtNganHang.Text & "; Mặc định: " & chkMacDinh.CheckState
            MoButton(True, False, False, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Does the same as the focus handler, which covers a click on the row that is already focused
    ''' and so raises no focus change.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã số")
            txtTenNCC.Text = GridView1.GetRowCellValue(indext, "Tên nhà cung cấp")
            txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
            txtFax.Text = GridView1.GetRowCellValue(indext, "Fax")
            txtMail.Text = GridView1.GetRowCellValue(indext, "Mail")
            txtMST.Text = GridView1.GetRowCellValue(indext, "Mã số thuế")
            txtSoTK.Text = GridView1.GetRowCellValue(indext, "Số tài khoản")
            txtChuTK.Text = GridView1.GetRowCellValue(indext, "Chủ tài khoản")
            txtNganHang.Text = GridView1.GetRowCellValue(indext, "Ngân hàng")
            chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
            strcapnhatcu = "Mã NCC: " & txtMaNCC.Text & "; Tên NCC: " & txtTenNCC.Text & "; Địa chỉ: " & txtDiaChi.Text & "; Điện thoại: " & txtDienThoai.Text & "; Fax: " & txtFax.Text & "; Mail: " & txtMail.Text & "; Mã số thuế: " & txtMST.Text & "; Số TK: " & txtSoTK.Text & "; Chủ TK: " & txtChuTK.Text & "; Ngân hàng: " & txtNganHang.Text & "; Mặc định: " & chkMacDinh.CheckState
            MoButton(True, False, False, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter moves to the next editor in the fixed order from code through bank to the default
    ''' checkbox.
    ''' </summary>
    Private Sub txtMaNCC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaNCC.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtTenNCC.Focus()
        End If
    End Sub
    Private Sub txtTenNCC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenNCC.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDiaChi.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Left with the caret at position 0 moves back one editor, and otherwise Left moves the caret
    ''' as usual.
    ''' </summary>
    Private Sub txtDiaChi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDiaChi.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDienThoai.Focus()
        ElseIf e.KeyCode = Keys.Left And txtDiaChi.SelectionStart <= 0 Then
            txtTenNCC.Select()
        End If
    End Sub
    Private Sub txtDienThoai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDienThoai.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtFax.Focus()
        ElseIf e.KeyCode = Keys.Left And txtDienThoai.SelectionStart <= 0 Then
            txtDiaChi.Select()
        End If
    End Sub
    Private Sub txtFax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFax.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMail.Focus()
        ElseIf e.KeyCode = Keys.Left And txtFax.SelectionStart <= 0 Then
            txtDienThoai.Select()
        End If
    End Sub
    Private Sub txtMail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMail.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMST.Focus()
        ElseIf e.KeyCode = Keys.Left And txtMail.SelectionStart <= 0 Then
            txtFax.Select()
        End If
    End Sub
    Private Sub txtMST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMST.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSoTK.Focus()
        ElseIf e.KeyCode = Keys.Left And txtMST.SelectionStart <= 0 Then
            txtMail.Select()
        End If
    End Sub
    Private Sub txtSoTK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoTK.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtChuTK.Focus()
        ElseIf e.KeyCode = Keys.Left And txtSoTK.SelectionStart <= 0 Then
            txtMST.Select()
        End If
    End Sub
    Private Sub txtChuTK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtChuTK.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNganHang.Focus()
        ElseIf e.KeyCode = Keys.Left And txtChuTK.SelectionStart <= 0 Then
            txtSoTK.Select()
        End If
    End Sub
    Private Sub txtNganHang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNganHang.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkMacDinh.Focus()
        ElseIf e.KeyCode = Keys.Left And txtNganHang.SelectionStart <= 0 Then
            txtChuTK.Select()
        End If
    End Sub
    ''' <summary>
    ''' Enter on the last control saves directly, and Left always returns to the bank editor because
    ''' a checkbox has no caret.
    ''' </summary>
    Private Sub chkMacDinh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkMacDinh.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdLuu_Click(sender, e)
        ElseIf e.KeyCode = Keys.Left Then
            txtNganHang.Select()
        End If
    End Sub
    Private Sub cmdDongLai_Click(sender As System.Object, e As System.EventArgs) Handles cmdDongLai.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' In picker mode, Enter in the grid picks the shown supplier.
    ''' </summary>
    Private Sub gv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If bienchonloai <> "" Then
                cmdChon_Click(sender, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' In picker mode, a left double-click on the grid picks the shown supplier.
    ''' </summary>
    Private Sub gv1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gv1.MouseDoubleClick
        If e.Button = MouseButtons.Left Then
            If bienchonloai <> "" Then
                cmdChon_Click(sender, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rewrites the text after each key according to ts_dinhdangvb and puts the caret back, because
    ''' assigning Text moves it. With ProperCase, "cong ty abc" becomes "Cong Ty Abc". Any other
    ''' setting leaves the text unchanged.
    ''' </summary>
    Private Sub txtTenNCC_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtTenNCC.KeyUp
        Dim Pos1, Pos2, Pos3 As Integer
        Select Case ts_dinhdangvb
            Case "Chữ hoa"
                Pos1 = txtTenNCC.SelectionStart
                txtTenNCC.Text = StrConv(txtTenNCC.Text, VbStrConv.Uppercase)
                txtTenNCC.SelectionStart = Pos1
            Case "Chữ thường"
                Pos2 = txtTenNCC.SelectionStart
                txtTenNCC.Text = StrConv(txtTenNCC.Text, VbStrConv.Lowercase)
                txtTenNCC.SelectionStart = Pos2
            Case "Hoa đầu từ"
                Pos3 = txtTenNCC.SelectionStart
                txtTenNCC.Text = StrConv(txtTenNCC.Text, VbStrConv.ProperCase)
                txtTenNCC.SelectionStart = Pos3
        End Select
    End Sub

    Private Sub txtDiaChi_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDiaChi.KeyUp
        Dim Pos1, Pos2, Pos3 As Integer
        Select Case ts_dinhdangvb
            Case "Chữ hoa"
                Pos1 = txtDiaChi.SelectionStart
                txtDiaChi.Text = StrConv(txtDiaChi.Text, VbStrConv.Uppercase)
                txtDiaChi.SelectionStart = Pos1
            Case "Chữ thường"
                Pos2 = txtDiaChi.SelectionStart
                txtDiaChi.Text = StrConv(txtDiaChi.Text, VbStrConv.Lowercase)
                txtDiaChi.SelectionStart = Pos2
            Case "Hoa đầu từ"
                Pos3 = txtDiaChi.SelectionStart
                txtDiaChi.Text = StrConv(txtDiaChi.Text, VbStrConv.ProperCase)
                txtDiaChi.SelectionStart = Pos3
        End Select
    End Sub

    Private Sub txtNganHang_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNganHang.KeyUp
        Dim Pos1, Pos2, Pos3 As Integer
        Select Case ts_dinhdangvb
            Case "Chữ hoa"
                Pos1 = txtNganHang.SelectionStart
                txtNganHang.Text = StrConv(txtNganHang.Text, VbStrConv.Uppercase)
                txtNganHang.SelectionStart = Pos1
            Case "Chữ thường"
                Pos2 = txtNganHang.SelectionStart
                txtNganHang.Text = StrConv(txtNganHang.Text, VbStrConv.Lowercase)
                txtNganHang.SelectionStart = Pos2
            Case "Hoa đầu từ"
                Pos3 = txtNganHang.SelectionStart
                txtNganHang.Text = StrConv(txtNganHang.Text, VbStrConv.ProperCase)
                txtNganHang.SelectionStart = Pos3
        End Select
    End Sub
    ''' <summary>
    ''' Hands the shown supplier back to the form that opened this one, chosen by bienchonloai, and
    ''' then closes. An unmatched value does nothing.
    ''' </summary>
    Private Sub cmdChon_Click(sender As System.Object, e As System.EventArgs) Handles cmdChon.Click
        If txtMaNCC.Text = "" Then
            MsgBox("Không có dữ liệu chọn")
            Exit Sub
        End If
        ' The first two cases pass the code and name through maloaichon and tenloaichon. The
        ' calling form reads them once cochon is True.
        Select Case bienchonloai
            Case "hoadonnhap"
                maloaichon = txtMaNCC.Text
                tenloaichon = txtTenNCC.Text
                cochon = True
                bienchonloai = ""
                Me.Close()
            Case "phieunhap"
                maloaichon = txtMaNCC.Text
                tenloaichon = txtTenNCC.Text
                cochon = True
                bienchonloai = ""
                Close()
            ' These cases write straight into the other form's editors and clear bienchon.
            ' bienchonloai is still cleared by the FormClosing handler.
            Case "nomuadauky"
                frmNoNhaCungCapDauKy.txtMaNCC.Text = txtMaNCC.Text
                frmNoNhaCungCapDauKy.txtTenNCC.Text = txtTenNCC.Text
                frmNoNhaCungCapDauKy.txtDiaChi.Text = txtDiaChi.Text
                frmNoNhaCungCapDauKy.txtDienThoai.Text = txtDienThoai.Text
                cochon = True
                bienchon = ""
                Me.Close()
            Case "phieuchi"
                frmPhieuChi.txtMaNCC.Text = txtMaNCC.Text
                frmPhieuChi.txtTenNCC.Text = txtTenNCC.Text
                frmPhieuChi.txtDiaChi.Text = txtDiaChi.Text
                cochon = True
                bienchon = ""
                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' Builds the supplier list report with the same query and sort as the grid and opens it in a
    ''' frmIn window under frmMain.
    ''' </summary>
    Private Sub cmdInDS_Click(sender As System.Object, e As System.EventArgs) Handles cmdInDS.Click
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim rp As New rpDanhSachNhaCungCap
        Dim dl As New ClsDuLieu
        Dim strngayin, strthangin As String
        Dim ngayIn As Date = Now
        ' Day and month are padded to two digits for the printed date line; for example, day 5 of
        ' month 3 prints as "ngày 05 tháng 03".
        If ngayIn.Day < 10 Then
            strngayin = "0" & ngayIn.Day
        Else
            strngayin = CStr(ngayIn.Day)
        End If
        If ngayIn.Month < 10 Then
            strthangin = "0" & ngayIn.Month
        Else
            strthangin = CStr(ngayIn.Month)
        End If
        rp.lblDonVi.Text = ts_tendonvi
        rp.lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        rp.lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        rp.lblNgayin.Text = ts_diadanh & ", ngày " & strngayin & " tháng " & strthangin & " năm " & ngayIn.Year
        rp.lblTuade.Text = "DANH SÁCH NHÀ CUNG CẤP"
        Dim tselect As String
        Select Case ts_kieusort
            Case "Tăng dần"
                tselect = "ASC"
            Case "Giảm dần"
                tselect = "DESC"
            Case Else
                tselect = ""
        End Select
        ' The report runs its own query through a DevExpress SqlDataSource built from the server,
        ' database and login settings. It does not reuse the grid's table.
        Dim strSQL As String = "select mancc as [Mã số], tenncc as [Tên nhà cung cấp], diachi as [Địa chỉ], dienthoai as [Điện thoại], fax as [Fax], email as [Mail], mst as [Mã số thuế], stk as [Số tài khoản],chutk as [Chủ tài khoản], nganhang as [Ngân hàng], macdinh as [Mặc định] from tbl_nhacungcap order by stt " & tselect
        Dim Connection As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
        Dim SqlDataSource As New DevExpress.DataAccess.Sql.SqlDataSource(Connection)
        Dim Query As New DevExpress.DataAccess.Sql.CustomSqlQuery()
        Query.Name = "CustomSqlQuery"
        Query.Sql = strSQL
        SqlDataSource.Queries.Add(Query)
        ' Copying the grid's active filter makes the printout contain only the rows currently
        ' visible in the grid.
        rp.FilterString = GridView1.ActiveFilterString
        rp.DataSource = SqlDataSource
        rp.DataMember = "CustomSqlQuery"
        rp.CreateDocument()
        Dim f As New frmIn
        f.Text = "Danh sách nhà cung cấp"
        f.DocumentViewer1.DocumentSource = rp
        f.cmdCauHinh.Enabled = False
        f.MdiParent = frmMain
        f.Show()
        f.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Releases a COM object's runtime wrapper and forces a garbage collection. Any failure, such
    ''' as a Nothing argument, is only printed to the debug output.
    ''' </summary>
    Public Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            Debug.Print(ex.ToString())
            obj = Nothing
        Finally
            ' Runs whether or not the release succeeded.
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Imports suppliers from the Nha_cung_cap sheet of the chosen workbook, starting at row 2,
    ''' using hidden Excel automation. It then releases every Excel object, reloads the grid and
    ''' reports the result.
    ''' </summary>
    Private Sub DocExcel(path As String)
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim dl As New ClsDuLieu
        Dim s As String
        Dim xls As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim dtb As Microsoft.Office.Interop.Excel.Workbook
        Dim wbs As Microsoft.Office.Interop.Excel.Workbooks
        Dim wsh As Microsoft.Office.Interop.Excel.Worksheet
        Dim wshs As Microsoft.Office.Interop.Excel.Sheets
        Dim rng, colRng, rowRng, cellRng As Microsoft.Office.Interop.Excel.Range
        Dim i As Integer
        wbs = Nothing
        dtb = Nothing
        wshs = Nothing
        wsh = Nothing
        rng = Nothing
        colRng = Nothing
        rowRng = Nothing
        cellRng = Nothing
        ' Excel is started before the Try block, so the Catch can always call Quit on it.
        xls = New Microsoft.Office.Interop.Excel.Application
        Try
            xls.DisplayAlerts = False
            wbs = xls.Workbooks
            dtb = wbs.Open(path)
            xls.Visible = False
            wshs = dtb.Sheets
            wsh = wshs("Nha_cung_cap")
            ' The current region of the used range is the block of filled cells, with row 1 as the
            ' header; its row count sets how many rows are read.
            rowRng = wsh.UsedRange.CurrentRegion
            ' Yes deletes every supplier before the import. No appends the file's rows after the
            ' existing ones. With Yes the delete and the inserts are committed only after the last
            ' row, so a row that stops the import or fails leaves the old suppliers as they were.
            Dim thaythe As Boolean = False
            If MsgBoxResult.Yes = MsgBox("Chọn Yes để thay thế dữ liệu đang có, chọn No để thêm vào cuối danh sách dữ liệu đang có", MsgBoxStyle.YesNo) Then
                thaythe = True
                dl.BatDauGiaoDich()
            End If
            ' For example, a region of 6 rows imports sheet rows 2 to 6.
            For i = 2 To rowRng.Rows.Count
                ' Columns 1 to 3 (code, name, address) are required, as in TextRong. The first row
                ' with one of them blank stops the import. With No, rows inserted before it stay,
                ' because each insert runs on its own.
                If rowRng.Cells(i, 1).Value = Nothing Or rowRng.Cells(i, 2).Value = Nothing Or rowRng.Cells(i, 3).Value = Nothing Then
                    dl.KetThucGiaoDich(False)
                    Call frmFlash.Close()
                    Application.DoEvents()
                    MsgBox("Dữ liệu cột 1, 2, 3, 11 trong file dữ liệu không thể rổng")
                    Call releaseObject(cellRng)
                    Call releaseObject(colRng)
                    Call releaseObject(rowRng)
                    dtb.Close()
                    xls.Quit()
                    Call releaseObject(wshs)
                    Call releaseObject(wsh)
                    Call releaseObject(dtb)
                    Call releaseObject(wbs)
                    Call releaseObject(xls)
                    LoadNhaCungCap()
                    Exit Sub
                Else
                    ' The delete is deferred until the first valid row, so it runs inside the same
                    ' transaction as the inserts. Clearing the flag stops it from running again.
                    If thaythe = True Then
                        s = "delete from tbl_nhacungcap"
                        dl.ExeCuteNonquery(s)
                        thaythe = False
                    End If
                    ' Each value is trimmed and quoted in table column order. Column 11 goes
                    ' through Val, so "1" gives 1 and a blank cell gives 0.
                    s = "insert into tbl_nhacungcap values(N'" & SqlStr(Trim(rowRng.Cells(i, 1).value)) & "',N'" & SqlStr(Trim(rowRng.Cells(i, 2).value)) & "',N'" & SqlStr(Trim(rowRng.Cells(i, 3).value)) & "',N'" & SqlStr(Trim(rowRng.Cells(i, 4).value)) & "',N'" & SqlStr(Trim(rowRng.Cells(i, 5).value)) & "',N'" & SqlStr(Trim(rowRng.Cells(i, 6).value)) _
                & "',N'" & SqlStr(Trim(rowRng.Cells(i, 7).value)) & "',N'" & SqlStr(Trim(rowRng.Cells(i, 8).value)) & "',N'" & SqlStr(Trim(rowRng.Cells(i, 9).value)) & "',N'" & SqlStr(Trim(rowRng.Cells(i, 10).value)) & "'," & Val(rowRng.Cells(i, 11).value) & ")"
                    dl.ExeCuteNonquery(s)
                End If
            Next
            ' Runs only when replacement was chosen and no row was inserted, for example when the
            ' sheet has only a header. The table is then emptied.
            If thaythe = True Then
                s = "delete from tbl_nhacungcap"
                dl.ExeCuteNonquery(s)
            End If
            ' Ranges are released first, then the workbook is closed and Excel quits, and only
            ' then are the sheet, workbook and application wrappers released.
            Call releaseObject(cellRng)
            Call releaseObject(colRng)
            Call releaseObject(rowRng)
            dtb.Close()
            xls.Quit()
            Call releaseObject(wshs)
            Call releaseObject(wsh)
            Call releaseObject(dtb)
            Call releaseObject(wbs)
            Call releaseObject(xls)
            ' Commits the replacement only after every row has been inserted and Excel has been
            ' released.
            dl.KetThucGiaoDich(True)
        Catch er As Exception
            dl.KetThucGiaoDich(False)
            Call frmFlash.Close()
            Application.DoEvents()
            Call releaseObject(cellRng)
            Call releaseObject(colRng)
            Call releaseObject(rowRng)
            If dtb IsNot Nothing Then
                dtb.Close()
            End If
            xls.Quit()
            Call releaseObject(wshs)
            Call releaseObject(wsh)
            Call releaseObject(dtb)
            Call releaseObject(wbs)
            Call releaseObject(xls)
            MsgBox("Lỗi import!")
            LoadNhaCungCap()
            Exit Sub
        End Try
        Call frmFlash.Close()
        Application.DoEvents()
        LoadNhaCungCap()
        MsgBox("Import thành công")
    End Sub
    ''' <summary>
    ''' Lets the user pick an .xls or .xlsx file and imports it, and cancelling the dialog does
    ''' nothing.
    ''' </summary>
    Private Sub mnImport_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnImport.ItemClick
        OpenFileDialog1.Title = "Chọn file dữ liệu import"
        OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls|Excel files (*.xlsx)|*.xlsx"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        Call DocExcel(OpenFileDialog1.FileName)
    End Sub

    ''' <summary>
    ''' Opens the Import.xlsx template in a visible Excel window on the Nha_cung_cap sheet, so the
    ''' user can fill it in for import.
    ''' </summary>
    Private Sub mnMauchuan_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnMauchuan.ItemClick
        nhanflash = "Đang xuất dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim oldCi As System.Globalization.CultureInfo
        oldCi = System.Threading.Thread.CurrentThread.CurrentCulture
        ' The thread culture is switched to en-US for the duration of the Excel calls and restored
        ' in the Finally block, whether opening succeeds or fails.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim appExcel As Object = Nothing
        Try
            ' Late-bound through CreateObject, so every call on Wkb and WkSheet is resolved at run
            ' time.
            appExcel = CreateObject("Excel.Application")
            Dim Wkb As Object
            Dim WkSheet As Object
            ' Import.xlsx must sit next to the executable. It is opened visibly for the user to fill
            ' in and is not closed or released here unless opening fails.
            Wkb = appExcel.Workbooks.Open(Application.StartupPath & "\Import.xlsx")
            WkSheet = Wkb.Worksheets("Nha_cung_cap")
            WkSheet.select()
            Call frmFlash.Close()
            Application.DoEvents()
            WkSheet.application.visible = True
        Catch ex As Exception
            If appExcel IsNot Nothing Then
                appExcel.Quit()
                releaseObject(appExcel)
            End If
            frmFlash.Close()
            Application.DoEvents()
            MsgBox(ex.Message)
        Finally
            ' Runs on both paths, so the rest of the application never keeps the en-US culture.
            System.Threading.Thread.CurrentThread.CurrentCulture = oldCi
        End Try
    End Sub

End Class
