''' <summary>
''' Runs just before the receipt report prints, filling its header from shared unit settings (the
''' ts_ values), restyling most labels with the shared report font, stamping the program version and
''' the logged-in printing account, and loading the unit logo. All of this reads global state, so
''' those values must be set before the report is printed.
''' </summary>
Public Class rpPhieuThu

    Private Sub xtraPhieuThu_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles MyBase.BeforePrint
        lblDonVi.Text = ts_tendonvi
        lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        ' An empty font name skips all restyling, so labels keep their designer fonts; headings
        ' use ts_fontsizerp plus two points in bold.
        If ts_fontNamerp <> "" Then
            lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblNgayLap.Font = ts_myFontrp
            lblSoQuyen.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblSoPhieu.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNo.Font = ts_myFontrp
            lblCo.Font = ts_myFontrp
            lblTenNguoiNop.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblDiaChiNop.Font = ts_myFontrp
            lblDTKH.Font = ts_myFontrp
            lblTK.Font = ts_myFontrp
            lblNganhang.Font = ts_myFontrp
            lblLyDo.Font = ts_myFontrp
            lblSoTien.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblCTGoc.Font = ts_myFontrp
            chkTienGui.Font = ts_myFontrp
            lblNgayIn.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblGiamDoc.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblKetoan.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNguoiNop.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNguoiLap.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblThuQuy.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        End If

        Dim ver As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        lblVersion.Text = "Phần mềm" & " " & tenphanmem & " version: " & ver
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn

        ' A blank path or a missing file leaves the logo box unchanged; reading the bytes into a
        ' memory stream means the image does not hold the file on disk open.
        If ts_pathlogo <> "" Then
            If IO.File.Exists(ts_pathlogo) Then
                plogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub
End Class
