Partial Public Class frmPhieuThu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid row index that LoadPhieu tries to refocus after each reload; if it falls outside the
    ''' returned rows, it is reset to 0.
    ''' </summary>
    Private indext As Integer
    ''' <summary>
    ''' Receives the Số phiếu of the row that LoadPhieu focuses.
    ''' </summary>
    Private spsua As String
    ''' <summary>
    ''' ts and ns receive the Tháng and Năm values of the focused row.
    ''' </summary>
    Private ts As Integer
    Private ns As Integer
    ''' <summary>
    ''' strphieutruno and strtientruno receive the raw Số phiếu trừ nợ and Tiền từng phiếu text of
    ''' the focused row.
    ''' </summary>
    Private strphieutruno As String
    Private strtientruno As String
    ''' <summary>
    ''' Gets the same SELECT text as sql1 in every branch, so the current query stays on the form
    ''' after LoadPhieu returns.
    ''' </summary>
    Private sqlIn As String
    ''' <summary>
    ''' nos and tienguis are set to 1 or 0 from the Trừ nợ and Loại tiền labels of the focused row.
    ''' </summary>
    Public nos As Integer
    ''' <summary>
    ''' tiennos, makhs, manv and ngays get the focused row's Tổng tiền, makh, Mã NV and Ngày lập.
    ''' </summary>
    Public tiennos As Double
    Public makhs As String
    Public manv As String
    Public ngays As Date
    Public tienguis As Integer
    ''' <summary>
    ''' Builds one query from the filter controls, fills the grid, formats the columns by index, and
    ''' copies the focused row into the edit controls before calling LoadPhieuXuat.
    ''' </summary>
    Private Sub LoadPhieu()
        ' nhanflash is set before frmFlash is shown.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        ' Pumps pending messages so the splash form can paint before the blocking database call.
        Application.DoEvents()
        Try

        Dim sql1 As String

        Dim tb As Integer
        Dim nha As String
        Dim sort As String
        Dim ngayxuatbd, thangxuatbd As String
        ' The day and month are zero-padded to two digits. For example, day 5 and month 3 give
        ' "03/05/" plus the year, in month/day/year order.
        If dTuThang.DateTime.Day < 10 Then
            ngayxuatbd = "0" & dTuThang.DateTime.Day
        Else
            ngayxuatbd = dTuThang.DateTime.Day
        End If
        If dTuThang.DateTime.Month < 10 Then
            thangxuatbd = "0" & dTuThang.DateTime.Month
        Else
            thangxuatbd = dTuThang.DateTime.Month
        End If
        Dim tungayTK As String = thangxuatbd & "/" & ngayxuatbd & "/" & dTuThang.DateTime.Year
        ' An empty start box uses SqlDateTime.MinValue, formatted with the invariant culture as
        ' 01/01/1753, so the range is open at the lower end.
        If dTuThang.Text = "" Then tungayTK = System.Data.SqlTypes.SqlDateTime.MinValue.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)

        Dim ngayxuatkt, thangxuatkt As String
        If dDenThang.DateTime.Day < 10 Then
            ngayxuatkt = "0" & dDenThang.DateTime.Day
        Else
            ngayxuatkt = dDenThang.DateTime.Day
        End If
        If dDenThang.DateTime.Month < 10 Then
            thangxuatkt = "0" & dDenThang.DateTime.Month
        Else
            thangxuatkt = dDenThang.DateTime.Month
        End If
        Dim denngayTK As String = thangxuatkt & "/" & ngayxuatkt & "/" & dDenThang.DateTime.Year
        ' An empty end box uses SqlDateTime.MaxValue, formatted as 12/31/9999, so the range is
        ' open at the upper end.
        If dDenThang.Text = "" Then denngayTK = System.Data.SqlTypes.SqlDateTime.MaxValue.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)

        ' "Tăng dần" appends ASC and "Giảm dần" appends DESC. Any other value appends nothing,
        ' which leaves the ORDER BY on p.stt in its default ascending order.
        sort = ts_kieusort

        If sort = "Tăng dần" Then
            nha = "ASC"
        ElseIf sort = "Giảm dần" Then
            nha = "DESC"
        Else
            nha = ""
        End If
        ' When chkThang is checked, the date boxes are ignored and rows are matched on the thang
        ' and nam columns against the current month and year.
        If chkThang.Checked = True Then
            Dim homNay As Date = Now
            sql1 = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.tenkh AS [Người nộp], kh.diachi AS [Địa chỉ], p.noidung AS [Nội dung], p.sotien AS [Tổng tiền], p.soctgoc AS [Số CT Gốc], " & _
                   "p.idphieuxuat AS [Số phiếu trừ nợ], strtien as [Tiền từng phiếu], p.makh, p.thang AS Tháng, p.nam AS Năm, CASE WHEN p.thukhac = 1 THEN N'Thu khác' ELSE N'' END AS [Thu khác], " & _
                   "CASE WHEN p.truno = 1 THEN N'Trừ nợ' ELSE N'' END AS [Trừ nợ], CASE WHEN p.tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], p.manv AS [Mã NV] " & _
                   "FROM dbo.tbl_phieuthu AS p CROSS JOIN dbo.tbl_khachhang AS kh where kh.makh=p.makh and p.thang=" & homNay.Month & " and p.nam=" & homNay.Year & " order by p.stt " & nha
            sqlIn = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.tenkh AS [Người nộp], kh.diachi AS [Địa chỉ], p.noidung AS [Nội dung], p.sotien AS [Tổng tiền], p.soctgoc AS [Số CT Gốc], " & _
                   "p.idphieuxuat AS [Số phiếu trừ nợ], strtien as [Tiền từng phiếu], p.makh, p.thang AS Tháng, p.nam AS Năm, CASE WHEN p.thukhac = 1 THEN N'Thu khác' ELSE N'' END AS [Thu khác], " & _
                   "CASE WHEN p.truno = 1 THEN N'Trừ nợ' ELSE N'' END AS [Trừ nợ], CASE WHEN p.tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], p.manv AS [Mã NV] " & _
                   "FROM dbo.tbl_phieuthu AS p CROSS JOIN dbo.tbl_khachhang AS kh where kh.makh=p.makh and p.thang=" & homNay.Month & " and p.nam=" & homNay.Year & " order by p.stt " & nha
        Else
            ' Only when both boxes are empty is the date condition dropped. If just one is empty,
            ' the Min/Max fallback above fills that side of the BETWEEN.
            If dTuThang.Text = "" And dDenThang.Text = "" Then
                sql1 = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.tenkh AS [Người nộp], kh.diachi AS [Địa chỉ], p.noidung AS [Nội dung], p.sotien AS [Tổng tiền], p.soctgoc AS [Số CT Gốc], " & _
           "p.idphieuxuat AS [Số phiếu trừ nợ], strtien as [Tiền từng phiếu], p.makh, p.thang AS Tháng, p.nam AS Năm, CASE WHEN p.thukhac = 1 THEN N'Thu khác' ELSE N'' END AS [Thu khác], " & _
           "CASE WHEN p.truno = 1 THEN N'Trừ nợ' ELSE N'' END AS [Trừ nợ], CASE WHEN p.tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], p.manv AS [Mã NV] " & _
           "FROM dbo.tbl_phieuthu AS p CROSS JOIN dbo.tbl_khachhang AS kh where kh.makh=p.makh order by p.stt " & nha
                sqlIn = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.tenkh AS [Người nộp], kh.diachi AS [Địa chỉ], p.noidung AS [Nội dung], p.sotien AS [Tổng tiền], p.soctgoc AS [Số CT Gốc], " & _
           "p.idphieuxuat AS [Số phiếu trừ nợ], strtien as [Tiền từng phiếu], p.makh, p.thang AS Tháng, p.nam AS Năm, CASE WHEN p.thukhac = 1 THEN N'Thu khác' ELSE N'' END AS [Thu khác], " & _
           "CASE WHEN p.truno = 1 THEN N'Trừ nợ' ELSE N'' END AS [Trừ nợ], CASE WHEN p.tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], p.manv AS [Mã NV] " & _
           "FROM dbo.tbl_phieuthu AS p CROSS JOIN dbo.tbl_khachhang AS kh where kh.makh=p.makh order by p.stt " & nha
            Else
                ' The bounds run from the start of the first day to the end of the last day. For
                ' example, an empty start and an end of 03/05 of some year select everything from
                ' 01/01/1753 through that day.
                sql1 = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.tenkh AS [Người nộp], kh.diachi AS [Địa chỉ], p.noidung AS [Nội dung], p.sotien AS [Tổng tiền], p.soctgoc AS [Số CT Gốc], " & _
           "p.idphieuxuat AS [Số phiếu trừ nợ], strtien as [Tiền từng phiếu], p.makh, p.thang AS Tháng, p.nam AS Năm, CASE WHEN p.thukhac = 1 THEN N'Thu khác' ELSE N'' END AS [Thu khác], " & _
           "CASE WHEN p.truno = 1 THEN N'Trừ nợ' ELSE N'' END AS [Trừ nợ], CASE WHEN p.tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], p.manv AS [Mã NV] " & _
           "FROM dbo.tbl_phieuthu AS p CROSS JOIN dbo.tbl_khachhang AS kh where kh.makh=p.makh and p.ngaylap BETWEEN '" & tungayTK & " 00:00:00 AM' and '" & denngayTK & " 23:59:59 PM' order by p.stt " & nha
                sqlIn = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.tenkh AS [Người nộp], kh.diachi AS [Địa chỉ], p.noidung AS [Nội dung], p.sotien AS [Tổng tiền], p.soctgoc AS [Số CT Gốc], " & _
           "p.idphieuxuat AS [Số phiếu trừ nợ], strtien as [Tiền từng phiếu], p.makh, p.thang AS Tháng, p.nam AS Năm, CASE WHEN p.thukhac = 1 THEN N'Thu khác' ELSE N'' END AS [Thu khác], " & _
           "CASE WHEN p.truno = 1 THEN N'Trừ nợ' ELSE N'' END AS [Trừ nợ], CASE WHEN p.tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], p.manv AS [Mã NV] " & _
           "FROM dbo.tbl_phieuthu AS p CROSS JOIN dbo.tbl_khachhang AS kh where kh.makh=p.makh and p.ngaylap BETWEEN '" & tungayTK & " 00:00:00 AM' and '" & denngayTK & " 23:59:59 PM' order by p.stt " & nha
            End If
        End If
        ' dt_adapter, dt_table and dt_view are replaced on every load. SqlDataAdapter.Fill opens
        ' and closes the connection itself.
        dt_adapter = New SqlClient.SqlDataAdapter(sql1, connectstring)
        dt_table = New DataTable("tbl_phieuthu")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view

        ' All column setup below is by position and relies on the SELECT order: 0 Số phiếu … 5
        ' Tổng tiền … 9 makh … 15 Mã NV, 16 columns in total. Reordering the SELECT list shifts
        ' every index here. Columns 9 and 15 are hidden.
        GridView1.Columns(9).Visible = False
        GridView1.Columns(15).Visible = False
        ' The loop covers exactly the 16 columns 0 to 15. Each one's auto-filter row matches on
        ' substring.
        For tb = 0 To 15
            GridView1.Columns(tb).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        GridView1.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(5).DisplayFormat.FormatString = "n0"
        GridView1.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        ' Adds a footer sum of Tổng tiền, shown with thousands separators and no decimals.
        GridView1.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(0).Width = 100
        GridView1.Columns(1).Width = 100
        GridView1.Columns(2).Width = 200
        GridView1.Columns(3).Width = 200
        GridView1.Columns(4).Width = 200
        GridView1.Columns(5).Width = 150
        GridView1.Columns(6).Width = 100
        GridView1.Columns(7).Width = 200
        GridView1.Columns(8).Width = 200
        GridView1.Columns(2).ColumnEdit = RepositoryItemMemoEdit1
        GridView1.Columns(3).ColumnEdit = RepositoryItemMemoEdit1
        GridView1.Columns(4).ColumnEdit = RepositoryItemMemoEdit1
        GridView1.Columns(6).ColumnEdit = RepositoryItemMemoEdit1
        GridView1.Columns(7).ColumnEdit = RepositoryItemMemoEdit1
        GridView1.Columns(8).ColumnEdit = RepositoryItemMemoEdit1

        If GridView1.RowCount > 0 Then
            ' A row index left from an earlier load is kept when it is still inside the new row
            ' count. Otherwise the first row is focused and indext is reset to 0.
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            ' Cells are read by field name, so these strings must match the SQL aliases exactly.
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            spsua = GridView1.GetRowCellValue(indext, "Số phiếu")
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            ngays = CType(GridView1.GetRowCellValue(indext, "Ngày lập"), Date)
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "makh")
            makhs = GridView1.GetRowCellValue(indext, "makh")
            txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtNoiDung.Text = GridView1.GetRowCellValue(indext, "Nội dung")
            ' Val turns the value into a number for the spin editor. For Số CT Gốc, Val keeps only
            ' the leading numeric part, so "12A" becomes 12.
            txtSoTien.EditValue = Val(GridView1.GetRowCellValue(indext, "Tổng tiền"))
            tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
            txtSoCTGoc.Text = Val(GridView1.GetRowCellValue(indext, "Số CT Gốc"))
            txtSoPhieuTN.Text = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
            strphieutruno = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
            txtTienTungPhieu.Text = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
            strtientruno = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
            ' The check boxes are driven by the text labels that the SQL CASE expressions produce,
            ' so the labels here and in the query must stay identical.
            If GridView1.GetRowCellValue(indext, "Thu khác") = "Thu khác" Then
                chkThukhac.Checked = True
            Else
                chkThukhac.Checked = False
            End If
            If GridView1.GetRowCellValue(indext, "Trừ nợ") = "Trừ nợ" Then
                chkTruNo.Checked = True
                nos = 1
            Else
                chkTruNo.Checked = False
                nos = 0
            End If
            If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                chkTienGui.Checked = True
                tienguis = 1
            Else
                chkTienGui.Checked = False
                tienguis = 0
            End If
            ' ts and ns come from the Tháng and Năm columns.
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            ' MoButtonP receives True as its first flag in both branches. The last three flags are
            ' True only when there is a row to show.
            MoButtonP(True, False, False, True, True, True)
        Else
            ' With no rows, XoaTextP is called in place of loading field values, and MoButtonP
            ' gets only its first flag True.
            XoaTextP()
            MoButtonP(True, False, False, False, False, False)
        End If

        ' LoadPhieuXuat runs after the grid and edit controls are filled. It is inside the Try, so
        ' the splash stays up until it finishes too.
        LoadPhieuXuat()

        Finally
        ' Finally closes the splash even when the query or a cell conversion throws. With no
        ' Catch, the exception still reaches the caller afterwards.
        frmFlash.Close()
        Application.DoEvents()
        End Try
    End Sub

End Class
