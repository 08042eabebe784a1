' Adds one item line to the invoice grid GridView2 and then recomputes the VAT amount and grand
' total fields. When ts_trukhohd is 1 and ts_loaidv is 0, Import first checks the item's stock row
' in tbl_tonkhohd for the month and year of dNgayHD. If there is enough stock, or the user accepts
' going negative, it reserves the quantity by raising choxuat on that row and then adds the grid
' line. In every other case it skips the stock check and only adjusts the price before adding the
' line.
Imports System.Data.SqlClient

Partial Public Class frmHoaDonXuat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All arguments are ByVal, so adjusting gia and tt changes only local copies. The incoming tt
    ''' is never used: it is always replaced by sl * gia before the row is written.
    ''' </summary>
    Public Sub Import(ByVal mahang As String, ByVal tenhang As String, ByVal dvt As String, ByVal sl As Integer, ByVal gia As Double, ByVal tt As Double)

        Dim cls As New ClsDuLieu
        ' idtonkho stays 0 on paths that skip stock lookup, and that 0 is what goes into grid
        ' column 8.
        Dim co As Boolean, idtonkho As Integer
        Dim sSql As String
        Dim sqlstring As String

        If ts_trukhohd = 1 Then
            If ts_loaidv = 0 Then
                ' Doubling single quotes keeps mahang inside its N'...' literal, while month and
                ' year are numeric. With top 1 and order by id, the lowest id wins when several
                ' rows match. Column 1 is the free quantity, toncuoi minus what is already
                ' reserved in choxuat.
                sSql = "select top 1 id,toncuoi-choxuat,mamh,dongia,choxuat from tbl_tonkhohd where mamh=N'" & Replace(mahang, "'", "''") & "' and thang=" & dNgayHD.DateTime.Month & " and nam=" & dNgayHD.DateTime.Year & " order by id"
                Dim dtreader As SqlDataReader = cls.ExeCuteReader(sSql)
                If dtreader.Read Then
                    idtonkho = dtreader.GetValue(0)
                    ' Only a strict shortfall blocks the line. For example, toncuoi 10 and choxuat
                    ' 4 give 6 free: sl 6 passes, but sl 8 triggers the prompt or message.
                    If dtreader.GetValue(1) < sl Then
                        co = True
                        ' ts_amkho = 1 lets the user override the shortfall with a yes/no prompt.
                        ' Otherwise the line is refused.
                        If ts_amkho = 1 Then

                            If MsgBox("Số lượng mặt hàng: " & tenhang & "[" & mahang & "]" & " trong kho tháng " & dNgayHD.DateTime.Month & "/" & dNgayHD.DateTime.Year & " chỉ còn " & dtreader.GetValue(1) & Chr(13) & "Không đủ xuất với số lượng: " & sl & Chr(13) & "Bạn muốn xuất âm kho không?", MsgBoxStyle.YesNo) = vbYes Then

                                dtreader.Close()
                                ' Jumps forward to the shared reservation code below. The reader
                                ' is closed here and closed again there, which SqlDataReader
                                ' tolerates.
                                GoTo xuatam
                            Else
                                dtreader.Close()
                                Exit Sub
                            End If
                        Else
                            MsgBox("Số lượng mặt hàng: " & tenhang & "[" & mahang & "]" & " trong kho tháng " & dNgayHD.DateTime.Month & "/" & dNgayHD.DateTime.Year & " chỉ còn " & dtreader.GetValue(1) & Chr(13) & "Không đủ xuất với số lượng: " & sl & Chr(13))
                            dtreader.Close()
                            Exit Sub

                        End If


                    End If
' Reached both by falling through when stock suffices and by the GoTo after an accepted shortfall.
xuatam:

                    dtreader.Close()
                    ' With ts_tinhgiaxuat = 0, a positive price is only rounded to ts_sole
                    ' decimals and any price of zero or less becomes 0. Otherwise the price is
                    ' treated as VAT-inclusive and divided out: VAT 10 and gia 110 give 100.
                    ' Math.Round here uses its default banker's rounding, unlike the
                    ' away-from-zero rounding of the totals.
                    If ts_tinhgiaxuat = 0 Then
                        If gia > 0 Then
                            gia = Math.Round(gia, ts_sole)
                        Else
                            gia = 0
                        End If
                    Else
                        If ts_tinhsolamtron = 0 Then
                            ' If Val reads the VAT field as 0, the divisor is 1 and gia is
                            ' unchanged. This variant keeps full precision.
                            gia = gia / (1 + Val(txtVat.EditValue) / 100)
                        Else
                            gia = Math.Round(gia / (1 + Val(txtVat.EditValue) / 100), ts_sole)
                        End If
                    End If
                    tt = sl * gia
                    ' Raising choxuat before the grid row exists means a later Import of the same
                    ' item in the same month sees less free stock, even if this invoice is never
                    ' saved.
                    sqlstring = "update tbl_tonkhohd set choxuat=choxuat+" & sl & " where id=" & idtonkho
                    cls.ExeCuteNonquery(sqlstring)
                    GridView2.AddNewRow()
                    ' Cells are addressed by column position, so the grid's column order must
                    ' stay: code, name, unit, quantity, price, amount, ts_loaidv, a fixed 0, and
                    ' stock row id. Column 5 feeds the totals below.
                    Dim rHandle As Integer = GridView2.GetRowHandle(GridView2.DataRowCount)
                    GridView2.SetRowCellValue(rHandle, GridView2.Columns(0), mahang)
                    GridView2.SetRowCellValue(rHandle, GridView2.Columns(1), tenhang)
                    GridView2.SetRowCellValue(rHandle, GridView2.Columns(2), dvt)
                    GridView2.SetRowCellValue(rHandle, GridView2.Columns(3), sl)
                    GridView2.SetRowCellValue(rHandle, GridView2.Columns(4), gia)
                    GridView2.SetRowCellValue(rHandle, GridView2.Columns(5), tt)
                    GridView2.SetRowCellValue(rHandle, GridView2.Columns(6), ts_loaidv)
                    GridView2.SetRowCellValue(rHandle, GridView2.Columns(7), 0)
                    GridView2.SetRowCellValue(rHandle, GridView2.Columns(8), idtonkho)
                    GridView2.BestFitColumns()
                    GridView2.UpdateCurrentRow()
                    ' Refreshes the column 5 summary that the VAT and total calculation reads
                    ' after this block.
                    GridView2.UpdateSummary()
                Else
                    ' No stock row exists for this item in the invoice month.
                    If ts_amkho = 1 Then
                        If MsgBox("Mặt hàng " & tenhang & "[" & mahang & "]" & " không có tồn kho tại thời điểm tháng " & dNgayHD.DateTime.Month & "/" & dNgayHD.DateTime.Year & Chr(13) & "Bạn muốn xuất âm kho không?", MsgBoxStyle.YesNo) = vbYes Then
                            dtreader.Close()
                            ' The stock row id comes from Layid for this item, month and year, and
                            ' is then reserved the same way as an existing row.
                            idtonkho = Layid(mahang, dNgayHD.DateTime.Month, dNgayHD.DateTime.Year)
                        Else
                            dtreader.Close()
                            Exit Sub
                        End If

                        ' Here the reservation runs before the price is computed. The two steps
                        ' are independent, so the order has no effect on the result.
                        sqlstring = "update tbl_tonkhohd set choxuat=choxuat+" & sl & " where id=" & idtonkho
                        cls.ExeCuteNonquery(sqlstring)
                        If ts_tinhgiaxuat = 0 Then
                            If gia > 0 Then
                                gia = Math.Round(gia, ts_sole)
                            Else
                                gia = 0
                            End If
                        Else
                            If ts_tinhsolamtron = 0 Then
                                gia = gia / (1 + Val(txtVat.EditValue) / 100)
                            Else
                                gia = Math.Round(gia / (1 + Val(txtVat.EditValue) / 100), ts_sole)
                            End If
                        End If
                        tt = sl * gia
                        GridView2.AddNewRow()
                        Dim rHandle As Integer = GridView2.GetRowHandle(GridView2.DataRowCount)
                        GridView2.SetRowCellValue(rHandle, GridView2.Columns(0), mahang)
                        GridView2.SetRowCellValue(rHandle, GridView2.Columns(1), tenhang)
                        GridView2.SetRowCellValue(rHandle, GridView2.Columns(2), dvt)
                        GridView2.SetRowCellValue(rHandle, GridView2.Columns(3), sl)
                        GridView2.SetRowCellValue(rHandle, GridView2.Columns(4), gia)
                        GridView2.SetRowCellValue(rHandle, GridView2.Columns(5), tt)
                        GridView2.SetRowCellValue(rHandle, GridView2.Columns(6), ts_loaidv)
                        GridView2.SetRowCellValue(rHandle, GridView2.Columns(7), 0)
                        GridView2.SetRowCellValue(rHandle, GridView2.Columns(8), idtonkho)
                        GridView2.BestFitColumns()
                        GridView2.UpdateCurrentRow()
                        GridView2.UpdateSummary()
                    Else
                        ' Reports zero available stock, because no row was found.
                        MsgBox("Số lượng mặt hàng: " & tenhang & "[" & mahang & "]" & " trong kho tháng " & dNgayHD.DateTime.Month & "/" & dNgayHD.DateTime.Year & " chỉ còn " & 0 & Chr(13) & "Không đủ xuất với số lượng: " & sl & Chr(13))
                        dtreader.Close()
                        Exit Sub
                    End If
                End If
            Else
                ' For a nonzero ts_loaidv, stock is neither checked nor reserved, and idtonkho
                ' stays 0.
                If ts_tinhgiaxuat = 0 Then
                    If gia > 0 Then
                        gia = Math.Round(gia, ts_sole)
                    Else
                        gia = 0
                    End If
                Else
                    If ts_tinhsolamtron = 0 Then
                        gia = gia / (1 + Val(txtVat.EditValue) / 100)
                    Else
                        gia = Math.Round(gia / (1 + Val(txtVat.EditValue) / 100), ts_sole)
                    End If
                End If
                tt = sl * gia
                GridView2.AddNewRow()
                Dim rHandle As Integer = GridView2.GetRowHandle(GridView2.DataRowCount)
                GridView2.SetRowCellValue(rHandle, GridView2.Columns(0), mahang)
                GridView2.SetRowCellValue(rHandle, GridView2.Columns(1), tenhang)
                GridView2.SetRowCellValue(rHandle, GridView2.Columns(2), dvt)
                GridView2.SetRowCellValue(rHandle, GridView2.Columns(3), sl)
                GridView2.SetRowCellValue(rHandle, GridView2.Columns(4), gia)
                GridView2.SetRowCellValue(rHandle, GridView2.Columns(5), tt)
                GridView2.SetRowCellValue(rHandle, GridView2.Columns(6), ts_loaidv)
                GridView2.SetRowCellValue(rHandle, GridView2.Columns(7), 0)
                GridView2.SetRowCellValue(rHandle, GridView2.Columns(8), idtonkho)
                GridView2.BestFitColumns()
                GridView2.UpdateCurrentRow()
                GridView2.UpdateSummary()
            End If
        Else
            ' Stock deduction is turned off, so only the price rules apply.
            If ts_tinhgiaxuat = 0 Then
                If gia > 0 Then
                    gia = Math.Round(gia, ts_sole)
                Else
                    gia = 0
                End If
            Else
                If ts_tinhsolamtron = 0 Then
                    gia = gia / (1 + Val(txtVat.EditValue) / 100)
                Else
                    gia = Math.Round(gia / (1 + Val(txtVat.EditValue) / 100), ts_sole)
                End If
            End If
            tt = sl * gia
            GridView2.AddNewRow()
            Dim rHandle As Integer = GridView2.GetRowHandle(GridView2.DataRowCount)
            GridView2.SetRowCellValue(rHandle, GridView2.Columns(0), mahang)
            GridView2.SetRowCellValue(rHandle, GridView2.Columns(1), tenhang)
            GridView2.SetRowCellValue(rHandle, GridView2.Columns(2), dvt)
            GridView2.SetRowCellValue(rHandle, GridView2.Columns(3), sl)
            GridView2.SetRowCellValue(rHandle, GridView2.Columns(4), gia)
            GridView2.SetRowCellValue(rHandle, GridView2.Columns(5), tt)
            GridView2.SetRowCellValue(rHandle, GridView2.Columns(6), ts_loaidv)
            GridView2.SetRowCellValue(rHandle, GridView2.Columns(7), 0)
            GridView2.SetRowCellValue(rHandle, GridView2.Columns(8), idtonkho)
            GridView2.BestFitColumns()

            GridView2.UpdateCurrentRow()
            GridView2.UpdateSummary()
        End If
        ' The VAT amount is the VAT percent of the column 5 sum, rounded to whole units away from
        ' zero. For example, VAT 10 and a sum of 12345 give 1234.5, which becomes 1235.
        txtTienVat.EditValue = Math.Round(Val(txtVat.EditValue) / 100 * GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
        ' Reads back the VAT field just set, so this must follow the line above. Continuing the
        ' example: 12345 + 1235 = 13580.
        txtTongTien.EditValue = Math.Round(Val(txtTienVat.EditValue) + GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)


        ' Clears the item code box and returns focus to it for the next entry.
        txtMaMH.Text = ""
        txtMaMH.Focus()

    End Sub

End Class
