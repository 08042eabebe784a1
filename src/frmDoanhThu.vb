' Builds a per-item sales report: the user picks a period (date range, quarter of a year, or whole
' year) and a source (issue slips or invoices), and a grid shows summed quantity, VAT-inclusive
' amount, cost and profit for each row. The view button runs LoadXuat, which picks one SQL text
' from the period type, the radio buttons and the ts_sdhddt setting, fills a DataTable bound to
' the grid, then queries a stock table once per row by its ID kho to fill lot, expiry, cost and
' profit cells. The print button copies the grid's visible rows into tbl_inketquakinhdoanh and
' then builds an rpDoanhThu report whose data source reads that table back. Printing therefore
' shows whatever the grid last loaded, so LoadXuat must have run first. Column positions are fixed
' by the SELECT order, and most grid formatting and cell writes address columns by index.
Imports System.Data.SqlClient
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.DataAccess
Imports DevExpress.DataAccess.Sql
Imports DevExpress.XtraGrid.Columns
''' <summary>
''' Every load method reads and writes GridView1 columns by position: 0 Mã MH, 1 Tên mặt hàng, 2
''' ĐVT, 3 Số lô, 4 Hạn dùng, 5 Giá vốn, 6 Tiền vốn, 7 SL xuất, 8 Doanh thu, 9 Lãi/lổ, 10 DV, 11 KM,
''' 12 ID kho. Adding or reordering a column in the queries shifts every index used below.
''' </summary>
Public Class frmDoanhThu
#Region "VAR"
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' These three are replaced by new instances on each load, so the objects created here only
    ''' stand until the first query runs.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Period caption built in cmdIn_Click from the chosen report type and written to the report's
    ''' lblGiaiDoan label.
    ''' </summary>
    Private gd As String
    Private coct As Integer
    Dim amkho As String
#End Region

#Region "FUNCTION"
    ''' <summary>
    ''' Numbers the row indicator column from 1 instead of leaving it blank.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim iHandle As Integer = e.RowHandle
        ' Only data rows have handles of zero or more; group rows and other special rows have
        ' negative handles and keep the default indicator. Handle 0 displays "1", handle 4
        ' displays "5".
        If iHandle >= 0 Then
            iHandle = iHandle + 1
            e.Info.DisplayText = iHandle.ToString()
        End If
    End Sub
    ''' <summary>
    ''' Applies the shared font and focus colours from the ts_ settings to the grid, labels, editors
    ''' and buttons, and then lays the buttons and radio buttons out in one row.
    ''' </summary>
    Private Sub SetFont()
        ' Fonts change only when a font name is configured; with an empty name the designer fonts
        ' stay, but the colours and layout below are still applied.
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            Me.gv1.Font = ts_myFont

            'gridview1
            Me.GridView1.Appearance.FocusedRow.Font = ts_myFont
            Me.GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' The footer shows the column sums, so it gets its own bold font built from the same
            ' name and size rather than the shared font object.
            Me.GridView1.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            Me.GridView1.Appearance.GroupFooter.Font = ts_myFont
            Me.GridView1.Appearance.GroupPanel.Font = ts_myFont
            Me.GridView1.Appearance.GroupRow.Font = ts_myFont
            Me.GridView1.Appearance.HeaderPanel.Font = ts_myFont
            Me.GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            Me.GridView1.Appearance.OddRow.Font = ts_myFont
            Me.GridView1.Appearance.Row.Font = ts_myFont
            Me.GridView1.Appearance.SelectedRow.Font = ts_myFont

            Me.lblLoai.AppearanceItemCaption.Font = ts_myFont
            Me.lblTungay.AppearanceItemCaption.Font = ts_myFont
            Me.lblDenngay.AppearanceItemCaption.Font = ts_myFont
            Me.lblQuy.AppearanceItemCaption.Font = ts_myFont
            Me.lblNam.AppearanceItemCaption.Font = ts_myFont

            Me.cobLoai.Font = ts_myFont
            Me.cobLoai.Properties.AppearanceDisabled.Font = ts_myFont
            Me.cobLoai.Properties.AppearanceDropDown.Font = ts_myFont
            Me.cobLoai.Properties.AppearanceFocused.Font = ts_myFont

            Me.dTungay.Font = ts_myFont
            Me.dDenngay.Font = ts_myFont

            Me.cobQuy.Font = ts_myFont
            Me.cobQuy.Properties.AppearanceDisabled.Font = ts_myFont
            Me.cobQuy.Properties.AppearanceDropDown.Font = ts_myFont
            Me.cobQuy.Properties.AppearanceFocused.Font = ts_myFont

            Me.rdoMuaVaoBanRa.Font = ts_myFont
            Me.rdoHoaDonNhapXuat.Font = ts_myFont

            Me.dNam.Font = ts_myFont

            Me.cmdXem.Font = ts_myFont
            Me.cmdLoiNhuan.Font = ts_myFont
            Me.cmdIn.Font = ts_myFont
            Me.cmdThoat.Font = ts_myFont
        End If
        ' The colours are set outside the font check, so they apply even when no font name is
        ' configured.
        Me.GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid

        Me.dNam.Properties.AppearanceFocused.BackColor = ts_colorText
        Me.dTungay.Properties.AppearanceFocused.BackColor = ts_colorText
        Me.cobLoai.Properties.AppearanceFocused.BackColor = ts_colorText
        Me.cobQuy.Properties.AppearanceFocused.BackColor = ts_colorText

        ' Each control starts at the right edge of the one before it. For example, if cmdXem sits
        ' at Left 10 with Width 80, cmdLoiNhuan goes to 90. This keeps the buttons touching after
        ' the font change alters their widths. The radio buttons follow after a 5 pixel gap.
        Me.cmdLoiNhuan.Left = Me.cmdXem.Left + Me.cmdXem.Width
        Me.cmdIn.Left = Me.cmdLoiNhuan.Left + Me.cmdLoiNhuan.Width
        Me.cmdThoat.Left = cmdIn.Left + cmdIn.Width
        Me.rdoMuaVaoBanRa.Left = Me.cmdThoat.Left + Me.cmdThoat.Width + 5
        Me.rdoHoaDonNhapXuat.Left = Me.rdoMuaVaoBanRa.Left + Me.rdoMuaVaoBanRa.Width
    End Sub
    ''' <summary>
    ''' The three item texts are compared as literal strings in cobLoai_KeyDown,
    ''' cobLoai_SelectedIndexChanged, LoadXuat and cmdIn_Click, so a change to any text here must be
    ''' made in all of those places too.
    ''' </summary>
    Private Sub LoadLoai()
        Me.cobLoai.Properties.Items.Clear()
        Me.cobLoai.Properties.Items.Add("Giai đoạn")
        Me.cobLoai.Properties.Items.Add("Quý")
        Me.cobLoai.Properties.Items.Add("Năm")

        ' The first entry, the date-range type, is the default selection.
        Me.cobLoai.Text = Me.cobLoai.Properties.Items(0)
    End Sub

    ''' <summary>
    ''' Quarters 1 to 4. LoadXuat and cmdIn_Click map each number to three months or to a caption.
    ''' </summary>
    Private Sub LoadQuy()
        Me.cobQuy.Properties.Items.Clear()
        Me.cobQuy.Properties.Items.Add(1)
        Me.cobQuy.Properties.Items.Add(2)
        Me.cobQuy.Properties.Items.Add(3)
        Me.cobQuy.Properties.Items.Add(4)
    End Sub
    ''' <summary>
    ''' Fills the year list with a window of 21 years centred on today's year.
    ''' </summary>
    Private Sub LoadNam()
        Dim i As Integer
        Me.dNam.Properties.Items.Clear()

        Dim y0 As Integer
        y0 = Date.Now.Date.Year
        ' If the current year is Y, the loop adds Y-10 through Y+10 inclusive.
        For i = y0 - 10 To y0 + 10
            Me.dNam.Properties.Items.Add(i)
        Next
        ' Defaults to the current year, so quarter and year reports work without touching this
        ' box.
        Me.dNam.Text = y0
    End Sub
    ''' <summary>
    ''' Escape closes the form from anywhere the form receives the key.
    ''' </summary>
    Private Sub frmDoanhThu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Fonts and layout are applied first, then the three lists are filled. LoadLoai runs last so
    ''' the report type is chosen after the quarter and year lists already exist.
    ''' </summary>
    Private Sub frmDoanhThu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        coct = 1
        SetFont()
        LoadQuy()
        LoadNam()
        LoadLoai()

        ' Both dates default to today, so a date-range run with no changes covers only the current
        ' day.
        Me.dTungay.EditValue = Date.Now.Date
        Me.dDenngay.EditValue = Date.Now.Date
        ' Starting on the view button lets the user press Enter to run the default report
        ' immediately.
        Me.cmdXem.Select()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the first input the chosen report type needs: the start date, the
    ''' quarter, or the year. This matches the controls that cobLoai_SelectedIndexChanged enables.
    ''' </summary>
    Private Sub cobLoai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobLoai.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim loaibc As String = Me.cobLoai.Text
            If loaibc = "Giai đoạn" Then
                Me.dTungay.Focus()
            ElseIf loaibc = "Quý" Then
                Me.cobQuy.Focus()
            ElseIf loaibc = "Năm" Then
                Me.dNam.Focus()
            End If
        End If
    End Sub
    Private Sub cobLoai_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobLoai.SelectedIndexChanged
        Dim loaibc As String = Me.cobLoai.Text
        If loaibc = "Giai đoạn" Then
            Me.dTungay.Enabled = True
            Me.dDenngay.Enabled = True
            Me.cobQuy.Enabled = False
            Me.dNam.Enabled = False
        ElseIf loaibc = "Quý" Then
            Me.dTungay.Enabled = False
            Me.dDenngay.Enabled = False
            Me.cobQuy.Enabled = True
            Me.dNam.Enabled = True
        ElseIf loaibc = "Năm" Then
            Me.dTungay.Enabled = False
            Me.dDenngay.Enabled = False
            Me.cobQuy.Enabled = False
            Me.dNam.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' After a quarter comes the year, the second input the quarter report needs.
    ''' </summary>
    Private Sub cobQuy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobQuy.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.dNam.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter walks from the start date to the end date and then to the view button, completing the
    ''' date-range input order.
    ''' </summary>
    Private Sub dTungay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dTungay.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.dDenngay.Focus()
        End If
    End Sub
    Private Sub dDenngay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dDenngay.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmdXem.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The year is the last input for both the quarter and the year reports, so Enter goes straight
    ''' to the view button.
    ''' </summary>
    Private Sub dNam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dNam.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmdXem.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Loads any query text into the grid, applies the contains filter and number formats by
    ''' position, and sums columns 8 and 9. The query must return at least ten columns, or the index
    ''' loops throw.
    ''' </summary>
    Private Sub LoadNXT(ByVal sql As String)
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        ' DoEvents lets the loading form paint before Fill blocks the UI thread.
        Application.DoEvents()

        dt_adapter = New SqlClient.SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("tbl_vNhapXuatTon")
        ' The adapter is built from a connection string, so Fill opens and closes its own
        ' connection.
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        Me.gv1.DataSource = dt_view

        Dim i As Integer
        'cột từ 0-> 9 có kiểu autofilter=contains
        For i = 0 To 9
            ' Contains makes the filter row match any part of a cell's text rather than only its
            ' start.
            Me.GridView1.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next

        'cột từ 5->9 có kiểu dạng số
        For i = 5 To 9
            ' Format n0 shows numbers with group separators and no decimals; for example,
            ' 1234567.8 displays as 1,234,568.
            Me.GridView1.Columns(i).DisplayFormat.FormatString = "n0"
            Me.GridView1.Columns(i).DisplayFormat.FormatType = FormatType.Custom
        Next
        'Sum theo tiền
        Me.GridView1.Columns(8).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridView1.Columns(8).SummaryItem.DisplayFormat = "{0:n0}"

        Me.GridView1.Columns(9).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridView1.Columns(9).SummaryItem.DisplayFormat = "{0:n0}"

        Me.GridView1.BestFitColumns()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Picks one of several SELECT texts, fills the grid with them, then fills lot, expiry, cost
    ''' and profit cells row by row from a stock table. The period inputs are checked before any
    ''' query runs, and each failed check focuses the offending control and leaves the grid
    ''' unchanged.
    ''' </summary>
    Private Sub LoadXuat()
        Dim tungay, denngay, loai, sql As String
        Dim b As Date
        Dim qy As Double
        sql = ""
        Dim tk As ClsDuLieu
        tk = New ClsDuLieu

        ' Builds month/day/year text with two-digit month and day. For example, day 5 of month 3
        ' becomes "03/05/" followed by the year. This text goes straight into the BETWEEN bounds
        ' of the date-range queries.
        b = Me.dTungay.DateTime
        tungay = IIf(b.Day < 10, "0", "") & b.Day
        tungay = IIf(b.Month < 10, "0", "") & b.Month & "/" & tungay & "/" & b.Year
        b = Me.dDenngay.DateTime
        denngay = IIf(b.Day < 10, "0", "") & b.Day
        denngay = IIf(b.Month < 10, "0", "") & b.Month & "/" & denngay & "/" & b.Year

        ' The first radio reads issue slips and their detail lines; the other reads invoice
        ' tables.
        If Me.rdoMuaVaoBanRa.Checked Then
            loai = Me.cobLoai.Text
            If loai = "Giai đoạn" Then
                If Me.dTungay.Text = "" Then
                    MsgBox("Chưa chọn ngày bắt đầu")
                    Me.dTungay.Focus()
                    Exit Sub
                ElseIf Me.dDenngay.Text = "" Then
                    MsgBox("Chưa chọn ngày kết thúc")
                    Me.dDenngay.Focus()
                    Exit Sub
                Else
                    ' Groups detail lines by item, unit, DV, KM and ID kho, so one item can span
                    ' several rows when it came from different ID kho values. Doanh thu adds VAT
                    ' to each line's amount: tt 100000 with vat 10 gives 110000. Số lô, Hạn dùng,
                    ' Giá vốn, Tiền vốn and Lãi/lổ start as '' or 0 and are filled later from the
                    ' stock table. Slips with xuathuy other than 0 are excluded, and the range
                    ' runs from the first second of the start day to the last second of the end
                    ' day.
                    sql = "SELECT ct.mamh as [Mã MH], mh.tenmh as [Tên mặt hàng], ct.dvt as [ĐVT], '' AS [Số lô], '' AS [Hạn dùng], 0 AS [Giá vốn], 0 AS [Tiền vốn], SUM(ct.sl) AS [SL xuất], SUM(ct.tt+ct.tt*p.vat/100) AS [Doanh thu], 0 AS [Lãi/lổ], ct.dv as [DV], ct.km as [KM], ct.idtk as [ID kho] FROM dbo.tbl_ctpxuat AS ct INNER JOIN dbo.tbl_phieuxuat AS p ON ct.id = p.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE p.xuathuy=0 and p.ngaylap BETWEEN '" & tungay & " 00:00:00 AM' and '" & denngay & " 23:59:59 PM' GROUP BY ct.mamh, mh.tenmh, ct.dvt, ct.dv, ct.idtk, ct.km ORDER BY mh.tenmh"
                End If
            ElseIf loai = "Quý" Then
                ' Val returns 0 for empty or non-numeric text, so a blank quarter fails here.
                If Val(Me.cobQuy.Text) <= 0 Then
                    MsgBox("Quý không hợp lệ")
                    Me.cobQuy.Focus()
                    Exit Sub
                ElseIf Me.dNam.Text = "" Then
                    MsgBox("Năm không hợp lệ")
                    Me.dNam.Focus()
                    Exit Sub
                Else
                    ' Quarter q covers months 3q-2 to 3q of p.thang. For example, quarter 2 gives
                    ' months 4 to 6. The year comes from @nam.
                    qy = Val(Me.cobQuy.Text)
                    If qy = 1 Then 'Quý 1
                        sql = "SELECT ct.mamh as [Mã MH], mh.tenmh as [Tên mặt hàng], ct.dvt as [ĐVT], '' AS [Số lô], '' AS [Hạn dùng], 0 AS [Giá vốn], 0 AS [Tiền vốn], SUM(ct.sl) AS [SL xuất], SUM(ct.tt+ct.tt*p.vat/100) AS [Doanh thu], 0 AS [Lãi/lổ], ct.dv as [DV], ct.km as [KM], ct.idtk as [ID kho] FROM dbo.tbl_ctpxuat AS ct INNER JOIN dbo.tbl_phieuxuat AS p ON ct.id = p.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE  p.xuathuy=0 and (p.thang>=1 and p.thang<= 3) and p.nam=@nam GROUP BY ct.mamh, mh.tenmh, ct.dvt, ct.dv, ct.idtk, ct.km ORDER BY mh.tenmh"
                    ElseIf qy = 2 Then 'Quý 2
                        sql = "SELECT ct.mamh as [Mã MH], mh.tenmh as [Tên mặt hàng], ct.dvt as [ĐVT], '' AS [Số lô], '' AS [Hạn dùng], 0 AS [Giá vốn], 0 AS [Tiền vốn], SUM(ct.sl) AS [SL xuất], SUM(ct.tt+ct.tt*p.vat/100) AS [Doanh thu], 0 AS [Lãi/lổ], ct.dv as [DV], ct.km as [KM], ct.idtk as [ID kho] FROM dbo.tbl_ctpxuat AS ct INNER JOIN dbo.tbl_phieuxuat AS p ON ct.id = p.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE  p.xuathuy=0 and (p.thang>=4 and p.thang<= 6) and p.nam=@nam GROUP BY ct.mamh, mh.tenmh, ct.dvt, ct.dv, ct.idtk, ct.km ORDER BY mh.tenmh"
                    ElseIf qy = 3 Then 'Quý 3
                        sql = "SELECT ct.mamh as [Mã MH], mh.tenmh as [Tên mặt hàng], ct.dvt as [ĐVT], '' AS [Số lô], '' AS [Hạn dùng], 0 AS [Giá vốn], 0 AS [Tiền vốn], SUM(ct.sl) AS [SL xuất], SUM(ct.tt+ct.tt*p.vat/100) AS [Doanh thu], 0 AS [Lãi/lổ], ct.dv as [DV], ct.km as [KM], ct.idtk as [ID kho] FROM dbo.tbl_ctpxuat AS ct INNER JOIN dbo.tbl_phieuxuat AS p ON ct.id = p.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE  p.xuathuy=0 and (p.thang>=7 and p.thang<= 9) and p.nam=@nam GROUP BY ct.mamh, mh.tenmh, ct.dvt, ct.dv, ct.idtk, ct.km ORDER BY mh.tenmh"
                    ElseIf qy = 4 Then 'Quý 4
                        sql = "SELECT ct.mamh as [Mã MH], mh.tenmh as [Tên mặt hàng], ct.dvt as [ĐVT], '' AS [Số lô], '' AS [Hạn dùng], 0 AS [Giá vốn], 0 AS [Tiền vốn], SUM(ct.sl) AS [SL xuất], SUM(ct.tt+ct.tt*p.vat/100) AS [Doanh thu], 0 AS [Lãi/lổ], ct.dv as [DV], ct.km as [KM], ct.idtk as [ID kho] FROM dbo.tbl_ctpxuat AS ct INNER JOIN dbo.tbl_phieuxuat AS p ON ct.id = p.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE  p.xuathuy=0 and (p.thang>=10 and p.thang<= 12) and p.nam=@nam GROUP BY ct.mamh, mh.tenmh, ct.dvt, ct.dv, ct.idtk, ct.km ORDER BY mh.tenmh"
                    End If
                End If
            ElseIf loai = "Năm" Then
                If Me.dNam.Text = "" Then
                    MsgBox("Năm không hợp lệ")
                    Me.dNam.Focus()
                    Exit Sub
                Else
                    ' The whole-year query filters on p.nam alone.
                    sql = "SELECT ct.mamh as [Mã MH], mh.tenmh as [Tên mặt hàng], ct.dvt as [ĐVT], '' AS [Số lô], '' AS [Hạn dùng], 0 AS [Giá vốn], 0 AS [Tiền vốn], SUM(ct.sl) AS [SL xuất], SUM(ct.tt+ct.tt*p.vat/100) AS [Doanh thu], 0 AS [Lãi/lổ], ct.dv as [DV], ct.km as [KM], ct.idtk as [ID kho] FROM dbo.tbl_ctpxuat AS ct INNER JOIN dbo.tbl_phieuxuat AS p ON ct.id = p.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE  p.xuathuy=0 and p.nam=@nam GROUP BY ct.mamh, mh.tenmh, ct.dvt, ct.dv, ct.idtk, ct.km ORDER BY mh.tenmh"
                End If
            End If
        Else 'Hóa đơn
            ' The invoice queries use the same column list as the slip queries, so the column
            ' indices below still hold. They have no xuathuy condition.
            loai = Me.cobLoai.Text
            If loai = "Giai đoạn" Then
                If Me.dTungay.Text = "" Then
                    MsgBox("Chưa chọn ngày bắt đầu")
                    Me.dTungay.Focus()
                    Exit Sub
                ElseIf Me.dDenngay.Text = "" Then
                    MsgBox("Chưa chọn ngày kết thúc")
                    Me.dDenngay.Focus()
                    Exit Sub
                Else
                    ' When ts_sdhddt is 1, the query reads the tbl_cthddientu/tbl_hoadondientu
                    ' pair and filters on ngayph. Otherwise it reads the
                    ' tbl_cthdxuat/tbl_hoadonxuat pair and filters on ngayhd.
                    If ts_sdhddt = 1 Then
                        sql = "SELECT ct.mamh as [Mã MH], mh.tenmh as [Tên mặt hàng], ct.dvt as [ĐVT], '' AS [Số lô], '' AS [Hạn dùng], 0 AS [Giá vốn], 0 AS [Tiền vốn], SUM(ct.sl) AS [SL xuất], SUM(ct.tt+ct.tt*p.vat/100) AS [Doanh thu], 0 AS [Lãi/lổ], ct.dv as [DV], ct.km as [KM], ct.idtk as [ID kho] FROM dbo.tbl_cthddientu AS ct INNER JOIN dbo.tbl_hoadondientu AS p ON ct.id = p.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE p.ngayph BETWEEN '" & tungay & " 00:00:00 AM' and '" & denngay & " 23:59:59 PM' GROUP BY ct.mamh, mh.tenmh, ct.dvt, ct.dv, ct.idtk, ct.km ORDER BY mh.tenmh"
                    Else
                        sql = "SELECT ct.mamh as [Mã MH], mh.tenmh as [Tên mặt hàng], ct.dvt as [ĐVT], '' AS [Số lô], '' AS [Hạn dùng], 0 AS [Giá vốn], 0 AS [Tiền vốn], SUM(ct.sl) AS [SL xuất], SUM(ct.tt+ct.tt*p.vat/100) AS [Doanh thu], 0 AS [Lãi/lổ], ct.dv as [DV], ct.km as [KM], ct.idtk as [ID kho] FROM dbo.tbl_cthdxuat AS ct INNER JOIN dbo.tbl_hoadonxuat AS p ON ct.id = p.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE p.ngayhd BETWEEN '" & tungay & " 00:00:00 AM' and '" & denngay & " 23:59:59 PM' GROUP BY ct.mamh, mh.tenmh, ct.dvt, ct.dv, ct.idtk, ct.km ORDER BY mh.tenmh"
                    End If
                End If
            ElseIf loai = "Quý" Then
                ' The quarter and year checks match the issue-slip branch; only the table pair
                ' differs.
                If Val(Me.cobQuy.Text) <= 0 Then
                    MsgBox("Quý không hợp lệ")
                    Me.cobQuy.Focus()
                    Exit Sub
                ElseIf Me.dNam.Text = "" Then
                    MsgBox("Năm không hợp lệ")
                    Me.dNam.Focus()
                    Exit Sub
                Else
                    If ts_sdhddt = 1 Then
                        ' Uses the same three-month mapping as the slip queries, with the table
                        ' pair chosen by ts_sdhddt.
                        qy = Val(Me.cobQuy.Text)
                        If qy = 1 Then 'Quý 1
                            sql = "SELECT ct.mamh as [Mã MH], mh.tenmh as [Tên mặt hàng], ct.dvt as [ĐVT], '' AS [Số lô], '' AS [Hạn dùng], 0 AS [Giá vốn], 0 AS [Tiền vốn], SUM(ct.sl) AS [SL xuất], SUM(ct.tt+ct.tt*p.vat/100) AS [Doanh thu], 0 AS [Lãi/lổ], ct.dv as [DV], ct.km as [KM], ct.idtk as [ID kho] FROM dbo.tbl_cthddientu AS ct INNER JOIN dbo.tbl_hoadondientu AS p ON ct.id = p.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE (p.thang>=1 and p.thang<= 3) and p.nam=@nam GROUP BY ct.mamh, mh.tenmh, ct.dvt, ct.dv, ct.idtk, ct.km ORDER BY mh.tenmh"
                        ElseIf qy = 2 Then 'Quý 2
                            sql = "SELECT ct.mamh as [Mã MH], mh.tenmh as [Tên mặt hàng], ct.dvt as [ĐVT], '' AS [Số lô], '' AS [Hạn dùng], 0 AS [Giá vốn], 0 AS [Tiền vốn], SUM(ct.sl) AS [SL xuất], SUM(ct.tt+ct.tt*p.vat/100) AS [Doanh thu], 0 AS [Lãi/lổ], ct.dv as [DV], ct.km as [KM], ct.idtk as [ID kho] FROM dbo.tbl_cthddientu AS ct INNER JOIN dbo.tbl_hoadondientu AS p ON ct.id = p.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE (p.thang>=4 and p.thang<= 6) and p.nam=@nam GROUP BY ct.mamh, mh.tenmh, ct.dvt, ct.dv, ct.idtk, ct.km ORDER BY mh.tenmh"
                        ElseIf qy = 3 Then 'Quý 3
                            sql = "SELECT ct.mamh as [Mã MH], mh.tenmh as [Tên mặt hàng], ct.dvt as [ĐVT], '' AS [Số lô], '' AS [Hạn dùng], 0 AS [Giá vốn], 0 AS [Tiền vốn], SUM(ct.sl) AS [SL xuất], SUM(ct.tt+ct.tt*p.vat/100) AS [Doanh thu], 0 AS [Lãi/lổ], ct.dv as [DV], ct.km as [KM], ct.idtk as [ID kho] FROM dbo.tbl_cthddientu AS ct INNER JOIN dbo.tbl_hoadondientu AS p ON ct.id = p.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE (p.thang>=7 and p.thang<= 9) and p.nam=@nam GROUP BY ct.mamh, mh.tenmh, ct.dvt, ct.dv, ct.idtk, ct.km ORDER BY mh.tenmh"
                        ElseIf qy = 4 Then 'Quý 4
                            sql = "SELECT ct.mamh as [Mã MH], mh.tenmh as [Tên mặt hàng], ct.dvt as [ĐVT], '' AS [Số lô], '' AS [Hạn dùng], 0 AS [Giá vốn], 0 AS [Tiền vốn], SUM(ct.sl) AS [SL xuất], SUM(ct.tt+ct.tt*p.vat/100) AS [Doanh thu], 0 AS [Lãi/lổ], ct.dv as [DV], ct.km as [KM], ct.idtk as [ID kho] FROM dbo.tbl_cthddientu AS ct INNER JOIN dbo.tbl_hoadondientu AS p ON ct.id = p.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE (p.thang>=10 and p.thang<= 12) and p.nam=@nam GROUP BY ct.mamh, mh.tenmh, ct.dvt, ct.dv, ct.idtk, ct.km ORDER BY mh.tenmh"
                        End If
                    Else
                        qy = Val(Me.cobQuy.Text)
                        If qy = 1 Then 'Quý 1
                            sql = "SELECT ct.mamh as [Mã MH], mh.tenmh as [Tên mặt hàng], ct.dvt as [ĐVT], '' AS [Số lô], '' AS [Hạn dùng], 0 AS [Giá vốn], 0 AS [Tiền vốn], SUM(ct.sl) AS [SL xuất], SUM(ct.tt+ct.tt*p.vat/100) AS [Doanh thu], 0 AS [Lãi/lổ], ct.dv as [DV], ct.km as [KM], ct.idtk as [ID kho] FROM dbo.tbl_cthdxuat AS ct INNER JOIN dbo.tbl_hoadonxuat AS p ON ct.id = p.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE (p.thang>=1 and p.thang<= 3) and p.nam=@nam GROUP BY ct.mamh, mh.tenmh, ct.dvt, ct.dv, ct.idtk, ct.km ORDER BY mh.tenmh"
                        ElseIf qy = 2 Then 'Quý 2
                            sql = "SELECT ct.mamh as [Mã MH], mh.tenmh as [Tên mặt hàng], ct.dvt as [ĐVT], '' AS [Số lô], '' AS [Hạn dùng], 0 AS [Giá vốn], 0 AS [Tiền vốn], SUM(ct.sl) AS [SL xuất], SUM(ct.tt+ct.tt*p.vat/100) AS [Doanh thu], 0 AS [Lãi/lổ], ct.dv as [DV], ct.km as [KM], ct.idtk as [ID kho] FROM dbo.tbl_cthdxuat AS ct INNER JOIN dbo.tbl_hoadonxuat AS p ON ct.id = p.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE (p.thang>=4 and p.thang<= 6) and p.nam=@nam GROUP BY ct.mamh, mh.tenmh, ct.dvt, ct.dv, ct.idtk, ct.km ORDER BY mh.tenmh"
                        ElseIf qy = 3 Then 'Quý 3
                            sql = "SELECT ct.mamh as [Mã MH], mh.tenmh as [Tên mặt hàng], ct.dvt as [ĐVT], '' AS [Số lô], '' AS [Hạn dùng], 0 AS [Giá vốn], 0 AS [Tiền vốn], SUM(ct.sl) AS [SL xuất], SUM(ct.tt+ct.tt*p.vat/100) AS [Doanh thu], 0 AS [Lãi/lổ], ct.dv as [DV], ct.km as [KM], ct.idtk as [ID kho] FROM dbo.tbl_cthdxuat AS ct INNER JOIN dbo.tbl_hoadonxuat AS p ON ct.id = p.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE (p.thang>=7 and p.thang<= 9) and p.nam=@nam GROUP BY ct.mamh, mh.tenmh, ct.dvt, ct.dv, ct.idtk, ct.km ORDER BY mh.tenmh"
                        ElseIf qy = 4 Then 'Quý 4
                            sql = "SELECT ct.mamh as [Mã MH], mh.tenmh as [Tên mặt hàng], ct.dvt as [ĐVT], '' AS [Số lô], '' AS [Hạn dùng], 0 AS [Giá vốn], 0 AS [Tiền vốn], SUM(ct.sl) AS [SL xuất], SUM(ct.tt+ct.tt*p.vat/100) AS [Doanh thu], 0 AS [Lãi/lổ], ct.dv as [DV], ct.km as [KM], ct.idtk as [ID kho] FROM dbo.tbl_cthdxuat AS ct INNER JOIN dbo.tbl_hoadonxuat AS p ON ct.id = p.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE (p.thang>=10 and p.thang<= 12) and p.nam=@nam GROUP BY ct.mamh, mh.tenmh, ct.dvt, ct.dv, ct.idtk, ct.km ORDER BY mh.tenmh"
                        End If
                    End If
                End If
            ElseIf loai = "Năm" Then
                If Me.dNam.Text = "" Then
                    MsgBox("Năm không hợp lệ")
                    Me.dNam.Focus()
                    Exit Sub
                Else
                    ' The whole-year invoice query, again with the table pair chosen by ts_sdhddt.
                    If ts_sdhddt = 1 Then
                        sql = "SELECT ct.mamh as [Mã MH], mh.tenmh as [Tên mặt hàng], ct.dvt as [ĐVT], '' AS [Số lô], '' AS [Hạn dùng], 0 AS [Giá vốn], 0 AS [Tiền vốn], SUM(ct.sl) AS [SL xuất], SUM(ct.tt+ct.tt*p.vat/100) AS [Doanh thu], 0 AS [Lãi/lổ], ct.dv as [DV], ct.km as [KM], ct.idtk as [ID kho] FROM dbo.tbl_cthddientu AS ct INNER JOIN dbo.tbl_hoadondientu AS p ON ct.id = p.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE p.nam=@nam GROUP BY ct.mamh, mh.tenmh, ct.dvt, ct.dv, ct.idtk, ct.km ORDER BY mh.tenmh"
                    Else
                        sql = "SELECT ct.mamh as [Mã MH], mh.tenmh as [Tên mặt hàng], ct.dvt as [ĐVT], '' AS [Số lô], '' AS [Hạn dùng], 0 AS [Giá vốn], 0 AS [Tiền vốn], SUM(ct.sl) AS [SL xuất], SUM(ct.tt+ct.tt*p.vat/100) AS [Doanh thu], 0 AS [Lãi/lổ], ct.dv as [DV], ct.km as [KM], ct.idtk as [ID kho] FROM dbo.tbl_cthdxuat AS ct INNER JOIN dbo.tbl_hoadonxuat AS p ON ct.id = p.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE p.nam=@nam GROUP BY ct.mamh, mh.tenmh, ct.dvt, ct.dv, ct.idtk, ct.km ORDER BY mh.tenmh"
                    End If
                End If
            End If
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        dt_adapter = New SqlClient.SqlDataAdapter(sql, connectstring)
        ' @nam is added for every query type as the numeric value of the year text. The date-range
        ' queries do not reference it.
        dt_adapter.SelectCommand.Parameters.AddWithValue("@nam", Val(Me.dNam.Text))
        dt_table = New DataTable("tbl_Loadxuat")
        dt_adapter.Fill(dt_table)
        ' The grid binds to a new view over the new table, which replaces whatever the previous
        ' run showed.
        dt_view = New DataView(dt_table)
        Me.gv1.DataSource = dt_view

        Dim i As Integer
        'cột từ 0-> 10 có kiểu autofilter=contains
        For i = 0 To 10
            Me.GridView1.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next

        'cột từ 5->9 có kiểu dạng số
        For i = 5 To 9
            Me.GridView1.Columns(i).DisplayFormat.FormatString = "n0"
            Me.GridView1.Columns(i).DisplayFormat.FormatType = FormatType.Custom
        Next
        'Sum theo tiền
        Me.GridView1.Columns(6).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridView1.Columns(6).SummaryItem.DisplayFormat = "{0:n0}"

        Me.GridView1.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridView1.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"

        Me.GridView1.Columns(8).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridView1.Columns(8).SummaryItem.DisplayFormat = "{0:n0}"

        Me.GridView1.Columns(9).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridView1.Columns(9).SummaryItem.DisplayFormat = "{0:n0}"

        ' Clearing the column filters before the loop below makes RowCount include every loaded
        ' row, so each one gets its cost lookup.
        Me.GridView1.ClearColumnsFilter()
        Me.GridView1.BestFitColumns()
        Me.GridView1.UpdateCurrentRow()
        Dim cn As SqlConnection
        Dim cm As SqlCommand
        Dim dr As SqlDataReader
        ' Second pass: each grid row's ID kho selects a stock record, and the server computes cost
        ' and profit from that row's own quantity and amount.
        If Me.rdoMuaVaoBanRa.Checked Then
            cn = tk.GetConnect
            ' One connection is opened for the whole loop and closed after it, instead of one per
            ' row.
            cn.Open()
            For i = 0 To Me.GridView1.RowCount - 1
                ' Tiền vốn = dongia × SL xuất and Lãi/lổ = Doanh thu − Tiền vốn. For example, SL
                ' xuất 10, Doanh thu 1,100,000 and dongia 80,000 give Tiền vốn 800,000 and Lãi/lổ
                ' 300,000.
                sql = "SELECT solo AS [Số lô], handung AS [Hạn dùng], dongia AS [Giá vốn], dongia * @slxuat AS [Tiền vốn], @doanhthu - (dongia * @slxuat) AS [Lãi/lổ] FROM dbo.tbl_tonkho WHERE id = @idkho"
                cm = New SqlClient.SqlCommand(sql, cn)
                ' Values are read from the grid through LayGiaTri, so a missing cell is sent as
                ' SQL NULL.
                cm.Parameters.AddWithValue("@slxuat", LayGiaTri(i, "SL xuất"))
                cm.Parameters.AddWithValue("@doanhthu", LayGiaTri(i, "Doanh thu"))
                cm.Parameters.AddWithValue("@idkho", LayGiaTri(i, "ID kho"))
                dr = cm.ExecuteReader()
                If dr.Read Then
                    ' Số lô and Hạn dùng are read as strings into the columns that the base query
                    ' created as ''.
                    Me.GridView1.SetRowCellValue(i, Me.GridView1.Columns(3), dr.GetString(0))
                    Me.GridView1.SetRowCellValue(i, Me.GridView1.Columns(4), dr.GetString(1))
                    Me.GridView1.SetRowCellValue(i, Me.GridView1.Columns(5), dr.GetValue(2))
                    Me.GridView1.SetRowCellValue(i, Me.GridView1.Columns(6), dr.GetValue(3))
                    Me.GridView1.SetRowCellValue(i, Me.GridView1.Columns(9), dr.GetValue(4))
                Else
                    ' With no stock record, cost stays 0, so the profit cell is set to the full
                    ' Doanh thu.
                    Me.GridView1.SetRowCellValue(i, Me.GridView1.Columns(9), Me.GridView1.GetRowCellValue(i, "Doanh thu"))
                End If
                cm.Dispose()
                ' The reader must be closed before the next ExecuteReader on the same connection,
                ' which the next loop pass runs.
                dr.Close()
            Next
        Else
            ' The invoice source uses tbl_tonkhohd, which supplies only cost figures; Số lô and
            ' Hạn dùng stay as the empty strings from the base query.
            cn = tk.GetConnect
            cn.Open()
            For i = 0 To Me.GridView1.RowCount - 1
                sql = "SELECT dongia AS [Giá vốn], dongia * @slxuat AS [Tiền vốn], @doanhthu - (dongia * @slxuat) AS [Lãi/lổ] FROM dbo.tbl_tonkhohd WHERE id = @idkho"
                cm = New SqlClient.SqlCommand(sql, cn)
                cm.Parameters.AddWithValue("@slxuat", LayGiaTri(i, "SL xuất"))
                cm.Parameters.AddWithValue("@doanhthu", LayGiaTri(i, "Doanh thu"))
                cm.Parameters.AddWithValue("@idkho", LayGiaTri(i, "ID kho"))
                dr = cm.ExecuteReader()
                If dr.Read Then
                    ' Only columns 5, 6 and 9 are written here; the reader fields are positional,
                    ' so they must follow the SELECT order above.
                    Me.GridView1.SetRowCellValue(i, Me.GridView1.Columns(5), dr.GetValue(0))
                    Me.GridView1.SetRowCellValue(i, Me.GridView1.Columns(6), dr.GetValue(1))
                    Me.GridView1.SetRowCellValue(i, Me.GridView1.Columns(9), dr.GetValue(2))
                Else
                    Me.GridView1.SetRowCellValue(i, Me.GridView1.Columns(9), Me.GridView1.GetRowCellValue(i, "Doanh thu"))
                End If
                cm.Dispose()
                dr.Close()
            Next
        End If
        cn.Close()
        ' Refitted because the newly written cost and profit values can be wider than the zeros
        ' measured before.
        Me.GridView1.BestFitColumns()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Reads a grid cell by column field name, for use as a SQL parameter value.
    ''' </summary>
    Private Function LayGiaTri(ByVal dong As Integer, ByVal cot As String) As Object
        Dim giatri As Object = Me.GridView1.GetRowCellValue(dong, cot)
        ' A parameter whose value is Nothing is not sent at all, so Nothing is turned into
        ' DBNull.Value, which is sent as NULL.
        If giatri Is Nothing Then
            Return DBNull.Value
        End If
        Return giatri
    End Function
#End Region

#Region "BUTTON"
    Private Sub XemBo()

    End Sub

    ''' <summary>
    ''' Runs the report with the current type, period and source.
    ''' </summary>
    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        LoadXuat()
    End Sub

    ''' <summary>
    ''' Writes the grid rows into tbl_inketquakinhdoanh, builds the period caption and title, then
    ''' opens an rpDoanhThu report in a print window that reads those rows back.
    ''' </summary>
    Private Sub cmdIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIn.Click
        Dim sql, tungay, denngay, tenbc As String
        sql = ""
        Dim tk As ClsDuLieu
        tk = New ClsDuLieu
        Dim b As Date
        Dim i As Integer = 0
        Dim qy As Double

        b = Me.dTungay.DateTime
        tungay = IIf(b.Day < 10, "0", "") & b.Day
        tungay = IIf(b.Month < 10, "0", "") & b.Month & "/" & tungay & "/" & b.Year
        b = Me.dDenngay.DateTime
        denngay = IIf(b.Day < 10, "0", "") & b.Day
        denngay = IIf(b.Month < 10, "0", "") & b.Month & "/" & denngay & "/" & b.Year

        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        'Dùng cho in
        sql = "delete from tbl_inketquakinhdoanh"
        ' All earlier rows are deleted first, so the table holds only this print's data.
        tk.ExeCuteNonquery(sql)
        Dim cnIn As SqlConnection = tk.GetConnect
        cnIn.Open()
        ' The INSERT has no column list, so its 13 values go into the table's columns by position,
        ' in the same order as the grid columns.
        For i = 0 To Me.GridView1.RowCount - 1
            sql = "insert into tbl_inketquakinhdoanh values(@mamh,@tenmh,@dvt,@solo,@handung,@giavon,@tienvon,@slxuat,@doanhthu,@lailo,@dv,@km,@idkho)"
            Dim cmIn As New SqlCommand(sql, cnIn)
            cmIn.Parameters.AddWithValue("@mamh", LayGiaTri(i, "Mã MH"))
            cmIn.Parameters.AddWithValue("@tenmh", LayGiaTri(i, "Tên mặt hàng"))
            cmIn.Parameters.AddWithValue("@dvt", LayGiaTri(i, "ĐVT"))
            cmIn.Parameters.AddWithValue("@solo", LayGiaTri(i, "Số lô"))
            cmIn.Parameters.AddWithValue("@handung", LayGiaTri(i, "Hạn dùng"))
            cmIn.Parameters.AddWithValue("@giavon", LayGiaTri(i, "Giá vốn"))
            cmIn.Parameters.AddWithValue("@tienvon", LayGiaTri(i, "Tiền vốn"))
            cmIn.Parameters.AddWithValue("@slxuat", LayGiaTri(i, "SL xuất"))
            cmIn.Parameters.AddWithValue("@doanhthu", LayGiaTri(i, "Doanh thu"))
            cmIn.Parameters.AddWithValue("@lailo", LayGiaTri(i, "Lãi/lổ"))
            cmIn.Parameters.AddWithValue("@dv", LayGiaTri(i, "DV"))
            cmIn.Parameters.AddWithValue("@km", LayGiaTri(i, "KM"))
            cmIn.Parameters.AddWithValue("@idkho", LayGiaTri(i, "ID kho"))
            ' Each row is written by its own command on the shared open connection.
            cmIn.ExecuteNonQuery()
            cmIn.Dispose()
        Next
        cnIn.Close()
        frmFlash.Close()

        'Quý
        Dim loaibc As String = Me.cobLoai.Text
        ' The period is checked only after the table has been rewritten, so an exit here leaves
        ' the new rows in place and opens no report.
        If loaibc = "Giai đoạn" Then
            If Me.dTungay.Text = "" Then
                MsgBox("Chưa chọn ngày bắt đầu")
                Me.dTungay.Focus()
                Exit Sub
            End If
            If Me.dDenngay.Text = "" Then
                MsgBox("Chưa chọn ngày kết thúc")
                Me.dDenngay.Focus()
                Exit Sub
            End If
            ' The caption uses the editors' displayed text, so it follows their display format.
            gd = "Từ tháng " & Me.dTungay.Text & " đến tháng " & Me.dDenngay.Text
        ElseIf loaibc = "Quý" Then
            If Val(Me.cobQuy.Text) <= 0 Then
                MsgBox("Quý không hợp lệ")
                Me.cobQuy.Focus()
                Exit Sub
            End If
            If Me.dNam.Text = "" Then
                MsgBox("Năm không hợp lệ")
                Me.dNam.Focus()
                Exit Sub
            End If
            ' The quarter number only picks the caption text: quarter 3 with year text Y gives
            ' "Quý 3 năm Y".
            qy = Val(Me.cobQuy.Text)
            If qy = 1 Then
                gd = "Quý 1 năm " & Me.dNam.Text
            ElseIf qy = 2 Then
                gd = "Quý 2 năm " & Me.dNam.Text
            ElseIf qy = 3 Then
                gd = "Quý 3 năm " & Me.dNam.Text
            ElseIf qy = 4 Then
                gd = "Quý 4 năm " & Me.dNam.Text
            End If
        ElseIf loaibc = "Năm" Then
            If Me.dNam.Text = "" Then
                MsgBox("Năm không hợp lệ")
                Me.dNam.Focus()
                Exit Sub
            Else
                gd = "Năm " & Me.dNam.Text
            End If
        End If
        'tên báo cáo
        If Me.rdoMuaVaoBanRa.Checked Then
            ' The title follows the same radio button that chose the data source in LoadXuat.
            tenbc = "DOANH THU BÁN HÀNG HÓA DỊCH VỤ"
        Else
            tenbc = "DOANH THU XUẤT HÓA ĐƠN HÀNG HÓA DỊCH VỤ"
        End If

        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim Report As New rpDoanhThu
        ' The print date comes from the clock at print time, not from the chosen period.
        Dim ngayIn As Date = Now
        Report.lblNgay.Text = "Ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year
        Report.lblGiaiDoan.Text = gd
        ' Unit name, address and phone come from the ts_ settings.
        Report.lblDonVi.Text = ts_tendonvi
        Report.lblDiaChi.Text = ts_diachidonvi
        Report.lblDienThoai.Text = ts_dienthoaidv
        Report.lblTuaDe.Text = tenbc
        '-------------Kết nối nguồn dữ liệu--------------
        Dim ConnectionParameters As DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters
        ' The report opens its own connection, using SQL Server authentication with the stored
        ' server, database, login and password, rather than the grid's connection.
        ConnectionParameters = New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
        Dim SqlDataSource1 As DevExpress.DataAccess.Sql.SqlDataSource = New DevExpress.DataAccess.Sql.SqlDataSource(ConnectionParameters)
        Dim query As New CustomSqlQuery()
        query.Name = "CustomSqlQuery"
        ' The aliases repeat the grid's column names, so the grid filter copied below refers to
        ' columns this query also returns.
        sql = "SELECT mamh AS [Mã MH], tenmh AS [Tên mặt hàng], dvt AS ĐVT, solo AS [Số lô], handung AS [Hạn dùng], giavon AS [Giá vốn], tienvon AS [Tiền vốn], slxuat AS [SL xuất], doanhthu AS [Doanh thu], lailo AS [Lãi/lổ],  dv AS DV, km AS KM, idkho AS [ID kho] FROM dbo.tbl_inketquakinhdoanh"
        query.Sql = sql
        SqlDataSource1.Queries.Add(query)
        '----------------Kết thúc---------------------------
        Report.FilterString = Me.GridView1.ActiveFilterString
        ' The filter set just above is the grid's active filter criteria. Rows written to the table
        ' were already filtered, so applying it again keeps the same rows.
        Report.DataSource = SqlDataSource1
        ' The DataMember must equal query.Name above, or the report finds no data.
        Report.DataMember = "CustomSqlQuery"
        ' CreateDocument builds the pages before the viewer receives the report.
        Report.CreateDocument()
        Dim newfrm As New frmIn
        newfrm.Text = "Báo cáo doanh thu hàng hóa và dịch vụ"
        newfrm.DocumentViewer1.DocumentSource = Report
        newfrm.cmdCauHinh.Enabled = False
        ' The report window opens as an MDI child of frmMain, with its configuration button
        ' disabled.
        newfrm.MdiParent = frmMain
        newfrm.Show()
        newfrm.Focus()

        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub
#End Region

    ''' <summary>
    ''' Enter in the grid moves focus down one row and opens its editor instead of running the
    ''' grid's default Enter handling.
    ''' </summary>
    Private Sub gv1_ProcessGridKey(sender As Object, e As KeyEventArgs) Handles gv1.ProcessGridKey
        If e.KeyCode = Keys.Return Then
            ' On the last row, focus stays where it is.
            If Me.GridView1.FocusedRowHandle < Me.GridView1.RowCount - 1 Then
                Me.GridView1.FocusedRowHandle += 1
                Me.GridView1.ShowEditor()
            End If
            ' The key is marked handled in both cases, so the grid never processes Enter itself.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The profit form opens modally, and only after the grid holds at least one row.
    ''' </summary>
    Private Sub cmdLoiNhuan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoiNhuan.Click
        If Me.GridView1.RowCount <= 0 Then
            MsgBox("Không có số liệu để tính lợi nhuận")
        Else
            frmLoiNhuan.ShowDialog()
        End If
    End Sub
End Class
