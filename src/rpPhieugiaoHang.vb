' Before the report prints, this handler restyles its labels and tables with the configured report
' font, writes the application name and version into a label, and loads an optional logo. It reads
' settings held outside this class: font name, size and shared font object, the product name, and
' a logo path.
Imports DevExpress.DataAccess.Sql
Public Class rpPhieugiaoHang
    
    Private Sub rpPhieugiaoHang_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' Fonts change only when a font name is configured; otherwise designer fonts remain.
        If Not ts_fontNamerp = "" Then
            ' Headings use the configured size plus two, bold: size 10 gives 12-point bold.
            lblDonVi.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblMST.Font = ts_myFontrp
            lblEmail.Font = ts_myFontrp
            lblWebsite.Font = ts_myFontrp
            lblTaikhoanDV.Font = ts_myFontrp

            lblTuaDe.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblSoPhieu.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblNgaylap.Font = ts_myFontrp

            lblDonViMua.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblDT.Font = ts_myFontrp
            lblDiachiKH.Font = ts_myFontrp
            lblNhanvien.Font = ts_myFontrp
            lblTaikho.Font = ts_myFontrp

            tableTuaDe.Font = ts_myFontrp
            tableDetail.Font = ts_myFontrp

            lblDieukienBH.Font = ts_myFontrp
            lblDieukienBH.Font = ts_myFontrp
            lblLapBang.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblDaidienKH.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)

            lblThanhtoan.Font = ts_myFontrp
            lblMSTKH.Font = ts_myFontrp
            lblNguoiMua.Font = ts_myFontrp


        End If
        ' All four version parts are joined, e.g. 1.2.3.4.
        Dim versionNumber As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & versionNumber

        If Not ts_pathlogo = "" Then
            ' Checking existence first skips loading when the configured path is missing, leaving
            ' plogo unchanged.
            If System.IO.File.Exists(ts_pathlogo) Then
                ' Loading from bytes in memory keeps the logo file from staying open while the
                ' image exists.
                plogo.Image = System.Drawing.Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If


        End If
    End Sub
  
End Class
