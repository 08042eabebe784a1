' Loads one supplier's purchase-debt detail rows into the second grid, filtered by the period type
' chosen in cobLoai: a day range, a month, a quarter or a year. A SELECT joining tbl_ctcnmua to
' tbl_CongNomua on stt is chosen per period, then run with @mancc and @nam bound. The result fills
' a new DataTable held in the form-level dt_adapter, dt_table and dt_view, which each call
' replaces. The grid columns are then formatted by position.
Imports DevExpress.XtraEditors

Partial Public Class frmNoNhaCungCap
    Inherits System.Windows.Forms.Form

    Private Sub LoadChiTietCN(ByVal mncc As String)
        Dim quy As Integer, lenh_sql As String = ""
        Dim tn As String, dn As String, dm As String, nm As String
        Select Case Me.cobLoai.Text
            Case "Ngày"
                ' Day and month are zero-padded and joined month-first as MM/dd/yyyy, so 5 March
                ' 2024 becomes "03/05/2024".
                If Me.dTungay.DateTime.Day < 10 Then
                    tn = "0" & Me.dTungay.DateTime.Day
                Else
                    ' The Integer day is implicitly converted to text here; values 10 and up need
                    ' no padding.
                    tn = Me.dTungay.DateTime.Day
                End If
                If Me.dTungay.DateTime.Month < 10 Then
                    nm = "0" & Me.dTungay.DateTime.Month
                Else
                    nm = Me.dTungay.DateTime.Month
                End If
                dm = nm & "/" & tn & "/" & Me.dTungay.DateTime.Year
                If Me.dDenngay.DateTime.Day < 10 Then
                    tn = "0" & Me.dDenngay.DateTime.Day
                Else
                    tn = Me.dDenngay.DateTime.Day
                End If
                If Me.dDenngay.DateTime.Month < 10 Then
                    nm = "0" & Me.dDenngay.DateTime.Month
                Else
                    nm = Me.dDenngay.DateTime.Month
                End If
                dn = nm & "/" & tn & "/" & Me.dDenngay.DateTime.Year
                ' The range runs from midnight of the first date to 23:59:59 of the last, so rows
                ' on both end days are included. The date text is month-first, so the day and
                ' month order above matters.
                lenh_sql = "SELECT ct.ngayps AS [Ngày phát sinh], ct.psno AS [Phát sinh nợ], ct.psco AS [Phát sinh có],ct.stt as [ID] FROM dbo.tbl_ctcnmua AS ct INNER JOIN dbo.tbl_CongNomua AS cn ON ct.stt = cn.stt WHERE (ct.ngayps BETWEEN '" & dm & " 00:00:00 AM' AND '" & dn & " 23:59:59 PM') And cn.mancc = @mancc ORDER BY [Ngày phát sinh]"
            Case "Tháng"
                ' Month and year are spliced in as numbers through Val, which yields 0 for
                ' non-numeric text.
                lenh_sql = "SELECT ct.ngayps AS [Ngày phát sinh], ct.psno AS [Phát sinh nợ], ct.psco AS [Phát sinh có],ct.stt as [ID] FROM dbo.tbl_ctcnmua AS ct INNER JOIN dbo.tbl_CongNomua AS cn ON ct.stt = cn.stt WHERE cn.thang = " & Val(Me.cobThang.Text) & " And cn.nam = " & Val(Me.cobNam.Text) & " And cn.mancc = @mancc ORDER BY [Ngày phát sinh]"
            Case "Quý"
                ' If the quarter is not 1 to 4, Case Else lists no rows. When cobLoai holds none of
                ' the four labels, lenh_sql stays empty.
                quy = Val(Me.cobQuy.Text)
                ' Quarter q covers months 3q-2 through 3q; for example, quarter 3 gives months 7
                ' to 9.
                Select Case quy
                    Case 1
                        lenh_sql = "SELECT ct.ngayps AS [Ngày phát sinh], ct.psno AS [Phát sinh nợ], ct.psco AS [Phát sinh có],ct.stt as [ID] FROM dbo.tbl_ctcnmua AS ct INNER JOIN dbo.tbl_CongNomua AS cn ON ct.stt = cn.stt WHERE cn.thang >=1 and cn.thang<=3 And cn.nam = @nam And cn.mancc = @mancc ORDER BY [Ngày phát sinh]"
                    Case 2
                        lenh_sql = "SELECT ct.ngayps AS [Ngày phát sinh], ct.psno AS [Phát sinh nợ], ct.psco AS [Phát sinh có],ct.stt as [ID] FROM dbo.tbl_ctcnmua AS ct INNER JOIN dbo.tbl_CongNomua AS cn ON ct.stt = cn.stt WHERE cn.thang >=4 and cn.thang<=6 And cn.nam = @nam And cn.mancc = @mancc ORDER BY [Ngày phát sinh]"
                    Case 3
                        lenh_sql = "SELECT ct.ngayps AS [Ngày phát sinh], ct.psno AS [Phát sinh nợ], ct.psco AS [Phát sinh có],ct.stt as [ID] FROM dbo.tbl_ctcnmua AS ct INNER JOIN dbo.tbl_CongNomua AS cn ON ct.stt = cn.stt WHERE cn.thang >=7 and cn.thang<=9 And cn.nam = @nam And cn.mancc = @mancc ORDER BY [Ngày phát sinh]"
                    Case 4
                        lenh_sql = "SELECT ct.ngayps AS [Ngày phát sinh], ct.psno AS [Phát sinh nợ], ct.psco AS [Phát sinh có],ct.stt as [ID] FROM dbo.tbl_ctcnmua AS ct INNER JOIN dbo.tbl_CongNomua AS cn ON ct.stt = cn.stt WHERE cn.thang >=10 and cn.thang<=12 And cn.nam = @nam And cn.mancc = @mancc ORDER BY [Ngày phát sinh]"
                    Case Else
                        ' The always-false filter keeps the same four columns, so the column
                        ' formatting by index below still finds them.
                        lenh_sql = "SELECT ct.ngayps AS [Ngày phát sinh], ct.psno AS [Phát sinh nợ], ct.psco AS [Phát sinh có],ct.stt as [ID] FROM dbo.tbl_ctcnmua AS ct INNER JOIN dbo.tbl_CongNomua AS cn ON ct.stt = cn.stt WHERE 1 = 0 And cn.mancc = @mancc ORDER BY [Ngày phát sinh]"
                End Select
            Case "Năm"
                lenh_sql = "SELECT ct.ngayps AS [Ngày phát sinh], ct.psno AS [Phát sinh nợ], ct.psco AS [Phát sinh có],ct.stt as [ID] FROM dbo.tbl_ctcnmua AS ct INNER JOIN dbo.tbl_CongNomua AS cn ON ct.stt = cn.stt WHERE cn.nam = @nam And cn.mancc = @mancc ORDER BY [Ngày phát sinh]"
        End Select

        dt_adapter = New SqlClient.SqlDataAdapter(lenh_sql, connectstring)
        dt_adapter.SelectCommand.Parameters.AddWithValue("@mancc", If(mncc, ""))
        ' The year is bound as the raw combo text for every period type. The day and month queries
        ' just leave @nam unused.
        dt_adapter.SelectCommand.Parameters.AddWithValue("@nam", Me.cobNam.Text)

        dt_table = New DataTable("tbl_ctcnban")


        ' Fill opens and closes the connection itself when it is not already open.
        dt_adapter.Fill(dt_table)

        dt_view = New DataView(dt_table)

        Me.gv2.DataSource = dt_view
        Me.GridView2.BestFitColumns()
        ' Indexes 0 to 3 follow the SELECT order: date, debit, credit, ID.
        For i As Integer = 0 To 3
            Me.GridView2.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next

        ' The custom format shows dates day-first, although the filter text above was built
        ' month-first.
        GridView2.Columns(0).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView2.Columns(0).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(0).ColumnEdit = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
        ' "n0" shows amounts rounded to whole numbers with group separators, so 1234567.8 displays
        ' as 1,234,568 in a culture that uses commas.
        GridView2.Columns(1).DisplayFormat.FormatString = "n0"
        GridView2.Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(2).DisplayFormat.FormatString = "n0"
        GridView2.Columns(2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom


        ' The debit and credit columns each get a sum summary, formatted like their cells.
        GridView2.Columns(1).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(1).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns(2).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(2).SummaryItem.DisplayFormat = "{0:n0}"



    End Sub

End Class
