' Applies user-configured fonts, a version and print-account footer, and an optional logo to a
' printed invoice report just before it renders. All values come from shared settings and the
' signed-in account name, so they are read fresh each time the report prints.
Imports DevExpress.XtraReports.UI

Public Class rpHoaDonNhap
    Private Sub xtraRpInHoaDonNhap_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' An empty font name leaves every control with its designer font.
        If ts_fontNamerp <> "" Then
            ' Sizes are relative to the configured size: with ts_fontsizerp = 10, the unit and
            ' title labels become 12-point bold.
            Me.lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            Me.lblDiaChi.Font = ts_myFontrp
            Me.lblDienThoai.Font = ts_myFontrp
            Me.lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            Me.lblNgaylap.Font = ts_myFontrp
            Me.lblKyHieu.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            Me.lblSoHD.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            Me.lblDonViBan.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            Me.lblDiaChiBan.Font = ts_myFontrp
            Me.lblHoTenMua.Font = ts_myFontrp
            Me.lblHTTT.Font = ts_myFontrp
            Me.lblDT.Font = ts_myFontrp

            ' The table header row is one point larger than the body, for example 11 against 10.
            Me.tableTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 1, FontStyle.Regular)
            Me.tableDetail.Font = ts_myFontrp
            Me.lblThanhTien.Font = ts_myFontrp
            Me.txtCongTien.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            Me.lblVat.Font = ts_myFontrp
            Me.txtVat.Font = ts_myFontrp
            Me.lblTienVat.Font = ts_myFontrp
            Me.txtTienVat.Font = ts_myFontrp
            Me.lblTongTien.Font = ts_myFontrp
            Me.txtTongTien.Font = ts_myFontrp
            Me.lblBangChu.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            Me.lblNgay.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            Me.lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            Me.lblNguoiMua.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        End If
        Dim temp As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        Me.lblVersion.Text = "Phần mềm " + tenphanmem + " version: " + temp
        Me.lblTaikhoan.Text = "Tài khoản in: " + tennvdn
        ' The logo is replaced only when a path is set and the file exists; otherwise the current
        ' image stays.
        If ts_pathlogo <> "" Then
            If System.IO.File.Exists(ts_pathlogo) Then
                ' The image is created from an in-memory copy of the file's bytes rather than read
                ' from the file itself.
                Me.plogo.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If

    End Sub
End Class
