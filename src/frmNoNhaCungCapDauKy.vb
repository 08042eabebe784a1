' Keeps the month's supplier balance rows (the dauky amounts in tbl_CongNoMua) and lets the user
' edit them in a grid before writing them back. LoadTonDauKy fills a DataView from the database
' for the chosen month and records that month in thangnap. The add, edit and delete handlers
' change only the bound view and set the them, xoa and sua flags. Saving, through cmdLuu or
' through LuuTonDK when the user views another month or closes the form, targets thangnap. It
' clears that month's dauky, rewrites it row by row from the view, logs a before/after text to
' tbl_nhatky and reloads. cmdXoa clears a month straight in the database, and cmdIn builds a
' DevExpress report from a view.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.DataAccess.ConnectionParameters
Imports DevExpress.DataAccess.Sql
Imports DevExpress.XtraReports.UI
Imports System.Drawing.Font

Public Class frmNoNhaCungCapDauKy
#Region "Khai bao bien"
    ''' <summary>
    ''' Holds the rows loaded for one month; it is rebuilt on every load, so unsaved grid edits are
    ''' lost on reload.
    ''' </summary>
    Dim dt_table As New DataTable
    ''' <summary>
    ''' The grid's data source; both save routines loop over this view, so grid adds, edits and
    ''' deletes reach the database only through it.
    ''' </summary>
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter

    ''' <summary>
    ''' Set by add, delete and edit-save, and cleared after a save or when the user declines to
    ''' save; closing the form and viewing another month prompt to save only while one of them is
    ''' True.
    ''' </summary>
    Dim them, xoa, sua As Boolean
    ''' <summary>
    ''' suact is True while the edit mode started by cmdUpdate is active; while it is set, RowClick
    ''' does not re-enable the edit and delete buttons.
    ''' </summary>
    Dim moict, suact As Boolean
    ''' <summary>
    ''' indextct is the grid row handle picked by RowClick; the edit-save and delete branches of
    ''' cmdDelete act on it, and a delete sets it to -1.
    ''' </summary>
    Dim indext, idsua, indextct As Integer
    Dim manccs As String
    Dim sls As Integer
    ''' <summary>
    ''' The supplier code present when txtMaNCC gained focus; txtMaNCC_Leave compares against it to
    ''' decide whether to look the supplier up again.
    ''' </summary>
    Dim mancccu As String
    ''' <summary>
    ''' The "MM/yyyy" month last loaded into the grid; saving copies it into dThang so the writes go
    ''' to the month shown in the grid, not to a month the user picked later.
    ''' </summary>
    Dim thangnap As String
    ''' <summary>
    ''' Before and after text snapshots of a month's rows, written as the two detail columns of the
    ''' tbl_nhatky log entry.
    ''' </summary>
    Public strcapnhatcu, strcapnhatmoi As String
#End Region

#Region "Cac ham xu ly"
    ''' <summary>
    ''' Enables or disables the code and amount boxes; the grid's auto-filter row is hidden while
    ''' entry is enabled and shown while it is disabled.
    ''' </summary>
    Private Sub MoTextCT(ByVal gt As Boolean)
        txtMaNCC.Enabled = gt
        txtTienNo.Enabled = gt
        If gt = True Then
            GridView1.OptionsView.ShowAutoFilterRow = False
        Else
            GridView1.OptionsView.ShowAutoFilterRow = True
        End If
    End Sub

    Private Sub XoaTextCT()
        txtMaNCC.Text = ""
        txtTenNCC.Text = ""
        txtTienNo.Text = ""
        txtDiaChi.Text = ""
        txtDienThoai.Text = ""
    End Sub

    ''' <summary>
    ''' Sets the enabled state of the add, delete and update buttons, in that order.
    ''' </summary>
    Private Sub MoButtonCT(ByVal t As Boolean, ByVal x As Boolean, ByVal s As Boolean)
        cmdAdd.Enabled = t
        cmdDelete.Enabled = x
        cmdUpdate.Enabled = s
    End Sub

    ''' <summary>
    ''' Loads only suppliers whose opening balance for the month is above zero. Shorter codes sort
    ''' first, so numeric codes keep their order. The grid columns are read by
    ''' position 0 to 4 below, so the SELECT column order must stay as it is.
    ''' </summary>
    Private Sub LoadTonDauKy(ByVal thang As Int16, ByVal nam As Integer)
        ' Shows the shared splash form with a message; DoEvents lets it paint before the blocking
        ' query runs.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim sqlstr As String = ""
        ' Later code reads these aliases by name (for example "Mã NCC" and "Đầu kỳ") and by
        ' position, so renaming or reordering them breaks the save loops, RowClick and cmdAdd.
        sqlstr = "SELECT cc.mancc AS [Mã NCC], cc.tenncc AS [Tên nhà cung cấp], cc.diachi AS [Địa chỉ], " & _
                "cc.dienthoai AS [Điện thoại], cn.dauky AS [Đầu kỳ] FROM dbo.tbl_CongNoMua AS cn INNER JOIN " & _
                "dbo.tbl_NhaCungCap AS cc ON cn.mancc = cc.mancc WHERE cn.thang = " & _
                thang & " And cn.nam = " & nam & " and cn.dauky>0 order by len(cc.mancc), cc.mancc"
        dt_adapter = New SqlDataAdapter(sqlstr, connectstring)
        dt_table = New DataTable("tbl_congnomua")
        dt_adapter.Fill(dt_table)
        ' Month is zero-padded, so thang 3 gives "03/" followed by the four-digit year; this
        ' matches the Left 2 / Right 4 parsing used everywhere else.
        thangnap = Format(thang, "00") & "/" & nam
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view

        ' The auto-filter row matches substrings in all five columns rather than prefixes.
        GridView1.Columns(0).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        GridView1.Columns(1).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        GridView1.Columns(2).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        GridView1.Columns(3).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        GridView1.Columns(4).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains

        ' The amount column shows thousands separators with no decimals, and its footer sum is the
        ' total that cmdIn turns into words.
        GridView1.Columns(4).DisplayFormat.FormatString = "n0"
        GridView1.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"

        ' Delete-month and print are only offered when the loaded month has rows.
        If GridView1.RowCount > 0 Then
            cmdXoa.Enabled = True
            cmdIn.Enabled = True
        Else
            cmdXoa.Enabled = False
            cmdIn.Enabled = False
        End If

        GridView1.BestFitColumns()

        ' Closes the splash; DoEvents lets the form repaint before control returns to the caller.
        frmFlash.Close()
        Application.DoEvents()
    End Sub
#End Region

#Region "Cac su kien trong form"
    ''' <summary>
    ''' With unsaved grid changes, Yes saves them into the loaded month before closing; No closes
    ''' and drops them.
    ''' </summary>
    Private Sub frmNoNhaCungCapDauKy_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If them = True Or xoa = True Or sua = True Then
            If MsgBoxResult.Yes = MsgBox("Bạn muốn lưu bảng tồn đầu kỳ lại không", MsgBoxStyle.YesNo, Nothing) Then
                LuuTonDK()
            End If
        End If
    End Sub

    Private Sub frmNoNhaCungCapDauKy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fills the month box with "MM/yyyy" items for the previous, current and next year, 36
    ''' entries, and selects the current month. Each item is zero-padded because every caller reads
    ''' the month from the first two characters and the year from the last four.
    ''' </summary>
    Private Sub LoadThang()
        dThang.Properties.Items.Clear()
        Dim homNay As Date = Now
        Dim nam As Integer = homNay.Year
        Dim thangnay As String
        If homNay.Month < 10 Then
            thangnay = "0" & homNay.Month & "/" & homNay.Year
        Else
            thangnay = homNay.Month & "/" & homNay.Year
        End If
        Dim batdau As Integer = homNay.Year - 1
        Dim ketthuc As Integer = homNay.Year + 1

        For i = batdau To ketthuc
            For j = 1 To 12
                If j < 10 Then
                    dThang.Properties.Items.Add("0" & j & "/" & i)
                Else
                    dThang.Properties.Items.Add(j & "/" & i)
                End If
            Next
        Next

        dThang.Text = thangnay
    End Sub

    ''' <summary>
    ''' LoadThang must run before LoadTonDauKy, which parses the month and year from the text it
    ''' sets.
    ''' </summary>
    Private Sub frmNoNhaCungCapDauKy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        LoadThang()
        ' The month box text is split by position: for "07/" plus a year, Left 2 gives 7 and Right
        ' 4 gives the year; Val returns 0 for non-numeric text.
        LoadTonDauKy(CShort(Val(Strings.Left(dThang.Text, 2))), CInt(Val(Strings.Right(dThang.Text, 4))))
        MoTextCT(True)
        XoaTextCT()
        ' Start in add mode: add enabled, and delete and update disabled until a grid row is
        ' clicked.
        MoButtonCT(True, False, False)
        txtMaNCC.Select()
    End Sub

#End Region

#Region "Custom theo tinh tung khach hang"
    ''' <summary>
    ''' Applies the shared font only when ts_fontName is set; the focus colours and the
    ''' left-to-right chaining of controls below run every time.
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
            lblMaNCC.Font = ts_myFont
            lblTenNCC.Font = ts_myFont
            lblDiaChi.Font = ts_myFont
            lblDienThoai.Font = ts_myFont
            lblTienNo.Font = ts_myFont

            txtMaNCC.Font = ts_myFont
            txtTenNCC.Font = ts_myFont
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

        ' Each button starts where the previous one ends, so the bottom button row stays
        ' contiguous for the current widths.
        cmdLuu.Left = cmdXem.Left + cmdXem.Width
        cmdXoa.Left = cmdLuu.Left + cmdLuu.Width
        cmdIn.Left = cmdXoa.Left + cmdXoa.Width
        cmdDong.Left = cmdIn.Left + cmdIn.Width

        ' The name, address and phone boxes follow the code box side by side, and each label is
        ' aligned to the left edge of its box.
        txtTenNCC.Left = txtMaNCC.Left + txtMaNCC.Width
        txtDiaChi.Left = txtTenNCC.Left + txtTenNCC.Width
        txtDienThoai.Left = txtDiaChi.Left + txtDiaChi.Width

        lblMaNCC.Left = txtMaNCC.Left
        lblTenNCC.Left = txtTenNCC.Left
        lblDiaChi.Left = txtDiaChi.Left
        lblDienThoai.Left = txtDienThoai.Left

        ' The amount box sits under the name box, and the add, delete and update buttons line up
        ' after it.
        txtTienNo.Left = txtTenNCC.Left

        cmdAdd.Left = txtTienNo.Left + txtTienNo.Width
        cmdDelete.Left = cmdAdd.Left + cmdAdd.Width
        cmdUpdate.Left = cmdDelete.Left + cmdDelete.Width
    End Sub
#End Region

#Region "Cac thu tuong xu ly"
    ''' <summary>
    ''' Saves or discards pending changes for the loaded month, then loads the month now selected
    ''' and resets the detail area to add mode.
    ''' </summary>
    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        If dThang.Text = "" Then
            MsgBox("Chưa chọn tháng")
            dThang.Focus()
            Exit Sub
        End If
        If them = True Or xoa = True Or sua = True Then
            If MsgBoxResult.Yes = MsgBox("Bạn muốn lưu bảng tồn đầu kỳ lại không", MsgBoxStyle.YesNo, Nothing) Then
                ' LuuTonDK writes into thangnap, the month previously loaded, and then restores
                ' the user's new selection before the reload below.
                LuuTonDK()
            Else
                them = False
                xoa = False
                sua = False
            End If
        End If
        LoadTonDauKy(CShort(Val(Strings.Left(dThang.Text, 2))), CInt(Val(Strings.Right(dThang.Text, 4))))
        MoTextCT(True)
        MoButtonCT(True, False, False)
        ' Restores the normal captions in case edit mode was active when the user switched months.
        cmdDelete.Text = "Xóa"
        cmdUpdate.Text = "Sửa"
        suact = False
        XoaTextCT()
    End Sub

    ''' <summary>
    ''' Reads every tbl_congnomua row for the month straight from the database, including rows whose
    ''' dauky is zero, and joins them into one string. For month 3 the output starts "Tháng: 3/"
    ''' with no zero padding, then one "Mã NCC: …; Đầu kỳ: …" entry per row with no separator, then
    ''' "]".
    ''' </summary>
    Public Function LayCNCu(ByVal thang As Integer, ByVal nam As Integer) As String
        Dim dl As New ClsDuLieu
        Dim strcn As String = "Tháng: " & thang & "/" & nam & " ["
        Dim sql3 As String
        sql3 = "select mancc, dauky from tbl_congnomua where thang=" & thang & " and nam=" & nam
        Dim reader3 As SqlDataReader = dl.ExeCuteReader(sql3)
        While reader3.Read
            strcn = strcn & "Mã NCC: " & reader3.GetString(0) & "; Đầu kỳ: " & reader3.GetValue(1)
        End While
        strcn = strcn & "]"
        reader3.Close()
        Return strcn
    End Function

    ''' <summary>
    ''' Builds a "MM/dd/yyyy HH:mm:ss" timestamp by hand, zero-padding each part; at 9:05:30 the
    ''' time part is " 09:05:30". cmdXoa produces the same shape with Now.ToString.
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim ngay As String
        Dim day, month As String
        Dim bayGio As Date = Now
        If bayGio.Day < 10 Then
            day = "0" & bayGio.Day
        Else
            day = bayGio.Day
        End If
        If bayGio.Month < 10 Then
            month = "0" & bayGio.Month
        Else
            month = bayGio.Month
        End If
        ngay = month & "/" & day & "/" & bayGio.Year
        If bayGio.Hour < 10 Then
            ngay = ngay & " 0" & bayGio.Hour
        Else
            ngay = ngay & " " & bayGio.Hour
        End If
        If bayGio.Minute < 10 Then
            ngay = ngay & ":0" & bayGio.Minute
        Else
            ngay = ngay & ":" & bayGio.Minute
        End If
        If bayGio.Second < 10 Then
            ngay = ngay & ":0" & bayGio.Second
        Else
            ngay = ngay & ":" & bayGio.Second
        End If
        Return ngay
    End Function

    ''' <summary>
    ''' Same save as cmdLuu, used by the close and view prompts; it restores the user's month
    ''' selection afterwards, shows no success message and does not check whether the grid is empty.
    ''' </summary>
    Private Sub LuuTonDK()
        ' All month and year parsing below reads dThang.Text, so it is switched to the loaded
        ' month for the duration and restored at the end.
        Dim thangchon As String = dThang.Text
        dThang.Text = thangnap
        nhanflash = "Đang thực hiện..."
        frmFlash.Show()
        Application.DoEvents()

        Dim sql As String
        Dim reader As SqlDataReader
        Dim dl As New ClsDuLieu
        ' The before snapshot is taken before any update, so the log records the database state as
        ' it was.
        strcapnhatcu = LayCNCu(CInt(Val(Strings.Left(dThang.Text, 2))), CInt(Val(Strings.Right(dThang.Text, 4))))
        strcapnhatmoi = "Tháng: " & dThang.Text & " ["

        Dim i, stt As Integer
        Dim mancc As String
        Dim dauky As Double
        ' Takes each row's dauky for the month out of cuoiky and then zeroes dauky, so the loop
        ' below can add the grid amounts back without counting them twice.
        sql = "update tbl_congnomua set cuoiky=cuoiky-dauky,dauky=0 where thang=" & Val(Strings.Left(dThang.Text, 2)) & " and nam=" & Val(Strings.Right(dThang.Text, 4))

        dl.ExeCuteNonquery(sql)

        ' Removes rows in every month, not just this one, whose four amounts are all zero, which
        ' includes rows this month emptied by the reset above.
        sql = "delete tbl_congnomua where dauky=0 and psno=0 and psco=0 and cuoiky=0"
        dl.ExeCuteNonquery(sql)

        ' Rows are read from the bound view rather than the grid, so rows hidden by the grid's
        ' filter are saved as well.
        For i = 0 To dt_view.Count - 1
            ' Reads by alias name from the bound view, so rows hidden by the grid's filter are
            ' saved as well.
            mancc = dt_view(i)("Mã NCC")
            dauky = dt_view(i)("Đầu kỳ")
            strcapnhatmoi = strcapnhatmoi & " Mã KH: " & mancc & "; Đầu kỳ: " & dauky

            ' If the supplier already has a row for the month, its dauky (zero after the reset)
            ' and cuoiky are raised by the grid amount; otherwise a new row is inserted. A
            ' supplier appearing twice in the grid therefore ends up with the sum of both amounts.
            sql = "select stt from tbl_congnomua where mancc=N'" & Replace(mancc, "'", "''") & "' and thang=" & Val(Strings.Left(dThang.Text, 2)) & " and nam=" & Val(Strings.Right(dThang.Text, 4))
            reader = dl.ExeCuteReader(sql)
            If reader.Read Then
                ' The amount is turned into text using the current culture, so a comma decimal
                ' separator is replaced with a dot to form a SQL number, e.g. 1500,5 becomes
                ' 1500.5. The reader is closed before the next command runs.
                sql = "update tbl_congnomua set dauky=dauky+" & Replace(dauky, ",", ".") & ",cuoiky=cuoiky+" & Replace(dauky, ",", ".") & " where stt=" & reader.GetValue(0)
                reader.Close()
                dl.ExeCuteNonquery(sql)
            Else
                reader.Close()
                stt = dl.MaxStt("tbl_congnomua")
                ' Positional insert that depends on the table's column order: month, year, code,
                ' amount, two zeros, the amount again and the next stt from MaxStt.
                sql = "insert into tbl_congnomua values(" & Val(Strings.Left(dThang.Text, 2)) & "," & Val(Strings.Right(dThang.Text, 4)) & ",'" & Replace(mancc, "'", "''") & "'," & Replace(dauky, ",", ".") & ",0,0," & Replace(dauky, ",", ".") & "," & stt & ")"
                dl.ExeCuteNonquery(sql)
            End If
        Next
        strcapnhatmoi = strcapnhatmoi & "]"
        ' Logs the account, an action label and the before and after snapshots; quotes are doubled
        ' in each text value.
        sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Cập nhật công nợ mua hàng',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
        dl.ExeCuteNonquery(sql)
        strcapnhatcu = strcapnhatmoi

        ' Reloads the saved month so the grid reflects the database, then puts back the month the
        ' user had selected.
        LoadTonDauKy(CShort(Val(Strings.Left(dThang.Text, 2))), CInt(Val(Strings.Right(dThang.Text, 4))))
        dThang.Text = thangchon

        frmFlash.Close()
        them = False
        xoa = False
        sua = False
    End Sub

    ''' <summary>
    ''' Refuses to run when the grid shows no rows, so a month emptied by deleting every row in the
    ''' grid cannot be saved from this button.
    ''' </summary>
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu để lưu")
            Exit Sub
        End If
        ' Saves into the loaded month; unlike LuuTonDK the month box is left showing that month
        ' afterwards.
        dThang.Text = thangnap

        nhanflash = "Đang thực hiện..."
        frmFlash.Show()
        Application.DoEvents()

        Dim sql As String
        Dim reader As SqlDataReader
        Dim dl As New ClsDuLieu
        strcapnhatcu = LayCNCu(CInt(Val(Strings.Left(dThang.Text, 2))), CInt(Val(Strings.Right(dThang.Text, 4))))
        strcapnhatmoi = "Tháng: " & dThang.Text & " ["

        Dim i, stt As Integer
        Dim mancc As String
        Dim dauky As Double

        ' Same reset, cleanup and row-by-row rewrite as LuuTonDK, so the two must be changed
        ' together.
        sql = "update tbl_congnomua set cuoiky=cuoiky-dauky,dauky=0 where thang=" & Val(Strings.Left(dThang.Text, 2)) & " and nam=" & Val(Strings.Right(dThang.Text, 4))

        dl.ExeCuteNonquery(sql)

        sql = "delete tbl_congnomua where dauky=0 and psno=0 and psco=0 and cuoiky=0"
        dl.ExeCuteNonquery(sql)


        For i = 0 To dt_view.Count - 1
            mancc = dt_view(i)("Mã NCC")
            dauky = dt_view(i)("Đầu kỳ")
            strcapnhatmoi = strcapnhatmoi & " Mã KH: " & mancc & "; Đầu kỳ: " & dauky

            sql = "select stt from tbl_congnomua where mancc=N'" & Replace(mancc, "'", "''") & "' and thang=" & Val(Strings.Left(dThang.Text, 2)) & " and nam=" & Val(Strings.Right(dThang.Text, 4))
            reader = dl.ExeCuteReader(sql)
            If reader.Read Then
                sql = "update tbl_congnomua set dauky=dauky+" & Replace(dauky, ",", ".") & ",cuoiky=cuoiky+" & Replace(dauky, ",", ".") & " where stt=" & reader.GetValue(0)
                reader.Close()
                dl.ExeCuteNonquery(sql)
            Else
                reader.Close()
                stt = dl.MaxStt("tbl_congnomua")
                sql = "insert into tbl_congnomua values(" & Val(Strings.Left(dThang.Text, 2)) & "," & Val(Strings.Right(dThang.Text, 4)) & ",'" & Replace(mancc, "'", "''") & "'," & Replace(dauky, ",", ".") & ",0,0," & Replace(dauky, ",", ".") & "," & stt & ")"
                dl.ExeCuteNonquery(sql)
            End If
        Next
        strcapnhatmoi = strcapnhatmoi & "]"
        sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Cập nhật công nợ mua hàng',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
        dl.ExeCuteNonquery(sql)
        strcapnhatcu = strcapnhatmoi

        LoadTonDauKy(CShort(Val(Strings.Left(dThang.Text, 2))), CInt(Val(Strings.Right(dThang.Text, 4))))

        frmFlash.Close()
        MsgBox("Lưu thành công")
        ' Clearing the code box also clears the other detail fields through txtMaNCC_TextChanged.
        XoaTextCT()

        them = False
        xoa = False
        sua = False
        cmdXem.Focus()
    End Sub

    ''' <summary>
    ''' Numbers data rows from 1 in the row indicator; negative handles, which are not data rows,
    ''' keep the default.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim rowHandle As Integer = e.RowHandle
        If rowHandle < 0 Then Exit Sub
        rowHandle += 1
        e.Info.DisplayText = rowHandle.ToString
    End Sub

    ''' <summary>
    ''' Clears the balances for the month shown in dThang directly in the database, without a save
    ''' step, using the same reset and cleanup queries as saving. The log's after text is empty.
    ''' </summary>
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu để xóa")
            Exit Sub
        End If
        If MsgBoxResult.Yes = MsgBox("Bạn có muốn xóa công nợ mua đầu tháng " & dThang.Text & " không?", MsgBoxStyle.YesNo, Nothing) Then
            Dim sql As String
            Dim dl As New ClsDuLieu
            strcapnhatcu = LayCNCu(CInt(Val(Strings.Left(dThang.Text, 2))), CInt(Val(Strings.Right(dThang.Text, 4))))
            strcapnhatmoi = ""

            sql = "update tbl_congnomua set cuoiky=cuoiky-dauky,dauky=0 where thang=" & Val(Strings.Left(dThang.Text, 2)) & " and nam=" & Val(Strings.Right(dThang.Text, 4))
            dl.ExeCuteNonquery(sql)

            sql = "delete tbl_congnomua where dauky=0 and psno=0 and psco=0 and cuoiky=0"
            dl.ExeCuteNonquery(sql)

            ' Reloads after the database change, so the grid shows only the rows still carrying a
            ' positive dauky for that month.
            LoadTonDauKy(CShort(Val(Strings.Left(dThang.Text, 2))), CInt(Val(Strings.Right(dThang.Text, 4))))
            sql = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'Xoá công nợ mua đầu kỳ',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            dl.ExeCuteNonquery(sql)
            MsgBox("Xóa thành công")

            ' Entry and buttons stay disabled until cmdXem reloads a month, which restores add
            ' mode.
            MoTextCT(False)
            XoaTextCT()
            MoButtonCT(False, False, False)
            cmdXem.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Records the starting code for the change check in Leave and clears the global cochon, which
    ''' Leave tests before doing a lookup.
    ''' </summary>
    Private Sub txtMaNCC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaNCC.Enter
        mancccu = txtMaNCC.Text
        cochon = False
        ToolTip.Show("Nhấn phím Enter để chọn nhà cung cấp", txtMaNCC)
    End Sub

    ''' <summary>
    ''' Enter on an empty code box opens the frmNhaCungCap picker with bienchonloai set to
    ''' "nomuadauky"; in both cases focus then moves to the amount box, which fires Leave.
    ''' </summary>
    Private Sub txtMaNCC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaNCC.KeyDown
        If e.KeyCode = Keys.Return Then
            If txtMaNCC.Text = "" Then
                ToolTip.RemoveAll()
                bienchonloai = "nomuadauky"
                Dim ncc As New frmNhaCungCap
                ncc.StartPosition = FormStartPosition.CenterScreen
                ncc.ShowDialog()
                ncc.Dispose()
            End If
            txtTienNo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Looks the supplier up when the code changed, or when it is unchanged but no name is filled
    ''' in; the lookup is skipped while cochon is True. An unknown code is cleared with a message,
    ''' and the first branch also returns focus to the code box.
    ''' </summary>
    Private Sub txtMaNCC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaNCC.Leave
        ToolTip.RemoveAll()
        If txtMaNCC.Text <> "" Then
            If txtMaNCC.Text <> mancccu Then
                If cochon = False Then
                    Dim ketnoi As New ClsDuLieu
                    Dim sql As String
                    Dim reader As SqlDataReader
                    sql = "SELECT mancc, tenncc, diachi, dienthoai FROM dbo.tbl_nhacungcap WHERE mancc = N'" & Replace(txtMaNCC.Text, "'", "''") & "'"
                    reader = ketnoi.ExeCuteReader(sql)
                    If reader.Read Then
                        ' Overwrites the typed code with the stored one and fills the name,
                        ' address and phone from the same row.
                        txtMaNCC.Text = reader.GetString(0)
                        txtTenNCC.Text = reader.GetString(1)
                        txtDiaChi.Text = reader.GetString(2)
                        txtDienThoai.Text = reader.GetString(3)
                        reader.Close()
                        txtTienNo.Focus()
                    Else
                        reader.Close()
                        MsgBox("Không tìm thấy nhà cung cấp có mã số: " & txtMaNCC.Text)
                        txtMaNCC.Text = ""
                        txtMaNCC.Focus()
                    End If
                End If
            Else
                If txtTenNCC.Text = "" Then
                    If cochon = False Then
                        Dim ketnoi As New ClsDuLieu
                        Dim sql As String
                        Dim reader As SqlDataReader
                        sql = "SELECT mancc, tenncc, diachi, dienthoai FROM dbo.tbl_nhacungcap WHERE mancc = N'" & Replace(txtMaNCC.Text, "'", "''") & "'"
                        reader = ketnoi.ExeCuteReader(sql)

                        If reader.Read Then
                            txtMaNCC.Text = reader.GetString(0)
                            txtTenNCC.Text = reader.GetString(1)
                            txtDiaChi.Text = reader.GetString(2)
                            txtDienThoai.Text = reader.GetString(3)
                            reader.Close()
                            txtTienNo.Focus()
                        Else
                            reader.Close()
                            MsgBox("Không tìm thấy nhà cung cấp có mã số: " & txtMaNCC.Text)
                            txtMaNCC.Text = ""
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Emptying the code clears every dependent field, including the amount, which is how the other
    ''' handlers reset the detail area.
    ''' </summary>
    Private Sub txtMaNCC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaNCC.TextChanged
        If txtMaNCC.Text = "" Then
            txtTenNCC.Text = ""
            txtTienNo.Text = ""
            txtDiaChi.Text = ""
            txtDienThoai.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' Appends the detail fields as a new grid row; the amount text is compared to 0 numerically,
    ''' so empty or non-positive amounts are rejected.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If txtMaNCC.Text = "" Then
            MsgBox("Chưa có nhà cung cấp cần thêm")
            txtMaNCC.Focus()
            Exit Sub
        End If
        If txtTienNo.Text = "" OrElse txtTienNo.Text <= 0 Then
            MsgBox("Số tiền không hợp lệ")
            txtTienNo.Focus()
            Exit Sub
        End If

        ' A new row is added, filled by column position, then committed with UpdateCurrentRow so
        ' it reaches the DataView that the save loops read; no check is made for a supplier
        ' already in the grid.
        GridView1.AddNewRow()
        Dim irowht As Integer = GridView1.GetRowHandle(GridView1.DataRowCount)
        GridView1.SetRowCellValue(irowht, GridView1.Columns(0), txtMaNCC.Text)
        GridView1.SetRowCellValue(irowht, GridView1.Columns(1), txtTenNCC.Text)
        GridView1.SetRowCellValue(irowht, GridView1.Columns(2), txtDiaChi.Text)
        GridView1.SetRowCellValue(irowht, GridView1.Columns(3), txtDienThoai.Text)
        GridView1.SetRowCellValue(irowht, GridView1.Columns(4), txtTienNo.EditValue)
        GridView1.BestFitColumns()
        GridView1.UpdateCurrentRow()
        GridView1.UpdateSummary()
        txtMaNCC.Text = ""
        them = True
        txtMaNCC.Focus()
    End Sub

    ''' <summary>
    ''' One button with two roles chosen by its caption: while it reads "Lưu" (edit mode) it writes
    ''' the detail fields back into row indextct, otherwise it removes that row from the grid.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If cmdDelete.Text = "Lưu" Then
            If txtMaNCC.Text = "" Then
                MsgBox("Chưa có nhà cung cấp cần lưu")
                txtMaNCC.Focus()
                Exit Sub
            End If
            If txtTienNo.Text = "" OrElse txtTienNo.Text <= 0 Then
                MsgBox("Tiền nợ không hợp lệ")
                txtTienNo.Focus()
                Exit Sub
            End If
            ' Only the grid row changes here; the database is updated on the next save, which sua
            ' = True below marks as pending.
            GridView1.SetRowCellValue(indextct, GridView1.Columns(0), txtMaNCC.Text)
            GridView1.SetRowCellValue(indextct, GridView1.Columns(1), txtTenNCC.Text)
            GridView1.SetRowCellValue(indextct, GridView1.Columns(2), txtDiaChi.Text)
            GridView1.SetRowCellValue(indextct, GridView1.Columns(3), txtDienThoai.Text)
            GridView1.SetRowCellValue(indextct, GridView1.Columns(4), txtTienNo.EditValue)
            GridView1.UpdateCurrentRow()
            GridView1.UpdateSummary()

            cmdAdd.Enabled = True
            cmdDelete.Enabled = False
            cmdUpdate.Enabled = False
            ' Leaves edit mode: captions are restored and RowClick may enable the buttons again.
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
            suact = False
            sua = True
            txtMaNCC.Text = ""
            txtMaNCC.Focus()
        Else
            If indextct < 0 Then
                MsgBox("Chưa chọn nhà cung cấp để xóa")
                Exit Sub
            End If
            ' Removes the row from the view only; setting indextct to -1 forces a new row click
            ' before another delete or edit.
            GridView1.DeleteRow(indextct)
            GridView1.UpdateCurrentRow()
            cmdDelete.Enabled = False
            cmdUpdate.Enabled = False
            txtMaNCC.Text = ""
            indextct = -1
            xoa = True
            txtMaNCC.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Loads the clicked row into the detail boxes only when not in edit mode (caption "Xóa") and
    ''' saving is possible; the buttons stay disabled while suact is set.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 And cmdDelete.Text = "Xóa" And cmdLuu.Enabled = True Then
            indextct = GridView1.FocusedRowHandle
            txtMaNCC.Text = GridView1.GetRowCellValue(indextct, "Mã NCC")
            manccs = txtMaNCC.Text
            txtTenNCC.Text = GridView1.GetRowCellValue(indextct, "Tên nhà cung cấp")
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
    ''' Toggles edit mode: "Sửa" switches the delete button to "Lưu" and this one to "Hủy" and
    ''' blocks adding; "Hủy" restores the captions and clears the boxes without touching the grid
    ''' row.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        If indextct < 0 Then
            MsgBox("Chưa chọn nhà cung cấp cần sửa")
            Exit Sub
        End If

        If cmdUpdate.Text = "Sửa" Then
            cmdDelete.Text = "Lưu"
            cmdUpdate.Text = "Hủy"
            cmdAdd.Enabled = False
            ' Enabling the boxes also hides the grid's auto-filter row while editing.
            MoTextCT(True)
            txtTienNo.Focus()
            suact = True
        Else
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
            cmdAdd.Enabled = True
            XoaTextCT()
            suact = False
            txtMaNCC.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the amount box triggers add when it is enabled, otherwise the delete button, which
    ''' in edit mode performs the edit-save; Left at the start of the text moves back to the code
    ''' box.
    ''' </summary>
    Private Sub txtTienNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTienNo.KeyDown
        If e.KeyCode = Keys.Return Then
            If cmdAdd.Enabled = True Then
                cmdAdd_Click(sender, e)
            ElseIf cmdDelete.Enabled = True Then
                cmdDelete_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.Left And txtTienNo.SelectionStart <= 0 Then
            txtMaNCC.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the month box acts as the view button.
    ''' </summary>
    Private Sub dThang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dThang.KeyDown
        If e.KeyCode = Keys.Return Then
            cmdXem_Click(sender, e)
        End If
    End Sub

    Private Sub cmdDong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDong.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The report reads the view vNoNhaCungCapDK from the database for the month in dThang, while
    ''' the amount in words comes from the grid's footer sum. The two can differ when the grid holds
    ''' unsaved changes or a month other than the one selected.
    ''' </summary>
    Public Sub cmdIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIn.Click
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim rp As New rpNoNhaCungCapDK
        rp.lblTuaDe.Text = "CÔNG NỢ NHÀ CUNG CẤP ĐẦU KỲ"
        ' Create a SQL data source and specify a SQL query to it.
        Dim sqlstr As String = "select * FROM vNoNhaCungCapDK where thang = " & Val(Strings.Left(dThang.Text, 2)) & " And nam = " & Val(Strings.Right(dThang.Text, 4)) & " order by len(mancc), mancc"
        ' The footer total is rounded to whole units before DoiDonVi.TienBangChu converts it.
        rp.lblBangChu.Text = "Số tiền bằng chữ: " & DoiDonVi.TienBangChu(Math.Round(GridView1.Columns(4).SummaryItem.SummaryValue, 0))

        ' The report opens its own connection from the shared server, database and SQL Server
        ' login values, separate from connectstring.
        Dim MsSqlConnectionParameters1 As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
        Dim SqlDataSource1 As New SqlDataSource(MsSqlConnectionParameters1)

        Dim CustomSqlQuery1 As New DevExpress.DataAccess.Sql.CustomSqlQuery()
        CustomSqlQuery1.Name = "CustomSqlQuery"
        CustomSqlQuery1.Sql = sqlstr
        SqlDataSource1.Queries.Add(CustomSqlQuery1)
        rp.DataSource = SqlDataSource1
        ' DataMember must equal the query name set above, or the report binds no rows.
        rp.DataMember = "CustomSqlQuery"

        rp.lblGiaiDoan.Text = "Tháng " & dThang.Text
        Dim ngayIn As Date = Now
        rp.lblNgay.Text = "Ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year
        rp.lblDonVi.Text = ts_tendonvi
        rp.lblDiaChi.Text = ts_diachidonvi
        rp.lblDienThoai.Text = ts_dienthoaidv
        ' The document is generated before the viewer is shown; the viewer opens as an MDI child
        ' of frmMain with its settings button disabled.
        rp.CreateDocument()
        Dim frm As New frmIn
        frm.Text = "In công nợ nhà cung cấp đầu kỳ"
        frm.DocumentViewer1.DocumentSource = rp
        frm.cmdCauHinh.Enabled = False
        frm.MdiParent = frmMain
        frm.Show()
        frm.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

#End Region


End Class
