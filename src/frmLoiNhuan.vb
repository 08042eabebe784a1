' frmLoiNhuan: hộp thoại lợi nhuận mở từ frmDoanhThu (không có trong mã nguồn gốc, viết lại theo nơi gọi).
''' <summary>
''' frmDoanhThu mở hộp thoại này bằng frmLoiNhuan.ShowDialog() khi lưới doanh thu có dòng. Hộp
''' thoại cộng các cột Doanh thu, Tiền vốn và Lãi/lổ của lưới đó cho giai đoạn đang chọn.
''' </summary>
Public Class frmLoiNhuan

    ' Thể hiện mặc định được dùng lại sau khi đóng, nên số liệu được tính mỗi lần hiện lên.
    Private Sub frmLoiNhuan_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            TinhLoiNhuan()
        End If
    End Sub

    ''' <summary>
    ''' Form doanh thu đang làm việc: form con đang hoạt động của cửa sổ chính nếu đó là
    ''' frmDoanhThu, nếu không thì form doanh thu mở sau cùng.
    ''' </summary>
    Private Function LayFormDoanhThu() As frmDoanhThu
        Dim f As Form = Form.ActiveForm
        If f IsNot Nothing AndAlso f.IsMdiContainer Then
            f = f.ActiveMdiChild
        End If
        If TypeOf f Is frmDoanhThu Then
            Return DirectCast(f, frmDoanhThu)
        End If
        Dim kq As frmDoanhThu = Nothing
        For Each frm As Form In Application.OpenForms
            If TypeOf frm Is frmDoanhThu Then
                kq = DirectCast(frm, frmDoanhThu)
            End If
        Next
        Return kq
    End Function

    Private Function SoTien(ByVal giatri As Object) As Double
        If giatri Is Nothing OrElse IsDBNull(giatri) Then
            Return 0
        End If
        Return Val(Convert.ToString(giatri, System.Globalization.CultureInfo.InvariantCulture))
    End Function

    Private Sub TinhLoiNhuan()
        Dim doanhthu As Double = 0
        Dim tienvon As Double = 0
        Dim loinhuan As Double = 0
        Dim frm As frmDoanhThu = LayFormDoanhThu()
        lblGiaiDoan.Text = ""
        If frm IsNot Nothing Then
            Dim i As Integer
            For i = 0 To frm.GridView1.RowCount - 1
                doanhthu = doanhthu + SoTien(frm.GridView1.GetRowCellValue(i, "Doanh thu"))
                tienvon = tienvon + SoTien(frm.GridView1.GetRowCellValue(i, "Tiền vốn"))
                loinhuan = loinhuan + SoTien(frm.GridView1.GetRowCellValue(i, "Lãi/lổ"))
            Next
            Dim loaibc As String = frm.cobLoai.Text
            If loaibc = "Giai đoạn" Then
                lblGiaiDoan.Text = "Từ ngày " & frm.dTungay.Text & " đến ngày " & frm.dDenngay.Text
            ElseIf loaibc = "Quý" Then
                lblGiaiDoan.Text = "Quý " & frm.cobQuy.Text & " năm " & frm.dNam.Text
            ElseIf loaibc = "Năm" Then
                lblGiaiDoan.Text = "Năm " & frm.dNam.Text
            End If
            If frm.rdoMuaVaoBanRa.Checked Then
                lblTuaDe.Text = "LỢI NHUẬN BÁN HÀNG"
            Else
                lblTuaDe.Text = "LỢI NHUẬN XUẤT HÓA ĐƠN"
            End If
        End If
        txtDoanhThu.Text = Format(doanhthu, "#,##0")
        txtTienVon.Text = Format(tienvon, "#,##0")
        txtLoiNhuan.Text = Format(loinhuan, "#,##0")
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub

End Class
