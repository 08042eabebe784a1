' Cash book, revenue with its profit dialog, and the stock card's Excel export: the report forms over
' vouchers and documents written in the shape the document forms save them (codes start with "Q"; the
' documents lie in 04/2023 so other areas' data stays apart).
Imports System.IO
Imports System.Reflection

Public Class CashRevenueTests
    Implements IDisposable

    Public Sub New()
        Support.Init()
        SeedOnce()
        Support.Messages.Clear()
    End Sub

    ' Closes what a test left open (viewers, dialogs, the forms' MDI children).
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Assembly Is GetType(frmMain).Assembly AndAlso Not TypeOf f Is frmMain Then f.Close() : f.Dispose()
        Next
        Application.DoEvents()
        Support.Answers.Clear()
    End Sub

    ' Shows a form under test with the main window as the MDI container the print viewers need.
    Private Shared Function Open(Of T As Form)(f As T) As T
        DefaultForm(Of frmMain)().IsMdiContainer = True
        Return Support.Open(f)
    End Function

    Private Shared seeded As Boolean

    ' 04/2023: cash opened at 1,000,000 (frmTienMatDauKy), receipts QPT01 (05/04, 500,000) and QPT02
    ' (20/04, 300,000), payment QPC01 (10/04, 200,000), a bank receipt QPT03 (12/04, 50,000); a receipt,
    ' a sales slip with a write-off slip beside it, and a sales invoice for item QMH1.
    Private Shared Sub SeedOnce()
        If seeded Then Return
        seeded = True
        Exec("insert into tbl_khachhang (makh, tenkh, diachi) values ('QKH1', N'Khách hàng Q', N'Huế')")
        Exec("insert into tbl_nhacungcap (mancc, tenncc, diachi) values ('QNCC1', N'Nhà cung cấp Q', N'Hà Nội')")
        Exec("insert into tbl_mathang (mamh, tenmh, dvt, giamuavao, giabanra) values ('QMH1', N'Hàng Q một', N'Cái', 1000, 1500)")
        Exec("insert into tbl_mathang (mamh, tenmh, dvt, giamuavao, giabanra) values ('QMH2', N'Hàng Q hai', N'Hộp', 2000, 2000)")
        ' Cash book rows as the opening-cash form writes them and the vouchers then update them.
        Exec("insert into tbl_soquytienmat values(4,2023,1000000,800000,200000,1600000,0,9601)")
        Exec("insert into tbl_soquytienmat values(4,2023,0,50000,0,50000,1,9602)")
        Exec("insert into tbl_ctsoquy values(4,2023,'04/05/2023',500000,0,9601)")
        Exec("insert into tbl_ctsoquy values(4,2023,'04/10/2023',0,200000,9601)")
        Exec("insert into tbl_ctsoquy values(4,2023,'04/20/2023',300000,0,9601)")
        Exec("insert into tbl_ctsoquy values(4,2023,'04/12/2023',50000,0,9602)")
        Exec("insert into tbl_phieuthu values(N'QPT01','04/05/2023 09:00:00',N'QKH1',N'Thu tiền hàng Q',500000,0,4,2023,0,N'admin',N'',0,0,0,0,N'Năm trăm nghìn đồng')")
        Exec("insert into tbl_phieuthu values(N'QPT02','04/20/2023 10:00:00',N'QKH1',N'Thu tiền hàng Q lần hai',300000,0,4,2023,0,N'admin',N'',0,0,0,0,N'Ba trăm nghìn đồng')")
        Exec("insert into tbl_phieuthu values(N'QPT03','04/12/2023 11:00:00',N'QKH1',N'Thu chuyển khoản Q',50000,0,4,2023,0,N'admin',N'',1,0,0,0,N'Năm mươi nghìn đồng')")
        Exec("insert into tbl_phieuchi values(N'QPC01','04/10/2023 08:30:00',N'QNCC1',N'Chi trả Q',200000,0,4,2023,0,N'admin',N'',0,0,0,0,N'Hai trăm nghìn đồng')")
        ' Stock of QMH1 04/2023 (lot Q1 at 1,000) fed by receipt QPN01.
        Exec("insert into tbl_phieunhap (id, sophieu, ngaylap, mancc, httt, tongtien, thang, nam, manv, vat) values (8601, 'QPN01', '2023-04-03', 'QNCC1', N'Tiền mặt', 20000, 4, 2023, 'admin', 0)")
        Exec("insert into tbl_ctpnhap (id, mamh, dvt, solo, handung, sl, dg, tt, km, stt) values (8601, 'QMH1', N'Cái', 'Q1', '12/2026', 20, 1000, 20000, 0, 1)")
        Exec("insert into tbl_tonkho (thang, nam, mamh, dongia, solo, handung, nhap, tiennhap, xuat, tienxuat, toncuoi, giatoncuoi, tientoncuoi) values (4, 2023, 'QMH1', 1000, 'Q1', '12/2026', 20, 20000, 6, 6000, 14, 1000, 14000)")
        Dim idkho = Support.Scalar("select max(id) from tbl_tonkho where mamh='QMH1' and thang=4 and nam=2023")
        ' Sales slip QPX01 08/04 at 10% VAT: 5 x 1,500 of QMH1 from lot Q1 and 2 x 2,000 of QMH2 with no
        ' stock row; write-off slip QPX02 09/04: 1 of QMH1.
        Exec("insert into tbl_phieuxuat (id, sophieu, ngaylap, makh, httt, tongtien, thang, nam, manv, xuathuy, vat) values (8701, 'QPX01', '2023-04-08', 'QKH1', N'Tiền mặt', 11500, 4, 2023, 'admin', 0, 10)")
        Exec("insert into tbl_ctpxuat (id, mamh, dvt, sl, dg, tt, dv, km, idtk, stt) values (8701, 'QMH1', N'Cái', 5, 1500, 7500, 0, 0, " & idkho & ", 1)")
        Exec("insert into tbl_ctpxuat (id, mamh, dvt, sl, dg, tt, dv, km, idtk, stt) values (8701, 'QMH2', N'Hộp', 2, 2000, 4000, 0, 0, 0, 2)")
        Exec("insert into tbl_phieuxuat (id, sophieu, ngaylap, makh, httt, tongtien, thang, nam, manv, xuathuy, vat) values (8702, 'QPX02', '2023-04-09', 'QKH1', N'Tiền mặt', 1500, 4, 2023, 'admin', 1, 0)")
        Exec("insert into tbl_ctpxuat (id, mamh, dvt, sl, dg, tt, dv, km, idtk, stt) values (8702, 'QMH1', N'Cái', 1, 1500, 1500, 0, 0, " & idkho & ", 1)")
        ' Sales invoice 15/04: 2 x 1,500 of QMH1 at 10% VAT, costed from the invoice stock row at 900.
        Exec("insert into tbl_tonkhohd (thang, nam, mamh, dongia, nhap, tiennhap, xuat, tienxuat, toncuoi, giatoncuoi, tientoncuoi) values (4, 2023, 'QMH1', 900, 10, 9000, 2, 1800, 8, 900, 7200)")
        Dim idtk = Support.Scalar("select max(id) from tbl_tonkhohd where mamh='QMH1' and thang=4 and nam=2023")
        Exec("insert into tbl_hoadonxuat (id, sohd, khhd, ngayhd, makh, httt, vat, tienchuav, tienv, tiencov, thang, nam, manv, xoa) values (8801, 'Q0000001', 'QX/23', '2023-04-15', 'QKH1', N'Tiền mặt', 10, 3000, 300, 3300, 4, 2023, 'admin', 0)")
        Exec("insert into tbl_cthdxuat (id, mamh, dvt, sl, dg, tt, dv, km, idtk, stt) values (8801, 'QMH1', N'Cái', 2, 1500, 3000, 0, 0, " & idtk & ", 1)")
    End Sub

    ' The report of the viewer the last print opened (the viewers are closed).
    Private Shared Function TakeReport() As Object
        Application.DoEvents()
        Dim viewers = DefaultForm(Of frmMain)().MdiChildren.OfType(Of frmIn)().Concat(Application.OpenForms.OfType(Of frmIn)()).Distinct().ToList()
        Assert.NotEmpty(viewers)
        Dim rp = viewers.Last().DocumentViewer1.DocumentSource
        For Each x In viewers
            x.Close() : x.Dispose()
        Next
        Return rp
    End Function

    Private Shared Function Col(view As DevExpress.XtraGrid.Views.Grid.GridView, name As String) As List(Of Object)
        Return Enumerable.Range(0, view.RowCount).Select(Function(i) view.GetRowCellValue(i, name)).ToList()
    End Function

    ' Values of one grid row, picked by the value of a key column.
    Private Shared Function RowOf(view As DevExpress.XtraGrid.Views.Grid.GridView, key As String, value As String, ParamArray names As String()) As Double()
        Dim r = Col(view, key).FindIndex(Function(v) CStr(v) = value)
        Assert.True(r >= 0, value & " not in the grid")
        Return names.Select(Function(n) CDbl(view.GetRowCellValue(r, n))).ToArray()
    End Function

    ' Cash book of 04/2023 by month: both money types listed; the cash row's vouchers in date order with
    ' the running balance from the opening 1,000,000; the list and the detail printed.
    <Fact> Public Sub CashBookOfAMonthWithVoucherDetailAndPrint()
        Dim f = Open(New frmSoQuyTienMat)
        f.cobLoai.Text = "Tháng" : f.dThang.Text = "04" : f.dNam.Text = "2023"
        f.cmdXem.PerformClick()
        Assert.Equal({"Tiền gửi", "Tiền mặt"}, Col(f.GridView1, "Loại tiền").Select(Function(x) CStr(x)).OrderBy(Function(x) x).ToArray())
        Assert.Equal({1000000.0, 800000, 200000, 1600000}, RowOf(f.GridView1, "Loại tiền", "Tiền mặt", "Đầu kỳ", "Thu", "Chi", "Cuối kỳ"))
        ClickRow(f.GridView1, Col(f.GridView1, "Loại tiền").FindIndex(Function(v) CStr(v) = "Tiền mặt"))
        Assert.Equal({"QPT01", "QPC01", "QPT02"}, Col(f.GridView2, "Số hiệu").Select(Function(x) CStr(x)).ToArray())
        Assert.Equal({1500000.0, 1300000, 1600000}, Col(f.GridView2, "Tồn cuối").Select(Function(x) CDbl(x)).ToArray())
        f.cmdInDS.PerformClick()
        Dim list = ReportText(TakeReport())
        Assert.Contains("Tháng 04 năm 2023", list)
        Assert.Contains("|Tiền gửi|", list)
        Assert.Contains(FormatNumber(1600000, 0), list)
        f.cmdInCT.PerformClick()
        Dim detail = ReportText(TakeReport())
        Assert.Contains("CHI TIẾT SỔ TIỀN MẶT", detail)
        Assert.Contains("Đầu kỳ: " & FormatNumber(1000000, 0), detail)
        Assert.Contains("|10/04/2023|QPC01|Chi trả Q|", detail)
        ' The bank row shows only the bank receipt.
        ClickRow(f.GridView1, Col(f.GridView1, "Loại tiền").FindIndex(Function(v) CStr(v) = "Tiền gửi"))
        Assert.Equal({"QPT03"}, Col(f.GridView2, "Số hiệu").Select(Function(x) CStr(x)).ToArray())
    End Sub

    ' The detail print keeps an afternoon voucher's time (07/2023, cash row 9603).
    <Fact> Public Sub CashBookDetailPrintKeepsAnAfternoonVouchersTime()
        Exec("insert into tbl_soquytienmat values(7,2023,0,40000,0,40000,0,9603)")
        Exec("insert into tbl_ctsoquy values(7,2023,'07/06/2023',40000,0,9603)")
        Exec("insert into tbl_phieuthu values(N'QPT71','07/06/2023 15:30:00',N'QKH1',N'Thu tiền hàng Q chiều',40000,0,7,2023,0,N'admin',N'',0,0,0,0,N'')")
        Dim f = Open(New frmSoQuyTienMat)
        f.cobLoai.Text = "Tháng" : f.dThang.Text = "07" : f.dNam.Text = "2023"
        f.cmdXem.PerformClick()
        ClickRow(f.GridView1, Col(f.GridView1, "Loại tiền").FindIndex(Function(v) CStr(v) = "Tiền mặt"))
        f.cmdInCT.PerformClick()
        TakeReport()
        Assert.Equal(New Date(2023, 7, 6, 15, 30, 0), CDate(Support.Scalar("select ngay from tbl_insoquy where sohieu=N'QPT71'")))
    End Sub

    ' By days: the opening balance takes in the month's vouchers dated before the first day, the range
    ' only those between; days of two months are refused.
    <Fact> Public Sub CashBookByDaysOpensWithTheMonthsEarlierVouchers()
        Dim f = Open(New frmSoQuyTienMat)
        f.cobLoai.Text = "Ngày"
        f.dTungay.EditValue = New Date(2023, 4, 10) : f.dDenngay.EditValue = New Date(2023, 4, 20)
        f.cmdXem.PerformClick()
        Assert.Equal({1500000.0, 300000, 200000, 1600000}, RowOf(f.GridView1, "Loại tiền", "Tiền mặt", "Đầu kỳ", "Thu", "Chi", "Cuối kỳ"))
        Assert.Equal({0.0, 50000, 0, 50000}, RowOf(f.GridView1, "Loại tiền", "Tiền gửi", "Đầu kỳ", "Thu", "Chi", "Cuối kỳ"))
        ClickRow(f.GridView1, Col(f.GridView1, "Loại tiền").FindIndex(Function(v) CStr(v) = "Tiền mặt"))
        Assert.Equal({"QPC01", "QPT02"}, Col(f.GridView2, "Số hiệu").Select(Function(x) CStr(x)).ToArray())
        Assert.Equal({1300000.0, 1600000}, Col(f.GridView2, "Tồn cuối").Select(Function(x) CDbl(x)).ToArray())
        f.dTungay.EditValue = New Date(2023, 4, 25) : f.dDenngay.EditValue = New Date(2023, 5, 2)
        f.cmdXem.PerformClick()
        Assert.Contains("Sổ quỹ chỉ cho phép xem những ngày trong cung một tháng", Support.Messages)
    End Sub

    ' Opens the profit dialog of a revenue form and reads its title, period and three amounts.
    Private Shared Function ProfitDialog(f As frmDoanhThu) As String()
        Dim got As String() = Nothing
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.OfType(Of frmLoiNhuan)().FirstOrDefault(Function(x) x.Visible)
                               If d Is Nothing Then Return
                               t.Stop()
                               got = {d.lblTuaDe.Text, d.lblGiaiDoan.Text, d.txtDoanhThu.Text, d.txtTienVon.Text, d.txtLoiNhuan.Text}
                               d.cmdThoat.PerformClick()
                           End Sub
        t.Start()
        Try
            f.cmdLoiNhuan.PerformClick()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return got
    End Function

    Private Shared Function N0(v As Double) As String
        Return Format(v, "#,##0")
    End Function

    ' Revenue of sales slips over April 2023: revenue with VAT, cost from the stock row, profit; the
    ' write-off slip stays out; the profit dialog adds the grid up for that period; print.
    <Fact> Public Sub RevenueOfSalesSlipsWithProfitDialogAndPrint()
        Dim f = Open(New frmDoanhThu)
        f.rdoMuaVaoBanRa.Checked = True
        f.cobLoai.Text = "Giai đoạn"
        f.dTungay.EditValue = New Date(2023, 4, 1) : f.dDenngay.EditValue = New Date(2023, 4, 30)
        f.cmdXem.PerformClick()
        Assert.Equal({5.0, 8250, 5000, 3250}, RowOf(f.GridView1, "Mã MH", "QMH1", "SL xuất", "Doanh thu", "Tiền vốn", "Lãi/lổ"))
        Assert.Equal("Q1", CStr(f.GridView1.GetRowCellValue(Col(f.GridView1, "Mã MH").FindIndex(Function(v) CStr(v) = "QMH1"), "Số lô")))
        ' No stock row behind QMH2: no cost, the whole revenue is profit.
        Assert.Equal({4400.0, 0, 4400}, RowOf(f.GridView1, "Mã MH", "QMH2", "Doanh thu", "Tiền vốn", "Lãi/lổ"))
        Assert.Equal(2, f.GridView1.RowCount)
        Assert.Equal({"LỢI NHUẬN BÁN HÀNG", "Từ ngày 01/04/2023 đến ngày 30/04/2023", N0(12650), N0(5000), N0(7650)}, ProfitDialog(f))
        f.cmdIn.PerformClick()
        Dim text = ReportText(TakeReport())
        Assert.Contains("DOANH THU BÁN HÀNG HÓA DỊCH VỤ", text)
        Assert.Contains("|QMH1|Hàng Q một|", text)
        Assert.Contains(FormatNumber(8250, 0), text)
    End Sub

    ' Invoices (not e-invoices) of quarter 2 are costed from the invoice stock; an empty year gives no
    ' profit dialog.
    <Fact> Public Sub RevenueOfInvoicesByQuarterAndNoProfitWithoutRows()
        Dim saved = ts_sdhddt
        ts_sdhddt = 0
        Try
            Dim f = Open(New frmDoanhThu)
            f.rdoHoaDonNhapXuat.Checked = True
            f.cobLoai.Text = "Quý" : f.cobQuy.Text = "2" : f.dNam.Text = "2023"
            f.cmdXem.PerformClick()
            Assert.Equal({2.0, 3300, 1800, 1500}, RowOf(f.GridView1, "Mã MH", "QMH1", "SL xuất", "Doanh thu", "Tiền vốn", "Lãi/lổ"))
            Assert.Equal({"LỢI NHUẬN XUẤT HÓA ĐƠN", "Quý 2 năm 2023", N0(3300), N0(1800), N0(1500)}, ProfitDialog(f))
            f.cobLoai.Text = "Năm" : f.dNam.Text = "2022"
            f.cmdXem.PerformClick()
            Assert.Equal(0, f.GridView1.RowCount)
            f.cmdLoiNhuan.PerformClick()
            Assert.Contains("Không có số liệu để tính lợi nhuận", Support.Messages)
            Assert.False(Application.OpenForms.OfType(Of frmLoiNhuan)().Any(Function(x) x.Visible))
        Finally
            ts_sdhddt = saved
        End Try
    End Sub

    ' Runs an action while answering the save dialog the form opens with the given file name.
    Private Shared Sub AnswerSave(dlg As FileDialog, file As String, act As Action)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim combo = CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg), ComboBox)
                               If combo Is Nothing OrElse Not combo.IsHandleCreated OrElse Not combo.FindForm().Visible Then Return
                               t.Stop()
                               combo.Text = file
                               CType(GetType(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg), Button).PerformClick()
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Stop()
            t.Dispose()
        End Try
    End Sub

    ' Stock card of QMH1 for 04/2023 saved to Excel: two title rows above the card's header and rows
    ' (the receipt of 03/04, the sale of 08/04 and the write-off of 09/04); the culture is given back.
    <Fact> Public Sub StockCardExcelHasTitleRowsAndCardRows()
        Dim f = Open(New frmTheKho)
        f.dThang.EditValue = New Date(2023, 4, 1)
        f.cmdXem.PerformClick()
        ClickRow(f.GridView1, Col(f.GridView1, "Mã hàng").FindIndex(Function(v) CStr(v) = "QMH1"))
        Assert.Equal(3, f.GridView2.RowCount)
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Dim file = Path.Combine(Path.GetTempPath(), "qtk_" & Guid.NewGuid().ToString("N") & ".xls")
        AnswerSave(f.SaveFileDialog1, file, Sub() f.cmdExcel.PerformClick())
        Assert.Contains("Export excel thành công", Support.Messages)
        Assert.Same(culture, Threading.Thread.CurrentThread.CurrentCulture)
        Dim app = CreateObject("Excel.Application")
        Try
            Dim sh = app.Workbooks.Open(file).Worksheets(1)
            Dim cell = Function(r As Integer, c As Integer) CStr(sh.Cells(r, c).Value)
            Assert.Equal("THẺ KHO", cell(1, 1))
            Assert.Equal("Tháng 04/2023", cell(2, 1))
            Assert.Equal({"Ngày PS", "Nhập", "Xuất"}, {cell(3, 1), cell(3, 2), cell(3, 3)})
            Dim day = Function(r As Integer) CDate(sh.Cells(r, 1).Value).Date
            Assert.Equal(New Date(2023, 4, 3), day(4))
            Assert.Equal({"20", "0"}, {cell(4, 2), cell(4, 3)})
            Assert.Equal(New Date(2023, 4, 8), day(5))
            Assert.Equal({"0", "5"}, {cell(5, 2), cell(5, 3)})
            Assert.Equal(New Date(2023, 4, 9), day(6))
            Assert.Equal("1", cell(6, 3))
        Finally
            app.Quit()
            IO.File.Delete(file)
        End Try
    End Sub
End Class
