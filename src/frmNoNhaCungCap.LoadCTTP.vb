' Builds the detailed debt ledger for one supplier in GridView3 over a period picked in cobLoai: a
' day range from two date editors, or a month, quarter or year from combo boxes. Credit purchase
' receipts are filled through a data adapter into a new bound table. Credit purchase invoices and
' debt-paying vouchers are then read and appended to that table row by row, with the invoices in
' the debit column and the vouchers in the credit column. After every source is in, the grid is
' sorted by date and a running balance seeded from dauky is written into the last column. LoadNam
' fills the year combo that the month, quarter and year filters read.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns

Partial Public Class frmNoNhaCungCap
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills GridView3 for supplier code mancc from three sources in a fixed order. The adapter
    ''' fill must come first, since it creates the table and the six columns that the later reader
    ''' loops add rows to. The method assumes GridView3 displays gv3's data, because it indexes that
    ''' view's columns 0 to 5 right after binding. The dauky field must already hold the starting
    ''' balance.
    ''' </summary>
    Private Sub LoadCTTP(ByVal mancc As String)

        Dim i As Integer
        Dim idx As Integer
        ' DoEvents lets the flash form paint before the blocking queries run; it is closed again
        ' near the end, or in the Catch if reading invoices fails.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim cls As New ClsDuLieu
        Dim drd1, drd2 As SqlDataReader
        Dim sql As String
        Dim tungay, denngay As String
        Dim ngay As String
        ' Day and month are zero-padded and joined month first, so day 5 of month 3 becomes
        ' "03/05/" followed by the year. Both bounds are then used with times that span the whole
        ' first and last day.
        If dTungay.DateTime.Day < 10 Then
            ngay = "0" & dTungay.DateTime.Day
        Else
            ngay = dTungay.DateTime.Day
        End If
        Dim thang As String
        If dTungay.DateTime.Month < 10 Then
            thang = "0" & dTungay.DateTime.Month
        Else
            thang = dTungay.DateTime.Month
        End If
        tungay = thang & "/" & ngay & "/" & dTungay.DateTime.Year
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
        ' Doubling each apostrophe keeps a supplier code such as O'Hara inside the N'...' literal
        ' that every query below builds.
        mancc = Replace(mancc, "'", "''")
        Select Case cobLoai.Text
            Case "Ngày"
                ' The two CAST(0 AS FLOAT) columns give the filled DataTable floating-point Phát
                ' sinh có and Dư cuối columns. Later code stores payment amounts and running
                ' balances there, which would otherwise go into integer columns inferred from a
                ' bare 0.
                sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencovat as [Phát sinh nợ], CAST(0 AS FLOAT) as [Phát sinh có],CAST(0 AS FLOAT) as [Dư cuối] from tbl_phieunhap p WHERE p.httt=N'Công nợ' and (p.ngaylap BETWEEN '" + tungay + " 00:00:00 AM' AND '" + denngay + " 23:59:59 PM') And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
            Case "Tháng"
                sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencovat as [Phát sinh nợ], CAST(0 AS FLOAT) as [Phát sinh có],CAST(0 AS FLOAT) as [Dư cuối] from tbl_phieunhap p WHERE p.httt=N'Công nợ' and p.thang = " & Val(cobThang.Text) & " And p.nam = " & Val(cobNam.Text) & " And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
            Case "Quý"
                ' Val gives 0 for non-numeric text. Only quarters 1 to 4 map to month ranges: 1–3,
                ' 4–6, 7–9 and 10–12. Any other value falls to Case Else and lists no rows; the
                ' invoice and payment selects below have no Case Else, so they keep that text too.
                Dim iQuy As Integer = Val(cobQuy.Text)
                Select Case iQuy
                    Case 1
                        sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencovat as [Phát sinh nợ], CAST(0 AS FLOAT) as [Phát sinh có],CAST(0 AS FLOAT) as [Dư cuối] from tbl_phieunhap p WHERE p.httt=N'Công nợ' and p.thang >=1 and p.thang<=3" & " And p.nam = " & Val(cobNam.Text) & " And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
                    Case 2
                        sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencovat as [Phát sinh nợ], CAST(0 AS FLOAT) as [Phát sinh có],CAST(0 AS FLOAT) as [Dư cuối] from tbl_phieunhap p WHERE p.httt=N'Công nợ' and p.thang >=4 and p.thang<=6" & " And p.nam = " & Val(cobNam.Text) & " And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
                    Case 3
                        sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencovat as [Phát sinh nợ], CAST(0 AS FLOAT) as [Phát sinh có],CAST(0 AS FLOAT) as [Dư cuối] from tbl_phieunhap p WHERE p.httt=N'Công nợ' and p.thang >=7 and p.thang<=9" & " And p.nam = " & Val(cobNam.Text) & " And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
                    Case 4
                        sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencovat as [Phát sinh nợ], CAST(0 AS FLOAT) as [Phát sinh có],CAST(0 AS FLOAT) as [Dư cuối] from tbl_phieunhap p WHERE p.httt=N'Công nợ' and p.thang >=10 and p.thang<=12" & " And p.nam = " & Val(cobNam.Text) & " And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
                    Case Else
                        sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencovat as [Phát sinh nợ], CAST(0 AS FLOAT) as [Phát sinh có],CAST(0 AS FLOAT) as [Dư cuối] from tbl_phieunhap p WHERE 1 = 0"
                End Select
            Case "Năm"
                sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencovat as [Phát sinh nợ], CAST(0 AS FLOAT) as [Phát sinh có],CAST(0 AS FLOAT) as [Dư cuối] from tbl_phieunhap p WHERE p.httt=N'Công nợ' and p.nam = " & Val(cobNam.Text) & " And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
        End Select
        ' A new DataTable is created on each call, so rows appended by an earlier call are dropped
        ' rather than added to.
        dt_adapter = New SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("tbl_phieuthu")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv3.DataSource = dt_view

        ' All six columns returned by the query get a Contains auto-filter, so typing part of a
        ' voucher number or note matches it.
        For i = 0 To 5
            GridView3.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        GridView3.Columns(0).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView3.Columns(0).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView3.Columns(3).DisplayFormat.FormatString = "n0"
        GridView3.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView3.Columns(4).DisplayFormat.FormatString = "n0"
        GridView3.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView3.Columns(5).DisplayFormat.FormatString = "n0"
        GridView3.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        ' Only the debit and credit columns are summed; a total of the running-balance column
        ' would have no meaning.
        GridView3.Columns(3).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView3.Columns(3).SummaryItem.DisplayFormat = "{0:n0}"

        GridView3.Columns(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView3.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"

        ' Credit purchase invoices. The plain 0 columns here do not affect the table schema,
        ' because the loop below reads the values by position and writes 0 to columns 4 and 5
        ' itself.
        Select Case cobLoai.Text
            Case "Ngày"
                sql = "select p.ngayhd as [Ngày phát sinh], p.sohd as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadonnhap p WHERE p.httt=N'Công nợ' and (p.ngayhd BETWEEN '" + tungay + " 00:00:00 AM' AND '" + denngay + " 23:59:59 PM') And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
            Case "Tháng"
                sql = "select p.ngayhd as [Ngày phát sinh], p.sohd as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadonnhap p WHERE p.httt=N'Công nợ' and p.thang = " & Val(cobThang.Text) & " And p.nam = " & Val(cobNam.Text) & " And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
            Case "Quý"
                Dim iQuy As Integer = Val(cobQuy.Text)
                Select Case iQuy
                    Case 1
                        sql = "select p.ngayhd as [Ngày phát sinh], p.sohd as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadonnhap p WHERE p.httt=N'Công nợ' and p.thang >=1 and p.thang<=3" & " And p.nam = " & Val(cobNam.Text) & " And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
                    Case 2
                        sql = "select p.ngayhd as [Ngày phát sinh], p.sohd as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadonnhap p WHERE p.httt=N'Công nợ' and p.thang >=4 and p.thang<=6" & " And p.nam = " & Val(cobNam.Text) & " And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
                    Case 3
                        sql = "select p.ngayhd as [Ngày phát sinh], p.sohd as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadonnhap p WHERE p.httt=N'Công nợ' and p.thang >=7 and p.thang<=9" & " And p.nam = " & Val(cobNam.Text) & " And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
                    Case 4
                        sql = "select p.ngayhd as [Ngày phát sinh], p.sohd as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadonnhap p WHERE p.httt=N'Công nợ' and p.thang >=10 and p.thang<=12" & " And p.nam = " & Val(cobNam.Text) & " And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
                End Select
            Case "Năm"
                sql = "select p.ngayhd as [Ngày phát sinh], p.sohd as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadonnhap p WHERE p.httt=N'Công nợ' and p.nam = " & Val(cobNam.Text) & " And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
        End Select
        drd2 = cls.ExeCuteReader(sql)
        Try
        Do While drd2.Read
            ' Each cell is addressed by GetRowHandle(DataRowCount), the position just past the
            ' rows already committed. UpdateCurrentRow then commits the row into the bound table,
            ' so on the next pass the count has grown by one and the next row gets a fresh
            ' position.
            GridView3.AddNewRow()
            GridView3.SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), GridView3.Columns(0), drd2.GetValue(0))
            ' GetValue passes a NULL number or note through as DBNull, so such rows still load.
            GridView3.SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), GridView3.Columns(1), drd2.GetValue(1))
            GridView3.SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), GridView3.Columns(2), drd2.GetValue(2))
            GridView3.SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), GridView3.Columns(3), drd2.GetValue(3))
            GridView3.SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), GridView3.Columns(4), 0)
            GridView3.SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), GridView3.Columns(5), 0)
            GridView3.UpdateCurrentRow()
        Loop
        Catch
            ' The flash form is closed before rethrowing so it does not stay on screen after a
            ' failed read. The Finally block closes the reader whether or not the read fails.
            frmFlash.Close()
            Throw
        Finally
        drd2.Close()
        End Try

        Select Case cobLoai.Text
            Case "Ngày"
                ' Payment vouchers that pay down debt (truno=1). The amount is still aliased Phát
                ' sinh nợ, but the loop below reads it by position and puts it in column 4, the
                ' credit side.
                sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Diễn giải nội dung], p.sotien as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_phieuchi p WHERE p.truno=1 and (p.ngaylap BETWEEN '" + tungay + " 00:00:00 AM' AND '" + denngay + " 23:59:59 PM') And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
            Case "Tháng"
                sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Diễn giải nội dung], p.sotien as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_phieuchi p WHERE p.truno=1 and p.thang = " & Val(cobThang.Text) & " And p.nam = " & Val(cobNam.Text) & " And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
            Case "Quý"
                Dim iQuy As Integer = Val(cobQuy.Text)
                Select Case iQuy
                    Case 1
                        sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Diễn giải nội dung], p.sotien as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_phieuchi p WHERE p.truno=1 and p.thang >=1 and p.thang<=3" & " And p.nam = " & Val(cobNam.Text) & " And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
                    Case 2
                        sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Diễn giải nội dung], p.sotien as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_phieuchi p WHERE p.truno=1 and p.thang >=4 and p.thang<=6" & " And p.nam = " & Val(cobNam.Text) & " And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
                    Case 3
                        sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Diễn giải nội dung], p.sotien as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_phieuchi p WHERE p.truno=1 and p.thang >=7 and p.thang<=9" & " And p.nam = " & Val(cobNam.Text) & " And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
                    Case 4
                        sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Diễn giải nội dung], p.sotien as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_phieuchi p WHERE p.truno=1 and p.thang >=10 and p.thang<=12" & " And p.nam = " & Val(cobNam.Text) & " And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
                End Select
            Case "Năm"
                sql = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Diễn giải nội dung], p.sotien as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_phieuchi p WHERE p.truno=1 and  p.nam = " & Val(cobNam.Text) & " And p.mancc = N'" & mancc & "' ORDER BY [Ngày phát sinh]"
        End Select

        drd1 = cls.ExeCuteReader(sql)
        Do While drd1.Read
            GridView3.AddNewRow()
            GridView3.SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), GridView3.Columns(0), drd1.GetValue(0))
            GridView3.SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), GridView3.Columns(1), drd1.GetValue(1))
            GridView3.SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), GridView3.Columns(2), drd1.GetValue(2))
            GridView3.SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), GridView3.Columns(3), 0)
            ' Payments reduce what is owed, so the amount goes into Phát sinh có and the debit
            ' cell is set to 0.
            GridView3.SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), GridView3.Columns(4), drd1.GetValue(3))
            GridView3.SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), GridView3.Columns(5), 0)
            GridView3.UpdateCurrentRow()
        Loop
        drd1.Close()
        ' Rows from the three sources were appended in source order. Sorting by date first makes
        ' the balance loop below walk the rows in date order across all three sources.
        GridView3.Columns(0).SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        ' The balance loop walks visible rows in the sorted order, adding debit and subtracting
        ' credit. For example, a dauky of 1,000,000, then an invoice of 500,000 gives 1,500,000,
        ' and a following payment of 300,000 leaves 1,200,000 in Dư cuối.
        Dim iSodu As Double = dauky
        For idx = 0 To GridView3.RowCount - 1
            Dim dong As Integer = GridView3.GetVisibleRowHandle(idx)
            iSodu = iSodu + GridView3.GetRowCellValue(dong, "Phát sinh nợ") - GridView3.GetRowCellValue(dong, "Phát sinh có")
            GridView3.SetRowCellValue(dong, GridView3.Columns(5), iSodu)
        Next idx
        GridView3.BestFitColumns()
        ' The description column is fixed at 200 after the best fit so long notes do not widen it.
        ' The memo editor shows them over several lines instead.
        GridView3.Columns(2).Width = 200
        GridView3.Columns(2).ColumnEdit = RepositoryItemMemoEdit1
        frmFlash.Close()
        Application.DoEvents()
        ' Printing stays available while either GridView2 or this ledger has rows. It is disabled
        ' only when both are empty.
        If GridView2.RowCount <= 0 Then
            If GridView3.RowCount <= 0 Then
                cmdInCT.Enabled = False
            Else
                cmdInCT.Enabled = True
            End If
        Else
            cmdInCT.Enabled = True
        End If
    End Sub

    Private Sub frmNoNhaCungCap_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The form handles Escape itself and closes.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' Fills cobNam with the 21 years from ten before to ten after the current year, then selects
    ''' the current year. The Val(cobNam.Text) calls in LoadCTTP therefore get a year by default.
    ''' </summary>
    Private Sub LoadNam()
        Dim i As Integer
        Dim nam, nam1, nam2 As Integer

        cobNam.Properties.Items.Clear()
        nam = Now.Date.Year
        nam1 = nam - 10
        nam2 = nam + 10
        For i = nam1 To nam2
            cobNam.Properties.Items.Add(i)
        Next
        cobNam.Text = nam
    End Sub
End Class
