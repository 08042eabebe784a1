' Lets the user pick a quotation (tbl_baogia joined to tbl_khachhang) and copy its lines into
' frmPhieuXuat through its Import method. LoadPhieu fills the header grid using one of three
' filters: today only, a date range, or everything. It then restores the focused row and calls
' LoadCTP, which fills the detail grid for that quotation's ID. Row clicks and key presses keep
' indext, idsua and socts in step with the focused header and reload the details. cmdChon_Click
' reads the detail grid as it stands, so LoadCTP must have run for idsua before choosing.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.Utils

Public Class frmImportBaogia
    ''' <summary>
    ''' These three are replaced on every LoadPhieu and LoadCTP call, so after a load they hold the
    ''' detail data, not the headers.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlClient.SqlDataAdapter
    Dim strcapnhatcu, strcapnhatmoi As String
    Dim moi, sua As Boolean
    Dim moict, suact As Boolean
    ''' <summary>
    ''' indext is the focused header row handle and is kept across reloads so focus can be restored;
    ''' idsua is the selected quotation's ID and is 0 until a row is read.
    ''' </summary>
    Dim indext, idsua As Integer
    Dim ts, ns As Integer
    Dim number As Boolean
    Dim indextct As Integer
    Dim mamhs, mamhcu, mahtcu As String, sls As Integer
    ''' <summary>
    ''' socts receives the selected quotation's Số phiếu whenever a header row is focused.
    ''' </summary>
    Public makhs, makhcu As String, ngays As Date, socts As String
    ''' <summary>
    ''' The shared font is applied only when ts_fontName is set, while the focus colours below are
    ''' applied every time.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' The footer gets a bold font of the same family and size so the summed totals stand
            ' out from the rows.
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
            PopupMenu1.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont
            lblTuThang.AppearanceItemCaption.Font = ts_myFont
            lblDenThang.AppearanceItemCaption.Font = ts_myFont
            cmdXem.Font = ts_myFont
            dTuthang.Font = ts_myFont
            dDenthang.Font = ts_myFont
            chkThang.Font = ts_myFont
            cmdXem.Font = ts_myFont
            cmdChon.Font = ts_myFont
            cmdThoat.Font = ts_myFont

        End If

        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid
        chkThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dTuthang.Properties.AppearanceFocused.BackColor = ts_colorText
        dDenthang.Properties.AppearanceFocused.BackColor = ts_colorText

    End Sub
    ''' <summary>
    ''' Shows the loading splash, builds the header query from the filter controls, binds GridView1,
    ''' then restores focus and loads the matching details.
    ''' </summary>
    Private Sub LoadPhieu()


        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim ngayhomnay As String
        Dim query As String
        Dim t1, t2 As String
        Dim d, m As String
        ' Dates are built as zero-padded MM/dd/yyyy to match SQL Server style 101; for example,
        ' day 5 of month 3 becomes "03/05/" followed by the year.
        Dim homNay As Date = Now
        If homNay.Date.Day < 10 Then
            d = "0" & homNay.Day
        Else
            d = homNay.Day
        End If
        If homNay.Date.Month < 10 Then
            m = "0" & homNay.Date.Month
        Else
            m = homNay.Date.Month
        End If
        ' ngayhomnay is compared as text against CONVERT(VARCHAR(10), ngaylap, 101), so the
        ' padding must match style 101 exactly or no row can match.
        ngayhomnay = m & "/" & d & "/" & homNay.Date.Year

        If dTuthang.DateTime.Day < 10 Then
            d = "0" & dTuthang.DateTime.Day
        Else
            d = dTuthang.DateTime.Day
        End If
        If dTuthang.DateTime.Month < 10 Then
            m = "0" & dTuthang.DateTime.Month
        Else
            m = dTuthang.DateTime.Month
        End If
        t1 = m & "/" & d & "/" & dTuthang.DateTime.Year
        If dDenthang.DateTime.Day < 10 Then
            d = "0" & dDenthang.DateTime.Day
        Else
            d = dDenthang.DateTime.Day
        End If
        If dDenthang.DateTime.Month < 10 Then
            m = "0" & dDenthang.DateTime.Month
        Else
            m = dDenthang.DateTime.Month
        End If

        t2 = m & "/" & d & "/" & dDenthang.DateTime.Year
        ' With chkThang ticked, only quotations created today are listed.
        If chkThang.Checked = True Then
            query = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], kh.tenkh as [Đơn vị mua], px.tongtien as [Tổng tiền], px.thang as [Tháng], px.nam as [Năm], px.makh as [Mã KH],px.id as [ID] from dbo.tbl_baogia AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh where kh.makh=px.makh and CONVERT (VARCHAR(10), px.ngaylap, 101)=N'" & ngayhomnay & "' order by px.id desc"
        Else
            ' When both date editors are empty, every quotation is listed.
            If dTuthang.Text = "" And dDenthang.Text = "" Then
                query = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], kh.tenkh as [Đơn vị mua], px.tongtien as [Tổng tiền], px.thang as [Tháng], px.nam as [Năm], px.makh as [Mã KH],px.id as [ID] from dbo.tbl_baogia AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh where kh.makh=px.makh order by px.id desc"
            Else
                ' ngaylap is cut to its date part by converting to style 101 and back, so BETWEEN
                ' includes quotations made at any time on the end day.
                query = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], kh.tenkh as [Đơn vị mua], px.tongtien as [Tổng tiền], px.thang as [Tháng], px.nam as [Năm], px.makh as [Mã KH],px.id as [ID] from dbo.tbl_baogia AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh where kh.makh=px.makh and CONVERT (DATETIME, CONVERT (VARCHAR(10), px.ngaylap, 101), 101) BETWEEN CONVERT (DATETIME, '" & t1 & "', 101) and CONVERT (DATETIME, '" & t2 & "', 101) order by px.id desc"
            End If
        End If
        ' The aliases fix the column order that the settings below rely on: 0 Số phiếu, 1 Ngày
        ' lập, 2 Đơn vị mua, 3 Tổng tiền, then 4–7 Tháng, Năm, Mã KH and ID, which are hidden.
        ' Reordering the SELECT would misapply the formats.
        dt_adapter = New SqlClient.SqlDataAdapter(query, connectstring)
        dt_table = New DataTable("tbl_phieuxuat")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        For i = 0 To 7
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        GridView1.Columns(4).Visible = False
        GridView1.Columns(5).Visible = False
        GridView1.Columns(6).Visible = False
        GridView1.Columns(7).Visible = False


        GridView1.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(1).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(3).DisplayFormat.FormatString = "n0"
        GridView1.Columns(3).DisplayFormat.FormatType = FormatType.Custom

        ' The footer of Tổng tiền shows the sum with no decimals.
        GridView1.Columns(3).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(3).SummaryItem.DisplayFormat = "{0:n0}"

        GridView1.Columns(0).Width = 70
        GridView1.Columns(1).Width = 80
        GridView1.Columns(2).Width = 180
        GridView1.Columns(3).Width = 120
        GridView1.Columns(4).Width = 50
        GridView1.Columns(5).Width = 50
        GridView1.Columns(6).Width = 50
        GridView1.Columns(7).Width = 50

        Dim ta As New RepositoryItemMemoEdit
        GridView1.Columns(2).ColumnEdit = RepositoryItemMemoEdit1
        ' If the old indext still falls within the new row count, focus returns to it; otherwise
        ' focus goes to the first row. For example, indext 5 with 3 rows returned moves focus to
        ' row 0 and resets indext to 0.
        If GridView1.RowCount > 0 Then
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            socts = GridView1.GetRowCellValue(indext, "Số phiếu")
            ' Val turns the ID cell into a number, which is 0 when the cell is empty.
            idsua = Val(GridView1.GetRowCellValue(indext, "ID"))
            cmdChon.Enabled = True

            LoadCTP(idsua)
        Else
            ' With no headers, choosing is disabled and the detail grid is rebound for id 0 rather
            ' than left showing the previous quotation's lines.
            cmdChon.Enabled = False
            LoadCTP(0)
        End If
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Rebinds GridView2 to the lines of quotation id in stt order. The columns are 0 Mã MH, 1 Tên
    ''' mặt hàng, 2 ĐVT, 3 BH, 4 Serial, 5 SL, 6 Đơn giá and 7 Thành tiền, and the index-based
    ''' settings below depend on that order.
    ''' </summary>
    Private Sub LoadCTP(ByVal id As Integer)

        Dim query1 As String
        query1 = "select mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS [ĐVT], mh.bh as [BH (Tháng)], ct.serial as [Serial], ct.sl AS [SL], ct.dg AS [Đơn giá], ct.tt AS [Thành tiền] FROM dbo.tbl_ctbaogia AS ct INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE ct.id = " & id & " ORDER BY ct.stt"
        dt_adapter = New SqlClient.SqlDataAdapter(query1, connectstring)
        dt_table = New DataTable("tbl_ctpXuat")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view
        For i = 0 To 7
            GridView2.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        GridView2.Columns(5).DisplayFormat.FormatString = "n0"
        GridView2.Columns(5).DisplayFormat.FormatType = FormatType.Custom
        ' Price and amount show ts_sole decimals; for example, ts_sole 2 gives the format "n2".
        GridView2.Columns(6).DisplayFormat.FormatString = "n" & ts_sole
        GridView2.Columns(6).DisplayFormat.FormatType = FormatType.Custom
        GridView2.Columns(7).DisplayFormat.FormatString = "n" & ts_sole
        GridView2.Columns(7).DisplayFormat.FormatType = FormatType.Custom
        GridView2.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        ' The line-total footer is always rounded to whole numbers, whatever ts_sole is.
        GridView2.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"


        GridView2.Columns(0).Width = 50
        GridView2.Columns(1).Width = 120
        GridView2.Columns(2).Width = 50
        GridView2.Columns(5).Width = 50
        GridView2.Columns(6).Width = 100
        GridView2.Columns(7).Width = 120

        Dim ta1 As New RepositoryItemMemoEdit
        GridView2.Columns(1).ColumnEdit = RepositoryItemMemoEdit2
    End Sub

    Private Sub frmImportBaogia_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form.
        If e.KeyCode = Keys.Escape Then
            If cmdThoat.Enabled = True Then cmdThoat_Click(sender, e)
            Me.Close()
        End If
    End Sub

    Private Sub frmImportBaogia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Ticking chkThang before the first load makes the opening list show today's quotations.
        chkThang.Checked = True
        SetFont()
        LoadPhieu()
    End Sub

    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        ' Row handles are 0-based, so handle 0 is shown as "1"; negative handles, used for special
        ' rows, keep their default text.
        Dim stt As Int32 = e.RowHandle
        If stt >= 0 Then
            stt += 1
            e.Info.DisplayText = stt.ToString
        End If
    End Sub

    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim stt As Int32 = e.RowHandle
        If stt >= 0 Then
            stt += 1
            e.Info.DisplayText = stt.ToString
        End If
    End Sub

    ''' <summary>
    ''' Keyboard moves through the headers update the selection and reload the details in the same
    ''' way a click does.
    ''' </summary>
    Private Sub GridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        If GridView1.FocusedRowHandle >= 0 Then
            indext = GridView1.FocusedRowHandle
            socts = GridView1.GetRowCellValue(indext, "Số phiếu")
            idsua = Val(GridView1.GetRowCellValue(indext, "ID"))
            cmdChon.Enabled = True
            LoadCTP(idsua)
        End If
    End Sub

    ''' <summary>
    ''' A click selects the focused header: it stores its handle, number and ID and then shows its
    ''' lines.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick

        If GridView1.FocusedRowHandle >= 0 Then
            indext = GridView1.FocusedRowHandle
            socts = GridView1.GetRowCellValue(indext, "Số phiếu")
            idsua = Val(GridView1.GetRowCellValue(indext, "ID"))
            cmdChon.Enabled = True
            LoadCTP(idsua)
        End If
    End Sub

    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        ' Range checks apply only in range mode. One empty editor is rejected and a start later
        ' than the end is rejected, while two empty editors are allowed and list everything.
        If chkThang.Checked = False Then
            If dTuthang.Text = "" And dDenthang.Text <> "" Then
                MsgBox("Thời gian tháng đầu không thể rổng")
                dTuthang.Focus()
                Exit Sub
            ElseIf dTuthang.Text <> "" And dDenthang.Text = "" Then
                MsgBox("Thời gian tháng sau không thể rổng")
                dDenthang.Focus()
                Exit Sub
            ElseIf dTuthang.EditValue > dDenthang.EditValue Then
                MsgBox("Thời gian không hợp lệ")
                dDenthang.Focus()
                Exit Sub
            End If
        End If
        LoadPhieu()

    End Sub

    ''' <summary>
    ''' Ticking the box disables and clears the range editors. Unticking it enables them with a
    ''' range from 1 January of the current year to today.
    ''' </summary>
    Private Sub chkThang_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkThang.CheckedChanged
        If chkThang.Checked = True Then
            dTuthang.Enabled = False
            dDenthang.Enabled = False
            dTuthang.Text = ""
            dDenthang.Text = ""

        Else
            dTuthang.Enabled = True
            dDenthang.Enabled = True
            Dim nday As Date
            Dim homNay As Date = Now
            ' For the 15th of June, subtracting 14 days gives 1 June, and the next step subtracts
            ' 5 months to give 1 January.
            nday = DateAdd("d", -homNay.Day + 1, homNay.Date)
            nday = DateAdd("m", -nday.Date.Month + 1, nday.Date)
            dTuthang.EditValue = nday
            dDenthang.EditValue = homNay.Date
        End If
    End Sub

    Private Sub dTuthang_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dTuthang.KeyDown
        ' Enter in the start editor moves to the end editor, and Enter there runs the search.
        If e.KeyCode = Keys.Enter Then dDenthang.Focus()
    End Sub

    Private Sub dDenthang_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dDenthang.KeyDown
        If e.KeyCode = Keys.Enter Then cmdXem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' For each detail row, looks up the item in tbl_mathang and its category, then passes the
    ''' catalog code, name, unit and warranty together with the quotation's serial, quantity, price
    ''' and amount to frmPhieuXuat.Import. Items not found are reported and skipped. The success
    ''' message and closing happen after the loop, whatever was skipped.
    ''' </summary>
    Private Sub cmdChon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChon.Click
        ' idsua stays 0 until a header row has been read, so choosing before any selection is
        ' refused.
        If idsua <= 0 Then
            MsgBox("Vui lòng chọn phiếu báo giá trước khi chọn")
            Exit Sub
        End If
        Dim cds As New ClsDuLieu
        Dim dvt As String
        For i = 0 To GridView2.RowCount - 1

            Dim query As String
            Dim s1, s2 As String
            Dim dg As Double
            Dim rs As SqlDataReader
            Dim bh As Integer
            Dim serials As String
            Dim sl As Integer
            Dim tt As Double
            query = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS [ĐVT], bh as [BH], mh.giabanra AS [Giá bán], l.dichvu as [DV] FROM dbo.tbl_mathang AS mh, tbl_loaihang as l where mh.maloai=l.maloai and mh.mamh=@mamh"
            ' Each row opens its own connection; with CommandBehavior.CloseConnection, closing the
            ' reader also closes that connection.
            Dim cn As New SqlConnection(connectstring)
            Dim cmd As New SqlCommand(query, cn)
            cmd.Parameters.Add("@mamh", SqlDbType.NVarChar).Value = Convert.ToString(GridView2.GetRowCellValue(i, "Mã MH"))
            cn.Open()
            rs = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            Try
            If rs.Read Then
                s1 = rs.GetString(0)
                s2 = rs.GetString(1)
                dvt = rs.GetString(2)
                bh = rs.GetValue(3)
                serials = GridView2.GetRowCellValue(i, "Serial")
                ' ts_loaidv is set from the category's dichvu column just before each Import call.
                ts_loaidv = rs.GetValue(5)
                sl = GridView2.GetRowCellValue(i, "SL")
                dg = GridView2.GetRowCellValue(i, "Đơn giá")
                tt = GridView2.GetRowCellValue(i, "Thành tiền")
                ' The reader is closed before Import runs, so the row's connection is already
                ' released during the import.
                rs.Close()
                frmPhieuXuat.Import(s1, s2, dvt, bh, serials, sl, dg, tt)

            Else
                rs.Close()
                MsgBox("Không tìm thấy mặt hàng: : " & GridView2.GetRowCellValue(i, "Tên mặt hàng") & "[" & GridView2.GetRowCellValue(i, "Mã MH") & "]" & " của bảng giá trong danh mục")
            End If
            Finally
                rs.Close()
            End Try
        Next

        MsgBox("Import thành công")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter on the header grid acts like the choose button, but only while it is enabled.
    ''' </summary>
    Private Sub gv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmdChon.Enabled = True Then cmdChon_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' A left double-click on the header grid also triggers choosing when the button is enabled.
    ''' </summary>
    Private Sub gv1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gv1.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If cmdChon.Enabled = True Then cmdChon_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Closes the form without importing anything.
    ''' </summary>
    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub

End Class
