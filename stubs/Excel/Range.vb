' Stand-in for Microsoft.Office.Interop.Excel.Range: a block of cells (1-based rows and columns) of a Worksheet,
' seen as cells, or (from .Rows) as rows. Values are read from and written to the NPOI cells.
Namespace Microsoft.Office.Interop.Excel

    Public Class Range
        Friend Enum Kieu
            O
            Dong
        End Enum

        Private ReadOnly _sheet As Worksheet
        Private ReadOnly _kieu As Kieu
        Friend ReadOnly Dong1 As Integer, Cot1 As Integer, Dong2 As Integer, Cot2 As Integer

        Friend Sub New(ByVal sheet As Worksheet, ByVal d1 As Integer, ByVal c1 As Integer, ByVal d2 As Integer, ByVal c2 As Integer, ByVal k As Kieu)
            _sheet = sheet
            Dong1 = d1 : Cot1 = c1 : Dong2 = d2 : Cot2 = c2
            _kieu = k
        End Sub

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(_sheet, Dong1, Cot1, Dong2, Cot2, Kieu.Dong)
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(_sheet, Dong1, Cot1, Dong2, Cot2, Kieu.O)
            End Get
        End Property

        ' Number of rows when seen as rows, else number of cells.
        Public ReadOnly Property Count As Integer
            Get
                If _kieu = Kieu.Dong Then Return Dong2 - Dong1 + 1
                Return CInt(CLng(Dong2 - Dong1 + 1) * CLng(Cot2 - Cot1 + 1))
            End Get
        End Property

        ' Rows(i): the i-th row of the block. Cells(r, c): the cell at row r, column c counted from the top-left
        ' corner; Cells(n): the n-th cell, row by row.
        Default Public ReadOnly Property Item(ByVal RowIndex As Object, Optional ByVal ColumnIndex As Object = Nothing) As Range
            Get
                Dim i As Integer = CInt(RowIndex)
                Dim coCot As Boolean = ColumnIndex IsNot Nothing AndAlso Not TypeOf ColumnIndex Is System.Reflection.Missing
                If _kieu = Kieu.Dong Then
                    Return New Range(_sheet, Dong1 + i - 1, Cot1, Dong1 + i - 1, Cot2, Kieu.O)
                End If
                If coCot Then
                    Return New Range(_sheet, Dong1 + i - 1, Cot1 + CInt(ColumnIndex) - 1, Dong1 + i - 1, Cot1 + CInt(ColumnIndex) - 1, Kieu.O)
                End If
                Dim soCot As Integer = Cot2 - Cot1 + 1
                Dim d As Integer = Dong1 + (i - 1) \ soCot
                Dim c As Integer = Cot1 + (i - 1) Mod soCot
                Return New Range(_sheet, d, c, d, c, Kieu.O)
            End Get
        End Property

        ' The block bounded by blank rows and columns around the top-left cell.
        Public ReadOnly Property CurrentRegion As Range
            Get
                Dim d1 As Integer = Dong1, c1 As Integer = Cot1, d2 As Integer = Dong1, c2 As Integer = Cot1
                Dim doi As Boolean = True
                While doi
                    doi = False
                    While d1 > 1 AndAlso CoGiaTri(d1 - 1, d1 - 1, c1 - 1, c2 + 1)
                        d1 -= 1 : doi = True
                    End While
                    While d2 < _sheet.SoDongMax AndAlso CoGiaTri(d2 + 1, d2 + 1, c1 - 1, c2 + 1)
                        d2 += 1 : doi = True
                    End While
                    If c1 > 1 AndAlso CoGiaTri(d1 - 1, d2 + 1, c1 - 1, c1 - 1) Then c1 -= 1 : doi = True
                    If c2 < _sheet.SoCotMax AndAlso CoGiaTri(d1 - 1, d2 + 1, c2 + 1, c2 + 1) Then c2 += 1 : doi = True
                End While
                Return New Range(_sheet, d1, c1, d2, c2, Kieu.O)
            End Get
        End Property

        Public ReadOnly Property Resize(Optional ByVal RowSize As Object = Nothing, Optional ByVal ColumnSize As Object = Nothing) As Range
            Get
                Dim d2 As Integer = Dong2, c2 As Integer = Cot2
                If RowSize IsNot Nothing AndAlso Not TypeOf RowSize Is System.Reflection.Missing Then d2 = Dong1 + CInt(RowSize) - 1
                If ColumnSize IsNot Nothing AndAlso Not TypeOf ColumnSize Is System.Reflection.Missing Then c2 = Cot1 + CInt(ColumnSize) - 1
                Return New Range(_sheet, Dong1, Cot1, d2, c2, _kieu)
            End Get
        End Property

        ' The value of the top-left cell: Nothing when blank, else String, Double, Date or Boolean. Setting it
        ' writes the value into every cell of the block.
        Public Property Value(Optional ByVal RangeValueDataType As Object = Nothing) As Object
            Get
                ' Only the top-left cell is read and RangeValueDataType is ignored, so a
                ' multi-cell block gives one value, unlike Excel, which returns a two-dimensional
                ' array for a block of more than one cell.
                Return GiaTri(LayO(Dong1, Cot1, False))
            End Get
            Set(ByVal v As Object)
                ' Every cell gets the same value, and an array falls through to its ToString text,
                ' unlike Excel, which spreads a two-dimensional array over the cells of the block.
                For d As Integer = Dong1 To Dong2
                    For c As Integer = Cot1 To Cot2
                        GhiO(LayO(d, c, True), v)
                    Next
                Next
            End Set
        End Property

        ' Inserts as many rows as the block has, above its first row; the rows below move down.
        Public Function Insert(Optional ByVal Shift As Object = Nothing, Optional ByVal CopyOrigin As Object = Nothing) As Object
            ' Shift and CopyOrigin are ignored and whole sheet rows are always moved down, unlike
            ' Excel, which can shift cells to the right and, unless the block spans entire rows,
            ' moves only the block's own columns.
            Dim s As ISheet = _sheet.Npoi
            Dim n As Integer = Dong2 - Dong1 + 1
            If s.PhysicalNumberOfRows > 0 AndAlso Dong1 - 1 <= s.LastRowNum Then
                s.ShiftRows(Dong1 - 1, s.LastRowNum, n)
            End If
            Return True
        End Function

        Private Function LayO(ByVal d As Integer, ByVal c As Integer, ByVal tao As Boolean) As ICell
            Dim r As IRow = _sheet.Npoi.GetRow(d - 1)
            If r Is Nothing Then
                If Not tao Then Return Nothing
                r = _sheet.Npoi.CreateRow(d - 1)
            End If
            Dim o As ICell = r.GetCell(c - 1)
            If o Is Nothing AndAlso tao Then o = r.CreateCell(c - 1)
            Return o
        End Function

        Private Function CoGiaTri(ByVal d1 As Integer, ByVal d2 As Integer, ByVal c1 As Integer, ByVal c2 As Integer) As Boolean
            For d As Integer = Math.Max(d1, 1) To d2
                If _sheet.Npoi.GetRow(d - 1) Is Nothing Then Continue For
                For c As Integer = Math.Max(c1, 1) To c2
                    If Not OTrong(LayO(d, c, False)) Then Return True
                Next
            Next
            Return False
        End Function

        Friend Shared Function OTrong(ByVal o As ICell) As Boolean
            If o Is Nothing Then Return True
            If o.CellType = CellType.Blank Then Return True
            If o.CellType = CellType.String AndAlso String.IsNullOrEmpty(o.StringCellValue) Then Return True
            Return False
        End Function

        Private Shared Function GiaTri(ByVal o As ICell) As Object
            If o Is Nothing Then Return Nothing
            Dim k As CellType = o.CellType
            If k = CellType.Formula Then k = o.CachedFormulaResultType
            Select Case k
                Case CellType.Numeric
                    If DateUtil.IsCellDateFormatted(o) Then Return o.DateCellValue
                    Return o.NumericCellValue
                Case CellType.String
                    If o.StringCellValue = "" Then Return Nothing
                    Return o.StringCellValue
                Case CellType.Boolean
                    Return o.BooleanCellValue
                Case CellType.Error
                    Return -2146826288 + CInt(o.ErrorCellValue)
                Case Else
                    Return Nothing
            End Select
        End Function

        Private Shared Sub GhiO(ByVal o As ICell, ByVal v As Object)
            If v Is Nothing OrElse TypeOf v Is DBNull Then
                o.SetBlank()
            ElseIf TypeOf v Is Boolean Then
                o.SetCellValue(CBool(v))
            ElseIf TypeOf v Is Date Then
                o.SetCellValue(CDate(v))
            ElseIf TypeOf v Is String Then
                o.SetCellValue(CStr(v))
            ElseIf IsNumeric(v) Then
                o.SetCellValue(CDbl(v))
            Else
                o.SetCellValue(v.ToString())
            End If
        End Sub
    End Class

End Namespace
