' Drives data entry and item picking on the item form. The manufacturer and country-of-origin code
' boxes look up their names in the database, open a picker dialog when Enter is pressed on an
' empty box, and clear a code that matches nothing. Enter and Left arrow move focus along a fixed
' chain of fields that ends by saving. Three text boxes are recased after each key according to a
' setting. A pick copies the current item into the form named by the shared bienchon value. The
' print button builds a list report that uses the grid's filter. The code a box held on entry
' (mansxcu, manuocsxcu) and the cochon flag are shared between the Enter, TextChanged and
' LostFocus handlers of each code box.
Imports System.Data.SqlClient

Partial Public Class frmMatHang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Remembers the code the box held when it gained focus and clears cochon, so LostFocus can
    ''' tell whether the user changed the code and whether a pick has since been made.
    ''' </summary>
    Private Sub txtMaNSX_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaNSX.Enter
        mansxcu = txtMaNSX.Text
        cochon = False
    End Sub
    ''' <summary>
    ''' Enter on an empty box opens the manufacturer picker modally, then moves on to the country
    ''' box whether or not the picker was used. Left moves back to txtMaLoai, but only when the
    ''' caret is already at position 0, so inside the text Left still moves the caret normally.
    ''' </summary>
    Private Sub txtMaNSX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaNSX.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtMaNSX.Text = "" Then
                ' Set before ShowDialog so the value is in place for the whole modal session of
                ' the picker.
                bienchonloai = "mathang"
                Dim pt As New frmNhaSanXuat
                pt.StartPosition = FormStartPosition.CenterScreen
                pt.ShowDialog()
                ' Runs only after the dialog has closed and copies back whatever the shared
                ' maloaichon and tenloaichon hold at that moment; if they are empty, the code box
                ' stays empty.
                txtMaNSX.Text = maloaichon
                txtTenNSX.Text = tenloaichon
                pt.Dispose()
            End If
            txtMaNuocSX.Focus()
        Else
            If e.KeyCode = Keys.Left And txtMaNSX.SelectionStart <= 0 Then
                txtMaLoai.Select()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Looks the code up only when the text differs from mansxcu and no pick has set cochon.
    ''' Because TextChanged empties mansxcu on any edit, the comparison after an edit is against "":
    ''' entering with "A" and typing "AB" gives "AB" &lt;&gt; "", so a lookup runs; clearing the box
    ''' gives "" = "", so no lookup runs and no message appears.
    ''' </summary>
    Private Sub txtMaNSX_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaNSX.LostFocus
        If txtMaNSX.Text <> mansxcu And cochon = False Then
            Dim _truycap As New ClsDuLieu
            Dim sql As String
            Dim rd As SqlDataReader
            ' Each single quote in the code is doubled so it stays inside the N'...' Unicode
            ' literal; a typed O'B becomes N'O''B'.
            sql = "select manhasx, tennhasx from tbl_nhasanxuat where manhasx=N'" & Replace(txtMaNSX.Text, "'", "''") & "'"
            rd = _truycap.ExeCuteReader(sql)
            If rd.Read Then
                ' The box is rewritten with the code exactly as stored, and the name box is filled
                ' from the second column.
                txtMaNSX.Text = rd.GetString(0)
                txtTenNSX.Text = rd.GetString(1)
                rd.Close()
            Else
                ' The reader is closed before the modal message box appears, so it does not stay
                ' open while the message waits for the user.
                rd.Close()
                MsgBox("Không tìm thấy nhà sản xuất có mã số: " & txtMaNSX.Text)
                ' Clearing the box raises TextChanged, which also empties the manufacturer name
                ' box.
                txtMaNSX.Text = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any change invalidates the remembered entry code, which makes LostFocus validate on leaving.
    ''' An empty code also empties the name. A non-empty code is looked up silently only while
    ''' cmdLuu is disabled; while cmdLuu is enabled, validation is left to LostFocus, which reports
    ''' misses.
    ''' </summary>
    Private Sub txtMaNSX_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaNSX.TextChanged
        If txtMaNSX.Text <> mansxcu Then
            mansxcu = ""
        End If
        If txtMaNSX.Text = "" Then
            txtTenNSX.Text = ""
        Else
            If cmdLuu.Enabled = False Then
                Dim _truycap As New ClsDuLieu
                Dim sql As String
                Dim rd As SqlDataReader
                sql = "select manhasx, tennhasx from tbl_nhasanxuat where manhasx=N'" & Replace(txtMaNSX.Text, "'", "''") & "'"
                rd = _truycap.ExeCuteReader(sql)
                If rd.Read Then
                    txtMaNSX.Text = rd.GetString(0)
                    txtTenNSX.Text = rd.GetString(1)
                    rd.Close()
                Else
                    rd.Close()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same entry bookkeeping as the manufacturer box, using manuocsxcu.
    ''' </summary>
    Private Sub txtMaNuocSX_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaNuocSX.Enter
        manuocsxcu = txtMaNuocSX.Text
        cochon = False
    End Sub
    ''' <summary>
    ''' Mirrors the manufacturer box with the country picker; Enter continues to txtBH and Left at
    ''' caret 0 goes back to txtMaNSX.
    ''' </summary>
    Private Sub txtMaNuocSX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaNuocSX.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtMaNuocSX.Text = "" Then
                bienchonloai = "mathang"
                Dim pt As New frmNuocSanXuat
                pt.StartPosition = FormStartPosition.CenterScreen
                pt.ShowDialog()
                txtMaNuocSX.Text = maloaichon
                txtTenNuocSX.Text = tenloaichon
                pt.Dispose()
            End If
            txtBH.Select()
        Else
            If e.KeyCode = Keys.Left And txtMaNuocSX.SelectionStart <= 0 Then
                txtMaNSX.Select()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same validation rule as the manufacturer box, against tbl_nuocsanxuat; an unknown code is
    ''' reported, then cleared, which also clears the country name through TextChanged.
    ''' </summary>
    Private Sub txtMaNuocSX_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaNuocSX.LostFocus
        If txtMaNuocSX.Text <> manuocsxcu And cochon = False Then
            Dim _truycap As New ClsDuLieu
            Dim sql As String
            Dim rd As SqlDataReader
            sql = "select manuocsx, tennuocsx from tbl_nuocsanxuat where manuocsx=N'" & Replace(txtMaNuocSX.Text, "'", "''") & "'"
            rd = _truycap.ExeCuteReader(sql)
            If rd.Read Then
                txtMaNuocSX.Text = rd.GetString(0)
                txtTenNuocSX.Text = rd.GetString(1)
                rd.Close()
            Else
                rd.Close()
                MsgBox("Không tìm thấy nước sản xuất có mã số: " & txtMaNuocSX.Text)
                txtMaNuocSX.Text = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same change handling as the manufacturer box: the silent lookup runs only while cmdLuu is
    ''' disabled.
    ''' </summary>
    Private Sub txtMaNuocSX_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaNuocSX.TextChanged
        If txtMaNuocSX.Text <> manuocsxcu Then
            manuocsxcu = ""
        End If
        If txtMaNuocSX.Text = "" Then
            txtTenNuocSX.Text = ""
        Else
            If cmdLuu.Enabled = False Then
                Dim _truycap As New ClsDuLieu
                Dim sql As String
                Dim rd As SqlDataReader
                sql = "select manuocsx, tennuocsx from tbl_nuocsanxuat where manuocsx=N'" & Replace(txtMaNuocSX.Text, "'", "''") & "'"
                rd = _truycap.ExeCuteReader(sql)
                If rd.Read Then
                    txtMaNuocSX.Text = rd.GetString(0)
                    txtTenNuocSX.Text = rd.GetString(1)
                    rd.Close()
                Else
                    rd.Close()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter walks forward along txtBH, txtSLCB, txtSNCB and then the save button; Left at caret 0
    ''' walks back the same chain.
    ''' </summary>
    Private Sub txtBH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBH.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSLCB.Select()
        Else
            If e.KeyCode = Keys.Left And txtBH.SelectionStart <= 0 Then
                txtMaNuocSX.Select()
            End If
        End If
    End Sub
    Private Sub txtSLCB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSLCB.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSNCB.Select()
        Else
            If e.KeyCode = Keys.Left And txtSLCB.SelectionStart <= 0 Then
                txtBH.Select()
            End If
        End If
    End Sub
    Private Sub txtSNCB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSNCB.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the last field saves directly through cmdLuu_Click, passing the key
            ' arguments on as plain EventArgs.
            cmdLuu_Click(sender, e)
        Else
            If e.KeyCode = Keys.Left And txtSNCB.SelectionStart <= 0 Then
                txtSLCB.Select()
            End If
        End If
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub
    'Kiểu chữ cho tên mặt hàng, hoạt chất, ĐVT
    Private Sub txtTenMH_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenMH.KeyUp
        ' After each key, the whole text is recased according to ts_dinhdangvb. In "Hoa đầu từ"
        ' mode, "abc def" becomes "Abc Def". The caret position is saved and restored because
        ' assigning Text moves the caret to the start. Any other setting value leaves the text
        ' untouched.
        Select Case ts_dinhdangvb
            Case "Chữ hoa"
                Dim p1 As Integer
                p1 = txtTenMH.SelectionStart
                txtTenMH.Text = StrConv(txtTenMH.Text, vbUpperCase)
                txtTenMH.SelectionStart = p1
            Case "Chữ thường"
                Dim p2 As Integer
                p2 = txtTenMH.SelectionStart
                txtTenMH.Text = StrConv(txtTenMH.Text, vbLowerCase)
                txtTenMH.SelectionStart = p2
            Case "Hoa đầu từ"
                Dim p3 As Integer
                p3 = txtTenMH.SelectionStart
                txtTenMH.Text = StrConv(txtTenMH.Text, vbProperCase)
                txtTenMH.SelectionStart = p3
        End Select
    End Sub
    ''' <summary>
    ''' Same recasing rule as the item name, applied to the active-ingredient box.
    ''' </summary>
    Private Sub txtHoatChat_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHoatChat.KeyUp
        Select Case ts_dinhdangvb
            Case "Chữ hoa"
                Dim p1 As Integer
                p1 = txtHoatChat.SelectionStart
                txtHoatChat.Text = StrConv(txtHoatChat.Text, vbUpperCase)
                txtHoatChat.SelectionStart = p1
            Case "Chữ thường"
                Dim p2 As Integer
                p2 = txtHoatChat.SelectionStart
                txtHoatChat.Text = StrConv(txtHoatChat.Text, vbLowerCase)
                txtHoatChat.SelectionStart = p2
            Case "Hoa đầu từ"
                Dim p3 As Integer
                p3 = txtHoatChat.SelectionStart
                txtHoatChat.Text = StrConv(txtHoatChat.Text, vbProperCase)
                txtHoatChat.SelectionStart = p3
        End Select
    End Sub
    ''' <summary>
    ''' Same recasing rule, applied to the unit box.
    ''' </summary>
    Private Sub txtDVT_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDVT.KeyUp
        Select Case ts_dinhdangvb
            Case "Chữ hoa"
                Dim p1 As Integer
                p1 = txtDVT.SelectionStart
                txtDVT.Text = StrConv(txtDVT.Text, vbUpperCase)
                txtDVT.SelectionStart = p1
            Case "Chữ thường"
                Dim p2 As Integer
                p2 = txtDVT.SelectionStart
                txtDVT.Text = StrConv(txtDVT.Text, vbLowerCase)
                txtDVT.SelectionStart = p2
            Case "Hoa đầu từ"
                Dim p3 As Integer
                p3 = txtDVT.SelectionStart
                txtDVT.Text = StrConv(txtDVT.Text, vbProperCase)
                txtDVT.SelectionStart = p3
        End Select
    End Sub
    ''' <summary>
    ''' Needs an item code, otherwise it only shows a message. It copies code, name, unit and a
    ''' price into the fields of the form that bienchon names. Purchase-side targets (hoadonnhap,
    ''' phieunhap, tondauky, tondaukyhd, phieunhaptra) receive txtGiaMuaVao. Sale-side targets
    ''' (hoadonxuat, hoadondientu, phieuxuat, baogia) receive txtGiaBanRa. An unrecognised bienchon
    ''' copies nothing, but the form is still closed.
    ''' </summary>
    Private Sub cmdChon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChon.Click
        If txtMaMH.Text = "" Then
            MsgBox("Không có dữ liệu chọn")
        Else
            Select Case bienchon
                Case "hoadonnhap"
                    frmHoaDonNhap.txtMaMH.Text = txtMaMH.Text
                    frmHoaDonNhap.txtTenMH.Text = txtTenMH.Text
                    frmHoaDonNhap.txtDVT.Text = txtDVT.Text
                    frmHoaDonNhap.txtDonGia.EditValue = txtGiaMuaVao.EditValue
                    ' cochon marks that a pick was made; the LostFocus handlers on this form skip
                    ' their lookup while it is True.
                    cochon = True
                Case "phieunhap"
                    frmPhieuNhap.txtMaMH.Text = txtMaMH.Text
                    frmPhieuNhap.txtTenMH.Text = txtTenMH.Text
                    frmPhieuNhap.txtDVT.Text = txtDVT.Text
                    frmPhieuNhap.txtDonGia.EditValue = txtGiaMuaVao.EditValue
                    cochon = True
                Case "hoadonxuat"
                    frmHoaDonXuat.txtMaMH.Text = txtMaMH.Text
                    frmHoaDonXuat.txtTenMH.Text = txtTenMH.Text
                    frmHoaDonXuat.txtDVT.Text = txtDVT.Text
                    frmHoaDonXuat.txtDonGia.EditValue = txtGiaBanRa.EditValue
                    cochon = True
                Case "hoadondientu"
                    frmHoaDonDienTu.txtMaMH.Text = txtMaMH.Text
                    frmHoaDonDienTu.txtTenMH.Text = txtTenMH.Text
                    frmHoaDonDienTu.txtDVT.Text = txtDVT.Text
                    frmHoaDonDienTu.txtDonGia.EditValue = txtGiaBanRa.EditValue
                    cochon = True
                Case "phieuxuat"
                    frmPhieuXuat.txtMaMH.Text = txtMaMH.Text
                    frmPhieuXuat.txtTenMH.Text = txtTenMH.Text
                    frmPhieuXuat.txtDVT.Text = txtDVT.Text
                    ' When the export slip is marked with chkHuy, the price is gialuukho rather
                    ' than the selling price; the export slip and the quotation also receive the
                    ' warranty from txtBH.
                    If frmPhieuXuat.chkHuy.Checked Then
                        frmPhieuXuat.txtDonGia.EditValue = gialuukho
                    Else
                        frmPhieuXuat.txtDonGia.EditValue = txtGiaBanRa.EditValue
                    End If
                    frmPhieuXuat.txtBH.Text = txtBH.Text
                    cochon = True
                Case "baogia"
                    frmBaoGia.txtMaMH.Text = txtMaMH.Text
                    frmBaoGia.txtTenMH.Text = txtTenMH.Text
                    frmBaoGia.txtDVT.Text = txtDVT.Text
                    frmBaoGia.txtDonGia.EditValue = txtGiaBanRa.EditValue
                    frmBaoGia.txtBH.Text = txtBH.Text
                    cochon = True
                Case "tondauky"
                    frmTonDauKy.txtMaMH.Text = txtMaMH.Text
                    frmTonDauKy.txtTenMH.Text = txtTenMH.Text
                    frmTonDauKy.txtDVT.Text = txtDVT.Text
                    frmTonDauKy.txtDonGia.EditValue = txtGiaMuaVao.EditValue
                    cochon = True
                Case "tondaukyhd"
                    ' This target uses the fields with the 1 suffix on that form.
                    frmTonHĐauky.txtMaMH1.Text = txtMaMH.Text
                    frmTonHĐauky.txtTenMH1.Text = txtTenMH.Text
                    frmTonHĐauky.txtDVT1.Text = txtDVT.Text
                    frmTonHĐauky.txtDonGia1.EditValue = txtGiaMuaVao.EditValue
                    cochon = True
                Case "phieunhaptra"
                    frmPhieuNhapTra.txtMaMH.Text = txtMaMH.Text
                    frmPhieuNhapTra.txtTenMH.Text = txtTenMH.Text
                    frmPhieuNhapTra.txtDVT.Text = txtDVT.Text
                    frmPhieuNhapTra.txtDonGia.EditValue = txtGiaMuaVao.EditValue
                    cochon = True
            End Select
            ' Cleared before closing, which ends pick mode; the grid handlers below call
            ' cmdChon_Click only while bienchon is non-empty.
            bienchon = ""
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Enter in the grid picks the focused item, but only in pick mode.
    ''' </summary>
    Private Sub gv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If bienchon <> "" Then
                cmdChon_Click(sender, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A left-button double click picks the item under the same pick-mode condition; other buttons
    ''' are ignored.
    ''' </summary>
    Private Sub gv1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gv1.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If bienchon <> "" Then
                cmdChon_Click(sender, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Left on the save button returns to txtSNCB, closing the backward chain.
    ''' </summary>
    Private Sub cmdLuu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmdLuu.KeyDown
        If e.KeyCode = Keys.Left Then
            txtSNCB.Focus()
        End If
    End Sub

    ''' <summary>
    ''' All three radio buttons do the same thing: they drop the grid's columns and call
    ''' LoadMatHang; what differs between them is only which radio button is checked at the time.
    ''' </summary>
    Private Sub rdoTrongkho_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoTrongkho.Click
        GridView1.Columns.Clear()
        LoadMatHang()
    End Sub
    Private Sub rdoNgoaikho_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoNgoaikho.Click
        GridView1.Columns.Clear()
        LoadMatHang()
    End Sub
    Private Sub rdoDichvu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoDichvu.Click
        GridView1.Columns.Clear()
        LoadMatHang()
    End Sub

    ''' <summary>
    ''' An empty grid gives a message instead of a report. Otherwise a splash form is shown, and
    ''' DoEvents lets it paint before the slower report build. Day and month are padded to two
    ''' digits, so 5 March prints as "05" and "03".
    ''' </summary>
    Private Sub cmdInDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInDS.Click
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
        Else
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()

            Dim xr As New rpDanhSachMathang()

            Dim _truycap As New ClsDuLieu
            Dim ngay, thang As String

            Dim ngayIn As Date = Now
            If ngayIn.Day < 10 Then
                ngay = "0" & ngayIn.Day
            Else
                ngay = CStr(ngayIn.Day)
            End If

            If ngayIn.Month < 10 Then
                thang = "0" & ngayIn.Month
            Else
                thang = CStr(ngayIn.Month)
            End If


            xr.lblDonVi.Text = ts_tendonvi
            xr.lblDiaChi.Text = "Địa chỉ: " + ts_diachidonvi
            xr.lblDienThoai.Text = "Điện thoại: " + ts_dienthoaidv
            xr.lblNgayin.Text = ts_diadanh & ", ngày " & ngay & " tháng " & thang & " năm " & ngayIn.Year
            xr.lblTuade.Text = "DANH SÁCH MẶT HÀNG"

            ' Maps the ts_kieusort setting to a SQL direction. "Tăng dần" gives ASC, "Giảm dần"
            ' gives DESC, and any other value gives "", which leaves ORDER BY l.stt in the default
            ' ascending order. The direction applies only to the category order column.
            Dim s As String
            Dim sap_xep As String
            s = ts_kieusort
            Select Case s
                Case "Tăng dần"
                    sap_xep = "ASC"
                Case "Giảm dần"
                    sap_xep = "DESC"
                Case Else
                    sap_xep = ""
            End Select


            ' Joins items to category, manufacturer and country with inner joins, so an item
            ' without a matching row in any of those tables is absent from the report. The
            ' bracketed aliases become the column names the report sees.
            Dim sql1 As String = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.hoatchat AS [Hoạt chất], mh.dvt AS ĐVT, mh.giamuavao AS [Giá mua vào], " & _
                            "mh.giabanra AS [Giá bán ra], mh.bh AS [BH (Tháng)], mh.canhbaosl AS SLCB, mh.canhbaohd AS SNCB, mh.maloai AS [Mã loại], " & _
                            "mh.manhasx AS [Mã nhà SX], mh.manuocsx AS [Mã nước SX], l.dichvu AS DV, nsx.tennhasx, ncsx.tennuocsx, l.tenloai, l.stt " & _
                            "FROM dbo.tbl_mathang AS mh INNER JOIN dbo.tbl_loaihang AS l ON mh.maloai = l.maloai " & _
                            "INNER JOIN dbo.tbl_nhasanxuat AS nsx ON mh.manhasx = nsx.manhasx INNER JOIN dbo.tbl_nuocsanxuat AS ncsx ON " & _
                            "mh.manuocsx = ncsx.manuocsx ORDER BY l.stt " + sap_xep

            ' Builds the report's own SQL Server connection from the shared server, database,
            ' account and password values, using SQL Server authentication. The query name must
            ' equal the DataMember set below, or the report binds to nothing.
            Dim msc As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
            Dim sqlDataSource1 As New DevExpress.DataAccess.Sql.SqlDataSource(msc)
            Dim CustomSqlQuery1 As New DevExpress.DataAccess.Sql.CustomSqlQuery()
            CustomSqlQuery1.Name = "CustomSqlQuery"
            CustomSqlQuery1.Sql = sql1

            sqlDataSource1.Queries.Add(CustomSqlQuery1)
            ' The report reuses the grid's active filter criteria as its filter.
            xr.FilterString = GridView1.ActiveFilterString
            xr.DataSource = sqlDataSource1
            xr.DataMember = "CustomSqlQuery"
            ' The report document is generated here, before it is handed to the viewer.
            xr.CreateDocument()

            ' Shows the report in the viewer as an MDI child of frmMain with its configuration
            ' button disabled, then closes the splash.
            Dim frm As New frmIn
            frm.Text = "Danh sách mặt hàng"
            frm.DocumentViewer1.DocumentSource = xr
            frm.cmdCauHinh.Enabled = False
            frm.MdiParent = frmMain
            frm.Show()
            frm.Focus()
            frmFlash.Close()
            Application.DoEvents()
        End If
    End Sub

#Region "Dọn rác"
    'Giải phóng bộ nhớ: File Excel, Word, Access
    Public Sub releaseObject(ByVal obj As Object)
        ' FinalReleaseComObject drops every runtime wrapper reference to the COM object at once. A
        ' null or non-COM argument throws, which the Catch reports to debug output and swallows.
        ' Because obj is passed ByVal, setting it to Nothing clears only this parameter. The
        ' Finally block forces a garbage collection whether or not the release succeeded.
        Try
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            System.Diagnostics.Debug.Print(ex.ToString)
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
#End Region
End Class
