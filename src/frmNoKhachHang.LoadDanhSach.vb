' Fills the customer grid for one of four period modes chosen in cobLoai: a day range, a month, a
' quarter or a year. It then copies the focused row into text boxes and form fields and passes its
' customer code to LoadChiTietCN and LoadCTTP. The day-range mode lists customers first, then
' fills four money columns per customer by running per-customer SUM queries on one open
' connection. The other modes read summed tbl_CongNoBan rows through a data adapter. Quarter and
' year modes then replace [Đầu kỳ] with a per-customer lookup and recompute [Cuối kỳ]. Every mode
' relies on the SELECT aliases keeping the same order, because later code reaches grid columns 0
' to 7 by position.
Imports System.Data.SqlClient

Partial Public Class frmNoKhachHang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and reads the filter controls directly. Results go to gv1/GridView1 and
    ''' to indext, dauky, cuoiky, diachi, dienthoai and chuoigiaidoan, none of which are declared in
    ''' this method.
    ''' </summary>
    Private Sub LoadDanhSach()
        ' m_clsdulieu supplies the SqlConnection for the per-row lookup loops, while the grid
        ' queries build their adapters from connectstring.
        Dim m_clsdulieu As New ClsDuLieu
        Dim i As Integer
        Dim sort_order As String

        Dim sql As String
        Dim p_dauky As String
        Dim tudn As String
        Dim f_ngay, t_ngay As String
        ' x, y, psno and psco hold per-customer amounts in the day-range loop and are reassigned
        ' for every row before use. bien holds the quarter number.
        Dim x, y, psno, psco As Double, bien As Integer
        Dim dt_table As New DataTable
        Dim dt_view As New DataView
        Dim dt_adapter As New SqlDataAdapter

        sql = ""
        p_dauky = ""
        tudn = ""

        ' Builds the start date as zero-padded month/day/year text: month 3 and day 5 give
        ' "03/05/" plus the four-digit year. This matches the layout of SQL Server CONVERT style
        ' 101, so the string comparisons below line up character by character.
        t_ngay = IIf(dTungay.DateTime.Month < 10, "0" & dTungay.DateTime.Month, dTungay.DateTime.Month) & "/" & IIf(dTungay.DateTime.Day < 10, "0" & dTungay.DateTime.Day, dTungay.DateTime.Day) & "/" & dTungay.DateTime.Year

        ' f_ngay holds the end of the range, read from dDenngay and formatted the same way.
        f_ngay = IIf(dDenngay.DateTime.Month < 10, "0" & dDenngay.DateTime.Month, dDenngay.DateTime.Month) & "/" & IIf(dDenngay.DateTime.Day < 10, "0" & dDenngay.DateTime.Day, dDenngay.DateTime.Day) & "/" & dDenngay.DateTime.Year

        ' ts_kieusort sets the direction appended after each ORDER BY. Any other value leaves it
        ' empty, so SQL Server sorts ascending.
        Select Case ts_kieusort
            Case "Tăng dần"
                sort_order = "ASC"
            Case "Giảm dần"
                sort_order = "DESC"
            Case Else
                sort_order = ""
        End Select

        ' Only the day-range branch loads the grid itself. Each other branch validates its own
        ' controls and then only prepares sql, p_dauky, tudn and chuoigiaidoan for the shared
        ' loading code after End Select.
        Select Case cobLoai.Text
            Case "Ngày"
                ' Either empty date ends the whole method. Focus goes to the start date when it is
                ' the empty one, otherwise to the end date.
                If dTungay.Text = "" Or dDenngay.Text = "" Then
                    MsgBox("Chưa chọn ngày hợp lệ để thống kê")
                    If dTungay.Text = "" Then dTungay.Focus() Else dDenngay.Focus()
                    Exit Sub
                End If

                ' A reversed range shows a message and skips loading but does not exit. Control
                ' still reaches the caption, the flash close and the shared tail below, which then
                ' works on whatever rows the grid already holds.
                If dTungay.EditValue > dDenngay.EditValue Then
                    MsgBox("Ngày bắt đầu và ngày kết thúc không hợp lệ")
                    dDenngay.Focus()
                Else
                    ' The flash form is shown, and DoEvents lets it paint before the blocking
                    ' queries start.
                    nhanflash = "Đang đọc số liệu..."
                    frmFlash.Show()
                    Application.DoEvents()

                    ' Lists each customer with at least one tbl_ctcnban entry dated in the range,
                    ' and GROUP BY collapses repeated entries to one row per customer. The four
                    ' money columns start as FLOAT zeros so the loop can write Double values into
                    ' them. The range runs from midnight of the first day to 23:59:59 of the last.
                    sql = "SELECT kh.makh AS [Mã KH], kh.tenkh AS [Tên khách hàng], kh.diachi AS [Địa chỉ], kh.dienthoai AS [Điện thoại], " & _
                           "CAST(0 AS FLOAT) AS [Đầu kỳ], CAST(0 AS FLOAT) AS [Phát sinh nợ], CAST(0 AS FLOAT) AS [Phát sinh có], CAST(0 AS FLOAT) AS [Cuối kỳ] FROM dbo.tbl_congnoban AS cn INNER JOIN dbo.tbl_khachhang AS kh ON cn.makh = kh.makh INNER JOIN dbo.tbl_ctcnban AS ct ON cn.stt = ct.stt " & _
                           "WHERE (ct.ngayps BETWEEN N'" & t_ngay & " 00:00:00 AM' AND N'" & f_ngay & " 23:59:59 PM') " & _
                           "GROUP BY kh.makh, kh.tenkh, kh.diachi, kh.dienthoai ORDER BY [Tên khách hàng] " & sort_order

                    ' Fill opens and closes the adapter's own connection, so no explicit Open is
                    ' needed here.
                    dt_adapter = New SqlDataAdapter(sql, connectstring)
                    dt_table = New DataTable("tbl_congnoban")
                    dt_adapter.Fill(dt_table)
                    dt_view = New DataView(dt_table)

                    gv1.DataSource = dt_view

                    ' Columns 0 to 7 follow the alias order of the SELECT, so these index-based
                    ' settings depend on that order.
                    For i = 0 To 7
                        GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
                    Next

                    ' The format string n0 shows whole numbers with group separators and no
                    ' decimals on the four money columns.
                    GridView1.Columns(4).DisplayFormat.FormatString = "n0"
                    GridView1.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
                    GridView1.Columns(5).DisplayFormat.FormatString = "n0"
                    GridView1.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
                    GridView1.Columns(6).DisplayFormat.FormatString = "n0"
                    GridView1.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
                    GridView1.Columns(7).DisplayFormat.FormatString = "n0"
                    GridView1.Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

                    ' Footer totals sum each money column with the same n0 formatting.
                    GridView1.Columns(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    GridView1.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"
                    GridView1.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    GridView1.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
                    GridView1.Columns(6).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    GridView1.Columns(6).SummaryItem.DisplayFormat = "{0:n0}"
                    GridView1.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    GridView1.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"

                    ' One connection serves every per-customer query in the loop. Each reader is
                    ' closed before the next ExecuteReader, because a SqlConnection without MARS
                    ' allows only one open reader at a time.
                    Using Conn As SqlConnection = m_clsdulieu.GetConnect
                    Conn.Open()

                    ' For each listed customer, six queries gather the pieces of the start-day
                    ' balance and the in-range totals, and then the four money cells are written.
                    For i = 0 To GridView1.RowCount - 1
                        ' Appending "" turns the cell value into a String for the @makh parameter.
                        Dim ma_kh As String = GridView1.GetRowCellValue(i, "Mã KH") & ""

                        '--- đầu kỳ của tháng trước
                        sql = "SELECT dauky FROM dbo.tbl_congnoban AS cn WHERE (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & dTungay.DateTime.Date.Year & ")" & _
                                " AND (makh = @makh)"

                        ' Reads dauky from tbl_congnoban for the start date's month and year. Only
                        ' the customer code is a parameter, and month and year are concatenated
                        ' into the SQL text.
                        Dim Comm_box As New SqlCommand(sql, Conn)
                        Comm_box.Parameters.AddWithValue("@makh", ma_kh)
                        Dim Reader_box As SqlDataReader = Comm_box.ExecuteReader()
                        ' With no matching row the balance piece starts at 0. dauky is not
                        ' declared in this method, so the value is visible to other code of the
                        ' form.
                        If Reader_box.Read() Then
                            dauky = Reader_box.GetValue(0)
                        Else
                            dauky = 0
                        End If
                        Reader_box.Close()
                        Comm_box.Dispose()

                        '--- pstang trước ngày bắt đầu
                        sql = "SELECT SUM(tiencovat) AS Expr1 FROM dbo.tbl_phieuxuat WHERE (CONVERT(VARCHAR(10), ngaylap, 101) < N'" & t_ngay & "') AND (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & dTungay.DateTime.Date.Year & _
                            ") AND (makh = @makh) AND (httt = N'Công nợ')"

                        ' y sums tiencovat of tbl_phieuxuat rows with httt = N'Công nợ' dated
                        ' before the start day. The thang and nam filters keep it to the start
                        ' month, so the style-101 string compare only has to order the day digits,
                        ' as in "03/05/..." < "03/12/...".
                        Comm_box = New SqlCommand(sql, Conn)
                        Comm_box.Parameters.AddWithValue("@makh", ma_kh)
                        Reader_box = Comm_box.ExecuteReader()
                        If Reader_box.Read() Then
                            If Not Reader_box.IsDBNull(0) Then y = Reader_box.GetValue(0) Else y = 0
                        Else
                            y = 0
                        End If
                        Reader_box.Close()
                        Comm_box.Dispose()

                        ' When ts_sdhddt = 1, invoice totals come from tbl_hoadondientu by ngayph;
                        ' any other value reads tbl_hoadonxuat by ngayhd. Both use the same
                        ' filters as the previous query.
                        If ts_sdhddt = 1 Then
                            sql = "SELECT SUM(tiencov) AS Expr1 FROM dbo.tbl_hoadondientu WHERE (CONVERT(VARCHAR(10), ngayph, 101) < N'" & t_ngay & "') AND (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & dTungay.DateTime.Date.Year & _
                                ") AND (makh = @makh) AND (httt = N'Công nợ')"
                        Else
                            sql = "SELECT SUM(tiencov) AS Expr1 FROM dbo.tbl_hoadonxuat WHERE (CONVERT(VARCHAR(10), ngayhd, 101) < N'" & t_ngay & "') AND (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & dTungay.DateTime.Date.Year & _
                                ") AND (makh = @makh) AND (httt = N'Công nợ')"
                        End If

                        Comm_box = New SqlCommand(sql, Conn)
                        Comm_box.Parameters.AddWithValue("@makh", ma_kh)
                        Reader_box = Comm_box.ExecuteReader()
                        If Reader_box.Read() Then
                            ' Adds to y rather than assigning it, so y counts both the
                            ' tbl_phieuxuat and the invoice amounts. A NULL sum adds nothing.
                            If Not Reader_box.IsDBNull(0) Then y = y + Reader_box.GetValue(0)
                        End If
                        Reader_box.Close()
                        Comm_box.Dispose()

                        sql = "SELECT SUM(sotien) AS Expr1 FROM dbo.tbl_phieuthu WHERE (makh = @makh) AND (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & _
                            dTungay.DateTime.Date.Year & ") AND (CONVERT(VARCHAR(10), ngaylap, 101) < N'" & t_ngay & "') and truno=1"
                        ' x sums tbl_phieuthu.sotien rows flagged truno=1 in the start month
                        ' before the start day, and is later subtracted from the balance.
                        Comm_box = New SqlCommand(sql, Conn)
                        Comm_box.Parameters.AddWithValue("@makh", ma_kh)
                        Reader_box = Comm_box.ExecuteReader()
                        If Reader_box.Read() Then
                            If Not Reader_box.IsDBNull(0) Then x = Reader_box.GetValue(0) Else x = 0
                        Else
                            x = 0
                        End If
                        Reader_box.Close()
                        Comm_box.Dispose()

                        '--- pstang trong khoảng ngày thống kê
                        sql = "SELECT SUM(tiencovat) AS Expr1 FROM dbo.tbl_phieuxuat WHERE (ngaylap BETWEEN N'" & t_ngay & " 00:00:00 AM' AND N'" & f_ngay & " 23:59:59 PM') AND (makh = " & _
                        "@makh)  AND (httt = N'Công nợ')"
                        ' psno starts as the tbl_phieuxuat total across the whole date range.
                        ' There is no month or year filter, so a range may cross months.
                        Comm_box = New SqlCommand(sql, Conn)
                        Comm_box.Parameters.AddWithValue("@makh", ma_kh)
                        Reader_box = Comm_box.ExecuteReader()
                        If Reader_box.Read() Then
                            If Not Reader_box.IsDBNull(0) Then psno = Reader_box.GetValue(0) Else psno = 0
                        Else
                            psno = 0
                        End If
                        Reader_box.Close()
                        Comm_box.Dispose()

                        If ts_sdhddt = 1 Then
                            sql = "SELECT SUM(tiencov) AS Expr1 FROM dbo.tbl_hoadondientu WHERE (ngayph BETWEEN N'" & t_ngay & " 00:00:00 AM' AND N'" & f_ngay & " 23:59:59 PM') AND (makh = " & _
                        "@makh)  AND (httt = N'Công nợ')"
                        Else
                            sql = "SELECT SUM(tiencov) AS Expr1 FROM dbo.tbl_hoadonxuat WHERE (ngayhd BETWEEN N'" & t_ngay & " 00:00:00 AM' AND N'" & f_ngay & " 23:59:59 PM') AND (makh = " & _
                        "@makh)  AND (httt = N'Công nợ')"
                        End If
                        ' The matching invoice total for the range is added to psno, with the
                        ' table again chosen by ts_sdhddt.
                        Comm_box = New SqlCommand(sql, Conn)
                        Comm_box.Parameters.AddWithValue("@makh", ma_kh)
                        Reader_box = Comm_box.ExecuteReader()
                        If Reader_box.Read() Then
                            If Not Reader_box.IsDBNull(0) Then psno = psno + Reader_box.GetValue(0)
                        End If
                        Reader_box.Close()
                        Comm_box.Dispose()

                        sql = "SELECT SUM(sotien) AS Expr1 FROM dbo.tbl_phieuthu " & _
                        "WHERE (makh = @makh) AND (ngaylap BETWEEN N'" & t_ngay & " 00:00:00 AM' AND N'" & f_ngay & " 23:59:59 PM') and truno=1"
                        ' psco is the tbl_phieuthu total with truno=1 dated within the range.
                        Comm_box = New SqlCommand(sql, Conn)
                        Comm_box.Parameters.AddWithValue("@makh", ma_kh)
                        Reader_box = Comm_box.ExecuteReader()
                        If Reader_box.Read() Then
                            If Not Reader_box.IsDBNull(0) Then psco = Reader_box.GetValue(0) Else psco = 0
                        Else
                            psco = 0
                        End If
                        Reader_box.Close()
                        Comm_box.Dispose()

                        ' Worked example: dauky 1,000,000 from tbl_congnoban, y 300,000 and x
                        ' 200,000 give 1,100,000 as the [Đầu kỳ] value at the start day.
                        dauky = dauky + y - x 'Tính đầu kỳ của thời điểm truy vấn
                        GridView1.SetRowCellValue(i, GridView1.Columns(4), dauky)

                        GridView1.SetRowCellValue(i, GridView1.Columns(5), psno)
                        GridView1.SetRowCellValue(i, GridView1.Columns(6), psco)

                        ' The closing cell is the start-day value plus psno minus psco. With psno
                        ' 500,000 and psco 400,000, the example above ends at 1,200,000.
                        GridView1.SetRowCellValue(i, GridView1.Columns(7), dauky + psno - psco)

                        ' Commits the focused row's pending edits to the underlying DataView.
                        GridView1.UpdateCurrentRow()
                    Next
                    End Using
                End If
                ' chuoigiaidoan gets a period caption in every mode; here it is built from the two
                ' date texts.
                chuoigiaidoan = "Từ ngày " & dTungay.Text & " đến ngày " & dDenngay.Text


                ' The flash form closes here for the day-range mode, and the shared code after End
                ' Select shows it again.
                frmFlash.Close()
                Application.DoEvents()

            Case "Tháng"
                ' Month and year are both required, and Val turns the combo texts into the numbers
                ' used in the WHERE clause.
                If cobThang.Text = "" Then
                    MsgBox("Chưa chọn tháng thống kê")
                    cobThang.Focus()
                    Exit Sub
                End If
                If cobNam.Text = "" Then
                    MsgBox("Chưa chọn năm thống kê")
                    cobNam.Focus()
                    Exit Sub
                End If

                ' Reads stored per-customer totals for the chosen month. SUM with GROUP BY gives
                ' one row per customer even when several tbl_CongNoBan rows exist for it.
                sql = "SELECT kh.makh AS [Mã KH], kh.tenkh AS [Tên khách hàng], kh.diachi AS [Địa chỉ], kh.dienthoai AS [Điện thoại], " & _
                      "SUM(cn.dauky) AS [Đầu kỳ], SUM(cn.psno) AS [Phát sinh nợ], SUM(cn.psco) AS [Phát sinh có], SUM(cn.cuoiky) AS [Cuối kỳ] " & _
                      "FROM dbo.tbl_CongNoBan AS cn INNER JOIN " & _
                      "dbo.tbl_KhachHang AS kh ON cn.makh = kh.makh " & _
                      "WHERE cn.thang = " & Val(cobThang.Text) & " And cn.nam = " & Val(cobNam.Text) & _
                      " GROUP BY kh.makh, kh.tenkh, kh.diachi, kh.dienthoai ORDER BY [Tên khách hàng] " & sort_order

                ' p_dauky is built from the first two and last four characters of the start-date
                ' text. The [Đầu kỳ] lookup after End Select skips the month mode, so the summed
                ' columns from this query are shown as they are.
                p_dauky = "select dauky from tbl_congnoban where thang= " & Val(Microsoft.VisualBasic.Left(dTungay.Text, 2)) & " And nam = " & Val(Microsoft.VisualBasic.Right(dTungay.Text, 4)) & " and makh="

                tudn = ""
                chuoigiaidoan = "Tháng " & cobThang.Text & "/" & cobNam.Text
            Case "Quý"
                If Trim(cobQuy.Text) = "" Then
                    MsgBox("Chưa chọn quý thống kê")
                    cobQuy.Focus()
                    Exit Sub
                End If
                If cobNam.Text = "" Then
                    MsgBox("Chưa chọn năm thống kê")
                    cobNam.Focus()
                    Exit Sub
                End If
                ' Val of the quarter text picks one of four branches. Any other number matches
                ' none, leaving sql, p_dauky and tudn empty and chuoigiaidoan unchanged.
                bien = Val(cobQuy.Text)
                Select Case bien
                    Case 1
                        ' Sums months 1 to 3 of tbl_CongNoBan per customer. Unlike the month mode,
                        ' rows are ordered by makh cast to int, which requires every customer code
                        ' in the result to be numeric text.
                        sql = "SELECT kh.makh AS [Mã KH], kh.tenkh AS [Tên khách hàng], kh.diachi AS [Địa chỉ], kh.dienthoai AS [Điện thoại], SUM(cn.dauky) AS [Đầu kỳ], SUM(cn.psno) AS [Phát sinh nợ], SUM(cn.psco) AS [Phát sinh có], SUM(cn.cuoiky) AS [Cuối kỳ] " & _
                            "FROM dbo.tbl_CongNoBan AS cn INNER JOIN dbo.tbl_KhachHang AS kh ON cn.makh = kh.makh " & _
                            "WHERE cn.thang >=1 and cn.thang<=3 And cn.nam = " & Val(cobNam.Text) & _
                             " GROUP BY kh.makh, kh.tenkh, kh.diachi, kh.dienthoai order by CONVERT(int, kh.makh) " & sort_order

                        ' The quarter's opening lookup reads dauky from its first month, here
                        ' month 1. Quarters 2, 3 and 4 use months 4, 7 and 10.
                        p_dauky = "select dauky from tbl_congnoban where thang= 1 And nam = " & Val(cobNam.Text) & " and makh="
                        tudn = ""
                        chuoigiaidoan = "Quí 1 năm " & cobNam.Text
                    Case 2
                        sql = "SELECT kh.makh AS [Mã KH], kh.tenkh AS [Tên khách hàng], kh.diachi AS [Địa chỉ], kh.dienthoai AS [Điện thoại], SUM(cn.dauky) AS [Đầu kỳ], SUM(cn.psno) AS [Phát sinh nợ], SUM(cn.psco) AS [Phát sinh có], SUM(cn.cuoiky) AS [Cuối kỳ] " & _
                            "FROM dbo.tbl_CongNoBan AS cn INNER JOIN dbo.tbl_KhachHang AS kh ON cn.makh = kh.makh " & _
                            "WHERE cn.thang >=4 and cn.thang<=6 And cn.nam = " & Val(cobNam.Text) & _
                            " GROUP BY kh.makh, kh.tenkh, kh.diachi, kh.dienthoai order by CONVERT(int, kh.makh) " & sort_order

                        p_dauky = "select dauky from tbl_congnoban where thang= 4 And nam = " & Val(cobNam.Text) & " and makh="
                        tudn = ""
                        chuoigiaidoan = "Quí 2 năm " & cobNam.Text
                    Case 3
                        sql = "SELECT kh.makh AS [Mã KH], kh.tenkh AS [Tên khách hàng], kh.diachi AS [Địa chỉ], kh.dienthoai AS [Điện thoại], SUM(cn.dauky) AS [Đầu kỳ], SUM(cn.psno) AS [Phát sinh nợ], SUM(cn.psco) AS [Phát sinh có], SUM(cn.cuoiky) AS [Cuối kỳ] " & _
                            "FROM dbo.tbl_CongNoBan AS cn INNER JOIN dbo.tbl_KhachHang AS kh ON cn.makh = kh.makh " & _
                            "WHERE cn.thang >=7 and cn.thang<=9 And cn.nam = " & Val(cobNam.Text) & _
                             " GROUP BY kh.makh, kh.tenkh, kh.diachi, kh.dienthoai order by CONVERT(int, kh.makh) " & sort_order

                        p_dauky = "select dauky from tbl_congnoban where thang= 7 And nam = " & Val(cobNam.Text) & " and makh="
                        tudn = ""
                        chuoigiaidoan = "Quí 3 năm " & cobNam.Text
                    Case 4
                        sql = "SELECT kh.makh AS [Mã KH], kh.tenkh AS [Tên khách hàng], kh.diachi AS [Địa chỉ], kh.dienthoai AS [Điện thoại], SUM(cn.dauky) AS [Đầu kỳ], SUM(cn.psno) AS [Phát sinh nợ], SUM(cn.psco) AS [Phát sinh có], SUM(cn.cuoiky) AS [Cuối kỳ] " & _
                            "FROM dbo.tbl_CongNoBan AS cn INNER JOIN dbo.tbl_KhachHang AS kh ON cn.makh = kh.makh " & _
                            "WHERE cn.thang >=10 and cn.thang<=12 And cn.nam = " & Val(cobNam.Text) & _
                             " GROUP BY kh.makh, kh.tenkh, kh.diachi, kh.dienthoai order by CONVERT(int, kh.makh) " & sort_order

                        p_dauky = "select dauky from tbl_congnoban where thang= 10 And nam = " & Val(cobNam.Text) & " and makh="
                        tudn = ""
                        chuoigiaidoan = "Quí 4 năm " & cobNam.Text
                End Select
            Case "Năm"
                If cobNam.Text = "" Then
                    MsgBox("Chưa chọn năm thống kê")
                    cobNam.Focus()
                    Exit Sub
                End If
                ' The year mode sums every month row stored for the chosen year, per customer.
                sql = "SELECT kh.makh AS [Mã KH], kh.tenkh AS [Tên khách hàng], kh.diachi AS [Địa chỉ], kh.dienthoai AS [Điện thoại], SUM(cn.dauky) AS [Đầu kỳ], SUM(cn.psno) AS [Phát sinh nợ], SUM(cn.psco) AS [Phát sinh có], SUM(cn.cuoiky) AS [Cuối kỳ] " & _
                    "FROM dbo.tbl_CongNoBan AS cn INNER JOIN dbo.tbl_KhachHang AS kh ON cn.makh = kh.makh " & _
                    "WHERE cn.nam = " & Val(cobNam.Text) & _
                    " GROUP BY kh.makh, kh.tenkh, kh.diachi, kh.dienthoai order by CONVERT(int, kh.makh) " & sort_order

                ' With tudn appended, the lookup reads "select top 1 dauky ... and makh=@makh
                ' group by dauky,thang,nam order by thang". It therefore returns dauky of the
                ' earliest month stored for that year.
                p_dauky = "select top 1 dauky from tbl_congnoban where nam = " & Val(cobNam.Text) & " and makh="
                tudn = " group by dauky,thang,nam order by thang"
                chuoigiaidoan = "Năm " & cobNam.Text
        End Select


        ' Shared tail for every mode: the flash form is shown and painted again before loading.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        ' The day-range mode already bound and formatted its grid, so only the other modes run sql
        ' here.
        If cobLoai.Text <> "Ngày" Then
            dt_adapter = New SqlDataAdapter(sql, connectstring)

            dt_table = New DataTable("tbl_congnoban")
            dt_adapter.Fill(dt_table)
            dt_view = New DataView(dt_table)

            gv1.DataSource = dt_view

            For i = 0 To 7
                GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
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

        ' Quarter and year modes replace the summed [Đầu kỳ] with the first-period dauky from
        ' p_dauky and then recompute [Cuối kỳ]. The month mode keeps the query's values.
        If cobLoai.Text <> "Ngày" And cobLoai.Text <> "Tháng" Then
            '-------Tinh dau ky--------------------------------------------------------------------
            Using Conn_dk As SqlConnection = m_clsdulieu.GetConnect
            Conn_dk.Open()

            For i = 0 To GridView1.RowCount - 1
                ' The lookup text ends with the @makh placeholder, followed by tudn's grouping and
                ' ordering in year mode.
                sql = p_dauky & "@makh" & tudn
                Dim Comm_dk As New SqlCommand(sql, Conn_dk)
                Comm_dk.Parameters.AddWithValue("@makh", GridView1.GetRowCellValue(i, "Mã KH") & "")
                Dim Reader_dk As SqlDataReader = Comm_dk.ExecuteReader()
                ' Only the first reader row is used, and a customer with no matching row gets 0.
                If Reader_dk.Read() Then
                    GridView1.SetRowCellValue(i, GridView1.Columns(4), Reader_dk.GetValue(0))
                Else
                    GridView1.SetRowCellValue(i, GridView1.Columns(4), 0)
                End If
                Reader_dk.Close()
                Comm_dk.Dispose()
                ' Worked example for quarter 2: dauky 1,000 from month 4, summed psno 600 and
                ' summed psco 250 give a closing 1,350. The cell values come back as Object and
                ' are combined with late-bound + and -.
                GridView1.SetRowCellValue(i, GridView1.Columns(7), GridView1.GetRowCellValue(i, "Đầu kỳ") + GridView1.GetRowCellValue(i, "Phát sinh nợ") - GridView1.GetRowCellValue(i, "Phát sinh có"))

                GridView1.UpdateCurrentRow()
            Next
            End Using
        End If

        '--- dùng cho tóm tắt cuối trang để fiend dauky và cuoiky
        If GridView1.RowCount > 0 Then
            ' indext keeps the focused row between loads. When it falls outside 0 to RowCount-1,
            ' focus and indext reset to the first row.
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If

            ' The focused row's fields go into the text boxes and into diachi, dienthoai, dauky
            ' and cuoiky. In day-range mode, the dauky set here overwrites the value left by the
            ' last loop row.
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
            txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
            diachi = GridView1.GetRowCellValue(indext, "Địa chỉ")
            dienthoai = GridView1.GetRowCellValue(indext, "Điện thoại")

            dauky = GridView1.GetRowCellValue(indext, "Đầu kỳ")
            cuoiky = GridView1.GetRowCellValue(indext, "Cuối kỳ")

            ' Both detail loaders receive the focused row's customer code.
            LoadChiTietCN(GridView1.GetRowCellValue(indext, "Mã KH"))
            LoadCTTP(GridView1.GetRowCellValue(indext, "Mã KH"))

            frmFlash.Close()
            Application.DoEvents()
        Else
            ' With no rows, the flash form closes, a message is shown and LoadChiTietCN receives
            ' an empty code. LoadCTTP is not called on this path.
            frmFlash.Close()
            Application.DoEvents()
            MsgBox("Không có số liệu")
            LoadChiTietCN("")
        End If

        ' Widths are set by column position as laid out in the SELECT: columns 1 and 2 get 250,
        ' columns 3 to 7 get 100, and column 0 keeps its width.
        GridView1.Columns(1).Width = 250
        GridView1.Columns(2).Width = 250

        GridView1.Columns(3).Width = 100
        GridView1.Columns(4).Width = 100
        GridView1.Columns(5).Width = 100
        GridView1.Columns(6).Width = 100
        GridView1.Columns(7).Width = 100

        ' Columns 1 and 2 use RepositoryItemMemoEdit1, a memo editor, so their cells can hold
        ' multi-line text.
        GridView1.Columns(1).ColumnEdit = RepositoryItemMemoEdit1
        GridView1.Columns(2).ColumnEdit = RepositoryItemMemoEdit1

    End Sub

End Class
