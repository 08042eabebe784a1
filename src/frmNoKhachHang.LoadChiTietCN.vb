' Loads the debt detail rows for one customer into the second grid, filtered by the period kind
' chosen in cobLoai: a day range, a month, a quarter or a year. LoadChiTietCN builds a query that
' joins tbl_ctcnban to tbl_CongNoBan on stt and binds @makh and @nam. It fills a new DataTable
' through dt_adapter, wraps it in dt_view and binds that to gv2. It then formats the four columns
' of GridView2 and adds sum footers to the debit and credit columns. The form-level fields
' dt_adapter, dt_table and dt_view are replaced on each call.
Imports System.Data.SqlClient

Partial Public Class frmNoKhachHang
    Inherits System.Windows.Forms.Form

    Private Sub LoadChiTietCN(ByVal makh As String)

        Dim str_sele As String = ""
        Dim quy As Integer = 0
        Dim d, dd, m, mm As String
        Select Case cobLoai.Text
            Case "Ngày"
                ' Day and month are zero-padded to two digits so the bound reads as MM/dd/yyyy;
                ' for example, 5 March 2024 gives "03/05/2024".
                If dTungay.DateTime.Day < 10 Then
                    d = "0" & dTungay.DateTime.Day
                Else
                    d = dTungay.DateTime.Day
                End If
                If dTungay.DateTime.Month < 10 Then
                    m = "0" & dTungay.DateTime.Month
                Else
                    m = dTungay.DateTime.Month
                End If
                ' dd holds the start bound, so d and m can be reused for the end date below.
                dd = m & "/" & d & "/" & dTungay.DateTime.Year
                If dDenngay.DateTime.Day < 10 Then
                    d = "0" & dDenngay.DateTime.Day
                Else
                    d = dDenngay.DateTime.Day
                End If
                If dDenngay.DateTime.Month < 10 Then
                    m = "0" & dDenngay.DateTime.Month
                Else
                    m = dDenngay.DateTime.Month
                End If
                mm = m & "/" & d & "/" & dDenngay.DateTime.Year

                ' The range covers whole days, from midnight of dTungay to 23:59:59 of dDenngay,
                ' so rows dated on the last day are still included.
                str_sele = "SELECT ct.ngayps AS [Ngày phát sinh], ct.psno AS [Phát sinh nợ], ct.psco AS [Phát sinh có],ct.stt as [ID] FROM dbo.tbl_ctcnban AS ct INNER JOIN dbo.tbl_CongNoBan AS cn ON ct.stt = cn.stt WHERE (ct.ngayps BETWEEN '" & dd & " 00:00:00 AM' AND '" & mm & " 23:59:59 PM') And cn.makh = @makh ORDER BY [Ngày phát sinh]"
            Case "Tháng"
                ' Month and year come from the combo text through Val, so non-numeric text becomes
                ' 0 and matches no month.
                str_sele = "SELECT ct.ngayps AS [Ngày phát sinh], ct.psno AS [Phát sinh nợ], ct.psco AS [Phát sinh có],ct.stt as [ID] FROM dbo.tbl_ctcnban AS ct INNER JOIN dbo.tbl_CongNoBan AS cn ON ct.stt = cn.stt WHERE cn.thang = " & Val(cobThang.Text) & " And cn.nam = " & Val(cobNam.Text) & " And cn.makh = @makh ORDER BY [Ngày phát sinh]"
            Case "Quý"
                ' The quarter is taken from cobQuy. Empty text gives 0, which falls to the last
                ' case below and returns no rows.
                quy = CType(Val(cobQuy.Text()), Integer)
                ' Each quarter maps to three months; for example, quarter 2 selects thang 4 to 6
                ' of year @nam.
                Select Case quy
                    Case 1
                        str_sele = "SELECT ct.ngayps AS [Ngày phát sinh], ct.psno AS [Phát sinh nợ], ct.psco AS [Phát sinh có],ct.stt as [ID] FROM dbo.tbl_ctcnban AS ct INNER JOIN dbo.tbl_CongNoBan AS cn ON ct.stt = cn.stt WHERE cn.thang >=1 and cn.thang<=3 And cn.nam = @nam And cn.makh = @makh ORDER BY [Ngày phát sinh]"
                    Case 2
                        str_sele = "SELECT ct.ngayps AS [Ngày phát sinh], ct.psno AS [Phát sinh nợ], ct.psco AS [Phát sinh có],ct.stt as [ID] FROM dbo.tbl_ctcnban AS ct INNER JOIN dbo.tbl_CongNoBan AS cn ON ct.stt = cn.stt WHERE cn.thang >=4 and cn.thang<=6 And cn.nam = @nam And cn.makh = @makh ORDER BY [Ngày phát sinh]"
                    Case 3
                        str_sele = "SELECT ct.ngayps AS [Ngày phát sinh], ct.psno AS [Phát sinh nợ], ct.psco AS [Phát sinh có],ct.stt as [ID] FROM dbo.tbl_ctcnban AS ct INNER JOIN dbo.tbl_CongNoBan AS cn ON ct.stt = cn.stt WHERE cn.thang >=7 and cn.thang<=9 And cn.nam = @nam And cn.makh = @makh ORDER BY [Ngày phát sinh]"
                    Case 4
                        str_sele = "SELECT ct.ngayps AS [Ngày phát sinh], ct.psno AS [Phát sinh nợ], ct.psco AS [Phát sinh có],ct.stt as [ID] FROM dbo.tbl_ctcnban AS ct INNER JOIN dbo.tbl_CongNoBan AS cn ON ct.stt = cn.stt WHERE cn.thang >=10 and cn.thang<=12 And cn.nam = @nam And cn.makh = @makh ORDER BY [Ngày phát sinh]"
                    Case Else
                        ' WHERE 1 = 0 keeps the same columns while returning no rows, so the
                        ' column setup below still finds four columns.
                        str_sele = "SELECT ct.ngayps AS [Ngày phát sinh], ct.psno AS [Phát sinh nợ], ct.psco AS [Phát sinh có],ct.stt as [ID] FROM dbo.tbl_ctcnban AS ct INNER JOIN dbo.tbl_CongNoBan AS cn ON ct.stt = cn.stt WHERE 1 = 0 And cn.makh = @makh ORDER BY [Ngày phát sinh]"
                End Select

            Case "Năm"
                str_sele = "SELECT ct.ngayps AS [Ngày phát sinh], ct.psno AS [Phát sinh nợ], ct.psco AS [Phát sinh có],ct.stt as [ID] FROM dbo.tbl_ctcnban AS ct INNER JOIN dbo.tbl_CongNoBan AS cn ON ct.stt = cn.stt WHERE cn.nam = @nam And cn.makh = @makh ORDER BY [Ngày phát sinh]"
        End Select

        dt_adapter = New SqlDataAdapter(str_sele, connectstring)
        dt_adapter.SelectCommand.Parameters.AddWithValue("@makh", If(makh, ""))
        ' Both parameters are added whatever the period kind, and a Nothing value becomes an empty
        ' string; the day and month queries never reference @nam.
        dt_adapter.SelectCommand.Parameters.AddWithValue("@nam", If(cobNam.Text, ""))
        dt_table = New DataTable("tbl_ctcnban")

        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)

        gv2.DataSource = dt_view
        GridView2.BestFitColumns()

        Dim i As Integer = 0
        ' Indexes 0 to 3 match the four selected columns (date, debit, credit, ID), and each one
        ' gets a contains-style auto filter.
        For i = 0 To 3

            GridView2.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains

        Next

        GridView2.Columns(0).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView2.Columns(0).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        ' The date column shows values as dd/MM/yyyy and uses a hyperlink editor.
        GridView2.Columns(0).ColumnEdit = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit

        GridView2.Columns(1).DisplayFormat.FormatString = "n0"
        GridView2.Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView2.Columns(2).DisplayFormat.FormatString = "n0"
        GridView2.Columns(2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        ' The footers sum debit and credit in n0 format, so 1234567 shows as 1,234,567 under an
        ' English culture.
        GridView2.Columns(1).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(1).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns(2).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(2).SummaryItem.DisplayFormat = "{0:n0}"
    End Sub

End Class
