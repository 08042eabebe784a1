' Stand-in for Microsoft.Office.Interop.Excel.Application (Excel automation): there is no COM on Mono, so
' CreateObject("Excel.Application") finds this class by its ProgId. Workbooks are read and written through NPOI.
Namespace Microsoft.Office.Interop.Excel

    <ComVisible(True), ProgId("Excel.Application"), Guid("00024500-0000-0000-C000-000000000046")>
    Public Class Application
        Private _workbooks As Workbooks

        Public Sub New()
            _workbooks = New Workbooks(Me)
        End Sub

        Public Property DisplayAlerts As Boolean = True

        ' No window is shown: the workbooks are files that are read and saved.
        Public Property Visible As Boolean

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return _workbooks
            End Get
        End Property

        ' Closes every open workbook without saving it.
        Public Sub Quit()
            _workbooks.DongTatCa()
        End Sub
    End Class

End Namespace
