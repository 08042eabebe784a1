' Shows the credit purchases from one supplier on one day: the supplier's details, its receipts
' with their item lines, and its purchase invoices. SetFont applies the shared font and
' highlight-colour settings and lines up the buttons. LoadPhieu and LoadHD each select records
' with httt 'Công nợ' for supplier makhcongno and date ngaycongno and bind them to a grid. Each
' then focuses row indext, copies that row's fields into form-level variables and loads the detail
' lines for it. All loaders share the fields dt_adapter, dt_table and dt_view, so each call
' replaces what the previous one stored there.
Imports System.Data.SqlClient

Partial Public Class frmChitietCongNoMua
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every font change depends on ts_fontName being set. The focused-row colour and the button
    ''' layout at the end are applied either way.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont

            XtraTabControl1.Font = ts_myFont
            XtraTabControl1.AppearancePage.Header.Font = ts_myFont
            ' Active and hot-tracked tab headers get a new bold font with the same name and size
            ' instead of ts_myFont, so the current tab stands out.
            XtraTabControl1.AppearancePage.HeaderActive.Font = _
                New System.Drawing.Font(ts_fontName, CType(ts_fontsize, Single), System.Drawing.FontStyle.Bold)
            XtraTabControl1.AppearancePage.HeaderHotTracked.Font = _
                New System.Drawing.Font(ts_fontName, CType(ts_fontsize, Single), System.Drawing.FontStyle.Bold)

            XtraTabControl2.Font = ts_myFont
            XtraTabControl2.AppearancePage.Header.Font = ts_myFont
            XtraTabControl2.AppearancePage.HeaderActive.Font = _
                New System.Drawing.Font(ts_fontName, CType(ts_fontsize, Single), System.Drawing.FontStyle.Bold)
            XtraTabControl2.AppearancePage.HeaderHotTracked.Font = _
                New System.Drawing.Font(ts_fontName, CType(ts_fontsize, Single), System.Drawing.FontStyle.Bold)
            'Code tu chinh font
            GroupBox1.Font = ts_myFont
            GroupBox2.Font = ts_myFont
            GroupBox3.Font = ts_myFont
            GroupBox4.Font = ts_myFont
            GroupBox5.Font = ts_myFont
            GroupBox6.Font = ts_myFont

            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' The footer panel is bold because it shows the sum of the amount column that
            ' LoadPhieu configures. The same holds for GridView2 and GridView3.
            GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, CType(ts_fontsize, Single), _
                                                                            System.Drawing.FontStyle.Bold)
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont
            gv2.Font = ts_myFont
            GridView2.Appearance.FocusedRow.Font = ts_myFont
            GridView2.Appearance.FocusedCell.Font = ts_myFont
            GridView2.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, CType(ts_fontsize, Single), _
                                                                            System.Drawing.FontStyle.Bold)
            GridView2.Appearance.GroupFooter.Font = ts_myFont
            GridView2.Appearance.GroupPanel.Font = ts_myFont
            GridView2.Appearance.GroupRow.Font = ts_myFont
            GridView2.Appearance.HeaderPanel.Font = ts_myFont
            GridView2.Appearance.HideSelectionRow.Font = ts_myFont
            GridView2.Appearance.OddRow.Font = ts_myFont
            GridView2.Appearance.Row.Font = ts_myFont
            GridView2.Appearance.SelectedRow.Font = ts_myFont

            gv3.Font = ts_myFont
            GridView3.Appearance.FocusedRow.Font = ts_myFont
            GridView3.Appearance.FocusedCell.Font = ts_myFont
            GridView3.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, CType(ts_fontsize, Single), _
                                                                            System.Drawing.FontStyle.Bold)
            GridView3.Appearance.GroupFooter.Font = ts_myFont
            GridView3.Appearance.GroupPanel.Font = ts_myFont
            GridView3.Appearance.GroupRow.Font = ts_myFont
            GridView3.Appearance.HeaderPanel.Font = ts_myFont
            GridView3.Appearance.HideSelectionRow.Font = ts_myFont
            GridView3.Appearance.OddRow.Font = ts_myFont
            GridView3.Appearance.Row.Font = ts_myFont
            GridView3.Appearance.SelectedRow.Font = ts_myFont

            gv4.Font = ts_myFont
            GridView4.Appearance.FocusedRow.Font = ts_myFont
            GridView4.Appearance.FocusedCell.Font = ts_myFont
            GridView4.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, CType(ts_fontsize, Single), _
                                                                            System.Drawing.FontStyle.Bold)
            GridView4.Appearance.GroupFooter.Font = ts_myFont
            GridView4.Appearance.GroupPanel.Font = ts_myFont
            GridView4.Appearance.GroupRow.Font = ts_myFont
            GridView4.Appearance.HeaderPanel.Font = ts_myFont
            GridView4.Appearance.HideSelectionRow.Font = ts_myFont
            GridView4.Appearance.OddRow.Font = ts_myFont
            GridView4.Appearance.Row.Font = ts_myFont
            GridView4.Appearance.SelectedRow.Font = ts_myFont

            PopupMenu1.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont

            PopupMenu2.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            PopupMenu2.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            PopupMenu2.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont

            lblKH.Font = ts_myFont
            lblDiachi.Font = ts_myFont
            lblMST.Font = ts_myFont
            lblDienthoai.Font = ts_myFont
            lblSTK.Font = ts_myFont
            lblNganhang.Font = ts_myFont

            txtKH.Font = ts_myFont
            txtDiachi.Font = ts_myFont
            txtMST.Font = ts_myFont
            txtDienthoai.Font = ts_myFont
            txtSTK.Font = ts_myFont
            txtNganhang.Font = ts_myFont

            cmdIn.Font = ts_myFont
            cmdDong.Font = ts_myFont
            cmdIn1.Font = ts_myFont
            cmdThoat.Font = ts_myFont
        End If

        ' This sits outside the If, so the highlight colour applies even when no custom font is
        ' configured.
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView3.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView4.Appearance.FocusedRow.BackColor = ts_colorGrid

        ' Places each second button 20 pixels past the right edge of its neighbour. For example,
        ' cmdIn at Left 10 with Width 75 puts cmdDong at 105.
        cmdDong.Left = cmdIn.Left + cmdIn.Width + 20
        cmdThoat.Left = cmdIn1.Left + cmdIn1.Width + 20

        cmdIn.Height = cmdDong.Height
    End Sub


    ''' <summary>
    ''' Fills the six supplier boxes from the first row for code makhcongno. If no row matches, the
    ''' boxes keep whatever text they had. Single quotes in the code are doubled so the quoted
    ''' literal stays well formed.
    ''' </summary>
    Private Sub LoadTTKH()
        nhanflash = "Load Nhà cung cấp..."
        frmFlash.Show()
        ' DoEvents lets the splash form paint before the blocking query runs.
        Application.DoEvents()
        Dim p As ClsDuLieu = New ClsDuLieu()

        Dim strSQL As String = "select tenncc, diachi, mst, dienthoai, " & _
           "stk, nganhang from tbl_nhacungcap where mancc = N'" & Replace(makhcongno, "'", "''") & "'"
        Dim dr As SqlClient.SqlDataReader = Nothing
        Try
            dr = p.ExeCuteReader(strSQL)
            If dr.Read Then
                ' A null column is shown as empty text, since DBNull converts to an empty string.
                txtKH.Text = dr(0).ToString()
                txtDiachi.Text = dr(1).ToString()
                txtMST.Text = dr(2).ToString()
                txtDienthoai.Text = dr(3).ToString()
                txtSTK.Text = dr(4).ToString()
                txtNganhang.Text = dr(5).ToString()
            End If
        Finally
            ' Runs even if the query or a read throws, so the reader and splash are always closed.
            ' The exception still reaches the caller. If ExeCuteReader itself fails, dr is still
            ' Nothing and Close is skipped.
            If dr IsNot Nothing Then dr.Close()
            frmFlash.Close()
            Application.DoEvents()
        End Try

    End Sub

    ''' <summary>
    ''' Compares dates as text through CONVERT style 101 (mm/dd/yyyy). ngaycongno must therefore use
    ''' that exact two-digit month and day and four-digit year form. The time of day is dropped, so
    ''' every receipt on that day matches.
    ''' </summary>
    Private Sub LoadPhieu()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim strsql As String = "SELECT px.sophieu AS [Số phiếu], px.ngaylap AS [Ngày lập], px.tongtien AS [Tổng tiền], px.httt AS [Hình thức TT], px.tennguoiban AS [Người bán], kh.tenncc AS [Đơn vị bán], px.thang AS Tháng, px.nam AS Năm, px.mancc AS [Mã NCC], px.id AS ID, nv.manv AS [Mã NV], nv.hoten AS [Tên nhân viên], px.truno AS [Trừ nợ], px.manvsell as [Mã NV Sell] FROM dbo.tbl_phieunhap AS px INNER JOIN dbo.tbl_nhacungcap AS kh ON px.mancc = kh.mancc INNER JOIN dbo.tbl_nhanvien AS nv ON px.manv = nv.manv WHERE (px.httt=N'Công nợ') and (px.mancc = @mancc) AND CONVERT (VARCHAR(10), px.ngaylap, 101)=@ngaycongno order by px.id"
        Dim cmd As New SqlClient.SqlCommand(strsql, New SqlClient.SqlConnection(connectstring))
        ' An empty string is substituted when the variable is Nothing, so each parameter always
        ' carries a value.
        cmd.Parameters.AddWithValue("@mancc", If(makhcongno, ""))
        cmd.Parameters.AddWithValue("@ngaycongno", If(ngaycongno, ""))
        dt_adapter = New SqlClient.SqlDataAdapter(cmd)
        dt_table = New DataTable("tbl_phieuxuat")
        ' Fill opens and closes the command's own connection itself.
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view

        ' Indexes follow the SELECT order: 4 Người bán, 5 Đơn vị bán, 6 Tháng, 7 Năm, 8 Mã NCC, 10
        ' Mã NV. Reordering the SELECT shifts every index used below.
        GridView1.Columns(4).Visible = False
        GridView1.Columns(5).Visible = False
        GridView1.Columns(6).Visible = False
        GridView1.Columns(7).Visible = False
        GridView1.Columns(8).Visible = False
        GridView1.Columns(10).Visible = False

        Dim i As Integer
        ' The query returns 14 columns, so this loop leaves column 13 (Mã NV Sell) with its
        ' default filter condition.
        For i = 0 To 12
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        ' Columns 8 and 10 are hidden a second time, and ID (9) is hidden. ID stays in the data
        ' and is read by caption below.
        GridView1.Columns(8).Visible = False
        GridView1.Columns(9).Visible = False
        GridView1.Columns(10).Visible = False
        GridView1.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        ' Tổng tiền shows as a whole number with group separators and is summed in the footer.
        GridView1.Columns(2).DisplayFormat.FormatString = "n0"
        GridView1.Columns(2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(2).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(2).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.BestFitColumns()

        ' indext persists between calls. When it does not fit the new rows it is reset. For
        ' example, indext 5 with three rows focuses row 0 and stores 0.
        If GridView1.RowCount > 0 Then
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            ' Copies the focused row's fields, by caption, into form-level variables that other
            ' code reads. Renaming a column alias breaks these lookups.
            idphieu = GridView1.GetRowCellValue(indext, "ID")
            sophieu = GridView1.GetRowCellValue(indext, "Số phiếu")
            ngaylap = GridView1.GetRowCellValue(indext, "Ngày lập")
            httt = GridView1.GetRowCellValue(indext, "Hình thức TT")
            nguoiban = GridView1.GetRowCellValue(indext, "Người bán")
            mancc = GridView1.GetRowCellValue(indext, "Mã NCC")
            tennv = GridView1.GetRowCellValue(indext, "Tên nhân viên")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            manvsell = GridView1.GetRowCellValue(indext, "Mã NV Sell")
            LoadCTP(Val(GridView1.GetRowCellValue(indext, "ID")))
        Else
            ' With no receipts, the detail grid is still rebound. Even an empty result carries the
            ' column schema that LoadCTP's formatting needs.
            LoadCTP(0)
        End If
        ' Refits widths after focusing and loading the details.
        GridView1.BestFitColumns()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' id is an Integer, so only digits are concatenated into the SQL. Lines come back in ct.stt
    ''' order. This overwrites the shared dt_adapter, dt_table and dt_view set by LoadPhieu. gv1
    ''' keeps its own DataView through its DataSource.
    ''' </summary>
    Private Sub LoadCTP(ByVal id As Integer)
        Dim strsql As String = "select mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], " + _
          "mh.dvt AS [ĐVT], ct.solo as [Số lô], ct.handung as [Hạn dùng], ct.sl AS [SL], ct.dg AS [Đơn giá], ct.tt AS [Thành tiền], km as [KM] " + _
          "FROM dbo.tbl_ctpnhap AS ct INNER JOIN " + _
          "dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh " + _
          "WHERE ct.id = " & id & " ORDER BY ct.stt"

        ' An adapter built from SQL text and a connection string creates and manages its own
        ' connection.
        dt_adapter = New SqlClient.SqlDataAdapter(strsql, connectstring)
        dt_table = New DataTable("tbl_ctpXuat")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view

        Dim i As Integer
        ' Covers all nine selected columns.
        For i = 0 To 8
            GridView2.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        GridView2.Columns(5).DisplayFormat.FormatString = "n0"
        GridView2.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        ' Đơn giá and Thành tiền use ts_sole decimals; for example, ts_sole 2 gives "n2" and shows
        ' 1,234.50. The footer sum below is still rounded to whole numbers by "{0:n0}".
        GridView2.Columns(6).DisplayFormat.FormatString = "n" & ts_sole
        GridView2.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(7).DisplayFormat.FormatString = "n" & ts_sole
        GridView2.Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"

        ' Fixed widths are set here instead of calling BestFitColumns.
        GridView2.Columns(0).Width = 80
        GridView2.Columns(1).Width = 150
        GridView2.Columns(2).Width = 50
        GridView2.Columns(3).Width = 50
        GridView2.Columns(4).Width = 70
        GridView2.Columns(5).Width = 50
        GridView2.Columns(6).Width = 80
        GridView2.Columns(7).Width = 80
        GridView2.Columns(8).Width = 30

        ' Assigns RepositoryItemMemoEdit4 as the editor for the item-name column.
        GridView2.Columns(1).ColumnEdit = RepositoryItemMemoEdit4
    End Sub
    ''' <summary>
    ''' Works like LoadPhieu, but reads tbl_hoadonnhap filtered on invoice date ngayhd with the same
    ''' style-101 text comparison. It then hands the focused invoice's ID to LoadCTHD.
    ''' </summary>
    Private Sub LoadHD()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim strsql As String = "SELECT hd.sohd AS [Số HĐ],hd.khhd as [Ký hiệu], hd.ngayhd AS [Ngày HĐ], hd.ngaynhap AS [Ngày nhập], hd.tiencov AS [Tổng tiền], hd.vat as [VAT], hd.tienchuav as [Tiền chưa VAT], hd.tienv as [Tiền VAT], hd.httt AS [Hình thức TT], hd.tennguoiban AS [Người bán], kh.tenncc AS [Đơn vị bán], hd.thang AS Tháng, hd.nam AS Năm, hd.mancc AS [Mã NCC], hd.id AS ID, nv.manv AS [Mã NV], nv.hoten AS [Tên nhân viên] FROM dbo.tbl_hoadonnhap AS hd INNER JOIN dbo.tbl_nhacungcap AS kh ON hd.mancc = kh.mancc INNER JOIN dbo.tbl_nhanvien AS nv ON hd.manv = nv.manv WHERE (hd.httt=N'Công nợ') and (hd.mancc = @mancc) AND CONVERT (VARCHAR(10), hd.ngayhd, 101)=@ngaycongno order by hd.id"
        Dim cmd As New SqlClient.SqlCommand(strsql, New SqlClient.SqlConnection(connectstring))
        cmd.Parameters.AddWithValue("@mancc", If(makhcongno, ""))
        cmd.Parameters.AddWithValue("@ngaycongno", If(ngaycongno, ""))
        dt_adapter = New SqlClient.SqlDataAdapter(cmd)
        dt_table = New DataTable("tbl_phieuxuat")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv3.DataSource = dt_view
        ' Of the 17 selected columns, this hides 9 Người bán, 10 Đơn vị bán, 11 Tháng, 12 Năm, 13
        ' Mã NCC and 15 Mã NV. ID (14) is hidden after the loop.
        GridView3.Columns(9).Visible = False
        GridView3.Columns(10).Visible = False
        GridView3.Columns(11).Visible = False
        GridView3.Columns(12).Visible = False
        GridView3.Columns(13).Visible = False
        GridView3.Columns(15).Visible = False

        Dim i As Integer
        ' Covers all 17 columns.
        For i = 0 To 16
            GridView3.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        GridView3.Columns(13).Visible = False
        GridView3.Columns(14).Visible = False
        GridView3.Columns(15).Visible = False
        ' Both Ngày HĐ and Ngày nhập get day/month/year display.
        GridView3.Columns(2).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView3.Columns(2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView3.Columns(3).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView3.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        ' Tổng tiền (tiencov) is shown as a whole number and summed in the footer.
        GridView3.Columns(4).DisplayFormat.FormatString = "n0"
        GridView3.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView3.Columns(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView3.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"
        GridView3.BestFitColumns()

        ' indext is shared with LoadPhieu, so a position left by one loader is tried here first
        ' and reset to 0 if it does not fit.
        If GridView3.RowCount > 0 Then
            If indext >= 0 And indext <= GridView3.RowCount - 1 Then
                GridView3.Focus()
                GridView3.FocusedRowHandle = indext
            Else
                GridView3.Focus()
                GridView3.FocusedRowHandle = 0
                indext = 0
            End If
            ' sophieu, ngaylap and the other shared variables now hold the invoice's values,
            ' overwriting any set by LoadPhieu. Whichever loader ran last decides their content.
            idphieu = GridView3.GetRowCellValue(indext, "ID")
            sophieu = GridView3.GetRowCellValue(indext, "Số HĐ")
            khhd = GridView3.GetRowCellValue(indext, "Ký hiệu")
            ngaylap = GridView3.GetRowCellValue(indext, "Ngày HĐ")
            ngaynhap = GridView3.GetRowCellValue(indext, "Ngày nhập")

            httt = GridView3.GetRowCellValue(indext, "Hình thức TT")
            nguoiban = GridView3.GetRowCellValue(indext, "Người bán")
            mancc = GridView3.GetRowCellValue(indext, "Mã NCC")
            tennv = GridView3.GetRowCellValue(indext, "Tên nhân viên")
            manv = GridView3.GetRowCellValue(indext, "Mã NV")
            vat = GridView3.GetRowCellValue(indext, "VAT")
            tienvat = GridView3.GetRowCellValue(indext, "Tiền VAT")
            tiencov = GridView3.GetRowCellValue(indext, "Tổng tiền")
            LoadCTHD(Val(GridView3.GetRowCellValue(indext, "ID")))
        Else
            LoadCTHD(0)
        End If
        GridView3.BestFitColumns()
        frmFlash.Close()
        Application.DoEvents()

    End Sub

End Class
