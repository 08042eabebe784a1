' The catalogues (Danh mục): departments, employees, suppliers, customers, manufacturers, countries,
' categories, goods and services: list and filter, add, edit, delete, the checks on saving, picking a row
' for another form, printing the list, and the Excel import and template.
Imports System.Reflection

Public Class CatalogueTests
    Implements IDisposable

    Public Sub New()
        Support.Init()
        Support.Messages.Clear()
        My.Forms.frmMain.IsMdiContainer = True ' as frmMain.setFont does at start-up, behind the licence check
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).Concat(My.Forms.frmMain.MdiChildren).Distinct().ToList()
            If f.GetType().Assembly Is GetType(frmMain).Assembly AndAlso Not TypeOf f Is frmMain Then f.Close()
        Next
        Application.DoEvents()
        Support.Answers.Clear()
        bienchon = "" : bienchonloai = ""
    End Sub

    ' ---------- helpers ----------

    Private Shared Function Count(sql As String) As Integer
        Return CInt(Support.Scalar(sql))
    End Function

    ' Clicks a button and lets the boxes it shows be answered.
    Private Shared Sub Click(b As Button, ParamArray answers As DialogResult())
        Support.AnswerBoxes(answers)
        b.PerformClick()
        Application.DoEvents()
    End Sub

    ' Focuses the grid row whose column holds value and raises the grid's RowClick, as a mouse click does.
    Private Shared Sub ClickRow(view As DevExpress.XtraGrid.Views.Grid.GridView, column As String, value As String)
        Dim h = Enumerable.Range(0, view.RowCount).First(Function(i) CStr(view.GetRowCellValue(i, column)) = value)
        view.FocusedRowHandle = h
        Dim ev = CType(GetType(DevExpress.XtraGrid.Views.Grid.GridView).GetField("RowClickEvent", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(view), [Delegate])
        ev.DynamicInvoke(view, New DevExpress.XtraGrid.Views.Grid.RowClickEventArgs(New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0), h, Nothing))
        Application.DoEvents()
    End Sub

    ' Raises a control's KeyDown as a key press does.
    Private Shared Sub PressKey(c As Control, key As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyEventArgs(key)})
        Application.DoEvents()
    End Sub

    ' The report that the last opened print preview (frmIn) shows.
    Private Shared Function PrintedReport() As DevExpress.XtraReports.UI.XtraReport
        Dim v = My.Forms.frmMain.MdiChildren.OfType(Of frmIn).Concat(Application.OpenForms.OfType(Of frmIn)).Last()
        Return CType(v.DocumentViewer1.DocumentSource, DevExpress.XtraReports.UI.XtraReport)
    End Function

    ' A copy of the program's Import.xlsx with rows written into one sheet through the Excel stand-in.
    Private Shared Function ImportFile(sheet As String, rows As Object()()) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "c_import_" & Guid.NewGuid().ToString("N") & ".xlsx")
        IO.File.Copy(IO.Path.Combine(Application.StartupPath, "Import.xlsx"), path)
        Dim app As New Microsoft.Office.Interop.Excel.Application
        Dim wb = app.Workbooks.Open(path)
        Dim ws = wb.Worksheets(sheet)
        For r = 0 To rows.Length - 1
            For c = 0 To rows(r).Length - 1
                If rows(r)(c) IsNot Nothing Then ws.Cells(r + 2, c + 1).Value = rows(r)(c)
            Next
        Next
        wb.Save()
        app.Quit()
        Return path
    End Function

    ' The import's own reading of a chosen file (what mnImport runs after its OpenFileDialog).
    Private Shared Sub Import(f As Form, path As String, ParamArray answers As DialogResult())
        Support.AnswerBoxes(answers)
        f.GetType().GetMethod("DocExcel", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {path})
        Application.DoEvents()
    End Sub

    ' ---------- jobs ----------

    ' Departments: Mới gives the next code, Lưu stores, Sửa renames, Xóa (Yes) removes.
    <Fact> Public Sub DepartmentIsAddedEditedAndDeleted()
        Dim f = Support.Open(New frmBophan)
        Click(f.cmdMoi)
        Dim code = f.txtMaBP.Text
        Assert.Equal(New ClsDuLieu().NextId("tbl_bophan", "mabp", 5), code)
        f.txtTenBP.Text = "C phòng thử"
        Click(f.cmdLuu)
        Assert.Equal("C phòng thử", Support.Scalar("select tenbp from tbl_bophan where mabp=N'" & code & "'"))
        Assert.Contains("Lưu thành công", Support.Messages)

        ClickRow(f.GridView1, "Mã BP", code)
        Click(f.cmdSua)
        f.txtTenBP.Text = "C phòng đổi tên"
        Click(f.cmdLuu)
        Assert.Equal("C phòng đổi tên", Support.Scalar("select tenbp from tbl_bophan where mabp=N'" & code & "'"))

        ClickRow(f.GridView1, "Mã BP", code)
        Click(f.cmdXoa, DialogResult.Yes)
        Assert.Equal(0, Count("select count(*) from tbl_bophan where mabp=N'" & code & "'"))
        f.Close()
    End Sub

    ' Delete is refused while the row is used elsewhere: a category by goods, a department by employees,
    ' goods by document lines; an unused item is deleted.
    <Fact> Public Sub DeleteIsRefusedWhileTheRowIsInUse()
        Exec("insert into tbl_loaihang(maloai,tenloai,dichvu,macdinh) values(N'C-L1',N'C loại dùng',0,0)")
        Exec("insert into tbl_nhasanxuat(manhasx,tennhasx,macdinh) values(N'C-S1',N'C nhà SX',0)")
        Exec("insert into tbl_nuocsanxuat(manuocsx,tennuocsx,macdinh) values(N'C-N1',N'C nước',0)")
        Exec("insert into tbl_mathang(mamh,tenmh,dvt,maloai,manhasx,manuocsx) values(N'C-MH1',N'C hàng đã bán',N'cái',N'C-L1',N'C-S1',N'C-N1')")
        Exec("insert into tbl_mathang(mamh,tenmh,dvt,maloai,manhasx,manuocsx) values(N'C-MH2',N'C hàng chưa dùng',N'cái',N'C-L1',N'C-S1',N'C-N1')")
        Exec("insert into tbl_ctpxuat(id,mamh,dvt,sl) values(-9,N'C-MH1',N'cái',1)")
        Exec("insert into tbl_bophan(mabp,tenbp,macdinh) values(N'C-BP1',N'C phòng có người',0)")
        Exec("insert into tbl_nhanvien(manv,hoten,taikhoan,mabp) values(N'C-NV1',N'C người',N'c_nv1',N'C-BP1')")
        Try
            Dim l = Support.Open(New frmLoaiHang)
            ClickRow(l.GridView1, "Mã loại", "C-L1")
            Click(l.cmdXoa)
            Assert.Contains(Support.Messages, Function(x) x.StartsWith("Loại này đã sử dụng trong danh mục mặt hàng"))
            Assert.Equal(1, Count("select count(*) from tbl_loaihang where maloai=N'C-L1'"))
            l.Close()

            Dim b = Support.Open(New frmBophan)
            ClickRow(b.GridView1, "Mã BP", "C-BP1")
            Click(b.cmdXoa)
            Assert.Contains("Bộ phận đã sử dụng trong danh mục nhân viên, không thể xóa", Support.Messages)
            Assert.Equal(1, Count("select count(*) from tbl_bophan where mabp=N'C-BP1'"))
            b.Close()

            Dim m = Support.Open(New frmMatHang)
            ClickRow(m.GridView1, "Mã MH", "C-MH1")
            Click(m.cmdXoa)
            Assert.Contains(Support.Messages, Function(x) x.StartsWith("Mặt hàng đã sử dụng"))
            Assert.Equal(1, Count("select count(*) from tbl_mathang where mamh=N'C-MH1'"))
            ClickRow(m.GridView1, "Mã MH", "C-MH2")
            Click(m.cmdXoa, DialogResult.Yes)
            Assert.Equal(0, Count("select count(*) from tbl_mathang where mamh=N'C-MH2'"))
            m.Close()
        Finally
            Exec("delete from tbl_ctpxuat where id=-9")
            Exec("delete from tbl_nhanvien where manv=N'C-NV1'")
        End Try
    End Sub

    ' Lưu with an empty name shows the form's message and stores nothing.
    <Fact> Public Sub EmptyNameIsRefused()
        Dim f = Support.Open(New frmNhaCungCap)
        Click(f.cmdMoi)
        Dim code = f.txtMaNCC.Text
        f.txtDiaChi.Text = "C đường thử"
        Click(f.cmdLuu)
        Assert.Contains("Chưa có họ tên nhà cung cấp", Support.Messages)
        Assert.Equal(0, Count("select count(*) from tbl_nhacungcap where mancc=N'" & code & "'"))
        f.Close()
    End Sub

    ' The filter row narrows the list, and In danh sách prints the rows the filter leaves.
    <Fact> Public Sub FilterRowNarrowsTheListAndThePrintedList()
        For i = 1 To 3
            Exec("insert into tbl_loaihang(maloai,tenloai,dichvu,macdinh) values(N'C-IN" & i & "',N'C nhóm in " & i & "',0,0)")
        Next
        Exec("insert into tbl_loaihang(maloai,tenloai,dichvu,macdinh) values(N'C-IN4',N'C nhóm khác',0,0)")
        Dim f = Support.Open(New frmLoaiHang)
        Assert.True(f.GridView1.OptionsView.ShowAutoFilterRow)
        Dim all = f.GridView1.RowCount
        f.GridView1.ActiveFilterString = "Contains([Tên loại], 'C nhóm in')"
        Assert.Equal(3, f.GridView1.RowCount)
        Assert.True(all >= 4)
        Click(f.cmdInDS)
        Dim rp = PrintedReport()
        Assert.IsType(Of rpDanhSachLoaiHang)(rp)
        Assert.Equal(3, rp.DisplayableRowCount)
        f.Close()
    End Sub

    ' Employees: the department is picked from the departments form (pick mode, Enter on an empty code),
    ' and the password is stored encrypted, not as typed.
    <Fact> Public Sub EmployeeGetsAPickedDepartmentAndAnEncryptedPassword()
        Exec("insert into tbl_bophan(mabp,tenbp,macdinh) values(N'C-BP2',N'C phòng chọn',0)")
        Dim f = Support.Open(New frmNhanVien)
        Click(f.cmdMoi)
        Dim code = f.txtMaNV.Text
        f.txtHoTen.Text = "C nhân viên mới"
        f.txtNS.EditValue = 1990
        f.cobGT.Text = "Nữ"
        f.txtDiaChi.Text = "C địa chỉ"
        f.txtTaiKhoan.Text = "c_nv2"
        f.txtMatKhau.Text = "c-mật-khẩu"
        WhenShown(Of frmBophan)(Sub(b)
                                   ClickRow(b.GridView1, "Mã BP", "C-BP2")
                                   b.cmdChon.PerformClick()
                               End Sub)
        PressKey(f.txtMaBP, Keys.Enter)
        Assert.Equal("C-BP2", f.txtMaBP.Text)
        Assert.Equal("C phòng chọn", f.txtTenBP.Text)
        Click(f.cmdLuu)
        Assert.Equal("C-BP2", Support.Scalar("select mabp from tbl_nhanvien where manv=N'" & code & "'"))
        Dim stored = CStr(Support.Scalar("select matkhau from tbl_nhanvien where manv=N'" & code & "'"))
        Assert.NotEqual("c-mật-khẩu", stored)
        Assert.Equal("c-mật-khẩu", New ClsDuLieu().Decrypt(stored))
        f.Close()
    End Sub

    ' Goods picked for a quotation with stock deduction on: the in-stock, other-goods and service choices
    ' list their rows, and Chọn copies the item and its selling price into the quotation.
    <Fact> Public Sub GoodsStockAndServiceChoicesAndPickForAQuotation()
        Dim savedHd = ts_trukhohd, savedThang = thangchon, savedNam = namchon
        ts_trukhohd = 1 : thangchon = 5 : namchon = 2031
        Exec("insert into tbl_loaihang(maloai,tenloai,dichvu,macdinh) values(N'C-LH',N'C hàng hoá',0,0)")
        Exec("insert into tbl_loaihang(maloai,tenloai,dichvu,macdinh) values(N'C-LD',N'C dịch vụ',1,0)")
        Exec("insert into tbl_nhasanxuat(manhasx,tennhasx,macdinh) values(N'C-S2',N'C nhà SX 2',0)")
        Exec("insert into tbl_nuocsanxuat(manuocsx,tennuocsx,macdinh) values(N'C-N2',N'C nước 2',0)")
        Exec("insert into tbl_mathang(mamh,tenmh,dvt,giabanra,maloai,manhasx,manuocsx) values(N'C-K1',N'C hàng trong kho',N'cái',150,N'C-LH',N'C-S2',N'C-N2')")
        Exec("insert into tbl_mathang(mamh,tenmh,dvt,giabanra,maloai,manhasx,manuocsx) values(N'C-K2',N'C hàng ngoài kho',N'cái',200,N'C-LH',N'C-S2',N'C-N2')")
        Exec("insert into tbl_mathang(mamh,tenmh,dvt,giabanra,maloai,manhasx,manuocsx) values(N'C-D1',N'C công lắp đặt',N'lần',90,N'C-LD',N'C-S2',N'C-N2')")
        Exec("insert into tbl_tonkho(thang,nam,mamh,dongia,toncuoi) values(5,2031,N'C-K1',100,7)")
        Try
            bienchon = "baogia"
            Dim f = Support.Open(New frmMatHang)
            Dim codes = Function() Enumerable.Range(0, f.GridView1.RowCount).Select(Function(i) CStr(f.GridView1.GetRowCellValue(i, "Mã MH"))).ToList()
            Assert.True(f.rdoTrongkho.Visible)
            Assert.Equal({"C-K1"}, codes().Where(Function(c) c.StartsWith("C-")))
            Assert.Equal(7.0, CDbl(f.GridView1.GetRowCellValue(0, "Tồn kho")))
            f.rdoDichvu.PerformClick() : Application.DoEvents()
            Assert.Equal({"C-D1"}, codes().Where(Function(c) c.StartsWith("C-")))
            f.rdoNgoaikho.PerformClick() : Application.DoEvents()
            Assert.Equal({"C-K1", "C-K2", "C-D1"}, codes().Where(Function(c) c.StartsWith("C-")))
            f.rdoTrongkho.PerformClick() : Application.DoEvents()
            ClickRow(f.GridView1, "Mã MH", "C-K1")
            Click(f.cmdChon)
            Assert.True(cochon)
            Assert.Equal("C-K1", My.Forms.frmBaoGia.txtMaMH.Text)
            Assert.Equal(150.0, CDbl(My.Forms.frmBaoGia.txtDonGia.EditValue))
            Assert.False(f.Visible)
        Finally
            ts_trukhohd = savedHd : thangchon = savedThang : namchon = savedNam
            Exec("delete from tbl_tonkho where nam=2031 and mamh=N'C-K1'")
            My.Forms.frmBaoGia = Nothing
        End Try
    End Sub

    ' Import from Excel: No appends the sheet's rows, Yes replaces the table with them.
    <Fact> Public Sub ImportAppendsOrReplaces()
        Dim saved As New DataTable
        Using a As New SqlDataAdapter("select manuocsx, tennuocsx, macdinh from tbl_nuocsanxuat", connectstring)
            a.Fill(saved)
        End Using
        Dim path = ImportFile("Nuoc_SX", {New Object() {"C-I1", "C nước nhập 1", 0}, New Object() {"C-I2", "C nước nhập 2", 0}})
        Try
            Dim f = Support.Open(New frmNuocSanXuat)
            Dim before = Count("select count(*) from tbl_nuocsanxuat")
            Import(f, path, DialogResult.No)
            Assert.Contains("Import thành công", Support.Messages)
            Assert.Equal(before + 2, Count("select count(*) from tbl_nuocsanxuat"))
            Assert.Equal("C nước nhập 2", Support.Scalar("select tennuocsx from tbl_nuocsanxuat where manuocsx=N'C-I2'"))
            Import(f, path, DialogResult.Yes)
            Assert.Equal(2, Count("select count(*) from tbl_nuocsanxuat"))
            Assert.Equal(2, f.GridView1.RowCount)
            f.Close()
        Finally
            Exec("delete from tbl_nuocsanxuat")
            For Each r As DataRow In saved.Rows
                Exec("insert into tbl_nuocsanxuat(manuocsx,tennuocsx,macdinh) values(N'" & CStr(r(0)).Replace("'", "''") & "',N'" & CStr(r(1)).Replace("'", "''") & "'," & CInt(r(2)) & ")")
            Next
            IO.File.Delete(path)
        End Try
    End Sub

    ' Import on Nhà cung cấp and Khách hàng: the button opens its menu, Import dữ liệu asks for the file and
    ' appends its rows to the table and the grid.
    <Fact> Public Sub ImportOfSuppliersAndCustomersFromTheButtonsMenu()
        Dim s = Support.Open(New frmNhaCungCap), k = Support.Open(New frmKhachHang)
        For Each c In {New With {.Button = s.cmdImport, .Menu = s.PopupMenu1, .Dialog = s.OpenFileDialog1, .Grid = s.GridView1, .Sheet = "Nha_cung_cap", .Table = "tbl_nhacungcap where mancc"},
                       New With {.Button = k.cmdImport, .Menu = k.PopupMenu1, .Dialog = k.OpenFileDialog1, .Grid = k.GridView1, .Sheet = "Khach_hang", .Table = "tbl_khachhang where makh"}}
            Dim path = ImportFile(c.Sheet, {New Object() {"C-MI1", "C nhập 1", "C địa chỉ 1"}, New Object() {"C-MI2", "C nhập 2", "C địa chỉ 2"}})
            Try
                c.Button.PerformClick()
                Support.AnswerFileDialog(c.Dialog, path)
                Support.AnswerBoxes(DialogResult.No)
                Support.PickFromMenu(c.Menu, "Import dữ liệu")
                Assert.Equal(2, Count("select count(*) from " & c.Table & " in (N'C-MI1',N'C-MI2')"))
                Assert.Contains("C-MI2", Enumerable.Range(0, c.Grid.RowCount).Select(Function(i) CStr(c.Grid.GetRowCellValue(i, "Mã số"))))
            Finally
                Exec("delete from " & c.Table & " in (N'C-MI1',N'C-MI2')")
                IO.File.Delete(path)
            End Try
        Next
    End Sub

    ' Import from Excel: a row with a blank required cell (the customer's address) stops the import there;
    ' rows before it stay, rows after it are not read.
    <Fact> Public Sub ImportStopsAtABlankRequiredCell()
        Dim path = ImportFile("Khach_hang", {New Object() {"C-KI1", "C khách nhập 1", "C địa chỉ 1"},
                                             New Object() {"C-KI2", "C khách nhập 2", Nothing},
                                             New Object() {"C-KI3", "C khách nhập 3", "C địa chỉ 3"}})
        Try
            Dim f = Support.Open(New frmKhachHang)
            Import(f, path, DialogResult.No)
            Assert.Contains("Dữ liệu cột 1, 2, 3, 11 trong file dữ liệu không thể rổng", Support.Messages)
            Assert.DoesNotContain("Import thành công", Support.Messages)
            Assert.Equal(1, Count("select count(*) from tbl_khachhang where makh=N'C-KI1'"))
            Assert.Equal(0, Count("select count(*) from tbl_khachhang where makh in (N'C-KI2',N'C-KI3')"))
            f.Close()
        Finally
            IO.File.Delete(path)
        End Try
    End Sub

    ' Import with Yes (replace) whose first row is refused for a blank required cell leaves the suppliers
    ' and the customers in place.
    <Fact> Public Sub ImportWithReplaceKeepsTheTableWhenTheFirstRowIsRefused()
        Exec("insert into tbl_nhacungcap(mancc,tenncc,diachi) values(N'C-NR1',N'C nhà cung cấp giữ',N'C địa chỉ')")
        Exec("insert into tbl_khachhang(makh,tenkh,diachi) values(N'C-KR1',N'C khách giữ',N'C địa chỉ')")
        Dim s = Support.Open(New frmNhaCungCap), k = Support.Open(New frmKhachHang)
        For Each c In {New With {.Form = CType(s, Form), .Sheet = "Nha_cung_cap", .Table = "tbl_nhacungcap"},
                       New With {.Form = CType(k, Form), .Sheet = "Khach_hang", .Table = "tbl_khachhang"}}
            Dim before = Count("select count(*) from " & c.Table)
            Dim path = ImportFile(c.Sheet, {New Object() {"C-RB1", "C dòng thiếu địa chỉ", Nothing}})
            Try
                Support.Messages.Clear()
                Import(c.Form, path, DialogResult.Yes)
                Assert.Contains("Dữ liệu cột 1, 2, 3, 11 trong file dữ liệu không thể rổng", Support.Messages)
                Assert.Equal(before, Count("select count(*) from " & c.Table))
            Finally
                IO.File.Delete(path)
            End Try
        Next
        Exec("delete from tbl_nhacungcap where mancc=N'C-NR1'")
        Exec("delete from tbl_khachhang where makh=N'C-KR1'")
    End Sub

    ' Import with Yes (replace) whose second row is refused for a blank code leaves every catalogue as it was:
    ' its old rows kept and the first row not inserted.
    <Fact> Public Sub ImportWithReplaceKeepsTheTableWhenALaterRowIsRefused()
        Dim rows = {New Object() {"C-RL1", "C dòng một", "C ba", "C bốn", 0, 0, 0, 0, 0, "C mười", "C mười một", "C mười hai"},
                    New Object() {Nothing, "C dòng thiếu mã", "C ba", "C bốn", 0, 0, 0, 0, 0, "C mười", "C mười một", "C mười hai"}}
        For Each c In {New With {.Form = CType(New frmKhachHang, Form), .Sheet = "Khach_hang", .Table = "tbl_khachhang where makh"},
                       New With {.Form = CType(New frmNhaCungCap, Form), .Sheet = "Nha_cung_cap", .Table = "tbl_nhacungcap where mancc"},
                       New With {.Form = CType(New frmLoaiHang, Form), .Sheet = "Loai_mat_hang", .Table = "tbl_loaihang where maloai"},
                       New With {.Form = CType(New frmNhaSanXuat, Form), .Sheet = "Nha_SX", .Table = "tbl_nhasanxuat where manhasx"},
                       New With {.Form = CType(New frmNuocSanXuat, Form), .Sheet = "Nuoc_SX", .Table = "tbl_nuocsanxuat where manuocsx"},
                       New With {.Form = CType(New frmMatHang, Form), .Sheet = "Mat_hang", .Table = "tbl_mathang where mamh"}}
            Dim table = c.Table.Split(" "c)(0), code = c.Table.Split(" "c)(2)
            Exec("insert into " & table & "(" & code & ") values(N'C-RK1')")
            Dim path = ImportFile(c.Sheet, rows)
            Try
                Support.Open(c.Form)
                Support.Messages.Clear()
                Import(c.Form, path, DialogResult.Yes)
                Assert.Contains(Support.Messages, Function(m) m.EndsWith("trong file dữ liệu không thể rổng"))
                Assert.Equal(1, Count("select count(*) from " & c.Table & "=N'C-RK1'"))
                Assert.Equal(0, Count("select count(*) from " & c.Table & "=N'C-RL1'"))
                c.Form.Close()
            Finally
                Exec("delete from " & c.Table & " in (N'C-RK1',N'C-RL1')")
                IO.File.Delete(path)
            End Try
        Next
    End Sub

    ' Mẫu chuẩn opens the Import.xlsx template beside the program on the form's sheet, through the Excel
    ' stand-in, and puts the user's culture back.
    <Fact> Public Sub TemplateOpensFromBesideTheProgram()
        Dim f = Support.Open(New frmMatHang)
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        f.mnMauchuan.PerformClick()
        Application.DoEvents()
        Assert.Same(culture, Threading.Thread.CurrentThread.CurrentCulture)
        Assert.False(My.Forms.frmFlash.Visible)
        f.Close()
    End Sub

    ' Codes: Mới proposes the highest number in the table plus one, padded to 5 digits; a code taken
    ' meanwhile is refused on Lưu and the next free code is put in its place.
    <Fact> Public Sub NewCodeFollowsTheHighestNumberAndATakenCodeIsReplaced()
        Exec("insert into tbl_nhasanxuat(manhasx,tennhasx,macdinh) values(N'C-X90000',N'C nhà SX cao',0)")
        Dim f = Support.Open(New frmNhaSanXuat)
        Click(f.cmdMoi)
        Dim code = f.txtMaNhaSX.Text
        Assert.True(CLng(code) > 90000)
        Exec("insert into tbl_nhasanxuat(manhasx,tennhasx,macdinh) values(N'" & code & "',N'C chiếm mã',0)")
        f.txtTenNhaSX.Text = "C nhà SX mới"
        Click(f.cmdLuu)
        Assert.Contains("Nhà sản xuất trùng mã số", Support.Messages)
        Dim fresh = f.txtMaNhaSX.Text
        Assert.Equal((CLng(code) + 1).ToString(), fresh)
        Click(f.cmdLuu)
        Assert.Equal("C nhà SX mới", Support.Scalar("select tennhasx from tbl_nhasanxuat where manhasx=N'" & fresh & "'"))
        f.Close()
    End Sub
End Class
