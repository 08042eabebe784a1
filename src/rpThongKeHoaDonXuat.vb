Imports System.Drawing.Printing

''' <summary>
''' Just before a report prints, this code restyles its labels and tables from configured font
''' settings, stamps the footer with the program name, version and signed-in account, and loads a
''' logo file when one is configured.
''' </summary>
Public Class rpThongKeHoaDonXuat
    ''' <summary>
    ''' Fonts from settings replace the designer fonts each time the report prints.
    ''' </summary>
    Private Sub rpThongKeHoaDonXuat_BeforePrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles Me.BeforePrint
        ' The title and filter labels keep a fixed 16 pt bold size, and only the font name comes
        ' from settings.
        lblTuaDe.Font = New System.Drawing.Font(ts_fontNamerp, 16, FontStyle.Bold)
        lblGiaiDoan.Font = ts_myFontrp
        lblBoloc.Font = New System.Drawing.Font(ts_fontNamerp, 16, FontStyle.Bold)
        table1.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        table2.Font = ts_myFontrp
        table3.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)


        lblNgay.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
        lblLapBang.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        lblDonVi.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        lblDiaChi.Font = ts_myFontrp
        lblDienThoai.Font = ts_myFontrp
        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn
        ' An empty path or a missing file keeps the logo embedded at design time.
        If ts_pathlogo <> "" Then
            If IO.File.Exists(ts_pathlogo) Then
                ' Reading the bytes first means the image does not hold the logo file open.
                plogo.Image = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub
End Class
