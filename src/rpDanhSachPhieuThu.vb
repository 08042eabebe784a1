' Fills a DevExpress report's header and footer just before it prints, using shared ts_ settings
' and other globals for the unit name, address, phone, place-and-date line, version text and
' printing account. Fonts change only when a report font name is set, and a logo loads only when
' its file exists.
Imports DevExpress.XtraReports.UI
Public Class rpDanhSachPhieuThu

    ''' <summary>
    ''' Runs before every print to fill the header and footer from the shared ts_ settings.
    ''' </summary>
    Private Sub rpDanhSachPhieuThu_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles MyBase.BeforePrint
        Dim dateNgay As String
        Dim ngayIn As Date = Now
        ' Pads the day to two digits, so day 5 gives "05" and day 15 gives "15". The month below
        ' is padded the same way.
        If ngayIn.Day < 10 Then
            dateNgay = "0" & ngayIn.Day
        Else
            dateNgay = CStr(ngayIn.Day)
        End If

        Dim dateThang As String
        If ngayIn.Month < 10 Then
            dateThang = "0" & ngayIn.Month
        Else
            dateThang = CStr(ngayIn.Month)
        End If
        lblDonVi.Text = ts_tendonvi
        lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        lblNgayin.Text = ts_diadanh & ", ngày " & dateNgay & " tháng " & dateThang & " năm " & ngayIn.Year

        ' An empty font name keeps the designer's fonts. Otherwise, with size 10, the unit name
        ' and title become bold 12.
        If ts_fontNamerp <> "" Then
            lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblGiaiDoan.Font = ts_myFontrp
            tblTuDe.Font = ts_myFontrp
            tblDetaile.Font = ts_myFontrp
            tblTong.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNgayin.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        End If
        ' Only the major and minor numbers are shown, so version 2.3 reads "2.3".
        lblVersion.Text = "Phần mềm " & tenphanmem & _
                          " version: " & String.Format("{0}.{1:0}", _
                                                My.Application.Info.Version.Major, _
                                                My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn
        If ts_pathlogo <> "" Then
            If System.IO.File.Exists(ts_pathlogo) Then
                ' The file's bytes are read into memory first, so the image does not keep the logo
                ' file open.
                plogo.Image = System.Drawing.Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub

End Class
