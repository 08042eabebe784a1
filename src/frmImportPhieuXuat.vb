' Lets the user pick a slip from tbl_phieuxuat and copy its detail lines into frmHoaDonXuat.
' LoadPhieu queries the slips with their customer names, either for today, for a date range or
' with no date filter, and binds them to gv1. It then calls LoadCTP for the focused slip, which
' binds that slip's tbl_ctpXuat lines to gv2. Clicks and key releases in GridView1 update indext,
' socts and idsua and reload gv2. cmdChon_Click walks the rows of gv2, looks each item up again in
' the catalogue, passes it to frmHoaDonXuat.Import and then closes the form.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraTabbedMdi
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports SignTokenCore

Public Class frmImportPhieuXuat
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' LoadPhieu and LoadCTP share these three fields, and each call replaces the adapter, the
    ''' table and the view. After LoadCTP they hold the detail lines, not the slip list, while each
    ''' grid keeps the view it was bound to.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter
    Dim strcapnhatcu, strcapnhatmoi As String
    ''' <summary>
    ''' Row handle of the slip last focused in GridView1, starting at 0. LoadPhieu uses it to
    ''' restore focus after a reload.
    ''' </summary>
    Dim indext As Integer
    ''' <summary>
    ''' ID of the selected slip, read with Val from the hidden ID column. A value of 0 means no slip
    ''' is selected, and cmdChon_Click refuses to run in that case.
    ''' </summary>
    Dim idsua As Integer
    Dim number As Boolean
    ''' <summary>
    ''' Number of the selected slip, kept in step with idsua and indext.
    ''' </summary>
    Dim socts As String

    ''' <summary>
    ''' Applies the shared ts_ settings to both grids, the popup menu and the filter controls. Fonts
    ''' change only when ts_fontName is set, but the focus colours below are applied on every call.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' The footer shows column totals, so it gets a bold font built from the name and size
            ' instead of ts_myFont.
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
        End If

        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid

        chkThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dTuthang.Properties.AppearanceFocused.BackColor = ts_colorText
        dDenthang.Properties.AppearanceFocused.BackColor = ts_colorText
    End Sub

    ''' <summary>
    ''' Shows the loading flash, builds the query from chkThang and the two date boxes, binds gv1
    ''' and formats its columns, then restores the focused row and loads its details. Columns are
    ''' addressed by index, so the select list must keep its eight columns in this order.
    ''' </summary>
    Private Sub LoadPhieu()
        ' Tao flash nap du lieu
        nhanflash = "Đang nạp dữ liệu..."
        ' DoEvents lets the flash form paint before the blocking query starts.
        frmFlash.Show()
        Application.DoEvents()
        ' End
        Dim str_sqlview As String, ngay As String
        Dim thang, ngaycuoi, ngayhomnay, ngaytu As String
        Dim So_cot As Integer
        Dim memoColumn As RepositoryItemMemoEdit

        ' Each date is turned into mm/dd/yyyy text by hand, with day and month padded to two
        ' digits. For example, 7 September gives "09/07/" followed by the year.
        Dim homNay As Date = Now
        ngay = homNay.Day.ToString
        If homNay.Day < 10 Then
            ngay = "0" & homNay.Day
        End If
        thang = homNay.Month.ToString
        If homNay.Month < 10 Then
            thang = "0" & homNay.Month
        End If
        ngayhomnay = thang & "/" & ngay & "/" & homNay.Year

        ngay = dTuthang.DateTime.Day.ToString
        If dTuthang.DateTime.Day < 10 Then
            ngay = "0" & dTuthang.DateTime.Day
        End If
        thang = dTuthang.DateTime.Month.ToString
        If dTuthang.DateTime.Month < 10 Then
            thang = "0" & dTuthang.DateTime.Month
        End If
        ngaytu = thang & "/" & ngay & "/" & dTuthang.DateTime.Year

        ngay = dDenthang.DateTime.Day.ToString
        If dDenthang.DateTime.Day < 10 Then
            ngay = "0" & dDenthang.DateTime.Day
        End If
        thang = dDenthang.DateTime.Month.ToString
        If dDenthang.DateTime.Month < 10 Then
            thang = "0" & dDenthang.DateTime.Month
        End If
        ngaycuoi = thang & "/" & ngay & "/" & dDenthang.DateTime.Year

        If chkThang.Checked = True Then
            ' Style 101 turns ngaylap into mm/dd/yyyy text, so ngayhomnay must be built month first
            ' with two-digit parts or no row matches. For example, day 5 of month 3 gives "03/05/"
            ' followed by the year.
            str_sqlview = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.httt as [Hình thức TT], kh.tenkh as [Đơn vị mua], px.tongtien as [Tổng tiền], px.thang as [Tháng], px.nam as [Năm],px.id as [ID] from  dbo.tbl_phieuxuat AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh where kh.makh=px.makh and CONVERT (VARCHAR(10), px.ngaylap, 101)=N'" & ngayhomnay & "' order by px.id desc"
        Else
            ' When chkThang is off and both boxes are empty, no date filter is applied and every
            ' slip is listed. cmdXem_Click lets this case through because its checks only stop a
            ' single empty box.
            If dTuthang.Text = "" And dDenthang.Text = "" Then
                str_sqlview = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.httt as [Hình thức TT], kh.tenkh as [Đơn vị mua], px.tongtien as [Tổng tiền], px.thang as [Tháng], px.nam as [Năm],px.id as [ID] from  dbo.tbl_phieuxuat AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh where kh.makh=px.makh order by px.id desc"
            Else
                ' The end bound is 23:59:59 so slips from any time on the last chosen day are
                ' included. The date literals are built month first, like ngayhomnay.
                str_sqlview = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.httt as [Hình thức TT], kh.tenkh as [Đơn vị mua], px.tongtien as [Tổng tiền], px.thang as [Tháng], px.nam as [Năm],px.id as [ID] from  dbo.tbl_phieuxuat AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh where kh.makh=px.makh and px.ngaylap BETWEEN '" & ngaytu & " 00:00:00 AM' and '" & ngaycuoi & " 23:59:59 PM' order by px.id desc"
            End If
        End If
        ' Fill opens and closes the connection by itself.
        dt_adapter = New SqlDataAdapter(str_sqlview, connectstring)
        dt_table = New DataTable("tbl_phieuxuat")  ' ten cua table (tu data base)
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        'An cot
        With GridView1
            ' These columns are hidden by position: 2 is the payment form, 5 and 6 are month and
            ' year, and 7 is the ID. The ID stays in the data so that GetRowCellValue can still
            ' read it.
            .Columns(2).Visible = False
            .Columns(5).Visible = False
            .Columns(6).Visible = False
            .Columns(7).Visible = False
            ' Contains makes the auto filter row match the typed text anywhere in a cell.
            For So_cot = 0 To 7
                .Columns(So_cot).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
            Next

            ' Dates are displayed day first, even though the query compared them month first.
            .Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
            .Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            .Columns(4).DisplayFormat.FormatString = "n0"
            .Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            ' Sums the total column in the footer, which SetFont gives a bold font.
            .Columns(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            .Columns(4).SummaryItem.DisplayFormat = "{0:n0}"

            'chỉnh độ rộng cột hiển thị
            .Columns(0).Width = 70
            .Columns(1).Width = 80
            .Columns(3).Width = 250
            .Columns(4).Width = 120
            .Columns(5).Width = 50
            .Columns(6).Width = 50
            .Columns(7).Width = 50

            memoColumn = New RepositoryItemMemoEdit
            ' The customer name column is shown through the designer's RepositoryItemMemoEdit1.
            .Columns(3).ColumnEdit = RepositoryItemMemoEdit1

        End With

        ' If the list is empty, idsua becomes 0 and LoadCTP(0) runs, asking for detail lines with
        ' id 0.
        If GridView1.RowCount > 0 Then
            ' indext can be out of range after a narrower filter. For example, indext 12 with only
            ' 5 rows falls back to row 0 and resets indext to 0.
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            ' socts and idsua are read from the row at indext, so they match the row that now has
            ' focus.
            socts = GridView1.GetRowCellValue(indext, "Số phiếu")
            idsua = Val(GridView1.GetRowCellValue(indext, "ID"))
            LoadCTP(idsua)
        Else
            idsua = 0
            socts = ""
            LoadCTP(0)
        End If

        ' Dong thanh flash
        frmFlash.Close()
        ' DoEvents lets the flash form close before control returns.
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Binds the detail lines of slip id to gv2 in stt order, joined to tbl_mathang for the item
    ''' name, unit and warranty. The eleven columns are formatted by index, so the select list order
    ''' must not change.
    ''' </summary>
    Private Sub LoadCTP(ByVal id As Integer)
        Dim str_sqlview As String, So_cot As Integer
        Dim memoColumn As RepositoryItemMemoEdit
        str_sqlview = "select mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS [ĐVT], mh.bh as [BH (Tháng)], ct.serial as [Serial], ct.sl AS [SL], ct.dg AS [Đơn giá], ct.tt AS [Thành tiền], ct.dv as [DV], km as [KM], ct.idtk as [ID] FROM dbo.tbl_ctpXuat AS ct INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE ct.id = " & id & " ORDER BY ct.stt"

        dt_adapter = New SqlDataAdapter(str_sqlview, connectstring)
        dt_table = New DataTable("tbl_ctpXuat")  ' ten cua table (tu data base)
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view

        With GridView2
            ' Hides DV, KM and the detail ID by position. They stay readable from the data.
            .Columns(8).Visible = False
            .Columns(9).Visible = False
            .Columns(10).Visible = False
            For So_cot = 0 To 10
                .Columns(So_cot).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
            Next

            .Columns(5).DisplayFormat.FormatString = "n0"
            .Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            ' Unit price and line total show ts_sole decimal places. For example, ts_sole 2 gives
            ' format n2, while the footer sum still uses n0.
            .Columns(6).DisplayFormat.FormatString = "n" & ts_sole
            .Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            .Columns(7).DisplayFormat.FormatString = "n" & ts_sole
            .Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            .Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            .Columns(7).SummaryItem.DisplayFormat = "{0:n0}"
            .UpdateCurrentRow()

            'chỉnh độ rộng cột hiển thị
            .Columns(0).Width = 50
            .Columns(1).Width = 150
            .Columns(2).Width = 50
            .Columns(3).Width = 80
            .Columns(4).Width = 80
            .Columns(5).Width = 50
            .Columns(6).Width = 90
            .Columns(7).Width = 120

            memoColumn = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
            ' Item name and serial use the designer's memo editor.
            .Columns(1).ColumnEdit = RepositoryItemMemoEdit2
            .Columns(4).ColumnEdit = RepositoryItemMemoEdit2
        End With
    End Sub

    ''' <summary>
    ''' Escape closes the form. If cmdThoat is enabled, its handler closes the form first and
    ''' Me.Close then runs again.
    ''' </summary>
    Private Sub frmImportPhieuXuat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            If cmdThoat.Enabled Then cmdThoat_Click(sender, e)
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' chkThang is checked before the first LoadPhieu so that the form opens on today's slips. If
    ''' this changes the box's state, chkThang_CheckedChanged also disables and clears the date
    ''' boxes before the query runs.
    ''' </summary>
    Private Sub frmImportPhieuXuat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkThang.Checked = True

        SetFont()
        LoadPhieu()
    End Sub

    ''' <summary>
    ''' Numbers data rows from 1 in the row indicator. Negative handles, such as group rows, keep
    ''' their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim index As Integer
        index = e.RowHandle
        If index >= 0 Then
            index = index + 1
            e.Info.DisplayText = index.ToString
        End If
    End Sub

    ''' <summary>
    ''' Same numbering as GridView1, applied to the detail lines.
    ''' </summary>
    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim index As Integer
        index = e.RowHandle
        If index >= 0 Then
            index = index + 1
            e.Info.DisplayText = index.ToString
        End If
    End Sub

    ''' <summary>
    ''' Runs on key release, so moving through the slips with the keyboard reloads gv2 for the newly
    ''' focused row.
    ''' </summary>
    Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        If GridView1.FocusedRowHandle >= 0 Then    ' neu phai la dong so am, ko cho load ct phieu (dong tong)
            indext = GridView1.FocusedRowHandle
            socts = GridView1.GetRowCellValue(indext, "Số phiếu")
            idsua = Val(GridView1.GetRowCellValue(indext, "ID"))

            LoadCTP(idsua)
        End If
    End Sub

    ''' <summary>
    ''' Does the same as GridView1_KeyUp for mouse clicks.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 Then    ' neu phai la dong so am, ko cho load ct phieu (dong tong)
            indext = GridView1.FocusedRowHandle
            socts = GridView1.GetRowCellValue(indext, "Số phiếu")
            idsua = Val(GridView1.GetRowCellValue(indext, "ID"))

            LoadCTP(idsua)
        End If
    End Sub

    ''' <summary>
    ''' The checks apply only when a date range is in use. They reject a single empty box, and a
    ''' start date later than the end date, compared by year, then month, then day. For example, 15
    ''' March to 10 March of the same year fails at the day check.
    ''' </summary>
    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        If chkThang.Checked = False Then
            'kiem tra du lieu nhap
            If dTuthang.Text = "" And dDenthang.Text <> "" Then
                MsgBox("Thời gian tháng đầu không thể rổng")
                dTuthang.Focus()
                Exit Sub
            ElseIf dTuthang.Text <> "" And dDenthang.Text = "" Then
                MsgBox("Thời gian tháng sau không thể rổng")
                dDenthang.Focus()
                Exit Sub
            ElseIf dTuthang.DateTime.Year > dDenthang.DateTime.Year Then
                MsgBox("Thời gian không hợp lệ")
                dDenthang.Focus()
                Exit Sub
            ElseIf dTuthang.DateTime.Year = dDenthang.DateTime.Year And dTuthang.DateTime.Month > dDenthang.DateTime.Month Then
                MsgBox("Thời gian không hợp lệ")
                dDenthang.Focus()
                Exit Sub
            ElseIf dTuthang.DateTime.Year = dDenthang.DateTime.Year And dTuthang.DateTime.Month = dDenthang.DateTime.Month And dTuthang.DateTime.Day > dDenthang.DateTime.Day Then
                MsgBox("Thời gian không hợp lệ")
                dDenthang.Focus()
                Exit Sub
            End If
        End If
        LoadPhieu()
    End Sub
    ''' <summary>
    ''' When the box is checked, both date boxes are locked and cleared, and LoadPhieu lists only
    ''' today's slips. When it is unchecked, the boxes get a default range from 1 January of the
    ''' current year to today.
    ''' </summary>
    Private Sub chkThang_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkThang.CheckedChanged
        If chkThang.Checked = True Then
            dTuthang.Enabled = False
            dDenthang.Enabled = False
            dTuthang.Text = ""
            dDenthang.Text = ""
        Else
            dTuthang.Enabled = True
            dDenthang.Enabled = True
            Dim ngayMacdinh As New Date
            Dim homNay As Date = Now
            ' The first step moves to day 1 of this month: on 20 May, subtracting 19 days gives 1
            ' May. The second step subtracts month minus one months: 1 May minus 4 months gives 1
            ' January.
            ngayMacdinh = DateAdd("d", (-homNay.Day) + 1, homNay.Date)
            ngayMacdinh = DateAdd("m", -ngayMacdinh.Date.Month + 1, ngayMacdinh.Date)
            dTuthang.EditValue = ngayMacdinh
            dDenthang.EditValue = homNay.Date
        End If
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the detail lines of the selected slip into frmHoaDonXuat and then closes this form. A
    ''' line whose item code is not found in the catalogue is reported and skipped, and the loop
    ''' goes on.
    ''' </summary>
    Private Sub cmdChon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChon.Click
        If idsua <= 0 Then
            MsgBox("Vui lòng chọn phiếu xuất trước khi chọn")
            Exit Sub
        End If

        Dim dt As New ClsDuLieu
        Dim rs As SqlDataReader
        Dim str_sql As String, madv, tendv, dvt As String
        Dim slg As Integer, dg As Double, thanhtien As Double
        Dim i As Integer

        ' Walks gv2 by visible row handle, so an active filter or sort in the detail grid changes
        ' which lines are copied and in what order.
        For i = 0 To GridView2.RowCount - 1

            ' The code, name, unit and the item type's dichvu flag are read again from tbl_mathang
            ' and tbl_loaihang. Single quotes in the code are doubled to keep the SQL literal
            ' intact.
            str_sql = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS [ĐVT], mh.giabanra AS [Giá bán], l.dichvu as [DV] FROM dbo.tbl_mathang AS mh, tbl_loaihang as l where mh.maloai=l.maloai and mh.mamh=N'" & Replace(GridView2.GetRowCellValue(i, "Mã MH") & "", "'", "''") & "'"
            rs = dt.ExeCuteReader(str_sql)
            If rs.Read Then
                madv = rs.GetString(0)
                tendv = rs.GetString(1)
                dvt = rs.GetString(2)
                ' ts_loaidv is overwritten for each line just before Import is called for that
                ' line.
                ts_loaidv = rs.GetValue(4)

                ' Quantity, price and total come from the slip's detail line, not from the
                ' catalogue.
                slg = GridView2.GetRowCellValue(i, "SL")
                dg = GridView2.GetRowCellValue(i, "Đơn giá")
                thanhtien = GridView2.GetRowCellValue(i, "Thành tiền")

                ' The reader is closed before Import runs or the message box shows, on both
                ' branches, so the next iteration can open a new reader.
                rs.Close()

                frmHoaDonXuat.Import(madv, tendv, dvt, slg, dg, thanhtien)
            Else
                rs.Close()
                MsgBox("Không tìm thấy mặt hàng: : " & GridView2.GetRowCellValue(i, "Tên mặt hàng") & "[" & GridView2.GetRowCellValue(i, "Mã MH") & "]" & " của phiếu xuất trong danh mục")

            End If
        Next
        ' The form closes after the loop whether or not any line was imported.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter in the slip grid works like cmdChon, as long as that button is enabled.
    ''' </summary>
    Private Sub gv1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmdChon.Enabled Then cmdChon_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' A left double click in the slip grid works like cmdChon, as long as that button is enabled.
    ''' </summary>
    Private Sub gv1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gv1.MouseDoubleClick
        If e.Button = MouseButtons.Left Then
            If cmdChon.Enabled Then cmdChon_Click(sender, e)
        End If
    End Sub
End Class
