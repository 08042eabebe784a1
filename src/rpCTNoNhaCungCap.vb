' Just before the report prints, fills its header and footer labels from shared ts_ settings and
' the current time. It swaps label and table fonts only when a report font name is set, and loads
' a logo from a file path.
Imports DevExpress.XtraReports.UI

Public Class rpCTNoNhaCungCap

    Private Sub xtrChiTietNoMua_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        Dim strngay As String
        Dim ngayIn As Date = Now
        ' Day and month are zero-padded to two digits by hand, so 5 March gives "05" and "03". The
        ' year is appended without padding.
        If (ngayIn.Day < 10) Then
            strngay = "0" & ngayIn.Day
        Else
            strngay = CStr(ngayIn.Day)
        End If
        Dim strthang As String
        If (ngayIn.Month < 10) Then
            strthang = "0" & ngayIn.Month
        Else
            strthang = CStr(ngayIn.Month)
        End If
        lblDonVi.Text = ts_tendonvi
        lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        lblNgayin.Text = ts_diadanh & ", ngày " & strngay & " tháng " & strthang & " năm " & ngayIn.Year
        ' With no font name set, the designer fonts stay. Headings use the configured size plus 2
        ' in bold, so size 10 gives 12.
        If ts_fontNamerp <> "" Then
            lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblGaiDoan.Font = ts_myFontrp
            lblNhaCC.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblDiaChiNCC.Font = ts_myFontrp
            lblDienThoaiNCC.Font = ts_myFontrp
            lblNoDK.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            tblTuaDe.Font = ts_myFontrp
            tblDetaile.Font = ts_myFontrp
            tblTong.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNgayin.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNoCK.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblBangchu.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
        End If
        ' Only the major and minor version parts are shown, so version 3.7.x.y prints "3.7".
        lblVerSion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn
        If ts_pathlogo <> "" Then
            If (System.IO.File.Exists(ts_pathlogo)) Then
                ' The whole file is read into memory and decoded from a MemoryStream. If the path
                ' is set but the file is missing, the logo is left unchanged.
                plogo.Image = System.Drawing.Bitmap.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub


End Class
