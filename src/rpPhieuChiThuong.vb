' Fills the report's header and footer labels just before it prints, taking the unit name, address
' and phone from shared settings in ModuleBien, plus the program version and the signed-in account
' name. When a report font name is configured, most labels are restyled from that name and size,
' with title lines two points larger and key fields bold or italic. A logo is loaded from a
' configured file path when that file exists.
Imports DevExpress.XtraReports.UI
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Public Class rpPhieuChiThuong
    ''' <summary>
    ''' Runs on each BeforePrint, so the labels show the ModuleBien values current at print time
    ''' rather than when the report object was created.
    ''' </summary>
    Private Sub rpPhieuChiThuong_BeforePrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles Me.BeforePrint

        Me.lblDonVi.Text = ModuleBien.ts_tendonvi
        Me.lblDiaChi.Text = "Địa chỉ: " & ModuleBien.ts_diachidonvi
        Me.lblDienThoai.Text = "Điện thoại: " & ModuleBien.ts_dienthoaidv


        ' An empty font name skips all restyling and keeps the designer fonts. Sizes come from
        ' ts_fontsizerp: a size of 10 gives 12-point bold headings and 10-point bold fields.
        If ModuleBien.ts_fontNamerp <> "" Then
            Me.lblDonVi.Font = New System.Drawing.Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp + 2, System.Drawing.FontStyle.Bold)
            ' The same shared Font object from ModuleBien is assigned to every plain-text label.
            Me.lblDiaChi.Font = ModuleBien.ts_myFontrp
            Me.lblDienThoai.Font = ModuleBien.ts_myFontrp
            Me.lblTuaDe.Font = New System.Drawing.Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp + 2, System.Drawing.FontStyle.Bold)

            Me.lblNgayLap.Font = ModuleBien.ts_myFontrp
            Me.lblSoQuyen.Font = New System.Drawing.Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, System.Drawing.FontStyle.Bold)
            Me.lblSoPhieu.Font = New System.Drawing.Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, System.Drawing.FontStyle.Bold)
            Me.lblNo.Font = ModuleBien.ts_myFontrp
            Me.lblCo.Font = ModuleBien.ts_myFontrp
            'Them code
            Me.lblTenNguoiNop.Font = New System.Drawing.Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, System.Drawing.FontStyle.Bold)
            Me.lblDiaChiNop.Font = ModuleBien.ts_myFontrp
            Me.lblDT.Font = ModuleBien.ts_myFontrp
            Me.lblTK.Font = ModuleBien.ts_myFontrp
            Me.lblNganhang.Font = ModuleBien.ts_myFontrp
            Me.lblLyDo.Font = ModuleBien.ts_myFontrp
            Me.lblSoTien.Font = New System.Drawing.Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, System.Drawing.FontStyle.Bold)
            Me.lblCTGoc.Font = ModuleBien.ts_myFontrp
            Me.chkTienGui.Font = ModuleBien.ts_myFontrp

            Me.lblNgayIn.Font = New System.Drawing.Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, System.Drawing.FontStyle.Italic)

            Me.lblGiamDoc.Font = New System.Drawing.Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, System.Drawing.FontStyle.Bold)
            Me.lblTuaDe.Font = New System.Drawing.Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp + 2, System.Drawing.FontStyle.Bold)
            Me.lblNguoiNop.Font = New System.Drawing.Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, System.Drawing.FontStyle.Bold)
            Me.lblThuQuy.Font = New System.Drawing.Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, System.Drawing.FontStyle.Bold)

        End If

        Dim AppVersion As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision

        Me.lblVersion.Text = "Phần mềm " & ModuleBien.tenphanmem & " version: " & AppVersion
        Me.lblTaikhoan.Text = "Tài khoản in: " & ModuleBien.tennvdn

        If ModuleBien.ts_pathlogo <> "" Then

            If IO.File.Exists(ModuleBien.ts_pathlogo) Then
                ' The bytes are read fully before the image is built, so the file is closed
                ' afterwards. A missing file leaves the logo as designed.
                plogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(ModuleBien.ts_pathlogo)))
            End If
        End If

    End Sub

End Class
