''' <summary>
''' Restyles the report's title, tables and labels just before printing, using shared font settings,
''' then fills the footer with the software name, version and printing account, and loads a logo
''' when a logo path is configured and the file exists.
''' </summary>
Public Class rpThongKeXuatCT

    Private Sub rpThongKeXuatCT_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' Only the title and the filter label use a fixed size of 16; every other font follows
        ' ts_fontsizerp.
        lblTuaDe.Font = New Drawing.Font(ts_fontNamerp, 16, Drawing.FontStyle.Bold)

        lblGiaiDoan.Font = ts_myFontrp
        table1.Font = New Drawing.Font(ts_fontNamerp, ts_fontsizerp, Drawing.FontStyle.Bold)
        table2.Font = ts_myFontrp
        table3.Font = New Drawing.Font(ts_fontNamerp, ts_fontsizerp, Drawing.FontStyle.Bold)

        lblNgay.Font = New Drawing.Font(ts_fontNamerp, ts_fontsizerp, Drawing.FontStyle.Italic)
        lblLapBang.Font = New Drawing.Font(ts_fontNamerp, ts_fontsizerp, Drawing.FontStyle.Bold)

        lblDonVi.Font = New Drawing.Font(ts_fontNamerp, ts_fontsizerp, Drawing.FontStyle.Bold)
        lblDiaChi.Font = ts_myFontrp

        lblBophan.Font = ts_myFontrp
        lblNhanvien.Font = ts_myFontrp
        lblNhanVienSell.Font = ts_myFontrp
        lblDienThoai.Font = ts_myFontrp
        lblHTTT.Font = ts_myFontrp
        lblLoai.Font = ts_myFontrp
        lblKH.Font = ts_myFontrp

        lblBoLoc.Font = New Drawing.Font(ts_fontNamerp, 16, Drawing.FontStyle.Bold)

        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn

        ' An empty path or a missing file leaves plogo unchanged, without an error.
        If ts_pathlogo <> "" Then
            If System.IO.File.Exists(ts_pathlogo) = True Then
                ' Decoding from an in-memory copy of the bytes keeps the image from holding the
                ' logo file open, as Image.FromFile would.
                plogo.Image = System.Drawing.Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If

    End Sub

End Class
