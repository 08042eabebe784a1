' Purchases, supplier debt and payments: goods receipts (frmPhieuNhap), purchase invoices (frmHoaDonNhap),
' edit/delete requests and their approval, cash payments (frmPhieuChi), supplier debt (frmNoNhaCungCap)
' and customer returns (frmPhieuNhapTra), driven through the program's own forms.
Public Class PurchaseTests
    Implements IDisposable

    Private Shared seeded As Boolean

    Public Sub New()
        Support.Init()
        If Not seeded Then
            Exec("insert into tbl_nhacungcap (mancc, tenncc, diachi, dienthoai) values (N'PNCC1', N'Nhà cung cấp P1', N'Số 1 phố P', N'0900000001')")
            Exec("insert into tbl_nhacungcap (mancc, tenncc) values (N'PNCC2', N'Nhà cung cấp P2')")
            Exec("insert into tbl_nhacungcap (mancc, tenncc) values (N'PNCC3', N'Nhà cung cấp P3')")
            Exec("insert into tbl_nhacungcap (mancc, tenncc) values (N'PNCC4', N'Nhà cung cấp P4')")
            Exec("insert into tbl_nhacungcap (mancc, tenncc) values (N'PNCC5', N'Nhà cung cấp P5')")
            Exec("insert into tbl_nhanvien (manv, hoten, taikhoan) values (N'PNV1', N'Nhân viên P1', N'puser')")
            For i = 1 To 7
                Exec("insert into tbl_mathang (mamh, tenmh, dvt, giamuavao, giabanra) values (N'PMH" & i & "', N'Hàng P" & i & "', N'Hộp', " & (1000 * i) & ", " & (1500 * i) & ")")
            Next
            Exec("insert into tbl_khachhang (makh, tenkh) values (N'PKH1', N'Khách hàng P1')")
            seeded = True
        End If
        manvdn = "PNV1" : taikhoan = "admin"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Assembly Is GetType(ClsDuLieu).Assembly AndAlso f.GetType().Name <> "frmMain" Then f.Close() : f.Dispose()
        Next
        Application.DoEvents()
        Support.Answers.Clear()
        Support.Messages.Clear()
    End Sub

    ' Raises a control's Leave event, as moving the focus on does (the form under test need not be the active
    ' window).
    Private Shared Sub Leave(c As Control)
        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
    End Sub

    ' Clicks a button that must be on.
    Private Shared Sub Click(b As Button)
        Assert.True(b.Enabled, b.Name & " is off")
        b.PerformClick()
        Application.DoEvents()
    End Sub

    ' Types one line into the goods receipt's line boxes and adds it.
    Private Shared Sub AddLine(f As frmPhieuNhap, mamh As String, sl As Double, dg As Double, Optional solo As String = "")
        f.txtMaMH.Text = mamh
        Leave(f.txtMaMH)
        f.txtSoLo.Text = solo
        f.dHanDung.EditValue = New Date(2030, 6, 30)
        f.txtSL.EditValue = sl
        f.txtDonGia.EditValue = dg
        Click(f.cmdAdd)
    End Sub

    <Fact> Public Sub GoodsReceiptOnCreditUpdatesStockAndDebtAndPrints()
        Dim f = Open(Of frmPhieuNhap)()
        Click(f.cmdMoi)
        f.txtMaNCC.Text = "PNCC1"
        f.txtMaNV.Text = "PNV1"
        f.cobHTTT.Text = "Công nợ"
        f.cobVat.Text = "10"
        AddLine(f, "PMH1", 10, 1000, "L1")
        AddLine(f, "PMH2", 5, 2000, "L2")
        Assert.Equal("Hàng P2", "" & f.GridView2.GetRowCellValue(1, "Tên mặt hàng"))
        Dim id = CInt(f.txtID.Text)
        Click(f.cmdLuu)
        Assert.Contains("Lưu thành công", Support.Messages)
        Assert.Equal(2, Num("select count(*) from tbl_ctpnhap where id=" & id))
        Assert.Equal(22000, Num("select tiencovat from tbl_phieunhap where id=" & id))
        Assert.Equal(10, Num("select sum(toncuoi) from tbl_tonkho where mamh=N'PMH1' and solo=N'L1'"))
        Assert.Equal(22000, Num("select sum(cuoiky) from tbl_congnomua where mancc=N'PNCC1'"))

        PickRow(f.GridView1, "ID", id)
        f.cmdInA4.PerformClick()
        Dim rp = ShownReport(Of rpPhieuNhap)()
        Assert.Equal(2, rp.DisplayableRowCount)
        Assert.Equal("Đơn vị bán hàng: Nhà cung cấp P1", rp.lblDonViBan.Text)
        f.cmdInA5.PerformClick()
        Assert.Equal(2, ShownReport(Of rpPhieuNhapA5)().DisplayableRowCount)

        ' Edit: the second line becomes 8 x 2,000; the stock and debt follow (10,000 + 16,000 + 10% VAT).
        Click(f.cmdSua)
        PickRow(f.GridView2, "Mã MH", "PMH2")
        Click(f.cmdUpdate)
        f.txtSL.EditValue = 8
        Click(f.cmdDelete)
        Click(f.cmdLuu)
        Assert.Contains("Sửa thành công", Support.Messages)
        Assert.Equal(28600, Num("select tiencovat from tbl_phieunhap where id=" & id))
        Assert.Equal(8, Num("select sum(toncuoi) from tbl_tonkho where mamh=N'PMH2'"))
        Assert.Equal(10, Num("select sum(toncuoi) from tbl_tonkho where mamh=N'PMH1'"))
        Assert.Equal(28600, Num("select sum(cuoiky) from tbl_congnomua where mancc=N'PNCC1'"))

        ' Delete: the lines leave the stock, the debt goes back to nothing.
        PickRow(f.GridView1, "ID", id)
        Support.AnswerBoxes(DialogResult.Yes)
        Click(f.cmdXoa)
        Assert.Equal(0, Num("select count(*) from tbl_phieunhap where id=" & id))
        Assert.Equal(0, Num("select count(*) from tbl_ctpnhap where id=" & id))
        Assert.Equal(0, Num("select coalesce(sum(toncuoi), 0) from tbl_tonkho where mamh in (N'PMH1', N'PMH2')"))
        Assert.Equal(0, Num("select coalesce(sum(cuoiky), 0) from tbl_congnomua where mancc=N'PNCC1'"))
    End Sub

    ' Runs an action on a modal dialog of type T once it shows and has loaded (Support.WhenShown); a failure
    ' closes the dialog and is kept in DialogError.
    Private Shared DialogError As Exception
    Private Shared Sub WhenShown(Of T As Form)(act As Action(Of T))
        DialogError = Nothing
        Support.WhenShown(Of T)(Sub(b)
                                    Try
                                        act(b)
                                    Catch ex As Exception
                                        DialogError = ex
                                        b.Close()
                                    End Try
                                End Sub)
    End Sub

    ' A purchase invoice whose lines are copied from a goods receipt (frmImportPhieuNhap); on credit it adds
    ' to the invoice stock and the supplier debt, and prints.
    <Fact> Public Sub PurchaseInvoiceFromAGoodsReceiptUpdatesInvoiceStockAndDebt()
        Dim p = Open(Of frmPhieuNhap)()
        Dim idpn = NewReceipt(p, "PNCC3", "Tiền mặt", "PMH4", 6, 4000)
        p.Close()

        Dim f = Open(Of frmHoaDonNhap)()
        Click(f.cmdMoi)
        f.txtKyHieuHD.Text = "PK/26"
        f.txtMaNCC.Text = "PNCC3"
        f.cobHTTT.Text = "Công nợ"
        f.txtVat.Text = "10"
        WhenShown(Of frmImportPhieuNhap)(Sub(d)
                                              PickRow(d.GridView1, "ID", idpn)
                                              d.cmdChon.PerformClick()
                                          End Sub)
        Click(f.cmdImportPhieu)
        If DialogError IsNot Nothing Then Throw DialogError
        Assert.Contains("Import thành công", Support.Messages)
        Assert.Equal("PMH4", "" & f.GridView2.GetRowCellValue(0, "Mã MH"))
        Assert.Equal(26400, CDbl(f.txtTongTienP.EditValue))
        Dim id = CInt(f.txtID.Text)
        Click(f.cmdLuu)
        Assert.Contains("Lưu thành công", Support.Messages)
        Assert.Equal(26400, Num("select tiencov from tbl_hoadonnhap where id=" & id))
        Assert.Equal(6, Num("select sum(sl) from tbl_cthdnhap where id=" & id))
        Assert.Equal(6, Num("select sum(toncuoi) from tbl_tonkhohd where mamh=N'PMH4'"))
        Assert.Equal(26400, Num("select sum(cuoiky) from tbl_congnomua where mancc=N'PNCC3'"))

        PickRow(f.GridView1, "ID", id)
        Click(f.cmdIn)
        Dim rp = ShownReport(Of rpHoaDonNhap)()
        Assert.Equal(1, rp.DisplayableRowCount)
        Assert.Equal("Đơn vị bán hàng: Nhà cung cấp P3", rp.lblDonViBan.Text)
        ' Quantity and unit price print in their own columns: 6 x 4,000 = 24,000.
        Assert.Contains("|6|" & FormatNumber(4000, 0) & "|" & FormatNumber(24000, 0) & "|", ReportText(rp))
    End Sub

    ' A cash payment to a supplier that settles a goods receipt bought on credit: the receipt is marked paid,
    ' the debt falls, the cash book pays out; then a payment for something else; both print (01-TT, plain,
    ' list).
    <Fact> Public Sub CashPaymentSettlesAReceiptAndPaysOutOfTheCashBook()
        Dim saved = {ts_rangbuottienmat, ts_trunotheophieu}
        ts_rangbuottienmat = 0 : ts_trunotheophieu = 1
        Try
            Dim p = Open(Of frmPhieuNhap)()
            Dim idpn = NewReceipt(p, "PNCC4", "Công nợ", "PMH5", 3, 1000)
            Dim sopn = p.txtSoPhieu.Text
            p.Close()
            Assert.Equal(3000, Num("select sum(cuoiky) from tbl_congnomua where mancc=N'PNCC4'"))
            Dim cashOut = "select coalesce(sum(chi), 0) from tbl_soquytienmat where tiengui=0 and thang=" & Now.Month & " and nam=" & Now.Year
            Dim chi0 = Num(cashOut)

            Dim f = Open(Of frmPhieuChi)()
            Click(f.cmdMoi)
            f.txtMaNCC.Text = "PNCC4"
            Leave(f.txtMaNCC)
            f.txtNoiDung.Text = "Trả tiền hàng P"
            f.chkTruNo.Checked = True
            PickRow(f.GridView2, "Số phiếu", sopn)
            f.GridView2.SelectRow(f.GridView2.FocusedRowHandle)
            Assert.Equal(3000, Val(f.txtSoTien.EditValue))
            Dim sopc = f.txtSoPhieu.Text
            Click(f.cmdLuu)
            Assert.Contains("Lưu thành công", Support.Messages)
            Assert.Equal(3000, Num("select sotien from tbl_phieuchi where sophieu=N'" & sopc & "'"))
            Assert.Equal(1, Num("select truno from tbl_phieunhap where id=" & idpn))
            Assert.Equal(0, Num("select conno from tbl_phieunhap where id=" & idpn))
            Assert.Equal(0, Num("select coalesce(sum(cuoiky), 0) from tbl_congnomua where mancc=N'PNCC4'"))
            Assert.Equal(chi0 + 3000, Num(cashOut))

            PickRow(f.GridView1, "Số phiếu", sopc)
            f.cmdMau01TT.PerformClick()
            Assert.NotNull(ShownReport(Of rpPhieuChi)())
            f.cmdMauThuong.PerformClick()
            Assert.NotNull(ShownReport(Of rpPhieuChiThuong)())

            ' Another expense: no receipt, no debt, only the cash book.
            Click(f.cmdMoi)
            f.txtMaNCC.Text = "PNCC4"
            Leave(f.txtMaNCC)
            f.chkChiKhac.Checked = True
            f.txtNoiDung.Text = "Chi khác P"
            f.txtSoTien.EditValue = 500
            Click(f.cmdLuu)
            Assert.Equal(chi0 + 3500, Num(cashOut))
            Assert.Equal(0, Num("select coalesce(sum(psco), 0) - 3000 from tbl_congnomua where mancc=N'PNCC4'"))
            Click(f.cmdDanhSach)
            Assert.True(ShownReport(Of rpDanhSachThuChi)().DisplayableRowCount >= 2)
        Finally
            ts_rangbuottienmat = saved(0) : ts_trunotheophieu = saved(1)
        End Try
    End Sub

    ' Cash and bank payments of one day keep to their own cash book rows: the month's first payment opens its
    ' book at minus the amount, a later bank payment leaves the cash day row alone, and so does its edit.
    <Fact> Public Sub CashAndBankPaymentsOfOneDayKeepToTheirOwnCashBookRows()
        Dim saved = {ts_rangbuottienmat, ts_trunotheophieu}
        ts_rangbuottienmat = 0 : ts_trunotheophieu = 0
        Try
            Dim ngay = New Date(2021, 3, 15)
            Dim f = Open(Of frmPhieuChi)()
            Dim pay = Function(tien As Double, tiengui As Boolean) As String
                          Click(f.cmdMoi)
                          f.dNgayLap.EditValue = ngay
                          f.txtMaNCC.Text = "PNCC2"
                          Leave(f.txtMaNCC)
                          f.chkChiKhac.Checked = True
                          f.chkTiengui.Checked = tiengui
                          f.txtNoiDung.Text = "Chi P ngày 15/03"
                          f.txtSoTien.EditValue = tien
                          Dim so = f.txtSoPhieu.Text
                          Click(f.cmdLuu)
                          Return so
                      End Function
            Dim book = Function(tiengui As Integer) Num("select cuoiky from tbl_soquytienmat where tiengui=" & tiengui & " and thang=3 and nam=2021")
            Dim day = Function(tiengui As Integer) Num("select coalesce(sum(c.chi), 0) from tbl_ctsoquy c inner join tbl_soquytienmat s on s.stt=c.stt where s.tiengui=" & tiengui & " and s.thang=3 and s.nam=2021")
            pay(100000, False)
            Assert.Equal(-100000.0, book(0))
            pay(30000, True)
            Dim sopc = pay(20000, True)
            Assert.Equal(-50000.0, book(1))
            Assert.Equal(100000.0, day(0))
            Assert.Equal(50000.0, day(1))

            f.chkThang.Checked = False
            f.dTuThang.EditValue = ngay : f.dDenThang.EditValue = ngay
            Click(f.cmdXem)
            PickRow(f.GridView1, "Số phiếu", sopc)
            Click(f.cmdSua)
            f.txtSoTien.EditValue = 25000
            Click(f.cmdLuu)
            Assert.Contains("Sửa thành công", Support.Messages)
            Assert.Equal(-55000.0, book(1))
            Assert.Equal(100000.0, day(0))
            Assert.Equal(55000.0, day(1))
        Finally
            ts_rangbuottienmat = saved(0) : ts_trunotheophieu = saved(1)
        End Try
    End Sub

    ' The supplier debt list for the month shows a credit receipt's debt; it prints, and its detail prints
    ' (overall and per receipt); a movement opens frmChitietCongNoMua, which reprints the receipt and an invoice.
    <Fact> Public Sub SupplierDebtListsAndDetailsAMonthsCreditPurchases()
        Dim p = Open(Of frmPhieuNhap)()
        Dim idpn = NewReceipt(p, "PNCC5", "Công nợ", "PMH6", 7, 1000)
        Dim sopn = p.txtSoPhieu.Text
        p.Close()
        ' A credit purchase invoice of the same day, 3 x 2,000 with VAT 10 % (600), for the invoice reprint.
        Exec("insert into tbl_hoadonnhap (id, sohd, ngayhd, ngaynhap, mancc, httt, manv, vat, tienv) values (8901, N'P0008901', getdate(), getdate(), N'PNCC5', N'Công nợ', N'PNV1', 10, 600)")
        Exec("insert into tbl_cthdnhap (id, mamh, sl, dg, tt) values (8901, N'PMH6', 3, 2000, 6000)")

        Dim f = SupplierDebtOfThisMonth()
        Dim h = Enumerable.Range(0, f.GridView1.RowCount).First(Function(r) "" & f.GridView1.GetRowCellValue(r, "Mã NCC") = "PNCC5")
        Assert.Equal(7000, CDbl(f.GridView1.GetRowCellValue(h, "Phát sinh nợ")))
        Assert.Equal(7000, CDbl(f.GridView1.GetRowCellValue(h, "Cuối kỳ")))
        Click(f.cmdInDS)
        Assert.True(ShownReport(Of rpDSNoNhaCungCap)().DisplayableRowCount >= 1)

        PickRow(f.GridView1, "Mã NCC", "PNCC5")
        Assert.Equal(7000, CDbl(f.GridView2.GetRowCellValue(0, "Phát sinh nợ")))
        f.XtraTabControl1.SelectedTabPageIndex = 0
        Click(f.cmdInCT)
        Assert.Equal(1, ShownReport(Of rpCTNoNhaCungCap)().DisplayableRowCount)
        f.XtraTabControl1.SelectedTabPageIndex = 1
        Assert.True(f.GridView3.RowCount >= 1)
        Click(f.cmdInCT)
        Assert.True(ShownReport(Of rpCTNoNhaCungCapTungPhieu)().DisplayableRowCount >= 1)

        Dim reprinted As rpPhieuNhap = Nothing, invoice = ""
        WhenShown(Of frmChitietCongNoMua)(Sub(d)
                                               PickRow(d.GridView1, "Số phiếu", sopn)
                                               ' Here the viewer opens modally.
                                               WhenShown(Of frmIn)(Sub(v)
                                                                       reprinted = CType(v.DocumentViewer1.DocumentSource, rpPhieuNhap)
                                                                       v.Close()
                                                                   End Sub)
                                               d.cmdInA4.PerformClick()
                                               d.XtraTabControl1.SelectedTabPageIndex = 1
                                               PickRow(d.GridView3, "ID", 8901)
                                               WhenShown(Of frmIn)(Sub(v)
                                                                       invoice = ReportText(v.DocumentViewer1.DocumentSource)
                                                                       v.Close()
                                                                   End Sub)
                                               d.cmdIn1.PerformClick()
                                               d.Close()
                                           End Sub)
        PickRow(f.GridView2, "Phát sinh nợ", 7000)
        If DialogError IsNot Nothing Then Throw DialogError
        Assert.NotNull(reprinted)
        Assert.Equal(1, reprinted.DisplayableRowCount)
        Assert.Contains("|3|" & FormatNumber(2000, 0) & "|" & FormatNumber(6000, 0) & "|", invoice)
        ' The VAT amount (600), not the rate, is printed in the box beside Tiền thuế GTGT.
        Assert.Contains("|600|Tiền thuế GTGT:|", invoice)
    End Sub

    ' The day's detail opened again after its third receipt was picked: the first of its two invoices is
    ' focused, and its print shows that invoice's number and its own total.
    <Fact> Public Sub SupplierDebtDetailReopenedPrintsTheFocusedInvoice()
        Exec("insert into tbl_nhacungcap (mancc, tenncc) values (N'PNCC9', N'Nhà cung cấp P9')")
        Dim p = Open(Of frmPhieuNhap)()
        For sl = 1 To 3
            NewReceipt(p, "PNCC9", "Công nợ", "PMH7", sl, 1000)
        Next
        Dim sopn = p.txtSoPhieu.Text
        p.Close()
        Exec("insert into tbl_hoadonnhap (id, sohd, ngayhd, ngaynhap, mancc, httt, manv, tiencov) values (8909, N'P0008909', getdate(), getdate(), N'PNCC9', N'Công nợ', N'PNV1', 5000)")
        Exec("insert into tbl_hoadonnhap (id, sohd, ngayhd, ngaynhap, mancc, httt, manv, tiencov) values (8910, N'P0008910', getdate(), getdate(), N'PNCC9', N'Công nợ', N'PNV1', 7000)")
        Dim f = SupplierDebtOfThisMonth()
        PickRow(f.GridView1, "Mã NCC", "PNCC9")
        WhenShown(Of frmChitietCongNoMua)(Sub(d)
                                               PickRow(d.GridView1, "Số phiếu", sopn)
                                               d.Close()
                                           End Sub)
        PickRow(f.GridView2, "Phát sinh nợ", 6000)
        Dim invoice = ""
        WhenShown(Of frmChitietCongNoMua)(Sub(d)
                                               d.XtraTabControl1.SelectedTabPageIndex = 1
                                               WhenShown(Of frmIn)(Sub(v)
                                                                       invoice = ReportText(v.DocumentViewer1.DocumentSource)
                                                                       v.Close()
                                                                   End Sub)
                                               d.cmdIn1.PerformClick()
                                               d.Close()
                                           End Sub)
        PickRow(f.GridView2, "Phát sinh nợ", 6000)
        If DialogError IsNot Nothing Then Throw DialogError
        Assert.Contains("Số hóa đơn: P0008909", invoice)
        Assert.Contains("Số tiền bằng chữ: " & DoiDonVi.vndABC(5000), invoice)
    End Sub

    ' Two credit receipts of one day (2,000 and 3,000) listed in the day's detail: the first one, printed A4
    ' and A5, gives its own total in words, not the 5,000 of the grid's footer.
    <Fact> Public Sub SupplierDebtDetailPrintsTheAmountInWordsOfThePrintedReceipt()
        Exec("insert into tbl_nhacungcap (mancc, tenncc) values (N'PNCC11', N'Nhà cung cấp P11')")
        Dim p = Open(Of frmPhieuNhap)()
        NewReceipt(p, "PNCC11", "Công nợ", "PMH5", 2, 1000)
        Dim sopn = p.txtSoPhieu.Text
        NewReceipt(p, "PNCC11", "Công nợ", "PMH5", 3, 1000)
        p.Close()
        Dim f = SupplierDebtOfThisMonth()
        PickRow(f.GridView1, "Mã NCC", "PNCC11")
        Dim a4 = "", a5 = "", rows = 0
        WhenShown(Of frmChitietCongNoMua)(Sub(d)
                                               rows = d.GridView1.RowCount
                                               PickRow(d.GridView1, "Số phiếu", sopn)
                                               WhenShown(Of frmIn)(Sub(v)
                                                                       a4 = CType(v.DocumentViewer1.DocumentSource, rpPhieuNhap).lblBangChu.Text
                                                                       v.Close()
                                                                   End Sub)
                                               d.cmdInA4.PerformClick()
                                               WhenShown(Of frmIn)(Sub(v)
                                                                       a5 = CType(v.DocumentViewer1.DocumentSource, rpPhieuNhapA5).lblBangChu.Text
                                                                       v.Close()
                                                                   End Sub)
                                               d.cmdInA5.PerformClick()
                                               d.Close()
                                           End Sub)
        PickRow(f.GridView2, "Phát sinh nợ", 5000)
        If DialogError IsNot Nothing Then Throw DialogError
        Assert.Equal(2, rows)
        Assert.Equal("Số tiền bằng chữ: " & DoiDonVi.vndABC(2000), a4)
        Assert.Equal("Số tiền bằng chữ: " & DoiDonVi.vndABC(2000), a5)
    End Sub

    ' A supplier debt above the integer range (3 billion) is listed for a day range, and the
    ' supplier's ledger carries it on, instead of the list or the ledger failing on the amount.
    <Fact> Public Sub SupplierDebtOfADayRangeListsAndDetailsADebtAboveTwoBillion()
        Exec("insert into tbl_nhacungcap (mancc, tenncc) values (N'PNCC6', N'Nhà cung cấp P6')")
        Exec("insert into tbl_congnomua values(@p0, @p1, N'PNCC6', 3000000000, 250000, 0, 3000250000, 8906)", Now.Month, Now.Year)
        Exec("insert into tbl_ctcnmua values(@p0, @p1, @p2, 250000, 0, N'PNCC6', 8906)", Now.Month, Now.Year, Now.Date)
        Exec("insert into tbl_hoadonnhap (id, sohd, ngayhd, ngaynhap, mancc, httt, manv, tiencov) values (8906, N'P0008906', getdate(), getdate(), N'PNCC6', N'Công nợ', N'PNV1', 250000)")
        Dim f = Open(Of frmNoNhaCungCap)()
        f.cobLoai.Text = "Ngày"
        f.dTungay.EditValue = Now : f.dDenngay.EditValue = Now
        Click(f.cmdXem)
        Dim h = Enumerable.Range(0, f.GridView1.RowCount).First(Function(r) "" & f.GridView1.GetRowCellValue(r, "Mã NCC") = "PNCC6")
        Assert.Equal(3000000000.0, CDbl(f.GridView1.GetRowCellValue(h, "Đầu kỳ")))
        Assert.Equal(3000250000.0, CDbl(f.GridView1.GetRowCellValue(h, "Cuối kỳ")))
        PickRow(f.GridView1, "Mã NCC", "PNCC6")
        Assert.Equal(1, f.GridView3.RowCount)
        Assert.Equal(3000250000.0, CDbl(f.GridView3.GetRowCellValue(0, "Dư cuối")))
    End Sub

    ' Customer returns: nothing in the program opens frmPhieuNhapTra, so it is opened directly; a return puts
    ' the goods back into stock and prints.
    <Fact> Public Sub CustomerReturnPutsGoodsBackIntoStock()
        Dim f = Support.Open(New frmPhieuNhapTra)
        Click(f.cmdMoi)
        f.txtMaKH.Text = "PKH1"
        Leave(f.txtMaKH)
        f.txtMaMH.Text = "PMH7"
        Leave(f.txtMaMH)
        f.txtSL.EditValue = 2
        f.txtDonGia.EditValue = 7000
        Click(f.cmdAdd)
        Assert.Equal(1, f.GridView2.RowCount)
        Dim id = CInt(f.txtID.Text)
        Click(f.cmdLuu)
        Assert.Contains("Lưu thành công", Support.Messages)
        Assert.Equal(14000, Num("select tongtien from tbl_phieunhaptra where id=" & id))
        Assert.Equal(2, Num("select sum(toncuoi) from tbl_tonkho where mamh=N'PMH7'"))
        ' The list's footer sums the amounts (not the years).
        Dim listed = Enumerable.Range(0, f.GridView1.RowCount).Sum(Function(r) CDbl(f.GridView1.GetRowCellValue(r, "Tổng tiền")))
        Assert.Equal(listed, CDbl(f.GridView1.Columns("Tổng tiền").SummaryItem.SummaryValue))
        PickRow(f.GridView1, "ID", id)
        f.cmdInA4.PerformClick()
        Assert.Equal(1, ShownReport(Of rpPhieuNhapTra)().DisplayableRowCount)
        f.cmdInA5.PerformClick()
        Assert.Equal(1, ShownReport(Of rpPhieuNhapTraA5)().DisplayableRowCount)
    End Sub

    ' A customer return line with the quantity box left empty (as the previous line's add leaves it) is
    ' refused with the form's message; nothing is added.
    <Fact> Public Sub CustomerReturnLineWithAnEmptyQuantityIsRefused()
        Dim f = Support.Open(New frmPhieuNhapTra)
        Click(f.cmdMoi)
        f.txtMaKH.Text = "PKH1"
        Leave(f.txtMaKH)
        f.txtMaMH.Text = "PMH6"
        Leave(f.txtMaMH)
        f.txtSL.Text = ""
        f.txtDonGia.EditValue = 6000
        Click(f.cmdAdd)
        Assert.Equal("Số lượng không hợp lệ", Support.Messages.Last())
        Assert.Equal(0, f.GridView2.RowCount)
        Click(f.cmdBoQua)
    End Sub

    ' A goods receipt is refused while a required field is empty: a line without its lot when lots are
    ' required, a slip without a supplier or without lines; nothing is saved.
    <Fact> Public Sub GoodsReceiptRefusesEmptyRequiredFields()
        Dim saved = ts_bbnhapsolo
        ts_bbnhapsolo = 1
        Try
            Dim f = Open(Of frmPhieuNhap)()
            Click(f.cmdMoi)
            Dim id = CInt(f.txtID.Text)
            f.txtMaNV.Text = "PNV1"
            f.txtMaNCC.Text = ""
            AddLine(f, "PMH1", 1, 1000)
            Assert.Equal("Chưa có số lô", Support.Messages.Last())
            Assert.Equal(0, f.GridView2.RowCount)
            Click(f.cmdLuu)
            Assert.Equal("Chưa có mã nhà cung cấp", Support.Messages.Last())
            f.txtMaNCC.Text = "PNCC1"
            Click(f.cmdLuu)
            Assert.Equal("Không có dữ liệu để lưu", Support.Messages.Last())
            Assert.Equal(0, Num("select count(*) from tbl_phieunhap where id=" & id))
            Click(f.cmdBoQua)
        Finally
            ts_bbnhapsolo = saved
        End Try
    End Sub

    ' Makes a goods receipt of one line through the form, paid as httt says, and returns its id.
    Private Shared Function NewReceipt(f As frmPhieuNhap, mancc As String, httt As String, mamh As String, sl As Double, dg As Double) As Integer
        Click(f.cmdMoi)
        f.txtMaNCC.Text = mancc
        f.txtMaNV.Text = "PNV1"
        f.cobHTTT.Text = httt
        f.cobVat.Text = "0"
        AddLine(f, mamh, sl, dg)
        Dim id = CInt(f.txtID.Text)
        Click(f.cmdLuu)
        PickRow(f.GridView1, "ID", id)
        Return id
    End Function

    ' The A5 goods receipt prints the supplier's phone on the supplier's line, and the company's phone stays.
    <Fact> Public Sub GoodsReceiptA5PrintsTheSupplierPhoneOnTheSupplierLine()
        Exec("insert into tbl_nhacungcap (mancc, tenncc, dienthoai) values (N'PNCC10', N'Nhà cung cấp P10', N'0900000010')")
        Dim f = Open(Of frmPhieuNhap)()
        NewReceipt(f, "PNCC10", "Tiền mặt", "PMH3", 1, 3000)
        f.cmdInA5.PerformClick()
        Dim rp = ShownReport(Of rpPhieuNhapA5)()
        Assert.Equal("Điện thoại: 0900000010", rp.lblDT.Text)
        Assert.Equal("Điện thoại: " & ts_dienthoaidv, rp.lblDienThoai.Text)
    End Sub

    ' Writes the reason into the request box (frmInButBox, shown modally) as soon as it opens, and sends it.
    Private Shared Sub AnswerRequest(reason As String)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim b = Application.OpenForms.OfType(Of frmInButBox)().FirstOrDefault(Function(x) x.Visible)
                               If b Is Nothing Then Return
                               t.Stop()
                               b.txtNoiDung.Text = reason
                               b.cmdDongy.PerformClick()
                           End Sub
        t.Start()
    End Sub

    ' With approval on, a user (not admin) may edit or delete a goods receipt only after sending a request
    ' that an approver then approves; the approver's list prints.
    <Fact> Public Sub EditOfAGoodsReceiptWaitsForAnApprovedRequest()
        Dim saved = {ts_dangnhap, ts_duyetphieu}
        Dim savedLogo = ts_pathlogo
        ts_dangnhap = 1 : ts_duyetphieu = 1 : taikhoan = "puser"
        ' The list prints only when the logo folder exists.
        ts_pathlogo = IO.Path.GetTempPath()
        Try
            Dim f = Open(Of frmPhieuNhap)()
            Dim id = NewReceipt(f, "PNCC2", "Tiền mặt", "PMH3", 4, 3000)
            Click(f.cmdSua)
            Assert.Equal("Phiếu nhập chưa gửi yêu cầu sửa", Support.Messages.Last())
            Assert.False(f.cmdLuu.Enabled)

            AnswerRequest("Sai số lượng P")
            f.cmdGuiSua.PerformClick()
            Assert.Equal(2, Num("select duyetsua from tbl_phieunhap where id=" & id))
            Click(f.cmdSua)
            Assert.Equal("Phiếu nhập đang chờ duyệt sửa", Support.Messages.Last())

            Dim d = Open(Of frmDuyetPhieuNhap)()
            d.rdoYCSua.Checked = True
            Click(d.cmdXem)
            Dim h = Enumerable.Range(0, d.GridView1.RowCount).First(Function(r) CInt(d.GridView1.GetRowCellValue(r, "ID phiếu")) = id)
            Assert.Equal("Sai số lượng P", d.GridView1.GetRowCellValue(h, "Nội dung yêu cầu"))
            d.GridView1.SelectRow(h)
            Click(d.cmdDuyet)
            Assert.Equal(1, Num("select duyetsua from tbl_phieunhap where id=" & id))
            d.chkDaDuyet.Checked = True
            Click(d.cmdInDS)
            Dim rp = ShownReport(Of rpDanhSachPhieuDuyet)()
            Assert.Equal("PHIẾU NHẬP GỬI YÊU CẦU SỬA ĐÃ ĐƯỢC DUYỆT", rp.lblTuaDe1.Text)
            Assert.True(rp.DisplayableRowCount >= 1)

            Click(f.cmdSua)
            Assert.True(f.cmdLuu.Enabled)
            Click(f.cmdBoQua)
        Finally
            ts_dangnhap = saved(0) : ts_duyetphieu = saved(1) : ts_pathlogo = savedLogo
        End Try
    End Sub

    ' ---------- Edits of purchase invoices and goods receipts, and empty line quantities ----------

    Private Shared seededEdits As Boolean

    ' The suppliers PNCC6 to PNCC8 and items PMH8 to PMH10 of the cases below, used by no other case.
    Private Shared Sub SeedEdits()
        If seededEdits Then Return
        For i = 6 To 8
            Exec("insert into tbl_nhacungcap (mancc, tenncc) values (N'PNCC" & i & "', N'Nhà cung cấp P" & i & "')")
            Exec("insert into tbl_mathang (mamh, tenmh, dvt, giamuavao, giabanra) values (N'PMH" & (i + 2) & "', N'Hàng P" & (i + 2) & "', N'Hộp', 1000, 1500)")
        Next
        seededEdits = True
    End Sub

    ' Makes a purchase invoice of one line at 1,000 without VAT through the form, listed by its import
    ' date (today), and returns its id.
    Private Shared Function NewInvoice(f As frmHoaDonNhap, mancc As String, httt As String, mamh As String, sl As Double, ngayhd As Date) As Integer
        Click(f.cmdMoi)
        f.chkTheoNgayNhap.Checked = True
        f.txtKyHieuHD.Text = "PE/26"
        f.txtMaNCC.Text = mancc
        f.cobHTTT.Text = httt
        f.txtVat.Text = "0"
        f.dNgayHD.EditValue = ngayhd
        f.txtMaMH.Text = mamh
        Leave(f.txtMaMH)
        f.txtSL.EditValue = sl
        Click(f.cmdAdd)
        Dim id = CInt(f.txtID.Text)
        Click(f.cmdLuu)
        Assert.Contains("Lưu thành công", Support.Messages)
        PickRow(f.GridView1, "ID", id)
        Return id
    End Function

    ' Moving an invoice's import date to another month while editing is refused: nothing is saved, the
    ' invoice and its stock stay in their month.
    <Fact> Public Sub PurchaseInvoiceEditRefusesAnotherImportMonth()
        SeedEdits()
        Dim f = Open(Of frmHoaDonNhap)()
        Dim id = NewInvoice(f, "PNCC6", "Tiền mặt", "PMH8", 4, Today)
        Click(f.cmdSua)
        f.dNgayNhap.Focus()
        f.dNgayNhap.EditValue = Today.AddMonths(-1)
        Click(f.cmdLuu)
        Assert.Equal("Tháng hóa đơn không được đổi sang tháng khác khi mặt hàng trong hóa đơn đang tồn tại", Support.Messages.Last())
        Assert.DoesNotContain("Sửa thành công", Support.Messages)
        Click(f.cmdBoQua)
        Assert.Equal(Today, CDate(Scalar("select ngaynhap from tbl_hoadonnhap where id=" & id)).Date)
        Assert.Equal(Today.Month, Num("select thang from tbl_hoadonnhap where id=" & id))
        Assert.Equal(4, Num("select sum(toncuoi) from tbl_tonkhohd where mamh=N'PMH8' and thang=" & Today.Month & " and nam=" & Today.Year))
    End Sub

    ' A credit invoice dated last month but imported today owes its debt in the invoice's month; editing it
    ' takes that debt back from the same month before adding it again, so the debt stays one invoice's.
    <Fact> Public Sub CreditPurchaseInvoiceOfAnotherMonthKeepsItsDebtWhenEdited()
        SeedEdits()
        Dim f = Open(Of frmHoaDonNhap)()
        Dim ngayhd = Today.AddMonths(-1)
        NewInvoice(f, "PNCC7", "Công nợ", "PMH9", 3, ngayhd)
        Dim debt = "select coalesce(sum(cuoiky), 0) from tbl_congnomua where mancc=N'PNCC7'"
        Assert.Equal(3000, Num(debt))
        Click(f.cmdSua)
        Click(f.cmdLuu)
        Assert.Contains("Sửa thành công", Support.Messages)
        Assert.Equal(3000, Num(debt))
        Assert.Equal(3000, Num(debt & " and thang=" & ngayhd.Month & " and nam=" & ngayhd.Year))
    End Sub

    ' Moving a goods receipt's date to another month while editing is refused: nothing is saved.
    <Fact> Public Sub GoodsReceiptEditRefusesAnotherMonth()
        SeedEdits()
        Dim f = Open(Of frmPhieuNhap)()
        Dim id = NewReceipt(f, "PNCC8", "Tiền mặt", "PMH10", 5, 1000)
        Click(f.cmdSua)
        f.dNgayLap.Focus()
        f.dNgayLap.EditValue = Today.AddMonths(-1)
        Click(f.cmdLuu)
        Assert.Equal("Tháng lập phiếu nhập không được đổi sang tháng khác khi mặt hàng trong hóa đơn đang tồn tại", Support.Messages.Last())
        Assert.DoesNotContain("Sửa thành công", Support.Messages)
        Click(f.cmdBoQua)
        Assert.Equal(Today, CDate(Scalar("select ngaylap from tbl_phieunhap where id=" & id)).Date)
        Assert.Equal(5, Num("select sum(toncuoi) from tbl_tonkho where mamh=N'PMH10' and thang=" & Today.Month & " and nam=" & Today.Year))
    End Sub

    ' A line added with its quantity box empty is refused with a message, on a goods receipt and on a
    ' purchase invoice.
    <Fact> Public Sub LineWithAnEmptyQuantityIsRefused()
        SeedEdits()
        Dim p = Open(Of frmPhieuNhap)()
        Click(p.cmdMoi)
        p.txtMaMH.Text = "PMH8"
        Leave(p.txtMaMH)
        p.dHanDung.EditValue = New Date(2030, 6, 30)
        p.txtSL.Text = ""
        Click(p.cmdAdd)
        Assert.Equal("Số lượng không hợp lệ", Support.Messages.Last())
        Assert.Equal(0, p.GridView2.RowCount)
        Click(p.cmdBoQua)
        p.Close()

        Dim f = Open(Of frmHoaDonNhap)()
        Click(f.cmdMoi)
        f.txtMaMH.Text = "PMH8"
        Leave(f.txtMaMH)
        f.txtSL.Text = ""
        Click(f.cmdAdd)
        Assert.Equal("Số lượng không hợp lệ", Support.Messages.Last())
        Assert.Equal(0, f.GridView2.RowCount)
        Click(f.cmdBoQua)
    End Sub

    ' Clicks the row of a grid whose column holds a value (the row click loads it into the form's boxes).
    Private Shared Sub PickRow(v As DevExpress.XtraGrid.Views.Grid.GridView, column As String, value As Object)
        Dim h = Enumerable.Range(0, v.RowCount).First(Function(r) ("" & v.GetRowCellValue(r, column)) = ("" & value))
        v.FocusedRowHandle = h
        Dim d = CType(GetType(DevExpress.XtraGrid.Views.Grid.GridView).GetField("RowClickEvent", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(v), [Delegate])
        d.DynamicInvoke(v, New DevExpress.XtraGrid.Views.Grid.RowClickEventArgs(New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0), h, Nothing))
    End Sub

    ' Shows the program's own instance of a form (the one its menu item opens and the other forms reach), on
    ' its own: the main window, the MDI parent, stays hidden behind the licence check.
    ' The supplier debt list of this month, shown.
    Private Shared Function SupplierDebtOfThisMonth() As frmNoNhaCungCap
        Dim f = Open(Of frmNoNhaCungCap)()
        f.cobLoai.Text = "Tháng"
        f.cobThang.Text = CStr(Now.Month)
        f.cobNam.Text = CStr(Now.Year)
        Click(f.cmdXem)
        Return f
    End Function

    Private Shared Function Open(Of T As Form)() As T
        ' frmMain_Load makes the main window the MDI parent the forms' previews open in.
        DefaultForm(Of frmMain)().IsMdiContainer = True
        Return Support.Open(DefaultForm(Of T)())
    End Function

    ' The report a print button last showed in a viewer (frmIn).
    Private Shared Function ShownReport(Of T)() As T
        Application.DoEvents()
        Dim v = Application.OpenForms.OfType(Of frmIn)().LastOrDefault()
        If v Is Nothing Then v = DefaultForm(Of frmMain)().MdiChildren.OfType(Of frmIn)().LastOrDefault()
        Assert.NotNull(v)
        Return CType(v.DocumentViewer1.DocumentSource, T)
    End Function
End Class
