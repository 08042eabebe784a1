' Before the report prints, this handler applies the configured report font to its labels and
' tables, fills in the software version and the printing account, and loads the logo from the
' configured path when that file exists.
Imports System.Drawing.Printing
Imports System.IO

Public Class rpDanhSachPhieuDuyet

    Private Sub xtrDanhSachPhieuDuyet_BeforePrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles MyBase.BeforePrint

        ' Fonts are replaced only when a font name is configured; otherwise the designer fonts
        ' stay. Headers and titles get size plus 2 in bold, so size 10 gives 12.
        If ModuleBien.ts_fontNamerp <> "" Then
            lblDonVi.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ModuleBien.ts_myFontrp
            lblDienThoai.Font = ModuleBien.ts_myFontrp
            lblTuade.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp + 2, FontStyle.Bold)
            lblTuaDe1.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp + 2, FontStyle.Bold)
            tblTuDe.Font = ModuleBien.ts_myFontrp
            tblDetaile.Font = ModuleBien.ts_myFontrp
            tblTong.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Bold)
            lblNgayin.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Italic)
            lblLapBang.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Bold)
            lblTienBangchu.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Italic)
        End If

        lblVersion.Text = "Phần mềm " & ModuleBien.tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        lblTaikhoan.Text = "Tài khoản in: " & ModuleBien.tennvdn

        If ModuleBien.ts_pathlogo <> "" Then
            If File.Exists(ModuleBien.ts_pathlogo) Then
                ' The bytes are read into memory first, so the image does not keep the logo file
                ' open.
                plogo.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(ModuleBien.ts_pathlogo)))
            End If
        End If

    End Sub

End Class
