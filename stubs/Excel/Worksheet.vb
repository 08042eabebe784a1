' Stand-in for Microsoft.Office.Interop.Excel.Worksheet: one NPOI sheet; cells are addressed 1-based as in Excel.
Namespace Microsoft.Office.Interop.Excel

    Public Class Worksheet
        Private ReadOnly _book As Workbook
        Friend ReadOnly Npoi As ISheet

        Friend Sub New(ByVal book As Workbook, ByVal sheet As ISheet)
            _book = book
            Npoi = sheet
        End Sub

        Public ReadOnly Property Application As Application
            Get
                Return _book.App
            End Get
        End Property

        Friend ReadOnly Property SoDongMax As Integer
            Get
                Return _book.Npoi.SpreadsheetVersion.MaxRows
            End Get
        End Property

        Friend ReadOnly Property SoCotMax As Integer
            Get
                Return _book.Npoi.SpreadsheetVersion.MaxColumns
            End Get
        End Property

        ' Every row of the sheet.
        Public ReadOnly Property Rows As Global.Microsoft.Office.Interop.Excel.Range
            Get
                Return New Global.Microsoft.Office.Interop.Excel.Range(Me, 1, 1, SoDongMax, SoCotMax, Global.Microsoft.Office.Interop.Excel.Range.Kieu.Dong)
            End Get
        End Property

        ' Every cell of the sheet.
        Public ReadOnly Property Cells As Global.Microsoft.Office.Interop.Excel.Range
            Get
                Return New Global.Microsoft.Office.Interop.Excel.Range(Me, 1, 1, SoDongMax, SoCotMax, Global.Microsoft.Office.Interop.Excel.Range.Kieu.O)
            End Get
        End Property

        ' From the first to the last row and column that hold a value (A1 on an empty sheet).
        Public ReadOnly Property UsedRange As Global.Microsoft.Office.Interop.Excel.Range
            Get
                ' Only cells holding a value count, unlike Excel, whose used range also takes in
                ' cells that are only formatted.
                Dim d1 As Integer = 0, d2 As Integer = 0, c1 As Integer = 0, c2 As Integer = 0
                For Each r As IRow In Npoi
                    For Each c As ICell In r
                        If Not Global.Microsoft.Office.Interop.Excel.Range.OTrong(c) Then
                            If d1 = 0 OrElse r.RowNum + 1 < d1 Then d1 = r.RowNum + 1
                            If r.RowNum + 1 > d2 Then d2 = r.RowNum + 1
                            If c1 = 0 OrElse c.ColumnIndex + 1 < c1 Then c1 = c.ColumnIndex + 1
                            If c.ColumnIndex + 1 > c2 Then c2 = c.ColumnIndex + 1
                        End If
                    Next
                Next
                If d1 = 0 Then Return New Global.Microsoft.Office.Interop.Excel.Range(Me, 1, 1, 1, 1, Global.Microsoft.Office.Interop.Excel.Range.Kieu.O)
                Return New Global.Microsoft.Office.Interop.Excel.Range(Me, d1, c1, d2, c2, Global.Microsoft.Office.Interop.Excel.Range.Kieu.O)
            End Get
        End Property

        ' An address such as "A1" or "A1:C3".
        Public ReadOnly Property Range(ByVal Cell1 As Object) As Global.Microsoft.Office.Interop.Excel.Range
            Get
                ' Only a cell address is understood here, unlike Excel, which also accepts a
                ' defined name for Cell1 and takes an optional Cell2.
                Dim p() As String = CStr(Cell1).Replace("$", "").Split(":"c)
                Dim o1 As New Global.NPOI.SS.Util.CellReference(p(0))
                Dim o2 As New Global.NPOI.SS.Util.CellReference(p(p.Length - 1))
                Return New Global.Microsoft.Office.Interop.Excel.Range(Me, o1.Row + 1, o1.Col + 1, o2.Row + 1, o2.Col + 1, Global.Microsoft.Office.Interop.Excel.Range.Kieu.O)
            End Get
        End Property

        ' Makes this the active sheet of its workbook.
        Public Sub [Select]()
            Dim i As Integer = _book.Npoi.GetSheetIndex(Npoi)
            _book.Npoi.SetActiveSheet(i)
            _book.Npoi.SetSelectedTab(i)
        End Sub
    End Class

End Namespace
