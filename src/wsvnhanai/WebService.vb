' wsvnhanai.WebService: proxy SOAP của máy chủ bản quyền (không có trong mã nguồn gốc; viết theo
' cách các proxy trong publish/ được sinh ra, chỉ với các phương thức nơi gọi dùng).
Namespace wsvnhanai

    ''' <summary>
    ''' Địa chỉ lấy từ My.Settings (wsvnhanai_WebService). Mọi lời gọi là đồng bộ: lỗi SOAP thành
    ''' SoapException, lỗi đường truyền thành WebException, cả hai đến thẳng nơi gọi.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        '''<remarks/>
        Public Sub New()
            MyBase.New
            Me.Url = Global.My.MySettings.Default.wsvnhanai_WebService
        End Sub

        ''' <summary>
        ''' Giờ hiện tại của máy chủ bản quyền.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDateNow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDateNow() As Date
            Dim results() As Object = Me.Invoke("GetDateNow", New Object(-1) {})
            Return CType(results(0),Date)
        End Function

        ''' <summary>
        ''' Chạy câu lệnh select trên bảng tbl_banquyen của máy chủ, trả về DataTable đã tuần tự hoá.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DocTableBanquyen", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DocTableBanquyen(ByVal sql As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("DocTableBanquyen", New Object() {sql})
            Return CType(results(0),System.Data.DataTable)
        End Function

        ''' <summary>
        ''' Gửi yêu cầu cấp bản quyền (loaibq 1 có thời hạn, 2 không thời hạn, 3 dùng thử;
        ''' songaysdpm là số ngày xin dùng).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Guiyeucau", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Guiyeucau(ByVal tenphanmem As String, ByVal sodk As String, ByVal sobq As String, ByVal loaibq As Integer, ByVal songaysdpm As Integer, ByVal tenkh As String, ByVal diachi As String, ByVal dienthoai As String)
            Me.Invoke("Guiyeucau", New Object() {tenphanmem, sodk, sobq, loaibq, songaysdpm, tenkh, diachi, dienthoai})
        End Sub
    End Class
End Namespace
