' Stand-in for DevExpress XtraReport: binds the rows of its data source (filtered by
' FilterString, ordered by the group fields), raises BeforePrint/AfterPrint, and lays its bands
' out on pages whose items (text, pictures, check boxes, lines, borders) the viewer draws and
' prints.

Namespace DevExpress.XtraReports.UI

    Public Class BandCollection
        Inherits System.Collections.ObjectModel.Collection(Of Band)
        Private ReadOnly _owner As XtraReport

        Friend Sub New(owner As XtraReport)
            _owner = owner
        End Sub

        Public Sub AddRange(bands As Band())
            For Each b As Band In bands
                Add(b)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Band)
            item.Parent = _owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class XtraReport
        Inherits Band

        Private _landscape As Boolean
        Private _paperKind As System.Drawing.Printing.PaperKind = System.Drawing.Printing.PaperKind.Letter
        Private _pages As New List(Of ReportPage)

        Public ReadOnly Property Bands As BandCollection
        Public ReadOnly Property ComponentStorage As New List(Of System.ComponentModel.IComponent)
        Public ReadOnly Property FormattingRuleSheet As New List(Of FormattingRule)
        Public ReadOnly Property Watermark As New XRWatermark
        Public Property DrawWatermark As Boolean
        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public Property FilterString As String = ""
        Public Property Margins As New System.Drawing.Printing.Margins(100, 100, 100, 100)
        Public Property PageWidth As Integer = 850
        Public Property PageHeight As Integer = 1100
        Public Property ScriptLanguage As DevExpress.XtraReports.ScriptLanguage
        Public Property ScriptsSource As String = ""
        Public Property Version As String = ""
        ' Rows the document shows, known from the start of CreateDocument.
        Public ReadOnly Property DisplayableRowCount As Integer
            Get
                Return _rowCount
            End Get
        End Property
        Private _rowCount As Integer

        Public Sub New()
            Bands = New BandCollection(Me)
        End Sub

        Public Property Landscape As Boolean
            Get
                Return _landscape
            End Get
            Set(value As Boolean)
                If value <> _landscape Then
                    Dim w As Integer = PageWidth
                    PageWidth = PageHeight
                    PageHeight = w
                End If
                _landscape = value
            End Set
        End Property

        Public Property PaperKind As System.Drawing.Printing.PaperKind
            Get
                Return _paperKind
            End Get
            Set(value As System.Drawing.Printing.PaperKind)
                _paperKind = value
                Dim w, h As Integer
                Select Case value
                    Case System.Drawing.Printing.PaperKind.A4 : w = 827 : h = 1169
                    Case System.Drawing.Printing.PaperKind.A5 : w = 583 : h = 827
                    Case System.Drawing.Printing.PaperKind.Letter : w = 850 : h = 1100
                    Case Else : Return
                End Select
                If _landscape Then
                    PageWidth = h : PageHeight = w
                Else
                    PageWidth = w : PageHeight = h
                End If
            End Set
        End Property

        ' The pages of the last CreateDocument.
        Friend ReadOnly Property Pages As List(Of ReportPage)
            Get
                Return _pages
            End Get
        End Property

        ' Binds the rows and lays the bands out on pages.
        Public Sub CreateDocument()
            Dim rows As List(Of DataRow) = GetRows()
            _rowCount = rows.Count
            OnBeforePrint(New System.Drawing.Printing.PrintEventArgs())
            _pages = New ReportLayout(Me, rows).Run()
            OnAfterPrint(EventArgs.Empty)
        End Sub

        Friend Function FindBand(Of T As Band)() As T
            Return Bands.OfType(Of T)().FirstOrDefault()
        End Function

        ' The data source's table for DataMember, filtered and ordered by the group fields.
        Private Function GetRows() As List(Of DataRow)
            Dim table As DataTable = Nothing
            If TypeOf DataSource Is DevExpress.DataAccess.Sql.SqlDataSource Then
                table = CType(DataSource, DevExpress.DataAccess.Sql.SqlDataSource).GetTable(DataMember)
            ElseIf TypeOf DataSource Is DataTable Then
                table = CType(DataSource, DataTable)
            ElseIf TypeOf DataSource Is DataView Then
                table = CType(DataSource, DataView).ToTable()
            ElseIf TypeOf DataSource Is DataSet Then
                Dim ds As DataSet = CType(DataSource, DataSet)
                If ds.Tables.Contains(DataMember) Then
                    table = ds.Tables(DataMember)
                ElseIf ds.Tables.Count > 0 Then
                    table = ds.Tables(0)
                End If
            End If
            ' Without a data source the detail band prints once.
            If table Is Nothing Then Return New List(Of DataRow) From {Nothing}
            ' FilterString is read by the criteria parser the grid stand-in shares.
            Dim crit As DevExpress.Data.Filtering.CriteriaOperator = DevExpress.Data.Filtering.CriteriaOperator.Parse(FilterString)
            Dim rows As List(Of DataRow) = table.Rows.Cast(Of DataRow)().Where(Function(r) r.RowState <> DataRowState.Deleted AndAlso (crit Is Nothing OrElse crit.Fit(r))).ToList()
            Dim gh As GroupHeaderBand = FindBand(Of GroupHeaderBand)()
            If gh IsNot Nothing Then
                For Each gf As GroupField In Enumerable.Reverse(gh.GroupFields)
                    Dim name As String = gf.FieldName
                    If Not table.Columns.Contains(name) OrElse gf.SortOrder = XRColumnSortOrder.None Then Continue For
                    Dim cmp As IComparer(Of Object) = New ValueComparer()
                    If gf.SortOrder = XRColumnSortOrder.Descending Then
                        rows = rows.OrderByDescending(Function(r) r(name), cmp).ToList()
                    Else
                        rows = rows.OrderBy(Function(r) r(name), cmp).ToList()
                    End If
                Next
            End If
            Return rows
        End Function

        ' Prints the created pages on the default printer.
        Public Sub Print()
            ReportPrinter.Print(Me)
        End Sub
    End Class

    Friend Class ValueComparer
        Implements IComparer(Of Object)

        Public Function Compare(x As Object, y As Object) As Integer Implements IComparer(Of Object).Compare
            Dim nx As Boolean = x Is Nothing OrElse IsDBNull(x)
            Dim ny As Boolean = y Is Nothing OrElse IsDBNull(y)
            If nx OrElse ny Then Return If(nx, 0, 1) - If(ny, 0, 1)
            If TypeOf x Is IComparable AndAlso x.GetType() Is y.GetType() Then Return CType(x, IComparable).CompareTo(y)
            Return String.Compare(x.ToString(), y.ToString(), StringComparison.CurrentCulture)
        End Function
    End Class

End Namespace
