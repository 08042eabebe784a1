' Restores a SQL Server database from a .bak backup file picked by the user, then records the
' restore in the application's log table. Load fills the server and database boxes from shared
' global settings, and the file button stores the chosen path in strfilename. The Restore button
' checks the three inputs and then calls query. query connects to the server, switches the target
' database to single-user, runs RESTORE … WITH REPLACE, returns it to multi-user and writes a log
' row through a second connection. If a step fails, it tries to put the database back into
' multi-user mode.
Imports System.Data.SqlClient

Public Class frmPhucHoi
    Dim strfilename As String
    Private Sub SetFont()
        ' The shared font is applied only when a global font name is set, but the focus colours
        ' and the Exit button position are applied every time.
        If (ts_fontName <> "") Then
            Me.Font = ts_myFont
            Me.lblServer.Appearance.Font = ts_myFont
            Me.lblDatabase.Appearance.Font = ts_myFont
            Me.lblĐuonDan.Font = ts_myFont
            Me.txtMaychu.Font = ts_myFont
            Me.txtDatabase.Font = ts_myFont
            Me.txtPath.Font = ts_myFont
            Me.cmdPhuchoi.Font = ts_myFont
            Me.cmdThoat.Font = ts_myFont
        End If
        'màu quét chọn nền:
        Me.txtMaychu.Properties.AppearanceFocused.BackColor = ts_colorText
        Me.txtDatabase.Properties.AppearanceFocused.BackColor = ts_colorText
        Me.txtPath.Properties.AppearanceFocused.BackColor = ts_colorText
        Me.cmdThoat.Left = Me.cmdPhuchoi.Left + Me.cmdPhuchoi.Width
    End Sub
    'Subroutine xử lý thoát form khi nhấn phím Esc
    Private Sub frmPhucHoi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub frmPhucHoi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The splash label text is set before the splash form is shown, and DoEvents lets it paint
        ' before the rest of Load runs.
        nhanflash = "Đang nạp..."
        frmFlash.Show()
        Application.DoEvents()
        SetFont()
        ' These boxes are prefilled from the shared connection globals and stay editable.
        Me.txtMaychu.Text = servername
        Me.txtDatabase.Text = databasename

        frmFlash.Close()
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    Private Sub txtPath_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPath.ButtonClick
        ' The dialog is limited to .bak files, and the database name is offered as the default
        ' file name.
        Me.OpenFileDialog1.Filter = "File|*.bak"
        OpenFileDialog1.FileName = Me.txtDatabase.Text
        If Me.OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtPath.Text = Me.OpenFileDialog1.FileName
            strfilename = Me.OpenFileDialog1.FileName
        End If
    End Sub
    Private Sub cmdPhuchoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPhuchoi.Click
        ' The inputs are checked in order, so only the first empty field is reported.
        If Me.txtMaychu.Text = "" Then
            MsgBox("Chưa chọn tên máy chủ kết nối")
        ElseIf Me.txtDatabase.Text = "" Then
            MsgBox("Chưa chọn cơ sở dữ liệu (Database) cần phục hồi")
        ElseIf Me.txtPath.Text = "" Then
            MsgBox("Chưa chọn đường dẫn phục hồi")
        Else
            ' Identifiers cannot be SQL parameters, so the name is bracket-quoted by TenDatabase,
            ' while the file path travels as @file.
            query("restore database " & TenDatabase() & " from disk=@file with replace")
        End If
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds an MM/dd/yyyy HH:mm:ss string by adding a leading zero to any part below 10. For
    ''' example, day 3, month 5 at 9:05:07 gives "05/03/&lt;year&gt; 09:05:07". query uses it as the
    ''' log time.
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim hientai As Date = Now
        Dim ngay As String
        Dim thang As String
        Dim gio As String

        If hientai.Day < 10 Then
            ngay = "0" & hientai.Day
        Else
            ngay = hientai.Day
        End If
        If hientai.Month < 10 Then
            thang = "0" & hientai.Month
        Else
            thang = hientai.Month
        End If
        gio = thang & "/" & ngay & "/" & hientai.Year
        If hientai.Hour < 10 Then
            gio = gio & " 0" & hientai.Hour
        Else
            gio = gio & " " & hientai.Hour
        End If
        If hientai.Minute < 10 Then
            gio = gio & ":0" & hientai.Minute
        Else
            gio = gio & ":" & hientai.Minute
        End If
        If hientai.Second < 10 Then
            gio = gio & ":0" & hientai.Second
        Else
            gio = gio & ":" & hientai.Second
        End If
        Return gio
    End Function

    Private Function TenDatabase() As String
        ' Doubling every ] keeps the name a single quoted identifier: ab]c becomes [ab]]c].
        Return "[" & Me.txtDatabase.Text.Replace("]", "]]") & "]"
    End Function

    Private Sub query(ByVal que As String)
        ' The splash screen is painted through DoEvents before the blocking SQL work starts.
        nhanflash = "Đang phục hồi..."
        frmFlash.Show()
        Application.DoEvents()

        Dim cmd As SqlCommand
        Dim cnn As SqlConnection = Nothing
        Dim cnn2 As SqlConnection = Nothing
        Try
            ' This connection opens against the server rather than the target database, because a
            ' session inside the database would block its own restore.
            Dim strString As String = "Server=" & Me.txtMaychu.Text & ";Database='';User Id=" & taikhoankn & ";Password=" & matkhaukn & ""
            cnn = New SqlConnection(strString)
            cnn.Open()

            ' SINGLE_USER WITH ROLLBACK IMMEDIATE rolls back and disconnects every other session
            ' so the RESTORE is not blocked. The existence check by name lets a restore into a
            ' missing database skip this step.
            cmd = New SqlCommand("IF EXISTS (SELECT name FROM sys.databases WHERE name = @tencsdl) BEGIN ALTER DATABASE " & TenDatabase() & " SET SINGLE_USER WITH ROLLBACK IMMEDIATE END", cnn)
            cmd.Parameters.AddWithValue("@tencsdl", Me.txtDatabase.Text)
            cmd.ExecuteNonQuery()
            ' WITH REPLACE lets the backup overwrite an existing database of that name.
            cmd = New SqlCommand(que, cnn)
            cmd.Parameters.AddWithValue("@file", If(strfilename, ""))
            cmd.ExecuteNonQuery()
            cmd = New SqlCommand("ALTER DATABASE " & TenDatabase() & " SET MULTI_USER", cnn)
            cmd.ExecuteNonQuery()

            'tạo nhật ký.............
            strString = "Server=" & servername & ";Database=" & databasename & ";User Id=" & taikhoankn & ";Password=" & matkhaukn & ""
            cnn2 = New SqlConnection(strString)

            cnn2.Open()
            ' Values are positional: time, user, action text, an empty field and a note holding
            ' the file path.
            cmd = New SqlCommand("insert into tbl_nhatky values(@ngay,@taikhoan,N'Phục hồi dữ liệu',N'',@ghichu)", cnn2)
            cmd.Parameters.AddWithValue("@ngay", ngaythaotac())
            cmd.Parameters.AddWithValue("@taikhoan", If(taikhoan, ""))
            cmd.Parameters.AddWithValue("@ghichu", "File dữ liệu: " & Me.txtPath.Text)
            cmd.ExecuteNonQuery()
            frmFlash.Close()
            Application.DoEvents()
            MsgBox("Phục hồi thành công")
        Catch ex As Exception
            frmFlash.Close()
            Application.DoEvents()
            MsgBox("Đã xãy ra lỗi dữ liệu trong quá trình phục hồi: " & ex.Message)
            ' The multi-user reset is attempted only if the server connection is still open. The
            ' existence check skips it when the database does not exist.
            If cnn IsNot Nothing AndAlso cnn.State = ConnectionState.Open Then
                cmd = New SqlCommand("IF EXISTS (SELECT name FROM sys.databases WHERE name = @tencsdl) ALTER DATABASE " & TenDatabase() & " SET MULTI_USER;", cnn)
                cmd.Parameters.AddWithValue("@tencsdl", Me.txtDatabase.Text)
                cmd.ExecuteNonQuery()
            End If
        Finally
            ' Both connections are disposed whether the restore succeeded or failed.
            If cnn2 IsNot Nothing Then cnn2.Dispose()
            If cnn IsNot Nothing Then cnn.Dispose()
        End Try

    End Sub
End Class
