Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTabbedMdi
Imports DevExpress.Utils.Menu
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Result of the most recent DownloadFile call; CheckUpdate reads it right after a download to
    ''' decide whether to go on, and each new download overwrites it.
    ''' </summary>
    Private downloadOk As Boolean

    ''' <summary>
    ''' Applies ts_myFont to the form, the tabbed MDI manager, both bars, every menu and the about
    ''' item, but only when ts_fontName is set. The active and hot-tracked tab headers instead get a
    ''' bold font one point larger, so a size of 9 gives them 10 bold. The form then becomes an MDI
    ''' container and loads its background image.
    ''' </summary>
    Public Sub setFont()
        nhanflash = "Set font hệ thống..."
        frmFlash.Show()
        ' The splash form and this work share the UI thread, so DoEvents lets the splash paint
        ' before the long run of property assignments starts.
        Application.DoEvents()
        ' With an empty font name, every control keeps the font it already has.
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            XtraTabbedMdiManager1.Appearance.Font = ts_myFont
            XtraTabbedMdiManager1.AppearancePage.Header.Font = ts_myFont
            XtraTabbedMdiManager1.AppearancePage.HeaderActive.Font = New Font(ts_fontName, ts_fontsize + 1, FontStyle.Bold)
            XtraTabbedMdiManager1.AppearancePage.HeaderDisabled.Font = ts_myFont
            XtraTabbedMdiManager1.AppearancePage.HeaderHotTracked.Font = New Font(ts_fontName, ts_fontsize + 1, FontStyle.Bold)
            XtraTabbedMdiManager1.AppearancePage.PageClient.Font = ts_myFont
            Toolbar.BarAppearance.Disabled.Font = ts_myFont
            Toolbar.BarAppearance.Hovered.Font = ts_myFont
            Toolbar.BarAppearance.Normal.Font = ts_myFont
            Toolbar.BarAppearance.Pressed.Font = ts_myFont
            Bar2.BarAppearance.Disabled.Font = ts_myFont
            Bar2.BarAppearance.Hovered.Font = ts_myFont
            Bar2.BarAppearance.Normal.Font = ts_myFont
            Bar2.BarAppearance.Pressed.Font = ts_myFont
            MenuHeThong.MenuAppearance.AppearanceMenu.Disabled.Font = ts_myFont
            MenuHeThong.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            MenuHeThong.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            MenuHeThong.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont
            mnDuyetXoaSua.MenuAppearance.AppearanceMenu.Disabled.Font = ts_myFont
            mnDuyetXoaSua.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            mnDuyetXoaSua.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            mnDuyetXoaSua.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont
            MenuDanhMuc.MenuAppearance.AppearanceMenu.Disabled.Font = ts_myFont
            MenuDanhMuc.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            MenuDanhMuc.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            MenuDanhMuc.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont
            MenuDauky.MenuAppearance.AppearanceMenu.Disabled.Font = ts_myFont
            MenuDauky.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            MenuDauky.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            MenuDauky.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont

            MenuChungtu.MenuAppearance.AppearanceMenu.Disabled.Font = ts_myFont
            MenuChungtu.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            MenuChungtu.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            MenuChungtu.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont
            MenuCongNo.MenuAppearance.AppearanceMenu.Disabled.Font = ts_myFont
            MenuCongNo.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            MenuCongNo.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            MenuCongNo.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont

            MenuKhoHang.MenuAppearance.AppearanceMenu.Disabled.Font = ts_myFont
            MenuKhoHang.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            MenuKhoHang.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            MenuKhoHang.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont
            MenuBaoCao.MenuAppearance.AppearanceMenu.Disabled.Font = ts_myFont
            MenuBaoCao.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            MenuBaoCao.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            MenuBaoCao.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont
            mnGioithieu.ItemAppearance.Disabled.Font = ts_myFont
            mnGioithieu.ItemAppearance.Hovered.Font = ts_myFont
            mnGioithieu.ItemAppearance.Normal.Font = ts_myFont
            mnGioithieu.ItemAppearance.Pressed.Font = ts_myFont
        End If
        ' This runs whether or not the font branch ran.
        Me.IsMdiContainer = True
        ' If the file is missing, the background stays as it was. Image.FromFile keeps the file
        ' open for as long as the image is in use.
        If File.Exists(ts_pathbackground) Then
            Me.BackgroundImage = Image.FromFile(ts_pathbackground)
        End If
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' dongformlogin is True only for a close started by the program, as CheckUpdate does before
    ''' Application.Exit. In that case the prompt is skipped and the flag is reset, so a later close
    ''' asks again. Answering No cancels the close.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not dongformlogin Then
            If vbNo = MsgBox("Bạn muốn thoát khỏi hệ thống không?", vbYesNo) Then e.Cancel = True
        Else
            dongformlogin = False
        End If
    End Sub
    ''' <summary>
    ''' Runs que against servername using taikhoankn and matkhaukn, so Ketnoidulieu must have loaded
    ''' those values first. On success it sets sl to True and writes a log row. Any failure,
    ''' including one in the log insert after que has already run, closes the splash, shows the
    ''' error and sets sl to False.
    ''' </summary>
    Private Sub query(ByVal que As String)
        Try
            nhanflash = "Đang sao lưu dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()
            ' The connection is disposed when the Using block ends, even if ExecuteNonQuery
            ' throws.
            Using conn As New SqlConnection("Server=" & servername & ";Database='';User Id=" & taikhoankn & ";Password=" & matkhaukn)
                conn.Open()
                Dim cmd As New SqlCommand(que, conn)
                cmd.ExecuteNonQuery()
            End Using
            sl = True
            Dim cls As New ClsDuLieu
            ' The timestamp uses a fixed MM/dd/yyyy HH:mm:ss pattern, so it does not depend on the
            ' machine's culture. Doubling quotes keeps an account such as O'Neil inside one
            ' literal as O''Neil.
            Dim sql As String = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'Sao lưu dữ liệu mặc định',N'',N'')"
            cls.ExeCuteNonquery(sql)
            frmFlash.Close()
            Application.DoEvents()
        Catch ex As Exception
            frmFlash.Close()
            Application.DoEvents()
            MsgBox("Lỗi trong quá trình sao lưu dữ liệu: " & ex.Message)
            sl = False
        End Try
    End Sub
    ''' <summary>
    ''' Downloads synchronously, so the UI is blocked until it finishes. The wait cursor is set and
    ''' DoEvents runs so the cursor shows before the call blocks. The result is reported only
    ''' through downloadOk, and errors are shown here rather than thrown.
    ''' </summary>
    Private Sub DownloadFile(ByVal pathhost As String, ByVal pathlocal As String)
        Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Try
            Dim WebClientObj As New WebClient
            WebClientObj.DownloadFile(pathhost, pathlocal)
            downloadOk = True
        Catch ex As Exception
            downloadOk = False
            ' The cursor is reset before the message box so the dialog doesn't show a busy cursor.
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message, "Download Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Cursor = Cursors.Default
    End Sub
    Private Sub CheckUpdate()
        Dim cls As New ClsDuLieu
        ' Without a connection, the check is skipped silently.
        If cls.IsConnectionAvailable() Then
            DownloadFile("https://updates.example/Update/Valdetia_sales/Client/ClientCheckUpdate.txt", Application.StartupPath & "\ClientCheckUpdate.txt")
            If Not downloadOk Then Exit Sub
            ' A file with any text gives ReadAllLines at least one element, so this guard makes
            ' mString(0) safe to read.
            If Not File.Exists(Application.StartupPath & "\ClientCheckUpdate.txt") OrElse File.ReadAllText(Application.StartupPath & "\ClientCheckUpdate.txt") = "" Then Exit Sub
            Dim mString() As String = File.ReadAllLines(Application.StartupPath & "\ClientCheckUpdate.txt")
            Dim capnhat As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
            If mString(0) <> capnhat Then
                If vbYes = MsgBox("Phần mềm đã có phiên bản mới, bạn muốn cập nhật không?", vbYesNo) Then

                    DownloadFile("https://updates.example/Update/Valdetia_sales/Client/AutoUpdate.exe", Application.StartupPath & "\AutoUpdate.exe")
                    If Not downloadOk Then Exit Sub
                    ' This result isn't checked: the next download overwrites downloadOk, so a
                    ' failure here shows a message but does not stop the update.
                    DownloadFile("https://updates.example/Update/Valdetia_sales/Client/Import.xlsx", Application.StartupPath & "\Import.xlsx")
                    ' CreateDirectory does nothing if the folder already exists, so repeated
                    ' updates don't fail here.
                    IO.Directory.CreateDirectory(Application.StartupPath & "\temp")
                    ' The remote path includes the version string from the file, so each version
                    ' is fetched from its own folder.
                    DownloadFile("https://updates.example/Update/Valdetia_sales/Client/" & mString(0) & "/Valdetia sales.exe", Application.StartupPath & "\temp\Valdetia sales.exe")
                    If Not downloadOk Then Exit Sub
                    ' Set before Application.Exit so the FormClosing handler skips the exit
                    ' prompt.
                    dongformlogin = True
                    Process.Start(Application.StartupPath & "\AutoUpdate.exe")
                    Application.Exit()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the title and header captions, then runs the startup steps in order. Ketnoidulieu
    ''' fills the connection globals that later code uses, and CheckUpdate runs last.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim verion As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        taikhoan = "user"
        tenphanmem = "Valdetia sales - Client"
        ts_sogan = "Sản xuất phần mềm & web" & vbCr & "Kinh doanh: Máy tính, máy in, camere, Văn phòng phẩm"
        Me.Text = "Phần mềm quản lý bán hàng [" & tenphanmem & "] " & verion
        lblUser.Caption = "Tài khoản:"
        lblDonVi.Caption = "Đơn vị sử dụng:"
        lblLoaibq.Caption = "Bản quyền:"
        lblsongay.Caption = "Hạn dùng:"

        Ketnoidulieu()
        Docthongtin()
        Khoidong()
        CheckUpdate()
    End Sub
    ''' <summary>
    ''' Loads the server (the last entry in the servername setting), database and credentials into
    ''' globals, then checks them. If any value is empty or CheckConnect fails, the splash closes
    ''' and the user is offered the configuration dialog. Answering No runs End, which stops the
    ''' process at once without raising FormClosing.
    ''' </summary>
    Public Sub Ketnoidulieu()
        Dim cls As New ClsDuLieu
        nhanflash = "Kết nối dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        servername = My.Settings.servername(My.Settings.servername.Count - 1)
        databasename = My.Settings.databasename
        taikhoankn = My.Settings.usenameconnect
        matkhaukn = My.Settings.pasconect
        ' Or, unlike OrElse, evaluates all four comparisons. Either way, a single empty value is
        ' enough to take this branch.
        If servername = "" Or databasename = "" Or taikhoankn = "" Or matkhaukn = "" Then
            frmFlash.Close()
            Application.DoEvents()
            If DialogResult.Yes = MessageBox.Show("Tài khoản kết nối dữ liệu không hợp lệ" & vbCr & "Anh (chị có muốn cấu hình lại không?(Y/N))", "Thông báo", MessageBoxButtons.YesNo, MessageBoxIcon.Question) Then
                Dim frm As New frmCauHinhKetNoi
                frm.ShowDialog()
                frm.Dispose()
            Else
                End
            End If
            ' After the dialog closes, the globals still hold the values read above; this call
            ' does not reload them from the settings.
            Exit Sub
        End If
        ' Runs only when all four values are non-empty. A failure here leads to the same
        ' dialog-or-End choice as above.
        If Not cls.CheckConnect(servername, databasename, taikhoankn, matkhaukn) Then
            frmFlash.Close()
            Application.DoEvents()
            If DialogResult.Yes = MessageBox.Show("Tài khoản kết nối dữ liệu không hợp lệ" & vbCr & "Anh (chị có muốn cấu hình lại không?(Y/N))", "Thông báo", MessageBoxButtons.YesNo, MessageBoxIcon.Question) Then
                Dim frm As New frmCauHinhKetNoi
                frm.ShowDialog()
                frm.Dispose()
            Else
                End
            End If
            Exit Sub
        End If
        frmFlash.Close()
        Application.DoEvents()
    End Sub
End Class
