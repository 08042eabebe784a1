' Opening balances: stock per month (frmTonDauKy), invoice stock (frmTonHĐauky), cash
' (frmTienMatDauKy), customer and supplier debt (frmNoKhachHangDauKy, frmNoNhaCungCapDauKy): enter, save,
' list, print; and the Excel import of opening stock from a copy of the Import.xlsx template.
Imports DevExpress.XtraReports.UI

Public Class OpeningTests
    ' A month of next year, so the rows of this file meet no other test's month.
    Private Shared ReadOnly Thang As Integer = 10
    ''' <summary>
    ''' Evaluated once, when the class is first used, so every test in one run shares the same year,
    ''' which is the current year plus one.
    ''' </summary>
    Private Shared ReadOnly Nam As Integer = Now.Year + 1
    ''' <summary>
    ''' Gives "10/" followed by the year. Thang already has two digits, so it needs no leading zero,
    ''' while the other months below are written out by hand as "07/", "08/" and so on.
    ''' </summary>
    Private Shared ReadOnly ThangText As String = Thang & "/" & Nam

    ''' <summary>
    ''' xUnit creates a fresh instance for each test, so this setup runs before every test. Each
    ''' delete comes before its insert, so rows left by an earlier run never collide with the new
    ''' ones.
    ''' </summary>
    Public Sub New()
        Support.Init()
        Exec("delete from tbl_mathang where mamh in (@p0, @p1, @p2)", "OMHA", "OMHB", "OMHHD")
        ' The purchase price of 12000 is the same price the stock test types in, so 5 units give
        ' the 60000 it checks.
        Exec("insert into tbl_mathang (mamh, tenmh, dvt, giamuavao) values (@p0, @p1, @p2, @p3)", "OMHA", "Hàng O thứ nhất", "Hộp", 12000)
        Exec("insert into tbl_mathang (mamh, tenmh, dvt, giamuavao) values (@p0, @p1, @p2, @p3)", "OMHB", "Hàng O thứ hai", "Cái", 5000)
        Exec("insert into tbl_mathang (mamh, tenmh, dvt, giamuavao) values (@p0, @p1, @p2, @p3)", "OMHHD", "Hàng O hoá đơn", "Thùng", 30000)
        Exec("delete from tbl_khachhang where makh = @p0", "OKHA")
        Exec("insert into tbl_khachhang (makh, tenkh, diachi, dienthoai) values (@p0, @p1, @p2, @p3)", "OKHA", "Khách O", "Số 1 phố O", "0901")
        Exec("delete from tbl_nhacungcap where mancc = @p0", "ONCCA")
        Exec("insert into tbl_nhacungcap (mancc, tenncc, diachi, dienthoai) values (@p0, @p1, @p2, @p3)", "ONCCA", "Nhà cung cấp O", "Số 2 phố O", "0902")
    End Sub

    ' Types a code into a code box and leaves it, so the form's own lookup fills the rest of the line.
    Private Shared Sub EnterCode(box As Control, code As String, nextBox As Control)
        ' The box gets focus and its messages are pumped before the text is set. Moving focus to
        ' nextBox and pumping again makes the box's leave handling run, and that handling is what
        ' looks the code up.
        box.Focus()
        Application.DoEvents()
        box.Text = code
        nextBox.Focus()
        Application.DoEvents()
    End Sub

    ' The program's main window (the My.Forms default instance the forms open their previews in), made the
    ' MDI container its Load makes it.
    Private Shared Function MainIsMdi() As Form
        Dim main = DefaultForm(Of frmMain)()
        ' Forms that open their print preview inside the main window need it to be an MDI
        ' container already. So every print test calls this before clicking its print button.
        main.IsMdiContainer = True
        Return main
    End Function

    ' A copy of the Import.xlsx template beside the program, with rows written on one sheet through the Excel
    ' stand-in the program reads it with.
    Private Shared Function Workbook(sheet As String, rows As Object()()) As String
        ' The file name depends only on the sheet name, so both invoice tests write to the same
        ' file. The overwrite flag on the copy lets the second call replace it.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "opening_" & sheet & ".xlsx")
        IO.File.Copy(IO.Path.Combine(Application.StartupPath, "Import.xlsx"), path, True)
        Dim app As New Microsoft.Office.Interop.Excel.Application
        Dim book = app.Workbooks.Open(path)
        Dim ws = book.Sheets(sheet)
        For r = 0 To rows.Length - 1
            For c = 0 To rows(r).Length - 1
                ' Excel cells are 1-based. Data starts at row 2, leaving row 1 of the template as
                ' it was, and array column 0 goes to column A.
                ws.Cells(r + 2, c + 1).Value = rows(r)(c)
            Next
        Next
        ' The workbook is saved and closed, and Excel is quit, before the path is returned, so the
        ' file is complete and released when the form opens it.
        book.Save()
        book.Close()
        app.Quit()
        Return path
    End Function

    ' The print preview the last print opened, with the report it shows; both are closed by the caller.
    Private Shared Function PrintedReport() As XtraReport
        ' Looks at top-level forms first and then the main window's MDI children, and takes the
        ' last match. If no preview is open at all, Last throws, and the calling test fails there.
        Dim f = Application.OpenForms.OfType(Of frmIn)().Concat(MainIsMdi().MdiChildren.OfType(Of frmIn)()).Last()
        Dim rp = CType(f.DocumentViewer1.DocumentSource, XtraReport)
        ' The viewer is closed and disposed here. The report object is still returned, so the
        ' caller can read its row count.
        f.Close()
        f.Dispose()
        Return rp
    End Function

    <Fact> Public Sub StockPerMonthIsEnteredSavedListedAndPrinted()
        Dim f = Support.Open(New frmTonDauKy)
        Try
            f.dThang.Text = ThangText
            ' The month is loaded before any line is entered, so the new line belongs to that
            ' month.
            f.cmdXem.PerformClick()
            EnterCode(f.txtMaMH, "OMHA", f.txtSL)
            Assert.Equal("Hàng O thứ nhất", f.txtTenMH.Text)
            Assert.Equal("Hộp", f.txtDVT.Text) ' the typed code's unit (tbl_mathang.dvtle)
            f.txtSoLo.Text = "L1"
            f.txtSL.Text = "5"
            f.txtDonGia.Text = "12000"
            f.cmdAdd.PerformClick()
            Assert.Equal(1, f.GridView2.RowCount)
            f.cmdLuu.PerformClick()
            ' Five units at 12000 each: the closing value is 5 × 12000 = 60000.
            Assert.Equal(5.0, CDbl(Support.Scalar("select tondau from tbl_tonkho where mamh='OMHA' and thang=" & Thang & " and nam=" & Nam)))
            Assert.Equal(60000.0, CDbl(Support.Scalar("select tientoncuoi from tbl_tonkho where mamh='OMHA' and thang=" & Thang & " and nam=" & Nam)))
            ' Loading the same month again shows whether the saved row comes back from the
            ' database, not just what is left in the grid.
            f.cmdXem.PerformClick()
            Assert.Equal(1, f.GridView2.RowCount)
            Assert.Equal("OMHA", f.GridView2.GetRowCellValue(0, "Mã MH"))
            MainIsMdi()
            f.cmdIn.PerformClick()
            ' Only one line was entered, so the printed report must show exactly one row.
            Assert.Equal(1, PrintedReport().DisplayableRowCount)
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

    <Fact> Public Sub InvoiceStockIsEnteredSavedListedAndPrinted()
        Dim f = Support.Open(New frmTonHĐauky)
        Try
            f.dThang.Text = ThangText
            f.cmdXem.PerformClick()
            EnterCode(f.txtMaMH1, "OMHHD", f.txtSL1)
            Assert.Equal("Thùng", f.txtDVT1.Text)
            f.txtSL1.Text = "4"
            f.txtDonGia1.Text = "30000"
            f.cmdAdd1.PerformClick()
            f.cmdLuu.PerformClick()
            ' Four units at 30000 each give an opening value of 4 × 30000 = 120000.
            Assert.Equal(120000.0, CDbl(Support.Scalar("select tientondau from tbl_tonkhohd where mamh='OMHHD' and thang=" & Thang & " and nam=" & Nam)))
            f.cmdXem.PerformClick()
            Assert.Equal(1, f.GridView1.RowCount)
            Assert.Equal(4.0, CDbl(f.GridView1.GetRowCellValue(0, "Tồn đầu")))
            MainIsMdi()
            f.cmdIn.PerformClick()
            Assert.Equal(1, PrintedReport().DisplayableRowCount)
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

    <Fact> Public Sub CashAndDepositAreEnteredSavedListedAndPrinted()
        Dim f = Support.Open(New frmTienMatDauKy)
        Try
            ' Unlike the other forms, this one's month is set through EditValue as a Date rather
            ' than as text.
            f.dThang.EditValue = New Date(Nam, Thang, 1)
            f.cmdXem.PerformClick()
            ' Two rows are entered. The first is 7,000,000 in cash, saved with tiengui=0. The
            ' second has chkTienGui ticked, so its 3,000,000 is saved with tiengui=1.
            f.cmdThem.PerformClick()
            f.txtTienMat.Text = "7000000"
            f.cmdLuu.PerformClick()
            f.cmdThem.PerformClick()
            f.txtTienMat.Text = "3000000"
            f.chkTienGui.Checked = True
            f.cmdLuu.PerformClick()
            Assert.Equal(7000000.0, CDbl(Support.Scalar("select cuoiky from tbl_soquytienmat where tiengui=0 and thang=" & Thang & " and nam=" & Nam)))
            Assert.Equal(3000000.0, CDbl(Support.Scalar("select dauky from tbl_soquytienmat where tiengui=1 and thang=" & Thang & " and nam=" & Nam)))
            f.cmdXem.PerformClick()
            Assert.Equal(2, f.GridView1.RowCount)
            ' The preview is a dialog here: it is read and closed once it shows.
            Dim rp As XtraReport = Nothing
            ' A dialog preview blocks PerformClick until it closes. The timer's Tick still runs
            ' inside the dialog's message loop on the UI thread, so it can find the preview,
            ' capture its report and close it.
            Dim t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   ' Matching on the report's type skips any other preview that is
                                   ' still open.
                                   Dim v = Application.OpenForms.OfType(Of frmIn)().FirstOrDefault(Function(x) TypeOf x.DocumentViewer1.DocumentSource Is rpTienMatDauKy)
                                   If v Is Nothing Then Return
                                   ' The timer is stopped first, so later ticks cannot close
                                   ' another preview.
                                   t.Stop()
                                   rp = CType(v.DocumentViewer1.DocumentSource, XtraReport)
                                   v.Close()
                                   v.Dispose()
                               End Sub
            t.Start()
            f.cmdIn.PerformClick()
            ' By the time PerformClick returns, the Tick handler has already stored the report in
            ' rp.
            Dim r = CType(rp, rpTienMatDauKy)
            Assert.Contains("7,000,000", r.lblTienDauky.Text)
            Assert.Contains("3,000,000", r.lblTiengui.Text)
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

    <Fact> Public Sub CashEditedToAnEmptyAmountSavesZeroAndKeepsTheMonthsReceipts()
        ' Any month-11 row left by an earlier run is removed first. The inserted row starts from
        ' an opening of 5,000,000 plus 2,000,000, which gives the 7,000,000 closing.
        Exec("delete from tbl_soquytienmat where thang=11 and nam=@p0", Nam)
        Exec("insert into tbl_soquytienmat values(11, @p0, 5000000, 2000000, 0, 7000000, 0, 9701)", Nam)
        Dim f = Support.Open(New frmTienMatDauKy)
        Try
            f.dThang.EditValue = New Date(Nam, 11, 1)
            f.cmdXem.PerformClick()
            f.cmdSua.PerformClick()
            ' An emptied amount must be taken as zero. After the save, the closing becomes 0 +
            ' 2,000,000 = 2,000,000, because the month's other amount is kept.
            f.txtTienMat.Text = ""
            f.cmdLuu.PerformClick()
            Assert.Equal(0.0, CDbl(Support.Scalar("select dauky from tbl_soquytienmat where tiengui=0 and thang=11 and nam=" & Nam)))
            Assert.Equal(2000000.0, CDbl(Support.Scalar("select cuoiky from tbl_soquytienmat where tiengui=0 and thang=11 and nam=" & Nam)))
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

    <Fact> Public Sub CustomerDebtIsEnteredSavedListedAndPrinted()
        Dim f = Support.Open(New frmNoKhachHangDauKy)
        Try
            f.dThang.Text = ThangText
            f.cmdXem.PerformClick()
            EnterCode(f.txtMaKH, "OKHA", f.txtTienNo)
            Assert.Equal("Khách O", f.txtTenKH.Text)
            f.txtTienNo.Text = "450000"
            f.cmdAdd.PerformClick()
            f.cmdLuu.PerformClick()
            ' The month has no other movements, so the closing debt equals the opening 450000.
            Assert.Equal(450000.0, CDbl(Support.Scalar("select cuoiky from tbl_congnoban where makh='OKHA' and thang=" & Thang & " and nam=" & Nam)))
            f.cmdXem.PerformClick()
            Assert.Equal(1, f.GridView1.RowCount)
            Assert.Equal("OKHA", f.GridView1.GetRowCellValue(0, "Mã KH"))
            MainIsMdi()
            f.cmdIn.PerformClick()
            Assert.Equal(1, PrintedReport().DisplayableRowCount)
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

    <Fact> Public Sub SupplierDebtIsEnteredSavedListedAndPrinted()
        Dim f = Support.Open(New frmNoNhaCungCapDauKy)
        Try
            f.dThang.Text = ThangText
            f.cmdXem.PerformClick()
            EnterCode(f.txtMaNCC, "ONCCA", f.txtTienNo)
            Assert.Equal("Nhà cung cấp O", f.txtTenNCC.Text)
            f.txtTienNo.Text = "820000"
            f.cmdAdd.PerformClick()
            f.cmdLuu.PerformClick()
            ' Supplier debt is checked on its opening column (dauky), while the customer test
            ' reads the closing column (cuoiky).
            Assert.Equal(820000.0, CDbl(Support.Scalar("select dauky from tbl_congnomua where mancc='ONCCA' and thang=" & Thang & " and nam=" & Nam)))
            f.cmdXem.PerformClick()
            Assert.Equal(1, f.GridView1.RowCount)
            MainIsMdi()
            f.cmdIn.PerformClick()
            Assert.Equal(1, PrintedReport().DisplayableRowCount)
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

    ' An entry made in one month and saved on viewing another month goes into the month it was
    ' entered in; the month picked is loaded afterwards and keeps nothing of it.
    <Fact> Public Sub CustomerDebtEnteredBeforePickingAnotherMonthIsSavedInItsOwnMonth()
        Dim f = Support.Open(New frmNoKhachHangDauKy)
        Try
            f.dThang.Text = "08/" & Nam
            f.cmdXem.PerformClick()
            EnterCode(f.txtMaKH, "OKHA", f.txtTienNo)
            f.txtTienNo.Text = "370000"
            f.cmdAdd.PerformClick()
            ' The month changes while the August line is still unsaved, because Lưu is never
            ' clicked.
            f.dThang.Text = "09/" & Nam
            ' The prompt the form raises when leaving unsaved lines is answered Yes, so clicking
            ' Xem saves them before September loads.
            Support.AnswerBoxes(DialogResult.Yes)
            f.cmdXem.PerformClick()
            Assert.Equal(370000.0, Num("select dauky from tbl_congnoban where makh='OKHA' and thang=8 and nam=" & Nam))
            ' Zero rows for September show that the line went only into August.
            Assert.Equal(0.0, Num("select count(*) from tbl_congnoban where makh='OKHA' and thang=9 and nam=" & Nam))
            Assert.Equal("09/" & Nam, f.dThang.Text)
            ' The September grid must come up empty, not carrying the August line.
            Assert.Equal(0, f.GridView1.RowCount)
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

    ' Saving while the grid is filtered keeps the opening debt of the suppliers the filter hides.
    <Fact> Public Sub SavingAFilteredSupplierDebtGridKeepsTheHiddenSuppliers()
        Exec("delete from tbl_nhacungcap where mancc = @p0", "ONCCB")
        Exec("insert into tbl_nhacungcap (mancc, tenncc, diachi, dienthoai) values (@p0, @p1, @p2, @p3)", "ONCCB", "Nhà cung cấp O hai", "Số 3 phố O", "0903")
        Dim f = Support.Open(New frmNoNhaCungCapDauKy)
        Try
            f.dThang.Text = "07/" & Nam
            f.cmdXem.PerformClick()
            EnterCode(f.txtMaNCC, "ONCCA", f.txtTienNo)
            f.txtTienNo.Text = "110000"
            f.cmdAdd.PerformClick()
            EnterCode(f.txtMaNCC, "ONCCB", f.txtTienNo)
            f.txtTienNo.Text = "220000"
            f.cmdAdd.PerformClick()
            ' The first save writes both suppliers while both rows are visible.
            f.cmdLuu.PerformClick()
            ' The filter hides ONCCB. The second save must still keep its 220000 and not treat the
            ' hidden row as removed.
            f.GridView1.ActiveFilterString = "[Mã NCC] = 'ONCCA'"
            f.cmdLuu.PerformClick()
            Assert.Equal(110000.0, Num("select dauky from tbl_congnomua where mancc='ONCCA' and thang=7 and nam=" & Nam))
            Assert.Equal(220000.0, Num("select dauky from tbl_congnomua where mancc='ONCCB' and thang=7 and nam=" & Nam))
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

    <Fact> Public Sub OpeningStockIsImportedFromTheTemplateIntoTheGrid()
        ' Each array fills one sheet row, in the column order the template expects. The first row
        ' gives 7 × 5000 = 35000 for lot L7. The second row leaves the fifth cell empty.
        Dim path = Workbook("Ton_dau", {New Object() {"OMHB", "Hàng O thứ hai", "Cái", "L7", "12/31/2030", 7, 5000, 35000},
                                        New Object() {"OMHA", "Hàng O thứ nhất", "Hộp", "L8", "", 2, 12000, 24000}})
        Dim f = Support.Open(New frmTonDauKy)
        Try
            f.dThang.Text = "11/" & Nam
            f.cmdXem.PerformClick()
            f.mnMauChuan.PerformClick()
            ' The file dialog is given its answer before the import menu opens it.
            AnswerFileDialog(f.OpenFileDialog1, path)
            f.mnImportTD.PerformClick()
            Assert.Equal("Import thành công", Support.Messages.Last())
            Assert.Equal(2, f.GridView2.RowCount)
            ' OMHB is the first sheet row and also the first grid row, so here the grid keeps the
            ' sheet's order.
            Assert.Equal("OMHB", f.GridView2.GetRowCellValue(0, "Mã MH"))
            Assert.Equal(7.0, CDbl(f.GridView2.GetRowCellValue(0, "Tồn đầu")))
            f.cmdLuu.PerformClick()
            ' The saved row is found by code, lot and month, so lot L7 from the sheet reaches the
            ' database.
            Assert.Equal(35000.0, CDbl(Support.Scalar("select tientondau from tbl_tonkho where mamh='OMHB' and solo='L7' and thang=11 and nam=" & Nam)))
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

    <Fact> Public Sub InvoiceOpeningStockIsImportedFromTheTemplateIntoTheGrid()
        ' Three units at 30000 each give the 90000 in the sheet's last cell, and the grid must
        ' show that amount.
        Dim path = Workbook("Ton_dau_HD", {New Object() {"OMHHD", "Hàng O hoá đơn", "Thùng", 3, 30000, 90000}})
        Dim f = Support.Open(New frmTonHĐauky)
        Try
            f.dThang.Text = "11/" & Nam
            f.cmdXem.PerformClick()
            AnswerFileDialog(f.OpenFileDialog1, path)
            f.mnImportTD.PerformClick()
            Assert.Equal("Import thành công", Support.Messages.Last())
            Assert.Equal(1, f.GridView1.RowCount)
            Assert.Equal(90000.0, CDbl(f.GridView1.GetRowCellValue(0, "Thành tiền")))
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

    <Fact> Public Sub InvoiceOpeningStockImportedAndNotSavedIsOfferedForSavingOnClose()
        ' Old August rows are removed first, so the check after closing sees only what the close
        ' itself saved.
        Exec("delete from tbl_tonkhohd where mamh=@p0 and thang=8 and nam=@p1", "OMHHD", Nam)
        Dim path = Workbook("Ton_dau_HD", {New Object() {"OMHHD", "Hàng O hoá đơn", "Thùng", 2, 30000, 60000}})
        Dim f = Support.Open(New frmTonHĐauky)
        Try
            f.dThang.Text = "08/" & Nam
            f.cmdXem.PerformClick()
            AnswerFileDialog(f.OpenFileDialog1, path)
            ' No save is clicked. The imported line is still unsaved when the form is closed
            ' below.
            f.mnImportTD.PerformClick()
        Finally
            ' The form's own offer to save on closing is what writes the row.
            f.Close()
            f.Dispose()
        End Try
        ' This check comes after Finally because the save happens during Close. The expected value
        ' is 2 × 30000 = 60000.
        Assert.Equal(60000.0, Num("select tientondau from tbl_tonkhohd where mamh='OMHHD' and thang=8 and nam=" & Nam))
    End Sub

    ' An item bought at another price after its opening stock: its closing price is the average, so saving
    ' the month's opening stock again must take the old opening value out at the opening price.
    <Fact> Public Sub InvoiceOpeningStockSavedAgainAfterAPurchaseKeepsTheClosingValue()
        Exec("delete from tbl_tonkhohd where mamh=@p0 and thang=9 and nam=@p1", "OMHHD", Nam)
        ' An opening of 3 at 30000 (90000) plus a purchase of 2 for 70000 gives a closing of 5 at
        ' (90000 + 70000) / 5 = 32000, that is 160000.
        Exec("insert into tbl_tonkhohd values(9, @p0, N'OMHHD', 32000, 3, 30000, 90000, 2, 70000, 0, 0, 5, 32000, 160000, 0, 0, 0)", Nam)
        Dim f = Support.Open(New frmTonHĐauky)
        Try
            f.dThang.Text = "09/" & Nam
            f.cmdXem.PerformClick()
            Assert.Equal(1, f.GridView1.RowCount)
            f.cmdLuu.PerformClick()
            ' The sum also catches a doubled row. Taking the old opening out at 3 × 30000 and
            ' putting it back leaves 160000, while 3 × 32000 = 96000 would give 154000.
            Assert.Equal(160000.0, Num("select sum(tientoncuoi) from tbl_tonkhohd where mamh='OMHHD' and thang=9 and nam=" & Nam))
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

    ' A line with its code and quantity but an empty price is refused with the form's own message, and no
    ' line is added; a grid line edited ("Sửa", then "Lưu") to an empty quantity is refused the same way and
    ' keeps its quantity.
    <Fact> Public Sub StockLineWithAnEmptyPriceOrQuantityIsRefused()
        Dim f = Support.Open(New frmTonDauKy)
        Try
            f.dThang.Text = "11/" & Nam
            f.cmdXem.PerformClick()
            ' Month 11 may already hold lines saved by the import test, so row counts here are
            ' compared with this starting count.
            Dim rows = f.GridView2.RowCount
            EnterCode(f.txtMaMH, "OMHA", f.txtSL)
            f.txtSL.Text = "5"
            f.txtDonGia.Text = ""
            f.cmdAdd.PerformClick()
            Assert.Equal("Đơn giá không hợp lệ", Support.Messages.Last())
            Assert.Equal(rows, f.GridView2.RowCount)
            f.txtDonGia.Text = "12000"
            f.cmdAdd.PerformClick()
            ' The new line sits at index rows, right after the lines the month already had.
            ClickRow(f.GridView2, rows)
            f.cmdUpdate.PerformClick()
            f.txtSL.Text = ""
            ' The edit is saved with cmdDelete, the button this form uses for that step.
            f.cmdDelete.PerformClick()
            Assert.Equal("Số lượng không hợp lệ", Support.Messages.Last())
            ' The refused edit leaves the line at its first quantity of 5.
            Assert.Equal(5.0, CDbl(f.GridView2.GetRowCellValue(rows, "Tồn đầu")))
            Support.AnswerBoxes(DialogResult.No) ' the added line is not saved on closing
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

    ' Saving on leaving the month is refused while the grid is filtered (the hidden rows would be lost): the
    ' month's saved opening stock must then stay as it was.
    <Fact> Public Sub SavingAFilteredStockGridOnLeavingTheMonthKeepsTheSavedStock()
        Dim f = Support.Open(New frmTonDauKy)
        Try
            ' December is used by no other test, so the 9 saved here stands alone.
            f.dThang.Text = "12/" & Nam
            f.cmdXem.PerformClick()
            EnterCode(f.txtMaMH, "OMHA", f.txtSL)
            f.txtSL.Text = "9"
            f.cmdAdd.PerformClick()
            ' OMHA is saved with 9 before the second line is added.
            f.cmdLuu.PerformClick()
            EnterCode(f.txtMaMH, "OMHB", f.txtSL)
            f.txtSL.Text = "1"
            f.cmdAdd.PerformClick()
            ' The filter shows only the unsaved OMHB line and hides the saved OMHA line.
            f.GridView2.ActiveFilterString = "[Mã MH] = 'OMHB'"
            Support.AnswerBoxes(DialogResult.Yes)
            ' Leaving the month with Yes answered tries to save. The form refuses while the filter
            ' is on, and shows the message checked below.
            f.cmdXem.PerformClick()
            ' The message is looked for anywhere in the list, since other messages may follow it.
            Assert.Contains("Vui lòng xóa dữ liệu tìm kiếm trước khi lưu", Support.Messages)
            ' The saved OMHA row still holds 9, so the refused save changed nothing in the month.
            Assert.Equal(9.0, CDbl(Support.Scalar("select tondau from tbl_tonkho where mamh='OMHA' and thang=12 and nam=" & Nam)))
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub
End Class
