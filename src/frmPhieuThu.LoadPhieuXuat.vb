Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports System.Data.SqlClient

Partial Public Class frmPhieuThu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills GridView2 with sales invoices for the per-invoice debt panel and pre-selects the ones
    ''' tied to the current receipt. The query depends on moi and sua: new or edit mode lists the
    ''' customer's open credit invoices, while view mode shows only the invoices already recorded in
    ''' txtSoPhieuTN. Each load replaces dt_adapter, dt_table and dt_view, so earlier grid data is
    ''' dropped.
    ''' </summary>
    Private Sub LoadPhieuXuat()
        ' The whole load is skipped unless per-invoice debt deduction is on. The Load handler also
        ' hides grp2 in that case, so the grid is left untouched.
        If ts_trunotheophieu = 1 Then
            nhanflash = "Đang nạp dữ liệu..."
            ' DoEvents lets the flash form paint before the blocking query runs.
            frmFlash.Show()
            Application.DoEvents()
            Dim data As New ClsDuLieu
            Dim Str As String
            Dim str1 As String
            Dim sort As String
            ' Maps the sort setting to an ORDER BY direction on px.id. Any value other than the
            ' two known captions gives "", which leaves SQL Server's default ascending order.
            sort = ts_kieusort
            If sort = "Tăng dần" Then
                str1 = "ASC"
            ElseIf sort = "Giảm dần" Then
                str1 = "DESC"
            Else
                str1 = ""
            End If
            ' In edit mode the saved invoice list (strphieutruno) is restored only while the
            ' customer code still equals the saved one (makhs). Switching customer, or starting a
            ' new receipt, clears the list before the query is built.
            If moi = True Or sua = True Then
                If sua = True Then
                    If txtMaKH.Text <> makhs Then
                        txtSoPhieuTN.Text = ""
                    Else
                        txtSoPhieuTN.Text = strphieutruno
                    End If
                Else
                    txtSoPhieuTN.Text = ""
                End If
                If txtMaKH.Text <> "" Then
                    ' Invoices already in the list are left out here with NOT IN, and in edit mode
                    ' they are appended below, so each appears once. Only rows with conno>0,
                    ' payment method 'Công nợ' and xuathuy=0 are offered.
                    If txtSoPhieuTN.Text <> "" Then
                        Str = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.httt as [Hình thức TT], px.tiencovat as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], id as [ID] from " _
                      + " dbo.tbl_phieuxuat AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh where kh.makh= N'" + txtMaKH.Text.Replace("'", "''") + "' and px.sophieu not in (" + DanhSachSoPhieu(txtSoPhieuTN.Text) + ") and conno>0 and px.httt=N'Công nợ' and xuathuy=0 order by px.id  " + str1
                    Else
                        Str = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.httt as [Hình thức TT], px.tiencovat as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], id as [ID] from " _
                          + " dbo.tbl_phieuxuat AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh where kh.makh= N'" + txtMaKH.Text.Replace("'", "''") + "' and conno>0 and px.httt=N'Công nợ' and xuathuy=0  order by px.id  " + str1
                    End If
                Else
                    If txtSoPhieuTN.Text <> "" Then
                        Str = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.httt as [Hình thức TT], px.tiencovat as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], id as [ID] from " _
                      + " dbo.tbl_phieuxuat AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh where kh.makh= N'' and px.sophieu not in (" + DanhSachSoPhieu(txtSoPhieuTN.Text) + ") and conno>0 and px.httt=N'Công nợ' and xuathuy=0  order by px.id  " + str1
                    Else
                        Str = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.httt as [Hình thức TT], px.tiencovat as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], id as [ID] from " _
                          + " dbo.tbl_phieuxuat AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh where kh.makh= N'' and conno>0 and px.httt=N'Công nợ' and xuathuy=0 order by px.id  " + str1
                    End If
                End If

                dt_adapter = New SqlDataAdapter(Str, connectstring)

                dt_table = New DataTable("tbl_phieuxuat")
                dt_adapter.Fill(dt_table)
                dt_view = New DataView(dt_table)
                ' The grid's columns follow the SELECT order: 0 Số phiếu, 1 Ngày lập, 2 Hình thức
                ' TT, 3 Tổng tiền, 4 Đã trả, 5 Còn nợ, 6 ID. Every index-based setting below
                ' depends on that order.
                gv2.DataSource = dt_view
                Dim j As Integer

                ' Only the first four columns get Contains auto-filtering in this branch, whereas
                ' the view-mode branches set it on all seven.
                For j = 0 To 3
                    GridView2.Columns(j).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
                Next
                GridView2.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
                GridView2.Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                GridView2.Columns(3).DisplayFormat.FormatString = "n0"
                GridView2.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime

                GridView2.Columns(4).DisplayFormat.FormatString = "n0"
                GridView2.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                GridView2.Columns(5).DisplayFormat.FormatString = "n0"
                GridView2.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                ' Columns 3 to 5 get sum summaries, so the totals of amount, paid and outstanding
                ' cover every row in the grid, including rows appended below.
                GridView2.Columns(3).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView2.Columns(3).SummaryItem.DisplayFormat = "{0:n0}"
                GridView2.Columns(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView2.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"
                GridView2.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView2.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
                GridView2.BestFitColumns()
                ' When editing a receipt that already has linked invoices, those invoices are
                ' fetched without the conno and httt filters and appended to the grid. The earlier
                ' save may already have brought their conno down to zero.
                If sua = True Then
                    If txtSoPhieuTN.Text <> "" Then
                        Str = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.httt as [Hình thức TT], px.tiencovat as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], id as [ID] from " _
                                                 + " dbo.tbl_phieuxuat AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh where kh.makh= N'" + txtMaKH.Text.Replace("'", "''") + "' and px.sophieu in (" + DanhSachSoPhieu(txtSoPhieuTN.Text) + ") order by px.id  " + str1
                        Dim reader As SqlDataReader = data.ExeCuteReader(Str)
                        ' sokytu holds the row count before appending, so the later loop selects
                        ' only the appended rows and not the open invoices loaded above.
                        Dim sokytu As Integer = GridView2.RowCount
                        Dim b As Integer
                        While reader.Read()
                            ' AddNewRow followed by UpdateCurrentRow adds and posts a new row. The
                            ' code then takes the last row index as that row and fills its seven
                            ' cells from the reader in column order.
                            GridView2.AddNewRow()
                            GridView2.UpdateCurrentRow()
                            b = GridView2.RowCount - 1
                            GridView2.SetRowCellValue(b, GridView2.Columns(0), reader.GetString(0))
                            GridView2.SetRowCellValue(b, GridView2.Columns(1), reader.GetValue(1))
                            GridView2.SetRowCellValue(b, GridView2.Columns(2), reader.GetString(2))
                            GridView2.SetRowCellValue(b, GridView2.Columns(3), reader.GetValue(3))
                            GridView2.SetRowCellValue(b, GridView2.Columns(4), reader.GetValue(4))
                            GridView2.SetRowCellValue(b, GridView2.Columns(5), reader.GetValue(5))
                            GridView2.SetRowCellValue(b, GridView2.Columns(6), reader.GetValue(6))

                        End While
                        reader.Close()
                        ' With 4 open invoices and 2 linked ones, sokytu is 4 and rows 4 and 5 are
                        ' selected, so the receipt's current invoices show as chosen.
                        For p As Integer = sokytu To GridView2.RowCount - 1
                            GridView2.SelectRow(p)
                        Next
                    End If
                End If

                ' Fits the column widths again so the appended rows' values are measured too.
                GridView2.BestFitColumns()
            Else
                ' View mode (neither moi nor sua): the grid shows the invoices tied to the
                ' displayed receipt. Here Tổng tiền is read from tongtien, while the edit branch
                ' reads tiencovat.
                If txtMaKH.Text <> "" Then

                    If txtSoPhieuTN.Text <> "" Then
                        ' There is no conno or httt filter here, so invoices linked to the receipt
                        ' appear even when fully paid.
                        Str = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.httt as [Hình thức TT], px.tongtien as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], id as [ID] from " _
                                                               + " dbo.tbl_phieuxuat AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh where kh.makh= N'" + txtMaKH.Text.Replace("'", "''") + "' and px.sophieu in (" + DanhSachSoPhieu(txtSoPhieuTN.Text) + ") order by px.id  " + str1
                    Else
                        Str = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.httt as [Hình thức TT], px.tongtien as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], id as [ID] from " _
                          + " dbo.tbl_phieuxuat AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh where kh.makh= N'' order by px.id  " + str1
                    End If

                    dt_adapter = New SqlDataAdapter(Str, connectstring)
                    dt_table = New DataTable("tbl_phieuxuat")
                    dt_adapter.Fill(dt_table)
                    dt_view = New DataView(dt_table)
                    gv2.DataSource = dt_view
                    Dim i As Integer = 0
                    Dim j As Integer
                    For j = 0 To 6
                        GridView2.Columns(j).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
                    Next
                    GridView2.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
                    GridView2.Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    GridView2.Columns(3).DisplayFormat.FormatString = "n0"
                    GridView2.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime

                    GridView2.Columns(4).DisplayFormat.FormatString = "n0"
                    GridView2.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    GridView2.Columns(5).DisplayFormat.FormatString = "n0"
                    GridView2.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    GridView2.Columns(3).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    GridView2.Columns(3).SummaryItem.DisplayFormat = "{0:n0}"
                    GridView2.Columns(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    GridView2.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"
                    GridView2.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    GridView2.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
                    GridView2.BestFitColumns()
                    ' Every loaded row is selected, so in view mode all listed invoices show as
                    ' chosen.
                    For i = 0 To GridView2.RowCount - 1
                        GridView2.SelectRow(i)
                    Next
                Else
                    ' Without a customer code the grid is loaded with the empty-code query, and
                    ' every row it returns is selected.
                    Str = "select px.sophieu as [Số phiếu], px.ngaylap as [Ngày lập], px.httt as [Hình thức TT], px.tongtien as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], id as [ID] from " _
                        + " dbo.tbl_phieuxuat AS px INNER JOIN dbo.tbl_khachhang AS kh ON px.makh = kh.makh where kh.makh= N'' order by px.id  " + str1

                    dt_adapter = New SqlDataAdapter(Str, connectstring)

                    dt_table = New DataTable("tbl_phieuxuat")
                    dt_adapter.Fill(dt_table)
                    dt_view = New DataView(dt_table)
                    gv2.DataSource = dt_view
                    Dim i As Integer = 0
                    Dim j As Integer

                    For j = 0 To 6
                        GridView2.Columns(j).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
                    Next
                    GridView2.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
                    GridView2.Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    GridView2.Columns(3).DisplayFormat.FormatString = "n0"
                    GridView2.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime

                    GridView2.Columns(4).DisplayFormat.FormatString = "n0"
                    GridView2.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    GridView2.Columns(5).DisplayFormat.FormatString = "n0"
                    GridView2.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    GridView2.Columns(3).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    GridView2.Columns(3).SummaryItem.DisplayFormat = "{0:n0}"
                    GridView2.Columns(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    GridView2.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"
                    GridView2.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    GridView2.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
                    GridView2.BestFitColumns()
                    For i = 0 To GridView2.RowCount - 1
                        GridView2.SelectRow(i)
                    Next
                End If
            End If
            ' An empty grid leaves nothing to link, so both parallel comma lists are cleared. This
            ' keeps txtSoPhieuTN and txtTienTungPhieu consistent with the grid.
            If GridView2.RowCount <= 0 Then
                txtSoPhieuTN.Text = ""
                txtTienTungPhieu.Text = ""
            End If

            ' Closes the flash form. The DoEvents after it lets the area the flash form covered
            ' repaint.
            frmFlash.Close()
            Application.DoEvents()


        End If

    End Sub
    Private Sub frmPhieuThu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Opens the form in a neutral state: neither new nor edit mode, inputs locked and cleared, and
    ''' the month filter on with the custom date range disabled. LoadPhieu runs before
    ''' LoadPhieuXuat, and the invoice panel is shown and filled only in per-invoice mode.
    ''' </summary>
    Private Sub frmPhieuThu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        moi = False
        sua = False
        MoTextP(False)
        XoaTextP()
        MoButtonP(True, False, False, False, False, False)
        chkThang.Checked = True
        dTuThang.Enabled = False
        dDenThang.Enabled = False
        LoadPhieu()
        ' moi and sua were set to False above, so LoadPhieuXuat takes its view-mode branch here.
        If ts_trunotheophieu = 1 Then
            grp2.Visible = True
            LoadPhieuXuat()
        Else
            grp2.Visible = False
        End If
        cmdMoi.Select()
        cochon = False
    End Sub

    ''' <summary>
    ''' Applies the user's display settings. The font settings apply only when a font name is
    ''' configured, while the focus colors and control positions are set on every call.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' Footers use a bold font built from ts_fontName and ts_fontsize, so the summary
            ' totals stand apart from the rows.
            GridView1.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont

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

            PopupMenuIn.MenuAppearance.AppearanceMenu.Disabled.Font = ts_myFont
            PopupMenuIn.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            PopupMenuIn.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            PopupMenuIn.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont

            lblSoPhieu.AppearanceItemCaption.Font = ts_myFont
            lblNgayLap.AppearanceItemCaption.Font = ts_myFont
            lblNguoiNop.AppearanceItemCaption.Font = ts_myFont
            lblDiaChi.AppearanceItemCaption.Font = ts_myFont
            lblNoiDung.AppearanceItemCaption.Font = ts_myFont
            chkTruNo.Font = ts_myFont
            chkTienGui.Font = ts_myFont
            lblSoTien.AppearanceItemCaption.Font = ts_myFont
            lblSoCTGoc.AppearanceItemCaption.Font = ts_myFont
            lblSoPhieuTN.AppearanceItemCaption.Font = ts_myFont
            lblTientungPhieu.AppearanceItemCaption.Font = ts_myFont


            chkThang.Font = ts_myFont
            lblTuThang.Font = ts_myFont
            lblDenThang.Font = ts_myFont
            dTuThang.Font = ts_myFont
            dDenThang.Font = ts_myFont
            cmdXem.Font = ts_myFont
            cmdDanhSach.Font = ts_myFont

            txtSoPhieu.Font = ts_myFont
            dNgayLap.Font = ts_myFont
            txtMaKH.Font = ts_myFont
            txtTenKH.Font = ts_myFont
            txtDiaChi.Font = ts_myFont
            txtNoiDung.Font = ts_myFont
            txtSoTien.Font = ts_myFont
            txtSoCTGoc.Font = ts_myFont
            txtSoPhieuTN.Font = ts_myFont
            txtTienTungPhieu.Font = ts_myFont

            grp1.AppearanceCaption.Font = ts_myFont
            grp2.AppearanceCaption.Font = ts_myFont
            cmdMoi.Font = ts_myFont
            cmdLuu.Font = ts_myFont
            cmdBoQua.Font = ts_myFont
            cmdXoa.Font = ts_myFont
            cmdSua.Font = ts_myFont
            cmdIn.Font = ts_myFont
            cmdDong.Font = ts_myFont
        End If

        ' Focus colors and the layout below are applied even when no custom font is set.
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid

        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid

        txtSoPhieu.Properties.AppearanceFocused.BackColor = ts_colorText
        dNgayLap.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMaKH.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDiaChi.Properties.AppearanceFocused.BackColor = ts_colorText
        txtNoiDung.Properties.AppearanceFocused.BackColor = ts_colorText
        chkTruNo.Properties.AppearanceFocused.BackColor = ts_colorText
        chkTienGui.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSoTien.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSoCTGoc.Properties.AppearanceFocused.BackColor = ts_colorText
        chkThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dTuThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dDenThang.Properties.AppearanceFocused.BackColor = ts_colorText
        ' The buttons are chained left to right, each placed at the right edge of the one before
        ' it, so widths changed by the font do not overlap. The order matters because each line
        ' reads the Left set just above it. For example, cmdMoi at Left 10 with Width 80 puts
        ' cmdLuu at 90.
        cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
        cmdBoQua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoQua.Left + cmdBoQua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width
        cmdIn.Left = cmdSua.Left + cmdSua.Width
        cmdDong.Left = cmdIn.Left + cmdIn.Width
        ' The date filter row is chained the same way, starting from lblTuThang, whose own
        ' position is not changed here.
        dTuThang.Left = lblTuThang.Left + lblTuThang.Width
        lblDenThang.Left = dTuThang.Left + dTuThang.Width
        dDenThang.Left = lblDenThang.Left + lblDenThang.Width
        chkThang.Left = dDenThang.Left + dDenThang.Width
        cmdXem.Left = chkThang.Left + chkThang.Width
        cmdDanhSach.Left = cmdXem.Left + cmdXem.Width
        ' cmdIn's height is matched to cmdSua's so the button row is even.
        cmdIn.Height = cmdSua.Height

    End Sub

End Class
