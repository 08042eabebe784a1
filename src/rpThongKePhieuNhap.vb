''' <summary>
''' Styles the report just before printing by applying the shared report fonts to its labels and
''' tables, filling in version and printing-account text, and loading an optional logo.
''' </summary>
Public Class rpThongKePhieuNhap

    Private Sub rpThongKePhieuNhap_BeforePrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        lblTuaDe.Font = New Font(ts_fontNamerp, 16, FontStyle.Bold)
        lblGiaiDoan.Font = ts_myFontrp
        lblNhanVienLap.Font = ts_myFontrp
        lblNhanVienSel.Font = ts_myFontrp

        ' table1 and table3 get a bold font built from the shared name and size, while table2 uses
        ' the shared font object as is.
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

        ' An empty path or a missing file leaves the logo picture unchanged.
        If ts_pathlogo <> "" Then
            If System.IO.File.Exists(ts_pathlogo) Then
                ' Reading the bytes into memory first keeps the logo file from staying locked by
                ' the image.
                plogo.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub
End Class
