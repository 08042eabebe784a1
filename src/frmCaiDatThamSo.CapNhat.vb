' Lets the user edit the system-wide settings and save them. On save, the click handler checks a
' few fields, records the current shared ts_ values as text, copies every control into those
' shared values, and writes them as the row of tbl_confighethong. It then logs the before and
' after text in tbl_nhatky and refreshes fonts here and on frmMain. The key handlers move focus on
' Enter and keep three numeric boxes to digits. Two pairs of check boxes act as either-or choices,
' and dialog buttons fill the font, image and folder fields.
Partial Public Class frmCaiDatThamSo
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each validation failure exits before anything is assigned, so a rejected save leaves the
    ''' shared settings and the database unchanged. After that the order matters: the old-values
    ''' text is built, the controls overwrite the shared values, the new-values text is built from
    ''' them, and only then is SQL built from those same values.
    ''' </summary>
    Private Sub cmdCapnhat_Click(sender As System.Object, e As System.EventArgs) Handles cmdCapnhat.Click
        Dim Check As Boolean
        ' When kiemtratextRong returns True the save stops here with nothing changed.
        Check = kiemtratextRong()
        If (Check = True) Then
            Exit Sub
        End If
        ' Val reads the leading number and gives 0 for text with none. So "7" is rejected (7 > 5),
        ' while "5", "" or "abc" pass; the same Val is applied when the length is stored below.
        Check = Val(txtLenMaMH.EditValue) > 5
        If (Check = True) Then
            MsgBox("Độ dài mã mặt hàng không thể >5")
            txtLenMaMH.Focus()
            Exit Sub
        End If
        Check = Not IsNumeric(txtCochuHT.Text)
        If (Check = True) Then
            MsgBox("Cỡ chữ không hợp lệ")
            txtCochuHT.Focus()
            Exit Sub
        End If
        Dim Mydata As New ClsDuLieu

        ' This runs before any assignment below, so it holds the values in force before this save;
        ' it becomes the old-values column of the tbl_nhatky entry. Both passwords appear only as
        ' ******. A field added to the save belongs here and in strcapnhatmoi at the same place,
        ' so the two lines stay comparable.
        strcapnhatcu = "Tên đơn vị: " & ts_tendonvi & "; Tên viết tắt: " & tenviettat & "; Địa chỉ: " & ts_diachidonvi & _
                        "; Điện thoại: " & ts_dienthoaidv & "; Địa danh: " & ts_diadanh & "; MST: " & ts_mstdv & _
                        "; Mail: " & diachimail & "; Website: " & website & _
                        "; STK: " & ts_stkdv & "; Tên bán hàng: " & ts_tenbanhang & "; Tên thủ trưởng: " & ts_tenthutruong & _
                        "; Tài khoản HĐ: " & ts_taikhoanhd & "; Mật khẩu HĐ: ******" & "; Tài khoản PH: " & ts_taikhoanph & "; Mật khẩu PH: ******" & _
                        "; Chuổi service publish: " & ts_servicepublish & "; Chuổi service protalcal: " & ts_serviceprotalcal & "; Chuổi service business: " & ts_servicebusiness & _
                        "; Chữ ký số: " & ts_chukyso & "; Mẫu hoá đơn: " & ts_mauhd & "; KHHĐ: " & ts_khhd & "; Hình nền: " & ts_pathbackground & _
                        "; Fontname: " & ts_fontName & "; Fontsize: " & ts_fontsize & "; Fontnamerp: " & ts_fontNamerp & "; Fontsizerp: " & ts_fontsizerp & "; Logo: " & ts_pathlogo & "; colortext: " & ts_colorText.Name & "; colorgrid: " & ts_colorGrid.Name & "; phantramviewrp: " & ts_phantramviewrp & "; sole: " & ts_sole & "; lenmamh: " & ts_lenmamh & "; dinhdangvb: " & ts_dinhdangvb & "; kieusort: " & ts_kieusort & "; Đường dẫn sao lưu: " & ts_pathsaoluu & "; Hiện MST: " & ts_hienmasothue & "; Hiện STK: " & ts_hienstk & "; Hiện tên BH: " & ts_hientenbanhang & "; Hiện tên thủ trưởng: " & ts_hiententhutruong & "; trukhohang: " & ts_trukhohang & "; trukhohd: " & ts_trukhohd & "; nhapsolo: " & ts_bbnhapsolo & "; nhaphandung: " & ts_bbnhaphandung & "; chopepnhapngay: " & ts_chopepnhapngay & "; nhapgia: " & ts_nhapgia & "; dangnhap: " & ts_dangnhap & _
                        "; Tính số làm tròn: " & ts_tinhsolamtron & "; Tính giá xuất: " & ts_tinhgiaxuat & "; Ràng buột tiền mặt: " & ts_rangbuottienmat & _
                        "; Sử dụng HDDT: " & ts_sdhddt & "; VAT mặc định: " & ts_vatmd & "; Thanh toán mặc định: " & ts_thanhtoanmd & _
                        "; Trừ nợ theo phiếu: " & ts_trunotheophieu & "; Âm kho: " & ts_amkho & "; Tính giá bình quân: " & ts_tinhgiabinhquan & "; Tính giá theo tổng tiền: " & ts_tinhgiatheotongtien & "; Duyệt xoá sửa: " & ts_duyetphieu & "; Tháng đầu: " & ts_thangdausd & "; Tựa đề PN: " & ts_tuadephieunhap & "; Tựa đề PX: " & ts_tuadephieuxuat

        ts_tendonvi = txtTenDV.Text
        tenviettat = txtTenViettat.Text
        ts_diachidonvi = txtDiachi.Text
        ts_dienthoaidv = txtDienthoai.Text

        ts_diadanh = txtDiadanh.Text
        ts_mstdv = txtMST.Text
        ts_stkdv = txtSoTK.Text
        diachimail = txtDiachiMail.Text
        website = txtWebsite.Text
        ts_tenbanhang = txtTenBH.Text
        ts_tenthutruong = txtTenTT.Text

        ts_taikhoanhd = txtTKHD.Text
        ' For both passwords, what is kept and saved is the Mydata.Encrypt result of the typed
        ' text, not the text itself.
        ts_matkhauhd = Mydata.Encrypt(txtMKHD.Text)
        ts_taikhoanph = txtTKPH.Text
        ts_matkhauph = Mydata.Encrypt(txtMKPH.Text)
        ts_servicepublish = txtServicepublish.Text
        ts_serviceprotalcal = txtServiceProtalcal.Text
        ts_servicebusiness = txtServiceBusiness.Text

        ts_chukyso = txtChuKS.Text
        ts_mauhd = txtMauHD.Text
        ts_khhd = txtKHHD.Text
        ts_pathbackground = pathHinhnen.Text
        ts_fontName = btFontHT.Text
        ' CInt raises an exception on text that isn't a number, so such text is rejected at the
        ' top, before any shared setting is overwritten.
        ts_fontsize = CInt(txtCochuHT.Text)
        ' A new Font object is made only when a name was chosen. With an empty name ts_myFont
        ' keeps the font it already held, while the empty name and the size are still saved.
        Check = ts_fontName <> ""
        If (Check = True) Then
            ts_myFont = New Font(ts_fontName, ts_fontsize, FontStyle.Regular)
        End If
        ts_fontNamerp = btFontRP.Text
        ts_fontsizerp = CInt(txtCochuRP.EditValue)
        ' Same rule for the report font: ts_myFontrp is rebuilt only for a non-empty name.
        Check = ts_fontNamerp <> ""
        If (Check = True) Then
            ts_myFontrp = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Regular)
        End If
        ts_pathlogo = pathHinhlogo.Text
        Dim strGrid, strText As String
        ' Each color becomes text in A,R,G,B order; for example, an opaque color with R 0, G 128,
        ' B 255 becomes "255,0,128,255". GetColor turns that text into the shared color, and the
        ' same text, not the color's Name, is what the database stores.
        strGrid = pMauGrid.Color.A & "," & pMauGrid.Color.R & "," & pMauGrid.Color.G & "," & pMauGrid.Color.B
        ts_colorGrid = Mydata.GetColor(strGrid)
        strText = pMauText.Color.A & "," & pMauText.Color.R & "," & pMauText.Color.G & "," & pMauText.Color.B
        ts_colorText = Mydata.GetColor(strText)
        ts_phantramviewrp = CInt(txtPTrp.EditValue)
        ' Val followed by CInt turns empty or non-numeric text into 0, and CInt rounds a
        ' fractional value such as 2.5 to the even 2.
        ts_sole = CInt(Val(txtSole.EditValue))
        ts_lenmamh = CInt(Val(txtLenMaMH.Text))
        ts_dinhdangvb = cobDinhdang.Text
        ts_kieusort = cobKieusort.Text
        ts_pathsaoluu = pathSaoluu.Text
        ' The check state itself is stored, and it is later written unquoted into the SQL and into
        ' the journal text.
        ts_hienmasothue = chkHienMST.CheckState
        ts_hienstk = chkHienSTK.CheckState
        ts_hientenbanhang = chkHTBH.CheckState
        ts_hiententhutruong = chkHTTT.CheckState
        ts_trukhohang = chkTrukhohang.CheckState
        ts_trukhohd = chkTrukhoHD.CheckState

        ts_bbnhapsolo = chkNhapSoLo.CheckState
        ts_bbnhaphandung = chkNhapHanDung.CheckState
        ts_chopepnhapngay = chkChonNgayNX.CheckState

        ts_nhapgia = chkNhapgia.CheckState
        ts_dangnhap = chkDangnhap.CheckState
        ' chkTinhtruoc and chkTinhsau are kept opposite by their CheckedChanged handler, so only
        ' one box is read: checked gives 0, anything else gives 1. The same mapping applies to
        ' chkXuatChuavat just below.
        Check = chkTinhtruoc.Checked
        If (Check = True) Then
            ts_tinhsolamtron = 0
        Else
            ts_tinhsolamtron = 1

        End If
        Check = chkXuatChuavat.Checked
        If (Check = True) Then
            ts_tinhgiaxuat = 0
        Else
            ts_tinhgiaxuat = 1
        End If
        ts_rangbuottienmat = chkRangBuotTienMat.CheckState
        ts_sdhddt = chkHDDT.CheckState
        ts_vatmd = txtVatMD.Text
        ts_thanhtoanmd = cobHTTTMD.Text
        ts_trunotheophieu = chkTrunoTheophieu.CheckState
        ts_amkho = chkAmkho.CheckState
        ts_tinhgiabinhquan = chkTinhGiaBQ.CheckState
        ts_tinhgiatheotongtien = chkTinhgiaTheoTongTien.CheckState
        ts_duyetphieu = chkDuyetPhieu.CheckState
        ts_thangdausd = txtThangDau.Text
        ts_tuadephieunhap = txtTuadePN.Text
        ts_tuadephieuxuat = txtTuadePX.Text
        strcapnhatmoi = "Tên đơn vị: " & ts_tendonvi & "; Tên viết tắt: " & tenviettat & "; Địa chỉ: " & ts_diachidonvi & _
                        "; Điện thoại: " & ts_dienthoaidv & "; Địa danh: " & ts_diadanh & "; MST: " & ts_mstdv & _
                        "; Mail: " & diachimail & "; Website: " & website & _
                        "; STK: " & ts_stkdv & "; Tên bán hàng: " & ts_tenbanhang & "; Tên thủ trưởng: " & ts_tenthutruong & _
                        "; Tài khoản HĐ: " & ts_taikhoanhd & "; Mật khẩu HĐ: ******" & "; Tài khoản PH: " & ts_taikhoanph & "; Mật khẩu PH: ******" & _
                        "; Chuổi service publish: " & ts_servicepublish & "; Chuổi service protalcal: " & ts_serviceprotalcal & "; Chuổi service business: " & ts_servicebusiness & _
                        "; Chữ ký số: " & ts_chukyso & "; Mẫu hoá đơn: " & ts_mauhd & "; KHHĐ: " & ts_khhd & "; Hình nền: " & ts_pathbackground & _
                        "; Fontname: " & ts_fontName & "; Fontsize: " & ts_fontsize & "; Fontnamerp: " & ts_fontNamerp & "; Fontsizerp: " & ts_fontsizerp & "; Logo: " & ts_pathlogo & "; colortext: " & ts_colorText.Name & "; colorgrid: " & ts_colorGrid.Name & "; phantramviewrp: " & ts_phantramviewrp & "; sole: " & ts_sole & "; lenmamh: " & ts_lenmamh & "; dinhdangvb: " & ts_dinhdangvb & "; kieusort: " & ts_kieusort & "; Đường dẫn sao lưu: " & ts_pathsaoluu & "; Hiện MST: " & ts_hienmasothue & "; Hiện STK: " & ts_hienstk & "; Hiện tên BH: " & ts_hientenbanhang & "; Hiện tên thủ trưởng: " & ts_hiententhutruong & "; trukhohang: " & ts_trukhohang & "; trukhohd: " & ts_trukhohd & "; nhapsolo: " & ts_bbnhapsolo & "; nhaphandung: " & ts_bbnhaphandung & "; chopepnhapngay: " & ts_chopepnhapngay & "; nhapgia: " & ts_nhapgia & "; dangnhap: " & ts_dangnhap & _
                        "; Tính số làm tròn: " & ts_tinhsolamtron & "; Tính giá xuất: " & ts_tinhgiaxuat & "; Ràng buột tiền mặt: " & ts_rangbuottienmat & _
                        "; Sử dụng HDDT: " & ts_sdhddt & "; VAT mặc định: " & ts_vatmd & "; Thanh toán mặc định: " & ts_thanhtoanmd & _
                        "; Trừ nợ theo phiếu: " & ts_trunotheophieu & "; Âm kho: " & ts_amkho & "; Tính giá bình quân: " & ts_tinhgiabinhquan & "; Tính giá theo tổng tiền: " & ts_tinhgiatheotongtien & "; Duyệt xoá sửa: " & ts_duyetphieu & "; Tháng đầu: " & ts_thangdausd & "; Tựa đề PN: " & ts_tuadephieunhap & "; Tựa đề PX: " & ts_tuadephieuxuat
        ' The select only tests whether a settings row exists; none of its columns are read.
        ' Reader is closed in both branches before the write is built and run through Mydata.
        Dim strSQL As String = "select * from tbl_confighethong"
        Dim Reader As SqlClient.SqlDataReader = Mydata.ExeCuteReader(strSQL)
        Check = Reader.Read
        If (Check = True) Then
            Reader.Close()
            ' The update has no WHERE clause, so it rewrites every row of tbl_confighethong; the
            ' code treats the table as holding one settings row. Text goes in as N'...' literals
            ' escaped by ChuoiSql, while sizes, flags and check states go in bare and must stay
            ' numeric.
            strSQL = "update tbl_confighethong set tendv=N'" & ChuoiSql(ts_tendonvi) & "',diachidv=N'" & ChuoiSql(ts_diachidonvi) & "',dienthoaidv=N'" & ChuoiSql(ts_dienthoaidv) & "',diadanh=N'" & ChuoiSql(ts_diadanh) & "',mstdv=N'" & ChuoiSql(ts_mstdv) & _
                           "',stkdv=N'" & ChuoiSql(ts_stkdv) & "',tenbanhang=N'" & ChuoiSql(ts_tenbanhang) & "',tenthutruong=N'" & ChuoiSql(ts_tenthutruong) & "',taikhoanhd=N'" & ChuoiSql(ts_taikhoanhd) & "',matkhauhd=N'" & ChuoiSql(ts_matkhauhd) & _
                           "',taikhoanph=N'" & ChuoiSql(ts_taikhoanph) & "',matkhauph=N'" & ChuoiSql(ts_matkhauph) & "',chuoiservicepublish=N'" & ChuoiSql(ts_servicepublish) & "',chuoiserviceprotalcal=N'" & ChuoiSql(ts_serviceprotalcal) & _
                           "',chuoiservicebusiness=N'" & ChuoiSql(ts_servicebusiness) & "',chukyso=N'" & ChuoiSql(ts_chukyso) & "',mauhd=N'" & ChuoiSql(ts_mauhd) & "',khhd=N'" & ChuoiSql(ts_khhd) & "',duongdanhinhnen=N'" & ChuoiSql(ts_pathbackground) & "',fontname=N'" & ChuoiSql(ts_fontName) & "',fontsize=" & ts_fontsize & ",fontnamerp=N'" & ChuoiSql(ts_fontNamerp) & _
                           "',fontsizerp=" & ts_fontsizerp & ",logo=N'" & ChuoiSql(ts_pathlogo) & "',colortext=N'" & strText & "',colorgrid=N'" & strGrid & "',phantramviewrp=" & ts_phantramviewrp & _
                           ",sole=" & ts_sole & ",lenmamh=" & ts_lenmamh & ",dinhdangvb=N'" & ChuoiSql(ts_dinhdangvb) & "',kieusort=N'" & ChuoiSql(ts_kieusort) & "',pathsaoluu=N'" & ChuoiSql(ts_pathsaoluu) & "',hienmst=" & ts_hienmasothue & ",hienstk=" & ts_hienstk & ",hientenbanhang=" & ts_hientenbanhang & ",hiententhutruong=" & ts_hiententhutruong & ",trukhohang=" & ts_trukhohang & ",trukhohd=" & ts_trukhohd & ",nhapsolo=" & ts_bbnhapsolo & ",nhaphandung=" & ts_bbnhaphandung & ",chophepnhapngay=" & ts_chopepnhapngay & ",nhapgia=" & ts_nhapgia & ",dangnhap=" & ts_dangnhap & _
                            ",tinhsolamtron=" & ts_tinhsolamtron & ",tinhgiaxuat=" & ts_tinhgiaxuat & ",rangbuottienmat=" & ts_rangbuottienmat & _
                            ",sdhddt=" & ts_sdhddt & ", vatmd= N'" & ChuoiSql(ts_vatmd) & "', thanhtoanmd=N'" & ChuoiSql(ts_thanhtoanmd) & "', trunotheophieu=" & ts_trunotheophieu & ", amkho=" & ts_amkho & ", tinhgiabinhquan=" & ts_tinhgiabinhquan & ", tinhgiatheotongtien=" & ts_tinhgiatheotongtien & ", duyetphieu=" & ts_duyetphieu & ", diachimail=N'" & ChuoiSql(diachimail) & "', website=N'" & ChuoiSql(website) & "', tenviettat=N'" & ChuoiSql(tenviettat) & "', thangdausd=N'" & ChuoiSql(ts_thangdausd) & "', tuadepn=N'" & ChuoiSql(ts_tuadephieunhap) & "', tuadepx=N'" & ChuoiSql(ts_tuadephieuxuat) & "'"

        Else
            Reader.Close()
            ' This insert names no columns, so values are matched by position. Their order must
            ' follow the table's column order exactly, and a new column needs a value here as well
            ' as a set clause in the update.
            strSQL = "insert into tbl_confighethong values(N'" & ChuoiSql(ts_tendonvi) & "',N'" & ChuoiSql(ts_diachidonvi) & "',N'" & ChuoiSql(ts_dienthoaidv) & "',N'" & ChuoiSql(ts_diadanh) & "',N'" & ChuoiSql(ts_mstdv) & _
                           "',N'" & ChuoiSql(ts_stkdv) & "',N'" & ChuoiSql(ts_tenbanhang) & "',N'" & ChuoiSql(ts_tenthutruong) & "',N'" & ChuoiSql(ts_taikhoanhd) & "',N'" & ChuoiSql(ts_matkhauhd) & _
                           "',N'" & ChuoiSql(ts_taikhoanph) & "',N'" & ChuoiSql(ts_matkhauph) & "',N'" & ChuoiSql(ts_servicepublish) & "',N'" & ChuoiSql(ts_serviceprotalcal) & _
                           "',N'" & ChuoiSql(ts_servicebusiness) & "',N'" & ChuoiSql(ts_chukyso) & "',N'" & ChuoiSql(ts_mauhd) & "',N'" & ChuoiSql(ts_khhd) & "',N'" & ChuoiSql(ts_pathbackground) & "',N'" & ChuoiSql(ts_fontName) & "'," & ts_fontsize & ",N'" & ChuoiSql(ts_fontNamerp) & _
                           "'," & ts_fontsizerp & ",N'" & ChuoiSql(ts_pathlogo) & "',N'" & strText & "',N'" & strGrid & "'," & ts_phantramviewrp & _
                           "," & ts_sole & "," & ts_lenmamh & ",N'" & ChuoiSql(ts_dinhdangvb) & "',N'" & ChuoiSql(ts_kieusort) & "',N'" & ChuoiSql(ts_pathsaoluu) & "'," & ts_hienmasothue & "," & ts_hienstk & "," & ts_hientenbanhang & "," & ts_hiententhutruong & "," & ts_trukhohang & "," & ts_trukhohd & "," & ts_bbnhapsolo & "," & ts_bbnhaphandung & "," & ts_chopepnhapngay & "," & ts_nhapgia & "," & ts_dangnhap & "," & _
                           ts_tinhsolamtron & "," & ts_tinhgiaxuat & "," & ts_rangbuottienmat & _
                           "," & ts_sdhddt & ",N'" & ChuoiSql(ts_vatmd) & "',N'" & ChuoiSql(ts_thanhtoanmd) & "'," & ts_trunotheophieu & ", " & ts_amkho & ", " & ts_tinhgiabinhquan & ", " & ts_tinhgiatheotongtien & ", " & ts_duyetphieu & ",N'" & ChuoiSql(diachimail) & "',N'" & ChuoiSql(website) & "',N'" & ChuoiSql(tenviettat) & "',N'" & ChuoiSql(ts_thangdausd) & "',N'" & ChuoiSql(ts_tuadephieunhap) & "',N'" & ChuoiSql(ts_tuadephieuxuat) & "')"

        End If
        ' The settings write runs before the journal entry, so if it raises an exception the
        ' handler stops before anything is logged or refreshed.
        Mydata.ExeCuteNonquery(strSQL)
        ' The journal row holds the value from ngaythaotac, the current account, a fixed action
        ' text, then the old and new settings text, matched by position to the columns of
        ' tbl_nhatky.
        strSQL = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & ChuoiSql(taikhoan) & "',N'Cập nhật tham số hệ thống',N'" & ChuoiSql(strcapnhatcu) & "',N'" & ChuoiSql(strcapnhatmoi) & "')"
        Mydata.ExeCuteNonquery(strSQL)
        ' The main form gets the new unit name and fonts only after both writes; then this form
        ' closes.
        frmMain.lblDonVi.Caption = "Cấp cho: " & ts_tendonvi
        SetFont()
        frmMain.setFont()
        MsgBox("Tham số đã được cập nhật xong")
        Me.Close()


    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, e.g. a'b becomes
    ''' a''b. Nothing is returned unchanged, and the &amp; operator then adds it as an empty string.
    ''' </summary>
    Private Function ChuoiSql(ByVal giatri As String) As String
        If giatri Is Nothing Then
            Return giatri
        End If
        Return giatri.Replace("'", "''")
    End Function


    Private Sub frmCaiDatThamSo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Fonts are applied first; LoadDulieu then fills the controls.
        SetFont()
        LoadDulieu()
    End Sub

    Private Sub frmCaiDatThamSo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes without saving, since nothing from the controls reaches the shared values
        ' unless cmdCapnhat_Click runs.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        ' Like Escape, this closes without saving.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter moves to the next field in tab order. The number flag is set for any key that is not
    ''' a digit, Backspace or Delete; txtSole_KeyPress then swallows that character in the three
    ''' numeric boxes.
    ''' </summary>
    Private Sub txtTenViettat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenViettat.KeyDown, txtDiachi.KeyDown, txtDienthoai.KeyDown, txtDiadanh.KeyDown, txtMST.KeyDown, txtSoTK.KeyDown, txtDiachiMail.KeyDown, txtWebsite.KeyDown, txtTenBH.KeyDown, txtTenTT.KeyDown, _
            txtTKHD.KeyDown, txtMKHD.KeyDown, txtTKPH.KeyDown, txtMKPH.KeyDown, txtServicepublish.KeyDown, txtServiceProtalcal.KeyDown, txtServiceBusiness.KeyDown, txtChuKS.KeyDown, txtMauHD.KeyDown, txtKHHD.KeyDown, _
            pathHinhnen.KeyDown, btFontHT.KeyDown, btFontRP.KeyDown, pathHinhlogo.KeyDown, pMauGrid.KeyDown, pMauText.KeyDown, txtPTrp.KeyDown, txtSole.KeyDown, txtLenMaMH.KeyDown, cobDinhdang.KeyDown, cobKieusort.KeyDown, pathSaoluu.KeyDown, _
            chkHienMST.KeyDown, chkHienSTK.KeyDown, chkHTBH.KeyDown, chkHTTT.KeyDown, chkTrukhohang.KeyDown, chkTrukhoHD.KeyDown, chkNhapSoLo.KeyDown, chkNhapHanDung.KeyDown, chkChonNgayNX.KeyDown, chkNhapgia.KeyDown, chkDangnhap.KeyDown, _
            chkTinhtruoc.KeyDown, chkTinhsau.KeyDown, chkXuatChuavat.KeyDown, chkXuatCoVat.KeyDown, chkRangBuotTienMat.KeyDown, chkHDDT.KeyDown, txtVatMD.KeyDown, cobHTTTMD.KeyDown, _
            chkTrunoTheophieu.KeyDown, chkAmkho.KeyDown, chkTinhGiaBQ.KeyDown, chkTinhgiaTheoTongTien.KeyDown, chkDuyetPhieu.KeyDown, txtThangDau.KeyDown
        ' With key codes: the letter A (65) is above D9 (57) and below NumPad0 (96), so number
        ' becomes True. D5 (53) and NumPad3 (99) fall inside a digit range and give False, and
        ' Backspace and Delete give False.
        number = e.KeyCode <> Keys.Back And e.KeyCode <> Keys.Delete And (e.KeyCode < Keys.D0 Or (e.KeyCode > Keys.D9 And e.KeyCode < Keys.NumPad0) Or e.KeyCode > Keys.NumPad9)
        ' SelectNextControl moves forward among tab stops only, skips nested children, and wraps
        ' from the last field back to the first.
        If e.KeyCode = Keys.Enter Then Me.SelectNextControl(sender, True, True, False, True)
    End Sub

    ''' <summary>
    ''' KeyDown runs before KeyPress for the same keystroke, so this reads the flag just set for
    ''' that key. Setting Handled drops the character, and clearing the flag keeps it from affecting
    ''' a later key.
    ''' </summary>
    Private Sub txtSole_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSole.KeyPress, txtPTrp.KeyPress, txtLenMaMH.KeyPress
        If number = True Then
            e.Handled = True
            number = False
        End If
    End Sub

    ''' <summary>
    ''' The two rounding boxes, and the two sale-price boxes, act as one choice: checking one
    ''' unchecks the other (the same pairing LoadDulieu and cmdCapnhat_Click use).
    ''' </summary>
    Private Sub chkTinhtruoc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTinhtruoc.CheckedChanged, chkTinhsau.CheckedChanged
        ' Setting the other box raises its own CheckedChanged, which sets this box to the value it
        ' already has. Because nothing changes, the back-and-forth stops after one round.
        If sender Is chkTinhtruoc Then chkTinhsau.Checked = Not chkTinhtruoc.Checked Else chkTinhtruoc.Checked = Not chkTinhsau.Checked
    End Sub

    Private Sub chkXuatChuavat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkXuatChuavat.CheckedChanged, chkXuatCoVat.CheckedChanged
        ' Same either-or pairing for the two sale-price boxes; cmdCapnhat_Click reads only
        ' chkXuatChuavat.
        If sender Is chkXuatChuavat Then chkXuatCoVat.Checked = Not chkXuatChuavat.Checked Else chkXuatChuavat.Checked = Not chkXuatCoVat.Checked
    End Sub

    ''' <summary>
    ''' The font buttons show the chosen font name and the size box beside each one gets its size,
    ''' which cmdCapnhat_Click reads back with CInt.
    ''' </summary>
    Private Sub btFontHT_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles btFontHT.ButtonClick
        ' Cancel leaves both the name and the size fields as they were.
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        btFontHT.Text = FontDialog1.Font.Name
        ' CInt rounds the dialog's size to a whole number, with halves going to the even side:
        ' 8.25 gives 8, 10.5 gives 10, 11.5 gives 12.
        txtCochuHT.Text = CInt(FontDialog1.Font.Size)
    End Sub

    Private Sub btFontRP_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles btFontRP.ButtonClick
        ' FontDialog1 is shared with the screen-font button, so it opens on whatever font was last
        ' picked with either button.
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        btFontRP.Text = FontDialog1.Font.Name
        txtCochuRP.Text = CInt(FontDialog1.Font.Size)
    End Sub

    ''' <summary>
    ''' One handler serves both the background and logo fields. sender is written through late
    ''' binding, so the path lands in whichever edit was clicked.
    ''' </summary>
    Private Sub pathHinhnen_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles pathHinhnen.ButtonClick, pathHinhlogo.ButtonClick
        OpenFileDialog1.Title = "Chọn hình"
        OpenFileDialog1.Filter = "Hình ảnh|*.jpg;*.jpeg;*.png;*.bmp;*.gif|Tất cả|*.*"
        ' Clearing FileName keeps the dialog from showing the previously picked file.
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        sender.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub pathSaoluu_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles pathSaoluu.ButtonClick
        ' Only OK changes the backup path; cancelling leaves the field as it was.
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then pathSaoluu.Text = FolderBrowserDialog1.SelectedPath
    End Sub

End Class
