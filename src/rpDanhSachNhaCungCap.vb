' Before printing, applies the configured report font to the labels and tables, fills in the
' version and printing-account text, and loads a logo from a configured path when that file
' exists.
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI

Public Class rpDanhSachNhaCungCap
    Private Sub rpDanhSachNhaCungCap_BeforePrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles Me.BeforePrint
        ' An empty font name keeps the designer fonts; headings use the base size plus two, so
        ' size 10 gives 12.
        If ts_fontNamerp <> "" Then
            lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblTuade.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            tblTuDe.Font = ts_myFontrp
            tblDetaile.Font = ts_myFontrp
            lblNgayin.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        End If
        ' Shows major and minor only, so version 3.5.2 prints as "3.5".
        Me.lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        Me.lblTaikhoan.Text = "Tài khoản in: " & tennvdn
        If ts_pathlogo <> "" Then
            If IO.File.Exists(ts_pathlogo) Then
                ' The logo is built from an in-memory copy of the file's bytes, not from the file
                ' on disk.
                Me.plogo.Image = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub

End Class
