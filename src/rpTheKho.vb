''' <summary>
''' Before the report prints, fills its header and footer labels from the ts_ settings and the
''' signed-in account name, optionally applies the configured report font, and loads the logo from
''' disk.
''' </summary>
Public Class rpTheKho
    Private Sub rpTheKho_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        Dim Ngay As String
        Dim Thang As String

        Dim ngayIn As Date = Now
        ' Pads the day to two digits, so day 5 becomes "05" and day 12 stays "12"; the month gets
        ' the same padding below.
        If ngayIn.Day < 10 Then
            Ngay = "0" & ngayIn.Day
        Else
            Ngay = CStr(ngayIn.Day)
        End If

        If ngayIn.Month < 10 Then
            Thang = "0" & ngayIn.Month
        Else
            Thang = CStr(ngayIn.Month)
        End If

        lblDonVi.Text = ts_tendonvi
        lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        lblNgayin.Text = ts_diadanh & ", ngày " & Ngay & " tháng " & Thang & " năm " & ngayIn.Year

        ' Fonts change only when a font name is configured; otherwise the designer fonts stay, and
        ' titles use that size plus 2 in bold.
        If ts_fontNamerp <> "" Then
            lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblGaiDoan.Font = ts_myFontrp
            lblNoDK.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            tblTuaDe.Font = ts_myFontrp
            tblDetaile.Font = ts_myFontrp
            tblTong.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNgayin.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNoCK.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        End If

        ' Only major and minor are shown, so version 3.7 prints as "3.7".
        lblVerSion.Text = "Phần mềm " & tenphanmem & " version: " _
                         & String.Format("{0}.{1:0}", _
                                My.Application.Info.Version.Major, _
                                 My.Application.Info.Version.Minor)

        lblTaikhoan.Text = "Tài khoản in: " & tennvdn
        If ts_pathlogo <> "" Then
            If IO.File.Exists(ts_pathlogo) Then
                ' The whole file is read into memory first, so the image does not hold the logo
                ' file open; a missing file leaves the logo unchanged.
                plogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub
End Class
