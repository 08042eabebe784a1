' Loads quotes and their customers from SQL Server into a master grid, loads the focused quote's
' line items into a detail grid, and handles the new and cancel states of the quote header.
' LoadPhieu builds a date-filtered query and binds the result to gv1. It then copies the focused
' row into the header controls and form-level fields such as indext, idsua and makhs, and passes
' that row's ID to LoadCTP, which fills gv2. frmBaoGia_Load resets the form before calling
' LoadPhieu, cmdMoi_Click prepares a blank header with generated numbers, and cmdBoQua_Click
' restores the header from row indext. Each load overwrites the shared dt_adapter, dt_table and
' dt_view fields, so after LoadCTP they refer to item data, not the quote list.
Imports System.Data.SqlClient
Imports System.Data

Partial Public Class frmBaoGia
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the quote list and then the item grid for the focused quote. The checkbox takes
    ''' priority: when checked, only quotes dated today are listed, even if a date range is filled
    ''' in. With either range box empty, all quotes are listed. Otherwise the range filter applies.
    ''' </summary>
    Private Sub LoadPhieu()
        ' The caption is set before the splash is shown, and DoEvents lets the splash paint before
        ' the query blocks the UI thread.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim sql As String
        Dim i As Integer
        Dim mangayd As String

        Dim thangtd As String
        Dim ngaytd As String
        Dim namtd As String
        ' Now is read once, so the day, month and year below all come from the same instant, even
        ' across midnight.
        Dim homNay As Date = Now
        ' Day and month are zero-padded so mangayd matches the mm/dd/yyyy text from CONVERT style
        ' 101 in the query; for example, day 5 of month 3 gives "03/05/" followed by the year.
        If homNay.Date.Day < 10 Then
            ngaytd = "0" & homNay.Date.Day
        Else : ngaytd = homNay.Date.Day
        End If

        If homNay.Date.Month < 10 Then
            thangtd = "0" & homNay.Date.Month
        Else : thangtd = homNay.Date.Month
        End If
        namtd = homNay.Year
        mangayd = (thangtd & "/" & ngaytd & "/" & namtd)

        ' ngaytd, thangtd and namtd are reused for the range start, so mangayd must already be
        ' built before they are overwritten here.
        If dTuthang.DateTime.Day < 10 Then
            ngaytd = "0" & dTuthang.DateTime.Day
        Else : ngaytd = dTuthang.DateTime.Day
        End If

        If dTuthang.DateTime.Month < 10 Then
            thangtd = "0" & dTuthang.DateTime.Month
        Else : thangtd = dTuthang.DateTime.Month
        End If
        namtd = dTuthang.DateTime.Year
        Dim tungay As String = (thangtd & "/" & ngaytd & "/" & namtd)


        If dDenthang.DateTime.Day < 10 Then
            ngaytd = "0" & dDenthang.DateTime.Day
        Else : ngaytd = dDenthang.DateTime.Day
        End If

        If dDenthang.DateTime.Month < 10 Then
            thangtd = "0" & dDenthang.DateTime.Month
        Else : thangtd = dDenthang.DateTime.Month
        End If
        namtd = dDenthang.DateTime.Year
        Dim denngay As String = (thangtd & "/" & ngaytd & "/" & namtd)

        If chkThang.Checked = True Then
            ' Comparing the converted text ignores the time part of ngaylap, so a quote entered at
            ' any hour of today matches.
            sql = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], kh.tenkh as [Đơn vị mua], px.tongtien as [Tổng tiền],ghichu as [Ghi chú], px.thang as [Tháng], px.nam as [Năm], px.makh as [Mã KH],px.id as [ID] " &
                    "from dbo.tbl_baogia AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh " &
                    "where kh.makh=px.makh and CONVERT (VARCHAR(10), px.ngaylap, 101)=N'" & mangayd & "' " &
                    "order by px.id desc"
        ElseIf dTuthang.Text = "" Or dDenthang.Text = "" Then
            ' Because of the INNER JOIN, a quote whose makh has no row in tbl_khachhang is not
            ' listed, even in this unfiltered branch.
            sql = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], kh.tenkh as [Đơn vị mua], px.tongtien as [Tổng tiền],ghichu as [Ghi chú], px.thang as [Tháng], px.nam as [Năm], px.makh as [Mã KH],px.id as [ID] " &
                    "from dbo.tbl_baogia AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh " &
                    "where kh.makh=px.makh " &
                    "order by px.id desc"
        Else
            ' BETWEEN includes both bounds, so quotes from the whole of the end day are included
            ' along with those from the start day.
            sql = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], kh.tenkh as [Đơn vị mua], px.tongtien as [Tổng tiền],ghichu as [Ghi chú], px.thang as [Tháng], px.nam as [Năm], px.makh as [Mã KH],px.id as [ID] " &
                    "from dbo.tbl_baogia AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh " &
                    "where kh.makh=px.makh and px.ngaylap BETWEEN '" & tungay & " 00:00:00 AM' and '" & denngay & " 23:59:59 PM' " &
                    "order by px.id desc"
        End If
        ' The adapter is built from a connection string, so Fill opens and closes its own
        ' connection.
        dt_adapter = New SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("tbl_phieuxuat")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view

        ' Column indexes follow the SELECT order: columns 5 to 8 are Tháng, Năm, Mã KH and ID.
        ' They are hidden, but GetRowCellValue below can still read them.
        GridView1.Columns(5).Visible = False
        GridView1.Columns(6).Visible = False
        GridView1.Columns(7).Visible = False
        GridView1.Columns(8).Visible = False
        ' The bound 8 covers the nine selected columns. Adding a column to the SELECT means
        ' updating this bound and the indexes below.
        For i = 0 To 8
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next

        GridView1.Columns(6).Visible = False
        ' Set the style condition for Amount
        GridView1.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
        ' The grid shows dates day-first, independent of the month-first strings used to build the
        ' queries.
        GridView1.Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView1.Columns(3).DisplayFormat.FormatString = "n0"
        GridView1.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        ' The footer sums Tổng tiền over the rows the view currently shows, with no decimals.
        GridView1.Columns(3).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(3).SummaryItem.DisplayFormat = "{0:n0}"

        GridView1.Columns(0).Width = 80
        GridView1.Columns(1).Width = 100
        GridView1.Columns(2).Width = 150
        GridView1.Columns(3).Width = 120
        GridView1.Columns(4).Width = 150
        Dim sizeMemo As New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        ' Both columns use the form's RepositoryItemMemoEdit1 instance, so long customer names and
        ' notes use a memo editor.
        GridView1.Columns(2).ColumnEdit = RepositoryItemMemoEdit1
        GridView1.Columns(4).ColumnEdit = RepositoryItemMemoEdit1
        ' indext keeps the focused row across reloads. If it is out of range, focus falls back to
        ' row 0; for example, indext 7 with 5 rows selects row 0.
        If GridView1.RowCount > 0 Then
            If (indext >= 0 And indext <= GridView1.RowCount - 1) Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            ' The same block of copies from row indext is repeated in cmdBoQua_Click. A new header
            ' field must be added in every copy.
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
            socts = txtSoPhieu.Text
            ' The ID passes through Val into txtID, and LoadCTP below reads it back through
            ' txtID.EditValue.
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            idsua = txtID.Text
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            ngays = dNgayLap.EditValue
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
            makhs = txtMaKH.Text
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            MoButtonP(True, False, False, True, True, True)
            LoadCTP(Val(txtID.EditValue))
        Else
            ' With no quotes, LoadCTP(0) still binds the detail grid so it gets the eight columns
            ' that LoadCTP formats by index.
            XoaTextP()
            MoButtonP(True, False, False, False, False, False)
            LoadCTP(0)
        End If
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Fills gv2 with the line items of quote id, ordered by ct.stt. It replaces the shared
    ''' dt_adapter, dt_table and dt_view, so the list data loaded by LoadPhieu is no longer held in
    ''' them.
    ''' </summary>
    Private Sub LoadCTP(ByVal id As Integer)
        Dim sql As String
        Dim i As Integer
        sql = "select mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS [ĐVT], mh.bh as [BH (Tháng)], ct.serial as [Serial], ct.sl AS [SL], ct.dg AS [Đơn giá], ct.tt AS [Thành tiền] " &
              "FROM dbo.tbl_ctbaogia AS ct INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh " &
              "WHERE ct.id = " & id & " ORDER BY ct.stt"

        dt_adapter = New SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("tbl_ctpXuat")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view

        ' The bound 7 matches the eight selected item columns.
        For i = 0 To 7
            GridView2.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next

        ' Set the style condition for Amount
        GridView2.Columns(5).DisplayFormat.FormatString = "n0"
        ' SL is shown as a whole number, but unit price and amount below use ts_sole decimals.
        GridView2.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        ' ts_sole sets the decimal count; for example, ts_sole 2 gives "n2", which shows 1234.5 as
        ' 1,234.50.
        GridView2.Columns(6).DisplayFormat.FormatString = "n" & ts_sole
        GridView2.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView2.Columns(7).DisplayFormat.FormatString = "n" & ts_sole
        GridView2.Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom


        GridView2.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        ' The amount total is shown with no decimals, whatever ts_sole is.
        GridView2.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"

        ' Columns 0, 2 and 4 keep the grid's default width.
        GridView2.Columns(1).Width = 400
        GridView2.Columns(3).Width = 100
        GridView2.Columns(5).Width = 80
        GridView2.Columns(6).Width = 100
        GridView2.Columns(7).Width = 120
        Dim sizeMemo2 As New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        GridView2.Columns(1).ColumnEdit = RepositoryItemMemoEdit2
    End Sub

    ''' <summary>
    ''' Escape runs the cancel handler only when cmdBoQua is enabled, then closes the form in either
    ''' case.
    ''' </summary>
    Private Sub frmBaoGia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If cmdBoQua.Enabled = True Then
                cmdBoQua_Click(sender, e)
            End If
            Me.Close()
        End If
    End Sub

    Private Sub frmBaoGia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Checking chkThang before LoadPhieu means the form opens listing only today's quotes.
        chkThang.Checked = True
        SetFont()
        ' The unit-price box uses the same ts_sole decimals as the Đơn giá column in LoadCTP.
        txtDonGia.Properties.Mask.EditMask = "n" & ts_sole
        txtDonGia.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        txtDonGia.Properties.Mask.UseMaskAsDisplayFormat = True

        MoButtonP(True, False, False, False, False, False)
        MoButtonCT(False, False, False)
        moi = False
        sua = False
        MoTextP(False)
        MoTextCT(False)
        XoaTextP()
        XoaTextCT()
        ' LoadPhieu runs after the resets and calls MoButtonP again, so when quotes exist its
        ' arguments replace those set above.
        LoadPhieu()
        cmdMoi.Select()
        cochon = False
    End Sub

    ''' <summary>
    ''' Puts the first customer with macdinh=1 into the customer boxes, or blanks both boxes when
    ''' there is none.
    ''' </summary>
    Private Sub LoadMacDinh()
        Dim cls As New ClsDuLieu

        Dim sql As String
        Dim rd As SqlDataReader
        sql = "select makh,tenkh from tbl_khachhang where macdinh=1"

        rd = cls.ExeCuteReader(sql)
        If rd.Read Then
            txtMaKH.Text = rd.GetString(0)
            txtTenKH.Text = rd.GetString(1)
        Else : txtMaKH.Text = "" : txtTenKH.Text = ""
        End If
        rd.Close()
    End Sub

    Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
        moi = True : sua = False
        ' XoaTextP runs before the date is set, so the date is not cleared afterwards.
        MoTextP(True) : XoaTextP() : dNgayLap.EditValue = Now.Date
        MoButtonP(False, True, True, False, False, False)
        MoTextCT(True)
        MoButtonCT(True, False, False)
        XoaTextCT()
        ' Loading id 0 empties the item grid for the new quote.
        LoadCTP(0)
        Dim cls As New ClsDuLieu
        ' The new ID and quote number come from ClsDuLieu, from the id and sophieu columns of
        ' tbl_baogia.
        txtID.Text = cls.NextIdNum("tbl_baogia", "id")
        txtSoPhieu.Text = cls.NextId("tbl_baogia", "sophieu", 7)
        LoadMacDinh()
        ' Each new quote starts with this fixed note text, which the user can edit.
        txtGhichu.Text = "- Báo giá trên bao gồm vat và có thể thay đổi theo tình hình thực tế." & vbCrLf &
                        "- Cam kết bán hàng đúng chất lượng sản phẩm, phù hợp giá cả." & vbCrLf &
                        "- Trường hợp không bảo hành: Cháy, nổ IC, chip... do khách hàng tự tháo lắp hoặc sửa chữa; Do thiên tai, va đập, rơi vỡ, chập cháy mạch điện, chập nguồn điện; Tem phải còn nguyên vẹn không tẩy xóa."
        txtSoPhieu.Focus()
    End Sub

    ''' <summary>
    ''' Disables Add, Delete and Update and resets their captions. The header is then restored from
    ''' row indext, depending on whether a new quote or an edit is being cancelled.
    ''' </summary>
    Private Sub cmdBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoQua.Click
        cmdAdd.Enabled = False : cmdDelete.Enabled = False : cmdUpdate.Enabled = False
        cmdAdd.Text = "Thêm" : cmdDelete.Text = "Xóa" : cmdUpdate.Text = "Sửa"

        If moi = True Then
            moi = False
            If GridView1.RowCount > 0 Then
                ' A negative indext is replaced with row 0, and focus moves there before the
                ' values are copied.
                If indext >= 0 Then
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                    socts = txtSoPhieu.Text
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = txtID.Text
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    ngays = dNgayLap.EditValue
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    makhs = txtMaKH.Text
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    MoButtonP(True, False, False, True, True, True)
                    LoadCTP(Val(txtID.EditValue))
                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0

                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                    socts = txtSoPhieu.Text
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = txtID.Text
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    ngays = dNgayLap.EditValue
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    makhs = txtMaKH.Text
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    MoButtonP(True, False, False, True, True, True)
                    LoadCTP(Val(txtID.EditValue))
                End If
            Else
                ' With an empty list, cancelling a new quote leaves a blank header and an empty
                ' item grid.
                XoaTextP()
                MoButtonP(True, False, False, False, False, False)
                LoadCTP(0)
            End If
        Else
            ' Cancelling an edit reads row indext without a range check, relying on it still
            ' pointing at a listed row.
            sua = False
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
            socts = txtSoPhieu.Text
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            idsua = txtID.Text
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            ngays = dNgayLap.EditValue
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
            makhs = txtMaKH.Text
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            MoButtonP(True, False, False, True, True, True)
            LoadCTP(Val(txtID.EditValue))
            cmdDelete.Text = "Xóa" : cmdUpdate.Text = "Sửa"
        End If

        ' Both branches end with the header and item inputs closed, the item inputs cleared and
        ' the item buttons off.
        suact = False : MoTextP(False) : MoTextCT(False)
        XoaTextCT() : MoButtonCT(False, False, False)
    End Sub

    ''' <summary>
    ''' Returns the current local time as "MM/dd/yyyy HH:mm:ss" in 24-hour form. For example,
    ''' 9:07:03 on day 5 of month 3 gives "03/05/", then the year, then " 09:07:03".
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim ngay, thang, nam As String
        Dim bayGio As Date = Now
        If bayGio.Day < 10 Then
            ngay = "0" & bayGio.Day
        Else : ngay = bayGio.Day
        End If

        If bayGio.Month < 10 Then
            thang = "0" & bayGio.Month
        Else : thang = bayGio.Month
        End If
        nam = bayGio.Year
        Dim timenow As String = (thang & "/" & ngay & "/" & nam)

        If bayGio.Hour < 10 Then
            timenow = timenow & " 0" & bayGio.Hour
        Else : timenow = timenow & " " & bayGio.Hour
        End If

        If bayGio.Minute < 10 Then
            timenow = timenow & ":0" & bayGio.Minute
        Else : timenow = timenow & ":" & bayGio.Minute
        End If

        If bayGio.Second < 10 Then
            timenow = timenow & ":0" & bayGio.Second
        Else : timenow = timenow & ":" & bayGio.Second
        End If
        Return timenow
    End Function
End Class
