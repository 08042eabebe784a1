' A form that shows the tbl_nhatky log in a DevExpress grid for a chosen date range and can delete
' that range. On load it applies the shared font and colours and sets the range to the last month.
' cmdXem checks the two dates and then calls LoadNhatKy, which queries, binds the grid and saves
' the range it used in loaded_tungay and loaded_denngay. cmdXoa deletes by that saved range,
' inserts one row stamped by ngaythaotac, and reloads.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient

Public Class frmNhatKy
    Private dt_table As New DataTable
    Private dt_view As New DataView
    Private dt_adapter As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Both fields hold the range strings from the last LoadNhatKy call and are empty when that
    ''' load had no dates. cmdXoa reads them, so the delete matches the rows that were loaded rather
    ''' than the current picker values.
    ''' </summary>
    Private loaded_tungay As String = ""
    Private loaded_denngay As String = ""

    Private Sub cmdDong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDong.Click
        Me.Close()
    End Sub

    Private Sub frmNhanKy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Setfont()
        ' The default range runs from one month back to today, for example the 15th of one month
        ' to the 15th of the next.
        dTuNgay.EditValue = DateAdd(DateInterval.Month, -1, Now.Date)
        dDenNgay.EditValue = Now.Date
    End Sub

    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        ' The one-empty checks run before the comparison. When both pickers are empty the code
        ' falls through to LoadNhatKy, which then loads every row.
        If (dTuNgay.Text = "" And (dDenNgay.Text <> "")) Then
            MsgBox("Ngày bắt đầu không thể rổng")
            dTuNgay.Focus()
        ElseIf (dTuNgay.Text <> "") And (dDenNgay.Text = "") Then
            MsgBox("Ngày sau không thể rổng")
            dDenNgay.Focus()
        ElseIf (dTuNgay.EditValue > dDenNgay.EditValue) Then
            MsgBox("Thời gian không hợp lệ (ngày đầu phải <= ngày sau)")
            dDenNgay.Focus()
        Else
            LoadNhatKy()
        End If
    End Sub

    Private Sub LoadNhatKy()
        Dim tungay As String
        Dim denngay As String
        Dim ngay As String
        Dim thang As String
        Dim sql As String
        ' Day and month are zero-padded, so day 5 of month 3 gives "03/05/" followed by the year.
        ' The string is month-first.
        ngay = If(dTuNgay.DateTime.Day < 10, "0" & dTuNgay.DateTime.Day, CStr(dTuNgay.DateTime.Day))
        thang = If(dTuNgay.DateTime.Month < 10, "0" & dTuNgay.DateTime.Month, CStr(dTuNgay.DateTime.Month))
        tungay = thang & "/" & ngay & "/" & dTuNgay.DateTime.Year

        ngay = If(dDenNgay.DateTime.Day < 10, "0" & dDenNgay.DateTime.Day, CStr(dDenNgay.DateTime.Day))
        thang = If(dDenNgay.DateTime.Month < 10, "0" & dDenNgay.DateTime.Month, CStr(dDenNgay.DateTime.Month))
        denngay = thang & "/" & ngay & "/" & dDenNgay.DateTime.Year

        ' When both pickers are empty, the strings built above are not used.
        If (dTuNgay.Text = "" And dDenNgay.Text = "") Then
            sql = "SELECT ngayps AS [Ngày thao tác], taikhoan AS [Tài khoản], thaotac AS [Tên thao tác], noidungcu AS [Nội dung thao tác], noidungmoi AS [Kết quả thao tác] FROM dbo.tbl_nhatky order by ngayps"
            loaded_tungay = ""
            loaded_denngay = ""
        Else
            ' The time suffixes stretch the upper bound to the end of denngay, so entries made on
            ' the last day are included.
            sql = "SELECT ngayps AS [Ngày thao tác], taikhoan AS [Tài khoản], thaotac AS [Tên thao tác], noidungcu AS [Nội dung thao tác], noidungmoi AS [Kết quả thao tác] " & _
                    "FROM dbo.tbl_nhatky where ngayps BETWEEN '" & tungay & " 00:00:00 AM' and '" & denngay & " 23:59:59 PM' order by ngayps"
            loaded_tungay = tungay
            loaded_denngay = denngay
        End If

        ' A new adapter, table and view are made on each call, which replaces the grid's previous
        ' data.
        dt_adapter = New SqlClient.SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("tbl_nhatky")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        Dim ii As Integer
        ' Indexes 0–4 follow the five aliased columns in SELECT order. Changing the SELECT list
        ' shifts every index below.
        For ii = 0 To 4
            GridView1.Columns.Item(ii).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        ' Column 0 is ngayps, shown with a 24-hour time.
        GridView1.Columns.Item(0).DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
        GridView1.Columns.Item(0).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns.Item(0).Width = 150
        GridView1.Columns.Item(1).Width = 100
        GridView1.Columns.Item(2).Width = 200
        GridView1.Columns.Item(3).Width = 420
        GridView1.Columns.Item(4).Width = 420

        ' Columns 2–4 hold the operation name and content texts and use the multiline memo editor.
        GridView1.Columns.Item(2).ColumnEdit = RepositoryItemMemoEdit1
        GridView1.Columns.Item(3).ColumnEdit = RepositoryItemMemoEdit1
        GridView1.Columns.Item(4).ColumnEdit = RepositoryItemMemoEdit1
    End Sub

    ''' <summary>
    ''' Returns the current time as month/day/year hours:minutes:seconds, zero-padded with 24-hour
    ''' hours. For example, 9:05:07 gives " 09:05:07" after the date.
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim ngay As String
        Dim thang As String
        Dim giobutoan As String
        Dim bayGio As Date = Date.Now
        ngay = If(bayGio.Day < 10, "0" & bayGio.Day, CStr(bayGio.Day))
        thang = If(bayGio.Month < 10, "0" & bayGio.Month, CStr(bayGio.Month))
        giobutoan = thang & "/" & ngay & "/" & bayGio.Year
        giobutoan = If(bayGio.Hour < 10, giobutoan & " 0" & bayGio.Hour, giobutoan & " " & bayGio.Hour)
        giobutoan = If(bayGio.Minute < 10, giobutoan & ":0" & bayGio.Minute, giobutoan & ":" & bayGio.Minute)
        giobutoan = If(bayGio.Second < 10, giobutoan & ":0" & bayGio.Second, giobutoan & ":" & bayGio.Second)
        Return giobutoan
    End Function

    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        ' An empty grid means there is nothing to delete.
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu xóa")
            Exit Sub
        End If
        If MsgBoxResult.Yes = MsgBox("Khách hàng muốn xoá nhật ký không? (Y/N)", MsgBoxStyle.YesNo) Then
            Dim Sql As String
            Dim tungay As String
            Dim denngay As String
            Dim m_dal As ClsDuLieu
            m_dal = New ClsDuLieu

            tungay = loaded_tungay
            denngay = loaded_denngay

            ' The delete uses the range last loaded by LoadNhatKy. When that load had no dates,
            ' every row is removed.
            If (tungay = "" And denngay = "") Then
                Sql = "delete from tbl_nhatky"
            Else
                Sql = "delete from tbl_nhatky where ngayps BETWEEN '" & tungay & " 00:00:00 AM' and '" & denngay & " 23:59:59 PM'"
            End If

            m_dal.ExeCuteNonquery(Sql)
            ' After the delete, one row records the deletion, with the values given by column
            ' position. Apostrophes in taikhoan are doubled so the SQL literal stays intact. That
            ' row carries the current time, so it appears on reload if it falls inside the loaded
            ' range.
            Sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Xóa nhật ký',N'',N'')"
            m_dal.ExeCuteNonquery(Sql)
            ' The grid is reloaded with the same saved range, which is still held in the picker
            ' values.
            LoadNhatKy()
            MsgBox("Đã xóa xong")
        End If

    End Sub

    ''' <summary>
    ''' The shared font is applied only when a font name is set. The footer gets a bold font built
    ''' from the same name and size. The colours and positions after the If are always applied.
    ''' </summary>
    Private Sub Setfont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont 'custom font
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, Drawing.FontStyle.Bold) 'custom font
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont
            dTuNgay.Font = ts_myFont
            lblTungay.Font = ts_myFont
            dDenNgay.Font = ts_myFont
            lblDenNgay.Font = ts_myFont
            cmdXem.Font = ts_myFont
            cmdXoa.Font = ts_myFont
            cmdDong.Font = ts_myFont
        End If
        'dic mau gridcontrl
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        dTuNgay.Properties.AppearanceFocused.BackColor = ts_colorGrid
        dDenNgay.Properties.AppearanceFocused.BackColor = ts_colorGrid
        ' Controls are placed left to right, with 5-pixel gaps after the label and the second date
        ' picker. The three buttons sit edge to edge.
        dTuNgay.Left = lblTungay.Left + lblTungay.Width + 5
        cmdXem.Left = dDenNgay.Left + dDenNgay.Width + 5
        cmdXoa.Left = cmdXem.Left + cmdXem.Width
        cmdDong.Left = cmdXoa.Left + cmdXoa.Width
    End Sub

    Private Sub GridView1_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim nRowIndex As Integer = e.RowHandle
        ' Negative handles are not data rows, so they keep their default indicator.
        If nRowIndex < 0 Then
            Return
        End If

        ' Row handle 0 is shown as "1", giving 1-based row numbers.
        nRowIndex = nRowIndex + 1
        e.Info.DisplayText = nRowIndex.ToString()
    End Sub
End Class
