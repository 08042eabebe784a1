' On every resize, sets the splitter to 670 pixels, or less when the form width beyond cmdUpdate's
' right edge, minus 30, is smaller.
Imports DevExpress.XtraBars

Partial Public Class frmHoaDonNhap
    Inherits System.Windows.Forms.Form

    Private Sub frmHoaDonNhap_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' For example, width 900 with cmdUpdate spanning 200 to 300 leaves 570, so the splitter
        ' goes to 570.
        If Not (Me.Width - cmdUpdate.Left - cmdUpdate.Width - 30 < 670) Then
            SplitContainerControl1.SplitterPosition = 670
        Else : SplitContainerControl1.SplitterPosition = Me.Width - cmdUpdate.Left - cmdUpdate.Width - 30
        End If
    End Sub

End Class
