' Loads rows of dbo.tbl_phieuchi joined to dbo.tbl_nhacungcap into GridView1, using one of three
' filters: the current month and year when chkThang is ticked, no filter when either date box is
' empty, or otherwise a ngaylap range from dTuThang to dDenThang. The table is bound through a
' DataView, and its columns are set up by position. The row at the form-level index indext is then
' copied into the edit controls and into form fields such as spsua, mnccs, nos and tienguis. A
' splash form stays open for the whole load, including the closing LoadPhieuNhap call.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraEditors

Partial Public Class frmPhieuChi
    Inherits System.Windows.Forms.Form


    Private Sub LoadPhieu()
        ' nhanflash is set before frmFlash is shown, and DoEvents lets the splash paint before the
        ' blocking query runs on the UI thread.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Try
        Dim sql, oderby, ngay, thang, Den_thang As String
        Dim a, b As Integer
        Dim tungay, denngay As String
        ' Day and month are zero-padded by hand. The ngay variable is reused below for the end
        ' date, so tungay has to be built before ngay is overwritten.
        If dTuThang.DateTime.Day < 10 Then
            ngay = "0" + dTuThang.DateTime.Day.ToString
        Else
            ngay = dTuThang.DateTime.Day.ToString
        End If
        If dTuThang.DateTime.Month < 10 Then
            thang = "0" + dTuThang.DateTime.Month.ToString
        Else
            thang = dTuThang.DateTime.Month.ToString
        End If
        ' tungay is month first: day 5 of month 3 gives "03/05/" followed by the year.
        tungay = thang + "/" + ngay + "/" + dTuThang.DateTime.Year.ToString
        If dDenThang.DateTime.Day < 10 Then
            ngay = "0" + dDenThang.DateTime.Day.ToString
        Else
            ngay = dDenThang.DateTime.Day.ToString
        End If
        If dDenThang.DateTime.Month < 10 Then
            Den_thang = "0" + dDenThang.DateTime.Month.ToString
        Else
            Den_thang = dDenThang.DateTime.Month.ToString
        End If
        ' denngay uses the same month-first layout. The query appends 23:59:59 to it, so the whole
        ' final day is included.
        denngay = Den_thang + "/" + ngay + "/" + dDenThang.DateTime.Year.ToString
        'sxu ly chi tiet

        Select Case ts_kieusort
            ' Any other ts_kieusort value leaves oderby empty, so ORDER BY p.stt falls back to SQL
            ' Server's default ascending order.
            Case "Tăng dần"
                oderby = "ASC"
            Case "Giảm dần"
                oderby = "DESC"
            Case Else
                oderby = ""
        End Select
        'lay phieu 1 thang
        If chkThang.Checked = True Then
            ' homNay is read once, so month and year come from the same instant. This branch
            ' filters on the stored p.thang and p.nam columns rather than on ngaylap; in month 3,
            ' for example, it gives p.thang=3.
            Dim homNay As Date = Now
            ' The CROSS JOIN, limited by ncc.mancc=p.mancc, acts as an inner join, so rows with no
            ' matching supplier are dropped. The column order matters: later code addresses
            ' columns by index, with 1 Ngày lập, 5 Tổng tiền, 9 Mã NCC and 15 Mã NV. The CASE
            ' labels are compared as text further down. sqlIn receives the same text, so it holds
            ' the last query run.
            sql = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], ncc.tenncc AS [Người nhận], ncc.diachi AS [Địa chỉ], p.noidung AS [Nội dung], p.sotien AS [Tổng tiền], p.soctgoc AS [Số CT Gốc], p.idphieunhap AS [Số phiếu trừ nợ], strtien as [Tiền từng phiếu], p.mancc AS [Mã NCC], p.thang AS Tháng, p.nam AS Năm, CASE WHEN p.chikhac = 1 THEN N'Chi khác' ELSE N'' END AS [Chi khác], CASE WHEN p.truno = 1 THEN N'Trừ nợ' ELSE N'' END AS [Trừ nợ], CASE WHEN p.tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], p.manv AS [Mã NV] FROM dbo.tbl_phieuchi AS p CROSS JOIN dbo.tbl_nhacungcap AS ncc where ncc.mancc=p.mancc and p.thang=" & homNay.Month & " and p.nam=" & homNay.Year & " order by p.stt " & oderby
            sqlIn = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], ncc.tenncc AS [Người nhận], ncc.diachi AS [Địa chỉ], p.noidung AS [Nội dung], p.sotien AS [Tổng tiền], p.soctgoc AS [Số CT Gốc], p.idphieunhap AS [Số phiếu trừ nợ], strtien as [Tiền từng phiếu], p.mancc AS [Mã NCC], p.thang AS Tháng, p.nam AS Năm, CASE WHEN p.chikhac = 1 THEN N'Chi khác' ELSE N'' END AS [Chi khác], CASE WHEN p.truno = 1 THEN N'Trừ nợ' ELSE N'' END AS [Trừ nợ], CASE WHEN p.tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], p.manv AS [Mã NV] FROM dbo.tbl_phieuchi AS p CROSS JOIN dbo.tbl_nhacungcap AS ncc where ncc.mancc=p.mancc and p.thang=" & homNay.Month & " and p.nam=" & homNay.Year & " order by p.stt " & oderby
        Else
            'lay khoang cach
            If dTuThang.Text = "" Or dDenThang.Text = "" Then

                ' With either date box blank there is no date condition, and every matching row is
                ' returned.
                sql = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], ncc.tenncc AS [Người nhận], ncc.diachi AS [Địa chỉ], p.noidung AS [Nội dung], p.sotien AS [Tổng tiền], p.soctgoc AS [Số CT Gốc], p.idphieunhap AS [Số phiếu trừ nợ], strtien as [Tiền từng phiếu], p.mancc AS [Mã NCC], p.thang AS Tháng, p.nam AS Năm, CASE WHEN p.chikhac = 1 THEN N'Chi khác' ELSE N'' END AS [Chi khác], CASE WHEN p.truno = 1 THEN N'Trừ nợ' ELSE N'' END AS [Trừ nợ], CASE WHEN p.tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], p.manv AS [Mã NV] FROM dbo.tbl_phieuchi AS p CROSS JOIN dbo.tbl_nhacungcap AS ncc where ncc.mancc=p.mancc order by p.stt " & oderby
                sqlIn = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], ncc.tenncc AS [Người nhận], ncc.diachi AS [Địa chỉ], p.noidung AS [Nội dung], p.sotien AS [Tổng tiền], p.soctgoc AS [Số CT Gốc], p.idphieunhap AS [Số phiếu trừ nợ], strtien as [Tiền từng phiếu], p.mancc AS [Mã NCC], p.thang AS Tháng, p.nam AS Năm, CASE WHEN p.chikhac = 1 THEN N'Chi khác' ELSE N'' END AS [Chi khác], CASE WHEN p.truno = 1 THEN N'Trừ nợ' ELSE N'' END AS [Trừ nợ], CASE WHEN p.tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], p.manv AS [Mã NV] FROM dbo.tbl_phieuchi AS p CROSS JOIN dbo.tbl_nhacungcap AS ncc where ncc.mancc=p.mancc order by p.stt " & oderby
            Else
                ' BETWEEN is inclusive at both ends, running from the start of the dTuThang day to
                ' 23:59:59 of the dDenThang day. The month-first strings rely on SQL Server
                ' reading them in that order.
                sql = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], ncc.tenncc AS [Người nhận], ncc.diachi AS [Địa chỉ], p.noidung AS [Nội dung], p.sotien AS [Tổng tiền], p.soctgoc AS [Số CT Gốc], p.idphieunhap AS [Số phiếu trừ nợ], strtien as [Tiền từng phiếu], p.mancc AS [Mã NCC], p.thang AS Tháng, p.nam AS Năm, CASE WHEN p.chikhac = 1 THEN N'Chi khác' ELSE N'' END AS [Chi khác], CASE WHEN p.truno = 1 THEN N'Trừ nợ' ELSE N'' END AS [Trừ nợ], CASE WHEN p.tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], p.manv AS [Mã NV] FROM dbo.tbl_phieuchi AS p CROSS JOIN dbo.tbl_nhacungcap AS ncc where ncc.mancc=p.mancc and p.ngaylap BETWEEN '" & tungay & " 00:00:00 AM' and '" & denngay & " 23:59:59 PM' order by p.stt " & oderby
                sqlIn = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], ncc.tenncc AS [Người nhận], ncc.diachi AS [Địa chỉ], p.noidung AS [Nội dung], p.sotien AS [Tổng tiền], p.soctgoc AS [Số CT Gốc], p.idphieunhap AS [Số phiếu trừ nợ], strtien as [Tiền từng phiếu], p.mancc AS [Mã NCC], p.thang AS Tháng, p.nam AS Năm, CASE WHEN p.chikhac = 1 THEN N'Chi khác' ELSE N'' END AS [Chi khác], CASE WHEN p.truno = 1 THEN N'Trừ nợ' ELSE N'' END AS [Trừ nợ], CASE WHEN p.tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], p.manv AS [Mã NV] FROM dbo.tbl_phieuchi AS p CROSS JOIN dbo.tbl_nhacungcap AS ncc where ncc.mancc=p.mancc and p.ngaylap BETWEEN '" & tungay & " 00:00:00 AM' and '" & denngay & " 23:59:59 PM' order by p.stt " & oderby
            End If
        End If
        ' Given a connection string, the adapter builds its own connection, and Fill opens and
        ' closes it. Each call replaces dt_table and dt_view with new objects.
        dt_adapter = New SqlClient.SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("tbl_phieuchi")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ' Only the columns are hidden; the Mã NCC and Mã NV values are still read by field name
        ' further down.
        GridView1.Columns(9).Visible = False
        GridView1.Columns(15).Visible = False

        'lọc  bằng autocondition
        For a = 0 To 15
            ' The loop covers all 16 columns (0 to 15), so typing in the auto-filter row matches
            ' any substring.
            GridView1.Columns(a).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next
        ' Only the display changes; the cell value stays a DateTime.
        GridView1.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(1).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(5).DisplayFormat.FormatString = "n0"
        GridView1.Columns(5).DisplayFormat.FormatType = FormatType.Custom
        ' The footer shows the sum of Tổng tiền with thousand separators and no decimals.
        GridView1.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
        With GridView1
            .Columns(0).Width = 100
            .Columns(1).Width = 100
            .Columns(2).Width = 200
            .Columns(3).Width = 200
            .Columns(4).Width = 200
            .Columns(5).Width = 150
            .Columns(6).Width = 100

            .Columns(7).Width = 200
            .Columns(8).Width = 200

            ' The memo editor lets long names, addresses and text wrap inside the cell.
            .Columns(2).ColumnEdit = RepositoryItemMemoEdit1
            .Columns(3).ColumnEdit = RepositoryItemMemoEdit1
            .Columns(4).ColumnEdit = RepositoryItemMemoEdit1

            .Columns(6).ColumnEdit = RepositoryItemMemoEdit1
            .Columns(7).ColumnEdit = RepositoryItemMemoEdit1
            .Columns(8).ColumnEdit = RepositoryItemMemoEdit1
        End With
        ' indext survives between loads, so the previously focused row is kept while it is still
        ' in range. Otherwise focus and indext reset to 0; for example, indext 7 with five rows
        ' becomes 0.
        If GridView1.RowCount > 0 Then
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            ' Each value goes into a control and, for several of them, into a form field (spsua,
            ' ngays, mnccs, tiennos, strphieutruno, strtientruno) that keeps the value as loaded.
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            spsua = GridView1.GetRowCellValue(indext, "Số phiếu")
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            ngays = GridView1.GetRowCellValue(indext, "Ngày lập")
            txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
            mnccs = GridView1.GetRowCellValue(indext, "Mã NCC")
            txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtNoiDung.Text = GridView1.GetRowCellValue(indext, "Nội dung")
            ' Val turns the amount into a Double for the numeric editor.
            txtSoTien.EditValue = Val(GridView1.GetRowCellValue(indext, "Tổng tiền"))
            tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
            txtSoCTGoc.Text = Val(GridView1.GetRowCellValue(indext, "Số CT Gốc"))
            txtSophieuTN.Text = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
            strphieutruno = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
            txtTientungPhieu.Text = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
            strtientruno = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
            ' The comparison text must match the CASE labels in the query exactly, or the box
            ' stays unchecked.
            If GridView1.GetRowCellValue(indext, "Chi khác") = "Chi khác" Then
                chkChiKhac.Checked = True
            Else
                chkChiKhac.Checked = False
            End If
            'trừ nợ
            If GridView1.GetRowCellValue(indext, "Trừ nợ") = "Trừ nợ" Then
                chkTruNo.Checked = True
                ' nos and tienguis store the same flags as 1 or 0 alongside the checkboxes.
                nos = 1
            Else
                chkTruNo.Checked = False
                nos = 0
            End If
            If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                chkTiengui.Checked = True
                tienguis = 1
            Else
                chkTiengui.Checked = False
                tienguis = 0
            End If
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            ' MoButtonP gets a different flag pattern depending on whether any row was loaded.
            MoButtonP(True, False, False, True, True, True)
        Else
            ' With no rows, XoaTextP clears the edit controls instead of leaving values from the
            ' previous row.
            XoaTextP()
            MoButtonP(True, False, False, False, False, False)
        End If
        ' LoadPhieuNhap runs only after the list and the current-row fields are set, and still
        ' inside Try, so the splash stays up until it finishes.
        LoadPhieuNhap()
        Finally
        ' Finally closes the splash even when the query throws. Since there is no Catch, the
        ' exception still reaches the caller.
        frmFlash.Close()
        Application.DoEvents()
        End Try
    End Sub
End Class
