''' <summary>
''' Fills the report's header and footer just before printing, using shared settings values: unit
''' name, address, phone, a localized print-date line, the signed-in user and the app version. When
''' a report font name is set, it restyles labels and tables with that font, and it loads a logo
''' picture if the configured file exists.
''' </summary>
Public Class rpChiTietSoQuy
    Private Sub rpChiTietSoQuy_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        Dim day, month As String
        Dim ngayIn As Date = Now
        ' Day and month are zero-padded to two digits, so the 5th becomes "05" while the 12th
        ' stays "12".
        If ngayIn.Day < 10 Then
            day = "0" & ngayIn.Day
        Else
            day = CStr(ngayIn.Day)
        End If
        If ngayIn.Month < 10 Then
            month = "0" & ngayIn.Month
        Else
            month = CStr(ngayIn.Month)
        End If
        lblDonVi.Text = ts_tendonvi
        lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        lblNgayin.Text = ts_diadanh & ", ngày " & day & " tháng " & month & " năm " & ngayIn.Year
        ' With no font name set, the designer's fonts stay; the unit name and title use two points
        ' above the base size.
        If ts_fontNamerp <> "" Then
            lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblGaiDoan.Font = ts_myFontrp
            lbLDK.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            tblTuaDe.Font = ts_myFontrp
            tblDetaile.Font = ts_myFontrp
            tblTong.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNgayin.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        End If
        ' Only Major.Minor is shown, e.g. version 3.7.
        lblVerSion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn
        If ts_pathlogo <> "" Then
            If System.IO.File.Exists(ts_pathlogo) Then
                ' The image is decoded from an in-memory copy of the bytes, so the file is closed
                ' once read.
                plogo.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub
End Class
