' Loads the return-receipt list (tbl_phieunhaptra joined to tbl_khachhang) into GridView1, and the
' selected receipt's item lines into GridView2. It also drives the form's new/cancel editing
' states. LoadPhieu picks the focused row from indext and copies its fields into the header
' editors and the form-level variables socts, idsua, ngays, makhs, tiennos, ts, ns and manv. It
' then calls LoadCTP with that receipt's ID. cmdMoi_Click and cmdBoQua_Click toggle the shared
' moi/sua flags and the MoButtonP/MoTextP states, and cancelling re-reads the same row fields
' LoadPhieu reads.
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SqlClient

Partial Public Class frmPhieuNhapTra
    Inherits System.Windows.Forms.Form

    Private Sub LoadPhieu()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        ' The range covers whole months: it runs from day 1 of the "from" month to the last day of
        ' the "to" month. For month 2 of a leap year, songay is 29, so den_ngay ends in "2/29/".
        Dim songay As Integer = Date.DaysInMonth(dDenthang.DateTime.Year, dDenthang.DateTime.Month)
        ' Dates are built month-first (M/dd/yyyy) and compared as string literals inside the SQL
        ' text.
        Dim tu_ngay As String = dTuthang.DateTime.Month & "/01/" & dTuthang.DateTime.Year
        Dim den_ngay As String = dDenthang.DateTime.Month & "/" & songay & "/" & dDenthang.DateTime.Year
        Dim sql As String
        Dim sap As String
        ' An unrecognised sort setting leaves sap empty, so the ORDER BY uses the server's default
        ' direction.
        Select Case ts_kieusort
            Case "Tăng dần"
                sap = "ASC"
            Case "Giảm dần"
                sap = "DESC"
            Case Else
                sap = ""
        End Select
        ' With the month checkbox ticked, the pickers are ignored and only receipts whose
        ' thang/nam match the current clock month are shown.
        If chkThang.Checked Then
            Dim homNay As Date = Now
            sql = "select pn.sophieu as [Số phiếu], pn.ngaylap as [Ngày lập], kh.tenkh as [Đơn vị trả], pn.tongtien as [Tổng tiền], pn.thang as [Tháng], pn.nam as [Năm], pn.makh as [makh],pn.id as [ID], pn.manv as [Mã NV] from tbl_phieunhaptra pn, tbl_khachhang kh where kh.makh=pn.makh and pn.thang=" & homNay.Month & " and pn.nam=" & homNay.Year & " order by pn.id " & sap
        Else
            ' Either picker blank means all receipts with no date filter.
            If dTuthang.Text = "" Or dDenthang.Text = "" Then
                sql = "select pn.sophieu as [Số phiếu], pn.ngaylap as [Ngày lập], kh.tenkh as [Đơn vị trả], pn.tongtien as [Tổng tiền], pn.thang as [Tháng], pn.nam as [Năm], pn.makh as [makh],pn.id as [ID], pn.manv as [Mã NV] from tbl_phieunhaptra pn, tbl_khachhang kh where kh.makh=pn.makh order by pn.id " & sap
            Else
                sql = "select pn.sophieu as [Số phiếu], pn.ngaylap as [Ngày lập], kh.tenkh as [Đơn vị trả], pn.tongtien as [Tổng tiền], pn.thang as [Tháng], pn.nam as [Năm], pn.makh as [makh],pn.id as [ID], pn.manv as [Mã NV] from tbl_phieunhaptra pn, tbl_khachhang kh where kh.makh=pn.makh and pn.ngaylap BETWEEN '" & tu_ngay & "' and '" & den_ngay & "' order by pn.id " & sap
            End If
        End If
        ' dt_adapter, dt_table and dt_view are form-level fields that LoadCTP overwrites right
        ' after this. gv1 still shows this list because its DataSource keeps its own reference to
        ' the view.
        dt_adapter = New SqlClient.SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("tbl_phieunhaptra")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        Dim I As Integer = 0
        ' Indexes 0 to 8 are the nine aliased columns of the query above, so the SELECT list and
        ' this loop must change together.
        For I = 0 To 8
            GridView1.Columns(I).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next
        ' Column 1 is "Ngày lập" and column 3 is "Tổng tiền". These positions follow the SELECT
        ' order, not the captions.
        GridView1.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(3).DisplayFormat.FormatString = "n0"
        GridView1.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(3).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(3).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.BestFitColumns()

        If GridView1.RowCount > 0 Then
            ' indext keeps the previously focused row across reloads. If a filter change leaves it
            ' past the new row count, focus falls back to row 0 and indext is reset to match.
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If

            ' These variables hold the loaded values of the focused receipt; other handlers on the
            ' form read them. cmdBoQua_Click repeats this same block to restore them.
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            socts = txtSoPhieu.Text
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            idsua = CInt(txtID.Text)
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            ngays = dNgayLap.EditValue
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "makh")
            makhs = txtMaKH.Text
            tiennos = CDbl(GridView1.GetRowCellValue(indext, "Tổng tiền"))
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            ' The six flags enable the header buttons in a fixed order. With rows present, the
            ' first and the last three are on; with no rows, only the first is on.
            MoButtonP(True, False, False, True, True, True)
            LoadCTP(Val(txtID.EditValue))
        Else
            XoaTextP()
            MoButtonP(True, False, False, False, False, False)
            ' Passing id 0 reloads the detail grid for no selected receipt, so stale lines from a
            ' previous receipt are not left showing.
            LoadCTP(0)
        End If
        GridView1.BestFitColumns()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub LoadCTP(ByVal id As Integer)
        Dim sql As String
        ' Item lines are matched on ct.id, the receipt's numeric ID rather than its số phiếu, and
        ' ordered by their stt sequence.
        sql = "select mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], ct.dvt AS [ĐVT],ct.solo as [Số lô],ct.handung as [Hạn dùng], ct.chiphi as [Chi phí], ct.dg AS [Đơn giá], ct.sl AS [SL], ct.tt AS [Thành tiền] FROM dbo.tbl_ctpnhaptra AS ct INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE ct.id = " & id & " ORDER BY ct.stt"
        dt_adapter = New SqlClient.SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("tbl_ctpNhap")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view

        Dim I As Integer
        For I = 0 To 8
            GridView2.Columns(I).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next
        ' Columns 5 to 8 are Chi phí, Đơn giá, SL and Thành tiền. Only the unit price uses ts_sole
        ' decimals; the others show whole numbers.
        GridView2.Columns(5).DisplayFormat.FormatString = "n0"
        GridView2.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(6).DisplayFormat.FormatString = "n" & ts_sole
        GridView2.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(7).DisplayFormat.FormatString = "n0"
        GridView2.Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(8).DisplayFormat.FormatString = "n0"
        GridView2.Columns(8).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(8).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(8).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.BestFitColumns()
    End Sub

    Private Sub frmPhieuNhapTra_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape first runs the cancel handler when a new or edit session is pending, so its state
        ' is reset before the form closes.
        If e.KeyCode = Keys.Escape Then
            If cmdBoQua.Enabled Then
                cmdBoQua_Click(sender, e)
            End If
            Me.Close()
        End If
    End Sub

    Private Sub frmPhieuNhapTra_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This is set before LoadPhieu, so the first list shown is the current month.
        chkThang.Checked = True
        SetFont()
        ' The unit-price entry mask uses the same ts_sole decimal count as GridView2's Đơn giá
        ' column, so typed and displayed prices agree.
        txtDonGia.Properties.Mask.EditMask = "n" & ts_sole

        txtDonGia.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        txtDonGia.Properties.Mask.UseMaskAsDisplayFormat = True

        ' All header and detail inputs start locked and empty. Only the first header button is
        ' enabled until LoadPhieu finds rows.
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
    ''' Fills the customer fields with the customer flagged macdinh=1. If several are flagged, only
    ''' the first row read is used. If none is flagged, both fields are blanked.
    ''' </summary>
    Private Sub LoadMacDinh()
        Dim cls As New ClsDuLieu
        Dim sql As String
        Dim dr As SqlDataReader
        sql = "select makh,tenkh from tbl_khachhang where macdinh=1"
        dr = cls.ExeCuteReader(sql)
        If dr.Read() Then
            txtMaKH.Text = dr.GetString(0)
            txtTenKH.Text = dr.GetString(1)
        Else
            txtMaKH.Text = ""
            txtTenKH.Text = ""
        End If
        dr.Close()
    End Sub

    ''' <summary>
    ''' Starts a new receipt: the header and detail inputs are unlocked and cleared, and today's
    ''' date is filled in.
    ''' </summary>
    Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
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
        Dim cls As New ClsDuLieu
        ' The next numeric id and next receipt number both come from ClsDuLieu and are shown
        ' before anything is saved.
        txtID.Text = cls.NextIdNum("tbl_phieunhaptra", "id")
        txtSoPhieu.Text = cls.NextId("tbl_phieunhaptra", "sophieu", 7)
        LoadMacDinh()
        txtSoPhieu.Focus()
    End Sub

    Private Sub cmdBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoQua.Click
        ' Cancelling a new receipt restores the focused list row. When indext is negative, row 0
        ' is focused and used instead. When the list is empty, the header is cleared as on load.
        If moi Then
            moi = False
            If GridView1.RowCount > 0 Then
                If indext >= 0 Then
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    socts = txtSoPhieu.Text
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = CInt(txtID.Text)
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    ngays = dNgayLap.EditValue
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "makh")
                    makhs = txtMaKH.Text
                    tiennos = CDbl(GridView1.GetRowCellValue(indext, "Tổng tiền"))
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    MoButtonP(True, False, False, True, True, True)
                    LoadCTP(Val(txtID.EditValue))
                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    socts = txtSoPhieu.Text
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = CInt(txtID.Text)
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    ngays = dNgayLap.EditValue
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "makh")
                    makhs = txtMaKH.Text
                    tiennos = CDbl(GridView1.GetRowCellValue(indext, "Tổng tiền"))
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    MoButtonP(True, False, False, True, True, True)
                    LoadCTP(Val(txtID.EditValue))
                End If
            Else
                XoaTextP()
                MoButtonP(True, False, False, False, False, False)
                LoadCTP(0)
            End If
        Else
            ' Cancelling an edit re-reads the row at indext without checking the row count. It
            ' also puts the delete and update button captions back to "Xóa" and "Sửa".
            sua = False
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            socts = txtSoPhieu.Text
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            idsua = CInt(txtID.Text)
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            ngays = dNgayLap.EditValue
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "makh")
            makhs = txtMaKH.Text
            tiennos = CDbl(GridView1.GetRowCellValue(indext, "Tổng tiền"))
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            MoButtonP(True, False, False, True, True, True)
            LoadCTP(Val(txtID.EditValue))
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
        End If
        ' Both cancel paths end the same way: the item-edit flag is cleared, and the inputs and
        ' item buttons return to their locked state.
        suact = False
        MoTextP(False)
        MoTextCT(False)
        XoaTextCT()
        MoButtonCT(False, False, False)
    End Sub
End Class
