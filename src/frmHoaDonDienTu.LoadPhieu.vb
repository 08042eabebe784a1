' Lists e-invoice headers from tbl_hoadondientu joined to tbl_khachhang in an upper DevExpress
' grid, shows the items of the selected header in a lower grid, and prepares the form for a new
' invoice. LoadPhieu builds one of three queries from chkThang, the two date pickers and chkHuy.
' It fills the grid and copies the row at indext into the header editors and form-level fields,
' then calls LoadCTP with that row's id. dt_adapter, dt_table and dt_view are shared form fields
' that both loads reassign, so once LoadPhieu returns they hold the detail table. The Load event
' and cmdMoi reset editors and buttons before calling these loaders.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmHoaDonDienTu
    Inherits System.Windows.Forms.Form

    Private Sub LoadPhieu()

        ' DoEvents lets the splash form paint before the blocking query below runs.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim str_queryTu As String
        Dim str_queryDen As String
        Dim str_query As String
        Dim str_queryTuOn As String
        Dim str_xoa As String
        Dim str_thang As String
        Dim i As Integer
        Dim template As RepositoryItemMemoEdit
        Dim ngay As String

        Dim homNay As Date = Now
        ' Day and month are zero-padded by hand so each date string is MM/dd/yyyy: day 7 and month
        ' 11 give ngay "07" and str_thang "11", then "11/07/" plus the year.
        If (homNay.Day < 10) Then
            ngay = "0" & homNay.Day
        Else
            ngay = homNay.Day
        End If

        If (homNay.Month < 10) Then
            str_thang = "0" & homNay.Month
        Else
            str_thang = homNay.Month
        End If

        ' This matches the text CONVERT(VARCHAR(10), ..., 101) produces, so the today query
        ' compares two strings of the same shape.
        str_queryTuOn = str_thang & "/" & ngay & "/" & homNay.Year

        ' The range start and end are padded the same way even when the pickers are empty, but
        ' they are only used by the range query.
        If (dTuthang.DateTime.Day < 10) Then
            ngay = "0" & dTuthang.DateTime.Day
        Else
            ngay = dTuthang.DateTime.Day
        End If

        If (dTuthang.DateTime.Month < 10) Then
            str_thang = "0" & dTuthang.DateTime.Month
        Else
            str_thang = dTuthang.DateTime.Month
        End If

        str_queryTu = str_thang & "/" & ngay & "/" & dTuthang.DateTime.Year

        If (dDenthang.DateTime.Day < 10) Then
            ngay = "0" & dDenthang.DateTime.Day
        Else
            ngay = dDenthang.DateTime.Day
        End If

        If (dDenthang.DateTime.Month < 10) Then
            str_thang = "0" & dDenthang.DateTime.Month
        Else
            str_thang = dDenthang.DateTime.Month
        End If

        str_queryDen = str_thang & "/" & ngay & "/" & dDenthang.DateTime.Year

        ' Rows are limited to hd.xoa=1 or to hd.xoa=0, so a single listing never mixes both.
        If chkHuy.Checked = True Then
            str_xoa = " and hd.xoa=1"
        Else
            str_xoa = " and hd.xoa=0"
        End If

        ' chkThang overrides the pickers: only invoices whose ngayhd falls on today's calendar
        ' date are listed, since converting to style 101 drops the time part.
        If (chkThang.Checked) Then
            str_query = "SELECT hd.sohd AS [Số HĐ], hd.khhd AS KHHĐ, hd.ngayhd AS [Ngày HĐ], hd.ngayph AS [Ngày PH], hd.vat as [Vat], hd.httt AS [Hình thức TT], hd.tennguoimua AS [Người mua], kh.tenkh AS [Đơn vị mua], hd.tienchuav AS [Tiền chưa vat], hd.tienv AS [Tiền vat],  hd.tiencov AS [Tổng tiền], hd.thang AS Tháng, hd.nam AS Năm, hd.makh as [Mã KH], hd.id AS ID, hd.manv AS [Mã NV], hd.thanhtoan as [Thanh toán], hd.phathanh as [Phát hành], hd.xoa as [Xoá], hd.ghichu as [Ghi chú] FROM dbo.tbl_hoadondientu AS hd INNER JOIN dbo.tbl_khachhang AS kh ON hd.makh = kh.makh and CONVERT (VARCHAR(10), hd.ngayhd, 101)=N'" & str_queryTuOn & "'" & str_xoa & " order by hd.id desc"

        Else
            ' With either range picker empty, every date is listed and only the cancelled filter
            ' applies.
            If (dTuthang.Text = "") Or (dDenthang.Text = "") Then
                str_query = "SELECT hd.sohd AS [Số HĐ], hd.khhd AS KHHĐ, hd.ngayhd AS [Ngày HĐ], hd.ngayph AS [Ngày PH], hd.vat as [Vat], hd.httt AS [Hình thức TT], hd.tennguoimua AS [Người mua], kh.tenkh AS [Đơn vị mua], hd.tienchuav AS [Tiền chưa vat], hd.tienv AS [Tiền vat],  hd.tiencov AS [Tổng tiền], hd.thang AS Tháng, hd.nam AS Năm, hd.makh as [Mã KH], hd.id AS ID, hd.manv AS [Mã NV], hd.thanhtoan as [Thanh toán], hd.phathanh as [Phát hành], hd.xoa as [Xoá], hd.ghichu as [Ghi chú] FROM dbo.tbl_hoadondientu AS hd INNER JOIN dbo.tbl_khachhang AS kh ON hd.makh = kh.makh" & str_xoa & " order by hd.id desc"


            Else
                ' Both bounds are built month-first like style 101 and are compared against
                ' hd.ngayhd as a date value.
                str_query = "SELECT hd.sohd AS [Số HĐ], hd.khhd AS KHHĐ, hd.ngayhd AS [Ngày HĐ], hd.ngayph AS [Ngày PH], hd.vat as [Vat], hd.httt AS [Hình thức TT], hd.tennguoimua AS [Người mua], kh.tenkh AS [Đơn vị mua], hd.tienchuav AS [Tiền chưa vat], hd.tienv AS [Tiền vat],  hd.tiencov AS [Tổng tiền], hd.thang AS Tháng, hd.nam AS Năm, hd.makh as [Mã KH], hd.id AS ID, hd.manv AS [Mã NV], hd.thanhtoan as [Thanh toán], hd.phathanh as [Phát hành], hd.xoa as [Xoá], hd.ghichu as [Ghi chú] FROM dbo.tbl_hoadondientu AS hd INNER JOIN dbo.tbl_khachhang AS kh ON hd.makh = kh.makh and hd.ngayhd BETWEEN '" & str_queryTu & " 00:00:00 AM' and '" & str_queryDen & " 23:59:59 PM '" & str_xoa & " order by hd.id desc"

            End If
        End If

        ' Columns come back in SELECT order, and every index used below depends on it: 0 Số HĐ, 2
        ' Ngày HĐ, 7 Đơn vị mua, 8–10 the three money columns, 14 ID, 19 Ghi chú. Adding or moving
        ' a selected column shifts them all.
        dt_adapter = New SqlDataAdapter(str_query, connectstring)
        dt_table = New DataTable("tbl_hoadondientu")
        dt_adapter.Fill(dt_table)

        dt_view = New DataView(dt_table)

        ' Binding creates the grid columns, so the index-based settings that follow must come
        ' after this line.
        gv1.DataSource = dt_view
        ' Hidden columns stay in the data and are still read by caption when the focused row is
        ' copied into the editors below.
        GridView1.Columns(1).Visible = False
        GridView1.Columns(5).Visible = False
        GridView1.Columns(6).Visible = False

        GridView1.Columns(11).Visible = False
        GridView1.Columns(12).Visible = False
        GridView1.Columns(13).Visible = False
        GridView1.Columns(14).Visible = False
        GridView1.Columns(15).Visible = False
        GridView1.Columns(16).Visible = False
        GridView1.Columns(18).Visible = False
        GridView1.Columns(19).Visible = False

        ' The loop stops at 18, so column 19 (Ghi chú) keeps its default auto-filter condition.
        For i = 0 To 18
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        ' Ngày HĐ is shown day-first even though the queries compare dates month-first.
        GridView1.Columns(2).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime

        ' The three money columns show whole numbers with group separators, and their sums use the
        ' same n0 format.
        GridView1.Columns(8).DisplayFormat.FormatString = "n0"
        GridView1.Columns(8).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric

        GridView1.Columns(9).DisplayFormat.FormatString = "n0"
        GridView1.Columns(9).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric

        GridView1.Columns(10).DisplayFormat.FormatString = "n0"
        GridView1.Columns(10).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric

        'define the summary item
        'tong tien
        GridView1.Columns(8).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(8).SummaryItem.DisplayFormat = "{0:n0}"
        'tong tien
        GridView1.Columns(9).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(9).SummaryItem.DisplayFormat = "{0:n0}"
        'tong tien
        GridView1.Columns(10).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(10).SummaryItem.DisplayFormat = "{0:n0}"

        GridView1.Columns(0).Width = 70
        GridView1.Columns(2).Width = 80
        GridView1.Columns(3).Width = 80

        GridView1.Columns(4).Width = 40

        GridView1.Columns(7).Width = 200

        GridView1.Columns(8).Width = 100
        GridView1.Columns(9).Width = 100
        GridView1.Columns(10).Width = 120

        template = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        ' Đơn vị mua is shown through the form's RepositoryItemMemoEdit1 memo editor, which can
        ' display multi-line names.
        GridView1.Columns(7).ColumnEdit = RepositoryItemMemoEdit1


        ' A previous indext is kept when it is still within 0 to RowCount-1; otherwise it resets
        ' to 0. With 5 rows, indext 7 becomes 0, so a reload that shrinks the list still selects a
        ' valid row.
        If GridView1.RowCount > 0 Then
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            ' Val turns the ID cell into a number for txtID, and idsua is parsed back from that
            ' text.
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            idsua = CInt(txtID.Text)
            txtSoHD.Text = (GridView1.GetRowCellValue(indext, "Số HĐ"))
            socts = (GridView1.GetRowCellValue(indext, "Số HĐ"))
            txtKHHD.Text = (GridView1.GetRowCellValue(indext, "KHHĐ"))
            kyhieus = (GridView1.GetRowCellValue(indext, "KHHĐ"))
            dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
            ngays = CType(dNgayHD.EditValue, Date)
            txtNgayPH.Text = GridView1.GetRowCellValue(indext, "Ngày PH")
            thanhtoan = GridView1.GetRowCellValue(indext, "Thanh toán")
            phathanh = GridView1.GetRowCellValue(indext, "Phát hành")
            xoabo = GridView1.GetRowCellValue(indext, "Xoá")
            txtNguoiMua.Text = GridView1.GetRowCellValue(indext, "Người mua")
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
            makhs = txtMaKH.Text
            cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
            txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
            ' nos is 1 only when the payment method cell equals "Công nợ"; any other value gives
            ' 0.
            If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                nos = 1
            Else
                nos = 0
            End If

            txtVat.EditValue = GridView1.GetRowCellValue(indext, "Vat")
            vats = txtVat.EditValue
            txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
            txtTongTien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
            tiennos = CDbl(GridView1.GetRowCellValue(indext, "Tổng tiền"))
            ts = CInt(GridView1.GetRowCellValue(indext, "Tháng"))
            ns = CInt(GridView1.GetRowCellValue(indext, "Năm"))
            manv = (GridView1.GetRowCellValue(indext, "Mã NV"))

            MoButtonP(True, False, False, True, True, True)
            ' For rows with Xoá equal to 1, cmdXoa and cmdSua are disabled after MoButtonP has set
            ' the buttons.
            If xoabo = 1 Then
                cmdXoa.Enabled = False
                cmdSua.Enabled = False
            End If

            ' The detail grid follows the header selected above, keyed by the ID just placed in
            ' txtID.
            LoadCTP(Val(txtID.EditValue))
        Else
            ' LoadCTP(0) still runs so the detail grid is rebound and its columns configured even
            ' when no header is listed.
            XoaTextP()
            MoButtonP(True, False, False, False, False, False)
            LoadCTP(0)
        End If
        frmFlash.Close()
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Fills GridView2 with the lines of invoice id in ct.stt order, replacing the shared
    ''' dt_adapter, dt_table and dt_view. Column order is 0 Mã MH, 1 Tên mặt hàng, 2 ĐVT, 3 SL, 4
    ''' Đơn giá, 5 Thành tiền, 6 DV, 7 KM, 8 ID.
    ''' </summary>
    Private Sub LoadCTP(ByVal id As Integer)
        Dim str_query As String
        Dim template As RepositoryItemMemoEdit
        Dim i As Integer

        str_query = "select mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], ct.dvt AS [ĐVT], ct.sl AS [SL], ct.dg AS [Đơn giá], ct.tt AS [Thành tiền], ct.dv as [DV], km as [KM], ct.idtk as [ID] FROM dbo.tbl_cthddientu AS ct INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE ct.id = " & id & " ORDER BY ct.stt"
        dt_adapter = New SqlDataAdapter(str_query, connectstring)
        dt_table = New DataTable("tbl_cthdXuat")
        dt_adapter.Fill(dt_table)

        dt_view = New DataView(dt_table)

        gv2.DataSource = dt_view
        For i = 0 To 8
            GridView2.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next

        ' The SL decimals follow ts_sole, so ts_sole 2 gives "n2" and 1234.5 shows as 1,234.50.
        ' The Load event uses the same value for the txtDonGia mask.
        GridView2.Columns(3).DisplayFormat.FormatString = "n" & ts_sole
        GridView2.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric

        GridView2.Columns(4).DisplayFormat.FormatString = "n0"
        GridView2.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric

        GridView2.Columns(5).DisplayFormat.FormatString = "n0"
        GridView2.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric

        'tong tien
        GridView2.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        ' Only Thành tiền is totalled in the detail grid.
        GridView2.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"

        GridView2.Columns(0).Width = 60
        GridView2.Columns(1).Width = 250
        GridView2.Columns(2).Width = 60
        GridView2.Columns(3).Width = 50
        GridView2.Columns(4).Width = 100
        GridView2.Columns(5).Width = 120
        GridView2.Columns(6).Width = 50
        GridView2.Columns(7).Width = 50
        GridView2.Columns(8).Width = 50

        template = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        ' Tên mặt hàng uses the form's RepositoryItemMemoEdit2 memo editor.
        GridView2.Columns(1).ColumnEdit = RepositoryItemMemoEdit2


    End Sub

    ''' <summary>
    ''' Escape first runs cmdBoQua_Click when that button is enabled, then closes the form in every
    ''' case.
    ''' </summary>
    Private Sub frmHoaDonDienTu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If cmdBoQua.Enabled = True Then
                cmdBoQua_Click(sender, e)
            End If
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' chkThang is checked before LoadPhieu, so the first listing shows today's invoices. Editors
    ''' are locked and cleared, and flags reset, before the load selects a row.
    ''' </summary>
    Private Sub frmHoaDonDienTu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkThang.Checked = True

        SetFont()
        txtDonGia.Properties.Mask.EditMask = "n" & ts_sole
        txtDonGia.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        txtDonGia.Properties.Mask.UseMaskAsDisplayFormat = True

        moi = False
        sua = False
        MoTextP(False)
        MoTextCT(False)
        XoaTextP()
        XoaTextCT()
        MoButtonP(True, False, False, False, False, False)
        MoButtonCT(False, False, False)
        LoadPhieu()
        cmdMoi.Select()

        cochon = False

    End Sub

    ''' <summary>
    ''' Takes the first customer read with macdinh=1. With no such customer the code and name are
    ''' cleared, and with several, the query gives no order to choose which one is read. The VAT and
    ''' payment-method defaults come from ts_vatmd and ts_thanhtoanmd.
    ''' </summary>
    Private Sub LoadMacDinh()
        Dim ClsDuLieu As ClsDuLieu
        Dim Reader As SqlDataReader
        Dim Query As String
        ClsDuLieu = New ClsDuLieu

        Query = "select makh,tenkh from tbl_khachhang where macdinh=1"
        Reader = ClsDuLieu.ExeCuteReader(Query)

        If Reader.Read Then
            txtMaKH.Text = Reader.GetString(0)
            txtTenKH.Text = Reader.GetString(1)
        Else
            txtMaKH.Text = ""
            txtTenKH.Text = ""
        End If

        ' The reader is closed before the defaults are set.
        Reader.Close()
        txtVat.Text = ts_vatmd
        cobHTTT.Text = ts_thanhtoanmd

    End Sub

    ''' <summary>
    ''' Puts the form into new-invoice mode (moi True, sua False).
    ''' </summary>
    Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
        moi = True
        sua = False
        MoTextP(True)
        ' XoaTextP clears the header editors before the date, ID, number, symbol and LoadMacDinh
        ' defaults are filled, so none of them are wiped.
        XoaTextP()
        dNgayHD.EditValue = Now.Date
        MoButtonP(False, True, True, False, False, False)

        MoTextCT(True)
        MoButtonCT(True, False, False)
        XoaTextCT()
        ' LoadCTP(0) rebinds the detail grid so lines of the previously selected invoice are no
        ' longer shown.
        LoadCTP(0)

        Dim tmp As New ClsDuLieu
        txtID.Text = tmp.NextIdNum("tbl_hoadondientu", "id")
        ' The invoice number starts as the fixed text "0000000", and the symbol comes from
        ' ts_khhd.
        txtSoHD.Text = "0000000"
        txtKHHD.Text = ts_khhd
        LoadMacDinh()
        ' When ts_chopepnhapngay is 1 the cursor starts on the invoice date; otherwise it starts
        ' on VAT.
        If ts_chopepnhapngay = 1 Then
            dNgayHD.Focus()
        Else
            txtVat.Focus()
        End If
    End Sub


End Class
