' Edits the opening sales-debt balances (dauky) that customers carry into one month. LoadTonDauKy
' fills a fresh DataTable and DataView from tbl_CongNoBan joined to tbl_KhachHang, and the grid
' shows that view. The add, edit and delete buttons change only that in-memory view and set the
' them/xoa/sua flags. Saving (cmdLuu_Click, or LuuTonDK when the user leaves or reloads with
' unsaved changes) zeroes the month's dauky in the database, writes each view row back by update
' or insert, and logs before/after text to tbl_nhatky. Every month is parsed from dThang's
' "MM/yyyy" text with Left 2 and Right 4.
Imports System.Data.SqlClient
Public Class frmNoKhachHangDauKy
    ''' <summary>
    ''' Each call to LoadTonDauKy replaces the table, the view and the adapter. The save loops read
    ''' their rows from dt_view.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter
    ''' <summary>
    ''' them, xoa and sua mark an unsaved add, delete or edit in the grid. suact is True while an
    ''' edit is open, which is when cmdDelete reads "Lưu".
    ''' </summary>
    Dim them, xoa, sua, suact As Boolean
    ''' <summary>
    ''' indextct is the grid row handle that RowClick last loaded into the fields. cmdDelete_Click
    ''' sets it to -1 after deleting that row.
    ''' </summary>
    Dim indext, idsua, indextct As Integer
    Dim makhs As String
    Dim sls As Integer
    ''' <summary>
    ''' Holds the code that was in txtMaKH when it gained focus, so that txtMaKH_Leave can tell
    ''' whether the user changed it.
    ''' </summary>
    Dim makhcu As String
    ''' <summary>
    ''' Holds the "MM/yyyy" month that the grid was last loaded for. Saves write to this month even
    ''' if dThang has since changed.
    ''' </summary>
    Dim thangnap As String
    ''' <summary>
    ''' Hold the before and after snapshots of the month's balances that go into the tbl_nhatky log
    ''' row.
    ''' </summary>
    Public strcapnhatcu, strcapnhatmoi As String

#Region "Sub"
    ''' <summary>
    ''' Turning the entry fields on hides the grid's auto-filter row, and turning them off shows it,
    ''' so the two are never active together.
    ''' </summary>
    Private Sub MoTextCT(ByVal gt As Boolean)
        txtMaKH.Enabled = gt
        txtTienNo.Enabled = gt
        If gt = True Then
            GridView1.OptionsView.ShowAutoFilterRow = False
        Else
            GridView1.OptionsView.ShowAutoFilterRow = True
        End If
    End Sub
    Private Sub XoaTextCT()
        txtMaKH.Text = ""
        txtTenKH.Text = ""
        txtTienNo.Text = ""
        txtDiaChi.Text = ""
        txtDienThoai.Text = ""
    End Sub
    Private Sub MoButtonCT(ByVal t As Boolean, ByVal x As Boolean, ByVal s As Boolean)
        cmdAdd.Enabled = t
        cmdDelete.Enabled = x
        cmdUpdate.Enabled = s
    End Sub
    ''' <summary>
    ''' Loads only rows with a positive dauky, so a customer whose opening balance is zero does not
    ''' appear and is not re-saved.
    ''' </summary>
    Private Sub LoadTonDauKy(ByVal thang As Int16, ByVal nam As Integer)
        nhanflash = "Đang nạp dữ liệu..."
        ' Shows the splash text from the shared nhanflash. DoEvents lets it paint before Fill
        ' blocks the UI thread.
        frmFlash.Show()
        Application.DoEvents()
        Dim cotToal As Integer
        Dim sqlstr As String = ""
        ' The column aliases are the names GetRowCellValue uses elsewhere, and the five columns
        ' are also used by index 0 to 4. Shorter codes sort first, so numeric codes keep their order.
        sqlstr = "SELECT kh.makh AS [Mã KH], kh.tenkh AS [Tên khách hàng], kh.diachi AS [Địa chỉ], kh.dienthoai AS [Điện thoại], cn.dauky AS [Đầu kỳ] FROM dbo.tbl_CongNoBan AS cn INNER JOIN dbo.tbl_KhachHang AS kh ON cn.makh = kh.makh WHERE cn.thang = " & thang & " And cn.nam = " & nam & " and cn.dauky>0 order by len(kh.makh), kh.makh"
        dt_adapter = New SqlDataAdapter(sqlstr, connectstring)
        dt_table = New DataTable("tbl_congban")
        dt_adapter.Fill(dt_table)
        ' Format pads the month, so month 3 becomes "03/" plus the year. Left(2) parsing of
        ' thangnap then works.
        thangnap = Format(thang, "00") & "/" & nam
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ''tự động lọc
        For cotToal = 0 To 4
            GridView1.Columns(cotToal).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        ' Column 4 holds the amount. Its Sum summary is read back by cmdIn_Click for the
        ' amount-in-words label.
        GridView1.Columns(4).DisplayFormat.FormatString = "n0"
        GridView1.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"
        ' Delete-month and print are enabled only when the loaded month has rows.
        If GridView1.RowCount > 0 Then
            cmdXoa.Enabled = True
            cmdIn.Enabled = True
        Else
            cmdXoa.Enabled = False
            cmdIn.Enabled = False
        End If
        GridView1.BestFitColumns()
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' With unsaved grid changes, offers to save to the loaded month before closing. Answering No
    ''' closes without saving, and the close is never cancelled.
    ''' </summary>
    Private Sub frmNoKhachHangDauKy_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If them Or xoa Or sua Then
            If MsgBoxResult.Yes = MsgBox("Bạn muốn lưu bảng tồn đầu kỳ lại không", MsgBoxStyle.YesNo) Then
                LuuTonDK()
            End If
        End If
    End Sub
    Private Sub frmNoKhachHangDauKy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Fills the month selector with 36 "MM/yyyy" items, from January of last year to December of
    ''' next year, and selects the current month.
    ''' </summary>
    Private Sub LoadThang()
        dThang.Properties.Items.Clear()
        Dim nam As Integer
        Dim thang As Integer
        Dim giatri As String
        Dim _date As Date = Now.Date
        Dim send As Integer
        ' Zero-pads the month, so month 7 gives "07/…". Left(…, 2) then always reads the month and
        ' Right(…, 4) the year.
        If _date.Month < 10 Then
            giatri = "0" & _date.Month & "/" & _date.Year
        Else
            giatri = _date.Month & "/" & _date.Year
        End If
        nam = _date.Year - 1

        send = _date.Year + 1
        Do While nam <= send
            thang = 1
            Do While thang <= 12
                If thang < 10 Then
                    dThang.Properties.Items.Add("0" & thang & "/" & nam)
                Else
                    dThang.Properties.Items.Add(thang & "/" & nam)
                End If
                thang = thang + 1
            Loop
            nam = nam + 1
        Loop
        dThang.Text = giatri
    End Sub
#End Region
#Region "Form"
    ''' <summary>
    ''' LoadThang must run before LoadTonDauKy, because the load parses dThang.Text, which LoadThang
    ''' sets to the current month.
    ''' </summary>
    Private Sub frmNoKhachHangDauKy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SetFont()
        LoadThang()
        ' Val turns the text pieces into numbers, so "07" becomes 7.
        LoadTonDauKy(Val(Strings.Left(dThang.Text, 2)), Val(Strings.Right(dThang.Text, 4)))
        MoTextCT(True)
        XoaTextCT()
        MoButtonCT(True, False, False)
        txtMaKH.Select()
    End Sub
    ''' <summary>
    ''' Fonts come from the shared ts_ settings and are applied only when a font name is set. The
    ''' colours and layout below are always applied.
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

            lblThang.Font = ts_myFont
            lblMaKH.Font = ts_myFont
            lblTenKH.Font = ts_myFont
            lblDiaChi.Font = ts_myFont
            lblDienThoai.Font = ts_myFont
            lblTienNo.Font = ts_myFont

            txtMaKH.Font = ts_myFont
            txtTenKH.Font = ts_myFont
            txtDiaChi.Font = ts_myFont
            txtDienThoai.Font = ts_myFont
            txtTienNo.Font = ts_myFont

            cmdXem.Font = ts_myFont
            cmdLuu.Font = ts_myFont
            cmdXoa.Font = ts_myFont
            cmdIn.Font = ts_myFont
            cmdDong.Font = ts_myFont
            cmdAdd.Font = ts_myFont
            cmdDelete.Font = ts_myFont
            cmdUpdate.Font = ts_myFont
        End If
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        dThang.Properties.AppearanceFocused.BackColor = ts_colorText

        txtTienNo.Properties.AppearanceFocused.BackColor = ts_colorText

        ' Chains each control to the right edge of the one before it, so a larger font widens the
        ' controls without overlap.
        cmdLuu.Left = cmdXem.Left + cmdXem.Width
        cmdXoa.Left = cmdLuu.Left + cmdLuu.Width
        cmdIn.Left = cmdXoa.Left + cmdXoa.Width
        cmdDong.Left = cmdIn.Left + cmdIn.Width
        txtTenKH.Left = txtMaKH.Left + txtMaKH.Width
        txtDiaChi.Left = txtTenKH.Left + txtTenKH.Width
        txtDienThoai.Left = txtDiaChi.Left + txtDiaChi.Width
        lblMaKH.Left = txtMaKH.Left
        lblTenKH.Left = txtTenKH.Left
        lblDiaChi.Left = txtDiaChi.Left
        lblDienThoai.Left = txtDienThoai.Left
        ' Places txtTienNo under txtTenKH, with the three row buttons following it to the right.
        txtTienNo.Left = txtTenKH.Left
        cmdAdd.Left = txtTienNo.Left + txtTienNo.Width
        cmdDelete.Left = cmdAdd.Left + cmdAdd.Width
        cmdUpdate.Left = cmdDelete.Left + cmdDelete.Width
    End Sub
#End Region
    ''' <summary>
    ''' Reloads the selected month and resets the edit controls to the add state.
    ''' </summary>
    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        If dThang.Text = "" Then
            MsgBox("Chưa chọn tháng")
            dThang.Focus()
            Return
        End If
        ''cập nhật tồn đầu kỳ
        If them Or xoa Or sua Then
            If MsgBoxResult.Yes = MsgBox("Bạn muốn lưu bảng tồn đầu kỳ lại không", MsgBoxStyle.YesNo) Then
                LuuTonDK()
            Else
                them = False
                xoa = False
                sua = False
            End If
        End If
        LoadTonDauKy(Val(Strings.Left(dThang.Text, 2)), Val(Strings.Right(dThang.Text, 4)))
        MoTextCT(True)
        MoButtonCT(True, False, False)
        cmdDelete.Text = "Xóa"
        cmdUpdate.Text = "Sửa"
        suact = False
        XoaTextCT()
    End Sub
#Region "Lưu nợ"
    ''' <summary>
    ''' Builds log text for every tbl_congnoban row of the month, including rows whose dauky is
    ''' zero. For example, it gives "Tháng: 3/&lt;year&gt; [Mã KH: A; Đầu kỳ: 5Mã KH: B; …]".
    ''' Entries are joined with no separator, and the month is not padded.
    ''' </summary>
    Function LayCNCu(ByVal thang As Integer, ByVal nam As Integer) As String
        Dim dt As ClsDuLieu = New ClsDuLieu
        Dim ketqua As String = "Tháng: " & thang & "/" & nam & " ["
        Dim strs As String = "select makh, dauky from tbl_congnoban where thang=" & thang & " and nam=" & nam
        Dim dataread As SqlDataReader = dt.ExeCuteReader(strs)
        Do While dataread.Read
            ketqua = ketqua & "Mã KH: " & dataread.GetString(0) & "; Đầu kỳ: " & dataread.GetValue(1)
        Loop
        ketqua = ketqua & "]"
        dataread.Close()
        Return ketqua
    End Function
    ''' <summary>
    ''' Builds the timestamp as "MM/dd/yyyy HH:mm:ss" by hand, in the same layout as Now.ToString in
    ''' cmdLuu_Click. For example, 5 September at 14:07:03 gives "09/05/&lt;year&gt; 14:07:03".
    ''' </summary>
    Function ngaythaotac() As String
        Dim td, tt As String
        Dim bayGio As Date = DateTime.Now
        If bayGio.Day < 10 Then
            td = "0" & bayGio.Day
        Else
            td = bayGio.Day
        End If
        If bayGio.Month < 10 Then
            tt = "0" & bayGio.Month
        Else
            tt = bayGio.Month
        End If
        Dim ngaythang As String = tt & "/" & td & "/" & bayGio.Year
        If bayGio.Hour < 10 Then
            ngaythang = ngaythang & " 0" & bayGio.Hour
        Else
            ngaythang = ngaythang & " " & bayGio.Hour
        End If
        If bayGio.Minute < 10 Then
            ngaythang = ngaythang & ":0" & bayGio.Minute
        Else
            ngaythang = ngaythang & ":" & bayGio.Minute
        End If
        If bayGio.Second < 10 Then
            ngaythang = ngaythang & ":0" & bayGio.Second
        Else
            ngaythang = ngaythang & ":" & bayGio.Second
        End If
        Return ngaythang
    End Function
    ''' <summary>
    ''' Saves the grid to the loaded month, logs the change, clears the unsaved flags and reloads.
    ''' It is called from FormClosing and cmdXem_Click.
    ''' </summary>
    Private Sub LuuTonDK()
        Dim thangchon As String = dThang.Text
        ' Points dThang at the loaded month for the whole save, so every Left/Right parse below
        ' targets it. The user's selection is restored at the end.
        dThang.Text = thangnap
        nhanflash = "Đang thực hiện..."
        frmFlash.Show()
        Application.DoEvents()
        Dim dt As ClsDuLieu = New ClsDuLieu
        ' The before-snapshot must be taken before the update below changes the month's rows.
        strcapnhatcu = LayCNCu(Val(Strings.Left(dThang.Text, 2)), Val(Strings.Right(dThang.Text, 4)))
        strcapnhatmoi = "Tháng: " & dThang.Text & " ["
        ' Removes each row's old opening balance from cuoiky and sets dauky to 0 for the whole
        ' month. The loop then adds the grid's amounts back. For example, dauky 100 and cuoiky 150
        ' become 0 and 50, and a grid amount of 120 then gives 120 and 170.
        Dim strs As String = "update tbl_congnoban set cuoiky=cuoiky-dauky,dauky=0 where thang=" & Val(Strings.Left(dThang.Text, 2)) & " and nam=" & Val(Strings.Right(dThang.Text, 4))
        dt.ExeCuteNonquery(strs)
        ' Deletes rows that are zero in all four amounts. This is not limited to the month, so
        ' such rows in any month are removed.
        strs = "delete tbl_congnoban where dauky=0 and psno=0 and psco=0 and cuoiky=0"
        dt.ExeCuteNonquery(strs)
        Dim i As Integer
        Dim makh As String
        Dim dauky As Double
        ' Rows added or deleted in the grid go through dt_view, so this loop sees the edited set.
        For i = 0 To dt_view.Count - 1
            makh = dt_view(i)("Mã KH")
            dauky = dt_view(i)("Đầu kỳ")
            strcapnhatmoi = strcapnhatmoi & " Mã KH: " & makh & "; Đầu kỳ: " & dauky
            ' Finds this customer's row for the month after the zeroing. Rows removed by the
            ' delete above fall through to the insert branch.
            strs = "select stt from tbl_congnoban where makh=N'" & Replace(makh, "'", "''") & "' and thang=" & Val(Strings.Left(dThang.Text, 2)) & " and nam=" & Val(Strings.Right(dThang.Text, 4))
            Dim dataread As SqlDataReader = dt.ExeCuteReader(strs)
            If dataread.Read Then
                ' Swaps a comma decimal separator for a point, so a culture that prints 1234,5
                ' still produces valid SQL 1234.5. If the grid holds the same customer twice, both
                ' amounts are added onto the one row.
                strs = "update tbl_congnoban set dauky=dauky+" & Replace(dauky, ",", ".") & ",cuoiky=cuoiky+" & Replace(dauky, ",", ".") & " where stt=" & dataread.GetValue(0)
                dataread.Close()
                dt.ExeCuteNonquery(strs)
            Else
                dataread.Close()
                ' A new row takes its stt from MaxStt. The values are positional: month, year,
                ' code, amount, two zeros, the amount again as cuoiky, then stt.
                Dim sl As Integer = dt.MaxStt("tbl_congnoban")
                strs = "insert into tbl_congnoban values(" & Val(Strings.Left(dThang.Text, 2)) & "," & Val(Strings.Right(dThang.Text, 4)) & ",'" & Replace(makh, "'", "''") & "'," & Replace(dauky, ",", ".") & ",0,0," & Replace(dauky, ",", ".") & "," & sl & ")"
                dt.ExeCuteNonquery(strs)
            End If
        Next
        strcapnhatmoi = strcapnhatmoi & "]"
        ' Logs the time, user, action text and the before/after snapshots, with single quotes
        ' doubled so the text stays inside the SQL literals.
        strs = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Cập nhật công nợ bán hàng',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
        dt.ExeCuteNonquery(strs)
        strcapnhatcu = strcapnhatmoi
        ' The flags are cleared before the reload, so the fresh grid counts as saved.
        them = False
        xoa = False
        sua = False
        LoadTonDauKy(Val(Strings.Left(dThang.Text, 2)), Val(Strings.Right(dThang.Text, 4)))
        ' Restores the month the user had selected, which may differ from the month just saved and
        ' reloaded.
        dThang.Text = thangchon
        frmFlash.Close()
        Application.DoEvents()
    End Sub
#End Region
    ''' <summary>
    ''' Runs the same write-back as LuuTonDK, driven by the button. It refuses an empty grid, so
    ''' removing a whole month is done by cmdXoa_Click instead.
    ''' </summary>
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu để lưu")
            Return
        End If
        ' Switches dThang to the loaded month and does not switch it back, so after saving the
        ' selector shows the saved month.
        dThang.Text = thangnap
        nhanflash = "Đang thực hiện..."
        frmFlash.Show()
        Application.DoEvents()
        Dim dt As ClsDuLieu = New ClsDuLieu
        strcapnhatcu = LayCNCu(Val(Strings.Left(dThang.Text, 2)), Val(Strings.Right(dThang.Text, 4)))
        strcapnhatmoi = "Tháng: " & dThang.Text & " ["
        Dim strs As String = "update tbl_congnoban set cuoiky=cuoiky-dauky,dauky=0 where thang=" & Val(Strings.Left(dThang.Text, 2)) & " and nam=" & Val(Strings.Right(dThang.Text, 4))
        dt.ExeCuteNonquery(strs)
        strs = "delete tbl_congnoban where dauky=0 and psno=0 and psco=0 and cuoiky=0"
        dt.ExeCuteNonquery(strs)
        Dim i As Integer
        Dim makh As String
        Dim dauky As Double
        For i = 0 To dt_view.Count - 1
            makh = dt_view(i)("Mã KH")
            dauky = dt_view(i)("Đầu kỳ")
            strcapnhatmoi = strcapnhatmoi & " Mã KH: " & makh & "; Đầu kỳ: " & dauky
            strs = "select stt from tbl_congnoban where makh=N'" & Replace(makh, "'", "''") & "' and thang=" & Val(Strings.Left(dThang.Text, 2)) & " and nam=" & Val(Strings.Right(dThang.Text, 4))
            Dim dataread As SqlDataReader = dt.ExeCuteReader(strs)
            If dataread.Read Then
                strs = "update tbl_congnoban set dauky=dauky+" & Replace(dauky, ",", ".") & ",cuoiky=cuoiky+" & Replace(dauky, ",", ".") & " where stt=" & dataread.GetValue(0)
                dataread.Close()
                dt.ExeCuteNonquery(strs)
            Else
                dataread.Close()
                Dim sl As Integer = dt.MaxStt("tbl_congnoban")
                strs = "insert into tbl_congnoban values(" & Val(Strings.Left(dThang.Text, 2)) & "," & Val(Strings.Right(dThang.Text, 4)) & ",'" & Replace(makh, "'", "''") & "'," & Replace(dauky, ",", ".") & ",0,0," & Replace(dauky, ",", ".") & "," & sl & ")"
                dt.ExeCuteNonquery(strs)
            End If
        Next
        strcapnhatmoi = strcapnhatmoi & "]"
        ' The timestamp uses the same MM/dd/yyyy HH:mm:ss layout that ngaythaotac builds.
        strs = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'Cập nhật công nợ bán hàng',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
        dt.ExeCuteNonquery(strs)
        strcapnhatcu = strcapnhatmoi
        LoadTonDauKy(Val(Strings.Left(dThang.Text, 2)), Val(Strings.Right(dThang.Text, 4)))
        frmFlash.Close()
        Application.DoEvents()

        MsgBox("Lưu thành công")
        XoaTextCT()
        ' The flags are cleared only after the reload, so the form counts as saved once the
        ' message is closed.
        them = False
        xoa = False
        sua = False
        cmdXem.Focus()
    End Sub
    ''' <summary>
    ''' Numbers data rows from 1 in the row indicator. Negative handles, such as the new-item or
    ''' filter rows, keep their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim i As Integer = e.RowHandle
        If i < 0 Then
            Return
        End If
        i = i + 1
        e.Info.DisplayText = i.ToString()
    End Sub
    ''' <summary>
    ''' Acts on the database at once, not just the grid. It uses the month currently in dThang, not
    ''' thangnap.
    ''' </summary>
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu để xóa")
            Return
        End If
        If MsgBoxResult.Yes = MsgBox("Bạn có muốn xóa công nợ bán đầu tháng " & dThang.Text & " không?", MsgBoxStyle.YesNo) Then
            Dim dt As ClsDuLieu = New ClsDuLieu
            strcapnhatcu = LayCNCu(Val(Strings.Left(dThang.Text, 2)), Val(Strings.Right(dThang.Text, 4)))
            strcapnhatmoi = ""
            Dim strs As String
            ' Same zero-and-clean step as the save paths. With no rows written back, the month's
            ' opening balances become empty.
            strs = "update tbl_congnoban set cuoiky=cuoiky-dauky,dauky=0 where thang=" & Val(Strings.Left(dThang.Text, 2)) & " and nam=" & Val(Strings.Right(dThang.Text, 4))
            dt.ExeCuteNonquery(strs)
            strs = "delete tbl_congnoban where dauky=0 and psno=0 and psco=0 and cuoiky=0"
            dt.ExeCuteNonquery(strs)
            LoadTonDauKy(Val(Strings.Left(dThang.Text, 2)), Val(Strings.Right(dThang.Text, 4)))
            ' Logged after the reload. The after-snapshot is empty because the month no longer has
            ' opening balances.
            strs = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'Xoá công nợ bán đầu kỳ',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            dt.ExeCuteNonquery(strs)
            MsgBox("Xóa thành công")
            ' Leaves the entry fields and row buttons disabled until cmdXem_Click re-enables them.
            MoTextCT(False)
            XoaTextCT()
            MoButtonCT(False, False, False)
            cmdXem.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Resets the shared cochon flag on entry. txtMaKH_Leave skips its lookup while cochon is True.
    ''' </summary>
    Private Sub txtMaKH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKH.Enter
        makhcu = txtMaKH.Text
        cochon = False
        ToolTip.Show("Nhấn phím Enter để chọn khách hàng", txtMaKH)
    End Sub
    ''' <summary>
    ''' Enter on an empty code opens the customer picker modally with bienchonloai set to
    ''' "nobandauky". Either way, focus then moves to the amount, which fires Leave.
    ''' </summary>
    Private Sub txtMaKH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaKH.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtMaKH.Text = "" Then
                ToolTip.RemoveAll()
                bienchonloai = "nobandauky"
                Dim frmkh As frmKhachHang = New frmKhachHang
                frmkh.StartPosition = FormStartPosition.CenterScreen
                frmkh.ShowDialog()
                frmkh.Dispose()
            End If
            txtTienNo.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Looks up the typed code when it changed since Enter, or when it is unchanged but no name is
    ''' filled in. A failed lookup clears the code.
    ''' </summary>
    Private Sub txtMaKH_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKH.Leave
        ToolTip.RemoveAll()
        If txtMaKH.Text = "" Then
            Return
        End If
        ' On a changed code that is not found, the field is cleared and refocused. The
        ' unchanged-code branch below clears it without refocusing.
        If txtMaKH.Text <> makhcu Then
            If cochon = False Then
                Dim dt As ClsDuLieu = New ClsDuLieu
                Dim sqlstring As String = "SELECT makh, tenkh, diachi, dienthoai FROM dbo.tbl_khachhang WHERE makh = N'" & Replace(txtMaKH.Text, "'", "''") & "'"
                Dim dataread As SqlDataReader = dt.ExeCuteReader(sqlstring)
                If dataread.Read Then ''Tìm thấy KH
                    ' Copies the code back from the database, so the field shows the stored form
                    ' of the code.
                    txtMaKH.Text = dataread.GetString(0)
                    txtTenKH.Text = dataread.GetString(1)
                    txtDiaChi.Text = dataread.GetString(2)
                    txtDienThoai.Text = dataread.GetString(3)
                    dataread.Close()
                    txtTienNo.Focus()
                Else
                    dataread.Close()
                    MsgBox("Không tìm thấy khách hàng có mã số: " & txtMaKH.Text)
                    ' Clearing the code fires TextChanged, which blanks the name, address, phone
                    ' and amount fields.
                    txtMaKH.Text = ""
                    txtMaKH.Focus()
                End If
            End If
        Else
            If txtTenKH.Text = "" Then
                If cochon = False Then
                    Dim dt As ClsDuLieu = New ClsDuLieu
                    Dim sqlstring As String = "SELECT makh, tenkh, diachi, dienthoai FROM dbo.tbl_khachhang WHERE makh = N'" & Replace(txtMaKH.Text, "'", "''") & "'"
                    Dim dataread As SqlDataReader = dt.ExeCuteReader(sqlstring)
                    If dataread.Read Then   ''Tìm thấy KH
                        txtMaKH.Text = dataread.GetString(0)
                        txtTenKH.Text = dataread.GetString(1)
                        txtDiaChi.Text = dataread.GetString(2)
                        txtDienThoai.Text = dataread.GetString(3)
                        dataread.Close()
                        txtTienNo.Focus()
                    Else
                        dataread.Close()
                        MsgBox("Không tìm thấy khách hàng có mã số: " & txtMaKH.Text)
                        txtMaKH.Text = ""
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty code blanks every field that depends on it, so a cleared code never leaves stale
    ''' customer details.
    ''' </summary>
    Private Sub txtMaKH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaKH.TextChanged
        If txtMaKH.Text = "" Then
            txtTenKH.Text = ""
            txtTienNo.Text = ""
            txtDiaChi.Text = ""
            txtDienThoai.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Appends the entered customer and amount to the grid only. The database changes on save.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If txtMaKH.Text = "" Then
            MsgBox("Chưa có khách hàng cần thêm")
            txtMaKH.Focus()
            Return
        End If
        ' Rejects an empty or non-positive amount, matching the dauky>0 filter used on load. The
        ' same customer is not checked against the rows already in the grid.
        If txtTienNo.Text = "" OrElse txtTienNo.Text <= 0 Then
            MsgBox("Số tiền không hợp lệ")
            txtTienNo.Focus()
            Return
        End If
        ' Adds a new row and fills its five columns by index. UpdateCurrentRow commits it to the
        ' view, and UpdateSummary refreshes the footer total.
        GridView1.AddNewRow()
        Dim rowhandle As Integer = GridView1.GetRowHandle(GridView1.DataRowCount())
        GridView1.SetRowCellValue(rowhandle, GridView1.Columns(0), txtMaKH.Text)
        GridView1.SetRowCellValue(rowhandle, GridView1.Columns(1), txtTenKH.Text)
        GridView1.SetRowCellValue(rowhandle, GridView1.Columns(2), txtDiaChi.Text)
        GridView1.SetRowCellValue(rowhandle, GridView1.Columns(3), txtDienThoai.Text)
        GridView1.SetRowCellValue(rowhandle, GridView1.Columns(4), txtTienNo.EditValue)
        GridView1.BestFitColumns()
        GridView1.UpdateCurrentRow()
        GridView1.UpdateSummary()
        ' Clearing the code cascades through TextChanged to clear the rest of the entry fields.
        txtMaKH.Text = ""
        them = True
        txtMaKH.Focus()
    End Sub
    ''' <summary>
    ''' The button's caption decides what it does. "Lưu" commits an open edit and "Xóa" deletes the
    ''' selected row, in the grid only in both cases.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If cmdDelete.Text = "Lưu" Then
            If txtMaKH.Text = "" Then
                MsgBox("Chưa có khách hàng cần lưu")
                txtMaKH.Focus()
                Return
            End If
            If txtTienNo.Text = "" OrElse txtTienNo.Text <= 0 Then
                MsgBox("Tiền nợ không hợp lệ")
                txtTienNo.Focus()
                Return
            End If
            ' Writes all five fields into row indextct, so an edit can also change which customer
            ' the row belongs to.
            GridView1.SetRowCellValue(indextct, GridView1.Columns(0), txtMaKH.Text)
            GridView1.SetRowCellValue(indextct, GridView1.Columns(1), txtTenKH.Text)
            GridView1.SetRowCellValue(indextct, GridView1.Columns(2), txtDiaChi.Text)
            GridView1.SetRowCellValue(indextct, GridView1.Columns(3), txtDienThoai.Text)
            GridView1.SetRowCellValue(indextct, GridView1.Columns(4), txtTienNo.EditValue)
            GridView1.UpdateCurrentRow()
            GridView1.UpdateSummary()
            cmdAdd.Enabled = True
            cmdDelete.Enabled = False
            cmdUpdate.Enabled = False
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
            suact = False
            txtMaKH.Text = ""
            sua = True
            txtMaKH.Focus()
        Else
            If indextct < 0 Then
                MsgBox("Chưa chọn khách hàng để xóa")
                Return
            End If
            ' Removes the row from the view, so the next save leaves this customer at zero for the
            ' month.
            GridView1.DeleteRow(indextct)
            GridView1.UpdateCurrentRow()
            cmdDelete.Enabled = False
            cmdUpdate.Enabled = False
            txtMaKH.Text = ""
            indextct = -1
            xoa = True
            txtMaKH.Focus()
        End If
    End Sub
    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        ' Loads a clicked row into the fields only outside edit mode and while saving is possible.
        ' The row buttons are enabled only when no edit is open.
        If GridView1.FocusedRowHandle >= 0 And cmdDelete.Text = "Xóa" And cmdLuu.Enabled = True Then
            indextct = GridView1.FocusedRowHandle
            txtMaKH.Text = GridView1.GetRowCellValue(indextct, "Mã KH")
            makhs = txtMaKH.Text
            txtTenKH.Text = GridView1.GetRowCellValue(indextct, "Tên khách hàng")
            txtDiaChi.Text = GridView1.GetRowCellValue(indextct, "Địa chỉ")
            txtDienThoai.Text = GridView1.GetRowCellValue(indextct, "Điện thoại")
            txtTienNo.EditValue = GridView1.GetRowCellValue(indextct, "Đầu kỳ")
            If suact = False Then
                cmdUpdate.Enabled = True
                cmdDelete.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggles between starting an edit ("Sửa" becomes "Hủy" and cmdDelete becomes "Lưu") and
    ''' cancelling it. Cancelling clears the fields and leaves the grid row untouched.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        If indextct < 0 Then
            MsgBox("Chưa chọn khách hàng cần sửa")
            Return
        End If
        If cmdUpdate.Text = "Sửa" Then
            cmdDelete.Text = "Lưu"
            cmdUpdate.Text = "Hủy"
            cmdAdd.Enabled = False
            MoTextCT(True)
            txtTienNo.Focus()
            suact = True
        Else
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
            cmdAdd.Enabled = True
            XoaTextCT()
            suact = False
            txtMaKH.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter adds the row when cmdAdd is enabled, or otherwise runs cmdDelete_Click, which saves an
    ''' open edit. Left arrow with the caret at the start moves back to the code.
    ''' </summary>
    Private Sub txtTienNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTienNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmdAdd.Enabled = True Then
                cmdAdd_Click(sender, e)
            ElseIf cmdDelete.Enabled = True Then
                cmdDelete_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.Left And txtTienNo.SelectionStart <= 0 Then
            txtMaKH.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter in the month selector acts like the view button.
    ''' </summary>
    Private Sub dThang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dThang.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem_Click(sender, e)
        End If
    End Sub
    Private Sub cmdDong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDong.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The report rows come from vNoKhachHangDK in the database for dThang's month, so unsaved grid
    ''' edits are missing from them. The amount-in-words label uses the grid's footer sum, which
    ''' includes those edits.
    ''' </summary>
    Public Sub cmdIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIn.Click
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
            Return
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim rp As New rpNoKhachHangDK
        rp.lblTuaDe.Text = "CÔNG NỢ KHÁCH HÀNG ĐẦU KỲ"
        Dim sqlstr As String = "select * FROM vNoKhachHangDK where thang = " & Val(Strings.Left(dThang.Text, 2)) & " And nam = " & Val(Strings.Right(dThang.Text, 4)) & " order by len(makh), makh"
        ' The grid total is rounded to whole units before it is turned into words.
        rp.lblBangChu.Text = "Số tiền bằng chữ: " & DoiDonVi.TienBangChu(Math.Round(GridView1.Columns(4).SummaryItem.SummaryValue, 0))
        ' Connects with SQL Server authentication built from the shared server, database, login
        ' and password settings.
        Dim ds As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, _
        DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
        Dim source As New DevExpress.DataAccess.Sql.SqlDataSource(ds)
        Dim query As New DevExpress.DataAccess.Sql.CustomSqlQuery()
        query.Name = "CustomSqlQuery"
        query.Sql = sqlstr
        source.Queries.Add(query)
        rp.DataSource = source
        rp.DataMember = "CustomSqlQuery"
        rp.lblGiaiDoan.Text = "Tháng " & dThang.Text
        Dim ngayIn As Date = Now
        rp.lblNgay.Text = "Ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year
        rp.lblDonVi.Text = ts_tendonvi
        rp.lblDiaChi.Text = ts_diachidonvi
        rp.lblDienThoai.Text = ts_dienthoaidv
        rp.CreateDocument()
        Dim frm As frmIn = New frmIn
        frm.Text = "In công nợ khách hàng đầu kỳ"
        frm.DocumentViewer1.DocumentSource = rp
        frm.cmdCauHinh.Enabled = False
        ' Opens the preview as a child of frmMain with its configuration button disabled, and
        ' closes the splash only after the preview is shown.
        frm.MdiParent = frmMain
        frm.Show()
        frm.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub
End Class
