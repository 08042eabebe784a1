' Fills in the receipt report's header and footer just before it prints. It takes the
' organization's name, address, phone, font settings, logo path, software name and signed-in user
' from shared ts_ and other variables. All the work happens in the BeforePrint handler, so the
' values are read each time the report prints.
Imports System.IO

Public Class rpPhieuThuThuong

    Private Sub xtraPhieuThu_BeforePrint(sender As System.Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' Customize Rpt
        lblDonVi.Text = ts_tendonvi
        lblDiaChi.Text = "Địa chỉ: " + ts_diachidonvi
        lblDienThoai.Text = "Điện thoại: " + ts_dienthoaidv

        ' When no font name is set, the labels keep their designer fonts. Headings use the base
        ' size plus 2, so a size of 10 gives 12-point bold.
        If ts_fontNamerp <> "" Then
            lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblNgayLap.Font = ts_myFontrp
            lblSoQuyen.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblSoPhieu.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblNo.Font = ts_myFontrp
            lblCo.Font = ts_myFontrp
            lblTenNguoiNop.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblDiaChiNop.Font = ts_myFontrp
            lblDT.Font = ts_myFontrp
            lblTK.Font = ts_myFontrp
            lblNganhang.Font = ts_myFontrp
            lblLyDo.Font = ts_myFontrp
            chkTienGui.Font = ts_myFontrp
            lblSoTien.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblCTGoc.Font = ts_myFontrp

            lblNgayIn.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            lblGiamDoc.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            lblNguoiNop.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            lblThuQuy.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
        End If

        ' Joins all four version parts, for example 1.2.3.4.
        Dim Version As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & Version

        lblTaikhoan.Text = "Tài khoản in: " & tennvdn

        If ts_pathlogo <> "" Then
            If File.Exists(ts_pathlogo) Then
                ' Reading the bytes into a MemoryStream leaves the logo file unlocked after
                ' loading. If the path is empty or the file is missing, the logo is left
                ' unchanged.
                plogo.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub
End Class
