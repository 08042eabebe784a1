Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base
Public Class frmXeTai
    ''' <summary>
    ''' The table, view and adapter are replaced by new objects on every call to LoadXeTai; the grid
    ''' is bound to dt_view, so any later filter or row change in the grid acts on the most recently
    ''' loaded set.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter

    ''' <summary>
    ''' moi is set by cmdMoi_Click and sua by cmdSua_Click, and cmdLuu_Click chooses insert or
    ''' update from them. Each flag is cleared again after a successful save or on cmdBoQua, so at
    ''' most one is True while the editors are open.
    ''' </summary>
    Dim moi, sua As Boolean
    ''' <summary>
    ''' Row handle of the record shown in the editors. Save, cancel and delete read it to write back
    ''' or reload that row. LoadXeTai resets it to 0 when it no longer falls inside the row count.
    ''' </summary>
    Dim indext As Integer
    ''' <summary>
    ''' Before and after snapshots of a record, written as the old and new values of each tbl_nhatky
    ''' log entry. strcapnhatcu is taken in cmdSua_Click before editing starts, so it must be set
    ''' before the update is logged.
    ''' </summary>
    Dim strcapnhatcu, strcapnhatmoi As String

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal: O'Hara becomes
    ''' O''Hara. Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlText(s As String) As String
        If s Is Nothing Then Return ""
        Return s.Replace("'", "''")
    End Function

    ''' <summary>
    ''' The shared font is applied only when ts_fontName is non-empty. The focus colours and the
    ''' button layout below are applied in every case.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, System.Drawing.FontStyle.Bold)
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont

            lblMaXe.AppearanceItemCaption.Font = ts_myFont
            lblTenXe.AppearanceItemCaption.Font = ts_myFont
            lblBienSo.AppearanceItemCaption.Font = ts_myFont
            lblTaiTrong.AppearanceItemCaption.Font = ts_myFont

            txtMaXe.Font = ts_myFont
            txtTenXe.Font = ts_myFont
            txtBienSo.Font = ts_myFont
            txtTaiTrong.Font = ts_myFont
            chkMacDinh.Font = ts_myFont

            cmdMoi.Font = ts_myFont
            cmdLuu.Font = ts_myFont
            cmdBoQua.Font = ts_myFont
            cmdXoa.Font = ts_myFont
            cmdSua.Font = ts_myFont
            cmdDongLai.Font = ts_myFont

        End If

        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        txtMaXe.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTenXe.Properties.AppearanceFocused.BackColor = ts_colorText
        txtBienSo.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTaiTrong.Properties.AppearanceFocused.BackColor = ts_colorText
        chkMacDinh.Properties.AppearanceFocused.BackColor = ts_colorText

        ' Each button starts where the one before it ends, so the row stays gap-free whatever
        ' widths the font produces. With cmdMoi at Left 10 and Width 80, cmdLuu lands at 90.
        cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
        cmdBoQua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoQua.Left + cmdBoQua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width

        ' cmdChon appears only when the form is opened to pick a vehicle, which is when
        ' bienchonloai is non-empty. cmdDongLai is always placed after the last visible button.
        If bienchonloai <> "" Then
            cmdChon.Visible = True
            cmdChon.Left = cmdSua.Left + cmdSua.Width
            cmdDongLai.Left = cmdChon.Left + cmdChon.Width

        Else
            cmdChon.Visible = False
            cmdDongLai.Left = cmdSua.Left + cmdSua.Width
        End If
    End Sub

    ''' <summary>
    ''' Enables every editor except txtMaXe, whose state is set by the callers. The auto-filter row
    ''' is hidden while editing because any filter change runs GridView1_ColumnFilterChanged, and
    ''' that handler clears the editors.
    ''' </summary>
    Private Sub MoText(gt As Boolean)
        txtTenXe.Enabled = gt
        txtBienSo.Enabled = gt
        txtTaiTrong.Enabled = gt
        chkMacDinh.Enabled = gt
        If gt = True Then
            GridView1.OptionsView.ShowAutoFilterRow = False
        Else
            GridView1.OptionsView.ShowAutoFilterRow = True
        End If
    End Sub

    Private Sub XoaText()
        txtMaXe.Text = ""
        txtTenXe.Text = ""
        txtBienSo.Text = ""
        txtTaiTrong.Text = ""
        chkMacDinh.Checked = False
    End Sub

    ''' <summary>
    ''' Argument order is Moi, Luu, BoQua, Xoa, Sua, Chon. (True, False, False, True, True, True)
    ''' means browsing with a record shown. (False, True, True, False, False, False) means an edit
    ''' is in progress.
    ''' </summary>
    Private Sub MoButton(m As Boolean, l As Boolean, bq As Boolean, x As Boolean, s As Boolean, c As Boolean)
        cmdMoi.Enabled = m
        cmdLuu.Enabled = l
        cmdBoQua.Enabled = bq
        cmdXoa.Enabled = x
        cmdSua.Enabled = s
        cmdChon.Enabled = c
    End Sub

    ''' <summary>
    ''' Returns True on the first empty field, shows its message and focuses that field, so only one
    ''' missing value is reported per save attempt. The code field is checked first but not focused.
    ''' </summary>
    Private Function TextRong() As Boolean
        If txtMaXe.Text = "" Then
            MsgBox("Chưa có mã xe")
            Return True
        End If

        If txtTenXe.Text = "" Then
            MsgBox("Chưa có tên xe")
            txtTenXe.Focus()
            Return True
        End If

        If txtBienSo.Text = "" Then
            MsgBox("Chưa có biển số xe")
            txtBienSo.Focus()
            Return True
        End If

        If txtTaiTrong.Text = "" Then
            MsgBox("Chưa có tải trọng")
            txtTaiTrong.Focus()
            Return True
        End If

        Return False
    End Function

    Private Sub LoadXeTai()

        ' The splash form is shown and DoEvents lets it paint before the blocking Fill call below.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim kieu_sort As String
        ' Any ts_kieusort value other than the two listed leaves the suffix empty, which gives SQL
        ' Server's default ascending order on stt.
        Select Case ts_kieusort
            Case "Tăng dần"
                kieu_sort = "ASC"

            Case "Giảm dần"
                kieu_sort = "DESC"

            Case Else
                kieu_sort = ""
        End Select
        ' The column aliases are the captions that every GetRowCellValue call in this form looks
        ' up, so renaming an alias means changing all of those reads too.
        Dim sql As String = "select maxe as [Mã xe], tenxe as [Tên xe], bienso as [Biển số], taitrong as [Tải trọng], macdinh as [Mặc định] from tbl_xetai order by stt " & kieu_sort

        dt_adapter = New SqlClient.SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("tbl_xetai")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)

        gv1.DataSource = dt_view

        ' Indexes 0 to 4 cover exactly the five selected columns. Typing in the auto-filter row
        ' then matches any substring rather than only a prefix.
        For I As Integer = 0 To 4
            GridView1.Columns(I).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next

        ' Focus returns to the previous row when indext is still valid, and otherwise falls back
        ' to row 0. For example, with 3 rows and indext 5 the first row is focused and indext
        ' becomes 0.
        If GridView1.RowCount > 0 Then
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()

                GridView1.FocusedRowHandle() = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle() = 0
                indext = 0
            End If

            ' Copies the focused row into the editors so they always show the highlighted record
            ' after a reload.
            txtMaXe.Text = GridView1.GetRowCellValue(indext, "Mã xe")
            txtTenXe.Text = GridView1.GetRowCellValue(indext, "Tên xe")
            txtBienSo.Text = GridView1.GetRowCellValue(indext, "Biển số")
            txtTaiTrong.Text = GridView1.GetRowCellValue(indext, "Tải trọng")
            chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
            MoButton(True, False, False, True, True, True)
        Else
            ' An empty table leaves only the New button enabled.
            XoaText()
            MoButton(True, False, False, False, False, False)
        End If
        GridView1.BestFitColumns()

        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub frmXetai_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        bienchonloai = ""
    End Sub

    ''' <summary>
    ''' Escape while an edit is open (Save enabled) only moves focus to Save, so a pending edit is
    ''' not lost by closing the form. Otherwise Escape closes the form.
    ''' </summary>
    Private Sub frmXetai_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If cmdLuu.Enabled Then
                cmdLuu.Focus()
            Else
                Me.Close()
            End If
        End If
    End Sub

    Private Sub frmXetai_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' SetFont runs first because it reads bienchonloai to decide whether cmdChon is shown. The
        ' flags and buttons are then reset, and LoadXeTai overrides the buttons to match the rows
        ' it finds.
        SetFont()

        moi = False
        sua = False
        MoText(False)
        MoButton(True, False, False, False, False, False)
        LoadXeTai()

        ' In picking mode with rows present, focus goes to the auto-filter cell of the Tên xe
        ' column with its editor open, so the user can type a search immediately.
        If bienchonloai <> "" Then
            If GridView1.RowCount > 0 Then
                GridView1.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
                GridView1.FocusedColumn = GridView1.Columns("Tên xe")
                GridView1.ShowEditor()
            Else
                cmdMoi.Select()
            End If
        Else
            cmdMoi.Select()
        End If

        ' cochon starts False here and is set True only in cmdChon_Click, which lets the caller
        ' tell a pick from a plain close.
        cochon = False
    End Sub

    Private Sub cmdMoi_Click(sender As System.Object, e As System.EventArgs) Handles cmdMoi.Click
        MoText(True)
        XoaText()
        MoButton(False, True, True, False, False, False)

        Dim clsdulieu As New ClsDuLieu
        ' The new code comes from ClsDuLieu.NextId, with the table name, the key column and 5 as
        ' arguments. txtMaXe stays disabled, so the user cannot type a code.
        txtMaXe.Text = clsdulieu.NextId("tbl_xetai", "maxe", 5)

        txtTenXe.Focus()

        moi = True
        sua = False
    End Sub

    Private Sub cmdLuu_Click(sender As System.Object, e As System.EventArgs) Handles cmdLuu.Click
        If TextRong() Then Exit Sub

        Dim clsdulieu As New ClsDuLieu
        Dim i_macdinh As Integer
        ' The default flag is stored as 1 or 0. The same number is used in the snapshot text and
        ' in the SQL.
        If chkMacDinh.Checked Then
            i_macdinh = 1
        Else
            i_macdinh = 0
        End If

        ' This snapshot becomes the new value of the log entry written when an edit is saved.
        strcapnhatmoi = "Mã xe: " & txtMaXe.Text & "; tên xe: " & txtTenXe.Text & "; biển số: " & txtBienSo.Text & "; tải trọng: " & txtTaiTrong.EditValue & "; mặc định: " & i_macdinh

        ' Insert path. If the generated code already exists, a fresh one is fetched and the method
        ' exits, so the user has to press Save again.
        If moi Then
            Dim sql As String

            sql = "select maxe from tbl_xetai where maxe=N'" & SqlText(txtMaXe.Text) & "'"
            Dim dtred As SqlDataReader = clsdulieu.ExeCuteReader(sql)
            If dtred.Read Then
                MsgBox("Xe tải trùng mã số")
                txtMaXe.Text = clsdulieu.NextId("tbl_xetai", "maxe", 5)
                dtred.Close()
                Exit Sub
            End If
            dtred.Close()

            ' Only one vehicle may be the default. A new default is rejected whenever any row
            ' already has macdinh = 1.
            If i_macdinh = 1 Then
                sql = "select maxe from tbl_xetai where macdinh=1"
                Dim dtred_macdinh As SqlDataReader = clsdulieu.ExeCuteReader(sql)
                If dtred_macdinh.Read Then
                    dtred_macdinh.Close()
                    MsgBox("Trong danh mục xe tải đã có xe mặc định rồi, không thể mặc định cùng lúc 2 xe tải")
                    chkMacDinh.Focus()
                    Exit Sub
                End If
                dtred_macdinh.Close()
            End If
            dtred.Close()

            ' Values are given by position with no column list, so their order has to follow the
            ' table's column order. taitrong is written as a bare number.
            sql = "insert into tbl_xetai values(N'" & SqlText(txtMaXe.Text) & "',N'" & SqlText(txtTenXe.Text) & "',N'" & SqlText(txtBienSo.Text) & "'," & txtTaiTrong.EditValue & "," & i_macdinh & ")"
            clsdulieu.ExeCuteNonquery(sql)

            ' Sets indext so the reload focuses the new row. In descending order it is at the top.
            ' Otherwise it is at the old row count, which is the last position if the new row
            ' sorts last: with 4 rows before, indext 4 is the fifth row.
            If ts_kieusort = "Giảm dần" Then
                indext = 0

            Else
                indext = GridView1.RowCount()

            End If

            LoadXeTai()

            MsgBox("Lưu thành công")
            MoText(False)
            MoButton(True, False, False, True, True, True)
            moi = False
            cmdMoi.Focus()
        End If

        ' Update path. The default check excludes the vehicle's own code, so re-saving the vehicle
        ' that is already the default passes.
        If sua Then
            Dim sql As String

            If i_macdinh = 1 Then
                sql = "select maxe from tbl_xetai where maxe<>N'" & SqlText(txtMaXe.Text) & "' and macdinh=1"
                Dim dtred_macdinh As SqlDataReader = clsdulieu.ExeCuteReader(sql)
                If dtred_macdinh.Read Then
                    dtred_macdinh.Close()
                    MsgBox("Trong danh mục xe tải đã có xe mặc định rồi, không thể mặc định cùng lúc 2 xe tải")
                    chkMacDinh.Focus()
                    Exit Sub
                End If
                dtred_macdinh.Close()
            End If

            ' maxe is used only in the WHERE clause and is not changed, because cmdSua_Click
            ' disables txtMaXe.
            sql = "update tbl_xetai set tenxe=N'" & SqlText(txtTenXe.Text) & "',bienso=N'" & SqlText(txtBienSo.Text) & "', taitrong=" & txtTaiTrong.EditValue & ", macdinh=" & i_macdinh & " where maxe=N'" & SqlText(txtMaXe.Text) & "'"
            clsdulieu.ExeCuteNonquery(sql)

            ' Each log row holds a timestamp in MM/dd/yyyy HH:mm:ss format, the current account,
            ' an action text, and the old and new snapshots.
            sql = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & SqlText(taikhoan) & "',N'Chập nhật xe tải',N'" & SqlText(strcapnhatcu) & "',N'" & SqlText(strcapnhatmoi) & "')"
            clsdulieu.ExeCuteNonquery(sql)

            ' The grid row is updated in place instead of reloading, which keeps the current
            ' filter and focus. Column indexes 0 to 4 follow the order of the SELECT.
            GridView1.SetRowCellValue(indext, GridView1.Columns(0), txtMaXe.Text)
            GridView1.SetRowCellValue(indext, GridView1.Columns(1), txtTenXe.Text)
            GridView1.SetRowCellValue(indext, GridView1.Columns(2), txtBienSo.Text)
            GridView1.SetRowCellValue(indext, GridView1.Columns(3), txtTaiTrong.EditValue)
            GridView1.SetRowCellValue(indext, GridView1.Columns(4), chkMacDinh.CheckState)
            GridView1.UpdateCurrentRow()

            GridView1.BestFitColumns()

            MsgBox("Sửa thành công")
            MoText(False)
            MoButton(True, False, False, True, True, True)
            sua = False
            cmdMoi.Focus()
        End If

        ' After a save, the saved values become the baseline for the next logged edit. This line
        ' is not reached when a check above exits early.
        strcapnhatcu = "Mã xe: " & txtMaXe.Text & "; tên xe: " & txtTenXe.Text & "; biển số: " & txtBienSo.Text & "; tải trọng: " & txtTaiTrong.EditValue & "; mặc định: " & i_macdinh
    End Sub

    ''' <summary>
    ''' Discards the current edit by reloading the editors from grid row indext. After a cancelled
    ''' New with a negative indext, row 0 is used instead.
    ''' </summary>
    Private Sub cmdBoQua_Click(sender As System.Object, e As System.EventArgs) Handles cmdBoQua.Click
        MoText(False)
        If moi Then
            If GridView1.RowCount > 0 Then
                If indext >= 0 Then
                    txtMaXe.Text = GridView1.GetRowCellValue(indext, "Mã xe")
                    txtTenXe.Text = GridView1.GetRowCellValue(indext, "Tên xe")
                    txtBienSo.Text = GridView1.GetRowCellValue(indext, "Biển số")
                    txtTaiTrong.Text = GridView1.GetRowCellValue(indext, "Tải trọng")
                    chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")

                    MoButton(True, False, False, True, True, True)
                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle() = 0
                    indext = 0
                    txtMaXe.Text = GridView1.GetRowCellValue(indext, "Mã xe")
                    txtTenXe.Text = GridView1.GetRowCellValue(indext, "Tên xe")
                    txtBienSo.Text = GridView1.GetRowCellValue(indext, "Biển số")
                    txtTaiTrong.Text = GridView1.GetRowCellValue(indext, "Tải trọng")
                    chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")

                    MoButton(True, False, False, True, True, True)
                End If
            Else
                XoaText()
                MoButton(True, False, False, False, False, False)
            End If
            moi = False
        Else
            txtMaXe.Text = GridView1.GetRowCellValue(indext, "Mã xe")
            txtTenXe.Text = GridView1.GetRowCellValue(indext, "Tên xe")
            txtBienSo.Text = GridView1.GetRowCellValue(indext, "Biển số")
            txtTaiTrong.Text = GridView1.GetRowCellValue(indext, "Tải trọng")
            chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")

            MoButton(True, False, False, True, True, True)
            sua = False
        End If
    End Sub

    Private Sub cmdXoa_Click(sender As System.Object, e As System.EventArgs) Handles cmdXoa.Click
        ' With no record shown, the first grid row is selected instead of deleting anything, and
        ' the user has to press Delete again.
        If txtMaXe.Text = "" Then
            MsgBox("Chưa chọn loại")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle() = 0
                indext = 0
                txtMaXe.Text = GridView1.GetRowCellValue(indext, "Mã xe")
                txtTenXe.Text = GridView1.GetRowCellValue(indext, "Tên xe")
                txtBienSo.Text = GridView1.GetRowCellValue(indext, "Biển số")
                txtTaiTrong.Text = GridView1.GetRowCellValue(indext, "Tải trọng")
                chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")

                MoButton(True, False, False, True, True, True)
            End If
            Exit Sub
        End If

        Dim clsdulieu As New ClsDuLieu
        ' Deletion is blocked while any delivery slip in tbl_phieugiaohang refers to the vehicle.
        ' The message shows sophieu, read as a string, from the first matching row.
        Dim sql0 As String = "select maxe, sophieu from tbl_phieugiaohang where maxe=N'" & SqlText(txtMaXe.Text) & "'"
        Dim dtred As SqlDataReader = clsdulieu.ExeCuteReader(sql0)
        If dtred.Read Then
            MsgBox("Xe tải này đã sử dụng trong phiếu giao hàng rồi, không xóa được" & Chr(13) & _
                   "Phiếu giao hàng sở hữu xe tỉa này là: " & dtred.GetString(1))
            dtred.Close()
            Exit Sub
        End If
        dtred.Close()

        ' The log entry is written before the row is deleted. strcapnhatmoi is left empty because
        ' a deletion has no after-state.
        If MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa xe tải này không?", MsgBoxStyle.YesNo) Then
            Dim clsdulieu0 As New ClsDuLieu
            strcapnhatmoi = ""
            strcapnhatcu = "Mã xe: " & txtMaXe.Text & "; tên xe: " & txtTenXe.Text & "; biển số: " & txtBienSo.Text & "; tải trọng: " & txtTaiTrong.EditValue & "; mặc định: " & chkMacDinh.CheckState


            Dim sql As String = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & SqlText(taikhoan) & "',N'Xoá xe tải',N'" & SqlText(strcapnhatcu) & "',N'" & SqlText(strcapnhatmoi) & "')"
            clsdulieu0.ExeCuteNonquery(sql)

            sql = "delete from tbl_xetai where maxe=N'" & SqlText(txtMaXe.Text) & "'"
            clsdulieu0.ExeCuteNonquery(sql)

            ' Only the grid row is removed; the data is not reloaded.
            GridView1.DeleteRow(indext)

            GridView1.UpdateCurrentRow()
            ' indext is kept so that it now points at the row that followed the deleted one. If
            ' the deleted row was the last, it steps back by one: with 3 rows, deleting index 2
            ' leaves 2 rows and indext 1.
            If GridView1.RowCount > 0 Then
                If indext < GridView1.RowCount Then

                Else
                    indext = indext - 1

                End If

                txtMaXe.Text = GridView1.GetRowCellValue(indext, "Mã xe")
                txtTenXe.Text = GridView1.GetRowCellValue(indext, "Tên xe")
                txtBienSo.Text = GridView1.GetRowCellValue(indext, "Biển số")
                txtTaiTrong.Text = GridView1.GetRowCellValue(indext, "Tải trọng")
                chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")

                MoButton(True, False, False, True, True, True)
                ' The record now shown becomes the old snapshot for the next logged action.
                strcapnhatcu = "Mã xe: " & txtMaXe.Text & "; tên xe: " & txtTenXe.Text & "; biển số: " & txtBienSo.Text & "; tải trọng: " & txtTaiTrong.EditValue & "; mặc định: " & chkMacDinh.CheckState
            Else
                XoaText()
                MoButton(True, False, False, False, False, False)
            End If

            cmdMoi.Focus()
        End If
    End Sub

    Private Sub cmdSua_Click(sender As System.Object, e As System.EventArgs) Handles cmdSua.Click
        If txtMaXe.Text = "" Then
            MsgBox("Chưa chọn loại")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle() = 0
                indext = 0
                txtMaXe.Text = GridView1.GetRowCellValue(indext, "Mã xe")
                txtTenXe.Text = GridView1.GetRowCellValue(indext, "Tên xe")
                txtBienSo.Text = GridView1.GetRowCellValue(indext, "Biển số")
                txtTaiTrong.Text = GridView1.GetRowCellValue(indext, "Tải trọng")
                chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")

                MoButton(True, False, False, True, True, True)
            End If
            Exit Sub
        End If

        ' The snapshot is taken before the editors are opened, so the update log records the
        ' values as they were before editing.
        strcapnhatcu = "Mã xe: " & txtMaXe.Text & "; tên xe: " & txtTenXe.Text & "; biển số: " & txtBienSo.Text & "; tải trọng: " & txtTaiTrong.EditValue & "; mặc định: " & chkMacDinh.CheckState

        MoText(True)
        ' The code is the WHERE key of the update, so it is locked while editing.
        txtMaXe.Enabled = False
        MoButton(False, True, True, False, False, False)
        txtTenXe.Focus()

        moi = False
        sua = True
    End Sub

    ''' <summary>
    ''' After any filter change, indext may no longer match a visible row. The editors are cleared
    ''' and the record buttons disabled until a row is picked again.
    ''' </summary>
    Private Sub GridView1_ColumnFilterChanged(sender As Object, e As System.EventArgs) Handles GridView1.ColumnFilterChanged
        MoButton(True, False, False, False, False, False)
        XoaText()
    End Sub

    ''' <summary>
    ''' Data rows show 1-based numbers in the indicator column. Negative handles, such as the
    ''' auto-filter row, are left without a number.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim v_RowHandle As Integer = e.RowHandle
        If v_RowHandle >= 0 Then
            v_RowHandle += 1
            e.Info.DisplayText = v_RowHandle.ToString()
        End If
    End Sub

    Private Sub GridView1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        ' Keyboard navigation updates the editors only when no edit is open (Save disabled) and a
        ' data row, not the filter row, is focused.
        If GridView1.FocusedRowHandle >= 0 And cmdLuu.Enabled = False Then
            indext = GridView1.FocusedRowHandle

            txtMaXe.Text = GridView1.GetRowCellValue(indext, "Mã xe")
            txtTenXe.Text = GridView1.GetRowCellValue(indext, "Tên xe")
            txtBienSo.Text = GridView1.GetRowCellValue(indext, "Biển số")
            txtTaiTrong.Text = GridView1.GetRowCellValue(indext, "Tải trọng")
            chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")

            cmdSua.Enabled = True
            cmdXoa.Enabled = True
            cmdChon.Enabled = True
        End If
    End Sub

    Private Sub GridView1_RowClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        ' Mouse selection follows the same rule as GridView1_KeyUp and updates indext the same
        ' way.
        If GridView1.FocusedRowHandle >= 0 And cmdLuu.Enabled = False Then
            indext = GridView1.FocusedRowHandle

            txtMaXe.Text = GridView1.GetRowCellValue(indext, "Mã xe")
            txtTenXe.Text = GridView1.GetRowCellValue(indext, "Tên xe")
            txtBienSo.Text = GridView1.GetRowCellValue(indext, "Biển số")
            txtTaiTrong.Text = GridView1.GetRowCellValue(indext, "Tải trọng")
            chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")

            cmdSua.Enabled = True
            cmdXoa.Enabled = True
            cmdChon.Enabled = True
        End If

    End Sub

    Private Sub txtMaXe_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtMaXe.KeyDown
        ' Enter moves through code, name and plate to load. Enter in the last fields saves, and
        ' Left steps back one field.
        If e.KeyCode = Keys.Enter Then
            txtTenXe.Focus()
        End If
    End Sub

    Private Sub txtTenXe_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtTenXe.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtBienSo.Focus()
        End If
    End Sub

    Private Sub txtBienSo_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBienSo.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtTaiTrong.Focus()

        End If
    End Sub

    Private Sub txtTaiTrong_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtTaiTrong.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter here runs the same save path as the Save button, including all of its checks.
            cmdLuu_Click(sender, e)
        ElseIf e.KeyCode = Keys.Left Then
            txtBienSo.Focus()
        End If
    End Sub

    Private Sub chkMacDinh_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles chkMacDinh.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdLuu_Click(sender, e)
        ElseIf e.KeyCode = Keys.Left Then
            txtTaiTrong.Focus()
        End If
    End Sub

    Private Sub cmdDongLai_Click(sender As System.Object, e As System.EventArgs) Handles cmdDongLai.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The text is rewritten on every key release to follow ts_dinhdangvb. The caret position is
    ''' saved and restored because setting Text moves it.
    ''' </summary>
    Private Sub txtTenXe_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtTenXe.KeyUp
        Select Case ts_dinhdangvb
            Case "Chữ hoa"
                Dim start_Pos1 As Integer = txtTenXe.SelectionStart
                txtTenXe.Text = StrConv(txtTenXe.Text, VbStrConv.Uppercase)
                txtTenXe.SelectionStart = start_Pos1

            Case "Chữ thường"
                Dim start_Pos2 As Integer = txtTenXe.SelectionStart
                txtTenXe.Text = StrConv(txtTenXe.Text, VbStrConv.Lowercase)
                txtTenXe.SelectionStart = start_Pos2

            Case "Hoa đầu từ"
                Dim start_Pos3 As Integer = txtTenXe.SelectionStart
                txtTenXe.Text = StrConv(txtTenXe.Text, VbStrConv.ProperCase)
                txtTenXe.SelectionStart = start_Pos3
        End Select
    End Sub

    ''' <summary>
    ''' In picking mode, Enter or a left double-click on the grid picks the shown vehicle as if
    ''' cmdChon were pressed.
    ''' </summary>
    Private Sub gv1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles gv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If bienchonloai <> "" Then
                cmdChon_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub gv1_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles gv1.MouseDoubleClick
        If e.Button = MouseButtons.Left Then
            If bienchonloai <> "" Then
                cmdChon_Click(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' For "phieugiaohang", the code, name and load (converted with CDbl) are placed in shared
    ''' variables for the caller. Picking mode is then cleared and the form closed. Any other
    ''' bienchonloai value does nothing.
    ''' </summary>
    Private Sub cmdChon_Click(sender As System.Object, e As System.EventArgs) Handles cmdChon.Click
        If txtMaXe.Text = "" Then
            MsgBox("Không có dữ liệu chọn")
            Exit Sub
        End If
        Select Case bienchonloai
            Case "phieugiaohang"
                maloaichon = txtMaXe.Text
                tenloaichon = txtTenXe.Text
                ts_tlxe = CDbl(txtTaiTrong.Text)

                cochon = True
                bienchonloai = ""
                Me.Close()

        End Select
    End Sub
End Class
