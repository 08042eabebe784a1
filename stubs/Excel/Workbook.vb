' Stand-in for Microsoft.Office.Interop.Excel.Workbook: one NPOI workbook and the file it came from.
Namespace Microsoft.Office.Interop.Excel

    Public Class Workbook
        Private ReadOnly _app As Application
        Private ReadOnly _books As Workbooks
        Private ReadOnly _sheets As Sheets
        Friend ReadOnly Npoi As IWorkbook
        Private ReadOnly _duongdan As String
        Private _dong As Boolean

        Friend Sub New(ByVal app As Application, ByVal books As Workbooks, ByVal wb As IWorkbook, ByVal duongdan As String)
            _app = app
            _books = books
            Npoi = wb
            _duongdan = duongdan
            _sheets = New Sheets(Me)
        End Sub

        Friend ReadOnly Property App As Application
            Get
                Return _app
            End Get
        End Property

        Public ReadOnly Property Sheets As Sheets
            Get
                Return _sheets
            End Get
        End Property

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return _sheets
            End Get
        End Property

        ' Writes the workbook back to its file in the format it was read in.
        Public Sub Save()
            If _dong Then Throw New COMException("The workbook is closed.", &H800A03EC)
            Using fs As New FileStream(_duongdan, FileMode.Create, FileAccess.Write)
                Npoi.Write(fs)
            End Using
        End Sub

        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            If _dong Then Exit Sub
            ' An omitted SaveChanges closes the workbook without saving, unlike Excel, which asks
            ' the user when the workbook has unsaved changes.
            If SaveChanges IsNot Nothing AndAlso Not TypeOf SaveChanges Is System.Reflection.Missing AndAlso CBool(SaveChanges) Then Save()
            _dong = True
            _books.Xoa(Me)
        End Sub
    End Class

End Namespace
