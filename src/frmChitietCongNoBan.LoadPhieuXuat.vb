' Lists one customer's tbl_phieuthu rows for one date in GridView5, shows the tbl_phieuxuat rows
' named in the focused row's Số phiếu trừ nợ value in GridView6, and prints the focused row as a
' report. LoadPhieuThu fills GridView5, copies the focused row into form-level fields (makhs,
' strphieutruno, sophieuthu, sotien and others) and then calls LoadPhieuXuat, which builds
' GridView6 from those fields. The row-click and key-up handlers refresh the same fields before
' calling LoadPhieuXuat again. Both loaders overwrite the shared dt_adapter, dt_table and dt_view,
' so after a full load they hold GridView6's data. The print handler uses only the stored fields,
' so it prints whichever row was last focused.
Imports System.Data.SqlClient
Imports System.Collections.Generic

Partial Public Class frmChitietCongNoBan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads GridView5 for the customer in makhcongno on the date in ngaycongno, restores focus to
    ''' the row in indext, and cascades into LoadPhieuXuat.
    ''' </summary>
    Private Sub LoadPhieuThu()
        'Bật nạp dữ liệu trong khi load form
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        ' Lets the splash form paint before the blocking query runs on the UI thread.
        Application.DoEvents()
        'Kiểu kết quả trả về: tăng dần hay giảm dần
        Dim i As Integer
        Dim kieusort As String = ""
        ' Any value other than the two labels leaves kieusort empty, so ORDER BY falls back to SQL
        ' Server's default ascending order.
        Select Case ts_kieusort
            Case "Tăng dần"
                kieusort = "ASC"
            Case "Giảm dần"
                kieusort = "DESC"
            Case Else
                kieusort = ""
        End Select
        'Khi load form tự động hiển thị giá trị mặc định
        Dim str As String
        ' CONVERT style 101 turns ngaylap into mm/dd/yyyy text, so ngaycongno must arrive in that
        ' exact text form for any row to match. The CROSS JOIN with kh.makh = p.makh in WHERE acts
        ' as an inner join.
        str = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], p.sotien AS [Tổng tiền], kh.tenkh AS [Người nộp], kh.diachi AS [Địa chỉ], p.noidung AS [Nội dung], p.soctgoc AS [Số CT Gốc], p.idphieuxuat AS [Số phiếu trừ nợ], strtien as [Tiền từng phiếu], p.makh, p.thang AS Tháng, p.nam AS Năm, CASE WHEN p.thukhac = 1 THEN N'Thu khác' ELSE N'' END AS [Thu khác], CASE WHEN p.truno = 1 THEN N'Trừ nợ' ELSE N'' END AS [Trừ nợ], CASE WHEN p.tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], p.manv AS [Mã NV] FROM dbo.tbl_phieuthu AS p CROSS JOIN dbo.tbl_khachhang AS kh where kh.makh=p.makh and CONVERT(VARCHAR(10), p.ngaylap, 101) = @ngaycongno and p.makh=@makhcongno order by p.stt " & kieusort
        dt_adapter = New SqlDataAdapter(str, connectstring)
        ' Coalescing to "" keeps SqlClient from leaving a parameter with a null value unsent. An
        ' empty string then matches no row.
        dt_adapter.SelectCommand.Parameters.AddWithValue("@ngaycongno", If(ngaycongno, ""))
        dt_adapter.SelectCommand.Parameters.AddWithValue("@makhcongno", If(makhcongno, ""))
        dt_table = New DataTable("tbl_phieuthu")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv5.DataSource = dt_view
        ' Column indexes follow the SELECT order (0 Số phiếu … 15 Mã NV). Reordering the SELECT
        ' shifts which columns are hidden, formatted and sized. Hidden here are 3, 4, 9, 10, 11
        ' and 15.
        GridView5.Columns(9).Visible = False
        GridView5.Columns(15).Visible = False
        GridView5.Columns(3).Visible = False
        GridView5.Columns(4).Visible = False
        GridView5.Columns(9).Visible = False
        GridView5.Columns(10).Visible = False
        GridView5.Columns(11).Visible = False
        GridView5.Columns(15).Visible = False
        ' The bound 15 matches the sixteen selected columns. It must change together with the
        ' SELECT list.
        For i = 0 To 15
            GridView5.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        GridView5.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView5.Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView5.Columns(2).DisplayFormat.FormatString = "n0"
        GridView5.Columns(2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView5.Columns(2).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView5.Columns(2).SummaryItem.DisplayFormat = "{0:n0}"
        GridView5.Columns(0).Width = 100
        GridView5.Columns(1).Width = 100
        GridView5.Columns(2).Width = 100
        GridView5.Columns(3).Width = 200
        GridView5.Columns(4).Width = 200
        GridView5.Columns(5).Width = 200
        GridView5.Columns(6).Width = 100
        GridView5.Columns(7).Width = 200
        GridView5.Columns(8).Width = 200
        ' The memo editor lets long text wrap inside the cell.
        GridView5.Columns(3).ColumnEdit = RepositoryItemMemoEdit1
        GridView5.Columns(4).ColumnEdit = RepositoryItemMemoEdit1
        GridView5.Columns(6).ColumnEdit = RepositoryItemMemoEdit1
        GridView5.Columns(7).ColumnEdit = RepositoryItemMemoEdit1
        GridView5.Columns(8).ColumnEdit = RepositoryItemMemoEdit1
        ' With no rows, the stored fields keep the values from the previous selection.
        ' LoadPhieuXuat still runs on them.
        If GridView5.RowCount > 0 Then
            ' A stale index is reset. For example, indext = 5 with only 3 rows focuses row 0 and
            ' stores 0.
            If indext >= 0 And indext <= GridView5.RowCount - 1 Then
                GridView5.Focus()
                GridView5.FocusedRowHandle = indext
            Else
                GridView5.Focus()
                GridView5.FocusedRowHandle = 0
                indext = 0
            End If
            makhs = GridView5.GetRowCellValue(indext, "makh")
            strphieutruno = GridView5.GetRowCellValue(indext, "Số phiếu trừ nợ")
            strtientruno = GridView5.GetRowCellValue(indext, "Tiền từng phiếu")
            sophieuthu = GridView5.GetRowCellValue(indext, "Số phiếu")
            ngaylapthu = GridView5.GetRowCellValue(indext, "Ngày lập")
            sotien = GridView5.GetRowCellValue(indext, "Tổng tiền")
            noidung = GridView5.GetRowCellValue(indext, "Nội dung")
            soctgoc = GridView5.GetRowCellValue(indext, "Số CT Gốc")
            tiengui = GridView5.GetRowCellValue(indext, "Loại tiền")
        End If
        ' Must run after the fields above are set, because LoadPhieuXuat reads makhs and
        ' strphieutruno.
        LoadPhieuXuat()
        'Dừng nạp dữ liệu trong khi load form
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub GridView5_RowClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView5.RowClick
        ' Negative handles are not data rows, such as group rows, so they are ignored and the
        ' previous selection stays.
        If GridView5.FocusedRowHandle >= 0 Then
            indext = GridView5.FocusedRowHandle
            makhs = GridView5.GetRowCellValue(indext, "makh")
            strphieutruno = GridView5.GetRowCellValue(indext, "Số phiếu trừ nợ")
            strtientruno = GridView5.GetRowCellValue(indext, "Tiền từng phiếu")
            sophieuthu = GridView5.GetRowCellValue(indext, "Số phiếu")
            ngaylapthu = GridView5.GetRowCellValue(indext, "Ngày lập")
            sotien = GridView5.GetRowCellValue(indext, "Tổng tiền")
            noidung = GridView5.GetRowCellValue(indext, "Nội dung")
            soctgoc = GridView5.GetRowCellValue(indext, "Số CT Gốc")
            tiengui = GridView5.GetRowCellValue(indext, "Loại tiền")
            LoadPhieuXuat()
        End If
    End Sub

    ''' <summary>
    ''' Handles key-up so arrow-key navigation refreshes the lower grid the same way a click does.
    ''' </summary>
    Private Sub GridView5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView5.KeyUp
        If GridView5.FocusedRowHandle >= 0 Then
            indext = GridView5.FocusedRowHandle
            makhs = GridView5.GetRowCellValue(indext, "makh")
            strphieutruno = GridView5.GetRowCellValue(indext, "Số phiếu trừ nợ")
            strtientruno = GridView5.GetRowCellValue(indext, "Tiền từng phiếu")
            sophieuthu = GridView5.GetRowCellValue(indext, "Số phiếu")
            ngaylapthu = GridView5.GetRowCellValue(indext, "Ngày lập")
            sotien = GridView5.GetRowCellValue(indext, "Tổng tiền")
            noidung = GridView5.GetRowCellValue(indext, "Nội dung")
            soctgoc = GridView5.GetRowCellValue(indext, "Số CT Gốc")
            tiengui = GridView5.GetRowCellValue(indext, "Loại tiền")
            LoadPhieuXuat()
        End If
    End Sub

    ''' <summary>
    ''' Fills GridView6 from makhs and strphieutruno. Afterwards it clears strphieutruno and
    ''' strtientruno when nothing was found.
    ''' </summary>
    Private Sub LoadPhieuXuat()
        'Bật nạp dữ liệu trong khi load form
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        'Kiểu kết quả trả về: tăng dần hay giảm dần
        Dim i, j As Integer
        Dim kieusort As String = ""
        Select Case ts_kieusort
            Case "Tăng dần"
                kieusort = "ASC"
            Case "Giảm dần"
                kieusort = "DESC"
            Case Else
                kieusort = ""
        End Select
        'Khi load form tự động hiển thị giá trị mặc định
        Dim str As String
        Dim dsphieu As List(Of String) = Nothing
        ' The numbered lookup only runs when ts_trunotheophieu is 1 and both makhs and
        ' strphieutruno are non-empty. Every other case uses the query filtered on an empty
        ' customer code.
        If ts_trunotheophieu = 1 Then
            If makhs <> "" Then
                If strphieutruno <> "" Then
                    ' Each slip number gets its own parameter. For example, "PX01, PX02" yields
                    ' @sophieu0 and @sophieu1, so the IN list is (@sophieu0, @sophieu1).
                    dsphieu = TachDanhSachPhieu(strphieutruno)
                    Dim tenthamso As New List(Of String)
                    For k As Integer = 0 To dsphieu.Count - 1
                        tenthamso.Add("@sophieu" & k)
                    Next
                    ' If the split leaves nothing, the list becomes IN (NULL), which is never
                    ' true, so the grid gets its seven columns but no rows.
                    str = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.httt as [Hình thức TT], px.tongtien as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], id as [ID] from  dbo.tbl_phieuxuat AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh where kh.makh= @makhs and px.sophieu in (" & If(tenthamso.Count > 0, String.Join(", ", tenthamso), "NULL") & ") order by px.id  " & kieusort
                Else
                    ' This query compares kh.makh to an empty code, not the selected customer. It
                    ' still yields the same seven columns for the grid setup below.
                    str = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.httt as [Hình thức TT], px.tongtien as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], id as [ID] from  dbo.tbl_phieuxuat AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh where kh.makh= N'' order by px.id  " & kieusort
                End If
            Else
                str = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.httt as [Hình thức TT], px.tongtien as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], id as [ID] from  dbo.tbl_phieuxuat AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh where kh.makh= N'' order by px.id  " & kieusort
            End If
            dt_adapter = New SqlDataAdapter(str, connectstring)
            ' @makhs is added in every branch of this block, even when the query text does not
            ' reference it.
            dt_adapter.SelectCommand.Parameters.AddWithValue("@makhs", If(makhs, ""))
            ' dsphieu is only non-Nothing in the numbered-lookup branch. Parameter names here must
            ' match the @sophieuN names placed in the SQL text.
            If dsphieu IsNot Nothing Then
                For k As Integer = 0 To dsphieu.Count - 1
                    dt_adapter.SelectCommand.Parameters.AddWithValue("@sophieu" & k, dsphieu(k))
                Next
            End If
            dt_table = New DataTable("tbl_phieuxuat")
            dt_adapter.Fill(dt_table)
            dt_view = New DataView(dt_table)
            gv6.DataSource = dt_view
            ' The seven selected columns are indexes 0 to 6. Indexes 3, 4 and 5 are the money
            ' columns that get n0 formatting and footer sums.
            For i = 0 To 6
                GridView6.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
            Next
            GridView6.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
            GridView6.Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            GridView6.Columns(3).DisplayFormat.FormatString = "n0"
            GridView6.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            GridView6.Columns(4).DisplayFormat.FormatString = "n0"
            GridView6.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            GridView6.Columns(5).DisplayFormat.FormatString = "n0"
            GridView6.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            GridView6.Columns(3).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView6.Columns(3).SummaryItem.DisplayFormat = "{0:n0}"
            GridView6.Columns(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView6.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"
            GridView6.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView6.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
            ' Widths are fitted to content here, unlike GridView5's fixed widths.
            GridView6.BestFitColumns()
        Else
            ' Same query and grid setup as the empty-customer branch, but without parameters.
            str = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.httt as [Hình thức TT], px.tongtien as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], id as [ID] from  dbo.tbl_phieuxuat AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh where kh.makh= N'' order by px.id  " & kieusort
            dt_adapter = New SqlDataAdapter(str, connectstring)
            dt_table = New DataTable("tbl_phieuxuat")
            dt_adapter.Fill(dt_table)
            dt_view = New DataView(dt_table)
            gv6.DataSource = dt_view
            For j = 0 To 6
                GridView6.Columns(j).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
            Next
            GridView6.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
            GridView6.Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            GridView6.Columns(3).DisplayFormat.FormatString = "n0"
            GridView6.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            GridView6.Columns(4).DisplayFormat.FormatString = "n0"
            GridView6.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            GridView6.Columns(5).DisplayFormat.FormatString = "n0"
            GridView6.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            GridView6.Columns(3).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView6.Columns(3).SummaryItem.DisplayFormat = "{0:n0}"
            GridView6.Columns(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView6.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"
            GridView6.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView6.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
            GridView6.BestFitColumns()
        End If

        ' Clearing the stored slip values means the next load through this method skips the
        ' numbered lookup until a row refreshes them.
        If GridView6.RowCount <= 0 Then
            strphieutruno = ""
            strtientruno = ""
        End If
        'Dừng nạp dữ liệu trong khi load form
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Splits a comma-separated list of possibly SQL-quoted numbers into plain values. For example,
    ''' "N'PX01', 'O''B', ," becomes ["PX01", "O'B"]. A comma inside quotes is treated as a
    ''' separator.
    ''' </summary>
    Private Function TachDanhSachPhieu(ByVal danhsach As String) As List(Of String)
        Dim ketqua As New List(Of String)
        For Each phan As String In danhsach.Split(","c)
            Dim giatri As String = phan.Trim()
            ' The check ignores case, so "n'" is also accepted. Only the N is removed, and the
            ' quotes are handled next.
            If giatri.StartsWith("N'", StringComparison.OrdinalIgnoreCase) Then
                giatri = giatri.Substring(1)
            End If
            ' The length check keeps a lone "'" from reaching Substring with a negative length.
            ' Doubled quotes inside are reduced to one.
            If giatri.Length >= 2 AndAlso giatri.StartsWith("'") AndAlso giatri.EndsWith("'") Then
                giatri = giatri.Substring(1, giatri.Length - 2).Replace("''", "'")
            End If
            ' Empty pieces, such as the one after a trailing comma, are dropped.
            If giatri <> "" Then
                ketqua.Add(giatri)
            End If
        Next
        Return ketqua
    End Function

    Private Sub frmChitietCongNoBan_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the two panes at half the form width. For example, Width 1001 gives 500.5, which
        ' CInt rounds to even, giving 500.
        SplitContainerControl3.SplitterPosition = CInt(Width * 0.5)
    End Sub

    Private Sub cmdMauThuong_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdMauThuong.ItemClick
        ' In VB a Nothing string compares equal to "", so this also blocks printing before any row
        ' was stored.
        If sophieuthu = "" Then
            MsgBox("Vui lòng chọn dữ liệu cần in")
        Else
            'Bật nạp dữ liệu trong khi load form
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()
            Dim rpt As New rpPhieuThuThuong
            Dim xl As New ClsDuLieu
            Dim ngay1 As Date, ngay2 As String, thang2 As String
            ngay1 = Now()
            ' Pads day and month to two digits. For example, day 7 becomes "07" and day 12 stays
            ' "12".
            If ngay1.Day < 10 Then
                ngay2 = "0" & ngay1.Day
            Else
                ngay2 = ngay1.Day
            End If
            If ngay1.Month < 10 Then
                thang2 = "0" & ngay1.Month
            Else
                thang2 = ngay1.Month
            End If

            rpt.lblTuaDe.Text = "PHIẾU THU"
            rpt.lblTaikhoanTao.Text = "Tài khoản tạo: " & xl.Laytendangnhap(manv)
            rpt.lblNgayLap.Text = "Ngày lập " & ngaylapthu
            rpt.lblNgayIn.Text = ts_diadanh & ", ngày " & ngay2 & " tháng " & thang2 & " năm " & ngay1.Year
            rpt.lblSoPhieu.Text = "Số phiếu: " & sophieuthu
            rpt.lblTenNguoiNop.Text = "Họ tên người nộp: " & txtKH.Text
            rpt.lblDiaChiNop.Text = "Địa chỉ: " & txtDiachi.Text
            rpt.lblDienThoai.Text = "Điện thoại: " & txtDienthoai.Text
            rpt.lblLyDo.Text = "Lý do: " & noidung
            ' vndABC receives the formatted absolute value, and "Âm" is prepended for negatives.
            ' For example, sotien = -1500000 shows the negative number, while the words are built
            ' from the formatted 1500000.
            If sotien < 0 Then
                rpt.lblSoTien.Text = "Số tiền: " & FormatNumber(sotien, 0) & "   (Viết bằng chữ: Âm " & DoiDonVi.vndABC(FormatNumber(-1 * sotien, 0)) & ")"
            Else
                rpt.lblSoTien.Text = "Số tiền: " & FormatNumber(sotien, 0) & "   (Viết bằng chữ: " & DoiDonVi.vndABC(FormatNumber(sotien, 0)) & ")"
            End If

            rpt.lblCTGoc.Text = "Kèm theo: " & soctgoc & " chứng từ gốc"
            rpt.lblTaikhoan.Text = "Người lập: " & xl.Laytendangnhap(manv)
            ' "Tiền gửi" must match the CASE label produced by LoadPhieuThu's query. Changing one
            ' without the other leaves the box unchecked.
            If tiengui = "Tiền gửi" Then
                rpt.chkTienGui.Checked = True
            Else
                rpt.chkTienGui.Checked = False
            End If
            rpt.CreateDocument()
            Dim f As New frmIn
            f.Text = "In phiếu thu"
            f.DocumentViewer1.DocumentSource = rpt
            f.cmdCauHinh.Enabled = False
            ' The splash is closed before ShowDialog, because the modal viewer blocks until it is
            ' dismissed.
            frmFlash.Close()
            Application.DoEvents()
            f.ShowDialog()
        End If
    End Sub

End Class
