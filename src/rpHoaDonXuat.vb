' Lays out a DevExpress XtraReport just before it prints, moving and sizing its labels from ts_*
' settings held outside this class. The BeforePrint handler calls LoadConfig, so each print run
' uses whatever those settings hold at that moment. Header labels take fixed positions, and
' several are widened to reach the right margin. Column labels are sized to meet the next column's
' left edge. Footer labels are placed relative to ts_detail and the row count, and an optional
' shared font is then applied.
Imports DevExpress.XtraReports.UI

Public Class rpHoaDonXuat

    Private Sub rpHoaDonXuat_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.AfterPrint

    End Sub

    Sub xtraRpinHoaDon_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' Layout is rebuilt on every print, so changes to the ts_* values take effect without
        ' reopening the report.
        LoadConfig()
    End Sub
    Sub LoadConfig()
        'Set top - ngay, thang, nam
        lblNgay.TopF = ts_ngayTop
        lblNgay.Left = ts_ngayLeft
        lblThang.TopF = ts_thangTop
        lblThang.LeftF = ts_thangLeft
        lblNam.TopF = ts_namTop
        lblNam.LeftF = ts_namLeft
        'So tai khoan dai ly
        lblSoTKDV.TopF = ts_sotkdvTop
        lblSoTKDV.Left = ts_sotkdvLeft
        ' Width runs from the label's left edge to 5 units short of the right margin; e.g.
        ' PageWidth 850, margins 50 and 50, ts_sotkdvLeft 200 gives 850-50-50-200-5 = 545.
        lblSoTKDV.WidthF = PageWidth - Margins.Left - Margins.Right - ts_sotkdvLeft - 5

        lblnguoimua.TopF = ts_nguoimuaTop
        lblnguoimua.LeftF = ts_nguoimuaLeft
        lblnguoimua.WidthF = PageWidth - Margins.Left - Margins.Right - ts_nguoimuaLeft - 5

        lbldonvi.TopF = ts_donviTop
        lbldonvi.LeftF = ts_donviLeft
        lbldonvi.WidthF = PageWidth - Margins.Left - Margins.Right - ts_donviLeft - 5


        lblmst.TopF = ts_mstTop
        lblmst.LeftF = ts_mstLeft


        lbldiachi.TopF = ts_diachiTop
        lbldiachi.Left = ts_diachiLeft
        lbldiachi.WidthF = PageWidth - Margins.Left - Margins.Right - ts_diachiLeft - 5


        lblhinhthuc.TopF = ts_hinhthucTop
        lblhinhthuc.LeftF = ts_hinhthucLeft


        lblstk.TopF = ts_stkTop
        lblstk.LeftF = ts_stkLeft


        ReportHeader.HeightF = ts_header
        lblstt.TopF = ts_sttTop
        lblstt.Left = ts_sttLeft

        lbltenhang.TopF = ts_tenhangTop
        lbltenhang.Left = ts_tenhangLeft

        lbldvt.TopF = ts_dvtTop
        lbldvt.Left = ts_dvtLeft

        lblsl.TopF = ts_slTop
        lblsl.Left = ts_slLeft

        lbldg.TopF = ts_dgTop
        lbldg.Left = ts_dgLeft


        lbltt.TopF = ts_ttTop
        lbltt.Left = ts_ttLeft


        ' Each column spans up to the next column's left edge, e.g. lblstt at left 10 and
        ' lbltenhang at 50 gives width 40, so Left values must increase in column order; lbltt
        ' keeps its designed width.
        lblstt.WidthF = lbltenhang.Left - lblstt.LeftF

        lbltenhang.WidthF = lbldvt.Left - lbltenhang.LeftF

        lbldvt.WidthF = lblsl.Left - lbldvt.LeftF

        lblsl.WidthF = lbldg.Left - lblsl.LeftF

        lbldg.WidthF = lbltt.Left - lbldg.LeftF



        ' Footer offsets are measured from ts_detail, minus one row pitch (lblstt height plus its
        ' top) per displayable row; e.g. ts_detail 300, 2 rows, height 20, top 5 and
        ' ts_congtienTop 10 gives 300-50+10 = 260.
        lblCongtien.TopF = ts_detail - (Me.DisplayableRowCount * (lblstt.HeightF + lblstt.TopF)) + ts_congtienTop
        lblCongtien.Left = ts_congtienLeft

        lblVat.TopF = ts_detail - (Me.DisplayableRowCount * (lblstt.HeightF + lblstt.TopF)) + ts_vatTop
        lblVat.Left = ts_vatLeft

        lblTienVat.TopF = ts_detail - (Me.DisplayableRowCount * (lblstt.HeightF + lblstt.TopF)) + ts_tienvatTop
        lblTienVat.Left = ts_tienvatLeft


        lblTongtien.TopF = ts_detail - (Me.DisplayableRowCount * (lblstt.HeightF + lblstt.TopF)) + ts_tongtienTop
        lblTongtien.Left = ts_tongtienLeft

        lblBangChu.TopF = ts_detail - (Me.DisplayableRowCount * (lblstt.HeightF + lblstt.TopF)) + ts_bangchuTop
        lblBangChu.Left = ts_bangchuLeft
        lblBangChu.WidthF = PageWidth - Margins.Left - Margins.Right - ts_bangchuLeft - 5

        ' ve line
        If lblCongtien.TopF > 56 Then
            line.HeightF = lblCongtien.TopF - 5
            line.Visible = True
        Else

            line.Visible = False

        End If


        lblTenBanHang.TopF = ts_detail - (Me.DisplayableRowCount * (lblstt.HeightF + lblstt.TopF)) + ts_tenbanhangTop
        lblTenBanHang.LeftF = ts_tenbanhangLeft

        lblTenThuTruong.TopF = ts_detail - (Me.DisplayableRowCount * (lblstt.HeightF + lblstt.TopF)) + ts_tenthutruongTop
        lblTenThuTruong.LeftF = ts_tenthutruongLeft

        ' An empty font name leaves the designer fonts in place; lblVersion and lblTaikhoan are
        ' never given this font.
        If ts_fontNamerp <> "" Then
            lblNgay.Font = ts_myFontrp
            lblThang.Font = ts_myFontrp
            lblNam.Font = ts_myFontrp
            lblnguoimua.Font = ts_myFontrp
            lbldonvi.Font = ts_myFontrp
            lblmst.Font = ts_myFontrp
            lbldiachi.Font = ts_myFontrp
            lblhinhthuc.Font = ts_myFontrp
            lblstk.Font = ts_myFontrp
            lblstt.Font = ts_myFontrp
            lbltenhang.Font = ts_myFontrp
            lbldvt.Font = ts_myFontrp
            lblsl.Font = ts_myFontrp
            lbldg.Font = ts_myFontrp
            lbltt.Font = ts_myFontrp
            lblCongtien.Font = ts_myFontrp
            lblVat.Font = ts_myFontrp
            lblTienVat.Font = ts_myFontrp
            lblTongtien.Font = ts_myFontrp
            lblBangChu.Font = ts_myFontrp
            lblSoTKDV.Font = ts_myFontrp
            lblTenBanHang.Font = ts_myFontrp
            lblTenThuTruong.Font = ts_myFontrp

        End If
        Dim v As String


        ' Builds the running assembly's version as Major.Minor.Build.Revision, e.g. 1.2.3.4.
        v = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        lblVersion.Text = "Phần mềm " + tenphanmem + " version: " + v
        lblTaikhoan.Text = "Tài khoản in: " + tennvdn


    End Sub

End Class
