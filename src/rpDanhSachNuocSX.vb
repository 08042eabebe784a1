' Before printing, the report restyles its text from the shared report font settings when a font
' name is set, fills the version and printing-account footer, and loads a logo from a configured
' path when that file exists.
Imports DevExpress.DataAccess.Sql

Public Class rpDanhSachNuocSX

    Private Sub rpDanhSachNuocSX_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles MyBase.BeforePrint
        If Not (ts_fontNamerp = "") Then
            ' Header and title use the base size plus two points, so a base size of 10 gives
            ' 12-point bold.
            lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblTuade.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            tblTuDe.Font = ts_myFontrp
            tblDetaile.Font = ts_myFontrp
            lblNgayin.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        End If

        ' Only the major and minor version parts are shown, so version 3.5 prints as "3.5".
        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn

        If Not (ts_pathlogo = "") Then
            ' The logo is decoded from an in-memory copy of the file's bytes, not from the file
            ' itself.
            If (System.IO.File.Exists(ts_pathlogo)) Then plogo.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
        End If
   
    End Sub

End Class
