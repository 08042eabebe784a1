' Applies per-user menu permissions to the main window and handles its system and catalogue menu
' commands. Loadquyen reads the tbl_quyen rows for an employee code and enables or disables each
' ribbon or bar item by name, subject to the ts_dangnhap and ts_sdhddt settings. The logout
' command, the Ctrl+F2 shortcut and the settings command close the open child windows and reopen a
' dialog, then call DongmoMenu and Loadquyen again, so permissions are reapplied after every
' login. Catalogue commands show a splash form, open a maximized MDI child under
' XtraTabbedMdiManager1, and then close the splash.
Imports DevExpress.XtraBars.Docking2010.Views.Tabbed
Imports DevExpress.XtraTab
Imports DevExpress.XtraBars
Imports System.Resources
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.Export
Imports DevExpress.XtraPrinting

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mnv is the employee code whose permission rows are loaded. Only items that have a row are
    ''' touched, so an item with no row keeps whatever Enabled state it had before the call.
    ''' </summary>
    Public Sub Loadquyen(ByVal mnv As String)
        nhanflash = "Load quyền sử dụng..."
        ' Application.DoEvents lets the splash form paint before the query blocks the UI thread.
        frmFlash.Show()
        Application.DoEvents()
        Dim dl As New ClsDuLieu
        Dim sqlquyen As SqlDataReader
        ' Each apostrophe in the code is doubled, so a code such as O'Ha becomes N'O''Ha' and
        ' stays one quoted literal.
        Dim sql As String = "select mamenu,q from tbl_quyen where manv=N'" & Replace(mnv, "'", "''") & "'"
        sqlquyen = dl.ExeCuteReader(sql)

        ' Each row pairs a menu item name (mamenu) with its permission value q. The q value is
        ' converted implicitly to Boolean when it is assigned to Enabled. If a name appears twice,
        ' the last row read wins.
        While sqlquyen.Read
            Dim ten As String = sqlquyen.GetString(0)
            If ten = "mnCaiDatThamSo" Then
                mnCaiDatThamSo.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnDuyetXoaSua" Then
                mnDuyetXoaSua.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnNhatKy" Then
                mnNhatKy.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnMoKetNoi" Then
                mnMoKetNoi.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnBanQuyen" Then
                mnBanQuyen.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnPhanQuyen" Then
                mnPhanQuyen.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnDangXuat" Then
                ' Logout is only available when ts_dangnhap is 1. With any other value it stays
                ' disabled whatever q says.
                If ts_dangnhap = 1 Then
                    mnDangXuat.Enabled = sqlquyen.GetValue(1)
                Else
                    mnDangXuat.Enabled = False
                End If
            ElseIf ten = "mnDoiMatKhau" Then
                ' Changing the password follows the same rule as logout. For example, with
                ' ts_dangnhap = 0 and q = True, the item still ends up disabled.
                If ts_dangnhap = 1 Then
                    mnDoiMatKhau.Enabled = sqlquyen.GetValue(1)
                Else
                    mnDoiMatKhau.Enabled = False
                End If
            ElseIf ten = "mnSaoLuu" Then
                mnSaoLuu.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnPhucHoi" Then
                mnPhucHoi.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnPhongBan" Then
                mnPhongBan.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnNhanVien" Then
                mnNhanVien.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnNhaCungCap" Then
                mnNhaCungCap.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnKhachHang" Then
                mnKhachHang.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnNhaSanXuat" Then
                mnNhaSanXuat.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnNuocSanXuat" Then
                mnNuocSanXuat.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnLoai" Then
                mnLoai.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnMatHang" Then
                mnMatHang.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnHangHoaDauKy" Then
                mnHangHoaDauKy.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnHoaDonDauKy" Then
                mnHoaDonDauKy.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnTienMatDauKy" Then
                mnTienMatDauKy.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnCongNoMuaDauKy" Then
                mnCongNoMuaDauKy.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnCongNoBanDauKy" Then
                mnCongNoBanDauKy.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnHoaDonNhap" Then
                mnHoaDonNhap.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnHoaDonXuat" Then
                ' When ts_sdhddt is 1, the mnHoaDonXuat permission row drives mnHoaDonDienTu
                ' instead, and the plain invoice item is switched off. mnHoaDonDienTu has no row
                ' of its own in this chain, so its state comes only from this branch.
                If ts_sdhddt = 1 Then
                    mnHoaDonXuat.Enabled = False
                    mnHoaDonDienTu.Enabled = sqlquyen.GetValue(1)
                Else
                    mnHoaDonXuat.Enabled = sqlquyen.GetValue(1)
                    mnHoaDonDienTu.Enabled = False
                End If
            ElseIf ten = "mnPhieuThu" Then
                mnPhieuThu.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnPhieuChi" Then
                mnPhieuChi.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnCongNoMua" Then
                mnCongNoMua.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnCongNoBan" Then
                mnCongNoBan.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnSoQuyTienMat" Then
                mnSoQuyTienMat.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnDoanhThu" Then
                mnDoanhThu.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnNhapXuatTon" Then
                mnNhapXuatTon.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnTheKho" Then
                mnTheKho.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnKetChuyen" Then
                mnKetChuyen.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnBaoCaoHoaDonNhap" Then
                mnBaoCaoHoaDonNhap.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnBaoCaoHoaDonXuat" Then
                ' The same exclusive pairing applies to the invoice reports. Exactly one of
                ' mnBaoCaoHoaDonXuat and mnBaoCaoHoaDonDienTu can be enabled, and which one
                ' depends on ts_sdhddt.
                If ts_sdhddt = 1 Then
                    mnBaoCaoHoaDonXuat.Enabled = False
                    mnBaoCaoHoaDonDienTu.Enabled = sqlquyen.GetValue(1)
                Else
                    mnBaoCaoHoaDonXuat.Enabled = sqlquyen.GetValue(1)
                    mnBaoCaoHoaDonDienTu.Enabled = False
                End If
            ElseIf ten = "mnBaoCaoMuaVao" Then
                mnBaoCaoMuaVao.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnBaoCaoBanRa" Then
                mnBaoCaoBanRa.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "mnBaoCaoNXT" Then
                mnBaoCaoNXT.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "barMuavao" Then
                barMuavao.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "barBanRa" Then
                barBanra.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "barHoaDonNhap" Then
                barHoaDonNhap.Enabled = sqlquyen.GetValue(1)
            ElseIf ten = "barHoaDonXuat" Then
                ' The same pairing applies to the toolbar buttons. barHoaDonDienTu depends only on
                ' the barHoaDonXuat row.
                If ts_sdhddt = 1 Then
                    barHoaDonDienTu.Enabled = sqlquyen.GetValue(1)
                    barHoaDonXuat.Enabled = False
                Else
                    barHoaDonXuat.Enabled = sqlquyen.GetValue(1)
                    barHoaDonDienTu.Enabled = False
                End If
            End If
        End While
        ' The reader is closed here, after the loop. If any line in the loop throws, this close
        ' and the later splash close are not reached.
        sqlquyen.Close()
        ' These three items are disabled after the rows are applied, so a q of True for them has
        ' no effect here.
        mnSaoLuu.Enabled = False
        mnPhucHoi.Enabled = False
        mnKetChuyen.Enabled = False
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' In VB the = comparison binds tighter than And, so this tests for Ctrl held together with
        ' F2.
        If e.Control And e.KeyCode = Keys.F2 Then
            ' The loop runs over a copy of MdiChildren. It closes every child whose caption
            ' differs from tenphanmem and keeps any child whose caption matches.
            Dim listMdiChildren As ArrayList = New ArrayList(MdiChildren)
            For Each frm As Form In listMdiChildren
                If frm.Text <> tenphanmem Then
                    frm.Close()
                End If
            Next
            ' The login dialog is modal, so the menus are reset and permissions reloaded only
            ' after it closes. Loadquyen uses manvdn as it stands at that point.
            frmLogin.ShowDialog()
            DongmoMenu(False)
            Loadquyen(manvdn)
        End If
    End Sub
    Private Sub lblSongaySudung_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles lblsongay.ItemClick
        ' These two shared variables are set before the modal dialog opens. mnBanQuyen_ItemClick
        ' sets the same pair and opens the same dialog, so both entry points leave the same state
        ' behind.
        dongformlogin = True
        bienchon = "frmMain"
        frmKichHoat.ShowDialog()
    End Sub

    Private Sub mnCaiDatThamSo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnCaiDatThamSo.ItemClick
        Dim listMdiChildren As ArrayList = New ArrayList(MdiChildren)
        For Each frm As Form In listMdiChildren
            If frm.Text <> tenphanmem Then
                frm.Close()
            End If
        Next
        ' After the settings dialog closes, setFont runs. Menu access is then rebuilt, because
        ' ts_dangnhap may have changed inside the dialog.
        frmCaiDatThamSo.ShowDialog()
        setFont()
        ' With ts_dangnhap = 1, the menus are reset and the logged-in user's permissions reloaded.
        ' Otherwise DongmoMenu(True) is called and the five items below are then forced off.
        If ts_dangnhap = 1 Then
            Call DongmoMenu(False)
            Call Loadquyen(manvdn)
        Else
            Call DongmoMenu(True)
            mnCaiDatThamSo.Enabled = False
            mnMoKetNoi.Enabled = False
            mnPhanQuyen.Enabled = False
            mnDangXuat.Enabled = False
            mnDoiMatKhau.Enabled = False
        End If
    End Sub

    Private Sub mnNhatKy_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnNhatKy.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        ' Each time a child is shown, XtraTabbedMdiManager1 is pointed at this form so the child
        ' opens as a tab inside it.
        XtraTabbedMdiManager1.MdiParent = Me
        ' frmNhatKy is the form's default instance. If it is already open, Show and Focus bring
        ' the same tab forward rather than creating a second one.
        frmNhatKy.MdiParent = Me
        frmNhatKy.WindowState = FormWindowState.Maximized
        frmNhatKy.Show()
        frmNhatKy.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub mnMoKetNoi_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnMoKetNoi.ItemClick
        Dim listMdiChildren As ArrayList = New ArrayList(MdiChildren)
        For Each frm As Form In listMdiChildren
            If frm.Text <> tenphanmem Then
                frm.Close()
            End If
        Next
        ' Child windows are closed before the connection dialog, so no open form keeps working
        ' against the previous connection while Khoidong runs.
        frmCauHinhKetNoi.ShowDialog()
        'thuc hien load lai ket noi
        Khoidong()
    End Sub

    Private Sub mnBanQuyen_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnBanQuyen.ItemClick
        dongformlogin = True
        bienchon = "frmMain"
        frmKichHoat.ShowDialog()
    End Sub

    Private Sub mnPhanQuyen_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnPhanQuyen.ItemClick
        ' bienchon is cleared before the form opens, so state left by an earlier caller such as
        ' the bienchon = "frmMain" path is not carried into it.
        bienchon = ""
        nhanflash = "Đang nạp ..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmPhanQuyen.MdiParent = Me
        frmPhanQuyen.WindowState = FormWindowState.Maximized
        frmPhanQuyen.Show()
        frmPhanQuyen.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' This does the same sequence as the Ctrl+F2 shortcut: close the children, show the modal
    ''' login, then reset the menus and reload permissions for the new manvdn.
    ''' </summary>
    Private Sub mnDangXuat_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnDangXuat.ItemClick
        Dim listMdiChildren As ArrayList = New ArrayList(MdiChildren)
        For Each frm As Form In listMdiChildren
            If frm.Text <> tenphanmem Then
                frm.Close()
            End If
        Next
        frmLogin.ShowDialog()
        Call DongmoMenu(False)
        Call Loadquyen(manvdn)
    End Sub

    Private Sub mnDoiMatKhau_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnDoiMatKhau.ItemClick
        frmDoiMatKhau.ShowDialog()
    End Sub

    Private Sub mnSaoLuu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnSaoLuu.ItemClick
        ' Child windows are closed before the backup dialog opens. Loadquyen always leaves
        ' mnSaoLuu disabled, so this handler runs only if something else enables the item.
        Dim listMdiChildren As ArrayList = New ArrayList(MdiChildren)
        For Each frm As Form In listMdiChildren
            If frm.Text <> tenphanmem Then
                frm.Close()
            End If
        Next
        frmSaoLuu.ShowDialog()
    End Sub
    Private Sub mnPhucHoi_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnPhucHoi.ItemClick
        ' Child windows are closed before the restore dialog opens. Loadquyen also always disables
        ' mnPhucHoi.
        Dim listMdiChildren As ArrayList = New ArrayList(MdiChildren)
        For Each frm As Form In listMdiChildren
            If frm.Text <> tenphanmem Then
                frm.Close()
            End If
        Next
        frmPhucHoi.ShowDialog()
    End Sub

    Private Sub mnThoat_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnThoat.ItemClick
        ' The exit command simply closes the main form, so any FormClosing handling on this form
        ' applies here as well.
        Me.Close()
    End Sub

    Private Sub mnNhanVien_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnNhanVien.ItemClick
        ' The flag is cleared before frmNhanVien opens, following the same pattern used for
        ' frmPhanQuyen.
        bienchon = ""
        nhanflash = "Đang nạp ..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmNhanVien.MdiParent = Me
        frmNhanVien.WindowState = FormWindowState.Maximized
        frmNhanVien.Show()
        frmNhanVien.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub mnNhaCungCap_ItemClick(ByVal Sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnNhaCungCap.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        ' For the supplier list, bienchonloai is cleared instead of bienchon before the form is
        ' shown.
        bienchonloai = ""
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmNhaCungCap.MdiParent = Me
        frmNhaCungCap.WindowState = FormWindowState.Maximized
        frmNhaCungCap.Show()
        frmNhaCungCap.Focus()
        ' The splash form is closed only after Show and Focus return, so it stays visible for the
        ' whole time the child form is loading.
        frmFlash.Close()
        Application.DoEvents()
    End Sub
End Class
