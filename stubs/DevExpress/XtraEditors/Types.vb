' Stand-in for DevExpress WinForms (XtraEditors area): first skeleton of the types the program names.

Namespace DevExpress.Data
    Public Class SelectionChangedEventArgs
        Inherits System.EventArgs
    End Class
End Namespace

Namespace DevExpress.LookAndFeel
    Public Class DefaultLookAndFeel
        Inherits System.ComponentModel.Component
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    Public Class ButtonEdit
        Inherits System.Windows.Forms.Control
    End Class
    Public Class CheckEdit
        Inherits System.Windows.Forms.Control
    End Class
    Public Class ColorPickEdit
        Inherits System.Windows.Forms.Control
    End Class
    Public Class ComboBoxEdit
        Inherits System.Windows.Forms.Control
    End Class
    Public Class DateEdit
        Inherits System.Windows.Forms.Control
    End Class
    Public Class DropDownButton
        Inherits System.Windows.Forms.Control
    End Class
    Public Class GroupControl
        Inherits System.Windows.Forms.Control
    End Class
    Public Class LabelControl
        Inherits System.Windows.Forms.Control
    End Class
    Public Class PanelControl
        Inherits System.Windows.Forms.Control
    End Class
    Public Class PictureEdit
        Inherits System.Windows.Forms.Control
    End Class
    Public Class SimpleButton
        Inherits System.Windows.Forms.Control
    End Class
    Public Class SplitContainerControl
        Inherits System.Windows.Forms.Control
    End Class
    Public Class TextEdit
        Inherits System.Windows.Forms.Control
    End Class
    Public Class XtraForm
        Inherits System.Windows.Forms.Form
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public Class ButtonPressedEventArgs
        Inherits System.EventArgs
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
    Public Class RepositoryItemColorEdit
        Inherits System.ComponentModel.Component
    End Class
    Public Class RepositoryItemComboBox
        Inherits System.ComponentModel.Component
    End Class
    Public Class RepositoryItemDateEdit
        Inherits System.ComponentModel.Component
    End Class
    Public Class RepositoryItemHyperLinkEdit
        Inherits System.ComponentModel.Component
    End Class
    Public Class RepositoryItemMemoEdit
        Inherits System.ComponentModel.Component
    End Class
    Public Class RepositoryItemPopupContainerEdit
        Inherits System.ComponentModel.Component
    End Class
    Public Class RepositoryItemTextEdit
        Inherits System.ComponentModel.Component
    End Class
End Namespace

Namespace DevExpress.XtraLayout
    Public Class LayoutControl
        Inherits System.Windows.Forms.Control
    End Class
    Public Class LayoutControlGroup
        Inherits System.ComponentModel.Component
    End Class
    Public Class LayoutControlItem
        Inherits System.ComponentModel.Component
    End Class
End Namespace

