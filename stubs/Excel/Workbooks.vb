' Stand-in for Microsoft.Office.Interop.Excel.Workbooks: the workbooks one Application has opened.
Namespace Microsoft.Office.Interop.Excel

    Public Class Workbooks
        Private ReadOnly _app As Application
        Private ReadOnly _ds As New List(Of Workbook)

        Friend Sub New(ByVal app As Application)
            _app = app
        End Sub

        ' Reads a .xls or .xlsx file (the kind is taken from its content) into memory.
        Public Function Open(ByVal Filename As String) As Workbook
            Dim duongdan As String = Filename
            If Not File.Exists(duongdan) AndAlso duongdan.Contains("\") Then duongdan = duongdan.Replace("\", "/")
            If Not File.Exists(duongdan) Then Throw New COMException("'" & Filename & "' could not be found.", &H800A03EC)
            Dim wb As IWorkbook
            ' The file is read whole into memory and released at once, unlike Excel, which keeps
            ' the file open until the workbook is closed.
            Using fs As New FileStream(duongdan, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Dim ms As New MemoryStream()
                fs.CopyTo(ms)
                ms.Position = 0
                wb = WorkbookFactory.Create(ms)
            End Using
            Dim b As New Workbook(_app, Me, wb, duongdan)
            _ds.Add(b)
            Return b
        End Function

        Friend Sub Xoa(ByVal b As Workbook)
            _ds.Remove(b)
        End Sub

        Friend Sub DongTatCa()
            For Each b In _ds.ToArray()
                b.Close(False)
            Next
        End Sub
    End Class

End Namespace
