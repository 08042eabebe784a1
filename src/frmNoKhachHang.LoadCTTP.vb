' Builds a customer's debt ledger in GridView3 for the period chosen in cobLoai: a date range, a
' month, a quarter or a year. Credit-sale slips from tbl_phieuxuat are loaded first through a data
' adapter, which creates the bound table and its six columns. Invoices, taken from the electronic
' or the paper table depending on ts_sdhddt, are then appended to that same table one row at a
' time through ClsDuLieu readers, and debt-payment receipts follow the same way. After the rows
' are sorted by date, a running balance that starts from dauky is written into the last column. A
' splash form stays up while this runs, and the print button is enabled when GridView2 or
' GridView3 has rows.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmNoKhachHang
    Inherits Form

    ''' <summary>
    ''' makh is pasted into every query as a customer filter, and each query reads only rows with
    ''' that customer code. The rows come from three sources in a fixed order: slips, then invoices,
    ''' then receipts. The balance is computed only after all of them have been added.
    ''' </summary>
    Private Sub LoadCTTP(ByVal makh As String)
        ' Doubling each single quote keeps a code that contains an apostrophe inside the N'...'
        ' literal it is pasted into below. Without this, the string would end early and the query
        ' would fail.
        makh = Replace(makh, "'", "''")
        ' The message is set before Show so the splash opens with it. DoEvents lets the splash
        ' paint before the blocking database calls start.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        ' cn serves only the two reader queries further down. The first query goes through a data
        ' adapter that uses connectstring directly.
        Dim cn As New ClsDuLieu
        Dim i As Integer
        Dim sqlstr As String
        Dim ds, dscn As SqlClient.SqlDataReader
        Dim p As Double
        Dim m1, m2 As String
        Dim ngay, thang As String
        ' A day below 10 is padded, so day 5 becomes "05". m1 ends up month first, for example
        ' "07/05/" followed by the year for day 5 of month 7. This is the order the BETWEEN
        ' literals below are built with.
        If dTungay.DateTime.Day < 10 Then
            ngay = "0" & dTungay.DateTime.Day
        Else
            ngay = dTungay.DateTime.Day
        End If
        If dTungay.DateTime.Month < 10 Then
            thang = "0" & dTungay.DateTime.Month
        Else
            thang = dTungay.DateTime.Month
        End If
        m1 = thang & "/" & ngay & "/" & dTungay.DateTime.Year

        'Ngay cn
        If dDenngay.DateTime.Day < 10 Then
            ' The end date gets the same padding. It is later joined with 23:59:59, so rows timed
            ' during the last selected day still fall inside the range.
            ngay = "0" & dDenngay.DateTime.Day
        Else
            ngay = dDenngay.DateTime.Day
        End If
        If dDenngay.DateTime.Month < 10 Then
            thang = "0" & dDenngay.DateTime.Month
        Else
            thang = dDenngay.DateTime.Month
        End If
        m2 = thang & "/" & ngay & "/" & dDenngay.DateTime.Year

        ' "Ngày" filters on the slip timestamp between m1 and m2. "Tháng", "Quý" and "Năm" filter
        ' on the stored thang and nam columns. Those use Val of the combo text, so blank or
        ' non-numeric text becomes 0. Every branch keeps only slips whose httt marks them as sold
        ' on credit.
        Select Case cobLoai.Text
            Case "Ngày"
                ' This result defines the column types of dt_table. The credit and balance columns
                ' are cast to FLOAT so they can later hold non-zero amounts; a plain 0 would make
                ' them integer columns.
                sqlstr = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencovat as [Phát sinh nợ], CAST(0 AS FLOAT) as [Phát sinh có],CAST(0 AS FLOAT) as [Dư cuối] from tbl_phieuxuat p WHERE p.httt=N'Công nợ' and (p.ngaylap BETWEEN '" & m1 & " 00:00:00 AM' AND '" & m2 & " 23:59:59 PM') And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
            Case "Tháng"
                sqlstr = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencovat as [Phát sinh nợ], CAST(0 AS FLOAT) as [Phát sinh có],CAST(0 AS FLOAT) as [Dư cuối] from tbl_phieuxuat p WHERE p.httt=N'Công nợ' and p.thang = " & Val(cobThang.Text) & " And p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
            Case "Quý"
                ' Quarter n covers months 3n-2 to 3n, so quarter 2 is months 4 to 6. Val returns 0
                ' for text that is not a number, which falls to Case Else and lists no rows. The
                ' invoice and receipt selects below have no Case Else, so they keep that text too.
                Select Case CInt(Val(cobQuy.Text))
                    Case 1
                        sqlstr = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencovat as [Phát sinh nợ], CAST(0 AS FLOAT) as [Phát sinh có],CAST(0 AS FLOAT) as [Dư cuối] from tbl_phieuxuat p WHERE p.httt=N'Công nợ' and p.thang >=1 and p.thang<=3 And p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
                    Case 2
                        sqlstr = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencovat as [Phát sinh nợ], CAST(0 AS FLOAT) as [Phát sinh có],CAST(0 AS FLOAT) as [Dư cuối] from tbl_phieuxuat p WHERE p.httt=N'Công nợ' and p.thang >=4 and p.thang<=6 And p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
                    Case 3
                        sqlstr = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencovat as [Phát sinh nợ], CAST(0 AS FLOAT) as [Phát sinh có],CAST(0 AS FLOAT) as [Dư cuối] from tbl_phieuxuat p WHERE p.httt=N'Công nợ' and p.thang >=7 and p.thang<=9 And p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
                    Case 4
                        sqlstr = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencovat as [Phát sinh nợ], CAST(0 AS FLOAT) as [Phát sinh có],CAST(0 AS FLOAT) as [Dư cuối] from tbl_phieuxuat p WHERE p.httt=N'Công nợ' and p.thang >=10 and p.thang<=12 And p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
                    Case Else
                        sqlstr = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencovat as [Phát sinh nợ], CAST(0 AS FLOAT) as [Phát sinh có],CAST(0 AS FLOAT) as [Dư cuối] from tbl_phieuxuat p WHERE 1 = 0"
                End Select
            Case "Năm"
                sqlstr = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencovat as [Phát sinh nợ], CAST(0 AS FLOAT) as [Phát sinh có],CAST(0 AS FLOAT) as [Dư cuối] from tbl_phieuxuat p WHERE p.httt=N'Công nợ' and p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
        End Select

        ' Fill creates dt_table with the six aliased columns. The DataView over it becomes the
        ' grid source. Rows that GridView3 adds later land in this same table, which is why the
        ' other sources can be merged into it.
        dt_adapter = New SqlClient.SqlDataAdapter(sqlstr, connectstring)
        dt_table = New DataTable("tbl_phieuthu")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv3.DataSource = dt_view
        ' Indexes 0 to 5 are the six aliased columns in query order. Contains makes the
        ' auto-filter row match any part of a cell instead of only its start.
        For i = 0 To 5
            GridView3.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next i

        'Ngay phat sinh
        GridView3.Columns(0).DisplayFormat.FormatString = "dd/MM/yyyy"
        ' The date is shown day first, even though the SQL literals were built month first.
        GridView3.Columns(0).DisplayFormat.FormatType = FormatType.Custom
        'Phát sinh nợ
        GridView3.Columns(3).DisplayFormat.FormatString = "n0"
        GridView3.Columns(3).DisplayFormat.FormatType = FormatType.Custom
        'Phát sinh có
        GridView3.Columns(4).DisplayFormat.FormatString = "n0"
        GridView3.Columns(4).DisplayFormat.FormatType = FormatType.Custom
        'Du cuoi
        GridView3.Columns(5).DisplayFormat.FormatString = "n0"
        GridView3.Columns(5).DisplayFormat.FormatType = FormatType.Custom

        ' The footer sums only the debit and credit columns. A sum of running balances would not
        ' be a balance, so the balance column gets no summary.
        GridView3.Columns(3).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView3.Columns(3).SummaryItem.DisplayFormat = "{0:n0}"

        GridView3.Columns(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView3.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"

        '-------------------------------------Hóa đơn điện tử------------------------------------------------
        If ts_sdhddt = 1 Then

            'Neu la ngay
            Select Case cobLoai.Text
                ' Only sqlstr is chosen here; the query runs once both branches are done. A value
                ' of 1 reads tbl_hoadondientu, and any other value reads tbl_hoadonxuat.
                Case "Ngày"
                    ' These plain 0 columns do not change any types, because dt_table already
                    ' exists. The reader loop copies values by position into the grid.
                    sqlstr = "select p.ngayph as [Ngày phát sinh], p.sohd as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadondientu p WHERE p.httt=N'Công nợ' and (p.ngayph BETWEEN '" & m1 & " 00:00:00 AM' AND '" & m2 & " 23:59:59 PM') And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
                Case "Tháng"
                    sqlstr = "select p.ngayph as [Ngày phát sinh], p.sohd as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadondientu p WHERE p.httt=N'Công nợ' and p.thang = " & Val(cobThang.Text) & " And p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
                Case "Quý"
                    Select Case CInt(Val(cobQuy.Text))
                        Case 1
                            sqlstr = "select p.ngayph as [Ngày phát sinh], p.sohd as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadondientu p WHERE p.httt=N'Công nợ' and p.thang >=1 and p.thang<=3 And p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
                        Case 2
                            sqlstr = "select p.ngayph as [Ngày phát sinh], p.sohd as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadondientu p WHERE p.httt=N'Công nợ' and p.thang >=4 and p.thang<=6 And p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
                        Case 3
                            sqlstr = "select p.ngayph as [Ngày phát sinh], p.sohd as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadondientu p WHERE p.httt=N'Công nợ' and p.thang >=7 and p.thang<=9 And p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
                        Case 4
                            sqlstr = "select p.ngayph as [Ngày phát sinh], p.sohd as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadondientu p WHERE p.httt=N'Công nợ' and p.thang >=10 and p.thang<=12 And p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
                    End Select
                Case "Năm"
                    sqlstr = "select p.ngayhd as [Ngày phát sinh], p.sophieu as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadondientu p WHERE p.httt=N'Công nợ' and p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
            End Select
        Else
            '----------------------------------Xuất hóa đơn từ 2010---------------------------------------------
            Select Case cobLoai.Text
                ' In the paper-invoice table, ngayhd is the date used for both the range filter
                ' and the sort.
                Case "Ngày"
                    sqlstr = "select p.ngayhd as [Ngày phát sinh], p.sohd as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadonxuat p WHERE p.httt=N'Công nợ' and (p.ngayhd BETWEEN '" & m1 & " 00:00:00 AM' AND '" & m2 & " 23:59:59 PM') And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
                Case "Tháng"
                    sqlstr = "select p.ngayhd as [Ngày phát sinh], p.sohd as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadonxuat p WHERE p.httt=N'Công nợ' and p.thang = " & Val(cobThang.Text) & " And p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
                Case "Quý"
                    Select Case CInt(Val(cobQuy.Text))
                        Case 1
                            sqlstr = "select p.ngayhd as [Ngày phát sinh], p.sohd as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadonxuat p WHERE p.httt=N'Công nợ' and p.thang >=1 and p.thang<=3 And p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
                        Case 2
                            sqlstr = "select p.ngayhd as [Ngày phát sinh], p.sohd as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadonxuat p WHERE p.httt=N'Công nợ' and p.thang >=4 and p.thang<=6 And p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
                        Case 3
                            sqlstr = "select p.ngayhd as [Ngày phát sinh], p.sohd as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadonxuat p WHERE p.httt=N'Công nợ' and p.thang >=7 and p.thang<=9 And p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
                        Case 4
                            sqlstr = "select p.ngayhd as [Ngày phát sinh], p.sohd as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadonxuat p WHERE p.httt=N'Công nợ' and p.thang >=10 and p.thang<=12 And p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
                    End Select
                Case "Năm"
                    sqlstr = "select p.ngayhd as [Ngày phát sinh], p.sophieu as [Số hiệu],p.ghichu as [Diễn giải nội dung], p.tiencov as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_hoadonxuat p WHERE p.httt=N'Công nợ' and p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
            End Select
        End If


        '---------------------------------------Phiếu Hóa đơn--------------------------------------------
        dscn = cn.ExeCuteReader(sqlstr)
        ' The Catch closes the splash before rethrowing, so an error while reading or adding rows
        ' does not leave it open. Finally closes the reader on both paths.
        Try
        While dscn.Read
            With GridView3
                ' AddNewRow starts a grid row, the setters fill its cells from reader positions 0
                ' to 3, and UpdateCurrentRow commits it into dt_table through the DataView.
                .AddNewRow()
                .SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), .Columns(0), dscn.GetValue(0))
                ' GetString needs column 1 to be a non-null string. A NULL invoice number throws
                ' here and ends up in the Catch.
                .SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), .Columns(1), dscn.GetString(1))
                .SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), .Columns(2), dscn.GetValue(2))
                .SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), .Columns(3), dscn.GetValue(3))
                ' An invoice only raises the debt, so its credit is 0. The balance cell gets 0 for
                ' now and is overwritten by the running-balance loop at the end.
                .SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), .Columns(4), 0)
                'Du cuoi = Du dau + No phat sinh + Co phat sinh (Co phat sinh giam an)
                .SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), .Columns(5), 0)
                .UpdateCurrentRow()
            End With
        End While
        Catch
            frmFlash.Close()
            Throw
        Finally
            dscn.Close()
        End Try


        ' These receipts are selected with truno = 1 and filtered with the same period rules as
        ' the invoice queries.
        Select Case cobLoai.Text
            Case "Ngày"
                sqlstr = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Diễn giải nội dung], p.sotien as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_phieuthu p WHERE p.truno=1 and (p.ngaylap BETWEEN '" & m1 & " 00:00:00 AM' AND '" & m2 & " 23:59:59 PM') And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"

            Case "Tháng"
                sqlstr = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Diễn giải nội dung], p.sotien as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_phieuthu p WHERE p.truno=1 and p.thang = " & Val(cobThang.Text) & " And p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"

            Case "Quý"
                Select Case CInt(Val(cobQuy.Text))
                    Case 1
                        sqlstr = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Diễn giải nội dung], p.sotien as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_phieuthu p WHERE p.truno=1 and p.thang >=1 and p.thang<=3 And p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
                    Case 2
                        sqlstr = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Diễn giải nội dung], p.sotien as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_phieuthu p WHERE p.truno=1 and p.thang >=4 and p.thang<=6 And p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
                    Case 3
                        sqlstr = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Diễn giải nội dung], p.sotien as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_phieuthu p WHERE p.truno=1 and p.thang >=7 and p.thang<=9 And p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
                    Case 4
                        sqlstr = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Diễn giải nội dung], p.sotien as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_phieuthu p WHERE p.truno=1 and p.thang >=10 and p.thang<=12 And p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
                End Select

            Case "Năm"
                sqlstr = "select p.ngaylap as [Ngày phát sinh], p.sophieu as [Số hiệu],p.noidung as [Diễn giải nội dung], p.sotien as [Phát sinh nợ], 0 as [Phát sinh có],0 as [Dư cuối] from tbl_phieuthu p WHERE p.truno=1 and  p.nam = " & Val(cobNam.Text) & " And p.makh = N'" & makh & "' ORDER BY [Ngày phát sinh]"
        End Select
        ' Receipt rows are appended to the same bound table as the slips and invoices.
        ds = cn.ExeCuteReader(sqlstr)
        While ds.Read
            With GridView3
                .AddNewRow()
                .SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), .Columns(0), ds.GetValue(0))
                .SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), .Columns(1), ds.GetString(1))
                .SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), .Columns(2), ds.GetValue(2))
                ' The SQL aliases the receipt amount as the debit column, but the reader works by
                ' position. Here the debit is set to 0, and the amount from position 3 goes into
                ' the credit column, so a receipt lowers the balance.
                .SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), .Columns(3), 0)
                .SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), .Columns(4), ds.GetValue(3))
                'Du cuoi = Du dau + No phat sinh + Co phat sinh (Co phat sinh giam an)
                .SetRowCellValue(GridView3.GetRowHandle(GridView3.DataRowCount), .Columns(5), 0)
                .UpdateCurrentRow()
            End With
        End While
        ' The reader is closed before the grid is sorted and the balance is written.
        ds.Close()

        ' Rows were appended source by source, so they are out of date order. The sort must come
        ' before the balance loop, because that loop walks the visible rows 0 to RowCount - 1 in
        ' display order.
        GridView3.Columns(0).SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        ' p starts from dauky, the opening balance kept on the form. Each row then adds its debit
        ' and subtracts its credit.
        p = dauky
        ' RowCount and GetVisibleRowHandle follow the sorted, filtered display, so balances
        ' accumulate in date order. For example, with dauky at 1,000,000, an invoice of 500,000
        ' gives 1,500,000, and a later receipt of 300,000 gives 1,200,000.
        For i = 0 To GridView3.RowCount - 1
            Dim dong As Integer = GridView3.GetVisibleRowHandle(i)
            p = p + GridView3.GetRowCellValue(dong, "Phát sinh nợ") - GridView3.GetRowCellValue(dong, "Phát sinh có")
            GridView3.SetRowCellValue(dong, GridView3.Columns(5), p)
        Next
        'Da cot
        GridView3.BestFitColumns()
        ' BestFitColumns sizes every column to its content. The description column is then held at
        ' 200 and given a memo editor, which shows long text on several lines instead of widening
        ' the grid.
        GridView3.Columns(2).Width = 200
        GridView3.Columns(2).ColumnEdit = RepositoryItemMemoEdit1

        ' The splash closes only after the grid is filled and the balances are written. DoEvents
        ' lets it vanish from the screen right away.
        frmFlash.Close()
        Application.DoEvents()


        ' The print button stays disabled only when both GridView2 and GridView3 are empty. If
        ' either one has rows, it is enabled.
        If GridView2.RowCount <= 0 Then
            If GridView3.RowCount <= 0 Then cmdInCT.Enabled = False Else cmdInCT.Enabled = True
        Else
            cmdInCT.Enabled = True
        End If
    End Sub

End Class
