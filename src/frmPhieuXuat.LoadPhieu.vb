' Loads rows of dbo.tbl_phieuxuat into gv1 and then the detail lines of the focused row into gv2.
' The rows can be filtered to today or to a date range, and always by the px.xuathuy flag.
' frmPhieuXuat_Load resets the buttons and editors, then calls LoadPhieu. LoadPhieu binds the grid
' and formats GridView1 by column position. It then copies the focused row into the editors and
' into form-level variables, and calls LoadCTP with that row's ID. LoadPhieu and LoadCTP both
' replace the shared dt_adapter, dt_table and dt_view fields, so after a load these hold the
' detail data. cmdMoi_Click clears the form for a new entry and fills defaults through
' LoadMacDinh.
Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmPhieuXuat
    Inherits System.Windows.Forms.Form

#Region " Phiếu "

    Private Sub LoadPhieu()
        '---------ngày mình show form---------
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        ' DoEvents lets frmFlash paint before the synchronous Fill below blocks the UI thread
        ' until the query returns.
        Application.DoEvents()

        '-------thay 0 đằng trước----------
        Dim ngayhientai, tungay, denngay As String
        ' The dates are built by hand as month/day/year strings with two-digit padding. For
        ' example, day 5 and month 3 give nth "03" and ngh "05", so the string becomes "03/05/"
        ' followed by the year.
        Dim ngh, nth, ttu, nhh, tth, dth As String
        Dim homNay As Date = Now
        ' Below 10 a "0" is prefixed; otherwise the Integer day is converted to String implicitly.
        If homNay.Day < 10 Then ngh = "0" & homNay.Day Else ngh = homNay.Day
        If homNay.Month < 10 Then nth = "0" & homNay.Month Else nth = homNay.Month
        ' This order matches SQL Server CONVERT style 101 (mm/dd/yyyy), so the today query matches
        ' rows on the calendar day and ignores the time of day.
        ngayhientai = nth & "/" & ngh & "/" & homNay.Year
        '-----------------------------------
        If dTuthang.DateTime.Day < 10 Then tth = "0" & dTuthang.DateTime.Day Else tth = dTuthang.DateTime.Day
        ' These are computed even when a picker is empty or chkThang is checked, but only the
        ' date-range query uses them.
        If dTuthang.DateTime.Month < 10 Then ttu = "0" & dTuthang.DateTime.Month Else ttu = dTuthang.DateTime.Month
        tungay = ttu & "/" & tth & "/" & dTuthang.DateTime.Year
        '-----------------------------------
        If dDenthang.DateTime.Day < 10 Then dth = "0" & dDenthang.DateTime.Day Else dth = dDenthang.DateTime.Day
        If dDenthang.DateTime.Month < 10 Then nhh = "0" & dDenthang.DateTime.Month Else nhh = dDenthang.DateTime.Month
        denngay = nhh & "/" & dth & "/" & dDenthang.DateTime.Year
        Dim cx As String
        ' cx is appended to every query branch, so the grid only ever shows rows whose px.xuathuy
        ' equals the state of chkXuatHuy.
        If chkXuatHuy.Checked Then
            cx = " and px.xuathuy=1"
        Else
            cx = " and px.xuathuy=0"
        End If

        Dim kq As String
        ' There are three branches. chkThang gives today's rows only; an empty picker gives all
        ' dates; otherwise rows between the two picker dates are shown. Each branch must keep the
        ' same 19 columns in the same order, because the grid code below addresses columns by
        ' index.
        If chkThang.Checked Then
            kq = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.vat as [VAT], px.httt as [Hình thức TT], px.tennguoimua as [Người mua], kh.tenkh as [Đơn vị mua], px.tongtien as [Thành tiền], " & _
                    "px.tienvat as [Tiền vat], px.tiencovat as [Tổng tiền], px.ghichu as [Ghi chú], px.thang as [Tháng], px.nam as [Năm], px.makh as [Mã KH], px.xuathuy as [Huỷ]," & _
                    "px.id as [ID], nv.manv as [Mã NV], nv.hoten as [Tên nhân viên], px.truno as [Trừ nợ], px.manvsell as [Mã NV Sell] from " & _
                    " dbo.tbl_phieuxuat AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh INNER JOIN " & _
                    " dbo.tbl_nhanvien AS nv ON px.manv = nv.manv where kh.makh=px.makh and CONVERT (VARCHAR(10), px.ngaylap, 101)='" & ngayhientai & "'" & cx & " order by px.id desc"
        Else
            ' All dates are shown when either picker is empty.
            If dTuthang.Text = "" Or dDenthang.Text = "" Then
                kq = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.vat as [VAT], px.httt as [Hình thức TT], px.tennguoimua as [Người mua], kh.tenkh as [Đơn vị mua], px.tongtien as [Thành tiền], " & _
                     "px.tienvat as [Tiền vat], px.tiencovat as [Tổng tiền],px.ghichu as [Ghi chú], px.thang as [Tháng], px.nam as [Năm], px.makh as [Mã KH], px.xuathuy as [Huỷ]," & _
                     "px.id as [ID], nv.manv as [Mã NV], nv.hoten as [Tên nhân viên], px.truno as [Trừ nợ], px.manvsell as [Mã NV Sell] from " & _
                    " dbo.tbl_phieuxuat AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh INNER JOIN " & _
                    " dbo.tbl_nhanvien AS nv ON px.manv = nv.manv where kh.makh=px.makh" & cx & " order by px.id desc"
            Else
                ' The range runs from the start of tungay to 23:59:59 of denngay, so rows from the
                ' whole last day are included.
                kq = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.vat as [VAT], px.httt as [Hình thức TT], px.tennguoimua as [Người mua], kh.tenkh as [Đơn vị mua], px.tongtien as [Thành tiền], " & _
                     "px.tienvat as [Tiền vat], px.tiencovat as [Tổng tiền],px.ghichu as [Ghi chú], px.thang as [Tháng], px.nam as [Năm], px.makh as [Mã KH], px.xuathuy as [Huỷ]," & _
                     "px.id as [ID], nv.manv as [Mã NV], nv.hoten as [Tên nhân viên], px.truno as [Trừ nợ], px.manvsell as [Mã NV Sell] from " & _
                    " dbo.tbl_phieuxuat AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh INNER JOIN " & _
                    " dbo.tbl_nhanvien AS nv ON px.manv = nv.manv where kh.makh=px.makh and px.ngaylap BETWEEN '" & tungay & "  00:00:00 AM' and '" & denngay & " 23:59:59 PM'" & cx & " order by px.id desc"
            End If
        End If

        ' These fields are replaced again by LoadCTP, so code that reads dt_table after LoadPhieu
        ' sees the detail lines, not these rows.
        dt_adapter = New SqlDataAdapter(kq, connectstring)
        dt_table = New DataTable("tbl_phieuxuat")
        dt_adapter.Fill(dt_table)

        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view

        ' Hiding is done by position: 4 Người mua, 9 Ghi chú, 10 Tháng, 11 Năm, 12 Mã KH, 14 ID,
        ' 15 Mã NV, 16 Tên nhân viên, 17 Trừ nợ and 18 Mã NV Sell. Inserting a column into the
        ' SELECT shifts all of these.
        GridView1.Columns(4).Visible = False
        GridView1.Columns(9).Visible = False
        GridView1.Columns(10).Visible = False
        GridView1.Columns(11).Visible = False
        GridView1.Columns(12).Visible = False
        GridView1.Columns(14).Visible = False
        GridView1.Columns(15).Visible = False
        GridView1.Columns(16).Visible = False
        GridView1.Columns(17).Visible = False
        GridView1.Columns(18).Visible = False
        ' The loop stops at 17, so column 18 (Mã NV Sell) keeps its default auto-filter condition.
        For i As Integer = 0 To 17
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next

        ' Column 1 is Ngày lập and is displayed day first, unlike the month-first strings used in
        ' the queries.
        GridView1.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(1).DisplayFormat.FormatType = FormatType.Custom

        ' Columns 6, 7 and 8 are Thành tiền, Tiền vat and Tổng tiền. They use "n0" (group
        ' separators, no decimals) and get footer sums in the same format.
        GridView1.Columns(6).DisplayFormat.FormatString = "n0"
        GridView1.Columns(6).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(7).DisplayFormat.FormatString = "n0"
        GridView1.Columns(7).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(8).DisplayFormat.FormatString = "n0"
        GridView1.Columns(8).DisplayFormat.FormatType = FormatType.Custom

        GridView1.Columns(6).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(6).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(8).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(8).SummaryItem.DisplayFormat = "{0:n0}"

        ' Of the visible columns, only 13 (Huỷ) gets no width here; it is set to 50 below.
        GridView1.Columns(0).Width = 100
        GridView1.Columns(1).Width = 100
        GridView1.Columns(2).Width = 50
        GridView1.Columns(3).Width = 120
        GridView1.Columns(5).Width = 200
        GridView1.Columns(6).Width = 100
        GridView1.Columns(7).Width = 100
        GridView1.Columns(8).Width = 100
        GridView1.Columns(13).Width = 50

        Dim muti As New RepositoryItemMemoEdit
        ' Columns 3 (Hình thức TT) and 5 (Đơn vị mua) use the form's RepositoryItemMemoEdit1 so
        ' that long text can wrap.
        GridView1.Columns(3).ColumnEdit = RepositoryItemMemoEdit1
        GridView1.Columns(5).ColumnEdit = RepositoryItemMemoEdit1

        If GridView1.RowCount > 0 Then
            ' indext carries the previously focused row between calls. If it is out of range, for
            ' example 7 when 5 rows remain, focus falls back to row 0 and indext is reset.
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If

            ' Values are read by row handle indext and by column alias, so these captions must
            ' match the aliases in the SELECT.
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            ' Val turns a missing or non-numeric ID into 0, which keeps the CInt conversion of
            ' txtID.Text below numeric.
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            txtNguoiMua.Text = GridView1.GetRowCellValue(indext, "Người mua")
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
            cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
            txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV Sell")
            chkHuy.Checked = GridView1.GetRowCellValue(indext, "Huỷ")
            txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
            cobVat.Text = GridView1.GetRowCellValue(indext, "VAT")
            txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
            txtTongtien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")

            ' nos is 1 only when Hình thức TT is exactly "Công nợ", and 0 for every other value.
            If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                nos = 1
            Else
                nos = 0
            End If

            ' This captures the loaded row in form-level variables. Several are read from the grid
            ' rather than from the editors, so later user edits in the editors do not change them.
            idsua = CInt(txtID.Text)
            socts = txtSoPhieu.Text
            ngays = dNgayLap.EditValue
            makhs = txtMaKH.Text
            tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV Sell")
            manvlap = GridView1.GetRowCellValue(indext, "Mã NV")
            truno = GridView1.GetRowCellValue(indext, "Trừ nợ")
            xuathuy = GridView1.GetRowCellValue(indext, "Huỷ")

            Call MoButtonP(True, False, False, True, True, True, False)
            ' The focused row's ID selects its detail lines. With no rows, LoadCTP(0) still binds
            ' gv2, so GridView2 has columns for LoadCTP's formatting code.
            Call LoadCTP(Val(txtID.EditValue))
        Else
            Call XoaTextP()
            Call MoButtonP(True, False, False, False, False, False, False)
            Call LoadCTP(0)
        End If
        frmFlash.Close()
        Application.DoEvents()
    End Sub

#End Region

#Region " Chi tiết phiếu "

    ''' <summary>
    ''' id is concatenated into the WHERE clause as an integer. Lines come back ordered by ct.stt,
    ''' in 11 columns that the loop and widths below address by index 0 to 10.
    ''' </summary>
    Private Sub LoadCTP(ByVal id As Integer)
        Dim kq As String

        kq = "select mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS [ĐVT], mh.bh as [BH (Tháng)], ct.serial as [Serial], ct.sl AS [SL], ct.dg AS [Đơn giá], ct.tt AS [Thành tiền], ct.dv as [DV], km as [KM], ct.idtk as [ID] " & _
                "FROM dbo.tbl_ctpXuat AS ct INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE ct.id = " & id & " ORDER BY ct.stt"

        dt_adapter = New SqlDataAdapter(kq, connectstring)
        dt_table = New DataTable("tbl_ctpXuat")
        dt_adapter.Fill(dt_table)

        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view

        For i As Integer = 0 To 10
            GridView2.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next

        GridView2.Columns(5).DisplayFormat.FormatString = "n0"
        GridView2.Columns(5).DisplayFormat.FormatType = FormatType.Custom
        ' Đơn giá and Thành tiền show ts_sole decimals (for example, ts_sole 2 gives "n2"), while
        ' the footer sum of Thành tiền uses n0.
        GridView2.Columns(6).DisplayFormat.FormatString = "n" & ts_sole
        GridView2.Columns(6).DisplayFormat.FormatType = FormatType.Custom
        GridView2.Columns(7).DisplayFormat.FormatString = "n" & ts_sole
        GridView2.Columns(7).DisplayFormat.FormatType = FormatType.Custom

        GridView2.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"

        GridView2.UpdateCurrentRow()

        GridView2.Columns(0).Width = 60
        GridView2.Columns(1).Width = 250
        GridView2.Columns(2).Width = 60
        GridView2.Columns(3).Width = 70
        GridView2.Columns(4).Width = 80
        GridView2.Columns(5).Width = 60
        GridView2.Columns(6).Width = 100
        GridView2.Columns(7).Width = 120
        GridView2.Columns(8).Width = 50
        GridView2.Columns(9).Width = 50
        GridView2.Columns(10).Width = 50

        Dim muti As New RepositoryItemMemoEdit
        ' Columns 1 (Tên mặt hàng) and 4 (Serial) share RepositoryItemMemoEdit2.
        GridView2.Columns(1).ColumnEdit = RepositoryItemMemoEdit2
        GridView2.Columns(4).ColumnEdit = RepositoryItemMemoEdit2
    End Sub

#End Region

    Private Sub frmPhieuXuat_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' If cmdBoQua is still enabled when the form closes, its handler runs first, with the
        ' FormClosedEventArgs passed as plain EventArgs.
        If cmdBoQua.Enabled = True Then Call cmdBoQua_Click(sender, e)
    End Sub

    Private Sub frmPhieuXuat_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape runs the same cmdBoQua step, then Close raises FormClosed, which checks
            ' cmdBoQua.Enabled again.
            If cmdBoQua.Enabled = True Then Call cmdBoQua_Click(sender, e)
            Me.Close()
        End If
    End Sub

    Private Sub frmPhieuXuat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' chkThang is set before LoadPhieu runs, so the first load shows only today's rows.
        chkThang.Checked = True
        Call SetFont()
        ' The price editor's mask uses the same ts_sole decimal count as the Đơn giá column in
        ' GridView2.
        txtDonGia.Properties.Mask.EditMask = "n" & ts_sole
        txtDonGia.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        txtDonGia.Properties.Mask.UseMaskAsDisplayFormat = True
        moi = False
        sua = False
        Call MoButtonP(True, False, False, False, False, False, False)
        Call MoButtonCT(False, False, False)
        Call MoTextP(False)
        Call MoTextCT(False)
        ' Editors and buttons are reset before LoadPhieu, which then refills them from the focused
        ' row if there is one.
        Call XoaTextP()
        Call XoaTextCT()
        Call LoadPhieu()
        cmdMoi.Select()
        cochon = False
    End Sub

    Private Sub LoadMacDinh()
        Dim cls As New ClsDuLieu
        Dim Dr As SqlDataReader
        Dim st As String
        ' Only the first row with macdinh=1 is used; with none, both fields are blanked.
        st = "select makh,tenkh from tbl_khachhang where macdinh=1"
        Dr = cls.ExeCuteReader(st)
        If Dr.Read Then
            txtMaKH.Text = Dr.GetString(0)
            txtTenKH.Text = Dr.GetString(1)
        Else
            txtMaKH.Text = ""
            txtTenKH.Text = ""
        End If
        ' Each reader is closed before Dr is reassigned to the next query.
        Dr.Close()
        st = "select manv,hoten from tbl_nhanvien where md=1"
        Dr = cls.ExeCuteReader(st)
        If Dr.Read Then
            txtMaNV.Text = Dr.GetString(0)
            txtTenNV.Text = Dr.GetString(1)
        Else
            txtMaNV.Text = ""
            txtTenNV.Text = ""
        End If
        Dr.Close()
        ' Payment type and VAT take the module-level defaults ts_thanhtoanmd and ts_vatmd.
        cobHTTT.Text = ts_thanhtoanmd
        cobVat.Text = ts_vatmd
    End Sub

    Private Sub cmdMoi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
        ' moi marks new-entry mode, and sua is cleared so the two modes are not both set.
        moi = True
        sua = False
        Call MoTextP(True)
        Call XoaTextP()
        dNgayLap.EditValue = Now.Date
        Call MoButtonP(False, True, True, False, False, False, True)
        Call MoTextCT(True)
        Call MoButtonCT(True, False, False)
        Call XoaTextCT()
        ' LoadCTP(0) rebinds gv2 for the new entry, replacing the previous row's lines.
        Call LoadCTP(0)
        Dim cls As New ClsDuLieu
        ' The ID and Số phiếu come from ClsDuLieu from the current table contents, before anything
        ' is saved.
        txtID.Text = cls.NextIdNum("tbl_phieuxuat", "id")
        txtSoPhieu.Text = cls.NextId("tbl_phieuxuat", "sophieu", 7)
        ' LoadMacDinh runs after XoaTextP, so the default customer, staff, payment type and VAT
        ' overwrite the cleared fields.
        Call LoadMacDinh()
        txtSoPhieu.Focus()
    End Sub

End Class
