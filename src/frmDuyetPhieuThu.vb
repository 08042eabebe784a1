''' <summary>
''' Lists approval requests for receipts from tbl_duyetphieuthu for one chosen day, and lets the
''' user approve them, reverse an approval, or print the list, all in a DevExpress grid. LoadPhieu
''' builds the query from four controls: the date picker, the date-column combo, the approved check
''' box and the delete/edit radio buttons. Every filter control's event calls LoadPhieu, as do the
''' approve and unapprove handlers once their loops finish. For each selected row, those handlers
''' update the request row and the matching receipt in tbl_phieuthu, then write one row to
''' tbl_nhatky. The print handler rebuilds the same query for a report and copies the grid's active
''' filter onto it, so the two query builders must be kept identical.
''' </summary>
Public Class frmDuyetPhieuThu

    ''' <summary>
    ''' LoadPhieu replaces these three objects on every load, so the grid is always bound to the
    ''' newest DataView.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlClient.SqlDataAdapter
    Dim moi, sua As Boolean
    Dim indext As Integer
    Dim number As Boolean
    ''' <summary>
    ''' The approve and unapprove loops refill these for each selected row, and the tbl_nhatky
    ''' insert stores them as the old and new text.
    ''' </summary>
    Dim strcapnhatcu, strcapnhatmoi As String

    ''' <summary>
    ''' The font changes apply only when ts_fontName is non-empty. The grid's focus colour, the date
    ''' editor's colour and the button layout are applied in every case.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName = "" Then
        Else
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' The footer, which shows the amount total, gets a bold font of the same name and
            ' size; every other grid part uses ts_myFont unchanged.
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
        ' Lays the buttons out left to right from the date editor's left edge, each one starting
        ' at the previous button's right edge. For example, if dNgay.Left is 100 and cmdDuyet is
        ' 80 wide, cmdBoDuyet starts at 180. Resizing one button shifts every button after it.
        cmdDuyet.Left = dNgay.Left
        cmdBoDuyet.Left = cmdDuyet.Left + cmdDuyet.Width
        cmdInDS.Left = cmdBoDuyet.Left + cmdBoDuyet.Width
        cmdThoat.Left = cmdInDS.Left + cmdInDS.Width
    End Sub
    
    ''' <summary>
    ''' SetFont runs before the first load. Setting the date to today lets LoadPhieu's empty-date
    ''' check pass when the form opens.
    ''' </summary>
    Private Sub frmDuyetPhieuThu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        dNgay.EditValue = Now.Date
        LoadPhieu()
    End Sub

    Private Sub LoadPhieu()
        ' With no date chosen, only a message is shown, and the grid keeps whatever it held
        ' before.
        If dNgay.Text = "" Then
            MsgBox("Chưa chọn ngày lập phiếu/ngày gửi để xem phiếu gửi yêu cầu duyệt/bỏ duyệt")
        Else
            ' The splash form is shown and DoEvents runs so it paints before the query blocks the
            ' UI thread.
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()
            Dim i As Integer
            Dim sortkind, kieu, sngay, sthang, ngaychon, str As String

            ' Maps the sort setting to the direction of ORDER BY id. Any other value leaves it
            ' empty, which gives SQL Server's default ascending order.
            Select Case ts_kieusort
                Case "Tăng dần"
                    sortkind = "ASC"
                Case "Giảm dần"
                    sortkind = "DESC"
                Case Else
                    sortkind = ""
            End Select
            ' Builds a zero-padded MM/dd/yyyy string to match CONVERT style 101 in the query. For
            ' example, day 5 of month 3 gives "03/05/" followed by the four-digit year; without
            ' the padding, "3/5/..." would never equal the converted column.
            If dNgay.DateTime.Day < 10 Then
                sngay = "0" & dNgay.DateTime.Day
            Else
                sngay = dNgay.DateTime.Day
            End If
            If dNgay.DateTime.Month < 10 Then
                sthang = "0" & dNgay.DateTime.Month
            Else
                sthang = dNgay.DateTime.Month
            End If
            ngaychon = (sthang) & "/" & (sngay) & "/" & (dNgay.DateTime.Year)
            ' Only the exact text "Ngày lập phiếu" filters on ngaylap; any other combo text
            ' filters on ngaygui. Within each branch, chkDaDuyet chooses duyet 1 or 0, and
            ' rdoYCXoa chooses yeucau 0, otherwise 1.
            If cobChonNgay.Text = "Ngày lập phiếu" Then
                If Not chkDaDuyet.Checked Then
                    If rdoYCXoa.Checked Then
                        ' The column aliases are load-bearing. The handlers read cells by "ID" and
                        ' "Số phiếu", the grid setup below uses column positions in this select
                        ' order, and the report filter depends on the same names.
                        kieu = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuthu  where duyet=0 and yeucau=0 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & ngaychon & "' order by id " & sortkind
                    Else
                        kieu = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuthu where duyet=0 and yeucau=1 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & ngaychon & "' order by id " & sortkind
                    End If
                Else
                    If rdoYCXoa.Checked Then
                        kieu = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuthu where duyet=1 and yeucau=0 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & ngaychon & "' order by id " & sortkind
                    Else
                        kieu = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuthu where duyet=1 and yeucau=1 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & ngaychon & "' order by id " & sortkind
                    End If
                End If
            Else
                If Not chkDaDuyet.Checked Then
                    If rdoYCXoa.Checked Then
                        kieu = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuthu where duyet=0 and yeucau=0 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & ngaychon & "' order by id " & sortkind
                    Else
                        kieu = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuthu where duyet=0 and yeucau=1 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & ngaychon & "' order by id " & sortkind
                    End If
                Else
                    If rdoYCXoa.Checked Then
                        kieu = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuthu where duyet=1 and yeucau=0 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & ngaychon & "' order by id " & sortkind
                    Else
                        kieu = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuthu where duyet=1 and yeucau=1 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & ngaychon & "' order by id " & sortkind
                    End If
                End If
            End If

            ' A new adapter, table and view are created per load rather than refilling the old
            ' table, so rows from an earlier filter never remain.
            dt_adapter = New SqlClient.SqlDataAdapter(kieu, connectstring)
            dt_table = New DataTable("tbl_duyetphieu")
            dt_adapter.Fill(dt_table)
            dt_view = New DataView(dt_table)
            gv1.DataSource = dt_view
            ' Column 0 is ID. It is hidden but still read by the approve and unapprove handlers
            ' through GetRowCellValue.
            GridView1.Columns(0).Visible = False
            ' Sets the Contains auto-filter on positions 0 to 4 only, so the sixth column, the
            ' request text, keeps the grid's default filter condition.
            For i = 0 To 4
                GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
            Next
            ' Positions 2, 3 and 4 are the creation date, the amount and the send date, in the
            ' order of the select list.
            GridView1.Columns(2).DisplayFormat.FormatString = "dd/MM/yyyy"
            GridView1.Columns(2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            GridView1.Columns(3).DisplayFormat.FormatString = "n0"
            GridView1.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            GridView1.Columns(4).DisplayFormat.FormatString = "dd/MM/yyyy"
            GridView1.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            ' The footer sum of the amount column is also read by cmdInDS_Click to print the total
            ' in words.
            GridView1.Columns(3).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns(3).SummaryItem.DisplayFormat = "{0:n0}"
            GridView1.BestFitColumns()
            ' Both action buttons start disabled after each load. GridView1_SelectionChanged
            ' re-enables the one that matches the approved check box once rows are selected.
            cmdDuyet.Enabled = False
            cmdBoDuyet.Enabled = False
            If GridView1.RowCount <= 0 Then
                cmdInDS.Enabled = False
            Else
                cmdInDS.Enabled = True
            End If
            frmFlash.Close()
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Shows a 1-based row number in the indicator column: handle 0 shows "1". Negative handles,
    ''' such as group rows, keep their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim rowHandle As Integer = e.RowHandle
        If rowHandle >= 0 Then
            rowHandle += 1
            e.Info.DisplayText = rowHandle.ToString
        End If
    End Sub

    ''' <summary>
    ''' Returns the current local time as "MM/dd/yyyy HH:mm:ss" with every part zero-padded. The
    ''' hour comes from DateTime.Hour, so it is 0 to 23; 9:05:07 in the morning becomes " 09:05:07"
    ''' after the date. The result is the first value in each tbl_nhatky insert.
    ''' </summary>
    Function ngaythaotac() As String
        Dim str, sngay, sthang As String
        Dim bayGio As DateTime = Now
        If bayGio.Day < 10 Then
            sngay = "0" & bayGio.Day
        Else
            sngay = bayGio.Day
        End If
        If bayGio.Month < 10 Then
            sthang = "0" & bayGio.Month
        Else
            sthang = bayGio.Month
        End If
        str = sthang & "/" & sngay & "/" & bayGio.Year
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

    Private Sub cmdDuyet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDuyet.Click
        Dim thaotac As New ClsDuLieu
        Dim id As Integer
        Dim str, sophieu, noidung As String
        If GridView1.SelectedRowsCount <= 0 Then
            MsgBox("Vui lòng chọn ít nhất một phiếu để duyệt")
            Exit Sub
        Else
            ' Walks the grid's row indices and acts only on selected rows. Each row is handled
            ' fully (request flag, receipt flag, log) before the next one starts.
            For i = 0 To GridView1.RowCount - 1
                If GridView1.IsRowSelected(i) Then
                    id = GridView1.GetRowCellValue(i, "ID")
                    sophieu = GridView1.GetRowCellValue(i, "Số phiếu")
                    ' Marks the request itself approved by its ID, before the receipt flag is set.
                    str = "update tbl_duyetphieuthu set duyet=1 where id=" & id
                    thaotac.ExeCuteNonquery(str)
                    ' Display text is used, so the log stores the dates as dd/MM/yyyy and the
                    ' amount in n0 format, exactly as the grid shows them.
                    strcapnhatcu = "Số phiếu: " & (GridView1.GetRowCellValue(i, "Số phiếu")) & "; Ngày lập: " & (GridView1.GetRowCellDisplayText(i, "Ngày lập")) & "; Ngày gửi: " & (GridView1.GetRowCellDisplayText(i, "Ngày gửi")) & "; số tiền: " & (GridView1.GetRowCellDisplayText(i, "Số tiền")) 
                    strcapnhatmoi = "Duyệt thành công"
                    ' The radio button is read at click time. Because clicking either radio
                    ' reloads the grid, the rows on screen always belong to the request kind it
                    ' names.
                    If rdoYCXoa.Checked Then
                        ' Single quotes in the receipt number are doubled before it is placed
                        ' inside the N'...' literal.
                        str = "update tbl_phieuthu set duyetxoa=1 where sophieu=N'" & Replace(sophieu, "'", "''") & "'"
                        noidung = "Duyệt xóa phiếu thu"
                    Else
                        str = "update tbl_phieuthu set duyetsua=1 where sophieu=N'" & Replace(sophieu, "'", "''") & "'"
                        noidung = "Duyệt sửa phiếu thu"
                    End If
                    thaotac.ExeCuteNonquery(str)

                    ' tbl_nhatky is filled by position: time, account, action text, old text, new
                    ' text. Quotes are doubled in the account and in the old text.
                    str = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'" & noidung & "',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & strcapnhatmoi & "')"
                    thaotac.ExeCuteNonquery(str)
                End If
            Next
            ' Reloading after the loop removes the newly approved rows, because the view still
            ' shows only duyet=0 rows.
            LoadPhieu()
            MsgBox("Duyệt phiếu thành công")
        End If
    End Sub

    ''' <summary>
    ''' Works row by row like cmdDuyet_Click, but first checks the receipt in tbl_phieuthu. A
    ''' refused row triggers Exit Sub, which ends the whole loop: rows already handled stay reversed
    ''' and logged, the later rows are not touched, and neither LoadPhieu nor the success message
    ''' runs.
    ''' </summary>
    Private Sub cmdBoDuyet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoDuyet.Click
        Dim thaotac As New ClsDuLieu
        Dim id As Integer
        Dim str, sophieu, noidung As String
        Dim tt As SqlClient.SqlDataReader
        If GridView1.SelectedRowsCount <= 0 Then
            MsgBox("Vui lòng chọn ít nhất một phiếu bỏ để duyệt")
            Exit Sub
        Else
            For i = 0 To GridView1.RowCount - 1
                If GridView1.IsRowSelected(i) Then
                    id = GridView1.GetRowCellValue(i, "ID")
                    sophieu = GridView1.GetRowCellValue(i, "Số phiếu")
                    strcapnhatcu = "Số phiếu: " & (GridView1.GetRowCellValue(i, "Số phiếu")) & "; Ngày lập: " & (GridView1.GetRowCellDisplayText(i, "Ngày lập")) & "; Ngày gửi: " & (GridView1.GetRowCellDisplayText(i, "Ngày gửi")) & "; số tiền: " & (GridView1.GetRowCellDisplayText(i, "Số tiền")) 
                    strcapnhatmoi = "Bỏ duyệt thành công"
                    If rdoYCXoa.Checked Then
                        str = "select duyetxoa from tbl_phieuthu where sophieu=N'" & Replace(sophieu, "'", "''") & "'"
                        tt = thaotac.ExeCuteReader(str)
                        ' For a delete request, any row found for the receipt number is enough;
                        ' the value of duyetxoa is not checked. Finding no row is reported as the
                        ' receipt having been deleted.
                        If tt.Read Then
                            ' Each branch closes the reader before running the next command
                            ' through thaotac or leaving the handler.
                            tt.Close()
                            str = "update tbl_phieuthu set duyetxoa=0 where sophieu=N'" & Replace(sophieu, "'", "''") & "'"
                            thaotac.ExeCuteNonquery(str)
                        Else
                            tt.Close()
                            MsgBox("Phiếu thu đã xóa sau khi được duyệt, không thể bỏ duyệt phiếu thu này")
                        Exit Sub
                        End If
                        noidung = "Bỏ duyệt xóa phiếu thu"
                    Else
                        str = "select duyetsua from tbl_phieuthu where sophieu=N'" & Replace(sophieu, "'", "''") & "'"
                        tt = thaotac.ExeCuteReader(str)
                        If tt.Read Then
                            ' For an edit request, a duyetsua value of 0 blocks the reversal; a
                            ' missing row is handled in the Else branch below.
                            If tt.GetValue(0) = 0 Then
                                tt.Close()
                                MsgBox("Phiếu thu đã sửa sau khi được duyệt, không thể bỏ duyệt phiếu thu này")
                                Exit Sub
                            Else
                                tt.Close()
                                str = "update tbl_phieuthu set duyetsua=0 where sophieu=N'" & Replace(sophieu, "'", "''") & "'"
                                thaotac.ExeCuteNonquery(str)
                            End If
                        Else
                            tt.Close()
                            MsgBox("Phiếu thu đã xóa sau khi được duyệt, không thể bỏ duyệt phiếu thu này")
                            Exit Sub
                        End If
                        noidung = "Bỏ duyệt sửa phiếu thu"
                    End If
                    ' The request is reset to duyet=0 only after its receipt flag has been reset,
                    ' so a refused row leaves both tables unchanged.
                    str = "update tbl_duyetphieuthu set duyet=0 where id=" & id
                    thaotac.ExeCuteNonquery(str)

                    str = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'" & noidung & "',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & strcapnhatmoi & "')"
                    thaotac.ExeCuteNonquery(str)
                End If
            Next
            LoadPhieu()
            MsgBox("Bỏ duyệt phiếu thành công")
        End If
    End Sub

    ''' <summary>
    ''' Each filter control reloads at once, so the grid always matches the current control state.
    ''' </summary>
    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        LoadPhieu()
    End Sub

    Private Sub rdoYCXoa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoYCXoa.Click
        LoadPhieu()
    End Sub

    Private Sub rdoYCSua_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoYCSua.Click
        LoadPhieu()
    End Sub

    ''' <summary>
    ''' This also keeps button enabling consistent, because SelectionChanged chooses the button by
    ''' this check box.
    ''' </summary>
    Private Sub chkDaDuyet_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDaDuyet.CheckedChanged
        LoadPhieu()
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' In the approved view, selection enables only the unapprove button; otherwise it enables only
    ''' the approve button. The other button stays as LoadPhieu left it, which is disabled.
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

    Private Sub cmdInDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInDS.Click
        ' A late-bound FileSystemObject checks that ts_pathlogo exists as a folder; if not,
        ' nothing is printed.
        Dim filesystem = CreateObject("Scripting.FileSystemObject")
        If filesystem.folderexists(ts_pathlogo) = False Then
            MsgBox("Không tìm thấy đường dẫn logo")
            Exit Sub
        End If
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
            Exit Sub
        Else
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()
            Dim rp As New rpDanhSachPhieuDuyet
            Dim thaotac As New ClsDuLieu
            Dim sngay, sthang, kieu As String
            ' The report's place-and-date line uses today's date with zero-padded day and month,
            ' not the date chosen in the filter.
            Dim ngayIn As Date = Now
            If ngayIn.Day < 10 Then
                sngay = "0" & ngayIn.Day
            Else
                sngay = CStr(ngayIn.Day)
            End If
            If ngayIn.Month < 10 Then
                sthang = "0" & ngayIn.Month
            Else
                sthang = CStr(ngayIn.Month)
            End If

            rp.lblDonVi.Text = ts_tendonvi
            rp.lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
            rp.lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv

            rp.lblNgayin.Text = ts_diadanh & ", ngày " & sngay & " tháng " & sthang & " năm " & ngayIn.Year

            rp.lblTuade.Text = "DANH SÁCH"
            ' The subtitle follows the same two controls as the query: approved or not, and delete
            ' or edit request.
            If chkDaDuyet.Checked Then
                If rdoYCXoa.Checked Then
                    rp.lblTuaDe1.Text = "PHIẾU THU GỬI YÊU CẦU XÓA ĐÃ ĐƯỢC DUYỆT"
                Else
                    rp.lblTuaDe1.Text = "PHIẾU THU GỬI YÊU CẦU SỬA ĐÃ ĐƯỢC DUYỆT"
                End If
            Else
                If rdoYCXoa.Checked Then
                    rp.lblTuaDe1.Text = "PHIẾU THU GỬI YÊU CẦU XÓA CHƯA ĐƯỢC DUYỆT"
                Else
                    rp.lblTuaDe1.Text = "PHIẾU THU GỬI YÊU CẦU SỬA CHƯA ĐƯỢC DUYỆT"
                End If
            End If

            ' The footer sum comes from the grid, so it covers only the rows that pass the grid's
            ' active filter. It is rounded to a whole amount before being turned into words.
            Dim sotien As String = Math.Round(GridView1.Columns(3).SummaryItem.SummaryValue, 0)
            rp.lblTienBangchu.Text = "Bằng chữ: " & DoiDonVi.vndABC(sotien)

            ' The report does not reuse dt_table. It runs its own query through a new SQL
            ' Server-authenticated data source built from the connection settings.
            Dim conParams As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
            Dim connect As New DevExpress.DataAccess.Sql.SqlDataSource(conParams)
            Dim cust As New DevExpress.DataAccess.Sql.CustomSqlQuery
            cust.Name = "CustomSqlQuery"
            
            Dim sortkind, chuoiChon, condition As String
            Select Case ts_kieusort
                Case "Tăng dần"
                    sortkind = "ASC"
                Case "Giảm dần"
                    sortkind = "DESC"
                Case Else
                    sortkind = ""
            End Select
            If dNgay.DateTime.Day < 10 Then
                sngay = "0" & dNgay.DateTime.Day
            Else
                sngay = dNgay.DateTime.Day
            End If
            If dNgay.DateTime.Month < 10 Then
                sthang = "0" & dNgay.DateTime.Month
            Else
                sthang = dNgay.DateTime.Month
            End If
            ' condition is built exactly like ngaychon in LoadPhieu, and the query branches below
            ' repeat LoadPhieu's branches, so the report lists the same rows as the grid.
            condition = (sthang) & "/" & (sngay) & "/" & (dNgay.DateTime.Year)
            If cobChonNgay.Text = "Ngày lập phiếu" Then
                If Not chkDaDuyet.Checked Then
                    If rdoYCXoa.Checked Then
                        chuoiChon = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuthu  where duyet=0 and yeucau=0 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & condition & "' order by id " & sortkind
                    Else
                        chuoiChon = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuthu where duyet=0 and yeucau=1 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & condition & "' order by id " & sortkind
                    End If
                Else
                    If rdoYCXoa.Checked Then
                        chuoiChon = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuthu where duyet=1 and yeucau=0 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & condition & "' order by id " & sortkind
                    Else
                        chuoiChon = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuthu where duyet=1 and yeucau=1 and CONVERT (VARCHAR(10), ngaylap, 101)=N'" & condition & "' order by id " & sortkind
                    End If
                End If
            Else
                If Not chkDaDuyet.Checked Then
                    If rdoYCXoa.Checked Then
                        chuoiChon = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuthu where duyet=0 and yeucau=0 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & condition & "' order by id " & sortkind
                    Else
                        chuoiChon = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuthu where duyet=0 and yeucau=1 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & condition & "' order by id " & sortkind
                    End If
                Else
                    If rdoYCXoa.Checked Then
                        chuoiChon = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuthu where duyet=1 and yeucau=0 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & condition & "' order by id " & sortkind
                    Else
                        chuoiChon = "select id as [ID], sophieu as [Số phiếu], ngaylap as [Ngày lập], sotien as [Số tiền], ngaygui as [Ngày gửi], noidungyeucau as [Nội dung yêu cầu] from tbl_duyetphieuthu where duyet=1 and yeucau=1 and CONVERT (VARCHAR(10), ngaygui, 101)=N'" & condition & "' order by id " & sortkind
                    End If
                End If
            End If
            cust.Sql = chuoiChon
            connect.Queries.Add(cust)
            ' Copying the grid's active filter makes the report print the rows the user currently
            ' sees. The filter refers to the column aliases, so it only works while both queries
            ' keep the same alias names.
            rp.FilterString = GridView1.ActiveFilterString
            rp.DataSource = connect
            ' DataMember must equal cust.Name, or the report cannot find its query.
            rp.DataMember = "CustomSqlQuery"
            rp.CreateDocument()
            Dim frm As New frmIn
            frm.Text = "Danh sách duyệt phiếu"
            frm.DocumentViewer1.DocumentSource = rp
            ' The preview opens as a child of frmMain with its configuration button disabled, and
            ' the splash form is closed after the preview is shown.
            frm.cmdCauHinh.Enabled = False
            frm.MdiParent = frmMain
            frm.Show()
            frm.Focus()
            frmFlash.Close()
            Application.DoEvents()
        End If
    End Sub

End Class
