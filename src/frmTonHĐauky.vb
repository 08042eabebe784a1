' Lets a user view, edit, save, print and import the opening stock of tbl_tonkhohd for one month,
' picked in dThang as MM/yyyy and parsed everywhere by its first two and last four characters.
' LoadTonDauKy1 fills a DataTable from the database and binds it to the grid. The entry boxes, the
' row buttons and the Excel import change only that grid, and they set the them, xoa and sua
' flags. A save (cmdLuu_Click or LuuTonDK) first zeroes the month's stored opening stock, then
' writes every grid row back, logs a before/after text to tbl_nhatky and reloads. Closing the form
' or viewing another month while a flag is set offers that save first.
Imports System.Data.SqlClient

Public Class frmTonHĐauky

    ''' <summary>
    ''' Filled by LayTonCu1 just before a save or delete, and written to tbl_nhatky as the state
    ''' before the change.
    ''' </summary>
    Public strcapnhatcu As String
    ''' <summary>
    ''' Built during a save as "Tháng: MM/yyyy [" plus one entry per grid row and a closing "]",
    ''' then logged as the state after the change; a delete sets it to an empty string.
    ''' </summary>
    Public strcapnhatmoi As String

    ''' <summary>
    ''' Fonts are applied only when ts_fontName is non-empty, but the colours and the left-to-right
    ''' layout below are applied on every call.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' Only the footer, which shows the column sums, gets a bold variant built from the
            ' same name and size.
            GridView1.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont

            lblMaSo1.Font = ts_myFont
            lblTenHang1.Font = ts_myFont
            lblDVT1.Font = ts_myFont
            lblDG1.Font = ts_myFont
            lblSL1.Font = ts_myFont
            lblTT1.Font = ts_myFont

            dThang.Font = ts_myFont
            dThang.Properties.AppearanceDisabled.Font = ts_myFont
            dThang.Properties.AppearanceDropDown.Font = ts_myFont
            dThang.Properties.AppearanceFocused.Font = ts_myFont

            txtMaMH1.Font = ts_myFont
            txtTenMH1.Font = ts_myFont
            txtDVT1.Font = ts_myFont
            txtDonGia1.Font = ts_myFont
            txtSL1.Font = ts_myFont
            txtTT1.Font = ts_myFont


            cmdXem.Font = ts_myFont
            cmdLuu.Font = ts_myFont
            cmdXoa.Font = ts_myFont
            cmdIn.Font = ts_myFont
            cmdDong.Font = ts_myFont

            cmdAdd1.Font = ts_myFont
            cmdDelete1.Font = ts_myFont
            cmdUpdate1.Font = ts_myFont

            cmdImport.Font = ts_myFont

            PopupMenu1.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont

        End If

        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        dThang.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMaMH1.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDonGia1.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSL1.Properties.AppearanceFocused.BackColor = ts_colorText

        ' Each control's Left is its left neighbour's Left plus Width, so these lines must stay in
        ' this order. Moving one line up would read a neighbour's old position and leave gaps or
        ' overlaps.
        cmdImport.Left = cmdXem.Left + cmdXem.Width
        cmdLuu.Left = cmdImport.Left + cmdImport.Width
        cmdXoa.Left = cmdLuu.Left + cmdLuu.Width
        cmdIn.Left = cmdXoa.Left + cmdXoa.Width
        cmdDong.Left = cmdIn.Left + cmdIn.Width
        cmdImport.Height = cmdLuu.Height

        ' The entry row runs code, name, unit, quantity, price, total, then the add button.
        ' Quantity comes before price here, matching the grid's column order.
        txtTenMH1.Left = txtMaMH1.Left + txtMaMH1.Width
        txtDVT1.Left = txtTenMH1.Left + txtTenMH1.Width
        txtSL1.Left = txtDVT1.Left + txtDVT1.Width
        txtDonGia1.Left = txtSL1.Left + txtSL1.Width
        txtTT1.Left = txtDonGia1.Left + txtDonGia1.Width
        cmdAdd1.Left = txtTT1.Left + txtTT1.Width

        ' Each header label takes the Left of the box it names. lblTenHang1 keeps its designer
        ' position.
        lblMaSo1.Left = txtMaMH1.Left
        lblDVT1.Left = txtDVT1.Left
        lblDG1.Left = txtDonGia1.Left
        lblSL1.Left = txtSL1.Left
        lblTT1.Left = txtTT1.Left

        cmdDelete1.Left = cmdAdd1.Left + cmdAdd1.Width
        cmdUpdate1.Left = cmdDelete1.Left + cmdDelete1.Width

    End Sub

#Region "Sử dụng trong cập nhật chi tiết"
    ''' <summary>
    ''' These three are replaced with new objects on every LoadTonDauKy1. The grid is bound to
    ''' dt_view, so rows added or edited in the grid stay in dt_table until a save writes them with
    ''' separate SQL.
    ''' </summary>
    Private dt_table As New DataTable
    Private dt_view As New DataView
    Private dt_adapter As New SqlClient.SqlDataAdapter

    ''' <summary>
    ''' them, xoa and sua are set by grid add or import, row delete and row edit. FormClosing and
    ''' cmdXem_Click read them to offer a save, and a save or delete clears them.
    ''' </summary>
    Private them As Boolean
    Private xoa As Boolean
    Private sua As Boolean
    ''' <summary>
    ''' True while a row is in edit mode (after Sửa). RowClick then leaves the row buttons as they
    ''' are.
    ''' </summary>
    Private suact1 As Boolean
    Private indext1 As Integer
    Private idsua1 As Integer
    ''' <summary>
    ''' Row handle of the last clicked grid row. cmdDelete1_Click and cmdUpdate1_Click act on this
    ''' row.
    ''' </summary>
    Private indextct1 As Integer
    Private mamhs1 As String
    Private sls1 As Integer
    ''' <summary>
    ''' Holds the code that was in txtMaMH1 when it got focus. txtMaMH1_Leave compares against it to
    ''' decide whether a lookup is needed.
    ''' </summary>
    Private mamhcu1 As String

    ''' <summary>
    ''' The total box can be edited only when ts_tinhgiatheotongtien is 1. In that mode,
    ''' txtTT1_LostFocus works the price back out of the total.
    ''' </summary>
    Private Sub MoTextCT1(ByVal gt As Boolean)
        Me.txtMaMH1.Enabled = gt
        Me.txtDonGia1.Enabled = gt
        Me.txtSL1.Enabled = gt
        If ts_tinhgiatheotongtien = 1 Then
            Me.txtTT1.Enabled = gt
        Else
            Me.txtTT1.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' txtTT1 is not cleared directly. Clearing the quantity and price boxes fires their
    ''' TextChanged handlers, which recompute the total from the cleared values.
    ''' </summary>
    Private Sub XoaTextCT1()
        txtMaMH1.Text = ""
        txtTenMH1.Text = ""
        txtDVT1.Text = ""
        txtDonGia1.Text = ""
        txtSL1.Text = ""
    End Sub

    Private Sub MoButtonCT1(ByVal t As Boolean, ByVal x As Boolean, ByVal s As Boolean)
        cmdAdd1.Enabled = t
        cmdDelete1.Enabled = x
        cmdUpdate1.Enabled = s
    End Sub
#End Region


    ''' <summary>
    ''' Shows the flash form while loading, so DoEvents lets it paint before the query blocks. The
    ''' SELECT returns exactly six columns in a fixed order, and the code below and elsewhere
    ''' addresses them by index: 3 is the quantity (tondau), 4 the price (giatondau), and 5 their
    ''' product, computed in SQL. Only rows with tondau &gt; 0 are loaded.
    ''' </summary>
    Private Sub LoadTonDauKy1(ByVal thang As Integer, ByVal nam As Integer)
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim sql As String

        sql = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt as [ĐVT], tk.tondau AS [Tồn đầu], tk.giatondau AS [Giá tồn đầu], tk.tondau * tk.giatondau AS [Thành tiền] FROM dbo.tbl_mathang AS mh INNER JOIN dbo.tbl_tonkhohd AS tk ON tk.mamh = mh.mamh WHERE tk.thang = " & thang & _
                " and tk.nam=" & nam & " and tk.tondau>0"

        ' A new adapter and table each time, so reloading drops every unsaved grid change.
        ' LoadTonDauKy1(0, 0) is used to get an empty grid with the same columns, as long as no
        ' stored row has month 0 and year 0.
        dt_adapter = New SqlClient.SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("tbl_tonkhohd")
        dt_adapter.Fill(dt_table) ' tranfer demo from dbase to datasource    
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view

        Dim C As Integer = 0

        ' Indexes 0 to 5 are valid because the SELECT always yields six columns; each gets a
        ' "contains" auto-filter.
        For C = 0 To 5
            GridView1.Columns(C).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        GridView1.Columns(3).DisplayFormat.FormatString = "n0"
        GridView1.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(4).DisplayFormat.FormatString = "n0"
        GridView1.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(5).DisplayFormat.FormatString = "n0"
        GridView1.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        ' The footer sums quantity and total. cmdIn_Click later reads the sum of column 5 for the
        ' amount in words.
        GridView1.Columns(3).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(3).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"

        ' Delete and print are enabled only when the loaded month has rows.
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
    ''' Fills 36 items, from January of the previous year to December of the next. For current year
    ''' Y they run 01/(Y-1) … 12/(Y+1). Zero-padding the month keeps every item seven characters
    ''' long, so Left(…, 2) gives the month and Right(…, 4) gives the year.
    ''' </summary>
    Private Sub LoadThang()
        dThang.Properties.Items.Clear()

        Dim i, j As Integer

        Dim mynamhientai As Integer
        Dim thanghientai As String

        Dim homNay As Date = Now
        If homNay.Month < 10 Then
            thanghientai = "0" & homNay.Month & "/" & homNay.Year
        Else
            thanghientai = homNay.Month & "/" & homNay.Year
        End If


        mynamhientai = homNay.Year
        For i = mynamhientai - 1 To mynamhientai + 1
            For j = 1 To 12
                If j < 10 Then
                    dThang.Properties.Items.Add("0" & j & "/" & i)
                Else
                    dThang.Properties.Items.Add(j & "/" & i)
                End If

            Next

        Next

        ' Preselects the current month in the same MM/yyyy form, so the first load on Form Load
        ' reads a valid month.
        dThang.Text = thanghientai
    End Sub

    ''' <summary>
    ''' A pending add, delete or edit triggers the save prompt. The close is not cancelled either
    ''' way, and LuuTonDK itself may refuse to save while a grid filter is active.
    ''' </summary>
    Private Sub frmTonHĐauky_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If (them Or xoa Or sua) Then
            If MsgBoxResult.Yes = MsgBox("Bạn muốn lưu bảng tồn đầu kỳ lại không", vbYesNo) Then
                LuuTonDK()
            End If
        End If
    End Sub

    Private Sub frmTonHĐauky_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub


    ''' <summary>
    ''' Order matters: LoadThang must run before LoadTonDauKy1, because the month and year are
    ''' parsed from the dThang text it sets. For "05/…" Val("05") gives 5.
    ''' </summary>
    Private Sub frmTonHĐauky_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetFont()
        LoadThang()

        LoadTonDauKy1(Val(Microsoft.VisualBasic.Left(dThang.Text, 2)), Val(Microsoft.VisualBasic.Right(dThang.Text, 4)))

        MoTextCT1(True)
        XoaTextCT1()

        If GridView1.RowCount > 0 Then
            cmdXoa.Enabled = True
            cmdIn.Enabled = True
        Else
            cmdXoa.Enabled = False
            cmdIn.Enabled = False
        End If

        txtMaMH1.Select()
    End Sub

    ''' <summary>
    ''' With pending changes, Yes saves them to the month now shown in dThang, and No discards the
    ''' flags. In both cases the reload below replaces the grid with the stored rows, so unsaved
    ''' edits are gone.
    ''' </summary>
    Private Sub cmdXem_Click(sender As Object, e As EventArgs) Handles cmdXem.Click
        If dThang.Text = "" Then
            MsgBox("Chưa chọn tháng")
            dThang.Focus()
            Exit Sub
        End If
        If them Or xoa Or sua Then
            If MsgBoxResult.Yes = MsgBox("Bạn muốn lưu bảng tồn đầu kỳ lại không", vbYesNo) Then
                LuuTonDK()
            Else
                them = False
                xoa = False
                sua = False
            End If
        End If

        LoadTonDauKy1(Val(Microsoft.VisualBasic.Left(dThang.Text, 2)), Val(Microsoft.VisualBasic.Right(dThang.Text, 4)))
        MoTextCT1(True)
        MoButtonCT1(True, False, False)
        XoaTextCT1()
        txtMaMH1.Focus()
    End Sub

    ''' <summary>
    ''' Reads every tbl_tonkhohd row of the month, not only those with tondau &gt; 0. It
    ''' concatenates them into one text "Tháng: m/yyyy [ … ]", used as the before value in the log.
    ''' GetString(0) expects mamh to be a non-null string.
    ''' </summary>
    Public Function LayTonCu1(ByVal thang As Integer, ByVal nam As Integer) As String
        Dim myds As New ClsDuLieu
        Dim s As String
        Dim dt As SqlClient.SqlDataReader
        Dim sql As String

        s = "Tháng: " & thang & "/" & nam & " ["
        sql = "select mamh, dongia,tondau,giatondau,tientondau from tbl_tonkhohd where thang=" & thang & " and nam=" & nam
        dt = myds.ExeCuteReader(sql)
        Do While dt.Read
            s = s & "Mã MH: " & dt.GetString(0) & "; Đơn giá: " & dt.GetValue(1) & "; Tồn đầu: " & dt.GetValue(2) & "; Giá tồn đầu: " & dt.GetValue(3) & "; Tiên tồn đầu: " & dt.GetValue(4)
        Loop

        s = s & "]"
        dt.Close()

        Return s

    End Function

    ''' <summary>
    ''' Builds the log time as MM/dd/yyyy HH:mm:ss, zero-padding each part. Month 3, day 5 at
    ''' 9:07:03 gives "03/05/&lt;year&gt; 09:07:03". Hour is DateTime.Hour, so the clock runs 0–23.
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim hientai As Date = Now
        Dim t, ngay, thang As String

        If hientai.Day < 10 Then
            ngay = "0" & hientai.Day
        Else
            ngay = hientai.Day
        End If

        If hientai.Month < 10 Then
            thang = "0" & hientai.Month
        Else
            thang = hientai.Month
        End If

        t = thang & "/" & ngay & "/" & hientai.Year

        If hientai.Hour < 10 Then
            t = t & " 0" & hientai.Hour
        Else
            t = t & " " & hientai.Hour
        End If

        If hientai.Minute < 10 Then
            t = t & ":0" & hientai.Minute
        Else
            t = t & ":" & hientai.Minute
        End If

        If hientai.Second < 10 Then
            t = t & ":0" & hientai.Second
        Else
            t = t & ":" & hientai.Second
        End If

        Return t

    End Function

    ''' <summary>
    ''' Same save as LuuTonDK, with three differences: it refuses an empty grid, it clears the
    ''' column filter instead of refusing to run, and it reports success. The month's stored opening
    ''' quantities are first removed from the closing balance and zeroed. Then each grid row is
    ''' added back, so the grid becomes the month's whole opening stock.
    ''' </summary>
    Private Sub cmdLuu_Click(sender As Object, e As EventArgs) Handles cmdLuu.Click

        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu để lưu")
            Exit Sub
        End If

        nhanflash = "Đang thực hiện..."
        frmFlash.Show()
        Application.DoEvents()
        Dim myds As New ClsDuLieu
        Dim sql As String
        strcapnhatcu = LayTonCu1(Val(Microsoft.VisualBasic.Left(dThang.Text, 2)), Val(Microsoft.VisualBasic.Right(dThang.Text, 4)))
        strcapnhatmoi = "Tháng: " & dThang.Text & " ["

        'trừ đi dữ liệu cũ
        sql = "update tbl_tonkhohd set toncuoi=toncuoi-tondau,tientoncuoi=tientoncuoi-(tondau*giatondau),tondau=0,tientondau=0 where thang=" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4))
        myds.ExeCuteNonquery(sql)

        ' This delete has no month condition. It removes every row in the table whose five
        ' quantities are all zero, including rows just zeroed above that the grid no longer holds.
        sql = "delete tbl_tonkhohd where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0"
        myds.ExeCuteNonquery(sql)

        ' update lại dữ liệu mới
        Dim mamh, dvt, giaton As String
        Dim i As Integer
        Dim soluong As Double
        Dim thanhtien As Double

        ' Clearing the filter makes RowCount cover every row. Rows hidden by a filter would
        ' otherwise not be written back after the month was zeroed, and their stock would be lost.
        GridView1.ClearColumnsFilter()
        For i = 0 To GridView1.RowCount - 1
            mamh = CType(GridView1.GetRowCellValue(i, "Mã MH"), String)
            dvt = CType(GridView1.GetRowCellValue(i, "ĐVT"), String)
            soluong = CType(GridView1.GetRowCellValue(i, "Tồn đầu"), Double)
            ' The price stays a string, and its commas become dots for the SQL text, so "12,5" is
            ' sent as 12.5. The Double values below go through the same Replace after converting
            ' with the current culture.
            giaton = CType(GridView1.GetRowCellValue(i, "Giá tồn đầu"), String)
            thanhtien = CType(GridView1.GetRowCellValue(i, "Thành tiền"), Double)

            strcapnhatmoi = strcapnhatmoi & " Mã MH: " & mamh & "; ĐVT: " & dvt & "; SL: " & soluong & "; Giá tồn đầu: " & giaton & "; Tiền tồn đầu: " & thanhtien

            ' The match is on item code, dongia and month. Two grid rows with the same code and
            ' price fall on one record: the first inserts it, and the second finds it and adds its
            ' quantity and value.
            sql = "select id from tbl_tonkhohd where mamh=N'" & Replace(mamh, "'", "''") & "' and dongia=" & Replace(giaton, ",", ".") & " and thang=" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4))

            Dim dta As SqlClient.SqlDataReader

            dta = myds.ExeCuteReader(sql)
            ' The reader is closed on both branches before the next statement, and it is read only
            ' once, so only the first matching id is updated.
            If dta.Read = True Then
                'tồn này đúng nhưng chưa có tồn của tháng trước tạo ra nên k cập nhật đc tồn cuối
                sql = "update tbl_tonkhohd set dongia=" & Replace(giaton, ",", ".") & ", giatondau=" & Replace(giaton, ",", ".") & _
                    ", tondau=tondau+" & Replace(soluong, ",", ".") & _
                    ",tientondau=tientondau+" & Replace(thanhtien, ",", ".") & _
                    ",toncuoi=toncuoi+" & Replace(soluong, ",", ".") & _
                    ", tientoncuoi=tientoncuoi+" & Replace(thanhtien, ",", ".") & " where id=" & dta.GetValue(0)
                dta.Close()
                myds.ExeCuteNonquery(sql)
            Else
                dta.Close()
                ' Positional insert of 17 values: month, year, code, price, quantity, price,
                ' total, four zeros, quantity, price, total, three zeros. It depends on the exact
                ' column order and count of tbl_tonkhohd.
                sql = "insert into tbl_tonkhohd values(" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & "," & Val(Microsoft.VisualBasic.Right(dThang.Text, 4)) & ",N'" & Replace(mamh, "'", "''") & "'," & Replace(giaton, ",", ".") & "," & Replace(soluong, ",", ".") & "," & Replace(giaton, ",", ".") & "," & Replace(thanhtien, ",", ".") & ",0,0,0,0," & Replace(soluong, ",", ".") & "," & Replace(giaton, ",", ".") & "," & Replace(thanhtien, ",", ".") & ",0,0,0)"
                myds.ExeCuteNonquery(sql)
            End If
        Next


        strcapnhatmoi = strcapnhatmoi & "]"
        ' Log row: time from ngaythaotac, taikhoan, an action text, and the before and after
        ' texts, with their single quotes doubled for the SQL literal.
        sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & taikhoan & "',N'Cập nhật tồn kho hoá đơn',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
        myds.ExeCuteNonquery(sql)

        ' Reloads so the grid shows what the database now holds, with the month's rows merged by
        ' code and price. The flags are cleared only after that.
        LoadTonDauKy1(Val(Microsoft.VisualBasic.Left(dThang.Text, 2)), Val(Microsoft.VisualBasic.Right(dThang.Text, 4)))
        XoaTextCT1()
        cmdXem.Focus()

        frmFlash.Close()

        them = False
        xoa = False
        sua = False

        MsgBox("Lưu thành công")

    End Sub

    ''' <summary>
    ''' Used by the close and view prompts. It exits before touching the database when the filter
    ''' panel has text, because RowCount would then count only visible rows. With an empty grid it
    ''' still runs: the month is zeroed and nothing is written back. Unlike cmdLuu_Click, it shows
    ''' no success message.
    ''' </summary>
    Private Sub LuuTonDK()
        If GridView1.FilterPanelText <> "" Then
            MsgBox("Vui lòng xóa dữ liệu tìm kiếm trước khi lưu")
            Exit Sub
        End If

        nhanflash = "Đang thực hiện..."
        frmFlash.Show()
        Application.DoEvents()
        Dim myds As New ClsDuLieu
        Dim sql As String
        strcapnhatcu = LayTonCu1(Val(Microsoft.VisualBasic.Left(dThang.Text, 2)), Val(Microsoft.VisualBasic.Right(dThang.Text, 4)))
        strcapnhatmoi = "Tháng: " & dThang.Text & " ["

        'trừ đi dữ liệu cũ
        sql = "update tbl_tonkhohd set toncuoi=toncuoi-tondau,tientoncuoi=tientoncuoi-(tondau*giatondau),tondau=0,tientondau=0 where thang=" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4))
        myds.ExeCuteNonquery(sql)

        sql = "delete tbl_tonkhohd where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0"
        myds.ExeCuteNonquery(sql)

        ' update lại dữ liệu mới
        Dim mamh, dvt, giaton As String
        Dim i As Integer
        Dim soluong As Double
        Dim thanhtien As Double

        For i = 0 To GridView1.RowCount - 1
            mamh = CType(GridView1.GetRowCellValue(i, "Mã MH"), String)
            dvt = CType(GridView1.GetRowCellValue(i, "ĐVT"), String)
            soluong = CType(GridView1.GetRowCellValue(i, "Tồn đầu"), Double)
            giaton = CType(GridView1.GetRowCellValue(i, "Giá tồn đầu"), String)
            thanhtien = CType(GridView1.GetRowCellValue(i, "Thành tiền"), Double)

            strcapnhatmoi = strcapnhatmoi & " Mã MH: " & mamh & "; ĐVT: " & dvt & "; SL: " & soluong & "; Giá tồn đầu: " & giaton & "; Tiền tồn đầu: " & thanhtien

            sql = "select id from tbl_tonkhohd where mamh=N'" & Replace(mamh, "'", "''") & "' and dongia=" & Replace(giaton, ",", ".") & " and thang=" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4))

            Dim dta As SqlClient.SqlDataReader

            dta = myds.ExeCuteReader(sql)
            If dta.Read = True Then
                'tồn này đúng nhưng chưa có tồn của tháng trước tạo ra nên k cập nhật đc tồn cuối
                sql = "update tbl_tonkhohd set dongia=" & Replace(giaton, ",", ".") & ", giatondau=" & Replace(giaton, ",", ".") & _
                    ", tondau=tondau+" & Replace(soluong, ",", ".") & _
                    ",tientondau=tientondau+" & Replace(thanhtien, ",", ".") & _
                    ",toncuoi=toncuoi+" & Replace(soluong, ",", ".") & _
                    ", tientoncuoi=tientoncuoi+" & Replace(thanhtien, ",", ".") & " where id=" & dta.GetValue(0)
                dta.Close()
                myds.ExeCuteNonquery(sql)
            Else
                dta.Close()
                sql = "insert into tbl_tonkhohd values(" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & "," & Val(Microsoft.VisualBasic.Right(dThang.Text, 4)) & ",N'" & Replace(mamh, "'", "''") & "'," & Replace(giaton, ",", ".") & "," & Replace(soluong, ",", ".") & "," & Replace(giaton, ",", ".") & "," & Replace(thanhtien, ",", ".") & ",0,0,0,0," & Replace(soluong, ",", ".") & "," & Replace(giaton, ",", ".") & "," & Replace(thanhtien, ",", ".") & ",0,0,0)"
                myds.ExeCuteNonquery(sql)
            End If
        Next


        strcapnhatmoi = strcapnhatmoi & "]"
        sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & taikhoan & "',N'Cập nhật tồn kho hoá đơn',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
        myds.ExeCuteNonquery(sql)

        LoadTonDauKy1(Val(Microsoft.VisualBasic.Left(dThang.Text, 2)), Val(Microsoft.VisualBasic.Right(dThang.Text, 4)))
        XoaTextCT1()
        cmdXem.Focus()

        frmFlash.Close()

        them = False
        xoa = False
        sua = False
    End Sub

    ''' <summary>
    ''' Numbers data rows from 1 in the row indicator. Negative handles, such as group or new-item
    ''' rows, keep their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim idrow As Integer
        idrow = e.RowHandle
        If idrow >= 0 Then
            idrow = idrow + 1
            e.Info.DisplayText = idrow.ToString
        End If

    End Sub

    ''' <summary>
    ''' Deleting only zeroes the month's opening quantity and value and takes them out of the
    ''' closing balance. It does not run the empty-row delete that a save runs. The log's after
    ''' value is an empty string.
    ''' </summary>
    Private Sub cmdXoa_Click(sender As Object, e As EventArgs) Handles cmdXoa.Click
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu để xóa")
            Exit Sub
        End If

        If MsgBoxResult.Yes = MsgBox("Bạn có muốn xóa tồn đầu tháng " & dThang.Text & " không?", vbYesNo) Then
            Dim myds As New ClsDuLieu
            Dim sql As String
            strcapnhatcu = LayTonCu1(Val(Microsoft.VisualBasic.Left(dThang.Text, 2)), Val(Microsoft.VisualBasic.Right(dThang.Text, 4)))
            strcapnhatmoi = ""

            'xóa db tồn đầu kỳ
            sql = "update tbl_tonkhohd set toncuoi=toncuoi-tondau,tientoncuoi=tientoncuoi-(tondau*giatondau),tondau=0,tientondau=0 where thang=" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4))
            myds.ExeCuteNonquery(sql)

            ' The reload happens before the log insert, so the grid is already empty of this
            ' month's opening rows when the log is written.
            LoadTonDauKy1(Val(Microsoft.VisualBasic.Left(dThang.Text, 2)), Val(Microsoft.VisualBasic.Right(dThang.Text, 4)))


            sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & taikhoan & "',N'Xoá tồn đầu kỳ hoá đơn',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            myds.ExeCuteNonquery(sql)

            MsgBox("Xóa thành công")

            ' The entry panel and row buttons stay disabled until cmdXem_Click re-enables them.
            MoTextCT1(False)
            XoaTextCT1()
            MoButtonCT1(False, False, False)

            them = False
            xoa = False
            sua = False

            cmdXem.Focus()

        End If

    End Sub

#Region "Allway"

    ''' <summary>
    ''' Remembers the code on entry for comparison in Leave, and resets cochon, which Leave requires
    ''' to be False before it looks anything up.
    ''' </summary>
    Private Sub txtMaMH1_Enter(sender As Object, e As EventArgs) Handles txtMaMH1.Enter
        mamhcu1 = txtMaMH1.Text
        cochon = False
        ToolTip.Show("Nhấn phím Enter để chọn mặt hàng", txtMaMH1)
    End Sub
    ''' <summary>
    ''' Enter on an empty code opens frmMatHang as a dialog, with bienchon set to "tondaukyhd".
    ''' Focus moves to the quantity box whether or not the dialog opened.
    ''' </summary>
    Private Sub txtMaMH1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMaMH1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtMaMH1.Text = "" Then
                ToolTip.RemoveAll()
                bienchon = "tondaukyhd"
                Dim frm As New frmMatHang
                frm.StartPosition = FormStartPosition.CenterScreen
                frm.ShowDialog()
                frm.Dispose()
            End If
            txtSL1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A typed code is looked up in tbl_mathang only when it differs from the code on entry and
    ''' cochon is False. A found item fills name, unit (dvt) and price (giamuavao); the price
    ''' assignment fires txtDonGia1_TextChanged, so the total is recomputed. An unknown code is
    ''' cleared, which through TextChanged empties the other boxes, and focus is sent back.
    ''' </summary>
    Private Sub txtMaMH1_Leave(sender As Object, e As EventArgs) Handles txtMaMH1.Leave
        ToolTip.RemoveAll()
        If txtMaMH1.Text <> "" Then
            If txtMaMH1.Text <> mamhcu1 Then
                If cochon = False Then
                    Dim myds As New ClsDuLieu
                    Dim dt As SqlClient.SqlDataReader
                    Dim sql As String
                    sql = "SELECT mh.mamh, mh.tenmh, mh.dvt, mh.giamuavao FROM dbo.tbl_mathang AS mh WHERE mh.mamh = N'" & Replace(txtMaMH1.Text, "'", "''") & "'"
                    dt = myds.ExeCuteReader(sql)
                    If dt.Read = True Then
                        txtMaMH1.Text = dt.GetString(0)
                        txtTenMH1.Text = dt.GetString(1)
                        txtDVT1.Text = dt.GetValue(2)
                        txtDonGia1.EditValue = dt.GetValue(3)
                        dt.Close()
                    Else
                        dt.Close()
                        MsgBox("Không tìm thấy mặt hàng có mã số: " & txtMaMH1.Text)
                        txtMaMH1.Text = ""
                        txtMaMH1.Focus()

                    End If

                End If
            Else
                ' When the code is unchanged but the name box is empty, the same lookup runs, but
                ' the unit is read from dvtle instead of dvt.
                If txtTenMH1.Text = "" Then
                    If cochon = False Then
                        Dim myds As New ClsDuLieu
                        Dim dt As SqlClient.SqlDataReader
                        Dim sql As String
                        sql = "SELECT mh.mamh, mh.tenmh, mh.dvtle, mh.giamuavao FROM dbo.tbl_mathang AS mh WHERE mh.mamh = N'" & Replace(txtMaMH1.Text, "'", "''") & "'"
                        dt = myds.ExeCuteReader(sql)
                        If dt.Read = True Then
                            txtMaMH1.Text = dt.GetString(0)
                            txtTenMH1.Text = dt.GetString(1)
                            txtDVT1.Text = dt.GetValue(2)
                            txtDonGia1.EditValue = dt.GetValue(3)
                            dt.Close()
                        Else
                            dt.Close()
                            MsgBox("Không tìm thấy mặt hàng có mã số: " & txtMaMH1.Text)
                            txtMaMH1.Text = ""
                            txtMaMH1.Focus()

                        End If

                    End If
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Emptying the code clears the whole panel, including the total. cmdAdd1_Click and
    ''' cmdDelete1_Click reset the panel this way after each row.
    ''' </summary>
    Private Sub txtMaMH1_TextChanged(sender As Object, e As EventArgs) Handles txtMaMH1.TextChanged
        If txtMaMH1.Text = "" Then
            txtTenMH1.Text = ""
            txtDVT1.Text = ""
            txtDonGia1.Text = ""
            txtSL1.Text = ""
            txtTT1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Works the price back from the total: a total of 100 and a quantity of 4 give a price of 25.
    ''' Setting the price fires txtDonGia1_TextChanged, which writes quantity × price back into the
    ''' total. A quantity of zero or less forces the price to 0.
    ''' </summary>
    Private Sub txtTT1_LostFocus(sender As Object, e As EventArgs) Handles txtTT1.LostFocus
        If Val(txtSL1.EditValue) > 0 Then
            txtDonGia1.EditValue = Val(txtTT1.EditValue) / Val(txtSL1.EditValue)
        Else
            txtDonGia1.EditValue = 0
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to add, or to the Lưu/Xóa button when add is disabled. Left at caret position 0
    ''' steps back to the price box.
    ''' </summary>
    Private Sub txtTT1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTT1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmdAdd1.Enabled = True Then
                cmdAdd1.Focus()
            ElseIf cmdDelete1.Enabled = True Then
                cmdDelete1.Focus()
            End If
        Else
            If e.KeyCode = Keys.Left And txtTT1.SelectionStart <= 0 Then
                txtDonGia1.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter here acts at once. It adds the row, or it calls cmdDelete1_Click, which saves the row
    ''' in edit mode and deletes the selected row when the caption is Xóa.
    ''' </summary>
    Private Sub txtDonGia1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDonGia1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmdAdd1.Enabled = True Then
                cmdAdd1_Click(sender, e)
            ElseIf cmdDelete1.Enabled = True Then
                cmdDelete1_Click(sender, e)
            End If
        Else
            If e.KeyCode = Keys.Left And txtDonGia1.SelectionStart <= 0 Then
                txtSL1.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Val of an empty or non-numeric value is 0, so the total is 0 until both boxes hold numbers.
    ''' Quantity 3 and price 12.5 give 37.5.
    ''' </summary>
    Private Sub txtDonGia1_TextChanged(sender As Object, e As EventArgs) Handles txtDonGia1.TextChanged
        txtTT1.EditValue = Val(txtSL1.EditValue) * Val(txtDonGia1.EditValue)
    End Sub

    Private Sub txtSL1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSL1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDonGia1.Focus()
        Else
            If e.KeyCode = Keys.Left And txtSL1.SelectionStart <= 0 Then
                txtMaMH1.Select()
            End If
        End If
    End Sub
    Private Sub txtSL1_TextChanged(sender As Object, e As EventArgs) Handles txtSL1.TextChanged
        txtTT1.EditValue = Val(txtSL1.EditValue) * Val(txtDonGia1.EditValue)
    End Sub

#End Region

    ''' <summary>
    ''' Adds to the grid only; the database changes at the next save. Price and quantity must be
    ''' greater than zero. The total is taken from txtTT1 as shown, not recomputed here.
    ''' </summary>
    Private Sub cmdAdd1_Click(sender As Object, e As EventArgs) Handles cmdAdd1.Click
        If txtMaMH1.Text = "" Then
            MsgBox("Chưa có mặt hàng cần thêm")
            txtMaMH1.Focus()
            Exit Sub
        End If
        If txtDVT1.Text = "" Then
            MsgBox("Chưa có đơn vị tính")
            txtDVT1.Focus()
            Exit Sub
        End If

        If Val(txtDonGia1.EditValue) <= 0 Then
            MsgBox("Đơn giá không hợp lệ")
            txtDonGia1.Focus()
            Exit Sub
        End If

        If Val(txtSL1.EditValue) <= 0 Then
            MsgBox("Số lượng không hợp lệ")
            txtSL1.Focus()
            Exit Sub
        End If

        Dim iRow As Integer
        ' The filter is cleared first, so DataRowCount counts every data row and
        ' GetRowHandle(DataRowCount) is the handle of the row just added by AddNewRow.
        GridView1.ClearColumnsFilter()
        GridView1.AddNewRow()
        iRow = GridView1.GetRowHandle(GridView1.DataRowCount)
        ' Gán dữ liệu vào
        GridView1.SetRowCellValue(iRow, GridView1.Columns.Item(0), txtMaMH1.Text)
        GridView1.SetRowCellValue(iRow, GridView1.Columns.Item(1), txtTenMH1.Text)
        GridView1.SetRowCellValue(iRow, GridView1.Columns.Item(2), txtDVT1.Text)
        GridView1.SetRowCellValue(iRow, GridView1.Columns.Item(3), Val(txtSL1.EditValue))
        GridView1.SetRowCellValue(iRow, GridView1.Columns.Item(4), Val(txtDonGia1.EditValue))
        GridView1.SetRowCellValue(iRow, GridView1.Columns.Item(5), Val(txtTT1.EditValue))
        ' Cập nhật gridview
        GridView1.BestFitColumns()
        ' UpdateCurrentRow commits the new row into dt_table, and UpdateSummary refreshes the
        ' footer sums.
        GridView1.UpdateCurrentRow()

        GridView1.UpdateSummary()
        them = True
        txtMaMH1.Text = ""
        txtMaMH1.Focus()

    End Sub

    ''' <summary>
    ''' The button's caption is the mode: "Lưu", set by cmdUpdate1_Click, writes the panel back into
    ''' row indextct1; any other caption deletes that row. Changing either caption text changes
    ''' which branch runs.
    ''' </summary>
    Private Sub cmdDelete1_Click(sender As Object, e As EventArgs) Handles cmdDelete1.Click
        If cmdDelete1.Text = "Lưu" Then
            If txtMaMH1.Text = "" Then
                MsgBox("Chưa có mặt hàng cần lưu")
                txtMaMH1.Focus()
                Exit Sub
            End If
            If txtDVT1.Text = "" Then
                MsgBox("Chưa chọn đơn vị tính")
                txtDVT1.Focus()
                Exit Sub
            End If

            If Val(txtDonGia1.EditValue) <= 0 Then
                MsgBox("Đơn giá không hợp lệ")
                txtDonGia1.Focus()
                Exit Sub
            End If

            If Val(txtSL1.EditValue) <= 0 Then
                MsgBox("Số lượng không hợp lệ")
                txtSL1.Focus()
                Exit Sub
            End If

            GridView1.SetRowCellValue(indextct1, GridView1.Columns.Item(0), txtMaMH1.Text)
            GridView1.SetRowCellValue(indextct1, GridView1.Columns.Item(1), txtTenMH1.Text)
            GridView1.SetRowCellValue(indextct1, GridView1.Columns.Item(2), txtDVT1.Text)
            GridView1.SetRowCellValue(indextct1, GridView1.Columns.Item(3), Val(txtSL1.EditValue))
            GridView1.SetRowCellValue(indextct1, GridView1.Columns.Item(4), Val(txtDonGia1.EditValue))
            GridView1.SetRowCellValue(indextct1, GridView1.Columns.Item(5), Val(txtTT1.EditValue))

            GridView1.UpdateCurrentRow()

            GridView1.UpdateSummary()

            cmdAdd1.Enabled = True
            cmdDelete1.Enabled = False
            cmdUpdate1.Enabled = False
            ' Restoring the captions ends edit mode, so RowClick can load rows and enable Sửa/Xóa
            ' again.
            cmdDelete1.Text = "Xóa"
            cmdUpdate1.Text = "Sửa"
            suact1 = False
            sua = True
            txtMaMH1.Text = ""
            txtMaMH1.Focus()

        Else
            If indextct1 < 0 Then
                MsgBox("Chưa chọn mặt hàng để xóa")
                Exit Sub
            End If
            ' The row is deleted from the grid and its DataTable only. It disappears from the
            ' database when the next save zeroes the month and rewrites the remaining rows.
            GridView1.DeleteRow(indextct1)
            GridView1.UpdateCurrentRow()
            GridView1.UpdateSummary()
            cmdDelete1.Enabled = False
            cmdUpdate1.Enabled = False

            txtMaMH1.Text = ""
            xoa = True
            txtMaMH1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A row loads into the panel only outside edit mode (caption Xóa) and while save is enabled.
    ''' The price and quantity assignments trigger a total recompute, then the stored total
    ''' overwrites it.
    ''' </summary>
    Private Sub GridView1_RowClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 And cmdDelete1.Text = "Xóa" And cmdLuu.Enabled = True Then
            indextct1 = GridView1.FocusedRowHandle
            txtMaMH1.Text = CType(GridView1.GetRowCellValue(indextct1, "Mã MH"), String)
            mamhs1 = txtMaMH1.Text
            txtTenMH1.Text = CType(GridView1.GetRowCellValue(indextct1, "Tên mặt hàng"), String)
            txtDVT1.Text = CType(GridView1.GetRowCellValue(indextct1, "ĐVT"), String)
            txtDonGia1.EditValue = GridView1.GetRowCellValue(indextct1, "Giá tồn đầu")
            txtSL1.EditValue = GridView1.GetRowCellValue(indextct1, "Tồn đầu")
            txtTT1.EditValue = GridView1.GetRowCellValue(indextct1, "Thành tiền")
            If suact1 = False Then
                cmdUpdate1.Enabled = True
                cmdDelete1.Enabled = True
            End If


        End If
    End Sub

    ''' <summary>
    ''' Toggles edit mode. Sửa switches the captions to Lưu/Hủy, blocks adding and opens the fields.
    ''' Hủy restores the captions and clears the panel, leaving the grid row unchanged.
    ''' </summary>
    Private Sub cmdUpdate1_Click(sender As Object, e As EventArgs) Handles cmdUpdate1.Click
        If indextct1 < 0 Then
            MsgBox("Chưa chọn mặt hàng cần sửa")
            Exit Sub
        End If
        If cmdUpdate1.Text = "Sửa" Then
            cmdDelete1.Text = "Lưu"
            cmdUpdate1.Text = "Hủy"
            cmdAdd1.Enabled = False
            MoTextCT1(True)
            txtSL1.Focus()
            suact1 = True

        Else
            cmdDelete1.Text = "Xóa"
            cmdUpdate1.Text = "Sửa"
            cmdAdd1.Enabled = True
            XoaTextCT1()
            suact1 = False
            txtMaMH1.Focus()
        End If
    End Sub

    Private Sub cmdDong_Click(sender As Object, e As EventArgs) Handles cmdDong.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The report rows come from vNhapXuatTonhd for the month, with [Tồn đầu] &gt; 0 and ordered by
    ''' name. Unsaved grid edits are therefore not printed, while the amount in words uses the
    ''' grid's column 5 sum rounded to whole units.
    ''' </summary>
    Public Sub cmdIn_Click(sender As Object, e As EventArgs) Handles cmdIn.Click
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim rp As New rpTonDauKyHD

        ' The price cell shows ts_sole decimal places: ts_sole 2 gives the format "{0:n2}".
        rp.txtDonGia.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Giá nhập", "{0:n" & ts_sole & "}")})
        rp.lblBangChu.Text = "Số tiền bằng chữ: " & DoiDonVi.vndABC(Math.Round(GridView1.Columns(5).SummaryItem.SummaryValue, 0))

        Dim connectionParameters As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
        Dim sqlDataSource1 As New DevExpress.DataAccess.Sql.SqlDataSource(connectionParameters)
        Dim sql As New DevExpress.DataAccess.Sql.CustomSqlQuery

        sql.Name = "CustomSqlQuery"
        sql.Sql = "SELECT * FROM vNhapXuatTonhd where [Tồn đầu]>0 and [Tháng]=" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " and [Năm]=" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4)) & " order by [Tên hàng]"

        sqlDataSource1.Queries.Add(sql)


        rp.lblTuaDe.Text = "BÁO CÁO TỒN ĐẦU KỲ KHO HOÁ ĐƠN"
        rp.DataSource = sqlDataSource1
        rp.DataMember = "CustomSqlQuery"

        rp.lblGiaiDoan.Text = "Tháng " & dThang.Text

        Dim ngayIn As Date = Now
        rp.lblNgay.Text = "Ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year
        rp.lblDonVi.Text = ts_tendonvi
        rp.lblDiaChi.Text = ts_diachidonvi
        rp.lblDienThoai.Text = ts_dienthoaidv

        rp.CreateDocument()
        Dim frm As New frmIn
        frm.Text = "In tồn đầu kỳ kho hoá đơn"
        frm.DocumentViewer1.DocumentSource = rp

        frm.cmdCauHinh.Enabled = False
        frm.MdiParent = frmMain
        frm.Show()
        frm.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Enter in the month box does the same as the Xem button.
    ''' </summary>
    Private Sub dThang_KeyDown(sender As Object, e As KeyEventArgs) Handles dThang.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Opens Import.xlsx from the program folder in Excel, selects its second sheet and makes Excel
    ''' visible for the user. The thread culture is set to en-US around these late-bound calls and
    ''' restored afterwards. The workbook is left open, with no COM release.
    ''' </summary>
    Private Sub mnMauChuan_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnMauchuan.ItemClick
        nhanflash = "Đang xuất dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim oldCI As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

        Dim xlApp As Object
        Dim xlWorkBook, xlNewSheet As Object

        xlApp = CreateObject("Excel.Application")
        xlWorkBook = xlApp.Workbooks.Open(Application.StartupPath & "\Import.xlsx")
        xlNewSheet = xlWorkBook.Worksheets(2)
        xlNewSheet.select()
        frmFlash.Close()
        Application.DoEvents()
        xlNewSheet.application.visible = True
        System.Threading.Thread.CurrentThread.CurrentCulture = oldCI
    End Sub


    ''' <summary>
    ''' Drops the COM reference so the Excel process can end. Failures are only printed, so cleanup
    ''' can go on with the remaining objects. The import loop releases each row and cell without
    ''' the garbage collection, which would otherwise run for every cell.
    ''' </summary>
    Public Sub releaseObject(ByVal obj As Object, Optional ByVal thuGomRac As Boolean = True)
        Try
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            Debug.Print(ex.ToString())
            obj = Nothing
        Finally
            ' The Finally block runs on both paths, so the collection happens whether or not the
            ' release threw.
            If thuGomRac Then GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the sheet named "Ton_dau_HD" in a hidden Excel instance and appends one grid row per
    ''' sheet row. Row 1 is skipped as a header. Rows go only into the grid; saving writes them to
    ''' the database.
    ''' </summary>
    Private Sub DocExcel(ByVal path As String)
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim xlApp As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim xlWorkBooks As Microsoft.Office.Interop.Excel.Workbooks = Nothing
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Dim xlWorkSheets As Microsoft.Office.Interop.Excel.Sheets = Nothing

        Dim xlRange As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlCellValues As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlCellValuesRow As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlCellValue As Microsoft.Office.Interop.Excel.Range = Nothing

        xlApp = New Microsoft.Office.Interop.Excel.Application
        Dim xlData As New List(Of List(Of Object))
        Try
            xlApp.DisplayAlerts = False
            xlWorkBooks = xlApp.Workbooks
            xlWorkBook = xlWorkBooks.Open(path)
            xlApp.Visible = False
            xlWorkSheets = xlWorkBook.Sheets
            xlWorkSheet = xlWorkSheets("Ton_dau_HD")
            'Đọc từng dòng
            xlRange = xlWorkSheet.UsedRange
            ' CurrentRegion extends from the used range to the surrounding block of filled cells,
            ' and its row count sets how many rows are read.
            xlCellValues = xlRange.CurrentRegion
            For rIndex As Integer = 2 To xlCellValues.Rows.Count
                ' The previous row's COM object is released, without a collection, before the next
                ' one is taken.
                If xlCellValuesRow IsNot Nothing Then releaseObject(xlCellValuesRow, False)
                xlCellValuesRow = xlCellValues.Rows(rIndex)

                'Đọc dữ liệu từng ô
                Dim cellvalues = New List(Of Object)
                Dim indexrow As Integer
                GridView1.AddNewRow()
                them = True
                For cIndex As Integer = 1 To xlCellValuesRow.Cells.Count
                    If xlCellValue IsNot Nothing Then releaseObject(xlCellValue, False)
                    ' Sheet column c goes into grid column c - 1, so the sheet must follow the
                    ' grid order: code, name, unit, quantity, price, total.
                    xlCellValue = xlCellValues.Cells(rIndex, cIndex)
                    indexrow = GridView1.GetRowHandle(GridView1.DataRowCount)
                    ' Sheet columns 6 to 8 go through Val, with empty cells set to 0. The other
                    ' columns are copied as they are, with empty cells set to "".
                    If cIndex <> 6 And cIndex <> 7 And cIndex <> 8 Then
                        If (xlCellValue.Value = Nothing) Then
                            GridView1.SetRowCellValue(indexrow, GridView1.Columns.Item(cIndex - 1), "")
                        Else
                            GridView1.SetRowCellValue(indexrow, GridView1.Columns.Item(cIndex - 1), xlCellValue.Value)

                        End If


                    Else
                        If (xlCellValue.Value = Nothing) Then
                            GridView1.SetRowCellValue(indexrow, GridView1.Columns.Item(cIndex - 1), 0)
                        Else
                            GridView1.SetRowCellValue(indexrow, GridView1.Columns.Item(cIndex - 1), Val(xlCellValue.Value))

                        End If


                    End If

                Next

            Next

            ' Update gridview
            GridView1.BestFitColumns()
            GridView1.UpdateCurrentRow()
            GridView1.UpdateSummary()

            ' Cells and ranges are released first, then the workbook is closed and Excel quit,
            ' then the remaining objects are released.
            releaseObject(xlCellValue)
            releaseObject(xlCellValuesRow)
            releaseObject(xlCellValues)
            releaseObject(xlRange)
            xlWorkBook.Close()
            xlApp.Quit()
            releaseObject(xlWorkSheets)

            releaseObject(xlWorkSheet)
            releaseObject(xlWorkBook)
            releaseObject(xlWorkBooks)
            releaseObject(xlApp)
        Catch
            frmFlash.Close()
            Application.DoEvents()
            releaseObject(xlCellValue)
            releaseObject(xlCellValuesRow)
            releaseObject(xlCellValues)
            releaseObject(xlRange)
            If xlWorkBook IsNot Nothing Then xlWorkBook.Close()
            xlApp.Quit()
            releaseObject(xlWorkSheets)

            releaseObject(xlWorkSheet)
            releaseObject(xlWorkBook)
            releaseObject(xlWorkBooks)
            releaseObject(xlApp)
            MsgBox("Lỗi import!")
            Exit Sub
        End Try
        frmFlash.Close()
        Application.DoEvents()
        MsgBox("Import thành công")
    End Sub

    ''' <summary>
    ''' If the grid has rows, Yes empties it through LoadTonDauKy1(0, 0) before reading, and No
    ''' appends to it. The database changes only on a save, which zeroes the whole month and writes
    ''' every grid row.
    ''' </summary>
    Private Sub mnImportTD_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnImportTD.ItemClick
        OpenFileDialog1.Title = "Chọn file tồn đầu"
        OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls|Excel files (*.xlsx)|*.xlsx"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        If GridView1.RowCount > 0 Then
            If MsgBoxResult.Yes = MsgBox("Chọn Yes để thay thế dữ liệu đang có, chọn No để thêm vào cuối danh sách dữ liệu đang có", vbYesNo) Then
                LoadTonDauKy1(0, 0)
                DocExcel(OpenFileDialog1.FileName)
            Else
                DocExcel(OpenFileDialog1.FileName)
            End If
        Else
            DocExcel(OpenFileDialog1.FileName)
        End If
    End Sub
End Class
