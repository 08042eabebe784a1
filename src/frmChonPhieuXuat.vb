''' <summary>
''' Lets the user pick outgoing receipts from a grid and copies them into the delivery note form's
''' grid. On load, LoadPhieuXuat queries one row per receipt with customer details and total item
''' weight, binds it through a DataView and sets filters, formats and footer sums. On accept, if
''' bienchon is "phieugiaohang", each selected row not already listed is appended column by column
''' to frmPhieuGiaoHang.GridView2. FindIDGrid does the duplicate check against that grid. The form
''' closes either way.
''' </summary>
Public Class frmChonPhieuXuat
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New System.Data.SqlClient.SqlDataAdapter
    Private Sub LoadPhieuXuat()
        Dim cls As New ClsDuLieu
        ' Grouping by receipt makes TL the sum of trongluong over its detail lines. The inner
        ' joins drop receipts with no detail lines or no matching customer. The aliases become the
        ' column names that cmdChapNhan_Click copies by.
        Dim str As String = "SELECT p.id AS [ID phiếu], p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.tenkh AS [Khách hàng], kh.diachi AS [Địa chỉ], kh.dienthoai AS [Điện thoại], p.tongtien AS [Tổng tiền], SUM(mh.trongluong) AS TL FROM dbo.tbl_phieuxuat AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh INNER JOIN dbo.tbl_ctpxuat AS ct ON p.id = ct.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh GROUP BY p.id, p.sophieu, p.ngaylap, kh.tenkh, kh.diachi, kh.dienthoai, p.tongtien ORDER BY [ID phiếu] DESC"
        dt_adapter = New System.Data.SqlClient.SqlDataAdapter(str, connectstring)
        dt_table = New DataTable("tbl_phieuxuat")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ' Indexes 0 to 7 follow the eight selected columns in order, so 2 is Ngày lập, 6 is Tổng
        ' tiền and 7 is TL. The auto-filter row matches substrings.
        For i As Integer = 0 To 7
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        GridView1.Columns(2).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(6).DisplayFormat.FormatString = "n0"
        GridView1.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        ' The footer shows the sum of the visible rows, formatted as a whole number with group
        ' separators.
        GridView1.Columns(6).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(6).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(7).DisplayFormat.FormatString = "n0"
        GridView1.Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.BestFitColumns()
    End Sub

    Private Sub frmChonPhieuXuat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadPhieuXuat()
    End Sub

    Private Sub cmdChapNhan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChapNhan.Click
        Dim cls As New ClsDuLieu
        Dim idphieu As Integer
        Dim MaThang As Integer
        Dim SoPhieu As String
        Dim sldem As Double
        Dim tldem As Double
        Dim chon As String = bienchon
        ' Các phiếu xuất được đánh dấu vào phiếu giao hàng, mỗi phiếu một dòng, bỏ qua phiếu đã có
        If chon = "phieugiaohang" Then
            For Each r As Integer In GridView1.GetSelectedRows()
                idphieu = GridView1.GetRowCellValue(r, "ID phiếu")
                ' A receipt already on the delivery note is skipped, so selecting it again adds
                ' nothing.
                If FindIDGrid(idphieu) Then Continue For
                With frmPhieuGiaoHang.GridView2
                    .AddNewRow()
                    ' The handle is derived from DataRowCount, so every cell write below targets
                    ' the row that AddNewRow just created.
                    Dim dong As Integer = .GetRowHandle(.DataRowCount)
                    ' These names must match the column names in both grids, because each value is
                    ' copied by name.
                    For Each cot As String In {"ID phiếu", "Số phiếu", "Ngày lập", "Khách hàng", "Địa chỉ", "Điện thoại", "Tổng tiền", "TL"}
                        .SetRowCellValue(dong, cot, GridView1.GetRowCellValue(r, cot))
                    Next
                    ' This commits the new row, then refreshes the delivery note's footer totals.
                    .UpdateCurrentRow()
                    .UpdateSummary()
                End With
            Next
        End If
        Me.Close()
    End Sub

    Private Function FindIDGrid(ByVal idphieu As Integer) As Boolean
        Dim i As Integer
        For i = 0 To frmPhieuGiaoHang.GridView2.RowCount - 1
            ' Val turns the cell into a number before comparing. Every row is scanned, so each
            ' selected receipt costs one pass over the grid.
            If Val(frmPhieuGiaoHang.GridView2.GetRowCellValue(i, "ID phiếu")) = idphieu Then Return True
        Next
        Return False
    End Function

    Private Sub cmdDong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDong.Click
        Me.Close()
    End Sub
End Class
