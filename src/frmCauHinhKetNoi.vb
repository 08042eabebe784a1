' Collects and tests the SQL Server connection details (server, database, account, password),
' prefilling them from My.Settings when the user chose to remember them. A successful test
' publishes the values to the shared variables servername, databasename, taikhoankn and matkhaukn,
' writes them to connect.txt, logs a before/after summary to tbl_nhatky and updates the saved
' settings. The dongformlogin flag links the connect button to FormClosing: when it is set, the
' form closes quietly; otherwise closing asks whether to end the whole program. The restore button
' hands the typed values to frmPhucHoi without testing them.
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports System.IO
Imports System.Security

Public Class frmCauHinhKetNoi

    ''' <summary>
    ''' Set by txtTCSDL_KeyDown when Space is pressed and consumed by txtTCSDL_KeyPress, which fires
    ''' after KeyDown for the same key, so the space character is dropped from the database name.
    ''' </summary>
    Dim number As Boolean

    Dim con As SqlConnection
    Dim con1 As SqlConnection
    Dim cmd As SqlCommand
    Dim rs As SqlDataReader

    ''' <summary>
    ''' Summary of the connection before a change, used as the "old" value in the log; the password
    ''' is never included in it.
    ''' </summary>
    Dim strcapnhatcu As String
    Dim strcapnhatmoi As String
    Private Sub frmCauHinhKetNoi_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' True only when cmdKetNoi_Click succeeded. The flag is reset so a later close asks again;
        ' answering Yes runs End, which stops the whole process, and No cancels the close.
        If dongformlogin = False Then
            If Windows.Forms.DialogResult.Yes = MessageBox.Show("Anh (chị) có muốn thoát chương trình không? (Y/N)", "Thông báo", MessageBoxButtons.YesNo, MessageBoxIcon.Question) Then
                End
            Else
                e.Cancel = True
            End If
        Else
            dongformlogin = False
        End If
    End Sub

    Private Sub frmCauHinhKetNoi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Goes through Close, so the FormClosing prompt still applies.
        If (e.KeyCode = Keys.Escape) Then Me.Close()
    End Sub


    Private Sub frmCauHinhKetNoi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        nhanflash = "Đang nạp ..."
        frmFlash.Show()
        ' DoEvents lets the splash paint before the rest of the load runs.
        Application.DoEvents()

        Dim Version As String = My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString() & "." & My.Application.Info.Version.Build.ToString() & "." & My.Application.Info.Version.Revision.ToString()
        lblVerSion.Text = "Version: " & Version
        lblSogan.Text = My.Application.Info.ProductName.ToString

        txtMaychu.Properties.Items.Clear()
        For Each tenmaychu As String In My.Settings.servername
            txtMaychu.Properties.Items.Add(tenmaychu)
        Next
        If My.Settings.rememberconnect = True Then
            chkMember.Checked = True
            ' The last entry is the most recent server, because a remembered connect removes any
            ' earlier copy and appends the name at the end. For example, {A, B} becomes {B, A}
            ' after connecting to A.
            txtMaychu.Text = My.Settings.servername(My.Settings.servername.Count - 1)
            txtTCSDL.Text = My.Settings.databasename
            txtTaiKhoan.Text = My.Settings.usenameconnect
            txtMatKhau.Text = My.Settings.pasconect
        Else
            chkMember.Checked = False
            txtMaychu.Text = ""
            txtTCSDL.Text = ""
            txtTaiKhoan.Text = ""
            txtMatKhau.Text = ""
        End If

        ' Baseline for the audit entry written after a successful connect.
        strcapnhatcu = "Máy chủ: " & txtMaychu.Text & "; Cơ sở dữ liệu: " & txtTCSDL.Text & "; Tài khoản: " & txtTaiKhoan.Text
        SetFont()
        frmFlash.Close()
        Application.DoEvents()

    End Sub
    Private Sub SetFont()
        ' The custom font is applied only when a font name is set; the focus colours and layout
        ' below always apply.
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            txtMaychu.Font = ts_myFont
            txtTCSDL.Font = ts_myFont
            txtTaiKhoan.Font = ts_myFont
            txtMatKhau.Font = ts_myFont
            cmdKetNoi.Font = ts_myFont
            cmdThoat.Font = ts_myFont
            lblTenCSDL.Font = ts_myFont
            lblTaiKhoan.Font = ts_myFont
            lblMK.Font = ts_myFont
        End If

        txtMaychu.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTCSDL.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTaiKhoan.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMatKhau.Properties.AppearanceFocused.BackColor = ts_colorText

        ' Places Exit 5 pixels right of Connect, e.g. Left 100 and Width 80 give 185.
        cmdThoat.Left = cmdKetNoi.Left + cmdKetNoi.Width + 5

        ' When tenphanmem is set, it replaces the product name in upper case.
        If tenphanmem <> vbNullString Then
            lblSogan.Text = StrConv(tenphanmem, vbUpperCase)
        End If
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        ' Keeping the flag False makes FormClosing show the exit prompt.
        dongformlogin = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds a zero-padded "MM/dd/yyyy HH:mm:ss" timestamp by hand. For example, day 5, month 3,
    ''' 9:07:03 gives "03/05/&lt;year&gt; 09:07:03".
    ''' </summary>
    Function ngaythaotac() As String
        Dim sgio, sphut, sngay As String
        Dim ndate As Date = Date.Now

        Dim ngay As String
        If ndate.Day < 10 Then
            ngay = "0" & ndate.Day
        Else
            ' Two-digit values need no padding; the Integer is converted implicitly.
            ngay = ndate.Day
        End If
        Dim thang As String
        If ndate.Month < 10 Then
            thang = "0" & ndate.Month
        Else
            thang = ndate.Month
        End If
        sngay = thang & "/" & ngay & "/" & ndate.Year
        If ndate.Hour < 10 Then
            sgio = sngay & " 0" & ndate.Hour
        Else
            sgio = sngay & " " & ndate.Hour
        End If
        If ndate.Minute < 10 Then
            sphut = sgio & ":0" & ndate.Minute
        Else
            sphut = sgio & ":" & ndate.Minute
        End If
        If ndate.Second < 10 Then
            sngay = sphut & ":0" & ndate.Second
        Else
            sngay = sphut & ":" & ndate.Second
        End If

        Return sngay
    End Function


    Private Sub cmdKetNoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKetNoi.Click
        ' Fields are checked in order, and only the first empty one is reported.
        If txtMaychu.Text = "" Then
            MessageBox.Show("Chưa nhập tên máy chủ", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf txtTCSDL.Text = "" Then
            MessageBox.Show("Chưa nhập tên dữ liệu", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf txtTaiKhoan.Text = "" Then
            MessageBox.Show("Chưa nhập tên tài khoản kết nối", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf txtMatKhau.Text = "" Then
            MessageBox.Show("Chưa nhập mật khẩu kết nối", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            nhanflash = "Kết nối dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()

            Dim ketnoi As New ClsDuLieu
            ' The shared connection variables and files change only when the test succeeds.
            If ketnoi.CheckConnect(txtMaychu.Text, txtTCSDL.Text, txtTaiKhoan.Text, txtMatKhau.Text) = True Then
                servername = txtMaychu.Text
                databasename = txtTCSDL.Text
                taikhoankn = txtTaiKhoan.Text
                matkhaukn = txtMatKhau.Text
                If (File.Exists(Application.StartupPath & "\connect.txt") = False) Then
                    File.Create(Application.StartupPath & "\connect.txt").Close()
                Else
                    File.WriteAllText(Application.StartupPath & "\connect.txt", "")
                End If
                ' Stores server, database, account and password in that order, separated by a
                ' carriage return only (vbCr), so any reader must split on CR.
                File.WriteAllText(Application.StartupPath & "\connect.txt", servername & vbCr & databasename & vbCr & taikhoankn & vbCr & matkhaukn)
                strcapnhatmoi = "Máy chủ: " & txtMaychu.Text & "; Cơ sở dữ liệu: " & txtTCSDL.Text & "; Tài khoản: " & txtTaiKhoan.Text
                ' Single quotes in the values are doubled and the text columns use N'' for
                ' Unicode. The VALUES list relies on tbl_nhatky's column order: time, user,
                ' action, old value, new value. ngaythaotac output contains no quotes.
                Dim strnhatky As String = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Cập nhật thông tin kết nối CLSDL thành công',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
                ketnoi.ExeCuteNonquery(strnhatky)
                frmFlash.Close()
                Application.DoEvents()
                MessageBox.Show("Cấu hình kết nối thành công", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Remembering moves this server to the end of the list and stores the credentials
                ' that Load will reuse.
                If chkMember.Checked = True Then
                    My.Settings.rememberconnect = True
                    For i = 0 To My.Settings.servername.Count - 1
                        ' The comparison ignores case. Exit For stops after the first match, so
                        ' the loop never continues over the collection it just changed.
                        If UCase(My.Settings.servername(i)) = UCase(txtMaychu.Text) Then
                            My.Settings.servername.Remove(My.Settings.servername(i))
                            My.Settings.Save()
                            Exit For
                        End If
                    Next
                    My.Settings.servername.Add(txtMaychu.Text)
                    My.Settings.databasename = txtTCSDL.Text
                    My.Settings.usenameconnect = txtTaiKhoan.Text
                    My.Settings.pasconect = txtMatKhau.Text
                    My.Settings.Save()
                Else
                    ' Without remembering, the list keeps only this server and the stored
                    ' credentials are cleared, so the next Load shows empty fields.
                    My.Settings.rememberconnect = False
                    My.Settings.servername.Clear()
                    My.Settings.servername.Add(txtMaychu.Text)
                    My.Settings.databasename = ""
                    My.Settings.usenameconnect = ""
                    My.Settings.pasconect = ""
                    My.Settings.Save()
                End If
                ' Refreshes the baseline so a later change logs against this connection.
                strcapnhatcu = "Máy chủ: " & txtMaychu.Text & "; Cơ sở dữ liệu: " & txtTCSDL.Text & "; Tài khoản: " & txtTaiKhoan.Text
                ' Must be set before Close so FormClosing skips the exit prompt and resets the
                ' flag.
                dongformlogin = True

                Me.Close()
            Else
                frmFlash.Close()
                Application.DoEvents()
                MessageBox.Show("Không thể kết nối với máy chủ cơ sở dữ liệu", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If

    End Sub

    Private Sub cobMaychu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaychu.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            txtTCSDL.Focus()
        End If
    End Sub

    Private Sub cobTCSDL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTCSDL.KeyDown
        ' Cleared on every key, so only a Space keystroke suppresses its own KeyPress.
        number = False
        If e.KeyCode = Keys.Enter Then
            txtTaiKhoan.Focus()
        ElseIf e.KeyCode = Keys.Left Then
            ' Left moves back only when the caret is already at the start of the text.
            If txtTCSDL.SelectionStart <= 0 Then
                txtMaychu.Focus()
            End If
        ElseIf e.KeyCode = Keys.Space Then
            number = True
        End If
    End Sub

    Private Sub txtTaiKhoan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTaiKhoan.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMatKhau.Focus()
        ElseIf e.KeyCode = Keys.Left And txtTaiKhoan.SelectionStart <= 0 Then
            txtTCSDL.Focus()
        End If
    End Sub

    Private Sub txtMatKhau_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMatKhau.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the password box runs the same validation and connect as the button.
            cmdKetNoi_Click(sender, e)
        ElseIf e.KeyCode = Keys.Left And txtMatKhau.SelectionStart <= 0 Then
            txtTaiKhoan.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Restore needs only server and database; the account and password may be empty.
    ''' </summary>
    Private Sub cmdPhucHoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPhucHoi.Click
        If txtMaychu.Text = "" Then
            MessageBox.Show("Chưa nhập tên máy chủ", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf txtTCSDL.Text = "" Then
            MessageBox.Show("Chưa nhập tên dữ liệu", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' The shared variables are overwritten without a connection test, before frmPhucHoi
            ' opens modally.
            servername = txtMaychu.Text
            databasename = txtTCSDL.Text
            taikhoankn = txtTaiKhoan.Text
            matkhaukn = txtMatKhau.Text
            frmPhucHoi.ShowDialog()
        End If
    End Sub

    Private Sub txtTCSDL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTCSDL.KeyPress
        If number Then
            ' Marking the key as handled stops the space from reaching the text box.
            e.Handled = True
            number = False
        End If
    End Sub
    ''' <summary>
    ''' Asks SqlDataSourceEnumerator for SQL Server sources visible on the network and adds each
    ''' ServerName to the server drop-down. The instance name column is not appended, and existing
    ''' items are kept, so names can repeat.
    ''' </summary>
    Private Sub GetServerList()
        Dim drsqlsource As System.Data.Sql.SqlDataSourceEnumerator
        Dim dt As DataTable
        Dim dr As DataRow
        drsqlsource = SqlDataSourceEnumerator.Instance
        dt = drsqlsource.GetDataSources()
        For Each dr In dt.Rows
            txtMaychu.Properties.Items.Add(dr("ServerName"))
        Next
    End Sub

End Class
