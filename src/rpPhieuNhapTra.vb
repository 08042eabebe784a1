' Before the report prints, applies the configured report font to its labels and tables, fills the
' version and printing-account footer text, and loads the configured logo when its file exists.
Imports System.IO
Imports System.Drawing.Printing
Public Class rpPhieuNhapTra
#Region "Events"
    Private Sub rpPhieuNhapTra_BeforePrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles Me.BeforePrint

        ' Fonts change only when a font name is configured; headings use the configured size plus
        ' two points, and the table header uses plus one.
        If ts_fontNamerp <> "" Then
            lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp

            lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblNgaylap.Font = ts_myFontrp
            lblSoHD.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)

            lblDonViTra.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblDiaChiTra.Font = ts_myFontrp
            lblDienThoaiTra.Font = ts_myFontrp

            tableTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 1, FontStyle.Regular)

            tableDetail.Font = ts_myFontrp

            lblThanhTien.Font = ts_myFontrp

            txtCongTien.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblBangChu.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)

            lblNgay.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)

        End If

        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & My.Application.Info.Version.Major & "." & Format(My.Application.Info.Version.Minor, "0")
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn

        If ts_pathlogo <> "" Then
            If File.Exists(ts_pathlogo) Then
                ' File.ReadAllBytes closes the file before the image is built, so the logo file is
                ' not held open by the report.
                plogo.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub
#End Region
End Class
