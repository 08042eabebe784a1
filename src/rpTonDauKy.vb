''' <summary>
''' Styles the report just before printing from shared settings: fonts from a configured name and
''' size, a version line and the printing account in labels, and a logo from a configured path.
''' </summary>
Public Class rpTonDauKy
    Private Sub rpTonDauKy_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles MyBase.BeforePrint
        ' With no font name set, every label and table keeps its designed font.
        If ts_fontNamerp <> "" Then
            ' The heading and title use the base size plus two, so a size of 10 prints them at 12
            ' bold.
            lblDonVi.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblTuaDe.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblGiaiDoan.Font = ts_myFontrp
            tableTuade.Font = ts_myFontrp
            tableDetail.Font = ts_myFontrp
            lblTongCong.Font = ts_myFontrp
            tableSum.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblTongCong.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            txtTongCong.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNgay.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblLapBang.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblBangChu.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
        End If
        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn

        If ts_pathlogo <> "" Then
            If IO.File.Exists(ts_pathlogo) Then
                ' Decoding from an in-memory copy of the bytes avoids keeping the logo file open;
                ' a missing file leaves the designed image.
                plogo.Image = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub

End Class
