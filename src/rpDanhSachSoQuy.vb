' Fills the report's header and footer just before it prints: the unit's name, address and phone,
' a place-and-date line for today, the app's major.minor version and the printing account, plus
' the report font and logo when those are configured.
Imports System.Drawing.Printing
Public Class rpDanhSachSoQuy

    Private Sub rpDanhSachSoQuy_BeforePrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles MyBase.BeforePrint
        Dim ngayInchuso, thangInchuso As String
        Dim ngayIn As Date = Now
        ' Day and month are zero-padded by hand, so 5 March prints as "ngày 05 tháng 03".
        If ngayIn.Day < 10 Then
            ngayInchuso = "0" & ngayIn.Day
        Else
            ngayInchuso = CStr(ngayIn.Day)
        End If
        If ngayIn.Month < 10 Then
            thangInchuso = "0" & ngayIn.Month
        Else
            thangInchuso = CStr(ngayIn.Month)
        End If

        lblDonVi.Text = ts_tendonvi
        lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        lblNgayin.Text = ts_diadanh & ", ngày " & ngayInchuso & " tháng " & thangInchuso & " năm " & ngayIn.Year
        ' Fonts change only when a report font name is set, otherwise the designer fonts stay; the
        ' unit name and title use that size plus 2, in bold.
        If ts_fontNamerp <> "" Then
            Me.lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            Me.lblDiaChi.Font = ts_myFontrp
            Me.lblDienThoai.Font = ts_myFontrp
            Me.lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            Me.lblGiaiDoan.Font = ts_myFontrp

            Me.tblTuDe.Font = ts_myFontrp
            Me.tblDetaile.Font = ts_myFontrp
            Me.tblTong.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            Me.lblNgayin.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            Me.lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        End If
        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, _
                                                           My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn

        If ts_pathlogo <> "" Then
            If System.IO.File.Exists(ts_pathlogo) = True Then
                ' The whole file is read into memory first, so the image does not depend on the
                ' file staying open; a missing path leaves the logo unchanged.
                plogo.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub
End Class
