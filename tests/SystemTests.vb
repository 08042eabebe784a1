' The start path and the system forms (Hệ thống): connecting at start, the licence check and activation
' (always refused), settings, login and rights, log out, password change, the audit log, backup and
' restore, and the about box. Forms that can end the program on closing (connection, login, licence) are
' closed the way the program closes them after success (dongformlogin = True), never through the quit prompt.
Imports System.IO
Imports System.Reflection

''' <summary>
''' xUnit builds a new instance for each test and disposes it afterwards, so the constructor and
''' Dispose bracket every test. The constructor snapshots the program's global login and connection
''' values and clears the shared message list. Dispose closes the program's leftover forms on their
''' success path, drops the dialogs' default instances and puts the globals back, so one test's
''' sign-in or connection change never reaches the next.
''' </summary>
Public Class SystemTests
    Implements IDisposable

    ''' <summary>
    ''' Holds taikhoan, manvdn, tennvdn and matkhau in that order; Dispose reads them back by index,
    ''' so both places must keep the same order.
    ''' </summary>
    Private ReadOnly savedUser As String()
    ''' <summary>
    ''' Holds servername, databasename, taikhoankn and matkhaukn in that order, restored by index in
    ''' Dispose; the connection test overwrites these globals.
    ''' </summary>
    Private ReadOnly savedConnection As String()

    Public Sub New()
        ' After the first test, Init only closes report viewers left open; the database is created
        ' and connected just once per run.
        Support.Init()
        ' Taken after Init so the snapshot holds the connected test database's values, which
        ' Dispose then restores.
        savedUser = {taikhoan, manvdn, tennvdn, matkhau}
        savedConnection = {servername, databasename, taikhoankn, matkhaukn}
        ' Messages is module-wide and lives for the whole run, so clearing it here lets
        ' Assert.Contains see only the boxes this test raised.
        Support.Messages.Clear()
        ' Starts the box timer with an empty queue, so any box the test raises without queued
        ' answers is answered Yes or OK.
        Support.AnswerBoxes()
    End Sub

    ''' <summary>
    ''' Runs after every test, even a failed one, which is why forms opened by a failing step are
    ''' still closed here.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Set before any Close so each program form takes its after-success path and never shows
        ' the quit prompt that ends the process.
        dongformlogin = True
        ' ToList takes a copy, because closing a form removes it from Application.OpenForms while
        ' the loop is still walking it.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' Only the program's own forms are closed; frmMain is left open, and forms from other
            ' assemblies are not touched.
            If f.GetType().Assembly Is GetType(frmMain).Assembly AndAlso Not TypeOf f Is frmMain Then
                ' Set again before each Close so every form sees it set, whatever the previous
                ' form's close did.
                dongformlogin = True
                f.Close()
            End If
        Next
        ' Lets the queued close and dispose messages run before the default instances are dropped
        ' below.
        Application.DoEvents()
        ' the dialogs' default instances go too, so no later Close reaches their quit prompt
        My.Forms.frmLogin = Nothing : My.Forms.frmKichHoat = Nothing : My.Forms.frmCaiDatThamSo = Nothing : My.Forms.frmPhucHoi = Nothing
        ' Cleared so the next test's forms behave normally when they close.
        dongformlogin = False
        ' Answers this test queued but never used would otherwise answer the next test's first
        ' boxes.
        Support.Answers.Clear()
        ' Emptied here as the licence test's Finally also does, so each test starts with it empty.
        bienchon = ""
        taikhoan = savedUser(0) : manvdn = savedUser(1) : tennvdn = savedUser(2) : matkhau = savedUser(3)
        servername = savedConnection(0) : databasename = savedConnection(1) : taikhoankn = savedConnection(2) : matkhaukn = savedConnection(3)
    End Sub

    ' ---------- helpers ----------

    Private Shared Function Count(sql As String) As Integer
        ' CInt(Nothing) is 0 in Visual Basic, so a query that returns no row counts as 0 instead
        ' of throwing.
        Return CInt(Support.Scalar(sql))
    End Function

    ''' <summary>
    ''' The answers must be queued before the click: a message box is modal, so PerformClick returns
    ''' only after the timer has answered every box the click raised.
    ''' </summary>
    Private Shared Sub Click(b As Button, ParamArray answers As DialogResult())
        Support.AnswerBoxes(answers)
        b.PerformClick()
        ' Pumps the messages the click queued, such as a form hiding or a grid refreshing, before
        ' the test asserts.
        Application.DoEvents()
    End Sub

    ' Runs act once a form of type T is open and loaded (the dialog the next step shows modally; while it
    ' loads, its "loading" notice frmFlash is up, and the rest of its Load runs after the notice closes,
    ' so act waits one more tick).
    Private Shared Sub WhenOpen(Of T As Form)(act As Action(Of T))
        ' The timer ticks on the UI thread inside the modal loop that ShowDialog runs, which is
        ' how act can reach a dialog while the caller is still blocked.
        Dim tm As New Timer With {.Interval = 100}
        ' Captured by the lambda, so it persists between ticks of this one timer.
        Dim seen As Boolean
        AddHandler tm.Tick, Sub()
                                Dim f = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible)
                                ' Nothing happens while frmFlash is visible; the form's Load is
                                ' still in progress then.
                                If f Is Nothing OrElse Application.OpenForms.OfType(Of frmFlash).Any(Function(x) x.Visible) Then Return
                                ' Example: the notice closes, the tick at t only marks seen, and
                                ' the tick at t+100 ms runs act, giving the remaining Load code
                                ' one interval to finish.
                                If Not seen Then seen = True : Return
                                ' Stopped before act because act clicks buttons that pump
                                ' messages; a running timer would fire again inside act and call
                                ' it a second time.
                                tm.Stop() : tm.Dispose()
                                act(f)
                            End Sub
        tm.Start()
    End Sub

    ' Closes a form the way it closes after success, so its quit prompt (which ends the program) is skipped.
    Private Shared Sub CloseQuietly(f As Form)
        ' Lets a test call this on a form that already closed itself, for example after a
        ' successful login.
        If f.IsDisposed Then Return
        ' Set only around this one close and reset below, unlike Dispose, which keeps it set for
        ' the whole sweep.
        dongformlogin = True
        f.Close()
        ' Dispose follows Close so the form's handles are released even when Close left the form
        ' undisposed.
        f.Dispose()
        dongformlogin = False
        ' Lets the close messages run before the test continues or the next test starts.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Unlike Support.ClickRow, picks the row by a cell value instead of by handle.
    ''' </summary>
    Private Shared Sub RaiseRowClick(view As DevExpress.XtraGrid.Views.Grid.GridView, column As String, value As String)
        ' Compares as strings through CStr; First throws if no row in the view has the value,
        ' which fails the test at this point.
        Dim h = Enumerable.Range(0, view.RowCount).First(Function(i) CStr(view.GetRowCellValue(i, column)) = value)
        view.FocusedRowHandle = h
        ' The GridView keeps its RowClick handlers in a private field; DynamicInvoke calls all of
        ' them with a single left click on the focused row, as a real click would.
        Dim ev = CType(GetType(DevExpress.XtraGrid.Views.Grid.GridView).GetField("RowClickEvent", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(view), [Delegate])
        ev.DynamicInvoke(view, New DevExpress.XtraGrid.Views.Grid.RowClickEventArgs(New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0), h, Nothing))
        Application.DoEvents()
    End Sub

    ' Private members are reached by reflection only where no control leads to them (a file dialog's answer,
    ' frmMain's start-up steps, which the licence wall keeps a test from reaching through frmMain_Load).
    Private Shared Sub CallPrivate(o As Object, name As String)
        ' Only non-public instance methods are found; a wrong name gives Nothing from GetMethod
        ' and the Invoke then throws, failing the test.
        o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o, Nothing)
    End Sub

    Private Shared Sub SetPrivate(o As Object, name As String, value As Object)
        ' Sets the private field the form's file dialog would fill, which the backup and restore
        ' forms read the path from.
        o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(o, value)
    End Sub

    ''' <summary>
    ''' Returns a detached copy of the first settings row so a test can change the table and
    ''' RestoreConfig can write the values back.
    ''' </summary>
    Private Shared Function ConfigRow() As DataRow
        Dim t As New DataTable
        ' The adapter opens and closes the connection itself; connectstring is the program's
        ' global, set by Init's connect step.
        Using da As New SqlDataAdapter("select * from tbl_confighethong", connectstring)
            da.Fill(t)
        End Using
        ' Rows(0) throws if the settings table is empty; the tests rely on it holding a row.
        Return t.Rows(0)
    End Function

    Private Shared Sub RestoreConfig(r As DataRow)
        Using cn As New SqlConnection(connectstring), cm As New SqlCommand("", cn)
            Dim sets As New List(Of String)
            For Each c As DataColumn In r.Table.Columns
                sets.Add(c.ColumnName & "=@" & c.ColumnName)
                ' Parameters take the saved values as they are, DBNull included, so NULL columns
                ' go back as NULL.
                cm.Parameters.AddWithValue("@" & c.ColumnName, r(c))
            Next
            ' There is no where clause, so every row of the table gets the saved values.
            cm.CommandText = "update tbl_confighethong set " & String.Join(",", sets)
            cn.Open()
            cm.ExecuteNonQuery()
        End Using
        ' Reloads the settings into the program's globals; without it forms opened later would
        ' still see the test's changed values.
        Call New ClsDuLieu().LoadConfig()
    End Sub

    ' An employee with an account for the login and rights tests.
    Private Shared Sub AddEmployee(manv As String, user As String, pass As String)
        ' Deleting first makes the test rerunnable on the shared database: a row left by an
        ' earlier run would break the insert.
        Exec("delete from tbl_nhanvien where manv=@p0", manv)
        ' Clears the employee's rights so the rights tests start from none.
        Exec("delete from tbl_quyen where manv=@p0", manv)
        ' The password is stored through the program's own Encrypt, which is what the login reads
        ' and the change-password test decrypts.
        Exec("insert into tbl_nhanvien (manv, hoten, ns, gt, diachi, dienthoai, taikhoan, matkhau, mabp, hoatdong, md) values (@p0, @p1, 1990, N'Nam', N'', N'', @p2, @p3, N'01', 1, 0)",
             manv, "S nhân viên " & manv, user, New ClsDuLieu().Encrypt(pass))
    End Sub

    ' ---------- start: connection ----------

    <Fact> Public Sub StartWithoutConnectionOffersTheDialogWhichRefusesAWrongPasswordAndSavesAndLogsGoodDetails()
        ' My.Settings is saved to disk and outlives the run, so every value changed below is
        ' restored and saved in Finally.
        Dim s = My.Settings
        Dim saved = {s.databasename, s.usenameconnect, s.pasconect}
        Dim savedServers = s.servername.Cast(Of String).ToList()
        Dim savedRemember = s.rememberconnect
        ' Counted beforehand so the assertion checks exactly one more log row, whatever earlier
        ' tests left in the log.
        Dim logs = Count("select count(*) from tbl_nhatky where thaotac=N'Cập nhật thông tin kết nối CLSDL thành công'")
        Dim main As New frmMain
        Dim dialog As frmCauHinhKetNoi = Nothing
        Try
            ' With the saved details blank, Ketnoidulieu cannot connect and offers the connection
            ' dialog; the default Yes answer accepts that offer.
            s.databasename = "" : s.usenameconnect = "" : s.pasconect = ""
            Dim stillOpen As Boolean
            ' Registered before Ketnoidulieu, which shows the dialog modally and does not return
            ' until the dialog closes.
            WhenOpen(Of frmCauHinhKetNoi)(Sub(f)
                                               dialog = f
                                               f.txtMaychu.Text = Server : f.txtTCSDL.Text = TestDb : f.txtTaiKhoan.Text = SqlUser
                                               f.txtMatKhau.Text = "wrong" : f.chkMember.Checked = True
                                               Click(f.cmdKetNoi)
                                               ' Read right after the refused click; the dialog
                                               ' must still be showing for the second attempt.
                                               stillOpen = f.Visible
                                               f.txtMatKhau.Text = SqlPass
                                               Click(f.cmdKetNoi)
                                           End Sub)
            ' Blocks here while the timer fills in the dialog and clicks twice inside its modal
            ' loop.
            main.Ketnoidulieu()
            ' the collector finalizes a dropped dialog and its fonts in no set order: here a font goes first
            dialog.txtMatKhau.Font.Dispose() : dialog = Nothing
            Assert.True(stillOpen)
            Assert.Contains("Tài khoản kết nối dữ liệu không hợp lệ" & vbCr & "Anh (chị có muốn cấu hình lại không?(Y/N))", Support.Messages)
            Assert.Contains("Không thể kết nối với máy chủ cơ sở dữ liệu", Support.Messages)
            Assert.Contains("Cấu hình kết nối thành công", Support.Messages)
            ' The server is expected as the last entry of the saved server list.
            Assert.Equal(Server, s.servername(s.servername.Count - 1))
            Assert.Equal({TestDb, SqlUser, SqlPass}, {s.databasename, s.usenameconnect, s.pasconect})
            ' connect.txt holds server, database, account and password joined with vbCr, with no
            ' trailing separator.
            Assert.Equal(Server & vbCr & TestDb & vbCr & SqlUser & vbCr & SqlPass, File.ReadAllText(Path.Combine(Application.StartupPath, "connect.txt")))
            Assert.Equal(logs + 1, Count("select count(*) from tbl_nhatky where thaotac=N'Cập nhật thông tin kết nối CLSDL thành công'"))
            ' the next start connects with the saved details and asks nothing
            Support.Messages.Clear()
            ' Clearing the globals makes Ketnoidulieu use only what was saved; an empty message
            ' list then shows no dialog or box appeared.
            servername = "" : databasename = ""
            main.Ketnoidulieu()
            Assert.Empty(Support.Messages)
            Assert.Equal(TestDb, databasename)
            ' then the login; what the dialogs leave behind, once collected, must not end the process from the finalizer thread
            WhenOpen(Of frmLogin)(Sub(f)
                                      f.txtTenDN.Text = "admin" : f.txtMK.Text = "admin" : f.chkMember.Checked = False
                                      Click(f.cmdDN)
                                  End Sub)
            ' Khoidong shows frmLogin modally, so the answer above was registered first.
            CallPrivate(main, "Khoidong")
            ' Five rounds of collection and finalizers give the dropped dialogs time to finalize;
            ' the test passes only if the process survives them.
            For i = 1 To 5
                GC.Collect() : GC.WaitForPendingFinalizers()
            Next
            ' The login as the first employee sets manvdn to its code "00001".
            Assert.Equal("00001", manvdn)
        Finally
            ' Disposed first, then every setting is put back and saved so later runs see the
            ' machine's own connection details.
            main.Dispose()
            s.databasename = saved(0) : s.usenameconnect = saved(1) : s.pasconect = saved(2) : s.rememberconnect = savedRemember
            s.servername.Clear()
            ' Rebuilt from the copied list, because the setting is a collection that the test
            ' appended to.
            s.servername.AddRange(savedServers.ToArray())
            s.Save()
        End Try
    End Sub

    ' ---------- licence ----------

    <Fact> Public Sub LicenceCheckAtStartStaysInForceAndActivationWithAnEnteredKeyIsRefused()
        ' The key path is built from tenphanmem; the asserts below require that no key exists
        ' there after the refused activations.
        Dim regPath = "System\CurrentControlSet\Control\Nettransfer\Session" + tenphanmem
        Dim main As New frmMain
        Dim refusedOnServer As String = Nothing
        Try
            WhenOpen(Of frmKichHoat)(Sub(f)
                                         ' Read when the dialog opens, before any click, as it
                                         ' holds the server's answer to the start-up check.
                                         refusedOnServer = f.lblStrLoi.Text
                                         f.txtsobq.Text = "SKEY-SSSS-SSSS-SSSS-SSSS" : f.txtTenKH.Text = "S Khách" : f.txtDiaChi.Text = "S Địa chỉ" : f.txtDienthoai.Text = "0900" : f.txtIDBQ.Text = "1"
                                         Click(f.cmdLuu)
                                         ' Left set so the Close skips the quit prompt; Dispose
                                         ' clears it after the test.
                                         dongformlogin = True
                                         f.Close()
                                     End Sub)
            ' Docthongtin runs frmMain's start-up licence check and shows frmKichHoat modally, so
            ' it returns only after the Close above.
            CallPrivate(main, "Docthongtin")
            Assert.Contains("Phần mềm chưa được đăng ký. Bạn có muốn đăng ký bản quyền hoặc chạy thử không?", Support.Messages)
            Assert.Equal("Không tìm thấy bản quyền", refusedOnServer)
            Assert.Contains("Số bản quyền không hợp lệ", Support.Messages)
            ' Both flags stay True after the refusal; Finally clears them so the other tests are
            ' not stopped by the check.
            Assert.True(hetbanquyen)
            Assert.True(loibanquyen)
            Assert.Null(Microsoft.Win32.Registry.CurrentUser.OpenSubKey(regPath))
            ' Exactly one row, and it must carry the entered key in its old-content column.
            Assert.Equal(1, Count("select count(*) from tbl_nhatky where thaotac=N'Đăng ký bản quyền sai mã' and noidungcu like N'%SKEY-SSSS-SSSS-SSSS-SSSS%'"))
            ' the licence menu opens the same dialog, which then closes without the quit prompt
            Support.Messages.Clear()
            Dim opened As Boolean
            WhenOpen(Of frmKichHoat)(Sub(f)
                                         opened = True
                                         Click(f.cmdThoat)
                                     End Sub)
            ' Enabled directly, as the test does not load rights into this frmMain.
            main.mnBanQuyen.Enabled = True
            ' The dialog opens modally, so the click returns after cmdThoat has closed it.
            main.mnBanQuyen.PerformClick()
            Assert.True(opened)
            ' The quit prompt's text must not be among the answered boxes, meaning cmdThoat closed
            ' the dialog without it.
            Assert.DoesNotContain("Anh (chị) có muốn thoát chương trình không? (Y/N)", Support.Messages)
            Assert.Null(Microsoft.Win32.Registry.CurrentUser.OpenSubKey(regPath))
        Finally
            main.Dispose()
            bienchon = ""
            loibanquyen = False : hetbanquyen = False ' the other tests start behind the check
        End Try
    End Sub

    ' ---------- settings ----------

    <Fact> Public Sub SettingsOpenFilledSaveAndTheProgramUsesTheNewFontAndLoginOff()
        ' Snapshot taken before the dialog saves, so Finally can put every column back.
        Dim row = ConfigRow()
        Dim main As New frmMain
        Try
            Dim filledMonth As String = Nothing
            WhenOpen(Of frmCaiDatThamSo)(Sub(f)
                                              ' Captured before any change, to check the month the
                                              ' dialog loaded from the database.
                                              filledMonth = f.txtThangDau.Text
                                              f.txtTenDV.Text = "S Đơn vị" : f.txtDiachi.Text = "S Địa chỉ" : f.txtDienthoai.Text = "0901" : f.txtMST.Text = "S0101"
                                              ' The font is chosen through the button's text,
                                              ' which the save reads as the font name.
                                              f.btFontHT.Text = "DejaVu Sans" : f.txtCochuHT.Text = "11"
                                              f.chkDangnhap.Checked = False
                                              Click(f.cmdCapnhat)
                                          End Sub)
            main.mnCaiDatThamSo.Enabled = True
            ' The dialog opens modally; the click returns after cmdCapnhat has saved and closed
            ' it.
            main.mnCaiDatThamSo.PerformClick()
            Assert.Equal("01/2020", filledMonth)
            Assert.Contains("Tham số đã được cập nhật xong", Support.Messages)
            Assert.Equal("S Đơn vị", Support.Scalar("select tendv from tbl_confighethong"))
            Assert.Equal("DejaVu Sans", Support.Scalar("select fontname from tbl_confighethong"))
            Assert.Equal(0, CInt(Support.Scalar("select dangnhap from tbl_confighethong")))
            ' Checked on this frmMain instance, which must pick up the new font and size at once.
            Assert.Equal("DejaVu Sans", main.Font.Name)
            Assert.Equal(11.0F, main.Font.Size)
            ' Checked on the default instance, not the local main, as the save updates
            ' My.Forms.frmMain's caption.
            Assert.Equal("Cấp cho: S Đơn vị", My.Forms.frmMain.lblDonVi.Caption)
            ' login off: everything opens except the sign-in and administration items
            Assert.True(main.mnNhanVien.Enabled)
            Assert.False(main.mnDangXuat.Enabled)
            Assert.False(main.mnPhanQuyen.Enabled)
            Assert.False(main.mnCaiDatThamSo.Enabled)
            ' Exactly one log row for this save, found by the unit name in its new content.
            Assert.Equal(1, Count("select count(*) from tbl_nhatky where thaotac=N'Cập nhật tham số hệ thống' and noidungmoi like N'%Tên đơn vị: S Đơn vị%'"))
        Finally
            main.Dispose()
            RestoreConfig(row) ' ts_myFont keeps the saved font (unused again with no font name), as forms still hold it
        End Try
    End Sub

    ' Start with login off on a database with no department: Khoidong makes department 01 and a default
    ' user in it (frmNhanVien lists employees joined to their department).
    <Fact> Public Sub StartWithLoginOffAndNoDepartmentPutsTheDefaultUserInTheNewDepartment()
        Dim row = ConfigRow()
        Dim departments As New DataTable
        ' The departments are copied so Finally can put them back after the test empties the
        ' table.
        Using da As New SqlDataAdapter("select mabp, tenbp, macdinh from tbl_bophan", connectstring)
            da.Fill(departments)
        End Using
        ' Saved by value and restored in Finally, so the start-up run here leaves both flags as
        ' they were.
        Dim flags = {loibanquyen, hetbanquyen}
        Dim main As New frmMain
        Try
            ' With dangnhap 0 and no department, Khoidong takes the login-off path on an empty
            ' department table.
            Exec("update tbl_confighethong set dangnhap=0")
            Exec("delete from tbl_bophan")
            CallPrivate(main, "Khoidong")
            ' manvdn is the default user Khoidong signed in; its code is concatenated into the
            ' query.
            Assert.Equal("01", Support.Scalar("select mabp from tbl_nhanvien where manv=N'" & manvdn & "'"))
            Assert.Equal(1, Count("select count(*) from tbl_bophan where mabp=N'01'"))
        Finally
            main.Dispose()
            ' The default user Khoidong created is removed before the departments are rebuilt.
            Exec("delete from tbl_nhanvien where manv=@p0", manvdn)
            Exec("delete from tbl_bophan")
            For Each d As DataRow In departments.Rows
                ' Reinserted row by row, with the three columns in the order they were read.
                Exec("insert into tbl_bophan (mabp, tenbp, macdinh) values (@p0, @p1, @p2)", d(0), d(1), d(2))
            Next
            loibanquyen = flags(0) : hetbanquyen = flags(1)
            RestoreConfig(row)
        End Try
    End Sub

    <Fact> Public Sub SettingsRefuseEmptyRequiredFieldsAndAChangedOneTimeOption()
        ' Support.Open starts the box timer and shows the form without a modal loop, so the test
        ' can drive it directly.
        Dim f = Support.Open(New frmCaiDatThamSo)
        Try
            f.txtTenDV.Text = ""
            Click(f.cmdCapnhat)
            Assert.Contains("Vui lòng nhập tên đơn vị", Support.Messages)
            f.txtTenDV.Text = "S Đơn vị 2" : f.txtDiachi.Text = "S" : f.txtDienthoai.Text = "1" : f.txtMST.Text = "1"
            ' Flipping the one-time option turns this save into a change of it, which the dialog
            ' must refuse.
            f.chkAmkho.Checked = Not f.chkAmkho.Checked
            Click(f.cmdCapnhat)
            ' Matched by prefix because the refusal text continues past this part.
            Assert.Contains(Support.Messages, Function(m) m.StartsWith("Tham số cho phép âm kho chỉ được phép cập nhật 1 lần"))
            Assert.True(f.Visible)
            ' The refused save must not have written the new unit name either.
            Assert.NotEqual("S Đơn vị 2", CStr(Support.Scalar("select tendv from tbl_confighethong")))
            ' the paired boxes act as one choice
            f.chkTinhsau.Checked = True
            Assert.False(f.chkTinhtruoc.Checked)
            f.chkXuatChuavat.Checked = True
            Assert.False(f.chkXuatCoVat.Checked)
        Finally
            CloseQuietly(f)
        End Try
    End Sub

    ' Esc closes the settings dialog the menu opens while one of its fields has the focus (the key message goes to
    ' the field, as the message loop hands it on).
    <Fact> Public Sub SettingsCloseOnEscFromAField()
        Dim main As New frmMain
        Dim closed As Boolean
        Try
            WhenOpen(Of frmCaiDatThamSo)(Sub(f)
                                              f.txtTenDV.Focus()
                                              ' &H100 is the Win32 WM_KEYDOWN message; the wParam
                                              ' carries the Esc key code.
                                              Dim m = Message.Create(f.txtTenDV.Handle, &H100, New IntPtr(CInt(Keys.Escape)), IntPtr.Zero)
                                              ' PreProcessMessage runs the dialog's key handling
                                              ' first, as the message loop does; only if nothing
                                              ' takes the key does it reach the field's own
                                              ' WndProc.
                                              If Not f.txtTenDV.PreProcessMessage(m) Then GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.txtTenDV, {m})
                                              ' Read before the Close below, which runs anyway so
                                              ' the modal loop ends even if Esc did nothing.
                                              closed = Not f.Visible
                                              f.Close()
                                          End Sub)
            main.mnCaiDatThamSo.Enabled = True
            main.mnCaiDatThamSo.PerformClick()
            Assert.True(closed)
        Finally
            main.Dispose()
        End Try
    End Sub

    ' README's one-time installation step on the database, then the start's rights loading: e-invoices are on.
    <Fact> Public Sub ReadmeInstallationStepSwitchesTheEInvoiceButtonOn()
        Dim row = ConfigRow()
        Dim main As New frmMain
        Try
            ' Single throws unless exactly one README line holds both texts; the database name
            ' between the spaced -d and the next space is switched to the test database.
            Dim command = File.ReadAllLines(Path.Combine(Support.Root, "README.md")).Single(Function(l) l.Contains("psql") AndAlso l.Contains("sdhddt = 1")).Replace(" -d qlbh ", " -d " & TestDb & " ")
            ' The command is wrapped in single quotes for bash -c, and each quote inside becomes
            ' '\'': for example echo 'a' becomes 'echo '\''a'\'''.
            Process.Start("bash", "-c '" & command.Trim().Replace("'", "'\''") & "'").WaitForExit()
            ' The step changes the database behind the program, so the settings are reloaded
            ' before rights are applied.
            Call New ClsDuLieu().LoadConfig()
            ' Applies the rights of employee 00001 to this frmMain; the e-invoice buttons follow
            ' the reloaded setting.
            main.Loadquyen("00001")
            Assert.True(main.barHoaDonDienTu.Enabled)
            Assert.False(main.barHoaDonXuat.Enabled)
        Finally
            main.Dispose()
            RestoreConfig(row)
        End Try
    End Sub

    ' ---------- login and rights ----------

    <Fact> Public Sub LoginRefusesAWrongPasswordAndSignsInWithTheRightOne()
        Dim f = Support.Open(New frmLogin)
        Try
            ' Remember-me is cleared so a stored login does not carry over to later runs.
            f.txtTenDN.Text = "admin" : f.txtMK.Text = "wrong" : f.chkMember.Checked = False
            Click(f.cmdDN)
            Assert.Contains("Mật khẩu đăng nhập không đúng", Support.Messages)
            Assert.True(f.Visible)
            ' An account name absent from the employee table gives the no-account message instead.
            f.txtTenDN.Text = "S-nobody" : f.txtMK.Text = "x"
            Click(f.cmdDN)
            Assert.Contains("Tài khoản không tồn tại", Support.Messages)
            f.txtTenDN.Text = "admin" : f.txtMK.Text = "admin"
            Click(f.cmdDN)
            ' A successful login hides the form, which the Finally then disposes quietly.
            Assert.False(f.Visible)
            Assert.Equal("00001", manvdn)
            Assert.Equal("admin", taikhoan)
            ' At least one, since earlier tests on the shared database may already have logged the
            ' same events.
            Assert.True(Count("select count(*) from tbl_nhatky where thaotac=N'Login sai mật khẩu' and noidungcu=N'US: admin'") >= 1)
            Assert.True(Count("select count(*) from tbl_nhatky where thaotac=N'Login thành công' and noidungcu=N'US: admin'") >= 1)
        Finally
            CloseQuietly(f)
        End Try
    End Sub

    <Fact> Public Sub RightsGrantedInPhanQuyenAreTheOnlyOnesLoadquyenEnablesAfterLoggingOut()
        AddEmployee("S0001", "s-user", "s123")
        ' Forced to 1 so logging out asks for a login; Finally restores the saved value.
        Dim savedLogin = ts_dangnhap
        ts_dangnhap = 1
        taikhoan = "admin" : manvdn = "00001"
        Dim q = Support.Open(New frmPhanQuyen)
        Dim main As New frmMain
        Try
            ' Picking the employee loads its rights into the second grid.
            RaiseRowClick(q.GridView1, "Mã NV", "S0001")
            Assert.Equal("S0001", q.txtMaNV.Text)
            ' The selection is cleared so only the three functions picked below are granted.
            q.GridView2.ClearSelection()
            For i = 0 To q.GridView2.RowCount - 1
                Dim code = CStr(q.GridView2.GetRowCellValue(i, "Mã CN"))
                If code = "mnNhatKy" OrElse code = "mnNhanVien" OrElse code = "mnDangXuat" Then q.GridView2.SelectRow(i)
            Next
            Click(q.cmdCapNhat)
            Assert.Contains("Phân quyền thành công", Support.Messages)
            ' Every other function is saved with q=0, one row per function.
            Assert.Equal(3, Count("select count(*) from tbl_quyen where manv=N'S0001' and q=1"))
            Assert.True(Count("select count(*) from tbl_quyen where manv=N'S0001' and q=0") > 0)
            ' log out (menu) and sign in as the new user: only the granted items open
            main.mnDangXuat.Enabled = True
            ' Registered before the click, as logging out shows the login modally.
            WhenOpen(Of frmLogin)(Sub(f)
                                      f.txtTenDN.Text = "s-user" : f.txtMK.Text = "s123" : f.chkMember.Checked = False
                                      Click(f.cmdDN)
                                  End Sub)
            main.mnDangXuat.PerformClick()
            Assert.Equal("S0001", manvdn)
            Assert.True(main.mnNhatKy.Enabled)
            Assert.True(main.mnNhanVien.Enabled)
            Assert.True(main.mnDangXuat.Enabled)
            Assert.False(main.mnPhongBan.Enabled)
            Assert.False(main.mnCaiDatThamSo.Enabled)
            Assert.False(main.mnPhanQuyen.Enabled)
            ' Ctrl+F2 logs out too: back as admin, whose rights open the catalogue items again
            WhenOpen(Of frmLogin)(Sub(f)
                                      f.txtTenDN.Text = "admin" : f.txtMK.Text = "admin" : f.chkMember.Checked = False
                                      Click(f.cmdDN)
                                  End Sub)
            ' OnKeyDown is protected, so it is called by reflection as if Ctrl+F2 were pressed on
            ' frmMain.
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, {New KeyEventArgs(Keys.Control Or Keys.F2)})
            Application.DoEvents()
            Assert.Equal("00001", manvdn)
            Assert.True(main.mnPhongBan.Enabled)
            Assert.True(main.mnCaiDatThamSo.Enabled)
            Assert.False(main.mnSaoLuu.Enabled) ' backup and restore stay off after Loadquyen whatever the rights say
        Finally
            main.Dispose()
            q.Close()
            ts_dangnhap = savedLogin
        End Try
    End Sub

    ' Collapsed menu groups hide their functions from the grid, not from the update: the rights read back
    ' for the employee and the ones saved cover every function.
    <Fact> Public Sub RightsInCollapsedMenuGroupsAreReadAndSavedWhole()
        AddEmployee("S0003", "s-user3", "s123")
        Dim savedLogin = ts_dangnhap
        ' Set to 0 here; Finally restores the value saved above.
        ts_dangnhap = 0
        taikhoan = "admin" : manvdn = "00001"
        Dim q = Support.Open(New frmPhanQuyen)
        Try
            RaiseRowClick(q.GridView1, "Mã NV", "S0003")
            q.GridView2.ClearSelection()
            ' DataRowCount counts only data rows, whose handles run 0 to DataRowCount-1, and
            ' leaves out group rows.
            For i = 0 To q.GridView2.DataRowCount - 1
                Dim code = CStr(q.GridView2.GetRowCellValue(i, "Mã CN"))
                If code = "mnNhatKy" OrElse code = "mnNhanVien" OrElse code = "mnMatHang" Then q.GridView2.SelectRow(i)
            Next
            ' Collapsed after selecting and before saving, so the update sees groups whose rows
            ' are hidden.
            q.GridView2.CollapseAllGroups()
            Click(q.cmdCapNhat)
            Assert.Contains("Phân quyền thành công", Support.Messages)
            ' One saved row per function, collapsed ones included.
            Assert.Equal(q.GridView2.DataRowCount, Count("select count(*) from tbl_quyen where manv=N'S0003'"))
            Assert.Equal(3, Count("select count(*) from tbl_quyen where manv=N'S0003' and q=1"))
            ' picked again while the groups stay collapsed, the employee's rights show and save unchanged
            RaiseRowClick(q.GridView1, "Mã NV", "00001")
            RaiseRowClick(q.GridView1, "Mã NV", "S0003")
            Assert.Equal(3, q.GridView2.SelectedRowsCount)
            Click(q.cmdCapNhat)
            Assert.Equal(3, Count("select count(*) from tbl_quyen where manv=N'S0003' and q=1 and mamenu in (N'mnNhatKy',N'mnNhanVien',N'mnMatHang')"))
        Finally
            q.Close()
            ts_dangnhap = savedLogin
        End Try
    End Sub

    <Fact> Public Sub ChangePasswordChecksTheOldOneAndTheConfirmation()
        AddEmployee("S0002", "s-user2", "old1")
        ' The dialog works on the signed-in account, so the globals are pointed at the new
        ' employee.
        taikhoan = "s-user2" : manvdn = "S0002"
        Dim f = Support.Open(New frmDoiMatKhau)
        Try
            f.txtMatKhauCu.Text = "bad" : f.txtMatKhauMoi.Text = "new1" : f.txtXacNhanMatKhau.Text = "new1"
            Click(f.cmdChapNhan)
            Assert.Contains("Mật khẩu củ của tài khoản: s-user2 không đúng", Support.Messages)
            f.txtMatKhauCu.Text = "old1" : f.txtXacNhanMatKhau.Text = "new2"
            Click(f.cmdChapNhan)
            Assert.Contains("Mật khẩu mới và mật khẩu xác nhận không giống nhau", Support.Messages)
            ' The refused change must leave the stored password as it was.
            Assert.Equal("old1", New ClsDuLieu().Decrypt(CStr(Support.Scalar("select matkhau from tbl_nhanvien where manv=N'S0002'"))))
            f.txtXacNhanMatKhau.Text = "new1"
            Click(f.cmdChapNhan)
            Assert.Contains("Đổi mật khẩu thành công", Support.Messages)
            Assert.Equal("new1", New ClsDuLieu().Decrypt(CStr(Support.Scalar("select matkhau from tbl_nhanvien where manv=N'S0002'"))))
            Assert.Equal(1, Count("select count(*) from tbl_nhatky where thaotac=N'Đổi mật khẩu tài khoản' and taikhoan=N's-user2'"))
        Finally
            CloseQuietly(f)
        End Try
    End Sub

    ' ---------- audit log ----------

    <Fact> Public Sub AuditLogListsADateRangeAndDeletesIt()
        Exec("delete from tbl_nhatky where taikhoan=N's-log'")
        ' The values are positional: time, account, action and the two content columns, empty
        ' here.
        Exec("insert into tbl_nhatky values(@p0, N's-log', N'S thao tác 1', N'', N'')", New Date(2019, 3, 10, 9, 0, 0))
        ' 22:00 on 31 March must still fall inside a range that ends on 31 March.
        Exec("insert into tbl_nhatky values(@p0, N's-log', N'S thao tác 2', N'', N'')", New Date(2019, 3, 31, 22, 0, 0))
        ' 1 April lies outside the March range, so it must survive the delete.
        Exec("insert into tbl_nhatky values(@p0, N's-log', N'S thao tác 3', N'', N'')", New Date(2019, 4, 1, 8, 0, 0))
        Dim f = Support.Open(New frmNhatKy)
        Try
            ' Start after end must be refused before any query runs.
            f.dTuNgay.EditValue = New Date(2019, 3, 31) : f.dDenNgay.EditValue = New Date(2019, 3, 1)
            Click(f.cmdXem)
            Assert.Contains("Thời gian không hợp lệ (ngày đầu phải <= ngày sau)", Support.Messages)
            f.dTuNgay.EditValue = New Date(2019, 3, 1) : f.dDenNgay.EditValue = New Date(2019, 3, 31)
            Click(f.cmdXem)
            ' Two rows are expected, from 10 and 31 March, with 10 March listed first.
            Assert.Equal(2, f.GridView1.RowCount)
            Assert.Equal("S thao tác 1", f.GridView1.GetRowCellValue(0, "Tên thao tác"))
            ' Yes is queued for the confirmation box the delete shows.
            Click(f.cmdXoa, DialogResult.Yes)
            Assert.Contains("Đã xóa xong", Support.Messages)
            Assert.Equal(0, f.GridView1.RowCount)
            ' Only the April row is left for this account.
            Assert.Equal(1, Count("select count(*) from tbl_nhatky where taikhoan=N's-log'"))
            Assert.True(Count("select count(*) from tbl_nhatky where thaotac=N'Xóa nhật ký'") >= 1)
        Finally
            f.Close()
        End Try
    End Sub

    ' Delete removes the range on show, not the one the date boxes were changed to afterwards.
    <Fact> Public Sub AuditLogDeleteKeepsToTheRangeOnShowAfterTheDatesChange()
        Exec("delete from tbl_nhatky where taikhoan=N's-log2'")
        ' May and June entries, only one of which the delete below may touch.
        Exec("insert into tbl_nhatky values(@p0, N's-log2', N'S thao tác tháng 5', N'', N'')", New Date(2017, 5, 10, 9, 0, 0))
        Exec("insert into tbl_nhatky values(@p0, N's-log2', N'S thao tác tháng 6', N'', N'')", New Date(2017, 6, 10, 9, 0, 0))
        Dim f = Support.Open(New frmNhatKy)
        Try
            f.dTuNgay.EditValue = New Date(2017, 5, 1) : f.dDenNgay.EditValue = New Date(2017, 5, 31)
            Click(f.cmdXem)
            Assert.Equal(1, f.GridView1.RowCount)
            ' The dates are changed without showing again, so the grid still holds May's rows.
            f.dTuNgay.EditValue = New Date(2017, 6, 1) : f.dDenNgay.EditValue = New Date(2017, 6, 30)
            Click(f.cmdXoa, DialogResult.Yes)
            Assert.Contains("Đã xóa xong", Support.Messages)
            ' The May row shown is gone and the June row matching the new dates is kept.
            Assert.Equal(0, Count("select count(*) from tbl_nhatky where taikhoan=N's-log2' and thaotac=N'S thao tác tháng 5'"))
            Assert.Equal(1, Count("select count(*) from tbl_nhatky where taikhoan=N's-log2' and thaotac=N'S thao tác tháng 6'"))
        Finally
            f.Close()
            Exec("delete from tbl_nhatky where taikhoan=N's-log2'")
        End Try
    End Sub

    ' ---------- backup and restore ----------

    <Fact> Public Sub BackupThenRestoreFromTheConnectionDialogIntoItsOwnDatabase()
        ' The restore target is a separate database named from the test database with a suffix.
        Dim copy = TestDb & "_s"
        Dim file = Path.Combine(Path.GetTempPath(), TestDb & "_s.bak")
        ' An old file from an earlier run is removed so the size check proves this backup wrote
        ' it.
        If IO.File.Exists(file) Then IO.File.Delete(file)
        ' A marker row that must come back in the restored copy.
        Exec("insert into tbl_nhatky values(getdate(), N's-backup', N'S dấu sao lưu', N'', N'')")
        Dim b = Support.Open(New frmSaoLuu)
        Try
            Assert.Equal(TestDb, b.txtDatabase.Text)
            ' Clicked once before any path is set, which must be refused.
            Click(b.cmdSaoLuu)
            Assert.Contains("Chưa chọn đường dẫn sao lưu", Support.Messages)
            ' The path is put both in the box and in the private field the file dialog would fill.
            b.txtPath.Text = file : SetPrivate(b, "strfilename", file)
            Click(b.cmdSaoLuu)
            Assert.Contains("Sao lưu thành công", Support.Messages)
            Assert.True(New FileInfo(file).Length > 0)
            Assert.True(Count("select count(*) from tbl_nhatky where thaotac=N'Sao lưu dữ liệu'") >= 1)
        Finally
            b.Close()
        End Try
        ' The restore uses the database named in this dialog, here the copy.
        Dim c = Support.Open(New frmCauHinhKetNoi)
        Try
            c.txtMaychu.Text = Server : c.txtTCSDL.Text = copy : c.txtTaiKhoan.Text = SqlUser : c.txtMatKhau.Text = SqlPass
            ' cmdPhucHoi shows frmPhucHoi modally, so its steps are registered before the click.
            WhenOpen(Of frmPhucHoi)(Sub(p)
                                        p.txtPath.Text = file : SetPrivate(p, "strfilename", file)
                                        Click(p.cmdPhuchoi)
                                        p.Close()
                                    End Sub)
            Click(c.cmdPhucHoi)
            Assert.Contains("Phục hồi thành công", Support.Messages)
        Finally
            CloseQuietly(c)
        End Try
        ' Counts the marker row and one restore log row in the copy, 2 in all.
        Using cn As New SqlConnection("Server=" & Server & ";Database=" & copy & ";User Id=" & SqlUser & ";Password=" & SqlPass),
              cm As New SqlCommand("select count(*) from tbl_nhatky where thaotac in (N'S dấu sao lưu', N'Phục hồi dữ liệu')", cn)
            cn.Open()
            Assert.Equal(2, CInt(cm.ExecuteScalar()))
        End Using
    End Sub

    <Fact> Public Sub BackupToAServerThatDoesNotAnswerReportsTheError()
        Dim b = Support.Open(New frmSaoLuu)
        Try
            ' Port 1, where nothing listens, so the backup fails to connect.
            b.txtMaychu.Text = "127.0.0.1,1"
            b.txtPath.Text = Path.Combine(Path.GetTempPath(), TestDb & "_x.bak") : SetPrivate(b, "strfilename", b.txtPath.Text)
            Click(b.cmdSaoLuu)
            Assert.Contains(Support.Messages, Function(m) m.StartsWith("Lỗi trong quá trình sao lưu dữ liệu"))
        Finally
            b.Close()
        End Try
    End Sub

    <Fact> Public Sub RestoreFromAFileThatIsNotABackupKeepsTheDatabase()
        Dim copy = TestDb & "_d"
        Dim bak = Path.Combine(Path.GetTempPath(), TestDb & "_d.bak")
        Dim junk = Path.Combine(Path.GetTempPath(), TestDb & "_d.txt")
        IO.File.WriteAllText(junk, "not a backup")
        ' Connects with no database named, so the backup and restore below don't run inside the
        ' database they act on.
        Dim other = "Server=" & Server & ";Database='';User Id=" & SqlUser & ";Password=" & SqlPass
        Using cn As New SqlConnection(other), cm As New SqlCommand("backup database [" & TestDb & "] to disk=@f", cn)
            cm.Parameters.AddWithValue("@f", bak)
            cn.Open()
            cm.ExecuteNonQuery()
            ' The test database's backup is restored as the copy, so a real database exists before
            ' the failed restore.
            cm.CommandText = "restore database [" & copy & "] from disk=@f with replace"
            cm.ExecuteNonQuery()
        End Using
        Dim p = Support.Open(New frmPhucHoi)
        Try
            p.txtDatabase.Text = copy
            ' The path is set in the box and in the private field, as in the backup test.
            p.txtPath.Text = junk : SetPrivate(p, "strfilename", junk)
            Click(p.cmdPhuchoi)
            ' Matched by prefix, since the failure text continues past this part.
            Assert.Contains(Support.Messages, Function(m) m.StartsWith("Đã xãy ra lỗi dữ liệu trong quá trình phục hồi"))
        Finally
            p.Close()
        End Try
        Using cn As New SqlConnection("Server=" & Server & ";Database=" & copy & ";User Id=" & SqlUser & ";Password=" & SqlPass),
              cm As New SqlCommand("select count(*) from tbl_confighethong", cn)
            cn.Open()
            ' The copy must still answer queries and still hold its settings rows.
            Assert.True(CInt(cm.ExecuteScalar()) > 0)
        End Using
    End Sub

    ' ---------- about, and the update checks without network ----------

    <Fact> Public Sub AboutShowsTheVersionAndUpdateChecksFailHarmlesslyWithoutNetwork()
        Dim f = Support.Open(New frmGioiThieu)
        Dim main As New frmMain
        Try
            ' The about box shows a version line and its title begins with About.
            Assert.StartsWith("Version: ", f.LabelVersion.Text)
            Assert.StartsWith("About ", f.Text)
            ' Without network the check still shows a box; any box text is accepted.
            Click(f.cmdChekUpdate)
            Assert.NotEmpty(Support.Messages)
            Support.Messages.Clear()
            ' The start-up update check must fail without offering an update.
            CallPrivate(main, "CheckUpdate")
            Assert.DoesNotContain("Phần mềm đã có phiên bản mới, bạn muốn cập nhật không?", Support.Messages)
            ' OK hides the about box.
            Click(f.cmdOK)
            Assert.False(f.Visible)
        Finally
            main.Dispose()
            f.Close()
        End Try
    End Sub
End Class
