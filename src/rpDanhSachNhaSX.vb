' Before printing, restyles the report text from the shared report font settings, fills the
' version and printing-account lines, and loads the logo when its file exists.
Imports DevExpress.XtraReports.UI

Public Class rpDanhSachNhaSX

    Private Sub rpDanhSachNhaSX_BeforePrint(sender As System.Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        If ts_fontNamerp <> "" Then
            ' The company name and title use the configured size plus two points in bold, while
            ' most other parts reuse the shared font.
            Me.lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            Me.lblDiaChi.Font = ts_myFontrp
            Me.lblDienThoai.Font = ts_myFontrp
            Me.lblTuade.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            Me.tblTuDe.Font = ts_myFontrp
            Me.tblDetaile.Font = ts_myFontrp
            Me.lblNgayin.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            Me.lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        End If
        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & _
            String.Format("{0}.{1:0}", _
                My.Application.Info.Version.Major, _
                My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn
        If ts_pathlogo <> "" Then
            If System.IO.File.Exists(ts_pathlogo) Then
                ' The image is built from an in-memory copy of the bytes, so the logo file is not
                ' kept open.
                plogo.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub
End Class
