' A dialog for picking an existing goods-receipt to import. LoadPhieu fills the upper grid with
' receipt headers, each joined to its supplier name, and LoadCTP fills the lower grid with the
' line items of one receipt. The form's Load handler runs SetFont and then LoadPhieu. After that,
' row clicks, key presses and the Xem button reload one grid or both. Selecting a row stores its
' receipt number in socts and its id in idsua. cmdChon passes idsua to frmHoaDonNhap.LoadPhieuNhap
' and then closes the dialog.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data
Imports DevExpress.Utils

Public Class frmImportPhieuNhap
    ''' <summary>
    ''' Both loaders replace this table, and dt_view and dt_adapter too, on each call. After LoadCTP
    ''' runs, these fields hold the detail data, not the header data.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter
    Dim strcapnhatcu As String
    Dim strcapnhatmoi As String
    Dim moi As Boolean
    Dim sua As Boolean
    Dim moict As Boolean
    Dim suact As Boolean
    Dim vats As Integer
    ''' <summary>
    ''' Row handle of the focused receipt. It is kept between calls to LoadPhieu so a reload can put
    ''' the focus back on the same row position.
    ''' </summary>
    Dim indext As Integer
    ''' <summary>
    ''' Id of the selected receipt. It stays 0 until a row is selected; cmdChon rejects any value of
    ''' 0 or below.
    ''' </summary>
    Dim idsua As Integer
    Dim ts As Integer
    Dim ns As Integer
    Dim number As Boolean
    Dim indextct As Integer
    Dim mamhs As String
    Dim mamhcu As String
    Dim mahtcu As String
    Dim sls As Integer
    Dim idsuact As Integer
    Public nos As Integer
    Public tiennos As Double
    Public mnccs As String
    Public mncccu As String
    Public manv As String
    Public ngays As Date
    ''' <summary>
    ''' Receipt number of the selected row. Of the public fields, only this one is assigned in this
    ''' form.
    ''' </summary>
    Public socts As String

    ''' <summary>
    ''' Fonts are applied only when a font name is configured. Focus colours are applied in every
    ''' case.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont

            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' The footer uses a bold copy of the font so that the summed totals stand out.
            GridView1.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont

            gv2.Font = ts_myFont

            GridView2.Appearance.FocusedRow.Font = ts_myFont
            GridView2.Appearance.FocusedCell.Font = ts_myFont
            GridView2.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            GridView2.Appearance.GroupFooter.Font = ts_myFont
            GridView2.Appearance.GroupPanel.Font = ts_myFont
            GridView2.Appearance.GroupRow.Font = ts_myFont
            GridView2.Appearance.HeaderPanel.Font = ts_myFont
            GridView2.Appearance.HideSelectionRow.Font = ts_myFont
            GridView2.Appearance.OddRow.Font = ts_myFont
            GridView2.Appearance.Row.Font = ts_myFont
            GridView2.Appearance.SelectedRow.Font = ts_myFont
            chkThang.Font = ts_myFont
            lblTuThang.AppearanceItemCaption.Font = ts_myFont
            lblDenThang.AppearanceItemCaption.Font = ts_myFont
            cmdXem.Font = ts_myFont
            cmdChon.Font = ts_myFont
            cmdThoat.Font = ts_myFont
            dTuthang.Font = ts_myFont
            dDenthang.Font = ts_myFont
        End If
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid
        chkThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dTuthang.Properties.AppearanceFocused.BackColor = ts_colorText
        dDenthang.Properties.AppearanceFocused.BackColor = ts_colorText
    End Sub
    ''' <summary>
    ''' The splash form is shown and DoEvents is called so the splash paints before the blocking
    ''' query runs. It is closed at the end of the method.
    ''' </summary>
    Private Sub LoadPhieu()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim strsql As String
        Dim thangn As String

        Dim ngay As String
        ' Dates are built as zero-padded month/day/year strings. For example, day 5 of month 3
        ' gives "03/05/" followed by the year. That layout matches what SQL Server's CONVERT style
        ' 101 produces for the today-only comparison.
        Dim ngayht = Now.Date
        If ngayht.Day < 10 Then
            ngay = "0" & ngayht.Day
        Else
            ngay = ngayht.Day
        End If
        If ngayht.Month < 10 Then
            thangn = "0" & ngayht.Month
        Else
            thangn = ngayht.Month
        End If
        Dim ngayhomnay As String = thangn & "/" & ngay & "/" & ngayht.Year
        ' These range strings are built from the pickers even in today-only mode. In that mode the
        ' query text does not use them.
        Dim tungay, denngay As String
        If dTuthang.DateTime.Day < 10 Then
            ngay = "0" & dTuthang.DateTime.Day
        Else
            ngay = dTuthang.DateTime.Day
        End If
        If dTuthang.DateTime.Month < 10 Then
            thangn = "0" & dTuthang.DateTime.Month
        Else
            thangn = dTuthang.DateTime.Month
        End If
        tungay = thangn & "/" & ngay & "/" & dTuthang.DateTime.Year
        If dDenthang.DateTime.Day < 10 Then
            ngay = "0" & dDenthang.DateTime.Day
        Else
            ngay = dDenthang.DateTime.Day
        End If
        If dDenthang.DateTime.Month < 10 Then
            thangn = "0" & dDenthang.DateTime.Month
        Else
            thangn = dDenthang.DateTime.Month
        End If
        denngay = thangn & "/" & ngay & "/" & dDenthang.DateTime.Year
        ' When checked, only receipts dated today are listed. The date part of ngaylap is
        ' converted to mm/dd/yyyy text and compared with ngayhomnay.
        If chkThang.Checked = True Then
            strsql = "select pn.sophieu as [Số phiếu], pn.ngaylap as [Ngày lập], pn.httt as [Hình thức TT]," & _
                    " pn.tennguoiban as [Người bán], cc.tenncc as [Đơn vị bán], pn.tongtien as [Tổng tiền], pn.thang as [Tháng], pn.nam as [Năm], pn.mancc as [Mã NCC],pn.id as [ID], pn.manv as [Mã NV] from tbl_phieunhap pn, tbl_nhacungcap cc " & _
            "where cc.mancc=pn.mancc and CONVERT (VARCHAR(10), pn.ngaylap, 101)=@ngayhomnay order by pn.id desc"
        Else
            ' With both pickers empty, no date filter is applied and every receipt is listed,
            ' newest id first.
            If dTuthang.Text = "" And dDenthang.Text = "" Then
                strsql = "select pn.sophieu as [Số phiếu], pn.ngaylap as [Ngày lập], pn.httt as [Hình thức TT]," & _
                       " pn.tennguoiban as [Người bán], cc.tenncc as [Đơn vị bán], pn.tongtien as [Tổng tiền], pn.thang as [Tháng], pn.nam as [Năm], pn.mancc as [Mã NCC],pn.id as [ID], pn.manv as [Mã NV] from tbl_phieunhap pn, tbl_nhacungcap cc " & _
                        "where cc.mancc=pn.mancc order by pn.id desc"
            Else
                ' Range mode. BETWEEN runs from the start of tungay to 23:59:59 on denngay, so
                ' receipts on any time of the end day are included.
                strsql = "select pn.sophieu as [Số phiếu], pn.ngaylap as [Ngày lập], pn.httt as [Hình thức TT]," & _
                      " pn.tennguoiban as [Người bán], cc.tenncc as [Đơn vị bán], pn.tongtien as [Tổng tiền], pn.thang as [Tháng], pn.nam as [Năm], pn.mancc as [Mã NCC],pn.id as [ID], pn.manv as [Mã NV] from tbl_phieunhap pn, tbl_nhacungcap cc " & _
       "where cc.mancc=pn.mancc and pn.ngaylap BETWEEN @tungay and @denngay order by pn.id desc"
            End If
        End If

        dt_adapter = New SqlClient.SqlDataAdapter(strsql, connectstring)
        ' All three parameters are always added. The chosen query text decides which of them it
        ' actually uses.
        dt_adapter.SelectCommand.Parameters.AddWithValue("@ngayhomnay", ngayhomnay)
        dt_adapter.SelectCommand.Parameters.AddWithValue("@tungay", tungay & " 00:00:00 AM")
        dt_adapter.SelectCommand.Parameters.AddWithValue("@denngay", denngay & " 23:59:59 PM")
        dt_table = New DataTable("tbl_phieunhap")
        dt_adapter.Fill(dt_table)

        dt_view = New DataView(dt_table)

        gv1.DataSource = dt_view
        ' The column indexes follow the SELECT order: 0 number, 1 date, 2 payment type, 3 seller,
        ' 4 supplier name, 5 total, 6 month, 7 year, 8 supplier code, 9 ID, 10 staff code. Only 0,
        ' 1, 4 and 5 stay visible. Reordering the SELECT would break these indexes.
        GridView1.Columns(2).Visible = False
        GridView1.Columns(3).Visible = False
        GridView1.Columns(6).Visible = False
        GridView1.Columns(7).Visible = False
        GridView1.Columns(8).Visible = False
        GridView1.Columns(9).Visible = False
        GridView1.Columns(10).Visible = False
        For i = 0 To 10
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next

        GridView1.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(1).DisplayFormat.FormatType = FormatType.Custom

        GridView1.Columns(5).DisplayFormat.FormatString = "n0"
        GridView1.Columns(5).DisplayFormat.FormatType = FormatType.Custom

        ' The footer shows the sum of the totals of the rows currently in view.
        GridView1.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum

        GridView1.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"

        GridView1.Columns(0).Width = 70
        GridView1.Columns(1).Width = 80
        GridView1.Columns(4).Width = 180
        GridView1.Columns(5).Width = 120
        GridView1.Columns(6).Width = 50
        GridView1.Columns(7).Width = 50
        GridView1.Columns(8).Width = 50
        GridView1.Columns(9).Width = 50
        GridView1.Columns(10).Width = 50

        Dim re1 As New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        GridView1.Columns(4).ColumnEdit = RepositoryItemMemoEdit1
        ' If the remembered row no longer exists after the reload, the focus falls back to the
        ' first row and indext is reset to 0.
        If GridView1.RowCount > 0 Then
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If

            ' The selection state and the detail grid are refreshed from the focused row, because
            ' focusing a row in code does not go through the click or key handlers.
            socts = GridView1.GetRowCellValue(indext, "Số phiếu")
            idsua = Val(GridView1.GetRowCellValue(indext, "ID"))
            cmdChon.Enabled = True
            LoadCTP(idsua)
        Else
            cmdChon.Enabled = False
            ' With no receipts, the detail grid is rebound with id 0 rather than keeping the
            ' previous receipt's lines. The Chon button is disabled.
            LoadCTP(0)
        End If

        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Loads the line items of receipt id in their stored entry order (ct.stt). Each line gets its
    ''' item name through an inner join with tbl_mathang.
    ''' </summary>
    Private Sub LoadCTP(ByVal id As Integer)
        Dim strsql As String
        strsql = "select mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], ct.dvt AS [ĐVT],ct.solo as [Số lô],ct.handung as [Hạn dùng], ct.sl AS [SL], " & _
            "ct.dg AS [Đơn giá], ct.tt AS [Thành tiền], ct.km as [KM] FROM dbo.tbl_ctpNhap AS ct " & _
            "INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh " & _
            "WHERE ct.id = @id ORDER BY ct.stt"
        dt_adapter = New SqlClient.SqlDataAdapter(strsql, connectstring)
        dt_adapter.SelectCommand.Parameters.AddWithValue("@id", id)
        dt_table = New DataTable("tbl_ctpNhap")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)

        gv2.DataSource = dt_view

        ' The column indexes follow the SELECT order: 0 code, 1 name, 2 unit, 3 lot, 4 expiry, 5
        ' quantity, 6 unit price, 7 line total, 8 KM.
        For j = 0 To 8
            GridView2.Columns(j).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next

        GridView2.Columns(5).DisplayFormat.FormatString = "n0"
        GridView2.Columns(5).DisplayFormat.FormatType = FormatType.Custom

        ' The number of decimals for the unit price comes from ts_sole. For example, ts_sole = 2
        ' gives the format "n2".
        GridView2.Columns(6).DisplayFormat.FormatString = "n" & ts_sole
        GridView2.Columns(6).DisplayFormat.FormatType = FormatType.Custom

        GridView2.Columns(7).DisplayFormat.FormatString = "n0"
        GridView2.Columns(7).DisplayFormat.FormatType = FormatType.Custom

        GridView2.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"

        GridView2.Columns(0).Width = 50
        GridView2.Columns(1).Width = 120
        GridView2.Columns(2).Width = 50

        GridView2.Columns(5).Width = 50
        GridView2.Columns(6).Width = 100
        GridView2.Columns(7).Width = 120
        GridView2.Columns(8).Width = 50

        Dim re1 As New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        ' The name, lot and expiry columns use a memo editor so that long text can wrap inside the
        ' cell.
        GridView2.Columns(1).ColumnEdit = RepositoryItemMemoEdit2
        GridView2.Columns(3).ColumnEdit = RepositoryItemMemoEdit2
        GridView2.Columns(4).ColumnEdit = RepositoryItemMemoEdit2
    End Sub

    Private Sub frmImportPhieuNhap_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form whether or not cmdThoat is enabled.
        If e.KeyCode = Keys.Escape Then
            If cmdThoat.Enabled Then
                cmdThoat_Click(sender, e)
            End If
            Me.Close()
        End If
    End Sub

    Private Sub frmImportPhieuNhap_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        chkThang.Checked = True
        SetFont()
        LoadPhieu()
    End Sub

    ''' <summary>
    ''' Replaces the row indicator text with a 1-based row number. Negative handles, which are not
    ''' data rows, keep their default look.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim rowHandle = e.RowHandle
        If rowHandle >= 0 Then
            rowHandle = rowHandle + 1
            e.Info.DisplayText = rowHandle.ToString()
        End If
    End Sub

    Private Sub GridView2_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim rowHandle = e.RowHandle
        If rowHandle >= 0 Then
            rowHandle = rowHandle + 1
            e.Info.DisplayText = rowHandle.ToString()
        End If
    End Sub

    ''' <summary>
    ''' Moving through the rows with the keyboard updates the selection and reloads the detail grid,
    ''' the same way RowClick does. A negative focused handle disables cmdChon.
    ''' </summary>
    Private Sub GridView1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        If GridView1.FocusedRowHandle >= 0 Then
            indext = GridView1.FocusedRowHandle
            socts = GridView1.GetRowCellValue(indext, "Số phiếu")
            idsua = Val(GridView1.GetRowCellValue(indext, "ID"))
            LoadCTP(idsua)
            cmdChon.Enabled = True
        Else
            cmdChon.Enabled = False
        End If
    End Sub

    Private Sub GridView1_RowClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 Then
            indext = GridView1.FocusedRowHandle
            socts = GridView1.GetRowCellValue(indext, "Số phiếu")
            idsua = Val(GridView1.GetRowCellValue(indext, "ID"))
            LoadCTP(idsua)
            cmdChon.Enabled = True
        Else
            cmdChon.Enabled = False
        End If
    End Sub

    Private Sub cmdXem_Click(sender As System.Object, e As System.EventArgs) Handles cmdXem.Click
        ' The range is checked only in range mode. Leaving both pickers empty passes the check and
        ' lists every receipt.
        If chkThang.Checked = False Then
            If dTuthang.Text = "" And dDenthang.Text <> "" Then
                MsgBox("Thời gian tháng đầu không thể rổng")
                dTuthang.Focus()
                Exit Sub
            ElseIf dTuthang.Text <> "" And dDenthang.Text = "" Then
                MsgBox("Thời gian tháng sau không thể rổng")
                dDenthang.Focus()
                Exit Sub
            Else
                ' Only the year and month are compared. A start day later than the end day in the
                ' same month passes this check, and the query then returns no rows.
                If dTuthang.DateTime.Year > dDenthang.DateTime.Year Then
                    MsgBox("Thời gian không hợp lệ")
                    dDenthang.Focus()
                    Exit Sub
                ElseIf dTuthang.DateTime.Year = dDenthang.DateTime.Year And dTuthang.DateTime.Month > dDenthang.DateTime.Month Then
                    MsgBox("Thời gian không hợp lệ")
                    dDenthang.Focus()
                    Exit Sub
                End If
            End If
        End If
        LoadPhieu()
    End Sub

    ''' <summary>
    ''' Turning the check on empties and locks the pickers. Turning it off fills them with a range
    ''' running from the first day of the current year to today.
    ''' </summary>
    Private Sub chkThang_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkThang.CheckedChanged
        If chkThang.Checked Then
            dTuthang.Enabled = False
            dDenthang.Enabled = False
            dTuthang.Text = ""
            dDenthang.Text = ""
        Else
            dTuthang.Enabled = True
            dDenthang.Enabled = True
            Dim homNay As Date = Now
            ' Subtracting Day − 1 days gives the first of the month. Then subtracting Month − 1
            ' months gives January 1. For example, day 15 of month 4 minus 14 days gives day 1 of
            ' month 4, and minus 3 months gives day 1 of month 1.
            Dim ngaydauthang As Date = DateAdd("d", 0 - homNay.Day + 1, homNay.Date)
            Dim ngaydaunam As Date = DateAdd("m", 0 - ngaydauthang.Date.Month + 1, ngaydauthang.Date)
            dTuthang.EditValue = ngaydaunam
            dDenthang.EditValue = homNay.Date
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from the start picker to the end picker. Enter in the end picker runs the
    ''' search.
    ''' </summary>
    Private Sub dTuthang_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dTuthang.KeyDown
        If e.KeyCode = Keys.Return Then
            dDenthang.Focus()
        End If
    End Sub

    Private Sub dDenthang_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dDenthang.KeyDown
        If e.KeyCode = Keys.Return Then
            cmdXem_Click(sender, e)
        End If
    End Sub

    Private Sub cmdThoat_Click(sender As System.Object, e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub

    Private Sub cmdChon_Click(sender As System.Object, e As System.EventArgs) Handles cmdChon.Click
        ' Stops the import when no receipt has been selected since the form opened.
        If idsua <= 0 Then
            MsgBox("Vui lòng chọn phiếu nhập trước khi chọn")
            Exit Sub
        End If
        ' Hands the selected receipt id to the purchase-invoice form, then closes this dialog.
        frmHoaDonNhap.LoadPhieuNhap(idsua)
        MsgBox("Import thành công")
        Me.Close()
    End Sub

    Private Sub gv1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles gv1.KeyDown
        ' Enter and a left double-click on the receipt grid act like the Chon button. They only
        ' work while a row is selected, which is what keeps cmdChon enabled.
        If e.KeyCode = Keys.Enter Then
            If cmdChon.Enabled Then
                cmdChon_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub gv1_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles gv1.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If cmdChon.Enabled Then
                cmdChon_Click(sender, e)
            End If
        End If
    End Sub
End Class
