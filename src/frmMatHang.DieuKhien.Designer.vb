Partial Class frmMatHang
    Inherits System.Windows.Forms.Form

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtGiaBanRa As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtGiaMuaVao As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDVT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtHoatChat As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTenMH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMaMH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblMaMH As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblTenMH As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblHoatChat As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblDVT As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblGiaMua As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblGiaBanRa As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtTenNuocSX As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMaNuocSX As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTenNSX As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMaNSX As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTenLoai As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSNCB As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSLCB As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSLCB As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblSNCB As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblTenLoai As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblMaNSX As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblTenNSX As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblMaNuocSX As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblTenNuocSX As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtMaLoai As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblMaLoai As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
    Friend WithEvents cmdChon As System.Windows.Forms.Button
    Friend WithEvents cmdSua As System.Windows.Forms.Button
    Friend WithEvents cmdXoa As System.Windows.Forms.Button
    Friend WithEvents cmdBoQua As System.Windows.Forms.Button
    Friend WithEvents cmdLuu As System.Windows.Forms.Button
    Friend WithEvents cmdMoi As System.Windows.Forms.Button
    Friend WithEvents gv1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtBH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblBH As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents rdoDichvu As System.Windows.Forms.RadioButton
    Friend WithEvents rdoNgoaikho As System.Windows.Forms.RadioButton
    Friend WithEvents rdoTrongkho As System.Windows.Forms.RadioButton

End Class
