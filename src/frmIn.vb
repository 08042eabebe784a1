Public Class frmIn

    ' Prints the pages the viewer shows.
    Private Sub cmdIn_Click(sender As Object, e As EventArgs) Handles cmdIn.Click
        DocumentViewer1.Print()
    End Sub

    Private Sub cmdDong_Click(sender As Object, e As EventArgs) Handles cmdDong.Click
        Me.Close()
    End Sub
End Class
