' Stand-in for DevExpress WinForms (XtraGrid area): first skeleton of the types the program names.

Namespace DevExpress.XtraGrid
    Public Class GridControl
        Inherits System.Windows.Forms.Control
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public Class FocusedRowChangedEventArgs
        Inherits System.EventArgs
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Class GridView
        Inherits System.ComponentModel.Component
    End Class
    Public Class RowCellStyleEventArgs
        Inherits System.EventArgs
    End Class
    Public Class RowClickEventArgs
        Inherits System.EventArgs
    End Class
    Public Class RowIndicatorCustomDrawEventArgs
        Inherits System.EventArgs
    End Class
    Public Class RowStyleEventArgs
        Inherits System.EventArgs
    End Class
End Namespace

