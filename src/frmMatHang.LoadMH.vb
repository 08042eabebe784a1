' Loads the item list into the form's grid from SQL Server, in three variants: items not tied to
' stock, items with their stock for the chosen month and year, and service items. Each loader
' follows the same steps. It shows the frmFlash splash, fills the shared dt_adapter, dt_table and
' dt_view fields, binds the view to gv1, and hides and formats grid columns by position. It then
' restores the focused row from indext and copies that row into the edit boxes. The SELECT lists
' and the column indexes must change together, because hiding, formatting and the filter loop all
' depend on column order.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmMatHang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists items from tbl_mathang with no stock figures. Rows have no ID, so idchon is set to 0
    ''' and gialuukho is not assigned here.
    ''' </summary>
    Private Sub LoadMHNgoaiKho()
        nhanflash = "Đang nạp dữ liệu..."

        frmFlash.Show()
        ' DoEvents lets the splash paint before the synchronous Fill below blocks the UI thread.
        Application.DoEvents()
        Dim dt As New ClsDuLieu
        Dim kieusort As String
        ' kieusort is joined into the SQL text, but it can only be ASC, DESC or empty. Empty leaves
        ' ORDER BY mh.stt with no direction, which SQL Server sorts ascending.
        Select Case ts_kieusort
            Case "Tăng dần"
                kieusort = "ASC"
            Case "Giảm dần"
                kieusort = "DESC"
            Case Else
                kieusort = ""
        End Select
        Dim i As Integer
        Dim str_lenhsql As String
        ' Only the purchase modes restrict the list to rows whose category has dichvu = 0. Any
        ' other bienchon value, including empty, lists services as well.
        If bienchon = "hoadonnhap" Or bienchon = "phieunhap" Then
            ' The joins to tbl_nhasanxuat and tbl_nuocsanxuat select no columns; as INNER JOINs
            ' they only drop items whose maker or country code has no match.
            str_lenhsql = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.hoatchat AS [Hoạt chất], mh.dvt AS [ĐVT], mh.giamuavao AS [Giá mua vào], mh.giabanra AS [Giá bán ra], mh.bh as [BH (Tháng)], mh.canhbaosl AS SLCB, mh.canhbaohd AS SNCB, mh.maloai AS [Mã loại], mh.manhasx AS [Mã nhà SX], mh.manuocsx AS [Mã nước SX], l.dichvu as [DV] FROM dbo.tbl_mathang AS mh INNER JOIN dbo.tbl_loaihang AS l ON mh.maloai = l.maloai INNER JOIN dbo.tbl_nhasanxuat AS nsx ON mh.manhasx = nsx.manhasx INNER JOIN dbo.tbl_nuocsanxuat AS ncsx ON mh.manuocsx = ncsx.manuocsx WHERE (l.dichvu = 0) ORDER BY mh.stt " + kieusort + ""
        Else
            str_lenhsql = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.hoatchat AS [Hoạt chất], mh.dvt AS [ĐVT], mh.giamuavao AS [Giá mua vào], mh.giabanra AS [Giá bán ra], mh.bh as [BH (Tháng)], mh.canhbaosl AS SLCB, mh.canhbaohd AS SNCB, mh.maloai AS [Mã loại], mh.manhasx AS [Mã nhà SX], mh.manuocsx AS [Mã nước SX], l.dichvu as [DV] FROM dbo.tbl_mathang AS mh INNER JOIN dbo.tbl_loaihang AS l ON mh.maloai = l.maloai INNER JOIN dbo.tbl_nhasanxuat AS nsx ON mh.manhasx = nsx.manhasx INNER JOIN dbo.tbl_nuocsanxuat AS ncsx ON mh.manuocsx = ncsx.manuocsx ORDER BY mh.stt " + kieusort + ""
        End If
        ' SqlDataAdapter.Fill opens and closes its own connection. Each call replaces dt_adapter,
        ' dt_table and dt_view, so earlier references to them no longer follow the grid.
        dt_adapter = New SqlDataAdapter(str_lenhsql, connectstring)
        dt_table = New DataTable("tbl_mathang")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ' Indexes follow the SELECT order: 2 is Hoạt chất, 7 and 8 are SLCB and SNCB, and 9 to 11
        ' are the loại, nhà SX and nước SX codes. Hidden columns still feed the text boxes below.
        GridView1.Columns(2).Visible = False
        GridView1.Columns(7).Visible = False
        GridView1.Columns(8).Visible = False
        GridView1.Columns(9).Visible = False
        GridView1.Columns(10).Visible = False
        GridView1.Columns(11).Visible = False
        ' The query returns 13 columns (0 to 12). Adding a column to the SELECT means raising this
        ' bound, and removing one makes Columns(12) fail.
        For i = 0 To 12
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        ' Columns 4 to 8 are the two prices, BH, SLCB and SNCB. n0 shows them with thousands
        ' separators and no decimals.
        GridView1.Columns(4).DisplayFormat.FormatString = "n0"
        GridView1.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns(5).DisplayFormat.FormatString = "n0"
        GridView1.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns(6).DisplayFormat.FormatString = "n0"
        GridView1.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns(7).DisplayFormat.FormatString = "n0"
        GridView1.Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns(8).DisplayFormat.FormatString = "n0"
        GridView1.Columns(8).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        '----------------------
        If GridView1.RowCount > 0 Then
            ' indext keeps the selected row across reloads. For example, if the list shrinks to 4
            ' rows while indext is 4, then 4 > 3 and the first row is focused instead. indext is
            ' reset to 0 so the reads below use the same row.
            If (indext >= 0) And (indext <= (GridView1.RowCount - 1)) Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            ' Cells are read by column caption, so renaming an alias in the SQL breaks these reads
            ' even if positions stay the same.
            txtMaMH.Text = GridView1.GetRowCellValue(indext, "Mã MH")
            txtTenMH.Text = GridView1.GetRowCellValue(indext, "Tên mặt hàng")
            txtHoatChat.Text = GridView1.GetRowCellValue(indext, "Hoạt chất")
            txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
            txtGiaMuaVao.EditValue = GridView1.GetRowCellValue(indext, "Giá mua vào")
            txtGiaBanRa.EditValue = GridView1.GetRowCellValue(indext, "Giá bán ra")
            txtMaLoai.Text = GridView1.GetRowCellValue(indext, "Mã loại")
            txtMaNSX.Text = GridView1.GetRowCellValue(indext, "Mã nhà SX")
            txtMaNuocSX.Text = GridView1.GetRowCellValue(indext, "Mã nước SX")
            txtBH.Text = GridView1.GetRowCellValue(indext, "BH (Tháng)")
            txtSLCB.Text = GridView1.GetRowCellValue(indext, "SLCB")
            txtSNCB.Text = GridView1.GetRowCellValue(indext, "SNCB")
            ts_loaidv = GridView1.GetRowCellValue(indext, "DV")
            idchon = 0

            ' The last three MoButton flags are True only when a row is loaded. On an empty list,
            ' XoaText clears the boxes and those flags are passed as False.
            MoButton(True, False, False, True, True, True)
        Else
            XoaText()
            MoButton(True, False, False, False, False, False)
        End If
        ' BestFitColumns runs first so that the fixed 420 width for the name column, set whenever
        ' bienchon is not empty, overrides the best fit.
        GridView1.BestFitColumns()

        If bienchon <> "" Then
            GridView1.Columns(1).Width = 420
        End If
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Lists items that have a stock row for thangchon and namchon, in the month table's id order,
    ''' adding stock price, on-hand quantity and the stock row ID.
    ''' </summary>
    Private Sub LoadMHTrongKho()
        nhanflash = "Đang nạp dữ liệu..."

        frmFlash.Show()
        Application.DoEvents()
        Dim dt As New ClsDuLieu
        Dim i As Integer
        Dim str_lenhsql As String
        ' The two invoice modes read tbl_tonkhohd; every other mode reads tbl_tonkho. Both give
        ' the same columns.
        If bienchon = "hoadonxuat" Or bienchon = "hoadondientu" Then
            ' Tồn kho is toncuoi + xuattam − choxuat. For example, 10 + 2 − 3 gives 9. The ĐVT,
            ' Tháng and Năm aliases are not bracketed but still produce those column names.
            str_lenhsql = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.hoatchat AS [Hoạt chất], mh.dvt AS " & _
                "ĐVT, mh.giamuavao AS [Giá mua vào], mh.giabanra AS [Giá bán ra], tk.dongia as [Giá lưu kho], mh.canhbaosl AS SLCB, mh.canhbaohd AS SNCB, mh.maloai AS [Mã loại], " & _
                "mh.manhasx AS [Mã nhà SX], mh.manuocsx AS [Mã nước SX], tk.toncuoi + tk.xuattam - tk.choxuat AS [Tồn kho], mh.bh as [BH (Tháng)], tk.id AS ID, tk.thang AS Tháng, tk.nam AS " & _
                "Năm, l.dichvu as [DV] FROM  dbo.tbl_tonkhohd AS tk INNER JOIN dbo.tbl_mathang AS mh ON tk.mamh = mh.mamh INNER JOIN " & _
                "dbo.tbl_loaihang AS l ON mh.maloai = l.maloai WHERE (tk.thang =@thang) AND (tk.nam = @nam) ORDER BY tk.id"
        Else
            str_lenhsql = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.hoatchat AS [Hoạt chất], mh.dvt AS " & _
                "ĐVT, mh.giamuavao AS [Giá mua vào], mh.giabanra AS [Giá bán ra], tk.dongia as [Giá lưu kho], mh.canhbaosl AS SLCB, mh.canhbaohd AS SNCB, mh.maloai AS [Mã loại], " & _
                "mh.manhasx AS [Mã nhà SX], mh.manuocsx AS [Mã nước SX], tk.toncuoi + tk.xuattam - tk.choxuat AS [Tồn kho], mh.bh as [BH (Tháng)], tk.id AS ID, tk.thang AS Tháng, tk.nam AS " & _
                "Năm, l.dichvu as [DV] FROM  dbo.tbl_tonkho AS tk INNER JOIN dbo.tbl_mathang AS mh ON tk.mamh = mh.mamh INNER JOIN " & _
                "dbo.tbl_loaihang AS l ON mh.maloai = l.maloai WHERE (tk.thang =@thang) AND (tk.nam = @nam) ORDER BY tk.id"
        End If
        dt_adapter = New SqlDataAdapter(str_lenhsql, connectstring)
        ' Month and year are sent as parameters, not joined into the text. Because of the WHERE, a
        ' month with no stock rows gives an empty list.
        dt_adapter.SelectCommand.Parameters.AddWithValue("@thang", thangchon)
        dt_adapter.SelectCommand.Parameters.AddWithValue("@nam", namchon)
        dt_table = New DataTable("tbl_mathang")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ' This query has 18 columns, and the first twelve match the other loader's positions, so
        ' the same indexes 2 and 7 to 11 are hidden. Tồn kho, ID, Tháng and Năm stay visible.
        GridView1.Columns(2).Visible = False
        GridView1.Columns(7).Visible = False
        GridView1.Columns(8).Visible = False
        GridView1.Columns(9).Visible = False
        GridView1.Columns(10).Visible = False
        GridView1.Columns(11).Visible = False
        ' The bound 17 covers all 18 columns of this SELECT.
        For i = 0 To 17
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        ' Here column 6 is Giá lưu kho, not BH. Columns 12 and 13 below are Tồn kho and BH.
        GridView1.Columns(4).DisplayFormat.FormatString = "n0"
        GridView1.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns(5).DisplayFormat.FormatString = "n0"
        GridView1.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns(6).DisplayFormat.FormatString = "n0"
        GridView1.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns(7).DisplayFormat.FormatString = "n0"
        GridView1.Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns(8).DisplayFormat.FormatString = "n0"
        GridView1.Columns(8).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns(12).DisplayFormat.FormatString = "n0"
        GridView1.Columns(12).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns(13).DisplayFormat.FormatString = "n0"
        GridView1.Columns(13).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        '----------------------
        If GridView1.RowCount > 0 Then
            If (indext >= 0) And (indext <= (GridView1.RowCount - 1)) Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            txtMaMH.Text = GridView1.GetRowCellValue(indext, "Mã MH")
            txtTenMH.Text = GridView1.GetRowCellValue(indext, "Tên mặt hàng")
            txtHoatChat.Text = GridView1.GetRowCellValue(indext, "Hoạt chất")
            txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
            txtGiaMuaVao.EditValue = GridView1.GetRowCellValue(indext, "Giá mua vào")
            txtGiaBanRa.EditValue = GridView1.GetRowCellValue(indext, "Giá bán ra")
            ' gialuukho takes the stock price of the focused row; the other loaders set it to 0 or
            ' leave it unchanged.
            gialuukho = GridView1.GetRowCellValue(indext, "Giá lưu kho")
            txtBH.Text = GridView1.GetRowCellValue(indext, "BH (Tháng)")
            txtSLCB.Text = GridView1.GetRowCellValue(indext, "SLCB")
            txtSNCB.Text = GridView1.GetRowCellValue(indext, "SNCB")
            txtMaLoai.Text = GridView1.GetRowCellValue(indext, "Mã loại")
            txtMaNSX.Text = GridView1.GetRowCellValue(indext, "Mã nhà SX")
            txtMaNuocSX.Text = GridView1.GetRowCellValue(indext, "Mã nước SX")
            ' idchon holds the stock row id of the focused row, not the item code.
            idchon = GridView1.GetRowCellValue(indext, "ID")
            ts_loaidv = GridView1.GetRowCellValue(indext, "DV")
            MoButton(True, False, False, True, True, True)
        Else
            XoaText()
            MoButton(True, False, False, False, False, False)
        End If
        GridView1.BestFitColumns()

        If bienchon <> "" Then
            GridView1.Columns(1).Width = 420
        End If
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Lists only service items (dichvu = 1) in stt order, with no sort direction and no stock
    ''' table.
    ''' </summary>
    Private Sub LoadDV()
        nhanflash = "Đang nạp dữ liệu..."

        frmFlash.Show()
        Application.DoEvents()
        Dim dt As New ClsDuLieu
        Dim i As Integer
        Dim str_lenhsql As String
        ' The literal zeros for Giá lưu kho, Tồn kho, ID, Tháng and Năm keep the 18-column layout
        ' of the stock loader, so the same indexes and caption reads work.
        str_lenhsql = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.hoatchat AS [Hoạt chất], mh.dvt AS [ĐVT], mh.giamuavao AS [Giá mua vào], mh.giabanra AS [Giá bán ra], 0 as [Giá lưu kho], mh.canhbaosl AS SLCB, mh.canhbaohd AS SNCB, mh.maloai AS [Mã loại], mh.manhasx AS [Mã nhà SX], mh.manuocsx AS [Mã nước SX],0 AS [Tồn kho], mh.bh as [BH (Tháng)], 0 AS ID, 0 AS Tháng, 0 AS Năm, l.dichvu as [DV] FROM dbo.tbl_mathang AS mh INNER JOIN dbo.tbl_loaihang AS l ON mh.maloai = l.maloai INNER JOIN dbo.tbl_nhasanxuat AS nsx ON mh.manhasx = nsx.manhasx INNER JOIN dbo.tbl_nuocsanxuat AS ncsx ON mh.manuocsx = ncsx.manuocsx where l.dichvu=1 ORDER BY mh.stt"
        dt_adapter = New SqlDataAdapter(str_lenhsql, connectstring)
        ' The table is named tbl_mathangdv, unlike the other two loaders, which use tbl_mathang.
        dt_table = New DataTable("tbl_mathangdv")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ' Stock-only columns 6, 12 and 14 to 17 are hidden along with the usual ones. This leaves
        ' codes, name, unit, the two prices and BH (13) visible.
        GridView1.Columns(2).Visible = False
        GridView1.Columns(6).Visible = False
        GridView1.Columns(7).Visible = False
        GridView1.Columns(8).Visible = False
        GridView1.Columns(9).Visible = False
        GridView1.Columns(10).Visible = False
        GridView1.Columns(11).Visible = False
        GridView1.Columns(12).Visible = False
        GridView1.Columns(14).Visible = False
        GridView1.Columns(15).Visible = False
        GridView1.Columns(16).Visible = False
        GridView1.Columns(17).Visible = False
        For i = 0 To 17
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        GridView1.Columns(4).DisplayFormat.FormatString = "n0"
        GridView1.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns(5).DisplayFormat.FormatString = "n0"
        GridView1.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns(6).DisplayFormat.FormatString = "n0"
        GridView1.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns(7).DisplayFormat.FormatString = "n0"
        GridView1.Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns(8).DisplayFormat.FormatString = "n0"
        GridView1.Columns(8).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric

        GridView1.Columns(12).DisplayFormat.FormatString = "n0"
        GridView1.Columns(12).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns(13).DisplayFormat.FormatString = "n0"
        GridView1.Columns(13).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric

        ' Column 14 is ID, which is always 0 here and hidden, so its format does not show.
        GridView1.Columns(14).DisplayFormat.FormatString = "n0"
        GridView1.Columns(14).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        '----------------------
        If GridView1.RowCount > 0 Then
            If (indext >= 0) And (indext <= (GridView1.RowCount - 1)) Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            txtMaMH.Text = GridView1.GetRowCellValue(indext, "Mã MH")
            txtTenMH.Text = GridView1.GetRowCellValue(indext, "Tên mặt hàng")
            txtHoatChat.Text = GridView1.GetRowCellValue(indext, "Hoạt chất")
            txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
            txtGiaMuaVao.EditValue = GridView1.GetRowCellValue(indext, "Giá mua vào")
            txtGiaBanRa.EditValue = GridView1.GetRowCellValue(indext, "Giá bán ra")
            gialuukho = GridView1.GetRowCellValue(indext, "Giá lưu kho")
            txtBH.Text = GridView1.GetRowCellValue(indext, "BH (Tháng)")
            txtSLCB.Text = GridView1.GetRowCellValue(indext, "SLCB")
            txtSNCB.Text = GridView1.GetRowCellValue(indext, "SNCB")
            txtMaLoai.Text = GridView1.GetRowCellValue(indext, "Mã loại")
            txtMaNSX.Text = GridView1.GetRowCellValue(indext, "Mã nhà SX")
            txtMaNuocSX.Text = GridView1.GetRowCellValue(indext, "Mã nước SX")
            ' idchon comes from the literal 0 ID column, so service rows never carry a stock row
            ' id.
            idchon = GridView1.GetRowCellValue(indext, "ID")
            ts_loaidv = GridView1.GetRowCellValue(indext, "DV")
            MoButton(True, False, False, True, True, True)
        Else
            XoaText()
            MoButton(True, False, False, False, False, False)
        End If
        GridView1.BestFitColumns()

        If bienchon <> "" Then
            GridView1.Columns(1).Width = 420
        End If
        frmFlash.Close()
        Application.DoEvents()
    End Sub
End Class
