' Runs just before the report prints: it sets fonts on the title, labels and tables from the
' shared report font settings. It also fills in the version and printing-account labels, and loads
' a logo when a configured logo file exists.
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Public Class rpThongKeNhapCT
    Private Sub rpThongKeNhapCT_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles MyBase.BeforePrint
        ' The title uses a fixed size of 16 points, while other bold items use ts_fontsizerp.
        lblTuaDe.Font = New Drawing.Font(ts_fontNamerp, 16, FontStyle.Bold)
        lblGiaiDoan.Font = ts_myFontrp
        lblNhanVienLap.Font = ts_myFontrp
        lblNhanVienSel.Font = ts_myFontrp
        table1.Font = New Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        table2.Font = ts_myFontrp
        table3.Font = New Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        lblNgay.Font = New Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
        lblLapBang.Font = New Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        lblDonVi.Font = New Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        lblDiaChi.Font = ts_myFontrp
        lblDienThoai.Font = ts_myFontrp

        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn
        ' With an empty path or a missing file, plogo keeps whatever image it already has.
        If (ts_pathlogo <> "") Then
            If (System.IO.File.Exists(ts_pathlogo)) Then
                ' The logo is read from an in-memory copy of the file's bytes, so the image does
                ' not keep the file open.
                plogo.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub

End Class
