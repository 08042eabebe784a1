' Stand-in for DevExpress WinForms (XtraReports area): first skeleton of the types the program names.

Namespace DevExpress.DataAccess.Sql
    Public Class SqlDataSource
        Inherits System.ComponentModel.Component
    End Class
End Namespace

Namespace DevExpress.XtraReports.UI
    Public Class BottomMarginBand
        Inherits System.ComponentModel.Component
    End Class
    Public Class DetailBand
        Inherits System.ComponentModel.Component
    End Class
    Public Class FormattingRule
        Inherits System.ComponentModel.Component
    End Class
    Public Class GroupHeaderBand
        Inherits System.ComponentModel.Component
    End Class
    Public Class PageFooterBand
        Inherits System.ComponentModel.Component
    End Class
    Public Class PageHeaderBand
        Inherits System.ComponentModel.Component
    End Class
    Public Class ReportFooterBand
        Inherits System.ComponentModel.Component
    End Class
    Public Class ReportHeaderBand
        Inherits System.ComponentModel.Component
    End Class
    Public Class TopMarginBand
        Inherits System.ComponentModel.Component
    End Class
    Public Class XRCheckBox
        Inherits System.ComponentModel.Component
    End Class
    Public Class XRLabel
        Inherits System.ComponentModel.Component
    End Class
    Public Class XRPageInfo
        Inherits System.ComponentModel.Component
    End Class
    Public Class XRPictureBox
        Inherits System.ComponentModel.Component
    End Class
    Public Class XRShape
        Inherits System.ComponentModel.Component
    End Class
    Public Class XRTable
        Inherits System.ComponentModel.Component
    End Class
    Public Class XRTableCell
        Inherits System.ComponentModel.Component
    End Class
    Public Class XRTableRow
        Inherits System.ComponentModel.Component
    End Class
    Public Class XtraReport
        Inherits System.ComponentModel.Component
    End Class
End Namespace

