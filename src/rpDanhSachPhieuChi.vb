' Just before the report prints, this handler fills its header and footer labels with the
' organisation's name, address, phone, place and print date, the software version and the printing
' account, then loads a logo. It applies a configured report font when one is set.
Imports System.IO

Public Class rpDanhSachPhieuChi
    Private Sub rpDanhSachPhieuChi_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint

        Dim td1 As String
        Dim ngayIn As Date = Now
        ' Day and month are zero-padded by hand, so 5 March shows as "05" and "03". The year is
        ' used as is.
        If (ngayIn.Day < 10) Then
            td1 = "0" & ngayIn.Day
        Else : td1 = CStr(ngayIn.Day)
        End If
        Dim td2 As String
        If (ngayIn.Month < 10) Then
            td2 = "0" & ngayIn.Month
        Else : td2 = CStr(ngayIn.Month)
        End If

        lblDonVi.Text = ts_tendonvi
        lblDiaChi.Text = "Địa chỉ: " + ts_diachidonvi
        lblDienThoai.Text = "Điện thoại: " + ts_dienthoaidv
        lblNgayin.Text = ts_diadanh + ", ngày " & td1 & " tháng " & td2 & " năm " & ngayIn.Year
        ' With no report font name set, the designer fonts stay. Otherwise the organisation name
        ' and title use the font size plus 2, in bold.
        If Not ts_fontNamerp = "" Then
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

        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & _
           String.Format("{0}.{1:0}", My.Application.Info.Version.Major, _
           My.Application.Info.Version.Minor)

        lblTaikhoan.Text = "Tài khoản in: " & tennvdn
        If Not ts_pathlogo = "" Then
            If File.Exists(ts_pathlogo) Then
                ' The logo comes from bytes already read into memory rather than from the path. An
                ' empty or missing path leaves the logo unchanged.
                plogo.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub
End Class
