' Stand-in for the e-invoice provider's web services (PublishService, BusinessService, PortalService) and for the
' licence server (wsvnhanai.WebService): SOAP 1.1/1.2 document/literal over HTTP on 127.0.0.1.
' Start: mono EInvoice.exe <port> <username> <password> [<account> <acpass>] [<pattern;serial>,...]
'   <username>/<password>: the web-service user (ts_taikhoanph/ts_matkhauph);
'   <account>/<acpass>: the company account (ts_taikhoanhd/ts_matkhauhd), the same as the user when left out;
'   <pattern;serial>,...: the registered pattern and serial pairs; when left out any non-empty pair is taken.
' Paths: /publishservice.asmx, /businessservice.asmx, /portalservice.asmx, /licence.asmx
Namespace EInvoice

    Module Program
        Private Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
        Private Const TempNs As String = "http://tempuri.org/"
        Private kho As KhoHoaDon

        Function Main(ByVal args() As String) As Integer
            If args.Length < 3 Then
                Console.Error.WriteLine("EInvoice <port> <username> <password> [<account> <acpass>] [<pattern;serial>,...]")
                Return 2
            End If
            Dim cong As Integer = CInt(args(0))
            Dim taikhoan As String = args(1), matkhau As String = args(2)
            Dim ac As String = taikhoan, acpass As String = matkhau
            If args.Length >= 5 Then ac = args(3) : acpass = args(4)
            Dim dangky As New List(Of String)
            If args.Length = 4 Then dangky.AddRange(args(3).Split(","c))
            If args.Length >= 6 Then dangky.AddRange(args(5).Split(","c))
            kho = New KhoHoaDon(ac, acpass, taikhoan, matkhau, dangky.Where(Function(x) x.Trim() <> "").ToList())

            Dim nghe As New HttpListener()
            nghe.Prefixes.Add("http://127.0.0.1:" & cong & "/")
            nghe.Start()
            Console.WriteLine("EInvoice listening on http://127.0.0.1:" & cong & "/")
            While True
                Dim ctx As HttpListenerContext = nghe.GetContext()
                Try
                    XuLy(ctx)
                Catch ex As Exception
                    Console.Error.WriteLine(ex.ToString())
                    Try
                        ctx.Response.StatusCode = 500
                        ctx.Response.Close()
                    Catch
                    End Try
                End Try
            End While
            Return 0
        End Function

        Private Sub XuLy(ByVal ctx As HttpListenerContext)
            Dim duongdan As String = ctx.Request.Url.AbsolutePath.ToLowerInvariant()
            ' Any method but POST gets 405 here, where an ASP.NET .asmx page answers a GET with
            ' its service help page.
            If ctx.Request.HttpMethod <> "POST" Then
                Gui(ctx, 405, "text/plain; charset=utf-8", "POST a SOAP request to /publishservice.asmx, /businessservice.asmx, /portalservice.asmx or /licence.asmx")
                Exit Sub
            End If
            Dim noidung As String
            Using r As New StreamReader(ctx.Request.InputStream, Encoding.UTF8)
                noidung = r.ReadToEnd()
            End Using
            Dim env As XElement
            Try
                env = XElement.Parse(noidung)
            Catch ex As XmlException
                GuiLoi(ctx, SoapNs, "soap:Client", "Request is not valid XML: " & ex.Message)
                Exit Sub
            End Try
            Dim ns As XNamespace = env.Name.Namespace
            Dim body As XElement = env.Element(ns + "Body")
            Dim lenh As XElement = If(body Is Nothing, Nothing, body.Elements().FirstOrDefault())
            If lenh Is Nothing Then
                GuiLoi(ctx, ns.NamespaceName, "Client", "No operation in the SOAP body.")
                Exit Sub
            End If
            Dim ten As String = lenh.Name.LocalName
            Dim ts As New Dictionary(Of String, String)(StringComparer.Ordinal)
            For Each p In lenh.Elements()
                ts(p.Name.LocalName) = p.Value
            Next
            Console.WriteLine(Now.ToString("HH:mm:ss") & " " & duongdan & " " & ten)

            Dim ketqua As Object
            ' The operation is picked by the path and the body element's local name; the
            ' SOAPAction header is never read, though an ASP.NET web service routes on that header
            ' by default.
            Select Case duongdan & "#" & ten
                Case "/publishservice.asmx#ImportAndPublishInv", "/publishservice.asmx#publishInvWithToken"
                    ketqua = kho.PhatHanh(Lay(ts, "Account"), Lay(ts, "ACpass"), Lay(ts, "xmlInvData"), Lay(ts, "username"), Lay(ts, "password"), Lay(ts, "pattern"), Lay(ts, "serial"))
                Case "/publishservice.asmx#CancelInvoiceWithToken"
                    ketqua = kho.HuyHoaDon(Lay(ts, "Account"), Lay(ts, "ACpass"), Lay(ts, "xmlData"), Lay(ts, "username"), Lay(ts, "password"), Lay(ts, "pattern"))
                Case "/businessservice.asmx#unConfirmPayment"
                    ketqua = kho.BoThanhToan(Lay(ts, "lstInvToken"), Lay(ts, "userName"), Lay(ts, "userPass"))
                Case "/portalservice.asmx#convertForStore"
                    ketqua = kho.XemHoaDon(Lay(ts, "invToken"), Lay(ts, "userName"), Lay(ts, "userPass"))
                Case "/licence.asmx#GetDateNow"
                    ketqua = Now
                Case "/licence.asmx#DocTableBanquyen"
                    ketqua = BangBanQuyenRong()
                Case "/licence.asmx#Guiyeucau"
                    ' A request is only noted; nothing is ever activated.
                    Console.WriteLine("  licence request refused: " & String.Join("|", ts.Values))
                    ketqua = Nothing
                Case Else
                    GuiLoi(ctx, ns.NamespaceName, "Client", "Server did not recognize the value of HTTP Header SOAPAction: " & TempNs & ten & ".")
                    Exit Sub
            End Select
            GuiKetQua(ctx, ns.NamespaceName, ten, ketqua)
        End Sub

        Private Function Lay(ByVal ts As Dictionary(Of String, String), ByVal ten As String) As String
            Dim v As String = Nothing
            If ts.TryGetValue(ten, v) Then Return v
            Return ""
        End Function

        ' The licence table as the licence server would send it, with no row: no licence is ever found.
        Private Function BangBanQuyenRong() As DataTable
            Dim dt As New DataTable("tbl_banquyen")
            dt.Columns.Add("id", GetType(Integer))
            dt.Columns.Add("tenphanmem", GetType(String))
            dt.Columns.Add("ngaybd", GetType(Date))
            dt.Columns.Add("ngaykt", GetType(Date))
            dt.Columns.Add("sodk", GetType(String))
            dt.Columns.Add("sobq", GetType(String))
            dt.Columns.Add("loaibq", GetType(Integer))
            dt.Columns.Add("tenkh", GetType(String))
            dt.Columns.Add("diachi", GetType(String))
            dt.Columns.Add("dienthoai", GetType(String))
            dt.Columns.Add("hoatdong", GetType(Integer))
            dt.Columns.Add("handung", GetType(Integer))
            Return dt
        End Function

        Private Sub GuiKetQua(ByVal ctx As HttpListenerContext, ByVal envNs As String, ByVal ten As String, ByVal ketqua As Object)
            Dim sb As New StringBuilder()
            Dim cd As New XmlWriterSettings With {.Encoding = New UTF8Encoding(False), .OmitXmlDeclaration = False}
            Using sw As New StringWriterUtf8(sb), w As XmlWriter = XmlWriter.Create(sw, cd)
                w.WriteStartDocument()
                w.WriteStartElement("soap", "Envelope", envNs)
                w.WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
                w.WriteAttributeString("xmlns", "xsd", Nothing, "http://www.w3.org/2001/XMLSchema")
                w.WriteStartElement("Body", envNs)
                w.WriteStartElement(ten & "Response", TempNs)
                If ketqua IsNot Nothing Then
                    w.WriteStartElement(ten & "Result", TempNs)
                    If TypeOf ketqua Is DataTable Then
                        CType(ketqua, DataTable).WriteXmlSchema(w)
                        CType(ketqua, DataTable).WriteXml(w, XmlWriteMode.DiffGram)
                    ElseIf TypeOf ketqua Is Date Then
                        w.WriteString(XmlConvert.ToString(CDate(ketqua), XmlDateTimeSerializationMode.Local))
                    Else
                        w.WriteString(CStr(ketqua))
                    End If
                    w.WriteEndElement()
                End If
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteEndDocument()
            End Using
            Gui(ctx, 200, KieuNoiDung(envNs), sb.ToString())
        End Sub

        ''' <summary>
        ''' Under a SOAP 1.2 envelope the fault still carries the SOAP 1.1 faultcode and faultstring
        ''' elements, with a code such as soap:Client; an ASP.NET service would send SOAP 1.2's Code
        ''' and Reason elements with Sender or Receiver instead.
        ''' </summary>
        Private Sub GuiLoi(ByVal ctx As HttpListenerContext, ByVal envNs As String, ByVal ma As String, ByVal loi As String)
            Dim x As XNamespace = envNs
            Dim env As New XElement(x + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", envNs),
                New XElement(x + "Body", New XElement(x + "Fault",
                    New XElement("faultcode", "soap:" & ma.Replace("soap:", "")), New XElement("faultstring", loi))))
            Gui(ctx, 500, KieuNoiDung(envNs), "<?xml version=""1.0"" encoding=""utf-8""?>" & env.ToString(SaveOptions.DisableFormatting))
        End Sub

        Private Function KieuNoiDung(ByVal envNs As String) As String
            If envNs = SoapNs Then Return "text/xml; charset=utf-8"
            Return "application/soap+xml; charset=utf-8"
        End Function

        Private Sub Gui(ByVal ctx As HttpListenerContext, ByVal ma As Integer, ByVal kieu As String, ByVal s As String)
            Dim b() As Byte = Encoding.UTF8.GetBytes(s)
            ctx.Response.StatusCode = ma
            ctx.Response.ContentType = kieu
            ctx.Response.ContentLength64 = b.Length
            ctx.Response.OutputStream.Write(b, 0, b.Length)
            ctx.Response.Close()
        End Sub

        Private Class StringWriterUtf8
            Inherits StringWriter
            Public Sub New(ByVal sb As StringBuilder)
                MyBase.New(sb)
            End Sub
            Public Overrides ReadOnly Property Encoding As Encoding
                Get
                    Return New UTF8Encoding(False)
                End Get
            End Property
        End Class
    End Module

End Namespace
