' Shows a cash and deposit ledger: a summary grid of monthly rows from tbl_soquytienmat, chosen by
' day range, month, quarter or year, and a detail grid of the receipts and payments behind the
' selected row, with a running balance. The text of cobLoai picks the period mode, and its
' TextChanged handler enables the matching inputs. The cmdXem button, or Enter in the last input,
' calls LoadDanhSach. LoadDanhSach fills GridView1, stores the focused row's values in form
' fields, then calls LoadCTSoQuy, which fills GridView2 from tbl_phieuthu and tbl_phieuchi split
' by the tiengui flag. The two print buttons rebuild the same data for DevExpress reports shown in
' frmIn, and the detail print goes through the tbl_insoquy table.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraReports.UI
Imports DevExpress.DataAccess.Sql
Imports DevExpress.DataAccess.ConnectionParameters
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices

Public Class frmSoQuyTienMat
    ''' <summary>
    ''' LoadDanhSach and LoadCTSoQuy both replace the table, view and adapter on every load. Each
    ''' grid keeps the view it was bound to, so these fields only ever hold whatever was filled
    ''' last.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' t serves as the column index in LoadDanhSach's filter-setup loop.
    ''' </summary>
    Dim t, n As Integer
    ''' <summary>
    ''' Holds the 'Loại tiền' text of the selected summary row. LoadCTSoQuy compares it with 'Tiền
    ''' gửi' to choose tiengui = 1 or 0, and cmdInCT_Click uses it to pick the report title.
    ''' </summary>
    Dim loaitien As String
    ''' <summary>
    ''' Opening and closing balance of the selected summary row. dauky also seeds the running
    ''' balance in LoadCTSoQuy and is printed as the opening figure on the detail report.
    ''' </summary>
    Dim dauky, cuoiky As Double
    ''' <summary>
    ''' STT value of the selected summary row; its grid column is hidden.
    ''' </summary>
    Dim stt As Integer
    Dim moi As Boolean
    Dim sua As Boolean
    Dim moict As Boolean
    Dim suact As Boolean
    ''' <summary>
    ''' Row handle last focused in GridView1. LoadDanhSach reuses it after a reload when it still
    ''' falls inside the new row count, and falls back to row 0 otherwise.
    ''' </summary>
    Dim indext As Integer
    ''' <summary>
    ''' Month and year of the selected summary row, passed to LoadCTSoQuy to pick that month's
    ''' vouchers.
    ''' </summary>
    Dim ts, ns As Integer
    Dim indextct As Integer
    Dim psnos, pscos As Double
    Dim ngaypss As DateTime

    ''' <summary>
    ''' Fills the year list with the current year minus 10 through the current year plus 10, giving
    ''' 21 entries, and selects the current year.
    ''' </summary>
    Private Sub LoadNam()
        dNam.Properties.Items.Clear()
        Dim nam, i_nam, d_nam, i As Integer
        nam = Now.Date.Year
        d_nam = nam - 10
        i_nam = nam + 10
        For i = d_nam To i_nam
            dNam.Properties.Items.Add(i)
        Next
        dNam.Text = CStr(nam)
    End Sub
    ''' <summary>
    ''' Builds the summary query for the current mode, validates that mode's inputs, fills
    ''' GridView1, keeps the focused row's values in the form fields, and finally loads the matching
    ''' detail through LoadCTSoQuy. Any failed check shows a message, focuses the offending input
    ''' and returns before any data is loaded.
    ''' </summary>
    Private Sub LoadDanhSach()
        Dim str_sql, str_dauky As String
        Dim loaithang As Integer
        str_sql = ""
        str_dauky = ""
        Dim dl As New ClsDuLieu
        Dim tungay, denngay, ngay, thang As String
        ' Builds month-first text with a zero-padded day and month, so 5 March becomes
        ' "03/05/yyyy". These strings are spliced as date literals into the 'Ngày' queries.
        If dTungay.DateTime.Day < 10 Then
            ngay = "0" & CStr(dTungay.DateTime.Day)
        Else
            ngay = CStr(dTungay.DateTime.Day)
        End If
        If dTungay.DateTime.Month < 10 Then
            thang = "0" & CStr(dTungay.DateTime.Month)
        Else
            thang = CStr(dTungay.DateTime.Month)
        End If
        tungay = thang & "/" & ngay & "/" & dTungay.DateTime.Year

        If dDenngay.DateTime.Day < 10 Then
            ngay = "0" & CStr(dDenngay.DateTime.Day)
        Else
            ngay = CStr(dDenngay.DateTime.Day)
        End If
        If dDenngay.DateTime.Month < 10 Then
            thang = "0" & CStr(dDenngay.DateTime.Month)
        Else
            thang = CStr(dDenngay.DateTime.Month)
        End If
        denngay = thang & "/" & ngay & "/" & dDenngay.DateTime.Year
        ' Only the four texts loaded by LoadLoaiTK produce a query. Any other text skips every
        ' case and leaves str_sql empty.
        Select Case cobLoai.Text 'loaithang
            Case "Ngày"
                ' In 'Ngày' mode, both dates must be filled in, must lie in the same month and
                ' year, and From must not be after To.
                If dTungay.Text = "" Or dDenngay.Text = "" Then
                    MsgBox("Chưa chọn ngày hợp lệ để thống kê")
                    If dTungay.Text = "" Then
                        dTungay.Focus()
                    Else
                        dDenngay.Focus()
                    End If
                    Exit Sub
                ElseIf dTungay.DateTime.Date.Month <> dDenngay.DateTime.Date.Month Or dTungay.DateTime.Date.Year <> dDenngay.DateTime.Date.Year Then
                    MsgBox("Sổ quỹ chỉ cho phép xem những ngày trong cung một tháng")
                    dDenngay.Focus()
                    Exit Sub
                ElseIf dTungay.EditValue > dDenngay.EditValue Then
                    MsgBox("Ngày bắt đầu và ngày kết thúc không hợp lệ")
                    dDenngay.Focus()
                    Exit Sub
                End If

                ' The splash form stays up while the eight sums below run, and is closed once they
                ' finish.
                nhanflash = "Đang đọc số liệu..."
                frmFlash.Show()
                Application.DoEvents()
                Dim psno, psco, psko, psk, psnot, pscot, dknot, dkno As Double
                Dim reader1 As SqlClient.SqlDataReader
                Dim reader2 As SqlClient.SqlDataReader
                Dim reader3 As SqlClient.SqlDataReader
                Dim reader4 As SqlClient.SqlDataReader
                Dim reader5 As SqlClient.SqlDataReader
                Dim reader6 As SqlClient.SqlDataReader
                Dim reader7 As SqlClient.SqlDataReader
                Dim reader8 As SqlClient.SqlDataReader
                'doc so du dau thang
                str_sql = "SELECT SUM(sotien) AS [Tiền chi] FROM dbo.tbl_phieuchi WHERE (tiengui = 0) AND (ngaylap < '" & tungay & " 00:00:00 AM') and (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & dTungay.DateTime.Date.Year & ")"
                ' The first four sums cover vouchers dated before the From day but booked in the
                ' same thang/nam. They give pscot (cash payments), psco (deposit payments), dknot
                ' (cash receipts) and dkno (deposit receipts), which shift the stored opening
                ' balance up to the From day.
                reader5 = dl.ExeCuteReader(str_sql)
                ' SUM over no matching rows still returns one row holding NULL, so the IsDBNull
                ' branch turns that into 0. The outer Else covers a reader that returns no row at
                ' all.
                If reader5.Read Then
                    If Not reader5.IsDBNull(0) Then
                        pscot = CDbl(reader5.GetValue(0))
                    Else
                        pscot = 0
                    End If
                Else
                    pscot = 0
                End If
                reader5.Close()
                str_sql = "SELECT SUM(sotien) AS [Tiền chi] FROM dbo.tbl_phieuchi WHERE (tiengui = 1) AND (ngaylap < '" & tungay & " 00:00:00 AM') and (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & dTungay.DateTime.Date.Year & ")"
                reader4 = dl.ExeCuteReader(str_sql)
                If reader4.Read Then
                    If Not reader4.IsDBNull(0) Then
                        psco = CDbl(reader4.GetValue(0))
                    Else
                        psco = 0
                    End If
                Else
                    psco = 0
                End If
                reader4.Close()
                str_sql = "SELECT SUM(sotien) AS [Tiền thu] FROM dbo.tbl_phieuthu WHERE (tiengui = 0) AND (ngaylap < '" & tungay & " 00:00:00 AM') and (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & dTungay.DateTime.Date.Year & ")"
                reader7 = dl.ExeCuteReader(str_sql)
                If reader7.Read Then
                    If Not reader7.IsDBNull(0) Then
                        dknot = CDbl(reader7.GetValue(0))
                    Else
                        dknot = 0
                    End If
                Else
                    dknot = 0
                End If
                reader7.Close()
                str_sql = "SELECT SUM(sotien) AS [Tiền thu] FROM dbo.tbl_phieuthu WHERE (tiengui = 1) AND (ngaylap < '" & tungay & " 00:00:00 AM') and (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & dTungay.DateTime.Date.Year & ")"
                reader6 = dl.ExeCuteReader(str_sql)
                If reader6.Read Then
                    If Not reader6.IsDBNull(0) Then
                        dkno = CDbl(reader6.GetValue(0))
                    Else
                        dkno = 0
                    End If
                Else
                    dkno = 0
                End If
                reader6.Close()
                'doc so du phat sinh
                str_sql = "SELECT SUM(sotien) AS [Tiền chi] FROM dbo.tbl_phieuchi WHERE (tiengui = 0) AND (ngaylap BETWEEN '" & tungay & " 00:00:00 AM' and '" & denngay & " 23:59:59 PM')"
                ' The next four sums cover the chosen range. Its upper bound is 23:59:59 on the To
                ' day, so vouchers from that whole day count. They give psk (cash payments), psko
                ' (deposit payments), psnot (cash receipts) and psno (deposit receipts).
                reader1 = dl.ExeCuteReader(str_sql)

                If reader1.Read Then
                    If Not reader1.IsDBNull(0) Then
                        psk = CDbl(reader1.GetValue(0))
                    Else
                        psk = 0
                    End If
                Else
                    psk = 0
                End If
                reader1.Close()
                str_sql = "SELECT SUM(sotien) AS [Tiền chi] FROM dbo.tbl_phieuchi WHERE (tiengui = 1) AND (ngaylap BETWEEN '" & tungay & " 00:00:00 AM' and '" & denngay & " 23:59:59 PM')"
                reader2 = dl.ExeCuteReader(str_sql)

                If reader2.Read Then
                    If Not reader2.IsDBNull(0) Then
                        psko = CDbl(reader2.GetValue(0))
                    Else
                        psko = 0
                    End If
                Else
                    psko = 0
                End If
                reader2.Close()
                str_sql = "SELECT SUM(sotien) AS [Tiền thu] FROM dbo.tbl_phieuthu WHERE (tiengui = 0) AND (ngaylap BETWEEN '" & tungay & " 00:00:00 AM' and '" & denngay & " 23:59:59 PM')"
                reader3 = dl.ExeCuteReader(str_sql)

                If reader3.Read Then
                    If Not reader3.IsDBNull(0) Then
                        psnot = CDbl(reader3.GetValue(0))
                    Else
                        psnot = 0
                    End If
                Else
                    psnot = 0
                End If
                reader3.Close()
                str_sql = "SELECT SUM(sotien) AS [Tiền thu] FROM dbo.tbl_phieuthu WHERE (tiengui = 1) AND (ngaylap BETWEEN '" & tungay & " 00:00:00 AM' and '" & denngay & " 23:59:59 PM')"
                reader8 = dl.ExeCuteReader(str_sql)

                If reader8.Read Then
                    If Not reader8.IsDBNull(0) Then
                        psno = CDbl(reader8.GetValue(0))
                    Else
                        psno = 0
                    End If
                Else
                    psno = 0
                End If
                reader8.Close()

                ' The splash is closed here because it is shown again before the grid fill below.
                frmFlash.Close()
                Application.DoEvents()
                ' The computed figures are spliced in as literals, and the CASE picks the deposit
                ' or cash set per row by tiengui. Example: stored dauky 1,000,000, earlier
                ' receipts 500,000, earlier payments 200,000, range receipts 300,000 and range
                ' payments 100,000 give Đầu kỳ 1,300,000, Thu 300,000, Chi 100,000 and Cuối kỳ
                ' 1,500,000. A negative difference is written as "dauky+-300000", which SQL still
                ' reads as subtraction.
                str_sql = "SELECT thang as [Tháng], nam as [Năm], CASE WHEN tiengui = 1 THEN dauky+" & CStr((dkno - psco)) & " ELSE dauky+" & CStr((dknot - pscot)) & " END as [Đầu kỳ], CASE WHEN tiengui = 1 THEN " & CStr(psno) & " ELSE " & CStr(psnot) & " END as [Thu], CASE WHEN tiengui = 1 THEN " & CStr(psko) & " ELSE " & CStr(psk) & " END as [Chi], CASE WHEN tiengui = 1 THEN dauky+" & CStr((dkno - psco + psno - psko)) & " ELSE dauky+" & CStr((dknot - pscot + psnot - psk)) & " END as [Cuối kỳ], CASE WHEN tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], stt as [STT] FROM dbo.tbl_soquytienmat WHERE thang = " & dTungay.DateTime.Date.Month & " And nam = " & dTungay.DateTime.Date.Year & " order by thang,nam"

            Case "Tháng"
                If dThang.Text = "" Then
                    MsgBox("Chưa chọn tháng thống kê")
                    dThang.Focus()
                    Exit Sub
                ElseIf dNam.Text = "" Then
                    MsgBox("Chưa chọn năm thống kê")
                    dNam.Focus()
                    Exit Sub
                End If
                ' Month, quarter and year modes show the stored dauky/thu/chi/cuoiky columns as
                ' they are, without recomputing them from vouchers.
                str_sql = "SELECT thang as [Tháng], nam as [Năm], dauky as [Đầu kỳ], thu as [Thu], chi as [Chi], cuoiky as [Cuối kỳ], CASE WHEN tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], stt as [STT] FROM dbo.tbl_soquytienmat WHERE thang = " & Val(dThang.Text) & " And nam = " & Val(dNam.Text) & " order by thang,nam"
            Case "Quý"
                If Trim(cobQuy.Text) = "" Then
                    MsgBox("Chưa chọn quý thống kê")
                    cobQuy.Focus()
                    Exit Sub
                ElseIf dNam.Text = "" Then
                    MsgBox("Chưa chọn năm thống kê")
                    dNam.Focus()
                    Exit Sub
                End If
                ' Val reads the leading number of the quarter text. Only 1 to 4 map to a query,
                ' covering months 1–3, 4–6, 7–9 and 10–12.
                loaithang = Val(cobQuy.Text)
                Select Case loaithang
                    Case 1
                        str_sql = "SELECT thang as [Tháng], nam as [Năm], dauky as [Đầu kỳ], thu as [Thu], chi as [Chi], cuoiky as [Cuối kỳ], CASE WHEN tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], stt as [STT] FROM dbo.tbl_soquytienmat WHERE thang >=1 and thang<=3 And nam = " & Val(dNam.Text) & " order by thang,nam"
                    Case 2
                        str_sql = "SELECT thang as [Tháng], nam as [Năm], dauky as [Đầu kỳ], thu as [Thu], chi as [Chi], cuoiky as [Cuối kỳ], CASE WHEN tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], stt as [STT] FROM dbo.tbl_soquytienmat WHERE thang >=4 and thang<=6 And nam = " & Val(dNam.Text) & " order by thang,nam"
                    Case 3
                        str_sql = "SELECT thang as [Tháng], nam as [Năm], dauky as [Đầu kỳ], thu as [Thu], chi as [Chi], cuoiky as [Cuối kỳ], CASE WHEN tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], stt as [STT] FROM dbo.tbl_soquytienmat WHERE thang >=7 and thang<=9 And nam = " & Val(dNam.Text) & " order by thang,nam"
                    Case 4
                        str_sql = "SELECT thang as [Tháng], nam as [Năm], dauky as [Đầu kỳ], thu as [Thu], chi as [Chi], cuoiky as [Cuối kỳ], CASE WHEN tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], stt as [STT] FROM dbo.tbl_soquytienmat WHERE thang >=10 and thang<=12 And nam = " & Val(dNam.Text) & " order by thang,nam"
                End Select

            Case "Năm"
                If dNam.Text = "" Then
                    MsgBox("Chưa chọn năm thống kê")
                    dNam.Focus()
                    Exit Sub
                End If
                ' Year mode returns every stored month of that year, ordered by month.
                str_sql = "SELECT thang as [Tháng], nam as [Năm], dauky as [Đầu kỳ], thu as [Thu], chi as [Chi], cuoiky as [Cuối kỳ], CASE WHEN tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], stt as [STT] FROM dbo.tbl_soquytienmat WHERE nam = " & Val(dNam.Text) & " order by thang,nam"
        End Select

        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        ' Whichever mode ran, the result has the same eight aliased columns, so the fixed column
        ' indexes below hold for every mode.
        dt_adapter = New SqlClient.SqlDataAdapter(str_sql, connectstring)
        dt_table = New DataTable("tbl_soquytienmat")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ' Column order is Tháng 0, Năm 1, Đầu kỳ 2, Thu 3, Chi 4, Cuối kỳ 5, Loại tiền 6 and STT
        ' 7. STT is hidden, and only columns 0–6 get the Contains auto-filter.
        GridView1.Columns(7).Visible = False
        For t = 0 To 6
            GridView1.Columns.Item(t).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        ' The four money columns show whole-number grouping ("n0"), and each also gets a footer
        ' sum in the same format.
        GridView1.Columns.Item(2).DisplayFormat.FormatString = "n0"
        GridView1.Columns.Item(2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns.Item(3).DisplayFormat.FormatString = "n0"
        GridView1.Columns.Item(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns.Item(4).DisplayFormat.FormatString = "n0"
        GridView1.Columns.Item(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns.Item(5).DisplayFormat.FormatString = "n0"
        GridView1.Columns.Item(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns.Item(2).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.Item(2).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns.Item(3).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.Item(3).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns.Item(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.Item(4).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns.Item(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.Item(5).SummaryItem.DisplayFormat = "{0:n0}"
        ' The earlier focused row is kept when it still exists, so refreshing after a row click
        ' stays on the same position.
        If GridView1.RowCount > 0 Then
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            ' These fields hold the focused row's values for the detail load and for both print
            ' handlers.
            dauky = GridView1.GetRowCellValue(indext, "Đầu kỳ")
            cuoiky = GridView1.GetRowCellValue(indext, "Cuối kỳ")
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            loaitien = GridView1.GetRowCellValue(indext, "Loại tiền")
            stt = GridView1.GetRowCellValue(indext, "STT")
            GridView1.BestFitColumns()

            ' The splash is closed before LoadCTSoQuy, which shows its own.
            frmFlash.Close()
            Application.DoEvents()

            LoadCTSoQuy(dauky, ts, ns, loaitien)
            cmdInDS.Enabled = True
        Else
            GridView1.BestFitColumns()

            frmFlash.Close()
            Application.DoEvents()

            ' With no summary rows, month 0 and year 0 are passed, which match no vouchers. The
            ' detail grid is then reloaded empty and its print button disabled.
            LoadCTSoQuy(0, 0, 0, "")
            cmdInDS.Enabled = False
            MsgBox("Không có số liệu")
        End If
    End Sub
    ''' <summary>
    ''' Copies the clicked data row's values into the shared fields and reloads the detail grid for
    ''' that row's month and money type. Negative handles, such as group or filter rows, only
    ''' disable the detail print.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 Then
            indext = GridView1.FocusedRowHandle
            dauky = GridView1.GetRowCellValue(indext, "Đầu kỳ")
            cuoiky = GridView1.GetRowCellValue(indext, "Cuối kỳ")
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            loaitien = GridView1.GetRowCellValue(indext, "Loại tiền")
            stt = GridView1.GetRowCellValue(indext, "STT")
            GridView1.BestFitColumns()
            LoadCTSoQuy(dauky, ts, ns, loaitien)
        Else
            cmdInCT.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Fills GridView2 with the receipts and payments of one month and money type, then computes a
    ''' running balance in date order. The balance starts from the field dauky, which both callers
    ''' set to the same value they pass as tondau.
    ''' </summary>
    Private Sub LoadCTSoQuy(ByVal tondau As Double, ByVal thang As Integer, ByVal nam As Integer, ByVal lt As String)
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim dl As New ClsDuLieu
        Dim banghi As Integer
        Dim ngay As String
        Dim reader As SqlClient.SqlDataReader
        Dim str_sql, thang1 As String
        Dim tondk As Double
        Dim denngay, tungay As String
        ' Same month-first date text as LoadDanhSach; it is only used when cobLoai is 'Ngày'.
        If dTungay.DateTime.Day < 10 Then
            ngay = "0" & CStr(dTungay.DateTime.Day)
        Else
            ngay = CStr(dTungay.DateTime.Day)
        End If
        If dTungay.DateTime.Month < 10 Then
            thang1 = "0" & CStr(dTungay.DateTime.Month)
        Else
            thang1 = CStr(dTungay.DateTime.Month)
        End If
        tungay = thang1 & "/" & ngay & "/" & dTungay.DateTime.Year
        If dDenngay.DateTime.Day < 10 Then
            ngay = "0" & CStr(dDenngay.DateTime.Day)
        Else
            ngay = CStr(dDenngay.DateTime.Day)
        End If
        If dDenngay.DateTime.Month < 10 Then
            thang1 = "0" & CStr(dDenngay.DateTime.Month)
        Else
            thang1 = CStr(dDenngay.DateTime.Month)
        End If
        denngay = thang1 & "/" & ngay & "/" & dDenngay.DateTime.Year

        ' lt decides tiengui: 'Tiền gửi' selects 1, and any other text, including an empty one,
        ' selects 0.
        If lt = "Tiền gửi" Then
            If cobLoai.Text = "Ngày" Then
                ' In 'Ngày' mode, the vouchers are limited to the chosen day range inside the
                ' month. In the other modes, the whole month of the selected summary row is used,
                ' so a quarter or year view shows the clicked month only.
                str_sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Diễn giải nội dung], p.sotien as [Tiền thu], 0 as [Tiền chi],0 as [Tồn cuối] from tbl_phieuthu p where (p.ngaylap BETWEEN '" & tungay & " 00:00:00 AM' and '" & denngay & " 23:59:59 PM') and p.thang=" & thang & " and p.nam=" & nam & " and p.tiengui=1 order by p.ngaylap"
            Else
                str_sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Diễn giải nội dung], p.sotien as [Tiền thu], 0 as [Tiền chi],0 as [Tồn cuối] from tbl_phieuthu p where p.thang=" & thang & " and p.nam=" & nam & " and p.tiengui=1 order by p.ngaylap"
            End If
        Else
            If cobLoai.Text = "Ngày" Then
                str_sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Diễn giải nội dung], p.sotien as [Tiền thu], 0 as [Tiền chi],0 as [Tồn cuối] from tbl_phieuthu p where (p.ngaylap BETWEEN '" & tungay & " 00:00:00 AM' and '" & denngay & " 23:59:59 PM') and p.thang=" & thang & " and p.nam=" & nam & " and p.tiengui=0 order by p.ngaylap"
            Else
                str_sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Diễn giải nội dung], p.sotien as [Tiền thu], 0 as [Tiền chi],0 as [Tồn cuối] from tbl_phieuthu p where p.thang=" & thang & " and p.nam=" & nam & " and p.tiengui=0 order by p.ngaylap"
            End If
        End If
        ' Receipts fill the bound table first, with Tiền chi and Tồn cuối set to 0. Those two
        ' columns are filled in by the payment loop and the balance loop further down.
        dt_adapter = New SqlClient.SqlDataAdapter(str_sql, connectstring)
        dt_table = New DataTable("tbl_phieuthu")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view
        ' The table has six columns (0–5), and every one gets the Contains auto-filter.
        For banghi = 0 To 5
            GridView2.Columns.Item(banghi).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        ' Column 0 shows the full date and time, day first; cmdInCT_Click relies on this exact
        ' display text.
        GridView2.Columns.Item(0).DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
        GridView2.Columns.Item(0).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns.Item(3).DisplayFormat.FormatString = "n0"
        GridView2.Columns.Item(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns.Item(4).DisplayFormat.FormatString = "n0"
        GridView2.Columns.Item(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns.Item(5).DisplayFormat.FormatString = "n0"
        GridView2.Columns.Item(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        ' Only Tiền thu and Tiền chi get footer sums. Summing the running balance column would
        ' mean nothing.
        GridView2.Columns.Item(3).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns.Item(3).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns.Item(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns.Item(4).SummaryItem.DisplayFormat = "{0:n0}"
        ' The payment query's aliases are never used, because the loop below reads its fields by
        ' position: 0 date, 1 số hiệu, 2 nội dung, 3 amount.
        If lt = "Tiền gửi" Then
            If cobLoai.Text = "Ngày" Then
                str_sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Nội dung], p.sotien as [Tiền chi] from tbl_phieuchi p where (p.ngaylap BETWEEN '" & tungay & " 00:00:00 AM' and '" & denngay & " 23:59:59 PM') and p.thang=" & thang & " and p.nam=" & nam & " and p.tiengui=1 order by p.ngaylap"
            Else
                str_sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Nội dung], p.sotien as [Tiền chi] from tbl_phieuchi p where p.thang=" & thang & " and p.nam=" & nam & " and p.tiengui=1 order by p.ngaylap"
            End If
        Else
            If cobLoai.Text = "Ngày" Then
                str_sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Nội dung], p.sotien as [Tiền chi] from tbl_phieuchi p where (p.ngaylap BETWEEN '" & tungay & " 00:00:00 AM' and '" & denngay & " 23:59:59 PM') and p.thang=" & thang & " and p.nam=" & nam & " and p.tiengui=0 order by p.ngaylap"
            Else
                str_sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Nội dung], p.sotien as [Tiền chi] from tbl_phieuchi p where p.thang=" & thang & " and p.nam=" & nam & " and p.tiengui=0 order by p.ngaylap"
            End If
        End If
        ' Each payment is appended to the grid as a new row, with 0 receipt, the amount as Tiền
        ' chi, and 0 balance.
        reader = dl.ExeCuteReader(str_sql)
        While reader.Read
            GridView2.AddNewRow()
            ' Each value is written through the row handle of data index DataRowCount, which
            ' addresses the row just added, until UpdateCurrentRow commits it.
            GridView2.SetRowCellValue(GridView2.GetRowHandle(GridView2.DataRowCount), GridView2.Columns(0), reader.GetValue(0))
            GridView2.SetRowCellValue(GridView2.GetRowHandle(GridView2.DataRowCount), GridView2.Columns(1), reader.GetString(1))
            GridView2.SetRowCellValue(GridView2.GetRowHandle(GridView2.DataRowCount), GridView2.Columns(2), reader.GetString(2))
            GridView2.SetRowCellValue(GridView2.GetRowHandle(GridView2.DataRowCount), GridView2.Columns(3), 0)
            ' The payment amount goes into column 4 (Tiền chi), while column 3 (Tiền thu) is set
            ' to 0 above.
            GridView2.SetRowCellValue(GridView2.GetRowHandle(GridView2.DataRowCount), GridView2.Columns(4), reader.GetValue(3))
            GridView2.SetRowCellValue(GridView2.GetRowHandle(GridView2.DataRowCount), GridView2.Columns(5), 0)
            ' Committing the row here lets the next AddNewRow start a fresh one and keeps
            ' DataRowCount in step.
            GridView2.UpdateCurrentRow()
        End While
        reader.Close()
        ' Receipts and payments come from two queries, so they are sorted by date before the
        ' balance loop, which walks visible row handles in display order.
        GridView2.Columns(0).SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        ' Example: dauky 2,000,000, then a receipt of 500,000 and a later payment of 300,000. Tồn
        ' cuối shows 2,500,000 on the first row and 2,200,000 on the second.
        tondk = dauky
        For banghi = 0 To GridView2.RowCount - 1
            tondk = tondk + GridView2.GetRowCellValue(banghi, "Tiền thu") - GridView2.GetRowCellValue(banghi, "Tiền chi")
            GridView2.SetRowCellValue(banghi, GridView2.Columns(5), tondk)
        Next
        GridView2.BestFitColumns()
        ' Best-fit is applied first, then the description column is fixed at 400 and edited
        ' through the memo repository item so long text fits.
        GridView2.Columns(2).Width = 400
        GridView2.Columns(2).ColumnEdit = RepositoryItemMemoEdit1

        frmFlash.Close()
        Application.DoEvents()

        ' Detail printing is only enabled when at least one voucher row is shown.
        If GridView2.RowCount <= 0 Then
            cmdInCT.Enabled = False
        Else
            cmdInCT.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Escape closes the form.
    ''' </summary>
    Private Sub frmSoQuyTienMat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Styling runs first, then the combo lists are filled. Setting cobLoai in LoadLoaiTK fires its
    ''' TextChanged handler, which enables the date editors. Nothing loads until the user asks.
    ''' </summary>
    Private Sub frmSoQuyTienMat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SetFont()
        LoadQuy()
        LoadNam()
        LoadLoaiTK()
        ' Month items are indexed from zero, so the current month minus 1 selects it.
        dThang.SelectedIndex = Val(Now.Date.Month - 1)
        dTungay.EditValue = Now.Date
        dDenngay.EditValue = Now.Date
        cmdXem.Select()
    End Sub
    ''' <summary>
    ''' Fonts are only applied when a shared font name is set, while the focus colours and button
    ''' layout are applied every time.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' Both grids draw their footer, which holds the money sums, in a bold copy of the
            ' shared font.
            GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, FontStyle.Bold)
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
            GridView2.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            GridView2.Appearance.GroupFooter.Font = ts_myFont
            GridView2.Appearance.GroupPanel.Font = ts_myFont
            GridView2.Appearance.GroupRow.Font = ts_myFont
            GridView2.Appearance.HeaderPanel.Font = ts_myFont
            GridView2.Appearance.HideSelectionRow.Font = ts_myFont
            GridView2.Appearance.OddRow.Font = ts_myFont
            GridView2.Appearance.Row.Font = ts_myFont
            GridView2.Appearance.SelectedRow.Font = ts_myFont
            lblLoai.AppearanceItemCaption.Font = ts_myFont
            lblThang.AppearanceItemCaption.Font = ts_myFont
            lblQuy.AppearanceItemCaption.Font = ts_myFont
            lblNam.AppearanceItemCaption.Font = ts_myFont
            lblTungay.AppearanceItemCaption.Font = ts_myFont
            lblDenngay.AppearanceItemCaption.Font = ts_myFont
            dTungay.Font = ts_myFont
            dTungay.Properties.AppearanceDropDown.Font = ts_myFont
            dTungay.Properties.AppearanceFocused.Font = ts_myFont
            dTungay.Properties.AppearanceDropDownHeader.Font = ts_myFont
            dDenngay.Font = ts_myFont
            dDenngay.Properties.AppearanceDropDown.Font = ts_myFont
            dDenngay.Properties.AppearanceFocused.Font = ts_myFont
            dDenngay.Properties.AppearanceDropDownHeader.Font = ts_myFont
            cobLoai.Font = ts_myFont
            dThang.Font = ts_myFont
            cobQuy.Font = ts_myFont
            dNam.Font = ts_myFont
            cmdXem.Font = ts_myFont
            cmdInCT.Font = ts_myFont
            cmdInDS.Font = ts_myFont
            cmdDong.Font = ts_myFont
        End If
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid
        cobLoai.Properties.AppearanceFocused.BackColor = ts_colorText
        dNam.Properties.AppearanceFocused.BackColor = ts_colorText
        dThang.Properties.AppearanceFocused.BackColor = ts_colorText
        cobQuy.Properties.AppearanceFocused.BackColor = ts_colorText
        ' Lines the four buttons up left to right starting from cmdXem, each placed at the right
        ' edge of the one before it.
        cmdInDS.Left = cmdXem.Left + cmdXem.Width
        cmdInCT.Left = cmdInDS.Left + cmdInDS.Width
        cmdDong.Left = cmdInCT.Left + cmdInCT.Width
    End Sub
    ''' <summary>
    ''' Shows 1-based numbers in the row indicator for data rows. Negative handles keep the default
    ''' text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim rowHandle As Integer
        rowHandle = e.RowHandle
        If rowHandle >= 0 Then
            rowHandle += 1
            e.Info.DisplayText = rowHandle.ToString
        End If
    End Sub
    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim rowHandle As Integer
        rowHandle = e.RowHandle
        If rowHandle >= 0 Then
            rowHandle += 1
            e.Info.DisplayText = rowHandle.ToString
        End If
    End Sub
    ''' <summary>
    ''' Same 1-based numbering for a third grid view, without a Handles clause.
    ''' </summary>
    Private Sub GridView3_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs)
        Dim rowHandle As Integer
        rowHandle = e.RowHandle
        If rowHandle >= 0 Then
            rowHandle = rowHandle + 1
            e.Info.DisplayText = rowHandle.ToString
        End If
    End Sub
    ''' <summary>
    ''' Closes the form, the same as pressing Escape.
    ''' </summary>
    Private Sub cmdDong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDong.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds the summary query for the current mode and hands it to the rpDanhSachSoQuy report,
    ''' which runs it through its own SqlDataSource. The inputs are checked again because they may
    ''' have changed since the last view.
    ''' </summary>
    Private Sub cmdInDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInDS.Click
        Dim ngay, thang, tungay, denngay, tieudeinds As String
        Dim thu, chi, thug, chig As Double
        ' Same month-first date text as LoadDanhSach, built before the row-count check.
        If dTungay.DateTime.Day < 10 Then
            ngay = "0" & CStr(dTungay.DateTime.Day)
        Else
            ngay = CStr(dTungay.DateTime.Day)
        End If
        If dTungay.DateTime.Month < 10 Then
            thang = "0" & CStr(dTungay.DateTime.Month)
        Else
            thang = CStr(dTungay.DateTime.Month)
        End If
        tungay = thang & "/" & ngay & "/" & dTungay.DateTime.Year
        If dDenngay.DateTime.Day < 10 Then
            ngay = "0" & CStr(dDenngay.DateTime.Day)
        Else
            ngay = CStr(dDenngay.DateTime.Day)
        End If
        If dDenngay.DateTime.Month < 10 Then
            thang = "0" & CStr(dDenngay.DateTime.Month)
        Else
            thang = CStr(dDenngay.DateTime.Month)
        End If
        denngay = thang & "/" & ngay & "/" & dDenngay.DateTime.Year
        ' Printing needs at least one summary row on screen.
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
            Exit Sub
        End If
        'kiem tra ellement hop le
        Dim str_sql As String
        str_sql = ""
        Dim dl As New ClsDuLieu
        tieudeinds = ""
        ' tieudeinds is the period caption printed under the report title, built from the same
        ' inputs that were validated.
        Select Case cobLoai.Text
            Case "Ngày"
                If dTungay.Text = "" Or dDenngay.Text = "" Then
                    MsgBox("Chưa chọn ngày hợp lệ để thống kê")
                    If dTungay.Text = "" Then
                        dTungay.Focus()
                    Else
                        dDenngay.Focus()
                    End If
                    Exit Sub
                ElseIf dTungay.DateTime.Date.Month <> dDenngay.DateTime.Date.Month Or dTungay.DateTime.Date.Year <> dDenngay.DateTime.Date.Year Then
                    MsgBox("Sổ quỹ chỉ cho phép xem những ngày trong cung một tháng")
                    dDenngay.Focus()
                    Exit Sub
                ElseIf dTungay.EditValue > dDenngay.EditValue Then
                    MsgBox("Ngày bắt đầu và ngày kết thúc không hợp lệ")
                    dDenngay.Focus()
                    Exit Sub
                End If
                tieudeinds = "Từ ngày " & dTungay.Text & " đến " & dDenngay.Text
                nhanflash = "Đang đọc số liệu..."
                frmFlash.Show()
                Application.DoEvents()
                Dim psno, psco, psnot, pscot As Double
                Dim reader1 As SqlClient.SqlDataReader
                Dim reader2 As SqlClient.SqlDataReader
                Dim reader3 As SqlClient.SqlDataReader
                Dim reader4 As SqlClient.SqlDataReader
                Dim reader5 As SqlClient.SqlDataReader
                Dim reader6 As SqlClient.SqlDataReader
                Dim reader7 As SqlClient.SqlDataReader
                Dim reader8 As SqlClient.SqlDataReader
                'doc so du dau thang
                str_sql = "SELECT SUM(sotien) AS [Tiền chi] FROM dbo.tbl_phieuchi WHERE (tiengui = 0) AND (CONVERT(VARCHAR(10), ngaylap, 101) < '" & tungay & "') GROUP BY thang, nam HAVING (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & dTungay.DateTime.Date.Year & ")"
                reader3 = dl.ExeCuteReader(str_sql)

                If reader3.Read Then
                    ' With GROUP BY and HAVING, no match returns no row at all instead of a NULL
                    ' row, so a failed Read alone stands for 0.
                    pscot = CDbl(reader3.GetValue(0))
                Else
                    pscot = 0
                End If
                reader3.Close()
                ' Variables here differ from LoadDanhSach: psco is deposit payments before the
                ' From day, psnot cash receipts, psno deposit receipts and pscot cash payments.
                str_sql = "SELECT SUM(sotien) AS [Tiền chi] FROM dbo.tbl_phieuchi WHERE (tiengui = 1) AND (CONVERT(VARCHAR(10), ngaylap, 101) < '" & tungay & "') GROUP BY thang, nam HAVING (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & dTungay.DateTime.Date.Year & ")"
                reader2 = dl.ExeCuteReader(str_sql)

                If reader2.Read Then
                    psco = CDbl(reader2.GetValue(0))
                Else
                    psco = 0
                End If
                reader2.Close()
                str_sql = "SELECT SUM(sotien) AS [Tiền thu] FROM dbo.tbl_phieuthu WHERE (tiengui = 0) AND (CONVERT(VARCHAR(10), ngaylap, 101) < '" & tungay & "') GROUP BY thang, nam HAVING (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & dTungay.DateTime.Date.Year & ")"
                reader5 = dl.ExeCuteReader(str_sql)

                If reader5.Read Then
                    psnot = CDbl(reader5.GetValue(0))
                Else
                    psnot = 0
                End If
                reader5.Close()
                str_sql = "SELECT SUM(sotien) AS [Tiền thu] FROM dbo.tbl_phieuthu WHERE (tiengui = 1) AND (CONVERT(VARCHAR(10), ngaylap, 101) < '" & tungay & "') GROUP BY thang, nam HAVING (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & dTungay.DateTime.Date.Year & ")"
                reader4 = dl.ExeCuteReader(str_sql)

                If reader4.Read Then
                    psno = CDbl(reader4.GetValue(0))
                Else
                    psno = 0
                End If
                reader4.Close()

                'doc so du phat sinh            
                str_sql = "SELECT SUM(sotien) AS [Tiền chi] FROM dbo.tbl_phieuchi WHERE (tiengui = 0) AND (CONVERT(VARCHAR(10), ngaylap, 101) BETWEEN '" & tungay & "' and '" & denngay & "') GROUP BY thang, nam HAVING (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & dTungay.DateTime.Date.Year & ")"
                ' The in-range sums fill chi/chig (cash/deposit payments) and thu/thug
                ' (cash/deposit receipts) over the whole From and To days, since the text
                ' comparison ignores time.
                reader1 = dl.ExeCuteReader(str_sql)

                If reader1.Read Then
                    chi = CDbl(reader1.GetValue(0))
                Else
                    chi = 0
                End If
                reader1.Close()

                str_sql = "SELECT SUM(sotien) AS [Tiền chi] FROM dbo.tbl_phieuchi WHERE (tiengui = 1) AND (CONVERT(VARCHAR(10), ngaylap, 101) BETWEEN '" & tungay & "' and '" & denngay & "') GROUP BY thang, nam HAVING (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & dTungay.DateTime.Date.Year & ")"
                reader6 = dl.ExeCuteReader(str_sql)

                If reader6.Read Then
                    chig = CDbl(reader6.GetValue(0))
                Else
                    chig = 0
                End If
                reader6.Close()

                str_sql = "SELECT SUM(sotien) AS [Tiền thu] FROM dbo.tbl_phieuthu WHERE (tiengui = 0) AND (CONVERT(VARCHAR(10), ngaylap, 101) BETWEEN '" & tungay & "' and '" & denngay & "') GROUP BY thang, nam HAVING (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & dTungay.DateTime.Date.Year & ")"
                reader7 = dl.ExeCuteReader(str_sql)

                If reader7.Read Then
                    thu = CDbl(reader7.GetValue(0))
                Else
                    thu = 0
                End If
                reader7.Close()

                str_sql = "SELECT SUM(sotien) AS [Tiền thu] FROM dbo.tbl_phieuthu WHERE (tiengui = 1) AND (CONVERT(VARCHAR(10), ngaylap, 101) BETWEEN '" & tungay & "' and '" & denngay & "') GROUP BY thang, nam HAVING (thang = " & dTungay.DateTime.Date.Month & ") AND (nam = " & dTungay.DateTime.Date.Year & ")"
                reader8 = dl.ExeCuteReader(str_sql)

                If reader8.Read Then
                    thug = CDbl(reader8.GetValue(0))
                Else
                    thug = 0
                End If
                reader8.Close()

                frmFlash.Close()
                Application.DoEvents()
                ' Same shape as the 'Ngày' summary in LoadDanhSach: Đầu kỳ is dauky plus earlier
                ' receipts minus earlier payments, and Cuối kỳ adds the range receipts and
                ' subtracts the range payments.
                str_sql = "SELECT thang as [Tháng], nam as [Năm], CASE WHEN tiengui = 1 THEN dauky+" & CStr((psno - psco)) & " ELSE dauky+" & CStr((psnot - pscot)) & " END as [Đầu kỳ], CASE WHEN tiengui = 1 THEN " & CStr(thug) & " ELSE " & CStr(thu) & " END as [Thu], CASE WHEN tiengui = 1 THEN " & CStr(chig) & " ELSE " & CStr(chi) & " END as [Chi], CASE WHEN tiengui = 1 THEN dauky+" & CStr((psno - psco + thug - chig)) & " ELSE dauky+" & CStr((psnot - pscot + thu - chi)) & " END as [Cuối kỳ], CASE WHEN tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], stt as [STT] FROM dbo.tbl_soquytienmat WHERE thang = " & dTungay.DateTime.Date.Month & " And nam = " & dTungay.DateTime.Date.Year & " order by thang,nam"

            Case "Tháng"
                If dThang.Text = "" Then
                    frmFlash.Close()
                    MsgBox("Chưa chọn tháng thống kê")
                    dThang.Focus()
                    Exit Sub
                ElseIf dNam.Text = "" Then
                    frmFlash.Close()
                    MsgBox("Chưa chọn năm thống kê")
                    dNam.Focus()
                    Exit Sub
                End If
                tieudeinds = "Tháng " & dThang.Text & " năm " & dNam.Text
                ' Month, quarter and year modes reuse the stored columns exactly as LoadDanhSach
                ' does, so the printout matches the grid.
                str_sql = "SELECT thang as [Tháng], nam as [Năm], dauky as [Đầu kỳ], thu as [Thu], chi as [Chi], cuoiky as [Cuối kỳ], CASE WHEN tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], stt as [STT] FROM dbo.tbl_soquytienmat WHERE thang = " & Val(dThang.Text) & " And nam = " & Val(dNam.Text) & " order by thang,nam"
            Case "Quý"
                If Trim(cobQuy.Text) = "" Then
                    frmFlash.Close()
                    MsgBox("Chưa chọn quý thống kê")
                    cobQuy.Focus()
                    Exit Sub
                ElseIf dNam.Text = "" Then
                    frmFlash.Close()
                    MsgBox("Chưa chọn năm thống kê")
                    dNam.Focus()
                    Exit Sub
                End If
                Dim loaithang As Integer
                loaithang = Val(cobQuy.Text)
                ' The caption uses the parsed quarter number, so a text such as '2 ' still prints
                ' as 'Quý 2'.
                tieudeinds = "Quý " & loaithang & " năm " & dNam.Text
                Select Case loaithang
                    Case 1
                        str_sql = "SELECT thang as [Tháng], nam as [Năm], dauky as [Đầu kỳ], thu as [Thu], chi as [Chi], cuoiky as [Cuối kỳ], CASE WHEN tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], stt as [STT] FROM dbo.tbl_soquytienmat WHERE thang >=1 and thang<=3 And nam = " & Val(dNam.Text) & " order by thang,nam"
                    Case 2
                        str_sql = "SELECT thang as [Tháng], nam as [Năm], dauky as [Đầu kỳ], thu as [Thu], chi as [Chi], cuoiky as [Cuối kỳ], CASE WHEN tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], stt as [STT] FROM dbo.tbl_soquytienmat WHERE thang >=4 and thang<=6 And nam = " & Val(dNam.Text) & " order by thang,nam"
                    Case 3
                        str_sql = "SELECT thang as [Tháng], nam as [Năm], dauky as [Đầu kỳ], thu as [Thu], chi as [Chi], cuoiky as [Cuối kỳ], CASE WHEN tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], stt as [STT] FROM dbo.tbl_soquytienmat WHERE thang >=7 and thang<=9 And nam = " & Val(dNam.Text) & " order by thang,nam"
                    Case 4
                        str_sql = "SELECT thang as [Tháng], nam as [Năm], dauky as [Đầu kỳ], thu as [Thu], chi as [Chi], cuoiky as [Cuối kỳ], CASE WHEN tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], stt as [STT] FROM dbo.tbl_soquytienmat WHERE thang >=10 and thang<=12 And nam = " & Val(dNam.Text) & " order by thang,nam"
                End Select

            Case "Năm"
                If dNam.Text = "" Then
                    frmFlash.Close()
                    MsgBox("Chưa chọn năm thống kê")
                    dNam.Focus()
                    Exit Sub
                End If
                tieudeinds = "Năm " & dNam.Text
                str_sql = "SELECT thang as [Tháng], nam as [Năm], dauky as [Đầu kỳ], thu as [Thu], chi as [Chi], cuoiky as [Cuối kỳ], CASE WHEN tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền], stt as [STT] FROM dbo.tbl_soquytienmat WHERE nam = " & Val(dNam.Text) & " order by thang,nam"
        End Select
        'end kiem tra
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        ' The report gets its title and period caption before the data is attached.
        Dim rpList As New rpDanhSachSoQuy
        rpList.lblTuaDe.Text = "DANH SÁCH SỔ QUỸ TIỀN MẶT/TIỀN GỬI"
        rpList.lblGiaiDoan.Text = tieudeinds
        'tao datasource
        Dim mssNoi As MsSqlConnectionParameters = New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
        Dim sqlNoi As SqlDataSource = New SqlDataSource(mssNoi)
        'Them table vao datasource
        Dim customNoi As CustomSqlQuery = New CustomSqlQuery()
        ' The query name must match DataMember below, or the report binds to nothing.
        customNoi.Name = "tbl_InSoQuy"
        customNoi.Sql = str_sql
        sqlNoi.Queries.Add(customNoi)
        rpList.DataSource = sqlNoi
        rpList.DataMember = "tbl_InSoQuy"
        ' The document is built here so the viewer opens with pages ready.
        rpList.CreateDocument()
        Dim frmin As New frmIn
        frmin.Text = "In danh sách sổ quỹ"
        frmin.DocumentViewer1.DocumentSource = rpList
        frmin.cmdCauHinh.Enabled = False
        ' The preview opens as an MDI child of frmMain, with its configuration button disabled.
        frmin.MdiParent = frmMain
        frmin.Show()
        frmin.Focus()

        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Fills the mode list with the four texts the Select Case blocks test for, and selects 'Ngày'.
    ''' That selection fires cobLoai_TextChanged.
    ''' </summary>
    Private Sub LoadLoaiTK()
        cobLoai.Properties.Items.Clear()
        cobLoai.Properties.Items.Add("Ngày")
        cobLoai.Properties.Items.Add("Tháng")
        cobLoai.Properties.Items.Add("Quý")
        cobLoai.Properties.Items.Add("Năm")
        cobLoai.Text = cobLoai.Properties.Items.Item(0)
    End Sub
    ''' <summary>
    ''' Quarter numbers 1–4 are added as integers; the code reads them back through Val on the text.
    ''' </summary>
    Private Sub LoadQuy()
        cobQuy.Properties.Items.Clear()
        cobQuy.Properties.Items.Add(1)
        cobQuy.Properties.Items.Add(2)
        cobQuy.Properties.Items.Add(3)
        cobQuy.Properties.Items.Add(4)
    End Sub
    ''' <summary>
    ''' Enter moves focus to the first input of the current mode.
    ''' </summary>
    Private Sub cobLoai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobLoai.KeyDown
        If e.KeyCode = Keys.Enter Then
            Select Case cobLoai.Text
                Case "Ngày"
                    dTungay.Focus()
                Case "Tháng"
                    dThang.Focus()
                Case "Quý"
                    cobQuy.Focus()
                Case "Năm"
                    dNam.Focus()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' After picking a quarter, Enter moves on to the year.
    ''' </summary>
    Private Sub cobQuy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobQuy.KeyDown
        If e.KeyCode = Keys.Enter Then
            dNam.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enables only the inputs that LoadDanhSach reads for the chosen mode. Quarter and year modes
    ''' also reset their inputs to the current period, while month mode keeps what was selected
    ''' before.
    ''' </summary>
    Private Sub cobLoai_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobLoai.TextChanged
        Select Case cobLoai.Text
            Case "Ngày"
                dTungay.Enabled = True
                dDenngay.Enabled = True
                dThang.Enabled = False
                cobQuy.Enabled = False
                dNam.Enabled = False
            Case "Tháng"
                dThang.Enabled = True
                cobQuy.Enabled = False
                dNam.Enabled = True
                dTungay.Enabled = False
                dDenngay.Enabled = False
            Case "Quý"
                dThang.Enabled = False
                cobQuy.Enabled = True
                dNam.Enabled = True
                dTungay.Enabled = False
                dDenngay.Enabled = False
                Dim homNay As Date = Now
                ' Example: for a current month of 8, the 7–9 branch sets quarter 3.
                If homNay.Month >= 1 And homNay.Month <= 3 Then
                    cobQuy.Text = 1
                ElseIf homNay.Month >= 4 And homNay.Month <= 6 Then
                    cobQuy.Text = 2
                ElseIf homNay.Month >= 7 And homNay.Month <= 9 Then
                    cobQuy.Text = 3
                Else
                    cobQuy.Text = 4
                End If
                dNam.Text = homNay.Year
            Case "Năm"
                dThang.Enabled = False
                cobQuy.Enabled = False
                dNam.Enabled = True
                dTungay.Enabled = False
                dDenngay.Enabled = False
                dNam.Text = Now.Date.Year
        End Select
    End Sub
    ''' <summary>
    ''' Loads the summary grid and, through it, the detail grid.
    ''' </summary>
    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        LoadDanhSach()
    End Sub
    ''' <summary>
    ''' Enter in the month or year list runs the same load as the view button.
    ''' </summary>
    Private Sub dThang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dThang.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem_Click(sender, e)
        End If
    End Sub
    Private Sub dNam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dNam.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Writes tValue into one cell of an Excel-style sheet object through late binding. The address
    ''' is the column label joined with the row, so "B" and 5 give "B5".
    ''' </summary>
    Public Sub Set_Range_Value(ByVal tSheet As Object, ByVal Column_Label As String, ByVal Row_Num As Integer, ByVal tValue As Object)
        Dim Excel_Range As String = Column_Label + CStr(Row_Num)
        tSheet.Range(Excel_Range).Value = tValue
    End Sub
    ''' <summary>
    ''' Copies the detail grid, in its current display order, into tbl_insoquy, then prints it
    ''' through rpChiTietSoQuy, which reads that table back.
    ''' </summary>
    Private Sub cmdInCT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInCT.Click
        If GridView2.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
            Exit Sub
        End If

        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim i As Integer
        Dim str_sql As String
        Dim dl As New ClsDuLieu
        ' Every row of tbl_insoquy is removed first, so the report only shows the grid rows
        ' inserted next.
        str_sql = "delete tbl_insoquy"
        dl.ExeCuteNonquery(str_sql)
        ' One INSERT runs per visible row. The money values come straight from the cells and are
        ' written without quotes, while the text columns are N-prefixed to keep Vietnamese
        ' characters.
        For i = 0 To GridView2.RowCount - 1
            ' Turns the display "dd/MM/yyyy HH:mm:ss" into month-first text: "05/03/yyyy 09:15:30"
            ' becomes "03/05/yyyy 09:15:30", and Right(...,9) keeps " 09:15:30". Single quotes in
            ' text are doubled. With no column list, the values must follow the table order: ngay,
            ' sohieu, diengiai, thu, chi, ton.
            str_sql = "insert into tbl_insoquy values('" & Mid(GridView2.GetRowCellDisplayText(i, "Ngày phát sinh"), 4, 2) & "/" & Strings.Left(GridView2.GetRowCellDisplayText(i, "Ngày phát sinh"), 2) & "/" & Mid(GridView2.GetRowCellDisplayText(i, "Ngày phát sinh"), 7, 4) & Strings.Right(GridView2.GetRowCellDisplayText(i, "Ngày phát sinh"), 9) & "',N'" & Replace(GridView2.GetRowCellValue(i, "Số hiệu") & "", "'", "''") & "',N'" & Replace(GridView2.GetRowCellValue(i, "Diễn giải nội dung") & "", "'", "''") & "'," & GridView2.GetRowCellValue(i, "Tiền thu") & "," & GridView2.GetRowCellValue(i, "Tiền chi") & "," & GridView2.GetRowCellValue(i, "Tồn cuối") & ")"
            dl.ExeCuteNonquery(str_sql)
        Next
        ' The title follows the money type of the selected summary row.
        Dim rpList As New rpChiTietSoQuy
        If loaitien = "Tiền gửi" Then
            rpList.lblTuaDe.Text = "CHI TIẾT SỔ TIỀN GỬI"
        Else
            rpList.lblTuaDe.Text = "CHI TIẾT SỔ TIỀN MẶT"
        End If
        ' The period caption is taken from the inputs of the current mode.
        Select Case cobLoai.Text
            Case "Ngày"
                rpList.lblGaiDoan.Text = "Từ ngày " & Me.dTungay.Text & " đến ngày " & Me.dDenngay.Text
            Case "Tháng"
                rpList.lblGaiDoan.Text = "Tháng " & Me.dThang.Text & " năm " & Me.dNam.Text
            Case "Quý"
                rpList.lblGaiDoan.Text = "Quý " & Me.cobQuy.Text & " năm " & Me.dNam.Text
            Case "Năm"
                rpList.lblGaiDoan.Text = "Năm " & Me.dNam.Text
        End Select
        ' The opening figure is the selected row's dauky, the same value the running balance
        ' started from.
        rpList.lbLDK.Text = "Đầu kỳ: " & FormatNumber(dauky, 0)
        'create datasource
        Dim mssNoi As MsSqlConnectionParameters = New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
        Dim sqlNoi As SqlDataSource = New SqlDataSource(mssNoi)
        Dim customNoi As CustomSqlQuery = New CustomSqlQuery()
        customNoi.Name = "tbl_InChiTietSoQuy"
        ' The aliases restore the grid's column names, which the report's fields are expected to
        ' use.
        str_sql = "select ngay as [Ngày phát sinh], sohieu as [Số hiệu],diengiai as [Diễn giải nội dung], thu as [Tiền thu], chi as [Tiền chi], ton as [Tồn cuối] from tbl_insoquy"
        customNoi.Sql = str_sql
        sqlNoi.Queries.Add(customNoi)
        rpList.DataSource = sqlNoi
        rpList.DataMember = "tbl_InChiTietSoQuy"
        rpList.CreateDocument()
        Dim frmin As New frmIn
        frmin.Text = "In danh chi tiết sổ quỹ"
        frmin.DocumentViewer1.DocumentSource = rpList
        frmin.cmdCauHinh.Enabled = False
        frmin.MdiParent = frmMain
        frmin.Show()
        frmin.Focus()

        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Enter in the From date moves on to the To date.
    ''' </summary>
    Private Sub dTungay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dTungay.KeyDown
        If e.KeyCode = Keys.Enter Then
            dDenngay.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter in the To date runs the load, ending the date-mode input sequence.
    ''' </summary>
    Private Sub dDenngay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dDenngay.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem_Click(sender, e)
        End If
    End Sub
End Class
