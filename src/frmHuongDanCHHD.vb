''' <summary>
''' Closes this help window when Escape is pressed, and on load puts the focus in RichTextBox1 so
''' its text is active at once.
''' </summary>
Public Class frmHuongDanCHHD
    Private Sub frmHuongDanCHHD_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmHuongDanCHHD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        RichTextBox1.Select()
    End Sub
End Class
