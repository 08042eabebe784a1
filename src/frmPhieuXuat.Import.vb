' Adds one line item to the GridView2 grid of this form, then recomputes the VAT and grand total
' from the grid's column 7 summary. When ts_trukhohang is 1 and ts_loaidv is 0, it first reads the
' tbl_tonkho row chosen by Layid for the item and the month and year of dNgayLap. The available
' quantity there (toncuoi+xuattam-choxuat) must be at least sl; if so, sl is reserved by adding it
' to choxuat before the row is added. A shortage or a missing stock row shows a message and
' returns, leaving the grid and totals untouched.
Imports System.Drawing.Printing.PrinterSettings

Partial Public Class frmPhieuXuat
    Inherits System.Windows.Forms.Form

    Public Sub Import(mahang As String, tenhang As String, dvt As String, bh As Integer, serial As String, sl As Integer, gia As Double, tt As Double)
        Dim rs As SqlClient.SqlDataReader
        Dim dl As New ClsDuLieu
        Dim sqlgiuhang As String, id As Integer

        Dim sql As String

        ' id is computed on every path and written to column 10 even when no stock check runs.
        id = Layid(mahang, dNgayLap.DateTime.Month, dNgayLap.DateTime.Year)

        If ts_trukhohang = 1 Then
            If ts_loaidv = 0 Then

                ' Only rows with positive availability match, so a row whose availability is zero
                ' or negative reads as no stock, not as a shortage. Example: toncuoi 10, xuattam
                ' 2, choxuat 5 gives 7 available.
                sql = "select id,toncuoi+xuattam-choxuat,mamh,dongia,choxuat from tbl_tonkho where (toncuoi+xuattam-choxuat)>0 and mamh=N'" & Replace(mahang, "'", "''") & "' and thang=" & dNgayLap.DateTime.Month & " and nam=" & dNgayLap.DateTime.Year & " and id=" & id

                rs = dl.ExeCuteReader(sql)
                If rs.Read Then
                    ' Column 1 is the computed availability. With 7 available, sl 8 is refused and
                    ' sl 7 passes, because equality is allowed.
                    If (rs.GetValue(1) < sl) Then
                        MsgBox("Số lượng mặt hàng: " & tenhang & "[" & mahang & "]" & " trong kho tháng " & dNgayLap.DateTime.Month & "/" & dNgayLap.DateTime.Year & " chỉ còn " & rs.GetValue(1) & vbCr & "Không đủ xuất với số lượng: " & sl & vbCr)
                        rs.Close()
                        Exit Sub
                    Else
                        rs.Close()
                        ' The reservation is written to the database before the grid row is added.
                        ' Later checks for the same id subtract it through choxuat.
                        sqlgiuhang = "update tbl_tonkho set choxuat=choxuat+" & sl & " where id=" & id
                        dl.ExeCuteNonquery(sqlgiuhang)

                        GridView2.AddNewRow()
                        ' Cell positions 0 to 10 are fixed by index, so reordering the grid's
                        ' columns would shift every value written below.
                        Dim rowHandle As Integer = GridView2.GetRowHandle(GridView2.DataRowCount)
                        GridView2.SetRowCellValue(rowHandle, GridView2.Columns(0), mahang)
                        GridView2.SetRowCellValue(rowHandle, GridView2.Columns(1), tenhang)
                        GridView2.SetRowCellValue(rowHandle, GridView2.Columns(2), dvt)
                        GridView2.SetRowCellValue(rowHandle, GridView2.Columns(3), bh)
                        GridView2.SetRowCellValue(rowHandle, GridView2.Columns(4), serial)
                        GridView2.SetRowCellValue(rowHandle, GridView2.Columns(5), sl)
                        GridView2.SetRowCellValue(rowHandle, GridView2.Columns(6), gia)
                        GridView2.SetRowCellValue(rowHandle, GridView2.Columns(7), tt)
                        ' Column 8 receives ts_loaidv, column 9 always 0, and column 10 the stock
                        ' id.
                        GridView2.SetRowCellValue(rowHandle, GridView2.Columns(8), ts_loaidv)
                        GridView2.SetRowCellValue(rowHandle, GridView2.Columns(9), 0)
                        GridView2.SetRowCellValue(rowHandle, GridView2.Columns(10), id)
                        GridView2.BestFitColumns()
                        GridView2.UpdateCurrentRow()
                        ' Refreshes the column 7 summary that the VAT and total calculation below
                        ' reads.
                        GridView2.UpdateSummary()
                    End If
                Else
                    MsgBox("Mặt hàng: " & tenhang & "[" & mahang & "] không có tồn kho tại thời điểm tháng " & dNgayLap.DateTime.Month & "/" & dNgayLap.DateTime.Year & vbCr)
                    rs.Close()
                    Exit Sub
                End If


            Else
                ' A non-zero ts_loaidv adds the row with no stock query and no reservation.
                GridView2.AddNewRow()
                Dim rowHandle As Integer = GridView2.GetRowHandle(GridView2.DataRowCount)
                GridView2.SetRowCellValue(rowHandle, GridView2.Columns(0), mahang)
                GridView2.SetRowCellValue(rowHandle, GridView2.Columns(1), tenhang)
                GridView2.SetRowCellValue(rowHandle, GridView2.Columns(2), dvt)
                GridView2.SetRowCellValue(rowHandle, GridView2.Columns(3), bh)
                GridView2.SetRowCellValue(rowHandle, GridView2.Columns(4), serial)
                GridView2.SetRowCellValue(rowHandle, GridView2.Columns(5), sl)
                GridView2.SetRowCellValue(rowHandle, GridView2.Columns(6), gia)
                GridView2.SetRowCellValue(rowHandle, GridView2.Columns(7), tt)
                GridView2.SetRowCellValue(rowHandle, GridView2.Columns(8), ts_loaidv)
                GridView2.SetRowCellValue(rowHandle, GridView2.Columns(9), 0)
                GridView2.SetRowCellValue(rowHandle, GridView2.Columns(10), id)
                GridView2.BestFitColumns()
                GridView2.UpdateCurrentRow()
                GridView2.UpdateSummary()
            End If
        Else
            ' Any ts_trukhohang other than 1 skips the stock check entirely.
            GridView2.AddNewRow()
            Dim rowHandle As Integer = GridView2.GetRowHandle(GridView2.DataRowCount)
            GridView2.SetRowCellValue(rowHandle, GridView2.Columns(0), mahang)
            GridView2.SetRowCellValue(rowHandle, GridView2.Columns(1), tenhang)
            GridView2.SetRowCellValue(rowHandle, GridView2.Columns(2), dvt)
            GridView2.SetRowCellValue(rowHandle, GridView2.Columns(3), bh)
            GridView2.SetRowCellValue(rowHandle, GridView2.Columns(4), serial)
            GridView2.SetRowCellValue(rowHandle, GridView2.Columns(5), sl)
            GridView2.SetRowCellValue(rowHandle, GridView2.Columns(6), gia)
            GridView2.SetRowCellValue(rowHandle, GridView2.Columns(7), tt)
            GridView2.SetRowCellValue(rowHandle, GridView2.Columns(8), ts_loaidv)
            GridView2.SetRowCellValue(rowHandle, GridView2.Columns(9), 0)
            GridView2.SetRowCellValue(rowHandle, GridView2.Columns(10), id)
            GridView2.BestFitColumns()
            GridView2.UpdateCurrentRow()
            GridView2.UpdateSummary()
        End If

        ' Reached only after a row was added, because both failure paths exit earlier.
        txtMaMH.Text = ""
        ' VAT is cobVat percent of the column 7 sum, rounded to whole units away from zero.
        ' Example: 10% of 12345 is 1234.5, which becomes 1235.
        Me.txtTienVat.EditValue = Math.Round(Val(Me.cobVat.EditValue) / 100 * Me.GridView2.Columns(7).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
        ' The total adds the rounded VAT to the sum and rounds again. Example: 1235 + 12345 =
        ' 13580.
        Me.txtTongtien.EditValue = Math.Round(Val(Me.txtTienVat.EditValue) + Me.GridView2.Columns(7).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
        txtMaMH.Focus()
    End Sub

End Class
