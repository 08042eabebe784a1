' Runs the main form's startup: it loads configuration, builds fonts, shows the splash form, sets
' the licence labels and flags, and then takes one of two paths depending on ts_dangnhap. With
' login required, the menus are turned off, the login dialog runs and permissions are loaded for
' manvdn. Otherwise the menus are turned on except the admin items, and the employee row for
' taikhoan is looked up or created, along with a first department if none exists. The registry
' helpers report errors in a message box, and DongmoMenu switches menus on or off while the splash
' is showing.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub Khoidong()
        Dim cls As New ClsDuLieu
        cls.LoadConfig()
        cls.LoadConfigHD()

        ' Each font is rebuilt only when its name is set; with an empty name the earlier font
        ' object stays, and setFont then applies whatever is held.
        If (ts_fontName <> "") Then
            ts_myFont = New System.Drawing.Font(ts_fontName, ts_fontsize, System.Drawing.FontStyle.Regular)
        End If
        If (ts_fontNamerp <> "") Then
            ts_myFontrp = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Regular)
        End If

        setFont()

        ' DoEvents lets the splash paint before the blocking work below.
        nhanflash = "Đang khởi động..."
        frmFlash.Show()
        Application.DoEvents()

        ' From the captions: 1 is time-limited, 2 is unlimited and 3 is trial; any other value
        ' leaves both captions as they were.
        Select Case loaibq
            Case 1
                lblLoaibq.Caption = "Bản quyền có thời hạn"
                lblsongay.Caption = "Hạn dùng: " & songaysdpm
            Case 2
                lblLoaibq.Caption = "Bản quyền không thời hạn"
                lblsongay.Caption = "Hạn dùng: Còn hạn"
            Case 3
                lblLoaibq.Caption = "Bản dùng thử"
                lblsongay.Caption = "Hạn dùng: " & songaysdpm
        End Select
        ' Day count picks the colour, e.g. 0 or below is dark red, 7 is red and 15 is green. At 0
        ' or below with type 2, the two flags are not assigned and keep their previous values.
        If (songaysdpm <= 0) Then
            lblsongay.ItemAppearance.Normal.BackColor = Color.DarkRed
            lblsongay.ItemAppearance.Hovered.BackColor = Color.DarkRed
            lblsongay.ItemAppearance.Pressed.BackColor = Color.DarkRed
            lblsongay.ItemAppearance.Disabled.BackColor = Color.DarkRed
            If (loaibq <> 2) Then
                loibanquyen = True
                hetbanquyen = True
            End If
        Else
            loibanquyen = False
            hetbanquyen = False
            If (songaysdpm <= 10) Then
                lblsongay.ItemAppearance.Normal.BackColor = Color.Red
                lblsongay.ItemAppearance.Hovered.BackColor = Color.Red
                lblsongay.ItemAppearance.Pressed.BackColor = Color.Red
                lblsongay.ItemAppearance.Disabled.BackColor = Color.Red

            Else
                lblsongay.ItemAppearance.Normal.BackColor = Color.Green
                lblsongay.ItemAppearance.Hovered.BackColor = Color.Green
                lblsongay.ItemAppearance.Pressed.BackColor = Color.Green
                lblsongay.ItemAppearance.Disabled.BackColor = Color.Green
            End If
        End If

        ' The splash is closed before the modal login so it does not stay over the dialog; manvdn
        ' is read only after ShowDialog returns.
        If (ts_dangnhap = 1) Then
            frmFlash.Close()
            Application.DoEvents()
            DongmoMenu(False)
            frmLogin.ShowDialog()
            Loadquyen(manvdn)
        Else
            ' DongmoMenu(True) must come first, because it would otherwise re-enable the admin
            ' items switched off just below.
            DongmoMenu(True)
            mnCaiDatThamSo.Enabled = False
            mnDuyetXoaSua.Enabled = False
            mnPhanQuyen.Enabled = False
            mnMoKetNoi.Enabled = False
            mnDangXuat.Enabled = False
            mnDoiMatKhau.Enabled = False
            ' Any one department code is taken so that a newly created user has a department to
            ' belong to.
            Dim qr As String = "select top 1 mabp from tbl_bophan"
            Dim rs As SqlClient.SqlDataReader = cls.ExeCuteReader(qr)
            If (rs.Read) Then
                Dim s As String = rs.GetString(0)
                ' Single quotes are doubled so the account name stays one SQL string literal.
                qr = "select manv, hoten from tbl_nhanvien where taikhoan=N'" & Replace(taikhoan, "'", "''") & "'"
                Dim rs1 As SqlClient.SqlDataReader = cls.ExeCuteReader(qr)

                If (rs1.Read()) Then
                    manvdn = rs1.GetString(0)
                    tennvdn = rs1.GetString(1)
                    rs1.Close()
                Else
                    rs1.Close()
                    ' The lookup reader is closed before NextId and the insert run on the same
                    ' helper object.
                    manvdn = cls.NextId("tbl_nhanvien", "manv", 5)
                    tennvdn = "user"
                    'Tạo tk k đăng nhap
                    qr = "insert into tbl_nhanvien values(N'" & Replace(manvdn, "'", "''") & "',N'" & tennvdn & "',1980,N'Nam',N'Phường Mẫu, Tỉnh Mẫu',N'0900000000',N'user',N'mIpCJqg5rXT8Wf4vUrAsag==',N'" & Replace(s, "'", "''") & "')"
                    cls.ExeCuteNonquery(qr)
                End If
            Else
                ' With no departments at all, department '01' is created first and the new user is put in it.
                rs.Close()
                ' Fixed to "01" to match the department row inserted just below.
                Dim phongban As String
                phongban = "01"
                qr = "insert into tbl_bophan values(N'01',N'Ban giám đốc',0)"
                cls.ExeCuteNonquery(qr)
                manvdn = cls.NextId("tbl_nhanvien", "manv", 5)
                tennvdn = "user"
                'Tạo tk k đăng nhap
                qr = "insert into tbl_nhanvien values(N'" & Replace(manvdn, "'", "''") & "',N'" & tennvdn & "',1980,N'Nam',N'Phường Mẫu, Tỉnh Mẫu',N'0900000000',N'user',N'mIpCJqg5rXT8Wf4vUrAsag==',N'" & phongban & "')"
                cls.ExeCuteNonquery(qr)
            End If
            ' This branch closes the splash itself; the login branch closed it before showing the
            ' dialog.
            frmFlash.Close()
            Application.DoEvents()
        End If

        ' Set after both branches, so it shows the account as it stands once login or lookup is
        ' done.
        lblUser.Caption = "Tài khoản: " & taikhoan
        lblDonVi.Caption = "Cấp cho: " & ts_tendonvi
    End Sub

    ''' <summary>
    ''' Opens the subkey for writing and creates it when absent. Failures are only shown in a
    ''' message box and not rethrown, so the caller cannot tell whether the value was written.
    ''' </summary>
    Private Sub WriteRegistry(ByVal ParentKey As Microsoft.Win32.RegistryKey, _
                    ByVal SubKey As String, ByVal ValueName As String, _
                    ByVal Value As Object)
        Try
            Dim regkey As Microsoft.Win32.RegistryKey
            regkey = ParentKey.OpenSubKey(SubKey, True)
            If regkey Is Nothing Then
                regkey = ParentKey.CreateSubKey(SubKey)
            End If
            regkey.SetValue(ValueName, Value)
        Catch ex As Exception
            MsgBox("Lỗi ghi registry: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' When the subkey is missing, the thrown exception is caught at once and Value is left
    ''' unchanged, so callers should set a default before calling. A missing value name yields
    ''' Nothing from GetValue.
    ''' </summary>
    Private Sub ReadRegistry(ByVal ParentKey As Microsoft.Win32.RegistryKey, _
                    ByVal SubKey As String, ByVal ValueName As String, _
                    ByRef Value As Object)
        Try
            Dim regkey As Microsoft.Win32.RegistryKey
            regkey = ParentKey.OpenSubKey(SubKey, True)
            If regkey Is Nothing Then
                Throw New System.Exception("Khoá registry không tồn tại")
            End If
            Value = regkey.GetValue(ValueName)
        Catch ex As Exception
            MsgBox("Lỗi đọc registry: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the enabled state of the menu and toolbar items to gt while the splash is shown with
    ''' its own caption. Since it closes the splash at the end, a caller that showed the splash
    ''' earlier finds it closed afterwards.
    ''' </summary>
    Public Sub DongmoMenu(ByVal gt As Boolean)
        nhanflash = "Đóng mở mennu..."
        frmFlash.Show()
        Application.DoEvents()
        Me.mnCaiDatThamSo.Enabled = gt
        Me.mnDuyetXoaSua.Enabled = gt
        Me.mnNhatKy.Enabled = gt
        Me.mnMoKetNoi.Enabled = gt
        Me.mnBanQuyen.Enabled = gt
        Me.mnPhanQuyen.Enabled = gt
        Me.mnDangXuat.Enabled = gt
        Me.mnDoiMatKhau.Enabled = gt

        Me.mnSaoLuu.Enabled = gt
        Me.mnPhucHoi.Enabled = gt

        Me.mnPhongBan.Enabled = gt
        Me.mnNhanVien.Enabled = gt
        Me.mnNhaCungCap.Enabled = gt
        Me.mnKhachHang.Enabled = gt
        Me.mnNhaSanXuat.Enabled = gt
        Me.mnNuocSanXuat.Enabled = gt
        Me.mnLoai.Enabled = gt
        Me.mnMatHang.Enabled = gt
        Me.mnHangHoaDauKy.Enabled = gt
        Me.mnHoaDonDauKy.Enabled = gt
        Me.mnTienMatDauKy.Enabled = gt
        Me.mnCongNoMuaDauKy.Enabled = gt
        Me.mnCongNoBanDauKy.Enabled = gt
        Me.mnHoaDonNhap.Enabled = gt
        Me.mnHoaDonXuat.Enabled = gt
        Me.mnHoaDonDienTu.Enabled = gt
        Me.mnPhieuThu.Enabled = gt
        Me.mnPhieuChi.Enabled = gt
        Me.mnCongNoMua.Enabled = gt
        Me.mnCongNoBan.Enabled = gt
        Me.mnSoQuyTienMat.Enabled = gt
        Me.mnDoanhThu.Enabled = gt
        Me.mnNhapXuatTon.Enabled = gt
        Me.mnTheKho.Enabled = gt
        Me.mnKetChuyen.Enabled = gt

        Me.mnBaoCaoHoaDonNhap.Enabled = gt
        Me.mnBaoCaoHoaDonXuat.Enabled = gt
        Me.mnBaoCaoHoaDonDienTu.Enabled = gt
        Me.mnBaoCaoMuaVao.Enabled = gt
        Me.mnBaoCaoBanRa.Enabled = gt
        Me.mnBaoCaoNXT.Enabled = gt

        Me.barMuavao.Enabled = gt
        Me.barBanra.Enabled = gt
        Me.barHoaDonNhap.Enabled = gt
        Me.barHoaDonXuat.Enabled = gt
        Me.barHoaDonDienTu.Enabled = gt

        ' These three are forced off whatever gt is, so even DongmoMenu(True) leaves backup,
        ' restore and carry-forward disabled.
        Me.mnSaoLuu.Enabled = False
        Me.mnPhucHoi.Enabled = False
        Me.mnKetChuyen.Enabled = False

        ' DoEvents after closing lets the form repaint with the new menu states.
        frmFlash.Close()
        Application.DoEvents()
    End Sub

End Class
