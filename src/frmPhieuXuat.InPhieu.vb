' Builds and previews the printed goods-issue slip in A4 and A5 layouts. It also handles the slip
' form's salesperson lookup, keyboard moves between entry fields, the promotion toggle, the grid
' context menu, and the buttons that send delete or edit requests. Both print handlers run the
' same sequence: show the splash, fill header labels from ModuleBien values and form controls,
' read the customer row, bind the detail band to a query on vPhieuXuat for the current txtID,
' render, then hand the document to an MDI child viewer. The salesperson handlers share manvcu and
' ModuleBien.cochon: Enter records both, and Leave reads them. The request buttons set
' ModuleBien.ts_guiyeucau before opening frmInButBox.
Imports System.Data.SqlClient

Partial Public Class frmPhieuXuat
    Inherits System.Windows.Forms.Form

    Private Sub cmdInA4_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdInA4.ItemClick
        If Me.txtSoPhieu.Text = "" Then
            MsgBox("Không có dữ liệu cần in")
            Exit Sub
        Else
            ' Application.DoEvents lets the splash paint before the blocking label filling,
            ' queries and rendering start.
            ModuleBien.nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()
        End If
        
        Dim lpP As New rpPhieuxuat
        Dim dl As New ClsDuLieu
        lpP.lblDonVi.Text = ModuleBien.ts_tendonvi
        lpP.lblDiaChi.Text = ModuleBien.ts_diachidonvi
        lpP.lblDienThoai.Text = "ĐT: " + ModuleBien.ts_dienthoaidv
        lpP.lblMST.Text = "MST: " + ModuleBien.ts_mstdv
        lpP.lblTaikhoanDV.Text = "Tài khoản: " + ModuleBien.ts_stkdv
        lpP.lblEmail.Text = "Email: " + ModuleBien.diachimail
        lpP.lblWebsite.Text = "Website: " + ModuleBien.website
        ' The date is built from its parts with no zero padding, so day 5 of month 3 prints as
        ' "ngày 5 tháng 3 năm" followed by the year.
        lpP.lblNgaylap.Text = ModuleBien.ts_diadanh + ", ngày " & Me.dNgayLap.DateTime.Day & " tháng " & Me.dNgayLap.DateTime.Month & " năm " & Me.dNgayLap.DateTime.Year
        lpP.lblSoPhieu.Text = "Số: " + Me.txtSoPhieu.Text
        ' Only xuathuy = 1 gets the fixed disposal title; every other value prints the configured
        ' ts_tuadephieuxuat title.
        If xuathuy = 1 Then
            lpP.lblTuaDe.Text = "PHIẾU XUẤT HUỶ HÀNG HOÁ"
        Else : lpP.lblTuaDe.Text = ModuleBien.ts_tuadephieuxuat
        End If
        lpP.lblThanhtoan.Text = "Thanh toán: " + cobHTTT.Text
        lpP.lblNguoiMua.Text = "Người mua: " + Me.txtNguoiMua.Text
        lpP.lblLapBang.Text = "Đại diện " + ModuleBien.tenviettat
        lpP.lblTaikhoanTao.Text = "Nhân viên lập: " + dl.Laytendangnhap(manvlap)

        ' Single quotes in the customer code are doubled so the code stays inside the N'' Unicode
        ' literal.
        Dim sqlKH As String = "select tenkh, diachi, dienthoai, mst from tbl_khachhang where makh=N'" + Replace(Me.txtMaKH.Text, "'", "''") + "'"
        Dim drKH As SqlDataReader
        drKH = dl.ExeCuteReader(sqlKH)
        ' GetString expects non-null text in the name column; a NULL address, phone or tax code
        ' prints empty. With no match, the labels keep only their captions.
        If drKH.Read = True Then
            lpP.lblDonViMua.Text = "Khách hàng: " + drKH.GetString(0)
            lpP.lblDiachiKH.Text = "Địa chỉ: " + drKH(1).ToString()
            lpP.lblDT.Text = "SĐT: " + drKH(2).ToString()
            lpP.lblMSTKH.Text = "MST: " + drKH(3).ToString()
        Else
            lpP.lblDonViMua.Text = "Khách hàng:"
            lpP.lblDiachiKH.Text = "Địa chỉ:"
            lpP.lblDT.Text = "SĐT:"
            lpP.lblMSTKH.Text = "MST:"
        End If
        drKH.Close()

        lpP.lblNhanvien.Text = "Nhân viên sell: " + Me.txtTenNV.Text
        lpP.lblTaikho.Text = "Xuất tại kho: " + ModuleBien.ts_tendonvi
        lpP.lblGhichu.Text = "Ghi chú: " + Me.txtGhichu.Text

        ' The binding path prefix must match customSqlQuery1.Name and DataMember set below. The
        ' format takes ts_sole as the decimal count: with ts_sole = 2 the format is {0:n2}, so
        ' 1234.5 shows with two decimals and group separators.
        lpP.txtDonGia.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Đơn giá", "{0:n" & ModuleBien.ts_sole & "}")})
        ' Math.Round rounds half to even, so 12500.5 becomes 12500 and 12501.5 becomes 12502. The
        ' result is converted to text before the words conversion fills lblBangchu.
        Dim tt As String = Math.Round(Me.txtTongtien.EditValue)
        lpP.lblBangchu.Text = "Bằng chữ: " & ModuleBien.DoiDonVi.vndABC(tt)
        ' VAT and total are copied as the form displays them, not recomputed, so the printout
        ' matches the screen.
        lpP.lblTienvat.Text = "Tiền vat (" + Me.cobVat.Text + " %):"
        lpP.txtTienvat.Text = Me.txtTienVat.Text
        lpP.txtTongtien.Text = Me.txtTongtien.Text

        ' The report opens its own connection from the ModuleBien server, database and login
        ' values, using SQL Server authentication.
        Dim connectionParameters As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(ModuleBien.servername, ModuleBien.databasename, ModuleBien.taikhoankn, ModuleBien.matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
        Dim sqlDataSource1 As New DevExpress.DataAccess.Sql.SqlDataSource(connectionParameters)
        Dim customSqlQuery1 As New DevExpress.DataAccess.Sql.CustomSqlQuery()
        customSqlQuery1.Name = "CustomSqlQuery"
        ' Val turns the ID text into a number: "12abc" gives 12 and empty text gives 0. order by
        ' stt fixes the detail row order.
        customSqlQuery1.Sql = "SELECT * FROM vPhieuXuat where id=" & Val(Me.txtID.Text) & " order by stt"
        sqlDataSource1.Queries.Add(customSqlQuery1)
        lpP.DataSource = sqlDataSource1
        lpP.DataMember = "CustomSqlQuery"

        ' Rendering now, before the viewer opens, keeps the splash up while the detail query runs.
        lpP.CreateDocument()

        Dim fIn As New frmIn
        fIn.Text = "In phiếu xuất kho"
        fIn.DocumentViewer1.DocumentSource = lpP
        fIn.cmdCauHinh.Enabled = False
        ' The preview is a non-modal MDI child of frmMain, so this handler finishes and closes the
        ' splash while the preview stays open.
        fIn.MdiParent = frmMain
        fIn.Show()
        fIn.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Same sequence as the A4 handler, except the date label uses dNgayLap's display text with no
    ''' place name. Email and website are also set after the buyer label.
    ''' </summary>
    Private Sub cmdInA5_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdInA5.ItemClick
        If Me.txtSoPhieu.Text = "" Then
            MsgBox("Vui lòng chọn dữ liệu cần in")
            Exit Sub
        Else
            ModuleBien.nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()
        End If

        Dim lpA5 As New rpPhieuxuatA5
        Dim dl As New ClsDuLieu
        lpA5.lblDonVi.Text = ModuleBien.ts_tendonvi
        lpA5.lblDiaChi.Text = ModuleBien.ts_diachidonvi
        lpA5.lblDienThoai.Text = "ĐT: " + ModuleBien.ts_dienthoaidv
        lpA5.lblMST.Text = "MST: " + ModuleBien.ts_mstdv
        lpA5.lblTaikhoanDV.Text = "Tài khoản: " + ModuleBien.ts_stkdv
        lpA5.lblNgaylap.Text = "Ngày lập: " + Me.dNgayLap.Text
        lpA5.lblSoPhieu.Text = "Số: " + Me.txtSoPhieu.Text
        If xuathuy = 1 Then
            lpA5.lblTuaDe.Text = "PHIẾU XUẤT HUỶ HÀNG HOÁ"
        Else : lpA5.lblTuaDe.Text = ModuleBien.ts_tuadephieuxuat
        End If
        lpA5.lblThanhtoan.Text = "Thanh toán: " + cobHTTT.Text
        lpA5.lblNguoiMua.Text = "Người mua: " + Me.txtNguoiMua.Text
        lpA5.lblEmail.Text = "Email: " + ModuleBien.diachimail
        lpA5.lblWebsite.Text = "Website: " + ModuleBien.website

        lpA5.lblLapBang.Text = "Đại diện " + ModuleBien.tenviettat
        lpA5.lblTaikhoanTao.Text = "Nhân viên lập: " + dl.Laytendangnhap(manvlap)

        ' Single quotes are doubled for the same reason as in the A4 query.
        Dim sqlKH As String = "select tenkh, diachi, dienthoai, mst from tbl_khachhang where makh=N'" + Replace(Me.txtMaKH.Text, "'", "''") + "'"
        Dim drKH As SqlDataReader
        drKH = dl.ExeCuteReader(sqlKH)
        If drKH.Read = True Then
            lpA5.lblDonViMua.Text = "Khách hàng: " + drKH.GetString(0)
            lpA5.lblDiachiKH.Text = "Địa chỉ: " + drKH(1).ToString()
            lpA5.lblDT.Text = "SĐT: " + drKH(2).ToString()
            lpA5.lblMSTKH.Text = "MST: " + drKH(3).ToString()
        Else
            lpA5.lblDonViMua.Text = "Khách hàng:"
            lpA5.lblDiachiKH.Text = "Địa chỉ:"
            lpA5.lblDT.Text = "SĐT:"
            lpA5.lblMSTKH.Text = "MST:"
        End If
        drKH.Close()

        lpA5.lblNhanvien.Text = "Nhân viên sell: " + Me.txtTenNV.Text
        lpA5.lblTaikho.Text = "Xuất tại kho: " + ModuleBien.ts_tendonvi
        lpA5.lblGhichu.Text = "Ghi chú: " + Me.txtGhichu.Text

        lpA5.txtDonGia.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Đơn giá", "{0:n" & ModuleBien.ts_sole & "}")})
        ' Rounding here is also half to even, as in the A4 handler.
        Dim tt As String = Math.Round(Me.txtTongtien.EditValue)
        lpA5.lblBangchu.Text = "Bằng chữ: " & ModuleBien.DoiDonVi.vndABC(tt)
        lpA5.lblTienvat.Text = "Tiền vat (" + Me.cobVat.Text + " %):"
        lpA5.txtTienvat.Text = Me.txtTienVat.Text
        lpA5.txtTongtien.Text = Me.txtTongtien.Text

        Dim connectionParameters As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(ModuleBien.servername, ModuleBien.databasename, ModuleBien.taikhoankn, ModuleBien.matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
        Dim sqlDataSource1 As New DevExpress.DataAccess.Sql.SqlDataSource(connectionParameters)
        Dim customSqlQuery1 As New DevExpress.DataAccess.Sql.CustomSqlQuery()
        customSqlQuery1.Name = "CustomSqlQuery"
        ' A non-numeric ID becomes 0 through Val, as in the A4 query.
        customSqlQuery1.Sql = "SELECT * FROM vPhieuXuat where id=" & Val(Me.txtID.Text) & " order by stt"
        sqlDataSource1.Queries.Add(customSqlQuery1)
        lpA5.DataSource = sqlDataSource1
        lpA5.DataMember = "CustomSqlQuery"

        lpA5.CreateDocument()

        Dim fIn As New frmIn
        fIn.Text = "In phiếu xuất kho"
        fIn.DocumentViewer1.DocumentSource = lpA5
        fIn.cmdCauHinh.Enabled = False
        fIn.MdiParent = frmMain
        fIn.Show()
        fIn.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Checking the promotion box zeroes the line total. Unchecking it restores quantity times unit
    ''' price, e.g. 3 × 15000 = 45000. Val yields 0 for an empty field.
    ''' </summary>
    Private Sub chkKhuyenMai_CheckStateChanged(sender As Object, e As System.EventArgs) Handles chkKM.CheckStateChanged
        If Me.chkKM.Checked = True Then
            Me.txtTT.EditValue = 0
        Else
            Me.txtTT.EditValue = Val(Me.txtSL.EditValue) * Val(Me.txtDonGia.EditValue)
        End If
    End Sub

    ''' <summary>
    ''' The code held on entry lets txtMaNV_Leave tell whether the user changed it. Clearing cochon
    ''' makes Leave run its lookup unless cochon is set True before focus leaves.
    ''' </summary>
    Private Sub txtMaNV_Enter(sender As Object, e As System.EventArgs) Handles txtMaNV.Enter
        manvcu = txtMaNV.Text
        ModuleBien.cochon = False
        ToolTip.Show("Nhấn phím Enter để chọn nhân viên", txtMaNV)
    End Sub

    ''' <summary>
    ''' Empty text only clears the name. While cmdLuu is enabled no lookup runs here, and the name
    ''' is resolved in txtMaNV_Leave instead.
    ''' </summary>
    Private Sub txtMaNV_TextChanged(sender As Object, e As System.EventArgs) Handles txtMaNV.TextChanged
        If txtMaNV.Text = "" Then
            txtTenNV.Text = ""
            Exit Sub
        End If
        If cmdLuu.Enabled = True Then
            Exit Sub
        End If

        Dim dl As New ClsDuLieu
        ' Unlike the Leave queries, this lookup has no admin filter.
        Dim sql As String = "SELECT hoten FROM dbo.tbl_nhanvien where manv=N'" + Replace(txtMaNV.Text, "'", "''") + "'"
        Dim dr = dl.ExeCuteReader(sql)
        If dr.Read = True Then
            txtTenNV.Text = dr.GetString(0)
            dr.Close()
        Else
            dr.Close()
            MsgBox("Không tìm thấy nhân viên có mã số: " + txtMaNV.Text)
            ' Clearing the code re-enters this handler through the empty branch, which clears the
            ' name again.
            txtMaNV.Text = ""
            txtTenNV.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter on an empty code opens frmNhanVien modally with bienchon set to "phieuxuat". A filled
    ''' code just moves on to the note field. Left arrow with the caret at position 0 steps back to
    ''' the customer code.
    ''' </summary>
    Private Sub txtMaNV_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtMaNV.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtMaNV.Text = "" Then
                ToolTip.RemoveAll()
                ModuleBien.bienchon = "phieuxuat"
                Dim fChonNv As New frmNhanVien
                fChonNv.StartPosition = FormStartPosition.CenterScreen
                fChonNv.ShowDialog()
                fChonNv.Dispose()
            End If
            txtGhichu.Focus()
            Exit Sub
        End If
        If e.KeyCode = Keys.Left And txtMaNV.SelectionStart <= 0 Then
            txtMaKH.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to txtMaMH. Left at caret position 0 goes back to the salesperson code if it
    ''' is enabled, otherwise to the customer code.
    ''' </summary>
    Private Sub txtGhichu_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtGhichu.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMaMH.Focus()
            Exit Sub
        End If
        If e.KeyCode = Keys.Left And txtGhichu.SelectionStart <= 0 Then
            If txtMaNV.Enabled = True Then
                txtMaNV.Focus()
            Else : txtMaKH.Focus()
            End If
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' A lookup runs only when cochon is False and either the code differs from manvcu or the name
    ''' is still blank. An unchanged code that already has a name is left alone.
    ''' </summary>
    Private Sub txtMaNV_Leave(sender As Object, e As System.EventArgs) Handles txtMaNV.Leave
        ToolTip.RemoveAll()
        If txtMaNV.Text = "" Then
            Exit Sub
        End If

        If txtMaNV.Text <> manvcu Then
            If ModuleBien.cochon = False Then

                Dim dl As New ClsDuLieu
                ' The filter drops only rows where taikhoan is admin and hoten is administrator
                ' together; a row matching just one of them still passes.
                Dim sql As String = "SELECT manv, hoten FROM dbo.tbl_nhanvien where manv=N'" + Replace(txtMaNV.Text, "'", "''") + "' and (taikhoan<>N'admin' or hoten<>N'administrator')"
                Dim dr = dl.ExeCuteReader(sql)
                If dr.Read = True Then
                    ' The code is replaced with the stored manv, so the text shows as stored. The
                    ' assignment also fires txtMaNV_TextChanged.
                    txtMaNV.Text = dr.GetString(0)
                    txtTenNV.Text = dr.GetString(1)
                    dr.Close()
                Else
                    dr.Close()
                    MsgBox("Không tìm thấy nhân viên có mã số: " + txtMaNV.Text)
                    txtMaNV.Text = ""
                    txtTenNV.Text = ""
                End If
            End If
        Else
            If txtTenNV.Text = "" Then
                If ModuleBien.cochon = False Then
                    Dim rd As New ClsDuLieu
                    ' Same query and outcome as the changed-code branch, reached when the code is
                    ' unchanged but the name was never filled.
                    Dim sqlnv As String = "SELECT manv, hoten FROM dbo.tbl_nhanvien where manv=N'" + Replace(txtMaNV.Text, "'", "''") + "' and (taikhoan<>N'admin' or hoten<>N'administrator')"
                    Dim drnv = rd.ExeCuteReader(sqlnv)
                    If drnv.Read = True Then
                        txtMaNV.Text = drnv.GetString(0)
                        txtTenNV.Text = drnv.GetString(1)
                        drnv.Close()
                    Else
                        drnv.Close()
                        MsgBox("Không tìm thấy nhân viên có mã số: " + txtMaNV.Text)
                        txtMaNV.Text = ""
                        txtTenNV.Text = ""
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub cmdImport_Click(sender As System.Object, e As System.EventArgs) Handles cmdImport.Click
        ' Unchecking fires chkKhuyenMai_CheckStateChanged if the box was checked, which recomputes
        ' txtTT before the import dialog opens.
        Me.chkKM.Checked = False
        frmImportBaogia.ShowDialog()
    End Sub

    Private Sub GridView1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GridView1.MouseDown
        ' The menu opens only on a right click with at least one selected row, positioned at the
        ' click point relative to gv1.
        If e.Button = Windows.Forms.MouseButtons.Right And GridView1.SelectedRowsCount > 0 Then
            ContextMenuStrip1.Show(gv1, e.X, e.Y)
        End If
    End Sub

    Private Sub cmdGuiXoa_Click(sender As System.Object, e As System.EventArgs) Handles cmdGuiXoa.Click
        Dim cl As New ClsDuLieu
        ' The request kind is set before the checks, so it stays set even when a check below exits
        ' early.
        ModuleBien.ts_guiyeucau = "guixoaphieuxuat"

        Dim sql As String = "select duyetxoa from tbl_phieuxuat where id=" & Val(Me.txtID.Text)
        Dim dr As SqlDataReader = cl.ExeCuteReader(sql)
        If dr.Read = True Then
            ' Per the messages, 2 means a delete request is awaiting approval and 1 means it was
            ' approved but not yet carried out. Any other value lets the request dialog open.
            If dr.GetValue(0) = 2 Then
                dr.Close()
                MsgBox("Phiếu xuất đã gửi yêu cầu xóa, đang chờ duyệt nên không thể gửi thêm yêu cầu")
                Exit Sub
            ElseIf dr.GetValue(0) = 1 Then
                dr.Close()
                MsgBox("Phiếu xuất đã được duyệt yêu cầu xóa, đang chờ thao tác xóa nên không thể gửi thêm yêu cầu")
                Exit Sub
            Else : dr.Close()
            End If
        Else
            dr.Close()
            ' The missing-slip message shows both the ID and the slip number so the user can tell
            ' which slip was not found.
            MsgBox("Không tìm thấy phiếu xuất có ID [" + Me.txtID.Text + "], số phiếu [" + Me.txtSoPhieu.Text + "]")
            Exit Sub
        End If

        frmInButBox.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same checks as the delete request button, but on duyetsua, with "guisuaphieuxuat" as the
    ''' request kind.
    ''' </summary>
    Private Sub cmdGuiSua_Click(sender As System.Object, e As System.EventArgs) Handles cmdGuiSua.Click
        Dim cl As New ClsDuLieu
        ModuleBien.ts_guiyeucau = "guisuaphieuxuat"

        Dim sql As String = "select duyetsua from tbl_phieuxuat where id=" & Val(Me.txtID.Text)
        Dim dr As SqlDataReader = cl.ExeCuteReader(sql)
        If dr.Read = True Then
            If dr.GetValue(0) = 2 Then
                dr.Close()
                MsgBox("Phiếu xuất đã gửi yêu cầu sửa, đang chờ duyệt nên không thể gửi thêm yêu cầu")
                Exit Sub
            ElseIf dr.GetValue(0) = 1 Then
                dr.Close()
                MsgBox("Phiếu xóa đã được duyệt yêu cầu sửa, đang chờ thao tác sửa nên không thể gửi thêm yêu cầu")
                Exit Sub
            Else : dr.Close()
            End If
        Else
            dr.Close()
            MsgBox("Không tìm thấy phiếu xuất có ID [" + Me.txtID.Text + "], số phiếu [" + Me.txtSoPhieu.Text + "]")
            Exit Sub
        End If
        frmInButBox.ShowDialog()
    End Sub
End Class
