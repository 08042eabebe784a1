' Stand-in for DevExpress WinForms (XtraEditors area): the repository items, i.e. the settings
' ("Properties") of each editor. An editor reads them back when they change; a grid column uses
' them through CreateEditor and GetDisplayText.

Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItem
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Private _readOnly As Boolean
        Private _nullText As String = ""
        Private _initCount As Integer

        ' Raised when a setting that the editor shows has changed.
        Public Event PropertiesChanged As EventHandler

        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public Property BorderStyle As BorderStyles = BorderStyles.Default
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceFocused As New AppearanceObject
        Public ReadOnly Property AppearanceDisabled As New AppearanceObject
        Public ReadOnly Property AppearanceReadOnly As New AppearanceObject
        Public ReadOnly Property AppearanceDropDown As New AppearanceObject
        Public ReadOnly Property AppearanceDropDownHeader As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo

        Public Sub New()
            AddHandler Appearance.Changed, AddressOf AppearanceChanged
            AddHandler AppearanceReadOnly.Changed, AddressOf AppearanceChanged
        End Sub

        Private Sub AppearanceChanged(sender As Object, e As EventArgs)
            OnPropertiesChanged()
        End Sub

        Protected Sub OnPropertiesChanged()
            If _initCount = 0 Then RaiseEvent PropertiesChanged(Me, EventArgs.Empty)
        End Sub

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property NullText As String
            Get
                Return _nullText
            End Get
            Set(value As String)
                _nullText = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            _initCount += 1
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            If _initCount > 0 Then _initCount -= 1
            OnPropertiesChanged()
        End Sub

        ' Copies the settings of another item of the same kind (used when an editor is made for a grid cell).
        Public Overridable Sub Assign(item As RepositoryItem)
            If item Is Nothing Then Return
            _readOnly = item.ReadOnly
            _nullText = item.NullText
            AutoHeight = item.AutoHeight
            BorderStyle = item.BorderStyle
            CopyAppearance(item.Appearance, Appearance)
            CopyAppearance(item.AppearanceFocused, AppearanceFocused)
            DisplayFormat.FormatType = item.DisplayFormat.FormatType
            DisplayFormat.FormatString = item.DisplayFormat.FormatString
            EditFormat.FormatType = item.EditFormat.FormatType
            EditFormat.FormatString = item.EditFormat.FormatString
        End Sub

        Private Shared Sub CopyAppearance(src As AppearanceObject, dst As AppearanceObject)
            If src.Font IsNot Nothing Then dst.Font = src.Font
            If Not src.ForeColor.IsEmpty Then dst.ForeColor = src.ForeColor
            If Not src.BackColor.IsEmpty Then dst.BackColor = src.BackColor
        End Sub

        ' A new editor control that edits values with these settings.
        Public Overridable Function CreateEditor() As Control
            Dim ed As New TextEdit
            ed.Properties.Assign(Me)
            Return ed
        End Function

        ' The text a cell or an editor shows for a value.
        Public Overridable Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return NullText
            If DisplayFormat.FormatType <> FormatType.None AndAlso DisplayFormat.FormatString <> "" Then
                Return DisplayFormat.GetDisplayText(value)
            End If
            Return value.ToString()
        End Function

        ' Formats a value with a .NET format string such as "n0" or "dd/MM/yyyy".
        Friend Shared Function FormatWith(value As Object, fmt As String) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If fmt Is Nothing OrElse fmt = "" Then Return value.ToString()
            If fmt.Contains("{") Then Return String.Format(fmt, value)
            If TypeOf value Is IFormattable Then Return CType(value, IFormattable).ToString(fmt, Nothing)
            Return value.ToString()
        End Function
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Private _maxLength As Integer
        Private _casing As CharacterCasing = CharacterCasing.Normal
        Private _password As Boolean
        Public ReadOnly Property Mask As New MaskProperties

        Public Property MaxLength As Integer
            Get
                Return _maxLength
            End Get
            Set(value As Integer)
                _maxLength = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property CharacterCasing As CharacterCasing
            Get
                Return _casing
            End Get
            Set(value As CharacterCasing)
                _casing = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property UseSystemPasswordChar As Boolean
            Get
                Return _password
            End Get
            Set(value As Boolean)
                _password = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Overrides Sub Assign(item As RepositoryItem)
            MyBase.Assign(item)
            Dim t As RepositoryItemTextEdit = TryCast(item, RepositoryItemTextEdit)
            If t Is Nothing Then Return
            _maxLength = t.MaxLength
            _casing = t.CharacterCasing
            _password = t.UseSystemPasswordChar
            Mask.MaskType = t.Mask.MaskType
            Mask.EditMask = t.Mask.EditMask
            Mask.UseMaskAsDisplayFormat = t.Mask.UseMaskAsDisplayFormat
        End Sub

        ' The mask's format when the mask is also the display format ("n0", "dd/MM/yyyy").
        Friend Function MaskFormat() As String
            If Mask.EditMask = "" Then Return ""
            If Mask.MaskType = MaskType.Numeric OrElse Mask.MaskType = MaskType.DateTime OrElse Mask.MaskType = MaskType.DateTimeAdvancingCaret Then
                Return Mask.EditMask
            End If
            Return ""
        End Function

        Public Overrides Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return NullText
            If DisplayFormat.FormatType = FormatType.None AndAlso Mask.UseMaskAsDisplayFormat AndAlso MaskFormat() <> "" Then
                Dim v As Object = value
                If Mask.MaskType = MaskType.Numeric AndAlso TypeOf v Is String Then
                    Dim d As Decimal
                    If Decimal.TryParse(CStr(v), d) Then v = d
                End If
                Return FormatWith(v, MaskFormat())
            End If
            Return MyBase.GetDisplayText(value)
        End Function

        Public Overrides Function CreateEditor() As Control
            Dim ed As New TextEdit
            ed.Properties.Assign(Me)
            Return ed
        End Function
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit

        Public Property WordWrap As Boolean = True

        ''' <summary>
        ''' Makes a plain TextEdit set to multiline with a vertical scroll bar. DevExpress's
        ''' RepositoryItemMemoEdit creates a MemoEdit.
        ''' </summary>
        Public Overrides Function CreateEditor() As Control
            Dim ed As New TextEdit
            ed.Properties.Assign(Me)
            ed.Multiline = True
            ed.WordWrap = WordWrap
            ed.ScrollBars = ScrollBars.Vertical
            Return ed
        End Function
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Private _style As TextEditStyles = TextEditStyles.Standard
        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public Property ButtonsStyle As BorderStyles = BorderStyles.Default

        Public Sub New()
            AddHandler Buttons.CollectionChanged, Sub(s, e) OnPropertiesChanged()
        End Sub

        Public Property TextEditStyle As TextEditStyles
            Get
                Return _style
            End Get
            Set(value As TextEditStyles)
                _style = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Overrides Sub Assign(item As RepositoryItem)
            MyBase.Assign(item)
            Dim b As RepositoryItemButtonEdit = TryCast(item, RepositoryItemButtonEdit)
            If b Is Nothing Then Return
            _style = b.TextEditStyle
            ButtonsStyle = b.ButtonsStyle
            Buttons.Clear()
            For Each eb As EditorButton In b.Buttons
                Buttons.Add(New EditorButton(eb.Kind) With {.Caption = eb.Caption, .Visible = eb.Visible, .Enabled = eb.Enabled, .Tag = eb.Tag})
            Next
        End Sub

        Public Overrides Function CreateEditor() As Control
            Dim ed As New ButtonEdit
            ed.Properties.Assign(Me)
            Return ed
        End Function
    End Class

    Public Class RepositoryItemHyperLinkEdit
        Inherits RepositoryItemButtonEdit

        ''' <summary>
        ''' Makes a TextEdit with blue text, with no link behaviour. DevExpress's
        ''' RepositoryItemHyperLinkEdit creates a HyperLinkEdit.
        ''' </summary>
        Public Overrides Function CreateEditor() As Control
            Dim ed As New TextEdit
            ed.Properties.Assign(Me)
            ed.ForeColor = Color.Blue
            Return ed
        End Function
    End Class

    ''' <summary>
    ''' Inherits CreateEditor from RepositoryItemButtonEdit, so it gets a ButtonEdit with no popup.
    ''' DevExpress creates a PopupContainerEdit for this item.
    ''' </summary>
    Public Class RepositoryItemPopupContainerEdit
        Inherits RepositoryItemButtonEdit
    End Class

    ''' <summary>
    ''' Inherits CreateEditor from RepositoryItemButtonEdit, so it gets a ButtonEdit. DevExpress
    ''' creates a TimeEdit for this item.
    ''' </summary>
    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit

        Public ReadOnly Property Items As New ComboBoxItemCollection

        Public Overrides Sub Assign(item As RepositoryItem)
            MyBase.Assign(item)
            Dim c As RepositoryItemComboBox = TryCast(item, RepositoryItemComboBox)
            If c Is Nothing OrElse c Is Me Then Return
            Items.Clear()
            For Each o As Object In c.Items
                Items.Add(o)
            Next
        End Sub

        Public Overrides Function CreateEditor() As Control
            Dim ed As New ComboBoxEdit
            ed.Properties.Assign(Me)
            Return ed
        End Function
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit

        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemTimeEdit

        Public Sub New()
            Mask.MaskType = MaskType.DateTime
            Mask.EditMask = "d"
        End Sub

        ' The format a date is shown with.
        Friend Function DateFormat() As String
            If DisplayFormat.FormatString <> "" AndAlso DisplayFormat.FormatType <> FormatType.None Then Return DisplayFormat.FormatString
            If Mask.EditMask <> "" Then Return Mask.EditMask
            Return "d"
        End Function

        Public Overrides Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return NullText
            If TypeOf value Is Date Then Return FormatWith(value, DateFormat())
            Return MyBase.GetDisplayText(value)
        End Function

        Public Overrides Function CreateEditor() As Control
            Dim ed As New DateEdit
            ed.Properties.Assign(Me)
            Return ed
        End Function
    End Class

    Public Class RepositoryItemColorEdit
        Inherits RepositoryItemButtonEdit

        ''' <summary>
        ''' Makes a ColorPickEdit. In DevExpress a RepositoryItemColorEdit creates a ColorEdit, and
        ''' ColorPickEdit goes with RepositoryItemColorPickEdit.
        ''' </summary>
        Public Overrides Function CreateEditor() As Control
            Dim ed As New ColorPickEdit
            ed.Properties.Assign(Me)
            Return ed
        End Function
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private _caption As String = ""
        Private _radioGroup As Integer = -1
        Public Property CheckStyle As CheckStyles = CheckStyles.Default
        Public Property FullFocusRect As Boolean
        Public Property AutoWidth As Boolean

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                OnPropertiesChanged()
            End Set
        End Property

        ' Check edits of one parent with the same index (>= 0) act as radio buttons.
        Public Property RadioGroupIndex As Integer
            Get
                Return _radioGroup
            End Get
            Set(value As Integer)
                _radioGroup = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Overrides Sub Assign(item As RepositoryItem)
            MyBase.Assign(item)
            Dim c As RepositoryItemCheckEdit = TryCast(item, RepositoryItemCheckEdit)
            If c Is Nothing Then Return
            _caption = c.Caption
            _radioGroup = c.RadioGroupIndex
            CheckStyle = c.CheckStyle
        End Sub

        Public Overrides Function CreateEditor() As Control
            Dim ed As New CheckEdit
            ed.Properties.Assign(Me)
            Return ed
        End Function

        Public Overrides Function GetDisplayText(value As Object) As String
            Return ""
        End Function
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem

        Private _sizeMode As PictureSizeMode = PictureSizeMode.Clip

        Public Property SizeMode As PictureSizeMode
            Get
                Return _sizeMode
            End Get
            Set(value As PictureSizeMode)
                _sizeMode = value
                OnPropertiesChanged()
            End Set
        End Property

        ''' <summary>
        ''' This class does not override Assign, so the created editor's Properties keep the default
        ''' Clip and ignore this item's SizeMode. DevExpress copies SizeMode along with the other
        ''' settings.
        ''' </summary>
        Public Overrides Function CreateEditor() As Control
            Dim ed As New PictureEdit
            ed.Properties.Assign(Me)
            Return ed
        End Function
    End Class

    Public Class RepositoryItemCollection
        Inherits List(Of RepositoryItem)
    End Class

End Namespace
