' Fills the cash-payment voucher report's header and footer just before it prints, using shared
' settings values: unit name, address, phone, software name, the printing account and a logo path.
' Fonts are replaced only when a report font name is configured; otherwise the labels keep their
' designer fonts. The logo loads only when its file exists.
Imports DevExpress.XtraReports.UI

Public Class rpPhieuChi
    Private Sub rpPhieuChi_BeforePrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint

        lblDonVi.Text = ts_tendonvi

        lblDiaChi.Text = "Địa chỉ: " + ts_diachidonvi
        lblDienThoai.Text = "Điện thoại: " + ts_dienthoaidv

        ' An empty font name skips this whole block. Emphasised labels get a new Font at
        ' ts_fontsizerp, while the unit name and title get two points more (size 10 gives 12).
        ' Plain labels share the single ts_myFontrp instance.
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
            lblDT.Font = ts_myFontrp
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

        Dim version As String = My.Application.Info.Version.Major & "." & _
        My.Application.Info.Version.Minor & "." & _
        My.Application.Info.Version.Build & "." & _
        My.Application.Info.Version.Revision


        lblVersion.Text = "Phần mềm " + tenphanmem + " version: " + version

        lblTaikhoan.Text = "Tài khoản in: " + tennvdn

        ' With an empty path or a missing file, plogo keeps whatever image it already had.
        If ts_pathlogo <> "" Then
            If IO.File.Exists(ts_pathlogo) Then
                ' The bytes are read first, so the file is closed before the image is decoded from
                ' memory.
                plogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub

End Class
