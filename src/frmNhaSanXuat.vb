' Maintains the manufacturer list in tbl_nhasanxuat through a grid and an edit panel, with add,
' edit, delete, print, Excel import, a blank import template and a pick mode that hands a chosen
' manufacturer back through shared variables. Loadnhasanxuat refills the grid and the panel from
' the database after each change. indext carries the focused row handle between grid events, save,
' cancel and delete. The moi and sua flags choose which branch cmdLuu runs, and an enabled cmdLuu
' is how the handlers tell that an edit is open. Each add, edit and delete also writes a row to
' tbl_nhatky with before and after text held in strcapnhatcu and strcapnhatmoi.
Option Strict Off
Option Explicit On
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.Parameters
Imports DevExpress.DataAccess.ConnectionParameters
Imports DevExpress.DataAccess.Sql
Public Class frmNhaSanXuat

    ''' <summary>
    ''' Replaced on every Loadnhasanxuat call; the grid binds to dt_view, which wraps this table.
    ''' </summary>
    Dim dt_table As DataTable = New DataTable
    Dim dt_view As DataView = New DataView
    Dim dt_adapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Mode flags: moi means the panel holds a new record, sua an edit of the focused one; cmdLuu
    ''' runs the matching branch and clears the flag on success.
    ''' </summary>
    Dim moi, sua As Boolean
    ''' <summary>
    ''' Row handle of the record shown in the panel, kept in step with grid clicks and key moves and
    ''' used to restore focus after a reload.
    ''' </summary>
    Dim indext As Integer
    ''' <summary>
    ''' Before and after descriptions of a record that go into the log row; strcapnhatcu is captured
    ''' when an edit starts, after each save and around a delete.
    ''' </summary>
    Dim strcapnhatcu, strcapnhatmoi As String
    ''' <summary>
    ''' Applies the shared font to the grid, editors, buttons and popup menu only when a font name
    ''' is set, but always applies the focus colours, then lays the toolbar buttons out edge to edge
    ''' starting from cmdMoi.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            Me.GridView1.Appearance.FocusedRow.Font = ts_myFont
            Me.GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' The footer alone gets a bold font built from the shared font's name and size instead
            ' of the shared font object.
            Me.GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, System.Drawing.FontStyle.Bold)
            Me.GridView1.Appearance.GroupFooter.Font = ts_myFont
            Me.GridView1.Appearance.GroupPanel.Font = ts_myFont
            Me.GridView1.Appearance.GroupRow.Font = ts_myFont
            Me.GridView1.Appearance.HeaderPanel.Font = ts_myFont
            Me.GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            Me.GridView1.Appearance.OddRow.Font = ts_myFont
            Me.GridView1.Appearance.Row.Font = ts_myFont
            Me.GridView1.Appearance.SelectedRow.Font = ts_myFont

            Me.lblMaNhaSX.AppearanceItemCaption.Font = ts_myFont
            Me.lblTenNhaSX.AppearanceItemCaption.Font = ts_myFont
            Me.txtMaNhaSX.Font = ts_myFont
            Me.txtTenNhaSX.Font = ts_myFont
            Me.chkMacDinh.Font = ts_myFont

            Me.cmdMoi.Font = ts_myFont
            Me.cmdLuu.Font = ts_myFont
            Me.cmdBoQua.Font = ts_myFont
            Me.cmdXoa.Font = ts_myFont
            Me.cmdSua.Font = ts_myFont
            Me.cmdInDS.Font = ts_myFont
            Me.cmdDongLai.Font = ts_myFont

            Me.cmdImport.Font = ts_myFont
            Me.PopupMenu1.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            Me.PopupMenu1.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            Me.PopupMenu1.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont
        End If

        Me.GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        Me.txtMaNhaSX.Properties.AppearanceFocused.BackColor = ts_colorText
        Me.txtTenNhaSX.Properties.AppearanceFocused.BackColor = ts_colorText
        Me.chkMacDinh.Properties.AppearanceFocused.BackColor = ts_colorText

        '..........Set lại vị trí nút cho đẹp mắt
        cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
        cmdBoQua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoQua.Left + cmdBoQua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width
        ' In pick mode cmdChon is shown and slotted between cmdSua and cmdInDS; otherwise cmdInDS
        ' follows cmdSua directly.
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
    ''' True enables the name and default inputs and hides the grid's auto-filter row for editing;
    ''' False locks them and shows the filter row again. txtMaNhaSX is not touched here.
    ''' </summary>
    Private Sub MoText(ByVal gt As Boolean)
        txtTenNhaSX.Enabled = gt
        chkMacDinh.Enabled = gt
        If gt = True Then
            GridView1.OptionsView.ShowAutoFilterRow = False
        Else
            GridView1.OptionsView.ShowAutoFilterRow = True
        End If
    End Sub
    Private Sub XoaText()
        txtMaNhaSX.Text = ""
        txtTenNhaSX.Text = ""
        chkMacDinh.Checked = False
    End Sub
    ''' <summary>
    ''' Arguments in order: new, save, cancel, delete, edit, pick. Browsing a record uses (True,
    ''' False, False, True, True, True), editing uses (False, True, True, False, False, False), and
    ''' an empty list leaves only New.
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
    ''' Returns True after showing a message when the code or the name is empty, and every caller
    ''' then stops; only the name box receives focus.
    ''' </summary>
    Private Function TextRong() As Boolean
        If txtMaNhaSX.Text = "" Then
            MsgBox("Chưa có mã nhà sản xuất")
            Return True
        ElseIf txtTenNhaSX.Text = "" Then
            MsgBox("Chưa có tên nhà sản xuất")
            txtTenNhaSX.Focus()
            Return True
        End If
        Return False
    End Function
    'Nhân đôi dấu nháy đơn để đưa chuỗi vào câu lệnh SQL
    Private Function ChuoiSql(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function
    ''' <summary>
    ''' Shows the splash form, runs the select ordered by stt in the direction taken from
    ''' ts_kieusort, rebinds the grid and loads the row at indext into the panel. An unrecognised
    ''' sort setting leaves the direction empty, which SQL Server treats as ascending.
    ''' </summary>
    Private Sub Loadnhasanxuat()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim kieusapxep As String
        Select Case (ts_kieusort)
            Case "Tăng dần"
                kieusapxep = "ASC"
            Case "Giảm dần"
                kieusapxep = "DESC"
            Case Else
                kieusapxep = ""
        End Select
        ' The column aliases are the captions that every GetRowCellValue and Columns lookup in
        ' this form uses, so renaming an alias means changing every lookup by that caption.
        Dim str = "select manhasx as [Mã nhà SX], tennhasx as [Tên nhà sản xuất], macdinh as [Mặc định] from tbl_nhasanxuat order by stt " & kieusapxep
        dt_adapter = New SqlClient.SqlDataAdapter(str, connectstring)
        dt_table = New DataTable("tbl_nhasanxuat")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        Me.GridView1.Columns(1).MinWidth = 200
        ' All three columns filter by substring in the auto-filter row.
        For i As Integer = 0 To 2
            Me.GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next i
        If Me.GridView1.RowCount > 0 Then
            ' Keeps the previous focus when indext is still a valid handle, otherwise falls back
            ' to row 0; for example indext 7 after a reload of 5 rows becomes 0.
            If indext >= 0 And indext <= Me.GridView1.RowCount - 1 Then
                Me.GridView1.Focus()
                Me.GridView1.FocusedRowHandle = indext
            Else
                Me.GridView1.Focus()
                Me.GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            txtMaNhaSX.Text = Me.GridView1.GetRowCellValue(indext, "Mã nhà SX")
            txtTenNhaSX.Text = Me.GridView1.GetRowCellValue(indext, "Tên nhà sản xuất")
            ' Option Strict Off lets the Object cell value be converted to Boolean at run time.
            chkMacDinh.Checked = Me.GridView1.GetRowCellValue(indext, "Mặc định")
            MoButton(True, False, False, True, True, True)
        Else
            XoaText()
            MoButton(True, False, False, False, False, False)
        End If
        Me.GridView1.BestFitColumns()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Clears pick mode however the form closes, so the next opening starts in normal mode unless
    ''' the caller sets bienchonloai again.
    ''' </summary>
    Private Sub frmNhaSanXuat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        bienchonloai = ""
    End Sub

    ''' <summary>
    ''' Escape while an edit is open moves focus to the save button, so the form stays open and the
    ''' input is kept; otherwise it closes the form.
    ''' </summary>
    Private Sub frmNhaSanXuat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If cmdLuu.Enabled Then
                cmdLuu.Focus()
                Exit Sub
            Else
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' SetFont runs first because the button layout depends on bienchonloai; then the panel is
    ''' locked and the list loaded before pick-mode focus is set.
    ''' </summary>
    Private Sub frmNhaSanXuat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        moi = False
        sua = False
        MoText(False)
        MoButton(True, False, False, False, False, False)
        Loadnhasanxuat()
        ' In pick mode with data, focus goes straight into the auto-filter cell of the name column
        ' with its editor open, so typing filters the list at once.
        If bienchonloai <> "" Then
            If Me.GridView1.RowCount > 0 Then
                Me.GridView1.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
                Me.GridView1.FocusedColumn = Me.GridView1.Columns("Tên nhà sản xuất")
                Me.GridView1.ShowEditor()
            Else
                cmdMoi.Select()
            End If
        Else
            cmdMoi.Select()
        End If
        ' cochon starts False each time the form opens; only cmdChon sets it True.
        cochon = False
    End Sub
    ''' <summary>
    ''' Enters add mode: clears the panel, fills the code with the value ClsDuLieu.NextId returns
    ''' for column manhasx of tbl_nhasanxuat, and disables Import until the record is saved or
    ''' cancelled.
    ''' </summary>
    Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
        MoText(True)
        XoaText()
        MoButton(False, True, True, False, False, False)
        cmdImport.Enabled = False
        Dim du As New ClsDuLieu
        txtMaNhaSX.Text = du.NextId("tbl_nhasanxuat", "manhasx", 5)
        txtTenNhaSX.Focus()


        moi = True
        sua = False
    End Sub
    ''' <summary>
    ''' Builds the log timestamp as MM/dd/yyyy HH:mm:ss by zero-padding each part by hand; month 3,
    ''' day 5, hour 9, minute 7 and second 3 give 03/05/&lt;year&gt; 09:07:03. The result is
    ''' embedded as a quoted literal in the tbl_nhatky insert.
    ''' </summary>
    Function ngaythaotac() As String
        '..........Ghi nhật ký thao tác
        Dim ngay, thang, makq As String
        Dim bayGio As DateTime = DateTime.Now
        If bayGio.Day < 10 Then
            ngay = "0" & bayGio.Day
        Else
            ' Option Strict Off converts the Integer to its string form here.
            ngay = bayGio.Day
        End If
        If bayGio.Month < 10 Then
            thang = "0" & bayGio.Month
        Else
            thang = bayGio.Month
        End If
        makq = thang & "/" & ngay & "/" & bayGio.Year
        If bayGio.Hour < 10 Then
            makq = makq & " 0" & bayGio.Hour
        Else
            makq = makq & " " & bayGio.Hour
        End If
        If bayGio.Minute < 10 Then
            makq = makq & ":0" & bayGio.Minute
        Else
            makq = makq & ":" & bayGio.Minute
        End If
        If bayGio.Second < 10 Then
            makq = makq & ":0" & bayGio.Second
        Else
            makq = makq & ":" & bayGio.Second
        End If
        Return makq
    End Function

    ''' <summary>
    ''' Validates the panel, then runs the insert branch when moi is set or the update branch when
    ''' sua is set. Each branch enforces a single default manufacturer, writes the change and a log
    ''' row, reloads the grid and returns to browse mode. A failed check exits early and leaves the
    ''' form in edit mode, so the user can correct the input and save again.
    ''' </summary>
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        If TextRong() = True Then
            Exit Sub
        End If
        Dim du As New ClsDuLieu
        Dim macd As Integer
        Dim str As String
        Dim dtr As SqlClient.SqlDataReader
        If chkMacDinh.Checked = True Then
            macd = 1
        Else
            macd = 0
        End If
        ' Captured before either branch runs, so the log row records the values exactly as saved.
        strcapnhatmoi = "Mã NSX: " & txtMaNhaSX.Text & "; tên nhà sản xuất: " & txtTenNhaSX.Text & "; mặc định: " & chkMacDinh.CheckState
        If moi = True Then
            ' Duplicate code check; on a clash a fresh proposed code replaces the typed one and
            ' the user must save again.
            str = "select manhasx from tbl_nhasanxuat where manhasx=N'" & ChuoiSql(txtMaNhaSX.Text) & "'"
            dtr = du.ExeCuteReader(str)
            If dtr.Read Then
                MsgBox("Nhà sản xuất trùng mã số")
                txtMaNhaSX.Text = du.NextId("tbl_nhasanxuat", "manhasx", 5)
                dtr.Close()
                Exit Sub
            End If
            dtr.Close()
            ' Only one manufacturer may carry the default flag, so a new default is refused while
            ' any row already has macdinh=1.
            If macd = 1 Then
                str = "select manhasx from tbl_nhasanxuat where macdinh=1"
                Dim dtr23 As SqlClient.SqlDataReader
                dtr23 = du.ExeCuteReader(str)
                If dtr23.Read Then
                    dtr23.Close()
                    MsgBox("Trong danh mục nhà sản xuất đã có mặc định rồi, không thể mặc định cùng lúc 2 nhà sản xuất")
                    chkMacDinh.Focus()
                    Exit Sub
                End If
                dtr23.Close()
            End If
            dtr.Close()
            ' Values are passed by position, so their order has to match the table's columns:
            ' code, name, default flag.
            str = "insert into tbl_nhasanxuat values(N'" & ChuoiSql(txtMaNhaSX.Text) & "',N'" & ChuoiSql(txtTenNhaSX.Text) & "'," & macd & ")"
            du.ExeCuteNonquery(str)
            ' Chooses where focus lands after the reload: the first row in descending order,
            ' otherwise the handle equal to the pre-insert row count, one past the old last row;
            ' with 4 rows (handles 0 to 3) focus goes to 4. Loadnhasanxuat falls back to row 0 if
            ' that handle does not exist.
            If ts_kieusort = "Giảm dần" Then
                indext = 0
            Else
                indext = Me.GridView1.RowCount
            End If
            '....ghi nhật ký 
            str = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & ChuoiSql(taikhoan) & "',N'Thêm mới nhà sản xuất',N'" & ChuoiSql(strcapnhatcu) & "',N'" & ChuoiSql(strcapnhatmoi) & "')"
            du.ExeCuteNonquery(str)
            Loadnhasanxuat()
            MsgBox("Lưu thành công")
            MoText(False)
            MoButton(True, False, False, True, True, True)
            cmdImport.Enabled = True
            moi = False
            cmdMoi.Focus()
        End If
        ' Checked after the insert branch too, but moi and sua are never both True, since cmdMoi
        ' and cmdSua each clear the other.
        If sua = True Then
            Dim dtr2 As SqlClient.SqlDataReader
            If macd = 1 Then
                ' Excludes the record being edited, so saving a row that is already the default
                ' passes, while taking the flag over from another row is refused.
                str = "select manhasx from tbl_nhasanxuat where manhasx<>N'" & ChuoiSql(txtMaNhaSX.Text) & "' and macdinh=1"
                dtr2 = du.ExeCuteReader(str)
                If dtr2.Read Then
                    dtr2.Close()
                    MsgBox("Trong danh mục nhà sản xuất đã có mặc định rồi, không thể mặc định cùng lúc 2 nhà sản xuất")
                    chkMacDinh.Focus()
                    Exit Sub
                End If
                dtr2.Close()
            End If
            ' The code box is locked during edits, so the code identifies the row and only the
            ' name and the flag change.
            str = "update tbl_nhasanxuat set tennhasx=N'" & ChuoiSql(txtTenNhaSX.Text) & "', macdinh=" & macd & " where manhasx=N'" & ChuoiSql(txtMaNhaSX.Text) & "'"
            du.ExeCuteNonquery(str)
            '....ghi nhật ký 
            str = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & ChuoiSql(taikhoan) & "',N'Chập nhật nhà sản xuất',N'" & ChuoiSql(strcapnhatcu) & "',N'" & ChuoiSql(strcapnhatmoi) & "')"
            du.ExeCuteNonquery(str)
            Loadnhasanxuat()
            MsgBox("Sửa thành công")
            MoText(False)
            MoButton(True, False, False, True, True, True)
            cmdImport.Enabled = True
            sua = False
            cmdMoi.Focus()
        End If
        ' Stored after saving so that the next log entry uses these saved values as its before
        ' text.
        strcapnhatcu = "Mã NSX: " & txtMaNhaSX.Text & "; tên nhà sản xuất: " & txtTenNhaSX.Text & "; mặc định: " & chkMacDinh.CheckState
    End Sub

    ''' <summary>
    ''' Leaves edit mode without writing anything and reloads the panel from the grid row at indext;
    ''' after a cancelled add with an empty list the panel is cleared and only New stays enabled.
    ''' </summary>
    Private Sub cmdBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoQua.Click
        MoText(False)
        If moi = True Then
            If Me.GridView1.RowCount > 0 Then
                If indext >= 0 Then
                    txtMaNhaSX.Text = Me.GridView1.GetRowCellValue(indext, "Mã nhà SX")
                    txtTenNhaSX.Text = Me.GridView1.GetRowCellValue(indext, "Tên nhà sản xuất")
                    chkMacDinh.Checked = Me.GridView1.GetRowCellValue(indext, "Mặc định")
                    MoButton(True, False, False, True, True, True)
                Else
                    Me.GridView1.Focus()
                    Me.GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtMaNhaSX.Text = Me.GridView1.GetRowCellValue(indext, "Mã nhà SX")
                    txtTenNhaSX.Text = Me.GridView1.GetRowCellValue(indext, "Tên nhà sản xuất")
                    chkMacDinh.Checked = Me.GridView1.GetRowCellValue(indext, "Mặc định")
                    MoButton(True, False, False, True, True, True)
                End If
            Else
                XoaText()
                MoButton(True, False, False, False, False, False)
            End If
            cmdImport.Enabled = True
            moi = False
        Else
            txtMaNhaSX.Text = Me.GridView1.GetRowCellValue(indext, "Mã nhà SX")
            txtTenNhaSX.Text = Me.GridView1.GetRowCellValue(indext, "Tên nhà sản xuất")
            chkMacDinh.Checked = Me.GridView1.GetRowCellValue(indext, "Mặc định")
            MoButton(True, False, False, True, True, True)
            cmdImport.Enabled = True
            sua = False
        End If
    End Sub

    ''' <summary>
    ''' Refuses to delete a manufacturer referenced in tbl_mathang and names the first referencing
    ''' item; otherwise, after confirmation, it logs the old values, deletes the row and removes it
    ''' from the grid without a reload.
    ''' </summary>
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        ' With nothing in the panel, nothing is deleted; the first row, if there is one, is
        ' selected instead so that a second click acts on a visible record.
        If txtMaNhaSX.Text = "" Then
            MsgBox("Chưa chọn nhà sản xuất")
            If Me.GridView1.RowCount > 0 Then
                Me.GridView1.Focus()
                Me.GridView1.FocusedRowHandle = 0
                indext = 0
                txtMaNhaSX.Text = Me.GridView1.GetRowCellValue(indext, "Mã nhà SX")
                txtTenNhaSX.Text = Me.GridView1.GetRowCellValue(indext, "Tên nhà sản xuất")
                chkMacDinh.Checked = Me.GridView1.GetRowCellValue(indext, "Mặc định")
                MoButton(True, False, False, True, True, True)
            End If
            Exit Sub
        End If
        Dim du As New ClsDuLieu
        Dim str As String
        Dim dt As SqlClient.SqlDataReader
        str = "select mamh,tenmh from tbl_mathang where manhasx=N'" & ChuoiSql(txtMaNhaSX.Text) & "'"
        dt = du.ExeCuteReader(str)
        If dt.Read Then
            MsgBox("Nhà sản xuất này đã sử dụng trong danh mục mặt hàng rồi, không xóa được" & Chr(13) & "Mặt hàng sở hữu nhà sản xuất này là: " & dt.GetString(0) & ": " & dt.GetString(1))
            dt.Close()
            Exit Sub
        End If
        dt.Close()
        If MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa nhà sản xuất này không?", MsgBoxStyle.YesNo) Then
            Dim du2 As New ClsDuLieu
            strcapnhatcu = "Mã NSX: " & txtMaNhaSX.Text & "; tên nhà sản xuất: " & txtTenNhaSX.Text & "; mặc định: " & chkMacDinh.CheckState
            strcapnhatmoi = ""
            ' The log row is written before the delete, with an empty after text marking a
            ' removal.
            str = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & ChuoiSql(taikhoan) & "',N'Xoá nhà sản xuất',N'" & ChuoiSql(strcapnhatcu) & "',N'" & ChuoiSql(strcapnhatmoi) & "')"
            du2.ExeCuteNonquery(str)
            str = "delete from tbl_nhasanxuat where manhasx=N'" & ChuoiSql(txtMaNhaSX.Text) & "'"
            du2.ExeCuteNonquery(str)
            ' The grid row is removed locally instead of reloading; if the deleted row was the
            ' last one, focus steps back one, so deleting handle 4 of 5 rows leaves 4 rows and
            ' indext becomes 3.
            Me.GridView1.DeleteRow(indext)
            Me.GridView1.UpdateCurrentRow()
            If Me.GridView1.RowCount > 0 Then
                If indext >= Me.GridView1.RowCount Then
                    indext = indext - 1
                End If
                txtMaNhaSX.Text = Me.GridView1.GetRowCellValue(indext, "Mã nhà SX")
                txtTenNhaSX.Text = Me.GridView1.GetRowCellValue(indext, "Tên nhà sản xuất")
                chkMacDinh.Checked = Me.GridView1.GetRowCellValue(indext, "Mặc định")
                MoButton(True, False, False, True, True, True)
                strcapnhatcu = "Mã NSX: " & txtMaNhaSX.Text & "; tên nhà sản xuất: " & txtTenNhaSX.Text & "; mặc định: " & chkMacDinh.CheckState
            Else
                XoaText()
                MoButton(True, False, False, False, False, False)
            End If
            cmdMoi.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Enters edit mode for the record in the panel, stores its current values as the log's before
    ''' text and locks the code box, since the update finds the row by that code.
    ''' </summary>
    Private Sub cmdSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSua.Click
        If txtMaNhaSX.Text = "" Then
            MsgBox("Chưa chọn nhà sản xuất")
            If Me.GridView1.RowCount > 0 Then
                Me.GridView1.Focus()
                Me.GridView1.FocusedRowHandle = 0
                indext = 0
                txtMaNhaSX.Text = Me.GridView1.GetRowCellValue(indext, "Mã nhà SX")
                txtTenNhaSX.Text = Me.GridView1.GetRowCellValue(indext, "Tên nhà sản xuất")
                chkMacDinh.Checked = Me.GridView1.GetRowCellValue(indext, "Mặc định")
                MoButton(True, False, False, True, True, True)
            End If
            Exit Sub
        End If
        strcapnhatcu = "Mã NSX: " & txtMaNhaSX.Text & "; tên nhà sản xuất: " & txtTenNhaSX.Text & "; mặc định: " & chkMacDinh.CheckState
        MoText(True)
        txtMaNhaSX.Enabled = False
        MoButton(False, True, True, False, False, False)
        cmdImport.Enabled = False
        txtTenNhaSX.Focus()
        moi = False
        sua = True
    End Sub

    ''' <summary>
    ''' A changed filter can move or hide the row indext pointed at, so the panel is cleared and
    ''' only New stays enabled until a row is picked again.
    ''' </summary>
    Private Sub GridView1_ColumnFilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.ColumnFilterChanged
        MoButton(True, False, False, False, False, False)
        XoaText()
    End Sub

    ''' <summary>
    ''' Numbers data rows from 1 in the row indicator; negative handles such as the auto-filter row
    ''' keep their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim idx As Integer = e.RowHandle
        If idx >= 0 Then
            idx = idx + 1
            e.Info.DisplayText = idx.ToString
        End If
    End Sub

    ''' <summary>
    ''' Arrow-key moves update indext and the panel only while no edit is open, detected by cmdLuu
    ''' being disabled, so browsing cannot overwrite unsaved input.
    ''' </summary>
    Private Sub GridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        If (Me.GridView1.FocusedRowHandle >= 0) And cmdLuu.Enabled = False Then
            indext = Me.GridView1.FocusedRowHandle
            txtMaNhaSX.Text = Me.GridView1.GetRowCellValue(indext, "Mã nhà SX")
            txtTenNhaSX.Text = Me.GridView1.GetRowCellValue(indext, "Tên nhà sản xuất")
            chkMacDinh.Checked = Me.GridView1.GetRowCellValue(indext, "Mặc định")
            cmdSua.Enabled = True
            cmdXoa.Enabled = True
            cmdChon.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same rule as GridView1_KeyUp, applied to mouse clicks.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If (Me.GridView1.FocusedRowHandle >= 0) And cmdLuu.Enabled = False Then
            indext = Me.GridView1.FocusedRowHandle
            txtMaNhaSX.Text = Me.GridView1.GetRowCellValue(indext, "Mã nhà SX")
            txtTenNhaSX.Text = Me.GridView1.GetRowCellValue(indext, "Tên nhà sản xuất")
            chkMacDinh.Checked = Me.GridView1.GetRowCellValue(indext, "Mặc định")
            cmdSua.Enabled = True
            cmdXoa.Enabled = True
            cmdChon.Enabled = True
        End If
    End Sub

    Private Sub txtMaNhaSX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaNhaSX.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtTenNhaSX.Focus()
        End If
    End Sub

    Private Sub txtTenNhaSX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenNhaSX.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkMacDinh.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter on the checkbox saves at once by calling the save handler with the key event
    ''' arguments; Left returns focus to the name box.
    ''' </summary>
    Private Sub chkMacDinh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkMacDinh.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdLuu_Click(sender, e)
        ElseIf e.KeyCode = Keys.Left Then
            txtTenNhaSX.Focus()
        End If
    End Sub

    Private Sub cmdDongLai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDongLai.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Re-applies the case setting from ts_dinhdangvb to the whole name after each key. Setting
    ''' Text moves the caret, so its position is saved first and put back afterwards; any other
    ''' setting leaves the text as typed.
    ''' </summary>
    Private Sub txtTenNhaSX_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenNhaSX.KeyUp
        If ts_dinhdangvb = "Chữ hoa" Then
            Dim vitri As Integer = txtTenNhaSX.SelectionStart
            txtTenNhaSX.Text = StrConv(txtTenNhaSX.Text, vbUpperCase)
            txtTenNhaSX.SelectionStart = vitri
        ElseIf ts_dinhdangvb = "Chữ thường" Then
            Dim vitri As Integer = txtTenNhaSX.SelectionStart
            txtTenNhaSX.Text = StrConv(txtTenNhaSX.Text, vbLowerCase)
            txtTenNhaSX.SelectionStart = vitri
        ElseIf ts_dinhdangvb = "Hoa đầu từ" Then
            Dim vitri As Integer = txtTenNhaSX.SelectionStart
            txtTenNhaSX.Text = StrConv(txtTenNhaSX.Text, vbProperCase)
            txtTenNhaSX.SelectionStart = vitri
        End If
    End Sub
    ''' <summary>
    ''' In pick mode, Enter on the grid chooses the record currently shown in the panel; the
    ''' double-click handler below does the same for a left double click.
    ''' </summary>
    Private Sub gv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If bienchonloai <> "" Then
                cmdChon_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub gv1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gv1.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If bienchonloai <> "" Then
                cmdChon_Click(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hands the chosen code and name back through maloaichon and tenloaichon and sets cochon, but
    ''' only when bienchonloai is mathang; any other value leaves the form open with nothing
    ''' returned.
    ''' </summary>
    Private Sub cmdChon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChon.Click
        Dim tenbien As String
        If txtMaNhaSX.Text = "" Then
            MsgBox("Không có dữ liệu chọn")
            Exit Sub
        End If
        tenbien = bienchonloai
        If tenbien = "mathang" Then
            maloaichon = txtMaNhaSX.Text
            tenloaichon = txtTenNhaSX.Text
            cochon = True
            bienchonloai = ""
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds the report header from the unit settings and today's date, binds the report to its
    ''' own SQL data source running the same query as the grid, and shows it in an frmIn window
    ''' inside frmMain.
    ''' </summary>
    Private Sub cmdInDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInDS.Click
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
        Else
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()
            Dim report As rpDanhSachNhaSX = New rpDanhSachNhaSX()
            '____tạo các đối tượng
            Dim du As New ClsDuLieu
            Dim ngay, thang As String
            Dim ngayIn As Date = Now
            ' Day and month are zero-padded, so day 5 prints as 05.
            If ngayIn.Day < 10 Then
                ngay = "0" & ngayIn.Day
            Else
                ngay = ngayIn.Day.ToString()
            End If
            If ngayIn.Month < 10 Then
                thang = "0" & ngayIn.Month
            Else
                thang = ngayIn.Month.ToString()
            End If
            report.lblDonVi.Text = ts_tendonvi
            report.lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
            report.lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
            report.lblNgayin.Text = ts_diadanh & ", ngày " & ngay & " tháng " & thang & " năm " & ngayIn.Year
            report.lblTuade.Text = "DANH SÁCH NHÀ SẢN XUẤT"
            '___sắp xếp
            Dim kieusapxep As String
            Select Case (ts_kieusort)
                Case "Tăng dần"
                    kieusapxep = "ASC"
                Case "Giảm dần"
                    kieusapxep = "DESC"
                Case Else
                    kieusapxep = ""
            End Select
            '<<<<<<<<<<<<<<<<<<<Tạo ra chuỗi truy vấn
            Dim str As String
            str = "select manhasx as [Mã nhà SX], tennhasx as [Tên nhà sản xuất], macdinh as [Mặc định] from tbl_nhasanxuat order by stt " & kieusapxep
            '...report sử dụng tham số để đưa dữ liệu vào
            Dim connectionParameters As MsSqlConnectionParameters = New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
            Dim ds As SqlDataSource = New SqlDataSource(connectionParameters)
            Dim query As CustomSqlQuery = New CustomSqlQuery()
            query.Name = "CustomSqlQuery"
            query.Sql = str
            ds.Queries.Add(query)
            ' Passes the grid's current filter criteria to the report, so only rows the user filtered
            ' to are printed.
            report.FilterString = Me.GridView1.ActiveFilterString
            report.DataSource = ds
            report.DataMember = "CustomSqlQuery"
            report.CreateDocument()
            Dim f As New frmIn
            f.Text = "Danh sách nhà sản xuất"
            f.DocumentViewer1.DocumentSource = report
            ' Configuration is disabled in this preview window.
            f.cmdCauHinh.Enabled = False
            f.MdiParent = frmMain
            f.Show()
            f.Focus()
            frmFlash.Close()
            Application.DoEvents()
        End If
    End Sub
    ''' <summary>
    ''' Drops the runtime callable wrapper's references to a COM object with FinalReleaseComObject
    ''' so Excel can exit after Quit. A failing release, including one passed Nothing, is printed to
    ''' the debug output instead of being raised, and a full garbage collection runs on every call.
    ''' </summary>
    Public Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            Debug.Print(ex.ToString())
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Imports from sheet "Nha_SX". Row 1 is a header. Columns 1, 2 and 3 are code, name and
    ''' default flag, and Val turns a non-numeric flag into 0. With No, each row is a separate
    ''' insert, so rows before a failure stay in the table.
    ''' </summary>
    Private Sub DocExcel(ByVal path As String)
        ' Opens the workbook hidden through Excel interop, reads the current region around the
        ' used range of sheet Nha_SX and inserts one table row per sheet row. An empty code or
        ' name rolls back, releases Excel and stops the import.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim du As New ClsDuLieu
        Dim str As String
        Dim cotrong As Boolean
        '____Khai báo onjject để đọc excel
        Dim m_objExcel As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim m_objRange As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim m_objBooks As Microsoft.Office.Interop.Excel.Workbooks = Nothing
        Dim m_objBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim m_objSheets As Microsoft.Office.Interop.Excel.Sheets = Nothing
        Dim m_objSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Dim m_Rng1, m_Rng2, m_rng As Microsoft.Office.Interop.Excel.Range
        m_Rng1 = Nothing
        m_Rng2 = Nothing
        m_rng = Nothing
        Dim i As Integer
        m_objExcel = New Microsoft.Office.Interop.Excel.Application

        Try
            m_objExcel.DisplayAlerts = False
            m_objBooks = m_objExcel.Workbooks
            m_objBook = m_objBooks.Open(path)
            m_objExcel.Visible = False
            m_objSheets = m_objBook.Sheets
            ' CType throws when the workbook has no sheet of that name, which sends control to the
            ' Catch branch.
            m_objSheet = CType(m_objSheets("Nha_SX"), Microsoft.Office.Interop.Excel.Worksheet) 'Chỉ định tên Sheeet lấy dữ liệu
            m_Rng2 = m_objSheet.UsedRange.CurrentRegion 'gán vùng dữ liệu excel cho range
            ' Yes empties tbl_nhasanxuat once the first row has passed the check. The delete and
            ' the inserts are committed only after the last row, so the old list stays if the
            ' import then stops or fails at a later row.
            Dim thaythe As Boolean = False
            If MsgBoxResult.Yes = MsgBox("Chọn Yes để thay thế dữ liệu đang có, chọn No để thêm vào cuối danh sách dữ liệu đang có", MsgBoxStyle.YesNo) Then
                thaythe = True
                du.BatDauGiaoDich()
            End If

            ' Rows.Count includes the header row, so a region of 11 rows gives data rows 2 to 11,
            ' ten inserts.
            For i = 2 To m_Rng2.Rows.Count
                '_____kiểm tra xem dòng i có cột 1 và cột 2 có rổng hay không?
                cotrong = False
                ' In this late-bound comparison an empty string equals Nothing as well, so a cell
                ' holding only an empty string counts as empty. Only columns 1 and 2 are tested.
                If m_Rng2.Cells(i, 1).Value = Nothing Or m_Rng2.Cells(i, 2).Value = Nothing Then
                    cotrong = True
                End If
                If cotrong = True Then
                    du.KetThucGiaoDich(False)
                    frmFlash.Close()
                    Application.DoEvents()
                    MsgBox("Dữ liệu cột 1, 2, 3 trong file dữ liệu không thể rổng")
                    releaseObject(m_rng)
                    releaseObject(m_Rng1)
                    releaseObject(m_Rng2)
                    m_objBook.Close()
                    m_objExcel.Quit()
                    releaseObject(m_objSheets)
                    releaseObject(m_objSheet)
                    releaseObject(m_objBook)
                    releaseObject(m_objBooks)
                    releaseObject(m_objExcel)
                    ' Reloaded after the rollback so the grid shows what the database now holds.
                    Loadnhasanxuat()
                    Exit Sub
                Else
                    ' The replace-mode delete runs once, just before the first insert, and
                    ' clearing thaythe makes every later row insert only.
                    If thaythe = True Then
                        str = "delete from tbl_nhasanxuat"
                        du.ExeCuteNonquery(str)
                        thaythe = False
                    End If
                    '_____________Thực hiện Import dữ liệu
                    str = "insert into tbl_nhasanxuat values(N'" & ChuoiSql(Trim(m_Rng2.Cells(i, 1).value)) & "',N'" & ChuoiSql(Trim(m_Rng2.Cells(i, 2).value)) & "'," & Val(m_Rng2.Cells(i, 3).value) & ")"
                    du.ExeCuteNonquery(str)
                End If

            Next
            ' thaythe is still True here only when the loop ran no rows because the region is the
            ' header alone; in replace mode the table is then emptied, so a header-only sheet
            ' replaces the list with nothing.
            If thaythe = True Then
                str = "delete from tbl_nhasanxuat"
                du.ExeCuteNonquery(str)
            End If
            releaseObject(m_rng)
            releaseObject(m_Rng1)
            releaseObject(m_Rng2)
            m_objBook.Close()
            m_objExcel.Quit()
            releaseObject(m_objSheets)
            releaseObject(m_objSheet)
            releaseObject(m_objBook)
            releaseObject(m_objBooks)
            releaseObject(m_objExcel)
            ' Commits the transaction that replace mode opened; Excel has already been closed and
            ' released at this point.
            du.KetThucGiaoDich(True)
        Catch
            du.KetThucGiaoDich(False)
            frmFlash.Close()
            Application.DoEvents()
            releaseObject(m_rng)
            releaseObject(m_Rng1)
            releaseObject(m_Rng2)
            If m_objBook IsNot Nothing Then
                m_objBook.Close()
            End If
            m_objExcel.Quit()
            releaseObject(m_objSheets)
            releaseObject(m_objSheet)
            releaseObject(m_objBook)
            releaseObject(m_objBooks)
            releaseObject(m_objExcel)
            MsgBox("Lỗi import!")
            Loadnhasanxuat()
            Exit Sub
        End Try
        frmFlash.Close()
        Application.DoEvents()

        Loadnhasanxuat()
        MsgBox("Import thành công")
    End Sub
    ''' <summary>
    ''' Offers .xls and .xlsx files; cancelling the dialog does nothing.
    ''' </summary>
    Private Sub mnImport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnImport.ItemClick
        OpenFileDialog1.Title = "Chọn file dữ liệu import"
        OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls|Excel files (*.xlsx)|*.xlsx"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            'Gọi thủ tục đọc nội dung file excel
            DocExcel(OpenFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Opens the template for the user to fill in. The thread culture is switched to en-US for the
    ''' Excel calls and restored in Finally on both success and failure.
    ''' </summary>
    Private Sub mnMauchuan_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnMauchuan.ItemClick
        nhanflash = "Đang xuất dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim currentThreadCulture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim ExcelApp As Object = Nothing
        Try
            '_______nhớ kiếm dll của thư viện excel là nó chạy được
            ExcelApp = CreateObject("Excel.Application")
            ' Opens the template Import.xlsx from the program folder on the same sheet name that
            ' DocExcel reads. Excel is then left visible and owned by the user, so nothing is released
            ' or closed here unless opening fails.
            Dim ExcelWorkbook = ExcelApp.Workbooks.Open(Application.StartupPath & "\Import.xlsx")
            Dim Sheet = ExcelWorkbook.Worksheets("Nha_SX")
            Sheet.select()
            '___chuyển sang chế độ hiển thị trên xl
            frmFlash.Close()
            Application.DoEvents()
            Sheet.application.visible = True
        Catch ex As Exception
            If ExcelApp IsNot Nothing Then
                ExcelApp.Quit()
                releaseObject(ExcelApp)
            End If
            frmFlash.Close()
            Application.DoEvents()
            MsgBox(ex.Message)
        Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = currentThreadCulture
        End Try
    End Sub

End Class
