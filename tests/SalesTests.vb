' Sales documents: sales slips (frmPhieuXuat with frmImportBaogia and its A4/A5 and delivery-note prints),
' quotations (frmBaoGia), paper VAT invoices (frmHoaDonXuat with frmImportPhieuXuat and rpHoaDonXuat) and
' delivery dispatch (frmPhieuGiaoHang with frmChonPhieuXuat and frmXeTai), on goods and customers with codes
' starting with X.
Imports System.Reflection

Public Class SalesTests
    Implements IDisposable

    ''' <summary>
    ''' Snapshot of the five program settings taken when the test starts, so that a test which sets
    ''' ts_trukhohang, ts_trukhohd, ts_tinhgiaxuat or ts_chopepnhapngay leaves no trace on the next
    ''' test once Dispose writes them back.
    ''' </summary>
    Private ReadOnly trukho As Integer
    Private ReadOnly trukhohd As Integer
    Private ReadOnly nhapgia As Integer
    Private ReadOnly tinhgiaxuat As Integer
    Private ReadOnly chopepnhapngay As Integer

    Public Sub New()
        Support.Init()
        trukho = ts_trukhohang : trukhohd = ts_trukhohd : nhapgia = ts_nhapgia : tinhgiaxuat = ts_tinhgiaxuat : chopepnhapngay = ts_chopepnhapngay ' the program's settings as loaded, to be put back after each test
        taikhoan = "admin" : manvdn = "00001"
        ' Adds employee XNV1 only when it is missing, so building each test class instance again
        ' leaves a single row; the slips below use this code as their employee and as the other
        ' user who edits.
        Exec("if not exists(select 1 from tbl_nhanvien where manv=N'XNV1') insert into tbl_nhanvien(manv,hoten,taikhoan,mabp) values(N'XNV1',N'Nhân viên X',N'xuser',N'01')")
        ' frmMain_Load (behind the licence check) makes the main window the MDI parent of the forms.
        DefaultForm(Of frmMain)().IsMdiContainer = True
        ' Clears the collected messages so that the assertions on Support.Messages in a test see
        ' only what that test's own clicks produced.
        Support.Messages.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Iterates a ToList copy because closing a form removes it from Application.OpenForms, and
        ' changing that collection during the loop would break it.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' Only forms from the program's own assembly are closed, and frmMain is kept because
            ' it is the MDI parent the constructor set up; this takes in the frmIn viewers and
            ' dialogs a failed test may have left open.
            If f.GetType().Assembly Is GetType(frmPhieuXuat).Assembly AndAlso Not TypeOf f Is frmMain Then f.Close() : f.Dispose()
        Next
        ' Lets the close and dispose messages run before the settings are restored and the message
        ' lists are cleared.
        Application.DoEvents()
        ts_trukhohang = trukho : ts_trukhohd = trukhohd : ts_nhapgia = nhapgia : ts_tinhgiaxuat = tinhgiaxuat : ts_chopepnhapngay = chopepnhapngay
        Support.Answers.Clear()
        Support.Messages.Clear()
    End Sub

    ' ---------- small helpers ----------

    ' Goods of a stock category with this month's stock row (toncuoi = ton at giaton each).
    Private Shared Sub Hang(ma As String, gia As Double, ton As Double, Optional giaton As Double = 0)
        ' The XL category is created only once, and every goods item from this helper goes into
        ' it; the goods row itself is inserted without a check.
        Exec("if not exists(select 1 from tbl_loaihang where maloai=N'XL') insert into tbl_loaihang(maloai,tenloai,dichvu,macdinh) values(N'XL',N'Hàng X',0,0)")
        Exec("insert into tbl_mathang(mamh,tenmh,dvt,giabanra,maloai,trongluong) values(@p0,@p1,N'Cái',@p2,N'XL',2)", ma, "Hàng " & ma, gia)
        ' The same current-month stock row is written to tbl_tonkho and to tbl_tonkhohd: tondau
        ' and toncuoi both get ton, dongia and giatoncuoi both get giaton, and tientoncuoi gets
        ' their product. Hang("XA1", 1000, 10, 600) stores 10 at 600, worth 6000, with a selling
        ' price of 1000 and trongluong 2.
        Exec("insert into tbl_tonkho(thang,nam,mamh,dongia,tondau,toncuoi,giatoncuoi,tientoncuoi) values(@p0,@p1,@p2,@p3,@p4,@p4,@p3,@p5)", Now.Month, Now.Year, ma, giaton, ton, ton * giaton)
        Exec("insert into tbl_tonkhohd(thang,nam,mamh,dongia,tondau,toncuoi,giatoncuoi,tientoncuoi) values(@p0,@p1,@p2,@p3,@p4,@p4,@p3,@p5)", Now.Month, Now.Year, ma, giaton, ton, ton * giaton)
    End Sub

    Private Shared Sub Khach(ma As String)
        Exec("insert into tbl_khachhang(makh,tenkh,diachi,dienthoai,mst) values(@p0,@p1,N'1 Đường X',N'0900',N'0101')", ma, "Khách " & ma)
    End Sub

    ' Raises a control's own event (Leave, Enter …) as the focus change would.
    Private Shared Sub Raise(c As Control, name As String)
        ' Invokes the protected On<name> method declared on Control, so the name has to be an
        ' event that Control itself raises through such a method; handlers attached to the event
        ' run just as they would on a real focus change.
        GetType(Control).GetMethod("On" & name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Returns the first visible row whose cell in column col matches value, or -1 when there is
    ''' none.
    ''' </summary>
    Private Shared Function RowOf(v As DevExpress.XtraGrid.Views.Grid.GridView, col As String, value As Object) As Integer
        For i = 0 To v.RowCount - 1
            ' Both sides are compared as strings, so an ID passed as an Integer still matches a
            ' cell holding a Double, as with the ids read back through Num.
            If CStr(v.GetRowCellValue(i, col)) = CStr(value) Then Return i
        Next
        Return -1
    End Function

    ' The report each print button put in a new frmIn viewer; the viewers are closed.
    Private Shared Function Printed(click As Action) As DevExpress.XtraReports.UI.XtraReport
        ' Looks in both OpenForms and the main window's MDI children, because a viewer may be
        ' shown either way; Distinct drops a viewer that appears in both lists.
        Dim viewers = Function() Application.OpenForms.OfType(Of frmIn)().Concat(DefaultForm(Of frmMain)().MdiChildren.OfType(Of frmIn)()).Distinct().ToList()
        Dim before = viewers()
        click()
        Application.DoEvents()
        ' Single needs exactly one new viewer, so the call fails when a click opens no viewer or
        ' opens more than one.
        Dim v = viewers().Except(before).Single()
        Dim rp = CType(v.DocumentViewer1.DocumentSource, DevExpress.XtraReports.UI.XtraReport)
        v.Close() : v.Dispose()
        Return rp
    End Function

    ' ---------- sales slip ----------

    Private Shared Sub AddLine(f As frmPhieuXuat, ma As String, sl As Integer, Optional km As Boolean = False)
        f.txtMaMH.Text = ma
        ' Raising Leave on the goods code does what tabbing out of the box would do in the form,
        ' before the promotion flag and the quantity are filled in and the line is added.
        Raise(f.txtMaMH, "Leave")
        f.chkKM.Checked = km
        f.txtSL.Text = sl.ToString()
        f.cmdAdd.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Walks a credit sales slip through reservation, saving, printing, switching to cash and
    ''' deletion, and checks the stock table and the debt table at every step.
    ''' </summary>
    <Fact> Public Sub SalesSlipOnCreditUpdatesStockAndDebtThenEditPrintAndDelete()
        ' With ts_trukhohang at 1 the slip works on tbl_tonkho, reserving stock in choxuat as
        ' lines are added and reducing toncuoi when the slip is saved.
        ts_trukhohang = 1
        Hang("XA1", 1000, 10, 600) : Hang("XA2", 500, 10, 300) : Khach("XK1")
        Dim f = Support.Open(DefaultForm(Of frmPhieuXuat)())
        f.cmdMoi.PerformClick()
        f.txtMaKH.Text = "XK1"
        f.txtMaNV.Text = "XNV1"
        f.cobHTTT.Text = "Công nợ"
        f.cobVat.Text = "10"
        AddLine(f, "XA1", 3)
        ' The line is not saved yet, but its 3 pieces are already reserved in choxuat.
        Assert.Equal(3.0, Num("select choxuat from tbl_tonkho where mamh='XA1'"))
        AddLine(f, "XA2", 2, km:=True)
        ' a third line from today's quotation for the customer (frmImportBaogia)
        Hang("XA3", 800, 10)
        ' A quotation dated now for XK1, whose single line is 4 × XA3 at 700 = 2800;
        ' frmImportBaogia is expected to list it under ID 9501.
        Exec("insert into tbl_baogia values(9501,N'XBG1',@p0,N'XK1',2800,@p1,@p2,N'')", Now, Now.Month, Now.Year)
        Exec("insert into tbl_ctbaogia values(9501,N'XA3',N'Cái',N'',4,700,2800,1)")
        WhenShown(Of frmImportBaogia)(Sub(d)
                                           ClickRow(d.GridView1, RowOf(d.GridView1, "ID", 9501))
                                           d.cmdChon.PerformClick()
                                       End Sub)
        ' The WhenShown handler runs when the import dialog appears: it picks quotation 9501 and
        ' confirms, which adds its line as the third row of the slip and reserves its 4 pieces.
        f.cmdImport.PerformClick()
        Assert.Equal(3, f.GridView2.RowCount)
        Assert.Equal(4.0, Num("select choxuat from tbl_tonkho where mamh='XA3'"))
        f.cmdLuu.PerformClick()
        Dim id = Num("select id from tbl_phieuxuat where makh='XK1'")
        ' 3 × 1000 for XA1, plus 0 for the two promotional XA2, plus 4 × 700 for XA3 gives 5800;
        ' with 10 % VAT of 580 the total is 6380.
        Assert.Equal(5800.0, Num("select tongtien from tbl_phieuxuat where makh='XK1'"))
        Assert.Equal(6380.0, Num("select tiencovat from tbl_phieuxuat where makh='XK1'"))
        ' The imported line keeps the quotation price of 700 rather than XA3's selling price of
        ' 800.
        Assert.Equal(700.0, Num("select dg from tbl_ctpxuat where mamh='XA3'"))
        Assert.Equal(6.0, Num("select toncuoi from tbl_tonkho where mamh='XA3'"))
        ' A line added with km set is saved with an amount of 0, yet its 2 pieces still leave
        ' stock (10 − 2 = 8).
        Assert.Equal(0.0, Num("select tt from tbl_ctpxuat where mamh='XA2'"))
        Assert.Equal(7.0, Num("select toncuoi from tbl_tonkho where mamh='XA1'"))
        ' Saving turns the reservation into an issue: toncuoi goes from 10 to 7 and choxuat drops
        ' back to 0.
        Assert.Equal(0.0, Num("select choxuat from tbl_tonkho where mamh='XA1'"))
        Assert.Equal(8.0, Num("select toncuoi from tbl_tonkho where mamh='XA2'"))
        ' Because the payment is on credit, the customer's closing debt is the full 6380 including
        ' VAT.
        Assert.Equal(6380.0, Num("select cuoiky from tbl_congnoban where makh='XK1'"))

        ' print A4/A5 and the delivery note A4/A5 of the saved slip
        ClickRow(f.GridView1, RowOf(f.GridView1, "ID", id))
        ' All four print buttons have to give a report that lists the three lines of the selected
        ' slip.
        For Each b In {f.cmdInA4, f.cmdInA5, f.cmdGiaohangA4, f.cmdGiaoHangA5}
            Dim rp = Printed(Sub() b.PerformClick())
            Assert.Equal(3, rp.DisplayableRowCount)
        Next

        ' edit: paid in cash now, so the debt goes; stock stays as it was
        f.cmdSua.PerformClick()
        f.cobHTTT.Text = "Tiền mặt"
        f.cmdLuu.PerformClick()
        ' Once the slip is paid in cash the customer has no debt row left at all, rather than a
        ' row holding 0.
        Assert.Equal(0.0, Num("select count(*) from tbl_congnoban where makh='XK1'"))
        ' datra records the 5800 without VAT, not the 6380 total.
        Assert.Equal(5800.0, Num("select datra from tbl_phieuxuat where makh='XK1'"))
        Assert.Equal(7.0, Num("select toncuoi from tbl_tonkho where mamh='XA1'"))
        ' Re-saving an edit must neither issue the stock a second time nor leave a new reservation
        ' in choxuat or xuattam.
        Assert.Equal(0.0, Num("select choxuat+xuattam from tbl_tonkho where mamh='XA1'"))

        ' delete: stock comes back
        ClickRow(f.GridView1, RowOf(f.GridView1, "ID", id))
        ' Queues the Yes answer for the delete confirmation box before the click that shows it.
        Support.AnswerBoxes(DialogResult.Yes)
        f.cmdXoa.PerformClick()
        Assert.Equal(0.0, Num("select count(*) from tbl_phieuxuat where makh='XK1'"))
        ' Deleting puts back both the directly added goods and the imported goods, each returning
        ' to its opening 10.
        Assert.Equal(10.0, Num("select toncuoi from tbl_tonkho where mamh='XA1'"))
        Assert.Equal(10.0, Num("select toncuoi from tbl_tonkho where mamh='XA3'"))
        f.Close()
    End Sub

    ' ---------- quotation ----------

    <Fact> Public Sub QuotationAddEditPrintDelete()
        ' Both goods have 0 stock; a quotation reserves nothing, so lines are still accepted.
        Hang("XB1", 1000, 0) : Hang("XB2", 250, 0) : Khach("XK2")
        Dim f = Support.Open(DefaultForm(Of frmBaoGia)())
        f.cmdMoi.PerformClick()
        f.txtMaKH.Text = "XK2"
        ' 2 × 1000 for XB1 and 4 × 250 for XB2 make the 3000 checked after saving.
        For Each l In {("XB1", 2), ("XB2", 4)}
            f.txtMaMH.Text = l.Item1
            Raise(f.txtMaMH, "Leave")
            f.txtSL.Text = l.Item2.ToString()
            f.cmdAdd.PerformClick()
        Next
        f.cmdLuu.PerformClick()
        Dim id = Num("select id from tbl_baogia where makh='XK2'")
        Assert.Equal(3000.0, Num("select tongtien from tbl_baogia where makh='XK2'"))
        Assert.Equal(2.0, Num("select count(*) from tbl_ctbaogia where id=" & id))

        ' edit: the first line becomes 5 pieces
        ClickRow(f.GridView1, RowOf(f.GridView1, "ID", id))
        f.cmdSua.PerformClick()
        ' To change a line, the test selects it in GridView2, presses cmdUpdate to load it into
        ' the entry fields, types the new quantity and presses cmdDelete; the saved totals that
        ' follow show this is the sequence that writes the new quantity back into the line.
        ClickRow(f.GridView2, RowOf(f.GridView2, "Mã MH", "XB1"))
        f.cmdUpdate.PerformClick()
        f.txtSL.Text = "5"
        f.cmdDelete.PerformClick()
        f.cmdLuu.PerformClick()
        ' XB1 becomes 5 × 1000 = 5000, and with XB2's 1000 the total is 6000; the line count stays
        ' at 2.
        Assert.Equal(6000.0, Num("select tongtien from tbl_baogia where makh='XK2'"))
        Assert.Equal(5000.0, Num("select tt from tbl_ctbaogia where mamh='XB1'"))

        ClickRow(f.GridView1, RowOf(f.GridView1, "ID", id))
        Dim rp = Printed(Sub() f.cmdIn.PerformClick())
        Assert.IsType(Of rpBaoGia)(rp)
        ' The printed quotation has one report row for each of the two lines.
        Assert.Equal(2, rp.DisplayableRowCount)

        Support.AnswerBoxes(DialogResult.Yes)
        f.cmdXoa.PerformClick()
        Assert.Equal(0.0, Num("select count(*) from tbl_baogia where makh='XK2'"))
        Assert.Equal(0.0, Num("select count(*) from tbl_ctbaogia where id=" & id))
        f.Close()
    End Sub

    ' A quotation of 40 lines runs onto a second page; its lines are numbered 1 to 40 without
    ' restarting and the report-footer total is that of all 40 lines, not of the last page.
    <Fact> Public Sub QuotationOverTwoPagesNumbersAndTotalsEveryLine()
        ' The quotation and its 40 lines are inserted directly, each line being 1 × 100 with stt 1
        ' to 40, so the header total of 4000 matches their sum.
        Hang("XB4", 100, 0) : Khach("XK7")
        Exec("insert into tbl_baogia values(9502,N'XBG2',@p0,N'XK7',4000,@p1,@p2,N'')", Now, Now.Month, Now.Year)
        For i = 1 To 40
            Exec("insert into tbl_ctbaogia values(9502,N'XB4',N'Cái',N'',1,100,100,@p0)", i)
        Next
        Dim f = Support.Open(DefaultForm(Of frmBaoGia)())
        ClickRow(f.GridView1, RowOf(f.GridView1, "ID", 9502))
        Dim rp = Printed(Sub() f.cmdIn.PerformClick())
        Dim items = LaidOut(rp)
        ' Page numbers from LaidOut start at 0, so a maximum of 1 means exactly two pages.
        Assert.Equal(1, items.Max(Function(i) i.Page))
        ' each line's number is the leftmost text on its row
        Dim numbers = From l In items Where l.Text = "Hàng XB4"
                      Select items.Where(Function(i) i.Page = l.Page AndAlso i.Bounds.Y = l.Bounds.Y).OrderBy(Function(i) i.Bounds.X).First().Text
        ' Each numbering cell is found as the leftmost item on the same page and at the same
        ' height as a goods name; the 40 of them, in layout order, have to read 1 to 40 with no
        ' restart on the second page.
        Assert.Equal(Enumerable.Range(1, 40).Select(Function(n) n.ToString()), numbers)
        ' The footer has to show 4000 formatted without decimals, which is the sum of all 40 lines
        ' and not of the lines on the second page alone.
        Assert.Contains("|" & FormatNumber(4000, 0) & "|", ReportText(rp))
        f.Close()
    End Sub

    ' The list reloaded after a save shows every quotation when only one of the two range dates is filled.
    <Fact> Public Sub QuotationIsListedAfterASaveWithOnlyOneRangeDateFilled()
        Hang("XB3", 700, 0) : Khach("XK9")
        Dim f = Support.Open(DefaultForm(Of frmBaoGia)())
        ' Unchecking chkThang and clearing the end date leaves only the start date filled in when
        ' the list is reloaded after the save.
        f.chkThang.Checked = False
        f.dDenthang.EditValue = Nothing
        f.cmdMoi.PerformClick()
        f.txtMaKH.Text = "XK9"
        f.txtMaMH.Text = "XB3"
        Raise(f.txtMaMH, "Leave")
        f.txtSL.Text = "3"
        f.cmdAdd.PerformClick()
        f.cmdLuu.PerformClick()
        Dim id = Num("select id from tbl_baogia where makh='XK9'")
        ' 3 × 700 = 2100.
        Assert.Equal(2100.0, Num("select tongtien from tbl_baogia where makh='XK9'"))
        Assert.True(RowOf(f.GridView1, "ID", id) >= 0)
        f.Close()
    End Sub

    ' ---------- paper VAT invoice ----------

    <Fact> Public Sub PaperInvoiceFromSalesSlipListPrintAndDelete()
        ' With ts_trukhohd at 1 the invoice works on tbl_tonkhohd, and tbl_tonkho is left as it
        ' was; the configuration is loaded again after this setting changes.
        ts_trukhohd = 1
        Call New ClsDuLieu().LoadConfigHD()
        Hang("XC1", 400, 10, 200) : Hang("XC2", 300, 10, 100) : Khach("XK3")
        ' A cash sales slip 9601 for XK3 with one line of 5 × XC1 at 400 = 2000, ready to be
        ' imported into the invoice.
        Exec("insert into tbl_phieuxuat(id,sophieu,ngaylap,makh,httt,tongtien,thang,nam,manv) values(9601,N'XPX1',@p0,N'XK3',N'Tiền mặt',2000,@p1,@p2,N'00001')", Now, Now.Month, Now.Year)
        Exec("insert into tbl_ctpxuat(id,mamh,dvt,sl,dg,tt,stt) values(9601,N'XC1',N'Cái',5,400,2000,1)")
        Dim f = Support.Open(DefaultForm(Of frmHoaDonXuat)())
        f.cmdMoi.PerformClick()
        f.txtKHHD.Text = "XA/26P"
        f.txtMaKH.Text = "XK3"
        f.cobHTTT.Text = "Công nợ"
        f.txtVat.Text = "10"
        WhenShown(Of frmImportPhieuXuat)(Sub(d)
                                              ClickRow(d.GridView1, RowOf(d.GridView1, "ID", 9601))
                                              d.cmdChon.PerformClick()
                                          End Sub)
        f.cmdImport.PerformClick()
        f.txtMaMH.Text = "XC2"
        Raise(f.txtMaMH, "Leave")
        f.txtSL.Text = "2"
        f.cmdAdd.PerformClick()
        ' One row comes from the imported slip and one is XC2 added by hand.
        Assert.Equal(2, f.GridView2.RowCount)
        ' The id is read before saving because the form already shows it while the invoice is new.
        Dim id = CInt(f.txtID.Text)
        f.cmdLuu.PerformClick()
        ' 5 × 400 + 2 × 300 = 2600 before VAT, 10 % VAT is 260, and the total is 2860.
        Assert.Equal(2600.0, Num("select tienchuav from tbl_hoadonxuat where id=" & id))
        Assert.Equal(260.0, Num("select tienv from tbl_hoadonxuat where id=" & id))
        Assert.Equal(2860.0, Num("select tiencov from tbl_hoadonxuat where id=" & id))
        Assert.Equal(5.0, Num("select toncuoi from tbl_tonkhohd where mamh='XC1'"))
        ' 2200 is the 2000 of the XC1 line with the 10 % added.
        Assert.Equal(2200.0, Num("select tienxuat from tbl_tonkhohd where mamh='XC1'"))
        Assert.Equal(8.0, Num("select toncuoi from tbl_tonkhohd where mamh='XC2'"))
        ' The invoice leaves the sales-slip stock table tbl_tonkho untouched at 10.
        Assert.Equal(10.0, Num("select toncuoi from tbl_tonkho where mamh='XC1'"))
        Assert.Equal(2860.0, Num("select cuoiky from tbl_congnoban where makh='XK3'"))
        ' prices with VAT: a new rate keeps the quantity and re-bases the unit price (400 × 1.1 / 1.05)
        ts_tinhgiaxuat = 1
        ' Enter is raised before the rate is changed, as a user tabbing into the field would do,
        ' so that Leave can compare the old rate of 10 with the new rate of 5.
        Raise(f.txtVat, "Enter")
        f.txtVat.Text = "5"
        Raise(f.txtVat, "Leave")
        Dim r1 = RowOf(f.GridView2, "Mã MH", "XC1")
        Assert.Equal(5.0, CDbl(f.GridView2.GetRowCellValue(r1, "SL")))
        ' With ts_tinhgiaxuat at 1 the price including VAT stays fixed: 400 × 1.1 = 440, and 440 /
        ' 1.05 ≈ 419.05, while the quantity stays at 5.
        Assert.InRange(CDbl(f.GridView2.GetRowCellValue(r1, "Đơn giá")), 419.0, 419.1)

        ' list by month (from the 1st to today), then today's list; pick the invoice
        f.chkThang.Checked = False
        ' Unchecking chkThang sets the start date to the first day of the current month.
        Assert.Equal(New Date(Now.Year, Now.Month, 1), f.dTuthang.DateTime)
        f.cmdXem.PerformClick()
        Assert.True(RowOf(f.GridView1, "ID", id) >= 0)
        f.chkThang.Checked = True
        f.cmdXem.PerformClick()
        ClickRow(f.GridView1, RowOf(f.GridView1, "ID", id))
        Assert.Equal(id, CInt(f.txtID.Text))
        Assert.Equal(2, f.GridView2.RowCount)

        ' print on the configured layout
        Dim rp = CType(Printed(Sub() f.cmdIn.PerformClick()), rpHoaDonXuat)
        Assert.Equal(2, rp.DisplayableRowCount)
        ' The buyer label's position and the header height have to come from the loaded
        ' ts_nguoimuaTop and ts_header settings.
        Assert.Equal(CSng(ts_nguoimuaTop), rp.lblnguoimua.TopF)
        Assert.Equal(CSng(ts_header), rp.ReportHeader.HeightF)

        ' delete: first cancels (stock and debt back, kept as cancelled), then removes it
        Support.AnswerBoxes(DialogResult.Yes)
        f.cmdXoa.PerformClick()
        ' The first delete does not remove the row; it sets xoa to 1, returns the 5 pieces and the
        ' 2200 to tbl_tonkhohd, and removes the debt.
        Assert.Equal(1.0, Num("select xoa from tbl_hoadonxuat where id=" & id))
        Assert.Equal(10.0, Num("select toncuoi from tbl_tonkhohd where mamh='XC1'"))
        Assert.Equal(0.0, Num("select tienxuat from tbl_tonkhohd where mamh='XC1'"))
        Assert.Equal(0.0, Num("select count(*) from tbl_congnoban where makh='XK3'"))
        ' Only with chkHuy checked does the list show the cancelled invoice, so that it can be
        ' selected and deleted for good, header and lines together.
        f.chkHuy.Checked = True
        f.cmdXem.PerformClick()
        ClickRow(f.GridView1, RowOf(f.GridView1, "ID", id))
        Support.AnswerBoxes(DialogResult.Yes)
        f.cmdXoa.PerformClick()
        Assert.Equal(0.0, Num("select count(*) from tbl_hoadonxuat where id=" & id))
        Assert.Equal(0.0, Num("select count(*) from tbl_cthdxuat where id=" & id))
        f.Close()
    End Sub

    <Fact> Public Sub InvoiceWithLinesRefusesAnotherMonthAndShowsTheOldDateAgain()
        ' The invoice date can be typed in only when ts_chopepnhapngay is 1, which makes the month
        ' change below possible.
        ts_chopepnhapngay = 1 ' the date can be typed in
        Hang("XC3", 400, 10)
        Dim f = Support.Open(DefaultForm(Of frmHoaDonXuat)())
        f.cmdMoi.PerformClick()
        f.txtMaMH.Text = "XC3"
        Raise(f.txtMaMH, "Leave")
        f.txtSL.Text = "1"
        f.cmdAdd.PerformClick()
        Dim ngay = f.dNgayHD.Text
        ' last month's date typed in, then on to the next field
        f.dNgayHD.Focus()
        ' Moving focus from the date to txtVat after typing makes the date box validate as it
        ' would when a user tabs away.
        f.dNgayHD.Text = f.dNgayHD.DateTime.AddMonths(-1).ToString("dd/MM/yyyy")
        f.txtVat.Focus()
        Application.DoEvents()
        ' A single message is expected, which refuses the month change because the invoice already
        ' has a line.
        Assert.Equal({"Tháng, năm lập hoá đơn xuất không được đổi khi mặt hàng trong hoá đơn xuất đang tồn tại"}, Support.Messages.ToArray())
        ' The date box has to show the text it had before, which is still today.
        Assert.Equal(ngay, f.dNgayHD.Text)
        Assert.Equal(Now.Date, f.dNgayHD.DateTime)
        ' Cancelling the new invoice leaves no saved invoice behind.
        f.cmdBoQua.PerformClick()
        f.Close()
    End Sub

    ' ---------- delivery dispatch ----------

    <Fact> Public Sub DeliveryNoteFromTwoSlipsWithANewTruckSavedPrintedAndDeleted()
        ' Two cash slips of 5 × XD1 at 100 = 500 each for XK4, both to be put on one delivery
        ' note.
        Hang("XD1", 100, 50) : Khach("XK4")
        For Each px In {9701, 9702}
            Exec("insert into tbl_phieuxuat(id,sophieu,ngaylap,makh,httt,tongtien,thang,nam,manv) values(@p0,@p1,@p2,N'XK4',N'Tiền mặt',500,@p3,@p4,N'00001')", px, "XPX" & px, Now, Now.Month, Now.Year)
            Exec("insert into tbl_ctpxuat(id,mamh,dvt,sl,dg,tt,stt) values(@p0,N'XD1',N'Cái',5,100,500,1)", px)
        Next
        Dim f = Support.Open(DefaultForm(Of frmPhieuGiaoHang)())
        f.cmdMoi.PerformClick()
        ' Enter on an empty truck code opens frmXeTai: a new truck is added there and picked
        WhenShown(Of frmXeTai)(Sub(d)
                                    d.cmdMoi.PerformClick()
                                    d.txtTenXe.Text = "Xe X"
                                    d.txtBienSo.Text = "29X-001"
                                    d.txtTaiTrong.Text = "1500"
                                    d.cmdLuu.PerformClick()
                                    ClickRow(d.GridView1, RowOf(d.GridView1, "Tên xe", "Xe X"))
                                    d.cmdChon.PerformClick()
                                End Sub)
        f.txtMaXe.Text = ""
        ' Sends the Enter key to the empty truck code; the WhenShown handler above then adds truck
        ' "Xe X" in frmXeTai and picks it.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.txtMaXe, {New KeyEventArgs(Keys.Enter)})
        Dim maxe = CStr(Support.Scalar("select maxe from tbl_xetai where tenxe=N'Xe X'"))
        ' The code the database gave the new truck has to be the one copied back into the note.
        Assert.Equal(maxe, f.txtMaXe.Text)
        f.txtTaixe.Text = "Tài xế X"
        WhenShown(Of frmChonPhieuXuat)(Sub(d)
                                            ' Both slips are selected in the multi-select grid
                                            ' before confirming, and both become lines of the
                                            ' note.
                                            d.GridView1.SelectRow(RowOf(d.GridView1, "ID phiếu", 9701))
                                            d.GridView1.SelectRow(RowOf(d.GridView1, "ID phiếu", 9702))
                                            d.cmdChapNhan.PerformClick()
                                        End Sub)
        f.cmdChonPhieu.PerformClick()
        Assert.Equal(2, f.GridView2.RowCount)
        Dim so = f.txtSoPhieu.Text
        f.cmdLuu.PerformClick()
        Assert.Equal(maxe, CStr(Support.Scalar("select maxe from tbl_phieugiaohang where sophieu=N'" & so & "'")))
        ' The note total of 1000 is the two slips of 500.
        Assert.Equal(1000.0, Num("select tongtien from tbl_phieugiaohang where sophieu=N'" & so & "'"))
        Assert.Equal(4.0, Num("select trongluong from tbl_phieugiaohang where sophieu=N'" & so & "'"))
        Assert.Equal(2.0, Num("select count(*) from tbl_ctpgiaohang where sophieugiaohang=N'" & so & "' and sophieu like 'XPX97%'"))

        ClickRow(f.GridView1, RowOf(f.GridView1, "Số phiếu", so))
        ' After the saved note is selected, its first line has to be one of the two slips.
        Assert.StartsWith("XPX97", CStr(f.GridView2.GetRowCellValue(0, "Số phiếu")))
        Dim rp = CType(Printed(Sub() f.cmdIn.PerformClick()), rpPhieugiaoHang)
        Assert.Equal(2, rp.DisplayableRowCount)
        Assert.Equal("Xe tải: Xe X", rp.lblTenxe.Text)
        ' The goods are named, and nothing prints over anything else.
        Dim items = LaidOut(rp)
        Assert.Contains(items, Function(i) i.Text = "Hàng XD1")
        ' Compares every pair of laid-out items on the same page, each pair once (j below i); an
        ' overlap counts only when it is more than 1 unit in both width and height, so
        ' neighbouring cells that merely touch pass. Any overlap found is reported as its two
        ' texts.
        Assert.Empty(From i In Enumerable.Range(0, items.Count), j In Enumerable.Range(0, i) Let r = RectangleF.Intersect(items(i).Bounds, items(j).Bounds)
                     Where items(i).Page = items(j).Page AndAlso r.Width > 1 AndAlso r.Height > 1 Select items(j).Text & " / " & items(i).Text)

        Support.AnswerBoxes(DialogResult.Yes)
        f.cmdXoa.PerformClick()
        Assert.Equal(0.0, Num("select count(*) from tbl_phieugiaohang where sophieu=N'" & so & "'"))
        Assert.Equal(0.0, Num("select count(*) from tbl_ctpgiaohang where sophieugiaohang=N'" & so & "'"))
        f.Close()
    End Sub

    ' Deleting a truck after saving another logs no new values.
    <Fact> Public Sub TruckDeleteLogsNoNewValues()
        ' A fresh frmXeTai is opened directly rather than through the delivery note.
        Dim d = Support.Open(New frmXeTai)
        d.cmdMoi.PerformClick()
        d.txtTenXe.Text = "Xe X9" : d.txtBienSo.Text = "29X-009" : d.txtTaiTrong.Text = "900"
        d.cmdLuu.PerformClick()
        Support.AnswerBoxes(DialogResult.Yes)
        d.cmdXoa.PerformClick()
        Assert.Equal(0.0, Num("select count(*) from tbl_xetai where tenxe=N'Xe X9'"))
        ' Exactly one delete log row is expected: its old content holds the name of the truck just
        ' deleted, and its new content is empty.
        Assert.Equal(1.0, Num("select count(*) from tbl_nhatky where thaotac=N'Xoá xe tải' and noidungcu like N'%tên xe: Xe X9;%' and noidungmoi=N''"))
    End Sub

    ' A range from December to January of the next year lists the notes in it.
    <Fact> Public Sub DeliveryNoteListTakesARangeAcrossTheNewYear()
        ' Last year's December, so that the range runs into January of the current year.
        Dim nam = Now.Year - 1
        ' Removing the note first makes the insert succeed even when an earlier run left it in
        ' place.
        Exec("delete from tbl_phieugiaohang where sophieu=N'XPGH-NAM'")
        Exec("insert into tbl_phieugiaohang(sophieu,ngaylap,maxe,taixe,tongtien) values(N'XPGH-NAM',@p0,N'',N'Tài xế X',0)", New Date(nam, 12, 15))
        Dim f = Support.Open(DefaultForm(Of frmPhieuGiaoHang)())
        f.chkThang.Checked = False
        f.dTuthang.EditValue = New Date(nam, 12, 1)
        ' The range crosses the year boundary, from 1 December of last year to 31 January of this
        ' year.
        f.dDenthang.EditValue = New Date(nam + 1, 1, 31)
        Support.Messages.Clear()
        f.cmdXem.PerformClick()
        ' The list must load without any message, and the December note must be in it.
        Assert.Empty(Support.Messages)
        Assert.NotEqual(-1, RowOf(f.GridView1, "Số phiếu", "XPGH-NAM"))
        Exec("delete from tbl_phieugiaohang where sophieu=N'XPGH-NAM'")
        f.Close()
    End Sub

    ' An edit whose save fails on a line the database refuses leaves the note and all its old lines as they
    ' were, says why and stays in edit mode; a new note whose second line is refused leaves neither header nor
    ' lines and stays in new mode. Once the line is accepted again the same save goes through.
    <Fact> Public Sub DeliveryNoteSaveKeepsItsLinesWhenALineIsRefused()
        ' A fixed note number, removed in the Finally block whatever the outcome.
        Dim so = "XPGH-SUA"
        Hang("XD2", 100, 50) : Khach("XK10")
        For Each px In {9722, 9723}
            Exec("insert into tbl_phieuxuat(id,sophieu,ngaylap,makh,httt,tongtien,thang,nam,manv) values(@p0,@p1,@p2,N'XK10',N'Tiền mặt',500,@p3,@p4,N'00001')", px, "XPX" & px, Now, Now.Month, Now.Year)
            Exec("insert into tbl_ctpxuat(id,mamh,dvt,sl,dg,tt,stt) values(@p0,N'XD2',N'Cái',5,100,500,1)", px)
        Next
        Exec("insert into tbl_phieugiaohang(sophieu,ngaylap,maxe,taixe,tongtien,trongluong) values(@p0,@p1,N'XXE1',N'Tài xế X',1000,4)", so, Now.Date)
        For Each px In {9721, 9722}
            Exec("insert into tbl_ctpgiaohang(stt,sophieugiaohang,idphieuxuat,sophieu,ngaylap,khachhang,tongtien,tl) values(@p0,@p1,@p2,@p3,@p4,N'Khách XK6',500,2)", px - 9720, so, px, "XPX" & px, Now.Date)
        Next
        ' From now on the database refuses the second line; NOT VALID (PostgreSQL, behind the stand-in) spares
        ' the line already stored.
        Exec("alter table tbl_ctpgiaohang add constraint xck_ctpgiaohang check (sophieu <> N'XPX9722') not valid")
        Try
            Dim f = Support.Open(DefaultForm(Of frmPhieuGiaoHang)())
            ClickRow(f.GridView1, RowOf(f.GridView1, "Số phiếu", so))
            f.cmdSua.PerformClick()
            f.txtTaixe.Text = "Tài xế Y"
            Support.Messages.Clear()
            ' Saving the edit rewrites the lines, and the line for XPX9722 is refused by the check
            ' constraint.
            f.cmdLuu.PerformClick()
            Assert.Equal(1, Support.Messages.Count)
            Assert.Contains("xck_ctpgiaohang", Support.Messages(0))
            ' The progress window frmFlash must not be left showing after the failure.
            Assert.False(My.Forms.frmFlash.Visible)
            Assert.Equal(1.0, Num("select count(*) from tbl_ctpgiaohang where sophieugiaohang=N'" & so & "' and sophieu=N'XPX9721' and stt=1"))
            Assert.Equal(1.0, Num("select count(*) from tbl_ctpgiaohang where sophieugiaohang=N'" & so & "' and sophieu=N'XPX9722' and stt=2"))
            Assert.Equal(2.0, Num("select count(*) from tbl_ctpgiaohang where sophieugiaohang=N'" & so & "'"))
            ' The header keeps its old driver, so neither the header nor the lines were changed by
            ' the failed save.
            Assert.Equal("Tài xế X", CStr(Support.Scalar("select taixe from tbl_phieugiaohang where sophieu=N'" & so & "'")))
            ' cmdLuu stays enabled, which shows the form is still in edit mode and the same save
            ' can be tried again.
            Assert.True(f.cmdLuu.Enabled)
            Exec("alter table tbl_ctpgiaohang drop constraint xck_ctpgiaohang")
            ' With the constraint dropped, the same click saves the edit and keeps both lines.
            f.cmdLuu.PerformClick()
            Assert.Contains("Sửa thành công", Support.Messages)
            Assert.Equal("Tài xế Y", CStr(Support.Scalar("select taixe from tbl_phieugiaohang where sophieu=N'" & so & "'")))
            Assert.Equal(2.0, Num("select count(*) from tbl_ctpgiaohang where sophieugiaohang=N'" & so & "'"))

            ' A new note of sales slips XPX9723 and XPX9722 (the grid lists them by id, highest first).
            Exec("alter table tbl_ctpgiaohang add constraint xck_ctpgiaohang check (sophieu <> N'XPX9722') not valid")
            f.cmdMoi.PerformClick()
            f.txtMaXe.Text = "XXE1" : f.txtTaixe.Text = "Tài xế X"
            WhenShown(Of frmChonPhieuXuat)(Sub(d)
                                                d.GridView1.SelectRow(RowOf(d.GridView1, "ID phiếu", 9722))
                                                d.GridView1.SelectRow(RowOf(d.GridView1, "ID phiếu", 9723))
                                                d.cmdChapNhan.PerformClick()
                                            End Sub)
            f.cmdChonPhieu.PerformClick()
            ' The grid lists the slips with the highest id first, so XPX9722 is the second line;
            ' the header and the first line would have been written before it is refused.
            Assert.Equal("XPX9722", CStr(f.GridView2.GetRowCellValue(1, "Số phiếu")))
            Dim somoi = f.txtSoPhieu.Text
            Support.Messages.Clear()
            f.cmdLuu.PerformClick()
            Assert.Contains("xck_ctpgiaohang", Support.Messages.Single())
            ' Neither the header nor the first line of the new note may be left in the database.
            Assert.Equal(0.0, Num("select count(*) from tbl_phieugiaohang where sophieu=N'" & somoi & "'"))
            Assert.Equal(0.0, Num("select count(*) from tbl_ctpgiaohang where sophieugiaohang=N'" & somoi & "'"))
            Assert.True(f.cmdLuu.Enabled)
            Exec("alter table tbl_ctpgiaohang drop constraint xck_ctpgiaohang")
            ' With the constraint dropped, the retry saves the new note with both of its lines.
            f.cmdLuu.PerformClick()
            Assert.Contains("Lưu thành công", Support.Messages)
            Assert.Equal(2.0, Num("select count(*) from tbl_ctpgiaohang where sophieugiaohang=N'" & somoi & "'"))
            f.Close()
        Finally
            ' Removes the constraint even when an assertion failed with it still in place, and
            ' then the XPGH-SUA note and its lines.
            Exec("alter table tbl_ctpgiaohang drop constraint if exists xck_ctpgiaohang")
            Exec("delete from tbl_ctpgiaohang where sophieugiaohang=N'" & so & "'")
            Exec("delete from tbl_phieugiaohang where sophieu=N'" & so & "'")
        End Try
    End Sub

    ' ---------- rules the jobs rest on ----------

    <Fact> Public Sub SalesSlipChecksFieldsAndStockAndReleasesTheReservationOnCancel()
        ts_trukhohang = 1
        Hang("XE1", 1000, 3) : Khach("XK5")
        Dim f = Support.Open(DefaultForm(Of frmPhieuXuat)())
        f.cmdMoi.PerformClick()
        ' Each save below leaves one field missing, and the three messages have to appear in this
        ' order: customer, then employee, then the lack of lines.
        f.txtMaKH.Text = ""
        f.cmdLuu.PerformClick()
        f.txtMaKH.Text = "XK5"
        f.txtMaNV.Text = ""
        f.cmdLuu.PerformClick()
        f.txtMaNV.Text = "XNV1"
        f.cmdLuu.PerformClick()
        Assert.Equal({"Chưa có mã khách hàng", "Chưa có nhân viên", "Không có dữ liệu để lưu"}, Support.Messages.ToArray())
        Support.Messages.Clear()
        ' An unknown code gives two messages, one because the code is not found and one because
        ' there is no goods item to add.
        AddLine(f, "XNONE", 1)
        Assert.Equal({"Không tìm thấy mặt hàng có mã số: XNONE", "Chưa có mặt hàng cần thêm"}, Support.Messages.ToArray())
        ' Asking for 5 when the stock is 3 is refused: no line is added and nothing is reserved.
        AddLine(f, "XE1", 5)
        Assert.Contains("chỉ còn 3", Support.Messages.Last())
        Assert.Equal(0, f.GridView2.RowCount)
        Assert.Equal(0.0, Num("select choxuat from tbl_tonkho where mamh='XE1'"))
        ' 3 is exactly the stock, so it is accepted and reserved in full.
        AddLine(f, "XE1", 3)
        Assert.Equal(3.0, Num("select choxuat from tbl_tonkho where mamh='XE1'"))
        ' nothing left for a second line of the same goods
        AddLine(f, "XE1", 1)
        Assert.Contains(Support.Messages, Function(m) m.Contains("XE1 không có tồn kho"))
        ' Cancelling releases the reservation: choxuat goes back to 0, toncuoi stays at 3, and no
        ' slip is saved.
        f.cmdBoQua.PerformClick()
        Assert.Equal(0.0, Num("select choxuat from tbl_tonkho where mamh='XE1'"))
        Assert.Equal(3.0, Num("select toncuoi from tbl_tonkho where mamh='XE1'"))
        Assert.Equal(0.0, Num("select count(*) from tbl_phieuxuat where makh='XK5'"))
        f.Close()
    End Sub

    <Fact> Public Sub VatIsRoundedHalfAwayFromZeroAndCreditSlipsOfADayAddUpInTheDebt()
        ' With ts_trukhohang at 0 the line is accepted although XF1 has no stock.
        ts_trukhohang = 0
        Hang("XF1", 125, 0) : Khach("XK6")
        Dim f = Support.Open(DefaultForm(Of frmPhieuXuat)())
        For i = 1 To 2
            f.cmdMoi.PerformClick()
            f.txtMaKH.Text = "XK6" : f.txtMaNV.Text = "XNV1"
            f.cobHTTT.Text = "Công nợ" : f.cobVat.Text = "10"
            AddLine(f, "XF1", 1)
            ' 10 % of 125 is 12.5: rounded to 13, total 138
            Assert.Equal(13.0, CDbl(f.txtTienVat.EditValue))
            Assert.Equal(138.0, CDbl(f.txtTongtien.EditValue))
            f.cmdLuu.PerformClick()
        Next
        ' Two credit slips of 138 on the same day give a closing debt of 276.
        Assert.Equal(276.0, Num("select cuoiky from tbl_congnoban where makh='XK6'"))
        Assert.Equal(276.0, Num("select psno from tbl_ctcnban where makh='XK6'"))
        ' Both slips are recorded in a single detail row for that day, whose psno is the sum of
        ' 276.
        Assert.Equal(1.0, Num("select count(*) from tbl_ctcnban where makh='XK6'"))
        ' deleting one of them takes its amount off the same rows
        ClickRow(f.GridView1, RowOf(f.GridView1, "Mã KH", "XK6"))
        Support.AnswerBoxes(DialogResult.Yes)
        ' The row clicked is the first one listed for XK6; either slip is 138.
        f.cmdXoa.PerformClick()
        ' Deleting it subtracts 138 from the same debt row and from the same day's detail row,
        ' leaving 138 in both.
        Assert.Equal(138.0, Num("select cuoiky from tbl_congnoban where makh='XK6'"))
        Assert.Equal(138.0, Num("select psno from tbl_ctcnban where makh='XK6'"))
        f.Close()
    End Sub

    ' A slip edited and deleted by another user: both logs name its creator and its total, and keep the buyer's apostrophe single.
    <Fact> Public Sub SalesSlipLogsNameTheCreatorAndTheTotalWhenAnotherUserEditsAndDeletes()
        ts_trukhohang = 0
        Hang("XG1", 1000, 0) : Khach("XK8")
        Dim f = Support.Open(DefaultForm(Of frmPhieuXuat)())
        f.cmdMoi.PerformClick()
        ' The apostrophe in the buyer's name is what shows whether the logged text holds it once
        ' or doubled.
        f.txtMaKH.Text = "XK8" : f.txtMaNV.Text = "XNV1" : f.txtNguoiMua.Text = "O'Neil"
        f.cobHTTT.Text = "Tiền mặt" : f.cobVat.Text = "10"
        AddLine(f, "XG1", 2)
        f.cmdLuu.PerformClick()
        Dim id = Num("select id from tbl_phieuxuat where makh='XK8'")
        ' From here on the logged-in employee is XNV1, so the edit and the delete are done by a
        ' user other than the one who created the slip.
        manvdn = "XNV1"
        ClickRow(f.GridView1, RowOf(f.GridView1, "ID", id))
        f.cmdSua.PerformClick()
        f.cmdLuu.PerformClick()
        ClickRow(f.GridView1, RowOf(f.GridView1, "ID", id))
        Support.AnswerBoxes(DialogResult.Yes)
        f.cmdXoa.PerformClick()
        ' Puts back the employee the constructor set, before the log rows are read.
        manvdn = "00001"
        Dim sua = "from tbl_nhatky where thaotac=N'Cập nhật phiếu xuất' and noidungcu like N'%Khách XK8%'"
        ' Checks the old and new text of the update log and the old text of the delete log, each
        ' found through the customer name that Khach gave XK8.
        For Each s In {CStr(Scalar("select noidungcu " & sua)), CStr(Scalar("select noidungmoi " & sua)), CStr(Scalar("select noidungcu from tbl_nhatky where thaotac=N'Xoá phiếu xuất' and noidungcu like N'%Khách XK8%'"))}
            Assert.Contains("Người mua: O'Neil;", s)
            Assert.Contains("Nhân viên lập: administrator;", s)
            ' The total logged is 2 × 1000 = 2000 before VAT, and the creator is named as
            ' administrator, not as the user who made the change.
            Assert.Contains("Tổng tiền: 2000;", s)
        Next
        f.Close()
    End Sub

    ' A line whose reservation took all of its stock row can be saved again with a lower quantity.
    <Fact> Public Sub SalesSlipLineHoldingAllTheStockCanBeLowered()
        ' Stock work is on, and the 3 pieces in stock are all that the line can reserve.
        ts_trukhohang = 1
        Hang("XH1", 1000, 3)
        Dim f = Support.Open(DefaultForm(Of frmPhieuXuat)())
        f.cmdMoi.PerformClick()
        AddLine(f, "XH1", 3)
        ' Focus is moved to the line grid before the line is selected.
        f.gv2.Focus()
        ClickRow(f.GridView2, 0)
        f.cmdUpdate.PerformClick()
        f.txtSL.Text = "2"
        ' The same cmdUpdate, new quantity, cmdDelete sequence as in the quotation test rewrites
        ' the line's quantity.
        f.cmdDelete.PerformClick()
        Assert.Equal(2.0, CDbl(f.GridView2.GetRowCellValue(0, "SL")))
        ' The reservation follows the new quantity, going from 3 down to 2, instead of being
        ' refused because no free stock is left.
        Assert.Equal(2.0, Num("select choxuat from tbl_tonkho where mamh='XH1'"))
        f.cmdBoQua.PerformClick()
        f.Close()
    End Sub
End Class
