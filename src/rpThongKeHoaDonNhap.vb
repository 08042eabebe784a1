Imports System.Drawing.Printing

Public Class rpThongKeHoaDonNhap
    Private Sub rpThongKeHoaDonNhap_BeforePrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles Me.BeforePrint
        ' With no report font name set, the designer's Tahoma fonts stay.
        If ts_fontNamerp <> "" Then
            ' With ts_fontsizerp at 9, this label is 11 pt bold and the title below is 15 pt bold;
            ' the tables and the date and signer labels use the base 9 pt.
            lblDonVi.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            ' The address, phone and detail rows are all given the same ts_myFontrp object.
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblTuaDe.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp + 6, FontStyle.Bold)
            tableTuaDe.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            tableDetail.Font = ts_myFontrp
            tableSum.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNgay.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblLapBang.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        End If
        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn
        ' The logo shows only when a path is set and the file exists.
        If ts_pathlogo <> "" Then
            If IO.File.Exists(ts_pathlogo) Then
                ' The bytes are copied into memory so the logo file is not held open by the image,
                ' unlike Image.FromFile.
                plogo.Image = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub
End Class
