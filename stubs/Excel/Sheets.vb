' Stand-in for Microsoft.Office.Interop.Excel.Sheets: the worksheets of a workbook, by name or 1-based index.
Namespace Microsoft.Office.Interop.Excel

    ''' <summary>
    ''' Only the indexer is offered; Excel's Sheets also has Count, Add and For Each enumeration,
    ''' which this stub lacks.
    ''' </summary>
    Public Class Sheets
        Private ReadOnly _book As Workbook
        Private ReadOnly _ds As New Dictionary(Of ISheet, Worksheet)

        Friend Sub New(ByVal book As Workbook)
            _book = book
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Object) As Object
            Get
                Dim vitri As Integer = -1
                If TypeOf Index Is String Then
                    For i As Integer = 0 To _book.Npoi.NumberOfSheets - 1
                        If String.Equals(_book.Npoi.GetSheetName(i), CStr(Index), StringComparison.OrdinalIgnoreCase) Then vitri = i
                    Next
                ElseIf Index IsNot Nothing AndAlso IsNumeric(Index) Then
                    vitri = CInt(Index) - 1
                End If
                If vitri < 0 OrElse vitri >= _book.Npoi.NumberOfSheets Then Throw New COMException("Invalid index.", &H8002000B)
                Dim s As ISheet = _book.Npoi.GetSheetAt(vitri)
                If Not _ds.ContainsKey(s) Then _ds(s) = New Worksheet(_book, s)
                Return _ds(s)
            End Get
        End Property
    End Class

End Namespace
