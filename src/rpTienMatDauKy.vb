' Before the report prints, fills its header and footer labels from shared settings values: unit
' name, address, phone, a place-and-date line, the software version, the printing account and an
' optional logo. When a report font name is set, several labels get fonts built from that name and
' base size.
Imports DevExpress.XtraReports.UI

Public Class rpTienMatDauKy

    Private Sub xtrRpTienMatDauKy_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles MyBase.BeforePrint
        Dim ngay As String
        Dim thang As String
        Dim ngayIn As Date = Now
        ' Day and month are zero-padded to two digits, so 5 March gives "05" and "03".
        If ngayIn.Day < 10 Then
            ngay = "0" & ngayIn.Day
        Else
            ngay = CStr(ngayIn.Day)
        End If

        If ngayIn.Month < 10 Then
            thang = "0" & ngayIn.Month
        Else
            thang = CStr(ngayIn.Month)
        End If
        lblDonVi.Text = ts_tendonvi
        lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv


        lblNgayin.Text = ts_diadanh & ", ngày " & ngay & " tháng " & thang & " năm " & ngayIn.Year

        ' An empty font name leaves the designer's fonts unchanged.
        If ts_fontNamerp <> "" Then
            lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblGiaiDoan.Font = ts_myFontrp

            lblTienDauky.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblTiengui.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)

            lblNgayin.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblTienBangchu.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)


        End If
        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & _
                  String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn
        If ts_pathlogo <> "" Then
            If IO.File.Exists(ts_pathlogo) Then
                ' The bytes are read fully first, so the image does not keep the file open; a
                ' missing file leaves no logo.
                plogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub

    
End Class
