' Stand-in for DevExpress XtraReports controls and bands: the object model the report designers
' build (labels, tables, pictures, page info, check boxes, line shapes, bindings, summaries,
' bands and group fields). Font, colours, borders, padding and alignment not set on a control
' come from its parent, as in the original.

Namespace DevExpress.XtraReports

    Public Enum ScriptLanguage
        CSharp = 0
        VisualBasic = 1
        JScript = 2
    End Enum

End Namespace

Namespace DevExpress.XtraReports.UI

    Public Class StylePriority
        Public Property UseFont As Boolean = True
        Public Property UseForeColor As Boolean = True
        Public Property UseBackColor As Boolean = True
        Public Property UseBorders As Boolean = True
        Public Property UseBorderColor As Boolean = True
        Public Property UsePadding As Boolean = True
        Public Property UseTextAlignment As Boolean = True
    End Class

    Public Class XRBinding
        Public Property PropertyName As String
        Public Property DataSource As Object
        Public Property DataMember As String
        Public Property FormatString As String

        Public Sub New(propertyName As String, dataSource As Object, dataMember As String)
            Me.New(propertyName, dataSource, dataMember, "")
        End Sub

        Public Sub New(propertyName As String, dataSource As Object, dataMember As String, formatString As String)
            Me.PropertyName = propertyName
            Me.DataSource = dataSource
            Me.DataMember = dataMember
            Me.FormatString = formatString
        End Sub
    End Class

    ' One binding per property: adding a binding for a bound property replaces the old one.
    Public Class XRBindingCollection
        Inherits System.Collections.ObjectModel.Collection(Of XRBinding)

        Public Sub AddRange(bindings As XRBinding())
            For Each b As XRBinding In bindings
                Add(b)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As XRBinding)
            For i As Integer = Count - 1 To 0 Step -1
                If String.Equals(Me(i).PropertyName, item.PropertyName, StringComparison.OrdinalIgnoreCase) Then
                    RemoveAt(i)
                    If i < index Then index -= 1
                End If
            Next
            MyBase.InsertItem(Math.Min(index, Count), item)
        End Sub

        Friend Function Find(propertyName As String) As XRBinding
            Return Me.FirstOrDefault(Function(b) String.Equals(b.PropertyName, propertyName, StringComparison.OrdinalIgnoreCase))
        End Function
    End Class

    Public Enum SummaryFunc
        Avg = 0
        Count = 1
        Custom = 2
        Max = 6
        Min = 8
        RecordNumber = 9
        RunningSum = 10
        Sum = 11
    End Enum

    Public Enum SummaryRunning
        None = 0
        Group = 1
        Page = 2
        Report = 3
    End Enum

    Public Class XRSummary
        Public Property Func As SummaryFunc = SummaryFunc.Sum
        Public Property Running As SummaryRunning = SummaryRunning.None
        Public Property FormatString As String = ""
    End Class

    Public Class XRControlScripts
        Public Property OnBeforePrint As String = ""
        Public Property OnAfterPrint As String = ""
    End Class

    Public Class XRControlCollection
        Inherits System.Collections.ObjectModel.Collection(Of XRControl)
        Private ReadOnly _owner As XRControl

        Friend Sub New(owner As XRControl)
            _owner = owner
        End Sub

        Public Sub AddRange(controls As XRControl())
            For Each c As XRControl In controls
                Add(c)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As XRControl)
            item.Parent = _owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class XRControl
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Private _font As Font
        Private _fore As Color = Color.Empty
        Private _back As Color = Color.Empty
        Private _borderColor As Color = Color.Empty
        Private _borders As DevExpress.XtraPrinting.BorderSide?
        Private _padding As DevExpress.XtraPrinting.PaddingInfo?
        Private _align As DevExpress.XtraPrinting.TextAlignment?
        Private _controls As XRControlCollection

        Public Event BeforePrint As System.Drawing.Printing.PrintEventHandler
        Public Event AfterPrint As EventHandler

        Public Property Name As String = ""
        Public Overridable Property Text As String = ""
        Public Property Visible As Boolean = True
        Public Property Multiline As Boolean
        Public Property WordWrap As Boolean = True
        Public Property AutoWidth As Boolean
        Public Property LocationFloat As DevExpress.Utils.PointFloat
        Public Property SizeF As SizeF
        Public ReadOnly Property StylePriority As New StylePriority
        Public ReadOnly Property DataBindings As New XRBindingCollection
        Public Property Summary As New XRSummary
        Public ReadOnly Property Scripts As New XRControlScripts
        Public Property Parent As XRControl

        Public ReadOnly Property Controls As XRControlCollection
            Get
                If _controls Is Nothing Then _controls = New XRControlCollection(Me)
                Return _controls
            End Get
        End Property

        Public Property Font As Font
            Get
                If _font IsNot Nothing Then Return _font
                If Parent IsNot Nothing Then Return Parent.Font
                Return New Font("Times New Roman", 9.75!)
            End Get
            Set(value As Font)
                _font = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                If Not _fore.IsEmpty Then Return _fore
                If Parent IsNot Nothing Then Return Parent.ForeColor
                Return Color.Black
            End Get
            Set(value As Color)
                _fore = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                If Not _back.IsEmpty Then Return _back
                If Parent IsNot Nothing Then Return Parent.BackColor
                Return Color.Transparent
            End Get
            Set(value As Color)
                _back = value
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                If Not _borderColor.IsEmpty Then Return _borderColor
                If Parent IsNot Nothing Then Return Parent.BorderColor
                Return Color.Black
            End Get
            Set(value As Color)
                _borderColor = value
            End Set
        End Property

        Public Property Borders As DevExpress.XtraPrinting.BorderSide
            Get
                If _borders.HasValue Then Return _borders.Value
                If Parent IsNot Nothing Then Return Parent.Borders
                Return DevExpress.XtraPrinting.BorderSide.None
            End Get
            Set(value As DevExpress.XtraPrinting.BorderSide)
                _borders = value
            End Set
        End Property

        Public Property Padding As DevExpress.XtraPrinting.PaddingInfo
            Get
                If _padding.HasValue Then Return _padding.Value
                If Parent IsNot Nothing AndAlso TypeOf Parent IsNot Band Then Return Parent.Padding
                Return New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
            End Get
            Set(value As DevExpress.XtraPrinting.PaddingInfo)
                _padding = value
            End Set
        End Property

        Public Property TextAlignment As DevExpress.XtraPrinting.TextAlignment
            Get
                If _align.HasValue Then Return _align.Value
                If Parent IsNot Nothing Then Return Parent.TextAlignment
                Return DevExpress.XtraPrinting.TextAlignment.TopLeft
            End Get
            Set(value As DevExpress.XtraPrinting.TextAlignment)
                _align = value
            End Set
        End Property

        Public Property LeftF As Single
            Get
                Return LocationFloat.X
            End Get
            Set(value As Single)
                LocationFloat = New DevExpress.Utils.PointFloat(value, LocationFloat.Y)
            End Set
        End Property

        Public Property Left As Single
            Get
                Return LeftF
            End Get
            Set(value As Single)
                LeftF = value
            End Set
        End Property

        Public Property TopF As Single
            Get
                Return LocationFloat.Y
            End Get
            Set(value As Single)
                LocationFloat = New DevExpress.Utils.PointFloat(LocationFloat.X, value)
            End Set
        End Property

        Public Overridable Property WidthF As Single
            Get
                Return SizeF.Width
            End Get
            Set(value As Single)
                SizeF = New SizeF(value, SizeF.Height)
            End Set
        End Property

        Public Overridable Property HeightF As Single
            Get
                Return SizeF.Height
            End Get
            Set(value As Single)
                SizeF = New SizeF(SizeF.Width, value)
            End Set
        End Property

        Public ReadOnly Property Report As XtraReport
            Get
                Dim c As XRControl = Me
                While c IsNot Nothing AndAlso TypeOf c IsNot XtraReport
                    c = c.Parent
                End While
                Return CType(c, XtraReport)
            End Get
        End Property

        Protected Friend Sub OnBeforePrint(e As System.Drawing.Printing.PrintEventArgs)
            RaiseEvent BeforePrint(Me, e)
        End Sub

        Protected Friend Sub OnAfterPrint(e As EventArgs)
            RaiseEvent AfterPrint(Me, e)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XRLabel
        Inherits XRControl
    End Class

    Public Class XRPageInfo
        Inherits XRControl
    End Class

    Public Class XRCheckBox
        Inherits XRControl
        Public Property Checked As Boolean
    End Class

    Public Class XRPictureBox
        Inherits XRControl
        Public Property Image As Image
        Public Property Sizing As DevExpress.XtraPrinting.ImageSizeMode = DevExpress.XtraPrinting.ImageSizeMode.Normal
    End Class

    Public Class XRShape
        Inherits XRControl
        Public Property Angle As Integer
        Public Property Shape As Object
        Public Property Stretch As Boolean
    End Class

    Public Class XRTableCell
        Inherits XRLabel
        Public Property Weight As Double = 1.0R
        Public Property RowSpan As Integer = 1
    End Class

    Public Class XRTableCellCollection
        Inherits System.Collections.ObjectModel.Collection(Of XRTableCell)
        Private ReadOnly _owner As XRTableRow

        Friend Sub New(owner As XRTableRow)
            _owner = owner
        End Sub

        Public Sub AddRange(cells As XRTableCell())
            For Each c As XRTableCell In cells
                Add(c)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As XRTableCell)
            item.Parent = _owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class XRTableRow
        Inherits XRControl
        Public Property Weight As Double = 1.0R
        Public ReadOnly Property Cells As XRTableCellCollection

        Public Sub New()
            Cells = New XRTableCellCollection(Me)
        End Sub
    End Class

    Public Class XRTableRowCollection
        Inherits System.Collections.ObjectModel.Collection(Of XRTableRow)
        Private ReadOnly _owner As XRTable

        Friend Sub New(owner As XRTable)
            _owner = owner
        End Sub

        Public Sub AddRange(rows As XRTableRow())
            For Each r As XRTableRow In rows
                Add(r)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As XRTableRow)
            item.Parent = _owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class XRTable
        Inherits XRControl
        Public ReadOnly Property Rows As XRTableRowCollection

        Public Sub New()
            Rows = New XRTableRowCollection(Me)
        End Sub
    End Class

    Public Class FormattingRule
        Inherits System.ComponentModel.Component
        Public Property Name As String = ""
    End Class

    Public Class Band
        Inherits XRControl
    End Class

    Public Class DetailBand
        Inherits Band
    End Class

    Public Class TopMarginBand
        Inherits Band
    End Class

    Public Class BottomMarginBand
        Inherits Band
    End Class

    Public Class PageHeaderBand
        Inherits Band
    End Class

    Public Class PageFooterBand
        Inherits Band
    End Class

    Public Class ReportHeaderBand
        Inherits Band
    End Class

    Public Class ReportFooterBand
        Inherits Band
    End Class

    Public Enum XRColumnSortOrder
        None = 0
        Ascending = 1
        Descending = 2
    End Enum

    Public Enum GroupUnion
        None = 0
        WholePage = 1
        WithFirstDetail = 2
    End Enum

    Public Class GroupField
        Public Property FieldName As String
        Public Property SortOrder As XRColumnSortOrder

        Public Sub New(fieldName As String, sortOrder As XRColumnSortOrder)
            Me.FieldName = fieldName
            Me.SortOrder = sortOrder
        End Sub
    End Class

    Public Class GroupHeaderBand
        Inherits Band
        Public ReadOnly Property GroupFields As New List(Of GroupField)
        Public Property GroupUnion As GroupUnion
    End Class

    Public Class GroupFooterBand
        Inherits Band
    End Class

    Public Class XRWatermark
        Public Property Text As String = ""
        Public Property Font As Font
        Public Property TextTransparency As Integer = 50
    End Class

End Namespace
