' E-invoices (frmHoaDonDienTu) against the e-invoice service stand-in and the token stand-in: publishing, the
' cancel-then-reissue edit, deleting (cancel), viewing the portal's HTML (also from frmChitietCongNoBan), the XML
' the form builds and the invoice number padding. E-invoices are switched on as frmCaiDatThamSo does (ts_sdhddt = 1).
Public Class EInvoiceTests
    Implements IDisposable

    Private Shared seeded As Boolean
    Private ReadOnly saved As New Dictionary(Of String, Object)
    Private Shared ReadOnly Settings As String() = {"ts_sdhddt", "ts_taikhoanhd", "ts_matkhauhd", "ts_taikhoanph", "ts_matkhauph",
        "ts_mauhd", "ts_khhd", "ts_chukyso", "ts_servicepublish", "ts_serviceprotalcal", "ts_servicebusiness", "ts_trukhohd",
        "ts_nhapgia", "ts_tinhgiaxuat", "manvdn", "taikhoan", "makhcongno", "ngaycongno", "tienpsno"}

    Public Sub New()
        Support.Init()
        If Not seeded Then
            Exec("insert into tbl_khachhang (makh, tenkh, diachi, dienthoai, mst, stk, nganhang) values (N'EKH1', N'Công ty E Một', N'Số 1 phố E', N'0911000001', N'0100000001', N'1200001', N'Ngân hàng E')")
            Exec("insert into tbl_loaihang (maloai, tenloai, dichvu) values (N'ELH', N'Hàng E', 0)")
            Exec("insert into tbl_mathang (mamh, tenmh, dvt, giabanra, maloai) values (N'EMH1', N'Máy E1', N'Cái', 100000, N'ELH')")
            Exec("insert into tbl_mathang (mamh, tenmh, dvt, giabanra, maloai) values (N'EMH2', N'Hộp E2', N'Hộp', 50000, N'ELH')")
            seeded = True
        End If
        Dim m = GetType(ClsDuLieu).Assembly.GetType("ModuleBien")
        For Each s In Settings
            saved(s) = m.GetField(s).GetValue(Nothing)
        Next
        ' The settings a user enters in frmCaiDatThamSo (passwords are kept encrypted there).
        Dim cls As New ClsDuLieu
        ts_sdhddt = 1
        ts_taikhoanhd = "hddt" : ts_matkhauhd = cls.Encrypt("hddt123")
        ts_taikhoanph = "hddt" : ts_matkhauph = cls.Encrypt("hddt123")
        ts_mauhd = "01GTKT0/001" : ts_khhd = "EE/24E" : ts_chukyso = "E-TOKEN"
        ts_servicepublish = "http://127.0.0.1:8090/publishservice.asmx"
        ts_serviceprotalcal = "http://127.0.0.1:8090/portalservice.asmx"
        ts_servicebusiness = "http://127.0.0.1:8090/businessservice.asmx"
        ts_trukhohd = 1 : ts_nhapgia = 1 : ts_tinhgiaxuat = 0
        manvdn = "00001" : taikhoan = "admin"
        ' Fresh stock for this month, so each test starts from the same quantities.
        Exec("delete from tbl_tonkhohd where mamh in (N'EMH1', N'EMH2')")
        Exec("insert into tbl_tonkhohd (thang, nam, mamh, toncuoi, giatoncuoi, tientoncuoi) values (" & Today.Month & ", " & Today.Year & ", N'EMH1', 100, 60000, 6000000)")
        Exec("insert into tbl_tonkhohd (thang, nam, mamh, toncuoi, giatoncuoi, tientoncuoi) values (" & Today.Month & ", " & Today.Year & ", N'EMH2', 50, 30000, 1500000)")
        Exec("delete from tbl_congnoban where makh=N'EKH1'")
        Exec("delete from tbl_ctcnban where makh=N'EKH1'")
        DefaultForm(Of frmMain)().IsMdiContainer = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Assembly Is GetType(ClsDuLieu).Assembly AndAlso f.GetType().Name <> "frmMain" Then f.Close() : f.Dispose()
        Next
        Application.DoEvents()
        Dim m = GetType(ClsDuLieu).Assembly.GetType("ModuleBien")
        For Each s In Settings
            m.GetField(s).SetValue(Nothing, saved(s))
        Next
        Support.Answers.Clear()
        Support.Messages.Clear()
    End Sub

    ' The main window's tool bar opens the e-invoice form as its tab. The main window is not shown (its start runs the
    ' licence check), and a tab of a hidden window cannot be clicked, so the form is then opened on its own.
    Private Shared Function OpenForm() As frmHoaDonDienTu
        Support.AnswerBoxes()
        DefaultForm(Of frmMain)().barHoaDonDienTu.Enabled = True ' as admin's rights leave it (other tests log in other users)
        DefaultForm(Of frmMain)().barHoaDonDienTu.PerformClick()
        Application.DoEvents()
        Dim tab = DefaultForm(Of frmHoaDonDienTu)()
        Assert.Same(DefaultForm(Of frmMain)(), tab.MdiParent)
        tab.Close() : tab.Dispose()
        Return Support.Open(New frmHoaDonDienTu)
    End Function

    ' Raises a control's Leave event, as moving the focus on does.
    Private Shared Sub Leave(c As Control)
        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Sub AddLine(f As frmHoaDonDienTu, mamh As String, sl As Double, dg As Double)
        f.txtMaMH.Text = mamh
        Leave(f.txtMaMH)
        f.txtSL.EditValue = sl
        f.txtDonGia.EditValue = dg
        f.cmdAdd.PerformClick()
    End Sub

    ' Fills a new invoice on credit for EKH1: 3 × EMH1 at 100,000 and 4 × EMH2 at 50,000, VAT 10 %.
    Private Shared Sub FillNew(f As frmHoaDonDienTu)
        f.cmdMoi.PerformClick()
        f.txtVat.Text = "10"
        f.cobHTTT.Text = "Công nợ"
        f.txtNguoiMua.Text = "Nguyễn Văn E"
        f.txtMaKH.Text = "EKH1"
        Leave(f.txtMaKH)
        AddLine(f, "EMH1", 3, 100000)
        AddLine(f, "EMH2", 4, 50000)
    End Sub

    ' Creates and publishes an invoice through the form; returns its id.
    Private Shared Function CreateInvoice(f As frmHoaDonDienTu) As Integer
        FillNew(f)
        Dim id = CInt(f.txtID.Text)
        f.cmdLuu.PerformClick()
        Assert.Contains("Lưu thành công", Support.Messages)
        Return id
    End Function

    ' The invoice page the portal service keeps for a number.
    Private Shared Function PortalPage(sohd As String) As String
        ' Late bound: the tests do not reference System.Web.Services, which the proxy derives from.
        Dim ws As Object = Activator.CreateInstance(GetType(ClsDuLieu).Assembly.GetType("protalcal.PortalService"))
        ws.Url = ts_serviceprotalcal
        Return ws.convertForStore(ts_mauhd & ";" & ts_khhd & ";" & sohd, "hddt", "hddt123")
    End Function

    ' A go-between for the program and the e-invoice stand-in that keeps each SOAP request and its answer.
    Private Class Recorder
        Implements IDisposable
        Public ReadOnly Url As String
        Public ReadOnly Requests As New List(Of String)
        Public ReadOnly Replies As New List(Of String)
        ' What the program gets instead of the stand-in's answer; by default the answer itself.
        Public Changed As Func(Of String, String) = Function(a) a
        Private ReadOnly listener As New Net.HttpListener

        Public Sub New()
            Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            l.Start()
            Url = "http://127.0.0.1:" & CType(l.LocalEndpoint, Net.IPEndPoint).Port & "/"
            l.Stop()
            listener.Prefixes.Add(Url)
            listener.Start()
            listener.BeginGetContext(AddressOf Serve, Nothing)
        End Sub

        Private Sub Serve(ar As IAsyncResult)
            Dim ctx As Net.HttpListenerContext
            Try
                ctx = listener.EndGetContext(ar)
            Catch ex As Exception
                Return
            End Try
            listener.BeginGetContext(AddressOf Serve, Nothing)
            Dim body = New IO.StreamReader(ctx.Request.InputStream).ReadToEnd()
            Dim req = CType(Net.WebRequest.Create("http://127.0.0.1:8090" & ctx.Request.Url.AbsolutePath), Net.HttpWebRequest)
            req.Method = "POST"
            req.ContentType = ctx.Request.ContentType
            If ctx.Request.Headers("SOAPAction") IsNot Nothing Then req.Headers("SOAPAction") = ctx.Request.Headers("SOAPAction")
            Dim b = Text.Encoding.UTF8.GetBytes(body)
            Using st = req.GetRequestStream()
                st.Write(b, 0, b.Length)
            End Using
            Dim answer As String, code As Integer = 200
            Try
                Using r = req.GetResponse(), rd As New IO.StreamReader(r.GetResponseStream())
                    answer = rd.ReadToEnd()
                End Using
            Catch ex As Net.WebException When ex.Response IsNot Nothing
                code = 500
                Using rd As New IO.StreamReader(ex.Response.GetResponseStream())
                    answer = rd.ReadToEnd()
                End Using
            End Try
            answer = Changed(answer)
            SyncLock Requests
                Requests.Add(body)
                Replies.Add(answer)
            End SyncLock
            Dim ob = Text.Encoding.UTF8.GetBytes(answer)
            ctx.Response.StatusCode = code
            ctx.Response.ContentType = "text/xml; charset=utf-8"
            ctx.Response.OutputStream.Write(ob, 0, ob.Length)
            ctx.Response.Close()
        End Sub

        ' The text of the named element in the last request or reply that has it.
        Public Function Last(name As String) As String
            SyncLock Requests
                For Each x In Requests.Concat(Replies).Reverse()
                    Dim e = XElement.Parse(x).Descendants().FirstOrDefault(Function(d) d.Name.LocalName = name)
                    If e IsNot Nothing Then Return e.Value
                Next
            End SyncLock
            Return Nothing
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            listener.Close()
        End Sub
    End Class

    ' Clicks a print button that shows the portal's page in the WebBrowser's print preview. Mono's WebBrowser has
    ' no engine and no print preview (NotImplementedException), so the page cannot be shown there.
    Private Shared Sub Print(click As Action)
        Try
            click()
        Catch ex As NotImplementedException When ex.StackTrace.Contains("ShowPrintPreviewDialog")
        End Try
        Application.DoEvents()
    End Sub

    <Fact> Public Sub CreateAndPublishStoresNumberStockAndDebt()
        Dim f = OpenForm()
        Dim id = CreateInvoice(f)
        Dim sohd = CStr(Support.Scalar("select sohd from tbl_hoadondientu where id=" & id))
        Assert.True(CInt(sohd) > 0)
        Assert.Equal(7, sohd.Length)
        Assert.Equal(f.txtSoHD.Text, sohd)
        Assert.Equal(1.0, Num("select phathanh from tbl_hoadondientu where id=" & id))
        Assert.Equal(550000.0, Num("select tiencov from tbl_hoadondientu where id=" & id))
        Assert.Equal(2.0, Num("select count(*) from tbl_cthddientu where id=" & id))
        Assert.Equal(97.0, Num("select toncuoi from tbl_tonkhohd where mamh=N'EMH1'"))
        Assert.Equal(46.0, Num("select toncuoi from tbl_tonkhohd where mamh=N'EMH2'"))
        Assert.Equal(0.0, Num("select choxuat from tbl_tonkhohd where mamh=N'EMH1'"))
        Assert.Equal(550000.0, Num("select sum(cuoiky) from tbl_congnoban where makh=N'EKH1'"))
        ' The service holds the invoice under that number, with its lines.
        Dim page = PortalPage(sohd)
        Assert.Contains("Công ty E Một", page)
        Assert.Contains("Hộp E2", page)
        ' The list for a range of dates (today to today) shows it.
        f.chkThang.Checked = False
        f.dTuthang.EditValue = Today : f.dDenthang.EditValue = Today
        f.cmdXem.PerformClick()
        Assert.Contains(sohd, Enumerable.Range(0, f.GridView1.RowCount).Select(Function(r) CStr(f.GridView1.GetRowCellValue(r, "Số HĐ"))))
    End Sub

    ' Saves a new invoice with one setting spoilt, and expects the refusal message.
    Private Shared Sub Refused(f As frmHoaDonDienTu, spoil As Action, message As String)
        Dim cls As New ClsDuLieu
        ts_matkhauph = cls.Encrypt("hddt123") : ts_taikhoanph = "hddt" : ts_mauhd = "01GTKT0/001"
        ts_servicepublish = "http://127.0.0.1:8090/publishservice.asmx"
        spoil()
        FillNew(f)
        Support.Messages.Clear()
        f.cmdLuu.PerformClick()
        Assert.Contains(Support.Messages, Function(s) s.Contains(message))
        Assert.DoesNotContain("Lưu thành công", Support.Messages)
        f.cmdBoQua.PerformClick()
    End Sub

    <Fact> Public Sub PublishErrorsShowTheirMessagesAndStoreNothing()
        Dim f = OpenForm()
        Dim before = Num("select count(*) from tbl_hoadondientu")
        Dim cls As New ClsDuLieu
        ' A wrong password, an unknown user, no serial, and a service that cannot be reached.
        Refused(f, Sub() ts_matkhauph = cls.Encrypt("sai"), "Tài khoản đăng nhập sai")
        Refused(f, Sub() ts_taikhoanph = "khongco", "User name không phù hợp")
        Refused(f, Sub() ts_mauhd = "", "Mẫu hoá đơn và ký hiệu không phù hợp")
        Refused(f, Sub() ts_servicepublish = "http://127.0.0.1:9/publishservice.asmx", "chưa được ký điện tử")
        Assert.Equal(before, Num("select count(*) from tbl_hoadondientu"))
        Assert.Equal(100.0, Num("select toncuoi+choxuat from tbl_tonkhohd where mamh=N'EMH1'"))
    End Sub

    ' An error reply whose code the form does not list (here ERR:21) is refused too, not taken for invoice number 0.
    <Fact> Public Sub PublishErrorOfAnUnlistedCodeIsRefusedAndStoresNothing()
        Dim f = OpenForm()
        Dim before = Num("select count(*) from tbl_hoadondientu")
        Using rec As New Recorder
            rec.Changed = Function(a) Text.RegularExpressions.Regex.Replace(a, ">OK:[^<]*<", ">ERR:21<")
            Refused(f, Sub() ts_servicepublish = rec.Url & "publishservice.asmx", "ERR:21")
        End Using
        Assert.Equal(before, Num("select count(*) from tbl_hoadondientu"))
    End Sub

    <Fact> Public Sub EditOfPaidInvoiceCancelsAndReissuesAndDeleteCancels()
        ' Little EMH2 in stock: while the invoice is edited its own 4 are held back again, and 2 more still fit.
        Exec("update tbl_tonkhohd set toncuoi=8, tientoncuoi=240000 where mamh=N'EMH2'")
        Dim f = OpenForm()
        Dim id = CreateInvoice(f)
        Dim oldNo = f.txtSoHD.Text
        ' Edit: yes to "already issued", add a line, yes to "cancel first"; the payment is undone, the invoice
        ' cancelled and the edited one issued under a new number.
        f.cmdSua.PerformClick()
        AddLine(f, "EMH2", 2, 50000)
        Support.Messages.Clear()
        f.cmdLuu.PerformClick()
        Assert.Contains("Sửa thành công", Support.Messages)
        Assert.Equal(1.0, Num("select xoa from tbl_hoadondientu where id=" & id))
        Assert.Equal(0.0, Num("select phathanh from tbl_hoadondientu where id=" & id))
        Dim newId = CInt(Num("select max(id) from tbl_hoadondientu where xoa=0"))
        Dim newNo = CStr(Support.Scalar("select sohd from tbl_hoadondientu where id=" & newId))
        Assert.NotEqual(oldNo, newNo)
        Assert.Equal(660000.0, Num("select tiencov from tbl_hoadondientu where id=" & newId))
        Assert.Equal(3.0, Num("select count(*) from tbl_cthddientu where id=" & newId))
        Assert.Equal(2.0, Num("select toncuoi from tbl_tonkhohd where mamh=N'EMH2'"))
        Assert.Equal(97.0, Num("select toncuoi from tbl_tonkhohd where mamh=N'EMH1'"))
        Assert.Equal(0.0, Num("select sum(choxuat+xuattam) from tbl_tonkhohd where mamh in (N'EMH1', N'EMH2')"))
        Assert.Equal(660000.0, Num("select sum(cuoiky) from tbl_congnoban where makh=N'EKH1'"))
        Assert.Contains("ĐÃ BỊ HỦY", PortalPage(oldNo))
        Assert.Contains("chưa thanh toán", PortalPage(oldNo))
        Assert.DoesNotContain("ĐÃ BỊ HỦY", PortalPage(newNo))
        ' Delete: yes, and yes to "cancel first"; stock and debt go back.
        Assert.Equal(newNo, f.txtSoHD.Text)
        f.cmdXoa.PerformClick()
        Assert.Equal(1.0, Num("select xoa from tbl_hoadondientu where id=" & newId))
        Assert.Equal(100.0, Num("select toncuoi from tbl_tonkhohd where mamh=N'EMH1'"))
        Assert.Equal(8.0, Num("select toncuoi from tbl_tonkhohd where mamh=N'EMH2'"))
        Assert.Equal(0.0, Num("select count(*) from tbl_congnoban where makh=N'EKH1' and cuoiky<>0"))
        Assert.Contains("ĐÃ BỊ HỦY", PortalPage(newNo))
        ' An unissued invoice of this month a year ago is not of the current month, so it cannot be edited.
        Dim oldId = New ClsDuLieu().NextIdNum("tbl_hoadondientu", "id")
        Exec("insert into tbl_hoadondientu (id, sohd, khhd, ngayhd, ngayph, makh, httt, vat, thang, nam, manv) values (@p0, N'0000000', N'EE/24E', @p1, @p1, N'EKH1', N'Tiền mặt', 10, @p2, @p3, N'00001')",
             oldId, Today.AddYears(-1), Today.Month, Today.Year - 1)
        f.chkThang.Checked = False
        f.dTuthang.Text = "" : f.dDenthang.Text = ""
        f.cmdXem.PerformClick()
        Assert.Equal(oldId, CInt(f.txtID.Text))
        Support.Messages.Clear()
        f.cmdSua.PerformClick()
        Assert.Contains("Không chỉnh được hoá đơn chưa phát hành khác tháng hiện tại", Support.Messages)
        Assert.False(f.cmdLuu.Enabled)
        Exec("delete from tbl_hoadondientu where id=@p0", oldId)
    End Sub

    ' An edit whose reissue the service refuses once the old invoice is cancelled: the old invoice is cancelled here
    ' too, its debt with it, and the edit stays on the form as a new invoice, which saving again issues.
    <Fact> Public Sub ReissueRefusedAfterTheCancelKeepsTheEditAsANewInvoice()
        Dim f = OpenForm()
        Dim id = CreateInvoice(f)
        Dim oldNo = f.txtSoHD.Text
        f.cmdSua.PerformClick()
        AddLine(f, "EMH2", 2, 50000)
        Using rec As New Recorder
            rec.Changed = Function(a) Text.RegularExpressions.Regex.Replace(a, ">OK:[^<]*<", ">ERR:5<")
            ts_servicepublish = rec.Url & "publishservice.asmx"
            Support.Messages.Clear()
            f.cmdLuu.PerformClick()
        End Using
        Assert.Contains("Lỗi phát hành hoá đơn: Không phát hành được hóa đơn", Support.Messages)
        Assert.Contains("ĐÃ BỊ HỦY", PortalPage(oldNo))
        Assert.Equal(1.0, Num("select xoa from tbl_hoadondientu where id=" & id))
        Assert.Equal(0.0, Num("select count(*) from tbl_congnoban where makh=N'EKH1' and cuoiky<>0"))
        ts_servicepublish = "http://127.0.0.1:8090/publishservice.asmx"
        Support.Messages.Clear()
        f.cmdLuu.PerformClick()
        Assert.Contains("Lưu thành công", Support.Messages)
        Dim newId = CInt(f.txtID.Text)
        Assert.NotEqual(id, newId)
        Assert.Equal(0.0, Num("select xoa from tbl_hoadondientu where id=" & newId))
        Assert.Equal(660000.0, Num("select tiencov from tbl_hoadondientu where id=" & newId))
        Assert.Equal(3.0, Num("select count(*) from tbl_cthddientu where id=" & newId))
        Assert.Equal(97.0, Num("select toncuoi from tbl_tonkhohd where mamh=N'EMH1'"))
        Assert.Equal(44.0, Num("select toncuoi from tbl_tonkhohd where mamh=N'EMH2'"))
        Assert.Equal(0.0, Num("select sum(choxuat+xuattam) from tbl_tonkhohd where mamh in (N'EMH1', N'EMH2')"))
        Assert.Equal(660000.0, Num("select sum(cuoiky) from tbl_congnoban where makh=N'EKH1'"))
        Assert.DoesNotContain("ĐÃ BỊ HỦY", PortalPage(f.txtSoHD.Text))
    End Sub

    <Fact> Public Sub PrintFetchesThePortalPageAlsoFromCustomerDebt()
        Dim f = OpenForm()
        CreateInvoice(f)
        Dim sohd = f.txtSoHD.Text
        Using rec As New Recorder
            ts_serviceprotalcal = rec.Url & "portalservice.asmx"
            Support.Messages.Clear()
            Print(Sub() f.cmdIn.PerformClick())
            Assert.Equal(ts_mauhd & ";" & ts_khhd & ";" & sohd, rec.Last("invToken"))
            Dim page = rec.Last("convertForStoreResult")
            Assert.Contains("Số: " & sohd, page)
            Assert.Contains("Công ty E Một", page)
            Assert.Empty(Support.Messages)
            ' The customer's debt detail of that day prints its e-invoice from the portal too.
            makhcongno = "EKH1" : ngaycongno = Today.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) : tienpsno = 550000
            Dim d = Support.Open(New frmChitietCongNoBan)
            Dim rows = Enumerable.Range(0, d.GridView3.RowCount).Select(Function(r) CStr(d.GridView3.GetRowCellValue(r, "Số HĐ"))).ToList()
            Assert.Contains(sohd, rows)
            Assert.Equal(1, d.XtraTabControl1.SelectedTabPageIndex) ' no slips that day: the invoices' tab
            Dim chosen = CStr(d.GridView3.GetRowCellValue(Math.Max(d.GridView3.FocusedRowHandle, 0), "Số HĐ"))
            Dim before = rec.Requests.Count
            Print(Sub() d.cmdIn1.PerformClick())
            Assert.Equal(before + 1, rec.Requests.Count)
            Assert.Equal(ts_mauhd & ";" & ts_khhd & ";" & chosen, rec.Last("invToken"))
            Assert.Contains("Số: " & chosen, rec.Last("convertForStoreResult"))
        End Using
    End Sub

    <Fact> Public Sub PublishedXmlCarriesLineAndInvoiceTotalsVatGroupAndAmountInWords()
        Dim f = OpenForm()
        FillNew(f)
        Using rec As New Recorder
            ts_servicepublish = rec.Url & "publishservice.asmx"
            f.cmdLuu.PerformClick()
            Assert.Contains("Lưu thành công", Support.Messages)
            Dim inv = XElement.Parse(rec.Last("xmlInvData")).Element("Inv").Element("Invoice")
            Dim v = Function(e As XElement, n As String) e.Element(n).Value
            Assert.Equal("EKH1", v(inv, "CusCode"))
            Assert.Equal("0100000001", v(inv, "CusTaxCode"))
            Assert.Equal("CTCN", v(inv, "PaymentMethod"))
            Dim lines = inv.Element("Products").Elements("Product").ToList()
            Assert.Equal(2, lines.Count)
            Assert.Equal({"Hộp E2", "4", "200000", "10", "20000", "220000"},
                         {v(lines(1), "ProdName"), v(lines(1), "ProdQuantity"), v(lines(1), "Total"), v(lines(1), "VATRate"), v(lines(1), "VATAmount"), v(lines(1), "Amount")})
            Assert.Equal({"500000", "10", "50000", "550000"}, {v(inv, "Total"), v(inv, "VATRate"), v(inv, "VATAmount"), v(inv, "Amount")})
            Assert.Equal("Năm trăm năm mươi nghìn đồng.", v(inv, "AmountInWords"))
            ' The 10 % group carries the whole invoice; the others are empty.
            Assert.Equal({"500000", "50000", "0", "0"}, {v(inv, "GrossValue10"), v(inv, "VatAmount10"), v(inv, "GrossValue5"), v(inv, "VatAmount8")})
        End Using
    End Sub

    ' An add with the quantity box empty (as it is after each line) shows the message instead of throwing.
    <Fact> Public Sub AddWithAnEmptyQuantityShowsTheInvalidQuantityMessage()
        Dim f = OpenForm()
        f.cmdMoi.PerformClick()
        f.txtMaKH.Text = "EKH1"
        Leave(f.txtMaKH)
        f.txtMaMH.Text = "EMH1"
        Leave(f.txtMaMH)
        f.txtSL.Text = ""
        f.txtDonGia.EditValue = 100000
        Support.Messages.Clear()
        f.cmdAdd.PerformClick()
        Assert.Equal({"Số lượng không hợp lệ"}, Support.Messages.ToArray())
        Assert.Equal(0, f.GridView2.RowCount)
        Assert.Equal(0.0, Num("select choxuat from tbl_tonkhohd where mamh=N'EMH1'"))
        f.cmdBoQua.PerformClick()
    End Sub

    ' A customer name with an ampersand is escaped in the published XML, so the invoice is issued.
    <Fact> Public Sub CustomerNameWithAnAmpersandIsPublished()
        Exec("delete from tbl_khachhang where makh=N'EKH2'")
        Exec("insert into tbl_khachhang (makh, tenkh, diachi, dienthoai, mst, stk, nganhang) values (N'EKH2', N'Công ty A & B', N'Số 2 phố E', N'0911000002', N'0100000002', N'1200002', N'Ngân hàng E')")
        Dim f = OpenForm()
        f.cmdMoi.PerformClick()
        f.txtVat.Text = "10"
        f.cobHTTT.Text = "Tiền mặt"
        f.txtNguoiMua.Text = "Nguyễn Văn E"
        f.txtMaKH.Text = "EKH2"
        Leave(f.txtMaKH)
        AddLine(f, "EMH1", 2, 100000)
        Dim id = CInt(f.txtID.Text)
        Support.Messages.Clear()
        f.cmdLuu.PerformClick()
        Assert.Contains("Lưu thành công", Support.Messages)
        Assert.Equal(1.0, Num("select phathanh from tbl_hoadondientu where id=" & id))
        Assert.Contains("Công ty A &amp; B", PortalPage(f.txtSoHD.Text))
    End Sub

    ' When deleting a paid invoice, the payment is undone at the service but the cancel fails; the stored
    ' invoice then says unpaid as the service does, and a later delete goes through.
    <Fact> Public Sub DeleteWhoseCancelFailsLeavesTheInvoiceUnpaidAsTheServiceHasIt()
        Dim f = OpenForm()
        Dim id = CreateInvoice(f)
        Dim sohd = f.txtSoHD.Text
        Assert.Equal(1.0, Num("select thanhtoan from tbl_hoadondientu where id=" & id))
        ts_servicepublish = "http://127.0.0.1:9/publishservice.asmx"
        Support.Messages.Clear()
        f.cmdXoa.PerformClick()
        Assert.Contains(Support.Messages, Function(m) m.StartsWith("Huỷ phát hành không thành công"))
        Assert.Contains("chưa thanh toán", PortalPage(sohd))
        Assert.Equal({1.0, 0.0, 0.0}, {Num("select phathanh from tbl_hoadondientu where id=" & id), Num("select thanhtoan from tbl_hoadondientu where id=" & id), Num("select xoa from tbl_hoadondientu where id=" & id)})
        ts_servicepublish = "http://127.0.0.1:8090/publishservice.asmx"
        Support.Messages.Clear()
        f.cmdXoa.PerformClick()
        Assert.DoesNotContain(Support.Messages, Function(m) m.StartsWith("Huỷ"))
        Assert.Equal(1.0, Num("select xoa from tbl_hoadondientu where id=" & id))
        Assert.Contains("ĐÃ BỊ HỦY", PortalPage(sohd))
    End Sub

    <Fact> Public Sub InvoiceNumbersArePaddedToSevenDigits()
        Using f As New frmHoaDonDienTu
            Assert.Equal({"0000005", "0000042", "0000123", "1234567"}, {f.Ghepsohoadon(5), f.Ghepsohoadon(42), f.Ghepsohoadon(123), f.Ghepsohoadon(1234567)})
        End Using
    End Sub
End Class
