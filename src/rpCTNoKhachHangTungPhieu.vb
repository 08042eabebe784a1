' Fills the report's header and footer just before it prints, using shared settings for the
' organisation name, address, phone, place name, fonts, logo and signed-in user. The print date
' comes from the current clock, and custom fonts are applied only when a report font name is set.
' Otherwise the designer's fonts stay.
Imports System.Drawing.Printing
Public Class rpCTNoKhachHangTungPhieu

    ''' <summary>
    ''' Runs on every print or preview, so the date, version and logo reflect the moment of
    ''' printing.
    ''' </summary>
    Private Sub rpCTNoKhachHangTungPhieu_BeforePrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles MyBase.BeforePrint
        Dim strngay, strthang As String
        Dim ngayIn As Date = Now
        ' Pads day and month to two digits, so day 5 becomes "05" while day 12 stays "12".
        If ngayIn.Day < 10 Then
            strngay = "0" & ngayIn.Day
        Else
            strngay = CStr(ngayIn.Day)

        End If
        If ngayIn.Month < 10 Then
            strthang = "0" & ngayIn.Month
        Else
            strthang = CStr(ngayIn.Month)
        End If
        lblDonVi.Text = ts_tendonvi
        lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        lblNgayin.Text = ts_diadanh & ", ngày " & strngay & " tháng " & strthang & " năm " & ngayIn.Year
        ' An empty font name skips every font change below. Titles use the base size plus 2, in
        ' bold.
        If ts_fontNamerp <> "" Then
            lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, System.Drawing.FontStyle.Bold)

            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, System.Drawing.FontStyle.Bold)
            lblGaiDoan.Font = ts_myFontrp
            lblKhachHang.Font = New Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            lblDiaChiKH.Font = ts_myFontrp
            lblDienThoaiKH.Font = ts_myFontrp
            lblNoDK.Font = New Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            tblTuaDe.Font = ts_myFontrp
            tblDetaile.Font = ts_myFontrp
            tblTong.Font = New Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            lblNgayin.Font = New Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Italic)
            lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            lblNoCK.Font = New Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            lblBangchu.Font = New Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Italic)
        End If


        ' Shows only the major and minor parts of the application version.
        lblVerSion.Text = "Phần mềm " & tenphanmem & " version: " & _
            String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn

        ' With an empty or missing path, the logo control keeps whatever image it already had.
        If ts_pathlogo <> "" Then
            If IO.File.Exists(ts_pathlogo) = True Then
                ' Building the image from an in-memory copy of the bytes means the logo file
                ' itself is not held open by the image.
                plogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub

End Class
