' Fills the two grids of this statistics form from SQL Server, one summarising each tbl_phieuxuat
' record and one listing its detail lines grouped per record. Both methods choose their query from
' rdoKM.Checked and insert the shared filter text dk into it. Both also overwrite the shared
' dt_adapter, dt_table and dt_view fields, so after both run those fields hold whichever method
' ran last. Grid setup after each load addresses columns by position, so the positions must follow
' the order of the SELECT list.
Imports System.Data.SqlClient

Partial Public Class frmThongKeXuat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads one row per tbl_phieuxuat record into gv1, then formats GridView1. Rows are grouped on
    ''' hd.id together with the other header fields. The INNER JOINs drop any record that lacks a
    ''' matching customer, employee, detail line or item; in the rdoKM branch they also drop one
    ''' lacking a tbl_tonkho row.
    ''' </summary>
    Private Sub ThongKeTheoPhieu()
        ' sql is built from fixed text plus the form field dk. dk lands between the last join and
        ' GROUP BY, so it must be empty or a clause that is valid at that position.
        Dim sql As String

        ' With rdoKM checked, every line is valued at the tbl_tonkho price k.dongia instead of the
        ' line's own amount, and VAT is reported as 0. Example: sl 3 at dongia 50,000 gives
        ' 150,000 in both Tiền chưa vat and Tiền có vat, with 0 in Tiền vat.
        If rdoKM.Checked Then
            ' Each payment column sums only lines whose hd.httt exactly equals its literal. A
            ' record with any other httt value, or NULL, adds 0 to all four payment columns, so
            ' their total can fall short of Tiền có vat.
            sql = "SELECT hd.sophieu AS [Số phiếu], hd.ngaylap AS [Ngày lập], ncc.tenkh AS [Khách hàng], " & _
                                "ncc.diachi AS [Địa chỉ], ncc.dienthoai AS [Điện thoại], hd.vat AS VAT, SUM(ct.sl * k.dongia) AS [Tiền chưa vat], 0 AS [Tiền vat], " & _
                            "SUM(ct.sl * k.dongia) AS [Tiền có vat], " & _
                            "SUM(CASE WHEN hd.httt = N'Chuyển khoản' THEN ct.sl * k.dongia ELSE 0 END) AS [Chuyển khoản], " & _
                            "SUM(CASE WHEN hd.httt = N'Tiền mặt' THEN ct.sl * k.dongia ELSE 0 END) AS [Tiền mặt], " & _
                             "SUM(CASE WHEN hd.httt = N'TM/CK' THEN ct.sl * k.dongia ELSE 0 END) AS [TM/CK], " & _
                            "SUM(CASE WHEN hd.httt = N'Công nợ' THEN ct.sl * k.dongia ELSE 0 END) AS [Công nợ], " & _
                            "hd.thang AS Tháng, hd.nam AS Năm, hd.id, hd.xuathuy, hd.manv, nv.mabp " & _
                    "FROM dbo.tbl_phieuxuat AS hd INNER JOIN " & _
                            "dbo.tbl_khachhang AS ncc ON hd.makh = ncc.makh INNER JOIN " & _
                            "dbo.tbl_ctpxuat AS ct ON hd.id = ct.id INNER JOIN " & _
                            "dbo.tbl_nhanvien AS nv ON hd.manv = nv.manv INNER JOIN " & _
                            "dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh INNER JOIN " & _
                            "dbo.tbl_tonkho AS k ON ct.idtk = k.id " & _
                    dk & "  " & _
                    "GROUP BY hd.sophieu, hd.ngaylap, ncc.tenkh, " & _
                            "ncc.diachi, ncc.dienthoai, hd.thang, hd.nam, hd.id, hd.xuathuy, hd.manv, nv.mabp, hd.vat " & _
                    "ORDER BY hd.id"

        Else
            ' Without rdoKM, Tiền chưa vat is the stored line total ct.tt, and the header
            ' percentage hd.vat is applied line by line. Example: tt 1,000,000 with vat 10 gives
            ' Tiền vat 100,000 and Tiền có vat 1,100,000. The payment columns recompute each line
            ' as sl * dg plus the same percentage, so they follow Tiền có vat only while tt equals
            ' sl * dg.
            sql = "SELECT hd.sophieu AS [Số phiếu], hd.ngaylap AS [Ngày lập], ncc.tenkh AS [Khách hàng], " & _
                                "ncc.diachi AS [Địa chỉ], ncc.dienthoai AS [Điện thoại], hd.vat as VAT, SUM(ct.tt) AS [Tiền chưa vat], SUM(ct.tt * hd.vat / 100) AS [Tiền vat], " & _
                            "SUM(ct.tt + ct.tt * hd.vat / 100) AS [Tiền có vat], " & _
                            "SUM(CASE WHEN hd.httt = N'Chuyển khoản' THEN (ct.sl * ct.dg) + (ct.sl * ct.dg * hd.vat / 100) ELSE 0 END) AS [Chuyển khoản], " & _
                            "SUM(CASE WHEN hd.httt = N'Tiền mặt' THEN (ct.sl * ct.dg) + (ct.sl * ct.dg * hd.vat / 100) ELSE 0 END) AS [Tiền mặt], " & _
                             "SUM(CASE WHEN hd.httt = N'TM/CK' THEN (ct.sl * ct.dg) + (ct.sl * ct.dg * hd.vat / 100) ELSE 0 END) AS [TM/CK], " & _
                            "SUM(CASE WHEN hd.httt = N'Công nợ' THEN (ct.sl * ct.dg) + (ct.sl * ct.dg * hd.vat / 100) ELSE 0 END) AS [Công nợ], " & _
                            "hd.thang AS Tháng, hd.nam AS Năm, hd.id, hd.xuathuy, hd.manv, nv.mabp " & _
                    "FROM dbo.tbl_phieuxuat AS hd INNER JOIN " & _
                            "dbo.tbl_khachhang AS ncc ON hd.makh = ncc.makh INNER JOIN " & _
                            "dbo.tbl_ctpxuat AS ct ON hd.id = ct.id INNER JOIN " & _
                            "dbo.tbl_nhanvien AS nv ON hd.manv = nv.manv INNER JOIN " & _
                            "dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh " & _
                    dk & "  " & _
                    "GROUP BY hd.sophieu, hd.ngaylap, ncc.tenkh, " & _
                            "ncc.diachi, ncc.dienthoai, hd.thang, hd.nam, hd.id, hd.xuathuy, hd.manv, nv.mabp, hd.vat " & _
                    "order by hd.id"
        End If
        ' SqlDataAdapter opens and closes its own connection from connectstring during Fill. Any
        ' query or connection error is raised here, before the grid's data source is replaced.
        dt_adapter = New SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("vThongKeXuatPhieu")
        dt_adapter.Fill(dt_table)

        ' The grid is bound through a new DataView over the freshly filled table, replacing the
        ' view from any previous load.
        dt_view = New DataView(dt_table)

        gv1.DataSource = dt_view

        ' Positions 13 to 18 are Tháng, Năm, id, xuathuy, manv and mabp from the SELECT list; they
        ' remain in the data source but are hidden. Adding or moving a SELECT column shifts every
        ' index used below.
        GridView1.Columns(13).Visible = False
        GridView1.Columns(14).Visible = False
        GridView1.Columns(15).Visible = False
        GridView1.Columns(16).Visible = False
        GridView1.Columns(17).Visible = False
        GridView1.Columns(18).Visible = False

        ' 0 To 18 covers all 19 SELECT columns. Both query branches must keep exactly this column
        ' count, or the loop reaches past the last column.
        For i As Integer = 0 To 18
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next

        ' Column 1 holds hd.ngaylap and is shown day first.
        GridView1.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        ' Columns 6 to 12 are the money columns: before VAT, VAT, with VAT, and the four payment
        ' methods. They are shown as whole numbers with group separators.
        GridView1.Columns(6).DisplayFormat.FormatString = "n0"
        GridView1.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView1.Columns(7).DisplayFormat.FormatString = "n0"
        GridView1.Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView1.Columns(8).DisplayFormat.FormatString = "n0"
        GridView1.Columns(8).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView1.Columns(9).DisplayFormat.FormatString = "n0"
        GridView1.Columns(9).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView1.Columns(10).DisplayFormat.FormatString = "n0"
        GridView1.Columns(10).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView1.Columns(11).DisplayFormat.FormatString = "n0"
        GridView1.Columns(11).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView1.Columns(12).DisplayFormat.FormatString = "n0"
        GridView1.Columns(12).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        ' Tính tổng
        GridView1.Columns(6).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(6).SummaryItem.DisplayFormat = "{0:n0}"

        GridView1.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"

        GridView1.Columns(8).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(8).SummaryItem.DisplayFormat = "{0:n0}"

        GridView1.Columns(9).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(9).SummaryItem.DisplayFormat = "{0:n0}"

        GridView1.Columns(10).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(10).SummaryItem.DisplayFormat = "{0:n0}"

        GridView1.Columns(11).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(11).SummaryItem.DisplayFormat = "{0:n0}"

        GridView1.Columns(12).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(12).SummaryItem.DisplayFormat = "{0:n0}"

        ' Widths are set for columns 0 to 11 only, so Công nợ (12) keeps the width the grid gives
        ' it.
        GridView1.Columns(0).Width = 100
        GridView1.Columns(1).Width = 100
        GridView1.Columns(2).Width = 250
        GridView1.Columns(3).Width = 250
        GridView1.Columns(4).Width = 100
        GridView1.Columns(5).Width = 50
        GridView1.Columns(6).Width = 100
        GridView1.Columns(7).Width = 100
        GridView1.Columns(8).Width = 100
        GridView1.Columns(9).Width = 100
        GridView1.Columns(10).Width = 100
        GridView1.Columns(11).Width = 100

        ' Customer name and address share the form's memo editor.
        GridView1.Columns(2).ColumnEdit = RepositoryItemMemoEdit1
        GridView1.Columns(3).ColumnEdit = RepositoryItemMemoEdit1
    End Sub

    ''' <summary>
    ''' Loads detail rows into gv2. There is one row per distinct combination of record label, item,
    ''' unit, unit price and header fields, with quantities and amounts summed inside each
    ''' combination. The grid then groups these rows by record label and adds a subtotal for each
    ''' record.
    ''' </summary>
    Private Sub ThongKeGroupPhieu()
        Dim sql As String

        ' Số phiếu is one label that joins the record number, the date as dd/mm/yyyy (CONVERT
        ' style 103), the customer name and the employee name. Under SQL Server's default null
        ' handling, a NULL in any part makes the whole label NULL. The label and the km price CASE
        ' are repeated verbatim in GROUP BY, because each non-aggregated SELECT expression must
        ' appear there.
        If rdoKM.Checked Then
            ' In this branch a line with km = 1 is priced at k.dongia; any other line uses its own
            ' dg and tt. VAT is 0 throughout, while the payment columns always use sl * k.dongia
            ' whatever km is. Example: km 0, sl 2, dg 40,000, dongia 30,000 gives Tiền chưa vat
            ' 80,000 but 60,000 in its payment column. Because ĐG is a grouping key, the same item
            ' at two prices stays in two rows.
            sql = "SELECT hd.sophieu + N' -Ngày: ' + CONVERT(VARCHAR(10), hd.ngaylap, 103) + N' - Khách hàng: ' " & _
                            "+ KH.tenkh + N' - Nhân viên: ' + nv.hoten AS [Số phiếu], " & _
                            "mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], " & _
                            "ct.dvt AS ĐVT, SUM(ct.sl) AS SL, CASE WHEN ct.km = 1 THEN k.dongia ELSE ct.dg END AS ĐG, " & _
                            "hd.vat as VAT, SUM(CASE WHEN ct.km = 1 THEN k.dongia * ct.sl ELSE ct.tt END) AS [Tiền chưa vat], sum(0) as [Tiền vat], " & _
                            "SUM(CASE WHEN ct.km = 1 THEN k.dongia * ct.sl ELSE ct.tt END) AS [Tiền có vat], " & _
                            "SUM(CASE WHEN hd.httt = N'Chuyển khoản' THEN ct.sl * k.dongia ELSE 0 END) AS [Chuyển khoản], " & _
                            "SUM(CASE WHEN hd.httt = N'Tiền mặt' THEN ct.sl * k.dongia ELSE 0 END) AS [Tiền mặt], " & _
                            "SUM(CASE WHEN hd.httt = N'TM/CK' THEN ct.sl * k.dongia ELSE 0 END) AS [TM/CK], " & _
                            "SUM(CASE WHEN hd.httt = N'Công nợ' THEN ct.sl * k.dongia ELSE 0 END) AS [Công nợ], " & _
                            "hd.thang AS Tháng, hd.nam AS Năm, hd.id, hd.xuathuy, hd.manv, nv.mabp " & _
                    "FROM dbo.tbl_ctpxuat AS ct INNER JOIN " & _
                            "dbo.tbl_phieuxuat AS hd ON ct.id = hd.id INNER JOIN " & _
                            "dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh INNER JOIN " & _
                            "dbo.tbl_nhanvien AS nv ON hd.manv = nv.manv INNER JOIN " & _
                            "dbo.tbl_khachhang AS KH ON hd.makh = KH.makh INNER JOIN " & _
                            "dbo.tbl_tonkho AS k ON ct.idtk = k.id " & dk & "  " & _
                    "GROUP BY mh.mamh, mh.tenmh, ct.dvt, CASE WHEN ct.km = 1 THEN k.dongia ELSE ct.dg END, hd.thang, " & _
                            "hd.nam, hd.id, hd.xuathuy, hd.sophieu + N' -Ngày: ' + CONVERT(VARCHAR(10), hd.ngaylap, 103) + " & _
                            "N' - Khách hàng: ' + KH.tenkh + N' - Nhân viên: ' + nv.hoten, hd.manv, nv.mabp, hd.vat"
        Else
            ' Without rdoKM, amounts follow the same rule as the per-record query: tt plus hd.vat
            ' percent for each line, while the payment columns use sl * dg plus that percent.
            ' Neither branch has an ORDER BY; the order the user sees comes from the grid
            ' grouping.
            sql = "SELECT hd.sophieu + N' -Ngày: ' + CONVERT(VARCHAR(10), hd.ngaylap, 103) + N' - Khách hàng: ' " & _
                            "+ kh.tenkh + N' - Nhân viên: ' + nv.hoten AS [Số phiếu], " & _
                            "mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], " & _
                            "ct.dvt AS ĐVT, SUM(ct.sl) AS SL, ct.dg AS ĐG, hd.vat as [VAT], SUM(ct.tt) AS [Tiền chưa vat], " & _
                            "sum(ct.tt*hd.vat/100) as [Tiền vat], sum(ct.tt + ct.tt*hd.vat/100) as [Tiền có vat], " & _
                             "SUM(CASE WHEN hd.httt = N'Chuyển khoản' THEN (ct.sl * ct.dg) + (ct.sl * ct.dg*hd.vat/100) ELSE 0 END) AS [Chuyển khoản], " & _
                            "SUM(CASE WHEN hd.httt = N'Tiền mặt' THEN (ct.sl * ct.dg) + (ct.sl * ct.dg*hd.vat/100) ELSE 0 END) AS [Tiền mặt], " & _
                            "SUM(CASE WHEN hd.httt = N'TM/CK' THEN (ct.sl * ct.dg) + (ct.sl * ct.dg*hd.vat/100) ELSE 0 END) AS [TM/CK], " & _
                            "SUM(CASE WHEN hd.httt = N'Công nợ' THEN (ct.sl * ct.dg) + (ct.sl * ct.dg*hd.vat/100) ELSE 0 END) AS [Công nợ], " & _
                            "hd.thang AS Tháng, hd.nam AS Năm, hd.id, hd.xuathuy, hd.manv, nv.mabp " & _
                    "FROM dbo.tbl_ctpxuat AS ct INNER JOIN " & _
                            "dbo.tbl_phieuxuat AS hd ON ct.id = hd.id INNER JOIN " & _
                            "dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh INNER JOIN " & _
                            "dbo.tbl_nhanvien AS nv ON hd.manv = nv.manv INNER JOIN " & _
                            "dbo.tbl_khachhang AS KH ON hd.makh = KH.makh " & dk & "  " & _
                    "GROUP BY mh.mamh, mh.tenmh, ct.dvt, ct.dg, hd.thang, " & _
                            "hd.nam, hd.id, hd.xuathuy, hd.sophieu + N' -Ngày: ' + CONVERT(VARCHAR(10), hd.ngaylap, 103) + " & _
                            "N' - Khách hàng: ' + kh.tenkh + N' - Nhân viên: ' + nv.hoten, hd.manv, nv.mabp, hd.vat"
        End If


        ' Follows the same load sequence as ThongKeTheoPhieu and overwrites the same shared
        ' adapter, table and view fields.
        dt_adapter = New SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("vThongKeXuatGroupPhieu")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)

        gv2.DataSource = dt_view
        ' Positions 14 to 19 are the hidden Tháng, Năm, id, xuathuy, manv and mabp. From Tiền chưa
        ' vat onward, each index here sits one past its counterpart in GridView1, because this
        ' query adds an item column before the amounts.
        GridView2.Columns(14).Visible = False
        GridView2.Columns(15).Visible = False
        GridView2.Columns(16).Visible = False
        GridView2.Columns(17).Visible = False
        GridView2.Columns(18).Visible = False
        GridView2.Columns(19).Visible = False
        ' 0 To 19 covers all 20 SELECT columns of either branch.
        For i As Integer = 0 To 19
            GridView2.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next


        ' Quantity (4) and unit price (5) use the same whole-number format as the money columns,
        ' while the VAT percentage (6) keeps its default format.
        GridView2.Columns(4).DisplayFormat.FormatString = "n0"
        GridView2.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView2.Columns(5).DisplayFormat.FormatString = "n0"
        GridView2.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView2.Columns(7).DisplayFormat.FormatString = "n0"
        GridView2.Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        ' Cột Tiền vat
        GridView2.Columns(8).DisplayFormat.FormatString = "n0"
        GridView2.Columns(8).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(9).DisplayFormat.FormatString = "n0"
        GridView2.Columns(9).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        ' Chuyển khoản
        GridView2.Columns(10).DisplayFormat.FormatString = "n0"
        GridView2.Columns(10).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        ' Tiền mặt
        GridView2.Columns(11).DisplayFormat.FormatString = "n0"
        GridView2.Columns(11).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView2.Columns(12).DisplayFormat.FormatString = "n0"
        GridView2.Columns(12).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView2.Columns(13).DisplayFormat.FormatString = "n0"
        GridView2.Columns(13).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        ' Tính tổng
        ' Tiền chưa vat
        GridView2.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"


        GridView2.Columns(8).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(8).SummaryItem.DisplayFormat = "{0:n0}"


        GridView2.Columns(9).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(9).SummaryItem.DisplayFormat = "{0:n0}"


        GridView2.Columns(10).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(10).SummaryItem.DisplayFormat = "{0:n0}"


        GridView2.Columns(11).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(11).SummaryItem.DisplayFormat = "{0:n0}"

        GridView2.Columns(12).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(12).SummaryItem.DisplayFormat = "{0:n0}"

        GridView2.Columns(13).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(13).SummaryItem.DisplayFormat = "{0:n0}"

        ' Tính tổng theo nhóm
        ' Nhóm theo cột Số phiếu
        GridView2.Columns("Số phiếu").GroupIndex = 0
        ' Tính tổng tiền
        Dim summaryTongTien As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem()
        ' Each group summary sums one column within a record group and is drawn in the group
        ' footer under the column given to ShowInGroupColumnFooter. FieldName must match the
        ' SELECT alias exactly, including its Vietnamese diacritics.
        summaryTongTien.FieldName = "Tiền có vat"
        summaryTongTien.SummaryType = DevExpress.Data.SummaryItemType.Sum
        summaryTongTien.DisplayFormat = "{0:n0}"
        summaryTongTien.ShowInGroupColumnFooter = GridView2.Columns("Tiền có vat")

        Dim summaryckhoan As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem()
        summaryckhoan.FieldName = "Chuyển khoản"
        summaryckhoan.SummaryType = DevExpress.Data.SummaryItemType.Sum
        summaryckhoan.DisplayFormat = "{0:n0}"
        summaryckhoan.ShowInGroupColumnFooter = GridView2.Columns("Chuyển khoản")

        Dim summarytienmat As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem()
        summarytienmat.FieldName = "Tiền mặt"
        summarytienmat.SummaryType = DevExpress.Data.SummaryItemType.Sum
        summarytienmat.DisplayFormat = "{0:n0}"
        summarytienmat.ShowInGroupColumnFooter = GridView2.Columns("Tiền mặt")

        Dim summarytmck As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem()
        summarytmck.FieldName = "TM/CK"
        summarytmck.SummaryType = DevExpress.Data.SummaryItemType.Sum
        summarytmck.DisplayFormat = "{0:n0}"
        summarytmck.ShowInGroupColumnFooter = GridView2.Columns("TM/CK")

        Dim summaryCN As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem()
        summaryCN.FieldName = "Công nợ"
        summaryCN.SummaryType = DevExpress.Data.SummaryItemType.Sum
        summaryCN.DisplayFormat = "{0:n0}"
        summaryCN.ShowInGroupColumnFooter = GridView2.Columns("Công nợ")


        ' Tổng hợp
        GridView2.GroupSummary.Clear()
        ' GroupSummary is cleared just before these adds, so calling the method again does not
        ' stack duplicate subtotal items on the view.
        GridView2.GroupSummary.Add(summaryTongTien)
        GridView2.GroupSummary.Add(summaryckhoan)
        GridView2.GroupSummary.Add(summarytienmat)
        GridView2.GroupSummary.Add(summarytmck)
        GridView2.GroupSummary.Add(summaryCN)
        ' Expanding after grouping and adding summaries shows every record's lines at once instead
        ' of collapsed group rows.
        GridView2.ExpandAllGroups()

        ' Widths start at column 1, skipping the grouped Số phiếu column, and stop at 12, so Công
        ' nợ (13) keeps the grid default.
        GridView2.Columns(1).Width = 100
        GridView2.Columns(2).Width = 250
        GridView2.Columns(3).Width = 100
        GridView2.Columns(4).Width = 50
        GridView2.Columns(5).Width = 100
        GridView2.Columns(6).Width = 50
        GridView2.Columns(7).Width = 100
        GridView2.Columns(8).Width = 100
        GridView2.Columns(9).Width = 100
        GridView2.Columns(10).Width = 100
        GridView2.Columns(11).Width = 100
        GridView2.Columns(12).Width = 100


        ' Only the item name column gets a memo editor in this grid.
        GridView2.Columns(2).ColumnEdit = RepositoryItemMemoEdit2
    End Sub
End Class
