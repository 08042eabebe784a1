Imports System.Data.SqlClient

Partial Public Class frmLogin

    ''' <summary>
    ''' Copies the shared font to the form and to each label, check box, button and text box, but
    ''' only when ts_fontName is non-empty; otherwise the designer fonts stay.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            lblTenDN.Font = ts_myFont
            lblMK.Font = ts_myFont
            lblMKMoi.Font = ts_myFont
            chkDoiMK.Font = ts_myFont
            chkMember.Font = ts_myFont
            cmdDN.Font = ts_myFont
            cmdThoat.Font = ts_myFont

            txtTenDN.Font = ts_myFont
            txtMK.Font = ts_myFont
            txtMkMoi.Font = ts_myFont
        End If
        ' The focused back colour is applied whether or not a font was set.
        txtTenDN.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMK.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMkMoi.Properties.AppearanceFocused.BackColor = ts_colorText
        chkDoiMK.Properties.AppearanceFocused.BackColor = ts_colorText
    End Sub


    ''' <summary>
    ''' Builds the local time as month/day/year hour:minute:second, padding every part except the
    ''' year to two digits and using the 24-hour Hour value. For example, month 3, day 5, 9:07:03
    ''' gives "03/05/yyyy 09:07:03". The result is written as the first column of each tbl_nhatky
    ''' row.
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim today As String
        Dim ngay, thang As String
        Dim bayGio As Date = Date.Now
        If bayGio.Day < 10 Then
            ngay = "0" & bayGio.Day
        Else
            ngay = bayGio.Day
        End If
        If bayGio.Month < 10 Then
            thang = "0" & bayGio.Month
        Else
            thang = bayGio.Month
        End If
        ' Month comes before day here.
        today = thang & "/" & ngay & "/" & bayGio.Year
        If bayGio.Hour < 10 Then
            today = today & " 0" & bayGio.Hour
        Else
            today = today & " " & bayGio.Hour
        End If
        If bayGio.Minute < 10 Then
            today = today & ":0" & bayGio.Minute
        Else
            today = today & ":" & bayGio.Minute
        End If
        If bayGio.Second < 10 Then
            today = today & ":0" & bayGio.Second
        Else
            today = today & ":" & bayGio.Second
        End If
        Return today
    End Function

    ''' <summary>
    ''' Checks the inputs in order (user name, password, then the new password only when chkDoiMK is
    ''' ticked), stopping at the first empty one and focusing it. It then looks the account up,
    ''' compares passwords, optionally saves a new password and the remembered settings, logs the
    ''' outcome and closes the form.
    ''' </summary>
    Private Sub cmdDN_Click(ByVal sender As Object, ByVal e As EventArgs) _
            Handles cmdDN.Click
        If txtTenDN.Text = "" Then
            MsgBox("Chưa có tên đăng nhập")
            txtTenDN.Focus()
            Exit Sub
        End If
        If txtMK.Text = "" Then
            MsgBox("Chưa có mật khẩu đăng nhập")
            txtMK.Focus()
            Exit Sub
        End If
        If chkDoiMK.Checked = True Then
            If txtMkMoi.Text = "" Then
                MsgBox("Chưa có mật khẩu mới")
                txtMkMoi.Focus()
                Exit Sub
            End If
        End If
        ' DoEvents lets frmFlash paint before the blocking database call, and again after each
        ' Close so it disappears before a message box shows.
        nhanflash = "Đang kết nối ..."
        frmFlash.Show()
        Application.DoEvents()

        Dim cn As ClsDuLieu
        Dim Sql As String
        cn = New ClsDuLieu
        ' Doubling each apostrophe keeps a typed quote inside the N'...' literal. Only the first
        ' matching row is read.
        Sql = "select manv, hoten, taikhoan, matkhau from tbl_nhanvien where taikhoan=N'" & Replace(txtTenDN.Text, "'", "''") & "'"
        Dim tabledn As SqlClient.SqlDataReader
        tabledn = cn.ExeCuteReader(Sql)
        ' No row means the user name is unknown. The log row stores the current global taikhoan,
        ' and the typed name goes into the detail column after "US: ".
        If Not tabledn.Read Then
            frmFlash.Close()
            Application.DoEvents()
            MsgBox("Tài khoản không tồn tại")
            Sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Login sai tài khoản',N'US: " & Replace(txtTenDN.Text, "'", "''") & "',N'')"
            cn.ExeCuteNonquery(Sql)
            txtTenDN.Focus()
            tabledn.Close()
            Exit Sub
        End If
        ' Column 3 is matkhau in the select list. The stored value goes through Decrypt and must
        ' equal the typed text exactly.
        If txtMK.Text <> cn.Decrypt(tabledn.GetString(3)) Then
            tabledn.Close()
            frmFlash.Close()
            Application.DoEvents()
            MsgBox("Mật khẩu đăng nhập không đúng")
            Sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Login sai mật khẩu',N'US: " & Replace(txtTenDN.Text, "'", "''") & "',N'')"
            cn.ExeCuteNonquery(Sql)
            txtMK.Focus()
            Exit Sub
        End If
        ' These shared fields are filled from columns 0–3 in select order, only after both checks
        ' pass.
        manvdn = tabledn.GetString(0)
        tennvdn = tabledn.GetString(1)
        taikhoan = tabledn.GetString(2)
        matkhau = tabledn.GetString(3)
        frmMain.lblUser.Caption = "Tài khoản: " & taikhoan

        ' The reader is closed before the update and the log inserts run on the same ClsDuLieu
        ' object.
        tabledn.Close()
        ' The new password is encrypted, then quoted like the user name. The row is matched by the
        ' manvdn just read, not by the typed name.
        If chkDoiMK.Checked = True Then
            Sql = "update tbl_nhanvien set matkhau=N'" & Replace(cn.Encrypt(txtMkMoi.Text), "'", "''") & "' where manv=N'" & Replace(manvdn, "'", "''") & "'"
            cn.ExeCuteNonquery(Sql)
        End If
        If chkMember.Checked = True Then
            My.Settings.usename = txtTenDN.Text
            ' When the password was just changed, the new one is remembered, so the next load
            ' fills in the value that now matches.
            My.Settings.Pass = If(chkDoiMK.Checked = True, txtMkMoi.Text, txtMK.Text)
            My.Settings.remember = True
            My.Settings.Save()
        Else
            ' Unticking chkMember clears any earlier saved values as well.
            My.Settings.usename = ""
            My.Settings.Pass = ""
            My.Settings.remember = False
            My.Settings.Save()
        End If

        Sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Login thành công',N'US: " & Replace(txtTenDN.Text, "'", "''") & "',N'')"
        cn.ExeCuteNonquery(Sql)
        frmFlash.Close()
        Application.DoEvents()
        ' Setting the flag before Close makes FormClosing skip the exit prompt and reset the flag.
        dongformlogin = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Leaves the flag False, so FormClosing asks whether to quit the whole program.
    ''' </summary>
    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        dongformlogin = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close. A False flag means the user did not log in: answering No cancels the
    ''' close, and Yes ends the application with End. A True flag is reset to False so that a later
    ''' close asks again.
    ''' </summary>
    Private Sub frmLogin_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If dongformlogin = False Then
            If Windows.Forms.DialogResult.No = MessageBox.Show("Anh (chị) có muốn thoát chương trình không? (Y/N)", "Thông báo", MessageBoxButtons.YesNo, MessageBoxIcon.Question) Then
                e.Cancel = True
            Else
                dongformlogin = True
                End
            End If
        Else
            dongformlogin = False
        End If
    End Sub

    ''' <summary>
    ''' Escape closes with the flag as it stands, which is False unless a login has just succeeded,
    ''' so it normally leads to the quit prompt.
    ''' </summary>
    Private Sub frmLogin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As EventArgs) _
            Handles MyBase.Load
        SetFont()
        ' Restores the remembered name and password only when remember is True; otherwise both
        ' boxes start empty.
        If My.Settings.remember = True Then
            txtTenDN.Text = My.Settings.usename
            txtMK.Text = My.Settings.Pass
            chkMember.Checked = My.Settings.remember
        Else
            txtTenDN.Text = ""
            txtMK.Text = ""
        End If
        txtTenDN.Select()
        ' Change-password mode is always off when the form loads, and any earlier new password is
        ' cleared.
        chkDoiMK.Checked = False
        txtMkMoi.Text = ""
    End Sub

    ''' <summary>
    ''' Also wired to chkMember, but the result depends only on chkDoiMK. It enables or disables
    ''' txtMkMoi, p3 and p4 together.
    ''' </summary>
    Private Sub chkDoiMK_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) _
            Handles chkDoiMK.CheckedChanged, chkMember.CheckedChanged
        If chkDoiMK.Checked = True Then
            txtMkMoi.Enabled = True
            p3.Enabled = True
            p4.Enabled = True
        Else
            txtMkMoi.Enabled = False
            p3.Enabled = False
            p4.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from the user name to the password.
    ''' </summary>
    Private Sub txtTenDN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenDN.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMK.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Enter goes to the new-password box when one is required; otherwise it submits.
    ''' </summary>
    Private Sub txtMK_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtMK.KeyDown
        If e.KeyCode = Keys.Enter Then
            If chkDoiMK.Checked = True Then
                txtMkMoi.Focus()
                Exit Sub
            Else
                cmdDN_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.Left And txtMK.SelectionStart <= 0 Then
            txtTenDN.Select()
        End If
    End Sub

    ''' <summary>
    ''' Enter always submits from here, and Left at position 0 steps back to txtMK.
    ''' </summary>
    Private Sub txtMKMoi_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtMkMoi.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdDN_Click(sender, e)
        ElseIf e.KeyCode = Keys.Left And txtMkMoi.SelectionStart <= 0 Then
            txtMK.Select()
        End If
    End Sub

    ''' <summary>
    ''' Shared by both check boxes. Enter and Left follow the same chkDoiMK rule: go to txtMkMoi
    ''' when it is ticked, otherwise submit on Enter or return to txtMK on Left.
    ''' </summary>
    Private Sub chkDoiMK_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles chkDoiMK.KeyDown, chkMember.KeyDown
        If e.KeyCode = Keys.Enter Then
            If chkDoiMK.Checked = True Then
                txtMkMoi.Focus()
            Else
                cmdDN_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.Left Then
            If chkDoiMK.Checked = True Then
                txtMkMoi.Focus()
            Else
                txtMK.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' p1 and p2 swap visibility while txtMK toggles masking, so exactly one of them is shown at a
    ''' time.
    ''' </summary>
    Private Sub p1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles p1.Click
        txtMK.Properties.UseSystemPasswordChar = False
        p2.Visible = True
        p1.Visible = False
    End Sub

    Private Sub p2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles p2.Click
        txtMK.Properties.UseSystemPasswordChar = True
        p2.Visible = False
        p1.Visible = True
    End Sub

    ''' <summary>
    ''' p3 and p4 do the same for txtMkMoi.
    ''' </summary>
    Private Sub p3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles p3.Click
        txtMkMoi.Properties.UseSystemPasswordChar = False
        p4.Visible = True
        p3.Visible = False
    End Sub

    Private Sub p4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles p4.Click
        txtMkMoi.Properties.UseSystemPasswordChar = True
        p4.Visible = False
        p3.Visible = True
    End Sub

End Class
