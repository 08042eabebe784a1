' Before the report prints, this applies the configured report font to the header, table and
' signature controls. It also writes the software version and the printing account into labels,
' and loads a logo picture from a configured file path.
Imports DevExpress.XtraReports.UI

Public Class rpDanhSachThuChi

    Private Sub rpDanhSachThuChi_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint

        ' Fonts change only when a font name is configured; otherwise the designer's fonts stay.
        ' The unit name and title use the base size plus 2 in bold, so size 10 gives 12.
        If ts_fontNamerp <> "" Then
            lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblMST.Font = ts_myFontrp
            lblEmail.Font = ts_myFontrp
            lblWebsite.Font = ts_myFontrp
            lblTaikhoanDV.Font = ts_myFontrp

            lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblNgayIn.Font = New Font(ts_fontNamerp, ts_fontsizerp - 1, FontStyle.Italic)

            tableTuaDe.Font = ts_myFontrp
            tableDetail.Font = ts_myFontrp

            lblTongCong.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            txtTongCong.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblDaidien.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        End If

        ' Builds a Major.Minor.Build.Revision string from the running application's version.
        Dim Version = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & Version
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn

        If ts_pathlogo <> "" Then
            If IO.File.Exists(ts_pathlogo) Then
                ' The whole file is read into memory first, so the picture does not hold the logo
                ' file open.
                plogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub

End Class
