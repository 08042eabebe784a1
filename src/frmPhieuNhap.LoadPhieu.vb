Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmPhieuNhap
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the receipt list, selects the row at indext, and copies that row into the header
    ''' editors and into the fields the save path reads back. It then loads that row's detail lines.
    ''' With no rows, it clears the header and shows an empty detail grid instead. A splash form
    ''' stays up while the query runs, and DoEvents lets it paint before the blocking Fill.
    ''' </summary>
    Private Sub LoadPhieu()
        Dim sql As String
        Dim homnay, tungay, denngay, ngay, thang As String
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        System.Windows.Forms.Application.DoEvents()

        ' Dates are built by hand as MM/dd/yyyy with a two-digit day and month. For example, day 5
        ' of month 3 gives "03/05/" plus the year. This matches the text SQL Server CONVERT style
        ' 101 produces, which the today filter compares against.
        Dim hienTai As Date = Now
        If hienTai.Day < 10 Then
            ngay = "0" & CStr(hienTai.Day)
        Else
            ngay = CStr(hienTai.Day)
        End If
        If hienTai.Month < 10 Then
            thang = "0" & CStr(hienTai.Month)
        Else
            thang = CStr(hienTai.Month)
        End If
        homnay = thang & "/" & ngay & "/" & CStr(hienTai.Year)

        ' The range start and end from the two date editors get the same padding. Both are
        ' computed on every call, even when chkThang means the range is not used.
        If dTuthang.DateTime.Day < 10 Then
            ngay = "0" & CStr(dTuthang.DateTime.Day)
        Else
            ngay = CStr(dTuthang.DateTime.Day)
        End If
        If dTuthang.DateTime.Month < 10 Then
            thang = "0" & CStr(dTuthang.DateTime.Month)
        Else
            thang = CStr(dTuthang.DateTime.Month)
        End If
        tungay = thang & "/" & ngay & "/" & CStr(dTuthang.DateTime.Year)

        If dDenthang.DateTime.Day < 10 Then
            ngay = "0" & CStr(dDenthang.DateTime.Day)
        Else
            ngay = CStr(dDenthang.DateTime.Day)
        End If
        If dDenthang.DateTime.Month < 10 Then
            thang = "0" & CStr(dDenthang.DateTime.Month)
        Else
            thang = CStr(dDenthang.DateTime.Month)
        End If
        denngay = thang & "/" & ngay & "/" & CStr(dDenthang.DateTime.Year)

        ' There are three filters. With chkThang ticked, only receipts whose ngaylap falls on
        ' today's date are listed. Unticked with either date box blank, every receipt is listed.
        ' Otherwise the list runs from the start of the tungay day to the last second of the
        ' denngay day. All three join tbl_nhacungcap for the supplier name and list the highest id
        ' first.
        If chkThang.Checked Then
            sql = "select pn.sophieu as [Số phiếu], pn.ngaylap as [Ngày lập], pn.vat as [VAT], pn.httt as [Hình thức TT], " _
                    + "pn.tennguoiban as [Người bán], cc.tenncc as [Đơn vị bán], pn.tongtien as [Thành tiền], " _
                    + "pn.tienvat as [Tiền vat], pn.tiencovat as [Tổng tiền],pn.ghichu as [Ghi chú], pn.thang as [Tháng], " _
                    + "pn.nam as [Năm], pn.mancc as [Mã NCC],pn.id as [ID], pn.manvsell as [Mã NV], pn.manv as [Mã NV lập], " _
                    + "pn.truno as [Trừ nợ] from tbl_phieunhap pn, tbl_nhacungcap cc where cc.mancc=pn.mancc and " _
                    + "CONVERT (VARCHAR(10), pn.ngaylap, 101)=N'" & homnay & "' order by pn.id desc"
        Else
            If dTuthang.Text = "" OrElse dDenthang.Text = "" Then
                sql = "select pn.sophieu as [Số phiếu], pn.ngaylap as [Ngày lập], pn.vat as [VAT], pn.httt as [Hình thức TT], " _
                        + "pn.tennguoiban as [Người bán], cc.tenncc as [Đơn vị bán], pn.tongtien as [Thành tiền], " _
                        + "pn.tienvat as [Tiền vat], pn.tiencovat as [Tổng tiền],pn.ghichu as [Ghi chú], pn.thang as [Tháng], " _
                        + "pn.nam as [Năm], pn.mancc as [Mã NCC],pn.id as [ID], pn.manvsell as [Mã NV], pn.manv as [Mã NV lập], " _
                        + "pn.truno as [Trừ nợ] from tbl_phieunhap pn, tbl_nhacungcap cc where cc.mancc=pn.mancc " _
                        + "order by pn.id desc"
            Else
                sql = "select pn.sophieu as [Số phiếu], pn.ngaylap as [Ngày lập], pn.vat as [VAT], pn.httt as [Hình thức TT], " _
                        + "pn.tennguoiban as [Người bán], cc.tenncc as [Đơn vị bán], pn.tongtien as [Thành tiền], " _
                        + "pn.tienvat as [Tiền vat], pn.tiencovat as [Tổng tiền],pn.ghichu as [Ghi chú], pn.thang as [Tháng], " _
                        + "pn.nam as [Năm], pn.mancc as [Mã NCC],pn.id as [ID], pn.manvsell as [Mã NV], pn.manv as [Mã NV lập], " _
                        + "pn.truno as [Trừ nợ] from tbl_phieunhap pn, tbl_nhacungcap cc where cc.mancc=pn.mancc and " _
                        + "pn.ngaylap BETWEEN '" & tungay & " 00:00:00 AM' and '" & denngay & " 23:59:59 PM' order by pn.id desc"
            End If
        End If
        ' dt_adapter, dt_table and dt_view are form fields shared with LoadCTP, which reassigns
        ' them at the end of this method. gv1 keeps its own reference to this view, so the list is
        ' unaffected.
        dt_adapter = New SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("tbl_phieunhap")
        dt_adapter.Fill(dt_table)

        dt_view = New DataView(dt_table)

        gv1.DataSource = dt_view

        ' Column positions follow the SELECT order, 0 Số phiếu through 16 Trừ nợ, so adding or
        ' reordering selected columns shifts every index here. Người bán and columns 9 to 16 are
        ' hidden but stay in the view, because the selected row is read from them below.
        GridView1.Columns(4).Visible = False
        GridView1.Columns(9).Visible = False
        GridView1.Columns(10).Visible = False
        GridView1.Columns(11).Visible = False
        GridView1.Columns(12).Visible = False
        GridView1.Columns(13).Visible = False
        GridView1.Columns(14).Visible = False
        GridView1.Columns(15).Visible = False
        GridView1.Columns(16).Visible = False

        ' The loop covers all 17 selected columns. Its upper bound must match the column count,
        ' since Columns(i) past the last column raises an error.
        For i = 0 To 16
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        ' Ngày lập is shown day first, while the query itself works with month-first text.
        GridView1.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView1.Columns(6).DisplayFormat.FormatString = "n0"
        GridView1.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(7).DisplayFormat.FormatString = "n0"
        GridView1.Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(8).DisplayFormat.FormatString = "n0"
        GridView1.Columns(8).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        ' Footer sums of Thành tiền, Tiền vat and Tổng tiền, shown without decimals.
        GridView1.Columns(6).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(6).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(8).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(8).SummaryItem.DisplayFormat = "{0:n0}"

        GridView1.Columns(0).Width = 100
        GridView1.Columns(1).Width = 100
        GridView1.Columns(2).Width = 50
        GridView1.Columns(3).Width = 100
        GridView1.Columns(5).Width = 200
        GridView1.Columns(6).Width = 100
        GridView1.Columns(7).Width = 100
        GridView1.Columns(8).Width = 100

        Dim mymemo As New RepositoryItemMemoEdit
        ' Hình thức TT and Đơn vị bán use the designer's memo editor so long text wraps in the
        ' cell.
        GridView1.Columns(3).ColumnEdit = RepositoryItemMemoEdit1
        GridView1.Columns(5).ColumnEdit = RepositoryItemMemoEdit1

        ' indext carries the row to reselect across reloads. A value outside 0 to RowCount − 1
        ' falls back to the first row and is written back. This happens, for example, after a save
        ' set it to the old row count and the new receipt fell outside the filter.
        If GridView1.RowCount > 0 Then
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            ' nos records whether the loaded receipt was on credit. The edit save uses it to
            ' reverse that receipt's old debt before recording the new one.
            If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                nos = 1
            Else
                nos = 0
            End If
            ' Copies the selected row into the header editors; txtTongtien receives the
            ' VAT-inclusive Tổng tiền.
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            txtNguoiBan.Text = GridView1.GetRowCellValue(indext, "Người bán")
            txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
            cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
            txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
            txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV")
            cobVat.Text = GridView1.GetRowCellValue(indext, "VAT")
            txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
            txtTongtien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")

            ' Snapshot of the receipt as stored. The edit save updates the row matching idsua and
            ' rejects a change of month or year against ts and ns. It reverses the old debt using
            ' ngays, mnccs and tiennos. These are refreshed on every load so they describe the row
            ' about to be edited.
            idsua = CInt(txtID.Text)
            socts = txtSoPhieu.Text
            ngays = dNgayLap.EditValue
            mnccs = txtMaNCC.Text
            tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            manvlap = GridView1.GetRowCellValue(indext, "Mã NV lập")
            truno = GridView1.GetRowCellValue(indext, "Trừ nợ")
            vats = GridView1.GetRowCellValue(indext, "VAT")
            MoButtonP(True, False, False, True, True, True)
            ' Detail rows are keyed by the receipt's ID, so the focused receipt's ID selects its
            ' lines.
            LoadCTP(Val(txtID.EditValue))
        Else
            ' With no rows the header is cleared, and LoadCTP(0) still sets up the detail grid's
            ' columns and formats, which cmdLuu_Click reads by index and caption.
            XoaTextP()
            MoButtonP(True, False, False, False, False, False)
            LoadCTP(0)
        End If
        frmFlash.Close()
        System.Windows.Forms.Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Loads the detail lines of receipt id, with item code and name joined from tbl_mathang,
    ''' ordered by stt, the position each line was saved at. cmdLuu_Click later reads these columns
    ''' by caption and uses the Thành tiền footer sum as the receipt total. The captions and summary
    ''' setup must therefore stay in step with it.
    ''' </summary>
    Private Sub LoadCTP(ByVal id As Integer)
        Dim sql As String
        sql = "select mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], ct.dvt AS [ĐVT],ct.solo as [Số lô]," _
            & "ct.handung as [Hạn dùng], ct.sl AS [SL], ct.dg AS [Đơn giá], ct.tt AS [Thành tiền], ct.km as [KM] " _
            & "FROM dbo.tbl_ctpNhap AS ct INNER JOIN " _
            & "dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh " _
            & "WHERE ct.id = " & id & " " _
            & "ORDER BY ct.stt"
        dt_adapter = New SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("tbl_ctpNhap")
        dt_adapter.Fill(dt_table)

        dt_view = New DataView(dt_table)

        gv2.DataSource = dt_view

        ' Nine columns, 0 Mã MH through 8 KM, in SELECT order.
        For i = 0 To 8
            GridView2.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        GridView2.Columns(5).DisplayFormat.FormatString = "n0"
        GridView2.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        ' Đơn giá uses ts_sole decimals, the same count as the txtDonGia mask set in
        ' frmPhieuNhap_Load. For example, ts_sole 2 gives "n2", so 12345.5 shows with two decimals
        ' and group separators.
        GridView2.Columns(6).DisplayFormat.FormatString = "n" & ts_sole
        GridView2.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(7).DisplayFormat.FormatString = "n0"
        GridView2.Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        ' This sum is what cmdLuu_Click stores as tongtien, so it must stay a Sum over column 7.
        GridView2.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"

        GridView2.Columns(0).Width = 60
        GridView2.Columns(1).Width = 250
        GridView2.Columns(2).Width = 60
        GridView2.Columns(3).Width = 80
        GridView2.Columns(4).Width = 80
        GridView2.Columns(5).Width = 60
        GridView2.Columns(6).Width = 100
        GridView2.Columns(7).Width = 120
        GridView2.Columns(8).Width = 50


        Dim mymemo As New RepositoryItemMemoEdit
        GridView2.Columns(1).ColumnEdit = RepositoryItemMemoEdit2
        GridView2.Columns(3).ColumnEdit = RepositoryItemMemoEdit2
        GridView2.Columns(4).ColumnEdit = RepositoryItemMemoEdit2

    End Sub

    Private Sub frmPhieuNhap_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape first runs the cancel handler when it is enabled, so a pending new or edited
        ' receipt is discarded, then closes the form.
        If e.KeyCode = Keys.Escape Then
            If cmdBoQua.Enabled Then cmdBoQua_Click(sender, e)
            Me.Close()
        End If
    End Sub

    Private Sub frmPhieuNhap_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Ticking chkThang before LoadPhieu makes the first list show only today's receipts.
        chkThang.Checked = True
        SetFont()
        ' Gives the unit-price editor the same decimal count as the detail grid's Đơn giá column.
        txtDonGia.Properties.Mask.EditMask = "n" & ts_sole
        txtDonGia.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        txtDonGia.Properties.Mask.UseMaskAsDisplayFormat = True
        ' The form starts in browse mode: neither moi nor sua is set, and the editors are locked
        ' and empty. LoadPhieu then fills them from the first or remembered row.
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
    ''' Fills supplier, seller employee, VAT and payment method with defaults for a new receipt. It
    ''' takes the first supplier flagged macdinh=1 and the first employee flagged md=1, or blanks
    ''' when none is flagged. Each reader is closed before the next query runs.
    ''' </summary>
    Private Sub LoadMacDinh()
        Dim d As New ClsDuLieu
        Dim sql As String
        Dim lstNcc As SqlDataReader
        Dim lNV As SqlDataReader
        sql = "select mancc,tenncc from tbl_nhacungcap where macdinh=1"
        lstNcc = d.ExeCuteReader(sql)
        If lstNcc.Read Then
            txtMaNCC.Text = lstNcc.GetString(0)
            txtTenNCC.Text = lstNcc.GetString(1)
        Else
            txtMaNCC.Text = ""
            txtTenNCC.Text = ""
        End If
        lstNcc.Close()
        sql = "select manv,hoten from tbl_nhanvien where md=1"
        lNV = d.ExeCuteReader(sql)
        If lNV.Read Then
            txtMaNV.Text = lNV.GetString(0)
            txtTenNV.Text = lNV.GetString(1)
        Else
            txtMaNV.Text = ""
            txtTenNV.Text = ""
        End If
        lNV.Close()
        cobVat.Text = ts_vatmd
        cobHTTT.Text = ts_thanhtoanmd
    End Sub
    ''' <summary>
    ''' Switches to new-receipt mode: moi is set, the header and detail editors unlock and clear,
    ''' and the date becomes today. LoadCTP(0) leaves the detail grid empty but configured. ID and
    ''' Số phiếu are proposed by ClsDuLieu from tbl_phieunhap, and cmdLuu_Click checks both for
    ''' duplicates again before inserting. LoadMacDinh runs after XoaTextP so its defaults are not
    ''' wiped.
    ''' </summary>
    Private Sub cmdMoi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdMoi.Click
        moi = True
        sua = False
        MoTextP(True)
        XoaTextP()
        dNgayLap.EditValue = Now.Date
        MoButtonP(False, True, True, False, False, False)

        MoTextCT(True)
        MoButtonCT(True, False, False)
        XoaTextCT()
        LoadCTP(0)
        Dim clsdl As New ClsDuLieu
        txtID.Text = clsdl.NextIdNum("tbl_phieunhap", "id")
        txtSoPhieu.Text = clsdl.NextId("tbl_phieunhap", "sophieu", 7)
        LoadMacDinh()
        txtSoPhieu.Focus()
    End Sub


End Class
