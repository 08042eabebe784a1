' Before the report prints, this handler restyles its labels and tables from the shared report
' font settings in ModuleBien. It also writes the program name, version and signed-in account into
' the footer, and loads a logo from a configured file path when one exists.
Imports DevExpress.XtraReports.UI
Public Class rpThongKePhieuXuatGroup

    Private Sub rpThongKePhieuXuatGroup_BeforePrint(sender As Object, e As Printing.PrintEventArgs) Handles Me.BeforePrint
        lblTuaDe.Font = New Font(ModuleBien.ts_fontNamerp, 16, FontStyle.Bold)
        lblGiaiDoan.Font = ModuleBien.ts_myFontrp
        ' Header tables use the configured font name and size in bold, while table3 takes the
        ' shared regular font object unchanged.
        table1.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Bold)
        table2.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Bold)
        table3.Font = ModuleBien.ts_myFontrp
        lblTongtien.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Bold)
        lblNgay.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Italic)
        lblLapBang.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Bold)

        lblDonVi.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Bold)
        lblDiaChi.Font = ModuleBien.ts_myFontrp
        lblDienThoai.Font = ModuleBien.ts_myFontrp
        lblBophan.Font = ModuleBien.ts_myFontrp
        lblNhanvien.Font = ModuleBien.ts_myFontrp
        lblNhanVienSell.Font = ModuleBien.ts_myFontrp
        lblHTTT.Font = ModuleBien.ts_myFontrp
        lblLoai.Font = ModuleBien.ts_myFontrp
        lblKH.Font = ModuleBien.ts_myFontrp
        lblBoLoc.Font = New Font(ModuleBien.ts_fontNamerp, 16, FontStyle.Bold)

        lblVersion.Text = "Phần mềm " & ModuleBien.tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & ModuleBien.tennvdn
        If ModuleBien.ts_pathlogo <> "" Then
            If (System.IO.File.Exists(ModuleBien.ts_pathlogo)) Then
                ' The bytes are read whole, so the image does not keep the logo file locked; an
                ' empty path or missing file leaves the logo unset.
                plogo.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ModuleBien.ts_pathlogo)))
            End If
        End If
    End Sub
End Class
