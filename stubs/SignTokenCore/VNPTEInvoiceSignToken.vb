' Stand-in for the USB-token signer library (SignTokenCore.VNPTEInvoiceSignToken). The token is a device that this
' machine does not have: the stand-in signs nothing and hands the invoice on to the publish web service at serviceUrl
' (its publishInvWithToken / CancelInvoiceWithToken operations), returning the service's answer. As the library does,
' a failure is returned as "ERR:-3 " followed by the exception text.
Namespace SignTokenCore

    Public Class VNPTEInvoiceSignToken

        Public Shared Function PublishInvWithToken(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal serialCert As String, ByVal pattern As String, ByVal serial As String, ByVal serviceUrl As String) As String
            Try
                Dim ws As New DichVuPhatHanh(serviceUrl)
                Return ws.publishInvWithToken(Account, ACpass, xmlInvData, username, password, pattern, serial)
            Catch ex As Exception
                Return "ERR:-3 " & ex.ToString()
            End Try
        End Function

        Public Shared Function CancelInvoiceWithToken(ByVal Account As String, ByVal ACpass As String, ByVal xml As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serviceUrl As String) As String
            Try
                Dim ws As New DichVuPhatHanh(serviceUrl)
                Return ws.CancelInvoiceWithToken(Account, ACpass, xml, username, password, pattern)
            Catch ex As Exception
                Return "ERR:-3 " & ex.ToString()
            End Try
        End Function

        ' The two operations of the publish web service (SOAP document/literal, namespace http://tempuri.org/).
        <WebServiceBinding(Name:="PublishServiceSoap", Namespace:="http://tempuri.org/")>
        Private Class DichVuPhatHanh
            Inherits SoapHttpClientProtocol

            Public Sub New(ByVal url As String)
                Me.Url = url
            End Sub

            <SoapDocumentMethod("http://tempuri.org/publishInvWithToken", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
            Public Function publishInvWithToken(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String) As String
                Return CStr(Me.Invoke("publishInvWithToken", New Object() {Account, ACpass, xmlInvData, username, password, pattern, serial})(0))
            End Function

            <SoapDocumentMethod("http://tempuri.org/CancelInvoiceWithToken", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
            Public Function CancelInvoiceWithToken(ByVal Account As String, ByVal ACpass As String, ByVal xmlData As String, ByVal username As String, ByVal password As String, ByVal pattern As String) As String
                Return CStr(Me.Invoke("CancelInvoiceWithToken", New Object() {Account, ACpass, xmlData, username, password, pattern})(0))
            End Function
        End Class
    End Class

End Namespace
