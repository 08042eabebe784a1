' Stand-in for DevExpress WinForms (layout control): a container whose items pair a caption with
' an editor. The designer places the editors itself; the layout control draws each item's caption
' to the left of its editor and the borders of the groups that show them.

Imports DevExpress.Utils

Namespace DevExpress.XtraLayout.Utils

    Public Structure Padding
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer

        Public Sub New(all As Integer)
            Me.New(all, all, all, all)
        End Sub

        Public Sub New(left As Integer, right As Integer, top As Integer, bottom As Integer)
            Me.Left = left
            Me.Right = right
            Me.Top = top
            Me.Bottom = bottom
        End Sub
    End Structure

End Namespace

Namespace DevExpress.XtraLayout

    Public Enum TextAlignModeItem
        UseParentOptions = 0
        AutoSize = 1
        CustomSize = 2
        AlignInGroups = 3
    End Enum

    Public Enum SizeConstraintsType
        [Default] = 0
        SupportHorzAlignment = 1
        Custom = 2
    End Enum

    Public Class BaseLayoutItem
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Private _text As String = ""
        Private _textVisible As Boolean = True
        Public Property Name As String = ""
        Public Property CustomizationFormText As String = ""
        Public Property Location As Point
        Public Property Size As Size
        Public Property TextSize As Size
        Public Property Padding As New DevExpress.XtraLayout.Utils.Padding(2)
        Public ReadOnly Property AppearanceItemCaption As New AppearanceObject

        ' The layout control that shows this item (set when it draws).
        Public Property Owner As LayoutControl

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                If Owner IsNot Nothing Then Owner.Invalidate()
            End Set
        End Property

        Public Property TextVisible As Boolean
            Get
                Return _textVisible
            End Get
            Set(value As Boolean)
                _textVisible = value
                If Owner IsNot Nothing Then Owner.Invalidate()
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LayoutControlItem
        Inherits BaseLayoutItem

        Public Property Control As Control
        Public Property TextAlignMode As TextAlignModeItem = TextAlignModeItem.UseParentOptions
        Public Property TextToControlDistance As Integer = 5
        ''' <summary>
        ''' SizeConstraintsType, MinSize and MaxSize are only stored, and nothing here resizes an
        ''' item or its Control. DevExpress's layout control keeps an item with Custom constraints
        ''' between MinSize and MaxSize.
        ''' </summary>
        Public Property SizeConstraintsType As SizeConstraintsType = SizeConstraintsType.Default
        Public Property MinSize As Size
        Public Property MaxSize As Size
    End Class

    Public Class LayoutGroupItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of BaseLayoutItem)

        Public Sub AddRange(items As BaseLayoutItem())
            For Each it As BaseLayoutItem In items
                Add(it)
            Next
        End Sub
    End Class

    Public Class LayoutControlGroup
        Inherits BaseLayoutItem

        Public ReadOnly Property Items As New LayoutGroupItemCollection
        Public Property GroupBordersVisible As Boolean = True
        Public Property EnableIndentsWithoutBorders As DefaultBoolean = DefaultBoolean.Default
        Public ReadOnly Property AppearanceGroup As New AppearanceObject
    End Class

    Public Class OptionsPrintControl
        Public ReadOnly Property AppearanceGroupCaption As New AppearanceObject
        Public ReadOnly Property AppearanceItemCaption As New AppearanceObject
    End Class

    Public Class OptionsCustomizationForm
        Public Property DesignTimeCustomizationFormPositionAndSize As Rectangle?
    End Class

    Public Class LayoutControl
        Inherits Panel
        Implements System.ComponentModel.ISupportInitialize

        Private _root As LayoutControlGroup
        Public ReadOnly Property OptionsPrint As New OptionsPrintControl
        Public ReadOnly Property OptionsCustomizationForm As New OptionsCustomizationForm
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public Property Root As LayoutControlGroup
            Get
                Return _root
            End Get
            Set(value As LayoutControlGroup)
                _root = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _root Is Nothing Then Return
            Dim origin As New Point(_root.Padding.Left, _root.Padding.Top)
            PaintGroup(e.Graphics, _root, origin, Nothing)
        End Sub

        Private Sub PaintGroup(g As Graphics, group As LayoutControlGroup, origin As Point, captionFont As Font)
            group.Owner = Me
            Dim groupFont As Font = If(group.AppearanceItemCaption.Font, captionFont)
            For Each it As BaseLayoutItem In group.Items
                it.Owner = Me
                Dim sub_ As LayoutControlGroup = TryCast(it, LayoutControlGroup)
                If sub_ IsNot Nothing Then
                    Dim r As New Rectangle(origin.X + sub_.Location.X, origin.Y + sub_.Location.Y, sub_.Size.Width, sub_.Size.Height)
                    Dim inner As New Point(r.X + sub_.Padding.Left, r.Y + sub_.Padding.Top)
                    If sub_.GroupBordersVisible Then
                        ControlPaint.DrawBorder(g, r, SystemColors.ControlDark, ButtonBorderStyle.Solid)
                        If sub_.TextVisible Then
                            Dim f As Font = If(sub_.AppearanceGroup.Font, Font)
                            Dim hr As New Rectangle(r.X + 1, r.Y + 1, r.Width - 2, f.Height + 6)
                            g.FillRectangle(SystemBrushes.Control, hr)
                            TextRenderer.DrawText(g, sub_.Text, f, hr, ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
                            inner.Y += hr.Height
                        End If
                    End If
                    PaintGroup(g, sub_, inner, groupFont)
                    Continue For
                End If
                Dim item As LayoutControlItem = TryCast(it, LayoutControlItem)
                If item Is Nothing OrElse Not item.TextVisible OrElse item.Text = "" Then Continue For
                Dim c As Control = item.Control
                If c Is Nothing OrElse Not c.Visible OrElse c.Parent IsNot Me Then Continue For
                Dim f2 As Font = If(item.AppearanceItemCaption.Font, If(groupFont, Font))
                Dim fore As Color = If(item.AppearanceItemCaption.ForeColor.IsEmpty, ForeColor, item.AppearanceItemCaption.ForeColor)
                Dim w As Integer = item.TextSize.Width
                If w <= 0 Then w = TextRenderer.MeasureText(item.Text, f2).Width
                Dim left As Integer = Math.Max(origin.X + item.Location.X + item.Padding.Left, c.Left - item.TextToControlDistance - w)
                Dim tr As New Rectangle(left, c.Top, Math.Max(c.Left - item.TextToControlDistance - left, 1), c.Height)
                TextRenderer.DrawText(g, item.Text, f2, tr, fore, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.NoClipping Or TextFormatFlags.SingleLine)
            Next
        End Sub

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            AddHandler e.Control.VisibleChanged, AddressOf ChildChanged
            AddHandler e.Control.LocationChanged, AddressOf ChildChanged
        End Sub

        Private Sub ChildChanged(sender As Object, e As EventArgs)
            Invalidate()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            Invalidate()
        End Sub
    End Class

End Namespace
