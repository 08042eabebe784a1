' Before the report prints, it applies fonts from shared module settings to the title, labels and
' tables, fills the version and printing-account labels, and loads a logo from a configured path
' when that file exists.
Imports System.Drawing.Printing

Public Class rpThongKeHoaDonNhapCT
    ''' <summary>
    ''' Runs at print time, so fonts and texts reflect whatever ModuleBien holds at that moment.
    ''' </summary>
    Private Sub xtraRpThongKeHoaDonNhapCT_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        lblTuaDe.Font = New Font(ModuleBien.ts_fontNamerp, 16, FontStyle.Bold)
        lblGiaiDoan.Font = ModuleBien.ts_myFontrp
        table1.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Bold)
        table2.Font = ModuleBien.ts_myFontrp
        table3.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Bold)
        lblNgay.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Italic)
        lblLapBang.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Bold)
        lblDonVi.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, FontStyle.Bold)
        lblDiaChi.Font = ModuleBien.ts_myFontrp
        lblDienThoai.Font = ModuleBien.ts_myFontrp

        lblVersion.Text = "Phần mềm " & ModuleBien.tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & ModuleBien.tennvdn

        ' An empty path or a missing file skips loading and leaves the logo's existing image
        ' unchanged.
        If ts_pathlogo <> "" Then
            If System.IO.File.Exists(ts_pathlogo) Then
                ' Reading all bytes first means the file itself is not held open by the resulting
                ' Image.
                Me.plogo.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub
End Class
