' Receipts, customer debt and approvals: receipts settling credit sales slips, other and bank receipts
' (frmPhieuThu with rpPhieuThuThuong and the cash book), edit/delete requests (frmInButBox) and their
' approval (frmDuyetPhieuThu, frmDuyetPhieuXuat), and customer debt (frmNoKhachHang, frmChitietCongNoBan with
' rpCTNoKhachHang, rpDSNoKhachHang and the slip reprint), on customers and documents with codes starting with R.
Imports System.Reflection

''' <summary>
''' Drives the program's receipt, payment-voucher, approval and customer-debt forms through their
''' controls, then checks the database rows the actions leave and the text of the reports they
''' print. Each test seeds its own customers and credit slips with Khach and Slip, opens a form with
''' Support.Open, types and clicks as a user would, and reads results back with Num, SoQuy or
''' Printed. The constructor copies three global settings and sets the login, which tests then
''' change freely; Dispose writes them back, disposes the program's open forms and clears
''' Support.Answers. xunit builds a new instance per test and disposes it afterwards, so each test
''' starts from the same state. Every WhenShown handler is registered before the click that shows
''' its form.
''' </summary>
Public Class ReceiptTests
    Implements IDisposable

    Private ReadOnly trunotheophieu As Integer
    Private ReadOnly duyetphieu As Integer
    Private ReadOnly dangnhap As Integer

    Public Sub New()
        ' Init runs before the settings are copied, so the copies hold what Init leaves in place.
        Support.Init()
        trunotheophieu = ts_trunotheophieu : duyetphieu = ts_duyetphieu : dangnhap = ts_dangnhap ' the program's settings as loaded, to be put back after each test
        ' Every test starts as the administrator; "00001" is also the staff code Slip writes into
        ' its slips and invoice rows.
        taikhoan = "admin" : manvdn = "00001"
        ' My.Forms hands out a fresh default instance once the old one is disposed, and Dispose
        ' disposes frmMain too, so this has to be set again for each test.
        My.Forms.frmMain.IsMdiContainer = True ' as frmMain.setFont does at start-up, after the licence check
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a copy first, because disposing a form removes it from
        ' Application.OpenForms while the loop runs.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' Only named forms from the assembly that holds frmPhieuThu are disposed; forms from
            ' other assemblies and forms with an empty Name are left alone.
            If f.Name <> "" AndAlso f.GetType().Assembly Is GetType(frmPhieuThu).Assembly Then f.Dispose()
        Next
        ts_trunotheophieu = trunotheophieu : ts_duyetphieu = duyetphieu : ts_dangnhap = dangnhap
        ' The login is reset here as well, because the approval test switches taikhoan to a staff
        ' account partway through.
        taikhoan = "admin" : manvdn = "00001"
        Support.Answers.Clear()
    End Sub

    ' ---------- small helpers ----------

    Private Shared Sub Khach(ma As String)
        ' The customer's name is always "Khách " plus the code, which tests compare with txtTenKH
        ' and with printed text; address, phone and tax fields are fixed.
        Exec("insert into tbl_khachhang(makh,tenkh,diachi,dienthoai,mst) values(@p0,@p1,N'2 Đường R',N'0911',N'0202')", ma, "Khách " & ma)
    End Sub

    ' A credit sales slip with one line, written as frmPhieuXuat.cmdLuu_Click and CapNhatCongNo write it
    ' (slip, line, the month's debt row and the day's debt row). Returns the slip id.
    Private Shared Function Slip(sophieu As String, makh As String, tien As Double) As Integer
        ' The new slip's id comes from NextIdNum, and Slip returns it so a test can link a delete
        ' request to it.
        Dim id = New ClsDuLieu().NextIdNum("tbl_phieuxuat", "id")
        ' The date is formatted with the invariant culture, so the literal pasted into the day-row
        ' insert is the same even while a test runs under vi-VN.
        Dim ngay = Now.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
        ' Positional insert into every column of tbl_phieuxuat; the amount @p5 fills three
        ' columns, one of them conno, which drops to 0 once a receipt settles the whole slip.
        Exec("insert into tbl_phieuxuat values(@p0,@p1,@p2,@p3,@p4,N'Công nợ',@p5,@p6,@p7,N'00001',0,0,0,0,0,@p5,N'Bán chịu',0,0,@p5,N'00001')", id, sophieu, Now, "Người " & makh, makh, tien, Now.Month, Now.Year)
        ' All slips, and the invoice line in the reopened-detail test, share the item RM1; the
        ' guard lets every slip after the first reuse it.
        Exec("if not exists(select 1 from tbl_mathang where mamh=N'RM1') insert into tbl_mathang(mamh,tenmh,dvt) values(N'RM1',N'Hàng R',N'Cái')")
        ' A single line with quantity 1 at price tien, so the line total equals the slip amount.
        Exec("insert into tbl_ctpxuat(id,mamh,dvt,serial,sl,dg,tt,dv,km,idtk,stt) values(@p0,N'RM1',N'Cái',N'',1,@p1,@p1,0,0,0,1)", id, tien)
        ' Each customer has one tbl_congnoban row, created with zero amounts and the next stt;
        ' later slips of that customer add to the same row.
        If Num("select count(*) from tbl_congnoban where makh=N'" & makh & "'") = 0 Then
            Exec("insert into tbl_congnoban values(@p0,@p1,@p2,0,0,0,0,@p3)", Now.Month, Now.Year, makh, New ClsDuLieu().MaxStt("tbl_congnoban"))
        End If
        ' The month row's stt is read back so the day row inserted below can point to it.
        Dim stt = Num("select stt from tbl_congnoban where makh=N'" & makh & "'")
        ' Example: RPX51 at 300000, then RPX52 at 200000, leave psno and cuoiky at 500000; after
        ' RPX52 is settled, the first test expects cuoiky to be 300000.
        Exec("update tbl_congnoban set psno=psno+@p0, cuoiky=cuoiky+@p0 where makh=@p1", tien, makh)
        ' The first slip creates the customer's tbl_ctcnban row with psno = tien and psco 0; every
        ' later slip adds to that row, whatever its day, because the update matches on makh alone.
        If Num("select count(*) from tbl_ctcnban where makh=N'" & makh & "'") = 0 Then
            Exec("insert into tbl_ctcnban values(@p0,@p1,'" & ngay & "',@p2,0,@p3,@p4)", Now.Month, Now.Year, tien, makh, CInt(stt))
        Else
            Exec("update tbl_ctcnban set psno=psno+@p0 where makh=@p1", tien, makh)
        End If
        Return id
    End Function

    ' Raises a control's own event (Leave, Enter …) as the focus change would.
    Private Shared Sub Raise(c As Control, name As String)
        ' Reflection finds Control's protected On<name> method (OnLeave, OnEnter) and invokes it,
        ' which runs the handlers that setting Text alone never triggers; a name with no such
        ' method makes GetMethod return Nothing and Invoke throw.
        GetType(Control).GetMethod("On" & name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        ' DoEvents lets anything the handlers posted run before the test asserts.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Compares through CStr, so a numeric cell still matches a string value; returns the first
    ''' match, or -1 when none matches, which one test uses to check that a row has left a list.
    ''' </summary>
    Private Shared Function RowOf(v As DevExpress.XtraGrid.Views.Grid.GridView, col As String, value As Object) As Integer
        For i = 0 To v.RowCount - 1
            If CStr(v.GetRowCellValue(i, col)) = CStr(value) Then Return i
        Next
        Return -1
    End Function

    ' The texts of the report the last print opened in a viewer (frmIn); the viewers are closed.
    Private Shared Function Printed() As String
        ' DoEvents lets the viewer that the print click opened finish showing before it is looked
        ' up.
        Application.DoEvents()
        ' The viewer may be a top-level form or an MDI child of frmMain, so both lists are
        ' searched, top-level forms first, and the last one listed is taken.
        Dim v = Application.OpenForms.OfType(Of frmIn)().LastOrDefault()
        If v Is Nothing Then v = My.Forms.frmMain.MdiChildren.OfType(Of frmIn)().LastOrDefault()
        Assert.NotNull(v)
        Dim text = ReportText(v.DocumentViewer1.DocumentSource)
        ' Every viewer in both lists is closed and disposed, so the next Printed call cannot pick
        ' up an older report.
        For Each x In Application.OpenForms.OfType(Of frmIn)().Concat(My.Forms.frmMain.MdiChildren.OfType(Of frmIn)()).ToList()
            x.Close() : x.Dispose()
        Next
        Return text
    End Function

    Private Shared Function SoQuy(tiengui As Integer) As Double
        ' Sums thu over the current month's tbl_soquytienmat rows for the given tiengui flag (0
        ' for cash, 1 for bank in these tests); callers compare before and after, so earlier
        ' receipts of the same month do not matter.
        Return Num("select sum(thu) from tbl_soquytienmat where tiengui=" & tiengui & " and thang=" & Now.Month & " and nam=" & Now.Year)
    End Function

    ' A new receipt typed into frmPhieuThu for customer makh (the slips to settle are picked afterwards).
    Private Shared Sub NewReceipt(f As frmPhieuThu, sophieu As String, makh As String, noidung As String)
        ' cmdMoi is clicked first, so a receipt typed right after another one, as in the first
        ' test, is saved as a new receipt.
        f.cmdMoi.PerformClick()
        f.txtSoPhieu.Text = sophieu
        f.txtMaKH.Text = makh
        ' Raising Leave on the customer code fills txtTenKH and loads the customer's unpaid slips
        ' into GridView2, as the first test asserts.
        Raise(f.txtMaKH, "Leave")
        f.txtNoiDung.Text = noidung
    End Sub

    ' ---------- cash receipt ----------

    <Fact> Public Sub ReceiptSettlingAChosenSlipLowersItsDebtFillsTheCashBookAndPrints()
        ts_trunotheophieu = 1
        Khach("RK5")
        ' Two slips give RK5 a debt of 500000; settling RPX52 alone must leave RPX51 at 300000 and
        ' the closing debt at 300000.
        Slip("RPX51", "RK5", 300000) : Slip("RPX52", "RK5", 200000)
        ' Totals are taken before the test's receipts, because the month's book rows also hold
        ' receipts from earlier tests.
        Dim tienmat = SoQuy(0), tiengui = SoQuy(1)
        Dim f = Support.Open(My.Forms.frmPhieuThu)
        NewReceipt(f, "RPT51", "RK5", "Thu nợ phiếu RPX52")
        Assert.Equal("Khách RK5", f.txtTenKH.Text)
        Assert.Equal(2, f.GridView2.RowCount)
        f.chkTruNo.Checked = True
        ' Selecting the slip's row copies its number into txtSoPhieuTN and its 200000 into
        ' txtSoTien, as the next two assertions check.
        f.GridView2.SelectRow(RowOf(f.GridView2, "Số phiếu", "RPX52"))
        Assert.Equal("RPX52", f.txtSoPhieuTN.Text)
        Assert.Equal(200000.0, CDbl(f.txtSoTien.EditValue))
        f.cmdLuu.PerformClick()
        Assert.Contains("Lưu thành công", Support.Messages)
        ' The saved receipt has truno=1, and idphieuxuat holds the slip's number rather than its
        ' numeric id.
        Assert.Equal(200000.0, Num("select sotien from tbl_phieuthu where sophieu='RPT51' and truno=1 and idphieuxuat='RPX52'"))
        Assert.Equal(0.0, Num("select conno from tbl_phieuxuat where sophieu='RPX52'"))
        Assert.Equal(1.0, Num("select truno from tbl_phieuxuat where sophieu='RPX52'"))
        Assert.Equal(300000.0, Num("select conno from tbl_phieuxuat where sophieu='RPX51'"))
        ' 500000 − 200000 = 300000 in tbl_congnoban, while the 200000 goes into psco of the day
        ' row.
        Assert.Equal(300000.0, Num("select cuoiky from tbl_congnoban where makh='RK5'"))
        Assert.Equal(200000.0, Num("select psco from tbl_ctcnban where makh='RK5'"))
        Assert.Equal(tienmat + 200000, SoQuy(0))
        ' print the receipt just saved (normal layout)
        f.cmdInMauThuong.PerformClick()
        Dim text = Printed()
        Assert.Contains("Số phiếu: RPT51", text)
        Assert.Contains("Họ tên người nộp: Khách RK5", text)
        ' other receipt into the bank: no debt change, bank book only
        NewReceipt(f, "RPT52", "RK5", "Thu tiền thuê kho")
        f.chkThukhac.Checked = True
        f.chkTienGui.Checked = True
        f.txtSoTien.Text = "50000"
        f.cmdLuu.PerformClick()
        Assert.Equal(50000.0, Num("select sotien from tbl_phieuthu where sophieu='RPT52' and thukhac=1 and tiengui=1 and truno=0"))
        Assert.Equal(300000.0, Num("select cuoiky from tbl_congnoban where makh='RK5'"))
        Assert.Equal(tienmat + 200000, SoQuy(0))
        ' The other receipt into the bank leaves the debt at 300000 and the cash total unchanged,
        ' and adds its 50000 to the bank total only.
        Assert.Equal(tiengui + 50000, SoQuy(1))
        ' the list print names the payer
        f.cmdDanhSach.PerformClick()
        Assert.Contains("|Khách RK5|", Printed())
    End Sub

    ' A cash and a bank receipt of one day keep to their own cash book rows, also when the bank one is edited.
    <Fact> Public Sub CashAndBankReceiptsOfOneDayKeepToTheirOwnCashBookRows()
        Khach("RK11")
        Dim ngay = New Date(2021, 5, 14)
        ' Sums the May 2021 day rows of tbl_ctsoquy joined to their month row with the given
        ' tiengui flag; coalesce turns "no rows" into 0.
        Dim day = Function(tiengui As Integer) Num("select coalesce(sum(c.thu), 0) from tbl_ctsoquy c inner join tbl_soquytienmat s on s.stt=c.stt where s.tiengui=" & tiengui & " and s.thang=5 and s.nam=2021")
        Dim f = Support.Open(My.Forms.frmPhieuThu)
        ' Tuples of number, bank flag and amount: 70000 goes to cash and 40000 + 10000 to the
        ' bank, so the day sums are 70000 and 50000.
        For Each r In {("RPT111", False, "70000"), ("RPT112", True, "40000"), ("RPT113", True, "10000")}
            NewReceipt(f, r.Item1, "RK11", "Thu tiền R ngày 14/05")
            f.dNgayLap.EditValue = ngay
            f.chkTienGui.Checked = r.Item2
            f.txtSoTien.Text = r.Item3
            f.cmdLuu.PerformClick()
        Next
        Assert.Equal(70000.0, day(0))
        Assert.Equal(50000.0, day(1))
        ' With the month filter off and a one-day range, GridView1 lists the receipts of 14 May
        ' 2021, so RPT113 can be found and focused.
        f.chkThang.Checked = False
        f.dTuThang.EditValue = ngay : f.dDenThang.EditValue = ngay
        f.cmdXem.PerformClick()
        ClickRow(f.GridView1, RowOf(f.GridView1, "Số phiếu", "RPT113"))
        f.cmdSua.PerformClick()
        ' Changing 10000 to 15000 must add only the 5000 difference to the bank rows (50000 →
        ' 55000) and leave the cash day row at 70000.
        f.txtSoTien.Text = "15000"
        f.cmdLuu.PerformClick()
        Assert.Contains("Sửa thành công", Support.Messages)
        Assert.Equal(70000.0, day(0))
        Assert.Equal(55000.0, day(1))
        Assert.Equal(55000.0, Num("select cuoiky from tbl_soquytienmat where tiengui=1 and thang=5 and nam=2021"))
    End Sub

    ' "In phiếu" opens its menu on a click; its item prints the receipt, and on frmPhieuChi the payment voucher.
    <Fact> Public Sub InPhieuMenuPrintsTheReceiptAndThePaymentVoucher()
        Khach("RK10")
        Dim f = Support.Open(My.Forms.frmPhieuThu)
        NewReceipt(f, "RPT101", "RK10", "Thu tiền cọc")
        f.txtSoTien.Text = "75000"
        f.cmdLuu.PerformClick()
        ' Clicking "In phiếu" only opens PopupMenuIn; the print happens when an item is picked by
        ' its caption.
        f.cmdIn.PerformClick()
        Support.PickFromMenu(f.PopupMenuIn, "Mẫu thường")
        Dim text = Printed()
        Assert.Contains("Số phiếu: RPT101", text)
        Assert.Contains("Họ tên người nộp: Khách RK10", text)
        ' FormatNumber with no decimals gives the amount in the current culture's grouping, which
        ' the report text is expected to contain.
        Assert.Contains("Số tiền: " & FormatNumber(75000, 0), text)
        ' The supplier is inserted directly, so the Leave on txtMaNCC has a supplier to look up.
        Exec("insert into tbl_nhacungcap(mancc,tenncc,diachi,dienthoai,stk,nganhang) values(N'RNCC1',N'Nhà cung cấp R1',N'',N'',N'',N'')")
        Dim c = Support.Open(My.Forms.frmPhieuChi)
        c.cmdMoi.PerformClick()
        c.txtMaNCC.Text = "RNCC1"
        Raise(c.txtMaNCC, "Leave")
        c.chkChiKhac.Checked = True
        c.txtNoiDung.Text = "Chi tiền cọc"
        c.txtSoTien.Text = "42000"
        ' No number is typed for the voucher, so the number the form proposed after cmdMoi is read
        ' before saving and searched for in the print.
        Dim sopc = c.txtSoPhieu.Text
        c.cmdLuu.PerformClick()
        c.cmdIn.PerformClick()
        Support.PickFromMenu(c.PopupMenuIn, "Mẫu 01-TT")
        text = Printed()
        Assert.Contains("Số phiếu: " & sopc, text)
        Assert.Contains("Họ tên người nhận: Nhà cung cấp R1", text)
        Assert.Contains("Số tiền: " & FormatNumber(42000, 0), text)
    End Sub

    ' A negative receipt and a negative payment print "Âm" followed by the amount in words, in every layout.
    <Fact> Public Sub NegativeVouchersPrintTheirAmountInWords()
        Khach("RK12")
        Dim ngay = New Date(2021, 6, 10)
        Dim f = Support.Open(My.Forms.frmPhieuThu)
        NewReceipt(f, "RPT121", "RK12", "Điều chỉnh thu R")
        f.dNgayLap.EditValue = ngay
        f.chkThukhac.Checked = True
        ' A negative amount on an other receipt (chkThukhac), which touches no debt.
        f.txtSoTien.Text = "-20000"
        f.cmdLuu.PerformClick()
        f.chkThang.Checked = False
        f.dTuThang.EditValue = ngay : f.dDenThang.EditValue = ngay
        f.cmdXem.PerformClick()
        ClickRow(f.GridView1, RowOf(f.GridView1, "Số phiếu", "RPT121"))
        f.cmdIn.PerformClick()
        Support.PickFromMenu(f.PopupMenuIn, "Mẫu thường")
        ' The expected text is "Âm " followed by vndABC of the positive amount, inside the
        ' amount-in-words brackets.
        Assert.Contains("(Viết bằng chữ: Âm " & DoiDonVi.vndABC(20000) & ")", Printed())
        Exec("insert into tbl_nhacungcap(mancc,tenncc,diachi,dienthoai,stk,nganhang) values(N'RNCC12',N'Nhà cung cấp R12',N'',N'',N'',N'')")
        ' The negative payment voucher is written straight into tbl_phieuchi with month 6 and year
        ' 2021, matching ngay so the one-day filter below lists it.
        Exec("insert into tbl_phieuchi values(N'RPC121',@p0,N'RNCC12',N'Điều chỉnh chi R',-30000,0,6,2021,0,N'00001',N'',0,0,0,1,N'')", ngay)
        Dim c = Support.Open(My.Forms.frmPhieuChi)
        c.chkThang.Checked = False
        c.dTuThang.EditValue = ngay : c.dDenThang.EditValue = ngay
        c.cmdXem.PerformClick()
        ClickRow(c.GridView1, RowOf(c.GridView1, "Số phiếu", "RPC121"))
        ' Each layout needs its own click and pick; Printed closes every viewer after each check.
        For Each mau In {"Mẫu 01-TT", "Mẫu thường"}
            c.cmdIn.PerformClick()
            Support.PickFromMenu(c.PopupMenuIn, mau)
            Assert.Contains("(Viết bằng chữ: Âm " & DoiDonVi.vndABC(30000) & ")", Printed())
        Next
    End Sub

    ' ---------- edit/delete requests and their approval ----------

    <Fact> Public Sub ReceiptEditWaitsForARequestThatTheApprovalScreenApproves()
        ' With both settings at 1, a staff account may edit a saved receipt only after an approved
        ' edit request.
        ts_dangnhap = 1 : ts_duyetphieu = 1
        Khach("RK4")
        Dim f = Support.Open(My.Forms.frmPhieuThu)
        NewReceipt(f, "RPT41", "RK4", "Thu tiền mặt")
        f.txtSoTien.Text = "80000"
        f.cmdLuu.PerformClick()
        taikhoan = "rnv4" ' a staff account, not the administrator
        f.cmdSua.PerformClick()
        ' Without a request, the edit is refused with a message and cmdLuu stays disabled.
        Assert.Contains("Phiếu thu chưa gửi yêu cầu sửa", Support.Messages)
        Assert.False(f.cmdLuu.Enabled)
        ' The handler is registered before cmdGuiSua, whose click shows frmInButBox; it enters the
        ' reason and confirms.
        WhenShown(Of frmInButBox)(Sub(b)
                                      b.txtNoiDung.Text = "Sai số tiền"
                                      b.cmdDongy.PerformClick()
                                  End Sub)
        f.cmdGuiSua.PerformClick()
        ' A pending request sets duyetsua to 2 and writes a tbl_duyetphieuthu row carrying the
        ' receipt's amount at request time (80000) with yeucau=1 and duyet=0.
        Assert.Equal(2.0, Num("select duyetsua from tbl_phieuthu where sophieu='RPT41'"))
        Assert.Equal(80000.0, Num("select sotien from tbl_duyetphieuthu where sophieu='RPT41' and yeucau=1 and duyet=0"))
        ' Approval is done as the administrator, then the test switches back to the staff account
        ' to edit.
        taikhoan = "admin"
        Dim d = Support.Open(My.Forms.frmDuyetPhieuThu)
        ' rdoYCSua makes the approval screen list edit requests, where RPT41 can be found.
        d.rdoYCSua.PerformClick()
        d.GridView1.SelectRow(RowOf(d.GridView1, "Số phiếu", "RPT41"))
        d.cmdDuyet.PerformClick()
        Assert.Equal(1.0, Num("select duyet from tbl_duyetphieuthu where sophieu='RPT41'"))
        Assert.Equal(1.0, Num("select duyetsua from tbl_phieuthu where sophieu='RPT41'"))
        d.Close()
        taikhoan = "rnv4"
        f.cmdSua.PerformClick()
        Assert.True(f.cmdLuu.Enabled)
        f.txtSoTien.Text = "90000"
        f.cmdLuu.PerformClick()
        Assert.Contains("Sửa thành công", Support.Messages)
        Assert.Equal(90000.0, Num("select sotien from tbl_phieuthu where sophieu='RPT41'"))
        ' After the approved edit is saved, duyetsua is back to 0, the same state in which the
        ' first edit was refused.
        Assert.Equal(0.0, Num("select duyetsua from tbl_phieuthu where sophieu='RPT41'"))
    End Sub

    <Fact> Public Sub SlipDeleteRequestIsApprovedThenWithdrawn()
        Khach("RK7")
        Dim id = Slip("RPX71", "RK7", 120000)
        ' the request as frmInButBox writes it for a sales slip ("guixoaphieuxuat")
        Exec("insert into tbl_duyetphieuxuat values(@p0,N'RPX71',@p1,120000,@p1,N'Khách trả hàng',0,0)", id, Now.Date)
        ' duyetxoa=2 marks the slip as having a pending delete request, like duyetsua=2 on
        ' receipts.
        Exec("update tbl_phieuxuat set duyetxoa=2 where id=@p0", id)
        Dim d = Support.Open(My.Forms.frmDuyetPhieuXuat)
        Dim r = RowOf(d.GridView1, "Số phiếu", "RPX71")
        Assert.Equal("Khách trả hàng", CStr(d.GridView1.GetRowCellValue(r, "Nội dung yêu cầu")))
        d.GridView1.SelectRow(r)
        d.cmdDuyet.PerformClick()
        Assert.Equal(1.0, Num("select duyetxoa from tbl_phieuxuat where sophieu='RPX71'"))
        Assert.Equal(1.0, Num("select duyet from tbl_duyetphieuxuat where sophieu='RPX71'"))
        ' Once approved, the request no longer appears among the pending rows, so RowOf finds
        ' nothing.
        Assert.Equal(-1, RowOf(d.GridView1, "Số phiếu", "RPX71"))
        ' chkDaDuyet lists approved requests instead; withdrawing from there puts both flags back
        ' to 0.
        d.chkDaDuyet.Checked = True
        d.GridView1.SelectRow(RowOf(d.GridView1, "Số phiếu", "RPX71"))
        d.cmdBoDuyet.PerformClick()
        Assert.Equal(0.0, Num("select duyetxoa from tbl_phieuxuat where sophieu='RPX71'"))
        Assert.Equal(0.0, Num("select duyet from tbl_duyetphieuxuat where sophieu='RPX71'"))
    End Sub

    ' ---------- customer debt ----------

    <Fact> Public Sub CustomerDebtListsBalancesDetailAndReprintsTheSlip()
        ts_trunotheophieu = 1
        Khach("RK6")
        Slip("RPX61", "RK6", 500000)
        Dim f = Support.Open(My.Forms.frmPhieuThu)
        NewReceipt(f, "RPT61", "RK6", "Trả bớt nợ")
        f.chkTruNo.Checked = True
        ' Picking the only slip first fills txtSoTien with its 500000; typing 200000 and raising
        ' Leave then makes this a part payment.
        f.GridView2.SelectRow(0)
        f.txtSoTien.Text = "200000"
        Raise(f.txtSoTien, "Leave")
        f.cmdLuu.PerformClick()
        f.Close()
        ' 500000 − 200000 leaves 300000 on the slip.
        Assert.Equal(300000.0, Num("select conno from tbl_phieuxuat where sophieu='RPX61'"))
        Dim n = Support.Open(My.Forms.frmNoKhachHang)
        n.cmdXem.PerformClick()
        Dim r = RowOf(n.GridView1, "Mã KH", "RK6")
        Assert.Equal(500000.0, CDbl(n.GridView1.GetRowCellValue(r, "Phát sinh nợ")))
        Assert.Equal(200000.0, CDbl(n.GridView1.GetRowCellValue(r, "Phát sinh có")))
        Assert.Equal(300000.0, CDbl(n.GridView1.GetRowCellValue(r, "Cuối kỳ")))
        ' Clicking the customer's row fills the name and the detail grids: one day row in
        ' GridView2 and two rows in GridView3, the second ending at Dư cuối 500000 − 200000.
        ClickRow(n.GridView1, r)
        Assert.Equal("Khách RK6", n.txtTenKH.Text)
        Assert.Equal(1, n.GridView2.RowCount)
        Assert.Equal(2, n.GridView3.RowCount)
        Assert.Equal(300000.0, CDbl(n.GridView3.GetRowCellValue(1, "Dư cuối")))
        n.cmdInCT.PerformClick()
        Assert.Contains("Khách hàng: Khách RK6", Printed())
        n.cmdInDS.PerformClick()
        Assert.Contains("Khách RK6", Printed())
        ' the day's detail row opens the documents behind it; the slip is reprinted from there
        Dim slips = 0, lines = 0, receipts = 0
        Dim reprint = "", rereceipt = ""
        ' Inside the detail form, each viewer handler is registered just before its print click:
        ' cmdInA5 reprints the slip and cmdMauThuong the receipt.
        WhenShown(Of frmChitietCongNoBan)(Sub(c)
                                               slips = c.GridView1.RowCount : lines = c.GridView2.RowCount : receipts = c.GridView5.RowCount
                                               WhenShown(Of frmIn)(Sub(v)
                                                                       reprint = ReportText(v.DocumentViewer1.DocumentSource)
                                                                       v.Close()
                                                                   End Sub)
                                               c.cmdInA5.PerformClick()
                                               WhenShown(Of frmIn)(Sub(v)
                                                                       rereceipt = ReportText(v.DocumentViewer1.DocumentSource)
                                                                       v.Close()
                                                                   End Sub)
                                               c.cmdMauThuong.PerformClick()
                                               c.Close()
                                           End Sub)
        ClickRow(n.GridView2, 0)
        Assert.Equal(1, slips)
        Assert.Equal(1, lines)
        Assert.Equal(1, receipts)
        Assert.Contains("Số: RPX61", reprint)
        Assert.Contains("Số phiếu: RPT61", rereceipt)
        ' the month list prints the chosen month and year, not the parts of the (disabled) start date
        n.cobLoai.Text = "Tháng" : n.cobThang.Text = Now.Month.ToString("00") : n.cobNam.Text = CStr(Now.Year)
        ' A start date in January 2001 means a print built from the disabled date field would show
        ' the wrong month and year, which the assertion below would catch.
        n.dTungay.EditValue = New Date(2001, 1, 28)
        n.cmdXem.PerformClick()
        n.cmdInDS.PerformClick()
        Assert.Contains("Tháng " & Now.Month & " năm " & Now.Year, Printed())
    End Sub

    ' With e-invoices off, a day range's new debt counts the customer's credit invoices of that range.
    <Fact> Public Sub CustomerDebtOfADayRangeCountsTheRangesCreditInvoices()
        ' ts_sdhddt is not among the settings Dispose restores, so the test saves it and puts it
        ' back in Finally.
        Dim sdhddt = ts_sdhddt
        Try
            ts_sdhddt = 0
            Khach("RK9")
            Slip("RPX91", "RK9", 100000)
            ' A credit invoice (httt "Công nợ") of 50000 dated today, with a fixed id.
            Exec("insert into tbl_hoadonxuat (id, sohd, ngayhd, makh, httt, tiencov, thang, nam) values (9091, N'R0009091', @p0, N'RK9', N'Công nợ', 50000, @p1, @p2)", Now, Now.Month, Now.Year)
            Dim n = Support.Open(My.Forms.frmNoKhachHang)
            n.cobLoai.Text = "Ngày"
            n.cmdXem.PerformClick()
            Dim r = RowOf(n.GridView1, "Mã KH", "RK9")
            ' 100000 from the slip plus 50000 from the invoice gives 150000 of new debt, and with
            ' no receipts the closing debt is the same.
            Assert.Equal(150000.0, CDbl(n.GridView1.GetRowCellValue(r, "Phát sinh nợ")))
            Assert.Equal(150000.0, CDbl(n.GridView1.GetRowCellValue(r, "Cuối kỳ")))
        Finally
            ts_sdhddt = sdhddt
        End Try
    End Sub

    ' The day's detail opened again after its second slip was picked: the one invoice is focused, and its
    ' print shows that invoice's lines.
    <Fact> Public Sub CustomerDebtDetailReopenedPrintsTheFocusedInvoice()
        Dim sdhddt = ts_sdhddt
        Try
            ts_sdhddt = 0
            Khach("RK15")
            Slip("RPX151", "RK15", 100000)
            Slip("RPX152", "RK15", 200000)
            ' One invoice with one line of RM1, 7 × 10000 = 70000; the item row already exists
            ' because Slip created it.
            Exec("insert into tbl_hoadonxuat (id, sohd, ngayhd, makh, httt, tiencov, thang, nam, manv) values (9151, N'R0009151', @p0, N'RK15', N'Công nợ', 70000, @p1, @p2, N'00001')", Now, Now.Month, Now.Year)
            Exec("insert into tbl_cthdxuat (id, mamh, dvt, sl, dg, tt, stt) values (9151, N'RM1', N'Cái', 7, 10000, 70000, 1)")
            Dim n = Support.Open(My.Forms.frmNoKhachHang)
            n.cmdXem.PerformClick()
            ClickRow(n.GridView1, RowOf(n.GridView1, "Mã KH", "RK15"))
            ' The first opening focuses the second row of GridView1 (index 1) and closes; the
            ' second opening must then focus the invoice and print its lines.
            WhenShown(Of frmChitietCongNoBan)(Sub(c)
                                                   ClickRow(c.GridView1, 1)
                                                   c.Close()
                                               End Sub)
            ClickRow(n.GridView2, 0)
            Dim invoice = ""
            WhenShown(Of frmChitietCongNoBan)(Sub(c)
                                                   WhenShown(Of frmIn)(Sub(v)
                                                                           invoice = ReportText(v.DocumentViewer1.DocumentSource)
                                                                           v.Close()
                                                                       End Sub)
                                                   ' The print button on tab page 1 (cmdIn1) is used,
                                                   ' so that tab is selected before the click.
                                                   c.XtraTabControl1.SelectedTabPageIndex = 1
                                                   c.cmdIn1.PerformClick()
                                                   c.Close()
                                               End Sub)
            ClickRow(n.GridView2, 0)
            Assert.Contains("|Hàng R|", invoice)
        Finally
            ts_sdhddt = sdhddt
        End Try
    End Sub

    ' ---------- rules the jobs rest on ----------

    ' A debt receipt may not exceed the customer's closing debt; deleting one gives the debt, the slip and
    ' the cash book their amounts back.
    <Fact> Public Sub DebtReceiptIsCappedByTheDebtAndDeletingItRestoresEverything()
        ts_trunotheophieu = 1
        Khach("RK8")
        Slip("RPX81", "RK8", 100000)
        Dim tienmat = SoQuy(0)
        Dim f = Support.Open(My.Forms.frmPhieuThu)
        NewReceipt(f, "RPT81", "RK8", "Thu quá nợ")
        f.chkTruNo.Checked = True
        f.txtSoTien.Text = "150000"
        f.cmdLuu.PerformClick()
        ' 150000 against a debt of 100000 is refused; only the start of the message is checked,
        ' because how 100000 is grouped depends on the culture.
        Assert.Contains(Support.Messages, Function(m) m.StartsWith("Số tiền khách hàng còn nợ: 100"))
        Assert.Equal(0.0, Num("select count(*) from tbl_phieuthu where sophieu='RPT81'"))
        ' Selecting the slip sets the amount to the slip's 100000, which the cap allows, so this
        ' save goes through.
        f.GridView2.SelectRow(0)
        f.cmdLuu.PerformClick()
        Assert.Equal(0.0, Num("select cuoiky from tbl_congnoban where makh='RK8'"))
        Assert.Equal(0.0, Num("select conno from tbl_phieuxuat where sophieu='RPX81'"))
        ClickRow(f.GridView1, RowOf(f.GridView1, "Số phiếu", "RPT81"))
        ' Yes is queued in advance for the confirmation box that cmdXoa shows.
        Support.AnswerBoxes(DialogResult.Yes)
        f.cmdXoa.PerformClick()
        Assert.Equal(0.0, Num("select count(*) from tbl_phieuthu where sophieu='RPT81'"))
        Assert.Equal(100000.0, Num("select cuoiky from tbl_congnoban where makh='RK8'"))
        Assert.Equal(100000.0, Num("select conno from tbl_phieuxuat where sophieu='RPX81'"))
        Assert.Equal(0.0, Num("select truno from tbl_phieuxuat where sophieu='RPX81'"))
        ' Deleting gives back the 100000 to the debt and to the slip, clears truno, and returns
        ' the cash total to its value before the test.
        Assert.Equal(tienmat, SoQuy(0))
    End Sub

    ' A receipt that did not deduct debt, edited into a debt deduction, is capped by the debt alone.
    <Fact> Public Sub ReceiptEditedIntoADebtDeductionIsCappedByTheDebtAlone()
        Khach("RK13")
        Slip("RPX131", "RK13", 100000)
        Dim f = Support.Open(My.Forms.frmPhieuThu)
        NewReceipt(f, "RPT131", "RK13", "Thu tiền R13")
        f.txtSoTien.Text = "80000"
        f.cmdLuu.PerformClick()
        f.cmdSua.PerformClick()
        f.chkTruNo.Checked = True
        f.txtSoTien.Text = "150000"
        ' The original 80000 never reduced the debt, so the cap stays at 100000 and is not raised
        ' to 100000 + 80000.
        f.cmdLuu.PerformClick()
        Assert.Contains(Support.Messages, Function(m) m.StartsWith("Số tiền khách hàng còn nợ: " & FormatNumber(100000, 0)))
        Assert.Equal(100000.0, Num("select cuoiky from tbl_congnoban where makh='RK13'"))
    End Sub

    ' The log's new-values entry holds the number and amount being saved.
    <Fact> Public Sub ReceiptLogRecordsTheSavedValues()
        Khach("RK14")
        Dim f = Support.Open(My.Forms.frmPhieuThu)
        NewReceipt(f, "RPT141", "RK14", "Thu tiền R14")
        f.txtSoTien.Text = "60000"
        f.cmdLuu.PerformClick()
        f.cmdSua.PerformClick()
        f.txtSoTien.Text = "65000"
        f.cmdLuu.PerformClick()
        ' Each like pattern must match exactly one entry: the entry for the new receipt holds
        ' 60000, and the one for the edit holds the new 65000, not the old amount.
        Assert.Equal(1.0, Num("select count(*) from tbl_nhatky where thaotac=N'Lập mới phiếu thu' and noidungmoi like N'Số phiếu: RPT141;%Số tiền: " & FormatNumber(60000, 0) & ";%'"))
        Assert.Equal(1.0, Num("select count(*) from tbl_nhatky where thaotac=N'Cập nhật phiếu thu' and noidungmoi like N'Số phiếu: RPT141;%Số tiền: " & FormatNumber(65000, 0) & ";%'"))
    End Sub

    ' SoTienSql writes the amount as an invariant number, whatever the culture the amount was typed in.
    <Fact> Public Sub ReceiptAmountTypedWithADecimalCommaIsStoredExactly()
        Khach("RK9")
        Dim tienmat = SoQuy(0)
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Try
            ' Under vi-VN the comma is the decimal separator, so "1500,5" is 1500.5; the culture
            ' is put back in Finally before the assertions run.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("vi-VN")
            Dim f = Support.Open(My.Forms.frmPhieuThu)
            NewReceipt(f, "RPT91", "RK9", "Thu lẻ")
            f.txtSoTien.Text = "1500,5"
            f.cmdLuu.PerformClick()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Assert.Equal(1500.5, Num("select sotien from tbl_phieuthu where sophieu='RPT91'"))
        Assert.Equal(tienmat + 1500.5, SoQuy(0))
    End Sub
End Class
