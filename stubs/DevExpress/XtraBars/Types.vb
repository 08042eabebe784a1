' Stand-in for DevExpress WinForms (XtraBars area): first skeleton of the types the program names.

Namespace DevExpress.XtraBars
    Public Class Bar
        Inherits System.ComponentModel.Component
    End Class
    Public Class BarButtonItem
        Inherits System.ComponentModel.Component
    End Class
    Public Class BarDockControl
        Inherits System.Windows.Forms.Control
    End Class
    Public Class BarManager
        Inherits System.ComponentModel.Component
    End Class
    Public Class BarSubItem
        Inherits System.ComponentModel.Component
    End Class
    Public Class ItemClickEventArgs
        Inherits System.EventArgs
    End Class
    Public Class PopupMenu
        Inherits System.ComponentModel.Component
    End Class
    Public Class SkinBarSubItem
        Inherits System.ComponentModel.Component
    End Class
End Namespace

Namespace DevExpress.XtraTab
    Public Class XtraTabControl
        Inherits System.Windows.Forms.Control
    End Class
    Public Class XtraTabPage
        Inherits System.Windows.Forms.Control
    End Class
End Namespace

Namespace DevExpress.XtraTabbedMdi
    Public Class MdiTabPageEventArgs
        Inherits System.EventArgs
    End Class
    Public Class XtraTabbedMdiManager
        Inherits System.ComponentModel.Component
    End Class
End Namespace

