Imports System.Data.Sql
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository
Imports Microsoft.Win32

''' <summary>
''' Form that checks a stored key against the server, lets the user save a key (cmdLuu) or send a
''' new request (cmdGuiYC), and passes its result through shared module variables such as loaibq,
''' songaysdpm, key, unkey, strloibanquyen and dongformlogin.
''' </summary>
Public Class frmKichHoat
    ''' <summary>
    ''' Enables or disables the four customer fields as one group. The key box txtsobq and the
    ''' buttons are toggled separately by each caller, so every state change in Load sets them next
    ''' to this call.
    ''' </summary>
    Private Sub MotextKH(ByVal gt As Boolean)
        txtTenKH.Enabled = gt
        txtDiaChi.Enabled = gt
        txtDienthoai.Enabled = gt
        txtIDBQ.Enabled = gt
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, for example O'Neil
    ''' becomes O''Neil. Every text value put into the query and log strings below goes through it.
    ''' </summary>
    Private Function ChuoiSql(ByVal gt As String) As String
        Return Replace(gt, "'", "''")
    End Function

    ''' <summary>
    ''' dongformlogin works as a one-shot flag. Code that has already decided to close sets it True
    ''' first, so the close goes ahead and the flag is reset to False for the next time. Any other
    ''' close, such as the title-bar X or Escape, asks the user first.
    ''' </summary>
    Private Sub frmKichHoat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ModuleBien.dongformlogin = False Then
            ' Answering No cancels the close and keeps the form open. Yes marks the flag and then
            ' ends the whole process with End, not just this form.
            If DialogResult.No = MessageBox.Show("Anh (chị) có muốn thoát chương trình không? (Y/N)", "Thông báo", MessageBoxButtons.YesNo, MessageBoxIcon.Question) Then
                e.Cancel = True
            Else
                ModuleBien.dongformlogin = True
                End
            End If
        Else
            ModuleBien.dongformlogin = False
        End If
    End Sub

    ''' <summary>
    ''' Escape goes through Me.Close, so the FormClosing prompt still applies.
    ''' </summary>
    Private Sub frmKichHoat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    ''' <summary>
    ''' Only sets the background colour a field takes while focused, using the shared ts_colorText,
    ''' on the six entry fields.
    ''' </summary>
    Private Sub SetFont()
        txtsobq.Properties.AppearanceFocused.BackColor = ts_colorText
        txtsodk.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTenKH.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDiaChi.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDienthoai.Properties.AppearanceFocused.BackColor = ts_colorText
        txtIDBQ.Properties.AppearanceFocused.BackColor = ts_colorText
    End Sub
    ''' <summary>
    ''' Fills the form from the shared variables, then, if the server is reachable, looks up the
    ''' matching record. Which record is found decides which controls stay editable and what the
    ''' status label says.
    ''' </summary>
    Private Sub frmKichHoat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ws As New wsvnhanai.WebService

        ' nhanflash is set before frmFlash is shown. DoEvents lets the splash paint before the
        ' blocking web-service calls that follow.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim ClsData As New ClsDuLieu
        SetFont()
        lblTenphanmem.Text = tenphanmem
        Dim version = My.Application.Info.Version
        Dim strversion As String = version.Major & "." & version.Minor & "." & version.Build & "." & version.Revision
        lblVersion.Text = tenphanmem & " [Version: " & strversion & "]"
        ' The starting check box comes from the stored loaibq, and only value 3 enables the year
        ' combo here. Any other value leaves all three boxes as the designer set them.
        Select Case loaibq
            Case 1
                chkCoTH.Checked = True
                chkCoTH.Select()
                cobNam.Enabled = False
            Case 2
                chkKhongTH.Checked = True
                chkKhongTH.Select()
                cobNam.Enabled = False
            Case 3
                chkDT.Checked = True
                chkDT.Select()
                cobNam.Enabled = True
        End Select
        txtsodk.Text = unkey
        txtsobq.Text = key
        txtTenKH.Text = tenkh
        txtDiaChi.Text = diachikh
        txtDienthoai.Text = dienthoaikh
        txtIDBQ.Text = idbq

        Dim intLeft, intRight, i As Integer
        Dim drg As Object
        Dim dtColor As Color
        ' With no connection, every input and both action buttons are disabled, so the user can
        ' only close the form. The label then shows whatever strloibanquyen already held.
        If ClsData.IsConnectionAvailable() = False Then
            frmFlash.Close()
            Application.DoEvents()
            MsgBox("Không thể kết nối đến dữ liệu máy chủ. Vui lòng kiểm tra lại đường truyền internet")
            MotextKH(False)
            txtsobq.Enabled = False
            cmdLuu.Enabled = False
            cmdGuiYC.Enabled = False
            chkCoTH.Enabled = False
            chkKhongTH.Enabled = False
            chkDT.Enabled = False
        Else
            Dim dt_check As New DataTable
            Dim dtv_check As New DataView
            Dim dta_check As New SqlDataAdapter
            ' Uses the server's date rather than the local clock, so the day counts below do not
            ' depend on this machine's clock setting.
            Dim dtnow_check As Date = ws.GetDateNow()

            ' HAVING on the grouped columns filters like WHERE. All of unkey, key, loaibq,
            ' tenphanmem and idbq must match, and TOP 1 with ORDER BY id DESC keeps only the
            ' highest id, so the loop below runs at most once. Val turns a non-numeric idbq into
            ' 0.
            dt_check = ws.DocTableBanquyen("select top 1 id, tenphanmem, ngaybd, ngaykt, sodk, sobq, loaibq, tenkh, diachi, dienthoai, hoatdong, handung from tbl_banquyen Group by id, tenphanmem, ngaybd, ngaykt, sodk, sobq, loaibq, tenkh, diachi, dienthoai, hoatdong, handung Having sodk=N'" & ChuoiSql(unkey) & "' and sobq=N'" & ChuoiSql(key) & "' and loaibq=" & Val(loaibq) & " and tenphanmem=N'" & ChuoiSql(tenphanmem) & "' and id=" & Val(idbq) & " order by id Desc")
            ' No match: the form opens for a new entry, forces type 3, and replaces txtsodk with
            ' DoiDonVi.GetCPUID(). songaysdpm = 0 makes the label red further down.
            If dt_check.Rows.Count <= 0 Then
                MotextKH(True)
                txtsobq.Enabled = True
                cmdLuu.Enabled = True
                cmdGuiYC.Enabled = True
                chkCoTH.Enabled = True
                chkKhongTH.Enabled = True
                chkDT.Enabled = True
                chkDT.Checked = True
                chkDT.Select()
                loaibq = 3
                txtsodk.Text = DoiDonVi.GetCPUID()
                cobNam.Enabled = False
                strloibanquyen = "Không tìm thấy bản quyền"
                loaibq = 3
                songaysdpm = 0
            Else
                For i = 0 To dt_check.Rows.Count - 1
                    drg = dt_check.Rows(i).Item(6)
                    ' drg is an Object, so this comparison is late-bound against the loaibq column
                    ' (Item 6).
                    If drg = 2 Then
                        MotextKH(False)
                        txtsobq.Enabled = False
                        cmdLuu.Enabled = False
                        cmdGuiYC.Enabled = False
                        chkCoTH.Enabled = False
                        chkKhongTH.Enabled = False
                        chkDT.Enabled = False
                        cobNam.Enabled = False
                        chkKhongTH.Checked = True
                        chkKhongTH.Select()
                        loaibq = 2
                        ' For type 2 the day count comes straight from the handung column (Item
                        ' 11), with no date arithmetic.
                        songaysdpm = dt_check.Rows(i).Item(11)
                        strloibanquyen = "Bản quyền hợp lệ"
                    Else
                        ' DateDiff by day counts calendar-day boundaries from the server date to
                        ' ngaykt (Item 3). An end date 5 days ahead gives 5; an end date today
                        ' gives 0, which the next line treats as expired.
                        songaysdpm = DateDiff(DateInterval.Day, dtnow_check, CType(dt_check.Rows(i).Item(3), Date))
                        ' An expired record reopens the form the same way as "not found": type 3,
                        ' fresh GetCPUID, and everything editable.
                        If songaysdpm <= 0 Then
                            MotextKH(True)
                            txtsobq.Enabled = True
                            cmdLuu.Enabled = True
                            cmdGuiYC.Enabled = True
                            chkCoTH.Enabled = True
                            chkKhongTH.Enabled = True
                            chkDT.Enabled = True
                            chkDT.Checked = True
                            chkDT.Select()
                            loaibq = 3
                            strloibanquyen = "Bản quyền hết hạn"
                            txtsodk.Text = DoiDonVi.GetCPUID()
                            cobNam.Enabled = False
                        Else
                            MotextKH(False)
                            txtsobq.Enabled = False
                            cmdLuu.Enabled = False
                            cmdGuiYC.Enabled = False
                            chkCoTH.Enabled = False
                            chkKhongTH.Enabled = False
                            chkDT.Enabled = False
                            cobNam.Enabled = False
                            loaibq = dt_check.Rows(i).Item(6)
                            If dt_check.Rows(i).Item(6) = 1 Then
                                chkCoTH.Checked = True
                                chkCoTH.Select()
                            Else
                                chkDT.Checked = True
                                chkDT.Select()
                            End If
                            strloibanquyen = "Bản quyền hợp lệ"
                        End If
                    End If

                    ' The customer fields and txtIDBQ are overwritten from the server row in every
                    ' branch of a found record, replacing the values loaded from the shared
                    ' variables.
                    txtTenKH.Text = dt_check.Rows(i).Item(7)
                    txtDiaChi.Text = dt_check.Rows(i).Item(8)
                    txtDienthoai.Text = dt_check.Rows(i).Item(9)
                    txtIDBQ.Text = dt_check.Rows(i).Item(0)
                Next
            End If
            frmFlash.Close()
            Application.DoEvents()
        End If

        ' Colour rule: red when the type is not 2 and songaysdpm <= 0 (not found, or expired),
        ' blue otherwise. Type 2 is always blue, whatever handung holds.
        lblStrLoi.Text = strloibanquyen
        If loaibq <> 2 Then
            If songaysdpm <= 0 Then
                lblStrLoi.BackColor = Color.Red
                lblStrLoi.ForeColor = Color.White
            Else
                lblStrLoi.BackColor = Color.Blue
                lblStrLoi.ForeColor = Color.White
            End If
        Else
            lblStrLoi.BackColor = Color.Blue
            lblStrLoi.ForeColor = Color.White
        End If
        ' Right-aligns the label 10 pixels inside the form's width. The Resize handler repeats
        ' this so the label stays aligned.
        lblStrLoi.Left = Me.Width - lblStrLoi.Width - 10
    End Sub
    ''' <summary>
    ''' Opens the subkey for writing and creates it if it is missing. Errors are shown but not
    ''' rethrown, so the caller carries on with its next write even if one fails.
    ''' </summary>
    Private Sub WriteRegistry(ByVal ParentKey As RegistryKey, ByVal SubKey As String, ByVal ValueName As String, ByVal Value As Object)

        Try
            Dim reg As RegistryKey = ParentKey.OpenSubKey(SubKey, True)
            If reg Is Nothing Then reg = ParentKey.CreateSubKey(SubKey)
            reg.SetValue(ValueName, Value)

        Catch ex As Exception
            MsgBox("Lỗi ghi registry: " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Reads one value into the ByRef Value. A missing subkey is raised as an exception and
    ''' reported by the same Catch, leaving Value unchanged.
    ''' </summary>
    Private Sub ReadRegistry(ByVal ParentKey As RegistryKey, ByVal SubKey As String, ByVal ValueName As String, ByRef Value As Object)

        Try
            Dim retreg As RegistryKey = ParentKey.OpenSubKey(SubKey, True)
            If retreg Is Nothing Then Throw New System.Exception("Khoá registry không tồn tại")
            Value = retreg.GetValue(ValueName)
            If Value = Nothing Then
                MsgBox("Không")
            Else
                MsgBox("có")
            End If

        Catch ex As Exception
            MsgBox("Lỗi đọc registry: " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Checks the fields in order and focuses the first empty one. It then checks the key locally,
    ''' checks it against the server record, and only then writes the registry values, logs the
    ''' result, updates frmMain and closes.
    ''' </summary>
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        If txtsobq.Text = "" Then
            MsgBox("Chưa có số bản quyền")
            txtsobq.Focus()
        ElseIf txtTenKH.Text = "" Then
            MsgBox("Chưa có tên khách hàng")
            txtTenKH.Focus()
        ElseIf txtDiaChi.Text = "" Then
            MsgBox("Chưa có địa chỉ khách hàng")
            txtDiaChi.Focus()
        ElseIf txtDienthoai.Text = "" Then
            MsgBox("Chưa có số điện thoại khách hàng")
            txtDienthoai.Focus()
        ElseIf txtIDBQ.Text = "" Then
            MsgBox("Chưa có số ID bản quyền")
            txtIDBQ.Focus()
        Else
            nhanflash = "Đang thực hiện..."
            frmFlash.Show()
            Application.DoEvents()

            Dim ClsData As New ClsDuLieu
            Dim ws As New wsvnhanai.WebService
            ' Local check before any server call: the trimmed key must equal the trimmed result of
            ' DoiDonVi.Encodes applied to txtsodk. On a mismatch, the failed attempt is still
            ' logged to tbl_nhatky.
            If Trim(DoiDonVi.Encodes(txtsodk.Text)) <> Trim(txtsobq.Text) Then
                frmFlash.Close()
                Application.DoEvents()
                MsgBox("Số bản quyền không hợp lệ")
                Dim sqllnk As String = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy hh:mm:ss") & "',N'" & ChuoiSql(taikhoan) & "',N'Đăng ký bản quyền sai mã',N'Số đăng ký: " & ChuoiSql(txtsodk.Text) & "; Số bản quyền: " & ChuoiSql(txtsobq.Text) & "',N'')"
                ClsData.ExeCuteNonquery(sqllnk)
                txtsobq.Focus()
            Else
                ' Years from cobNam are turned into days, for example "2" gives 730. CType throws
                ' if cobNam holds non-numeric text. Trial (type 3) is fixed at 10 days and ignores
                ' cobNam.
                If chkCoTH.Checked Then
                    loaibq = 1
                    songaysdpm = CType(cobNam.Text, Double) * 365
                ElseIf chkKhongTH.Checked Then
                    loaibq = 2
                    songaysdpm = CType(cobNam.Text, Double) * 365
                Else
                    loaibq = 3
                    songaysdpm = 10
                End If
                If ClsData.IsConnectionAvailable() = False Then
                    frmFlash.Close()
                    Application.DoEvents()
                    MsgBox("Không thể kết nối đến dữ liệu máy chủ. Vui lòng kiểm tra lại đường truyền internet")
                Else
                    ' Implicit conversion of the text to Integer. The empty check above does not
                    ' stop non-numeric text, which would throw here.
                    Dim id_check As Integer = txtIDBQ.Text
                    Dim dt_check As New DataTable
                    Dim dtv_check As New DataView
                    Dim dta_check As New SqlDataAdapter
                    Dim dtnow_check As Date = ws.GetDateNow()
                    Dim intLeft, intRight, i As Integer
                    Dim drg As Object
                    Dim dtColor As Color
                    Dim datefromset, datetoset As Date
                    Dim day, month, datenow, dateendset, strkey As String

                    ' Unlike Load, this filters on txtsodk, the loaibq chosen by the check boxes,
                    ' tenphanmem and id, but not on the key. The key is compared on its own below
                    ' so a wrong key gets its own message.
                    dt_check = ws.DocTableBanquyen("select top 1 id, tenphanmem, ngaybd, ngaykt, sodk, sobq, loaibq, tenkh, diachi, dienthoai, hoatdong, handung from tbl_banquyen Group by id, tenphanmem, ngaybd, ngaykt, sodk, sobq, loaibq, tenkh, diachi, dienthoai, hoatdong, handung Having sodk=N'" & ChuoiSql(txtsodk.Text) & "' and loaibq=" & loaibq & " and tenphanmem=N'" & ChuoiSql(tenphanmem) & "' and id=" & id_check & " order by id Desc")
                    If dt_check.Rows.Count <= 0 Then
                        frmFlash.Close()
                        Application.DoEvents()
                        MsgBox("Không tìm thấy số bản quyền trong hệ thống máy chủ")
                    Else
                        For i = 0 To dt_check.Rows.Count - 1
                            ' hoatdong (Item 10) = 0 means the server record exists but is not
                            ' active yet, so nothing is written.
                            If dt_check.Rows(i).Item(10) = 0 Then
                                frmFlash.Close()
                                Application.DoEvents()
                                MsgBox("Bản quyền chưa được kích hoạt, thời gian kích hoạt trong 24h kể từ khi gửi yêu cầu")
                                Exit Sub
                            End If
                            ' The stored key (Item 5) must match exactly. Unlike the local check,
                            ' this comparison is not trimmed.
                            If dt_check.Rows(i).Item(5) <> txtsobq.Text Then
                                frmFlash.Close()
                                Application.DoEvents()
                                MsgBox("Số bản quyền không hợp lệ")
                                Exit Sub
                            End If

                            ' Types other than 2 must also be unexpired, and handung (Item 11)
                            ' must equal the days worked out from cobNam. A server value of 730
                            ' passes with "2" selected but fails with "1" (365).
                            If dt_check.Rows(i).Item(6) <> 2 Then
                                If DateDiff(DateInterval.Day, dtnow_check, CType(dt_check.Rows(i).Item(3), Date)) <= 0 Then
                                    frmFlash.Close()
                                    Application.DoEvents()
                                    MsgBox("Bản quyền đã hết hạn, khách hàng cần gửi yêu cầu gia hạn")
                                    Exit Sub
                                End If
                                If dt_check.Rows(i).Item(11) <> songaysdpm Then
                                    frmFlash.Close()
                                    Application.DoEvents()
                                    MsgBox("Thời hạn đăng ký không phù hợp với thời hạn bản quyền trong hệ thống máy chủ")
                                    Exit Sub
                                End If
                            End If
                            ' The shared customer variables take the server's values, not the
                            ' typed ones. These are what get written to the registry.
                            tenkh = dt_check.Rows(i).Item(7)
                            diachikh = dt_check.Rows(i).Item(8)
                            dienthoaikh = dt_check.Rows(i).Item(9)
                            datefromset = dt_check.Rows(i).Item(2)
                            datetoset = dt_check.Rows(i).Item(3)
                        Next

                        ' Builds dd/MM/yyyy by hand with zero padding, so day 5 of month 3 gives
                        ' "05/03/" followed by the year, whatever the culture's date format.
                        If datefromset.Date.Day < 10 Then
                            day = "0" & datefromset.Date.Day
                        Else
                            day = datefromset.Date.Day
                        End If
                        If datefromset.Date.Month < 10 Then
                            month = "0" & datefromset.Date.Month
                        Else
                            month = datefromset.Date.Month
                        End If
                        ' datenow holds the record's start date (ngaybd), not today's date. It is
                        ' written to both #bg1 and #datenow.
                        datenow = day & "/" & month & "/" & datefromset.Date.Year

                        If datetoset.Date.Day < 10 Then
                            day = "0" & datetoset.Date.Day
                        Else
                            day = datetoset.Date.Day
                        End If
                        If datetoset.Date.Month < 10 Then
                            month = "0" & datetoset.Date.Month
                        Else
                            month = datetoset.Date.Month
                        End If
                        dateendset = day & "/" & month & "/" & datetoset.Date.Year

                        ' unkey and key are updated before the registry writes, so the shared
                        ' variables and the stored values agree.
                        unkey = txtsodk.Text
                        key = txtsobq.Text
                        ' All values go under HKEY_CURRENT_USER in one subkey named from a fixed
                        ' prefix plus tenphanmem, so each product name gets its own set. #count is
                        ' reset to 0 on every successful save.
                        strkey = "System\CurrentControlSet\Control\Nettransfer\Session" & tenphanmem
                        WriteRegistry(Registry.CurrentUser, strkey, "#bg1", datenow)
                        WriteRegistry(Registry.CurrentUser, strkey, "#bg2", dateendset)
                        WriteRegistry(Registry.CurrentUser, strkey, "#count", 0)
                        WriteRegistry(Registry.CurrentUser, strkey, "#unkeyset", unkey)
                        WriteRegistry(Registry.CurrentUser, strkey, "#keyset", key)
                        WriteRegistry(Registry.CurrentUser, strkey, "#datenow", datenow)
                        WriteRegistry(Registry.CurrentUser, strkey, "#typeset", loaibq)
                        WriteRegistry(Registry.CurrentUser, strkey, "#namesub", tenkh)
                        WriteRegistry(Registry.CurrentUser, strkey, "#address", diachikh)
                        WriteRegistry(Registry.CurrentUser, strkey, "#numphone", dienthoaikh)
                        WriteRegistry(Registry.CurrentUser, strkey, "#idbq", id_check)
                        ' Success log. It records the period as the two formatted dates and the
                        ' key as typed.
                        Dim sqllnk As String = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy hh:mm:ss") & "','" & ChuoiSql(taikhoan) & "',N'Đăng ký bản quyền thành công',N'Số đăng ký: " & ChuoiSql(txtsodk.Text) & "; từ ngày: " & datenow & "; đến ngày: " & dateendset & "; Số key: " & ChuoiSql(txtsobq.Text) & "',N'')"
                        ClsData.ExeCuteNonquery(sqllnk)

                        ' Updates frmMain's status labels directly. Type 2 shows fixed text
                        ' instead of a day count.
                        Select Case loaibq
                            Case 1
                                frmMain.lblLoaibq.Caption = "Bản quyền có thời hạn"
                                frmMain.lblsongay.Caption = "Hạn dùng: " & songaysdpm
                            Case 2
                                frmMain.lblLoaibq.Caption = "Bản quyền không thời hạn"
                                frmMain.lblsongay.Caption = "Hạn dùng: Còn hạn"
                            Case 3
                                frmMain.lblLoaibq.Caption = "Bản dùng thử"
                                frmMain.lblsongay.Caption = "Hạn dùng: " & songaysdpm
                        End Select
                        ' Colour thresholds on songaysdpm: <= 0 is dark red and sets loibanquyen
                        ' and hetbanquyen; 1 to 10 is red; above 10 is green. A trial's 10 days
                        ' shows red, and one year (365) shows green.
                        If songaysdpm <= 0 Then
                            frmMain.lblsongay.ItemAppearance.Normal.BackColor = System.Drawing.Color.DarkRed
                            frmMain.lblsongay.ItemAppearance.Hovered.BackColor = System.Drawing.Color.DarkRed
                            frmMain.lblsongay.ItemAppearance.Pressed.BackColor = System.Drawing.Color.DarkRed
                            frmMain.lblsongay.ItemAppearance.Disabled.BackColor = System.Drawing.Color.DarkRed
                            loibanquyen = True
                            hetbanquyen = True
                        Else
                            loibanquyen = False
                            hetbanquyen = False
                            If songaysdpm <= 10 Then
                                frmMain.lblsongay.ItemAppearance.Normal.BackColor = System.Drawing.Color.Red
                                frmMain.lblsongay.ItemAppearance.Hovered.BackColor = System.Drawing.Color.Red
                                frmMain.lblsongay.ItemAppearance.Pressed.BackColor = System.Drawing.Color.Red
                                frmMain.lblsongay.ItemAppearance.Disabled.BackColor = System.Drawing.Color.Red
                            Else
                                frmMain.lblsongay.ItemAppearance.Normal.BackColor = System.Drawing.Color.Green
                                frmMain.lblsongay.ItemAppearance.Hovered.BackColor = System.Drawing.Color.Green
                                frmMain.lblsongay.ItemAppearance.Pressed.BackColor = System.Drawing.Color.Green
                                frmMain.lblsongay.ItemAppearance.Disabled.BackColor = System.Drawing.Color.Green
                            End If
                        End If
                        frmFlash.Close()
                        Application.DoEvents()
                        MsgBox("Cập nhật thành công")
                        ' Set before Close so FormClosing skips the exit prompt and does not call
                        ' End.
                        dongformlogin = True
                        Me.Close()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The splash is shown before validation, so every early return below has to close it again
    ''' itself.
    ''' </summary>
    Private Sub cmdGuiYC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGuiYC.Click
        nhanflash = "Đang thực hiện..."
        frmFlash.Show()
        Application.DoEvents()

        Dim ClsData As New ClsDuLieu
        Dim ws As New wsvnhanai.WebService

        If txtTenKH.Text = "" Then
            frmFlash.Close()
            Application.DoEvents()
            MsgBox("Chưa nhập tên khách hàng")
            txtTenKH.Focus()
        ElseIf txtDiaChi.Text = "" Then
            frmFlash.Close()
            Application.DoEvents()
            MsgBox("Chưa nhập địa chỉ khách hàng")
            txtDiaChi.Focus()
        ElseIf txtDienthoai.Text = "" Then
            frmFlash.Close()
            Application.DoEvents()
            MsgBox("Chưa nhập điện thoại khách hàng")
            txtDienthoai.Focus()
        Else
            ' Same check-box mapping as in cmdLuu. The request carries these computed values, not
            ' anything read from the server.
            If chkCoTH.Checked Then
                loaibq = 1
                songaysdpm = CType(cobNam.Text, Double) * 365
            ElseIf chkKhongTH.Checked Then
                loaibq = 2
                songaysdpm = CType(cobNam.Text, Double) * 365
            Else
                loaibq = 3
                songaysdpm = 10
            End If
            If ClsData.IsConnectionAvailable() = False Then
                frmFlash.Close()
                Application.DoEvents()
                MsgBox("Không thể kết nối đến dữ liệu máy chủ. Vui lòng kiểm tra lại đường truyền internet")
            Else
                Dim dt_check As New DataTable
                Dim dtv_check As New DataView
                Dim dta_check As New SqlDataAdapter
                Dim dtnow_check As Date = ws.GetDateNow()
                Dim intLeft, intRight, i As Integer
                Dim drg As Object
                Dim dtColor As Color

                ' Val(EditValue) gives 0 for an empty ID box, so a first request looks up id 0.
                dt_check = ws.DocTableBanquyen("select top 1 id, tenphanmem, ngaybd, ngaykt, sodk, sobq, loaibq, tenkh, diachi, dienthoai, hoatdong, handung from tbl_banquyen Group by id, tenphanmem, ngaybd, ngaykt, sodk, sobq, loaibq, tenkh, diachi, dienthoai, hoatdong, handung Having sodk=N'" & ChuoiSql(txtsodk.Text) & "' and loaibq=" & loaibq & " and tenphanmem=N'" & ChuoiSql(tenphanmem) & "' and id=" & Val(txtIDBQ.EditValue) & " order by id Desc")
                ' An existing record decides the outcome. Type 3 and type 2 are refused. Type 1 is
                ' refused while still valid and re-requested once expired. The loop runs at most
                ' once because of TOP 1.
                If dt_check.Rows.Count > 0 Then
                    For i = 0 To dt_check.Rows.Count - 1
                        drg = dt_check.Rows(i).Item(6)
                        If drg = 3 Then
                            frmFlash.Close()
                            Application.DoEvents()
                            MsgBox("Bản dùng thử chỉ được đăng ký 1 lần, khách hàng vui lòng đăng ký có thời hạn")
                            Exit Sub
                        ElseIf drg = 2 Then
                            frmFlash.Close()
                            Application.DoEvents()
                            MsgBox("Bản quyền không thời hạn được tìm thấy, khách hàng chỉ cần đăng ký lại bản quyền nếu bị lỗi")
                            Exit Sub
                        ElseIf drg = 1 Then
                            If DateDiff(DateInterval.Day, dtnow_check, CType(dt_check.Rows(i).Item(3), Date)) > 0 Then
                                frmFlash.Close()
                                Application.DoEvents()
                                MsgBox("Bản quyền còn thời hạn sử dụng, khách hàng chỉ cần đăng ký lại bản quyền")
                                Exit Sub
                            Else
                                ' The key box is cleared before logging and sending, so both the
                                ' log entry and Guiyeucau receive an empty key.
                                txtsobq.Text = ""
                                Dim sqllnk As String = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy hh:mm:ss") & "','" & ChuoiSql(taikhoan) & "',N'Gửi yêu cầu đăng ký bản quyền thành công',N'Số đăng ký: " & ChuoiSql(txtsodk.Text) & "; Số key: " & ChuoiSql(txtsobq.Text) & "',N'')"
                                ClsData.ExeCuteNonquery(sqllnk)
                                ' Sends the product, txtsodk, the empty key, the chosen type, the
                                ' day count and the customer fields to the web service.
                                ws.Guiyeucau(tenphanmem, txtsodk.Text, txtsobq.Text, loaibq, songaysdpm, txtTenKH.Text, txtDiaChi.Text, txtDienthoai.Text)
                                frmFlash.Close()
                                Application.DoEvents()
                                MsgBox("Yêu cầu của khách hàng được gửi đến software-vendor.example. Chúng tôi sẽ liên hệ với bạn trong thời gian sớm nhất. " & Chr(13) & "Bản quyền được cấp khi khách hàng thanh toán đầy đủ phí cho chúng tôi theo hướng dẫn sau: " & Chr(13) & "Truy cập website software-vendor.example, vào menu Giới thiệu và xem thông tin thanh toán tại mục Thông tin thanh toán")
                            End If
                        End If
                    Next
                Else
                    ' No matching record: send the request directly, with the same clearing,
                    ' logging and sending as above.
                    txtsobq.Text = ""
                    Dim sqllnk As String = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy hh:mm:ss") & "','" & ChuoiSql(taikhoan) & "',N'Gửi yêu cầu đăng ký bản quyền thành công',N'Số đăng ký: " & ChuoiSql(txtsodk.Text) & "; Số key: " & ChuoiSql(txtsobq.Text) & "',N'')"
                    ClsData.ExeCuteNonquery(sqllnk)
                    ws.Guiyeucau(tenphanmem, txtsodk.Text, txtsobq.Text, loaibq, songaysdpm, txtTenKH.Text, txtDiaChi.Text, txtDienthoai.Text)
                    frmFlash.Close()
                    Application.DoEvents()
                    MsgBox("Yêu cầu của khách hàng được gửi đến software-vendor.example. Chúng tôi sẽ liên hệ với bạn trong thời gian sớm nhất. " & Chr(13) & "Bản quyền được cấp khi khách hàng thanh toán đầy đủ phí cho chúng tôi theo hướng dẫn sau: " & Chr(13) & "Truy cập website software-vendor.example, vào menu Giới thiệu và xem thông tin thanh toán tại mục Thông tin thanh toán")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' When bienchon is "frmMain", the form closes with no prompt. Otherwise FormClosing asks, and
    ''' answering Yes ends the application.
    ''' </summary>
    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        If bienchon = "frmMain" Then
            dongformlogin = True
        Else
            dongformlogin = False
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' The Enter-key handlers move focus through the entry fields in order.
    ''' </summary>
    Private Sub txtsobq_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsobq.KeyDown
        If e.KeyCode = Keys.Enter Then txtTenKH.Focus()
    End Sub

    Private Sub txtTenKH_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenKH.KeyDown
        If e.KeyCode = Keys.Enter Then txtDiaChi.Focus()
    End Sub

    Private Sub txtDiaChi_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDiaChi.KeyDown
        If e.KeyCode = Keys.Enter Then txtDienthoai.Focus()
    End Sub

    ''' <summary>
    ''' Enter in either the phone or the ID field runs the same path as the save button.
    ''' </summary>
    Private Sub txtDienthoai_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDienthoai.KeyDown, txtIDBQ.KeyDown
        If e.KeyCode = Keys.Enter Then cmdLuu_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Checking this box enables the year combo. Unchecking it leaves the combo as it was.
    ''' </summary>
    Private Sub chkCoTH_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCoTH.CheckedChanged
        If chkCoTH.CheckState = CheckState.Checked Then
            cobNam.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Disables the combo, but cmdLuu and cmdGuiYC still read its current text to compute
    ''' songaysdpm for this type.
    ''' </summary>
    Private Sub chkKhongTH_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkKhongTH.CheckedChanged
        If chkKhongTH.CheckState = CheckState.Checked Then
            cobNam.Enabled = False
        End If
    End Sub

    Private Sub chkDT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDT.CheckedChanged
        If chkCoTH.CheckState = CheckState.Checked Then
            cobNam.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Keeps the status label right-aligned as the form changes size.
    ''' </summary>
    Private Sub frmKichHoat_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        lblStrLoi.Left = Me.Width - lblStrLoi.Width - 10
    End Sub
End Class
