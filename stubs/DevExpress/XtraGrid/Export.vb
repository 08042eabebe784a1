' Stand-in for DevExpress WinForms (XtraGrid export): GridView.ExportToXls writes the view's captions,
' the rows it shows (filtered, sorted) and its footer totals to an Excel 97-2003 workbook (NPOI HSSF).

Namespace DevExpress.XtraGrid.Export

    ''' <summary>
    ''' Only data rows are written, one per row handle below DataRowCount, so a grouped view is
    ''' exported without its group rows. DevExpress's ExportToXls writes the group rows as well.
    ''' </summary>
    Friend NotInheritable Class GridXlsExporter

        Public Shared Sub Export(view As DevExpress.XtraGrid.Views.Grid.GridView, filePath As String)
            Dim dir As String = System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(filePath))
            If dir <> "" AndAlso Not System.IO.Directory.Exists(dir) Then System.IO.Directory.CreateDirectory(dir)
            Using fs As New System.IO.FileStream(filePath, System.IO.FileMode.Create, System.IO.FileAccess.Write)
                Export(view, fs)
            End Using
        End Sub

        Public Shared Sub Export(view As DevExpress.XtraGrid.Views.Grid.GridView, stream As System.IO.Stream)
            Dim wb As New NPOI.HSSF.UserModel.HSSFWorkbook()
            Dim sheet As NPOI.SS.UserModel.ISheet = wb.CreateSheet("Sheet")
            Dim cols As List(Of DevExpress.XtraGrid.Columns.GridColumn) = view.VisibleColumnsList

            Dim headFont As NPOI.SS.UserModel.IFont = wb.CreateFont()
            headFont.IsBold = True
            Dim headStyle As NPOI.SS.UserModel.ICellStyle = wb.CreateCellStyle()
            headStyle.SetFont(headFont)
            Dim dateStyle As NPOI.SS.UserModel.ICellStyle = wb.CreateCellStyle()
            ' Every date cell gets this fixed day/month/year format whatever the column's
            ' DisplayFormat says, so a time of day is never shown. DevExpress's export carries the
            ' column's own format into the sheet instead.
            dateStyle.DataFormat = wb.CreateDataFormat().GetFormat("dd/mm/yyyy")
            Dim numStyles As New Dictionary(Of String, NPOI.SS.UserModel.ICellStyle)

            Dim header As NPOI.SS.UserModel.IRow = sheet.CreateRow(0)
            For i As Integer = 0 To cols.Count - 1
                Dim cell As NPOI.SS.UserModel.ICell = header.CreateCell(i)
                cell.SetCellValue(cols(i).Caption)
                cell.CellStyle = headStyle
            Next

            Dim rowIndex As Integer = 1
            For h As Integer = 0 To view.DataRowCount - 1
                Dim xr As NPOI.SS.UserModel.IRow = sheet.CreateRow(rowIndex)
                rowIndex += 1
                For i As Integer = 0 To cols.Count - 1
                    Dim v As Object = view.GetRowCellValue(h, cols(i))
                    If v Is Nothing OrElse TypeOf v Is DBNull Then Continue For
                    Dim cell As NPOI.SS.UserModel.ICell = xr.CreateCell(i)
                    If TypeOf v Is DateTime Then
                        cell.SetCellValue(CDate(v))
                        cell.CellStyle = dateStyle
                    ElseIf IsNumber(v) Then
                        cell.SetCellValue(Convert.ToDouble(v))
                        Dim fmt As String = ExcelNumberFormat(cols(i).DisplayFormat.FormatString)
                        If fmt <> "" Then cell.CellStyle = NumberStyle(wb, numStyles, fmt)
                    ElseIf TypeOf v Is Boolean Then
                        cell.SetCellValue(CBool(v))
                    Else
                        cell.SetCellValue(cols(i).GetDisplayText(v))
                    End If
                Next
            Next

            If view.OptionsView.ShowFooter Then
                Dim fr As NPOI.SS.UserModel.IRow = Nothing
                For i As Integer = 0 To cols.Count - 1
                    If cols(i).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.None Then Continue For
                    If fr Is Nothing Then fr = sheet.CreateRow(rowIndex)
                    Dim cell As NPOI.SS.UserModel.ICell = fr.CreateCell(i)
                    cell.SetCellValue(cols(i).SummaryItem.SummaryText)
                    cell.CellStyle = headStyle
                Next
            End If

            For i As Integer = 0 To cols.Count - 1
                sheet.SetColumnWidth(i, Math.Min(255, Math.Max(8, cols(i).Width \ 7)) * 256)
            Next
            wb.Write(stream)
        End Sub

        Private Shared Function NumberStyle(wb As NPOI.HSSF.UserModel.HSSFWorkbook, cache As Dictionary(Of String, NPOI.SS.UserModel.ICellStyle), fmt As String) As NPOI.SS.UserModel.ICellStyle
            Dim st As NPOI.SS.UserModel.ICellStyle = Nothing
            If cache.TryGetValue(fmt, st) Then Return st
            st = wb.CreateCellStyle()
            st.DataFormat = wb.CreateDataFormat().GetFormat(fmt)
            cache(fmt) = st
            Return st
        End Function

        ' .NET "n0"/"n2"/"#,##0" formats as Excel number formats.
        Private Shared Function ExcelNumberFormat(f As String) As String
            If f Is Nothing OrElse f = "" Then Return ""
            Dim m As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(f, "^\{?0?:?[nN](\d*)\}?$")
            If m.Success Then
                Dim n As Integer = If(m.Groups(1).Value = "", 2, CInt(m.Groups(1).Value))
                Return "#,##0" & If(n > 0, "." & New String("0"c, n), "")
            End If
            If f.IndexOfAny({"#"c, "0"c}) >= 0 AndAlso Not f.Contains("{") Then Return f
            Return ""
        End Function

        Private Shared Function IsNumber(v As Object) As Boolean
            Return TypeOf v Is Byte OrElse TypeOf v Is Short OrElse TypeOf v Is Integer OrElse TypeOf v Is Long OrElse
                TypeOf v Is Single OrElse TypeOf v Is Double OrElse TypeOf v Is Decimal
        End Function
    End Class

End Namespace
