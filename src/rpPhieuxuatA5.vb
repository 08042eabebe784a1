''' <summary>
''' Restyles the report's labels and tables from shared font settings, stamps the application
''' version into a footer label and loads a logo image, all in the handler that runs just before the
''' report prints. Every setting comes from shared values outside this class, so the report reflects
''' whatever they hold at print time.
''' </summary>
Public Class rpPhieuxuatA5

    Private Sub rpPhieuxuatA5_BeforePrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' Fonts are replaced only when a font name is configured; with an empty name every control
        ' keeps its designed font.
        If ts_fontNamerp <> "" Then
            ' Header and title labels use the configured size plus two in bold, so a size of 10
            ' gives 12-point bold text.
            Me.lblDonVi.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)

            ' Plain labels share the same ts_myFontrp instance instead of each getting a new Font.
            Me.lblDiaChi.Font = ts_myFontrp
            Me.lblDienThoai.Font = ts_myFontrp
            Me.lblMST.Font = ts_myFontrp
            Me.lblEmail.Font = ts_myFontrp
            Me.lblWebsite.Font = ts_myFontrp
            Me.lblTaikhoanDV.Font = ts_myFontrp

            Me.lblTuaDe.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            Me.lblSoPhieu.Font = New Font(ts_fontNamerp, ts_fontsizerp + 2, FontStyle.Bold)
            Me.lblNgaylap.Font = ts_myFontrp

            Me.lblDonViMua.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            Me.lblDT.Font = ts_myFontrp
            Me.lblDiachiKH.Font = ts_myFontrp
            Me.lblNhanvien.Font = ts_myFontrp
            Me.lblTaikho.Font = ts_myFontrp

            Me.tableTuaDe.Font = ts_myFontrp
            Me.tableDetail.Font = ts_myFontrp

            Me.lblTongCong.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            Me.lblTienvat.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            Me.lblTongtien.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            Me.txtTongCong.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            Me.txtTienvat.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            Me.txtTongtien.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            ' The amount-in-words label is set apart by italic rather than bold.
            Me.lblBangchu.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Italic)
            Me.lblDieukienBH.Font = ts_myFontrp
            Me.lblDieukienBH.Font = ts_myFontrp

            Me.lblLapBang.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)

            Me.lblDaidienKH.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)

            Me.lblThanhtoan.Font = ts_myFontrp
            Me.lblMSTKH.Font = ts_myFontrp
            Me.lblNguoiMua.Font = ts_myFontrp
            Me.lblGhichu.Font = ts_myFontrp
        End If

        Dim _version As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        Me.lblVersion.Text = "Phần mềm " & tenphanmem & " version: " & _version

        ' The logo is loaded only when a path is set and the file exists; otherwise the designed
        ' image stays.
        If Not ts_pathlogo = "" Then
            If IO.File.Exists(ts_pathlogo) Then
                ' The file is read fully into memory first, so the image's stream does not hold
                ' the logo file open.
                Me.plogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(ts_pathlogo)))
            End If
        End If
    End Sub

End Class
