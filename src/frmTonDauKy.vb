Imports DevExpress.Utils, DevExpress.Printing.Core, DevExpress.XtraEditors, System.Data.SqlClient, DevExpress.XtraPrinting, System.IO, DevExpress.XtraGrid.Views.Grid, System.Reflection, System.Threading, System.Globalization, Excel = Microsoft.Office.Interop.Excel, System.Runtime.InteropServices

Public Class frmTonDauKy
    ''' <summary>
    ''' The grid is bound to dt_view over dt_table, and all three objects are replaced on every
    ''' LoadTonDauKy call. Rows added, edited or deleted through GridView2 change only this
    ''' in-memory table. tbl_tonkho changes only when LuuTonDK or cmdLuu_Click runs.
    ''' </summary>
    Dim dt_table As New DataTable, dt_view As New DataView, dt_adapter As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Each flag is set after its kind of grid change: them after an add or an import, xoa after a
    ''' delete, sua after an edit. The form asks whether to save before closing or reloading if any
    ''' flag is True. All three are cleared after a save.
    ''' </summary>
    Dim them, xoa, sua As Boolean
    Dim indext, idsua As Integer
    ''' <summary>
    ''' True while the Sửa/Hủy edit mode started by cmdUpdate_Click is active. While it is set,
    ''' GridView2_RowClick still loads the clicked row but does not re-enable the update and delete
    ''' buttons.
    ''' </summary>
    Dim suact As Boolean
    ''' <summary>
    ''' indextct is the row handle that GridView2_RowClick last copied into the editors. The row
    ''' edit and row delete in cmdDelete_Click both act on it. It is set to -1 after a delete, so
    ''' the next delete or edit needs a fresh row click. mamhcu holds the item code as it was when
    ''' txtMaMH gained focus.
    ''' </summary>
    Dim indextct As Integer, mamhs As String, sls As Integer, mamhcu As String
    ''' <summary>
    ''' These hold the before and after text written as the last two values of the tbl_nhatky log
    ''' row by each save or delete.
    ''' </summary>
    Public strcapnhatcu As String, strcapnhatmoi As String
    ''' <summary>
    ''' Fonts are applied only when ts_fontName is non-empty. The colours and the left-to-right
    ''' layout below are applied every time. Each control's Left is derived from the previous
    ''' control's Left plus its Width, so resizing one control shifts every control after it in its
    ''' chain.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv2.Font = ts_myFont
            GridView2.Appearance.FocusedRow.Font = ts_myFont
            GridView2.Appearance.FocusedCell.Font = ts_myFont
            GridView2.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, System.Drawing.FontStyle.Bold)
            GridView2.Appearance.GroupFooter.Font = ts_myFont
            GridView2.Appearance.HeaderPanel.Font = ts_myFont
            GridView2.Appearance.HideSelectionRow.Font = ts_myFont
            GridView2.Appearance.OddRow.Font = ts_myFont
            GridView2.Appearance.Row.Font = ts_myFont
            GridView2.Appearance.SelectedRow.Font = ts_myFont

            lblThang.Font = ts_myFont
            lblmaso.Font = ts_myFont
            lbltenhang.Font = ts_myFont
            lbldvt.Font = ts_myFont
            lblSoLo.Font = ts_myFont
            lblHanDung.Font = ts_myFont
            lblDG.Font = ts_myFont
            lblSL.Font = ts_myFont
            lblTT.Font = ts_myFont

            dThang.Font = ts_myFont
            dThang.Properties.AppearanceDisabled.Font = ts_myFont
            dThang.Properties.AppearanceDropDown.Font = ts_myFont
            dThang.Properties.AppearanceFocused.Font = ts_myFont

            txtMaMH.Font = ts_myFont
            txtTenMH.Font = ts_myFont
            txtDVT.Font = ts_myFont
            txtSoLo.Font = ts_myFont
            dHanDung.Font = ts_myFont
            txtDonGia.Font = ts_myFont
            txtSL.Font = ts_myFont
            txtTT.Font = ts_myFont

            cmdXem.Font = ts_myFont
            cmdLuu.Font = ts_myFont
            cmdXoa.Font = ts_myFont
            cmdIn.Font = ts_myFont
            cmdDong.Font = ts_myFont
            cmdAdd.Font = ts_myFont
            cmdDelete.Font = ts_myFont
            cmdUpdate.Font = ts_myFont

            cmdImport.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont
        End If
        ' The focused-row and focused-editor colours are set whether or not a custom font is
        ' configured.
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid

        dThang.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMaMH.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSoLo.Properties.AppearanceFocused.BackColor = ts_colorText
        dHanDung.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDonGia.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSL.Properties.AppearanceFocused.BackColor = ts_colorText

        ' The top buttons chain cmdXem, cmdImport, cmdLuu, cmdXoa, cmdIn, cmdDong. For example, if
        ' cmdXem starts at 10 with width 80, cmdImport starts at 90.
        cmdImport.Left = cmdXem.Left + cmdXem.Width
        cmdLuu.Left = cmdImport.Left + cmdImport.Width
        cmdXoa.Left = cmdLuu.Left + cmdLuu.Width
        cmdIn.Left = cmdXoa.Left + cmdXoa.Width
        cmdDong.Left = cmdIn.Left + cmdIn.Width

        cmdImport.Height = cmdLuu.Height

        ' The entry row places quantity (txtSL) before price (txtDonGia) and then the amount
        ' (txtTT). This matches the Enter and Left-arrow navigation in the KeyDown handlers below.
        ' cmdAdd follows the last editor.
        txtTenMH.Left = txtMaMH.Left + txtMaMH.Width
        txtDVT.Left = txtTenMH.Left + txtTenMH.Width
        txtSoLo.Left = txtDVT.Left + txtDVT.Width
        dHanDung.Left = txtSoLo.Left + txtSoLo.Width
        txtSL.Left = dHanDung.Left + dHanDung.Width
        txtDonGia.Left = txtSL.Left + txtSL.Width
        txtTT.Left = txtDonGia.Left + txtDonGia.Width
        cmdAdd.Left = txtTT.Left + txtTT.Width


        ' The captions are aligned to the editors they label, so they must be positioned after the
        ' editors have been moved. lblThang and lbltenhang are not repositioned here.
        lblmaso.Left = txtMaMH.Left
        lbldvt.Left = txtDVT.Left
        lblSoLo.Left = txtSoLo.Left
        lblHanDung.Left = dHanDung.Left

        lblDG.Left = txtDonGia.Left
        lblSL.Left = txtSL.Left
        lblTT.Left = txtTT.Left


        ' cmdDelete and cmdUpdate continue the chain that the entry row ended with cmdAdd.
        cmdDelete.Left = cmdAdd.Left + cmdAdd.Width
        cmdUpdate.Left = cmdDelete.Left + cmdDelete.Width
    End Sub
    ''' <summary>
    ''' The item name and unit editors are never enabled here; only the item lookup fills them.
    ''' txtTT follows gt only when ts_tinhgiatheotongtien = 1 and is otherwise always disabled. In
    ''' that disabled case the amount comes solely from quantity times price.
    ''' </summary>
    Private Sub MoTextCT(ByVal gt As Boolean)
        txtMaMH.Enabled = gt
        txtSoLo.Enabled = gt
        dHanDung.Enabled = gt
        txtDonGia.Enabled = gt
        txtSL.Enabled = gt
        If ts_tinhgiatheotongtien = 1 Then txtTT.Enabled = gt Else txtTT.Enabled = False

    End Sub
    ''' <summary>
    ''' txtTT is not cleared directly. Blanking txtMaMH fires txtMaMH_TextChanged, which clears
    ''' txtTT along with the other editors.
    ''' </summary>
    Private Sub XoaTextCT()
        txtMaMH.Text = ""
        txtTenMH.Text = ""
        txtDVT.Text = ""
        txtSoLo.Text = ""
        dHanDung.Text = ""
        txtDonGia.Text = ""
        txtSL.Text = ""
    End Sub
    ''' <summary>
    ''' t, x and s map to the add, row-delete and row-update buttons, in that order.
    ''' </summary>
    Private Sub MoButtonCT(ByVal t As Boolean, ByVal x As Boolean, ByVal s As Boolean)
        cmdAdd.Enabled = t
        cmdDelete.Enabled = x
        cmdUpdate.Enabled = s
    End Sub
    ''' <summary>
    ''' Only rows for the given month and year with tondau &gt; 0 are loaded. Thành tiền is computed
    ''' in SQL as tondau * giatondau, not read from a stored amount. The code below addresses
    ''' columns by index 0 to 7, so those indexes depend on the SELECT keeping this exact column
    ''' order.
    ''' </summary>
    Private Sub LoadTonDauKy(ByVal thang As Integer, ByVal nam As Integer)
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        ' Called with 0 and 0 by the import's replace option, this gives the grid the same eight
        ' columns and normally an empty row set.
        Dim s As String = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt as [ĐVT],tk.solo as [Số lô], tk.handung as [Hạn dùng], tk.tondau AS [Tồn đầu], tk.giatondau AS [Giá tồn đầu], tk.tondau * tk.giatondau AS [Thành tiền] FROM dbo.tbl_mathang AS mh INNER JOIN dbo.tbl_tonkho AS tk ON tk.mamh = mh.mamh WHERE tk.thang = " & thang & " and tk.nam=" & nam & " and tk.tondau>0"
        dt_adapter = New SqlClient.SqlDataAdapter(s, connectstring)
        dt_table = New DataTable("tbl_tonkho")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view

        ' The loop assumes the SELECT produces exactly eight columns.
        For i = 0 To 7
            GridView2.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        ' Tồn đầu, Giá tồn đầu and Thành tiền (indexes 5, 6, 7) are shown as whole numbers with
        ' thousands separators. The stored values keep their decimals.
        GridView2.Columns(5).DisplayFormat.FormatString = "n0"
        GridView2.Columns(5).DisplayFormat.FormatType = FormatType.Custom
        GridView2.Columns(6).DisplayFormat.FormatString = "n0"
        GridView2.Columns(6).DisplayFormat.FormatType = FormatType.Custom
        GridView2.Columns(7).DisplayFormat.FormatString = "n0"
        GridView2.Columns(7).DisplayFormat.FormatType = FormatType.Custom

        ' Footer totals exist only for quantity (5) and amount (7). cmdIn_Click reads the column 7
        ' total to print the amount in words.
        GridView2.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"

        ' Deleting and printing are offered only when the loaded month has rows.
        If GridView2.RowCount > 0 Then
            cmdXoa.Enabled = True
            cmdIn.Enabled = True
        Else
            cmdXoa.Enabled = False
            cmdIn.Enabled = False
        End If

        GridView2.BestFitColumns()

        ' The flash form shown at the start is closed once the grid is bound and formatted.
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Answering No closes the form and discards unsaved grid changes. Closing is never cancelled
    ''' here.
    ''' </summary>
    Private Sub frmTonDauKy_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If (them = True) Or (xoa = True) Or (sua = True) Then
            If MsgBoxResult.Yes = MsgBox("Bạn muốn lưu bảng tồn đầu kỳ lại không", MsgBoxStyle.YesNo) Then
                LuuTonDK()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escape closes the form and therefore goes through the same save prompt in FormClosing.
    ''' </summary>
    Private Sub frmTonDauKy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The combo gets 36 "MM/yyyy" entries. If the current year is Y, they run from 01/(Y-1) to
    ''' 12/(Y+1). The current month is then preselected.
    ''' </summary>
    Private Sub LoadThang()
        dThang.Properties.Items.Clear()

        Dim i, j, nam As Integer
        Dim thangcu As String
        Dim homNay As Date = Now
        ' The month is zero-padded so the text matches a combo item and the fixed-width parsing
        ' elsewhere works. For example, month 3 of year Y gives "03/Y".
        If homNay.Month < 10 Then thangcu = "0" & homNay.Date.Month & "/" & homNay.Date.Year Else thangcu = homNay.Date.Month & "/" & homNay.Date.Year

        nam = homNay.Date.Year
        Dim max As Integer = nam + 1
        For j = nam - 1 To max
            For i = 1 To 12
                If i < 10 Then
                    dThang.Properties.Items.Add("0" & i & "/" & j)
                Else
                    dThang.Properties.Items.Add(i & "/" & j)
                End If
            Next i
        Next

        dThang.Text = thangcu
    End Sub

    ''' <summary>
    ''' SetFont runs first so the layout is set, and LoadThang must run before LoadTonDauKy because
    ''' the month and year are parsed from dThang.Text. Month is Val(Left(text, 2)) and year is
    ''' Val(Right(text, 4)). For "07/Y" that gives 7 and Y. An unpadded "7/Y" still gives 7, because
    ''' Val("7/") stops at the slash.
    ''' </summary>
    Private Sub frmTonDauKy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        LoadThang()
        LoadTonDauKy(Val(Strings.Left(dThang.Text, 2)), Val(Strings.Right(dThang.Text, 4)))

        MoTextCT(True)
        XoaTextCT()

        If GridView2.RowCount > 0 Then
            cmdXoa.Enabled = True
            cmdIn.Enabled = True
        Else
            cmdXoa.Enabled = False
            cmdIn.Enabled = False
        End If

        ' Focus starts on the item code so entry can begin straight away.
        txtMaMH.Select()

    End Sub

    ''' <summary>
    ''' The grid is reloaded for the month now in dThang. If there are unsaved changes, Yes saves
    ''' them and No discards them by clearing the flags.
    ''' </summary>
    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click

        If dThang.Text = "" Then
            MsgBox("Chưa chọn tháng")
            dThang.Focus()
            Exit Sub
        End If

        ' LuuTonDK reads the month from dThang.Text at the moment it runs. If the month was
        ' changed before pressing Xem, the grid rows are written under the newly selected month.
        If (them = True) Or (xoa = True) Or (sua = True) Then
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
        XoaTextCT()
        txtMaMH.Focus()
    End Sub


    ''' <summary>
    ''' The timestamp is built by hand as "MM/dd/yyyy HH:mm:ss" with zero padding on a 24-hour
    ''' clock. For example, day 3 of month 4 at 9:05:07 gives "04/03/&lt;year&gt; 09:05:07". The
    ''' text is the first value of each tbl_nhatky row.
    ''' </summary>
    Function ngaythaotac() As String
        Dim hientai As Date = Now
        Dim t, n, ngaygio As String
        If hientai.Day < 10 Then n = "0" & hientai.Day Else n = hientai.Day
        If hientai.Month < 10 Then t = "0" & hientai.Month Else t = hientai.Month
        ngaygio = t & "/" & n & "/" & hientai.Year
        If hientai.Hour < 10 Then
            ngaygio = ngaygio & " 0" & hientai.Hour
        Else
            ngaygio = ngaygio & " " & hientai.Hour
        End If

        If hientai.Minute < 10 Then
            ngaygio = ngaygio & ":0" & hientai.Minute
        Else
            ngaygio = ngaygio & ":" & hientai.Minute
        End If

        If hientai.Second < 10 Then
            ngaygio = ngaygio & ":0" & hientai.Second
        Else
            ngaygio = ngaygio & ":" & hientai.Second
        End If
        Return ngaygio
    End Function

    ''' <summary>
    ''' Saving is refused while a grid filter is active. The reset step below zeroes tondau for the
    ''' whole month, and the loop re-adds only the rows GridView2.RowCount exposes, so rows hidden
    ''' by a filter would lose their quantities.
    ''' </summary>
    Private Sub LuuTonDK()
        If GridView2.FilterPanelText <> "" Then
            MsgBox("Vui lòng xóa dữ liệu tìm kiếm trước khi lưu")
            Exit Sub
        End If
        nhanflash = "Đang thực hiện..."
        frmFlash.Show()
        Application.DoEvents()
        Dim dtv As New ClsDuLieu
        ' The before-snapshot is read from the database ahead of the reset, so the log shows the
        ' stored state prior to this save.
        strcapnhatcu = LayTonCu(Val(Strings.Left(dThang.Text, 2)), Val(Strings.Right(dThang.Text, 4)))
        strcapnhatmoi = "Tháng: " & dThang.Text & " ["
        Dim dvt, dongia, mamh As String, i As Integer, solo, handung As String, sl As Double, ps As Double, tt As Double
        Dim rows, rowcount As Integer
        ' For every row of the month, the current tondau is removed from toncuoi and tondau *
        ' giatondau from tientoncuoi, then tondau and tientondau are zeroed. For example, tondau
        ' 10, giatondau 5 and toncuoi 25 become tondau 0, toncuoi 15, with tientoncuoi lowered by
        ' 50.
        Dim s As String = "update tbl_tonkho set toncuoi=toncuoi-tondau,tientoncuoi=tientoncuoi-(tondau*giatondau),tondau=0,tientondau=0 where thang=" & Val(Strings.Left(dThang.Text, 2)) & " and nam=" & Val(Strings.Right(dThang.Text, 4))
        dtv.ExeCuteNonquery(s)
        ' Rows with every listed quantity at zero are then removed. This statement has no thang or
        ' nam condition, so it applies to all months.
        s = "delete tbl_tonkho where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0"
        dtv.ExeCuteNonquery(s)

        Dim reader As SqlDataReader
        ' Each grid row is merged into tbl_tonkho. Rows matching on mamh, dongia, solo, handung,
        ' month and year have their quantities and amounts added; otherwise a new row is inserted.
        ' Because the month was zeroed first, two grid rows sharing a key with quantities 4 and 6
        ' end as one stored row with tondau 10.
        For rows = 0 To GridView2.RowCount - 1
            mamh = GridView2.GetRowCellValue(rows, "Mã MH")
            dvt = GridView2.GetRowCellValue(rows, "ĐVT")
            solo = GridView2.GetRowCellValue(rows, "Số lô")
            handung = GridView2.GetRowCellValue(rows, "Hạn dùng")
            ' sl and ps are Doubles, while dongia is kept as a string. Each is concatenated into
            ' SQL with commas replaced by dots, so a culture that prints 12,5 still produces the
            ' literal 12.5.
            sl = GridView2.GetRowCellValue(rows, "Tồn đầu")
            dongia = GridView2.GetRowCellValue(rows, "Giá tồn đầu")
            ps = GridView2.GetRowCellValue(rows, "Thành tiền")

            strcapnhatmoi = strcapnhatmoi & " Mã MH: " & mamh & "; ĐVT: " & dvt & "; Số lô: " & solo & "; Hạn dùng: " & handung & "; SL: " & sl & "; Giá tồn đầu: " & dongia & "; Tiền tồn đầu: " & ps

            s = "select id from tbl_tonkho where mamh=N'" & Replace(mamh, "'", "''") & "' and dongia=" & Replace(dongia, ",", ".") & " and solo=N'" & Replace(solo, "'", "''") & "' and handung=N'" & Replace(handung, "'", "''") & "' and thang=" & Val(Strings.Left(dThang.Text, 2)) & " and nam=" & Val(Strings.Right(dThang.Text, 4))
            reader = dtv.ExeCuteReader(s)

            If reader.Read = True Then
                ' dongia and giatondau are overwritten with the grid price. The quantity and
                ' amount are added to both the tondau pair and the toncuoi pair, which keeps
                ' toncuoi consistent with the subtraction done in the reset.
                s = "update tbl_tonkho set dongia=" & Replace(dongia, ",", ".") & ", giatondau=" & Replace(dongia, ",", ".") & ", tondau=tondau+" & Replace(sl, ",", ".") & ",tientondau=tientondau+" & Replace(ps, ",", ".") & ",toncuoi=toncuoi+" & Replace(sl, ",", ".") & ", tientoncuoi=tientoncuoi+" & Replace(ps, ",", ".") & " where id=" & reader.GetValue(0)
                reader.Close()
                dtv.ExeCuteNonquery(s)
            Else
                reader.Close()
                ' The insert is positional with 19 values: month, year, mamh, dongia, solo,
                ' handung, then sl, dongia, ps, four zeros, sl, dongia, ps again, and three zeros.
                ' Any change to tbl_tonkho's column order or count must be mirrored here and in
                ' cmdLuu_Click.
                s = "insert into tbl_tonkho values(" & Val(Strings.Left(dThang.Text, 2)) & "," & Val(Strings.Right(dThang.Text, 4)) & ",N'" & Replace(mamh, "'", "''") & "'," & Replace(dongia, ",", ".") & ",N'" & Replace(solo, "'", "''") & "',N'" & Replace(handung, "'", "''") & "'," & Replace(sl, ",", ".") & "," & Replace(dongia, ",", ".") & "," & Replace(ps, ",", ".") & ",0,0,0,0," & Replace(sl, ",", ".") & "," & Replace(dongia, ",", ".") & "," & Replace(ps, ",", ".") & ",0,0,0)"
                dtv.ExeCuteNonquery(s)

            End If

        Next rows
        strcapnhatmoi = strcapnhatmoi & "]"
        ' The log row stores the timestamp, the taikhoan value, an action text, and the before and
        ' after snapshots. Single quotes are doubled so the snapshots stay inside their literals.
        s = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Cập nhật tồn kho hàng',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
        dtv.ExeCuteNonquery(s)

        ' The grid is reloaded from the database, so it shows merged rows and Thành tiền
        ' recomputed as tondau * giatondau.
        LoadTonDauKy(Val(Strings.Left(dThang.Text, 2)), Val(Strings.Right(dThang.Text, 4)))
        XoaTextCT()
        cmdXem.Focus()
        frmFlash.Close()
        them = False
        xoa = False
        sua = False
    End Sub
    ''' <summary>
    ''' The snapshot lists every tbl_tonkho row of the month, including rows with tondau 0, unlike
    ''' the grid query. GetString requires mamh, solo and handung to be non-null strings in each row
    ''' read.
    ''' </summary>
    Function LayTonCu(ByVal thang As Integer, ByVal nam As Integer) As String
        Dim dtv As New ClsDuLieu
        Dim strtoncu As String
        strtoncu = "Tháng: " & thang & "/" & nam & " ["
        Dim s As String = "select mamh, dongia, solo, handung,tondau,giatondau,tientondau from tbl_tonkho where thang=" & thang & " and nam=" & nam
        Dim reader As SqlDataReader
        reader = dtv.ExeCuteReader(s)
        While reader.Read
            strtoncu = strtoncu & "Mã MH: " & reader.GetString(0) & "; Đơn giá: " & reader.GetValue(1) & "; Số lô: " & reader.GetString(2) & "; Hạn dùng: " & reader.GetString(3) & "; Tồn đầu: " & reader.GetValue(4) & "; Giá tồn đầu: " & reader.GetValue(5) & "; Tiên tồn đầu: " & reader.GetValue(6)
        End While
        strtoncu = strtoncu & "]"
        reader.Close()
        Return strtoncu
    End Function


    ''' <summary>
    ''' This follows the same reset, merge and log sequence as LuuTonDK with two differences. It
    ''' clears the grid filters itself, after the reset and before the loop, so every row is
    ''' written. It also confirms success with a message. An empty grid is rejected, so emptying a
    ''' month's stored values goes through cmdXoa_Click instead.
    ''' </summary>
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        If GridView2.RowCount <= 0 Then
            MsgBox("Không có dữ liệu để lưu")
            Exit Sub
        End If

        nhanflash = "Đang thực hiện..."
        frmFlash.Show()
        Application.DoEvents()

        Dim dtv As New ClsDuLieu
        strcapnhatcu = LayTonCu(Val(Strings.Left(dThang.Text, 2)), Val(Strings.Right(dThang.Text, 4)))
        strcapnhatmoi = "Tháng: " & dThang.Text & " ["
        Dim dvt, dongia, mamh, solo, handung, s As String, i As Integer, sl As Double, ps As Double, tt As Double
        Dim rows, rowcount As Integer

        s = "update tbl_tonkho set toncuoi=toncuoi-tondau,tientoncuoi=tientoncuoi-(tondau*giatondau),tondau=0,tientondau=0 where thang=" & Val(Strings.Left(dThang.Text, 2)) & " and nam=" & Val(Strings.Right(dThang.Text, 4))
        dtv.ExeCuteNonquery(s)
        s = "delete tbl_tonkho where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0"
        dtv.ExeCuteNonquery(s)

        ' Clearing the filters before the loop makes GridView2.RowCount cover all rows, matching
        ' the month-wide reset just executed.
        GridView2.ClearColumnsFilter()

        Dim reader As SqlDataReader
        For rows = 0 To GridView2.RowCount - 1
            mamh = GridView2.GetRowCellValue(rows, "Mã MH")
            dvt = GridView2.GetRowCellValue(rows, "ĐVT")
            solo = GridView2.GetRowCellValue(rows, "Số lô")
            handung = GridView2.GetRowCellValue(rows, "Hạn dùng")
            sl = GridView2.GetRowCellValue(rows, "Tồn đầu")
            dongia = GridView2.GetRowCellValue(rows, "Giá tồn đầu")
            ps = GridView2.GetRowCellValue(rows, "Thành tiền")

            strcapnhatmoi = strcapnhatmoi & " Mã MH: " & mamh & "; ĐVT: " & dvt & "; Số lô: " & solo & "; Hạn dùng: " & handung & "; SL: " & sl & "; Giá tồn đầu: " & dongia & "; Tiền tồn đầu: " & ps

            s = "select id from tbl_tonkho where mamh=N'" & Replace(mamh, "'", "''") & "' and dongia=" & Replace(dongia, ",", ".") & " and solo=N'" & Replace(solo, "'", "''") & "' and handung=N'" & Replace(handung, "'", "''") & "' and thang=" & Val(Strings.Left(dThang.Text, 2)) & " and nam=" & Val(Strings.Right(dThang.Text, 4))
            reader = dtv.ExeCuteReader(s)

            If reader.Read = True Then
                ' The same key-match update as in LuuTonDK, and the merge rules stated there apply
                ' here too.
                s = "update tbl_tonkho set dongia=" & Replace(dongia, ",", ".") & ", giatondau=" & Replace(dongia, ",", ".") & ", tondau=tondau+" & Replace(sl, ",", ".") & ",tientondau=tientondau+" & Replace(ps, ",", ".") & ",toncuoi=toncuoi+" & Replace(sl, ",", ".") & ", tientoncuoi=tientoncuoi+" & Replace(ps, ",", ".") & " where id=" & reader.GetValue(0)
                reader.Close()
                dtv.ExeCuteNonquery(s)

            Else
                reader.Close()
                ' The same 19-value positional insert as in LuuTonDK, so any column-order change
                ' must be made in both places.
                s = "insert into tbl_tonkho values(" & Val(Strings.Left(dThang.Text, 2)) & "," & Val(Strings.Right(dThang.Text, 4)) & ",N'" & Replace(mamh, "'", "''") & "'," & Replace(dongia, ",", ".") & ",N'" & Replace(solo, "'", "''") & "',N'" & Replace(handung, "'", "''") & "'," & Replace(sl, ",", ".") & "," & Replace(dongia, ",", ".") & "," & Replace(ps, ",", ".") & ",0,0,0,0," & Replace(sl, ",", ".") & "," & Replace(dongia, ",", ".") & "," & Replace(ps, ",", ".") & ",0,0,0)"
                dtv.ExeCuteNonquery(s)
            End If

        Next rows

        strcapnhatmoi = strcapnhatmoi & "]"
        s = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Cập nhật tồn kho hàng',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
        dtv.ExeCuteNonquery(s)

        ' Like LuuTonDK, the grid is reloaded after logging and the change flags are cleared.
        LoadTonDauKy(Val(Strings.Left(dThang.Text, 2)), Val(Strings.Right(dThang.Text, 4)))
        XoaTextCT()
        cmdXem.Focus()
        frmFlash.Close()
        them = False
        xoa = False
        sua = False
        MsgBox("Lưu thành công")
    End Sub


    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim rowhandle As Integer

        ' Show the row number in the row indicator.
        rowhandle = e.RowHandle
        ' Negative handles, such as the new-item row or group rows, keep their default indicator
        ' text. Data row handle 0 is shown as 1.
        If rowhandle >= 0 Then
            rowhandle += 1
            e.Info.DisplayText = rowhandle.ToString()
        End If
    End Sub

    ''' <summary>
    ''' This works directly on the database with the same month reset used by the saves. It neither
    ''' reads the grid rows nor runs the all-zero cleanup delete. Afterwards the editors and entry
    ''' buttons are disabled until Xem reloads.
    ''' </summary>
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        If GridView2.RowCount <= 0 Then
            MsgBox("Không có dữ liệu để xóa")
            Exit Sub
        End If

        If MsgBoxResult.Yes = MsgBox("Bạn có muốn xóa tồn đầu tháng " & dThang.Text & " không?", MsgBoxStyle.YesNo) Then
            Dim dtv As New ClsDuLieu
            strcapnhatcu = LayTonCu(Val(Strings.Left(dThang.Text, 2)), Val(Strings.Right(dThang.Text, 4)))
            strcapnhatmoi = ""
            Dim s As String = "update tbl_tonkho set toncuoi=toncuoi-tondau,tientoncuoi=tientoncuoi-(tondau*giatondau),tondau=0,tientondau=0 where thang=" & Val(Strings.Left(dThang.Text, 2)) & " and nam=" & Val(Strings.Right(dThang.Text, 4))
            dtv.ExeCuteNonquery(s)
            ' The reload comes before the log insert. Since LoadTonDauKy keeps only tondau > 0,
            ' the grid is empty from here on, and the after-text logged is empty.
            LoadTonDauKy(Val(Strings.Left(dThang.Text, 2)), Val(Strings.Right(dThang.Text, 4)))
            s = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Xoá tồn đầu kỳ hàng hoá',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            dtv.ExeCuteNonquery(s)
            MsgBox("Xóa thành công")
            MoTextCT(False)
            XoaTextCT()
            MoButtonCT(False, False, False)
            cmdXem.Focus()
        End If
    End Sub


    ''' <summary>
    ''' The code at entry is remembered so txtMaMH_Leave can tell whether it changed. cochon is
    ''' reset to False on each entry, and Leave looks an item up only while cochon is False.
    ''' </summary>
    Private Sub txtMaMH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaMH.Enter
        mamhcu = txtMaMH.Text
        cochon = False
        ToolTip.Show("Nhấn phím Enter để chọn mặt hàng", Me.txtMaMH)
    End Sub

    ''' <summary>
    ''' Enter on an empty code opens frmMatHang modally with bienchon set to "tondauky". Enter with
    ''' a code typed only moves focus, and the lookup then runs in txtMaMH_Leave. Focus goes to the
    ''' first required field: lot if ts_bbnhapsolo = 1, else expiry if ts_bbnhaphandung = 1, else
    ''' quantity.
    ''' </summary>
    Private Sub txtMaMH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaMH.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtMaMH.Text = "" Then
                ToolTip.RemoveAll()
                bienchon = "tondauky"
                Dim mh As New frmMatHang
                mh.StartPosition = FormStartPosition.CenterScreen
                mh.ShowDialog()
                mh.Dispose()
            End If
            If ts_bbnhapsolo = 1 Then
                txtSoLo.Focus()
            ElseIf ts_bbnhaphandung = 1 Then
                dHanDung.Focus()
            Else
                txtSL.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A lookup runs when the code differs from its value on entry, or when it is unchanged but the
    ''' name is still blank. A match fills the name, the dvtle unit and the giamuavao price. No
    ''' match shows a message, blanks the code (which clears every dependent editor) and returns
    ''' focus.
    ''' </summary>
    Private Sub txtMaMH_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaMH.Leave
        ToolTip.RemoveAll()
        If txtMaMH.Text <> "" Then
            If txtMaMH.Text <> mamhcu Then
                If cochon = False Then
                    Dim dtv As New ClsDuLieu
                    Dim reader As SqlDataReader
                    Dim s As String = "SELECT mh.mamh, mh.tenmh, mh.dvtle, mh.giamuavao FROM dbo.tbl_mathang AS mh WHERE mh.mamh = N'" & Replace(txtMaMH.Text, "'", "''") & "'"
                    reader = dtv.ExeCuteReader(s)
                    If reader.Read = True Then
                        txtMaMH.Text = reader.GetString(0)
                        txtTenMH.Text = reader.GetString(1)
                        txtDVT.Text = reader.GetValue(2)
                        txtDonGia.EditValue = reader.GetValue(3)
                        reader.Close()
                    Else
                        reader.Close()
                        MsgBox("Không tìm thấy mặt hàng có mã số: " & txtMaMH.Text)
                        txtMaMH.Text = ""
                        txtMaMH.Focus()
                    End If
                End If
            ElseIf txtTenMH.Text = "" Then
                If cochon = False Then
                    Dim dtv As New ClsDuLieu
                    Dim reader As SqlDataReader
                    Dim s As String = "SELECT mh.mamh, mh.tenmh, mh.dvtle, mh.giamuavao FROM dbo.tbl_mathang AS mh WHERE mh.mamh = N'" & Replace(txtMaMH.Text, "'", "''") & "'"
                    reader = dtv.ExeCuteReader(s)
                    If reader.Read = True Then
                        txtMaMH.Text = reader.GetString(0)
                        txtTenMH.Text = reader.GetString(1)
                        txtDVT.Text = reader.GetValue(2)
                        txtDonGia.EditValue = reader.GetValue(3)
                        reader.Close()
                    Else
                        reader.Close()
                        MsgBox("Không tìm thấy mặt hàng có mã số: " & txtMaMH.Text)
                        txtMaMH.Text = ""
                        txtMaMH.Focus()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Blanking the code clears every dependent editor, txtTT included. XoaTextCT and cmdAdd_Click
    ''' rely on this to reset the amount.
    ''' </summary>
    Private Sub txtMaMH_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaMH.TextChanged
        If txtMaMH.Text = "" Then
            txtTenMH.Text = ""
            txtDVT.Text = ""
            txtSoLo.Text = ""
            dHanDung.Text = ""
            txtDonGia.Text = ""
            txtSL.Text = ""
            txtTT.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter skips the expiry field unless it is required. Left arrow with the caret at position 0
    ''' moves back to the item code.
    ''' </summary>
    Private Sub txtSoLo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoLo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If ts_bbnhaphandung = 1 Then
                dHanDung.Focus()
            Else
                txtSL.Focus()
            End If
        ElseIf (e.KeyCode = Keys.Left) And (txtSoLo.SelectionStart <= 0) Then
            txtMaMH.Select()
        End If
    End Sub

    ''' <summary>
    ''' Enter always moves on to quantity. Left arrow at position 0 returns to the lot field only
    ''' when a lot is required, otherwise to the code.
    ''' </summary>
    Private Sub dHanDung_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dHanDung.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSL.Focus()
        ElseIf (e.KeyCode = Keys.Left) And (dHanDung.SelectionStart <= 0) Then
            If ts_bbnhapsolo = 1 Then
                txtSoLo.Focus()
            Else
                txtMaMH.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter in the price field acts on the row at once. It runs cmdAdd_Click when adding is
    ''' enabled. Otherwise it runs cmdDelete_Click, which saves the edited row in Lưu mode but
    ''' deletes row indextct in normal mode.
    ''' </summary>
    Private Sub txtDonGia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDonGia.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmdAdd.Enabled = True Then
                cmdAdd_Click(sender, e)
            ElseIf cmdDelete.Enabled = True Then
                cmdDelete_Click(sender, e)
            End If
        ElseIf (e.KeyCode = Keys.Left) And (txtDonGia.SelectionStart <= 0) Then
            txtSL.Select()
        End If
    End Sub

    Private Sub txtSL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSL.TextChanged
        ' The amount is quantity times price, so quantity 3 and price 12000 give 36000. Val treats
        ' a blank editor as 0.
        txtTT.EditValue = Val(txtSL.EditValue) * Val(txtDonGia.EditValue)
    End Sub

    Private Sub txtDonGia_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDonGia.TextChanged
        ' Recomputed on either input so the amount always reflects both current values.
        txtTT.EditValue = Val(txtSL.EditValue) * Val(txtDonGia.EditValue)
    End Sub


    ''' <summary>
    ''' When the amount is editable, leaving it derives the price as amount / quantity. For example,
    ''' 100 / 3 gives 33.333…. Setting the price then fires txtDonGia_TextChanged, which recomputes
    ''' the amount as quantity times that price. A quantity of 0 or less sets the price to 0.
    ''' </summary>
    Private Sub txtTT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTT.LostFocus
        If Val(txtSL.EditValue) > 0 Then
            txtDonGia.EditValue = Val(txtTT.EditValue) / Val(txtSL.EditValue)
        Else
            txtDonGia.EditValue = 0
        End If
    End Sub

    ''' <summary>
    ''' Enter here only focuses the add or save button rather than pressing it, unlike Enter in the
    ''' price field.
    ''' </summary>
    Private Sub txtTT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTT.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmdAdd.Enabled = True Then
                cmdAdd.Focus()
            ElseIf cmdDelete.Enabled = True Then
                cmdDelete.Focus()
            End If
        ElseIf (e.KeyCode = Keys.Left) And (txtTT.SelectionStart <= 0) Then
            txtDonGia.Select()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to price. Left arrow at position 0 goes back to expiry if required, else lot if
    ''' required, else the item code.
    ''' </summary>
    Private Sub txtSL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSL.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDonGia.Focus()
        ElseIf (e.KeyCode = Keys.Left) And (txtSL.SelectionStart <= 0) Then
            If ts_bbnhaphandung = 1 Then
                dHanDung.Focus()
            ElseIf ts_bbnhapsolo = 1 Then
                txtSoLo.Focus()
            Else
                txtMaMH.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The add is validated before writing. Code and unit must be present, lot and expiry are
    ''' required only when their settings are 1, and price and quantity must be positive. OrElse
    ''' keeps CDbl from running on empty text.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If txtMaMH.Text = "" Then
            MsgBox("Chưa có mặt hàng cần thêm")
            txtMaMH.Focus()
            Exit Sub
        End If
        If txtDVT.Text = "" Then
            MsgBox("Chưa có đơn vị tính")
            txtDVT.Focus()
            Exit Sub
        End If

        If ts_bbnhapsolo = 1 Then
            If txtSoLo.Text = "" Then
                MsgBox("Chưa có số lô hàng")
                txtSoLo.Focus()
                Exit Sub
            End If
        End If

        If ts_bbnhaphandung = 1 Then
            If dHanDung.Text = "" Then
                MsgBox("Chưa có hạn dùng")
                dHanDung.Focus()
                Exit Sub
            End If
        End If

        If txtDonGia.Text = "" OrElse CDbl(txtDonGia.Text) <= 0 Then
            MsgBox("Đơn giá không hợp lệ")
            txtDonGia.Focus()
            Exit Sub
        End If
        If txtSL.Text = "" OrElse CDbl(txtSL.Text) <= 0 Then
            MsgBox("Số lượng không hợp lệ")
            txtSL.Focus()
            Exit Sub
        End If

        ' Filters are cleared first so the appended row is visible and lands among the rows
        ' LuuTonDK and cmdLuu_Click iterate.
        GridView2.ClearColumnsFilter()

        GridView2.AddNewRow()

        Dim rowhandle As Integer = GridView2.GetRowHandle(GridView2.DataRowCount)
        ' Cells are written by column index 0 to 7, which must match the SELECT order in
        ' LoadTonDauKy.
        GridView2.SetRowCellValue(rowhandle, GridView2.Columns(0), txtMaMH.Text)
        GridView2.SetRowCellValue(rowhandle, GridView2.Columns(1), txtTenMH.Text)
        GridView2.SetRowCellValue(rowhandle, GridView2.Columns(2), txtDVT.Text)
        GridView2.SetRowCellValue(rowhandle, GridView2.Columns(3), txtSoLo.Text)
        GridView2.SetRowCellValue(rowhandle, GridView2.Columns(4), dHanDung.Text)

        ' The numeric cells get Val results so the footer sums work. Thành tiền is copied from
        ' txtTT rather than recomputed.
        GridView2.SetRowCellValue(rowhandle, GridView2.Columns(5), Val(txtSL.EditValue))
        GridView2.SetRowCellValue(rowhandle, GridView2.Columns(6), Val(txtDonGia.EditValue))
        GridView2.SetRowCellValue(rowhandle, GridView2.Columns(7), Val(txtTT.EditValue))

        GridView2.BestFitColumns()

        ' UpdateCurrentRow commits the new row into dt_view, and UpdateSummary refreshes the
        ' footer totals.
        GridView2.UpdateCurrentRow()
        GridView2.UpdateSummary()
        ' Blanking the code clears all entry editors through txtMaMH_TextChanged, ready for the
        ' next item.
        txtMaMH.Text = ""
        them = True
        txtMaMH.Focus()

    End Sub

    ''' <summary>
    ''' The button has two roles, chosen by its caption. "Lưu", set by cmdUpdate_Click, writes the
    ''' editors back into row indextct under the same rules as cmdAdd_Click and leaves edit mode.
    ''' Any other caption deletes row indextct from the grid.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If cmdDelete.Text = "Lưu" Then
            If txtMaMH.Text = "" Then
                MsgBox("Chưa có mặt hàng cần lưu")
                txtMaMH.Focus()
                Exit Sub
            End If
            If txtDVT.Text = "" Then
                MsgBox("Chưa chọn đơn vị tính")
                txtDVT.Focus()
                Exit Sub
            End If
            If ts_bbnhapsolo = 1 Then
                If txtSoLo.Text = "" Then
                    MsgBox("Chưa có số lô hàng")
                    txtSoLo.Focus()
                    Exit Sub
                End If
            End If

            If ts_bbnhaphandung = 1 Then
                If dHanDung.Text = "" Then
                    MsgBox("Chưa có hạn dùng")
                    dHanDung.Focus()
                    Exit Sub
                End If
            End If

            If txtDonGia.Text = "" OrElse CDbl(txtDonGia.Text) <= 0 Then
                MsgBox("Đơn giá không hợp lệ")
                txtDonGia.Focus()
                Exit Sub
            End If
            If txtSL.Text = "" OrElse CDbl(txtSL.Text) <= 0 Then
                MsgBox("Số lượng không hợp lệ")
                txtSL.Focus()
                Exit Sub
            End If


            GridView2.SetRowCellValue(indextct, GridView2.Columns(0), txtMaMH.Text)
            GridView2.SetRowCellValue(indextct, GridView2.Columns(1), txtTenMH.Text)
            GridView2.SetRowCellValue(indextct, GridView2.Columns(2), txtDVT.Text)
            GridView2.SetRowCellValue(indextct, GridView2.Columns(3), txtSoLo.Text)
            GridView2.SetRowCellValue(indextct, GridView2.Columns(4), dHanDung.Text)

            GridView2.SetRowCellValue(indextct, GridView2.Columns(5), Val(txtSL.EditValue))
            GridView2.SetRowCellValue(indextct, GridView2.Columns(6), Val(txtDonGia.EditValue))
            GridView2.SetRowCellValue(indextct, GridView2.Columns(7), Val(txtTT.EditValue))

            ' The grid's row commit and footer refresh follow, and then the buttons are returned
            ' to their normal captions and states.
            GridView2.UpdateCurrentRow()
            GridView2.UpdateSummary()
            cmdAdd.Enabled = True
            cmdDelete.Enabled = False
            cmdUpdate.Enabled = False
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
            suact = False
            sua = True
            txtMaMH.Text = ""
            txtMaMH.Focus()
        Else
            ' indextct is -1 after a previous delete, so another row must be clicked first.
            If indextct < 0 Then
                MsgBox("Chưa chọn mặt hàng để xóa")
                Exit Sub
            End If

            ' The row is removed only from the in-memory table. At save, the month-wide reset
            ' means its stored tondau is zeroed because it is no longer re-added.
            GridView2.DeleteRow(indextct)
            GridView2.UpdateCurrentRow()
            GridView2.UpdateSummary()
            cmdDelete.Enabled = False
            cmdUpdate.Enabled = False
            txtMaMH.Text = ""
            indextct = -1
            xoa = True
            txtMaMH.Focus()
        End If
    End Sub

    Private Sub GridView2_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView2.RowClick
        ' A row loads into the editors only outside edit mode (caption "Xóa") and while saving is
        ' enabled. This keeps a click during an edit from replacing the row being edited.
        If GridView2.FocusedRowHandle >= 0 And cmdDelete.Text = "Xóa" And cmdLuu.Enabled Then
            indextct = GridView2.FocusedRowHandle
            txtMaMH.Text = GridView2.GetRowCellValue(indextct, "Mã MH")
            mamhs = txtMaMH.Text
            txtTenMH.Text = GridView2.GetRowCellValue(indextct, "Tên mặt hàng")
            txtDVT.Text = GridView2.GetRowCellValue(indextct, "ĐVT")
            txtSoLo.Text = GridView2.GetRowCellValue(indextct, "Số lô")
            dHanDung.Text = GridView2.GetRowCellValue(indextct, "Hạn dùng")
            txtDonGia.EditValue = GridView2.GetRowCellValue(indextct, "Giá tồn đầu")
            txtSL.EditValue = GridView2.GetRowCellValue(indextct, "Tồn đầu")
            txtTT.EditValue = GridView2.GetRowCellValue(indextct, "Thành tiền")

            ' The update and delete buttons are re-enabled only when no edit is in progress.
            If suact = False Then
                cmdUpdate.Enabled = True
                cmdDelete.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' In "Sửa" mode the button starts an edit: the captions switch to Lưu/Hủy, adding is blocked
    ''' and focus goes to quantity. In "Hủy" mode it cancels by restoring the captions and clearing
    ''' the editors, and grid row indextct stays as it was.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        If indextct < 0 Then
            MsgBox("Chưa chọn mặt hàng cần sửa")
            Exit Sub
        End If

        If cmdUpdate.Text = "Sửa" Then
            cmdDelete.Text = "Lưu"
            cmdUpdate.Text = "Hủy"
            cmdAdd.Enabled = False
            MoTextCT(True)
            txtSL.Focus()

            suact = True
        Else
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
            cmdAdd.Enabled = True
            XoaTextCT()
            suact = False
            txtMaMH.Focus()
        End If
    End Sub

    Private Sub cmdDong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDong.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The report rows come from vNhapXuatTon in the database, not from the grid, so unsaved grid
    ''' changes do not appear in them. The amount in words, however, uses the current grid total of
    ''' column 7 rounded to 0 decimals.
    ''' </summary>
    Public Sub cmdIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIn.Click
        If GridView2.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim rpt As New rpTonDauKy
        ' The price cell's format uses ts_sole decimals. For example, ts_sole 2 gives "{0:n2}".
        rpt.txtDongia.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Giá nhập", "{0:n" & ts_sole & "}")})
        rpt.lblBangChu.Text = "Số tiền bằng chữ: " & DoiDonVi.vndABC(Math.Round(GridView2.Columns(7).SummaryItem.SummaryValue, 0))

        ' The report opens its own SQL Server-authenticated connection from servername,
        ' databasename, taikhoankn and matkhaukn.
        Dim MsSqlConnectionParameters As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
        Dim SqlDataSource1 As New DevExpress.DataAccess.Sql.SqlDataSource(MsSqlConnectionParameters)

        Dim query As New DevExpress.DataAccess.Sql.CustomSqlQuery
        query.Name = "CustomSqlQuery"
        ' The report rows match the grid's criteria: Tồn đầu > 0 for the parsed month and year,
        ' ordered by Tên hàng.
        query.Sql = "SELECT * FROM vNhapXuatTon where [Tồn đầu]>0 and [Tháng]=" & Val(Strings.Left(dThang.Text, 2)) & " and [Năm]=" & Val(Strings.Right(dThang.Text, 4)) & " order by [Tên hàng]"
        SqlDataSource1.Queries.Add(query)

        rpt.lblTuaDe.Text = "BÁO CÁO TỒN ĐẦU KỲ KHO HÀNG"

        rpt.DataSource = SqlDataSource1
        rpt.DataMember = "CustomSqlQuery"

        rpt.lblGiaiDoan.Text = "Tháng " & dThang.Text
        Dim ngayIn As Date = Now
        rpt.lblNgay.Text = "Ngày " & ngayIn.Date.Day & " tháng " & ngayIn.Date.Month & " năm " & ngayIn.Date.Year

        rpt.lblDonVi.Text = ts_tendonvi
        rpt.lblDiaChi.Text = ts_diachidonvi
        rpt.lblDienThoai.Text = ts_dienthoaidv

        ' The document is built before it is handed to the viewer. The viewer form opens as an MDI
        ' child of frmMain with cmdCauHinh disabled.
        rpt.CreateDocument()

        Dim frm As New frmIn
        frm.Text = "In tồn đầu kỳ kho hàng"
        frm.DocumentViewer1.DocumentSource = rpt
        frm.cmdCauHinh.Enabled = False

        frm.MdiParent = frmMain
        frm.Show()
        frm.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub dThang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dThang.KeyDown
        ' Enter in the month combo behaves exactly like pressing Xem, including the
        ' unsaved-changes prompt.
        If e.KeyCode = Keys.Enter Then cmdXem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Import.xlsx is opened from the application folder in a visible Excel instance through late
    ''' binding. The thread culture is switched to en-US for the automation calls and restored
    ''' afterwards. Excel is left open for the user, and no COM objects are released here.
    ''' </summary>
    Private Sub mnMauChuan_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnMauChuan.ItemClick
        nhanflash = "Đang xuất dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim defaultCulture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")

        Dim myObj As Object = CreateObject("Excel.Application")
        Dim myBookset = myObj.Workbooks.Open(Application.StartupPath & "\Import.xlsx")
        Dim MySheet = myBookset.Worksheets(1)
        MySheet.select()
        frmFlash.Close()
        Application.DoEvents()
        MySheet.application.visible = True

        Thread.CurrentThread.CurrentCulture = defaultCulture

    End Sub

    ''' <summary>
    ''' FinalReleaseComObject drops the runtime wrapper's references to the COM object. Assigning
    ''' Nothing affects only the ByVal copy, not the caller's variable. A Nothing argument or a
    ''' non-COM object raises an exception that is caught and printed to debug output. GC.Collect
    ''' runs in every case.
    ''' </summary>
    Public Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            System.Diagnostics.Debug.Print(ex.ToString())
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Rows are read from the worksheet named "Ton_dau", whose current region is expected to hold a
    ''' header row followed by eight columns in the grid's order. Each worksheet row from row 2 on
    ''' appends one grid row, and them is set so the import counts as an unsaved change. Only the
    ''' grid changes; the database is written at save.
    ''' </summary>
    Private Sub DocExcel(ByVal path As String)
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim MyAppRet As New List(Of List(Of Object))
        Dim mApp As Excel.Application = Nothing
        Dim mWorkbook As Excel.Workbook = Nothing
        Dim mWorkbooks As Excel.Workbooks = Nothing
        Dim mSheet As Excel.Worksheet = Nothing
        Dim mSheets As Excel.Sheets = Nothing
        Dim txtWorkSheet As Excel.Range = Nothing
        Dim myRange As Excel.Range = Nothing
        Dim myRow As Excel.Range = Nothing
        Dim myCell As Excel.Range = Nothing
        Dim i As Integer = 2
        Try
            Dim excelType As Type = GetType(Excel.Application)
            mApp = CType(Activator.CreateInstance(excelType), Excel.Application)
            mApp.DisplayAlerts = False
            mWorkbooks = mApp.Workbooks
            mWorkbook = mWorkbooks.Open(path)


            mApp.Visible = False
            mSheets = mWorkbook.Sheets
            mSheet = mSheets("Ton_dau")
            myRange = mSheet.UsedRange.CurrentRegion
            ' Starting at 2 skips the header row. A region with only a header row adds nothing.
            For i = 2 To myRange.Rows.Count()
                myRow = myRange.Rows(i, System.Reflection.Missing.Value)
                Dim lstCells As New List(Of Object)

                GridView2.AddNewRow()
                them = True
                For j = 1 To myRow.Cells.Count()
                    ' Worksheet column j goes to grid column j - 1, so sheet column 1 fills Mã MH
                    ' and column 8 fills Thành tiền.
                    myCell = myRange.Cells(i, j)
                    Dim rowhandle As Integer = GridView2.GetRowHandle(GridView2.DataRowCount)
                    ' Sheet columns 6 to 8 map to the numeric grid columns 5 to 7 and are stored
                    ' via Val, with empty cells becoming 0. The other columns are stored as text,
                    ' with empty cells becoming "". Thành tiền is taken from the file, not
                    ' recomputed from quantity and price.
                    If j <> 6 And j <> 7 And j <> 8 Then
                        If myCell.Value(System.Reflection.Missing.Value) = Nothing Then
                            GridView2.SetRowCellValue(rowhandle, GridView2.Columns(j - 1), "")
                        Else
                            GridView2.SetRowCellValue(rowhandle, GridView2.Columns(j - 1), myCell.Value(System.Reflection.Missing.Value))
                        End If
                    Else
                        If myCell.Value(System.Reflection.Missing.Value) = Nothing Then
                            GridView2.SetRowCellValue(rowhandle, GridView2.Columns(j - 1), 0)
                        Else
                            GridView2.SetRowCellValue(rowhandle, GridView2.Columns(j - 1), Val(myCell.Value(System.Reflection.Missing.Value)))
                        End If
                    End If

                Next

            Next
            ' The grid is refitted, committed and re-totalled once after all rows are appended.
            GridView2.BestFitColumns()
            GridView2.UpdateCurrentRow()
            GridView2.UpdateSummary()

            ' Range objects are released first. The workbook is closed and Excel quit before the
            ' sheet, workbook and application objects are released.
            releaseObject(myCell)

            releaseObject(myRow)

            releaseObject(myRange)

            mWorkbook.Close()
            mApp.Quit()


            releaseObject(mSheets)

            releaseObject(mSheet)

            releaseObject(mWorkbook)

            releaseObject(mWorkbooks)

            releaseObject(mApp)
        Catch ex As Exception
            frmFlash.Close()
            Application.DoEvents()
            releaseObject(myCell)
            releaseObject(myRow)
            releaseObject(myRange)
            If mWorkbook IsNot Nothing Then mWorkbook.Close()
            If mApp IsNot Nothing Then mApp.Quit()
            releaseObject(mSheets)
            releaseObject(mSheet)
            releaseObject(mWorkbook)
            releaseObject(mWorkbooks)
            releaseObject(mApp)
            MsgBox("Lỗi import!")
            Exit Sub
        End Try
        frmFlash.Close()
        Application.DoEvents()
        MsgBox("Import thành công")

    End Sub

    ''' <summary>
    ''' If the grid already has rows, Yes replaces them and No appends to them. Yes calls
    ''' LoadTonDauKy(0, 0) to rebind an empty grid with the same columns before reading. Either
    ''' choice changes only the grid until the month is saved.
    ''' </summary>
    Private Sub mnImportTD_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnImportTD.ItemClick
        OpenFileDialog1.Title = "Chọn file tồn đầu"
        ' The filter offers .xls and .xlsx files; both are opened by DocExcel through Excel.
        OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls|Excel files (*.xlsx)|*.xlsx"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub 'Exit if nothing is selected
        If GridView2.RowCount > 0 Then
            If MsgBoxResult.Yes = MsgBox("Chọn Yes để thay thế dữ liệu đang có, chọn No để thêm vào cuối danh sách dữ liệu đang có", MsgBoxStyle.YesNo) Then
                LoadTonDauKy(0, 0)
                DocExcel(OpenFileDialog1.FileName)

            Else
                DocExcel(OpenFileDialog1.FileName)
            End If
        Else
            DocExcel(OpenFileDialog1.FileName)
        End If
    End Sub
End Class
