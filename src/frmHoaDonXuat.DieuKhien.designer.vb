Partial Class frmHoaDonXuat
    Inherits System.Windows.Forms.Form

    Friend WithEvents LayoutControl2 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents dNgayHD As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtMaKH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lblDonVi As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblNgayHD As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtSoHD As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSoHD As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents gv1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gv2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblTT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSL As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDG As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbltenhang As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblmaso As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents txtSL As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMaMH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTenMH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmdXoa As System.Windows.Forms.Button
    Friend WithEvents cmdLuu As System.Windows.Forms.Button
    Friend WithEvents cmdMoi As System.Windows.Forms.Button
    Friend WithEvents cmdDong As System.Windows.Forms.Button
    Friend WithEvents cmdSua As System.Windows.Forms.Button
    Friend WithEvents cmdBoQua As System.Windows.Forms.Button
    Friend WithEvents dDenthang As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dTuthang As DevExpress.XtraEditors.DateEdit
    Friend WithEvents chkThang As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdXem As System.Windows.Forms.Button
    Friend WithEvents lblHTTT As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lbldvt As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNguoiMua As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNguoiBan As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblID As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lblTuThang As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblDenThang As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PanelControl6 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents txtDVT As DevExpress.XtraEditors.TextEdit

End Class
