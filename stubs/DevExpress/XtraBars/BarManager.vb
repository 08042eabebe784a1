' Stand-in for DevExpress WinForms (XtraBars): BarManager, Bar, BarDockControl and PopupMenu.
' The manager builds real strips on its form: the main menu bar as a MenuStrip, the status bar as a
' StatusStrip, other bars as ToolStrips, placed in the dock controls; a popup menu shows as a
' ContextMenuStrip. Clicking an item raises its ItemClick.

Namespace DevExpress.XtraBars

    Public Enum BarDockStyle
        None = 0
        Left = 1
        Top = 2
        Right = 3
        Bottom = 4
    End Enum

    <Flags>
    Public Enum BarCanDockStyle
        Floating = 1
        Left = 2
        Top = 4
        Right = 8
        Bottom = 16
        All = 31
    End Enum

    Friend Enum StripKind
        Menu
        MainMenu
        Toolbar
        Status
    End Enum

    ' Kept in ToolStripItem.Tag: which link a strip item shows, and in what kind of strip.
    Friend Class LinkView
        Public Link As LinkPersistInfo
        Public Kind As StripKind
    End Class

    Friend Module BarUi

        Function MakeItems(links As IEnumerable(Of LinkPersistInfo), kind As StripKind) As List(Of ToolStripItem)
            Dim list As New List(Of ToolStripItem)
            For Each l As LinkPersistInfo In links
                If l.Item Is Nothing OrElse Not l.Visible Then Continue For
                If l.BeginGroup AndAlso list.Count > 0 Then list.Add(New ToolStripSeparator())
                list.Add(MakeItem(l, kind))
            Next
            Return list
        End Function

        Function MakeItem(l As LinkPersistInfo, kind As StripKind) As ToolStripItem
            Dim item As BarItem = l.Item
            Dim subLinks As LinksInfo = Nothing
            Dim app As MenuAppearance = Nothing
            If TypeOf item Is BarSubItem Then
                subLinks = DirectCast(item, BarSubItem).LinksPersistInfo
                app = DirectCast(item, BarSubItem).MenuAppearance
            ElseIf TypeOf item Is BarButtonItem AndAlso DirectCast(item, BarButtonItem).DropDownControl IsNot Nothing Then
                subLinks = DirectCast(item, BarButtonItem).DropDownControl.LinksPersistInfo
                app = DirectCast(item, BarButtonItem).DropDownControl.MenuAppearance
            End If
            Dim v As ToolStripItem
            If subLinks IsNot Nothing Then
                Dim dd As ToolStripDropDownItem
                If kind = StripKind.Menu OrElse kind = StripKind.MainMenu Then
                    dd = New ToolStripMenuItem()
                Else
                    dd = New ToolStripDropDownButton()
                End If
                dd.DropDownItems.AddRange(MakeItems(subLinks, StripKind.Menu).ToArray())
                Dim menuApp As MenuAppearance = app
                AddHandler dd.DropDownOpening,
                    Sub(s, e)
                        Dim f As Font = menuApp.AppearanceMenu.Normal.Font
                        If f IsNot Nothing Then dd.DropDown.Font = f
                    End Sub
                v = dd
            Else
                Select Case kind
                    Case StripKind.Menu, StripKind.MainMenu
                        v = New ToolStripMenuItem()
                    Case StripKind.Toolbar
                        v = New ToolStripButton()
                    Case Else
                        v = New ToolStripStatusLabel()
                End Select
                AddHandler v.Click, Sub(s, e) item.PerformClick()
            End If
            v.Name = item.Name
            v.Tag = New LinkView With {.Link = l, .Kind = kind}
            item.Views.Add(v)
            item.UpdateView(v)
            Return v
        End Function

        ' Lets the items forget strip items that are thrown away.
        Sub ForgetViews(items As ToolStripItemCollection)
            For Each v As ToolStripItem In items
                Dim info As LinkView = TryCast(v.Tag, LinkView)
                If info IsNot Nothing Then info.Link.Item.Views.Remove(v)
                If TypeOf v Is ToolStripDropDownItem Then ForgetViews(DirectCast(v, ToolStripDropDownItem).DropDownItems)
            Next
        End Sub

    End Module

    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DisableClose As Boolean
        Public Property DisableCustomization As Boolean
        Public Property DrawBorder As Boolean = True
        Public Property DrawDragBorder As Boolean = True
        Public Property RotateWhenVertical As Boolean = True
        Public Property UseWholeRow As Boolean
    End Class

    Public Class Bar
        Inherits Component

        Public Property BarName As String = ""
        Public Property Text As String = ""
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public Property CanDockStyle As BarCanDockStyle = BarCanDockStyle.All
        Public Property FloatLocation As Point
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        ''' <summary>
        ''' OptionsBar is never read here, so settings such as UseWholeRow have no effect. In
        ''' DevExpress, UseWholeRow stretches the bar across its row.
        ''' </summary>
        Public ReadOnly Property OptionsBar As New BarOptions
        Public ReadOnly Property BarAppearance As New StateAppearances

        Friend Function MakeStrip(kind As StripKind) As ToolStrip
            Dim s As ToolStrip
            Select Case kind
                Case StripKind.MainMenu
                    s = New MenuStrip()
                Case StripKind.Status
                    s = New StatusStrip() With {.SizingGrip = False}
                Case Else
                    s = New ToolStrip() With {.GripStyle = ToolStripGripStyle.Hidden}
            End Select
            s.Name = BarName
            s.Text = Text
            ' Every strip docks Top and lays its items out horizontally, even inside a Left or
            ' Right dock control. DevExpress shows bars docked at the sides vertically.
            s.Dock = System.Windows.Forms.DockStyle.Top
            If BarAppearance.Normal.Font IsNot Nothing Then s.Font = BarAppearance.Normal.Font
            Dim items As List(Of ToolStripItem) = MakeItems(LinksPersistInfo, kind)
            If kind = StripKind.Status Then
                ' A status strip lays items out left to right; a spring label pushes right-aligned links over.
                Dim i As Integer = items.FindIndex(Function(v) TypeOf v.Tag Is LinkView AndAlso
                                                      DirectCast(v.Tag, LinkView).Link.Item.Alignment = BarItemLinkAlignment.Right)
                If i >= 0 Then items.Insert(i, New ToolStripStatusLabel() With {.Spring = True})
            End If
            s.Items.AddRange(items.ToArray())
            AddHandler BarAppearance.Normal.Changed,
                Sub(o, e)
                    If BarAppearance.Normal.Font IsNot Nothing Then s.Font = BarAppearance.Normal.Font
                End Sub
            Return s
        End Function
    End Class

    ' The area at one side of the form that holds the docked bars.
    Public Class BarDockControl
        Inherits Panel

        Friend Sub Arrange()
            Dim total As Integer = 0
            Visible = Controls.Count > 0
            For Each c As Control In Controls
                total += c.Height
            Next
            If Dock = System.Windows.Forms.DockStyle.Left OrElse Dock = System.Windows.Forms.DockStyle.Right Then
                Width = If(Controls.Count = 0, 0, Math.Max(Width, 24))
            Else
                Height = total
            End If
        End Sub
    End Class

    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Private _built As Boolean

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property AllowCustomization As Boolean = True
        Public Property AllowMoveBarOnToolbar As Boolean = True
        Public Property AllowQuickCustomization As Boolean = True
        Public Property AllowShowToolbarsPopup As Boolean = True
        Public Property DockWindowTabFont As Font
        Public Property MaxItemId As Integer
        Public Property Form As Control
        Public Property MainMenu As Bar
        Public Property StatusBar As Bar
        Public ReadOnly Property Bars As New List(Of Bar)
        Public ReadOnly Property DockControls As New List(Of BarDockControl)
        Public ReadOnly Property Items As New List(Of BarItem)
        Public ReadOnly Property RepositoryItems As New List(Of Object)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Build()
        End Sub

        ' Puts a strip for every bar into the dock control on its side, row 0 outermost.
        Private Sub Build()
            ' Build runs once, and only from EndInit. Bars added afterwards, or links added
            ' afterwards to a bar, get no strip in this stub. DevExpress's BarManager shows bars
            ' added at runtime.
            If _built OrElse Form Is Nothing Then Return
            _built = True
            ' Bars are stacked one per row by DockRow alone, and DockCol is never read. Two bars
            ' with the same DockRow therefore get separate rows here, whereas DevExpress places
            ' them side by side in one row, ordered by DockCol.
            Dim ordered As List(Of Bar) = Bars.OrderByDescending(Function(b) b.DockRow).ToList()
            For Each b As Bar In ordered
                Dim kind As StripKind = StripKind.Toolbar
                If b Is MainMenu Then kind = StripKind.MainMenu
                If b Is StatusBar Then kind = StripKind.Status
                Dim dc As BarDockControl = FindDock(b.DockStyle)
                Dim s As ToolStrip = b.MakeStrip(kind)
                dc.Controls.Add(s)
                AddHandler s.SizeChanged, Sub(o, e) dc.Arrange()
            Next
            For Each dc As BarDockControl In DockControls
                dc.Arrange()
            Next
        End Sub

        Private Function FindDock(style As BarDockStyle) As BarDockControl
            Dim d As DockStyle
            Select Case style
                Case BarDockStyle.Left : d = DockStyle.Left
                Case BarDockStyle.Right : d = DockStyle.Right
                Case BarDockStyle.Bottom : d = DockStyle.Bottom
                ' In this stub BarDockStyle.None falls to the top dock control, and FloatLocation
                ' is never read. In DevExpress a bar with DockStyle None floats at FloatLocation.
                Case Else : d = DockStyle.Top
            End Select
            For Each dc As BarDockControl In DockControls
                If dc.Dock = d Then Return dc
            Next
            Dim n As New BarDockControl() With {.Dock = d}
            Form.Controls.Add(n)
            DockControls.Add(n)
            Return n
        End Function
    End Class

    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize

        Private _menu As ContextMenuStrip

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Name As String
        Public Property Manager As BarManager
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public ReadOnly Property MenuAppearance As New MenuAppearance

        ' Shows the menu at a point on the screen (a drop-down button calls this).
        Public Sub ShowPopup(p As Point)
            If _menu Is Nothing Then
                _menu = New ContextMenuStrip()
            Else
                ForgetViews(_menu.Items)
                _menu.Items.Clear()
            End If
            _menu.Items.AddRange(MakeItems(LinksPersistInfo, StripKind.Menu).ToArray())
            If MenuAppearance.AppearanceMenu.Normal.Font IsNot Nothing Then _menu.Font = MenuAppearance.AppearanceMenu.Normal.Font
            _menu.Show(p)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _menu IsNot Nothing Then
                ForgetViews(_menu.Items)
                _menu.Dispose()
                _menu = Nothing
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
