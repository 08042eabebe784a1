' frmFlash: màn hình chờ của chương trình (không có trong mã nguồn gốc, viết lại theo nơi gọi).
''' <summary>
''' Nơi gọi gán nhanflash rồi gọi frmFlash.Show() (thể hiện mặc định), xong việc thì
''' frmFlash.Close(). Show khi màn hình đang hiện thì chỉ cập nhật lại dòng chữ.
''' </summary>
Public Class frmFlash

    Private Sub frmFlash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblThongBao.Text = nhanflash
    End Sub

    Public Shadows Sub Show()
        lblThongBao.Text = nhanflash
        If Not Me.Visible Then
            MyBase.Show()
        End If
        Me.BringToFront()
        Me.Refresh()
    End Sub

End Class
