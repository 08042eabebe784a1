' Fills the supplier grid with one row per supplier for the period chosen in cobLoai, then selects
' a row and loads its details. For "Ngày" it lists the suppliers that have tbl_ctcnmua rows in the
' date range, then computes the four numeric columns of each row from seven queries against
' tbl_congnomua, tbl_phieunhap, tbl_hoadonnhap and tbl_phieuchi. For "Tháng", "Quý" and "Năm" it
' sums the stored columns of tbl_CongNoMua; for "Quý" and "Năm" it then replaces "Đầu kỳ" with one
' stored month's dauky and recomputes "Cuối kỳ". The grid is reached by column index 0 to 7, so
' every query must keep the same eight-column SELECT order. The method shares form fields such as
' indext, dauky, cuoiky, diachi, dienthoai, chuoigiaidoan and the dt_ fields, and it passes the
' focused supplier to LoadChiTietCN and LoadCTTP at the end.
Imports System.Data.SqlClient

Partial Public Class frmNoNhaCungCap
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the period controls, ts_kieusort and indext. When a required control is empty or the
    ''' date range is reversed, it shows a message, focuses the control to correct and returns
    ''' before anything is loaded.
    ''' </summary>
    Private Sub LoadDanhSach()
        ' Only GetConnect is used from this object, to supply the connection for the per-row
        ' queries. The grid fill queries go through connectstring directly.
        Dim cn As New ClsDuLieu
        ' lsql first holds the grid query and is later reused for the per-row command. In the
        ' non-daily modes, sql holds a per-row prefix ending in "mancc=", so "@mancc" can be
        ' appended, and sqlsdv is the suffix placed after the parameter.
        Dim lsql, sql, tungay, denngay, sqlsdv, giatri As String
        ' Per-supplier amounts for the daily mode. Each one is reassigned on every row before it
        ' is used, so no value carries over from the previous supplier.
        Dim psno, tratruoc, notruoc, psco As Double
        Dim thang, ngay As String
        Dim quy As Integer
        lsql = ""
        sql = ""
        giatri = ""
        sqlsdv = ""
        Dim cmd As SqlCommand
        Dim cn2 As SqlConnection
        Dim ds As SqlDataAdapter
        Dim reader As SqlDataReader
        Dim dem As Integer
        Dim dt As DataTable
        Dim dv As DataView
        Dim kieusort As String
        Dim count As Integer
        If dTungay.DateTime.Day < 10 Then
            ngay = "0" & dTungay.DateTime.Day
        Else
            ' The Else branch assigns an Integer to a String through implicit conversion, so day
            ' 15 becomes "15" with no padding needed.
            ngay = dTungay.DateTime.Day
        End If
        If dTungay.DateTime.Month < 10 Then
            thang = "0" & dTungay.DateTime.Month
        Else
            thang = dTungay.DateTime.Month
        End If
        ' The result is month/day/year, so day 5 of month 3 gives "03/05/" followed by the year.
        ' The zero padding matters because the string comparisons against CONVERT style 101 depend
        ' on it.
        tungay = thang & "/" & ngay & "/" & dTungay.DateTime.Year
        ' The end date gets the same zero padding, so day 31 of month 12 gives "12/31/" followed
        ' by the year for denngay.
        If dDenngay.DateTime.Day < 10 Then
            ngay = "0" & dDenngay.DateTime.Day
        Else
            ngay = dDenngay.DateTime.Day
        End If
        If dDenngay.DateTime.Month < 10 Then
            thang = "0" & dDenngay.DateTime.Month
        Else
            thang = dDenngay.DateTime.Month
        End If
        denngay = thang & "/" & ngay & "/" & dDenngay.DateTime.Year
        ' kieusort is appended after ORDER BY. An empty value leaves SQL Server's default
        ' ascending order.
        Select Case ts_kieusort
            Case "Tăng dần"
                kieusort = "ASC"
            Case "Giảm dần"
                kieusort = "DESC"
            Case Else
                kieusort = ""
        End Select
        ' The text must match one of the four case labels exactly. The daily case runs its whole
        ' load inside the case, while the other cases only prepare lsql, sql, sqlsdv and
        ' chuoigiaidoan for the shared code after End Select.
        Select Case cobLoai.Text
            Case "Ngày"
                ' An empty Text means no date was chosen. Focus goes to the start date if it is
                ' empty, otherwise to the end date.
                If dTungay.Text = "" Or dDenngay.Text = "" Then
                    MsgBox("Chưa chọn ngày hợp lệ để thống kê", 0)
                    If dTungay.Text = "" Then
                        dTungay.Focus()
                    Else
                        dDenngay.Focus()
                    End If
                    Exit Sub
                ElseIf dTungay.EditValue > dDenngay.EditValue Then
                    MsgBox("Ngày bắt đầu và ngày kết thúc không hợp lệ", 0)
                    dDenngay.Focus()
                    Exit Sub
                Else
                    nhanflash = "Đang đọc số liệu..."
                    frmFlash.Show()
                    ' DoEvents processes pending window messages, so the form just shown can paint
                    ' before the synchronous queries below block the UI thread.
                    Application.DoEvents()
                    '
                    lsql = "SELECT kh.mancc AS [Mã NCC], kh.tenncc AS [Tên nhà cung cấp], kh.diachi AS [Địa chỉ], " & _
                            "kh.dienthoai AS [Điện thoại], CAST(0 AS FLOAT) AS [Đầu kỳ], CAST(0 AS FLOAT) AS [Phát sinh nợ], " & _
                            "CAST(0 AS FLOAT) AS [Phát sinh có], CAST(0 AS FLOAT) AS [Cuối kỳ] FROM dbo.tbl_congnomua AS cn INNER JOIN dbo.tbl_nhacungcap AS kh ON cn.mancc = kh.mancc " & _
                            "INNER JOIN dbo.tbl_ctcnmua AS ct ON cn.stt = ct.stt WHERE (ct.ngayps BETWEEN N'" + tungay + " 00:00:00 AM' AND " & _
                            "N'" + denngay + " 23:59:59 PM') GROUP BY kh.mancc, kh.tenncc, kh.diachi, " & _
                            "kh.dienthoai ORDER BY [Tên nhà cung cấp] " & kieusort
                    '
                    ds = New SqlDataAdapter(lsql, connectstring)
                    ' The query above returns one row per supplier with at least one tbl_ctcnmua
                    ' row whose ngayps falls between the start of tungay and the end of denngay.
                    ' Its four numeric columns are CAST(0 AS FLOAT) placeholders, which gives them
                    ' a numeric type the loop below can overwrite.
                    dt = New DataTable("tbl_congnoban")
                    ds.Fill(dt)
                    dv = New DataView(dt)
                    ' The index-based column access that follows assumes GridView1's columns
                    ' follow the SELECT order, with indices 4 to 7 being "Đầu kỳ", "Phát sinh nợ",
                    ' "Phát sinh có" and "Cuối kỳ".
                    gv1.DataSource = dv
                    ' Every one of the eight columns uses a Contains match in the auto-filter row,
                    ' so typing part of a name or code finds it anywhere in the text.
                    For count = 0 To 7
                        GridView1.Columns(count).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
                    Next
                    ' With the "n0" format the amounts show group separators and no decimals, so
                    ' 1234567.8 displays as 1,234,568 under a culture that uses commas.
                    GridView1.Columns(4).DisplayFormat.FormatString = "n0"
                    GridView1.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
                    GridView1.Columns(5).DisplayFormat.FormatString = "n0"
                    GridView1.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
                    GridView1.Columns(6).DisplayFormat.FormatString = "n0"
                    GridView1.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
                    GridView1.Columns(7).DisplayFormat.FormatString = "n0"
                    GridView1.Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
                    ' Footer totals add up the four numeric columns in the same format. They are
                    ' computed over the view, so they also reflect the values that SetRowCellValue
                    ' writes later.
                    GridView1.Columns(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    GridView1.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"
                    GridView1.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    GridView1.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
                    GridView1.Columns(6).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    GridView1.Columns(6).SummaryItem.DisplayFormat = "{0:n0}"
                    GridView1.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    GridView1.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"
                    '
                    cn2 = cn.GetConnect
                    ' A single connection is opened and reused for all seven queries of every row,
                    ' then closed after the loop.
                    cn2.Open()
                    ' Row handles run from 0 to RowCount - 1, and each iteration reads the row's
                    ' "Mã NCC" as the @mancc parameter for its queries.
                    For dem = 0 To GridView1.RowCount - 1
                        'tinh dau ky
                        sql = "SELECT dauky FROM dbo.tbl_congnomua AS cn WHERE (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & dTungay.DateTime.Date.Year & ") AND (mancc = @mancc)"
                        ' Reads the stored dauky for the month and year of the start date into the
                        ' form-level field dauky. Only the first returned row is used, and no row
                        ' gives 0.
                        cmd = New SqlCommand(sql, cn2)
                        cmd.Parameters.AddWithValue("@mancc", GridView1.GetRowCellValue(dem, "Mã NCC"))
                        reader = cmd.ExecuteReader
                        If reader.Read = True Then
                            dauky = reader.GetValue(0)
                        Else
                            dauky = 0
                        End If
                        reader.Close()
                        cmd.Dispose()
                        'Tinh doanh nghiep tra noi nguyen phat sinh truoc
                        sql = "SELECT SUM(tiencovat) AS Expr1 FROM dbo.tbl_phieunhap WHERE (CONVERT(VARCHAR(10), ngaylap, 101) < N'" & tungay & "') AND (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & dTungay.DateTime.Date.Year & ") AND (mancc = @mancc) AND (httt = N'Công nợ')"
                        ' The string comparison is correct here only because thang and nam pin the
                        ' month and year to those of the start date. For example, with a start on
                        ' day 12, a voucher on day 5 of that month converts to "mm/05/yyyy", which
                        ' sorts before "mm/12/yyyy".
                        cmd = New SqlCommand(sql, cn2)
                        cmd.Parameters.AddWithValue("@mancc", GridView1.GetRowCellValue(dem, "Mã NCC"))
                        reader = cmd.ExecuteReader
                        ' SUM returns one row holding NULL when nothing matches, so IsDBNull is
                        ' what yields 0 in the usual empty case. The outer Else covers a read that
                        ' returns no row at all.
                        If reader.Read = True Then
                            If reader.IsDBNull(0) = False Then
                                notruoc = reader.GetValue(0)
                            Else
                                notruoc = 0
                            End If
                        Else
                            notruoc = 0
                        End If
                        reader.Close()
                        cmd.Dispose()
                        ' Credit purchases come from two tables that name the amount differently
                        ' (tiencovat and tiencov). Both are added into notruoc, and only rows paid
                        ' as N'Công nợ' count.
                        sql = "SELECT SUM(tiencov) AS Expr1 FROM dbo.tbl_hoadonnhap WHERE (CONVERT(VARCHAR(10), ngayhd, 101) < N'" & tungay & "') AND (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & dTungay.DateTime.Date.Year & ") AND (mancc = @mancc) AND (httt = N'Công nợ')"
                        cmd = New SqlCommand(sql, cn2)
                        cmd.Parameters.AddWithValue("@mancc", GridView1.GetRowCellValue(dem, "Mã NCC"))
                        reader = cmd.ExecuteReader
                        ' There is no Else here, because notruoc already holds the previous
                        ' query's total and a NULL sum should add nothing to it.
                        If reader.Read = True Then
                            If reader.IsDBNull(0) = False Then
                                notruoc = notruoc + reader.GetValue(0)
                            End If
                        End If
                        reader.Close()
                        cmd.Dispose()
                        'Tinh cong no da tra nha cung cap
                        sql = "SELECT SUM(sotien) AS Expr1 FROM dbo.tbl_phieuchi WHERE (mancc = @mancc) AND (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & dTungay.DateTime.Date.Year & ") AND (CONVERT(VARCHAR(10), ngaylap, 101) < N'" & tungay & "') and truno=1"
                        ' tratruoc sums the tbl_phieuchi amounts with truno=1, in the same month
                        ' and year, dated before tungay. It is the amount subtracted from the
                        ' stored dauky.
                        cmd = New SqlCommand(sql, cn2)
                        cmd.Parameters.AddWithValue("@mancc", GridView1.GetRowCellValue(dem, "Mã NCC"))
                        reader = cmd.ExecuteReader
                        If reader.Read = True Then
                            If reader.IsDBNull(0) = False Then
                                tratruoc = reader.GetValue(0)
                            Else
                                tratruoc = 0
                            End If
                        Else
                            tratruoc = 0
                        End If
                        reader.Close()
                        cmd.Dispose()
                        'tim cong no trong thoi gian
                        sql = "SELECT SUM(tiencovat) AS Expr1 FROM dbo.tbl_phieunhap WHERE (ngaylap BETWEEN N'" & tungay & " 00:00:00 AM' AND N'" & denngay & " 23:59:59 PM') AND (mancc = @mancc)  AND (httt = N'Công nợ')"
                        ' The time suffixes stretch the range from midnight on tungay to the last
                        ' second of denngay, so a voucher timed in the evening of the end day is
                        ' still counted.
                        cmd = New SqlCommand(sql, cn2)
                        cmd.Parameters.AddWithValue("@mancc", GridView1.GetRowCellValue(dem, "Mã NCC"))
                        reader = cmd.ExecuteReader
                        If reader.Read = True Then
                            If reader.IsDBNull(0) = False Then
                                psno = reader.GetValue(0)
                            Else
                                psno = 0
                            End If
                        Else
                            psno = 0
                        End If
                        reader.Close()
                        cmd.Dispose()
                        ' The tbl_hoadonnhap total for the same range is added into psno and uses
                        ' the same NULL handling as the pre-range second source.
                        sql = "SELECT SUM(tiencov) AS Expr1 FROM dbo.tbl_hoadonnhap WHERE (ngayhd BETWEEN N'" & tungay & " 00:00:00 AM' AND N'" & denngay & " 23:59:59 PM') AND (mancc = @mancc)  AND (httt = N'Công nợ')"
                        cmd = New SqlCommand(sql, cn2)
                        cmd.Parameters.AddWithValue("@mancc", GridView1.GetRowCellValue(dem, "Mã NCC"))
                        reader = cmd.ExecuteReader
                        If reader.Read = True Then
                            If reader.IsDBNull(0) = False Then
                                psno = psno + reader.GetValue(0)
                            End If
                        End If
                        reader.Close()
                        cmd.Dispose()
                        'Tim chi tra no cong no
                        sql = "SELECT SUM(sotien) AS Expr1 FROM dbo.tbl_phieuchi WHERE (mancc = @mancc) AND (ngaylap BETWEEN N'" & tungay & " 00:00:00 AM' AND N'" & denngay & " 23:59:59 PM') and truno=1"
                        ' psco totals the tbl_phieuchi rows with truno=1 inside the range, using
                        ' the same time bounds as psno.
                        cmd = New SqlCommand(sql, cn2)
                        cmd.Parameters.AddWithValue("@mancc", GridView1.GetRowCellValue(dem, "Mã NCC"))
                        reader = cmd.ExecuteReader
                        If reader.Read = True Then
                            If reader.IsDBNull(0) = False Then
                                psco = reader.GetValue(0)
                            Else
                                psco = 0
                            End If
                        Else
                            psco = 0
                        End If
                        reader.Close()
                        cmd.Dispose()
                        ' For example, a stored dauky of 1000, notruoc of 300 and tratruoc of 200
                        ' give a "Đầu kỳ" of 1100; with psno 500 and psco 400, "Cuối kỳ" becomes
                        ' 1100 + 500 - 400 = 1200.
                        dauky = dauky + notruoc - tratruoc
                        ' dauky is a form field, so after the loop it holds the last row's value
                        ' until the focus code below overwrites it with the focused row's.
                        GridView1.SetRowCellValue(dem, GridView1.Columns(4), dauky)
                        GridView1.SetRowCellValue(dem, GridView1.Columns(5), psno)
                        GridView1.SetRowCellValue(dem, GridView1.Columns(6), psco)
                        GridView1.SetRowCellValue(dem, GridView1.Columns(7), dauky + psno - psco)

                        GridView1.UpdateCurrentRow()
                    Next
                    cn2.Close()
                    ' The period label is set only after the daily load has completed.
                    chuoigiaidoan = "Từ ngày " & dTungay.Text & " đến ngày " & dDenngay.Text
                    ' The splash form is closed here and then shown again after End Select, and
                    ' the code that restores focus closes it once more.
                    frmFlash.Close()
                    Application.DoEvents()
                End If
            Case "Tháng"
                If dTungay.Text = "" Then
                    MsgBox("Chưa chọn tháng thống kê", 0)
                    dTungay.Focus()
                    Exit Sub
                ElseIf cobNam.Text = "" Then
                    MsgBox("Chưa chọn năm thống kê", 0)
                    cobNam.Focus()
                    Exit Sub
                Else
                    ' Sums every tbl_CongNoMua row for the month and year picked in cobThang and
                    ' cobNam, one result row per supplier. Val turns text that is not numeric into
                    ' 0, so such input matches no rows.
                    lsql = "SELECT kh.mancc AS [Mã NCC], kh.tenncc AS [Tên nhà cung cấp], kh.diachi AS [Địa chỉ], " & _
                       "kh.dienthoai AS [Điện thoại], SUM(cn.dauky) AS [Đầu kỳ], SUM(cn.psno) AS [Phát sinh nợ], " & _
                       "SUM(cn.psco) AS [Phát sinh có], SUM(cn.cuoiky) AS [Cuối kỳ] FROM dbo.tbl_CongNoMua AS cn INNER JOIN dbo.tbl_nhacungcap AS kh ON cn.mancc = kh.mancc " & _
                       "WHERE cn.thang = " & Val(cobThang.Text) & " And cn.nam = " & Val(cobNam.Text) & " GROUP BY kh.mancc, kh.tenncc, kh.diachi, " & _
                       "kh.dienthoai ORDER BY [Tên nhà cung cấp] " & kieusort
                    sql = "select dauky from tbl_congnomua where thang= " & Val(Strings.Left(dTungay.Text, 2)) & " And nam = " & Val(Microsoft.VisualBasic.Right(dTungay.Text, 4)) & " and mancc="
                    sqlsdv = ""
                    chuoigiaidoan = "Tháng " + cobThang.Text + "/" + cobNam.Text
                End If
            Case "Quý"
                If Trim(cobQuy.Text) = "" Then
                    MsgBox("Chưa chọn quý thống kê", 0)
                    cobQuy.Focus()
                    Exit Sub
                ElseIf cobNam.Text = "" Then
                    MsgBox("Chưa chọn năm thống kê", 0)
                    cobNam.Focus()
                    Exit Sub
                Else
                    quy = Val(cobQuy.Text)
                    ' Each quarter sums three months of stored values, but the per-row prefix
                    ' reads dauky for the quarter's first month only (1, 4, 7 or 10). As a result,
                    ' "Đầu kỳ" ends up as that month's value rather than a three-month total.
                    Select Case quy
                        Case 1
                            ' Unlike the daily and monthly queries, the quarter and year queries
                            ' sort by CONVERT(int, kh.mancc). These modes therefore need every
                            ' mancc in the result to convert to an integer, or SQL Server raises a
                            ' conversion error.
                            lsql = "SELECT kh.mancc AS [Mã NCC], kh.tenncc AS [Tên nhà cung cấp], kh.diachi AS [Địa chỉ], " & _
                                    "kh.dienthoai AS [Điện thoại], SUM(cn.dauky) AS [Đầu kỳ], SUM(cn.psno) AS [Phát sinh nợ], " & _
                                    "SUM(cn.psco) AS [Phát sinh có], SUM(cn.cuoiky) AS [Cuối kỳ] FROM dbo.tbl_CongNomua AS cn INNER JOIN dbo.tbl_nhacungcap AS kh ON cn.mancc = kh.mancc " & _
                                    "WHERE cn.thang >=1 and cn.thang<=3 And cn.nam = " & Val(cobNam.Text) & " GROUP BY kh.mancc, kh.tenncc, kh.diachi, " & _
                                    "kh.dienthoai order by CONVERT(int, kh.mancc) " + kieusort
                            sql = "select dauky from tbl_congnomua where thang= 1 And nam = " & Val(cobNam.Text) & " and mancc="
                            sqlsdv = ""
                            chuoigiaidoan = "Quí 1 năm " + cobNam.Text
                        Case 2
                            lsql = "SELECT kh.mancc AS [Mã NCC], kh.tenncc AS [Tên nhà cung cấp], kh.diachi AS [Địa chỉ], " & _
                                   "kh.dienthoai AS [Điện thoại], SUM(cn.dauky) AS [Đầu kỳ], SUM(cn.psno) AS [Phát sinh nợ], " & _
                                   "SUM(cn.psco) AS [Phát sinh có], SUM(cn.cuoiky) AS [Cuối kỳ] FROM dbo.tbl_CongNomua AS cn INNER JOIN dbo.tbl_nhacungcap AS kh ON cn.mancc = kh.mancc " & _
                                   "WHERE cn.thang >=4 and cn.thang<=6 And cn.nam = " & Val(cobNam.Text) & " GROUP BY kh.mancc, kh.tenncc, kh.diachi, " & _
                                   "kh.dienthoai order by CONVERT(int, kh.mancc) " + kieusort
                            sql = "select dauky from tbl_congnomua where thang= 4" & " And nam = " & Val(cobNam.Text) & " and mancc="
                            sqlsdv = ""
                            chuoigiaidoan = "Quí 2 năm " + cobNam.Text
                        Case 3
                            lsql = "SELECT kh.mancc AS [Mã NCC], kh.tenncc AS [Tên nhà cung cấp], kh.diachi AS [Địa chỉ], " & _
                                    "kh.dienthoai AS [Điện thoại], SUM(cn.dauky) AS [Đầu kỳ], SUM(cn.psno) AS [Phát sinh nợ], " & _
                                    "SUM(cn.psco) AS [Phát sinh có], SUM(cn.cuoiky) AS [Cuối kỳ] FROM dbo.tbl_CongNomua AS cn INNER JOIN dbo.tbl_nhacungcap AS kh ON cn.mancc = kh.mancc " & _
                                    "WHERE cn.thang >=7 and cn.thang<=9 And cn.nam = " & Val(cobNam.Text) & " GROUP BY kh.mancc, kh.tenncc, kh.diachi, " & _
                                    "kh.dienthoai order by CONVERT(int, kh.mancc) " + kieusort
                            sql = "select dauky from tbl_congnomua where thang= 7" & " And nam = " & Val(cobNam.Text) & " and mancc="
                            sqlsdv = ""
                            chuoigiaidoan = "Quí 3 năm " + cobNam.Text
                        Case 4
                            lsql = "SELECT kh.mancc AS [Mã NCC], kh.tenncc AS [Tên nhà cung cấp], kh.diachi AS [Địa chỉ], " & _
                                    "kh.dienthoai AS [Điện thoại], SUM(cn.dauky) AS [Đầu kỳ], SUM(cn.psno) AS [Phát sinh nợ], " & _
                                    "SUM(cn.psco) AS [Phát sinh có], SUM(cn.cuoiky) AS [Cuối kỳ] FROM dbo.tbl_CongNomua AS cn INNER JOIN dbo.tbl_nhacungcap AS kh ON cn.mancc = kh.mancc " & _
                                    "WHERE cn.thang >=10 and cn.thang<=12 And cn.nam = " & Val(cobNam.Text) & " GROUP BY kh.mancc, kh.tenncc, kh.diachi, " & _
                                    "kh.dienthoai order by CONVERT(int, kh.mancc) " + kieusort
                            sql = "select dauky from tbl_congnomua where thang= 10" & " And nam = " & Val(cobNam.Text) & " and mancc="
                            sqlsdv = ""
                            chuoigiaidoan = "Quí 4 năm " + cobNam.Text
                    End Select
                End If
            Case "Năm"
                If cobNam.Text = "" Then
                    MsgBox("Chưa chọn năm thống kê", 0)
                    cobNam.Focus()
                    Exit Sub
                Else
                    lsql = "SELECT kh.mancc AS [Mã NCC], kh.tenncc AS [Tên nhà cung cấp], kh.diachi AS [Địa chỉ], " & _
                       "kh.dienthoai AS [Điện thoại], SUM(cn.dauky) AS [Đầu kỳ], SUM(cn.psno) AS [Phát sinh nợ], " & _
                       "SUM(cn.psco) AS [Phát sinh có], SUM(cn.cuoiky) AS [Cuối kỳ] FROM dbo.tbl_CongNomua AS cn INNER JOIN dbo.tbl_nhacungcap AS kh ON cn.mancc = kh.mancc " & _
                       "WHERE cn.nam = " & Val(cobNam.Text) & " GROUP BY kh.mancc, kh.tenncc, kh.diachi, " & _
                       "kh.dienthoai order by CONVERT(int, kh.mancc) " + kieusort
                    ' With the suffix in sqlsdv, the year query returns the dauky of the earliest
                    ' month that has a row. If rows exist for months 3 and 1, month 1's dauky is
                    ' used.
                    sql = "select top 1 dauky from tbl_congnomua where nam = " & Val(cobNam.Text) & " and mancc="
                    sqlsdv = " group by dauky,thang,nam order by thang"
                    chuoigiaidoan = "Năm " + cobNam.Text
                End If
        End Select
        ' Shown for every mode. In the daily mode the splash form was just closed, so it reappears
        ' briefly until the focus code below closes it.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        '
        If cobLoai.Text <> "Ngày" Then
            ' The non-daily modes store the adapter, table and view in the form-level dt_ fields
            ' rather than in locals, so they stay available to the rest of the form.
            dt_adapter = New SqlDataAdapter(lsql, connectstring)
            dt_table = New DataTable("tbl_congnoban")
            dt_adapter.Fill(dt_table)
            dt_view = New DataView(dt_table)
            gv1.DataSource = dt_view
            For count = 0 To 7
                GridView1.Columns(count).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
            Next
            GridView1.Columns(4).DisplayFormat.FormatString = "n0"
            GridView1.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            GridView1.Columns(5).DisplayFormat.FormatString = "n0"
            GridView1.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            GridView1.Columns(6).DisplayFormat.FormatString = "n0"
            GridView1.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            GridView1.Columns(7).DisplayFormat.FormatString = "n0"
            GridView1.Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            GridView1.Columns(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"
            GridView1.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
            GridView1.Columns(6).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns(6).SummaryItem.DisplayFormat = "{0:n0}"
            GridView1.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"
        End If
        ' Only the quarter and year modes reach this pass. The monthly mode keeps the summed "Đầu
        ' kỳ" and "Cuối kỳ" exactly as stored.
        If cobLoai.Text <> "Ngày" And cobLoai.Text <> "Tháng" Then
            '
            cn2 = cn.GetConnect
            cn2.Open()
            For dem = 0 To GridView1.RowCount - 1
                ' Builds the full command for each row, for example the year prefix + "@mancc" + "
                ' group by dauky,thang,nam order by thang".
                lsql = sql & "@mancc" & sqlsdv
                cmd = New SqlCommand(lsql, cn2)
                cmd.Parameters.AddWithValue("@mancc", GridView1.GetRowCellValue(dem, "Mã NCC"))
                reader = cmd.ExecuteReader
                ' A supplier with no stored row for the chosen month gets 0 in "Đầu kỳ".
                If reader.Read = True Then
                    GridView1.SetRowCellValue(dem, GridView1.Columns(4), reader.GetValue(0))
                Else
                    GridView1.SetRowCellValue(dem, GridView1.Columns(4), 0)
                End If
                reader.Close()
                cmd.Dispose()
                ' Recomputes "Cuối kỳ" from the value just written and the summed movements. For
                ' example, a first-month dauky of 1000, psno of 600 and psco of 250 give 1350.
                GridView1.SetRowCellValue(dem, GridView1.Columns(7), GridView1.GetRowCellValue(dem, "Đầu kỳ") + GridView1.GetRowCellValue(dem, "Phát sinh nợ") - GridView1.GetRowCellValue(dem, "Phát sinh có"))
                GridView1.UpdateCurrentRow()

            Next
            cn2.Close()
        End If
        ' indext carries the previously focused row across reloads. It is reused when it still
        ' falls inside the new row count and reset to 0 otherwise, so the copied fields always
        ' come from an existing row.
        If GridView1.RowCount > 0 Then
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            ' The row handle doubles as the row index for GetRowCellValue, so these reads take the
            ' same row that was just focused.
            txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
            txtTenNCC.Text = GridView1.GetRowCellValue(indext, "Tên nhà cung cấp")
            diachi = GridView1.GetRowCellValue(indext, "Địa chỉ")
            dienthoai = GridView1.GetRowCellValue(indext, "Điện thoại")
            ' This overwrites the form field dauky with the focused row's value, so any value left
            ' by the daily loop does not survive past this point.
            dauky = GridView1.GetRowCellValue(indext, "Đầu kỳ")
            cuoiky = GridView1.GetRowCellValue(indext, "Cuối kỳ")
            LoadChiTietCN(GridView1.GetRowCellValue(indext, "Mã NCC"))
            LoadCTTP(GridView1.GetRowCellValue(indext, "Mã NCC"))
            frmFlash.Close()
            Application.DoEvents()
        Else
            frmFlash.Close()
            Application.DoEvents()
            MsgBox("Không có số liệu", 0)
            ' When no rows are returned, LoadChiTietCN is called with an empty code and LoadCTTP
            ' is not called.
            LoadChiTietCN("")
        End If
        ' Widths and editors are applied after every load, including an empty one, and by index.
        ' Column 0 keeps its own width.
        GridView1.Columns(1).Width = 250
        GridView1.Columns(2).Width = 250
        GridView1.Columns(3).Width = 100
        GridView1.Columns(4).Width = 100
        GridView1.Columns(5).Width = 100
        GridView1.Columns(6).Width = 100
        GridView1.Columns(7).Width = 100
        ' RepositoryItemMemoEdit1 is assigned as the editor for columns 1 and 2, the name and
        ' address columns.
        GridView1.Columns(1).ColumnEdit = Me.RepositoryItemMemoEdit1
        GridView1.Columns(2).ColumnEdit = Me.RepositoryItemMemoEdit1
    End Sub
End Class
