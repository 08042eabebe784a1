' Fills this report's header and footer just before printing, using values held outside the class:
' unit name, address, phone, place name, font settings, program name, signed-in user and logo
' path. Text labels are always set. Fonts and the logo change only when their settings are
' present.
Imports DevExpress.XtraReports.UI

Public Class rpCTNoKhachHang
    Private Sub rpCTNoKhachHang_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
      
        Dim tsngayhientai As DateTime
        Dim tsngay As String, tsthang As String
        ' Now is read once, so the day, month and year in the print date all come from the same
        ' moment.
        tsngayhientai = Now
        ' Day and month are padded to two digits by hand, so 5 March prints as "ngày 05 tháng 03".
        If tsngayhientai.Day < 10 Then
            tsngay = "0" & tsngayhientai.Day
        Else
            tsngay = CStr(tsngayhientai.Day)
        End If
        If tsngayhientai.Month < 10 Then
            tsthang = "0" & tsngayhientai.Month
        Else
            tsthang = CStr(tsngayhientai.Month)
        End If
        lblDonVi.Text = ts_tendonvi
        lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        lblNgayin.Text = ts_diadanh & ", ngày " & tsngay & " tháng " & tsthang & " năm " & tsngayhientai.Year

        ' Headings become bold at the report size plus two (size 10 gives 12); other labels share
        ' ts_myFontrp.
        If ts_fontNamerp <> "" Then
            lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblGaiDoan.Font = ts_myFontrp
            lblKhachHang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblDiaChiKH.Font = ts_myFontrp
            lblDienThoaiKH.Font = ts_myFontrp
            lblNoDK.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            tblTuaDe.Font = ts_myFontrp
            tblDetaile.Font = ts_myFontrp
            tblTong.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNgayin.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNoCK.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblBangchu.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
        End If
        lblVerSion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaiKhoan.Text = "Tài khoản in: " & tennvdn
        ' The logo is skipped when the path is empty or the file is missing. Reading the bytes
        ' into memory first keeps the image from holding the file open.
        If ts_pathlogo <> "" Then
            If System.IO.File.Exists(ts_pathlogo) Then
                plogo.Image = System.Drawing.Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub

End Class
