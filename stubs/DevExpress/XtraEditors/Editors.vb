' Stand-in for DevExpress WinForms (XtraEditors area): the data editors. Each one is a plain WinForms
' control (TextBox, CheckBox, PictureBox) so typing, focus, keys and Text work natively; the
' settings come from its repository item ("Properties"), the value from EditValue.

Imports System.Globalization
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    ' Shows a control in a drop-down window under an editor; the editor keeps the focus.
    Friend Class DropDownHost
        Inherits Form

        Private _owner As Control

        Public Sub New(content As Control)
            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
            StartPosition = FormStartPosition.Manual
            TopMost = True
            content.Dock = DockStyle.Fill
            Controls.Add(content)
        End Sub

        Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overloads Sub Show(owner As Control, size As Size)
            _owner = owner
            Bounds = New Rectangle(owner.PointToScreen(New Point(0, owner.Height)), size)
            If Not Visible Then
                AddHandler owner.Leave, AddressOf OwnerLeave
                MyBase.Show()
            End If
            BringToFront()
        End Sub

        ' Hides the drop-down once the focus has gone elsewhere than the editor or the drop-down.
        Private Sub OwnerLeave(sender As Object, e As EventArgs)
            BeginInvoke(New MethodInvoker(Sub()
                                              If Not ContainsFocus AndAlso _owner IsNot Nothing AndAlso Not _owner.ContainsFocus Then Close()
                                          End Sub))
        End Sub

        Public Overloads Sub Close()
            If _owner IsNot Nothing Then RemoveHandler _owner.Leave, AddressOf OwnerLeave
            Hide()
        End Sub

        Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
            If e.CloseReason = CloseReason.UserClosing Then
                e.Cancel = True
                Close()
            End If
            MyBase.OnFormClosing(e)
        End Sub
    End Class

    ' One button drawn at the right end of a ButtonEdit.
    Friend Class EditButtonControl
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
            TabStop = False
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim r As Rectangle = ClientRectangle
            g.FillRectangle(SystemBrushes.Control, r)
            ControlPaint.DrawBorder(g, r, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            Dim fore As Color = If(Enabled, SystemColors.ControlText, SystemColors.GrayText)
            If Text = "v" OrElse Text = "^" Then
                Dim cx As Integer = r.Width \ 2, cy As Integer = r.Height \ 2
                Dim pts As Point() = If(Text = "v",
                    {New Point(cx - 4, cy - 2), New Point(cx + 4, cy - 2), New Point(cx, cy + 2)},
                    {New Point(cx - 4, cy + 2), New Point(cx + 4, cy + 2), New Point(cx, cy - 2)})
                Using br As New SolidBrush(fore)
                    g.FillPolygon(br, pts)
                End Using
            Else
                TextRenderer.DrawText(g, Text, Font, r, fore, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPadding)
            End If
        End Sub
    End Class

    Public Class TextEdit
        Inherits TextBox

        Private ReadOnly _props As RepositoryItemTextEdit
        Private _editValue As Object
        Private _undoValue As Object
        Private _settingText As Boolean
        Private _focusBack As Boolean
        Private _toolTip As String = ""
        Private Shared _tips As ToolTip

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            _props = CreateProperties()
            AddHandler _props.PropertiesChanged, AddressOf PropertiesChangedHandler
            BackColor = SystemColors.Window
        End Sub

        Protected Overridable Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemTextEdit
        End Function

        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return _props
            End Get
        End Property

        ''' <summary>
        ''' StyleController and MenuManager are only stored in this stub and have no effect, unlike
        ''' DevExpress, where a style controller applies its appearance settings to the editor.
        ''' </summary>
        Public Property StyleController As Object
        Public Property MenuManager As Object

        Public Property ToolTip As String
            Get
                Return _toolTip
            End Get
            Set(value As String)
                _toolTip = value
                If _tips Is Nothing Then _tips = New ToolTip
                _tips.SetToolTip(Me, value)
            End Set
        End Property

        Private Sub PropertiesChangedHandler(sender As Object, e As EventArgs)
            ApplyProperties()
        End Sub

        ' Carries the repository item's settings over to the control.
        Protected Overridable Sub ApplyProperties()
            Dim p As RepositoryItemTextEdit = _props
            ' A MaxLength of 0 means no limit in DevExpress, but this stub falls back to the
            ' TextBox default of 32767 characters.
            MaxLength = If(p.MaxLength > 0, p.MaxLength, 32767)
            CharacterCasing = p.CharacterCasing
            UseSystemPasswordChar = p.UseSystemPasswordChar
            MyBase.ReadOnly = p.ReadOnly OrElse TextLocked()
            If p.Appearance.Font IsNot Nothing Then Font = p.Appearance.Font
            If Not p.Appearance.ForeColor.IsEmpty Then ForeColor = p.Appearance.ForeColor
            If Not _focusBack Then BackColor = NormalBackColor()
            If Not Focused Then ShowText()
        End Sub

        ' Text that cannot be typed in (a combo or date edit whose text editor is hidden or disabled).
        Protected Overridable Function TextLocked() As Boolean
            Return False
        End Function

        Private Function NormalBackColor() As Color
            If _props.ReadOnly AndAlso Not _props.AppearanceReadOnly.BackColor.IsEmpty Then Return _props.AppearanceReadOnly.BackColor
            If Not _props.Appearance.BackColor.IsEmpty Then Return _props.Appearance.BackColor
            Return SystemColors.Window
        End Function

        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                SetEditValue(ConvertEditValue(value), True)
            End Set
        End Property

        ' The type of value this editor holds (a date for a DateEdit, a number for a numeric mask).
        Protected Overridable Function ConvertEditValue(value As Object) As Object
            Return value
        End Function

        Protected Sub SetEditValue(value As Object, updateText As Boolean)
            Dim old As Object = _editValue
            _editValue = value
            If updateText Then ShowText()
            If Not SameValue(old, value) Then OnEditValueChanged(EventArgs.Empty)
        End Sub

        Private Shared Function SameValue(a As Object, b As Object) As Boolean
            If a Is Nothing AndAlso b Is Nothing Then Return True
            If a Is Nothing OrElse b Is Nothing Then Return False
            Return a.Equals(b)
        End Function

        Protected Overridable Sub OnEditValueChanged(e As EventArgs)
            RaiseEvent EditValueChanged(Me, e)
        End Sub

        ' Shows the edit value as text, formatted as the settings say.
        Protected Sub ShowText()
            Dim s As String = _props.GetDisplayText(_editValue)
            If s Is Nothing Then s = ""
            If MyBase.Text = s Then Return
            _settingText = True
            Try
                MyBase.Text = s
            Finally
                _settingText = False
            End Try
        End Sub

        Protected ReadOnly Property SettingText As Boolean
            Get
                Return _settingText
            End Get
        End Property

        Protected Function IsNumericMask() As Boolean
            Return _props.Mask.MaskType = MaskType.Numeric
        End Function

        ' The value typed text stands for.
        Protected Overridable Function ParseText(s As String) As Object
            If IsNumericMask() Then
                If s.Trim() = "" Then Return Nothing
                Dim d As Decimal
                If Decimal.TryParse(s, NumberStyles.Number, CultureInfo.CurrentCulture, d) Then Return d
                Return _editValue
            End If
            If s = "" AndAlso (_editValue Is Nothing OrElse IsDBNull(_editValue)) Then Return _editValue
            Return s
        End Function

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Not _settingText Then
                SetEditValue(ParseText(MyBase.Text), False)
                If Not Focused AndAlso _props.MaskFormat() <> "" AndAlso _props.Mask.UseMaskAsDisplayFormat Then ShowText()
            End If
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse Not IsNumericMask() OrElse MyBase.ReadOnly Then Return
            Dim nf As NumberFormatInfo = CultureInfo.CurrentCulture.NumberFormat
            Dim c As String = e.KeyChar.ToString()
            If Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar) OrElse c = nf.NumberDecimalSeparator OrElse c = nf.NumberGroupSeparator OrElse c = nf.NegativeSign Then Return
            e.Handled = True
        End Sub

        Protected Overrides Sub OnEnter(e As EventArgs)
            _undoValue = _editValue
            If Not _props.AppearanceFocused.BackColor.IsEmpty Then
                _focusBack = True
                BackColor = _props.AppearanceFocused.BackColor
            End If
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            If _focusBack Then
                _focusBack = False
                BackColor = NormalBackColor()
            End If
            ShowText()
            MyBase.OnLeave(e)
        End Sub

        ' Puts back the value the editor held before the current edit (when it got the focus).
        Public Shadows Sub Undo()
            EditValue = _undoValue
        End Sub
    End Class

    Public Class ButtonEdit
        Inherits TextEdit

        Private ReadOnly _buttons As New List(Of EditButtonControl)
        Public Event ButtonClick As ButtonPressedEventHandler

        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemButtonEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        Protected Overrides Function TextLocked() As Boolean
            Return Properties.TextEditStyle <> TextEditStyles.Standard
        End Function

        Protected Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            For Each old As EditButtonControl In _buttons
                If old.Parent IsNot Nothing Then old.Parent.Controls.Remove(old)
                old.Dispose()
            Next
            _buttons.Clear()
            For Each eb As EditorButton In Properties.Buttons
                If Not eb.Visible Then Continue For
                Dim b As New EditButtonControl
                b.Text = ButtonText(eb)
                b.Font = Font
                b.Width = If(eb.Caption <> "", TextRenderer.MeasureText(eb.Caption, Font).Width + 8, 18)
                b.Enabled = eb.Enabled
                b.Cursor = Cursors.Default
                b.Tag = eb
                AddHandler b.Click, AddressOf EditorButtonClicked
                _buttons.Add(b)
            Next
            PlaceButtons()
        End Sub

        ' The buttons sit over the right end of the text box, in the same parent.
        Private Sub PlaceButtons()
            If Parent Is Nothing Then Return
            Dim x As Integer = Right - 2
            For i As Integer = _buttons.Count - 1 To 0 Step -1
                Dim b As EditButtonControl = _buttons(i)
                If b.Parent IsNot Parent Then Parent.Controls.Add(b)
                b.SetBounds(x - b.Width, Top + 2, b.Width, Math.Max(Height - 4, 8))
                b.Visible = Visible
                b.BringToFront()
                x -= b.Width
            Next
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            For Each b As EditButtonControl In _buttons
                If b.Parent IsNot Nothing AndAlso b.Parent IsNot Parent Then b.Parent.Controls.Remove(b)
            Next
            MyBase.OnParentChanged(e)
            PlaceButtons()
        End Sub

        Protected Overrides Sub OnLocationChanged(e As EventArgs)
            MyBase.OnLocationChanged(e)
            PlaceButtons()
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            PlaceButtons()
        End Sub

        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e)
            PlaceButtons()
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            MyBase.OnEnabledChanged(e)
            For Each b As EditButtonControl In _buttons
                b.Enabled = Enabled AndAlso CType(b.Tag, EditorButton).Enabled
            Next
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                For Each b As EditButtonControl In _buttons
                    If b.Parent IsNot Nothing Then b.Parent.Controls.Remove(b)
                    b.Dispose()
                Next
                _buttons.Clear()
            End If
            MyBase.Dispose(disposing)
        End Sub

        Private Shared Function ButtonText(eb As EditorButton) As String
            If eb.Caption <> "" Then Return eb.Caption
            Select Case eb.Kind
                Case ButtonPredefines.Combo, ButtonPredefines.Down : Return "v"
                Case ButtonPredefines.Up : Return "^"
                Case ButtonPredefines.Plus : Return "+"
                Case ButtonPredefines.Minus : Return "-"
                Case ButtonPredefines.Close, ButtonPredefines.Delete, ButtonPredefines.Clear : Return "x"
                Case ButtonPredefines.OK : Return "OK"
                Case Else : Return "..."
            End Select
        End Function

        Private Sub EditorButtonClicked(sender As Object, e As EventArgs)
            If Not Focused Then Focus()
            OnEditorButtonClick(CType(CType(sender, Control).Tag, EditorButton))
        End Sub

        Protected Overridable Sub OnEditorButtonClick(button As EditorButton)
            RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(button))
        End Sub
    End Class

    Public Class ComboBoxEdit
        Inherits ButtonEdit

        Private _list As ListBox
        Private _drop As DropDownHost
        Private _lastIndex As Integer = -1

        Public Event SelectedIndexChanged As EventHandler
        Public Event SelectedValueChanged As EventHandler

        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemComboBox
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return CType(MyBase.Properties, RepositoryItemComboBox)
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return Properties.Items.IndexOfValue(EditValue)
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Properties.Items.Count Then
                    EditValue = Nothing
                Else
                    EditValue = Properties.Items(value)
                End If
            End Set
        End Property

        Public Property SelectedItem As Object
            Get
                Dim i As Integer = SelectedIndex
                Return If(i >= 0, Properties.Items(i), Nothing)
            End Get
            Set(value As Object)
                EditValue = value
            End Set
        End Property

        Protected Overrides Sub OnEditValueChanged(e As EventArgs)
            MyBase.OnEditValueChanged(e)
            Dim i As Integer = SelectedIndex
            If i <> _lastIndex Then
                _lastIndex = i
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
                RaiseEvent SelectedValueChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub OnEditorButtonClick(button As EditorButton)
            If button.Kind = ButtonPredefines.Combo OrElse button.Kind = ButtonPredefines.Down Then
                ShowPopup()
            Else
                MyBase.OnEditorButtonClick(button)
            End If
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If TextLocked() AndAlso e.Button = MouseButtons.Left AndAlso Not Properties.ReadOnly Then ShowPopup()
        End Sub

        Public Sub ShowPopup()
            If Properties.ReadOnly OrElse Not Enabled Then Return
            If _list Is Nothing Then
                _list = New ListBox
                _list.IntegralHeight = False
                _list.BorderStyle = BorderStyle.FixedSingle
                _list.TabStop = False
                AddHandler _list.MouseClick, Sub(s, ev) PickFromList()
                _drop = New DropDownHost(_list)
            End If
            _list.Font = If(Properties.AppearanceDropDown.Font, Font)
            _list.Items.Clear()
            For Each o As Object In Properties.Items
                _list.Items.Add(If(o, ""))
            Next
            _list.SelectedIndex = SelectedIndex
            Dim h As Integer = Math.Min(Math.Max(Properties.Items.Count, 1), 12) * _list.ItemHeight + 4
            _drop.Show(Me, New Size(Math.Max(Width, 60), h))
        End Sub

        Public Sub ClosePopup()
            If _drop IsNot Nothing Then _drop.Close()
        End Sub

        Private Sub PickFromList()
            Dim i As Integer = _list.SelectedIndex
            _drop.Close()
            If i >= 0 Then SelectedIndex = i
            Focus()
        End Sub

        Private ReadOnly Property PopupOpen As Boolean
            Get
                Return _drop IsNot Nothing AndAlso _drop.Visible
            End Get
        End Property

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If PopupOpen Then
                ' keys go to the open list
                Select Case e.KeyCode
                    Case Keys.Down : If _list.SelectedIndex < _list.Items.Count - 1 Then _list.SelectedIndex += 1
                    Case Keys.Up : If _list.SelectedIndex > 0 Then _list.SelectedIndex -= 1
                    Case Keys.Enter : PickFromList()
                    Case Keys.Escape : _drop.Close()
                    Case Else
                        MyBase.OnKeyDown(e)
                        Return
                End Select
                e.Handled = True
                e.SuppressKeyPress = True
                Return
            End If
            MyBase.OnKeyDown(e)
            If e.Handled OrElse Properties.ReadOnly Then Return
            If e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down) Then
                ShowPopup()
                e.Handled = True
            ElseIf e.KeyCode = Keys.Down AndAlso Properties.Items.Count > 0 Then
                SelectedIndex = Math.Min(SelectedIndex + 1, Properties.Items.Count - 1)
                e.Handled = True
            ElseIf e.KeyCode = Keys.Up AndAlso Properties.Items.Count > 0 Then
                SelectedIndex = Math.Max(SelectedIndex - 1, 0)
                e.Handled = True
            End If
        End Sub
    End Class

    Public Class DateEdit
        Inherits ButtonEdit

        Private _calendar As MonthCalendar
        Private _drop As DropDownHost

        Public Event DateTimeChanged As EventHandler

        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemDateEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemDateEdit)
            End Get
        End Property

        Public Property DateTime As Date
            Get
                Dim v As Object = EditValue
                If TypeOf v Is Date Then Return CDate(v)
                Return Date.MinValue
            End Get
            Set(value As Date)
                EditValue = value
            End Set
        End Property

        Protected Overrides Function ConvertEditValue(value As Object) As Object
            If TypeOf value Is String Then
                Dim s As String = CStr(value)
                If s.Trim() = "" Then Return Nothing
                Dim d As Date
                If TryParseDate(s, d) Then Return d
                Return Nothing
            End If
            Return value
        End Function

        Private Function TryParseDate(s As String, ByRef d As Date) As Boolean
            Dim fmt As String = Properties.DateFormat()
            If fmt.Length > 1 AndAlso Date.TryParseExact(s.Trim(), fmt, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d) Then Return True
            Return Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d)
        End Function

        Protected Overrides Function ParseText(s As String) As Object
            If s.Trim() = "" Then Return Nothing
            Dim d As Date
            If TryParseDate(s, d) Then Return d
            Return EditValue
        End Function

        Protected Overrides Sub OnEditValueChanged(e As EventArgs)
            MyBase.OnEditValueChanged(e)
            RaiseEvent DateTimeChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnEditorButtonClick(button As EditorButton)
            If button.Kind = ButtonPredefines.Combo OrElse button.Kind = ButtonPredefines.Down Then
                ShowPopup()
            Else
                MyBase.OnEditorButtonClick(button)
            End If
        End Sub

        Public Sub ShowPopup()
            If Properties.ReadOnly OrElse Not Enabled Then Return
            If _calendar Is Nothing Then
                _calendar = New MonthCalendar
                _calendar.MaxSelectionCount = 1
                AddHandler _calendar.DateSelected, Sub(s, ev)
                                                       _drop.Close()
                                                       EditValue = ev.Start.Date
                                                       Focus()
                                                   End Sub
                _drop = New DropDownHost(_calendar)
            End If
            If TypeOf EditValue Is Date Then _calendar.SetDate(CDate(EditValue)) Else _calendar.SetDate(Date.Today)
            Dim cs As Size = _calendar.SingleMonthSize
            _drop.Show(Me, If(cs.Width > 0, cs, New Size(230, 170)))
        End Sub

        Public Sub ClosePopup()
            If _drop IsNot Nothing Then _drop.Close()
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled Then Return
            If e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down) Then
                ShowPopup()
                e.Handled = True
            End If
        End Sub
    End Class

    Public Class ColorPickEdit
        Inherits ButtonEdit

        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemColorEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemColorEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemColorEdit)
            End Get
        End Property

        Public Property Color As Color
            Get
                If TypeOf EditValue Is Color Then Return CType(EditValue, Color)
                Return Color.Empty
            End Get
            Set(value As Color)
                EditValue = value
            End Set
        End Property

        Protected Overrides Function TextLocked() As Boolean
            Return True
        End Function

        Protected Overrides Function ParseText(s As String) As Object
            Return EditValue
        End Function

        Protected Overrides Sub OnEditValueChanged(e As EventArgs)
            MyBase.OnEditValueChanged(e)
            Dim c As Color = Color
            If Not c.IsEmpty Then
                BackColor = c
                ForeColor = If(c.GetBrightness() < 0.5, Color.White, Color.Black)
            End If
        End Sub

        Protected Overrides Sub OnEditorButtonClick(button As EditorButton)
            ' Any button opens the WinForms ColorDialog in this stub, unlike a DevExpress
            ' ColorPickEdit, which opens its own color drop-down.
            Using dlg As New ColorDialog
                dlg.Color = Color
                If dlg.ShowDialog(Me) = DialogResult.OK Then Color = dlg.Color
            End Using
            MyBase.OnEditorButtonClick(button)
        End Sub
    End Class

    Public Class CheckEdit
        Inherits CheckBox

        Private ReadOnly _props As New RepositoryItemCheckEdit
        Private _toolTip As String = ""
        Private Shared _tips As ToolTip
        Private _focusBack As Boolean
        Private _normalBack As Color

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            AddHandler _props.PropertiesChanged, AddressOf PropertiesChangedHandler
        End Sub

        Public ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return _props
            End Get
        End Property

        Public Property StyleController As Object
        Public Property MenuManager As Object

        Public Property ToolTip As String
            Get
                Return _toolTip
            End Get
            Set(value As String)
                _toolTip = value
                If _tips Is Nothing Then _tips = New ToolTip
                _tips.SetToolTip(Me, value)
            End Set
        End Property

        Private Sub PropertiesChangedHandler(sender As Object, e As EventArgs)
            Text = _props.Caption
            If _props.Appearance.Font IsNot Nothing Then Font = _props.Appearance.Font
            If Not _props.Appearance.ForeColor.IsEmpty Then ForeColor = _props.Appearance.ForeColor
            AutoCheck = Not _props.ReadOnly AndAlso _props.RadioGroupIndex < 0
        End Sub

        ''' <summary>
        ''' The value is only ever the Checked Boolean in this stub, unlike DevExpress, where
        ''' EditValue takes the repository item's ValueChecked or ValueUnchecked (true and false by
        ''' default) and can also be in a grayed state.
        ''' </summary>
        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                If value Is Nothing OrElse IsDBNull(value) Then
                    Checked = False
                ElseIf TypeOf value Is String Then
                    Dim s As String = CStr(value).Trim()
                    Checked = (s = "1" OrElse s.ToLower() = "true")
                Else
                    Checked = CBool(value)
                End If
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            If _props.RadioGroupIndex >= 0 AndAlso Not _props.ReadOnly Then Checked = True
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Checked AndAlso _props.RadioGroupIndex >= 0 AndAlso Parent IsNot Nothing Then
                For Each c As Control In Parent.Controls
                    Dim o As CheckEdit = TryCast(c, CheckEdit)
                    If o IsNot Nothing AndAlso o IsNot Me AndAlso o.Properties.RadioGroupIndex = _props.RadioGroupIndex Then o.Checked = False
                Next
            End If
            MyBase.OnCheckedChanged(e)
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnEnter(e As EventArgs)
            If Not _props.AppearanceFocused.BackColor.IsEmpty Then
                _focusBack = True
                _normalBack = BackColor
                BackColor = _props.AppearanceFocused.BackColor
            End If
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            If _focusBack Then
                _focusBack = False
                BackColor = _normalBack
            End If
            MyBase.OnLeave(e)
        End Sub
    End Class

    Public Class PictureEdit
        Inherits PictureBox

        Private ReadOnly _props As New RepositoryItemPictureEdit
        Private _editValue As Object

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            AddHandler _props.PropertiesChanged, AddressOf PropertiesChangedHandler
        End Sub

        Public ReadOnly Property Properties As RepositoryItemPictureEdit
            Get
                Return _props
            End Get
        End Property

        Private Sub PropertiesChangedHandler(sender As Object, e As EventArgs)
            Select Case _props.SizeMode
                ' Squeeze is shown as Zoom in this stub, so a small image is enlarged, unlike
                ' DevExpress Squeeze, which shows an image that fits at its own size and shrinks
                ' only larger ones; StretchHorizontal and StretchVertical here stretch in both
                ' directions.
                Case PictureSizeMode.Zoom, PictureSizeMode.Squeeze : SizeMode = PictureBoxSizeMode.Zoom
                Case PictureSizeMode.Stretch, PictureSizeMode.StretchHorizontal, PictureSizeMode.StretchVertical : SizeMode = PictureBoxSizeMode.StretchImage
                Case Else : SizeMode = PictureBoxSizeMode.Normal
            End Select
            BorderStyle = If(_props.BorderStyle = BorderStyles.NoBorder, BorderStyle.None, BorderStyle.FixedSingle)
        End Sub

        ' An image, or the bytes of one.
        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                _editValue = value
                If TypeOf value Is Image Then
                    Image = CType(value, Image)
                ElseIf TypeOf value Is Byte() Then
                    Try
                        Image = Image.FromStream(New IO.MemoryStream(CType(value, Byte())))
                    Catch ex As ArgumentException
                        Image = Nothing
                    End Try
                Else
                    Image = Nothing
                End If
                ' The event is raised on every set, even when the same value is assigned again,
                ' unlike a DevExpress editor, which raises EditValueChanged only when the value
                ' actually changes.
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

End Namespace
