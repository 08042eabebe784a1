' Stand-in for DevExpress WinForms (XtraEditors area): labels, panels, group boxes, split
' containers, buttons and the form base class, each over its WinForms kin.

Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors

    Public Class LabelControl
        Inherits Label
        Implements System.ComponentModel.ISupportInitialize

        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub New()
            AutoSize = True
            AddHandler Appearance.Changed, AddressOf AppearanceChanged
        End Sub

        Private Sub AppearanceChanged(sender As Object, e As EventArgs)
            If Appearance.Font IsNot Nothing Then Font = Appearance.Font
            If Not Appearance.ForeColor.IsEmpty Then ForeColor = Appearance.ForeColor
            If Not Appearance.BackColor.IsEmpty Then BackColor = Appearance.BackColor
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            ' Only horizontal alignment is mapped, and only at EndInit, so text options changed
            ' later have no effect here. Near leaves TextAlign at its default. DevExpress applies
            ' text options whenever they change.
            Select Case Appearance.TextOptions.HAlignment
                Case HorzAlignment.Center : TextAlign = ContentAlignment.MiddleCenter
                Case HorzAlignment.Far : TextAlign = ContentAlignment.MiddleRight
            End Select
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements System.ComponentModel.ISupportInitialize

        Private _border As BorderStyles = BorderStyles.Default
        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub New()
            MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            AddHandler Appearance.Changed, AddressOf AppearanceChanged
        End Sub

        Private Sub AppearanceChanged(sender As Object, e As EventArgs)
            If Appearance.Font IsNot Nothing Then Font = Appearance.Font
            If Not Appearance.BackColor.IsEmpty Then BackColor = Appearance.BackColor
        End Sub

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return _border
            End Get
            Set(value As BorderStyles)
                _border = value
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements System.ComponentModel.ISupportInitialize

        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>
        ''' AppearanceCaption is never read in this stub, so caption fonts and colors set there are
        ''' ignored. DevExpress draws the caption with them.
        ''' </summary>
        Public ReadOnly Property AppearanceCaption As New AppearanceObject

        Public Sub New()
            AddHandler Appearance.Changed, Sub(s, e)
                                               If Appearance.Font IsNot Nothing Then Font = Appearance.Font
                                           End Sub
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    ' Two panels side by side (Horizontal) or one above the other.
    Public Class SplitContainerControl
        Inherits SplitContainer
        Implements System.ComponentModel.ISupportInitialize

        Private _position As Integer = -1
        Private _horizontal As Boolean = True

        Public Sub New()
            Orientation = Orientation.Vertical
        End Sub

        Public Property Horizontal As Boolean
            Get
                Return _horizontal
            End Get
            Set(value As Boolean)
                _horizontal = value
                Orientation = If(value, Orientation.Vertical, Orientation.Horizontal)
                ApplyPosition()
            End Set
        End Property

        Public Property SplitterPosition As Integer
            Get
                Return SplitterDistance
            End Get
            Set(value As Integer)
                _position = value
                ApplyPosition()
            End Set
        End Property

        Private Sub ApplyPosition()
            If _position < 0 Then Return
            Dim total As Integer = If(Orientation = Orientation.Vertical, Width, Height)
            If _position >= Panel1MinSize AndAlso _position <= total - Panel2MinSize - SplitterWidth Then
                Try
                    SplitterDistance = _position
                Catch ex As Exception
                End Try
            End If
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            If SplitterDistance <> _position Then ApplyPosition()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            ApplyPosition()
        End Sub
    End Class

    Public Class XtraForm
        Inherits Form

        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        Public ReadOnly Property Appearance As New AppearanceObject
    End Class

    Public Class SimpleButton
        Inherits Button

        Private _imageLocation As ImageLocation = ImageLocation.Default
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property MenuManager As Object

        Public Sub New()
            AddHandler Appearance.Changed, Sub(s, e)
                                               If Appearance.Font IsNot Nothing Then Font = Appearance.Font
                                               If Not Appearance.ForeColor.IsEmpty Then ForeColor = Appearance.ForeColor
                                           End Sub
        End Sub

        Public Property ImageLocation As ImageLocation
            Get
                Return _imageLocation
            End Get
            Set(value As ImageLocation)
                _imageLocation = value
                Select Case value
                    ' All three top locations center the image above the text here. DevExpress
                    ' puts the image at the top-left or top-right for TopLeft and TopRight.
                    Case ImageLocation.TopCenter, ImageLocation.TopLeft, ImageLocation.TopRight
                        ImageAlign = ContentAlignment.TopCenter
                        TextImageRelation = TextImageRelation.ImageAboveText
                    Case ImageLocation.MiddleCenter
                        ImageAlign = ContentAlignment.MiddleCenter
                    Case ImageLocation.MiddleRight
                        ImageAlign = ContentAlignment.MiddleRight
                        TextImageRelation = TextImageRelation.TextBeforeImage
                    Case Else
                        ImageAlign = ContentAlignment.MiddleLeft
                        TextImageRelation = TextImageRelation.ImageBeforeText
                End Select
            End Set
        End Property
    End Class

    ' A button whose arrow part opens its drop-down (a popup menu of the bars); with the arrow hidden, a click
    ' anywhere on it does.
    Public Class DropDownButton
        Inherits SimpleButton

        Private Const ArrowWidth As Integer = 16
        Private _arrowStyle As DropDownArrowStyle = DropDownArrowStyle.Default
        Private _arrowPressed As Boolean
        ''' <summary>
        ''' DropDownControl takes any object in this stub. A ContextMenuStrip is shown directly, and
        ''' anything else is called late-bound through ShowPopup, so a value without that method
        ''' fails only when the drop-down opens. DevExpress types this property as
        ''' IDXDropDownControl.
        ''' </summary>
        Public Property DropDownControl As Object

        Public Property DropDownArrowStyle As DropDownArrowStyle
            Get
                Return _arrowStyle
            End Get
            Set(value As DropDownArrowStyle)
                _arrowStyle = value
                Invalidate()
            End Set
        End Property

        Private ReadOnly Property ArrowShown As Boolean
            Get
                Return _arrowStyle <> DropDownArrowStyle.Hide AndAlso DropDownControl IsNot Nothing
            End Get
        End Property

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            _arrowPressed = ArrowShown AndAlso e.X >= Width - ArrowWidth
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            If _arrowPressed OrElse (_arrowStyle = DropDownArrowStyle.Hide AndAlso DropDownControl IsNot Nothing) Then
                _arrowPressed = False
                ShowDropDown()
            Else
                MyBase.OnClick(e)
            End If
        End Sub

        Public Sub ShowDropDown()
            Dim target As Object = DropDownControl
            If target Is Nothing Then Return
            Dim p As Point = PointToScreen(New Point(0, Height))
            If TypeOf target Is ContextMenuStrip Then
                CType(target, ContextMenuStrip).Show(Me, New Point(0, Height))
            Else
                target.ShowPopup(p)
            End If
        End Sub

        Protected Overrides Sub OnPaint(pevent As PaintEventArgs)
            MyBase.OnPaint(pevent)
            If ArrowShown Then
                Dim x As Integer = Width - ArrowWidth
                Using pen As New Pen(SystemColors.ControlDark)
                    pevent.Graphics.DrawLine(pen, x, 4, x, Height - 5)
                End Using
                Dim cx As Integer = x + ArrowWidth \ 2, cy As Integer = Height \ 2
                pevent.Graphics.FillPolygon(SystemBrushes.ControlText, {New Point(cx - 4, cy - 2), New Point(cx + 4, cy - 2), New Point(cx, cy + 2)})
            End If
        End Sub
    End Class

End Namespace
