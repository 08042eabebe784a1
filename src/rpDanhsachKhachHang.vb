' Before printing, restyles the report's labels and tables from the configured font settings,
' fills the version and printing-account labels, and loads the logo from a configured file path.
Imports DevExpress.XtraReports.UI

Public Class rpDanhsachKhachHang

    Private Sub rpDanhsachKhachHang_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' An empty font name keeps the designer fonts; the unit name and title use the base size
        ' plus two, so size 10 gives 12.
        If ts_fontNamerp <> "" Then
            Me.lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            Me.lblDiaChi.Font = ts_myFontrp
            Me.lblDienThoai.Font = ts_myFontrp
            Me.lblTuade.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            Me.tblTuDe.Font = ts_myFontrp
            Me.tblDetaile.Font = ts_myFontrp
            Me.lblNgayin.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            Me.lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        End If
        Me.lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        Me.lblTaikhoan.Text = "Tài khoản in: " & tennvdn

        If ts_pathlogo <> "" Then
            If System.IO.File.Exists(ModuleBien.ts_pathlogo) Then
                ' Reading all the bytes first means the logo file is closed once the image is
                ' loaded.
                Me.plogo.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ModuleBien.ts_pathlogo)))
            End If
        End If

    End Sub
End Class
