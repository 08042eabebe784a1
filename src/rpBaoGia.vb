''' <summary>
''' Styles and stamps the quotation report just before it prints, using settings held in variables
''' declared outside this class. When a report font name is set, header, table and footer labels get
''' that font, while the designer fonts stay otherwise. It then writes the software name, version
''' and printing account into footer labels, and loads the logo from a configured path.
''' </summary>
Public Class rpBaoGia

    Private Sub rpBaoGia_BeforePrint(sender As System.Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        If ts_fontNamerp <> "" Then
            ' Heading labels use bold at two points above the base size, so a base of 10 gives 12.
            lblDonVi.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp + 2, System.Drawing.FontStyle.Bold)
            lblDiaChi.Font = ts_myFontrp
            lblDienThoai.Font = ts_myFontrp
            lblMST.Font = ts_myFontrp
            lblEmail.Font = ts_myFontrp
            lblWebsite.Font = ts_myFontrp
            lblTaikhoanDV.Font = ts_myFontrp
            lblTuaDe.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp + 2, System.Drawing.FontStyle.Bold)
            lblSoPhieu.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp + 2, System.Drawing.FontStyle.Bold)
            lblNgaylap.Font = ts_myFontrp
            lblDonViMua.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            lblDT.Font = ts_myFontrp
            lblKinhGui.Font = ts_myFontrp
            tableTuaDe.Font = ts_myFontrp
            tableDetail.Font = ts_myFontrp
            lblTongCong.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            txtTongCong.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            ' The amount-in-words label is the only italic one.
            lblBangchu.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Italic)
            lblGhichu.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            lblNdGhichu.Font = ts_myFontrp
            lblLapBang.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
        End If
        lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & String.Format("{0}.{1:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        lblTaikhoan.Text = "Tài khoản in: " & tennvdn
        If ts_pathlogo <> "" Then
            If IO.File.Exists(ts_pathlogo) Then
                ' The image is decoded from an in-memory copy of the file bytes, so the file is
                ' not held open by the image. A missing file is silently skipped.
                plogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub

End Class
