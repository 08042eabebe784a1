' Builds and publishes an electronic invoice from the form's current state. Ghepsohoadon zero-pads
' an invoice number to seven characters. phathanhhoadon reads the customer's tax code, address,
' phone and bank details from tbl_khachhang and maps the chosen payment method to a code. It then
' assembles an invoice XML string from the header fields, one Product element per row of
' GridView2, and totals split by VAT rate. That XML, with decrypted credentials and the template
' and series settings held in the ts_ fields, goes to the token signing library's publish call,
' whose result is returned.
Imports System.Data.SqlClient
Imports SignTokenCore

Partial Public Class frmHoaDonDienTu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pads the number with zeros to seven characters: 5 gives 0000005, 42 gives 0000042 and 123
    ''' gives 0000123.
    ''' </summary>
    Public Function Ghepsohoadon(ByVal sohd As Integer) As String

        Dim sSoHD As String = sohd
        Dim iLengM As Integer
        Dim sDien As String
        Dim sZero As String
        Dim iM As Integer
        Dim ihieu As Integer = 10
        iLengM = 1
        ' Single-digit numbers take this branch. Its loop runs from 0 to 7 minus the length of
        ' "10", which is six times, so 5 becomes six zeros followed by 5.
        If Val(sSoHD) < ihieu Then
            sDien = ""
            For iM = 0 To 7 - Len(ihieu.ToString)
                sDien = sDien & "0"
            Next
            sSoHD = sDien & sSoHD
        Else
            sDien = ""
            ' From two digits up, this loop adds 7 minus the digit count in zeros. A number of
            ' seven or more digits gets no zeros and is returned as it is.
            For iM = 1 To 7 - Len(sSoHD)
                sDien = sDien & "0"
            Next
            sSoHD = sDien & sSoHD
        End If
        Ghepsohoadon = sSoHD
    End Function
    Public Function phathanhhoadon() As String
        Dim db As New ClsDuLieu
        Dim diachi, dienthoai As String
        Dim strsql As String = "select mst, diachi,dienthoai,stk, nganhang from tbl_khachhang where makh=N'" & txtMaKH.Text.Replace("'", "''") & "'"
        Dim dr As SqlDataReader = db.ExeCuteReader(strsql)
        Dim stk, nganhang, hinhthuctt As String
        Dim httt As String = ""
        Dim masothue As String
        ' A NULL customer field is taken as an empty string. If no customer matches, every field is
        ' an empty string.
        If dr.Read Then
            masothue = dr(0).ToString()
            diachi = dr(1).ToString()
            dienthoai = dr(2).ToString()
            stk = dr(3).ToString()
            nganhang = dr(4).ToString()
        Else
            masothue = ""
            diachi = ""
            dienthoai = ""
            stk = ""
            nganhang = ""
        End If
        ' The reader is closed right after the single row is read, and the rest of the method uses
        ' only the copied strings.
        dr.Close()
        hinhthuctt = cobHTTT.Text
        ' Only these four display texts are mapped. Any other payment choice leaves httt empty, so
        ' PaymentMethod is written empty.
        If hinhthuctt = "Tiền mặt" Then
            httt = "TM"
        ElseIf hinhthuctt = "Chuyển khoản" Then
            httt = "CK"
        ElseIf hinhthuctt = "TM/CK" Then
            httt = "TM, CK"
        ElseIf hinhthuctt = "Công nợ" Then
            httt = "CTCN"
        End If
        Dim Amount As Double
        Dim xml As String
        Dim bayGio As Date = Date.Now
        ' The key joins year, month, day, hour, minute and second without zero padding, so a time
        ' of 9:07:08 contributes 978 rather than 090708. KindOfService carries the month number of
        ' the invoice date.
        xml = "<Invoices>" & _
                    "<Inv>" & _
                    "<key>" & bayGio.Year & bayGio.Month & bayGio.Day & bayGio.Hour & bayGio.Minute & bayGio.Second & _
                    "</key><Invoice>" & _
                    "<CusCode>" & txtMaKH.Text & "</CusCode>" & _
                    "<CusName>" & System.Security.SecurityElement.Escape(txtTenKH.Text) & "</CusName>" & _
                    "<Buyer>" & txtNguoiMua.Text & "</Buyer>" & _
                    "<CusAddress>" & diachi & "</CusAddress>" & _
                    "<CusPhone>" & dienthoai & "</CusPhone>" & _
                    "<CusTaxCode>" & masothue & "</CusTaxCode>" & _
                    "<PaymentMethod>" & httt & "</PaymentMethod>" & _
                    "<KindOfService>" & dNgayHD.DateTime.Month & "</KindOfService>" & _
                    "<CusBankNo>" & stk & "</CusBankNo>" & _
                    "<Products>"
        Dim vc As Integer
        ' vc is recomputed for each row from the same txtVat text. An empty text gives -1, which
        ' is written as VATRate for every product, with a VATAmount of 0 and an Amount equal to
        ' the rounded line total.
        For i As Integer = 0 To GridView2.RowCount - 1
            If txtVat.Text = "" Then
                vc = -1
            Else
                vc = Val(txtVat.Text)
            End If
            If txtVat.Text = "" Then
                Amount = Math.Round(GridView2.GetRowCellValue(i, "Thành tiền"), 0)
            Else
                ' Amount adds the separately rounded line total and line VAT, so a Thành tiền of
                ' 1000 at rate 8 gives 1000 + 80 = 1080. Math.Round rounds midpoints to even by
                ' default, so a VAT of 12.5 becomes 12.
                Amount = Math.Round(GridView2.GetRowCellValue(i, "Thành tiền"), 0) + Math.Round(GridView2.GetRowCellValue(i, "Thành tiền") * (vc / 100), 0)
            End If
            xml = xml & "<Product><ProdName>" & System.Security.SecurityElement.Escape(Convert.ToString(GridView2.GetRowCellValue(i, "Tên mặt hàng"))) & "</ProdName>"
            xml = xml & "<ProdUnit>" & GridView2.GetRowCellValue(i, "ĐVT") & "</ProdUnit>"
            xml = xml & "<ProdQuantity>" & GridView2.GetRowCellValue(i, "SL") & "</ProdQuantity>"
            ' The unit price keeps ts_sole decimal places, while line totals and VAT amounts are
            ' rounded to whole units.
            xml = xml & "<ProdPrice>" & Math.Round(GridView2.GetRowCellValue(i, "Đơn giá"), ts_sole) & "</ProdPrice>"
            xml = xml & "<Amount>" & Amount & "</Amount>"
            xml = xml & "<Total>" & Math.Round(GridView2.GetRowCellValue(i, "Thành tiền"), 0) & "</Total>"
            If txtVat.Text = "" Then
                xml = xml & "<VATRate>" & vc & "</VATRate>"
                xml = xml & "<VATAmount>0</VATAmount>"
            Else
                xml = xml & "<VATRate>" & vc & "</VATRate>"
                xml = xml & "<VATAmount>" & Math.Round(GridView2.GetRowCellValue(i, "Thành tiền") * (vc / 100), 0) & "</VATAmount>"
            End If
            xml = xml & "</Product>"

        Next
        Dim tttientext As String
        ' tttientext holds the rounded grand total as text and feeds only the amount-in-words
        ' conversion. The Amount element below uses txtTongTien.EditValue as it stands.
        tttientext = Math.Round(txtTongTien.EditValue, 0)
        Dim trvat As Integer
        Dim GrossValue5, GrossValue8, GrossValue10 As Double
        Dim VatAmount5, VatAmount8, VatAmount10 As Double
        ' Gross and VAT figures come from the summary of column index 5 and go only into the
        ' bucket matching the rate. The text is compared with the numbers 5, 8 and 10, and a
        ' non-empty rate outside these leaves trvat and every bucket at 0. For example, a summary
        ' of 2000000 at rate 10 gives GrossValue10 2000000 and VatAmount10 200000.
        If txtVat.Text = "" Then
            trvat = -1
            GrossValue5 = 0
            GrossValue8 = 0
            GrossValue10 = 0
            VatAmount5 = 0
            VatAmount8 = 0
            VatAmount10 = 0
        ElseIf txtVat.Text = 5 Then
            trvat = 5
            GrossValue5 = Math.Round(Me.GridView2.Columns.Item(5).SummaryItem.SummaryValue, 0)
            GrossValue8 = 0
            GrossValue10 = 0
            VatAmount5 = Math.Round(Me.GridView2.Columns.Item(5).SummaryItem.SummaryValue * (trvat / 100), 0)
            VatAmount8 = 0
            VatAmount10 = 0
        ElseIf txtVat.Text = 8 Then
            trvat = 8
            GrossValue5 = 0
            GrossValue8 = Math.Round(Me.GridView2.Columns.Item(5).SummaryItem.SummaryValue, 0)
            GrossValue10 = 0
            VatAmount5 = 0
            VatAmount8 = Math.Round(Me.GridView2.Columns.Item(5).SummaryItem.SummaryValue * (trvat / 100), 0)
            VatAmount10 = 0
        ElseIf txtVat.Text = 10 Then
            trvat = 10
            GrossValue5 = 0
            GrossValue8 = 0
            GrossValue10 = Math.Round(Me.GridView2.Columns.Item(5).SummaryItem.SummaryValue, 0)
            VatAmount5 = 0
            VatAmount8 = 0
            VatAmount10 = Math.Round(Me.GridView2.Columns.Item(5).SummaryItem.SummaryValue * (trvat / 100), 0)
        End If
        xml = xml & "</Products>"
        ' The invoice-level VATAmount and Amount come from txtTienVat and txtTongTien, not from
        ' the per-row figures built above. ArisingDate uses the date editor's display text, and
        ' PaymentStatus is fixed at 1.
        xml = xml & "<Total>" & Math.Round(Me.GridView2.Columns.Item(5).SummaryItem.SummaryValue, 0) & "</Total>" & _
                        "<VATRate>" & trvat & "</VATRate>" & _
                        "<VATAmount>" & txtTienVat.EditValue & "</VATAmount>" & _
                        "<Amount>" & txtTongTien.EditValue & "</Amount>" & _
                        "<AmountInWords>" & DoiDonVi.TienBangChu(tttientext) & "</AmountInWords>" & _
                        "<GrossValue0/><GrossValue5>" & GrossValue5 & "</GrossValue5>" & _
                        "<GrossValue8>" & GrossValue8 & "</GrossValue8>" & _
                        "<GrossValue10>" & GrossValue10 & "</GrossValue10><VatAmount0 /><VatAmount5>" & VatAmount5 & "</VatAmount5>" & _
                        "<VatAmount8>" & VatAmount8 & "</VatAmount8>" & _
                        "<VatAmount10>" & VatAmount10 & "</VatAmount10><ArisingDate>" & dNgayHD.Text & "</ArisingDate>" & _
                        "<PaymentStatus>1</PaymentStatus>" & _
                    "</Invoice>" & _
                "</Inv>" & _
            "</Invoices>"
        ' ts_matkhauhd and ts_matkhauph pass through db.Decrypt before the call, and the string
        ' returned by PublishInvWithToken goes back to the caller unchanged.
        Return VNPTEInvoiceSignToken.PublishInvWithToken(ts_taikhoanhd, db.Decrypt(ts_matkhauhd), xml, ts_taikhoanph, db.Decrypt(ts_matkhauph), ts_chukyso, ts_mauhd, ts_khhd, _
                                                                        ts_servicepublish)

    End Function
End Class
