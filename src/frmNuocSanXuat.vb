' Maintains the tbl_nuocsanxuat rows through a grid bound to a DataView, a code box, a name box
' and a default checkbox, and writes a row to tbl_nhatky for each add, edit or delete done through
' the buttons. Loadnuocsanxuat refills the grid and copies the row at indext into the boxes, and
' grid clicks and key presses move indext while no save is pending. cmdMoi or cmdSua must run
' before cmdLuu, because the moi and sua flags they set decide whether cmdLuu inserts or updates,
' and cmdBoQua clears them again. When bienchonloai is non-empty the form also shows a pick button
' that hands the chosen code and name back through shared variables and closes the form. Printing
' rebuilds the list as a report, and the import menu loads rows from the Nuoc_SX sheet of an Excel
' workbook.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Public Class frmNuocSanXuat
    ''' <summary>
    ''' Table, view and adapter are replaced with new objects on every Loadnuocsanxuat call; the
    ''' grid is bound to dt_view, not to the table directly.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter
    ''' <summary>
    ''' Mode flags: cmdMoi sets moi, cmdSua sets sua, and cmdLuu and cmdBoQua branch on them. When
    ''' both are False the form is only browsing.
    ''' </summary>
    Dim moi As Boolean
    Dim sua As Boolean
    ''' <summary>
    ''' Row handle of the grid row currently shown in the text boxes. Loadnuocsanxuat refocuses this
    ''' handle after a reload and resets it to 0 when it falls outside the row range.
    ''' </summary>
    Dim indext As Integer
    ''' <summary>
    ''' Before and after descriptions of a row, built as "Mã nước SX: code; tên nước sản xuất: name;
    ''' check state", which go into the two text columns of each tbl_nhatky entry.
    ''' </summary>
    Dim strcapnhatcu, strcapnhatmoi As String
    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a '...' SQL literal. For example,
    ''' O'Hara becomes O''Hara.
    ''' </summary>
    Private Function ChuanSQL(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function
    ''' <summary>
    ''' Fonts are applied only when ts_fontName is set. The focus colours and the button layout
    ''' below are applied every time.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' The footer gets a bold font built from ts_fontName and ts_fontsize instead of
            ' ts_myFont.
            GridView1.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont

            lblMaNuocSX.AppearanceItemCaption.Font = ts_myFont
            lblTenNuocSX.AppearanceItemCaption.Font = ts_myFont

            txtMaNuocSX.Font = ts_myFont
            txtTenNuocSX.Font = ts_myFont
            chkMacDinh.Font = ts_myFont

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

        txtMaNuocSX.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTenNuocSX.Properties.AppearanceFocused.BackColor = ts_colorText
        chkMacDinh.Properties.AppearanceFocused.BackColor = ts_colorText

        ' Buttons are chained left to right, each starting at the previous button's right edge.
        ' For example, cmdMoi at Left 10 with Width 80 puts cmdLuu at Left 90.
        cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
        cmdBoQua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoQua.Left + cmdBoQua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width

        ' In pick mode cmdChon is slotted in after cmdSua. Otherwise it is hidden and cmdInDS
        ' takes its place, so the buttons after it shift left.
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
    ''' Enables only the name box and the checkbox; the code box is left as it is. The auto filter
    ''' row is hidden while editing and shown again while browsing.
    ''' </summary>
    Private Sub MoText(ByVal gt As Boolean)
        txtTenNuocSX.Enabled = gt
        chkMacDinh.Enabled = gt
        If gt = True Then
            GridView1.OptionsView.ShowAutoFilterRow = False
        Else
            GridView1.OptionsView.ShowAutoFilterRow = True
        End If
    End Sub
    Private Sub XoaText()
        txtMaNuocSX.Text = ""
        txtTenNuocSX.Text = ""
        chkMacDinh.Checked = False
    End Sub
    ''' <summary>
    ''' Arguments in order: new, save, cancel, delete, edit, pick. Callers use
    ''' (True,False,False,True,True,True) for browsing a row and (False,True,True,False,False,False)
    ''' for editing. cmdImport is not covered here, so callers set it separately.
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
    ''' Returns True after showing a message when the code or the name is empty. The code is checked
    ''' first, and only the name box receives focus. cmdLuu stops when this returns True.
    ''' </summary>
    Private Function TextRong() As Boolean
        If txtMaNuocSX.Text = "" Then
            MsgBox("Chưa có mã nước sản xuất")
            Return True
        End If
        If txtTenNuocSX.Text = "" Then
            MsgBox("Chưa có tên nước sản xuất")
            txtTenNuocSX.Focus()
            Return True
        End If
        Return False
    End Function
    Private Sub Loadnuocsanxuat()
        ' The flash form is shown and DoEvents lets it paint before the blocking query runs.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim kieu As String
        ' Maps the ts_kieusort setting to a sort direction. "Tăng dần" gives ASC, "Giảm dần" gives
        ' DESC, and anything else adds nothing, which SQL Server treats as ascending.
        Select Case ts_kieusort
            Case "Tăng dần"
                kieu = "ASC"
            Case "Giảm dần"
                kieu = "DESC"
            Case Else
                kieu = ""
        End Select
        ' Rows are ordered by stt, not by code. The bracketed aliases become the grid's field
        ' names, and every GetRowCellValue call in this form looks columns up by these exact
        ' strings, so an alias can only change together with those lookups.
        Dim cmdText As String = "select manuocsx as [Mã nước SX], tennuocsx as [Tên nước sản xuất], macdinh as [Mặc định] from tbl_nuocsanxuat order by stt " + kieu
        dt_adapter = New SqlDataAdapter(cmdText, connectstring)
        dt_table = New DataTable("tbl_nuocsanxuat")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ' Columns are addressed by position, matching the select order: 0 is the code, 1 is the
        ' name, 2 is the default flag.
        GridView1.Columns(1).MinWidth = 200
        GridView1.Columns(0).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        GridView1.Columns(1).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        GridView1.Columns(2).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        ' Keeps the previous row focused when it still exists. For example, indext 5 with only 3
        ' rows falls back to row 0, and indext becomes 0.
        If GridView1.RowCount > 0 Then
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            txtMaNuocSX.Text = GridView1.GetRowCellValue(indext, "Mã nước SX")
            txtTenNuocSX.Text = GridView1.GetRowCellValue(indext, "Tên nước sản xuất")
            ' The default column value is assigned straight to Checked.
            chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
            MoButton(True, False, False, True, True, True)
        Else
            ' An empty list clears the boxes and leaves only the new button usable.
            XoaText()
            MoButton(True, False, False, False, False, False)
        End If
        GridView1.BestFitColumns()
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Clears pick mode so the next opening of the form starts without the pick button.
    ''' </summary>
    Private Sub frmNuocSanXuat_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        bienchonloai = ""
    End Sub
    ''' <summary>
    ''' Escape while a save is pending moves focus to the save button instead of closing the form.
    ''' Otherwise it closes the form.
    ''' </summary>
    Private Sub frmNuocSanXuat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If cmdLuu.Enabled = True Then
                cmdLuu.Focus()
            Else
                Me.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' SetFont runs first because it sets cmdChon's visibility and the button positions. MoButton
    ''' then disables everything except the new button, and Loadnuocsanxuat re-enables delete, edit
    ''' and pick when rows exist.
    ''' </summary>
    Private Sub frmNuocSanXuat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        moi = False
        sua = False
        MoText(False)
        MoButton(True, False, False, False, False, False)
        Loadnuocsanxuat()
        ' In pick mode with rows, the grid is focused at handle -999997 on the name column with
        ' its editor open. Otherwise the new button gets focus.
        If bienchonloai <> "" Then
            If GridView1.RowCount > 0 Then
                GridView1.FocusedRowHandle = -999997
                GridView1.FocusedColumn = GridView1.Columns("Tên nước sản xuất")
                GridView1.ShowEditor()
            Else
                cmdMoi.Select()
            End If
        Else
            cmdMoi.Select()
        End If
        ' Reset here; only cmdChon_Click sets it back to True.
        cochon = False
    End Sub

    ''' <summary>
    ''' Clears the boxes and shows the value from dl.NextId for this table and column, with argument
    ''' 5, as the proposed code. Import is disabled until the save or cancel finishes.
    ''' </summary>
    Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
        MoText(True)
        XoaText()
        MoButton(False, True, True, False, False, False)
        cmdImport.Enabled = False
        Dim dl As New ClsDuLieu
        txtMaNuocSX.Text = dl.NextId("tbl_nuocsanxuat", "manuocsx", 5)
        txtTenNuocSX.Focus()
        moi = True
        sua = False
    End Sub

    ''' <summary>
    ''' Builds the log time as month/day/year hour:minute:second, padding each part below 10 with a
    ''' leading zero. For example, day 5, month 3, 9:07:03 gives "03/05/year 09:07:03".
    ''' </summary>
    Function ngaythaotac() As String
        Dim ngaygio As String
        Dim bayGio As Date = Date.Now
        Dim ngay As String
        If bayGio.Day < 10 Then
            ngay = "0" & bayGio.Day
        Else
            ngay = bayGio.Day
        End If
        Dim thang As String
        If bayGio.Month < 10 Then
            thang = "0" & bayGio.Month
        Else
            thang = bayGio.Month
        End If
        ngaygio = thang & "/" & ngay & "/" & bayGio.Year
        If bayGio.Hour < 10 Then
            ngaygio = ngaygio & " 0" & bayGio.Hour
        Else
            ngaygio = ngaygio & " " & bayGio.Hour
        End If
        If bayGio.Minute < 10 Then
            ngaygio = ngaygio & ":0" & bayGio.Minute
        Else
            ngaygio = ngaygio & ":" & bayGio.Minute
        End If
        If bayGio.Second < 10 Then
            ngaygio = ngaygio & ":0" & bayGio.Second
        Else
            ngaygio = ngaygio & ":" & bayGio.Second
        End If
        Return ngaygio
    End Function

    ''' <summary>
    ''' Saves the boxes as a new row when moi is set, or as an update when sua is set. Both paths
    ''' log old and new text to tbl_nhatky, reload the grid and return to browsing.
    ''' </summary>
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        If TextRong() = True Then Exit Sub
        Dim dl As New ClsDuLieu
        Dim macdinh As Integer
        Dim cmdText As String
        If chkMacDinh.Checked = True Then
            macdinh = 1
        Else
            macdinh = 0
        End If
        ' The new-value text is built before branching, so both the insert and update logs use the
        ' values being saved.
        strcapnhatmoi = "Mã nước SX: " & txtMaNuocSX.Text & "; tên nước sản xuất: " & txtTenNuocSX.Text & "; " & chkMacDinh.CheckState
        Dim dr As SqlDataReader
        If moi = True Then
            ' A code that already exists aborts the save. A fresh code from NextId is put into the
            ' box, so the user only has to press save again.
            cmdText = "select manuocsx from tbl_nuocsanxuat where manuocsx=N'" + ChuanSQL(txtMaNuocSX.Text) + "'"
            dr = dl.ExeCuteReader(cmdText)
            If dr.Read Then
                MsgBox("Nước sản xuất trùng mã số")
                txtMaNuocSX.Text = dl.NextId("tbl_nuocsanxuat", "manuocsx", 5)
                dr.Close()
                Exit Sub
            Else
                dr.Close()
            End If
            ' Only one row may have the default flag. A new default row is refused when any row
            ' already has macdinh=1.
            If macdinh = 1 Then
                cmdText = "select manuocsx from tbl_nuocsanxuat where macdinh=1"
                Dim dr1 As SqlDataReader
                dr1 = dl.ExeCuteReader(cmdText)
                If dr1.Read Then
                    dr1.Close()
                    MsgBox("Trong danh mục nước sản xuất đã có mặc định rồi, không thể mặc định cùng lúc 2 nước sản xuất")
                    chkMacDinh.Focus()
                    Exit Sub
                Else
                    dr1.Close()
                End If
            End If
            dr.Close()
            ' Values are given by position without column names, so this insert depends on the
            ' table's column order: code, name, default.
            cmdText = "insert into tbl_nuocsanxuat values(N'" & ChuanSQL(txtMaNuocSX.Text) & "',N'" + ChuanSQL(txtTenNuocSX.Text) + "'," & macdinh & ")"
            dl.ExeCuteNonquery(cmdText)
            ' Points indext at the spot the new row takes after the reload. With DESC sorting that
            ' is 0. Otherwise it is the old row count; for example, 4 rows before the save give
            ' indext 4, the last handle once the reload brings 5 rows.
            If ts_kieusort = "Giảm dần" Then
                indext = 0
            Else
                indext = GridView1.RowCount
            End If
            ' Log columns by position: time, account, action text, old description, new
            ' description.
            cmdText = "insert into tbl_nhatky values('" + ngaythaotac() + "','" + ChuanSQL(taikhoan) + "',N'Thêm mới nước sản xuất',N'" + ChuanSQL(strcapnhatcu) + "',N'" + ChuanSQL(strcapnhatmoi) + "')"
            dl.ExeCuteNonquery(cmdText)
            Loadnuocsanxuat()
            MsgBox("Lưu thành công")
            MoText(False)
            MoButton(True, False, False, True, True, True)
            cmdImport.Enabled = True
            moi = False
            cmdMoi.Focus()
        End If
        ' The default check excludes the row's own code, so re-saving the row that is already the
        ' default passes.
        If sua = True Then
            If macdinh = 1 Then
                cmdText = "select manuocsx from tbl_nuocsanxuat where manuocsx<>N'" & ChuanSQL(txtMaNuocSX.Text) & "' and macdinh=1"
                Dim dr1 As SqlDataReader
                dr1 = dl.ExeCuteReader(cmdText)
                If dr1.Read Then
                    dr1.Close()
                    MsgBox("Trong danh mục nước sản xuất đã có mặc định rồi, không thể mặc định cùng lúc 2 nước sản xuất")
                    chkMacDinh.Focus()
                    Exit Sub
                Else
                    dr1.Close()
                End If
            End If
            ' The update is keyed on the code, which cmdSua locks, so only the name and the
            ' default flag change.
            cmdText = "update tbl_nuocsanxuat set tennuocsx=N'" + ChuanSQL(txtTenNuocSX.Text) + "', macdinh=" & macdinh & " where manuocsx=N'" & ChuanSQL(txtMaNuocSX.Text) & "'"
            dl.ExeCuteNonquery(cmdText)
            cmdText = "insert into tbl_nhatky values('" + ngaythaotac() + "','" + ChuanSQL(taikhoan) + "',N'Cập nhật nước sản xuất',N'" + ChuanSQL(strcapnhatcu) + "',N'" + ChuanSQL(strcapnhatmoi) + "')"
            dl.ExeCuteNonquery(cmdText)
            Loadnuocsanxuat()
            MsgBox("Sửa thành công")
            MoText(False)
            MoButton(True, False, False, True, True, True)
            cmdImport.Enabled = True
            sua = False
            cmdMoi.Focus()
        End If
        ' After a save, the saved values become the "old" description for whatever is logged next.
        strcapnhatcu = "Mã nước SX: " & txtMaNuocSX.Text & "; tên nước sản xuất: " & txtTenNuocSX.Text & "; " & chkMacDinh.CheckState
    End Sub

    ''' <summary>
    ''' Discards the pending input by reloading the boxes from grid row indext and returning to
    ''' browsing. After a cancelled add with indext below 0, row 0 is shown instead. With an empty
    ''' grid, the boxes are cleared.
    ''' </summary>
    Private Sub cmdBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoQua.Click
        MoText(False)
        If moi = True Then
            If GridView1.RowCount > 0 Then
                If indext >= 0 Then
                    txtMaNuocSX.Text = GridView1.GetRowCellValue(indext, "Mã nước SX")
                    txtTenNuocSX.Text = GridView1.GetRowCellValue(indext, "Tên nước sản xuất")
                    chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
                    MoButton(True, False, False, True, True, True)
                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtMaNuocSX.Text = GridView1.GetRowCellValue(indext, "Mã nước SX")
                    txtTenNuocSX.Text = GridView1.GetRowCellValue(indext, "Tên nước sản xuất")
                    chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
                    MoButton(True, False, False, True, True, True)
                End If
            Else
                XoaText()
                MoButton(True, False, False, False, False, False)
            End If
            cmdImport.Enabled = True
            moi = False
        Else
            ' For a cancelled edit, the row has not changed in the grid, so reading indext again
            ' restores the values from before the edit.
            txtMaNuocSX.Text = GridView1.GetRowCellValue(indext, "Mã nước SX")
            txtTenNuocSX.Text = GridView1.GetRowCellValue(indext, "Tên nước sản xuất")
            chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
            MoButton(True, False, False, True, True, True)
            cmdImport.Enabled = True
            sua = False
        End If
    End Sub

    ''' <summary>
    ''' An empty code box only shows a message and focuses the first row. Otherwise deletion is
    ''' refused while any tbl_mathang row uses the code, and it is confirmed with a Yes/No prompt.
    ''' </summary>
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        If txtMaNuocSX.Text = "" Then
            MsgBox("Chưa chọn nước sản xuất")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtMaNuocSX.Text = GridView1.GetRowCellValue(indext, "Mã nước SX")
                txtTenNuocSX.Text = GridView1.GetRowCellValue(indext, "Tên nước sản xuất")
                chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
                MoButton(True, False, False, True, True, True)
            End If
        Else
            Dim cmdText As String
            Dim dl As New ClsDuLieu
            cmdText = "select mamh,tenmh from tbl_mathang where manuocsx=N'" + ChuanSQL(txtMaNuocSX.Text) + "'"
            Dim dr As SqlDataReader
            dr = dl.ExeCuteReader(cmdText)
            If dr.Read Then
                ' The message names the first matching item, read from the mamh and tenmh columns.
                MsgBox("Nước sản xuất này đã sử dụng trong danh mục mặt hàng rồi, không xóa được" + Chr(13) + "Mặt hàng sở hữu nước sản xuất này là: " + dr.GetString(0) + ": " + dr.GetString(1))
                dr.Close()
                Exit Sub
            End If
            dr.Close()
            Dim traloi As MsgBoxResult
            traloi = MsgBox("Bạn có chắc xóa nước sản xuất này không?", MsgBoxStyle.YesNo)
            If traloi = MsgBoxResult.Yes Then
                Dim xoa As New ClsDuLieu
                ' For a deletion the new-value text is left empty, and the log row is written
                ' before the delete runs.
                strcapnhatcu = "Mã nước SX: " & txtMaNuocSX.Text & "; tên nước sản xuất: " & txtTenNuocSX.Text & "; " & chkMacDinh.CheckState
                strcapnhatmoi = ""
                cmdText = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" + ChuanSQL(taikhoan) + "',N'Xoá nước sản xuất',N'" + ChuanSQL(strcapnhatcu) + "',N'" + ChuanSQL(strcapnhatmoi) + "')"
                xoa.ExeCuteNonquery(cmdText)
                cmdText = "delete from tbl_nuocsanxuat where manuocsx=N'" & ChuanSQL(txtMaNuocSX.Text) & "'"
                xoa.ExeCuteNonquery(cmdText)
                ' The row is removed from the grid directly instead of reloading, so indext must
                ' be corrected afterwards.
                GridView1.DeleteRow(indext)
                GridView1.UpdateCurrentRow()
                If GridView1.RowCount > 0 Then
                    ' When the deleted row was the last one, the selection steps back one. For
                    ' example, 3 rows with indext 2 leave 2 rows, and indext becomes 1.
                    If indext >= GridView1.RowCount Then
                        indext = indext - 1
                    End If
                    txtMaNuocSX.Text = GridView1.GetRowCellValue(indext, "Mã nước SX")
                    txtTenNuocSX.Text = GridView1.GetRowCellValue(indext, "Tên nước sản xuất")
                    chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
                    MoButton(True, False, False, True, True, True)
                    strcapnhatcu = "Mã nước SX: " & txtMaNuocSX.Text & "; tên nước sản xuất: " & txtTenNuocSX.Text & "; " & chkMacDinh.CheckState
                Else
                    XoaText()
                    MoButton(True, False, False, False, False, False)
                End If
                cmdMoi.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records the current values as the old description before editing, so the log can show before
    ''' and after. The code box is disabled because the update finds the row by its code.
    ''' </summary>
    Private Sub cmdSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSua.Click
        If txtMaNuocSX.Text = "" Then
            MsgBox("Chưa chọn nước sản xuất")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtMaNuocSX.Text = GridView1.GetRowCellValue(indext, "Mã nước SX")
                txtTenNuocSX.Text = GridView1.GetRowCellValue(indext, "Tên nước sản xuất")
                chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
                MoButton(True, False, False, True, True, True)
            End If
        Else
            strcapnhatcu = "Mã nước SX: " & txtMaNuocSX.Text & "; tên nước sản xuất: " & txtTenNuocSX.Text & "; " & chkMacDinh.CheckState
            MoText(True)
            txtMaNuocSX.Enabled = False
            MoButton(False, True, True, False, False, False)
            cmdImport.Enabled = False
            txtTenNuocSX.Focus()
            moi = False
            sua = True
        End If
    End Sub

    ''' <summary>
    ''' A filter change alters which rows are visible and which rows the handles refer to. The boxes
    ''' are therefore cleared, and delete, edit and pick stay off until a row is chosen again.
    ''' </summary>
    Private Sub GridView1_ColumnFilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.ColumnFilterChanged
        MoButton(True, False, False, False, False, False)
        XoaText()
    End Sub

    ''' <summary>
    ''' Numbers data rows from 1 in the indicator column; for example, handle 0 shows "1". Negative
    ''' handles keep their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim id As Integer = e.RowHandle
        If id >= 0 Then
            id += 1
            e.Info.DisplayText = id.ToString
        End If
    End Sub

    ''' <summary>
    ''' Copies the focused row into the boxes after keyboard navigation. This happens only while no
    ''' save is pending and the handle is a data row (0 or above), so unsaved input is never
    ''' overwritten.
    ''' </summary>
    Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        If GridView1.FocusedRowHandle >= 0 And cmdLuu.Enabled = False Then
            indext = GridView1.FocusedRowHandle
            txtMaNuocSX.Text = GridView1.GetRowCellValue(indext, "Mã nước SX")
            txtTenNuocSX.Text = GridView1.GetRowCellValue(indext, "Tên nước sản xuất")
            chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
            cmdSua.Enabled = True
            cmdXoa.Enabled = True
            cmdChon.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The same synchronisation as the KeyUp handler, triggered by a mouse click on a row.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 And cmdLuu.Enabled = False Then
            indext = GridView1.FocusedRowHandle
            txtMaNuocSX.Text = GridView1.GetRowCellValue(indext, "Mã nước SX")
            txtTenNuocSX.Text = GridView1.GetRowCellValue(indext, "Tên nước sản xuất")
            chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
            cmdSua.Enabled = True
            cmdXoa.Enabled = True
            cmdChon.Enabled = True
        End If
    End Sub

    Private Sub txtMaNuocSX_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaNuocSX.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtTenNuocSX.Focus()
        End If
    End Sub

    Private Sub txtTenNuocSX_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenNuocSX.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkMacDinh.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter on the checkbox saves, ending the Enter chain code, then name, then checkbox. The Left
    ''' arrow key goes back to the name box.
    ''' </summary>
    Private Sub cdkMacDinh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkMacDinh.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call cmdLuu_Click(sender, e)
        ElseIf e.KeyCode = Keys.Left Then
            txtTenNuocSX.Focus()
        End If
    End Sub

    Private Sub cmdDongLai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDongLai.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Re-cases the whole name after every key according to ts_dinhdangvb; for example, "viet nam"
    ''' under "Hoa đầu từ" becomes "Viet Nam". Setting Text moves the caret, so its position is
    ''' saved and restored. Any other setting leaves the text untouched.
    ''' </summary>
    Private Sub txtTenNuocSX_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenNuocSX.KeyUp
        Select Case ts_dinhdangvb
            Case "Chữ hoa"
                Dim ss As Integer = txtTenNuocSX.SelectionStart
                txtTenNuocSX.Text = StrConv(txtTenNuocSX.Text, VbStrConv.Uppercase)
                txtTenNuocSX.SelectionStart = ss
            Case "Chữ thường"
                Dim ss As Integer = txtTenNuocSX.SelectionStart
                txtTenNuocSX.Text = StrConv(txtTenNuocSX.Text, VbStrConv.Lowercase)
                txtTenNuocSX.SelectionStart = ss
            Case "Hoa đầu từ"
                Dim ss As Integer = txtTenNuocSX.SelectionStart
                txtTenNuocSX.Text = StrConv(txtTenNuocSX.Text, VbStrConv.ProperCase)
                txtTenNuocSX.SelectionStart = ss
        End Select
    End Sub

    ''' <summary>
    ''' In pick mode, Enter on the grid acts like the pick button.
    ''' </summary>
    Private Sub gv1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If bienchonloai <> "" Then
                Call cmdChon_Click(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' In pick mode, a left double-click on the grid acts like the pick button.
    ''' </summary>
    Private Sub gv1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gv1.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If bienchonloai <> "" Then
                Call cmdChon_Click(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the "mathang" caller is handled. It receives the code and name through maloaichon and
    ''' tenloaichon, and cochon=True marks that a choice was made. Any other non-empty bienchonloai
    ''' does nothing.
    ''' </summary>
    Private Sub cmdChon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChon.Click
        If txtMaNuocSX.Text = "" Then
            MsgBox("Không có dữ liệu chọn")
        Else
            Select Case bienchonloai
                Case "mathang"
                    maloaichon = txtMaNuocSX.Text
                    tenloaichon = txtTenNuocSX.Text
                    cochon = True
                    bienchonloai = ""
                    Me.Close()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Runs the same query as Loadnuocsanxuat through a DevExpress SqlDataSource using SQL Server
    ''' login parameters. The report is shown in a frmIn window inside frmMain.
    ''' </summary>
    Private Sub cmdInDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInDS.Click
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim rp As New rpDanhSachNuocSX
        Dim dl As New ClsDuLieu
        Dim ngay As String
        Dim ngayIn As Date = Now
        ' Day and month are padded to two digits for the place-and-date line of the report header.
        If ngayIn.Day < 10 Then
            ngay = "0" & ngayIn.Day
        Else
            ngay = ngayIn.Day.ToString()
        End If
        Dim thang As String
        If ngayIn.Month < 10 Then
            thang = "0" & ngayIn.Month
        Else
            thang = ngayIn.Month.ToString()
        End If
        rp.lblDonVi.Text = ts_tendonvi
        rp.lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        rp.lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        rp.lblNgayin.Text = ts_diadanh & ", ngày " & ngay & " tháng " & thang & " năm " & ngayIn.Year
        rp.lblTuade.Text = "DANH SÁCH NƯỚC SẢN XUẤT"

        Dim kieu As String
        Select Case ts_kieusort
            Case "Tăng dần"
                kieu = "ASC"
            Case "Giảm dần"
                kieu = "DESC"
            Case Else
                kieu = ""
        End Select
        Dim cmdText As String = "select manuocsx as [Mã nước SX], tennuocsx as [Tên nước sản xuất], macdinh as [Mặc định] from tbl_nuocsanxuat order by stt " + kieu
        Dim connection As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
        Dim ds As New DevExpress.DataAccess.Sql.SqlDataSource(connection)
        Dim query As New DevExpress.DataAccess.Sql.CustomSqlQuery()
        query.Name = "CustomSqlQuery"
        query.Sql = cmdText
        ds.Queries.Add(query)
        ' The grid's active filter string is copied to the report. It uses the same column aliases
        ' as the report query, so the report keeps the same rows the grid filter keeps.
        rp.FilterString = GridView1.ActiveFilterString
        rp.DataSource = ds
        rp.DataMember = "CustomSqlQuery"
        rp.CreateDocument()
        Dim f As New frmIn
        f.Text = "Danh sách nước sản xuất"
        f.DocumentViewer1.DocumentSource = rp
        f.cmdCauHinh.Enabled = False
        f.MdiParent = frmMain
        f.Show()
        f.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Drops the COM wrapper for obj and then forces a garbage collection. An exception, for
    ''' example when obj is Nothing, is only printed to the debug output, so callers can pass
    ''' variables that were never assigned.
    ''' </summary>
    Public Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            Debug.Print(ex.ToString)
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the workbook in a hidden Excel instance and inserts one row per data row of the
    ''' Nuoc_SX sheet's current region. Column 1 is the code, column 2 the name, and column 3 the
    ''' default flag. All COM objects are released on every exit path before the grid is reloaded.
    ''' </summary>
    Private Sub DocExcel(ByVal path As String)
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim dl As New ClsDuLieu
        Dim cmdText As String
        Dim xlApp As Excel.Application = Nothing
        Dim xlRange2, xlRange1, xlRange, xlRange3 As Excel.Range
        Dim xlWorkBook As Excel.Workbook
        Dim xlWorkBooks As Excel.Workbooks = Nothing
        xlWorkBook = Nothing
        Dim xlWorkSheet As Excel.Worksheet = Nothing
        Dim xlWorkSheets As Excel.Sheets = Nothing
        xlRange1 = Nothing
        xlRange = Nothing
        xlRange3 = Nothing
        xlRange2 = Nothing
        Dim so_dong As Integer
        Dim _comclass As Type = GetType(Excel.Application)
        xlApp = CType(Activator.CreateInstance(_comclass), Excel.Application)
        Try
            xlApp.DisplayAlerts = False
            xlWorkBooks = xlApp.Workbooks
            xlWorkBook = xlWorkBooks.Open(path)
            xlApp.Visible = False
            xlWorkSheets = xlWorkBook.Sheets
            xlWorkSheet = xlWorkSheets("Nuoc_SX")
            xlRange = xlWorkSheet.UsedRange.CurrentRegion()
            Dim traloi As MsgBoxResult
            ' Yes empties tbl_nuocsanxuat once the first row has passed the check; No appends to
            ' the existing entries.
            traloi = MsgBox("Chọn Yes để thay thế dữ liệu đang có, chọn No để thêm vào cuối danh sách dữ liệu đang có", MsgBoxStyle.YesNo)
            If traloi = MsgBoxResult.Yes Then
                dl.BatDauGiaoDich()
            End If
            ' Row 1 of the region is taken as the header, so data starts at row 2. Each row is
            ' inserted as soon as it is read, so an empty cell in column 1 or 2 stops the import
            ' with the earlier rows already applied after No. After Yes the delete and the
            ' inserts are committed only after the last row, so such a stop, or a failure, leaves
            ' the old entries as they were.
            For so_dong = 2 To xlRange.Rows.Count
                ' Uses Or, so both cells are read. An empty cell's Value is Nothing, which
                ' triggers the stop.
                If xlRange.Cells(so_dong, 1).Value = Nothing Or xlRange.Cells(so_dong, 2).Value = Nothing Then
                    dl.KetThucGiaoDich(False)
                    frmFlash.Close()
                    Application.DoEvents()
                    MsgBox("Dữ liệu cột 1, 2, 3 trong file dữ liệu không thể rổng")
                    releaseObject(xlRange2)
                    releaseObject(xlRange3)
                    releaseObject(xlRange)
                    xlWorkBook.Close()
                    xlApp.Quit()
                    releaseObject(xlWorkSheets)
                    releaseObject(xlWorkSheet)
                    releaseObject(xlWorkBook)
                    releaseObject(xlWorkBooks)
                    releaseObject(xlApp)
                    Loadnuocsanxuat()
                    Exit Sub
                End If
                ' With Yes, the table is emptied once, at the first row that passed the check.
                ' traloi is then switched to No so later rows only insert.
                If traloi = MsgBoxResult.Yes Then
                    cmdText = "delete from tbl_nuocsanxuat"
                    dl.ExeCuteNonquery(cmdText)
                    traloi = MsgBoxResult.No
                End If
                ' Code and name are trimmed and quote-escaped. The default flag goes through Val,
                ' so text that is not numeric becomes 0.
                cmdText = "insert into tbl_nuocsanxuat values(N'" & ChuanSQL(Trim(xlRange.Cells(so_dong, 1).value)) & "',N'" & ChuanSQL(Trim(xlRange.Cells(so_dong, 2).value)) & "'," & Val(xlRange.Cells(so_dong, 3).value) & ")"
                dl.ExeCuteNonquery(cmdText)
            Next
            ' traloi is still Yes here only when the loop never ran. For example, a region holding
            ' just the header row empties the table with Yes.
            If traloi = MsgBoxResult.Yes Then
                cmdText = "delete from tbl_nuocsanxuat"
                dl.ExeCuteNonquery(cmdText)
            End If
            releaseObject(xlRange2)
            releaseObject(xlRange3)
            releaseObject(xlRange)
            xlWorkBook.Close()
            xlApp.Quit()
            releaseObject(xlWorkSheets)
            releaseObject(xlWorkSheet)
            releaseObject(xlWorkBook)
            releaseObject(xlWorkBooks)
            releaseObject(xlApp)
            dl.KetThucGiaoDich(True)
        Catch ex As Exception
            dl.KetThucGiaoDich(False)
            frmFlash.Close()
            Application.DoEvents()
            releaseObject(xlRange2)
            releaseObject(xlRange3)
            releaseObject(xlRange)
            If xlWorkBook IsNot Nothing Then xlWorkBook.Close()
            xlApp.Quit()
            releaseObject(xlWorkSheets)
            releaseObject(xlWorkSheet)
            releaseObject(xlWorkBook)
            releaseObject(xlWorkBooks)
            releaseObject(xlApp)
            MsgBox("Lỗi import!")
            Loadnuocsanxuat()
            Exit Sub
        End Try
        frmFlash.Close()
        Application.DoEvents()
        Loadnuocsanxuat()
        MsgBox("Import thành công")
    End Sub
    ''' <summary>
    ''' Cancelling the file dialog leaves the data untouched. Otherwise the chosen .xls or .xlsx
    ''' path goes to DocExcel.
    ''' </summary>
    Private Sub mnImport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnImport.ItemClick
        OpenFileDialog1.Title = "Chọn file dữ liệu import"
        OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls|Excel files (*.xlsx)|*.xlsx"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            DocExcel(OpenFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Opens Import.xlsx from the application folder on its Nuoc_SX sheet, the sheet name DocExcel
    ''' reads, and leaves Excel visible and open for the user to fill in. Excel is created through
    ''' late binding on plain Object variables.
    ''' </summary>
    Private Sub mnMauchuan_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnMauchuan.ItemClick
        nhanflash = "Đang xuất dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        ' The culture is set to en-US while Excel is driven and put back at the end, also when
        ' opening the template fails.
        Dim ci As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim XlsApp, XlsWorkBooks, XlsWorkBook, XlsSheet As Object
        Try
            XlsApp = CreateObject("Excel.Application")
            XlsWorkBooks = XlsApp.Workbooks
            XlsWorkBook = XlsWorkBooks.Open(Application.StartupPath + "\Import.xlsx")
            XlsSheet = XlsWorkBook.Worksheets("Nuoc_SX")
            XlsSheet.select()
            frmFlash.Close()
            Application.DoEvents()
            XlsSheet.application.visible = True
        Catch ex As Exception
            ' Excel is quit and released only if it was created before the failure. Otherwise
            ' there is nothing to close.
            If XlsApp IsNot Nothing Then
                XlsApp.Quit()
                releaseObject(XlsApp)
            End If
            frmFlash.Close()
            Application.DoEvents()
            MsgBox(ex.Message)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = ci
        End Try
    End Sub

End Class
