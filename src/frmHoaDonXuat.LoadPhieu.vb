' Drives a form for outgoing invoices. It switches which header and line editors and command
' buttons can be used, checks the required header fields, and loads the invoice list and each
' invoice's lines from SQL Server into two DevExpress grids. On load the form locks and clears
' both editor groups and calls LoadPhieu. LoadPhieu queries headers for today, for a date range or
' with no date filter. It focuses the row at indext, copies that row's values into the editors and
' form fields, then calls LoadCTP for the invoice's lines. Both loaders reuse the dt_adapter,
' dt_table and dt_view fields, and grid columns are addressed by position, so their order must
' match the SELECT column order.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Partial Public Class frmHoaDonXuat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passing True opens the header editors and also hides the auto-filter rows of both grids and
    ''' disables PanelControl4; False reverses all of this, so header editing and grid filtering are
    ''' never active together. dNgayHD stays disabled whatever the argument unless ts_chopepnhapngay
    ''' is 1.
    ''' </summary>
    Private Sub MoTextP(ByVal gt As Boolean)
        txtSoHD.Enabled = gt
        txtKHHD.Enabled = gt
        If ModuleBien.ts_chopepnhapngay = 1 Then 'nhập ngày
            dNgayHD.Enabled = gt
        Else
            dNgayHD.Enabled = False
        End If
        txtVat.Enabled = gt
        txtNguoiMua.Enabled = gt
        txtMaKH.Enabled = gt
        cobHTTT.Enabled = gt
        txtGhichu.Enabled = gt
        If gt = True Then
            GridView1.OptionsView.ShowAutoFilterRow = False
            GridView2.OptionsView.ShowAutoFilterRow = False
            PanelControl4.Enabled = False 'ẩn panel button
        Else
            GridView1.OptionsView.ShowAutoFilterRow = True
            GridView2.OptionsView.ShowAutoFilterRow = True
            PanelControl4.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Derives the unit price from the line total divided by the quantity; for example, a total of
    ''' 150000 with a quantity of 3 gives 50000. A quantity that Val reads as zero or less sets the
    ''' price to 0 instead of dividing. MoTextCT enables txtTT only when ts_tinhgiatheotongtien is
    ''' 1, so the total can only be typed in, and this handler reached, under that setting.
    ''' </summary>
    Private Sub txtTT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTT.LostFocus
        If Val(txtSL.EditValue) > 0 Then
            txtDonGia.EditValue = Val(txtTT.EditValue) / Val(txtSL.EditValue)
        Else
            txtDonGia.EditValue = 0
        End If
    End Sub
    ''' <summary>
    ''' Enter jumps to the add button, or to the delete button when adding is disabled; if neither
    ''' is enabled, focus stays. Left arrow with the caret at the start moves back to txtDonGia, so
    ''' the keyboard can walk backwards through the line editors.
    ''' </summary>
    Private Sub txtTT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTT.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmdAdd.Enabled = True Then
                cmdAdd.Focus()
            ElseIf cmdDelete.Enabled = True Then
                cmdDelete.Focus()
            End If
        ElseIf e.KeyCode = Keys.Left And txtTT.SelectionStart <= 0 Then
            txtDonGia.Select()
        End If
    End Sub
    ''' <summary>
    ''' Opens or locks the line-item editors. txtDonGia follows the argument only when ts_nhapgia is
    ''' 1, and txtTT only when ts_tinhgiatheotongtien is 1; otherwise each stays disabled. As in
    ''' MoTextP, the lines grid's auto-filter row is hidden while editing is on.
    ''' </summary>
    Private Sub MoTextCT(ByVal gt As Boolean)
        txtMaMH.Enabled = gt
        If ModuleBien.ts_nhapgia = 1 Then 'nhập giá
            txtDonGia.Enabled = gt
        Else
            txtDonGia.Enabled = False
        End If
        txtSL.Enabled = gt
        chkKM.Enabled = gt
        If ModuleBien.ts_tinhgiatheotongtien = 1 Then 'tính giá theo tổng tiền
            txtTT.Enabled = gt
        Else
            txtTT.Enabled = False
        End If
        If gt = True Then
            GridView2.OptionsView.ShowAutoFilterRow = False
        Else
            GridView2.OptionsView.ShowAutoFilterRow = True
        End If
    End Sub
    ''' <summary>
    ''' Empties every header editor, including the computed txtTienVat and txtTongTien; LoadPhieu
    ''' calls it when the query returns no rows.
    ''' </summary>
    Private Sub XoaTextP()
        txtID.Text = ""
        txtSoHD.Text = ""
        txtKHHD.Text = ""
        dNgayHD.Text = ""
        txtVat.Text = ""
        txtNguoiMua.Text = ""
        txtMaKH.Text = ""
        cobHTTT.Text = ""
        txtTienVat.Text = ""
        txtTongTien.Text = ""
        txtGhichu.Text = ""
    End Sub
    ''' <summary>
    ''' Empties the line-item editors and unchecks chkKM, ready for the next line.
    ''' </summary>
    Private Sub XoaTextCT()
        txtMaMH.Text = ""
        txtTenMH.Text = ""
        txtDVT.Text = ""
        txtDVT.Text = ""
        txtDonGia.Text = ""
        txtSL.Text = ""
        txtTT.Text = ""
        chkKM.Checked = False
    End Sub
    ''' <summary>
    ''' The seven flags map in order to cmdMoi, cmdLuu, cmdBoQua, cmdXoa, cmdSua, cmdIn and
    ''' cmdImport. The last flag is honoured only while moi is True; otherwise cmdImport is forced
    ''' off, so callers must set moi before calling.
    ''' </summary>
    Private Sub MoButtonP(ByVal m As Boolean, ByVal l As Boolean, ByVal bq As Boolean, ByVal x As Boolean, ByVal s As Boolean, ByVal i As Boolean, ByVal im As Boolean)
        cmdMoi.Enabled = m
        cmdLuu.Enabled = l
        cmdBoQua.Enabled = bq
        cmdXoa.Enabled = x
        cmdSua.Enabled = s
        cmdIn.Enabled = i
        If moi = True Then
            cmdImport.Enabled = im
        Else
            cmdImport.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The three flags map in order to cmdAdd, cmdDelete and cmdUpdate.
    ''' </summary>
    Private Sub MoButtonCT(ByVal t As Boolean, ByVal x As Boolean, ByVal s As Boolean)
        cmdAdd.Enabled = t
        cmdDelete.Enabled = x
        cmdUpdate.Enabled = s
    End Sub
    ''' <summary>
    ''' Returns True at the first empty required header field, after showing its message and, except
    ''' for txtID, moving focus to that field. The order of the checks therefore decides which
    ''' message the user sees. Returns False only when all six fields have text.
    ''' </summary>
    Private Function TextRongP() As Boolean
        If txtID.Text = "" Then
            MsgBox("Chưa có id hoá đơn")
            Return True
        End If
        If txtSoHD.Text = "" Then
            MsgBox("Chưa có số hoá đơn")
            txtSoHD.Focus()
            Return True
        End If
        If txtKHHD.Text = "" Then
            MsgBox("Chưa có ký hiệu hoá đơn")
            txtKHHD.Focus()
            Return True
        End If
        If dNgayHD.Text = "" Then
            MsgBox("Chưa có ngày hoá đơn")
            dNgayHD.Focus()
            Return True
        End If
        If txtMaKH.Text = "" Then
            MsgBox("Chưa có mã khách hàng")
            txtMaKH.Focus()
            Return True
        End If
        If cobHTTT.Text = "" Then
            MsgBox("Chưa có hình thức TT")
            cobHTTT.Focus()
            Return True
        End If
        Return False
    End Function
    Private Sub LoadPhieu()
        ' The splash form is shown, and DoEvents lets it paint before the blocking database query
        ' runs.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim dkxoa As String = ""
        Dim ngayhomnay As String
        Dim tungay As String
        Dim denngay As String
        Dim i As Integer
        Dim ngay As String
        Dim sql As String
        Dim thang As String
        dim arr_str as String()
        ' Dates are built as zero-padded MM/dd/yyyy strings to match SQL Server's CONVERT style
        ' 101; for example, day 5 of month 3 gives "03/05/" followed by the four-digit year.
        Dim homNay As Date = Now
        If homNay.Day < 10 Then
            ngay = "0" & homNay.Day
        Else
            ngay = homNay.Day
        End If
        If homNay.Month < 10 Then
            thang = "0" & homNay.Month
        Else
            thang = homNay.Month
        End If
        arr_str = New String(4) {thang, "/", ngay, "/", homNay.Year}
        ngayhomnay = String.Concat(arr_str)

        If dTuthang.DateTime.Day < 10 Then
            ngay = "0" & dTuthang.DateTime.Day
        Else
            ngay = dTuthang.DateTime.Day
        End If
        If dTuthang.DateTime.Month < 10 Then
            thang = "0" & dTuthang.DateTime.Month
        Else
            thang = dTuthang.DateTime.Month
        End If
        arr_str = New String(4) {thang, "/", ngay, "/", dTuthang.DateTime.Year}
        tungay = String.Concat(arr_str)
        If dDenthang.DateTime.Day < 10 Then
            ngay = "0" & dDenthang.DateTime.Day
        Else
            ngay = dDenthang.DateTime.Day
        End If
        If dDenthang.DateTime.Month < 10 Then
            thang = "0" & dDenthang.DateTime.Month
        Else
            thang = dDenthang.DateTime.Month
        End If
        arr_str = New String(4) {thang, "/", ngay, "/", dDenthang.DateTime.Year}
        denngay = String.Concat(arr_str)
        ' chkHuy switches the list between invoices with xoa=1 and invoices with xoa=0; the two
        ' sets are never shown together.
        If chkHuy.Checked = True Then
            dkxoa = " and hd.xoa=1"
        Else
            dkxoa = " and hd.xoa=0"
        End If
        ' There are three query modes. With chkThang checked, only invoices whose date, rendered
        ' in style 101, equals today are listed. With either date box empty, every invoice is
        ' listed. Otherwise the list runs from the start of tungay to the end of denngay. The
        ' filters sit in the INNER JOIN's ON clause, which for an inner join restricts rows as a
        ' WHERE would. Highest ids come first, so row 0 holds the newest id.
        If chkThang.Checked = True Then
            arr_str = New String(4) {"SELECT hd.sohd AS [Số HĐ], hd.khhd AS KHHĐ, hd.ngayhd AS [Ngày HĐ], hd.vat as [Vat], hd.httt AS [Hình thức TT], hd.tennguoimua AS [Người mua], kh.tenkh AS [Đơn vị mua], hd.tienchuav AS [Tiền chưa vat], hd.tienv AS [Tiền vat],  hd.tiencov AS [Tổng tiền], hd.thang AS Tháng, hd.nam AS Năm, hd.makh as [Mã KH], hd.manv AS [Mã NV], hd.id AS [ID], hd.xoa as [Xoá], hd.ghichu as [Ghi chú] FROM dbo.tbl_hoadonxuat AS hd INNER JOIN dbo.tbl_khachhang AS kh ON hd.makh = kh.makh and CONVERT (VARCHAR(10), hd.ngayhd, 101)=N'", ngayhomnay, "' ", dkxoa, " order by hd.id desc"}
            sql = String.Concat(arr_str)
        ElseIf dTuthang.Text = "" Or dDenthang.Text = "" Then
            sql = "SELECT hd.sohd AS [Số HĐ], hd.khhd AS KHHĐ, hd.ngayhd AS [Ngày HĐ], hd.vat as [Vat], hd.httt AS [Hình thức TT], hd.tennguoimua AS [Người mua], kh.tenkh AS [Đơn vị mua], hd.tienchuav AS [Tiền chưa vat], hd.tienv AS [Tiền vat],  hd.tiencov AS [Tổng tiền], hd.thang AS Tháng, hd.nam AS Năm, hd.makh as [Mã KH], hd.manv AS [Mã NV], hd.id AS [ID], hd.xoa as [Xoá], hd.ghichu as [Ghi chú] FROM dbo.tbl_hoadonxuat AS hd INNER JOIN dbo.tbl_khachhang AS kh ON hd.makh = kh.makh " & _
                dkxoa & " order by hd.id desc"
        Else
            arr_str = New String(6) {"SELECT hd.sohd AS [Số HĐ], hd.khhd AS KHHĐ, hd.ngayhd AS [Ngày HĐ], hd.vat as [Vat], hd.httt AS [Hình thức TT], hd.tennguoimua AS [Người mua], kh.tenkh AS [Đơn vị mua], hd.tienchuav AS [Tiền chưa vat], hd.tienv AS [Tiền vat],  hd.tiencov AS [Tổng tiền], hd.thang AS Tháng, hd.nam AS Năm, hd.makh as [Mã KH], hd.manv AS [Mã NV], hd.id AS [ID], hd.xoa as [Xoá], hd.ghichu as [Ghi chú] FROM dbo.tbl_hoadonxuat AS hd INNER JOIN dbo.tbl_khachhang AS kh ON hd.makh = kh.makh and hd.ngayhd BETWEEN '", tungay, " 00:00:00 AM' and '", denngay, " 23:59:59 PM' ", dkxoa, " order by hd.id desc"}
            sql = String.Concat(arr_str)
        End If
        ' The adapter opens and closes its own connection during Fill; LoadCTP overwrites these
        ' same three fields, so after LoadPhieu they hold line data rather than the header list.
        dt_adapter = New SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("tbl_hoadonxuat")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ' Indexes follow the SELECT order. Only 0 (Số HĐ), 2 (Ngày HĐ), 3 (Vat), 6 (Đơn vị mua)
        ' and 7 to 9 (amounts) stay visible; the hidden columns remain in the table so their
        ' values can still be read into the editors below.
        GridView1.Columns(1).Visible = False
        GridView1.Columns(4).Visible = False
        GridView1.Columns(5).Visible = False
        GridView1.Columns(10).Visible = False
        GridView1.Columns(11).Visible = False
        GridView1.Columns(12).Visible = False
        GridView1.Columns(13).Visible = False
        GridView1.Columns(14).Visible = False
        GridView1.Columns(15).Visible = False
        GridView1.Columns(16).Visible = False
        ' Contains matching is set on the first fifteen columns; Xoá and Ghi chú, at 15 and 16,
        ' keep the grid's default filter condition.
        For i = 0 To 14
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next
        'định dạng ngày,số
        GridView1.Columns(2).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(7).DisplayFormat.FormatString = "n0"
        GridView1.Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(8).DisplayFormat.FormatString = "n0"
        GridView1.Columns(8).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(9).DisplayFormat.FormatString = "n0"
        GridView1.Columns(9).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        ' Footer sums are set for the amount before VAT, the VAT and the total, each shown with
        ' thousands separators and no decimals.
        GridView1.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(8).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(8).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(9).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(9).SummaryItem.DisplayFormat = "{0:n0}"
        'độ rộng cột
        GridView1.Columns(0).Width = 70
        GridView1.Columns(2).Width = 80
        GridView1.Columns(3).Width = 80
        GridView1.Columns(6).Width = 200
        GridView1.Columns(7).Width = 120
        GridView1.Columns(8).Width = 100
        GridView1.Columns(9).Width = 120
        'Xuống dòng trong lưới
        Dim memoEdit As New RepositoryItemMemoEdit
        ' The memo editor lets the customer name in column 6 wrap over several lines.
        GridView1.Columns(6).ColumnEdit = RepositoryItemMemoEdit1
        If GridView1.RowCount > 0 Then

            ' indext carries the previously focused row across reloads. If it no longer fits the
            ' new row count, focus falls back to row 0 and indext is reset, so the reads below use
            ' an existing row.
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                'Giu con tro text
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            ' The focused row's values are copied into the editors and, in parallel, into
            ' form-level fields such as idsua, socts, kyhieus, ngays and makhs.
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            idsua = CType(txtID.Text, Integer)
            txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
            socts = GridView1.GetRowCellValue(indext, "Số HĐ")
            txtKHHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
            kyhieus = GridView1.GetRowCellValue(indext, "KHHĐ")
            dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
            ngays = dNgayHD.EditValue
            xoabo = GridView1.GetRowCellValue(indext, "Xoá")
            txtNguoiMua.Text = GridView1.GetRowCellValue(indext, "Người mua")
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
            makhs = txtMaKH.Text
            cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
            txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
            ' nos becomes 1 only when the payment method equals "Công nợ"; any other value gives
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
            tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            ' An existing invoice gets new, delete, edit and print enabled; one whose Xoá value is
            ' 1 keeps delete but loses edit.
            MoButtonP(True, False, False, True, True, True, False)
            If xoabo = 1 Then
                cmdXoa.Enabled = True
                cmdSua.Enabled = False
            End If
            LoadCTP(Val(txtID.EditValue))
        Else
            ' With no rows, the header is cleared and only new is offered; LoadCTP(0) still
            ' rebinds and configures the lines grid, so its columns exist.
            XoaTextP()
            MoButtonP(True, False, False, False, False, False, False)
            LoadCTP(0)
        End If
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Loads one invoice's lines, ordered by ct.stt, into gv2, with id concatenated into the SQL as
    ''' an integer. Columns follow the SELECT order: 0 Mã MH, 1 Tên mặt hàng, 2 ĐVT, 3 SL, 4 Đơn
    ''' giá, 5 Thành tiền, 6 DV, 7 KM, 8 ID.
    ''' </summary>
    Private Sub LoadCTP(ByVal id As Integer)
        Dim sqlct As String
        Dim j As Integer
        sqlct = "select mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], ct.dvt AS [ĐVT], ct.sl AS [SL], ct.dg AS [Đơn giá], ct.tt AS [Thành tiền], ct.dv as [DV], ct.km as [KM], ct.idtk as [ID] FROM dbo.tbl_cthdXuat AS ct INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE ct.id = " & id & " ORDER BY ct.stt"
        dt_adapter = New SqlDataAdapter(sqlct, connectstring)
        dt_table = New DataTable("tbl_cthdXuat")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view
        For j = 0 To 8
            GridView2.Columns(j).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next
        'định dạng ngày,số
        GridView2.Columns(3).DisplayFormat.FormatString = "n" & ts_sole
        ' Quantity shows ts_sole decimals; for example, ts_sole 2 gives "n2", so 1234.5 displays
        ' as 1,234.50. Price and amount show none.
        GridView2.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(4).DisplayFormat.FormatString = "n0"
        GridView2.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(5).DisplayFormat.FormatString = "n0"
        GridView2.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        ' The footer totals the line amounts.
        GridView2.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
        'độ rộng cột
        GridView2.Columns(0).Width = 60
        GridView2.Columns(1).Width = 250
        GridView2.Columns(2).Width = 60
        GridView2.Columns(3).Width = 50
        GridView2.Columns(4).Width = 100
        GridView2.Columns(5).Width = 120
        GridView2.Columns(6).Width = 50
        GridView2.Columns(7).Width = 50
        GridView2.Columns(8).Width = 50
        'Xuống dòng trong lưới
        Dim memoEdit As New RepositoryItemMemoEdit
        ' Item names in column 1 wrap through the memo editor.
        GridView2.Columns(1).ColumnEdit = RepositoryItemMemoEdit2
    End Sub
    ''' <summary>
    ''' Whenever the form closes while cmdBoQua is enabled, its handler runs first, so an edit in
    ''' progress is cancelled rather than left open.
    ''' </summary>
    Private Sub frmHoaDonXuat_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If cmdBoQua.Enabled = True Then
            cmdBoQua_Click(sender, e)
        End If
    End Sub
    Private Sub frmHoadonXuat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' A pending edit is cancelled before the form closes.
        If e.KeyCode = Keys.Escape Then
            If cmdBoQua.Enabled = True Then
                cmdBoQua_Click(sender, e)
            End If
            ' Close raises FormClosed, whose handler checks cmdBoQua again.
            Close()
        End If
    End Sub
    ''' <summary>
    ''' The order of steps matters here. chkThang is checked first, so the first list shows only
    ''' today's invoices. moi and sua are cleared before MoButtonP, so cmdImport starts disabled.
    ''' All editors are locked and cleared before LoadPhieu fills the header ones from the focused
    ''' row.
    ''' </summary>
    Private Sub frmHoadonXuat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkThang.Checked = True
        SetFont()
        ' The price mask uses ts_sole decimals (0 gives "n0", whole numbers only) and also serves
        ' as the display format.
        txtDonGia.Properties.Mask.EditMask = "n" & ts_sole
        txtDonGia.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        txtDonGia.Properties.Mask.UseMaskAsDisplayFormat = True
        moi = False
        sua = False
        MoButtonP(True, False, False, False, False, False, False)
        MoButtonCT(False, False, False)
        MoTextP(False)
        MoTextCT(False)
        XoaTextP()
        XoaTextCT()
        LoadPhieu()
        cmdMoi.Select()
        cochon = False
    End Sub
    ''' <summary>
    ''' Fills in default customer and payment values. The first tbl_khachhang row with macdinh=1
    ''' supplies the code and name, or both are cleared when no row is marked. The VAT rate and
    ''' payment method always come from ts_vatmd and ts_thanhtoanmd.
    ''' </summary>
    Private Sub LoadMacDinh()
        Dim dl As New ClsDuLieu
        Dim sql As String
        Dim dr As SqlDataReader
        sql = "select makh,tenkh from tbl_khachhang where macdinh=1"
        dr = dl.ExeCuteReader(sql)
        If dr.Read() Then
            txtMaKH.Text = dr.GetString(0)
            txtTenKH.Text = dr.GetString(1)
        Else
            txtMaKH.Text = ""
            txtTenKH.Text = ""
        End If
        dr.Close()
        txtVat.Text = ts_vatmd
        cobHTTT.Text = ts_thanhtoanmd
    End Sub
End Class
