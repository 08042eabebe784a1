' Shows one supplier's payment vouchers for a debt date, shows the purchase receipts that the
' focused voucher settles, and prints a purchase invoice. LoadPhieuChi fills the voucher grid and
' restores the focused row from indext. It then copies that row into form-level fields and calls
' LoadPhieuNhap. Row clicks and key releases on that grid repeat the copy and the reload.
' LoadPhieuNhap reads manccs and strphieutruno, turns the receipt list into SQL parameters through
' TachDanhSachPhieu, and fills the second grid. The print handler reads form-level fields,
' including sophieu, which the voucher-grid code also writes.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils

Partial Public Class frmChitietCongNoMua
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the purchase-invoice report from form-level fields and shows it in a modal preview,
    ''' and refuses to run while sophieu is empty. Header labels come from fields, supplier details
    ''' come from tbl_nhacungcap, and detail rows come from the vHoaDonNhap view filtered by
    ''' idphieu.
    ''' </summary>
    Private Sub cmdIn1_Click(sender As Object, e As EventArgs) Handles cmdIn1.Click
        If sophieu = "" Then
            MsgBox("Vui lòng chọn dữ liệu cần in")
            Exit Sub
        End If
        ' Sets the splash text before showing frmFlash; DoEvents lets the splash paint before the
        ' blocking queries below.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim MyReport As New rpHoaDonNhap
        Dim mydata As New ClsDuLieu
        MyReport.lblNgaylap.Text = "Ngày hoá đơn: " & ngaylap
        MyReport.lblNgayNhap.Text = "Ngày nhập: " & ngaynhap
        MyReport.lblKyHieu.Text = "Ký hiệu: " & khhd
        MyReport.lblSoHD.Text = "Số hóa đơn: " & sophieu
        MyReport.lblTuaDe.Text = "HOÁ ĐƠN MUA HÀNG"
        MyReport.lblTaikhoanTao.Text = "Tài khoản tạo: " & mydata.Laytendangnhap(manv)
        ' Single quotes in mancc are doubled so the value stays inside the N'...' literal, e.g.
        ' A'B becomes A''B.
        Dim sql As String = "select tenncc, diachi, dienthoai from tbl_nhacungcap where mancc=N'" & Replace(mancc, "'", "''") & "'"
        Dim dr As SqlDataReader = mydata.ExeCuteReader(sql)
        MyReport.lblHoTenMua.Text = "Họ tên người bán hàng: " & nguoiban
        ' When no supplier matches, the three labels keep their captions with no value. The
        ' address and phone go through ToString, so a NULL prints as blank.
        If dr.Read Then
            MyReport.lblDonViBan.Text = "Đơn vị bán hàng: " & dr.GetString(0)
            MyReport.lblDiaChiBan.Text = "Địa chỉ: " & dr(1).ToString()
            MyReport.lblDT.Text = "Điện thoại: " & dr(2).ToString()
        Else
            MyReport.lblDonViBan.Text = "Đơn vị bán hàng:"
            MyReport.lblDiaChiBan.Text = "Địa chỉ:"
            MyReport.lblDT.Text = "Điện thoại:"
        End If
        ' Closed once the three values are copied, so the reader is not held open while the report
        ' is built and generated.
        dr.Close()
        MyReport.lblHTTT.Text = "Hình thức thanh toán: " & httt
        MyReport.lblTaikhoan.Text = "Người lập: " & mydata.Laytendangnhap(manvdn)
        MyReport.lblDonVi.Text = ts_tendonvi
        MyReport.lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        MyReport.lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        ' A VAT rate of zero or below prints X and the no-VAT text instead of a percentage and an
        ' amount.
        If (vat > 0) = True Then
            MyReport.txtVat.Text = vat & "%"
            MyReport.txtTienVat.Text = tienvat
        Else
            MyReport.txtVat.Text = "X"
            MyReport.txtTienVat.Text = "Không chịu VAT"
        End If
        ' Binds to the query's Đơn giá column with ts_sole decimal places; with ts_sole = 2 the
        ' format string becomes {0:n2}.
        MyReport.txtSL.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Đơn giá", "{0:n" & ts_sole & "}")})
        MyReport.txtTongTien.Text = tiencov
        ' Rounded to whole units before conversion to words; Math.Round sends midpoints to the
        ' even neighbour, so 1234.5 becomes 1234.
        Dim str_tienchu As String = Math.Round(tiencov, 0)
        MyReport.lblBangChu.Text = "Số tiền bằng chữ: " & DoiDonVi.vndABC(str_tienchu)
        Dim ngayIn As Date = Now
        ' Place name followed by the day, month and year of the print time, written without
        ' leading zeros.
        MyReport.lblNgay.Text = ts_diadanh & ", ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year

        ' The report runs its own query through these SQL Server login parameters; it does not use
        ' the reader above.
        Dim conn As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
        Dim ds As New DevExpress.DataAccess.Sql.SqlDataSource(conn)
        Dim query As New DevExpress.DataAccess.Sql.CustomSqlQuery
        ' The report's DataMember must equal this query name, and the Đơn giá binding above uses
        ' the same CustomSqlQuery prefix.
        query.Name = "CustomSqlQuery"
        query.Sql = "SELECT * FROM vHoaDonNhap where ID=" & idphieu & " order by id"
        ds.Queries.Add(query)
        MyReport.DataSource = ds
        MyReport.DataMember = "CustomSqlQuery"
        ' CreateDocument builds the pages before the splash closes, so the preview opens with the
        ' document ready.
        MyReport.CreateDocument()

        Dim frm As New frmIn()
        frm.Text = "In hóa đơn nhập"
        frm.DocumentViewer1.DocumentSource = MyReport
        frm.cmdCauHinh.Enabled = False
        ' The splash closes before ShowDialog, which blocks until the preview is closed.
        frmFlash.Close()
        Application.DoEvents()
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Loads the payment vouchers of supplier makhcongno dated ngaycongno into gv5, then refreshes
    ''' the receipt grid through LoadPhieuNhap.
    ''' </summary>
    Private Sub LoadPhieuChi()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim kieusort As String
        ' ts_kieusort picks the direction appended after ORDER BY p.stt; any other value appends
        ' nothing, which leaves SQL's default ascending order.
        Select Case ts_kieusort
            Case "Tăng dần"
                kieusort = "ASC"
            Case "Giảm dần"
                kieusort = "DESC"
            Case Else
                kieusort = ""
        End Select
        ' Vouchers are matched by date text. CONVERT style 101 gives mm/dd/yyyy, so ngaycongno
        ' must be in that exact ten-character form. The bit columns chikhac, truno and tiengui
        ' become display text, and tiengui values other than 1 show as Tiền mặt.
        Dim sql As String = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], p.sotien AS [Tổng tiền], kh.tenncc AS [Người nhận], kh.diachi AS [Địa chỉ], p.noidung AS [Nội dung], p.soctgoc AS [Số CT Gốc], " & _
                "p.idphieunhap AS [Số phiếu trừ nợ], strtien as [Tiền từng phiếu], p.mancc, p.thang AS Tháng, p.nam AS Năm, " & _
                "CASE WHEN p.chikhac = 1 THEN N'Chi khác' ELSE N'' END AS [Chi khác], " & _
                "CASE WHEN p.truno = 1 THEN N'Trừ nợ' ELSE N'' END AS [Trừ nợ], " & _
                "CASE WHEN p.tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], p.manv AS [Mã NV] " & _
                "FROM dbo.tbl_phieuchi AS p CROSS JOIN " & _
                "dbo.tbl_nhacungcap AS kh where kh.mancc=p.mancc " & _
                "and  CONVERT(nvarchar(10), p.ngaylap, 101)= @ngaycongno and p.mancc=@mancc order by p.stt " & kieusort
        dt_adapter = New SqlDataAdapter(sql, connectstring)
        ' Nothing is replaced by an empty string so each parameter carries a value; an empty date
        ' string equals no formatted date, so no rows come back.
        dt_adapter.SelectCommand.Parameters.AddWithValue("@ngaycongno", If(ngaycongno, ""))
        dt_adapter.SelectCommand.Parameters.AddWithValue("@mancc", If(makhcongno, ""))
        dt_table = New DataTable("tbl_phieuthu")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)

        ' Column indexes below follow the SELECT order, from 0 Số phiếu to 15 Mã NV. Adding or
        ' reordering select columns shifts every index here and the loop bound 15.
        gv5.DataSource = dt_view
        ' Hides Người nhận, Địa chỉ, mancc, Tháng, Năm and Mã NV; the columns stay in the view, so
        ' GetRowCellValue can still read mancc.
        GridView5.Columns(3).Visible = False
        GridView5.Columns(4).Visible = False
        GridView5.Columns(9).Visible = False
        GridView5.Columns(10).Visible = False
        GridView5.Columns(11).Visible = False
        GridView5.Columns(15).Visible = False
        For index = 0 To 15
            GridView5.Columns(index).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next
        GridView5.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView5.Columns(1).DisplayFormat.FormatType = FormatType.Custom
        GridView5.Columns(2).DisplayFormat.FormatString = "n0"
        GridView5.Columns(2).DisplayFormat.FormatType = FormatType.Custom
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
        ' Gives the text columns a memo editor, which can hold multi-line values.
        GridView5.Columns(3).ColumnEdit = RepositoryItemMemoEdit1
        GridView5.Columns(4).ColumnEdit = RepositoryItemMemoEdit1
        GridView5.Columns(6).ColumnEdit = RepositoryItemMemoEdit1
        GridView5.Columns(7).ColumnEdit = RepositoryItemMemoEdit1
        GridView5.Columns(8).ColumnEdit = RepositoryItemMemoEdit1
        ' Keeps the previously focused row across reloads when indext still fits the new row
        ' count. Otherwise focus and indext return to the first row, e.g. indext 7 with 5 rows
        ' becomes 0.
        If GridView5.RowCount > 0 Then
            If (indext >= 0) And (indext <= GridView5.RowCount - 1) Then
                GridView5.Focus()
                GridView5.FocusedRowHandle = indext
            Else
                GridView5.Focus()
                GridView5.FocusedRowHandle = 0
                indext = 0
            End If

            ' Copies the focused voucher into form-level fields. LoadPhieuNhap filters on manccs
            ' and on strphieutruno, the comma-separated receipt list that TachDanhSachPhieu
            ' splits.
            manccs = GridView5.GetRowCellValue(indext, "mancc")
            strphieutruno = GridView5.GetRowCellValue(indext, "Số phiếu trừ nợ")
            strtientruno = GridView5.GetRowCellValue(indext, "Tiền từng phiếu")
            sophieu = GridView5.GetRowCellValue(indext, "Số phiếu")
            ngaylap = GridView5.GetRowCellValue(indext, "Ngày lập")
            sotien = GridView5.GetRowCellValue(indext, "Tổng tiền")
            noidung = GridView5.GetRowCellValue(indext, "Nội dung")
            soctgoc = GridView5.GetRowCellValue(indext, "Số CT Gốc")
            tiengui = GridView5.GetRowCellValue(indext, "Loại tiền") 'Tiền mặt hay tiền gửi

        End If
        ' Runs whether or not any voucher row was found.
        LoadPhieuNhap()
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Negative handles are not data rows, so only a real row updates indext and the shared fields
    ''' before the receipt grid reloads.
    ''' </summary>
    Private Sub GridView5_RowClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView5.RowClick
        If GridView5.FocusedRowHandle >= 0 Then
            indext = GridView5.FocusedRowHandle

            manccs = GridView5.GetRowCellValue(indext, "mancc")
            strphieutruno = GridView5.GetRowCellValue(indext, "Số phiếu trừ nợ")
            strtientruno = GridView5.GetRowCellValue(indext, "Tiền từng phiếu")
            sophieu = GridView5.GetRowCellValue(indext, "Số phiếu")
            ngaylap = GridView5.GetRowCellValue(indext, "Ngày lập")
            sotien = GridView5.GetRowCellValue(indext, "Tổng tiền")
            noidung = GridView5.GetRowCellValue(indext, "Nội dung")
            soctgoc = GridView5.GetRowCellValue(indext, "Số CT Gốc")
            tiengui = GridView5.GetRowCellValue(indext, "Loại tiền") 'Tiền mặt hay tiền gửi
            LoadPhieuNhap()
        End If
    End Sub
    ''' <summary>
    ''' Does the same copy as RowClick, so moving with the arrow keys keeps the receipt grid in step
    ''' with the focused voucher.
    ''' </summary>
    Private Sub GridView5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView5.KeyUp
        If GridView5.FocusedRowHandle >= 0 Then
            indext = GridView5.FocusedRowHandle

            manccs = GridView5.GetRowCellValue(indext, "mancc")
            strphieutruno = GridView5.GetRowCellValue(indext, "Số phiếu trừ nợ")
            strtientruno = GridView5.GetRowCellValue(indext, "Tiền từng phiếu")
            sophieu = GridView5.GetRowCellValue(indext, "Số phiếu")
            ngaylap = GridView5.GetRowCellValue(indext, "Ngày lập")
            sotien = GridView5.GetRowCellValue(indext, "Tổng tiền")
            noidung = GridView5.GetRowCellValue(indext, "Nội dung")
            soctgoc = GridView5.GetRowCellValue(indext, "Số CT Gốc")
            tiengui = GridView5.GetRowCellValue(indext, "Loại tiền") 'Tiền mặt hay tiền gửi

            LoadPhieuNhap()
        End If
    End Sub
    ''' <summary>
    ''' Fills gv6 with the purchase receipts that the selected voucher settles. The query filters by
    ''' supplier and receipt numbers only when ts_trunotheophieu is 1 and both manccs and
    ''' strphieutruno are non-empty. Every other path queries supplier code N'', which returns only
    ''' rows whose supplier code is empty.
    ''' </summary>
    Private Sub LoadPhieuNhap()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim i As Integer
        Dim kieusort As String
        Select Case ts_kieusort
            Case "Tăng dần"
                kieusort = "ASC"
            Case "Giảm dần"
                kieusort = "DESC"
            Case Else
                kieusort = ""
        End Select
        If ts_trunotheophieu = 1 Then
            Dim sql As String
            Dim cacphieu As New System.Collections.Generic.List(Of String)
            If (manccs <> "") = True Then 'NGƯỜI THU ĐƯỢC CHỌN 
                If (strphieutruno <> "") = True Then
                    ' Each receipt number gets its own parameter name, e.g. two numbers give in
                    ' (@sophieu0,@sophieu1).
                    cacphieu = TachDanhSachPhieu(strphieutruno)
                    ' An empty split result still gets one empty value, so the IN list never ends
                    ' up empty, which SQL would reject. That value matches only a receipt whose
                    ' number is empty.
                    If cacphieu.Count = 0 Then cacphieu.Add("")
                    Dim tenthamso(cacphieu.Count - 1) As String
                    For j As Integer = 0 To cacphieu.Count - 1
                        tenthamso(j) = "@sophieu" & j
                    Next
                    sql = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.httt as [Hình thức TT], px.tongtien as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], id as [ID] from  dbo.tbl_phieunhap AS px INNER JOIN dbo.tbl_nhacungcap AS kh ON px.mancc = kh.mancc where kh.mancc= @mancc and px.sophieu in (" & String.Join(",", tenthamso) & ") order by px.id  " & kieusort
                Else
                    sql = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.httt as [Hình thức TT], px.tongtien as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], id as [ID] from  dbo.tbl_phieunhap AS px INNER JOIN dbo.tbl_nhacungcap AS kh ON px.mancc = kh.mancc where kh.mancc= N'' order by px.id  " & kieusort
                End If
            Else
                sql = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.httt as [Hình thức TT], px.tongtien as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], id as [ID] from  dbo.tbl_phieunhap AS px INNER JOIN dbo.tbl_nhacungcap AS kh ON px.mancc = kh.mancc where kh.mancc= N'' order by px.id  " & kieusort
            End If
            ' @mancc is added on every path of this branch, but the N'' queries do not reference
            ' it. cacphieu is empty on those paths, so the loop adds no receipt parameters.
            dt_adapter = New SqlDataAdapter(sql, connectstring)
            dt_adapter.SelectCommand.Parameters.AddWithValue("@mancc", If(manccs, ""))
            For j As Integer = 0 To cacphieu.Count - 1
                dt_adapter.SelectCommand.Parameters.AddWithValue("@sophieu" & j, cacphieu(j))
            Next
            dt_table = New DataTable("tbl_phieuxuat")
            dt_adapter.Fill(dt_table)
            dt_view = New DataView(dt_table)
            gv6.DataSource = dt_view
            ' Indexes follow the SELECT order: 0 Số phiếu, 1 Ngày lập, 2 Hình thức TT, 3 Tổng
            ' tiền, 4 Đã trả, 5 Còn nợ, 6 ID.
            For i = 0 To 6
                GridView6.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
            Next
            GridView6.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
            GridView6.Columns(1).DisplayFormat.FormatType = FormatType.Custom
            GridView6.Columns(3).DisplayFormat.FormatString = "n0"
            GridView6.Columns(3).DisplayFormat.FormatType = FormatType.Custom
            GridView6.Columns(4).DisplayFormat.FormatString = "n0"
            GridView6.Columns(4).DisplayFormat.FormatType = FormatType.Custom
            GridView6.Columns(5).DisplayFormat.FormatString = "n0"
            GridView6.Columns(5).DisplayFormat.FormatType = FormatType.Custom
            ' Footer sums for Tổng tiền, Đã trả and Còn nợ.
            GridView6.Columns(3).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView6.Columns(3).SummaryItem.DisplayFormat = "{0:n0}"
            GridView6.Columns(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView6.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"
            GridView6.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView6.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
            GridView6.BestFitColumns()
        Else
            ' With settlement by voucher turned off, the grid is still built with the same columns
            ' and formats, using the empty-supplier query.
            Dim sql As String = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.httt as [Hình thức TT], px.tongtien as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], id as [ID] from  dbo.tbl_phieunhap AS px INNER JOIN dbo.tbl_nhacungcap AS kh ON px.mancc = kh.mancc where kh.mancc= N'' order by px.id  " & kieusort
            dt_adapter = New SqlDataAdapter(sql, connectstring)
            dt_table = New DataTable("tbl_phieuxuat")
            dt_adapter.Fill(dt_table)
            dt_view = New DataView(dt_table)
            gv6.DataSource = dt_view
            For i = 0 To 6
                GridView6.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
            Next
            GridView6.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
            GridView6.Columns(1).DisplayFormat.FormatType = FormatType.Custom
            GridView6.Columns(3).DisplayFormat.FormatString = "n0"
            GridView6.Columns(3).DisplayFormat.FormatType = FormatType.Custom
            GridView6.Columns(4).DisplayFormat.FormatString = "n0"
            GridView6.Columns(4).DisplayFormat.FormatType = FormatType.Custom
            GridView6.Columns(5).DisplayFormat.FormatString = "n0"
            GridView6.Columns(5).DisplayFormat.FormatType = FormatType.Custom
            GridView6.Columns(3).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView6.Columns(3).SummaryItem.DisplayFormat = "{0:n0}"
            GridView6.Columns(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView6.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"
            GridView6.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView6.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
            GridView6.BestFitColumns()

        End If
        ' When no receipts are shown, the stored receipt list and its amounts are cleared.
        If GridView6.RowCount <= 0 Then
            strphieutruno = ""
            strtientruno = ""
        End If
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Splits a comma-separated receipt list into plain receipt numbers and accepts bare values,
    ''' quoted SQL literals and N-prefixed literals. E.g. N'PN01', 'PN''02' gives PN01 and PN'02:
    ''' the N is dropped, the outer quotes are stripped and doubled quotes become one. Empty parts
    ''' are skipped, so an empty or comma-only input yields an empty list.
    ''' </summary>
    Private Function TachDanhSachPhieu(ByVal danhsach As String) As System.Collections.Generic.List(Of String)
        Dim ketqua As New System.Collections.Generic.List(Of String)
        For Each phan As String In danhsach.Split(","c)
            Dim giatri As String = phan.Trim()
            ' Drops only the N and leaves the quote for the next step; the match ignores case, so
            ' n' is handled too.
            If giatri.StartsWith("N'", StringComparison.OrdinalIgnoreCase) Then giatri = giatri.Substring(1)
            ' The length check of at least 2 keeps a lone quote from being stripped with a
            ' negative length.
            If giatri.Length >= 2 AndAlso giatri.StartsWith("'") AndAlso giatri.EndsWith("'") Then
                giatri = giatri.Substring(1, giatri.Length - 2).Replace("''", "'")
            End If
            If giatri <> "" Then ketqua.Add(giatri)
        Next
        Return ketqua
    End Function

    Private Sub frmChitietCongNoMua_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the split at half the form width. VB rounds the Double result to Integer with
        ' midpoints to even, so width 1001 gives 500 and width 1003 gives 502.
        SplitContainerControl3.SplitterPosition = Me.Width * 0.5
    End Sub

End Class
