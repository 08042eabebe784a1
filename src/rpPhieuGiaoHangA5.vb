' Before this A5 delivery note prints, the handler restyles its labels and tables from the ts_
' font settings, writes the application version into a label and loads an optional logo. These
' settings are read at print time, so they must hold their values before printing starts.
Imports System.Drawing
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI
Imports System.IO

Public Class rpPhieuGiaoHangA5

    Private Sub rpPhieuGiaoHangA5_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' Fonts change only when a font name is set; otherwise the designer fonts stay. Headings
        ' get bold at two points above ts_fontsizerp, so a size of 10 gives 12-point bold titles.
        If ts_fontNamerp <> "" Then
            lblDonVi.Font = New Drawing.Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblMST.Font = ts_myFontrp
            lblEmail.Font = ts_myFontrp
            lblWebsite.Font = ts_myFontrp
            lblTaikhoanDV.Font = ts_myFontrp
            lblTuaDe.Font = New Drawing.Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblSoPhieu.Font = New Drawing.Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblNgaylap.Font = ts_myFontrp
            ' The buyer name and signature captions use bold at the base size.
            lblDonViMua.Font = New Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblDT.Font = ts_myFontrp
            lblDiachiKH.Font = ts_myFontrp
            lblNhanvien.Font = ts_myFontrp
            lblTaikho.Font = ts_myFontrp
            tableTuaDe.Font = ts_myFontrp
            tableDetail.Font = ts_myFontrp
            lblDieukienBH.Font = ts_myFontrp
            lblDieukienBH.Font = ts_myFontrp
            lblLapBang.Font = New Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblDaidienKH.Font = New Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblThanhtoan.Font = ts_myFontrp
            lblMSTKH.Font = ts_myFontrp
            lblNguoiMua.Font = ts_myFontrp
        End If
        ' Joins the four version parts with dots, for example 1.2.345.0.
        Dim version As String = My.Application.Info.Version.Major.ToString + "." + My.Application.Info.Version.Minor.ToString + "." + My.Application.Info.Version.Build.ToString + "." + My.Application.Info.Version.Revision.ToString

        lblVersion.Text = "Phần mềm " + tenphanmem + " version: " + version
        If ts_pathlogo <> "" Then
            If File.Exists(ts_pathlogo) Then
                ' Reading all bytes into a memory stream lets the image load without keeping the
                ' logo file open. A missing path leaves the designer image in place.
                plogo.Image = Drawing.Image.FromStream(New MemoryStream(File.ReadAllBytes(ts_pathlogo)))
            End If
        End If

    End Sub

End Class
