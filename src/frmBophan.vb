Imports DevExpress.DataAccess.Sql
Public Class frmBophan
    ''' <summary>
    ''' dt_table, dt_view and dt_adapter are all replaced with new objects on every LoadBoPhan call.
    ''' The grid is bound to the view, so these fields only ever hold the most recent load.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' moi is True from cmdMoi until a successful save or a cancel, and sua is True from cmdSua
    ''' until the same. cmdMoi and cmdSua each set one flag True and the other False. cmdLuu and
    ''' cmdBoQua read these flags to decide between insert and update.
    ''' </summary>
    Dim moi, sua As Boolean
    ''' <summary>
    ''' Grid row handle whose values fill the input boxes. It is set by row click and key up, forced
    ''' to 0 when out of range on reload, set to the expected position of a new row after an insert,
    ''' and stepped back after deleting the last row.
    ''' </summary>
    Dim indext As Integer
    Dim number As Boolean 'kiểm tra ký tự nhập vào phải là số
    ''' <summary>
    ''' These two strings hold the "before" and "after" text written to tbl_nhatky. cmdSua captures
    ''' the before text ahead of editing, cmdLuu builds the after text, and a delete blanks the
    ''' before text and logs the removed values as after.
    ''' </summary>
    Dim strcapnhatcu, strcapnhatmoi As String
    ''' <summary>
    ''' The shared font is applied only when a font name is configured. The focus colours and the
    ''' button layout below are applied on every call.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            Me.gv1.Font = ts_myFont
            Me.GridView1.Appearance.FocusedRow.Font = ts_myFont
            Me.GridView1.Appearance.FocusedCell.Font = ts_myFont
            Me.GridView1.Appearance.HeaderPanel.Font = ts_myFont
            Me.GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            Me.GridView1.Appearance.OddRow.Font = ts_myFont
            Me.GridView1.Appearance.Row.Font = ts_myFont
            Me.GridView1.Appearance.SelectedRow.Font = ts_myFont
            Me.lblMaBP.AppearanceItemCaption.Font = ts_myFont
            Me.lblTenBP.AppearanceItemCaption.Font = ts_myFont
            Me.chkMacDinh.Font = ts_myFont
            Me.txtMaBP.Font = ts_myFont
            Me.txtTenBP.Font = ts_myFont
            Me.cmdMoi.Font = ts_myFont
            Me.cmdLuu.Font = ts_myFont
            Me.cmdBoQua.Font = ts_myFont
            Me.cmdXoa.Font = ts_myFont
            Me.cmdSua.Font = ts_myFont
            Me.cmdChon.Font = ts_myFont
            Me.cmdInDS.Font = ts_myFont
            Me.cmdDongLai.Font = ts_myFont
        End If
        'màu nhạt
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        txtMaBP.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTenBP.Properties.AppearanceFocused.BackColor = ts_colorText
        chkMacDinh.Properties.AppearanceFocused.BackColor = ts_colorText

        ' The buttons are packed edge to edge starting from cmdMoi's position. For example, cmdMoi
        ' at Left 10 with Width 80 puts cmdLuu at Left 90.
        cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
        cmdBoQua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoQua.Left + cmdBoQua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width
        ' A non-empty bienchonloai means the form was opened to pick a department for another
        ' screen. In that case Chọn is shown after Sửa. Otherwise Chọn is hidden and In DS moves
        ' into its slot so no gap is left.
        If bienchonloai <> "" Then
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
    ''' True opens the name and default fields and hides the grid's auto-filter row. False locks
    ''' them and shows the filter row again. txtMaBP is not changed here.
    ''' </summary>
    Private Sub MoText(ByVal gt As Boolean)
        txtTenBP.Enabled = gt
        chkMacDinh.Enabled = gt
        If gt = True Then
            Me.GridView1.OptionsView.ShowAutoFilterRow = False
        Else
            Me.GridView1.OptionsView.ShowAutoFilterRow = True
        End If

    End Sub
    ''' <summary>
    ''' Blanks all three inputs. Used when a new entry starts and when the grid has no rows to show.
    ''' </summary>
    Private Sub XoaText()
        txtMaBP.Text = ""
        txtTenBP.Text = ""
        chkMacDinh.Checked = False
    End Sub
    ''' <summary>
    ''' Arguments map in order to Mới, Lưu, Bỏ qua, Xóa, Sửa and Chọn. Browsing uses (True, False,
    ''' False, True, True, x) and editing uses (False, True, True, False, False, False). In DS and
    ''' Đóng lại are not handled here.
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
    ''' Returns True, after showing a message, when the input cannot be saved. The checks run in
    ''' order and only the first failure is reported: empty code, code containing a single quote,
    ''' then empty name. The quote check exists because cmdLuu places the code into SQL text without
    ''' doubling quotes.
    ''' </summary>
    Private Function TextRong() As Boolean
        If txtMaBP.Text = "" Then
            MsgBox("Chưa có mã bộ phận")
            Return True
        ElseIf InStr(txtMaBP.Text, "'") > 0 Then
            MsgBox("Mã bộ phận không hợp lệ, vui lòng bỏ ký tự dấu nháy (') trong mã bộ phận")
            txtMaBP.Focus()
            Return True
        ElseIf txtTenBP.Text = "" Then
            MsgBox("Chưa có tên bộ phận")
            txtTenBP.Focus()
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Reloads the full department list and binds it to the grid. It then puts focus on row indext,
    ''' or row 0 when indext is out of range, and copies that row into the inputs. A splash form is
    ''' shown while this runs.
    ''' </summary>
    Private Sub LoadBoPhan()

        nhanflash = "Đang nạp dữ liệu..."
        ' DoEvents lets the splash form paint before the blocking query starts.
        frmFlash.Show()
        Application.DoEvents()
        Dim i As Integer
        Dim kieusort As String
        ' Maps the configured sort setting to ASC or DESC. Any other value leaves the suffix
        ' empty, which gives the database's default ascending order by stt.
        Select Case ts_kieusort
            Case "Tăng dần"
                kieusort = "ASC"
            Case "Giảm dần"
                kieusort = "DESC"
            Case Else
                kieusort = ""
        End Select
        Dim strsql As String
        ' The column aliases are the exact names used later by GetRowCellValue and Columns(...).
        ' Renaming an alias means changing those calls and the report query in cmdInDS as well.
        strsql = "select mabp as [Mã BP], tenbp as [Tên bộ phận], macdinh as [Mặc định] from tbl_bophan order by stt " & kieusort
        dt_adapter = New SqlClient.SqlDataAdapter(strsql, connectstring)
        dt_table = New DataTable("tbl_bophan")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ' Indices 0 to 2 are the three selected columns. This makes the auto-filter row match text
        ' anywhere in a cell, not just at the start.
        For i = 0 To 2
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        If GridView1.RowCount > 0 Then
            ' indext can be out of range after a reload, for example after a delete done
            ' elsewhere. Any invalid value falls back to the first row and indext is reset to 0 to
            ' match.
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                Me.GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            txtMaBP.Text = GridView1.GetRowCellValue(indext, "Mã BP")
            txtTenBP.Text = GridView1.GetRowCellValue(indext, "Tên bộ phận")
            ' The macdinh value read from the cell is converted to Boolean when assigned to the
            ' checkbox.
            chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
            ' Chọn stays disabled after a plain load. It is enabled only by a row click, a key up
            ' in the grid, or a successful save.
            MoButton(True, False, False, True, True, False)
        Else
            XoaText()
            MoButton(True, False, False, False, False, False)

        End If
        GridView1.BestFitColumns()
        ' Printing is allowed only while the grid has at least one row.
        If GridView1.RowCount <= 0 Then
            cmdInDS.Enabled = False
        Else
            cmdInDS.Enabled = True
        End If
        frmFlash.Close()
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Pick mode is cleared on every close, whether or not a value was picked. The next opening
    ''' therefore starts in browse mode unless a caller sets bienchonloai again.
    ''' </summary>
    Private Sub frmBophan_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        bienchonloai = ""

    End Sub

    ''' <summary>
    ''' While editing (Lưu enabled), Escape moves focus to the save button instead of closing, so
    ''' typed input is not dropped by a stray key. Outside editing, Escape closes the form.
    ''' </summary>
    Private Sub frmBophan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If cmdLuu.Enabled = True Then
                Me.cmdLuu.Focus()

            Else
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Layout is set first, then the inputs are locked and the buttons put in browse state before
    ''' data loads. In pick mode with rows, focus moves into the grid on the name column with an
    ''' editor open; otherwise focus goes to Mới.
    ''' </summary>
    Private Sub frmBophan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SetFont()
        moi = False
        sua = False
        MoText(False)
        MoButton(True, False, False, False, False, False)

        LoadBoPhan()
        If bienchonloai <> "" Then
            If GridView1.RowCount > 0 Then
                GridView1.FocusedRowHandle = -999997
                GridView1.FocusedColumn = GridView1.Columns("Tên bộ phận")
                GridView1.ShowEditor()
            Else
                cmdMoi.Select()
            End If
        Else
            cmdMoi.Select()

        End If
        ' cochon starts False on every load and only cmdChon sets it True. This lets the caller
        ' tell whether a pick was actually made.
        cochon = False

    End Sub

    ''' <summary>
    ''' Starts an insert: opens and clears the fields, switches the buttons to edit state, and
    ''' prefills the code with ClsDuLieu.NextId for tbl_bophan.mabp with argument 5. The user then
    ''' only needs to type the name.
    ''' </summary>
    Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click

        MoText(True)
        XoaText()
        MoButton(False, True, True, False, False, False)
        'Lệnh lấy giá trị ID mới
        Dim dl As New ClsDuLieu
        txtMaBP.Text = dl.NextId("tbl_bophan", "mabp", 5)
        txtTenBP.Focus()

        moi = True
        sua = False
    End Sub
    ''' <summary>
    ''' Builds the current local time as text in the form MM/dd/yyyy HH:mm:ss, padding to two digits
    ''' by hand. For example, day 5, month 3, hour 9, minute 7, second 3 gives 03/05/&lt;year&gt;
    ''' 09:07:03.
    ''' </summary>
    Function ngaythaotac() As String
        Dim strn, sngay, sthang As String
        Dim ngay As Date = Date.Now()
        If ngay.Day < 10 Then
            sngay = "0" & ngay.Day
        Else
            sngay = ngay.Day
        End If
        If ngay.Month < 10 Then
            sthang = "0" & ngay.Month
        Else
            sthang = ngay.Month
        End If
        ' Month comes before day in this text, and that order is what goes into the first column
        ' of every tbl_nhatky row.
        strn = sthang & "/" & sngay & "/" & ngay.Year
        If ngay.Hour < 10 Then
            strn = strn & " 0" & ngay.Hour
        Else
            strn = strn & " " & ngay.Hour
        End If
        If ngay.Minute < 10 Then
            strn = strn & ":0" & ngay.Minute
        Else
            strn = strn & ":" & ngay.Minute
        End If
        If ngay.Second < 10 Then
            strn = strn & ":0" & ngay.Second
        Else
            strn = strn & ":" & ngay.Second
        End If

        Return strn
    End Function
    ''' <summary>
    ''' Validates the input, then runs the insert branch when moi is set or the update branch when
    ''' sua is set. Each branch enforces the single-default rule, writes the row, logs before and
    ''' after text to tbl_nhatky, reloads the grid, and returns to browse mode. Every early Exit Sub
    ''' leaves the form in edit mode so the user can correct the input.
    ''' </summary>
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click

        If TextRong() = True Then
            Exit Sub
        Else
            Dim strsql As String, macdinh As Integer
            Dim dl As New ClsDuLieu
            Dim reader As SqlClient.SqlDataReader
            ' The "after" text for the log. Quotes in the name are doubled here because this whole
            ' string is later embedded in the log INSERT statement.
            strcapnhatmoi = "Mã bộ phận: " & txtMaBP.Text & "; Tên bộ phận: " & Replace(txtTenBP.Text, "'", "''") & "; Mặc định: " & chkMacDinh.CheckState
            If chkMacDinh.Checked = True Then
                macdinh = 1
            Else
                macdinh = 0
            End If
            If moi = True Then ' neu la them moi
                ' Duplicate-code check. If a row already has this code, a fresh NextId replaces
                ' the typed code and the save stops, so pressing Lưu again tries the new code.
                strsql = "select mabp from tbl_bophan where mabp=N'" & txtMaBP.Text & "'"
                reader = dl.ExeCuteReader(strsql)
                If reader.Read() = True Then
                    MsgBox("Bộ phận trùng mã số")
                    txtMaBP.Text = dl.NextId("tbl_bophan", "mabp", 5)
                    reader.Close()
                    Exit Sub
                End If
                reader.Close()
                'kiem tra bo phan mac dinh
                Dim reader1 As SqlClient.SqlDataReader
                ' Only one department may be the default. An insert with the box checked is
                ' refused when any row already has macdinh=1.
                If macdinh = 1 Then
                    strsql = "select mabp from tbl_bophan where macdinh=1"

                    reader1 = dl.ExeCuteReader(strsql)
                    If reader1.Read() = True Then
                        reader1.Close()
                        MsgBox("Trong danh mục bộ phận đã có mặc định rồi, không thể mặc định cùng lúc 2 bộ phận")
                        chkMacDinh.Focus()
                        Exit Sub
                    End If
                    reader1.Close()
                End If
                'ket thuc kiem tra bo phan mac dinh
                strsql = "insert into tbl_bophan values(N'" & txtMaBP.Text & "',N'" & Replace(txtTenBP.Text, "'", "''") & "'," & macdinh & ")"
                dl.ExeCuteNonquery(strsql)
                ' Points indext at where the new row should appear after the reload: the top when
                ' sorting descending, otherwise one past the current last row. For example, 4 rows
                ' before the insert gives indext 4, which is the fifth row once the reload adds
                ' it.
                If ts_kieusort = "Giảm dần" Then
                    indext = 0
                Else
                    indext = GridView1.RowCount
                End If
                ' The log row stores time, user name with quotes doubled, action text, and the
                ' before and after strings in that column order.
                strsql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Thêm mới danh mục bộ phận',N'" & strcapnhatcu & "',N'" & strcapnhatmoi & "')"
                dl.ExeCuteNonquery(strsql)
                ' The reload runs after the log write, so the grid and the inputs show the stored
                ' row at indext.
                LoadBoPhan()
                MsgBox("Lưu thành công")
                MoText(False)
                ' Unlike a plain load, a successful save leaves Chọn enabled.
                MoButton(True, False, False, True, True, True)
                moi = False
                Me.cmdMoi.Focus()
            End If
            ' This is a separate If, not ElseIf. It is still exclusive because cmdMoi sets sua
            ' False and cmdSua sets moi False, so at most one branch runs.
            If sua = True Then 'neu la sua
                'kiem tra bo phan mac dinh
                Dim reader1 As SqlClient.SqlDataReader
                If macdinh = 1 Then
                    ' Same single-default rule as the insert, but the row being edited is
                    ' excluded. Re-saving the current default with the box still checked therefore
                    ' passes.
                    strsql = "select mabp from tbl_bophan where mabp<>N'" & txtMaBP.Text & "' and macdinh=1"

                    reader1 = dl.ExeCuteReader(strsql)
                    If reader1.Read() = True Then
                        reader1.Close()
                        MsgBox("Trong danh mục bộ phận có mặc định rồi, không thể mặc định cùng lúc 2 bộ phận")
                        chkMacDinh.Focus()
                        Exit Sub
                    End If
                    reader1.Close()
                End If
                'ket thuc kiem tra bo phan mac dinh
                strsql = "update tbl_bophan set tenbp=N'" & Replace(txtTenBP.Text, "'", "''") & "',macdinh=" & macdinh & " where mabp=N'" & txtMaBP.Text & "'"
                dl.ExeCuteNonquery(strsql)
                ' The after text is rebuilt after the UPDATE from the same input values used at
                ' the top of the method.
                strcapnhatmoi = "Mã bộ phận: " & txtMaBP.Text & "; Tên bộ phận: " & Replace(txtTenBP.Text, "'", "''") & "; Mặc định: " & chkMacDinh.CheckState
                strsql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Cập nhật danh mục bộ phận',N'" & strcapnhatcu & "',N'" & strcapnhatmoi & "')"
                dl.ExeCuteNonquery(strsql)
                LoadBoPhan()
                MsgBox("Sửa thành công")
                MoText(False)
                MoButton(True, False, False, True, True, True)
                sua = False
                Me.cmdMoi.Focus()
            End If
            ' The text just saved becomes the "before" state for the next log entry from this
            ' form.
            strcapnhatcu = strcapnhatmoi
        End If


    End Sub

    ''' <summary>
    ''' Cancels the current insert or edit without touching the database and refills the inputs from
    ''' row indext. In insert mode with an empty grid, the inputs are cleared and only Mới stays
    ''' enabled.
    ''' </summary>
    Private Sub cmdBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoQua.Click

        MoText(False)
        If moi = True Then
            If GridView1.RowCount > 0 Then
                ' A negative indext falls back to the first row, and focus is moved there so the
                ' grid and the inputs agree.
                If indext >= 0 Then
                    txtMaBP.Text = GridView1.GetRowCellValue(indext, "Mã BP")
                    txtTenBP.Text = GridView1.GetRowCellValue(indext, "Tên bộ phận")
                    chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")

                    MoButton(True, False, False, True, True, False)
                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtMaBP.Text = GridView1.GetRowCellValue(indext, "Mã BP")
                    txtTenBP.Text = GridView1.GetRowCellValue(indext, "Tên bộ phận")
                    chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")

                    MoButton(True, False, False, True, True, True)
                End If
            Else
                XoaText()
                MoButton(True, False, False, False, False, False)
            End If
            moi = False
        Else
            ' Cancelling an edit restores row indext. That is the row being edited, because row
            ' click and key up leave indext alone while Lưu is enabled.
            txtMaBP.Text = GridView1.GetRowCellValue(indext, "Mã BP")
            txtTenBP.Text = GridView1.GetRowCellValue(indext, "Tên bộ phận")
            chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")

            MoButton(True, False, False, True, True, True)
            sua = False
        End If
    End Sub

    ''' <summary>
    ''' Deletes the shown department after two checks: no tbl_nhanvien row may use its code, and the
    ''' user must confirm. The log row is written before the DELETE, and the grid row is then
    ''' removed locally instead of reloading.
    ''' </summary>
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click

        ' With an empty code nothing is deleted. The first row is selected instead, so a second
        ' click has a target.
        If txtMaBP.Text = "" Then
            MsgBox("Chưa chọn bộ phận")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtMaBP.Text = GridView1.GetRowCellValue(indext, "Mã BP")
                txtTenBP.Text = GridView1.GetRowCellValue(indext, "Tên bộ phận")
                chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
                MoButton(True, False, False, True, True, True)
            End If
            Exit Sub
        End If
        Dim dl As New ClsDuLieu
        Dim reader As SqlClient.SqlDataReader
        Dim strsql As String
        strsql = "select mabp from tbl_nhanvien where mabp=N'" & Replace(txtMaBP.Text, "'", "''") & "'"
        reader = dl.ExeCuteReader(strsql)
        If reader.Read() = True Then
            MsgBox("Bộ phận đã sử dụng trong danh mục nhân viên, không thể xóa")
            reader.Close()
            Exit Sub
        End If
        reader.Close()
        If MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa bộ phận này không?", MsgBoxStyle.YesNo) Then
            Dim dl1 As New ClsDuLieu
            strcapnhatmoi = "Mã bộ phận: " & txtMaBP.Text & "; Tên bộ phận: " & Replace(txtTenBP.Text, "'", "''") & "; Mặc định: " & chkMacDinh.CheckState
            ' For a delete, the removed values are logged in the "after" column and the "before"
            ' column is left blank.
            strcapnhatcu = ""
            strsql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Xoá danh mục bộ phận',N'" & strcapnhatcu & "',N'" & strcapnhatmoi & "')"
            dl1.ExeCuteNonquery(strsql)

            strsql = "delete from tbl_bophan where mabp=N'" & Replace(txtMaBP.Text, "'", "''") & "'"

            dl1.ExeCuteNonquery(strsql)
            ' The row is removed from the bound view without a reload, so indext is corrected
            ' afterwards. Deleting row 4 of 5 leaves 4 rows and steps indext back to 3. Deleting
            ' any other row keeps indext, which then points at the row that followed.
            GridView1.DeleteRow(indext)
            GridView1.UpdateCurrentRow()
            If GridView1.RowCount > 0 Then
                If indext >= GridView1.RowCount Then
                    indext = indext - 1
                End If
                txtMaBP.Text = GridView1.GetRowCellValue(indext, "Mã BP")
                txtTenBP.Text = GridView1.GetRowCellValue(indext, "Tên bộ phận")
                chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
                ' The row now shown becomes the "before" text for a later edit log.
                strcapnhatcu = "Mã bộ phận: " & txtMaBP.Text & "; Tên bộ phận: " & Replace(txtTenBP.Text, "'", "''") & "; Mặc định: " & chkMacDinh.CheckState
                MoButton(True, False, False, True, True, False)
            Else
                XoaText()
                MoButton(True, False, False, False, False, False)
            End If
            Me.cmdMoi.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Enters edit mode for the shown row. The old values are captured into strcapnhatcu first. The
    ''' code box is locked because the code is the key in the UPDATE's WHERE clause.
    ''' </summary>
    Private Sub cmdSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSua.Click

        If txtMaBP.Text = "" Then
            MsgBox("Chưa chọn bộ phận")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtMaBP.Text = GridView1.GetRowCellValue(indext, "Mã BP")
                txtTenBP.Text = GridView1.GetRowCellValue(indext, "Tên bộ phận")
                chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
                MoButton(True, False, False, True, True, True)
            End If
            Exit Sub
        End If
        strcapnhatcu = "Mã bộ phận: " & txtMaBP.Text & "; Tên bộ phận: " & Replace(txtTenBP.Text, "'", "''") & "; Mặc định: " & chkMacDinh.CheckState
        MoText(True)
        txtMaBP.Enabled = False
        MoButton(False, True, True, False, False, False)
        txtTenBP.Focus()
        moi = False
        sua = True
    End Sub
    ''' <summary>
    ''' Numbers data rows from 1 in the row indicator. Negative handles keep their default indicator
    ''' text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        If e.RowHandle >= 0 Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString
        End If
    End Sub

    ''' <summary>
    ''' In pick mode, Enter inside the grid view confirms the choice, the same as pressing Chọn.
    ''' </summary>
    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        If e.KeyCode = Keys.Enter And bienchonloai <> "" Then
            cmdChon_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Follows keyboard navigation. When not editing (Lưu disabled) and focus is on a data row,
    ''' that row becomes indext and fills the inputs. Checking Lưu stops navigation from overwriting
    ''' unsaved edits.
    ''' </summary>
    Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        If GridView1.FocusedRowHandle >= 0 And cmdLuu.Enabled = False Then
            indext = GridView1.FocusedRowHandle
            txtMaBP.Text = GridView1.GetRowCellValue(indext, "Mã BP")
            txtTenBP.Text = GridView1.GetRowCellValue(indext, "Tên bộ phận")
            chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
            MoButton(True, False, False, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' Same rule as KeyUp, for mouse clicks: rows are followed only while not editing.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 And cmdLuu.Enabled = False Then
            indext = GridView1.FocusedRowHandle
            txtMaBP.Text = GridView1.GetRowCellValue(indext, "Mã BP")
            txtTenBP.Text = GridView1.GetRowCellValue(indext, "Tên bộ phận")
            chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
            MoButton(True, False, False, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' Enter moves to the next control the way Tab does.
    ''' </summary>
    Private Sub txtMaBP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaBP.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            SendKeys.Send(vbTab)
        End If
    End Sub

    ''' <summary>
    ''' Enter acts as Tab. Left arrow with the caret at the very start of the name jumps back to the
    ''' code box.
    ''' </summary>
    Private Sub txtTenBP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenBP.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            SendKeys.Send(vbTab)
        ElseIf e.KeyCode = Windows.Forms.Keys.Left And txtTenBP.SelectionStart <= 0 Then
            Me.txtMaBP.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter calls cmdLuu_Click directly, whatever the button's state. With neither moi nor sua
    ''' set, that runs TextRong's checks and messages but writes nothing. Left arrow returns to the
    ''' name box.
    ''' </summary>
    Private Sub chkMacDinh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkMacDinh.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            cmdLuu_Click(sender, e)
        ElseIf e.KeyCode = Windows.Forms.Keys.Left Then
            Me.txtTenBP.Focus()
        End If
    End Sub

    Private Sub cmdDongLai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDongLai.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same Enter-to-pick shortcut as on the view, handled at the grid control as well.
    ''' </summary>
    Private Sub gv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gv1.KeyDown
        If e.KeyCode = Keys.Enter And bienchonloai <> "" Then
            cmdChon_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' In pick mode, a left double-click on the grid confirms the choice.
    ''' </summary>
    Private Sub gv1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gv1.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left And bienchonloai <> "" Then
            cmdChon_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Passes the shown code and name back through maloaichon and tenloaichon and sets cochon, but
    ''' only for the "nhanvien" pick mode. Any other mode just closes. The form closes in every case
    ''' except when the code is empty.
    ''' </summary>
    Private Sub cmdChon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChon.Click
        If txtMaBP.Text = "" Then
            MsgBox("Không có dữ liệu chọn")
            Exit Sub
        End If
        Select Case bienchonloai
            Case "nhanvien"
                maloaichon = txtMaBP.Text
                tenloaichon = txtTenBP.Text
                cochon = True
                bienchonloai = ""

        End Select
        Me.Close()
    End Sub

    ''' <summary>
    ''' Re-cases the whole name after a letter, space or backspace key, following ts_dinhdangvb. The
    ''' caret position is saved first and restored afterwards so typing continues where the user
    ''' was. Other setting values leave the text unchanged.
    ''' </summary>
    Private Sub txtTenBP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenBP.KeyUp
        Dim _cursorStart As Integer = txtTenBP.SelectionStart
        Dim kieuchuyen As String = ts_dinhdangvb
        Select Case kieuchuyen
            Case "Hoa đầu từ"
                If (e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z) Or e.KeyCode = Keys.Space Or e.KeyCode = Windows.Forms.Keys.Back Then
                    txtTenBP.Text = StrConv(txtTenBP.Text, VbStrConv.ProperCase)
                End If
            Case "Chữ thường"
                If (e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z) Or e.KeyCode = Keys.Space Or e.KeyCode = Windows.Forms.Keys.Back Then
                    txtTenBP.Text = StrConv(txtTenBP.Text, VbStrConv.Lowercase)
                End If
            Case "Chữ hoa"
                If (e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z) Or e.KeyCode = Keys.Space Or e.KeyCode = Windows.Forms.Keys.Back Then
                    txtTenBP.Text = StrConv(txtTenBP.Text, VbStrConv.Uppercase)
                End If

        End Select
        txtTenBP.SelectionStart = _cursorStart
    End Sub

    ''' <summary>
    ''' Builds the printable list with the same query and sort order as the grid, through a report
    ''' data source opened with the stored SQL Server login rather than the grid's table. The
    ''' preview opens as an MDI child of frmMain while the splash form is shown.
    ''' </summary>
    Private Sub cmdInDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInDS.Click
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim rpDS As New rpDanhSachBoPhan
        Dim dl As New ClsDuLieu
        Dim kieusort, sngay, sthang As String
        Dim ngayIn As Date = Now
        ' Day and month are padded to two digits for the printed place-and-date line.
        If ngayIn.Day < 10 Then
            sngay = "0" & ngayIn.Day
        Else
            sngay = ngayIn.Day.ToString()
        End If
        If ngayIn.Month < 10 Then
            sthang = "0" & ngayIn.Month
        Else
            sthang = ngayIn.Month.ToString()
        End If
        rpDS.lblDonVi.Text = ts_tendonvi
        rpDS.lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        rpDS.lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        rpDS.lblNgayin.Text = ts_diadanh & ", ngày " & sngay & " tháng " & sthang & " năm " & ngayIn.Year
        rpDS.lblTuade.Text = "DANH SÁCH BỘ PHẬN"
        ' Same sort mapping as LoadBoPhan, so the printed order matches the grid.
        Select Case ts_kieusort
            Case "Tăng dần"
                kieusort = "ASC"
            Case "Giảm dần"
                kieusort = "DESC"
            Case Else
                kieusort = ""
        End Select
        Dim strsql As String
        strsql = "select mabp as [Mã BP], tenbp as [Tên bộ phận], macdinh as [Mặc định] from tbl_bophan order by stt " & kieusort
        Dim ds As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
        Dim sqlDataSource1 As New DevExpress.DataAccess.Sql.SqlDataSource(ds)
        Dim customSqlQuery As New DevExpress.DataAccess.Sql.CustomSqlQuery
        customSqlQuery.Name = "CustomSqlQuery"
        customSqlQuery.Sql = strsql
        sqlDataSource1.Queries.Add(customSqlQuery)

        ' The grid's active filter is copied to the report so the printout matches what is on
        ' screen. This works because the report query uses the same column aliases as LoadBoPhan.
        rpDS.FilterString = Me.GridView1.ActiveFilterString

        rpDS.DataSource = sqlDataSource1
        rpDS.DataMember = "CustomSqlQuery"
        ' The document is generated before the preview is shown, so the splash form stays up for
        ' the whole report build.
        rpDS.CreateDocument()
        Dim rpfrm As New frmIn
        rpfrm.Text = "Danh sách bộ phận"
        rpfrm.DocumentViewer1.DocumentSource = rpDS
        rpfrm.MdiParent = frmMain
        rpfrm.Show()
        rpfrm.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

End Class
