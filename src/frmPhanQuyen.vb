Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' Lets an operator choose an employee in the left grid (GridView1) and tick the menu functions
''' they may use in the right grid (GridView2), then saves those ticks to tbl_quyen and writes a log
''' row to tbl_nhatky. The function list loads before the employee list. Choosing an employee fills
''' txtMaNV, and its TextChanged handler re-selects the functions stored with q=1. Saving first
''' builds a text summary of the old rights through Layquyecu, then deletes every right of that
''' employee and inserts one row per function with q 1 or 0. It ends by logging the old and new
''' summaries and refreshing the main form's menus.
''' </summary>
Public Class frmPhanQuyen
    ''' <summary>
    ''' LoadChucNang and LoadNhanVien both overwrite these three shared fields, so after Load they
    ''' hold the employee data; each grid keeps its own DataView reference.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter
    Dim moi, sua As Boolean
    ''' <summary>
    ''' Handle of the employee row last chosen by key or click; it starts at 0, so the first load
    ''' focuses the first row.
    ''' </summary>
    Dim indext As Integer
    Dim us As String
    ''' <summary>
    ''' Text summaries of the rights before and after a save; cmdCapNhat_Click resets both before
    ''' building them, and both go into the log row.
    ''' </summary>
    Dim strcapnhatcu As String
    Dim strcapnhatmoi As String
    Private Sub frmPhanQuyen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub frmPhanQuyen_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The function grid must be filled first, because LoadNhanVien sets txtMaNV.Text, whose
        ' TextChanged handler matches stored rights against GridView2 rows; with an empty
        ' GridView2, FindValue would find nothing.
        Call SetFont()
        Call LoadChucNang()
        Call LoadNhanVien()
    End Sub
    Private Sub SetFont()
        ' Fonts are applied only when a font name is configured, while focus colours and button
        ' placement below are always applied.
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, Drawing.FontStyle.Bold)
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont

            gv2.Font = ts_myFont
            GridView2.Appearance.FocusedRow.Font = ts_myFont
            GridView2.Appearance.FocusedCell.Font = ts_myFont
            GridView2.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, Drawing.FontStyle.Bold)
            GridView2.Appearance.GroupFooter.Font = ts_myFont
            GridView2.Appearance.GroupPanel.Font = ts_myFont
            GridView2.Appearance.GroupRow.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, Drawing.FontStyle.Bold)
            GridView2.Appearance.HeaderPanel.Font = ts_myFont
            GridView2.Appearance.HideSelectionRow.Font = ts_myFont
            GridView2.Appearance.OddRow.Font = ts_myFont
            GridView2.Appearance.Row.Font = ts_myFont
            GridView2.Appearance.SelectedRow.Font = ts_myFont

            lblMaNV.AppearanceItemCaption.Font = ts_myFont
            txtMaNV.Font = ts_myFont
            txtTenNV.Font = ts_myFont

            cmdCapNhat.Font = ts_myFont
            cmdThoat.Font = ts_myFont
        End If
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid

        txtMaNV.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTenNV.Properties.AppearanceFocused.BackColor = ts_colorText

        ' Places the exit button directly to the right of the update button.
        cmdThoat.Left = cmdCapNhat.Left + cmdCapNhat.Width
    End Sub

    Private Sub frmPhanQuyen_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' Keeps the splitter at 60% of the form width, e.g. a width of 1000 puts it at 600.
        Split.SplitterPosition = Me.Width * 60 / 100
    End Sub

    Private Sub cmdThoat_Click(sender As System.Object, e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub

    Private Sub LoadNhanVien()
        ' Shows the splash form, and DoEvents lets it paint before the blocking Fill below.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim i As Integer
        Dim kieusort, strsql As String
        ' Any value other than the two known settings gives an empty direction, so "order by stt"
        ' falls back to SQL Server's default ascending order.
        Select Case ts_kieusort
            Case "Tăng dần"
                kieusort = "ASC"
            Case "Giảm dần"
                kieusort = "DESC"
            Case Else
                kieusort = ""
        End Select
        strsql = "SELECT manv [Mã NV], hoten AS [Họ tên], ns AS [Năm sinh], gt AS [Giới tính], diachi AS [Địa chỉ], taikhoan as [Tài khoản] FROM dbo.tbl_nhanvien order by stt " & kieusort
        dt_adapter = New SqlDataAdapter(strsql, connectstring)
        dt_table = New DataTable("tbl_nhanvien")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ' The query above returns exactly six columns, so indexes 0 to 5 cover each of them.
        For i = 0 To 5
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        If GridView1.RowCount > 0 Then
            ' Restores the remembered row if it still exists, otherwise falls back to row 0, e.g.
            ' indext 7 with 5 rows becomes 0.
            If (indext >= 0) And (indext <= GridView1.RowCount - 1) Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            ' Setting the code fires txtMaNV_TextChanged, which marks this employee's rights in
            ' GridView2.
            txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV")
            txtTenNV.Text = GridView1.GetRowCellValue(indext, "Họ tên")
        End If
        GridView1.BestFitColumns()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub LoadChucNang()
        Dim duLieu As New ClsDuLieu
        Dim strSQL As String
        ' Excludes the mnThietLapPhong function and menu items with stt above 52; STR pads the
        ' category number with leading spaces, which LTRIM strips, so category 3 named X shows as
        ' "3. X".
        strSQL = "SELECT LTRIM(STR(l.stt) + '. ' + l.tenloai) as [Menu], mn.mamenu as [Mã CN], mn.tenmenu as [Tên chức năng] FROM dbo.tbl_loaimenu AS l INNER JOIN dbo.tbl_menu AS mn ON l.maloai = mn.maloai where mn.mamenu<>N'mnThietLapPhong' and mn.stt<=52 ORDER BY l.stt,mn.stt"
        dt_adapter = New SqlDataAdapter(strSQL, connectstring)
        dt_table = New DataTable("tbl_menu")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view
        GridView2.BestFitColumns()

        GridView2.Columns(0).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        GridView2.Columns(1).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        GridView2.Columns(2).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        ' Groups functions by category and expands every group so all function rows are visible
        ' for selection.
        GridView2.Columns("Menu").GroupIndex = 0 'gom nhom
        GridView2.ExpandAllGroups()
    End Sub

    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim index As Integer
        index = e.RowHandle
        ' Data rows get a 1-based number (handle 0 shows "1"); negative handles keep their default
        ' indicator text.
        If index < 0 Then
        Else
            index = index + 1
            e.Info.DisplayText = index.ToString
        End If
    End Sub

    Private Sub GridVie2_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim index As Integer
        index = e.RowHandle
        ' Group rows in this grouped grid have negative handles, so only function rows are
        ' numbered.
        If index < 0 Then
        Else
            index = index + 1
            e.Info.DisplayText = index.ToString
        End If
    End Sub

    Private Sub GridView1_ColumnFilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.ColumnFilterChanged
        ' Clearing the code makes the TextChanged handler clear the function selection, and the
        ' update button then refuses to save until a row is chosen again.
        txtMaNV.Text = ""
        txtTenNV.Text = ""
    End Sub

    Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        ' Negative handles, such as group or filter rows, do not name an employee and are ignored.
        If GridView1.FocusedRowHandle >= 0 Then
            indext = GridView1.FocusedRowHandle
            txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV")
            txtTenNV.Text = GridView1.GetRowCellValue(indext, "Họ tên")
        End If
    End Sub

    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 Then
            indext = GridView1.FocusedRowHandle
            txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV")
            txtTenNV.Text = GridView1.GetRowCellValue(indext, "Họ tên")
        End If
    End Sub

    Private Sub txtMaNV_TextChanged(sender As Object, e As System.EventArgs) Handles txtMaNV.TextChanged
        Dim duLieu = New ClsDuLieu
        ' Clears the previous employee's ticks first, then selects each function stored with q=1;
        ' quotes in the code are doubled for the SQL literal.
        GridView2.ClearSelection()
        Dim sqlStr As String
        sqlStr = "select manv, mamenu, q from tbl_quyen where manv='" & Replace(txtMaNV.Text, "'", "''") & "' and q=1"
        Dim dr As SqlDataReader = duLieu.ExeCuteReader(sqlStr)
        Dim index As Integer
        While (dr.Read)
            ' A stored menu code that is not in the grid, e.g. one excluded by LoadChucNang's
            ' filter, returns -1 and is skipped.
            index = FindValue(dr.GetString(1))
            If index >= 0 Then GridView2.SelectRow(index)
        End While
        dr.Close()
    End Sub
    ''' <summary>
    ''' Linear scan over data row handles that returns the first handle whose "Mã CN" equals gt, or
    ''' -1 when none matches.
    ''' </summary>
    Private Function FindValue(ByVal gt As String) As Integer
        Dim banGhi As Integer
        FindValue = -1
        For banGhi = 0 To GridView2.DataRowCount - 1
            If gt = GridView2.GetRowCellValue(banGhi, "Mã CN") Then
                FindValue = banGhi
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Builds a timestamp as month/day/year followed by 24-hour time, zero-padding each part below
    ''' 10, e.g. month 3, day 5, 9:07:03 gives "03/05/" plus the year and " 09:07:03".
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim buoi, ngay, thang As String
        Dim bayGio As Date = Date.Now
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
        ngaythaotac = thang & "/" & ngay & "/" & bayGio.Year

        If bayGio.Hour < 10 Then
            ngaythaotac = ngaythaotac & " 0" & bayGio.Hour
        Else
            ngaythaotac = ngaythaotac & " " & bayGio.Hour
        End If

        If bayGio.Minute < 10 Then
            ngaythaotac = ngaythaotac & ":0" & bayGio.Minute
        Else
            ngaythaotac = ngaythaotac & ":" & bayGio.Minute
        End If

        If bayGio.Second < 10 Then
            ngaythaotac = ngaythaotac & ":0" & bayGio.Second
        Else
            ngaythaotac = ngaythaotac & ":" & bayGio.Second
        End If
    End Function
    ''' <summary>
    ''' Appends one "name [q]" entry per stored right, ordered by menu stt, to strcapnhatcu, putting
    ''' the employee name before the first entry, e.g. two rows give "&lt;name&gt; có quyền: A [1];
    ''' B [0]"; the caller must reset the field first because this only appends.
    ''' </summary>
    Private Sub Layquyecu()
        Dim duLieu = New ClsDuLieu
        Dim strsql As String
        strsql = "SELECT dbo.tbl_menu.tenmenu, dbo.tbl_quyen.q, dbo.tbl_menu.stt FROM dbo.tbl_quyen INNER JOIN dbo.tbl_menu ON dbo.tbl_quyen.mamenu = dbo.tbl_menu.mamenu WHERE (dbo.tbl_quyen.manv = N'" & Replace(txtMaNV.Text, "'", "''") & "') ORDER BY dbo.tbl_menu.stt"
        Dim dr As SqlDataReader = duLieu.ExeCuteReader(strsql)
        While (dr.Read())
            If strcapnhatcu = "" Then
                strcapnhatcu = txtTenNV.Text & " có quyền: " & dr.GetString(0) & " [" & dr.GetValue(1) & "]"
            Else
                strcapnhatcu = strcapnhatcu & "; " & dr.GetString(0) & " [" & dr.GetValue(1) & "]"
            End If
        End While
        dr.Close()
    End Sub
    Private Sub cmdCapNhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCapNhat.Click
        ' With no employee chosen, it warns, focuses and selects the first employee row, and stops
        ' without saving.
        If txtMaNV.Text = "" Then
            MsgBox("Chưa chọn nhân viên")
            GridView1.Focus()
            If GridView1.RowCount > 0 Then
                GridView1.FocusedRowHandle = 0
                GridView1.SelectRow(GridView1.FocusedRowHandle)
            End If
            Exit Sub
        ElseIf txtTenNV.Text = "administrator" Then
            If taikhoan <> "admin" Then
                MsgBox("Chỉ có tài khoản admin mới có thể phâ quyền cho administrator")
                Exit Sub
            End If
        End If
        Dim duLieu = New ClsDuLieu
        Dim i, q As Integer
        Dim strsql As String
        strcapnhatcu = ""
        strcapnhatmoi = ""

        Call Layquyecu()

        ' Removing filters makes DataRowCount cover every function; otherwise functions hidden by
        ' a filter would be deleted below and never reinserted.
        GridView2.ClearColumnsFilter()
        ' Rights are replaced as a whole: every function row gets a fresh row with q=1 when
        ' selected and q=0 otherwise.
        strsql = "delete tbl_quyen where manv=N'" & Replace(txtMaNV.Text, "'", "''") & "'"
        duLieu.ExeCuteNonquery(strsql)
        For i = 0 To GridView2.DataRowCount - 1
            If GridView2.IsRowSelected(i) = True Then
                q = 1
            Else
                q = 0
            End If
            ' Rows with an empty code are skipped; the new summary records function codes, whereas
            ' the old summary records menu names.
            If GridView2.GetRowCellValue(i, "Mã CN") <> "" Then
                strsql = "insert into tbl_quyen values(N'" & Replace(txtMaNV.Text, "'", "''") & "','" & Replace(CStr(GridView2.GetRowCellValue(i, "Mã CN")), "'", "''") & "'," & q & ")"
                duLieu.ExeCuteNonquery(strsql)
                If strcapnhatmoi = "" Then
                    strcapnhatmoi = txtTenNV.Text & "; có quyền: " & GridView2.GetRowCellValue(i, "Mã CN") & "[" & q & "]"
                Else
                    strcapnhatmoi = strcapnhatmoi & "; " & GridView2.GetRowCellValue(i, "Mã CN") & "[" & q & "]"
                End If
            End If
        Next
        ' The log row holds the timestamp, the logged-in account, the action text, and the old and
        ' new summaries, with quotes doubled in each text value.
        strsql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Chập nhật phân quyền',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
        duLieu.ExeCuteNonquery(strsql)
        MsgBox("Phân quyền thành công")
        ' When ts_dangnhap is 1, the main form disables its menus and then reloads them from the
        ' rights of manvdn.
        If ts_dangnhap = 1 Then
            frmMain.DongmoMenu(False)
            frmMain.Loadquyen(manvdn)
        End If
    End Sub

End Class
