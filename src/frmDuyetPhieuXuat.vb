' Lists the approval-tracking rows of tbl_duyetphieuxuat for one chosen date, lets the user
' approve or unapprove the selected rows, and prints the list as a report. LoadPhieu builds one of
' eight queries from the date-mode combo, the approved checkbox and the delete/edit radio buttons,
' then binds the result to the grid. Each filter control re-runs LoadPhieu, so the grid always
' matches the current choices. Approving and unapproving walk the selected grid rows, update flags
' in both tbl_duyetphieuxuat and tbl_phieuxuat through ClsDuLieu, and write one log row per slip
' via GhiNhatKy. GhiNhatKy reads the form fields strcapnhatcu and strcapnhatmoi, which are set
' just before each call.
Imports DevExpress.DataAccess.ConnectionParameters
Imports DevExpress.DataAccess.Sql
Imports DevExpress.XtraBars
Imports System.Data.Sql.SqlDataSourceEnumerator
Imports System.Data.SqlClient
Public Class frmDuyetPhieuXuat
    ''' <summary>
    ''' LoadPhieu replaces these three with fresh instances on every call, and the grid binds to the
    ''' view. The objects created here are discarded on the first load.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter
    Dim moi, sua As Boolean
    Dim indext As Int32
    Dim number As Boolean
    ''' <summary>
    ''' Both strings are overwritten for each processed row just before GhiNhatKy, which stores them
    ''' as the old and new values of the log entry. They carry no meaning between clicks.
    ''' </summary>
    Private strcapnhatcu As String 'luu lai trang thai truoc khi set
    Private strcapnhatmoi As String
#Region "Thiet lap cau hinh"
    ''' <summary>
    ''' Applies the configured font to the form, the grid appearances and the filter controls, but
    ''' only when a font name is set. Colours and button layout are applied in every case.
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
            'nhom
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
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        dNgay.Properties.AppearanceFocused.BackColor = ts_colorText
        ' The buttons are laid out edge to edge starting at the date editor's left edge, each at
        ' the previous button's Left plus Width. For example, with dNgay.Left = 100 and button
        ' widths of 80, cmdBoDuyet lands at 180 and cmdInDS at 260.
        cmdDuyet.Left = dNgay.Left
        cmdBoDuyet.Left = cmdDuyet.Left + cmdDuyet.Width
        cmdInDS.Left = cmdBoDuyet.Left + cmdBoDuyet.Width
        cmdThoat.Left = cmdInDS.Left + cmdInDS.Width
    End Sub
#End Region
    ''' <summary>
    ''' SetFont runs before loading so the grid columns are sized with the final font. Setting
    ''' today's date first lets LoadPhieu's empty-date guard pass on first open.
    ''' </summary>
    Private Sub frmDuyetPhieuXuat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetFont()
        dNgay.EditValue = Now.Date
        LoadPhieu()
    End Sub
#Region "Load phiếu xuất"
    Private Sub LoadPhieu()
        ' Without a date no query can be built, so the method stops before showing the flash form.
        If dNgay.Text = "" Then
            MsgBox("Chưa chọn ngày lập phiếu/ngày gửi để xem phiếu gửi yêu cầu duyệt/bỏ duyệt")
            Return
        End If
        ' DoEvents lets the flash form paint before the blocking query runs. The flash form is
        ' closed at the end of this method.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim sort As String
        ' Maps the configured sort label to an SQL keyword. Any other value leaves sort empty, so
        ' "order by id " falls back to SQL Server's default ascending order.
        Select Case ts_kieusort
            Case "Tăng dần"
                sort = "ASC"
            Case "Giảm dần"
                sort = "DESC"
            Case Else
                sort = ""
        End Select
        Dim caunoi, ngay, thang, nam, date2 As String
        ' CONVERT style 101 yields mm/dd/yyyy with two-digit month and day, so the comparison
        ' string must be padded the same way. Day 5 of month 3 gives "03/05/" followed by the
        ' year, whereas an unpadded "3/5/" would never match.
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
        date2 = thang & "/" & ngay & "/" & dNgay.DateTime.Year
        ' Only the exact text "Ngày lập phiếu" filters on ngaylap; any other combo text filters on
        ' ngaygui. chkDaDuyet selects duyet=1 or duyet=0, and rdoYCXoa selects yeucau=0, otherwise
        ' yeucau=1.
        If cobChonNgay.Text = "Ngày lập phiếu" Then
            If Not chkDaDuyet.Checked Then
                If rdoYCXoa.Checked Then
                    ' All eight variants share one select list. Its alias order fixes the grid
                    ' column indexes used below: 0 ID, 1 ID phiếu, 2 Số phiếu, 3 Ngày lập, 4 Số
                    ' tiền, 5 Ngày gửi, 6 Nội dung yêu cầu.
                    caunoi = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuxuat where duyet=0 and yeucau=0 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & date2 & "' order by id " & sort
                Else
                    caunoi = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuxuat where duyet=0 and yeucau=1 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & date2 & "' order by id " & sort
                End If

            Else
                If rdoYCXoa.Checked Then
                    caunoi = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuxuat where duyet=1 and yeucau=0 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & date2 & "' order by id " & sort
                Else
                    caunoi = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuxuat where duyet=1 and yeucau=1 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & date2 & "' order by id " & sort
                End If
            End If
        Else
            If Not chkDaDuyet.Checked Then
                If rdoYCXoa.Checked Then
                    caunoi = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuxuat where duyet=0 and yeucau=0 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & date2 & "' order by id " & sort
                Else
                    caunoi = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuxuat where duyet=0 and yeucau=1 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & date2 & "' order by id " & sort
                End If
            Else
                If rdoYCXoa.Checked Then
                    caunoi = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuxuat where duyet=1 and yeucau=0 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & date2 & "' order by id " & sort
                Else
                    caunoi = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuxuat where duyet=1 and yeucau=1 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & date2 & "' order by id " & sort
                End If
            End If
        End If

        ' A new adapter and table are built per call, so nothing from the previous filter remains
        ' in the view.
        dt_adapter = New SqlDataAdapter(caunoi, connectstring)
        dt_table = New DataTable("tbl_duyetphieu")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ' The two ID columns are hidden but stay in the data. The approve and unapprove handlers
        ' still read them by their alias names.
        GridView1.Columns(0).Visible = False
        GridView1.Columns(1).Visible = False
        ' Contains-style auto filtering is applied to indexes 0 to 5 only; the request-content
        ' column keeps the grid's default condition.
        For i As Int16 = 0 To 5
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        ' These formats depend on the select-list order. Moving a column in the query would put
        ' the date and number formats on the wrong fields.
        GridView1.Columns(3).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(4).DisplayFormat.FormatString = "n0"
        GridView1.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(5).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        '-----------------sum
        GridView1.Columns(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.BestFitColumns()
        ' The new data source starts with no selection, so both action buttons are disabled until
        ' GridView1_SelectionChanged re-enables one of them.
        cmdDuyet.Enabled = False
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
    'tang grid
    Private Sub GridView1_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        ' Non-negative handles are data rows, shown as 1-based numbers, so handle 0 displays "1".
        ' Negative handles keep their default indicator text.
        Dim nRowHandle As Integer = e.RowHandle
        If nRowHandle >= 0 Then
            nRowHandle += 1
            e.Info.DisplayText = nRowHandle.ToString
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Builds the current time as "MM/dd/yyyy HH:mm:ss" with a 24-hour clock and zero padding. At
    ''' 9:05:07 on day 4 of month 11, it gives "11/04/" plus the year, then " 09:05:07".
    ''' </summary>
    Function ngaythaotac() As String
        Dim hientai As Date = Now
        Dim tg As String
        Dim ngay, thang As String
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
        tg = thang & "/" & ngay & "/" & hientai.Year
        If hientai.Hour < 10 Then
            tg = tg & " 0" & hientai.Hour
        Else
            tg = tg & " " & hientai.Hour
        End If
        If hientai.Minute < 10 Then
            tg = tg & ":0" & hientai.Minute
        Else
            tg = tg & ":" & hientai.Minute
        End If
        If hientai.Second < 10 Then
            tg = tg & ":0" & hientai.Second
        Else
            tg = tg & ":" & hientai.Second
        End If
        Return tg
    End Function
    ''' <summary>
    ''' The insert has no column list, so values bind by position: tbl_nhatky's columns must be in
    ''' the order time, account, content, old, new. Null inputs become empty strings. Each call
    ''' opens and disposes its own connection.
    ''' </summary>
    Private Sub GhiNhatKy(noidung As String)
        Using cn As New SqlConnection(connectstring)
            Using cmd As New SqlCommand("insert into tbl_nhatky values(@ngay,@taikhoan,@noidung,@cu,@moi)", cn)
                cmd.Parameters.AddWithValue("@ngay", ngaythaotac())
                cmd.Parameters.AddWithValue("@taikhoan", If(taikhoan, ""))
                cmd.Parameters.AddWithValue("@noidung", If(noidung, ""))
                cmd.Parameters.AddWithValue("@cu", If(strcapnhatcu, ""))
                cmd.Parameters.AddWithValue("@moi", If(strcapnhatmoi, ""))
                cn.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Marks every selected tracking row as approved and sets the matching approval flag on the
    ''' export slip it points to.
    ''' </summary>
    Private Sub cmdDuyet_Click(sender As Object, e As EventArgs) Handles cmdDuyet.Click
        Dim clsDL As New ClsDuLieu
        If GridView1.SelectedRowsCount <= 0 Then
            MsgBox("Vui lòng chọn ít nhất một phiếu để duyệt")
            Return
        End If
        Dim idct, idpx As Int32
        Dim causo, noidung As String
        ' Walks every row handle and acts only on selected ones, so the order of processing
        ' follows the grid's current sort.
        For i As Integer = 0 To GridView1.RowCount - 1
            If GridView1.IsRowSelected(i) Then
                idct = GridView1.GetRowCellValue(i, "ID")
                idpx = GridView1.GetRowCellValue(i, "ID phiếu")
                'cập nhật lại phiếu đã duyệt
                causo = "update tbl_duyetphieuxuat set duyet=1 where id=" & idct
                clsDL.ExeCuteNonquery(causo)
                ' Display text is used so the logged date and amount appear as formatted in the
                ' grid (dd/MM/yyyy and n0).
                strcapnhatcu = "Số phiếu: " & GridView1.GetRowCellValue(i, "Số phiếu") & "; Ngày lập: " & GridView1.GetRowCellDisplayText(i, "Ngày lập") & "; Ngày gửi: " & GridView1.GetRowCellDisplayText(i, "Ngày gửi") & "; số tiền: " & GridView1.GetRowCellDisplayText(i, "Số tiền")
                strcapnhatmoi = "Duyệt thành công"
                'duyệt các phiếu: xóa, sửa
                If rdoYCXoa.Checked Then 'xóa
                    causo = "update tbl_phieuxuat set duyetxoa=1 where id=" & idpx
                    noidung = "Duyệt xóa phiếu xuất"
                Else
                    causo = "update tbl_phieuxuat set duyetsua=1 where id=" & idpx
                    noidung = "Duyệt sửa phiếu xuất"
                End If
                clsDL.ExeCuteNonquery(causo)
                GhiNhatKy(noidung)
            End If
        Next
        ' The button is enabled only while the unapproved view is shown, so reloading drops the
        ' rows just set to duyet=1 from the grid.
        LoadPhieu()
        MsgBox("Duyệt phiếu thành công")
    End Sub

    ''' <summary>
    ''' Reverts approval for each selected row, after checking that the export slip has not changed
    ''' since it was approved.
    ''' </summary>
    Private Sub cmdBoDuyet_Click(sender As Object, e As EventArgs) Handles cmdBoDuyet.Click
        Dim clsDL As New ClsDuLieu
        If GridView1.SelectedRowsCount <= 0 Then
            MsgBox("Vui lòng chọn ít nhất một phiếu bỏ để duyệt")
            Return
        End If
        Dim idct, idpx As Int32
        Dim causo, noidung As String
        Dim rd As SqlDataReader
        For i As Integer = 0 To GridView1.RowCount - 1
            If GridView1.IsRowSelected(i) Then
                idct = GridView1.GetRowCellValue(i, "ID")
                idpx = GridView1.GetRowCellValue(i, "ID phiếu")
                strcapnhatcu = "Số phiếu: " & GridView1.GetRowCellValue(i, "Số phiếu") & "; Ngày lập: " & GridView1.GetRowCellDisplayText(i, "Ngày lập") & "; Ngày gửi: " & GridView1.GetRowCellDisplayText(i, "Ngày gửi") & "; số tiền: " & GridView1.GetRowCellDisplayText(i, "Số tiền")
                strcapnhatmoi = "Bỏ duyệt thành công"
                'duyệt xóa
                If rdoYCXoa.Checked Then 'xóa
                    causo = "select duyetxoa from tbl_phieuxuat where id=" & idpx
                    rd = clsDL.ExeCuteReader(causo)
                    If rd.Read Then
                        ' Each branch closes the reader before the next ClsDuLieu call.
                        rd.Close()
                        causo = "update tbl_phieuxuat set duyetxoa=0 where id=" & idpx
                        clsDL.ExeCuteNonquery(causo)
                    Else
                        rd.Close()
                        MsgBox("Phiếu xuất đã xóa sau khi được duyệt, không thể bỏ duyệt phiếu xuất này")
                        ' Exit Sub ends the whole handler. Rows processed earlier stay reverted,
                        ' later selected rows are untouched, and neither LoadPhieu nor the success
                        ' message runs.
                        Exit Sub
                    End If
                    noidung = "Bỏ duyệt xóa phiếu xuất"
                Else 'set
                    Dim rd2 As SqlDataReader
                    causo = "select duyetsua from tbl_phieuxuat where id=" & idpx
                    rd2 = clsDL.ExeCuteReader(causo)
                    If rd2.Read Then
                        ' For an approved edit request, a duyetsua of 0 is taken to mean the slip
                        ' was already edited after approval, so it cannot be unapproved.
                        If rd2.GetValue(0) = 0 Then
                            rd2.Close()
                            MsgBox("Phiếu xuất đã sửa sau khi được duyệt, không thể bỏ duyệt phiếu xuất này")
                            Exit Sub
                        Else
                            rd2.Close()
                            causo = "update tbl_phieuxuat set duyetsua=0 where id=" & idpx
                            clsDL.ExeCuteNonquery(causo)
                        End If
                    Else
                        rd2.Close()
                        MsgBox("Phiếu xuất đã xóa sau khi được duyệt, không thể bỏ duyệt phiếu xuất này")
                        Exit Sub
                    End If
                    noidung = "Bỏ duyệt sửa phiếu xuất"
                End If
                ' The tracking row is reset only after the slip flag has been reset for this row.
                ' The log entry follows both updates.
                causo = "update tbl_duyetphieuxuat set duyet=0 where id=" & idct
                clsDL.ExeCuteNonquery(causo)
                GhiNhatKy(noidung)
            End If
        Next
        LoadPhieu()
        MsgBox("Bỏ duyệt phiếu thành công")
    End Sub

    ''' <summary>
    ''' Re-runs the query with the current date and filters.
    ''' </summary>
    Private Sub cmdXem_Click(sender As Object, e As EventArgs) Handles cmdXem.Click
        LoadPhieu()
    End Sub

    ''' <summary>
    ''' Both radio handlers reload on Click so the grid always reflects the chosen request type.
    ''' </summary>
    Private Sub rdoYCXoa_Click(sender As Object, e As EventArgs) Handles rdoYCXoa.Click
        LoadPhieu()
    End Sub

    Private Sub rdoYCSua_Click(sender As Object, e As EventArgs) Handles rdoYCSua.Click
        LoadPhieu()
    End Sub

    ''' <summary>
    ''' Toggling between the approved and unapproved views swaps the dataset, and LoadPhieu disables
    ''' both action buttons.
    ''' </summary>
    Private Sub chkDaDuyet_CheckedChanged(sender As Object, e As EventArgs) Handles chkDaDuyet.CheckedChanged
        LoadPhieu()
    End Sub

    Private Sub cmdThoat_Click(sender As Object, e As EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only the button matching the current view is toggled. In the approved view a selection
    ''' enables cmdBoDuyet; otherwise it enables cmdDuyet. The other button stays as LoadPhieu left
    ''' it.
    ''' </summary>
    Private Sub GridView1_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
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

    Private Sub cmdInDS_Click(sender As Object, e As EventArgs) Handles cmdInDS.Click
        ' A late-bound Scripting.FileSystemObject checks that the ts_pathlogo folder exists before
        ' any report work begins.
        Dim fs = CreateObject("Scripting.FileSystemObject")
        If fs.folderexists(ts_pathlogo) = False Then
            MsgBox("Không tìm thấy đường dẫn logo")
            Exit Sub
        End If
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
            Return
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim rpt1 As rpDanhSachPhieuDuyet
        rpt1 = New rpDanhSachPhieuDuyet
        Dim clsDL As New ClsDuLieu
        Dim ngay, thang As String
        ' The print date is padded to two-digit day and month for the header line, which reads
        ' place name, then day, month and year.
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
        'Chèn đơn vị, địa chỉ, điện thoại, thu ngân
        rpt1.lblDonVi.Text = ts_tendonvi
        rpt1.lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        rpt1.lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        rpt1.lblNgayin.Text = ts_diadanh & ", ngày " & ngay & " tháng " & thang & " năm " & ngayIn.Year
        rpt1.lblTuade.Text = "DANH SÁCH"
        ' The subtitle uses the same checkbox and radio state that shaped the grid, so the title
        ' matches the listed rows.
        If chkDaDuyet.Checked Then
            If rdoYCXoa.Checked Then
                rpt1.lblTuaDe1.Text = "PHIẾU XUÂT GỬI YÊU CẦU XÓA ĐÃ ĐƯỢC DUYỆT"
            Else
                rpt1.lblTuaDe1.Text = "PHIẾU XUÂT GỬI YÊU CẦU SỬA ĐÃ ĐƯỢC DUYỆT"
            End If
        Else
            If rdoYCXoa.Checked Then
                rpt1.lblTuaDe1.Text = "PHIẾU XUÂT GỬI YÊU CẦU XÓA CHƯA ĐƯỢC DUYỆT"
            Else
                rpt1.lblTuaDe1.Text = "PHIẾU XUÂT GỬI YÊU CẦU SỬA CHƯA ĐƯỢC DUYỆT"
            End If
        End If
        ' The rounded footer sum is stored as a string and passed to DoiDonVi.vndABC. For example,
        ' 1234567.4 becomes "1234567".
        Dim tt As String = Math.Round(GridView1.Columns(4).SummaryItem.SummaryValue, 0)
        rpt1.lblTienBangchu.Text = "Bằng chữ: " & DoiDonVi.vndABC(tt)
        ' The report gets its own SQL Server-authenticated connection built from the global
        ' server, database and credential values.
        Dim mssqlConnect As New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer) ' taikhoankn =username, matkhaukn=password'
        Dim data As New SqlDataSource(mssqlConnect)
        Dim customQuery As New CustomSqlQuery
        customQuery.Name = "CustomSqlQuery"
        ' This repeats LoadPhieu's date formatting and query selection. Any change to one must be
        ' mirrored in the other, or the report and grid will list different rows.
        Dim caunoi, sort, ngayketthuc, thangketthuc, date2 As String
        Select Case ts_kieusort
            Case "Tăng dần"
                sort = "ASC"
            Case "Giảm dần"
                sort = "DESC"
            Case Else
                sort = ""
        End Select
        If dNgay.DateTime.Day < 10 Then
            ngayketthuc = "0" & dNgay.DateTime.Day
        Else
            ngayketthuc = dNgay.DateTime.Day
        End If
        If dNgay.DateTime.Month < 10 Then
            thangketthuc = "0" & dNgay.DateTime.Month
        Else
            thangketthuc = dNgay.DateTime.Month
        End If
        date2 = thangketthuc & "/" & ngayketthuc & "/" & dNgay.DateTime.Year
        If cobChonNgay.Text = "Ngày lập phiếu" Then
            If Not chkDaDuyet.Checked Then
                If rdoYCXoa.Checked Then
                    caunoi = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuxuat where duyet=0 and yeucau=0 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & date2 & "' order by id " & sort
                Else
                    caunoi = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuxuat where duyet=0 and yeucau=1 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & date2 & "' order by id " & sort
                End If

            Else
                If rdoYCXoa.Checked Then
                    caunoi = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuxuat where duyet=1 and yeucau=0 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & date2 & "' order by id " & sort
                Else
                    caunoi = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuxuat where duyet=1 and yeucau=1 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & date2 & "' order by id " & sort
                End If
            End If
        Else
            If Not chkDaDuyet.Checked Then
                If rdoYCXoa.Checked Then
                    caunoi = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuxuat where duyet=0 and yeucau=0 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & date2 & "' order by id " & sort
                Else
                    caunoi = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuxuat where duyet=0 and yeucau=1 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & date2 & "' order by id " & sort
                End If
            Else
                If rdoYCXoa.Checked Then
                    caunoi = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuxuat where duyet=1 and yeucau=0 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & date2 & "' order by id " & sort
                Else
                    caunoi = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuxuat where duyet=1 and yeucau=1 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & date2 & "' order by id " & sort
                End If
            End If
        End If
        customQuery.Sql = caunoi
        data.Queries.Add(customQuery)
        ' Copying the grid's active filter string makes the report show the same subset the user
        ' filtered. This works because the report fields use the same aliases as the grid columns.
        rpt1.FilterString = GridView1.ActiveFilterString
        rpt1.DataSource = data
        ' DataMember must equal the query name set above, or the report finds no data.
        rpt1.DataMember = "CustomSqlQuery"
        ' The pages are built before the viewer is shown. The viewer opens as an MDI child of
        ' frmMain with its configuration button disabled.
        rpt1.CreateDocument()
        Dim frmDS As New frmIn
        frmDS.Text = "Danh sách duyệt phiếu"
        frmDS.DocumentViewer1.DocumentSource = rpt1
        frmDS.cmdCauHinh.Enabled = False
        frmDS.MdiParent = frmMain
        frmDS.Show()
        frmDS.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub
End Class
