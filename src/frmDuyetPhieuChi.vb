' Lists the expense-voucher approval requests stored in tbl_duyetphieuchi for one chosen day, and
' lets the user approve them or withdraw an approval. LoadPhieu builds one of eight queries from
' the date editor, the date-mode combo, the approved checkbox and the delete/edit radio buttons,
' binds the result to the grid and disables the action buttons. The SelectionChanged handler then
' re-enables the button that fits the current view. Approving and withdrawing update
' tbl_duyetphieuchi and the matching flag on tbl_phieuchi, write a row to tbl_nhatky stamped by
' ngaythaotac, and reload. Printing rebuilds the same query for a report.
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Public Class frmDuyetPhieuChi
    ''' <summary>
    ''' Replaced with new instances on every LoadPhieu call; the grid is bound to dt_view, which
    ''' wraps dt_table.
    ''' </summary>
    Dim dt_table As DataTable = New DataTable
    Dim dt_view As DataView = New DataView
    Dim dt_adapter As SqlDataAdapter = New SqlDataAdapter
    Dim moi, sua As Boolean
    Dim indext As Integer
    Private number As Boolean
    ''' <summary>
    ''' Both log strings are reassigned for each selected row just before that row's log insert, so
    ''' between clicks they only hold the last row's text.
    ''' </summary>
    Dim strcapnhatcu As String ' danh dau nhat ky cu
    Dim strcapnhatmoi As String 'danh dau nhat ky moi
    ''' <summary>
    ''' The font settings apply only when a font name is configured, but the focus colours and the
    ''' button layout below are applied every time.
    ''' </summary>
    Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' The footer that shows the amount total gets a bold version of the configured font
            ' rather than ts_myFont itself.
            GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, CSng(ts_fontsize), FontStyle.Bold)
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont
            GroupBox1.Font = ts_myFont
            lblChonNgay.Font = ts_myFont
            lblNgay.Font = ts_myFont
            cobChonNgay.Font = ts_myFont
            cobChonNgay.Properties.Appearance.Font = ts_myFont
            cobChonNgay.Properties.AppearanceDropDown.Font = ts_myFont
            cobChonNgay.Properties.AppearanceFocused.Font = ts_myFont
            dNgay.Font = ts_myFont
            dNgay.Properties.AppearanceDropDown.Font = ts_myFont
            dNgay.Properties.AppearanceDropDownHeader.Font = ts_myFont
            dNgay.Properties.AppearanceFocused.Font = ts_myFont
            chkDaDuyet.Properties.Appearance.Font = ts_myFont
            chkDaDuyet.Properties.AppearanceFocused.Font = ts_myFont
            rdoYCXoa.Font = ts_myFont
            rdoYCSua.Font = ts_myFont
            cmdXem.Font = ts_myFont
            cmdDuyet.Font = ts_myFont
            cmdThoat.Font = ts_myFont
        End If
        ' Mau
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        dNgay.Properties.AppearanceFocused.BackColor = ts_colorText
        ' Lines the action buttons up in a row starting at the date editor's left edge, each
        ' placed right after the previous one's width.
        cmdDuyet.Left = dNgay.Left
        cmdBoDuyet.Left = cmdDuyet.Left + cmdDuyet.Width
        cmdInDS.Left = cmdBoDuyet.Left + cmdBoDuyet.Width
        cmdThoat.Left = cmdInDS.Left + cmdInDS.Width
    End Sub
    ''' <summary>
    ''' The date is set to today before LoadPhieu runs, because LoadPhieu stops with a message when
    ''' the date editor is empty.
    ''' </summary>
    Private Sub frmDuyetPhieuChi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont() ' Goi ham set Font
        dNgay.EditValue = Now.Date ' Mac dinh ngay hien hanh
        LoadPhieu()

    End Sub
    ''' <summary>
    ''' Requires a date in dNgay. The four filter controls pick the query, and their handlers call
    ''' this again, so the grid always matches the controls. Ends with both action buttons disabled.
    ''' </summary>
    Private Sub LoadPhieu()

        If dNgay.Text = "" Then
            MsgBox("Chưa chọn ngày lập phiếu/ngày gửi để xem phiếu gửi yêu cầu duyệt/bỏ duyệt")
            Exit Sub
        End If

        ' The splash label is set before showing it, and DoEvents lets the splash paint before the
        ' blocking query runs.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        'sort column
        Dim sortcot As String
        ' Maps the configured sort setting to a SQL direction; any other value leaves it empty, so
        ' ORDER BY id uses the server default ascending order.
        Select Case ts_kieusort
            Case "Tăng dần"
                sortcot = "ASC"
            Case "Giảm dần"
                sortcot = "DESC"
            Case Else
                sortcot = ""
        End Select
        'ngay
        Dim ngaycho As String
        Dim ngay, thang As String
        'xu ly ngay
        If dNgay.DateTime.Day < 10 Then
            ngay = "0" & dNgay.DateTime.Day
        Else
            ngay = dNgay.DateTime.Day
        End If
        If dNgay.DateTime.Month < 10 Then
            thang = "0" & dNgay.DateTime.Month
        Else
            thang = dNgay.DateTime.Month
        End If
        ngaycho = thang & "/" & ngay & "/" & dNgay.DateTime.Year
        'ngay
        Dim str As String
        ' Only the exact combo text "Ngày lập phiếu" filters on ngaylap; any other text filters on
        ' ngaygui. Within each branch, duyet follows the checkbox and yeucau is 0 for delete
        ' requests and 1 for edit requests. The column aliases are read back by name in the click
        ' handlers and by position below, so they must stay in this order.
        If cobChonNgay.Text = "Ngày lập phiếu" Then ' Chon theo ngay lap
            If chkDaDuyet.Checked = False Then ' Chua duyet
                If rdoYCXoa.Checked = True Then ' Yeu cau xoa
                    str = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuchi where duyet=0 and yeucau=0 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & ngaycho & "' order by id " & sortcot
                Else
                    str = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuchi where duyet=0 and yeucau=1 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & ngaycho & "' order by id " & sortcot
                End If
            Else
                If rdoYCXoa.Checked = True Then ' Yeu cau xoa
                    str = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuchi where duyet=1 and yeucau=0 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & ngaycho & "' order by id " & sortcot
                Else
                    str = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuchi where duyet=1 and yeucau=1 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & ngaycho & "' order by id " & sortcot
                End If
            End If
        Else 'Theo ngay gui
            If chkDaDuyet.Checked = False Then ' Chua duyet
                If rdoYCXoa.Checked = True Then ' Yeu cau xoa
                    str = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuchi where duyet=0 and yeucau=0 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & ngaycho & "' order by id " & sortcot
                Else
                    str = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuchi where duyet=0 and yeucau=1 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & ngaycho & "' order by id " & sortcot
                End If
            Else
                If rdoYCXoa.Checked = True Then ' Yeu cau xoa
                    str = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuchi where duyet=1 and yeucau=0 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & ngaycho & "' order by id " & sortcot
                Else
                    str = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuchi where duyet=1 and yeucau=1 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & ngaycho & "' order by id " & sortcot
                End If
            End If
        End If
        'thuc hien query
        dt_adapter = New SqlClient.SqlDataAdapter(str, connectstring)
        ' A fresh table on each load means rows approved or withdrawn since the last load drop out
        ' of the list.
        dt_table = New DataTable("tbl_duyetphieu")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        'Cac cot can che
        GridView1.Columns(0).Visible = False
        ' Column indexes follow the SELECT order: 0 ID (hidden), 1 voucher number, 2 created date,
        ' 3 amount, 4 sent date. Only these first five get substring auto-filtering; the request
        ' content column keeps the default.
        For i As Integer = 0 To 4
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next
        'set hien thi ngay
        GridView1.Columns(2).DisplayFormat.FormatString = "dd/MM/yyyy"
        ' Only the display is formatted; the cell values stay dates, and the click handlers copy
        ' this display text into the log.
        GridView1.Columns(2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        'set hien thi so tien
        GridView1.Columns(3).DisplayFormat.FormatString = "n0"
        ' "n0" shows the amount with thousands separators and no decimals.
        GridView1.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        ' set hien thi ngay
        GridView1.Columns(4).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        'tinh tong
        GridView1.Columns(3).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        ' The footer sum of the amount column is also read by cmdInDS_Click to print the total in
        ' words.
        GridView1.Columns(3).SummaryItem.DisplayFormat = "{0:n0}"
        'tu bi chinh
        GridView1.BestFitColumns()
        'vo hieu hoa 2 nut
        cmdDuyet.Enabled = False
        ' Both actions start disabled after every load; GridView1_SelectionChanged turns on the
        ' one that fits the current view once rows are selected.
        cmdBoDuyet.Enabled = False
        ' Printing is allowed only when the query returned at least one row.
        If GridView1.RowCount <= 0 Then
            cmdInDS.Enabled = False
        Else
            cmdInDS.Enabled = True
        End If
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Shows 1-based row numbers in the indicator column; for example handle 0 shows "1". Negative
    ''' handles, such as group or special rows, keep their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim No As Integer = e.RowHandle
        If No >= 0 Then
            No += 1
            e.Info.DisplayText = No.ToString
        End If
    End Sub
    ''' <summary>
    ''' Returns the current local time as "MM/dd/yyyy HH:mm:ss" on a 24-hour clock, padding each
    ''' part to two digits by hand. For example 9:05:07 adds " 09:05:07". Used as the time column of
    ''' each tbl_nhatky insert.
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim hientai As Date = Now
        'date manipulations
        Dim ngaythem As String

        Dim ngay, thang As String
        'xu ly ngay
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
        ngaythem = thang & "/" & ngay & "/" & hientai.Year
        'gio
        If hientai.Hour < 10 Then
            ngaythem = ngaythem & " 0" & hientai.Hour
        Else
            ngaythem = ngaythem & " " & hientai.Hour
        End If
        'phut
        If hientai.Minute < 10 Then
            ngaythem = ngaythem & ":0" & hientai.Minute
        Else
            ngaythem = ngaythem & ":" & hientai.Minute
        End If
        'giay
        If hientai.Second < 10 Then
            ngaythem = ngaythem & ":0" & hientai.Second
        Else
            ngaythem = ngaythem & ":" & hientai.Second
        End If

        Return ngaythem
    End Function
    ''' <summary>
    ''' For every selected row, runs three statements in order: mark the request approved, set the
    ''' matching approval flag on the voucher, and write a log entry. Then the list is reloaded.
    ''' </summary>
    Private Sub cmdDuyet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDuyet.Click
        Dim cls As New ClsDuLieu
        Dim id As Integer
        Dim sophieu As String
        Dim str, tamsql, noidung As String

        'kiem tra da chon row chua
        If GridView1.SelectedRowsCount <= 0 Then
            MsgBox("Vui lòng chọn ít nhất một phiếu để duyệt")
            Exit Sub
        End If

        ' Walks all visible row handles and acts on the selected ones. Clicking either radio
        ' button reloads the grid, so the radio state matches the yeucau of the listed rows.
        For i As Integer = 0 To GridView1.RowCount - 1
            If GridView1.IsRowSelected(i) = True Then

                id = GridView1.GetRowCellValue(i, "ID")
                sophieu = GridView1.GetRowCellValue(i, "Số phiếu")
                ' cap nhat gv duyet
                str = "update tbl_duyetphieuchi set duyet=1 where id=" & id
                cls.ExeCuteNonquery(str)
                ' danh dau lich su
                strcapnhatcu = "Số phiếu: " & GridView1.GetRowCellValue(i, "Số phiếu") & "; Ngày lập: " & GridView1.GetRowCellDisplayText(i, "Ngày lập") & "; Ngày gửi: " & GridView1.GetRowCellDisplayText(i, "Ngày gửi") & "; số tiền: " & GridView1.GetRowCellDisplayText(i, "Số tiền")
                strcapnhatmoi = "Duyệt thành công"
                ' cap nhat gv chinh                
                If rdoYCXoa.Checked = True Then ' Yeu cau xoa    
                    ' The request type decides whether the delete or the edit approval flag is
                    ' set; single quotes in the voucher number are doubled so the literal stays
                    ' intact.
                    str = "update tbl_phieuchi set duyetxoa=1 where sophieu=N'" & Replace(sophieu, "'", "''") & "'"
                    noidung = "Duyệt xóa phiếu chi"
                Else    ' Yeu cau sua                    
                    str = "update tbl_phieuchi set duyetsua=1 where sophieu=N'" & Replace(sophieu, "'", "''") & "'"
                    noidung = "Duyệt sửa phiếu chi"
                End If
                cls.ExeCuteNonquery(str)
                ' Ghi ky tu
                tamsql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'" & noidung & "',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & strcapnhatmoi & "')"
                cls.ExeCuteNonquery(tamsql)
            End If
        Next
        ' Reloading removes the just-approved rows, because the unapproved view filters on
        ' duyet=0.
        LoadPhieu()
        MsgBox("Duyệt phiếu thành công")
    End Sub
    ''' <summary>
    ''' Withdraws approval for the selected rows, but first checks each voucher in tbl_phieuchi. The
    ''' first voucher that is missing, or whose edit has already been used, stops the whole loop.
    ''' Rows handled before it stay withdrawn, and the reload and success message are skipped.
    ''' </summary>
    Private Sub cmdBoDuyet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoDuyet.Click
        Dim cls As New ClsDuLieu
        Dim id As Integer
        Dim str, sophieu, noidung As String
        ' Each reader is closed on every branch before the next command runs on ClsDuLieu.
        Dim tieptuc As SqlDataReader

        'kiem tra da chon row chua
        If GridView1.SelectedRowsCount <= 0 Then
            MsgBox("Vui lòng chọn ít nhất một phiếu bỏ để duyệt")
            Exit Sub
        End If

        For i As Integer = 0 To GridView1.RowCount - 1
            If GridView1.IsRowSelected(i) = True Then

                id = GridView1.GetRowCellValue(i, "ID")
                sophieu = GridView1.GetRowCellValue(i, "Số phiếu")

                strcapnhatcu = "Số phiếu: " & GridView1.GetRowCellValue(i, "Số phiếu") & "; Ngày lập: " & GridView1.GetRowCellDisplayText(i, "Ngày lập") & "; Ngày gửi: " & GridView1.GetRowCellDisplayText(i, "Ngày gửi") & "; số tiền: " & GridView1.GetRowCellDisplayText(i, "Số tiền")
                strcapnhatmoi = "Bỏ duyệt thành công"

                If rdoYCXoa.Checked = True Then ' Yeu cau xoa    
                    str = "select duyetxoa from tbl_phieuchi where sophieu=N'" & Replace(sophieu, "'", "''") & "'"
                    tieptuc = cls.ExeCuteReader(str)
                    ' For delete requests only the existence of the voucher row is checked; the
                    ' duyetxoa value itself is not examined. No row means the voucher was already
                    ' deleted after approval.
                    If tieptuc.Read = True Then
                        tieptuc.Close()
                        ' bo duyet yeu cau
                        str = "update tbl_phieuchi set duyetxoa=0 where sophieu=N'" & Replace(sophieu, "'", "''") & "'"
                        cls.ExeCuteNonquery(str)
                    Else
                        tieptuc.Close()
                        MsgBox("Phiếu chi đã xóa sau khi được duyệt, không thể bỏ duyệt phiếu chi này")
                        Exit Sub
                    End If
                    noidung = "Bỏ duyệt xóa phiếu chi"
                Else    ' Yeu cau sua   
                    str = "select duyetsua from tbl_phieuchi where sophieu=N'" & Replace(sophieu, "'", "''") & "'"
                    tieptuc = cls.ExeCuteReader(str)
                    If tieptuc.Read = True Then
                        ' A duyetsua of 0 on an approved edit request is taken to mean the edit
                        ' was already made, so the approval can no longer be withdrawn.
                        If tieptuc.GetValue(0) = 0 Then
                            ' da duoc cap nhat thi khong bo duyet nua
                            tieptuc.Close()
                            MsgBox("Phiếu chi đã sửa sau khi được duyệt, không thể bỏ duyệt phiếu chi này")
                            Exit Sub
                        Else
                            tieptuc.Close()
                            ' bo duyet yeu cau
                            str = "update tbl_phieuchi set duyetsua=0 where sophieu=N'" & Replace(sophieu, "'", "''") & "'"
                            cls.ExeCuteNonquery(str)
                        End If
                    Else
                        tieptuc.Close()
                        MsgBox("Phiếu chi đã xóa sau khi được duyệt, không thể bỏ duyệt phiếu chi này")
                        Exit Sub
                    End If
                    noidung = "Bỏ duyệt sửa phiếu chi"
                End If
                ' cap nhat gv duyet
                str = "update tbl_duyetphieuchi set duyet=0 where id=" & id
                cls.ExeCuteNonquery(str)

                'Ghi ky tu
                Dim tamsql As String
                tamsql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'" & noidung & "',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & strcapnhatmoi & "')"
                cls.ExeCuteNonquery(tamsql)
            End If
        Next
        LoadPhieu()
        MsgBox("Bỏ duyệt phiếu thành công")
    End Sub
    ''' <summary>
    ''' Re-runs the query after the user changes the date or date mode, which do not reload by
    ''' themselves.
    ''' </summary>
    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        LoadPhieu()
    End Sub
    Private Sub rdoYCXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoYCXoa.Click
        LoadPhieu()
    End Sub
    Private Sub rdoYCSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoYCSua.Click
        LoadPhieu()
    End Sub
    ''' <summary>
    ''' Switching between approved and unapproved reloads the grid, which also disables both action
    ''' buttons again.
    ''' </summary>
    Private Sub chkDaDuyet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDaDuyet.CheckedChanged
        LoadPhieu()
    End Sub
    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only the button that fits the current view is toggled, withdraw when showing approved rows
    ''' and approve otherwise; the other stays disabled from LoadPhieu.
    ''' </summary>
    Private Sub GridView1_SelectionChanged(ByVal sender As Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged

        If chkDaDuyet.Checked Then
            If GridView1.SelectedRowsCount > 0 Then
                cmdBoDuyet.Enabled = True
            Else
                cmdBoDuyet.Enabled = False
            End If
        Else
            If GridView1.SelectedRowsCount > 0 Then
                cmdDuyet.Enabled = True
            Else
                cmdDuyet.Enabled = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds the list report from the same query as the grid, fills its header from the configured
    ''' unit details and the print date, and opens it in a preview window inside frmMain.
    ''' </summary>
    Private Sub cmdInDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInDS.Click
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        ' thiet ke treport
        Dim danhsachDV As New rpDanhSachPhieuDuyet
        Dim cls As New ClsDuLieu
        ' Cac bien
        Dim sort, ngay, thang, ngaylap, ngaygui, tienbangchu As String
        ' The print date line uses the current date, padded to two-digit day and month.
        Dim ngayIn As Date = Now
        'Ngay hoan tat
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
        ' Set nhay the tren treport
        danhsachDV.lblDonVi.Text = ts_tendonvi
        danhsachDV.lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        danhsachDV.lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        danhsachDV.lblNgayin.Text = ts_diadanh & ", ngày " & ngay & " tháng " & thang & " năm " & ngayIn.Year
        danhsachDV.lblTuade.Text = "DANH SÁCH"

        ' The report subtitle follows the approved checkbox and the request type, the same two
        ' controls that chose the grid rows.
        If chkDaDuyet.Checked = True Then ' da duyet
            If rdoYCXoa.Checked = True Then ' Yeu cau xoa
                danhsachDV.lblTuaDe1.Text = "PHIẾU CHI GỬI YÊU CẦU XÓA ĐÃ ĐƯỢC DUYỆT"
            Else
                danhsachDV.lblTuaDe1.Text = "PHIẾU CHI GỬI YÊU CẦU SỬA ĐÃ ĐƯỢC DUYỆT"
            End If
        Else ' chua duyet
            If rdoYCXoa.Checked = True Then ' Yeu cau xoa
                danhsachDV.lblTuaDe1.Text = "PHIẾU CHI GỬI YÊU CẦU XÓA CHƯA ĐƯỢC DUYỆT"
            Else
                danhsachDV.lblTuaDe1.Text = "PHIẾU CHI GỬI YÊU CẦU SỬA CHƯA ĐƯỢC DUYỆT"
            End If
        End If

        Dim tiensuachu As String
        ' Takes the grid footer sum of the amount column, which covers the rows left after the
        ' grid filter. It is rounded to a whole amount and passed as a string to DoiDonVi.vndABC
        ' for the amount in words.
        tiensuachu = Math.Round(GridView1.Columns(3).SummaryItem.SummaryValue, 0)
        danhsachDV.lblTienBangchu.Text = "Bằng chữ: " & DoiDonVi.vndABC(tiensuachu)
        ' Tao Ket noi
        Dim connectionParameters As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
        Dim sqlDataSource As New DevExpress.DataAccess.Sql.SqlDataSource(connectionParameters)
        Dim customSql As New DevExpress.DataAccess.Sql.CustomSqlQuery()
        customSql.Name = "CustomSqlQuery"

        'sort column
        Select Case ts_kieusort
            ' Same mapping as in LoadPhieu; the report must sort like the grid so the rows appear
            ' in the same order.
            Case "Tăng dần"
                sort = "ASC"
            Case "Giảm dần"
                sort = "DESC"
            Case Else
                sort = ""
        End Select

        ' Rebuilds the mm/dd/yyyy string from dNgay, reusing the ngay and thang variables after
        ' the print date line was already set.
        If dNgay.DateTime.Day < 10 Then
            ngay = "0" & dNgay.DateTime.Day
        Else
            ngay = dNgay.DateTime.Day
        End If
        If dNgay.DateTime.Month < 10 Then
            thang = "0" & dNgay.DateTime.Month
        Else
            thang = dNgay.DateTime.Month
        End If
        ngaylap = thang & "/" & ngay & "/" & dNgay.DateTime.Year

        Dim strSQL As String
        ' These eight queries repeat LoadPhieu's; if one set is changed without the other, the
        ' report will no longer list the same rows as the grid.
        If cobChonNgay.Text = "Ngày lập phiếu" Then ' Chon theo ngay lap
            If chkDaDuyet.Checked = False Then ' Chua duyet
                If rdoYCXoa.Checked = True Then ' Yeu cau xoa
                    strSQL = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuchi where duyet=0 and yeucau=0 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & ngaylap & "' order by id " & sort
                Else
                    strSQL = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuchi where duyet=0 and yeucau=1 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & ngaylap & "' order by id " & sort
                End If
            Else
                If rdoYCXoa.Checked = True Then ' Yeu cau xoa
                    strSQL = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuchi where duyet=1 and yeucau=0 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & ngaylap & "' order by id " & sort
                Else
                    strSQL = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuchi where duyet=1 and yeucau=1 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & ngaylap & "' order by id " & sort
                End If
            End If
        Else 'Theo ngay gui
            If chkDaDuyet.Checked = False Then ' Chua duyet
                If rdoYCXoa.Checked = True Then ' Yeu cau xoa
                    strSQL = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuchi where duyet=0 and yeucau=0 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & ngaylap & "' order by id " & sort
                Else
                    strSQL = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuchi where duyet=0 and yeucau=1 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & ngaylap & "' order by id " & sort
                End If
            Else
                If rdoYCXoa.Checked = True Then ' Yeu cau xoa
                    strSQL = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuchi where duyet=1 and yeucau=0 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & ngaylap & "' order by id " & sort
                Else
                    strSQL = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuchi where duyet=1 and yeucau=1 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & ngaylap & "' order by id " & sort
                End If
            End If
        End If

        customSql.Sql = strSQL
        sqlDataSource.Queries.Add(customSql)
        ' Passes the grid's active filter so the report shows the same subset as the grid.
        danhsachDV.FilterString = GridView1.ActiveFilterString
        ' The data member must equal the query name set above, or the report finds no data.
        danhsachDV.DataSource = sqlDataSource
        danhsachDV.DataMember = "CustomSqlQuery"

        ' The document is generated before it is handed to the viewer, so the preview opens
        ' already filled.
        danhsachDV.CreateDocument()
        Dim frmnew As New frmIn
        frmnew.Text = "Danh sách duyệt phiếu"
        frmnew.DocumentViewer1.DocumentSource = danhsachDV
        ' The print window's configuration button is turned off for this list report.
        frmnew.cmdCauHinh.Enabled = False
        ' Opens as an MDI child of frmMain; the splash is closed only after the preview is shown.
        frmnew.MdiParent = frmMain
        frmnew.Show()
        frmnew.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub
End Class
