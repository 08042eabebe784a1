''' <summary>
''' Lists the rows of tbl_duyetphieunhap that ask for approval to delete or edit a receipt, and lets
''' the user approve them, withdraw approval, or print the list. Three controls pick the rows:
''' cobChonNgay picks whether dNgay is matched against ngaylap or ngaygui, chkDaDuyet picks duyet=0
''' or duyet=1, and rdoYCXoa picks yeucau=0 (delete requests) over yeucau=1 (edit requests).
''' LoadPhieu rebuilds the grid from these controls and is called again after every action, so the
''' grid always follows the current filter. Approving or withdrawing changes the request row and the
''' matching flag on tbl_phieunhap, then writes a row to tbl_nhatky. cmdInDS runs the same query
''' again through a DevExpress report data source.
''' </summary>
Public Class frmDuyetPhieuNhap
    ''' <summary>
    ''' Replaced with a new table and view on each LoadPhieu call; the grid stays bound to the view
    ''' created last.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Private dt_adapter As New SqlClient.SqlDataAdapter

    Dim moi As Boolean
    Dim sua As Boolean
    Dim indext As Integer
    Dim number As Boolean
    ''' <summary>
    ''' Hold the log text for the row being processed; the approve and withdraw loops overwrite them
    ''' for each selected row before inserting into tbl_nhatky.
    ''' </summary>
    Dim strcapnhatcu, strcapnhatmoi As String

    ''' <summary>
    ''' Applies the shared font only when ts_fontName is set. The focus colours and button layout
    ''' below are applied whether or not a custom font exists.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' The footer is bold because it shows the Số tiền sum added in LoadPhieu.
            GridView1.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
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
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        dNgay.Properties.AppearanceFocused.BackColor = ts_colorText
        ' Lines the action buttons up in one row starting under dNgay, each one placed at the
        ' previous button's Left plus its Width, so resizing one button shifts the ones after it.
        cmdDuyet.Left = dNgay.Left
        cmdBoDuyet.Left = cmdDuyet.Left + cmdDuyet.Width
        cmdInDS.Left = cmdBoDuyet.Left + cmdBoDuyet.Width
        cmdThoat.Left = cmdInDS.Left + cmdInDS.Width
    End Sub

    ''' <summary>
    ''' The date is set before LoadPhieu because LoadPhieu stops with a message when dNgay is empty;
    ''' so the form opens on today's requests.
    ''' </summary>
    Private Sub frmDuyetPhieuNhap_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        dNgay.EditValue = Now.Date
        LoadPhieu()
    End Sub

    ''' <summary>
    ''' Builds one of eight queries from the three filter controls, fills a fresh DataTable, binds
    ''' it to the grid, then formats columns and resets the buttons.
    ''' </summary>
    Private Sub LoadPhieu()
        ' Returns before the splash form is shown, so no splash is left open on this path.
        If dNgay.Text = "" Then
            MsgBox("Chưa chọn ngày lập phiếu/ngày gửi để xem phiếu gửi yêu cầu duyệt/bỏ duyệt", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' DoEvents lets the splash form paint before the blocking Fill call below.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim strsort, ngayvao, ngay, thang As String
        ' Any ts_kieusort value other than the two listed leaves strsort empty, so "order by id "
        ' falls back to SQL Server's default ascending order.
        Select Case ts_kieusort
            Case "Tăng dần"
                strsort = "ASC"
            Case "Giảm dần"
                strsort = "DESC"
            Case Else
                strsort = ""
        End Select
        ' Pads day and month to two digits to build MM/dd/yyyy text matching CONVERT style 101.
        ' For example, day 5 of month 3 gives "03/05/" followed by the year; without padding it
        ' would give "3/5/", which would never match.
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
        ngayvao = thang & "/" & ngay & "/" & dNgay.DateTime.Year
        Dim query As String
        ' Only the exact text "Ngày lập phiếu" matches on ngaylap; any other text, including an
        ' empty one, matches on ngaygui. The eight queries differ only in the date column, duyet
        ' and yeucau, and share the same aliases that the handlers below read by name.
        If cobChonNgay.Text = "Ngày lập phiếu" Then
            If chkDaDuyet.Checked = False Then
                If rdoYCXoa.Checked = True Then
                    ' CONVERT with style 101 drops the time part, so every request on the chosen
                    ' calendar day matches whatever its time.
                    query = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieunhap where duyet=0 and yeucau=0 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & ngayvao & "' order by id " & strsort
                Else
                    query = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieunhap where duyet=0 and yeucau=1 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & ngayvao & "' order by id " & strsort
                End If
            Else
                If rdoYCXoa.Checked = True Then
                    query = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieunhap where duyet=1 and yeucau=0 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & ngayvao & "' order by id " & strsort
                Else
                    query = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieunhap where duyet=1 and yeucau=1 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & ngayvao & "' order by id " & strsort
                End If
            End If
        Else
            If chkDaDuyet.Checked = False Then
                If rdoYCXoa.Checked = True Then
                    query = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieunhap where duyet=0 and yeucau=0 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & ngayvao & "' order by id " & strsort
                Else
                    query = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieunhap where duyet=0 and yeucau=1 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & ngayvao & "' order by id " & strsort
                End If
            Else
                If rdoYCXoa.Checked = True Then
                    query = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieunhap where duyet=1 and yeucau=0 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & ngayvao & "' order by id " & strsort
                Else
                    query = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieunhap where duyet=1 and yeucau=1 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & ngayvao & "' order by id " & strsort
                End If
            End If
        End If
        ' A new adapter and table are made on each call, so rows approved or withdrawn since the
        ' last load are not kept over.
        dt_adapter = New SqlClient.SqlDataAdapter(query, connectstring)
        dt_table = New DataTable("tbl_duyetphieu")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ' ID and ID phiếu stay in the data, so the approve and withdraw loops can still read them
        ' by alias even though they are hidden.
        GridView1.Columns(0).Visible = False
        GridView1.Columns(1).Visible = False
        ' Covers column indexes 0 to 5; column 6, Nội dung yêu cầu, keeps the grid's default
        ' filter condition.
        For i = 0 To 5
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        ' Indexes follow the select order: 3 is Ngày lập, 4 is Số tiền, 5 is Ngày gửi. The sum on
        ' column 4 feeds both the footer and the total in words in cmdInDS.
        GridView1.Columns(3).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(4).DisplayFormat.FormatString = "n0"
        GridView1.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(5).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.BestFitColumns()
        ' Both action buttons start disabled after a reload; GridView1_SelectionChanged turns on
        ' the one that matches chkDaDuyet once rows are selected.
        cmdDuyet.Enabled = False
        cmdBoDuyet.Enabled = False
        If GridView1.RowCount <= 0 Then
            cmdInDS.Enabled = False
        Else
            cmdInDS.Enabled = True
        End If
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Data row handles start at 0, so the indicator shows 1 for the first row; negative handles
    ''' keep their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim so As Integer
        so = e.RowHandle
        If so >= 0 Then
            so = so + 1
            e.Info.DisplayText = so.ToString
        End If
    End Sub

    ''' <summary>
    ''' Returns the current local time as "MM/dd/yyyy HH:mm:ss" text for the log table. All parts
    ''' come from a single reading of Date.Now.
    ''' </summary>
    Function ngaythaotac() As String
        Dim kq, ngay, thang As String
        Dim hientai As Date = Date.Now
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
        ' With a reading at 9:05:07 on day 4 of month 11, the result is "11/04/", the year, then "
        ' 09:05:07"; Hour runs 0 to 23.
        kq = thang & "/" & ngay & "/" & hientai.Year
        If hientai.Hour < 10 Then
            kq = kq & " 0" & hientai.Hour
        Else
            kq = kq & " " & hientai.Hour
        End If
        If hientai.Minute < 10 Then
            kq = kq & ":0" & hientai.Minute
        Else
            kq = kq & ":" & hientai.Minute
        End If
        If hientai.Second < 10 Then
            kq = kq & ":0" & hientai.Second
        Else
            kq = kq & ":" & hientai.Second
        End If
        Return kq
    End Function

    ''' <summary>
    ''' For each selected row, three statements run one after another: the request gets duyet=1, the
    ''' receipt gets duyetxoa or duyetsua=1, and a log row is inserted.
    ''' </summary>
    Private Sub cmdDuyet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDuyet.Click
        Dim clsdl As New ClsDuLieu
        If GridView1.SelectedRowsCount <= 0 Then
            MsgBox("Vui lòng chọn ít nhất một phiếu để duyệt", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim idduyet, idphieu As Integer
        Dim strlenh, loaithaotac As String
        ' Walks the row handles 0 to RowCount-1 and acts only on those marked as selected.
        For i = 0 To GridView1.RowCount - 1
            If GridView1.IsRowSelected(i) = True Then
                idduyet = GridView1.GetRowCellValue(i, "ID")
                idphieu = GridView1.GetRowCellValue(i, "ID phiếu")
                strlenh = "update tbl_duyetphieunhap set duyet=1 where id=" & idduyet
                clsdl.ExeCuteNonquery(strlenh)
                ' Uses display text, so the logged dates read dd/MM/yyyy and the amount n0, as the
                ' grid shows them.
                strcapnhatcu = "Số phiếu: " & GridView1.GetRowCellValue(i, "Số phiếu") & "; Ngày lập: " & GridView1.GetRowCellDisplayText(i, "Ngày lập") & "; Ngày gửi: " & GridView1.GetRowCellDisplayText(i, "Ngày gửi") & "; số tiền: " & GridView1.GetRowCellDisplayText(i, "Số tiền")
                strcapnhatmoi = "Duyệt thành công"
                ' The delete-request list is the yeucau=0 list, so approving it sets duyetxoa;
                ' otherwise the list holds edit requests and duyetsua is set.
                If rdoYCXoa.Checked = True Then
                    strlenh = "update tbl_phieunhap set duyetxoa=1 where id=" & idphieu
                    loaithaotac = "Duyệt xóa phiếu nhập"
                Else
                    strlenh = "update tbl_phieunhap set duyetsua=1 where id=" & idphieu
                    loaithaotac = "Duyệt sửa phiếu nhập"
                End If
                clsdl.ExeCuteNonquery(strlenh)
                ' Values go into tbl_nhatky by position: time text, account, action, old text, new
                ' text. Single quotes are doubled in taikhoan and strcapnhatcu; loaithaotac and
                ' strcapnhatmoi are fixed literals.
                strlenh = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'" & loaithaotac & "',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & strcapnhatmoi & "')"
                clsdl.ExeCuteNonquery(strlenh)
            End If
        Next
        ' Approved rows now have duyet=1, so they drop out of the unapproved list that is reloaded
        ' here.
        LoadPhieu()
        MsgBox("Duyệt phiếu thành công", MsgBoxStyle.OkOnly)
    End Sub

    ''' <summary>
    ''' Before clearing each approval, checks that the receipt still exists in tbl_phieunhap. For an
    ''' edit request it also requires duyetsua to be nonzero. If either check fails, the handler
    ''' reloads and stops at that row.
    ''' </summary>
    Private Sub cmdBoDuyet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoDuyet.Click
        Dim clsdl As New ClsDuLieu
        If GridView1.SelectedRowsCount <= 0 Then
            MsgBox("Vui lòng chọn ít nhất một phiếu bỏ để duyệt", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim idduyet, idphieu As Integer
        Dim strlenh, loaithaotac As String
        For i = 0 To GridView1.RowCount - 1
            If GridView1.IsRowSelected(i) = True Then
                idduyet = GridView1.GetRowCellValue(i, "ID")
                idphieu = GridView1.GetRowCellValue(i, "ID phiếu")
                strcapnhatcu = "Số phiếu: " & GridView1.GetRowCellValue(i, "Số phiếu") & "; Ngày lập: " & GridView1.GetRowCellDisplayText(i, "Ngày lập") & "; Ngày gửi: " & GridView1.GetRowCellDisplayText(i, "Ngày gửi") & "; số tiền: " & GridView1.GetRowCellDisplayText(i, "Số tiền")
                strcapnhatmoi = "Bỏ duyệt thành công"
                Dim dtReader As SqlClient.SqlDataReader
                If rdoYCXoa.Checked = True Then
                    strlenh = "select duyetxoa from tbl_phieunhap where id=" & idphieu
                    dtReader = clsdl.ExeCuteReader(strlenh)
                    ' Read returns False when no receipt has that id. The reader is closed on both
                    ' branches before the next command is sent.
                    If dtReader.Read Then
                        dtReader.Close()
                        strlenh = "update tbl_phieunhap set duyetxoa=0 where id=" & idphieu
                        clsdl.ExeCuteNonquery(strlenh)
                    Else
                        dtReader.Close()
                        MsgBox("Phiếu nhập đã xóa sau khi được duyệt, không thể bỏ duyệt phiếu nhập này", MsgBoxStyle.OkOnly)
                        ' Exit Sub here leaves rows handled earlier in this loop already withdrawn
                        ' and logged, so the grid is reloaded first; the success message is skipped.
                        LoadPhieu()
                        Exit Sub
                    End If
                    loaithaotac = "Bỏ duyệt xóa phiếu nhập"
                Else
                    strlenh = "select duyetsua from tbl_phieunhap where id=" & idphieu
                    dtReader = clsdl.ExeCuteReader(strlenh)
                    If dtReader.Read Then
                        ' The message treats duyetsua=0 as the receipt having been edited after
                        ' approval, so the withdrawal stops here.
                        If dtReader.GetValue(0) = 0 Then
                            dtReader.Close()
                            MsgBox("Phiếu nhập đã sửa sau khi được duyệt, không thể bỏ duyệt phiếu nhập này", MsgBoxStyle.OkOnly)
                            LoadPhieu()
                            Exit Sub
                        Else
                            dtReader.Close()
                            strlenh = "update tbl_phieunhap set duyetsua=0 where id=" & idphieu
                            clsdl.ExeCuteNonquery(strlenh)
                        End If
                    Else
                        dtReader.Close()
                        MsgBox("Phiếu nhập đã xóa sau khi được duyệt, không thể bỏ duyệt phiếu nhập này", MsgBoxStyle.OkOnly)
                        LoadPhieu()
                        Exit Sub
                    End If
                    loaithaotac = "Bỏ duyệt sửa phiếu nhập"
                End If
                ' The request is reopened only after the receipt flag has been cleared, so a
                ' failed check never leaves a reopened request with its receipt flag still set.
                strlenh = "update tbl_duyetphieunhap set duyet=0 where id=" & idduyet
                clsdl.ExeCuteNonquery(strlenh)
                strlenh = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'" & loaithaotac & "',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & strcapnhatmoi & "')"
                clsdl.ExeCuteNonquery(strlenh)
            End If
        Next
        ' Withdrawn rows now have duyet=0 and leave the approved list shown here.
        LoadPhieu()
        MsgBox("Bỏ duyệt phiếu thành công", MsgBoxStyle.OkOnly)
    End Sub

    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        LoadPhieu()
    End Sub

    ''' <summary>
    ''' Switching between delete and edit requests reloads at once, because the yeucau filter
    ''' changes.
    ''' </summary>
    Private Sub rdoYCXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoYCXoa.Click
        LoadPhieu()
    End Sub

    Private Sub rdoYCSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoYCSua.Click
        LoadPhieu()
    End Sub

    ''' <summary>
    ''' Switching between approved and unapproved lists also changes which action button
    ''' GridView1_SelectionChanged can enable.
    ''' </summary>
    Private Sub chkDaDuyet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDaDuyet.CheckedChanged
        LoadPhieu()
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' At most one action button can be enabled at a time: cmdBoDuyet for the approved list,
    ''' cmdDuyet otherwise; the other stays off from LoadPhieu.
    ''' </summary>
    Private Sub GridView1_SelectionChanged(ByVal sender As System.Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        If chkDaDuyet.Checked = True Then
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
    ''' Prints the current list. It first checks that ts_pathlogo is an existing folder through the
    ''' late-bound Scripting.FileSystemObject and that the grid has rows. It then fills the report
    ''' headers, picks the title from chkDaDuyet and rdoYCXoa, and runs the list query through a
    ''' DevExpress SqlDataSource.
    ''' </summary>
    Private Sub cmdInDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInDS.Click
        Dim fs As Object
        fs = CreateObject("Scripting.FileSystemObject")
        If fs.folderexists(ts_pathlogo) = False Then
            MsgBox("Không tìm thấy đường dẫn logo", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim rpDuyetPhieu As New rpDanhSachPhieuDuyet
        Dim clsdl As New ClsDuLieu
        Dim ngay, thang, strsort, nam, ngayvao As String
        ' The print date comes from the clock, not from dNgay, and is padded the same way as the
        ' filter date.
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
        rpDuyetPhieu.lblDonVi.Text = ts_tendonvi
        rpDuyetPhieu.lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        rpDuyetPhieu.lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        rpDuyetPhieu.lblNgayin.Text = ts_diadanh & ", ngày " & ngay & " tháng " & thang & " năm " & ngayIn.Year
        rpDuyetPhieu.lblTuade.Text = "DANH SÁCH"
        If chkDaDuyet.Checked = True Then
            If rdoYCXoa.Checked = True Then
                rpDuyetPhieu.lblTuaDe1.Text = "PHIẾU NHẬP GỬI YÊU CẦU XÓA ĐÃ ĐƯỢC DUYỆT"
            Else
                rpDuyetPhieu.lblTuaDe1.Text = "PHIẾU NHẬP GỬI YÊU CẦU SỬA ĐÃ ĐƯỢC DUYỆT"
            End If
        Else
            If rdoYCXoa.Checked = True Then
                rpDuyetPhieu.lblTuaDe1.Text = "PHIẾU NHẬP GỬI YÊU CẦU XÓA CHƯA ĐƯỢC DUYỆT"
            Else
                rpDuyetPhieu.lblTuaDe1.Text = "PHIẾU NHẬP GỬI YÊU CẦU SỬA CHƯA ĐƯỢC DUYỆT"
            End If
        End If
        ' Takes the column 4 footer sum rounded to whole units; for example, 1234567.6 becomes the
        ' text "1234568" before it is passed to DoiDonVi.vndABC.
        Dim tong As String = Math.Round(GridView1.Columns(4).SummaryItem.SummaryValue, 0)
        rpDuyetPhieu.lblTienBangchu.Text = "Bằng chữ: " & DoiDonVi.vndABC(tong)
        ' Connects with SQL Server authentication using servername, databasename, taikhoankn and
        ' matkhaukn, rather than the connectstring used by LoadPhieu.
        Dim slcon As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
        Dim slsource As New DevExpress.DataAccess.Sql.SqlDataSource(slcon)
        Dim slcustom As New DevExpress.DataAccess.Sql.CustomSqlQuery
        ' This name must match the DataMember set on the report further down, or the report finds
        ' no data.
        slcustom.Name = "CustomSqlQuery"
        Select Case ts_kieusort
            Case "Tăng dần"
                strsort = "ASC"
            Case "Giảm dần"
                strsort = "DESC"
            Case Else
                strsort = ""
        End Select
        ' Repeats the date, sort and query building from LoadPhieu; the two must change together,
        ' or the printed list will differ from the grid.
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
        ngayvao = thang & "/" & ngay & "/" & dNgay.DateTime.Year
        Dim query As String
        If cobChonNgay.Text = "Ngày lập phiếu" Then
            If chkDaDuyet.Checked = False Then
                If rdoYCXoa.Checked = True Then
                    query = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieunhap where duyet=0 and yeucau=0 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & ngayvao & "' order by id " & strsort
                Else
                    query = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieunhap where duyet=0 and yeucau=1 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & ngayvao & "' order by id " & strsort
                End If
            Else
                If rdoYCXoa.Checked = True Then
                    query = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieunhap where duyet=1 and yeucau=0 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & ngayvao & "' order by id " & strsort
                Else
                    query = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieunhap where duyet=1 and yeucau=1 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & ngayvao & "' order by id " & strsort
                End If
            End If
        Else
            If chkDaDuyet.Checked = False Then
                If rdoYCXoa.Checked = True Then
                    query = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieunhap where duyet=0 and yeucau=0 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & ngayvao & "' order by id " & strsort
                Else
                    query = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieunhap where duyet=0 and yeucau=1 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & ngayvao & "' order by id " & strsort
                End If
            Else
                If rdoYCXoa.Checked = True Then
                    query = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieunhap where duyet=1 and yeucau=0 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & ngayvao & "' order by id " & strsort
                Else
                    query = "select id as [ID], idphieu as [ID phiếu], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieunhap where duyet=1 and yeucau=1 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & ngayvao & "' order by id " & strsort
                End If
            End If
        End If
        slcustom.Sql = query
        slsource.Queries.Add(slcustom)
        ' The grid's active filter is passed to the report, so column filters set on screen also
        ' narrow the printed rows.
        rpDuyetPhieu.FilterString = GridView1.ActiveFilterString
        rpDuyetPhieu.DataSource = slsource
        rpDuyetPhieu.DataMember = "CustomSqlQuery"
        ' The document is built before it is handed to the viewer. frmIn opens as an MDI child of
        ' frmMain with cmdCauHinh turned off.
        rpDuyetPhieu.CreateDocument()
        Dim frmin As New frmIn
        frmin.Text = "Danh sách duyệt phiếu"
        frmin.DocumentViewer1.DocumentSource = rpDuyetPhieu
        frmin.cmdCauHinh.Enabled = False
        frmin.MdiParent = frmMain
        frmin.Show()
        frmin.Focus()
        ' Closes the splash form opened at the start of printing. The early returns above happen
        ' before it is shown.
        frmFlash.Close()
        Application.DoEvents()
    End Sub
End Class
