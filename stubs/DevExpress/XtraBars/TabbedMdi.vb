' Stand-in for DevExpress WinForms (XtraTabbedMdi): shows the MDI children of a form as tabs.
' A tab strip sits above the MDI client area; each child fills the area without a border; a tab
' click activates its child; when a child goes away its tab is removed and PageRemoved is raised.

Namespace DevExpress.XtraTabbedMdi

    Public Class XtraMdiTabPage
        Private ReadOnly _child As Form

        Friend Sub New(child As Form)
            _child = child
        End Sub

        Public ReadOnly Property MdiChild As Form
            Get
                Return _child
            End Get
        End Property
    End Class

    Public Delegate Sub MdiTabPageEventHandler(sender As Object, e As MdiTabPageEventArgs)

    Public Class MdiTabPageEventArgs
        Inherits EventArgs

        Private ReadOnly _page As XtraMdiTabPage

        Public Sub New(page As XtraMdiTabPage)
            _page = page
        End Sub

        Public ReadOnly Property Page As XtraMdiTabPage
            Get
                Return _page
            End Get
        End Property
    End Class

    Public Class XtraTabbedMdiManager
        Inherits Component
        Implements ISupportInitialize

        Private _parent As Form
        Private _client As MdiClient
        Private _strip As ToolStrip
        Private ReadOnly _pages As New List(Of PageView)
        Private _fitting As Boolean

        Private Class PageView
            Public Page As XtraMdiTabPage
            Public Button As ToolStripButton
            Public Border As FormBorderStyle
            Public TextHandler As EventHandler
            Public VisibleHandler As EventHandler
        End Class

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Event PageRemoved As MdiTabPageEventHandler

        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property AppearancePage As New DevExpress.XtraTab.PageAppearance

        Public Property MdiParent As Form
            Get
                Return _parent
            End Get
            Set(value As Form)
                If value Is _parent Then Return
                Detach()
                _parent = value
                Attach()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Sub Attach()
            If _parent Is Nothing OrElse Not _parent.IsMdiContainer Then Return
            For Each c As Control In _parent.Controls
                If TypeOf c Is MdiClient Then _client = DirectCast(c, MdiClient)
            Next
            If _client Is Nothing Then Return
            ' Tabs here are ToolStripButtons on a plain ToolStrip docked above the client area,
            ' not drawn tab headers as in DevExpress. Of the appearance settings, only
            ' Appearance.Font and AppearancePage.Header.Font (read once, at attach) and
            ' HeaderActive's font and fore color (on activation) are applied.
            _strip = New ToolStrip() With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top,
                                           .Name = "MdiTabs"}
            If AppearancePage.Header.Font IsNot Nothing Then
                _strip.Font = AppearancePage.Header.Font
            ElseIf Appearance.Font IsNot Nothing Then
                _strip.Font = Appearance.Font
            End If
            Dim closeButton As New ToolStripButton("×") With {.Alignment = ToolStripItemAlignment.Right, .Name = "MdiTabClose"}
            AddHandler closeButton.Click,
                Sub(s, e)
                    If _parent IsNot Nothing AndAlso _parent.ActiveMdiChild IsNot Nothing Then _parent.ActiveMdiChild.Close()
                End Sub
            _strip.Items.Add(closeButton)
            _parent.Controls.Add(_strip)
            ' Docking goes from the last control to the first: the strip must come just before the client area.
            _parent.Controls.SetChildIndex(_strip, 0)
            _parent.Controls.SetChildIndex(_client, 0)
            AddHandler _client.ControlAdded, AddressOf ClientControlAdded
            AddHandler _client.ControlRemoved, AddressOf ClientControlRemoved
            AddHandler _client.Resize, AddressOf ClientResized
            AddHandler _parent.MdiChildActivate, AddressOf ChildActivated
            For Each f As Form In _parent.MdiChildren
                AddPage(f)
            Next
            ChildActivated(Nothing, EventArgs.Empty)
        End Sub

        Private Sub Detach()
            If _strip Is Nothing Then
                _parent = Nothing
                Return
            End If
            RemoveHandler _client.ControlAdded, AddressOf ClientControlAdded
            RemoveHandler _client.ControlRemoved, AddressOf ClientControlRemoved
            RemoveHandler _client.Resize, AddressOf ClientResized
            RemoveHandler _parent.MdiChildActivate, AddressOf ChildActivated
            For Each p As PageView In _pages.ToArray()
                Unhook(p)
                If Not p.Page.MdiChild.IsDisposed Then p.Page.MdiChild.FormBorderStyle = p.Border
            Next
            _pages.Clear()
            _parent.Controls.Remove(_strip)
            _strip.Dispose()
            _strip = Nothing
            _client = Nothing
            _parent = Nothing
        End Sub

        Private Sub ClientControlAdded(sender As Object, e As ControlEventArgs)
            If TypeOf e.Control Is Form Then AddPage(DirectCast(e.Control, Form))
        End Sub

        Private Sub ClientControlRemoved(sender As Object, e As ControlEventArgs)
            Dim p As PageView = _pages.Find(Function(x) x.Page.MdiChild Is e.Control)
            If p Is Nothing Then Return
            Unhook(p)
            _pages.Remove(p)
            _strip.Items.Remove(p.Button)
            p.Button.Dispose()
            RaiseEvent PageRemoved(Me, New MdiTabPageEventArgs(p.Page))
        End Sub

        Private Sub AddPage(f As Form)
            If _pages.Exists(Function(x) x.Page.MdiChild Is f) Then Return
            Dim p As New PageView With {.Page = New XtraMdiTabPage(f), .Border = f.FormBorderStyle}
            p.Button = New ToolStripButton(f.Text) With {.Visible = f.Visible}
            AddHandler p.Button.Click, Sub(s, e) f.Activate()
            p.TextHandler = Sub(s, e) p.Button.Text = f.Text
            p.VisibleHandler = Sub(s, e)
                                   p.Button.Visible = f.Visible
                                   Fit(f)
                               End Sub
            AddHandler f.TextChanged, p.TextHandler
            AddHandler f.VisibleChanged, p.VisibleHandler
            AddHandler f.Resize, p.VisibleHandler
            ' A tabbed child has no frame of its own and fills the client area.
            f.FormBorderStyle = FormBorderStyle.None
            Fit(f)
            _pages.Add(p)
            _strip.Items.Insert(_strip.Items.Count - 1, p.Button)
        End Sub

        Private Sub Unhook(p As PageView)
            RemoveHandler p.Page.MdiChild.TextChanged, p.TextHandler
            RemoveHandler p.Page.MdiChild.VisibleChanged, p.VisibleHandler
            RemoveHandler p.Page.MdiChild.Resize, p.VisibleHandler
        End Sub

        ' Sizes a shown child to the whole client area (a maximized child would keep room for a frame).
        Private Sub Fit(f As Form)
            If _client Is Nothing OrElse Not f.Visible OrElse _fitting Then Return
            _fitting = True
            Try
                If f.WindowState <> FormWindowState.Normal Then f.WindowState = FormWindowState.Normal
                Dim r As New Rectangle(Point.Empty, _client.ClientSize)
                If f.Bounds <> r Then f.Bounds = r
            Finally
                _fitting = False
            End Try
        End Sub

        Private Sub ClientResized(sender As Object, e As EventArgs)
            For Each p As PageView In _pages
                Fit(p.Page.MdiChild)
            Next
        End Sub

        ' Marks the tab of the active child.
        Private Sub ChildActivated(sender As Object, e As EventArgs)
            If _parent Is Nothing Then Return
            Dim active As Form = _parent.ActiveMdiChild
            Dim act As DevExpress.Utils.AppearanceObject = AppearancePage.HeaderActive
            For Each p As PageView In _pages
                Dim b As ToolStripButton = p.Button
                b.Checked = p.Page.MdiChild Is active
                If b.Checked Then
                    If act.Font IsNot Nothing Then b.Font = act.Font
                    If act.ForeColor <> Color.Empty Then b.ForeColor = act.ForeColor
                Else
                    b.Font = _strip.Font
                    b.ForeColor = _strip.ForeColor
                End If
            Next
        End Sub
    End Class

End Namespace
