' Turns the form's filter controls into a SQL condition and loads grouped statistics for the lines
' of tbl_phieuxuat slips into the gv3 grid. A click on cmdXem shows a splash form and calls XemTK,
' which builds the shared WHERE fragment dk and the period caption gd. It then runs three loads,
' the last of which is ThongKeChiTiet. ThongKeChiTiet splices dk straight into its query, so XemTK
' must run first, and an empty dk means nothing is loaded. The promotion radio button changes both
' steps: the filter keeps only km=1 lines, and the query prices them from stock.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SqlClient
Imports DevExpress.Utils

Partial Public Class frmThongKeXuat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one grouped query over tbl_ctpxuat lines joined to their slip, item and employee, then
    ''' binds the result to gv3. dk sits before GROUP BY, so it must begin with WHERE, and every
    ''' case in XemTK that fills it does so.
    ''' </summary>
    Private Sub ThongKeChiTiet()
        Dim strSQL As String
        Dim i As Integer
        ' In promotion mode a km=1 line is priced from the linked tbl_tonkho row's dongia, and its
        ' value is that price times quantity. VAT is forced to 0, so both totals match: 3 units at
        ' 20,000 give 60,000 in each.
        If rdoKM.Checked = True Then
            strSQL = "SELECT mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, " & _
                        "SUM(ct.sl) AS SL, CASE WHEN ct.km = 1 THEN k.dongia ELSE ct.dg END AS ĐG, " & _
                   "hd.vat as [VAT], SUM(CASE WHEN ct.km = 1 THEN k.dongia * ct.sl ELSE ct.tt END) AS [Tiền chưa vat], 0 as [Tiền vat], SUM(CASE WHEN ct.km = 1 THEN k.dongia * ct.sl ELSE ct.tt END) AS [Tiền có vat], " & _
                        "hd.thang AS Tháng, hd.nam AS Năm, hd.xuathuy, hd.manv, nv.mabp " & _
                    "FROM dbo.tbl_ctpxuat AS ct INNER JOIN dbo.tbl_phieuxuat AS hd ON ct.id = hd.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh " & _
                        "INNER JOIN dbo.tbl_nhanvien AS nv ON hd.manv = nv.manv INNER JOIN dbo.tbl_tonkho AS k ON ct.idtk = k.id " & dk & _
                    "  GROUP BY mh.mamh, mh.tenmh, ct.dvt, CASE WHEN ct.km = 1 THEN k.dongia ELSE ct.dg END, hd.thang, hd.nam, hd.xuathuy, hd.manv, nv.mabp, hd.vat"
        Else
            ' Otherwise the stored price and line total are used, and VAT comes from the slip's
            ' rate. A 200,000 line at vat 10 gives 20,000 VAT and 220,000 with VAT.
            strSQL = "SELECT mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, " & _
                       "SUM(ct.sl) AS SL, ct.dg AS ĐG, hd.vat as [VAT], SUM(ct.tt) AS [Tiền chưa vat], " & _
                       "sum(ct.tt*hd.vat/100) as [Tiền vat], " & _
                       "sum(ct.tt + ct.tt*hd.vat/100) as [Tiền có vat], " & _
                       "hd.thang AS Tháng, hd.nam AS Năm, hd.xuathuy, hd.manv, nv.mabp " & _
                   "FROM dbo.tbl_ctpxuat AS ct INNER JOIN dbo.tbl_phieuxuat AS hd ON ct.id = hd.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh " & _
                       "INNER JOIN dbo.tbl_nhanvien AS nv ON hd.manv = nv.manv " & dk & _
                   "  GROUP BY mh.mamh, mh.tenmh, ct.dvt, ct.dg, hd.thang, hd.nam, hd.xuathuy, hd.manv, nv.mabp, hd.vat"
        End If

        ' Each run builds a new adapter, table and view and rebinds gv3, so no rows from an
        ' earlier query remain.
        dt_adapter = New SqlDataAdapter(strSQL, connectstring)
        dt_table = New DataTable("vThongKeXuatChiTiet")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv3.DataSource = dt_view

        ' These indices line up with the SELECT list. Columns 0-8 are the visible item, unit,
        ' quantity, price, rate and three amounts, and 9-13 are the month, year, xuathuy, manv and
        ' mabp. Reordering the SELECT shifts every index below.
        GridView3.Columns(9).Visible = False
        GridView3.Columns(10).Visible = False
        GridView3.Columns(11).Visible = False
        GridView3.Columns(12).Visible = False
        GridView3.Columns(13).Visible = False

        ' All 14 columns match their auto filter by substring, so part of a code or name is
        ' enough.
        For i = 0 To 13
            GridView3.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next

        ' Quantity, price and the three amounts get thousands separators and no decimals. The rate
        ' in column 5 is left as is.
        GridView3.Columns(3).DisplayFormat.FormatString = "n0"
        GridView3.Columns(3).DisplayFormat.FormatType = FormatType.Custom
        GridView3.Columns(4).DisplayFormat.FormatString = "n0"
        GridView3.Columns(4).DisplayFormat.FormatType = FormatType.Custom
        GridView3.Columns(6).DisplayFormat.FormatString = "n0"
        GridView3.Columns(6).DisplayFormat.FormatType = FormatType.Custom
        GridView3.Columns(7).DisplayFormat.FormatString = "n0"
        GridView3.Columns(7).DisplayFormat.FormatType = FormatType.Custom
        GridView3.Columns(8).DisplayFormat.FormatString = "n0"
        GridView3.Columns(8).DisplayFormat.FormatType = FormatType.Custom

        ' Footer totals are set only on the three money columns.
        GridView3.Columns(6).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView3.Columns(6).SummaryItem.DisplayFormat = "{0:n0}"
        GridView3.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView3.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"
        GridView3.Columns(8).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView3.Columns(8).SummaryItem.DisplayFormat = "{0:n0}"

        GridView3.Columns(0).Width = 100
        GridView3.Columns(1).Width = 250
        GridView3.Columns(2).Width = 100
        GridView3.Columns(3).Width = 50
        GridView3.Columns(4).Width = 100
        GridView3.Columns(5).Width = 50
        GridView3.Columns(6).Width = 100
        GridView3.Columns(7).Width = 100
        GridView3.Columns(8).Width = 100
        GridView3.Columns(1).ColumnEdit = RepositoryItemMemoEdit3
    End Sub

    ''' <summary>
    ''' Builds dk, the caption gd and the label strboloc. When the chosen period is incomplete, it
    ''' shows a message and returns.
    ''' </summary>
    Private Sub XemTK()
        Dim thangtmp, ngaytmp, denngay2, tungay2 As String
        ' Cleared first, so a filter from an earlier click never carries over. A cobLoai text that
        ' matches none of the four periods also leaves it empty.
        dk = ""
        ' Both dates are written month/day/year with two-digit parts, so day 7 of month 9 becomes
        ' "09/07/" followed by the year. They are built for every period type but used only by
        ' "Giai đoạn".
        If dTuThang.DateTime.Day < 10 Then
            ngaytmp = "0" & dTuThang.DateTime.Day
        Else
            ngaytmp = dTuThang.DateTime.Day
        End If
        If dTuThang.DateTime.Month < 10 Then
            thangtmp = "0" & dTuThang.DateTime.Month
        Else
            thangtmp = dTuThang.DateTime.Month
        End If
        tungay2 = thangtmp & "/" & ngaytmp & "/" & dTuThang.DateTime.Year
        If dDenThang.DateTime.Day < 10 Then
            ngaytmp = "0" & dDenThang.DateTime.Day
        Else
            ngaytmp = dDenThang.DateTime.Day
        End If
        If dDenThang.DateTime.Month < 10 Then
            thangtmp = "0" & dDenThang.DateTime.Month
        Else
            thangtmp = dDenThang.DateTime.Month
        End If
        denngay2 = thangtmp & "/" & ngaytmp & "/" & dDenThang.DateTime.Year

        ' Each fragment starts with " and", so any combination can follow the leading condition of
        ' dk. The checkbox picks xuathuy=1 or 0, so cancelled and normal slips are never mixed.
        If chkHuy.Checked = True Then strhuy = " and hd.xuathuy=1" : strboloc = "XUẤT HUỶ" Else strhuy = " and hd.xuathuy=0" : strboloc = ""
        ' Service and goods each exclude promotional lines, promotion keeps only km=1, and the
        ' last choice keeps every non-promotional line. The label is appended after the cancelled
        ' label when that label is set.
        If rdoDichVu.Checked = True Then
            strdv = " and ct.dv=1 and ct.km=0"
            If strboloc = "" Then strboloc = "XUẤT DỊCH VỤ" Else strboloc = strboloc & " - DỊCH VỤ"
        ElseIf rdoHangHoa.Checked = True Then
            strdv = " and ct.dv=0 and ct.km=0"
            If strboloc = "" Then strboloc = "XUẤT HÀNG HOÁ" Else strboloc = strboloc & " - HÀNG HOÁ"
        ElseIf rdoKM.Checked Then
            strdv = " and ct.km=1"
            If strboloc = "" Then strboloc = "XUẤT KHUYẾN MÃI" Else strboloc = strboloc & " - KHUYẾN MÃI"
        Else
            strdv = " and km=0"
            If strboloc = "" Then strboloc = "XUẤT HÀNG HOÁ DỊCH VỤ" Else strboloc = strboloc & " - HÀNG HOÁ DỊCH VỤ"
        End If
        ' Department, employee and seller each add one condition when filled. Doubled quotes keep
        ' the text inside its N'...' literal.
        If cobMaBP.Text <> "" Then strnhanvien = " and nv.mabp=N'" & Replace(cobMaBP.Text, "'", "''") & "'" Else strnhanvien = ""
        If cobMaNV.Text <> "" Then If strnhanvien <> "" Then strnhanvien = strnhanvien & " and hd.manv=N'" & Replace(cobMaNV.Text, "'", "''") & "'" Else strnhanvien = " and hd.manv=N'" & Replace(cobMaNV.Text, "'", "''") & "'"
        If cobMaNVSell.Text <> "" Then If strnhanvien <> "" Then strnhanvien = strnhanvien & " and hd.manvsell=N'" & Replace(cobMaNVSell.Text, "'", "''") & "'" Else strnhanvien = " and hd.manvsell=N'" & Replace(cobMaNVSell.Text, "'", "''") & "'"
        If cobThanhToan.Text = "" Then strthanhtoan = "" Else strthanhtoan = " and hd.httt=N'" & Replace(cobThanhToan.Text, "'", "''") & "'"
        ' The category name box only decides whether the filter applies; the code compared with
        ' mh.maloai comes from cobMaloai.
        If cobTenLoai.Text = "" Then strloaihang = "" Else strloaihang = " and mh.maloai=N'" & Replace(cobMaloai.Text, "'", "''") & "'"
        ' Likewise, the customer name box enables the filter and cobMaKH supplies the code.
        If cobKhachHang.Text = "" Then strkhachhang = "" Else strkhachhang = " and hd.makh=N'" & Replace(cobMaKH.Text, "'", "''") & "'"

        Select Case cobLoai.Text
            Case "Tháng"
                If dThang.Text = "" Then
                    MsgBox("Chưa chọn tháng")
                    dThang.Focus()
                    Exit Sub
                End If
                ' The first two characters of dThang give the month and the last four the year,
                ' and Val turns each into a plain number for the SQL.
                dk = " WHERE hd.thang=" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " and hd.nam=" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4)) & strhuy & strnhanvien & strthanhtoan & strloaihang & strkhachhang & strdv
                gd = "Tháng " & dThang.Text
            Case "Giai đoạn"
                If dTuThang.Text = "" Then
                    MsgBox("Chưa chọn tháng bắt đầu")
                    dTuThang.Focus()
                    Exit Sub
                End If
                If dDenThang.Text = "" Then
                    MsgBox("Chưa chọn tháng kết thúc")
                    dDenThang.Focus()
                    Exit Sub
                End If
                ' The day difference is negative only when the end date precedes the start date,
                ' so equal dates pass as a one-day range.
                If DateDiff(DateInterval.Day, Me.dTuThang.DateTime.Date, Me.dDenThang.DateTime.Date) < 0 Then
                    MsgBox("Ngày bắt đầu và ngày kết thúc không hợp lệ")
                    dTuThang.Focus()
                    Exit Sub
                End If
                ' The range ends at 23:59:59 of the last day, so slips created later that day are
                ' still included.
                dk = " WHERE hd.ngaylap BETWEEN '" & tungay2 & " 00:00:00 AM' and '" & denngay2 & " 23:59:59 PM'" & strhuy & strnhanvien & strthanhtoan & strloaihang & strkhachhang & strdv
                gd = "Từ ngày " & dTuThang.Text & " đến ngày " & dDenThang.Text
            Case "Quý"
                ' Val returns 0 for non-numeric text, so that case is rejected here. Numbers above
                ' 4 pass this check but match no Case below, which leaves dk empty.
                If Val(cobQuy.Text) <= 0 Then
                    MsgBox("Quý không hợp lệ")
                    cobQuy.Focus()
                    Exit Sub
                End If
                If dNam.Text = "" Then
                    MsgBox("Năm không hợp lệ")
                    dNam.Focus()
                    Exit Sub
                End If
                ' Quarter n covers months 3n-2 to 3n: quarter 3 gives months 7 to 9 of the year in
                ' dNam.
                Select Case Val(cobQuy.Text)
                    Case 1
                        dk = " WHERE (hd.thang>=1 and hd.thang<= 3) and hd.nam=" & Val(dNam.Text) & strhuy & strnhanvien & strthanhtoan & strloaihang & strkhachhang & strdv
                        gd = "Quý 1 năm " & dNam.Text
                    Case 2
                        dk = " WHERE (hd.thang>=4 and hd.thang<= 6) and hd.nam=" & Val(dNam.Text) & strhuy & strnhanvien & strthanhtoan & strloaihang & strkhachhang & strdv
                        gd = "Quý 2 năm " & dNam.Text
                    Case 3
                        dk = " WHERE (hd.thang>=7 and hd.thang<= 9) and hd.nam=" & Val(dNam.Text) & strhuy & strnhanvien & strthanhtoan & strloaihang & strkhachhang & strdv
                        gd = "Quý 3 năm " & dNam.Text
                    Case 4
                        dk = " WHERE (hd.thang>=10 and hd.thang<= 12) and hd.nam=" & Val(dNam.Text) & strhuy & strnhanvien & strthanhtoan & strloaihang & strkhachhang & strdv
                        gd = "Quý 4 năm " & dNam.Text
                End Select
            Case "Năm"
                If dNam.Text = "" Then
                    MsgBox("Năm không hợp lệ")
                    dNam.Focus()
                    Exit Sub
                End If
                dk = " WHERE hd.nam=" & Val(dNam.Text) & strhuy & strnhanvien & strthanhtoan & strloaihang & strkhachhang & strdv
                gd = "Năm " & dNam.Text
        End Select
    End Sub

    Private Sub cmdXem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdXem.Click
        nhanflash = "Đang nạp dữ liệu..."
        My.Forms.frmFlash.Show()
        ' DoEvents lets the splash form paint before the blocking database work begins.
        Application.DoEvents()
        ' XemTK leaves dk empty when it exits on a validation message; nothing is loaded then.
        XemTK()
        If dk = "" Then
            My.Forms.frmFlash.Close()
            Exit Sub
        End If
        ' These loads run only once XemTK has produced a non-empty dk.
        ThongKeTheoPhieu()
        ThongKeGroupPhieu()
        ThongKeChiTiet()
        My.Forms.frmFlash.Close()
    End Sub
End Class
