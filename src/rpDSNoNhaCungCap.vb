Imports System.Drawing.Printing
Imports DevExpress.XtraEditors

Public Class rpDSNoNhaCungCap
    ''' <summary>
    ''' Runs before the report prints and fills the header labels from the shared ts_ settings; it
    ''' returns nothing.
    ''' </summary>
    Private Sub xtrDanhSachNoMua_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles MyBase.BeforePrint
        Dim bd As String
        Dim ngayIn As Date = Now
        ' Pads the day to two digits, so the 5th prints as "05" and the 12th stays "12".
        If ngayIn.Day < 10 Then
            bd = "0" & ngayIn.Day
        Else
            bd = CStr(ngayIn.Day)
        End If
        Dim bm As String
        ' The month gets the same padding, so March becomes "03".
        If ngayIn.Month < 10 Then
            bm = "0" & ngayIn.Month
        Else
            bm = CStr(ngayIn.Month)
        End If
        lblDonVi.Text = ts_tendonvi
        lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        ' Joins the place name with the padded day, the padded month and the four-digit year.
        lblNgayin.Text = ts_diadanh & ", ngày " & bd & " tháng " & bm & " năm " & ngayIn.Year
        ' If no font name is set, every label keeps its designed font.
        If Not ts_fontNamerp = "" Then
            ' The heading labels use the configured size plus two, so 10 becomes 12, in bold.
            lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblGiaiDoan.Font = ts_myFontrp
            tblTuaDe.Font = ts_myFontrp
            tblDetaile.Font = ts_myFontrp
            tblTong.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNgayin.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblTienBangchu.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
        End If
        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn
        ' The logo loads only when a path is set and the file exists, and its bytes are read into
        ' a memory stream first.
        If ts_pathlogo <> "" Then
            If System.IO.File.Exists(ts_pathlogo) Then
                plogo.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub

End Class
