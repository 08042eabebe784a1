Imports DevExpress.XtraReports.UI
Imports System
Imports System.Drawing.Printing
Imports System.IO

Public Class rpPhieuNhapTraA5
    ''' <summary>
    ''' Runs each time the report is about to render: it restyles the fonts from the configured name
    ''' and size, fills the footer labels, and replaces the logo.
    ''' </summary>
    Private Sub rpPhieuNhapTraA5_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' With no font name configured, every control keeps its designer font.
        If ModuleBien.ts_fontNamerp <> "" Then
            ' Headings use the base size plus two, in bold; with a base size of 10 this gives 12pt
            ' bold.
            lblDonVi.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp + 2, FontStyle.Bold)
            ' The same shared Font instance is set on several labels and the detail table.
            lblDiaChi.Font = ModuleBien.ts_myFontrp
            lblDienThoai.Font = ModuleBien.ts_myFontrp

            lblTuaDe.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp + 2, FontStyle.Bold)
            lblNgaylap.Font = ModuleBien.ts_myFontrp
            lblSoHD.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Bold)

            lblDonViTra.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Bold)
            lblDiaChiTra.Font = ModuleBien.ts_myFontrp
            lblDienthoaiTra.Font = ModuleBien.ts_myFontrp

            ' The column-header table sits one point above the body size, in regular style, so it
            ' stands out from the detail rows.
            tableTuaDe.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp + 1, FontStyle.Regular)
            tableDetail.Font = ModuleBien.ts_myFontrp

            lblThanhTien.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Bold)
            txtCongTien.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Bold)

            ' Both the amount-in-words line and the date line use italic.
            lblBangChu.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Italic)
            lblNgay.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Italic)
            lblLapBang.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Bold)
        End If

        Me.lblVersion.Text = "Phần mềm " & ModuleBien.tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        Me.lblTaikhoan.Text = "Tài khoản in: " & ModuleBien.tennvdn
        ' logo
        If ModuleBien.ts_pathlogo <> "" Then
            ' If the configured logo file is missing, the logo embedded by the designer stays in
            ' place instead of failing.
            If File.Exists(ModuleBien.ts_pathlogo) Then
                ' Reading all the bytes first closes the file before decoding. The MemoryStream
                ' stays undisposed, because GDI+ needs it for as long as the Image lives.
                Me.plogo.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(ModuleBien.ts_pathlogo)))
            End If
        End If
    End Sub
End Class
