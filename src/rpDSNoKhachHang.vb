''' <summary>
''' Just before printing, fills the report header with the unit name, address, phone and a dated
''' print line, switches labels and tables to a configured font when one is set, shows the major and
''' minor version, and loads a logo if its file exists.
''' </summary>
Public Class rpDSNoKhachHang

    Private Sub rpDSNoKhachHang_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint

        ''xử lý ngày tháng
        Dim djn As String
        ' Now is read once, so the day, month and year in the print line come from the same
        ' moment.
        Dim ngayIn As Date = Now
        ' Pads the day to two digits: day 5 gives "05", while day 12 stays "12".
        If ngayIn.Day < 10 Then
            djn = "0" & ngayIn.Day
        Else
            djn = CStr(ngayIn.Day)
        End If
        Dim dtn As String
        ' The month is padded the same way: March gives "03".
        If ngayIn.Month < 10 Then
            dtn = "0" & ngayIn.Month
        Else
            dtn = CStr(ngayIn.Month)
        End If

        lblDonVi.Text = ts_tendonvi
        lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        lblNgayin.Text = ts_diadanh & ", ngày " & djn & " tháng " & dtn & " năm " & ngayIn.Year

        ' With no font name configured, the fonts from the designer stay. The unit name and title
        ' use the configured size plus 2, in bold.
        If Not ts_fontNamerp = "" Then
            Me.lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, System.Drawing.FontStyle.Bold)
            Me.lblDiaChi.Font = ts_myFontrp
            Me.lblDienThoai.Font = ts_myFontrp
            Me.lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, System.Drawing.FontStyle.Bold)
            Me.lblGiaiDoan.Font = ts_myFontrp
            Me.tblTuaDe.Font = ts_myFontrp
            Me.tblDetaile.Font = ts_myFontrp
            Me.tblTong.Font = New Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            Me.lblNgayin.Font = New Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Italic)
            Me.lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            Me.lblTienBangchu.Font = New Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Italic)
        End If
        Me.lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        If Not ts_pathlogo = "" Then
            If System.IO.File.Exists(ts_pathlogo) = True Then
                ' The whole file is read into memory first, so the image is built from those bytes
                ' rather than from the path.
                plogo.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub


End Class
