' Statistics, warehouse, cash book, revenue and month-end: the report forms over documents written in the
' shape the document forms save them (codes start with "T"; the documents lie in 2025 so other areas'
' data of the current month stays apart).
Imports System.IO
Imports System.Reflection

Public Class StatisticsTests
    Implements IDisposable

    Public Sub New()
        Support.Init()
        SeedOnce()
        Support.Messages.Clear()
    End Sub

    ' Closes what a test left open (viewers, the forms' MDI children).
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Assembly Is GetType(frmMain).Assembly AndAlso Not TypeOf f Is frmMain Then f.Close() : f.Dispose()
        Next
        Application.DoEvents()
        Support.Answers.Clear()
    End Sub

    ' Shows a form under test; the main window is made the MDI container its start-up makes it (the
    ' viewers the print buttons open are its children).
    Private Shared Function Open(Of T As Form)(f As T) As T
        DefaultForm(Of frmMain)().IsMdiContainer = True
        Return Support.Open(f)
    End Function

    Private Shared seeded As Boolean

    ' Catalogue rows and one document of each kind, written once per run.
    Private Shared Sub SeedOnce()
        If seeded Then Return
        seeded = True
        Exec("insert into tbl_nhacungcap (mancc, tenncc, diachi) values ('TNCC1', N'Nhà cung cấp T', N'Hà Nội')")
        Exec("insert into tbl_khachhang (makh, tenkh, diachi) values ('TKH1', N'Khách hàng T', N'Huế')")
        Exec("insert into tbl_mathang (mamh, tenmh, dvt, giamuavao, giabanra) values ('TMH1', N'Hàng T một', N'Cái', 1000, 1500)")
        Exec("insert into tbl_mathang (mamh, tenmh, dvt, giamuavao, giabanra) values ('TMH2', N'Hàng T hai', N'Hộp', 2000, 3000)")
        ' Purchase invoice 03/2025: 10 x 1,000 at 10% VAT, and a promotional line.
        Exec("insert into tbl_hoadonnhap (id, sohd, khhd, ngayhd, ngaynhap, mancc, httt, vat, tienchuav, tienv, tiencov, thang, nam, manv, loai) values (7101, 'T0000101', 'TK/25', '2025-03-10', '2025-03-11', 'TNCC1', N'Tiền mặt', 10, 10000, 1000, 11000, 3, 2025, 'admin', 0)")
        Exec("insert into tbl_cthdnhap (id, mamh, dvt, sl, dg, tt, km, stt) values (7101, 'TMH1', N'Cái', 10, 1000, 10000, 0, 1)")
        Exec("insert into tbl_cthdnhap (id, mamh, dvt, sl, dg, tt, km, stt) values (7101, 'TMH2', N'Hộp', 1, 0, 0, 1, 2)")
        ' Invoice stock row the sales-invoice lines point at (idtk).
        Exec("insert into tbl_tonkhohd (thang, nam, mamh, dongia, nhap, tiennhap, xuat, tienxuat, toncuoi, giatoncuoi, tientoncuoi) values (3, 2025, 'TMH1', 1000, 10, 10000, 4, 4000, 6, 1000, 6000)")
        Dim idtk = Support.Scalar("select max(id) from tbl_tonkhohd where mamh='TMH1' and thang=3 and nam=2025")
        ' Sales invoices 03/2025: T0000201 agrees with its lines, T0000202 does not.
        Exec("insert into tbl_hoadonxuat (id, sohd, khhd, ngayhd, makh, httt, vat, tienchuav, tienv, tiencov, thang, nam, manv, xoa) values (7201, 'T0000201', 'TX/25', '2025-03-15', 'TKH1', N'Tiền mặt', 10, 6000, 600, 6600, 3, 2025, 'admin', 0)")
        Exec("insert into tbl_cthdxuat (id, mamh, dvt, sl, dg, tt, dv, km, idtk, stt) values (7201, 'TMH1', N'Cái', 4, 1500, 6000, 0, 0, " & idtk & ", 1)")
        Exec("insert into tbl_hoadonxuat (id, sohd, khhd, ngayhd, makh, httt, vat, tienchuav, tienv, tiencov, thang, nam, manv, xoa) values (7202, 'T0000202', 'TX/25', '2025-03-16', 'TKH1', N'Tiền mặt', 10, 9999, 0, 9999, 3, 2025, 'admin', 0)")
        Exec("insert into tbl_cthdxuat (id, mamh, dvt, sl, dg, tt, dv, km, idtk, stt) values (7202, 'TMH1', N'Cái', 1, 1500, 1500, 0, 0, " & idtk & ", 1)")
        ' E-invoice 03/2025.
        Exec("insert into tbl_hoadondientu (id, sohd, khhd, ngayhd, ngayph, makh, httt, vat, tienchuav, tienv, tiencov, thang, nam, manv, phathanh, xoa) values (7301, 'T0000301', 'TE/25', '2025-03-20', '2025-03-20', 'TKH1', N'Tiền mặt', 10, 3000, 300, 3300, 3, 2025, 'admin', 1, 0)")
        Exec("insert into tbl_cthddientu (id, mamh, dvt, sl, dg, tt, dv, km, idtk, stt) values (7301, 'TMH1', N'Cái', 2, 1500, 3000, 0, 0, " & idtk & ", 1)")
        Exec("insert into tbl_hoadondientu (id, sohd, khhd, ngayhd, ngayph, makh, httt, vat, tienchuav, tienv, tiencov, thang, nam, manv, phathanh, xoa) values (7302, 'T0000302', 'TE/25', '2025-03-21', '2025-03-21', 'TKH1', N'Tiền mặt', 10, 5000, 500, 5500, 3, 2025, 'admin', 1, 0)")
        Exec("insert into tbl_cthddientu (id, mamh, dvt, sl, dg, tt, dv, km, idtk, stt) values (7302, 'TMH1', N'Cái', 1, 1500, 1500, 0, 0, " & idtk & ", 1)")
        ' Staff in a department, a second customer and a category.
        Exec("insert into tbl_bophan (mabp, tenbp) values ('TBP1', N'Phòng T')")
        Exec("insert into tbl_nhanvien (manv, hoten, mabp) values ('TNV1', N'Nhân viên T một', 'TBP1')")
        Exec("insert into tbl_nhanvien (manv, hoten, mabp) values ('TNV2', N'Nhân viên T hai', 'TBP1')")
        Exec("insert into tbl_khachhang (makh, tenkh, diachi) values ('TKH2', N'Khách hàng T hai', N'Vinh')")
        Exec("insert into tbl_loaihang (maloai, tenloai) values ('TLH1', N'Loại T')")
        Exec("update tbl_mathang set maloai='TLH1' where mamh in ('TMH1','TMH2')")
        ' Goods receipt 03/2025 made by TNV1 for seller TNV2: 20 x 1,000 into stock row TMH1 03/2025.
        Exec("insert into tbl_phieunhap (id, sophieu, ngaylap, mancc, httt, tongtien, thang, nam, manv, vat, manvsell) values (7401, 'TPN00001', '2025-03-05', 'TNCC1', N'Tiền mặt', 20000, 3, 2025, 'TNV1', 0, 'TNV2')")
        Exec("insert into tbl_ctpnhap (id, mamh, dvt, solo, handung, sl, dg, tt, km, stt) values (7401, 'TMH1', N'Cái', 'L1', '12/2027', 20, 1000, 20000, 0, 1)")
        Exec("insert into tbl_tonkho (thang, nam, mamh, dongia, solo, handung, nhap, tiennhap, xuat, tienxuat, toncuoi, giatoncuoi, tientoncuoi) values (3, 2025, 'TMH1', 1000, 'L1', '12/2027', 20, 20000, 5, 5000, 15, 1000, 15000)")
        Dim idkho = Support.Scalar("select max(id) from tbl_tonkho where mamh='TMH1' and thang=3 and nam=2025")
        ' Sales slips 03/2025 by TNV1: 5 x 1,500 to TKH1 in cash, 1 x 1,500 to TKH2 on credit.
        Exec("insert into tbl_phieuxuat (id, sophieu, ngaylap, makh, httt, tongtien, thang, nam, manv, xuathuy, vat, manvsell) values (7501, 'TPX00001', '2025-03-06', 'TKH1', N'Tiền mặt', 7500, 3, 2025, 'TNV1', 0, 0, 'TNV2')")
        Exec("insert into tbl_ctpxuat (id, mamh, dvt, sl, dg, tt, dv, km, idtk, stt) values (7501, 'TMH1', N'Cái', 5, 1500, 7500, 0, 0, " & idkho & ", 1)")
        Exec("insert into tbl_phieuxuat (id, sophieu, ngaylap, makh, httt, tongtien, thang, nam, manv, xuathuy, vat, manvsell) values (7502, 'TPX00002', '2025-03-07', 'TKH2', N'Công nợ', 1500, 3, 2025, 'TNV1', 0, 0, 'TNV2')")
        Exec("insert into tbl_ctpxuat (id, mamh, dvt, sl, dg, tt, dv, km, idtk, stt) values (7502, 'TMH1', N'Cái', 1, 1500, 1500, 0, 0, " & idkho & ", 1)")
        ' Stock 05/2025 of TMH2: a row whose stored balance is stale (5 + 10 - 20 is -5) and an empty row.
        Exec("insert into tbl_tonkho (thang, nam, mamh, dongia, solo, tondau, nhap, xuat, toncuoi, giatoncuoi, choxuat) values (5, 2025, 'TMH2', 2000, 'S1', 5, 10, 20, 99, 2000, 3)")
        Exec("insert into tbl_tonkho (thang, nam, mamh, dongia, solo) values (5, 2025, 'TMH2', 2000, 'S0')")
        ' Stock 06/2025 of TMH2: lot N went 2 below zero through slip TPX00003, lot P holds 10.
        Exec("insert into tbl_tonkho (thang, nam, mamh, dongia, solo, nhap, tiennhap, xuat, tienxuat, toncuoi, tientoncuoi) values (6, 2025, 'TMH2', 2000, 'N', 1, 2000, 3, 6000, -2, -4000)")
        Exec("insert into tbl_tonkho (thang, nam, mamh, dongia, solo, nhap, tiennhap, toncuoi, tientoncuoi) values (6, 2025, 'TMH2', 2000, 'P', 10, 20000, 10, 20000)")
        Exec("insert into tbl_phieuxuat (id, sophieu, ngaylap, makh, httt, tongtien, thang, nam, manv) values (7503, 'TPX00003', '2025-06-02', 'TKH1', N'Tiền mặt', 6000, 6, 2025, 'TNV1')")
        Exec("insert into tbl_ctpxuat (id, mamh, dvt, sl, dg, tt, idtk, stt) values (7503, 'TMH2', N'Hộp', 2, 3000, 6000, " & Support.Scalar("select id from tbl_tonkho where solo='N' and mamh='TMH2'") & ", 1)")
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

    ' The report of the viewer the last print opened (the viewer is closed).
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

    Private Shared Function Col(view As DevExpress.XtraGrid.Views.Grid.GridView, name As String) As List(Of String)
        Dim l As New List(Of String)
        For i = 0 To view.RowCount - 1
            l.Add(CStr(view.GetRowCellValue(i, name)))
        Next
        Return l
    End Function

    Private Shared Function NewXls() As String
        Return Path.Combine(Path.GetTempPath(), "tk_" & Guid.NewGuid().ToString("N") & ".xls")
    End Function

    ' Reads one cell (A1, A2 …) of a saved workbook through the Excel stand-in.
    Private Shared Function Cell(file As String, addr As String) As String
        Dim app = CreateObject("Excel.Application")
        Dim wb = app.Workbooks.Open(file)
        Dim v = CStr(wb.Worksheets(1).Range(addr).Value)
        app.Quit()
        Return v
    End Function

    <Fact> Public Sub PurchaseInvoiceStatisticsByMonthQuarterRangeYearPrintAndExcel()
        Dim f = Open(New frmThongKeHDMua)
        Try
            f.cobLoai.Text = "Tháng" : f.dThang.Text = "03/2025"
            f.cmdXem.PerformClick()
            Assert.Contains("T0000101", Col(f.GridView1, "Số HĐ"))
            Dim i = Col(f.GridView1, "Số HĐ").IndexOf("T0000101")
            Assert.Equal(11000.0, CDbl(f.GridView1.GetRowCellValue(i, "Tiền có Vat")))
            Assert.Contains("TMH1", Col(f.GridView3, "Mã hàng"))
            Assert.True(Col(f.GridView2, "Số HĐ").Any(Function(s) s.StartsWith("T0000101 ngày hoá đơn 10/03/2025")))
            ' Regular goods only: the promotional line drops out of the item tab.
            f.rdoHangNhap.Checked = True
            f.cmdXem.PerformClick()
            Assert.DoesNotContain("TMH2", Col(f.GridView3, "Mã hàng"))
            f.rdoTatCa.Checked = True
            ' Quarter 1 and the year hold it, quarter 2 does not.
            f.cobLoai.Text = "Quý" : f.cobQuy.Text = "1" : f.dNam.Text = "2025"
            f.cmdXem.PerformClick()
            Assert.Contains("T0000101", Col(f.GridView1, "Số HĐ"))
            f.cobQuy.Text = "2" : f.cmdXem.PerformClick()
            Assert.DoesNotContain("T0000101", Col(f.GridView1, "Số HĐ"))
            f.cobLoai.Text = "Năm" : f.dNam.Text = "2025" : f.cmdXem.PerformClick()
            Assert.Contains("T0000101", Col(f.GridView1, "Số HĐ"))
            ' By receipt date over a range.
            f.cobLoai.Text = "Giai đoạn" : f.chkTheoNgayNhap.Checked = True
            f.dTuThang.EditValue = New Date(2025, 3, 11) : f.dDenThang.EditValue = New Date(2025, 4, 1)
            f.cmdXem.PerformClick()
            Assert.Contains("T0000101", Col(f.GridView1, "Số HĐ"))
            ' Print each tab.
            For k = 0 To 2
                f.XtraTabControl1.SelectedTabPageIndex = k
                f.cmdIn.PerformClick()
                Assert.Contains(If(k = 0, "T0000101", "TMH1"), ReportText(TakeReport()))
            Next
            ' Excel: the grid is saved, then the title rows are put above it.
            f.XtraTabControl1.SelectedTabPageIndex = 0
            Dim file = NewXls()
            AnswerSave(f.SaveFileDialog1, file, Sub() f.cmdExcel.PerformClick())
            Assert.Equal("THỐNG KÊ HÓA ĐƠN MUA VÀO", Cell(file, "A1"))
            Assert.StartsWith("Từ tháng", Cell(file, "A2"))
            Assert.Equal("Số HĐ", Cell(file, "A3"))
            Assert.Equal("T0000101", Cell(file, "A4"))
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

    ' Sales invoices or e-invoices (the two forms share their controls): month, quarter, year, print, Excel
    ' and the invoice/line mismatch check.
    Private Shared Sub SalesInvoiceStatistics(f As Form, good As String, title As String, badMark As String, goodMark As String)
        Dim c = Function(name As String) f.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
        c("cobLoai").Text = "Tháng" : c("dThang").Text = "03/2025"
        c("cmdXem").PerformClick()
        Assert.Contains(good, Col(c("GridView1"), "Số HĐ"))
        Assert.Contains("TMH1", Col(c("GridView3"), "Mã hàng"))
        c("cobLoai").Text = "Quý" : c("cobQuy").Text = "1" : c("dNam").Text = "2025" : c("cmdXem").PerformClick()
        Assert.Contains(good, Col(c("GridView1"), "Số HĐ"))
        c("cobQuy").Text = "4" : c("cmdXem").PerformClick()
        Assert.DoesNotContain(good, Col(c("GridView1"), "Số HĐ"))
        c("cobLoai").Text = "Năm" : c("dNam").Text = "2025" : c("cmdXem").PerformClick()
        Assert.Contains(good, Col(c("GridView1"), "Số HĐ"))
        For k = 0 To 2
            c("XtraTabControl1").SelectedTabPageIndex = k
            c("cmdIn").PerformClick()
            Assert.Contains(If(k = 0, good, "TMH1"), ReportText(TakeReport()))
        Next
        c("XtraTabControl1").SelectedTabPageIndex = 0
        Dim file = NewXls()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture.Name
        AnswerSave(c("SaveFileDialog1"), file, Sub() c("cmdExcel").PerformClick())
        Assert.Equal(culture, Threading.Thread.CurrentThread.CurrentCulture.Name) ' the Excel calls' en-US is set back
        Assert.Equal(title, Cell(file, "A1"))
        Assert.Equal("Năm 2025", Cell(file, "A2"))
        ' The check lists the invoice whose total differs from its lines, not the one that agrees.
        c("cobLoai").Text = "Tháng" : c("dThang").Text = "03/2025"
        c("cmdKienTra").PerformClick()
        Dim found As String = c("lblKiemTra").Text
        Assert.Contains(badMark, found)
        Assert.DoesNotContain(goodMark, found)
        Assert.Contains("Đã kiểm tra xong", Support.Messages)
    End Sub

    <Fact> Public Sub SalesInvoiceStatisticsPrintExcelAndMismatchCheck()
        SalesInvoiceStatistics(Open(New frmThongKeHDBan), "T0000201", "THỐNG KÊ HÓA ĐƠN BÁN RA", "T0000202:7202", "T0000201:")
    End Sub

    <Fact> Public Sub EInvoiceStatisticsPrintExcelAndMismatchCheck()
        SalesInvoiceStatistics(Open(New frmThongKeHDDT), "T0000301", "THỐNG KÊ HÓA ĐƠN ĐIỆN TỬ", "7302: [5000:1500]", "7301: [")
    End Sub

    ' Goods receipts: by month, filtered by the staff who made the slip and the seller; print.
    <Fact> Public Sub PurchaseStatisticsWithStaffFiltersAndPrint()
        Dim f = Open(New frmThongKeNhap)
        f.cobLoai.Text = "Tháng" : f.dThang.Text = "03/2025"
        f.cmdXem.PerformClick()
        Assert.Contains("TPN00001", Col(f.GridView1, "Số phiếu"))
        f.cobMaNVLap.Text = "TNV1" : f.cobMaNVSel.Text = "TNV2" : f.cmdXem.PerformClick()
        Assert.Equal({"TPN00001"}, Col(f.GridView1, "Số phiếu").ToArray())
        f.cobMaNVSel.Text = "TNV1" : f.cmdXem.PerformClick()
        Assert.Empty(Col(f.GridView1, "Số phiếu"))
        f.cobMaNVSel.Text = ""
        f.cobLoai.Text = "Giai đoạn" : f.dTuThang.EditValue = New Date(2025, 3, 1) : f.dDenThang.EditValue = New Date(2025, 4, 5)
        f.cmdXem.PerformClick()
        Assert.Equal({"TPN00001"}, Col(f.GridView1, "Số phiếu").ToArray())
        For k = 0 To 2
            f.XtraTabControl1.SelectedTabPageIndex = k
            f.cmdIn.PerformClick()
            Assert.Contains(If(k = 0, "TPN00001", "TMH1"), ReportText(TakeReport()))
        Next
    End Sub

    ' Sales slips: customer, staff, department and payment filters, over a month and a year; print.
    <Fact> Public Sub SalesStatisticsWithFiltersAndPrint()
        Dim f = Open(New frmThongKeXuat)
        f.cobLoai.Text = "Tháng" : f.dThang.Text = "03/2025" : f.rdoTatCa.Checked = True
        f.cobMaNV.Text = "TNV1"
        f.cmdXem.PerformClick()
        Assert.Equal({"TPX00001", "TPX00002"}, Col(f.GridView1, "Số phiếu").ToArray())
        f.cobThanhToan.Text = "Công nợ" : f.cmdXem.PerformClick()
        Assert.Equal({"TPX00002"}, Col(f.GridView1, "Số phiếu").ToArray())
        f.cobThanhToan.Text = "" : f.cobMaBP.Text = "TBP1" : f.cobKhachHang.Text = "Khách hàng T" : f.cobMaKH.Text = "TKH1"
        f.cmdXem.PerformClick()
        Assert.Equal({"TPX00001"}, Col(f.GridView1, "Số phiếu").ToArray())
        ' The customer filter holds over a year too.
        f.cobLoai.Text = "Năm" : f.dNam.Text = "2025" : f.cobTenLoai.SelectedIndex = f.cobTenLoai.Properties.Items.IndexOf("Loại T") : f.cmdXem.PerformClick()
        Assert.Equal({"TPX00001", "TPX00003"}, Col(f.GridView1, "Số phiếu").ToArray())
        For k = 0 To 2
            f.XtraTabControl1.SelectedTabPageIndex = k
            f.cmdIn.PerformClick()
            Dim text = ReportText(TakeReport())
            Assert.Contains(If(k = 0, "TPX00001", "TMH1"), text)
            Assert.Contains("Loại hàng: Loại T", text)
        Next
    End Sub

    ' The slip tabs show and sum the debt column and hide the department; a promotional slip whose lines
    ' differ in amount is one row on screen and in print, and the item tab hides the department.
    <Fact> Public Sub SalesStatisticsDebtColumnAndPromotionalSlipTotals()
        Dim idkho = Support.Scalar("select max(id) from tbl_tonkho where mamh='TMH1' and thang=3 and nam=2025")
        Exec("insert into tbl_phieuxuat (id, sophieu, ngaylap, makh, httt, tongtien, thang, nam, manv, xuathuy, vat) values (7509, 'TPX00009', '2024-02-03', 'TKH1', N'Tiền mặt', 0, 2, 2024, 'TNV1', 0, 0)")
        Exec("insert into tbl_ctpxuat (id, mamh, dvt, sl, dg, tt, dv, km, idtk, stt) values (7509, 'TMH1', N'Cái', 1, 0, 0, 0, 1, " & idkho & ", 1)")
        Exec("insert into tbl_ctpxuat (id, mamh, dvt, sl, dg, tt, dv, km, idtk, stt) values (7509, 'TMH1', N'Cái', 2, 0, 0, 0, 1, " & idkho & ", 2)")
        Dim f = Open(New frmThongKeXuat)
        f.cobLoai.Text = "Tháng" : f.dThang.Text = "03/2025" : f.rdoTatCa.Checked = True
        f.cmdXem.PerformClick()
        Assert.True(f.GridView1.Columns("Công nợ").Visible)
        Assert.Equal(String.Format("{0:n0}", 1500), f.GridView1.Columns("Công nợ").SummaryItem.SummaryText)
        Assert.False(f.GridView1.Columns("mabp").Visible)
        Assert.True(f.GridView2.Columns("Công nợ").Visible)
        Assert.False(f.GridView2.Columns("mabp").Visible)
        f.dThang.Text = "02/2024" : f.rdoKM.Checked = True
        f.cmdXem.PerformClick()
        Assert.Equal({"TPX00009"}, Col(f.GridView1, "Số phiếu").ToArray())
        Assert.Equal(3000.0, CDbl(f.GridView1.GetRowCellValue(0, "Tiền mặt")))
        Assert.False(f.GridView3.Columns("mabp").Visible)
        f.XtraTabControl1.SelectedTabPageIndex = 0
        f.cmdIn.PerformClick()
        Assert.Single(ReportText(TakeReport()).Split("|"c).Where(Function(s) s = "TPX00009"))
    End Sub

    ' A customer code typed key by key keeps its keys and shows the customer at the last one.
    <Fact> Public Sub SalesStatisticsCustomerCodeTypedKeyByKey()
        Dim f = Open(New frmThongKeXuat)
        For Each ch In "TKH1"
            f.cobMaKH.Text &= ch
        Next
        Assert.Equal("TKH1", f.cobMaKH.Text)
        Assert.Equal("Khách hàng T", f.cobKhachHang.Text)
    End Sub

    ' The texts a GridControl's table shows in a column: data rows, group rows and group footers.
    Private Shared Function Shown(grid As Control, caption As String) As List(Of String)
        Dim t = grid.Controls.OfType(Of DataGridView)().First()
        Dim c = t.Columns.Cast(Of DataGridViewColumn)().First(Function(x) x.HeaderText = caption).Index
        Return t.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(c).FormattedValue)).ToList()
    End Function

    ' A second view still shows each group's total once in its footer (one data line plus the footer).
    <Fact> Public Sub GroupFootersShowEachTotalOnceAfterASecondView()
        Dim m = Open(New frmThongKeHDMua)
        m.cobLoai.Text = "Tháng" : m.dThang.Text = "03/2025"
        m.cmdXem.PerformClick() : m.cmdXem.PerformClick()
        m.XtraTabControl1.SelectedTabPageIndex = 1
        Assert.Equal(2, Shown(m.gv2, "Tiền có Vat").Where(Function(s) s = String.Format("{0:n0}", 11000)).Count())
        Dim n = Open(New frmThongKeNhap)
        n.cobLoai.Text = "Tháng" : n.dThang.Text = "03/2025"
        n.cmdXem.PerformClick() : n.cmdXem.PerformClick()
        n.XtraTabControl1.SelectedTabPageIndex = 1
        Assert.Equal(2, Shown(n.gv2, "Tiền có vat").Where(Function(s) s = String.Format("{0:n0}", 20000)).Count())
    End Sub

    ' A refused period shows its message and neither loads (even on the first view) nor prints.
    <Fact> Public Sub RefusedPeriodLoadsAndPrintsNothing()
        Dim f = Open(New frmThongKeHDDT)
        f.cobLoai.Text = "Giai đoạn" : f.dTuThang.EditValue = New Date(2025, 3, 1) : f.dDenThang.EditValue = New Date(2025, 3, 20)
        f.cmdXem.PerformClick()
        Assert.Contains("Ngày bắt đầu và ngày kết thúc không hợp lệ", Support.Messages)
        f.cobLoai.Text = "Tháng" : f.dThang.Text = "03/2025" : f.cmdXem.PerformClick()
        f.cobLoai.Text = "Giai đoạn" : f.dTuThang.EditValue = New Date(2025, 3, 1) : f.dDenThang.EditValue = New Date(2025, 3, 20)
        f.cmdIn.PerformClick()
        Application.DoEvents()
        Assert.Empty(DefaultForm(Of frmMain)().MdiChildren.OfType(Of frmIn)().Concat(Application.OpenForms.OfType(Of frmIn)()))
    End Sub

    ' A year typed as text is refused with a message.
    <Fact> Public Sub TypedYearThatIsNotANumberIsRefused()
        Dim f = Open(New frmThongKeHDMua)
        f.cobLoai.Text = "Năm" : f.dNam.Text = "20x5"
        f.cmdXem.PerformClick()
        Assert.Contains("Năm không hợp lệ", Support.Messages)
    End Sub

    ' So is it in the stock balance (view and clean-up) and the invoice, e-invoice and receipt statistics; the slip
    ' statistics, which read it through Val, keep their month list.
    <Fact> Public Sub TypedYearThatIsNotANumberIsRefusedInStockAndSalesInvoiceForms()
        Dim f = Open(New frmNhapXuatTon)
        f.cobLoai.Text = "Năm" : f.dNam.Text = "20x5"
        f.cmdXem.PerformClick()
        Support.AnswerBoxes(DialogResult.Yes)
        f.cmdDonSoLieu.PerformClick()
        Dim b = Open(New frmThongKeHDBan)
        b.cobLoai.Text = "Năm" : b.dNam.Text = "20x5" : b.cmdXem.PerformClick()
        Dim d = Open(New frmThongKeHDDT)
        d.cobLoai.Text = "Năm" : d.dNam.Text = "20x5" : d.cmdXem.PerformClick()
        Dim n = Open(New frmThongKeNhap)
        n.cobLoai.Text = "Năm" : n.dNam.Text = "20x5" : n.cmdXem.PerformClick()
        Dim x = Open(New frmThongKeXuat)
        x.cobLoai.Text = "Năm" : x.dNam.Text = "20x5"
        Assert.Equal(5, Support.Messages.Where(Function(m) m = "Năm không hợp lệ").Count())
    End Sub

    Private Shared Function Stock(lot As String, column As String) As Double
        Return CDbl(Support.Scalar("select " & column & " from tbl_tonkho where mamh='TMH2' and solo='" & lot & "'"))
    End Function

    ' Stock in/out/balance: show a month, clean up and recompute, negative stock only, counted stock saved,
    ' print; the read-only report form shows the same rows.
    <Fact> Public Sub StockBalanceCleanUpNegativeCountedAndPrint()
        Dim f = Open(New frmNhapXuatTon)
        f.cobLoai.Text = "Tháng" : f.dThang.Text = "05/2025"
        f.cmdXem.PerformClick()
        Assert.Equal(2, Col(f.GridView1, "Mã hàng").Where(Function(x) x = "TMH2").Count())
        Support.AnswerBoxes(DialogResult.Yes)
        f.cmdDonSoLieu.PerformClick()
        Assert.Equal(-5.0, Stock("S1", "toncuoi"))
        Assert.Equal(0.0, Stock("S1", "choxuat"))
        Assert.Equal(0, CInt(Support.Scalar("select count(*) from tbl_tonkho where mamh='TMH2' and solo='S0'")))
        ' The same clean-up over a quarter (Q4 2025: a stale row of 11/2025 and an empty one).
        Exec("insert into tbl_tonkho (thang, nam, mamh, dongia, solo, tondau, nhap, xuat, toncuoi, giatoncuoi, choxuat) values (11, 2025, 'TMH2', 2000, 'Q4', 1, 4, 2, 50, 2000, 1)")
        Exec("insert into tbl_tonkho (thang, nam, mamh, dongia, solo) values (11, 2025, 'TMH2', 2000, 'Q0')")
        f.cobLoai.Text = "Quý" : f.cobQuy.Text = "4" : f.dNam.Text = "2025"
        Support.AnswerBoxes(DialogResult.Yes)
        f.cmdDonSoLieu.PerformClick()
        Assert.Equal(3.0, Stock("Q4", "toncuoi"))
        Assert.Equal(0.0, Stock("Q4", "choxuat"))
        Assert.Equal(0, CInt(Support.Scalar("select count(*) from tbl_tonkho where mamh='TMH2' and solo='Q0'")))
        f.cobLoai.Text = "Tháng" : f.dThang.Text = "05/2025"
        ' A mouse click ticks the box and raises Click.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.chkAmKho, {EventArgs.Empty})
        Assert.True(f.chkAmKho.Checked)
        f.cmdXem.PerformClick()
        Assert.Contains("TMH2", Col(f.GridView1, "Mã hàng"))
        Assert.True(Enumerable.Range(0, f.GridView1.RowCount).All(Function(i) CDbl(f.GridView1.GetRowCellValue(i, "Tồn cuối")) < 0))
        ' Counted stock: not taken from the balance (No), typed in and saved.
        Support.AnswerBoxes(DialogResult.No)
        f.cmdCapNhatTonTT.PerformClick()
        Dim r = Col(f.GridView1, "Mã hàng").IndexOf("TMH2")
        f.GridView1.SetRowCellValue(r, "Tồn TT", 7)
        f.cmdLuu.PerformClick()
        Assert.Equal(7.0, Stock("S1", "tonthucte"))
        f.cmdIn.PerformClick()
        Assert.Contains("TMH2", ReportText(TakeReport()))
        f.Close()
        Dim t = Open(New frmThongKeNhapXuatTon)
        t.cobLoai.Text = "Tháng" : t.dThang.Text = "05/2025"
        t.cmdXem.PerformClick()
        Assert.Contains("TMH2", Col(t.GridView1, "Mã hàng"))
        t.cmdIn.PerformClick()
        Assert.Contains("Hàng T hai", ReportText(TakeReport()))
    End Sub

    ' Clean-up on rows whose closing price is not the unit price: the closing price becomes the unit price
    ' and the closing value is the closing quantity at that price (warehouse and invoice stock).
    <Fact> Public Sub StockCleanUpValuesTheClosingBalanceAtTheUnitPrice()
        Exec("insert into tbl_tonkho (thang, nam, mamh, dongia, solo, tondau, nhap, xuat, toncuoi, giatoncuoi, tientoncuoi) values (2, 2025, 'TMH2', 2500, 'G2', 2, 3, 1, 4, 2000, 8000)")
        Exec("insert into tbl_tonkhohd (thang, nam, mamh, dongia, tondau, nhap, xuat, toncuoi, giatoncuoi, tientoncuoi) values (2, 2025, 'TMH2', 2500, 2, 3, 1, 4, 2000, 8000)")
        Dim f = Open(New frmNhapXuatTon)
        f.cobLoai.Text = "Tháng" : f.dThang.Text = "02/2025"
        Support.AnswerBoxes(DialogResult.Yes)
        f.cmdDonSoLieu.PerformClick()
        Assert.Equal(2500.0, Stock("G2", "giatoncuoi"))
        Assert.Equal(10000.0, Stock("G2", "tientoncuoi"))
        f.XtraTabControl1.SelectedTabPageIndex = 1
        Support.AnswerBoxes(DialogResult.Yes)
        f.cmdDonSoLieu.PerformClick()
        Assert.Equal(10000.0, CDbl(Support.Scalar("select tientoncuoi from tbl_tonkhohd where mamh='TMH2' and thang=2 and nam=2025")))
    End Sub

    ' Fix negative stock: the issue lines of the negative lot are moved onto a lot with stock.
    <Fact> Public Sub NegativeStockIsMovedToALotWithStock()
        Dim f = Open(New frmNhapXuatTon)
        f.cobLoai.Text = "Tháng" : f.dThang.Text = "06/2025"
        f.cmdXem.PerformClick()
        ClickRow(f.GridView1, Col(f.GridView1, "Số lô").IndexOf("N"))
        Dim saved = loaichinham
        loaichinham = 1 ' what the context menu item mnChinhAm sets on the warehouse tab
        Try
            Dim c = Open(New frmChinhAmKho)
            Assert.Equal(-2.0, CDbl(c.txtSLam.EditValue))
            c.GridView1.FocusedRowHandle = 0 : c.GridView2.FocusedRowHandle = 0
            c.cmdCapnhat.PerformClick()
            Assert.Equal(0.0, Stock("N", "toncuoi"))
            Assert.Equal(8.0, Stock("P", "toncuoi"))
            Assert.Equal(Support.Scalar("select id from tbl_tonkho where mamh='TMH2' and solo='P'"), Support.Scalar("select idtk from tbl_ctpxuat where id=7503"))
            c.Close()
        Finally
            loaichinham = saved
        End Try
    End Sub

    ' Fix negative stock under a decimal-comma culture: a line worth a fraction moves its whole value from
    ' the negative lot to the lot with stock.
    <Fact> Public Sub NegativeStockLineWithAFractionalValueMovesUnderADecimalComma()
        Exec("insert into tbl_mathang (mamh, tenmh, dvt, giamuavao, giabanra) values ('TMH8', N'Hàng T tám', N'Hộp', 2000, 3000)")
        Exec("insert into tbl_tonkho (thang, nam, mamh, dongia, solo, nhap, tiennhap, xuat, tienxuat, toncuoi, tientoncuoi) values (7, 2023, 'TMH8', 2000, 'N8', 0, 0, 2, 6000.5, -2, -4000)")
        Exec("insert into tbl_tonkho (thang, nam, mamh, dongia, solo, nhap, tiennhap, toncuoi, tientoncuoi) values (7, 2023, 'TMH8', 2000, 'P8', 10, 20000, 10, 20000)")
        Dim idN = CInt(Support.Scalar("select id from tbl_tonkho where mamh='TMH8' and solo='N8'"))
        Exec("insert into tbl_phieuxuat (id, sophieu, ngaylap, makh, httt, tongtien, thang, nam, manv) values (7508, 'TPX00008', '2023-07-02', 'TKH8', N'Tiền mặt', 6000.5, 7, 2023, 'TNV1')")
        Exec("insert into tbl_ctpxuat (id, mamh, dvt, sl, dg, tt, idtk, stt) values (7508, 'TMH8', N'Hộp', 2, 3000.25, 6000.5, " & idN & ", 1)")
        Dim saved = (loaichinham, idchinham, mamhchinham, thangchinham, namchinham, slchinham)
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        loaichinham = 1 : idchinham = idN : mamhchinham = "TMH8" : thangchinham = 7 : namchinham = 2023 : slchinham = -2
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("vi-VN")
            Dim c = Open(New frmChinhAmKho)
            c.GridView1.FocusedRowHandle = 0 : c.GridView2.FocusedRowHandle = 0
            c.cmdCapnhat.PerformClick()
            c.Close()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
            loaichinham = saved.Item1 : idchinham = saved.Item2 : mamhchinham = saved.Item3 : thangchinham = saved.Item4 : namchinham = saved.Item5 : slchinham = saved.Item6
        End Try
        Dim lot = Function(solo As String, column As String) CDbl(Support.Scalar("select " & column & " from tbl_tonkho where mamh='TMH8' and solo='" & solo & "'"))
        Assert.Equal(0.0, lot("N8", "tienxuat"))
        Assert.Equal(6000.5, lot("P8", "tienxuat"))
        Assert.Equal(2.0, lot("P8", "xuat"))
        Assert.Equal(8.0, lot("P8", "toncuoi"))
    End Sub

    ' Month-end: 08/2025 closing balances (stock, supplier and customer debt, cash) open 09/2025. The
    ' start month 10/2024 lies in an earlier year, so August passes the start-month check.
    <Fact> Public Sub CarryForwardMakesClosingBalancesNextOpening()
        Exec("insert into tbl_tonkho (thang, nam, mamh, dongia, solo, handung, nhap, tiennhap, toncuoi, giatoncuoi, tientoncuoi) values (8, 2025, 'TMH1', 1000, 'K8', '', 4, 4000, 4, 1000, 4000)")
        Exec("insert into tbl_congnomua (thang, nam, mancc, psno, cuoiky, stt) values (8, 2025, 'TNCC1', 500, 500, 9801)")
        Exec("insert into tbl_congnoban (thang, nam, makh, psno, cuoiky, stt) values (8, 2025, 'TKH1', 700, 700, 9802)")
        Exec("insert into tbl_soquytienmat (thang, nam, thu, cuoiky, tiengui, stt) values (8, 2025, 900, 900, 0, 9803)")
        Dim saved = ts_thangdausd
        ts_thangdausd = "10/2024"
        Try
            Dim f = Open(New frmKetChuyen)
            Assert.False(loibanquyen) ' tests run behind the licence check, so the months stay editable
            Assert.True(f.dThang1.Enabled)
            f.rdo2.Checked = True
            f.dThang1.EditValue = "08/2025" : f.dThang1.Text = "08/2025"
            f.dThang2.EditValue = "09/2025" : f.dThang2.Text = "09/2025"
            f.cmdKC.PerformClick()
            Assert.Contains("Kết chuyển thành công", Support.Messages)
            Assert.Equal(4.0, CDbl(Support.Scalar("select tondau from tbl_tonkho where thang=9 and nam=2025 and mamh='TMH1' and solo='K8'")))
            Assert.Equal(500.0, CDbl(Support.Scalar("select dauky from tbl_congnomua where thang=9 and nam=2025 and mancc='TNCC1'")))
            Assert.Equal(700.0, CDbl(Support.Scalar("select dauky from tbl_congnoban where thang=9 and nam=2025 and makh='TKH1'")))
            Assert.Equal(900.0, CDbl(Support.Scalar("select dauky from tbl_soquytienmat where thang=9 and nam=2025 and tiengui=0")))
            ' Months that are not next to each other are refused.
            f.dThang2.EditValue = "11/2025" : f.dThang2.Text = "11/2025"
            f.cmdKC.PerformClick()
            Assert.Contains(Support.Messages, Function(m) m.StartsWith("Tháng kết chuyển không hợp lệ"))
            f.Close()
        Finally
            ts_thangdausd = saved
        End Try
    End Sub

    ' The invoice-layout guide: nothing in the program opens it; it opens with its text box focused.
    <Fact> Public Sub InvoiceLayoutGuideOpens()
        Dim f = Open(New frmHuongDanCHHD)
        Assert.True(f.Visible)
        Assert.Equal("Hướng dẫn cấu hình hóa đơn", f.Text)
        Assert.True(f.RichTextBox1.ReadOnly)
        Assert.True(f.RichTextBox1.Focused OrElse f.ActiveControl Is f.RichTextBox1)
        f.Close()
    End Sub

    ' Stock card: the items of 03/2025, and one item's card from its receipts and issues; print.
    <Fact> Public Sub StockCardOfAnItemForAMonthAndPrint()
        Dim f = Open(New frmTheKho)
        f.dThang.EditValue = New Date(2025, 3, 1)
        f.cmdXem.PerformClick()
        Dim r = Col(f.GridView1, "Mã hàng").IndexOf("TMH1")
        Assert.True(r >= 0)
        ClickRow(f.GridView1, r)
        Assert.True(f.GridView2.RowCount >= 2)
        f.cmdIn.PerformClick()
        Dim text = ReportText(TakeReport())
        ' The receipt of 05/03 (20) and the issues of 06/03 (5) and 07/03 (1), closing at 15.
        Assert.Contains("|05/03/2025|20|0|", text)
        Assert.Contains("|06/03/2025|0|5|", text)
        Assert.Contains("Cuối kỳ: 15", text)
    End Sub
End Class
