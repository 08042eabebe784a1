Partial Public Class frmPhieuChi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies the user's font settings to every visible part of the voucher form, then sets focus
    ''' colours and lines up the button and filter rows; colours and positions are applied even when
    ''' no font is configured.
    ''' </summary>
    Private Sub SetFont() ' Set font

        ' When ts_fontName is empty this whole block is skipped, so the controls keep their
        ' designer fonts.
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' Footers get a new bold font built from ts_fontName and ts_fontsize rather than
            ' ts_myFont, so totals stand out; a new Font object is created on each call.
            GridView1.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont

            ' The second grid gets the same settings as the first, with its own bold footer.
            gv2.Font = ts_myFont
            GridView2.Appearance.FocusedRow.Font = ts_myFont
            GridView2.Appearance.FocusedCell.Font = ts_myFont
            GridView2.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            GridView2.Appearance.GroupFooter.Font = ts_myFont
            GridView2.Appearance.GroupPanel.Font = ts_myFont
            GridView2.Appearance.GroupRow.Font = ts_myFont
            GridView2.Appearance.HeaderPanel.Font = ts_myFont
            GridView2.Appearance.HideSelectionRow.Font = ts_myFont
            GridView2.Appearance.OddRow.Font = ts_myFont
            GridView2.Appearance.Row.Font = ts_myFont
            GridView2.Appearance.SelectedRow.Font = ts_myFont
            'Mở rộng
            PopupMenuIn.MenuAppearance.AppearanceMenu.Disabled.Font = ts_myFont
            PopupMenuIn.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            PopupMenuIn.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            PopupMenuIn.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont

            'Layout
            lblSoPhieu.AppearanceItemCaption.Font = ts_myFont
            lblNgayLap.AppearanceItemCaption.Font = ts_myFont
            lblNguoiNop.AppearanceItemCaption.Font = ts_myFont
            lblDiaChi.AppearanceItemCaption.Font = ts_myFont
            lblNoiDung.AppearanceItemCaption.Font = ts_myFont
            chkChiKhac.Font = ts_myFont
            chkTruNo.Font = ts_myFont
            chkTiengui.Font = ts_myFont

            lblSoTien.AppearanceItemCaption.Font = ts_myFont
            lblSoCTGoc.AppearanceItemCaption.Font = ts_myFont
            lblSophieuTN.AppearanceItemCaption.Font = ts_myFont
            lblTientungPhieu.AppearanceItemCaption.Font = ts_myFont
            chkThang.Font = ts_myFont
            lblTuThang.Font = ts_myFont
            lblDenThang.Font = ts_myFont
            dTuThang.Font = ts_myFont
            dDenThang.Font = ts_myFont
            cmdXem.Font = ts_myFont
            cmdDanhSach.Font = ts_myFont
            'Nhóm
            grp1.AppearanceCaption.Font = ts_myFont
            grp2.AppearanceCaption.Font = ts_myFont

            txtSoPhieu.Font = ts_myFont
            dNgayLap.Font = ts_myFont
            txtMaNCC.Font = ts_myFont
            txtTenNCC.Font = ts_myFont
            txtDiaChi.Font = ts_myFont
            txtNoiDung.Font = ts_myFont
            txtSoTien.Font = ts_myFont
            txtSoCTGoc.Font = ts_myFont
            txtSophieuTN.Font = ts_myFont
            txtTientungPhieu.Font = ts_myFont

            cmdMoi.Font = ts_myFont
            cmdLuu.Font = ts_myFont
            cmdBoQua.Font = ts_myFont
            cmdXoa.Font = ts_myFont
            cmdSua.Font = ts_myFont
            cmdIn.Font = ts_myFont
            cmdDong.Font = ts_myFont
        End If
        ' These colours are set outside the font check, so the focused grid row and focused
        ' editors are tinted whatever the font setting.
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid
        txtSoPhieu.Properties.AppearanceFocused.BackColor = ts_colorText
        dNgayLap.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMaNCC.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDiaChi.Properties.AppearanceFocused.BackColor = ts_colorText
        txtNoiDung.Properties.AppearanceFocused.BackColor = ts_colorText
        chkChiKhac.Properties.AppearanceFocused.BackColor = ts_colorText
        chkTruNo.Properties.AppearanceFocused.BackColor = ts_colorText
        chkTiengui.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSoTien.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSoCTGoc.Properties.AppearanceFocused.BackColor = ts_colorText
        chkThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dTuThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dDenThang.Properties.AppearanceFocused.BackColor = ts_colorText


        ' Each button is placed directly to the right of the one before it by adding that button's
        ' Left and Width, so the order of these lines matters: each line reads a Left set on the
        ' line above. For example, if cmdMoi.Left is 10 and its Width is 80, cmdLuu starts at 90.
        cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
        cmdBoQua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoQua.Left + cmdBoQua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width
        cmdIn.Left = cmdSua.Left + cmdSua.Width
        cmdDong.Left = cmdIn.Left + cmdIn.Width

        ' The month filter row is chained the same way, starting from lblTuThang's position.
        dTuThang.Left = lblTuThang.Left + lblTuThang.Width
        lblDenThang.Left = dTuThang.Left + dTuThang.Width
        dDenThang.Left = lblDenThang.Left + lblDenThang.Width
        chkThang.Left = dDenThang.Left + dDenThang.Width

        ' The two list buttons continue the filter row after chkThang.
        cmdXem.Left = chkThang.Left + chkThang.Width
        cmdDanhSach.Left = cmdXem.Left + cmdXem.Width

        ' cmdIn is given cmdSua's height so the button strip has an even height.
        cmdIn.Height = cmdSua.Height
    End Sub

    ''' <summary>
    ''' Starts a new voucher: sets moi, clears sua and empties the fields before filling in
    ''' defaults.
    ''' </summary>
    Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
        moi = True : sua = False : XoaTextP()
        ' Now.Date drops the time, so the entry date starts at midnight of today.
        dNgayLap.EditValue = Now.Date
        ' The enable pattern used for entry mode; cmdBoQua_Click restores the browse pattern
        ' (True, False, False, True, True, True).
        MoButtonP(False, True, True, False, False, False)
        ' The view and list buttons stay off while a voucher is being entered; cmdBoQua_Click
        ' turns them back on.
        cmdXem.Enabled = False
        cmdDanhSach.Enabled = False

        Dim myFun As New ClsDuLieu
        ' The proposed voucher number comes from ClsDuLieu.NextId, which is given the table
        ' tbl_phieuchi and the column sophieu.
        txtSoPhieu.Text = myFun.NextId("tbl_phieuchi", "sophieu", 5)
        ' A new voucher starts with no debt-offset receipts or amounts. Cancelling reloads both
        ' strings from the grid.
        strphieutruno = ""
        strtientruno = ""

        ' LoadPhieuNhap runs after the two strings are cleared and before the editors are
        ' unlocked.
        LoadPhieuNhap()
        MoTextP(True)
        ' When ts_chopepnhapngay is 1 the user may type the date, so focus goes there; otherwise
        ' it goes straight to the supplier code.
        If ts_chopepnhapngay = 1 Then dNgayLap.Focus() Else txtMaNCC.Focus()
    End Sub

    ''' <summary>
    ''' Cancels a new entry or an edit by copying the GridView1 row at indext back into the editors
    ''' and into the saved copies (spsua, ngays, mnccs, tiennos, strphieutruno, strtientruno, nos,
    ''' tienguis, ts, ns, manv). If a new entry is cancelled while the grid is empty, the form is
    ''' cleared instead.
    ''' </summary>
    Private Sub cmdBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoQua.Click
        If moi = True Then
            moi = False
            ' With no rows there is nothing to restore, so the Else branch clears the fields and
            ' leaves only the first button enabled.
            If GridView1.RowCount > 0 Then
                If indext >= 0 Then
                    ' Each cell is read twice: once for the editor and once for the saved copy,
                    ' which keeps the value as loaded even if the editor is changed later.
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    spsua = GridView1.GetRowCellValue(indext, "Số phiếu")

                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    ngays = GridView1.GetRowCellValue(indext, "Ngày lập")

                    txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
                    mnccs = GridView1.GetRowCellValue(indext, "Mã NCC")

                    txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                    txtNoiDung.Text = GridView1.GetRowCellValue(indext, "Nội dung")

                    ' Val turns the cell into a number; text that does not start with digits gives
                    ' 0. For example, "1500000" gives 1500000.
                    txtSoTien.EditValue = Val(GridView1.GetRowCellValue(indext, "Tổng tiền"))
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")

                    ' Passing through Val means "12abc" shows as 12 and non-numeric text shows as
                    ' 0.
                    txtSoCTGoc.Text = Val(GridView1.GetRowCellValue(indext, "Số CT Gốc"))

                    txtSophieuTN.Text = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
                    strphieutruno = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
                    txtTientungPhieu.Text = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
                    strtientruno = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")

                    ' A box is checked only when the cell holds exactly its label text; any other
                    ' value unchecks it.
                    If GridView1.GetRowCellValue(indext, "Chi khác") = "Chi khác" Then
                        chkChiKhac.Checked = True
                    Else : chkChiKhac.Checked = False
                    End If
                    If GridView1.GetRowCellValue(indext, "Trừ nợ") = "Trừ nợ" Then
                        chkTruNo.Checked = True
                        ' nos and tienguis mirror chkTruNo and chkTiengui as 1 or 0.
                        nos = 1 'dung de do giua tien trong so quy
                    Else
                        chkTruNo.Checked = False
                        nos = 0
                    End If
                    If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                        chkTiengui.Checked = True
                        tienguis = 1 'dung de do giua tien trong so quy
                    Else
                        chkTiengui.Checked = False
                        tienguis = 0
                    End If

                    ' ts, ns and manv take the Tháng, Năm and Mã NV cells of the same row.
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")

                    ' Returns the buttons to the browse pattern after the row is restored.
                    MoButtonP(True, False, False, True, True, True)
                Else
                    ' A negative indext means no row was chosen, so focus moves to the first row
                    ' and indext is reset to 0 before the same reads as above.
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    spsua = GridView1.GetRowCellValue(indext, "Số phiếu")
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    ngays = GridView1.GetRowCellValue(indext, "Ngày lập")

                    txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
                    mnccs = GridView1.GetRowCellValue(indext, "Mã NCC")
                    txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                    txtNoiDung.Text = GridView1.GetRowCellValue(indext, "Nội dung")

                    txtSoTien.EditValue = Val(GridView1.GetRowCellValue(indext, "Tổng tiền"))
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")

                    txtSoCTGoc.Text = Val(GridView1.GetRowCellValue(indext, "Số CT Gốc"))
                    txtSophieuTN.Text = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
                    strphieutruno = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
                    txtTientungPhieu.Text = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
                    strtientruno = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")

                    If GridView1.GetRowCellValue(indext, "Chi khác") = "Chi khác" Then
                        chkChiKhac.Checked = True
                    Else : chkChiKhac.Checked = False
                    End If
                    If GridView1.GetRowCellValue(indext, "Trừ nợ") = "Trừ nợ" Then
                        chkTruNo.Checked = True
                        nos = 1
                    Else
                        chkTruNo.Checked = False
                        nos = 0
                    End If
                    If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                        chkTiengui.Checked = True
                        tienguis = 1
                    Else
                        chkTiengui.Checked = False
                        tienguis = 0
                    End If

                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")

                    MoButtonP(True, False, False, True, True, True)
                End If

                ' Runs for both row branches, after the restored values are in place.
                LoadPhieuNhap()
            Else : XoaTextP() : MoButtonP(True, False, False, False, False, False)
            End If
        Else
            ' Cancelling an edit reads indext as it stands, with no row-count or negative check,
            ' on the basis that an edit always starts from a selected row.
            sua = False
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            spsua = GridView1.GetRowCellValue(indext, "Số phiếu")
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            ngays = GridView1.GetRowCellValue(indext, "Ngày lập")

            txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
            mnccs = GridView1.GetRowCellValue(indext, "Mã NCC")
            txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtNoiDung.Text = GridView1.GetRowCellValue(indext, "Nội dung")

            txtSoTien.EditValue = Val(GridView1.GetRowCellValue(indext, "Tổng tiền"))
            tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")

            txtSoCTGoc.Text = Val(GridView1.GetRowCellValue(indext, "Số CT Gốc"))
            txtSophieuTN.Text = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
            strphieutruno = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
            txtTientungPhieu.Text = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
            strtientruno = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")

            If GridView1.GetRowCellValue(indext, "Chi khác") = "Chi khác" Then
                chkChiKhac.Checked = True
            Else : chkChiKhac.Checked = False
            End If
            If GridView1.GetRowCellValue(indext, "Trừ nợ") = "Trừ nợ" Then
                chkTruNo.Checked = True
                nos = 1
            Else
                chkTruNo.Checked = False
                nos = 0
            End If
            If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                chkTiengui.Checked = True
                tienguis = 1
            Else
                chkTiengui.Checked = False
                tienguis = 0
            End If

            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")

            ' Same browse pattern and reload as the new-entry path.
            MoButtonP(True, False, False, True, True, True)
            LoadPhieuNhap()
        End If
        ' Every branch ends by locking the editors, disabling the second grid and re-enabling the
        ' view and list buttons that cmdMoi_Click turned off.
        MoTextP(False)
        gv2.Enabled = False
        cmdXem.Enabled = True
        cmdDanhSach.Enabled = True
    End Sub

End Class
