' Loads purchase invoices (tbl_hoadonnhap rows with loai = 0, joined to their supplier) into gv1,
' filtered by a date rule taken from the checkboxes and the two date edits. It then copies the
' focused invoice into the header editors and into form-level variables. Next it shows that
' invoice's lines in gv2 through LoadCTP. LoadPhieu and LoadCTP share dt_adapter, dt_table and
' dt_view, so after LoadPhieu finishes those fields hold the detail table, while gv1 keeps the
' header view it was already given. The indext field carries the row to refocus from one load to
' the next.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmHoaDonNhap
    Inherits System.Windows.Forms.Form

#Region "Phần phiếu"
    ''' <summary>
    ''' Each flag drives one detail-line button on its own: t enables Add, x enables Delete and s
    ''' enables Update.
    ''' </summary>
    Private Sub MoButtonCT(ByVal t As Boolean, ByVal x As Boolean, ByVal s As Boolean)
        cmdAdd.Enabled = t
        cmdDelete.Enabled = x
        cmdUpdate.Enabled = s
    End Sub
    ''' <summary>
    ''' Returns True at the first empty required header field, after showing a message. The checks
    ''' run in this order: ID, invoice number, symbol, invoice date, receipt date, supplier code,
    ''' payment method. Every field except txtID also gets focus. Returns False only when all seven
    ''' are filled.
    ''' </summary>
    Private Function TextRongP() As Boolean
        If txtID.Text = "" Then
            MsgBox("Chưa có id hóa đơn")
            Return True
        ElseIf txtSoHD.Text = "" Then
            MsgBox("Chưa có số hóa đơn")
            txtSoHD.Focus()
            Return True
        ElseIf txtKyHieuHD.Text = "" Then
            MsgBox("Chưa có ký hiệu hóa đơn")
            txtKyHieuHD.Focus()
            Return True
        ElseIf dNgayHD.Text = "" Then
            MsgBox("Chưa có ngày hóa đơn")
            dNgayHD.Focus()
            Return True
        ElseIf dNgayNhap.Text = "" Then
            MsgBox("Chưa có nhập kho")
            dNgayNhap.Focus()
            Return True
        ElseIf txtMaNCC.Text = "" Then
            MsgBox("Chưa có mã nhà cung cấp")
            txtMaNCC.Focus()
            Return True
        ElseIf cobHTTT.Text = "" Then
            MsgBox("Chưa có hình thức TT")
            cobHTTT.Focus()
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Shows the flash form while loading, and calls DoEvents so it paints before the query blocks
    ''' the UI thread.
    ''' </summary>
    Private Sub LoadPhieu()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim strSQL As String
        Dim memoEdit As RepositoryItemMemoEdit
        Dim _ngay, _ngaythangbd, _ngaythangkt, _thang, _thangbatdaubb As String
        ' Dates are built as MM/dd/yyyy with zero padding. For example, day 5 and month 3 give
        ' "03/05/" followed by the four-digit year. The padding matters because CONVERT style 101
        ' also yields zero-padded mm/dd/yyyy text, and the same-day queries compare the two as
        ' strings.
        Dim homNay As Date = Now
        If homNay.Day < 10 Then
            _ngay = "0" & homNay.Day
        Else
            _ngay = homNay.Day
        End If
        If homNay.Month < 10 Then
            _thang = "0" & homNay.Month
        Else
            _thang = homNay.Month
        End If
        _ngaythangbd = _thang & "/" & _ngay & "/" & homNay.Year
        ' Both date edits are formatted even when their Text is empty. In that case the resulting
        ' strings are simply not used by the branch chosen below.
        If dTuthang.DateTime.Day < 10 Then
            _ngay = "0" & dTuthang.DateTime.Day
        Else
            _ngay = dTuthang.DateTime.Day
        End If
        If dTuthang.DateTime.Month < 10 Then
            _thang = "0" & dTuthang.DateTime.Month
        Else
            _thang = dTuthang.DateTime.Month
        End If
        _thangbatdaubb = _thang & "/" & _ngay & "/" & dTuthang.DateTime.Year
        If dDenthang.DateTime.Day < 10 Then
            _ngay = "0" & dDenthang.DateTime.Day
        Else
            _ngay = dDenthang.DateTime.Day
        End If
        If dDenthang.DateTime.Month < 10 Then
            _thang = "0" & dDenthang.DateTime.Month
        Else
            _thang = dDenthang.DateTime.Month
        End If
        _ngaythangkt = _thang & "/" & _ngay & "/" & dDenthang.DateTime.Year
        ' An empty start date gives "up to the end date", and an empty end date gives "from the
        ' start date". Both set gives a BETWEEN that covers the whole end day. When both are empty
        ' the first branch runs, but the queries below then omit _locngay.
        Dim _locngay As String
        If dTuthang.Text = "" Then
            _locngay = " <= '" & _ngaythangkt & " 23:59:59 PM'"
        ElseIf dDenthang.Text = "" Then
            _locngay = " >= '" & _thangbatdaubb & " 00:00:00 AM'"
        Else
            _locngay = " BETWEEN '" & _thangbatdaubb & " 00:00:00 AM' and '" & _ngaythangkt & " 23:59:59 PM'"
        End If
        ' chkTheoNgayNhap picks the column to filter: ngaynhap when checked, ngayhd otherwise.
        ' chkThang overrides any range with today's date only. The SELECT order fixes the grid
        ' indexes used later: 0 Số HĐ, 1 KHHĐ, 2 Ngày HĐ, 3 Ngày nhập, 4 Vat, 5 Hình thức TT, 6
        ' Người bán, 7 Đơn vị bán, 8 Thành tiền, 9 Tiền vat, 10 Tổng tiền, 11 Tháng, 12 Năm, 13 Mã
        ' NCC, 14 ID, 15 Mã NV, 16 Ghi chú.
        If chkTheoNgayNhap.Checked = True Then
            If chkThang.Checked = True Then
                strSQL = "select hd.sohd as [Số HĐ],hd.khhd as [KHHĐ], hd.ngayhd as [Ngày HĐ], " & _
                    "hd.ngaynhap as [Ngày nhập], hd.vat as [Vat], hd.httt as [Hình thức TT], hd.tennguoiban as [Người bán], " & _
                    "cc.tenncc as [Đơn vị bán], hd.tienchuav as [Thành tiền], hd.tienv as [Tiền vat], hd.tiencov as [Tổng tiền], hd.thang as [Tháng], " & _
                    "hd.nam as [Năm], hd.mancc as [Mã NCC],hd.id as [ID], manv as [Mã NV], hd.ghichu as [Ghi chú] from tbl_hoadonnhap hd, tbl_nhacungcap cc where hd.loai=0 and cc.mancc=hd.mancc and CONVERT (VARCHAR(10), hd.ngaynhap, 101)=N'" & _
                    _ngaythangbd & "' order by hd.id desc"
            Else
                ' With neither date set there is no date condition, so every loai = 0 invoice is
                ' listed, newest id first.
                If dTuthang.Text = "" And dDenthang.Text = "" Then
                    strSQL = "select hd.sohd as [Số HĐ],hd.khhd as [KHHĐ], hd.ngayhd as [Ngày HĐ], " & _
                        "hd.ngaynhap as [Ngày nhập], hd.vat as [Vat], hd.httt as [Hình thức TT], hd.tennguoiban as [Người bán], " & _
                        "cc.tenncc as [Đơn vị bán], hd.tienchuav as [Thành tiền], hd.tienv as [Tiền vat], hd.tiencov as [Tổng tiền], hd.thang as [Tháng], " & _
                        "hd.nam as [Năm], hd.mancc as [Mã NCC],hd.id as [ID], manv as [Mã NV], hd.ghichu as [Ghi chú] from tbl_hoadonnhap hd, tbl_nhacungcap cc where hd.loai=0 and cc.mancc=hd.mancc" & _
                        " order by hd.id desc"
                Else
                    strSQL = "select hd.sohd as [Số HĐ],hd.khhd as [KHHĐ], hd.ngayhd as [Ngày HĐ], " & _
                           "hd.ngaynhap as [Ngày nhập], hd.vat as [Vat], hd.httt as [Hình thức TT], hd.tennguoiban as [Người bán], " & _
                           "cc.tenncc as [Đơn vị bán], hd.tienchuav as [Thành tiền], hd.tienv as [Tiền vat], hd.tiencov as [Tổng tiền], hd.thang as [Tháng], " & _
                           "hd.nam as [Năm], hd.mancc as [Mã NCC],hd.id as [ID], manv as [Mã NV], hd.ghichu as [Ghi chú] from tbl_hoadonnhap hd, tbl_nhacungcap cc where hd.loai=0 and cc.mancc=hd.mancc and hd.ngaynhap" & _locngay & _
                           " order by hd.id desc"
                End If
            End If
        Else
            ' Same four cases as above, but keyed on the invoice date ngayhd instead of the
            ' receipt date.
            If chkThang.Checked = True Then
                strSQL = "select hd.sohd as [Số HĐ],hd.khhd as [KHHĐ], hd.ngayhd as [Ngày HĐ], " & _
                    "hd.ngaynhap as [Ngày nhập], hd.vat as [Vat], hd.httt as [Hình thức TT], hd.tennguoiban as [Người bán], " & _
                    "cc.tenncc as [Đơn vị bán], hd.tienchuav as [Thành tiền], hd.tienv as [Tiền vat], hd.tiencov as [Tổng tiền], hd.thang as [Tháng], " & _
                    "hd.nam as [Năm], hd.mancc as [Mã NCC],hd.id as [ID], manv as [Mã NV], hd.ghichu as [Ghi chú] from tbl_hoadonnhap hd, tbl_nhacungcap cc where hd.loai=0 and cc.mancc=hd.mancc and CONVERT (VARCHAR(10), hd.ngayhd, 101)=N'" & _
                    _ngaythangbd & "' order by hd.id desc"
            Else
                If dTuthang.Text = "" And dDenthang.Text = "" Then
                    strSQL = "select hd.sohd as [Số HĐ],hd.khhd as [KHHĐ], hd.ngayhd as [Ngày HĐ], " & _
                        "hd.ngaynhap as [Ngày nhập], hd.vat as [Vat], hd.httt as [Hình thức TT], hd.tennguoiban as [Người bán], " & _
                        "cc.tenncc as [Đơn vị bán], hd.tienchuav as [Thành tiền], hd.tienv as [Tiền vat], hd.tiencov as [Tổng tiền], hd.thang as [Tháng], " & _
                        "hd.nam as [Năm], hd.mancc as [Mã NCC],hd.id as [ID], manv as [Mã NV], hd.ghichu as [Ghi chú] from tbl_hoadonnhap hd, tbl_nhacungcap cc where hd.loai=0 and cc.mancc=hd.mancc" & _
                        " order by hd.id desc"
                Else
                    strSQL = "select hd.sohd as [Số HĐ],hd.khhd as [KHHĐ], hd.ngayhd as [Ngày HĐ], " & _
                           "hd.ngaynhap as [Ngày nhập], hd.vat as [Vat], hd.httt as [Hình thức TT], hd.tennguoiban as [Người bán], " & _
                           "cc.tenncc as [Đơn vị bán], hd.tienchuav as [Thành tiền], hd.tienv as [Tiền vat], hd.tiencov as [Tổng tiền], hd.thang as [Tháng], " & _
                           "hd.nam as [Năm], hd.mancc as [Mã NCC],hd.id as [ID], manv as [Mã NV], hd.ghichu as [Ghi chú] from tbl_hoadonnhap hd, tbl_nhacungcap cc where hd.loai=0 and cc.mancc=hd.mancc and hd.ngayhd" & _locngay & _
                           " order by hd.id desc"
                End If
            End If
        End If
        ' SqlDataAdapter.Fill opens and closes the connection itself. Reordering the SELECT
        ' columns would break the index-based column setup that follows.
        dt_adapter = New SqlDataAdapter(strSQL, connectstring)
        dt_table = New DataTable("tbl_hoadonnhap")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ' Hides columns 1, 4, 5, 6 and 11 to 16, leaving number, both dates, supplier name and the
        ' three money columns visible. Hidden values stay readable through GetRowCellValue by
        ' field name.
        GridView1.Columns(1).Visible = False
        GridView1.Columns(4).Visible = False
        GridView1.Columns(5).Visible = False
        GridView1.Columns(6).Visible = False
        GridView1.Columns(11).Visible = False
        GridView1.Columns(12).Visible = False
        GridView1.Columns(13).Visible = False
        GridView1.Columns(14).Visible = False
        GridView1.Columns(15).Visible = False
        GridView1.Columns(16).Visible = False
        ' The loop stops at 15, so column 16 (Ghi chú) keeps its default auto-filter condition.
        For i = 0 To 15
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        ' The grid shows dates as day/month/year, even though the query strings are built month
        ' first.
        GridView1.Columns(2).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(3).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(8).DisplayFormat.FormatString = "n0"
        GridView1.Columns(8).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(9).DisplayFormat.FormatString = "n0"
        GridView1.Columns(9).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(10).DisplayFormat.FormatString = "n0"
        GridView1.Columns(10).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        ' Footer totals add up amount before VAT, VAT and grand total over the rows the view
        ' currently shows.
        GridView1.Columns(8).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(8).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(9).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(9).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(10).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(10).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(0).Width = 70
        GridView1.Columns(2).Width = 80
        GridView1.Columns(3).Width = 80
        GridView1.Columns(7).Width = 200
        GridView1.Columns(8).Width = 120
        GridView1.Columns(9).Width = 100
        GridView1.Columns(10).Width = 120
        memoEdit = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        ' The supplier-name column uses the designer's RepositoryItemMemoEdit1 as its editor.
        GridView1.Columns(7).ColumnEdit = RepositoryItemMemoEdit1
        ' Refocuses the previously selected row if indext is still inside 0..RowCount-1, and
        ' otherwise falls back to row 0. For example, with 3 rows and indext = 5, row 0 is focused
        ' and indext becomes 0.
        If GridView1.RowCount > 0 Then
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            ' Each header value is written to its editor, and several are also kept in separate
            ' variables (socts, idsua, ngays, ngaynhaps, mnccs, vats, tiennos, ts, ns, manv) that
            ' other code can compare against later edits.
            txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
            socts = txtSoHD.Text
            ' Val turns the ID cell into a number before it becomes the textbox text.
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            idsua = txtID.Text
            txtKyHieuHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
            dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
            dNgayNhap.EditValue = GridView1.GetRowCellValue(indext, "Ngày nhập")
            ngays = dNgayHD.EditValue
            ngaynhaps = dNgayNhap.EditValue
            txtNguoiBan.Text = GridView1.GetRowCellValue(indext, "Người bán")
            txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
            mnccs = txtMaNCC.Text
            cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
            txtVat.EditValue = GridView1.GetRowCellValue(indext, "Vat")
            vats = txtVat.EditValue
            txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
            txtTongTienP.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
            txtGhichu.EditValue = GridView1.GetRowCellValue(indext, "Ghi chú")
            tiennos = txtTongTienP.EditValue
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            ' Uses a different seven-flag pattern from the empty-grid branch below.
            MoButtonP(True, False, False, True, True, True, False)
            ' Val returns a Double, which is narrowed to LoadCTP's Integer parameter.
            LoadCTP(Val(txtID.EditValue))
        Else
            ' With no invoices, the editors are cleared and the detail grid is loaded for id 0.
            XoaTextP()
            MoButtonP(True, False, False, False, False, False, False)
            LoadCTP(0)
        End If
        ' Close runs only after a successful load, because an exception earlier in the method
        ' skips it.
        frmFlash.Close()
        Application.DoEvents()
    End Sub
#End Region
#Region "Phần chi tiết"
    ''' <summary>
    ''' Lists the lines of invoice id from tbl_cthdNhap in stt order. Because of the inner join, a
    ''' line whose mamh has no tbl_mathang row is not shown. It reuses the shared adapter, table and
    ''' view fields. Columns by index are: 0 Mã MH, 1 Tên mặt hàng, 2 ĐVT, 3 SL, 4 Đơn giá, 5 Thành
    ''' tiền, 6 KM.
    ''' </summary>
    Private Sub LoadCTP(ByVal id As Integer)
        Dim strSQL As String
        Dim memoEdit As RepositoryItemMemoEdit
        strSQL = "select mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], ct.dvt AS [ĐVT]," & _
            " ct.sl AS [SL], ct.dg AS [Đơn giá], ct.tt AS [Thành tiền], ct.km as [KM] FROM dbo.tbl_cthdNhap AS ct " & _
            "INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE ct.id = " & id & " ORDER BY ct.stt"
        dt_adapter = New SqlDataAdapter(strSQL, connectstring)
        dt_table = New DataTable("tbl_cthdNhap")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view
        ' All seven detail columns use the Contains auto-filter.
        For l As Integer = 0 To 6
            GridView2.Columns(l).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        ' Quantity decimals come from ts_sole. For example, ts_sole = 2 gives "n2", so 1234.5
        ' shows as 1,234.50 under an English-style culture.
        GridView2.Columns(3).DisplayFormat.FormatString = "n" & ts_sole
        GridView2.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(4).DisplayFormat.FormatString = "n0"
        GridView2.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(5).DisplayFormat.FormatString = "n0"
        GridView2.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        ' Only the line-total column gets a footer sum.
        GridView2.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns(0).Width = 60
        GridView2.Columns(1).Width = 250
        GridView2.Columns(2).Width = 60
        GridView2.Columns(3).Width = 50
        GridView2.Columns(4).Width = 100
        GridView2.Columns(5).Width = 120
        GridView2.Columns(6).Width = 50
        memoEdit = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        ' The item-name column uses the designer's RepositoryItemMemoEdit2 as its editor.
        GridView2.Columns(1).ColumnEdit = RepositoryItemMemoEdit2
    End Sub
#End Region
End Class
