Partial Class frmHoaDonDienTu
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtDonGia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cobHTTT As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdInA5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdInA4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents txtKHHD As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblKHHD As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblVat As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtTenKH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtTongTien As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTienVat As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTongTien As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTienVat As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmdIn As System.Windows.Forms.Button
    Friend WithEvents txtVat As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblNgayPH As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtNgayPH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkHuy As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents chkKM As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents RepositoryItemMemoEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents txtGhichu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblGhichu As DevExpress.XtraLayout.LayoutControlItem
End Class
