' Loads one record's line items into GridView2 and drives the form's modes. LoadPhieuNhap reads
' the lines for an id and either rebinds the grid or appends to rows already in it. It then
' derives the VAT amount and grand total from the grid's column-5 sum. The shared flags moi and
' sua carry the mode: Load locks everything, New unlocks inputs and fills a fresh id, number and
' defaults, and Cancel copies the GridView1 row at index indext back into the header controls and
' form-level fields. Escape runs Cancel before closing.
Imports System.Data.SqlClient

Partial Public Class frmHoaDonNhap
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks one of three paths from GridView2's current row count and the user's answer, so
    ''' calling it on a grid that already has rows asks a Yes/No question before loading.
    ''' </summary>
    Public Sub LoadPhieuNhap(id As Integer)
        Dim str_sql As String
        ' An empty grid is rebound straight to a fresh query result with no prompt.
        If GridView2.RowCount <= 0 Then
            str_sql = "select mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], ct.dvt AS [ĐVT], ct.sl AS [SL], ct.dg AS [Đơn giá], ct.tt AS [Thành tiền], ct.km as [KM] " & _
                      "FROM dbo.tbl_ctpNhap AS ct INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE ct.id = " & id & " ORDER BY ct.stt"
            ' Each rebind replaces the form-level dt_adapter, dt_table and dt_view, so the grid no
            ' longer shows the previously bound table.
            dt_adapter = New SqlDataAdapter(str_sql, connectstring)
            dt_table = New DataTable("tbl_cthdNhap")
            dt_adapter.Fill(dt_table)
            dt_view = New DataView(dt_table)
            gv2.DataSource = dt_view
            ' Indexes 0 to 6 match the seven columns in the SELECT list, so reordering that list
            ' shifts every column index used below.
            For i = 0 To 6
                GridView2.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
            Next
            ' The quantity column's decimals come from ts_sole; for example, ts_sole = 2 gives
            ' "n2", shown as 1,234.50, while price and amount use "n0".
            GridView2.Columns(3).DisplayFormat.FormatString = "n" & ts_sole
            GridView2.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            GridView2.Columns(4).DisplayFormat.FormatString = "n0"
            GridView2.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            GridView2.Columns(5).DisplayFormat.FormatString = "n0"
            GridView2.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            ' The Sum summary on the amount column is the value the closing VAT and total
            ' calculation reads.
            GridView2.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView2.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
            GridView2.Columns(1).Width = 250
            Dim rep As New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
            GridView2.Columns(1).ColumnEdit = Me.RepositoryItemMemoEdit2
        ElseIf MsgBoxResult.Yes = MsgBox("Dữ liệu đã có sẳn, bạn muốn ghi đè không?", MsgBoxStyle.YesNo) Then
            str_sql = "select mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], ct.dvt AS [ĐVT], ct.sl AS [SL], ct.dg AS [Đơn giá], ct.tt AS [Thành tiền], ct.km as [KM] " & _
                      "FROM dbo.tbl_ctpNhap AS ct INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE ct.id = " & id & " ORDER BY ct.stt"
            dt_adapter = New SqlDataAdapter(str_sql, connectstring)
            dt_table = New DataTable("tbl_cthdNhap")
            dt_adapter.Fill(dt_table)
            dt_view = New DataView(dt_table)
            gv2.DataSource = dt_view
            For i = 0 To 6
                GridView2.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
            Next
            GridView2.Columns(3).DisplayFormat.FormatString = "n" & ts_sole
            GridView2.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            GridView2.Columns(4).DisplayFormat.FormatString = "n0"
            GridView2.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            GridView2.Columns(5).DisplayFormat.FormatString = "n0"
            GridView2.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            GridView2.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView2.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
            GridView2.Columns(1).Width = 250
            Dim rep As New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
            GridView2.Columns(1).ColumnEdit = Me.RepositoryItemMemoEdit2
        Else
            ' On No, the existing rows stay and the loaded lines are appended after them through a
            ' data reader instead of rebinding.
            str_sql = "select mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], ct.dvt AS [ĐVT], ct.sl AS [SL], ct.dg AS [Đơn giá], ct.tt AS [Thành tiền], ct.km as [KM] " & _
                      "FROM dbo.tbl_ctpNhap AS ct INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE ct.id = " & id & " ORDER BY ct.stt"
            Dim dt As New ClsDuLieu
            Dim dr As SqlDataReader
            dr = dt.ExeCuteReader(str_sql)
            Do While (dr.Read())
                ' AddNewRow followed by UpdateCurrentRow commits an empty row, and the code then
                ' treats RowCount - 1 as the handle of that row.
                GridView2.AddNewRow()
                GridView2.UpdateCurrentRow()
                Dim i As Integer = GridView2.RowCount - 1
                ' The first three columns are read with GetString, so they must hold non-null
                ' text.
                GridView2.SetRowCellValue(i, GridView2.Columns(0), dr.GetString(0))
                GridView2.SetRowCellValue(i, GridView2.Columns(1), dr.GetString(1))
                GridView2.SetRowCellValue(i, GridView2.Columns(2), dr.GetString(2))
                GridView2.SetRowCellValue(i, GridView2.Columns(3), dr.GetValue(3))
                GridView2.SetRowCellValue(i, GridView2.Columns(4), dr.GetValue(4))
                GridView2.SetRowCellValue(i, GridView2.Columns(5), dr.GetValue(5))
                GridView2.SetRowCellValue(i, GridView2.Columns(6), dr.GetValue(6))
            Loop
            ' The reader is closed only after the loop ends.
            dr.Close()
            ' All three branches give column 1 a 250-pixel width and the form's memo editor.
            GridView2.Columns(1).Width = 250
            Dim rep As New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
            GridView2.Columns(1).ColumnEdit = Me.RepositoryItemMemoEdit2
        End If
        ' VAT amount is the percentage in txtVat applied to the amount sum, rounded to whole units
        ' away from zero; for example, 10 and 1,234,565 give 123,456.5, which becomes 123,457.
        txtTienVat.EditValue = Math.Round((Val(txtVat.EditValue) / 100) * (GridView2.Columns(5).SummaryItem.SummaryValue), 0, MidpointRounding.AwayFromZero)
        ' The grand total adds the rounded VAT to the same sum; continuing the example, 123,457 +
        ' 1,234,565 = 1,358,022.
        txtTongTienP.EditValue = Math.Round(Val(txtTienVat.EditValue) + (GridView2.Columns(5).SummaryItem.SummaryValue), 0, MidpointRounding.AwayFromZero)
    End Sub
    ''' <summary>
    ''' Escape always closes the form, first running Cancel if its button is enabled, so an
    ''' unfinished new or edited record is reverted before closing.
    ''' </summary>
    Private Sub frmHoaDonNhap_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If cmdBoQua.Enabled Then
                cmdBoQua_Click(sender, e)
            End If
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Starts the form in browse mode: no new or edit flag set, inputs locked and cleared, only the
    ''' first header button enabled, then the list is loaded.
    ''' </summary>
    Private Sub frmHoaDonNhap_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkThang.Checked = True
        SetFont()
        ' The unit-price editor uses the same ts_sole decimal count as the grid's quantity column,
        ' and the mask also serves as its display format.
        txtDonGia.Properties.Mask.EditMask = "n" & ts_sole
        txtDonGia.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        txtDonGia.Properties.Mask.UseMaskAsDisplayFormat = True
        moi = False
        sua = False
        MoTextP(False)
        MoTextCT(False)
        XoaTextP()
        XoaTextCT()
        MoButtonP(True, False, False, False, False, False, False)
        MoButtonCT(False, False, False)
        LoadPhieu()
        cmdMoi.Select()
        cochon = False
    End Sub
    ''' <summary>
    ''' Fills the supplier and payment defaults for a new record.
    ''' </summary>
    Private Sub LoadMacDinh()
        Dim dr As SqlDataReader
        With New ClsDuLieu
            Dim str_sqlQ As String = "select mancc,tenncc from tbl_nhacungcap where macdinh=1"
            dr = .ExeCuteReader(str_sqlQ)
            ' Only the first supplier row flagged macdinh = 1 is used; with none, both supplier
            ' fields are blanked.
            If dr.Read() Then
                txtMaNCC.Text = dr.GetString(0)
                txtTenNCC.Text = dr.GetString(1)
            Else
                txtMaNCC.Text = ""
                txtTenNCC.Text = ""
            End If
            dr.Close()
        End With
        ' VAT and payment method come from the ts_vatmd and ts_thanhtoanmd values rather than from
        ' the database.
        txtVat.Text = ts_vatmd
        cobHTTT.Text = ts_thanhtoanmd
    End Sub
    ''' <summary>
    ''' Switches to new-record mode: sets moi, unlocks header and line inputs, and fills a new id,
    ''' number and defaults.
    ''' </summary>
    Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
        moi = True
        sua = False
        MoTextP(True)
        ' Fields are cleared before the dates and defaults are written, so that order keeps the
        ' defaults from being wiped.
        XoaTextP()
        dNgayHD.EditValue = Now.Date
        dNgayNhap.EditValue = Now.Date
        MoButtonP(False, True, True, False, False, False, True)
        MoTextCT(True)
        MoButtonCT(True, False, False)
        XoaTextCT()
        ' Reloads the line list with id 0.
        LoadCTP(0)
        With New ClsDuLieu
            ' NextIdNum supplies the numeric id and NextId the number column, both taken from
            ' tbl_hoadonnhap.
            txtID.Text = .NextIdNum("tbl_hoadonnhap", "id")
            txtSoHD.Text = .NextId("tbl_hoadonnhap", "sohd", 7)
            Call LoadMacDinh()
            txtSoHD.Focus()
        End With
    End Sub
    ''' <summary>
    ''' Leaves new or edit mode by restoring the header from GridView1 and then relocking all
    ''' inputs.
    ''' </summary>
    Private Sub cmdBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoQua.Click
        If moi Then
            moi = False
            ' When leaving new mode, the header is restored from the list only if the list has
            ' rows.
            If GridView1.RowCount > 0 Then
                If indext >= 0 Then
                    ' Each field goes into its control, and several are also copied into
                    ' form-level fields (socts, idsua, ngays, ngaynhaps, mnccs, vats, tiennos, ts,
                    ' ns, manv) that hold the restored record's values.
                    txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
                    socts = txtSoHD.Text
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = CInt(txtID.Text)
                    txtKyHieuHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
                    dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
                    dNgayNhap.EditValue = GridView1.GetRowCellValue(indext, "Ngày nhập")
                    ngays = CDate(dNgayHD.EditValue)
                    ngaynhaps = CDate(dNgayNhap.EditValue)
                    txtNguoiBan.Text = GridView1.GetRowCellValue(indext, "Người bán")
                    txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
                    mnccs = txtMaNCC.Text
                    cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                    txtVat.EditValue = GridView1.GetRowCellValue(indext, "Vat")
                    vats = CInt(txtVat.EditValue)
                    txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    txtTongTienP.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    txtGhichu.EditValue = GridView1.GetRowCellValue(indext, "Ghi chú")
                    tiennos = txtTongTienP.EditValue
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    MoButtonP(True, False, False, True, True, True, False)
                    LoadCTP(Val(txtID.EditValue))
                Else
                    ' A negative indext means no row was chosen, so the first row is focused and
                    ' used.
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
                    socts = txtSoHD.Text
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = CInt(txtID.Text)
                    txtKyHieuHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
                    dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
                    dNgayNhap.EditValue = GridView1.GetRowCellValue(indext, "Ngày nhập")
                    ngays = CDate(dNgayHD.EditValue)
                    ngaynhaps = CDate(dNgayNhap.EditValue)
                    txtNguoiBan.Text = GridView1.GetRowCellValue(indext, "Người bán")
                    txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
                    mnccs = txtMaNCC.Text
                    cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                    txtVat.EditValue = GridView1.GetRowCellValue(indext, "Vat")
                    vats = CInt(txtVat.EditValue)
                    txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    txtTongTienP.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    txtGhichu.EditValue = GridView1.GetRowCellValue(indext, "Ghi chú")
                    tiennos = txtTongTienP.EditValue
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    MoButtonP(True, False, False, True, True, True, False)
                    LoadCTP(Val(txtID.EditValue))
                End If
            Else
                ' With an empty list, nothing can be restored, so the header is cleared and only
                ' the first button stays enabled.
                Call XoaTextP()
                MoButtonP(True, False, False, False, False, False, False)
                LoadCTP(0)
            End If
        Else
            ' This branch clears sua and reads row indext without a bounds check, so it relies on
            ' indext naming an existing GridView1 row.
            sua = False
            txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
            socts = txtSoHD.Text
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            idsua = CInt(txtID.Text)
            txtKyHieuHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
            dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
            dNgayNhap.EditValue = GridView1.GetRowCellValue(indext, "Ngày nhập")
            ngays = CDate(dNgayHD.EditValue)
            ngaynhaps = CDate(dNgayNhap.EditValue)
            txtNguoiBan.Text = GridView1.GetRowCellValue(indext, "Người bán")
            txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
            mnccs = txtMaNCC.Text
            cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
            txtVat.EditValue = GridView1.GetRowCellValue(indext, "Vat")
            vats = CInt(txtVat.EditValue)
            txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
            txtTongTienP.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
            txtGhichu.EditValue = GridView1.GetRowCellValue(indext, "Ghi chú")
            tiennos = txtTongTienP.EditValue
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            MoButtonP(True, False, False, True, True, True, False)
            LoadCTP(Val(txtID.EditValue))
            ' The delete and update buttons get their normal captions back here.
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
        End If
        ' Every path ends with the line inputs locked, cleared and their buttons disabled, and
        ' suact reset.
        suact = False
        MoTextP(False)
        MoTextCT(False)
        XoaTextCT()
        MoButtonCT(False, False, False)
    End Sub
End Class
