' Stand-in for DevExpress WinForms (XtraEditors area): the small enums, event args, editor buttons,
' look-and-feel settings the designers set on editors, layout items and the start form, and the
' two-colour scale format rule a grid column uses.

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph = 0
        Close = 1
        Right = 2
        Left = 3
        Up = 4
        Down = 5
        Ellipsis = 6
        Combo = 7
        Plus = 11
        Minus = 12
        Delete = 15
        OK = 16
        Search = 19
        Clear = 20
    End Enum

    Public Enum TextEditStyles
        Standard = 0
        DisableTextEditor = 1
        HideTextEditor = 2
    End Enum

    Public Enum BorderStyles
        [Default] = 0
        NoBorder = 1
        Simple = 2
        Flat = 3
        HotFlat = 4
        UltraFlat = 5
        Style3D = 6
        Office2003 = 7
    End Enum

    Public Enum CheckStyles
        [Default] = 0
        Radio = 1
        Standard = 2
    End Enum

    Public Enum PictureSizeMode
        Clip = 0
        Stretch = 1
        Zoom = 2
        StretchHorizontal = 3
        StretchVertical = 4
        Squeeze = 5
    End Enum

    ' One button of a ButtonEdit / ComboBoxEdit / DateEdit.
    Public Class EditorButton
        Public Property Kind As ButtonPredefines = ButtonPredefines.Ellipsis
        Public Property Caption As String = ""
        Public Property Visible As Boolean = True
        Public Property Enabled As Boolean = True
        Public Property Tag As Object
        Public Property Index As Integer

        Public Sub New()
        End Sub

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
    End Class

    Public Class EditorButtonCollection
        Inherits System.Collections.ObjectModel.Collection(Of EditorButton)

        Public Event CollectionChanged As EventHandler

        Public Sub AddRange(buttons As EditorButton())
            For Each b As EditorButton In buttons
                Add(b)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As EditorButton)
            MyBase.InsertItem(index, item)
            For i As Integer = 0 To Count - 1
                Me(i).Index = i
            Next
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As EditorButton

        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

    ' Items of a ComboBoxEdit.
    Public Class ComboBoxItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of Object)

        Public Event CollectionChanged As EventHandler

        Public Sub AddRange(items As Object())
            For Each o As Object In items
                Add(o)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Object)
            MyBase.InsertItem(index, item)
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub

        ' Index of an item, compared by value or by its text.
        Public Function IndexOfValue(value As Object) As Integer
            If value Is Nothing OrElse IsDBNull(value) Then Return -1
            Dim i As Integer = IndexOf(value)
            If i >= 0 Then Return i
            Dim s As String = value.ToString()
            For i = 0 To Count - 1
                If Me(i) IsNot Nothing AndAlso Me(i).ToString() = s Then Return i
            Next
            Return -1
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None = 0
        DateTime = 1
        DateTimeAdvancingCaret = 2
        Numeric = 3
        RegEx = 4
        Regular = 5
        Simple = 6
        Custom = 7
    End Enum

    Public Class MaskProperties
        Public Property MaskType As MaskType = MaskType.None
        Public Property EditMask As String = ""
        Public Property UseMaskAsDisplayFormat As Boolean
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    Public Enum DropDownArrowStyle
        [Default] = 0
        SplitButton = 1
        Show = 2
        Hide = 3
    End Enum

    Public Enum ImageLocation
        [Default] = 0
        TopCenter = 1
        TopLeft = 2
        TopRight = 3
        MiddleCenter = 4
        MiddleLeft = 5
        MiddleRight = 6
        BottomCenter = 7
        BottomLeft = 8
        BottomRight = 9
    End Enum

End Namespace

Namespace DevExpress.LookAndFeel

    Public Enum LookAndFeelStyle
        Flat = 0
        UltraFlat = 1
        Style3D = 2
        Office2003 = 3
        Skin = 4
    End Enum

    ' Skin settings: kept as set, drawing stays that of the plain controls.
    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
        Public Property Style As LookAndFeelStyle = LookAndFeelStyle.Skin
        Public Property UseDefaultLookAndFeel As Boolean = True
        Public Property UseWindowsXPTheme As Boolean
    End Class

    ''' <summary>
    ''' Holding this component changes nothing else in this stub. In DevExpress, a
    ''' DefaultLookAndFeel sets the skin that all controls of the application use by default.
    ''' </summary>
    Public Class DefaultLookAndFeel
        Inherits System.ComponentModel.Component
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub New()
        End Sub

        Public Sub New(container As System.ComponentModel.IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ' A grid format rule that shades a column's cells from one colour (lowest value) to another (highest).
    Public Class FormatConditionRule2ColorScale
        Public Property MinimumColor As Color = Color.FromArgb(255, 248, 105, 107)
        Public Property MaximumColor As Color = Color.FromArgb(255, 99, 190, 123)

        ' The colour for a value between the column's lowest and highest values.
        Public Function GetColor(value As Decimal, min As Decimal, max As Decimal) As Color
            Dim t As Double = If(max > min, CDbl((value - min) / (max - min)), 0.0)
            t = Math.Max(0.0, Math.Min(1.0, t))
            Return Color.FromArgb(CInt(MinimumColor.R + (CInt(MaximumColor.R) - MinimumColor.R) * t),
                                  CInt(MinimumColor.G + (CInt(MaximumColor.G) - MinimumColor.G) * t),
                                  CInt(MinimumColor.B + (CInt(MaximumColor.B) - MinimumColor.B) * t))
        End Function
    End Class

End Namespace
