' Menu handlers on the main form, each opening one MDI child form as a maximized tab. Every
' handler follows the same order: it sets nhanflash, shows frmFlash, opens the child, then closes
' frmFlash. Two of the buttons open the same form.
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Drawing.Printing
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports SignTokenCore
Imports DevExpress.XtraGrid.Views.Tile
Imports DevExpress.XtraTab
Imports DevExpress.XtraSplashScreen
Imports DevExpress.Utils
Imports DevExpress.Internal
Imports DevExpress.Utils.Menu
Imports DevExpress
Imports DevExpress.Utils.Gesture
Imports DevExpress.XtraGrid.Views.Layout
Imports DevExpress.XtraLayout
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub cmdDuyetPhieuThu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdDuyetPhieuThu.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        ' DoEvents lets the splash paint before the child form's loading blocks the UI thread. The
        ' later DoEvents lets it vanish after Close.
        Application.DoEvents()
        ' The tabbed MDI manager is attached to this form before the child is given a parent, so
        ' the child opens as a tab rather than a floating MDI window.
        XtraTabbedMdiManager1.MdiParent = Me
        ' Using the form's class name refers to its VB default instance. A second click brings
        ' back the same open window, and a closed form gets a fresh instance.
        frmDuyetPhieuThu.MdiParent = Me
        frmDuyetPhieuThu.WindowState = FormWindowState.Maximized
        frmDuyetPhieuThu.Show()
        frmDuyetPhieuThu.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    Private Sub cmdDuyetPhieuChi_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdDuyetPhieuChi.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me
        frmDuyetPhieuChi.MdiParent = Me
        frmDuyetPhieuChi.WindowState = FormWindowState.Maximized
        frmDuyetPhieuChi.Show()
        frmDuyetPhieuChi.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub mnHoaDonDauKy_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnHoaDonDauKy.ItemClick
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XtraTabbedMdiManager1.MdiParent = Me

        frmTonHĐauky.MdiParent = Me
        frmTonHĐauky.WindowState = FormWindowState.Maximized
        frmTonHĐauky.Show()
        frmTonHĐauky.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' This handler and barHoaDonDienTu open the same default instance, so either button reaches
    ''' one shared window.
    ''' </summary>
    Private Sub mnHoaDonDienTu_ItemClick_1(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnHoaDonDienTu.ItemClick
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

    Private Sub barHoaDonDienTu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barHoaDonDienTu.ItemClick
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
End Class
