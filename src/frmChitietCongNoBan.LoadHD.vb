' Loads one customer's invoices for one day into GridView3, filtered to rows whose httt is N'Công
' nợ', and loads the selected invoice's line items into GridView4. LoadHD fetches the headers,
' restores the focused row from indext, copies that row into form-wide variables and passes its ID
' to LoadCTHD. Clicking or releasing a key in GridView3 repeats that copy-and-reload step, and
' GridView1 does the same through LoadCTP. The Load handler calls the loaders in a fixed order and
' then picks the opening tab pages. LoadHD and LoadCTHD both overwrite dt_adapter, dt_table and
' dt_view, so after a load these fields hold the line-item data.
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Partial Public Class frmChitietCongNoBan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows frmFlash with the nhanflash text, then calls DoEvents so the splash paints before the
    ''' blocking query runs on the UI thread.
    ''' </summary>
    Private Sub LoadHD()
        Dim sqlstring As String
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        ' Both queries return the same 17 columns in the same order, so the index-based column
        ' settings below work for either table.
        If ts_sdhddt = 1 Then
            ' The date filter compares CONVERT style 101 text, which is mm/dd/yyyy, so ngaycongno
            ' must use exactly that layout to match. Ordering by hd.id gives a fixed row order,
            ' which the row handle kept in indext relies on.
            sqlstring = "SELECT hd.sohd AS [Số HĐ],hd.khhd as [Ký hiệu], hd.ngayhd AS [Ngày HĐ], hd.tiencov AS [Tổng tiền], hd.vat as [VAT], hd.tienchuav as [Tiền chưa VAT], hd.tienv as [Tiền VAT], hd.httt AS [Hình thức TT], hd.tennguoimua AS [Người mua], kh.tenkh AS [Đơn vị mua], hd.thang AS Tháng, hd.nam AS Năm, hd.makh AS [Mã KH], hd.xoa AS [Xoá], hd.id AS ID, nv.manv AS [Mã NV], nv.hoten AS [Tên nhân viên] FROM dbo.tbl_hoadondientu AS hd INNER JOIN dbo.tbl_khachhang AS kh ON hd.makh = kh.makh INNER JOIN dbo.tbl_nhanvien AS nv ON hd.manv = nv.manv WHERE (hd.httt=N'Công nợ') and (hd.makh = @makh) AND CONVERT (VARCHAR(10), hd.ngayhd, 101) =@ngay order by hd.id"
        Else
            sqlstring = "SELECT hd.sohd AS [Số HĐ],hd.khhd as [Ký hiệu], hd.ngayhd AS [Ngày HĐ], hd.tiencov AS [Tổng tiền], hd.vat as [VAT], hd.tienchuav as [Tiền chưa VAT], hd.tienv as [Tiền VAT], hd.httt AS [Hình thức TT], hd.tennguoimua AS [Người mua], kh.tenkh AS [Đơn vị mua], hd.thang AS Tháng, hd.nam AS Năm, hd.makh AS [Mã KH], hd.xoa AS [Xoá], hd.id AS ID, nv.manv AS [Mã NV], nv.hoten AS [Tên nhân viên] FROM dbo.tbl_hoadonxuat AS hd INNER JOIN dbo.tbl_khachhang AS kh ON hd.makh = kh.makh INNER JOIN dbo.tbl_nhanvien AS nv ON hd.manv = nv.manv WHERE (hd.httt=N'Công nợ') and (hd.makh = @makh) AND CONVERT (VARCHAR(10), hd.ngayhd, 101)=@ngay order by hd.id"
        End If
        dt_adapter = New SqlClient.SqlDataAdapter(sqlstring, connectstring)
        ' If(..., "") sends a string when the value is Nothing. A parameter whose value is Nothing
        ' is treated as not supplied, and the query would fail.
        dt_adapter.SelectCommand.Parameters.AddWithValue("@makh", If(makhcongno, ""))
        dt_adapter.SelectCommand.Parameters.AddWithValue("@ngay", If(ngaycongno, ""))
        dt_table = New System.Data.DataTable("tbl_phieuxuat")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv3.DataSource = dt_view
        ' Hides columns by position. With the SELECT order these are 8 Người mua, 9 Đơn vị mua, 10
        ' Tháng, 11 Năm, 12 Mã KH, 14 ID and 15 Mã NV. Hidden columns can still be read with
        ' GetRowCellValue by field name, as done below.
        Me.GridView3.Columns(8).Visible = False
        Me.GridView3.Columns(9).Visible = False
        Me.GridView3.Columns(10).Visible = False
        Me.GridView3.Columns(11).Visible = False
        Me.GridView3.Columns(12).Visible = False
        Me.GridView3.Columns(14).Visible = False
        Me.GridView3.Columns(15).Visible = False
        ' The range 0 to 16 covers all 17 selected columns. Adding or removing a column in either
        ' query requires updating this bound and every index in this method.
        For i As Integer = 0 To 16

            Me.GridView3.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next

        ' Column 2 is Ngày HĐ and column 3 is Tổng tiền.
        Me.GridView3.Columns(2).DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.GridView3.Columns(2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        Me.GridView3.Columns(3).DisplayFormat.FormatString = "n0"
        Me.GridView3.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        ' The footer shows the sum of Tổng tiền over the rows the grid shows, formatted without
        ' decimals.
        Me.GridView3.Columns(3).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridView3.Columns(3).SummaryItem.DisplayFormat = "{0:n0}"
        Me.GridView3.BestFitColumns()

        If Me.GridView3.RowCount > 0 Then
            ' indext is kept from the previous selection. If it no longer fits, focus falls back
            ' to row 0. For example, with indext = 5 and 3 rows returned, 5 > 2, so row 0 is
            ' focused and indext becomes 0.
            If indext >= 0 And indext <= Me.GridView3.RowCount - 1 Then
                Me.GridView3.Focus()
                Me.GridView3.FocusedRowHandle = indext
            Else
                Me.GridView3.Focus()
                Me.GridView3.FocusedRowHandle = 0
                indext = 0
            End If
            ' Copies the focused invoice into form-wide variables. These are the same variables
            ' the GridView1 and GridView3 selection handlers fill.
            idphieu = Me.GridView3.GetRowCellValue(indext, "ID")
            sophieu = Me.GridView3.GetRowCellValue(indext, "Số HĐ")
            ngaylap = Me.GridView3.GetRowCellValue(indext, "Ngày HĐ")
            httt = Me.GridView3.GetRowCellValue(indext, "Hình thức TT")
            nguoimua = Me.GridView3.GetRowCellValue(indext, "Người mua")
            makh = Me.GridView3.GetRowCellValue(indext, "Mã KH")
            tennv = Me.GridView3.GetRowCellValue(indext, "Tên nhân viên")
            manv = Me.GridView3.GetRowCellValue(indext, "Mã NV")
            vat = Me.GridView3.GetRowCellValue(indext, "VAT")
            tienvat = Me.GridView3.GetRowCellValue(indext, "Tiền VAT")
            tiencov = Me.GridView3.GetRowCellValue(indext, "Tổng tiền")
            ' Val turns the ID cell into a number, which is narrowed to Integer for LoadCTHD.
            LoadCTHD(Val(Me.GridView3.GetRowCellValue(indext, "ID")))

        Else
            ' With no invoices, the detail grid is still rebuilt, so it doesn't keep lines from an
            ' earlier load.
            LoadCTHD(0)
        End If
        Me.GridView3.BestFitColumns()
        ' Closes the splash opened at the start. DoEvents lets the form repaint after the splash
        ' goes away.
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Loads the line items of invoice id, ordered by ct.stt. It uses the same ts_sdhddt switch as
    ''' LoadHD, so the lines come from the detail table paired with the header table. id is an
    ''' Integer, so only a number is concatenated into the SQL text.
    ''' </summary>
    Private Sub LoadCTHD(ByVal id As Integer)
        Dim sqlstr As String
        If ts_sdhddt = 1 Then
            sqlstr = "select mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS [ĐVT], mh.bh as [BH (Tháng)], ct.sl AS [SL], ct.dg AS [Đơn giá], ct.tt AS [Thành tiền], ct.dv as [DV], km as [KM], ct.idtk as [ID] FROM dbo.tbl_cthddientu AS ct INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE ct.id = " & id & " ORDER BY ct.stt"
        Else
            sqlstr = "select mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS [ĐVT], mh.bh as [BH (Tháng)], ct.sl AS [SL], ct.dg AS [Đơn giá], ct.tt AS [Thành tiền], ct.dv as [DV], km as [KM], ct.idtk as [ID] FROM dbo.tbl_cthdxuat AS ct INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE ct.id = " & id & " ORDER BY ct.stt"

        End If

        ' Replaces the shared adapter, table and view that LoadHD had just set.
        dt_adapter = New SqlClient.SqlDataAdapter(sqlstr, connectstring)
        dt_table = New System.Data.DataTable("tbl_ctpXuat")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv4.DataSource = dt_view
        ' Covers the 10 selected columns: Mã MH, Tên mặt hàng, ĐVT, BH (Tháng), SL, Đơn giá, Thành
        ' tiền, DV, KM and ID.
        For i As Integer = 0 To 9
            Me.GridView4.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains

        Next
        Me.GridView4.Columns(4).DisplayFormat.FormatString = "n0"
        Me.GridView4.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        ' The decimal count for Đơn giá and Thành tiền comes from ts_sole. For example, ts_sole =
        ' 2 gives "n2", two decimal places.
        Me.GridView4.Columns(5).DisplayFormat.FormatString = "n" & ts_sole
        Me.GridView4.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        Me.GridView4.Columns(6).DisplayFormat.FormatString = "n" & ts_sole
        Me.GridView4.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        Me.GridView4.Columns(6).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        ' The footer total uses n0 whatever ts_sole is, so it shows whole units even when the
        ' cells show decimals.
        Me.GridView4.Columns(6).SummaryItem.DisplayFormat = "{0:n0}"
        Me.GridView4.Columns(0).Width = 80
        Me.GridView4.Columns(1).Width = 150
        Me.GridView4.Columns(2).Width = 50
        Me.GridView4.Columns(3).Width = 50
        Me.GridView4.Columns(4).Width = 50
        Me.GridView4.Columns(5).Width = 80
        Me.GridView4.Columns(6).Width = 80
        Me.GridView4.Columns(7).Width = 50
        Me.GridView4.Columns(8).Width = 50
        Me.GridView4.Columns(9).Width = 50

        ' A memo editor on Tên mặt hàng lets long item names show in full within the fixed
        ' 150-pixel width.
        Me.GridView4.Columns(1).ColumnEdit = RepositoryItemMemoEdit3
    End Sub

    Private Sub frmChitietCongNoBan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' LoadHD reads indext, so the value indext holds after the earlier loaders decides which
    ''' invoice is focused first.
    ''' </summary>
    Private Sub frmChitietCongNoBan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        LoadTTKH()
        LoadPhieu()
        LoadHD()
        LoadPhieuThu()
        ' Opens XtraTabControl2 on page 0 when tienpsno is positive, otherwise on page 1.
        If tienpsno > 0 Then
            XtraTabControl2.SelectedTabPageIndex = 0
        Else
            XtraTabControl2.SelectedTabPageIndex = 1
        End If

        ' Opens XtraTabControl1 on page 0 only when GridView1 has rows.
        If GridView1.RowCount > 0 Then
            XtraTabControl1.SelectedTabPageIndex = 0
        Else
            XtraTabControl1.SelectedTabPageIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Numbers data rows from 1 in the row indicator, so handle 0 shows "1". Negative handles,
    ''' which DevExpress uses for group and special rows, keep their default text. This handler is
    ''' shared by GridView1 and GridView5, and the three handlers below do the same.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator, GridView5.CustomDrawRowIndicator
        Dim handle As Integer = e.RowHandle
        If (handle >= 0) Then
            handle = handle + 1
            e.Info.DisplayText = handle.ToString()
        End If
    End Sub

    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator, GridView6.CustomDrawRowIndicator
        Dim handle As Integer = e.RowHandle
        If (handle >= 0) Then
            handle = handle + 1
            e.Info.DisplayText = handle.ToString()
        End If
    End Sub

    Private Sub GridView3_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView3.CustomDrawRowIndicator
        Dim handle As Integer = e.RowHandle
        If (handle >= 0) Then
            handle = handle + 1
            e.Info.DisplayText = handle.ToString()
        End If
    End Sub

    Private Sub GridView4_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView4.CustomDrawRowIndicator
        Dim handle As Integer = e.RowHandle
        If (handle >= 0) Then
            handle = handle + 1
            e.Info.DisplayText = handle.ToString()
        End If
    End Sub

    ''' <summary>
    ''' Handling KeyUp as well as RowClick means moving the focus with the arrow keys also refreshes
    ''' the shared variables and the detail grid.
    ''' </summary>
    Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        If GridView1.FocusedRowHandle >= 0 Then
            indext = GridView1.FocusedRowHandle
            idphieu = Me.GridView1.GetRowCellValue(indext, "ID")
            sophieu = Me.GridView1.GetRowCellValue(indext, "Số phiếu")
            ngaylap = Me.GridView1.GetRowCellValue(indext, "Ngày lập")
            httt = Me.GridView1.GetRowCellValue(indext, "Hình thức TT")
            nguoimua = Me.GridView1.GetRowCellValue(indext, "Người mua")
            makh = Me.GridView1.GetRowCellValue(indext, "Mã KH")
            tennv = Me.GridView1.GetRowCellValue(indext, "Tên nhân viên")
            manv = Me.GridView1.GetRowCellValue(indext, "Mã NV")
            manvsell = Me.GridView1.GetRowCellValue(indext, "Mã NV Sell")
            LoadCTP(Val(Me.GridView1.GetRowCellValue(indext, "ID")))


        End If
    End Sub

    ''' <summary>
    ''' Updates indext, so a later reload can restore this row.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 Then
            indext = GridView1.FocusedRowHandle
            idphieu = Me.GridView1.GetRowCellValue(indext, "ID")
            sophieu = Me.GridView1.GetRowCellValue(indext, "Số phiếu")
            ngaylap = Me.GridView1.GetRowCellValue(indext, "Ngày lập")
            httt = Me.GridView1.GetRowCellValue(indext, "Hình thức TT")
            nguoimua = Me.GridView1.GetRowCellValue(indext, "Người mua")
            makh = Me.GridView1.GetRowCellValue(indext, "Mã KH")
            tennv = Me.GridView1.GetRowCellValue(indext, "Tên nhân viên")
            manv = Me.GridView1.GetRowCellValue(indext, "Mã NV")
            manvsell = Me.GridView1.GetRowCellValue(indext, "Mã NV Sell")
            LoadCTP(Val(Me.GridView1.GetRowCellValue(indext, "ID")))


        End If
    End Sub

    ''' <summary>
    ''' Same copy as in LoadHD. Both must change together if the invoice columns change.
    ''' </summary>
    Private Sub GridView3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView3.KeyUp
        If GridView3.FocusedRowHandle >= 0 Then
            indext = GridView3.FocusedRowHandle
            idphieu = Me.GridView3.GetRowCellValue(indext, "ID")
            sophieu = Me.GridView3.GetRowCellValue(indext, "Số HĐ")
            ngaylap = Me.GridView3.GetRowCellValue(indext, "Ngày HĐ")
            httt = Me.GridView3.GetRowCellValue(indext, "Hình thức TT")
            nguoimua = Me.GridView3.GetRowCellValue(indext, "Người mua")
            makh = Me.GridView3.GetRowCellValue(indext, "Mã KH")
            tennv = Me.GridView3.GetRowCellValue(indext, "Tên nhân viên")
            manv = Me.GridView3.GetRowCellValue(indext, "Mã NV")
            vat = Me.GridView3.GetRowCellValue(indext, "VAT")
            tienvat = Me.GridView3.GetRowCellValue(indext, "Tiền VAT")
            tiencov = Me.GridView3.GetRowCellValue(indext, "Tổng tiền")
            LoadCTHD(Val(Me.GridView3.GetRowCellValue(indext, "ID")))
        End If

    End Sub

    ''' <summary>
    ''' A click on a header or an empty area leaves FocusedRowHandle negative, and then nothing is
    ''' changed.
    ''' </summary>
    Private Sub GridView3_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView3.RowClick
        If GridView3.FocusedRowHandle >= 0 Then
            indext = GridView3.FocusedRowHandle
            idphieu = Me.GridView3.GetRowCellValue(indext, "ID")
            sophieu = Me.GridView3.GetRowCellValue(indext, "Số HĐ")
            ngaylap = Me.GridView3.GetRowCellValue(indext, "Ngày HĐ")
            httt = Me.GridView3.GetRowCellValue(indext, "Hình thức TT")
            nguoimua = Me.GridView3.GetRowCellValue(indext, "Người mua")
            makh = Me.GridView3.GetRowCellValue(indext, "Mã KH")
            tennv = Me.GridView3.GetRowCellValue(indext, "Tên nhân viên")
            manv = Me.GridView3.GetRowCellValue(indext, "Mã NV")
            vat = Me.GridView3.GetRowCellValue(indext, "VAT")
            tienvat = Me.GridView3.GetRowCellValue(indext, "Tiền VAT")
            tiencov = Me.GridView3.GetRowCellValue(indext, "Tổng tiền")
            LoadCTHD(Val(Me.GridView3.GetRowCellValue(indext, "ID")))
        End If
    End Sub

    ''' <summary>
    ''' cmdDong, cmdThoat and Button1 all just close the form, as Escape does.
    ''' </summary>
    Private Sub cmdDong_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDong.Click, cmdThoat.Click, Button1.Click
        Me.Close()
    End Sub

End Class
