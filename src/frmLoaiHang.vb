' Maintains the goods-category table tbl_loaihang through a DevExpress grid bound to a DataView,
' with edit boxes that mirror whichever grid row indext points at. The moi and sua flags record
' whether cmdLuu should insert or update. Every insert, update and delete also writes a row to
' tbl_nhatky, built from the old-value and new-value texts in strcapnhatcu and strcapnhatmoi. When
' the global bienchonloai is non-empty, the form also works as a picker: Choose, Enter or a
' double-click copies the selected code and name into globals and closes the form. Categories can
' be printed through a report, bulk-loaded from an Excel sheet through interop, or typed into an
' Import.xlsx template that the form opens.
Imports System.Data.SqlClient

Public Class frmLoaiHang
  ''' <summary>
  ''' The table, view and adapter are replaced with fresh instances by each LoadLoai, and the grid
  ''' is bound to dt_view.
  ''' </summary>
  Dim dt_table As New DataTable
  Dim dt_view As New DataView
  Dim dt_adapter As New SqlDataAdapter
  ''' <summary>
  ''' moi is True from cmdMoi until a save or cancel, and sua is True from cmdSua until a save or
  ''' cancel. cmdMoi clears sua and cmdSua clears moi, so cmdLuu runs at most one of its two
  ''' branches.
  ''' </summary>
  Dim moi, sua As Boolean
  ''' <summary>
  ''' Row handle whose values the edit boxes show. Row clicks and key-ups set it, LoadLoai clamps
  ''' it, and save, cancel and delete read or write that row.
  ''' </summary>
  Dim indext As Integer
  ''' <summary>
  ''' Old-value text for the log. It is set when editing starts, when deleting, and at the end of
  ''' each save, so a new-record log gets whatever the last of those left.
  ''' </summary>
  Dim strcapnhatcu As String
  Dim strcapnhatmoi As String
  ''' <summary>
  ''' Doubles each single quote so the value can sit inside the quoted literals of the concatenated
  ''' SQL. For example, O'Neil becomes O''Neil.
  ''' </summary>
  Private Function SqlStr(ByVal s As String) As String
    Return Replace(s, "'", "''")
  End Function
  ''' <summary>
  ''' Applies the global font only when a font name is set, but always applies the focus colours. It
  ''' then lays the buttons out in a row, each starting at the previous one's right edge. For
  ''' example, cmdMoi at Left 10 and Width 80 puts cmdLuu at 90. cmdChon is placed only in picker
  ''' mode; otherwise cmdInDS follows cmdSua directly.
  ''' </summary>
  Private Sub SetFont()
    If ts_fontName <> "" Then
      Me.Font = ts_myFont
      gv1.Font = ts_myFont
      GridView1.Appearance.FocusedRow.Font = ts_myFont
      GridView1.Appearance.FocusedCell.Font = ts_myFont
      ' The footer uses a bold font of the same face and size instead of the shared font.
      GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, System.Drawing.FontStyle.Bold)
      GridView1.Appearance.GroupFooter.Font = ts_myFont
      GridView1.Appearance.GroupPanel.Font = ts_myFont
      GridView1.Appearance.GroupRow.Font = ts_myFont
      GridView1.Appearance.HeaderPanel.Font = ts_myFont
      GridView1.Appearance.HideSelectionRow.Font = ts_myFont
      GridView1.Appearance.OddRow.Font = ts_myFont
      GridView1.Appearance.Row.Font = ts_myFont
      GridView1.Appearance.SelectedRow.Font = ts_myFont
      lblMaloai.AppearanceItemCaption.Font = ts_myFont
      lblTenLoai.AppearanceItemCaption.Font = ts_myFont
      txtMaLoai.Font = ts_myFont
      txtTenLoai.Font = ts_myFont
      chkMacDinh.Font = ts_myFont
      chkDV.Font = ts_myFont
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
    txtMaLoai.Properties.AppearanceFocused.BackColor = ts_colorText
    txtTenLoai.Properties.AppearanceFocused.BackColor = ts_colorText
    chkMacDinh.Properties.AppearanceFocused.BackColor = ts_colorText
    chkDV.Properties.AppearanceFocused.BackColor = ts_colorText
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
  ''' Unlocks or locks the name and the two check boxes; the code box is left alone, and cmdSua
  ''' disables it separately. The auto-filter row is hidden while editing, because a filter change
  ''' clears the boxes (see ColumnFilterChanged).
  ''' </summary>
  Private Sub MoText(ByVal gt As Boolean)
    txtTenLoai.Enabled = gt
    chkMacDinh.Enabled = gt
    chkDV.Enabled = gt
    If gt = True Then
      GridView1.OptionsView.ShowAutoFilterRow = False
    Else
      GridView1.OptionsView.ShowAutoFilterRow = True
    End If
  End Sub
  Private Sub XoaText()
    txtMaLoai.Text = ""
    txtTenLoai.Text = ""
    chkMacDinh.Checked = False
    chkDV.Checked = False
  End Sub
  ''' <summary>
  ''' Arguments map in order to New, Save, Cancel, Delete, Edit and Choose. The form uses three
  ''' patterns: browsing with a row (T,F,F,T,T,T), an empty list (T,F,F,F,F,F) and editing
  ''' (F,T,T,F,F,F). Other handlers treat cmdLuu.Enabled as meaning "editing in progress".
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
  ''' Returns True after showing a message when the code or the name is empty, and callers abort the
  ''' save on True. Only the empty-name case moves focus.
  ''' </summary>
  Private Function TextRong() As Boolean
    If txtMaLoai.Text = "" Then
      MsgBox("Chưa có mã loại")
      Return True
    End If
    If txtTenLoai.Text = "" Then
      MsgBox("Chưa có tên loại")
      txtTenLoai.Focus()
      Return True
    End If
    Return False
  End Function
  ''' <summary>
  ''' Reloads every category, ordered by stt in the direction chosen by ts_kieusort. Any other
  ''' setting leaves the direction empty, so SQL Server's default ascending order applies. It then
  ''' refocuses row indext, fills the boxes from that row, and sets the buttons and the print button
  ''' from the row count.
  ''' </summary>
  Private Sub LoadLoai()
    nhanflash = "Đang nạp dữ liệu..."
    frmFlash.Show()
    ' Lets the flash form paint before the blocking query runs.
    Application.DoEvents()
    Dim sort As String
    Select Case ts_kieusort
      Case "Tăng dần"
        sort = "ASC"
      Case "Giảm dần"
        sort = "DESC"
      Case Else
        sort = ""
    End Select
    ' The aliases become the grid field names that every GetRowCellValue call uses. The grid's
    ' column indexes 0 to 3 follow this select order.
    Dim str As String = "select maloai as [Mã loại], tenloai as [Tên loại], dichvu as [DV], macdinh as [Mặc định] from tbl_loaihang order by stt " + sort
    dt_adapter = New SqlDataAdapter(str, connectstring)
    dt_table = New DataTable("tbl_loaihang")
    dt_adapter.Fill(dt_table)
    dt_view = New DataView(dt_table)
    gv1.DataSource = dt_view
    ' Loops over the four selected columns so that typing in the filter row matches text anywhere
    ' in a value.
    For i As Integer = 0 To 3
      GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
    Next
    If GridView1.RowCount > 0 Then
      ' An indext past the end falls back to row 0. For example, indext 7 with 5 rows focuses
      ' handle 0 and resets indext to 0.
      If indext >= 0 And indext <= GridView1.RowCount - 1 Then
        GridView1.Focus()
        GridView1.FocusedRowHandle = indext
      Else
        GridView1.Focus()
        GridView1.FocusedRowHandle = 0
        indext = 0
      End If
      txtMaLoai.Text = GridView1.GetRowCellValue(indext, "Mã loại")
      txtTenLoai.Text = GridView1.GetRowCellValue(indext, "Tên loại")
      chkDV.Checked = GridView1.GetRowCellValue(indext, "DV")
      chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
      MoButton(True, False, False, True, True, True)
    Else
      XoaText()
      MoButton(True, False, False, False, False, False)
    End If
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
  ''' Leaves picker mode, so the next opening of the form is a plain list.
  ''' </summary>
  Private Sub frmLoaiHang_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    bienchonloai = ""
  End Sub
  Private Sub frmLoaiHang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    ' While a save is pending, Esc only moves focus to Save instead of closing the form and losing
    ' the edit.
    If e.KeyCode = Keys.Escape Then
      If cmdLuu.Enabled = True Then
        cmdLuu.Focus()
      Else
        Me.Close()
      End If
    End If
  End Sub
  ''' <summary>
  ''' Order matters here: SetFont reads bienchonloai to lay out cmdChon, and the flags and locks are
  ''' set before LoadLoai fills the boxes. cochon is reset so an earlier choice does not carry over.
  ''' </summary>
  Private Sub frmLoaiHang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    SetFont()
    moi = False
    sua = False
    MoText(False)
    MoButton(True, False, False, False, False, False)
    LoadLoai()
    If bienchonloai <> "" Then
      If GridView1.RowCount > 0 Then
        ' -999997 is the DevExpress auto-filter row handle. In picker mode, focus lands on the
        ' filter cell of the name column with its editor open, so the user can type to search at
        ' once.
        GridView1.FocusedRowHandle = -999997
        GridView1.FocusedColumn = GridView1.Columns("Tên loại")
        GridView1.ShowEditor()
      Else
        cmdMoi.Select()
      End If
    Else
      cmdMoi.Select()
    End If
    cochon = False
  End Sub
  ''' <summary>
  ''' Starts a new record. It unlocks and clears the fields, switches to the editing buttons, and
  ''' fills the code box from NextId called with tbl_loaihang, maloai and 5.
  ''' </summary>
  Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
    MoText(True)
    XoaText()
    MoButton(False, True, True, False, False, False)
    Dim cls As New ClsDuLieu
    txtMaLoai.Text = cls.NextId("tbl_loaihang", "maloai", 5)
    txtTenLoai.Focus()
    moi = True
    sua = False
  End Sub
  ''' <summary>
  ''' Builds the current local time as MM/dd/yyyy HH:mm:ss text, padding each part below 10 with a
  ''' zero. For example, day 5 gives 05 and hour 9 gives 09, with the hour from 0 to 23. The year is
  ''' not padded, and the result is put quoted into the log inserts.
  ''' </summary>
  Function ngaythaotac() As String
    Dim str As String
    Dim ngay, thang As String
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
    str = thang & "/" & ngay & "/" & bayGio.Year
    If bayGio.Hour < 10 Then
      str = str & " 0" & bayGio.Hour
    Else
      str = str & " " & bayGio.Hour
    End If
    If bayGio.Minute < 10 Then
      str = str & ":0" & bayGio.Minute
    Else
      str = str & ":" & bayGio.Minute
    End If
    If bayGio.Second < 10 Then
      str = str & ":0" & bayGio.Second
    Else
      str = str & ":" & bayGio.Second
    End If
    Return str
  End Function
  ''' <summary>
  ''' Saves in the mode set by moi or sua after the empty-field check. A new record must have an
  ''' unused code, and at most one category may have macdinh=1. An insert reloads the grid, while an
  ''' update writes the values straight into grid row indext. Each branch logs the change, then
  ''' returns to browse mode.
  ''' </summary>
  Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
    If TextRong() = True Then Exit Sub
    Dim cls As New ClsDuLieu
    Dim mac As Integer
    If chkMacDinh.Checked = True Then
      mac = 1
    Else
      mac = 0
    End If
    ' CheckState joins the text as its number, so an unchecked box gives 0 and a checked one gives
    ' 1.
    strcapnhatmoi = "Mã loại: " & txtMaLoai.Text & "; tên loại: " & txtTenLoai.Text & "; DV: " & chkDV.CheckState & "; mặc định: " & chkMacDinh.CheckState
    Dim str As String
    If moi = True Then
      str = "select maloai from tbl_loaihang where maloai=N'" + SqlStr(txtMaLoai.Text) + "'"
      Dim dr As SqlDataReader = cls.ExeCuteReader(str)
      ' On a duplicate code, a fresh code replaces the typed one and the save stops. moi stays
      ' True, so pressing Save again retries with the new code.
      If dr.Read = True Then
        MsgBox("Loại hàng trùng mã số")
        txtMaLoai.Text = cls.NextId("tbl_loaihang", "maloai", 5)
        dr.Close()
        Exit Sub
      End If
      dr.Close()
      ' In new mode, any existing default category blocks saving another one as default.
      If mac = 1 Then
        str = "select maloai from tbl_loaihang where macdinh=1"
        Dim dr1 As SqlDataReader = cls.ExeCuteReader(str)
        If dr1.Read = True Then
          dr1.Close()
          MsgBox("Trong danh mục loại đã có loại mặc định rồi, không thể mặc định cùng lúc 2 loại")
          chkMacDinh.Focus()
          Exit Sub
        End If
        dr1.Close()
      End If
      dr.Close()
      ' The values are positional, so they must follow the table's column order: code, name,
      ' service flag, default flag.
      str = "insert into tbl_loaihang values(N'" & SqlStr(txtMaLoai.Text) & "',N'" & SqlStr(txtTenLoai.Text) & "'," & chkDV.CheckState & "," & mac & ")"
      cls.ExeCuteNonquery(str)
      ' Chooses the row LoadLoai should focus after the reload: row 0 for descending order,
      ' otherwise the old row count. For example, with 4 rows indext becomes 4, the fifth row
      ' after the insert; LoadLoai falls back to 0 if that handle is out of range.
      If ts_kieusort = "Giảm dần" Then
        indext = 0
      Else
        indext = GridView1.RowCount
      End If
      str = "insert into tbl_nhatky values('" + ngaythaotac() + "','" + SqlStr(taikhoan) + "',N'Thêm mới loại hàng',N'" + SqlStr(strcapnhatcu) + "',N'" + SqlStr(strcapnhatmoi) + "')"
      cls.ExeCuteNonquery(str)
      LoadLoai()
      MsgBox("Lưu thành công")
      MoText(False)
      MoButton(True, False, False, True, True, True)
      moi = False
      cmdMoi.Focus()
    End If
    If sua = True Then
      If mac = 1 Then
        ' Leaves out the record being edited, so saving the current default category again is
        ' allowed.
        str = "select maloai from tbl_loaihang where maloai<>N'" + SqlStr(txtMaLoai.Text) + "' and macdinh=1"
        Dim dr1 As SqlDataReader = cls.ExeCuteReader(str)
        If dr1.Read = True Then
          dr1.Close()
          MsgBox("Trong danh mục loại đã có loại mặc định rồi, không thể mặc định cùng lúc 2 loại")
          chkMacDinh.Focus()
          Exit Sub
        End If
        dr1.Close()
      End If
      str = "update tbl_loaihang set tenloai=N'" & SqlStr(txtTenLoai.Text) & "', dichvu=" & chkDV.CheckState & ", macdinh=" & mac & " where maloai=N'" & SqlStr(txtMaLoai.Text) & "'"
      cls.ExeCuteNonquery(str)
      str = "insert into tbl_nhatky values('" + ngaythaotac() + "','" + SqlStr(taikhoan) + "',N'Chập nhật loại hàng',N'" + SqlStr(strcapnhatcu) + "',N'" + SqlStr(strcapnhatmoi) + "')"
      cls.ExeCuteNonquery(str)
      ' Updates the grid in place instead of reloading, using column indexes 0 to 3 in the select
      ' order.
      GridView1.SetRowCellValue(indext, GridView1.Columns(0), txtMaLoai.Text)
      GridView1.SetRowCellValue(indext, GridView1.Columns(1), txtTenLoai.Text)
      GridView1.SetRowCellValue(indext, GridView1.Columns(2), chkDV.CheckState)
      GridView1.SetRowCellValue(indext, GridView1.Columns(3), chkMacDinh.CheckState)
      GridView1.UpdateCurrentRow()
      GridView1.BestFitColumns()
      MsgBox("Sửa thành công")
      MoText(False)
      MoButton(True, False, False, True, True, True)
      sua = False
      cmdMoi.Focus()
    End If
    ' Runs after either branch, so the next log entry's old value is the record as just saved.
    strcapnhatcu = "Mã loại: " & txtMaLoai.Text & "; tên loại: " & txtTenLoai.Text & "; DV: " & chkDV.CheckState & "; mặc định: " & mac
  End Sub
  ''' <summary>
  ''' Discards the edit by reading row indext back into the boxes. After a cancelled New, a negative
  ''' indext falls back to row 0, and an empty grid just clears the boxes.
  ''' </summary>
  Private Sub cmdBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoQua.Click
    MoText(False)
    If moi = True Then
      If GridView1.RowCount > 0 Then
        If indext >= 0 Then
          txtMaLoai.Text = GridView1.GetRowCellValue(indext, "Mã loại")
          txtTenLoai.Text = GridView1.GetRowCellValue(indext, "Tên loại")
          chkDV.Checked = GridView1.GetRowCellValue(indext, "DV")
          chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
          MoButton(True, False, False, True, True, True)
        Else
          GridView1.Focus()
          GridView1.FocusedRowHandle = 0
          indext = 0
          txtMaLoai.Text = GridView1.GetRowCellValue(indext, "Mã loại")
          txtTenLoai.Text = GridView1.GetRowCellValue(indext, "Tên loại")
          chkDV.Checked = GridView1.GetRowCellValue(indext, "DV")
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
      txtMaLoai.Text = GridView1.GetRowCellValue(indext, "Mã loại")
      txtTenLoai.Text = GridView1.GetRowCellValue(indext, "Tên loại")
      chkDV.Checked = GridView1.GetRowCellValue(indext, "DV")
      chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
      MoButton(True, False, False, True, True, True)
      cmdImport.Enabled = True
      sua = False
    End If
  End Sub
  ''' <summary>
  ''' Deletes the shown category unless a tbl_mathang row uses its code; in that case the first such
  ''' item is named and nothing is deleted. An empty code only shows a message and selects the first
  ''' row, if there is one.
  ''' </summary>
  Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
    If txtMaLoai.Text = "" Then
      MsgBox("Chưa chọn loại")
      If GridView1.RowCount > 0 Then
        GridView1.Focus()
        GridView1.FocusedRowHandle = 0
        indext = 0
        txtMaLoai.Text = GridView1.GetRowCellValue(indext, "Mã loại")
        txtTenLoai.Text = GridView1.GetRowCellValue(indext, "Tên loại")
        chkDV.Checked = GridView1.GetRowCellValue(indext, "DV")
        chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
        MoButton(True, False, False, True, True, True)
      End If
      Exit Sub
    End If
    Dim cls As New ClsDuLieu
    Dim str As String
    str = "select mamh,tenmh from tbl_mathang where maloai=N'" + SqlStr(txtMaLoai.Text) + "'"
    Dim dr As SqlDataReader = cls.ExeCuteReader(str)
    If dr.Read = True Then
      MsgBox("Loại này đã sử dụng trong danh mục mặt hàng rồi, không xóa được" + Chr(13) + "Mặt hàng sở hữu loại này là: " + dr.GetString(0) + ": " + dr.GetString(1))
      dr.Close()
      Exit Sub
    End If
    dr.Close()
    If MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa loại này không?", MsgBoxStyle.YesNo) Then
      Dim cls1 As New ClsDuLieu
      strcapnhatcu = "Mã loại: " & txtMaLoai.Text & "; tên loại: " & txtTenLoai.Text & "; DV: " & chkDV.CheckState & "; mặc định: " & chkMacDinh.CheckState
      ' The log row is written before the delete, with an empty new-value column.
      str = "insert into tbl_nhatky values('" + ngaythaotac() + "','" + SqlStr(taikhoan) + "',N'Xoá loại hàng',N'" + SqlStr(strcapnhatcu) + "',N'')"
      cls1.ExeCuteNonquery(str)
      str = "delete from tbl_loaihang where maloai=N'" + SqlStr(txtMaLoai.Text) + "'"
      cls1.ExeCuteNonquery(str)
      ' Removes the row from the view without reloading. indext stays at the same position, or
      ' steps back one if the last row was deleted. For example, deleting handle 2 of 3 leaves 2
      ' rows and sets indext to 1.
      GridView1.DeleteRow(indext)
      GridView1.UpdateCurrentRow()
      If GridView1.RowCount > 0 Then
        If indext >= GridView1.RowCount Then
          indext = indext - 1
        End If
        txtMaLoai.Text = GridView1.GetRowCellValue(indext, "Mã loại")
        txtTenLoai.Text = GridView1.GetRowCellValue(indext, "Tên loại")
        chkDV.Checked = GridView1.GetRowCellValue(indext, "DV")
        chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
        MoButton(True, False, False, True, True, True)
      Else
        XoaText()
        MoButton(True, False, False, False, False, False)
      End If
      cmdMoi.Focus()
      Exit Sub
    End If
  End Sub
  ''' <summary>
  ''' Takes the old-value text before anything can change. The code box is locked because the
  ''' update's WHERE clause uses it as the key.
  ''' </summary>
  Private Sub cmdSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSua.Click
    If txtMaLoai.Text = "" Then
      MsgBox("Chưa chọn loại")
      If GridView1.RowCount > 0 Then
        GridView1.Focus()
        GridView1.FocusedRowHandle = 0
        indext = 0
        txtMaLoai.Text = GridView1.GetRowCellValue(indext, "Mã loại")
        txtTenLoai.Text = GridView1.GetRowCellValue(indext, "Tên loại")
        chkDV.Checked = GridView1.GetRowCellValue(indext, "DV")
        chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
        MoButton(True, False, False, True, True, True)
      End If
    Else
      strcapnhatcu = "Mã loại: " & txtMaLoai.Text & "; tên loại: " & txtTenLoai.Text & "; DV: " & chkDV.CheckState & "; mặc định: " & chkMacDinh.CheckState
      MoText(True)
      txtMaLoai.Enabled = False
      MoButton(False, True, True, False, False, False)
      txtTenLoai.Focus()
      moi = False
      sua = True
    End If
  End Sub
  ''' <summary>
  ''' After any filter change, indext may no longer match a visible row. The boxes are therefore
  ''' cleared and only New stays enabled until a row is clicked.
  ''' </summary>
  Private Sub GridView1_ColumnFilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.ColumnFilterChanged
    MoButton(True, False, False, False, False, False)
    XoaText()
  End Sub
  ''' <summary>
  ''' Shows 1-based numbers in the row indicator, so handle 0 shows "1". Negative handles, such as
  ''' the filter row or group rows, keep their default text.
  ''' </summary>
  Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
    Dim RowHandle As Integer = e.RowHandle
    If RowHandle >= 0 Then
      RowHandle += 1
      e.Info.DisplayText = RowHandle.ToString()
    End If
  End Sub
  Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
    ' Mirrors the row into the boxes only for data rows (handle 0 or more) and only when no save
    ' is pending, so arrow keys cannot overwrite an edit in progress.
    If GridView1.FocusedRowHandle >= 0 And cmdLuu.Enabled = False Then
      indext = GridView1.FocusedRowHandle
      txtMaLoai.Text = GridView1.GetRowCellValue(indext, "Mã loại")
      txtTenLoai.Text = GridView1.GetRowCellValue(indext, "Tên loại")
      chkDV.Checked = GridView1.GetRowCellValue(indext, "DV")
      chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
      cmdSua.Enabled = True
      cmdXoa.Enabled = True
      cmdChon.Enabled = True
    End If
  End Sub
  Private Sub GridView1_RowClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
    ' Does the same as GridView1_KeyUp for mouse clicks.
    If GridView1.FocusedRowHandle >= 0 And cmdLuu.Enabled = False Then
      indext = GridView1.FocusedRowHandle
      txtMaLoai.Text = GridView1.GetRowCellValue(indext, "Mã loại")
      txtTenLoai.Text = GridView1.GetRowCellValue(indext, "Tên loại")
      chkDV.Checked = GridView1.GetRowCellValue(indext, "DV")
      chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
      cmdSua.Enabled = True
      cmdXoa.Enabled = True
      cmdChon.Enabled = True
    End If
  End Sub
  Private Sub txtMaLoai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaLoai.KeyDown
    If e.KeyCode = Keys.Enter Then
      txtTenLoai.Focus()
    End If
  End Sub
  ''' <summary>
  ''' Enter moves from the name to the service box, skipping chkMacDinh, and Enter on either check
  ''' box saves.
  ''' </summary>
  Private Sub txtTenLoai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenLoai.KeyDown
    If e.KeyCode = Keys.Enter Then
      chkDV.Focus()
    End If
  End Sub
  Private Sub chkDV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkDV.KeyDown
    If e.KeyCode = Keys.Enter Then
      cmdLuu_Click(sender, e)
    ElseIf e.KeyCode = Keys.Left Then
      txtTenLoai.Focus()
    End If
  End Sub
  Private Sub chkMacDinh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkMacDinh.KeyDown
    If e.KeyCode = Keys.Enter Then
      cmdLuu_Click(sender, e)
    ElseIf e.KeyCode = Keys.Left Then
      txtTenLoai.Focus()
    End If
  End Sub
  Private Sub cmdDongLai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDongLai.Click
    Me.Close()
  End Sub
  ''' <summary>
  ''' Reapplies the case style from ts_dinhdangvb after each key, then restores the caret, which
  ''' setting Text would otherwise reset. For example, proper case turns "ao so mi" into "Ao So Mi".
  ''' Any other setting leaves the text as typed.
  ''' </summary>
  Private Sub txtTenLoai_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenLoai.KeyUp
    Select Case ts_dinhdangvb
      Case "Chữ hoa"
        Dim j As Integer = txtTenLoai.SelectionStart
        txtTenLoai.Text = StrConv(txtTenLoai.Text, VbStrConv.Uppercase)
        txtTenLoai.SelectionStart = j
      Case "Chữ thường"
        Dim l As Integer = txtTenLoai.SelectionStart
        txtTenLoai.Text = StrConv(txtTenLoai.Text, VbStrConv.Lowercase)
        txtTenLoai.SelectionStart = l
      Case "Hoa đầu từ"
        Dim h As Integer = txtTenLoai.SelectionStart
        txtTenLoai.Text = StrConv(txtTenLoai.Text, VbStrConv.ProperCase)
        txtTenLoai.SelectionStart = h
    End Select
  End Sub
  ''' <summary>
  ''' In picker mode, Enter on the grid acts as the Choose button.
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
  ''' Only the "mathang" caller is handled. It stores the code and name in globals, sets cochon,
  ''' clears picker mode and closes the form. Any other non-empty caller value does nothing.
  ''' </summary>
  Private Sub cmdChon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChon.Click
    If txtMaLoai.Text = "" Then
      MsgBox("Không có dữ liệu chọn")
      Exit Sub
    End If
    Select Case bienchonloai
      Case "mathang"
        maloaichon = txtMaLoai.Text
        tenloaichon = txtTenLoai.Text
        cochon = True
        bienchonloai = ""
        Me.Close()
        Exit Sub
    End Select
  End Sub
  ''' <summary>
  ''' Prints the same query and order as LoadLoai through a DevExpress SqlDataSource. That data
  ''' source uses its own SQL Server login parameters from globals. The header gets the organisation
  ''' details and a zero-padded print date, and the grid's active filter is passed to the report so
  ''' the printout matches the filtered grid.
  ''' </summary>
  Private Sub cmdInDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInDS.Click
    If GridView1.RowCount <= 0 Then
      MsgBox("Không có dữ liệu cần in")
      Exit Sub
    End If
    nhanflash = "Đang nạp dữ liệu..."
    frmFlash.Show()
    Application.DoEvents()
    Dim rpt As New rpDanhSachLoaiHang
    Dim cls As New ClsDuLieu
    Dim nam, thang, ngay As String
    Dim ngayIn As Date = Now
    If ngayIn.Day < 10 Then
      ngay = "0" & ngayIn.Day
    Else
      ngay = CStr(ngayIn.Day)
    End If
    If ngayIn.Month < 10 Then
      thang = "0" & ngayIn.Month
    Else
      thang = CStr(ngayIn.Month)
    End If
    rpt.lblDonVi.Text = ts_tendonvi
    rpt.lblDiaChi.Text = "Địa chỉ: " + ts_diachidonvi
    rpt.lblDienThoai.Text = "Điện thoại: " + ts_dienthoaidv
    rpt.lblNgayin.Text = ts_diadanh & ", ngày " & ngay & " tháng " & thang & " năm " & ngayIn.Year
    rpt.lblTuade.Text = "DANH SÁCH LOẠI HÀNG HÓA"
    Dim sort As String
    Select Case ts_kieusort
      Case "Tăng dần"
        sort = "ASC"
      Case "Giảm dần"
        sort = "DESC"
      Case Else
        sort = ""
    End Select
    Dim str As String = "select maloai as [Mã loại], tenloai as [Tên loại], dichvu as [DV], macdinh as [Mặc định] from tbl_loaihang order by stt " + sort
    '------------------------------------------------------------------------------------------------------ 
    Dim sqlConPar As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
    Dim sqlDS As New DevExpress.DataAccess.Sql.SqlDataSource(sqlConPar)
    Dim query As New DevExpress.DataAccess.Sql.CustomSqlQuery
    query.Name = "CustomSqlQuery"
    query.Sql = str
    sqlDS.Queries.Add(query)
    '-----------------------------------------------------------------------------------------------------
    rpt.FilterString = GridView1.ActiveFilterString
    rpt.DataSource = sqlDS
    '------------------------------------------------------------------------------------------------------
    rpt.DataMember = "CustomSqlQuery"
    rpt.CreateDocument()
    Dim rViewer As New frmIn
    rViewer.Text = "Danh sách loại hàng hóa"
    rViewer.DocumentViewer1.DocumentSource = rpt
    rViewer.cmdCauHinh.Enabled = False
    rViewer.MdiParent = frmMain
    rViewer.Show()
    rViewer.Focus()
    frmFlash.Close()
    Application.DoEvents()
  End Sub
  ''' <summary>
  ''' Releases every runtime-callable-wrapper reference to a COM object so the Excel process can
  ''' exit. Any exception, including one for a Nothing argument, is printed to debug output and
  ''' swallowed. GC.Collect always runs.
  ''' </summary>
  Sub releaseObject(ByVal obj As Object)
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
  ''' Imports categories from the "Loai_mat_hang" sheet of a hidden Excel instance. Row 1 is treated
  ''' as the header, and columns 1 to 4 hold the code, name, service flag and default flag. On
  ''' success or failure, the COM objects are released, the workbook is closed and Excel quits
  ''' before the grid is reloaded.
  ''' </summary>
  Private Sub DocExcel(ByVal path As String)
    nhanflash = "Đang nạp dữ liệu..."
    frmFlash.Show()
    Application.DoEvents()
    Dim cls As New ClsDuLieu
    Dim records As List(Of List(Of Object))
    Dim m_XlApp As Microsoft.Office.Interop.Excel.Application = Nothing
    Dim m_xlBooks As Microsoft.Office.Interop.Excel.Workbooks = Nothing
    Dim m_xlBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
    Dim m_xlSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
    Dim m_xlSheets As Microsoft.Office.Interop.Excel.Sheets = Nothing
    Dim m_Range As Microsoft.Office.Interop.Excel.Range = Nothing
    Dim m_Colms As Microsoft.Office.Interop.Excel.Range = Nothing
    Dim m_Rows As Microsoft.Office.Interop.Excel.Range = Nothing
    Dim m_Cell As Microsoft.Office.Interop.Excel.Range = Nothing
    'Tạo ra một Application Excel
    m_XlApp = New Microsoft.Office.Interop.Excel.Application
    records = New List(Of List(Of Object))
    Try
      m_XlApp.DisplayAlerts = False
      m_xlBooks = m_XlApp.Workbooks
      m_xlBook = m_xlBooks.Open(path)
      Dim query As String
      m_XlApp.Visible = False
      m_xlSheets = m_xlBook.Sheets
      ' The sheet name matches the one the template menu opens.
      m_xlSheet = m_xlSheets("Loai_mat_hang")
      ' CurrentRegion grows from the used range to the surrounding block of filled cells, so its
      ' row count includes the header.
      m_Colms = m_xlSheet.UsedRange.CurrentRegion
      ' Choosing Yes deletes every category once the first sheet row has passed the check. The
      ' delete and the inserts are then committed only after the last row, so a stop or a failure
      ' at a later row leaves the old categories as they were.
      Dim thaythe As Boolean = False
      If Microsoft.VisualBasic.MsgBoxResult.Yes = MsgBox("Chọn Yes để thay thế dữ liệu đang có, chọn No để thêm vào cuối danh sách dữ liệu đang có", MsgBoxStyle.YesNo) Then
        thaythe = True
        cls.BatDauGiaoDich()
      End If
      'Lặp đến hết cột có trị
      Dim i, SCL As Integer
      Dim record As List(Of Object)
      ' For example, a header plus 10 data rows gives 11, so the loop reads rows 2 to 11.
      SCL = m_Colms.Rows.Count
      For i = 2 To SCL
        record = New List(Of Object)
        ' An empty code or name ends the import at that row; with No, earlier rows stay in the table.
        If m_Colms.Cells(i, 1).Value = Nothing Or m_Colms.Cells(i, 2).Value = Nothing Then
          ' Cleanup order: the workbook is closed and Excel quits before their wrappers are
          ' released, then the grid is reloaded to show what the table now holds.
          cls.KetThucGiaoDich(False)
          frmFlash.Close()
          Application.DoEvents()
          MsgBox("Dữ liệu cột 1, 2 trong file dữ liệu không thể rổng")
          releaseObject(m_Cell)
          releaseObject(m_Rows)
          releaseObject(m_Colms)
          m_xlBook.Close()
          m_XlApp.Quit()
          releaseObject(m_xlSheets)
          releaseObject(m_xlSheet)
          releaseObject(m_xlBook)
          releaseObject(m_xlBooks)
          releaseObject(m_XlApp)
          LoadLoai()
          Exit Sub
        End If
        ' The flag is cleared after the one delete, so later rows only insert.
        If thaythe = True Then
          query = "delete from tbl_loaihang"
          cls.ExeCuteNonquery(query)
          thaythe = False
        End If
        ' Code and name are trimmed. Val turns the two flag cells into numbers, so the text "1"
        ' gives 1 and "x" gives 0.
        query = "insert into tbl_loaihang values(N'" & SqlStr(Trim(m_Colms.Cells(i, 1).value)) & "',N'" & SqlStr(Trim(m_Colms.Cells(i, 2).value)) & "'," & Val(m_Colms.Cells(i, 3).value) & "," & Val(m_Colms.Cells(i, 4).value) & ")"
        cls.ExeCuteNonquery(query)
      Next
      ' The flag can still be set here only when the loop ran no rows, as with a header-only
      ' sheet. In that case, Replace still empties the table.
      If thaythe = True Then
        query = "delete from tbl_loaihang"
        cls.ExeCuteNonquery(query)
      End If
      releaseObject(m_Cell)
      releaseObject(m_Rows)
      releaseObject(m_Colms)
      m_xlBook.Close()
      m_XlApp.Quit()
      releaseObject(m_xlSheets)
      releaseObject(m_xlSheet)
      releaseObject(m_xlBook)
      releaseObject(m_xlBooks)
      releaseObject(m_XlApp)
      ' KetThucGiaoDich(True) is reached only after Excel has been shut down and every row has
      ' been inserted.
      cls.KetThucGiaoDich(True)
    Catch
      ' Any exception ends with KetThucGiaoDich(False). The workbook is closed only if it was
      ' opened, and the grid is reloaded.
      cls.KetThucGiaoDich(False)
      frmFlash.Close()
      Application.DoEvents()
      releaseObject(m_Cell)
      releaseObject(m_Rows)
      releaseObject(m_Colms)
      If m_xlBook IsNot Nothing Then m_xlBook.Close()
      m_XlApp.Quit()
      releaseObject(m_xlSheets)
      releaseObject(m_xlSheet)
      releaseObject(m_xlBook)
      releaseObject(m_xlBooks)
      releaseObject(m_XlApp)
      MsgBox("Lỗi import!")
      LoadLoai()
      Exit Sub
    End Try
    frmFlash.Close()
    Application.DoEvents()
    LoadLoai()
    MsgBox("Import thành công")
  End Sub
  Private Sub mnImport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnImport.ItemClick
    OpenFileDialog1.Title = "Chọn file dữ liệu import"
    ' Cancel leaves the data untouched.
    OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls|Excel files (*.xlsx)|*.xlsx"
    If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
    DocExcel(OpenFileDialog1.FileName)
  End Sub
  ''' <summary>
  ''' Opens the import template in a visible Excel instance through late binding. The thread culture
  ''' is switched to en-US for the Excel calls and is restored in Finally whether opening succeeds
  ''' or fails.
  ''' </summary>
  Private Sub mnMauchuan_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnMauchuan.ItemClick
    nhanflash = "Đang xuất dữ liệu..."
    frmFlash.Show()
    Application.DoEvents()
    Dim c As System.Globalization.CultureInfo
    c = System.Threading.Thread.CurrentThread.CurrentCulture
    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    Dim objExcel As Object = Nothing, objWorkbook As Object, objWorkSheets As Object
    Try
      objExcel = CreateObject("Excel.Application")
      ' Opens the Import.xlsx template from the program folder on its sheet. Excel is then made
      ' visible and left open for the user, so it is not released here unless opening fails.
      objWorkbook = objExcel.Workbooks.Open(Application.StartupPath + "\Import.xlsx")
      objWorkSheets = objWorkbook.Worksheets("Loai_mat_hang")
      objWorkSheets.select()
      frmFlash.Close()
      Application.DoEvents()
      objWorkSheets.application.visible = True
    Catch ex As Exception
      ' Only a failed open quits and releases Excel; on success, the instance stays open for the
      ' user.
      If objExcel IsNot Nothing Then
        objExcel.Quit()
        releaseObject(objExcel)
      End If
      frmFlash.Close()
      Application.DoEvents()
      MsgBox(ex.Message)
    Finally
      System.Threading.Thread.CurrentThread.CurrentCulture = c
    End Try
  End Sub
End Class
