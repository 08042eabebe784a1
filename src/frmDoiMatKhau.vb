' Lets the signed-in user change their password. Loading applies the shared ts_ font and focus
' colour, then places the caret in the old-password box. Accept checks the three boxes, confirms
' the old password against tbl_nhanvien, stores the new one, and logs the change to tbl_nhatky
' with a timestamp from ngaythaotac. Key handlers move focus between the boxes, and the p1–p4
' pairs switch password masking on and off.
Imports System.Data.SqlClient

Public Class frmDoiMatKhau
    ''' <summary>
    ''' Hold the before and after text written to the log. Both mask the password as asterisks, so
    ''' the log records that a change happened without storing either value.
    ''' </summary>
    Dim strcapnhatcu As String
    Dim strcapnhatmoi As String
    ''' <summary>
    ''' The font is replaced only when ts_fontName is non-empty, but the focus colour and button
    ''' placement are applied every time.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            lblMatKhauCu.Font = ts_myFont
            lblMatKhauMoi.Font = ts_myFont
            lblXacNhanMatKhau.Font = ts_myFont
            txtMatKhauCu.Font = ts_myFont
            txtMatKhauMoi.Font = ts_myFont
            txtXacNhanMatKhau.Font = ts_myFont
            cmdChapNhan.Font = ts_myFont
            cmdThoat.Font = ts_myFont
        End If
        txtMatKhauCu.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMatKhauMoi.Properties.AppearanceFocused.BackColor = ts_colorText
        txtXacNhanMatKhau.Properties.AppearanceFocused.BackColor = ts_colorText
        ' Puts the exit button 5 pixels to the right of the accept button's right edge.
        cmdThoat.Left = cmdChapNhan.Left + cmdChapNhan.Width + 5
    End Sub
    Private Sub frmDoiMatKhau_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call SetFont()
        ' Runs after SetFont, so the caret starts in the old-password box.
        txtMatKhauCu.Select()
    End Sub
    ''' <summary>
    ''' Builds "month/day/year hour:minute:second" from the current time. Every part except the year
    ''' is padded to two digits. Hour comes from Date.Hour, so it is 0–23. For example, day 5, month
    ''' 3, 9:07:03 gives "03/05/&lt;year&gt; 09:07:03".
    ''' </summary>
    Function ngaythaotac() As String
        Dim strngaygio As String
        Dim strngay As String
        Dim strthang As String
        Dim dtbaygio As Date = Date.Now
        If dtbaygio.Day < 10 Then
            strngay = "0" & dtbaygio.Day
        Else
            strngay = dtbaygio.Day

        End If
        If dtbaygio.Month < 10 Then
            strthang = "0" & dtbaygio.Month
        Else
            strthang = dtbaygio.Month
        End If
        strngaygio = strthang & "/" & strngay & "/" & dtbaygio.Year

        If dtbaygio.Hour < 10 Then
            strngaygio = strngaygio & " 0" & dtbaygio.Hour
        Else
            strngaygio = strngaygio & " " & dtbaygio.Hour
        End If
        If dtbaygio.Minute < 10 Then
            strngaygio = strngaygio & ":0" & dtbaygio.Minute
        Else
            strngaygio = strngaygio & ":" & dtbaygio.Minute
        End If
        If dtbaygio.Second < 10 Then
            strngaygio = strngaygio & ":0" & dtbaygio.Second
        Else

            strngaygio = strngaygio & ":" & dtbaygio.Second
        End If
        ngaythaotac = strngaygio
    End Function
    Private Sub cmdChapNhan_Click(sender As System.Object, e As System.EventArgs) Handles cmdChapNhan.Click
        ' The checks run in order, and each failure focuses the box concerned and returns before
        ' any database work. A confirmation mismatch sends focus back to the new-password box.
        If txtMatKhauCu.Text = "" Then
            MsgBox("Chưa nhập mật khẩu củ")
            txtMatKhauCu.Focus()
            Exit Sub
        End If
        If txtMatKhauMoi.Text = "" Then
            MsgBox("Chưa nhập mật khẩu mới")
            txtMatKhauMoi.Focus()
            Exit Sub
        End If
        If txtMatKhauMoi.Text <> txtXacNhanMatKhau.Text Then
            MsgBox("Mật khẩu mới và mật khẩu xác nhận không giống nhau")
            txtMatKhauMoi.Focus()
            Exit Sub
        End If
        Dim p As New ClsDuLieu
        Dim st As String
        Dim st1 As SqlDataReader
        ' The old password is checked by matching its p.Encrypt form against the stored value.
        ' Single quotes are doubled so each value stays inside its N'...' literal.
        st = "select taikhoan, matkhau from tbl_nhanvien where taikhoan=N'" & Replace(taikhoan, "'", "''") & "' and matkhau =N'" & Replace(p.Encrypt(txtMatKhauCu.Text), "'", "''") & "'"
        st1 = p.ExeCuteReader(st)
        If st1.Read Then
            ' The reader is closed in both branches before any further command runs through p.
            st1.Close()
            ' The stored password is replaced with the encrypted new one. The row is chosen by
            ' manvdn, while the lookup above matched on taikhoan.
            st = "update tbl_nhanvien set matkhau=N'" & Replace(p.Encrypt(txtMatKhauMoi.Text), "'", "''") & "' where manv=N'" & Replace(manvdn, "'", "''") & "'"
            p.ExeCuteNonquery(st)

            strcapnhatmoi = "Tài khoản: " & taikhoan & "; Mật khẩu mới: ******"
            strcapnhatcu = "Tài khoản: " & taikhoan & "; Mật khẩu củ: ******"
            ' Values are positional, so they must follow tbl_nhatky's column order: timestamp,
            ' account, action text, old-state text, new-state text.
            st = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Đổi mật khẩu tài khoản',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            p.ExeCuteNonquery(st)
            MsgBox("Đổi mật khẩu thành công")
            Me.Close()

        Else
            st1.Close()
            ' A wrong old password leaves the form open with the caret back in the old-password
            ' box.
            MsgBox("Mật khẩu củ của tài khoản: " & taikhoan & " không đúng")
            txtMatKhauCu.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub txtMatKhauCu_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtMatKhauCu.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is turned into Tab, moving focus to the next control in tab order.
            SendKeys.Send(vbTab)
        End If
    End Sub

    Private Sub txtMatKhauMoi_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtMatKhauMoi.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(vbTab)
        ElseIf e.KeyCode = Keys.Left And txtMatKhauMoi.SelectionStart <= 0 Then
            txtMatKhauCu.Focus()
        End If
    End Sub

    Private Sub txtXacNhanMatKhau_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtXacNhanMatKhau.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the confirmation box submits directly, running the same checks as the
            ' accept button.
            cmdChapNhan_Click(sender, e)
        ElseIf e.KeyCode = Keys.Left And txtXacNhanMatKhau.SelectionStart <= 0 Then
            txtMatKhauMoi.Focus()
        End If
    End Sub

    Private Sub cmdThoat_Click(sender As System.Object, e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub

    Private Sub p1_Click(sender As System.Object, e As System.EventArgs) Handles p1.Click
        ' p1 and p2 swap visibility, so only one is shown at a time. The visible one offers the
        ' opposite masking state for the old-password box.
        txtMatKhauCu.Properties.UseSystemPasswordChar = False
        p2.Visible = True
        p1.Visible = False
    End Sub

    Private Sub p2_Click(sender As System.Object, e As System.EventArgs) Handles p2.Click
        txtMatKhauCu.Properties.UseSystemPasswordChar = True
        p2.Visible = False
        p1.Visible = True
    End Sub

    Private Sub p3_Click(sender As System.Object, e As System.EventArgs) Handles p3.Click
        ' p3 and p4 unmask and mask the new and confirmation boxes together, so both always show
        ' the same state.
        txtMatKhauMoi.Properties.UseSystemPasswordChar = False
        txtXacNhanMatKhau.Properties.UseSystemPasswordChar = False
        p4.Visible = True
        p3.Visible = False
    End Sub

    Private Sub p4_Click(sender As System.Object, e As System.EventArgs) Handles p4.Click
        txtMatKhauMoi.Properties.UseSystemPasswordChar = True
        txtXacNhanMatKhau.Properties.UseSystemPasswordChar = True
        p4.Visible = False
        p3.Visible = True
    End Sub
End Class
