Partial Class frmChitietCongNoBan
    Inherits System.Windows.Forms.Form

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
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.cmdInA5 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdInA4 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdMauThuong = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdMauBTC = New DevExpress.XtraBars.BarButtonItem()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.PopupMenu2 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmdGuiXoa = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdGuiSua = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1: thông tin khách hàng, hai dòng (khách hàng, địa chỉ; MST, điện thoại, số TK, ngân hàng)
        '
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1100, 62)
        Dim nhan() As System.Windows.Forms.Label = {Me.lblKH, Me.lblDiachi, Me.lblMST, Me.lblDienthoai, Me.lblSTK, Me.lblNganhang}
        Dim o() As DevExpress.XtraEditors.TextEdit = {Me.txtKH, Me.txtDiachi, Me.txtMST, Me.txtDienthoai, Me.txtSTK, Me.txtNganhang}
        Dim ten() As String = {"KH", "Diachi", "MST", "Dienthoai", "STK", "Nganhang"}
        Dim chu() As String = {"Khách hàng:", "Địa chỉ:", "MST:", "Điện thoại:", "Số TK:", "Ngân hàng:"}
        For i As Integer = 0 To 5
            Dim x As Integer = If(i < 2, i * 500, (i - 2) * 270) + 8
            Dim y As Integer = If(i < 2, 8, 34)
            nhan(i).Name = "lbl" & ten(i)
            nhan(i).Text = chu(i)
            nhan(i).AutoSize = True
            nhan(i).Location = New System.Drawing.Point(x, y + 3)
            o(i).Name = "txt" & ten(i)
            o(i).Location = New System.Drawing.Point(x + 80, y)
            o(i).Size = New System.Drawing.Size(If(i < 2, 400, 180), 20)
            o(i).Properties.ReadOnly = True
            Me.PanelControl1.Controls.Add(nhan(i))
            Me.PanelControl1.Controls.Add(o(i))
        Next
        '
        'Lưới: phiếu xuất, hoá đơn, phiếu thu (trái) và chi tiết của chúng (phải)
        '
        TaoLuoi(1, Me.gv1, Me.GridView1, Me.GroupBox1, "Phiếu xuất công nợ", Nothing)
        TaoLuoi(2, Me.gv2, Me.GridView2, Me.GroupBox2, "Chi tiết phiếu xuất", Me.RepositoryItemMemoEdit4)
        TaoLuoi(3, Me.gv3, Me.GridView3, Me.GroupBox3, "Hoá đơn công nợ", Nothing)
        TaoLuoi(4, Me.gv4, Me.GridView4, Me.GroupBox4, "Chi tiết hoá đơn", Me.RepositoryItemMemoEdit3)
        TaoLuoi(5, Me.gv5, Me.GridView5, Me.GroupBox5, "Phiếu thu", Me.RepositoryItemMemoEdit1)
        TaoLuoi(6, Me.gv6, Me.GridView6, Me.GroupBox6, "Phiếu xuất được trừ nợ", Nothing)
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        Me.RepositoryItemMemoEdit3.Name = "RepositoryItemMemoEdit3"
        Me.RepositoryItemMemoEdit4.Name = "RepositoryItemMemoEdit4"
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.GroupBox3)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.GroupBox4)
        Me.SplitContainerControl3.Name = "SplitContainerControl3"
        Me.SplitContainerControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.GroupBox5)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.GroupBox6)
        '
        'Panel1..Panel3: nút in và thoát dưới mỗi trang (SetFont xếp nút thoát sau nút in)
        '
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Height = 36
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmdIn, Me.cmdDong})
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Height = 36
        Me.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmdIn1, Me.cmdThoat, Me.WebBrowser1})
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Height = 36
        Me.Panel3.Controls.AddRange(New System.Windows.Forms.Control() {Me.DropDownButton1, Me.Button1})
        Me.cmdIn.Name = "cmdIn"
        Me.cmdIn.Text = "In phiếu"
        Me.cmdIn.DropDownArrowStyle = DevExpress.XtraEditors.DropDownArrowStyle.Show
        Me.cmdIn.DropDownControl = Me.PopupMenu1
        Me.cmdIn.Location = New System.Drawing.Point(8, 6)
        Me.cmdIn.Size = New System.Drawing.Size(100, 25)
        Me.cmdDong.Name = "cmdDong"
        Me.cmdDong.Text = "Thoát"
        Me.cmdDong.Location = New System.Drawing.Point(128, 6)
        Me.cmdDong.Size = New System.Drawing.Size(75, 25)
        Me.cmdIn1.Name = "cmdIn1"
        Me.cmdIn1.Text = "In hoá đơn"
        Me.cmdIn1.Location = New System.Drawing.Point(8, 6)
        Me.cmdIn1.Size = New System.Drawing.Size(100, 25)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.Location = New System.Drawing.Point(128, 6)
        Me.cmdThoat.Size = New System.Drawing.Size(75, 25)
        Me.DropDownButton1.Name = "DropDownButton1"
        Me.DropDownButton1.Text = "In phiếu thu"
        Me.DropDownButton1.DropDownArrowStyle = DevExpress.XtraEditors.DropDownArrowStyle.Show
        Me.DropDownButton1.DropDownControl = Me.PopupMenu2
        Me.DropDownButton1.Location = New System.Drawing.Point(8, 6)
        Me.DropDownButton1.Size = New System.Drawing.Size(110, 25)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Thoát"
        Me.Button1.Location = New System.Drawing.Point(138, 6)
        Me.Button1.Size = New System.Drawing.Size(75, 25)
        ' WebBrowser1 chỉ giữ hoá đơn điện tử để xem trước và in (cmdIn1_Click)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Visible = False
        Me.WebBrowser1.Size = New System.Drawing.Size(20, 20)
        '
        'Các trang: XtraTabControl2 (phát sinh nợ / phát sinh có), XtraTabControl1 (phiếu xuất / hoá đơn)
        '
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Text = "Phiếu xuất"
        Me.XtraTabPage1.Controls.Add(Me.SplitContainerControl1)
        Me.XtraTabPage1.Controls.Add(Me.Panel1)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Text = "Hoá đơn"
        Me.XtraTabPage2.Controls.Add(Me.SplitContainerControl2)
        Me.XtraTabPage2.Controls.Add(Me.Panel2)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Text = "Phát sinh nợ"
        Me.XtraTabPage3.Controls.Add(Me.XtraTabControl1)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Text = "Phát sinh có"
        Me.XtraTabPage4.Controls.Add(Me.SplitContainerControl3)
        Me.XtraTabPage4.Controls.Add(Me.Panel3)
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage3, Me.XtraTabPage4})
        '
        'BarManager1, PopupMenu1 (in phiếu xuất A5/A4), PopupMenu2 (in phiếu thu)
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdInA5, Me.cmdInA4, Me.cmdMauThuong, Me.cmdMauBTC})
        Me.BarManager1.MaxItemId = 4
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdInA5.Caption = "Phiếu A5"
        Me.cmdInA5.Id = 0
        Me.cmdInA5.Name = "cmdInA5"
        Me.cmdInA4.Caption = "Phiếu A4"
        Me.cmdInA4.Id = 1
        Me.cmdInA4.Name = "cmdInA4"
        Me.cmdMauThuong.Caption = "Mẫu thường"
        Me.cmdMauThuong.Id = 2
        Me.cmdMauThuong.Name = "cmdMauThuong"
        Me.cmdMauBTC.Caption = "Mẫu BTC"
        Me.cmdMauBTC.Id = 3
        Me.cmdMauBTC.Name = "cmdMauBTC"
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdInA5), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdInA4)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        Me.PopupMenu2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdMauThuong), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdMauBTC)})
        Me.PopupMenu2.Manager = Me.BarManager1
        Me.PopupMenu2.Name = "PopupMenu2"
        '
        'ContextMenuStrip1: gửi yêu cầu xoá/sửa (chưa có mã nào mở menu này)
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdGuiXoa, Me.cmdGuiSua})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.cmdGuiXoa.Name = "cmdGuiXoa"
        Me.cmdGuiXoa.Text = "Gửi yêu cầu xóa"
        Me.cmdGuiSua.Name = "cmdGuiSua"
        Me.cmdGuiSua.Text = "Gửi yêu cầu sửa"
        '
        'frmChitietCongNoBan
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 650)
        Me.Controls.Add(Me.XtraTabControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "frmChitietCongNoBan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chi tiết công nợ khách hàng"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Lays out one read-only list: the grid fills its group box and shows the row numbers,
    ''' footer sums and filter row the code sets up.
    ''' </summary>
    Private Sub TaoLuoi(ByVal so As Integer, ByVal luoi As DevExpress.XtraGrid.GridControl, ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal nhom As System.Windows.Forms.GroupBox, ByVal tieude As String, ByVal memo As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit)
        luoi.Name = "gv" & so
        view.Name = "GridView" & so
        nhom.Name = "GroupBox" & so
        nhom.Dock = System.Windows.Forms.DockStyle.Fill
        nhom.Text = tieude
        nhom.Controls.Add(luoi)
        luoi.Dock = System.Windows.Forms.DockStyle.Fill
        If memo IsNot Nothing Then luoi.RepositoryItems.Add(memo)
        luoi.MainView = view
        view.GridControl = luoi
        view.IndicatorWidth = 30
        view.OptionsBehavior.Editable = False
        view.OptionsView.ColumnAutoWidth = False
        view.OptionsView.RowAutoHeight = True
        view.OptionsView.ShowAutoFilterRow = True
        view.OptionsView.ShowFooter = True
        view.OptionsView.ShowGroupPanel = False
    End Sub
End Class
