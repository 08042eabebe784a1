Partial Class frmPhieuNhap
    Inherits System.Windows.Forms.Form

    Friend WithEvents dHanDung As DevExpress.XtraEditors.DateEdit
    Friend WithEvents PanelControl6 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblSoLo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSoLo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents txtDVT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDonGia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cobHTTT As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkKM As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmdGuiXoa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdGuiSua As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdIn As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents cmdInA5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdInA4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents txtGhichu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblGhichu As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents RepositoryItemMemoEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents cobVat As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtTongtien As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblVat As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblTienVat As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTongtien As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTienVat As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTenNV As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMaNV As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblMaNV As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
End Class
