' Before printing, restyles the report's labels and tables from the shared report font settings,
' fills in the program version and printing account, and loads the logo when its path is set and
' the file exists.
Partial Public Class rpDanhSachNhanVien

    Private Sub rpDanhSachNhanVien_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' An empty font name keeps the designer fonts; the unit and title labels get two points
        ' above the base size.
        If ts_fontNamerp <> "" Then
            lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblTuade.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            tblTuDe.Font = ts_myFontrp
            tblDetaile.Font = ts_myFontrp
            lblNgayin.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        End If
        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn
        If ts_pathlogo <> "" Then
            If IO.File.Exists(ts_pathlogo) = True Then
                ' The bytes are read before the image is built, so the image does not keep the
                ' logo file open.
                plogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub

End Class
