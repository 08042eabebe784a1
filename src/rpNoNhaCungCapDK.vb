' Just before printing, the report takes its fonts from shared font settings when a font name is
' set, fills in the version and printing-account labels, and loads a logo from a file path if that
' file exists.
Imports DevExpress.XtraReports.UI
Imports System.Drawing.Printing

Public Class rpNoNhaCungCapDK
    Private Sub rpNoNhaCungCapDK_BeforePrint(sender As System.Object, e As PrintEventArgs) Handles Me.BeforePrint
        ' An empty font name leaves every control with its design-time font.
        If ts_fontNamerp <> "" Then
            ' Headings use the shared size plus 2 in bold, so a size of 10 gives 12-point bold.
            lblDonVi.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp + 2, System.Drawing.FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblTuaDe.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp + 2, System.Drawing.FontStyle.Bold)
            lblGiaiDoan.Font = ts_myFontrp
            tableTuade.Font = ts_myFontrp
            tableDetail.Font = ts_myFontrp
            tableSum.Font = ts_myFontrp
            lblTongCong.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            txtTongCong.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            lblNgay.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Italic)
            lblBangChu.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Italic)
            lblLapBang.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
        End If
        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, _
                My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn
        If ts_pathlogo <> "" Then
            ' The image is built from an in-memory copy of the file's bytes, so the logo file is
            ' not held open. A missing file leaves plogo's image unchanged.
            If IO.File.Exists(ts_pathlogo) Then plogo.Image = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(ts_pathlogo)))
        End If
    End Sub
End Class
