''' <summary>
''' Just before printing, the report applies the configured report font to its labels and tables,
''' fills in the software-version and printing-account labels, and loads a logo from a configured
''' path.
''' </summary>
Public Class rpDanhSachLoaiHang

    Private Sub rpDanhSachLoaiHang_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' With no font name set, every control keeps its designer font.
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
            If System.IO.File.Exists(ts_pathlogo) Then
                ' The image is built from bytes read into memory, so the logo file itself is not
                ' kept locked.
                plogo.Image = System.Drawing.Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub
End Class
