''' <summary>
''' Just before printing, restyles the report's labels and tables from the shared report font
''' settings, writes the version and account footer text, and loads the configured logo if its file
''' exists.
''' </summary>
Public Class rpThongKeHoaDonXuatCT

    Private Sub rpThongKeHoaDonXuatCT_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        lblTuaDe.Font = New Font(ts_fontNamerp, 16, FontStyle.Bold)
        lblGiaiDoan.Font = ts_myFontrp
        lblBoloc.Font = New Font(ts_fontNamerp, 16, FontStyle.Bold)
        table1.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        table2.Font = ts_myFontrp
        table3.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        lblNgay.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
        lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        lblDiaChi.Font = ts_myFontrp
        lblDienThoai.Font = ts_myFontrp

        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn

        If ts_pathlogo <> "" Then
            If System.IO.File.Exists(ts_pathlogo) Then
                ' Reading all bytes first closes the file right away, so the image lives on a
                ' memory stream and the logo file is not held open.
                plogo.Image = System.Drawing.Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub

End Class
