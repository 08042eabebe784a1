' Stand-in for DevExpress WinForms (XtraBars): bar items (button, sub-menu), their links, appearances
' and the ItemClick event. The items show as ToolStrip items built by BarManager, Bar and PopupMenu.

Namespace DevExpress.XtraBars

    Public Enum BarLinkUserDefines
        None = 0
        PaintStyle = 8
    End Enum

    Public Enum BarItemPaintStyle
        Standard = 0
        Caption = 1
        CaptionInMenu = 2
        CaptionGlyph = 3
    End Enum

    Public Enum BarButtonStyle
        [Default] = 0
        Check = 1
    End Enum

    Public Enum BarItemLinkAlignment
        [Default] = 0
        Left = 1
        Right = 2
    End Enum

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    ''' <summary>
    ''' Only the item travels with the event in this stub, while the DevExpress class also carries
    ''' the clicked Link.
    ''' </summary>
    Public Class ItemClickEventArgs
        Inherits EventArgs

        Private ReadOnly _item As BarItem

        Public Sub New(barItem As BarItem)
            _item = barItem
        End Sub

        Public ReadOnly Property Item As BarItem
            Get
                Return _item
            End Get
        End Property
    End Class

    ' Normal / hovered / pressed / disabled appearance of a bar, an item or a menu.
    Public Class StateAppearances
        Public ReadOnly Property Normal As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property Hovered As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property Pressed As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property Disabled As New DevExpress.Utils.AppearanceObject
    End Class

    Public Class MenuAppearance
        Public ReadOnly Property AppearanceMenu As New StateAppearances
        Public ReadOnly Property HeaderItemAppearance As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property MenuBar As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property MenuCaption As New DevExpress.Utils.AppearanceObject
    End Class

    ' One link of an item in a bar, a sub-menu or a popup menu, as the designer writes it.
    Public Class LinkPersistInfo
        Friend ReadOnly Item As BarItem
        Friend ReadOnly BeginGroup As Boolean
        Friend ReadOnly Visible As Boolean = True
        Friend ReadOnly PaintStyle As BarItemPaintStyle = BarItemPaintStyle.Standard

        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub

        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub

        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.PaintStyle = paintStyle
        End Sub

        ''' <summary>
        ''' userDefine, keyTip, mostRecentlyUsed, width and caption are ignored here, so a link's
        ''' own caption never replaces the item's; the DevExpress class keeps these values on the
        ''' link.
        ''' </summary>
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, keyTip As String, beginGroup As Boolean,
                       mostRecentlyUsed As Boolean, visible As Boolean, width As Integer, caption As String,
                       paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.BeginGroup = beginGroup
            Me.Visible = visible
            Me.PaintStyle = paintStyle
        End Sub
    End Class

    Public Class LinksInfo
        Inherits List(Of LinkPersistInfo)
    End Class

    Public Class BarItem
        Inherits Component

        Private _caption As String = ""
        Private _enabled As Boolean = True
        Private _glyph As Image
        Private _alignment As BarItemLinkAlignment

        ' The strip items that show this item now; each is kept up to date with the properties.
        Friend ReadOnly Views As New List(Of ToolStripItem)

        Public Sub New()
            AddHandler ItemAppearance.Normal.Changed, Sub(s, e) RefreshViews()
        End Sub

        Public Event ItemClick As ItemClickEventHandler

        Public Property Name As String
        Public Property Id As Integer
        Public Property LargeGlyph As Image
        Public Property AllowGlyphSkinning As DevExpress.Utils.DefaultBoolean = DevExpress.Utils.DefaultBoolean.Default
        Public ReadOnly Property ItemAppearance As New StateAppearances

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                RefreshViews()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                RefreshViews()
            End Set
        End Property

        Public Property Glyph As Image
            Get
                Return _glyph
            End Get
            Set(value As Image)
                _glyph = value
                RefreshViews()
            End Set
        End Property

        Public Property Alignment As BarItemLinkAlignment
            Get
                Return _alignment
            End Get
            Set(value As BarItemLinkAlignment)
                _alignment = value
                RefreshViews()
            End Set
        End Property

        ' Clicks the item as the user would: an enabled item raises ItemClick.
        Public Sub PerformClick()
            If Not _enabled Then Return
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub

        Friend Sub RefreshViews()
            For Each v As ToolStripItem In Views.ToArray()
                UpdateView(v)
            Next
        End Sub

        Friend Sub UpdateView(v As ToolStripItem)
            Dim info As LinkView = TryCast(v.Tag, LinkView)
            v.Text = _caption
            v.Enabled = _enabled
            v.Image = _glyph
            Dim style As BarItemPaintStyle = If(info Is Nothing, BarItemPaintStyle.Standard, info.Link.PaintStyle)
            If style = BarItemPaintStyle.Caption OrElse _glyph Is Nothing Then
                v.DisplayStyle = ToolStripItemDisplayStyle.Text
            ElseIf style = BarItemPaintStyle.Standard AndAlso info IsNot Nothing AndAlso info.Kind <> StripKind.Menu Then
                v.DisplayStyle = ToolStripItemDisplayStyle.Image
            Else
                v.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            End If
            If v.DisplayStyle = ToolStripItemDisplayStyle.Image Then v.ToolTipText = _caption
            If info IsNot Nothing AndAlso info.Kind <> StripKind.Menu Then
                v.Alignment = If(_alignment = BarItemLinkAlignment.Right, ToolStripItemAlignment.Right, ToolStripItemAlignment.Left)
            End If
            Dim app As DevExpress.Utils.AppearanceObject = ItemAppearance.Normal
            If app.Font IsNot Nothing Then v.Font = app.Font
            If app.ForeColor <> Color.Empty Then v.ForeColor = app.ForeColor
            If app.BackColor <> Color.Empty Then v.BackColor = app.BackColor
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem

        Public Property ActAsDropDown As Boolean
        Public Property ButtonStyle As BarButtonStyle
        Public Property DropDownControl As PopupMenu
    End Class

    Public Class BarSubItem
        Inherits BarItem

        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public ReadOnly Property MenuAppearance As New MenuAppearance
    End Class

    Public Class SkinBarSubItem
        Inherits BarSubItem
    End Class

End Namespace
