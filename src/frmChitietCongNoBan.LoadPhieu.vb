' Loads one customer's credit sales for a single day into this form. LoadTTKH fills the customer
' text boxes, and LoadPhieu fills the first grid with that customer's 'Công nợ' slips for
' ngaycongno. LoadPhieu then refocuses a row, copies its fields into shared variables and calls
' LoadCTP to show that slip's line items in the second grid. LoadCTP reuses the shared dt_adapter,
' dt_table and dt_view fields, so once LoadPhieu returns they hold the line-item data rather than
' the slip list. SetFont applies the shared font and colour settings, and its button layout runs
' whether or not a font is set.
Imports System.Data.SqlClient

Partial Public Class frmChitietCongNoBan
    Inherits System.Windows.Forms.Form

    Private Sub SetFont()
        ' Fonts are applied only when a font name is set. An empty ts_fontName leaves the designer
        ' fonts, but the focus colour and button layout below still run.
        If ts_fontName <> "" Then
            Me.Font = ts_myFont

            XtraTabControl1.Font = ts_myFont
            Me.XtraTabControl1.AppearancePage.Header.Font = ts_myFont
            ' Active and hot-tracked tab headers get a new bold font of the same name and size, so
            ' the current tab stands out from the plain ts_myFont headers.
            Me.XtraTabControl1.AppearancePage.HeaderActive.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            Me.XtraTabControl1.AppearancePage.HeaderHotTracked.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)

            Me.XtraTabControl2.Font = ts_myFont
            Me.XtraTabControl2.AppearancePage.Header.Font = ts_myFont
            Me.XtraTabControl2.AppearancePage.HeaderActive.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            Me.XtraTabControl2.AppearancePage.HeaderHotTracked.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)

            GroupBox1.Font = ts_myFont
            GroupBox2.Font = ts_myFont
            GroupBox3.Font = ts_myFont
            GroupBox4.Font = ts_myFont
            GroupBox5.Font = ts_myFont
            GroupBox6.Font = ts_myFont

            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' Footer panels use bold, so the summed totals shown in grid footers stand out from
            ' the rows.
            GridView1.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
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
            GridView2.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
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
            GridView3.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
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
            GridView4.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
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

        ' The focused-row colour is set outside the font check, so ts_colorGrid applies even when
        ' no custom font is configured.
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView3.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView4.Appearance.FocusedRow.BackColor = ts_colorGrid

        ' Each second button is placed 20 pixels to the right of its partner. This keeps the pairs
        ' from overlapping after a font change alters button widths.
        cmdDong.Left = cmdIn.Left + cmdIn.Width + 20
        cmdThoat.Left = cmdIn1.Left + cmdIn1.Width + 20
        cmdIn.Height = cmdDong.Height
    End Sub

    Private Sub LoadTTKH()
        nhanflash = "Load khách hàng..."
        frmFlash.Show()
        ' DoEvents lets the splash form paint before the query below blocks the UI thread.
        Application.DoEvents()
        Dim dt As New ClsDuLieu
        ' Single quotes in makhcongno are doubled, so a code such as A'B becomes A''B and stays
        ' inside the N'...' literal.
        Dim sql As String = "select tenkh, diachi, mst, dienthoai, stk, nganhang from tbl_khachhang where makh = N'" & Replace(makhcongno, "'", "''") & "'"
        Dim data As SqlDataReader = dt.ExeCuteReader(sql)
        Try
        If data.Read Then
            ' GetString requires tenkh to be non-null, while the other fields go through ToString
            ' and become empty text when null. If no row matches, all six boxes keep their
            ' previous values.
            txtKH.Text = data.GetString(0)
            txtDiachi.Text = data(1).ToString()
            txtMST.Text = data(2).ToString()
            txtDienthoai.Text = data(3).ToString()
            txtSTK.Text = data(4).ToString()
            txtNganhang.Text = data(5).ToString()
        End If
        Finally
        ' Finally closes the reader and the splash form even if reading throws.
        data.Close()
        frmFlash.Close()
        End Try
        Application.DoEvents()
    End Sub

    Private Sub LoadPhieu()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        ' The date is matched through CONVERT style 101, which is SQL Server's mm/dd/yyyy text, so
        ' ngaycongno must be in that exact form. Only slips with httt 'Công nợ' for the customer
        ' are returned, ordered by id so row positions stay stable between loads.
        Dim sql As String = "SELECT px.sophieu AS [Số phiếu], px.ngaylap AS [Ngày lập], px.tongtien AS [Tổng tiền], px.httt AS [Hình thức TT], px.tennguoimua AS [Người mua], kh.tenkh AS [Đơn vị mua], px.thang AS Tháng, px.nam AS Năm, px.makh AS [Mã KH], px.xuathuy AS Huỷ, px.id AS ID, nv.manv AS [Mã NV], nv.hoten AS [Tên nhân viên], px.truno AS [Trừ nợ], px.manvsell as [Mã NV Sell] FROM dbo.tbl_phieuxuat AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh INNER JOIN dbo.tbl_nhanvien AS nv ON px.manv = nv.manv WHERE (px.httt=N'Công nợ') and (px.makh = @makh) AND CONVERT (VARCHAR(10), px.ngaylap, 101)=@ngay order by px.id"
        dt_adapter = New SqlDataAdapter(sql, connectstring)
        ' A Nothing customer code or date is sent as an empty string instead of a null parameter.
        dt_adapter.SelectCommand.Parameters.AddWithValue("@makh", If(makhcongno, ""))
        dt_adapter.SelectCommand.Parameters.AddWithValue("@ngay", If(ngaycongno, ""))
        dt_table = New DataTable("tbl_phieuxuat")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ' Column indexes follow the SELECT order: 0 Số phiếu, 1 Ngày lập, 2 Tổng tiền, 3 Hình thức
        ' TT, 4 Người mua, 5 Đơn vị mua, 6 Tháng, 7 Năm, 8 Mã KH, 9 Huỷ, 10 ID, 11 Mã NV, 12 Tên
        ' nhân viên, 13 Trừ nợ, 14 Mã NV Sell. Reordering the query shifts every index used here.
        GridView1.Columns(4).Visible = False
        GridView1.Columns(5).Visible = False
        GridView1.Columns(6).Visible = False
        GridView1.Columns(7).Visible = False
        GridView1.Columns(8).Visible = False
        GridView1.Columns(10).Visible = False
        GridView1.Columns(11).Visible = False
        ' The auto-filter row uses substring matching for columns 0 through 13.
        For i As Integer = 0 To 13
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next i
        ' After this block, columns 4 through 11 are hidden, leaving 0–3 and 12–14 visible. The
        ' hidden columns still stay in the data and are read by name below.
        GridView1.Columns(9).Visible = False
        GridView1.Columns(10).Visible = False
        GridView1.Columns(11).Visible = False
        GridView1.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        ' n0 shows thousands separators and no decimals, so 1234567 displays as 1,234,567 in the
        ' current culture. The footer shows the sum of all slip totals in the same format.
        GridView1.Columns(2).DisplayFormat.FormatString = "n0"
        GridView1.Columns(2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(2).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(2).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.BestFitColumns()

        If GridView1.RowCount > 0 Then
            ' indext is the row index kept across loads. If it still falls inside the list, that
            ' row is refocused. Otherwise the first row is focused and indext is reset to 0.
            ' Either way the slip fields are read from the focused row.
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            ' indext now matches the focused row, so these reads and the detail load below all
            ' come from the slip the user sees focused.
            idphieu = CInt(GridView1.GetRowCellValue(indext, "ID"))
            sophieu = CStr(GridView1.GetRowCellValue(indext, "Số phiếu"))
            ngaylap = CStr(GridView1.GetRowCellValue(indext, "Ngày lập"))
            httt = CStr(GridView1.GetRowCellValue(indext, "Hình thức TT"))
            nguoimua = CStr(GridView1.GetRowCellValue(indext, "Người mua"))
            makh = CStr(GridView1.GetRowCellValue(indext, "Mã KH"))
            tennv = CStr(GridView1.GetRowCellValue(indext, "Tên nhân viên"))
            manv = CStr(GridView1.GetRowCellValue(indext, "Mã NV"))
            manvsell = CStr(GridView1.GetRowCellValue(indext, "Mã NV Sell"))
            ' Val turns the ID into a number before CInt, and that slip's line items then fill the
            ' second grid.
            LoadCTP(CInt(Val(GridView1.GetRowCellValue(indext, "ID"))))
        Else
            ' With no slips, LoadCTP is still called, so the detail grid is rebound to the rows
            ' for id 0 rather than keeping the previous slip's lines.
            LoadCTP(0)
        End If
        ' BestFitColumns runs a second time after focusing and loading details.
        GridView1.BestFitColumns()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub LoadCTP(ByVal id As Integer)
        Dim sql As String
        ' id is an Integer, so the concatenated value can only be digits and a sign. Lines are
        ' ordered by ct.stt so they appear in entry order.
        sql = "select mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS [ĐVT], mh.bh as [BH (Tháng)], ct.serial as [Serial], ct.sl AS [SL], ct.dg AS [Đơn giá], ct.tt AS [Thành tiền], ct.dv as [DV], km as [KM], ct.idtk as [ID] FROM dbo.tbl_ctpXuat AS ct INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE ct.id = " & id & " ORDER BY ct.stt"
        ' This overwrites the shared dt_adapter, dt_table and dt_view that LoadPhieu filled. gv1
        ' keeps its own DataView reference, so its grid is not affected.
        dt_adapter = New SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("tbl_ctpXuat")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view
        ' The indexes follow the SELECT order: 0 Mã MH, 1 Tên mặt hàng, 2 ĐVT, 3 BH, 4 Serial, 5
        ' SL, 6 Đơn giá, 7 Thành tiền, 8 DV, 9 KM, 10 ID. Adding or removing a selected column
        ' breaks these indexes.
        For i As Integer = 0 To 10
            GridView2.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next i
        GridView2.Columns(5).DisplayFormat.FormatString = "n0"
        GridView2.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        ' The decimal places come from ts_sole. With ts_sole 2 the format is n2, so 1500.5 shows
        ' as 1,500.50, while the Thành tiền footer sum below always uses n0.
        GridView2.Columns(6).DisplayFormat.FormatString = "n" & ts_sole
        GridView2.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(7).DisplayFormat.FormatString = "n" & ts_sole
        GridView2.Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"

        ' Fixed widths are set instead of BestFitColumns, so the detail layout stays the same
        ' whatever the content.
        GridView2.Columns(0).Width = 80
        GridView2.Columns(1).Width = 150
        GridView2.Columns(2).Width = 50
        GridView2.Columns(3).Width = 50
        GridView2.Columns(4).Width = 80
        GridView2.Columns(5).Width = 50
        GridView2.Columns(6).Width = 80
        GridView2.Columns(7).Width = 80
        GridView2.Columns(8).Width = 30
        GridView2.Columns(9).Width = 30
        GridView2.Columns(10).Width = 50

        ' The memo editor lets long item names wrap inside the cell instead of being cut off.
        GridView2.Columns(1).ColumnEdit = RepositoryItemMemoEdit4
    End Sub
End Class
