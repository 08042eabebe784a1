Imports DevExpress.XtraReports.UI

Public Class rpThongKePhieuXuat
    ''' <summary>
    ''' Runs at each print or preview, so fonts, version text and account name reflect the global
    ''' settings current at that moment rather than those when the report object was created.
    ''' </summary>
    Private Sub rpThongKePhieuXuat_BeforePrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' Configured fonts override designer fonts at print time; title and filter stay at fixed
        ' size 16.
        lblTuaDe.Font = New Font(ts_fontNamerp, 16, FontStyle.Bold)
        ' The same ts_myFontrp Font object is assigned to every plain-text control, so all of them
        ' share one instance.
        lblGiaiDoan.Font = ts_myFontrp
        ' The header table is bold, while the body table below uses the plain shared font.
        table1.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        table2.Font = ts_myFontrp
        lblTongtien.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        lblNgay.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
        lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)

        lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        lblDiaChi.Font = ts_myFontrp
        lblDienThoai.Font = ts_myFontrp
        lblBophan.Font = ts_myFontrp
        lblNhanvien.Font = ts_myFontrp
        lblNhanVienSell.Font = ts_myFontrp
        lblHTTT.Font = ts_myFontrp
        lblLoai.Font = ts_myFontrp
        lblKH.Font = ts_myFontrp
        lblBoLoc.Font = New Font(ts_fontNamerp, 16, FontStyle.Bold)
        lblVersion.Text = "Phần mềm " + tenphanmem + " version: " + String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " + tennvdn
        ' Without a non-empty path to an existing file, the logo embedded in the report resources
        ' is kept.
        If ts_pathlogo <> "" Then
            If System.IO.File.Exists(ts_pathlogo) Then
                ' ReadAllBytes closes the file before the image is decoded from memory, so the
                ' logo file is not held open.
                plogo.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If

    End Sub

End Class
