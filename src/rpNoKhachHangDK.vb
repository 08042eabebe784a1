' Before printing, applies the shared report font to labels and tables, fills the version and
' printing-account labels, and loads an optional logo from a file.
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting

Public Class rpNoKhachHangDK

    Private Sub rpNoKhachHangDK_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' An empty font name keeps the designer fonts; titles use size plus 2, so size 10 gives
        ' 12-point bold.
        If ts_fontNamerp <> "" Then

            lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblGiaiDoan.Font = ts_myFontrp
            tableTuade.Font = ts_myFontrp
            tableDetail.Font = ts_myFontrp
            tableSum.Font = ts_myFontrp
            lblTongCong.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            txtTongCong.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNgay.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblBangChu.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)


        End If

        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn

        If ts_pathlogo <> "" Then
            If System.IO.File.Exists(ts_pathlogo) = True Then
                ' Copying the bytes into a MemoryStream leaves the logo file unlocked; a missing
                ' file leaves plogo unchanged.
                plogo.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If

    End Sub
End Class
