' Before printing, restyles the report's labels and tables from the shared report font settings,
' fills in the version and printing-account labels, and loads the logo image when its file exists.
Imports DevExpress.XtraReports.UI

Public Class rpDoanhThu
    Private Sub rpDoanhThu_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' An empty font name keeps the designer fonts; the headings use the base size plus two, so
        ' a size of 10 gives 12 bold.
        If ts_fontNamerp <> "" Then
            lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblGiaiDoan.Font = ts_myFontrp
            tableTuade.Font = ts_myFontrp
            tableDetail.Font = ts_myFontrp
            tableSum.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNgay.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        End If
        ' Only the major and minor parts are shown, such as 3.5.
        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn
        If ts_pathlogo <> "" Then
            If System.IO.File.Exists(ts_pathlogo) = True Then
                ' The whole file is read into memory first, so the logo file is not held open
                ' after loading.
                plogo.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub

End Class
