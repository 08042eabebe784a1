' Fills the report's header and footer labels just before it prints, using the shared ts_ values,
' tennvdn and tenphanmem. Because this runs in BeforePrint, the date, version text and logo
' reflect the moment of printing. Font overrides and the logo apply only when their settings are
' non-empty.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports System.Drawing.Printing
Imports System.IO

Public Class rpCTNoNhaCungCapTungPhieu
    Private Sub xtrChiTietNoMua_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        Dim datengay As String
        Dim thangng As String
        Dim ngayIn As Date = Now
        ' Day and month are padded to two digits by hand, so day 5 becomes "05" while day 15 stays
        ' "15".
        If ngayIn.Day < 10 Then
            datengay = "0" & ngayIn.Day
        Else
            datengay = CStr(ngayIn.Day)
        End If
        If ngayIn.Month < 10 Then
            thangng = "0" & ngayIn.Month
        Else
            thangng = CStr(ngayIn.Month)
        End If
        lblDonVi.Text = ts_tendonvi

        lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv

        lblNgayin.Text = ts_diadanh & ", ngày " & datengay & " tháng " & thangng & " năm " & ngayIn.Year

        ' An empty font name keeps the fonts set in the designer. Otherwise, title labels get
        ' ts_fontsizerp + 2 in bold, and the rest share ts_myFontrp or bold or italic variants.
        If ts_fontNamerp <> "" Then
            lblDonVi.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblTuaDe.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblGaiDoan.Font = ts_myFontrp
            lblNhaCC.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblDiaChiNCC.Font = ts_myFontrp
            lblDienThoaiNCC.Font = ts_myFontrp
            lblNoDK.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            tblTuaDe.Font = ts_myFontrp
            tblDetaile.Font = ts_myFontrp
            tblTong.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNgayin.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblLapBang.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNoCK.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblBangchu.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
        End If

        lblVerSion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn

        ' A blank or missing path leaves the logo unchanged without raising an error.
        If ts_pathlogo <> "" Then
            If File.Exists(ts_pathlogo) Then
                ' The bytes are read first, so the image is decoded from memory rather than from
                ' an open file.
                Me.plogo.Image = System.Drawing.Image.FromStream(New MemoryStream(File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub

End Class
