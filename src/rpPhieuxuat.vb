''' <summary>
''' Before the report prints, restyles its header, customer, detail-table, totals and signature
''' labels from shared report font settings, writes the running application's version into a footer
''' label, and loads a logo from a configured file path. All of this runs in this one handler, so
''' the font, product-name and logo-path values it reads from outside the class must be set before
''' printing starts.
''' </summary>
Public Class rpPhieuxuat

    Private Sub rpPhieuxuat_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' An empty font name skips all restyling, so every label keeps the font set in the
        ' designer.
        If ts_fontNamerp <> "" Then
            ' Headings use the base size plus two in bold, so a base size of 10 gives a 12-point
            ' bold title.
            lblDonVi.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp + 2, System.Drawing.FontStyle.Bold)
            ' Plain text labels all share the one configured font object instead of each getting a
            ' new font.
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblMST.Font = ts_myFontrp
            lblEmail.Font = ts_myFontrp
            lblWebsite.Font = ts_myFontrp
            lblTaikhoanDV.Font = ts_myFontrp

            lblTuaDe.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp + 2, System.Drawing.FontStyle.Bold)
            lblSoPhieu.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp + 2, System.Drawing.FontStyle.Bold)
            lblNgaylap.Font = ts_myFontrp
            lblDonViMua.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            lblDT.Font = ts_myFontrp
            lblDiachiKH.Font = ts_myFontrp
            lblNhanvien.Font = ts_myFontrp
            lblTaikho.Font = ts_myFontrp
            tableTuaDe.Font = ts_myFontrp

            tableDetail.Font = ts_myFontrp

            lblTongCong.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            lblTienvat.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            lblTongtien.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            txtTongCong.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            txtTienvat.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            txtTongtien.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)

            ' The amount-in-words line is the only one set in italic.
            lblBangchu.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Italic)
            lblDieukienBH.Font = ts_myFontrp
            lblDieukienBH.Font = ts_myFontrp
            lblLapBang.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            lblDaidienKH.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)

            lblThanhtoan.Font = ts_myFontrp
            lblMSTKH.Font = ts_myFontrp
            lblNguoiMua.Font = ts_myFontrp
            lblGhichu.Font = ts_myFontrp
        End If

        ' Builds a four-part number from the application's version, for example 1.2.0.5.
        Dim strVersionNumber As String = My.Application.Info.Version.Major & "." & _
            My.Application.Info.Version.Minor & "." & _
            My.Application.Info.Version.Build & "." & _
            My.Application.Info.Version.Revision
        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & strVersionNumber

        ' With an empty path or a missing file, the logo box keeps whatever image it already had.
        If ts_pathlogo <> "" Then
            If IO.File.Exists(ts_pathlogo) = True Then
                ' Reading the whole file into memory first means the image does not keep the logo
                ' file itself open.
                plogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub

End Class
