' Menu and toolbar click handlers for the main window, each opening one screen or one external
' resource. Most handlers follow the same sequence: set nhanflash, show frmFlash and pump
' messages, attach XtraTabbedMdiManager1 to this form, then show the target form maximized as an
' MDI child so it appears as a tab before the splash is closed. A few screens open with ShowDialog
' instead and never become tabs. The tabbed manager is shared state: the PageRemoved handler
' detaches it once no MDI child remains, and every tab-opening handler attaches it again.
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "SubMenu"

    ''' <summary>
    ''' The form is named by its type, so Visual Basic's default instance is used: a second click
    ''' reuses the open instance and only brings it forward. Once that form is closed and disposed,
    ''' the next access creates a new instance, which loads again.
    ''' </summary>
    Private Sub mnKhachHang_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnKhachHang.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        ' Clearing this shared variable before the form loads means the form sees an empty value
        ' rather than one left by an earlier caller.
        bienchonloai = ""
        frmFlash.Show()
        ' Without this call the splash would not paint until the child form's load, which runs on
        ' the same UI thread, had finished.
        Application.DoEvents()
        ' This is set on every open because PageRemoved sets MdiParent to Nothing when the last
        ' child goes away; without it a child opened after that would not appear as a tab.
        XtraTabbedMdiManager1.MdiParent = Me
        frmKhachHang.MdiParent = Me
        ' The window state is set before Show, so the child is first displayed already maximized
        ' inside the tabbed area.
        frmKhachHang.WindowState = FormWindowState.Maximized
        frmKhachHang.Show()
        ' Focus matters most when the form was already open, because Show alone does not make its
        ' existing tab the active one.
        frmKhachHang.Focus()
        frmFlash.Close()
        ' Pumping messages again lets the closed splash disappear and the newly shown tab repaint
        ' before the handler returns.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Same splash, attach, maximize and show sequence as mnKhachHang_ItemClick, applied to
    ''' frmNhaSanXuat, and it also clears bienchonloai.
    ''' </summary>
    Private Sub mnNhaSanXuat_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnNhaSanXuat.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        bienchonloai = ""
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmNhaSanXuat.MdiParent = Me
        frmNhaSanXuat.WindowState = FormWindowState.Maximized
        frmNhaSanXuat.Show()
        frmNhaSanXuat.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Opens frmNuocSanXuat as a tab through the same sequence, including the reset of
    ''' bienchonloai.
    ''' </summary>
    Private Sub mnNuocSanXuat_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnNuocSanXuat.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        bienchonloai = ""
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmNuocSanXuat.MdiParent = Me
        frmNuocSanXuat.WindowState = FormWindowState.Maximized
        frmNuocSanXuat.Show()
        frmNuocSanXuat.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' This handler is wired to the mnLoai item and opens frmLoaiHang.
    ''' </summary>
    Private Sub mnLoai_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnLoai.ItemClick
        ' The splash text is assigned before frmFlash.Show, so anything the splash reads from
        ' nhanflash while loading sees this message.
        nhanflash = "Đang nạp dữ liệu..."
        bienchonloai = ""
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmLoaiHang.MdiParent = Me
        frmLoaiHang.WindowState = FormWindowState.Maximized
        frmLoaiHang.Show()
        frmLoaiHang.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Unlike the other list handlers, this one clears bienchon and leaves bienchonloai as it was,
    ''' and it shows a shorter splash text.
    ''' </summary>
    Private Sub mnMatHang_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnMatHang.ItemClick
        nhanflash = "Đang nạp ..."
        bienchon = ""
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmMatHang.MdiParent = Me
        frmMatHang.WindowState = FormWindowState.Maximized
        frmMatHang.Show()
        frmMatHang.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

#End Region

#Region "Nghiep vu dau ky"

    ''' <summary>
    ''' The opening-balance handlers in this region do not touch bienchonloai, so any value left by
    ''' an earlier handler is still set when frmTonDauKy loads.
    ''' </summary>
    Private Sub mnHangHoaDauKy_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnHangHoaDauKy.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmTonDauKy.MdiParent = Me
        frmTonDauKy.WindowState = FormWindowState.Maximized
        frmTonDauKy.Show()
        frmTonDauKy.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Opens frmNoNhaCungCapDauKy as a tab. If the form is already open, the default instance is
    ''' reused, so its current contents stay on screen.
    ''' </summary>
    Private Sub mnCongNoMuaDauKy_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnCongNoMuaDauKy.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmNoNhaCungCapDauKy.MdiParent = Me
        frmNoNhaCungCapDauKy.WindowState = FormWindowState.Maximized
        frmNoNhaCungCapDauKy.Show()
        frmNoNhaCungCapDauKy.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Same tab sequence for frmNoKhachHangDauKy, with no change to shared variables apart from
    ''' nhanflash.
    ''' </summary>
    Private Sub mnCongNoBanDauKy_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnCongNoBanDauKy.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmNoKhachHangDauKy.MdiParent = Me
        frmNoKhachHangDauKy.WindowState = FormWindowState.Maximized
        frmNoKhachHangDauKy.Show()
        frmNoKhachHangDauKy.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub mnTienMatDauKy_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnTienMatDauKy.ItemClick
        ' ShowDialog opens the form modally, outside the tab manager, and blocks this handler
        ' until it closes. It uses no splash and adds no tab, so PageRemoved is not involved.
        frmTienMatDauKy.ShowDialog()

    End Sub

#End Region

#Region "Mua Vao Ban Ra"

    ''' <summary>
    ''' frmHoaDonNhap can also be opened from barHoaDonNhap_ItemClick. Both use the same default
    ''' instance, so the second entry point brings the existing tab forward instead of opening
    ''' another.
    ''' </summary>
    Private Sub mnHoaDonNhap_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnHoaDonNhap.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmHoaDonNhap.MdiParent = Me
        frmHoaDonNhap.WindowState = FormWindowState.Maximized
        frmHoaDonNhap.Show()
        frmHoaDonNhap.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Shares frmHoaDonXuat with barHoaDonXuat_ItemClick. Whichever is clicked first loads the
    ''' form, and the other only focuses it.
    ''' </summary>
    Private Sub mnHoaDonXuat_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnHoaDonXuat.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmHoaDonXuat.MdiParent = Me
        frmHoaDonXuat.WindowState = FormWindowState.Maximized
        frmHoaDonXuat.Show()
        frmHoaDonXuat.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub mnHoaDonDienTu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmHoaDonDienTu.MdiParent = Me
        frmHoaDonDienTu.WindowState = FormWindowState.Maximized
        frmHoaDonDienTu.Show()
        frmHoaDonDienTu.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Opens frmPhieuThu as a tab. The trailing blank line has no effect on the sequence.
    ''' </summary>
    Private Sub mnPhieuThu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnPhieuThu.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmPhieuThu.MdiParent = Me
        frmPhieuThu.WindowState = FormWindowState.Maximized
        frmPhieuThu.Show()
        frmPhieuThu.Focus()
        frmFlash.Close()
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Same tab sequence for frmPhieuChi. No shared selection variable is reset here.
    ''' </summary>
    Private Sub mnPhieuChi_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnPhieuChi.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmPhieuChi.MdiParent = Me
        frmPhieuChi.WindowState = FormWindowState.Maximized
        frmPhieuChi.Show()
        frmPhieuChi.Focus()
        frmFlash.Close()
        Application.DoEvents()

    End Sub


#End Region

#Region "Cong no ban quy tien mat"

    ''' <summary>
    ''' Opens frmNoNhaCungCap as a tab. It is a different form type from frmNoNhaCungCapDauKy, so
    ''' both can be open as separate tabs at once.
    ''' </summary>
    Private Sub mnCongNoMua_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnCongNoMua.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmNoNhaCungCap.MdiParent = Me
        frmNoNhaCungCap.WindowState = FormWindowState.Maximized
        frmNoNhaCungCap.Show()
        frmNoNhaCungCap.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Same pattern for frmNoKhachHang, which is independent of frmNoKhachHangDauKy opened from the
    ''' opening-period region.
    ''' </summary>
    Private Sub mnCongNoBan_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnCongNoBan.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmNoKhachHang.MdiParent = Me
        frmNoKhachHang.WindowState = FormWindowState.Maximized
        frmNoKhachHang.Show()
        frmNoKhachHang.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Opens frmSoQuyTienMat as a tab. It is distinct from frmTienMatDauKy, which opens modally
    ''' instead.
    ''' </summary>
    Private Sub mnSoQuyTienMat_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnSoQuyTienMat.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmSoQuyTienMat.MdiParent = Me
        frmSoQuyTienMat.WindowState = FormWindowState.Maximized
        frmSoQuyTienMat.Show()
        frmSoQuyTienMat.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

#End Region

#Region "Bao cao thong ke"

    ''' <summary>
    ''' The report handlers from here on use the same splash and tab sequence. Each targets a
    ''' different form type, so several reports can stay open side by side as tabs.
    ''' </summary>
    Private Sub mnDoanhThu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnDoanhThu.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmDoanhThu.MdiParent = Me
        frmDoanhThu.WindowState = FormWindowState.Maximized
        frmDoanhThu.Show()
        frmDoanhThu.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Opens frmNhapXuatTon. It is a separate form type from frmThongKeNhapXuatTon, which
    ''' mnBaoCaoNXT_ItemClick opens.
    ''' </summary>
    Private Sub mnNhapXuatTon_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnNhapXuatTon.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmNhapXuatTon.MdiParent = Me
        frmNhapXuatTon.WindowState = FormWindowState.Maximized
        frmNhapXuatTon.Show()
        frmNhapXuatTon.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Opens frmTheKho as a maximized tab through the shared sequence.
    ''' </summary>
    Private Sub mnTheKho_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnTheKho.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmTheKho.MdiParent = Me
        frmTheKho.WindowState = FormWindowState.Maximized
        frmTheKho.Show()
        frmTheKho.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub mnKetChuyen_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnKetChuyen.ItemClick
        ' Runs modally like mnTienMatDauKy. The rest of the application stays blocked until
        ' frmKetChuyen is closed, and no splash is shown.
        frmKetChuyen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens frmThongKeHDMua as a tab. Repeat clicks focus the existing instance instead of
    ''' reloading it.
    ''' </summary>
    Private Sub mnBaoCaoHoaDonNhap_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnBaoCaoHoaDonNhap.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmThongKeHDMua.MdiParent = Me
        frmThongKeHDMua.WindowState = FormWindowState.Maximized
        frmThongKeHDMua.Show()
        frmThongKeHDMua.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Same tab sequence for frmThongKeHDBan.
    ''' </summary>
    Private Sub mnBaoCaoHoaDonXuat_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnBaoCaoHoaDonXuat.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmThongKeHDBan.MdiParent = Me
        frmThongKeHDBan.WindowState = FormWindowState.Maximized
        frmThongKeHDBan.Show()
        frmThongKeHDBan.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Same tab sequence for frmThongKeHDDT.
    ''' </summary>
    Private Sub mnBaoCaoHoaDonDienTu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnBaoCaoHoaDonDienTu.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmThongKeHDDT.MdiParent = Me
        frmThongKeHDDT.WindowState = FormWindowState.Maximized
        frmThongKeHDDT.Show()
        frmThongKeHDDT.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Same tab sequence for frmThongKeNhap.
    ''' </summary>
    Private Sub mnBaoCaoMuaVao_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnBaoCaoMuaVao.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmThongKeNhap.MdiParent = Me
        frmThongKeNhap.WindowState = FormWindowState.Maximized
        frmThongKeNhap.Show()
        frmThongKeNhap.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Same tab sequence for frmThongKeXuat.
    ''' </summary>
    Private Sub mnBaoCaoBanRa_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnBaoCaoBanRa.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmThongKeXuat.MdiParent = Me
        frmThongKeXuat.WindowState = FormWindowState.Maximized
        frmThongKeXuat.Show()
        frmThongKeXuat.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Opens frmThongKeNhapXuatTon, the last of the report tabs in this region.
    ''' </summary>
    Private Sub mnBaoCaoNXT_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnBaoCaoNXT.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmThongKeNhapXuatTon.MdiParent = Me
        frmThongKeNhapXuatTon.WindowState = FormWindowState.Maximized
        frmThongKeNhapXuatTon.Show()
        frmThongKeNhapXuatTon.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

#End Region

#Region "Khac"

    Private Sub mnGioiThieu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnGioithieu.ItemClick
        ' A modal dialog that is not parented to the MDI area, so it never appears as a tab.
        frmGioiThieu.ShowDialog()
    End Sub

    Private Sub barHoTroTuXa_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barHoTroTuXa.ItemClick
        ' Shell launches the executable from the application's own folder. With Wait set to True
        ' and a timeout of 1 millisecond, the call waits at most that long and then returns, so
        ' the UI thread is not held while the program runs. Shell throws if the file is not found
        ' there.
        Shell(Application.StartupPath & "\TeamViewerQS.exe", AppWinStyle.NormalFocus, True, 1)
    End Sub

    Private Sub barTailieuhuongdan_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barTailieuhuongdan.ItemClick
        ' A Process object is built by hand so that a window style can be set before starting it.
        Dim START As New System.Diagnostics.Process
        ' The target is a help document, not an executable, so starting it relies on whatever
        ' program the system associates with that file type.
        START.StartInfo.FileName = Application.StartupPath & "\Help.chm"
        START.StartInfo.WindowStyle = ProcessWindowStyle.Normal
        START.Start()
    End Sub

    Private Sub barThoat_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barThoat.ItemClick
        ' Closing the MDI parent also closes its open child forms, so every open tab goes through
        ' its own closing events first.
        Me.Close()
    End Sub

    Private Sub mnLogo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnLogo.ItemClick
        ' Passing a web address to Process.Start asks the system to open it in the default
        ' browser. The call returns without waiting.
        Process.Start("http://www.software-vendor.example/")
    End Sub

    Private Sub XtraTabbedMdiManager1_PageRemoved(ByVal sender As System.Object, ByVal e As DevExpress.XtraTabbedMdi.MdiTabPageEventArgs) Handles XtraTabbedMdiManager1.PageRemoved
        ' The MdiChildren array is copied into an ArrayList only so that its Count can be checked.
        Dim visibleMdiForms As New ArrayList(MdiChildren)
        ' Detaching the manager when no children are left clears the empty tab strip. Each
        ' tab-opening handler sets MdiParent back to Me before showing its form.
        If visibleMdiForms.Count <= 0 Then XtraTabbedMdiManager1.MdiParent = Nothing
    End Sub

#Region "Nhanh"

    ''' <summary>
    ''' Quick-access button that opens frmPhieuNhap and, like the list handlers, clears bienchonloai
    ''' before the form loads.
    ''' </summary>
    Private Sub barMuvao_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barMuavao.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        bienchonloai = ""
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmPhieuNhap.MdiParent = Me
        frmPhieuNhap.WindowState = FormWindowState.Maximized
        frmPhieuNhap.Show()
        frmPhieuNhap.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Opens frmPhieuXuat through the same sequence, also clearing bienchonloai first.
    ''' </summary>
    Private Sub barBanra_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barBanra.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        bienchonloai = ""
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmPhieuXuat.MdiParent = Me
        frmPhieuXuat.WindowState = FormWindowState.Maximized
        frmPhieuXuat.Show()
        frmPhieuXuat.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub barThuHang_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        nhanflash = "Đang nạp dữ liệu..."
        bienchonloai = ""
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmPhieuNhapTra.MdiParent = Me
        frmPhieuNhapTra.WindowState = FormWindowState.Maximized
        frmPhieuNhapTra.Show()
        frmPhieuNhapTra.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Second entry point to frmHoaDonNhap, identical to mnHoaDonNhap_ItemClick, so either one
    ''' shows the same single instance.
    ''' </summary>
    Private Sub barHoaDonNhap_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barHoaDonNhap.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmHoaDonNhap.MdiParent = Me
        frmHoaDonNhap.WindowState = FormWindowState.Maximized
        frmHoaDonNhap.Show()
        frmHoaDonNhap.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Second entry point to frmHoaDonXuat, matching mnHoaDonXuat_ItemClick step for step.
    ''' </summary>
    Private Sub barHoaDonXuat_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barHoaDonXuat.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmHoaDonXuat.MdiParent = Me
        frmHoaDonXuat.WindowState = FormWindowState.Maximized
        frmHoaDonXuat.Show()
        frmHoaDonXuat.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Opens frmBophan as a tab. Bound to a menu item, it uses the same sequence as the buttons
    ''' around it.
    ''' </summary>
    Private Sub mnPhongBan_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnPhongBan.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmBophan.MdiParent = Me
        frmBophan.WindowState = FormWindowState.Maximized
        frmBophan.Show()
        frmBophan.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Opens frmBaoGia as a tab without resetting any shared selection variable.
    ''' </summary>
    Private Sub barBaoGia_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barBaoGia.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmBaoGia.MdiParent = Me
        frmBaoGia.WindowState = FormWindowState.Maximized
        frmBaoGia.Show()
        frmBaoGia.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Opens frmDuyetPhieuNhap as a tab. Only the default instance is used, so a second click
    ''' brings the open form forward instead of creating a second one.
    ''' </summary>
    Private Sub cmdDuyetPhieuNhap_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdDuyetPhieuNhap.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmDuyetPhieuNhap.MdiParent = Me
        frmDuyetPhieuNhap.WindowState = FormWindowState.Maximized
        frmDuyetPhieuNhap.Show()
        frmDuyetPhieuNhap.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Opens frmDuyetPhieuXuat the same way. It is the last handler that attaches the tabbed
    ''' manager before showing its form.
    ''' </summary>
    Private Sub cmdDuyetPhieuXuat_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdDuyetPhieuXuat.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmDuyetPhieuXuat.MdiParent = Me
        frmDuyetPhieuXuat.WindowState = FormWindowState.Maximized
        frmDuyetPhieuXuat.Show()
        frmDuyetPhieuXuat.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub


#End Region

#End Region

End Class
