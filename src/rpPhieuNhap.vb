' Before the inbound-receipt report prints, this code restyles its labels and tables with a
' configured font family and base size, if one is set. It then writes the running application's
' version into a footer label. Last, it loads a logo image from a configured path when that file
' exists. All of these settings are values read from outside this class.
Imports DevExpress.XtraReports.UI
Imports System.Drawing.Printing

Public Class rpPhieuNhap
    Private Sub rpPhieuNhap_BeforePrint(sender As Object, e As PrintEventArgs) Handles Me.BeforePrint
        ' An empty font name keeps the designer fonts. Otherwise headings get the base size plus 2
        ' (base 10 gives 12-point bold), and the column header row gets the base size plus 1.
        If ts_fontNamerp <> "" Then
            'Khai báo cho font
            lblDonvi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp

            lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblNgaylap.Font = ts_myFontrp
            lblSoHD.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)

            lblDonViBan.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblDiaChiBan.Font = ts_myFontrp
            lblHTTT.Font = ts_myFontrp
            lblDT.Font = ts_myFontrp

            tableTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 1, FontStyle.Regular)
            tableDetail.Font = ts_myFontrp

            lblThanhTien.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblTienVat.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblTongtien.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblGhichu.Font = ts_myFontrp

            txtCongTien.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            txtTienVat.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            txtTongtien.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblBangChu.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblNgay.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNguoinhan.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        End If


        ' Joins the four assembly version parts with dots, for example 1.2.0.5.
        Dim myVersion As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & myVersion
        If ts_pathlogo <> "" Then
            ' If the file is missing, the logo stays as it was, with no error.
            If System.IO.File.Exists(ts_pathlogo) Then
                ' The file's bytes are copied into a memory stream first, so the image does not
                ' keep the file on disk open.
                plogo.Image = System.Drawing.Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If

    End Sub

End Class
