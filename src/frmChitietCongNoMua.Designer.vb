Partial Class frmChitietCongNoMua
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.lblKH = New System.Windows.Forms.Label()
        Me.txtKH = New DevExpress.XtraEditors.TextEdit()
        Me.lblDiachi = New System.Windows.Forms.Label()
        Me.txtDiachi = New DevExpress.XtraEditors.TextEdit()
        Me.lblMST = New System.Windows.Forms.Label()
        Me.txtMST = New DevExpress.XtraEditors.TextEdit()
        Me.lblDienthoai = New System.Windows.Forms.Label()
        Me.txtDienthoai = New DevExpress.XtraEditors.TextEdit()
        Me.lblSTK = New System.Windows.Forms.Label()
        Me.txtSTK = New DevExpress.XtraEditors.TextEdit()
        Me.lblNganhang = New System.Windows.Forms.Label()
        Me.txtNganhang = New DevExpress.XtraEditors.TextEdit()
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.gv2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.gv3 = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.gv4 = New DevExpress.XtraGrid.GridControl()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.gv5 = New DevExpress.XtraGrid.GridControl()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.gv6 = New DevExpress.XtraGrid.GridControl()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.RepositoryItemMemoEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.RepositoryItemMemoEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmdIn = New DevExpress.XtraEditors.DropDownButton()
        Me.cmdDong = New System.Windows.Forms.Button()
        Me.cmdIn1 = New System.Windows.Forms.Button()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.DropDownButton1 = New DevExpress.XtraEditors.DropDownButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.cmdInA4 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdInA5 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdMauThuong = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdMauBTC = New DevExpress.XtraBars.BarButtonItem()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.PopupMenu2 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmdGuiXoa = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdGuiSua = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'PanelControl1: thông tin nhà cung cấp (LoadTTKH)
        '
        Me.lblKH.Text = "Nhà cung cấp:"
        Me.lblKH.Location = New System.Drawing.Point(8, 10)
        Me.lblKH.AutoSize = True
        Me.txtKH.Location = New System.Drawing.Point(100, 7)
        Me.txtKH.Size = New System.Drawing.Size(420, 20)
        Me.txtKH.Properties.ReadOnly = True
        Me.lblDiachi.Text = "Địa chỉ:"
        Me.lblDiachi.Location = New System.Drawing.Point(8, 36)
        Me.lblDiachi.AutoSize = True
        Me.txtDiachi.Location = New System.Drawing.Point(100, 33)
        Me.txtDiachi.Size = New System.Drawing.Size(420, 20)
        Me.txtDiachi.Properties.ReadOnly = True
        Me.lblMST.Text = "Mã số thuế:"
        Me.lblMST.Location = New System.Drawing.Point(540, 10)
        Me.lblMST.AutoSize = True
        Me.txtMST.Location = New System.Drawing.Point(620, 7)
        Me.txtMST.Size = New System.Drawing.Size(150, 20)
        Me.txtMST.Properties.ReadOnly = True
        Me.lblDienthoai.Text = "Điện thoại:"
        Me.lblDienthoai.Location = New System.Drawing.Point(540, 36)
        Me.lblDienthoai.AutoSize = True
        Me.txtDienthoai.Location = New System.Drawing.Point(620, 33)
        Me.txtDienthoai.Size = New System.Drawing.Size(150, 20)
        Me.txtDienthoai.Properties.ReadOnly = True
        Me.lblSTK.Text = "Số TK:"
        Me.lblSTK.Location = New System.Drawing.Point(790, 10)
        Me.lblSTK.AutoSize = True
        Me.txtSTK.Location = New System.Drawing.Point(860, 7)
        Me.txtSTK.Size = New System.Drawing.Size(220, 20)
        Me.txtSTK.Properties.ReadOnly = True
        Me.lblNganhang.Text = "Ngân hàng:"
        Me.lblNganhang.Location = New System.Drawing.Point(790, 36)
        Me.lblNganhang.AutoSize = True
        Me.txtNganhang.Location = New System.Drawing.Point(860, 33)
        Me.txtNganhang.Size = New System.Drawing.Size(220, 20)
        Me.txtNganhang.Properties.ReadOnly = True
        Me.PanelControl1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblKH, Me.txtKH, Me.lblDiachi, Me.txtDiachi, Me.lblMST, Me.txtMST, Me.lblDienthoai, Me.txtDienthoai, Me.lblSTK, Me.txtSTK, Me.lblNganhang, Me.txtNganhang})
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Size = New System.Drawing.Size(1100, 62)
        Me.PanelControl1.Name = "PanelControl1"
        '
        'Lưới: gv1/gv2 phiếu nhập, gv3/gv4 hoá đơn nhập, gv5/gv6 phiếu chi (cột do câu truy vấn tạo)
        '
        Me.gv1.MainView = Me.GridView1
        Me.gv1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        Me.GridView1.GridControl = Me.gv1
        Me.gv2.MainView = Me.GridView2
        Me.gv2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit4})
        Me.gv2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        Me.GridView2.GridControl = Me.gv2
        Me.gv3.MainView = Me.GridView3
        Me.gv3.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        Me.GridView3.GridControl = Me.gv3
        Me.gv4.MainView = Me.GridView4
        Me.gv4.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit3})
        Me.gv4.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView4})
        Me.GridView4.GridControl = Me.gv4
        Me.gv5.MainView = Me.GridView5
        Me.gv5.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit1})
        Me.gv5.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView5})
        Me.GridView5.GridControl = Me.gv5
        Me.gv6.MainView = Me.GridView6
        Me.gv6.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView6})
        Me.GridView6.GridControl = Me.gv6
        For Each g As DevExpress.XtraGrid.GridControl In New DevExpress.XtraGrid.GridControl() {Me.gv1, Me.gv2, Me.gv3, Me.gv4, Me.gv5, Me.gv6}
            g.Dock = System.Windows.Forms.DockStyle.Fill
        Next
        For Each v As DevExpress.XtraGrid.Views.Grid.GridView In New DevExpress.XtraGrid.Views.Grid.GridView() {Me.GridView1, Me.GridView2, Me.GridView3, Me.GridView4, Me.GridView5, Me.GridView6}
            v.IndicatorWidth = 30
            v.OptionsBehavior.Editable = False
            v.OptionsView.ColumnAutoWidth = False
            v.OptionsView.RowAutoHeight = True
            v.OptionsView.ShowAutoFilterRow = True
            v.OptionsView.ShowFooter = True
            v.OptionsView.ShowGroupPanel = False
        Next
        Me.GroupBox1.Text = "Phiếu nhập"
        Me.GroupBox1.Controls.Add(Me.gv1)
        Me.GroupBox2.Text = "Chi tiết phiếu nhập"
        Me.GroupBox2.Controls.Add(Me.gv2)
        Me.GroupBox3.Text = "Hoá đơn nhập"
        Me.GroupBox3.Controls.Add(Me.gv3)
        Me.GroupBox4.Text = "Chi tiết hoá đơn nhập"
        Me.GroupBox4.Controls.Add(Me.gv4)
        Me.GroupBox5.Text = "Phiếu chi"
        Me.GroupBox5.Controls.Add(Me.gv5)
        Me.GroupBox6.Text = "Phiếu nhập được trừ nợ"
        Me.GroupBox6.Controls.Add(Me.gv6)
        For Each b As System.Windows.Forms.GroupBox In New System.Windows.Forms.GroupBox() {Me.GroupBox1, Me.GroupBox2, Me.GroupBox3, Me.GroupBox4, Me.GroupBox5, Me.GroupBox6}
            b.Dock = System.Windows.Forms.DockStyle.Fill
        Next
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.GroupBox3)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.GroupBox4)
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.GroupBox5)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.GroupBox6)
        For Each s As DevExpress.XtraEditors.SplitContainerControl In New DevExpress.XtraEditors.SplitContainerControl() {Me.SplitContainerControl1, Me.SplitContainerControl2, Me.SplitContainerControl3}
            s.Dock = System.Windows.Forms.DockStyle.Fill
            s.Size = New System.Drawing.Size(1090, 500)
            s.SplitterPosition = 545
        Next
        '
        'Nút: cmdIn (A4/A5) + cmdDong; cmdIn1 + cmdThoat; DropDownButton1 (mẫu phiếu chi) + Button1
        '
        Me.cmdIn.Text = "In phiếu"
        Me.cmdIn.DropDownControl = Me.PopupMenu1
        Me.cmdIn.Location = New System.Drawing.Point(6, 6)
        Me.cmdIn.Size = New System.Drawing.Size(90, 26)
        Me.cmdDong.Text = "Thoát"
        Me.cmdDong.Location = New System.Drawing.Point(116, 6)
        Me.cmdDong.Size = New System.Drawing.Size(75, 26)
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmdIn, Me.cmdDong})
        Me.cmdIn1.Text = "In hoá đơn"
        Me.cmdIn1.Location = New System.Drawing.Point(6, 6)
        Me.cmdIn1.Size = New System.Drawing.Size(90, 26)
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.Location = New System.Drawing.Point(116, 6)
        Me.cmdThoat.Size = New System.Drawing.Size(75, 26)
        Me.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmdIn1, Me.cmdThoat})
        Me.DropDownButton1.Text = "In phiếu chi"
        Me.DropDownButton1.DropDownControl = Me.PopupMenu2
        Me.DropDownButton1.Location = New System.Drawing.Point(6, 6)
        Me.DropDownButton1.Size = New System.Drawing.Size(110, 26)
        Me.Button1.Text = "Thoát"
        Me.Button1.Location = New System.Drawing.Point(136, 6)
        Me.Button1.Size = New System.Drawing.Size(75, 26)
        Me.Panel3.Controls.AddRange(New System.Windows.Forms.Control() {Me.DropDownButton1, Me.Button1})
        For Each p As System.Windows.Forms.Panel In New System.Windows.Forms.Panel() {Me.Panel1, Me.Panel2, Me.Panel3}
            p.Dock = System.Windows.Forms.DockStyle.Bottom
            p.Height = 38
        Next
        '
        'Tab: XtraTabControl2 (phát sinh nợ / phát sinh có), XtraTabControl1 (phiếu nhập / hoá đơn nhập)
        '
        Me.XtraTabPage1.Text = "Phiếu nhập"
        Me.XtraTabPage1.Controls.Add(Me.SplitContainerControl1)
        Me.XtraTabPage1.Controls.Add(Me.Panel1)
        Me.XtraTabPage2.Text = "Hoá đơn nhập"
        Me.XtraTabPage2.Controls.Add(Me.SplitContainerControl2)
        Me.XtraTabPage2.Controls.Add(Me.Panel2)
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        Me.XtraTabPage3.Text = "Phát sinh nợ"
        Me.XtraTabPage3.Controls.Add(Me.XtraTabControl1)
        Me.XtraTabPage4.Text = "Phát sinh có"
        Me.XtraTabPage4.Controls.Add(Me.SplitContainerControl3)
        Me.XtraTabPage4.Controls.Add(Me.Panel3)
        Me.XtraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage3, Me.XtraTabPage4})
        '
        'BarManager1, PopupMenu1 (cmdInA4, cmdInA5), PopupMenu2 (cmdMauThuong, cmdMauBTC)
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdInA4, Me.cmdInA5, Me.cmdMauThuong, Me.cmdMauBTC})
        Me.BarManager1.MaxItemId = 4
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlTop.Size = New System.Drawing.Size(1100, 0)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1100, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 640)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 640)
        Me.cmdInA4.Caption = "In A4"
        Me.cmdInA4.Id = 0
        Me.cmdInA4.Name = "cmdInA4"
        Me.cmdInA5.Caption = "In A5"
        Me.cmdInA5.Id = 1
        Me.cmdInA5.Name = "cmdInA5"
        Me.cmdMauThuong.Caption = "Mẫu thường"
        Me.cmdMauThuong.Id = 2
        Me.cmdMauThuong.Name = "cmdMauThuong"
        Me.cmdMauBTC.Caption = "Mẫu 01-TT"
        Me.cmdMauBTC.Id = 3
        Me.cmdMauBTC.Name = "cmdMauBTC"
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdInA4), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdInA5)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        Me.PopupMenu2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdMauThuong), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdMauBTC)})
        Me.PopupMenu2.Manager = Me.BarManager1
        Me.PopupMenu2.Name = "PopupMenu2"
        '
        'ContextMenuStrip1 (như frmPhieuNhap: chưa gắn vào lưới nào), WebBrowser1 (không dùng ở form này)
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdGuiXoa, Me.cmdGuiSua})
        Me.cmdGuiXoa.Text = "Gửi yêu cầu xóa"
        Me.cmdGuiSua.Text = "Gửi yêu cầu sửa"
        Me.WebBrowser1.Visible = False
        '
        'frmChitietCongNoMua
        '
        Me.ClientSize = New System.Drawing.Size(1100, 640)
        Me.Controls.Add(Me.XtraTabControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.KeyPreview = True
        Me.Name = "frmChitietCongNoMua"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chi tiết công nợ nhà cung cấp"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents gv1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gv2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdDong As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents gv3 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents gv4 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents cmdMauThuong As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdMauBTC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu2 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdIn1 As System.Windows.Forms.Button
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents XtraTabControl2 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SplitContainerControl3 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents gv5 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents gv6 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents DropDownButton1 As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtKH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblKH As System.Windows.Forms.Label
    Friend WithEvents txtDiachi As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDiachi As System.Windows.Forms.Label
    Friend WithEvents txtNganhang As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNganhang As System.Windows.Forms.Label
    Friend WithEvents txtSTK As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSTK As System.Windows.Forms.Label
    Friend WithEvents txtDienthoai As DevExpress.XtraEditors.TextEdit
End Class
