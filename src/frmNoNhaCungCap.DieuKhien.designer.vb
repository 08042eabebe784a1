Partial Class frmNoNhaCungCap
    Inherits System.Windows.Forms.Form

    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents gv1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gv2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdDong As System.Windows.Forms.Button
    Friend WithEvents cmdInCT As System.Windows.Forms.Button
    Friend WithEvents txtTenNCC As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMaNCC As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdInDS As System.Windows.Forms.Button
    Friend WithEvents cmdXem As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lblTNgay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblNam As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblMaNCC As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblTenNCC As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cobQuy As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cobLoai As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblLoai As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblQuy As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cobNam As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents RepositoryItemHyperLinkEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents gv3 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemHyperLinkEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents lblDNgay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cobThang As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblThang As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents dTungay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dDenngay As DevExpress.XtraEditors.DateEdit
End Class
