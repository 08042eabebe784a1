' Before the report prints, applies the configured report font to its labels and tables when a
' font name is set, writes the software version and printing account into the footer, and loads
' the logo from the configured path if that file exists.
Imports DevExpress.XtraReports.UI
Imports System.IO


Public Class rpTonDauKyHD


    Private Sub rpTonDauKyHD_BeforePrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles MyBase.BeforePrint
        ' An empty font name leaves the designer fonts unchanged; the unit name and title below
        ' get the configured size plus two, in bold.
        If ts_fontNamerp <> "" Then
            Me.lblDonVi.Font = New Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp + 2, FontStyle.Bold)
            Me.lblDiaChi.Font = ts_myFontrp
            Me.lblDienThoai.Font = ts_myFontrp
            Me.lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            Me.lblGiaiDoan.Font = ts_myFontrp
            Me.tableTuade.Font = ts_myFontrp
            Me.tableDetail.Font = ts_myFontrp
            Me.lblTongCong.Font = ts_myFontrp
            Me.tableSum.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            Me.lblTongCong.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            Me.txtTongCong.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            Me.lblNgay.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            Me.lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            Me.lblBangChu.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
        End If
        Me.lblVersion.Text = "Phần mềm " & ModuleBien.tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        Me.lblTaikhoan.Text = "Tài khoản in: " & ModuleBien.tennvdn
        If ts_pathlogo <> "" Then
            If File.Exists(ts_pathlogo) Then
                ' The bytes are read first, which closes the file again, so the image does not
                ' hold the logo file open.
                plogo.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(ts_pathlogo)))
            Else
            End If
        Else
        End If
    End Sub
End Class
