' Backs up a SQL Server database to a .bak file the user picks. Load fills the server and database
' boxes from servername and databasename, and the path button's save dialog sets both txtPath and
' strfilename. The backup button checks all three boxes, then passes a BACKUP DATABASE statement
' to query. query opens its own connection, runs the statement and writes a log row, showing
' frmFlash while it works.
Imports System.Data.SqlClient
Public Class frmSaoLuu
    ''' <summary>
    ''' Holds the full path chosen in the save dialog; the backup statement reads this field, not
    ''' txtPath.Text.
    ''' </summary>
    Private strfilename As String
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            lblServer.Appearance.Font = ts_myFont
            lblDatabase.Appearance.Font = ts_myFont
            lblĐuonDan.Font = ts_myFont
            txtMaychu.Font = ts_myFont
            txtDatabase.Font = ts_myFont
            txtPath.Font = ts_myFont
            cmdSaoLuu.Font = ts_myFont
            cmdThoat.Font = ts_myFont
        End If
        txtMaychu.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDatabase.Properties.AppearanceFocused.BackColor = ts_colorText
        txtPath.Properties.AppearanceFocused.BackColor = ts_colorText
        ' Moves Thoat so its left edge meets the right edge of SaoLuu, whatever width the font
        ' gives it.
        cmdThoat.Left = cmdSaoLuu.Left + cmdSaoLuu.Width
    End Sub
    Private Sub frmSaoLuu_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub frmSaoLuu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        nhanflash = "Đang nạp ..."
        frmFlash.Show()
        Application.DoEvents()
        SetFont()
        txtMaychu.Text = servername
        txtDatabase.Text = databasename
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    Private Sub txtPath_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPath.ButtonClick
        'LIEN HE VOI HOP THOA FILE DOI HUONG THU MUC SU DUNG
        SaveFileDialog1.Filter = "File|*.bak"
        ' The default name is the current hour-minute-second-day-month-year, so two saves made in
        ' the same second get the same name.
        SaveFileDialog1.FileName = Trim(Format(Date.Now, "HH-mm-ss-dd-MM-yyyy")) + ".bak"
        If (SaveFileDialog1.ShowDialog() = DialogResult.OK) Then
            txtPath.Text = SaveFileDialog1.FileName
            strfilename = SaveFileDialog1.FileName
        End If

    End Sub
    Private Sub cmdSaoLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaoLuu.Click
        If txtMaychu.Text = "" Then
            MsgBox("Chưa chọn tên máy chủ kết nối")
            Exit Sub
        End If
        If txtDatabase.Text = "" Then
            MsgBox("Chưa chọn cơ sở dữ liệu (Database) cần sao lưu")
            Exit Sub
        End If
        If txtPath.Text = "" Then
            MsgBox("Chưa chọn đường dẫn sao lưu")
            Exit Sub
        End If

        ' Doubling ] inside the brackets and ' inside the quoted path stops a name like a]b, or a
        ' path with an apostrophe, from closing the identifier or string early.
        query("backup database [" + txtDatabase.Text.Replace("]", "]]") + "] to disk='" + strfilename.Replace("'", "''") + "'")
    End Sub
    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub
    Private Sub query(ByVal que As String)
        nhanflash = "Đang sao lưu..."
        frmFlash.Show()
        ' DoEvents lets the splash form paint before the blocking backup call.
        Application.DoEvents()
        Dim cmd As SqlCommand
        Dim cnn As New SqlConnection("Server=" + txtMaychu.Text + ";Database='';User Id=" + taikhoankn + ";Password=" + matkhaukn)
        Try
            cnn.Open()
            cmd = New SqlCommand(que, cnn)
            cmd.ExecuteNonQuery()
            Dim clsKetnoi As New ClsDuLieu
            ' This row is written only after ExecuteNonQuery returns, so a failed backup leaves no
            ' log entry; a Nothing taikhoan is logged as an empty user.
            clsKetnoi.ExeCuteNonquery("insert into tbl_nhatky values('" + DateAndTime.Now.ToString("MM/dd/yyyy HH:mm:ss") + "','" + If(taikhoan, "").Replace("'", "''") + "',N'Sao lưu dữ liệu',N'',N'')")
            frmFlash.Close()
            Application.DoEvents()
            MsgBox("Sao lưu thành công")
        Catch ex As Exception
            frmFlash.Close()
            Application.DoEvents()
            MsgBox("Lỗi trong quá trình sao lưu dữ liệu: " & ex.Message)
        Finally
            ' Runs on both the success and the failure path, so the connection is always disposed.
            cnn.Dispose()
        End Try

    End Sub
End Class
