' Just before output, this DevExpress report's BeforePrint handler restyles its labels and tables,
' stamps the application version, and loads a logo. Font and logo settings and the software name
' come from shared values held outside this class.
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI

Public Class rpPhieuNhapA5

    Private Sub rpPhieuNhapA5_BeforePrint(sender As Object, e As PrintEventArgs) Handles Me.BeforePrint
        ' An empty font name keeps the designer fonts. Otherwise headings and the title use size
        ' plus 2 in bold (a size of 10 gives 12pt), the table header uses plus 1, and the rest use
        ' the base size.
        If ts_fontNamerp <> "" Then
            lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblSoHD.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblNgaylap.Font = ts_myFontrp
            lblDonViBan.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblDiaChiBan.Font = ts_myFontrp
            lblDT.Font = ts_myFontrp
            lblHTTT.Font = ts_myFontrp
            tableTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 1, FontStyle.Regular)
            tableDetail.Font = ts_myFontrp
            lblGhichu.Font = ts_myFontrp
            lblThanhTien.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblTienvat.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblTongtien.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            txtCongTien.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            txtTienvat.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            txtTongtien.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblBangChu.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblNgayin.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNguoinhan.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        End If

        ' The version is built from its four parts joined by dots, for example 1.2.0.5.
        Dim tver As String = (My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision)
        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & tver

        If ts_pathlogo <> "" Then
            If System.IO.File.Exists(ts_pathlogo) Then
                ' The bytes are read into memory first, so the logo file is not held open by the
                ' Image. A missing path leaves the designer image in place.
                plogo.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub
End Class
