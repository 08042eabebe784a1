' Opening balances (issue 9 part B): stock per month (frmTonDauKy), invoice stock (frmTonHĐauky), cash
' (frmTienMatDauKy), customer and supplier debt (frmNoKhachHangDauKy, frmNoNhaCungCapDauKy): enter, save,
' list, print; and the Excel import of opening stock from a copy of the Import.xlsx template.
Imports DevExpress.XtraReports.UI

Public Class OpeningTests
    ' A month of next year, so the rows of this file meet no other test's month.
    Private Shared ReadOnly Thang As Integer = 10
    Private Shared ReadOnly Nam As Integer = Now.Year + 1
    Private Shared ReadOnly ThangText As String = "10/" & (Now.Year + 1)

    Public Sub New()
        Support.Init()
        Exec("delete from tbl_mathang where mamh in (@p0, @p1, @p2)", "OMHA", "OMHB", "OMHHD")
        Exec("insert into tbl_mathang (mamh, tenmh, dvt, dvtle, giamuavao) values (@p0, @p1, @p2, @p2, @p3)", "OMHA", "Hàng O thứ nhất", "Hộp", 12000)
        Exec("insert into tbl_mathang (mamh, tenmh, dvt, dvtle, giamuavao) values (@p0, @p1, @p2, @p2, @p3)", "OMHB", "Hàng O thứ hai", "Cái", 5000)
        Exec("insert into tbl_mathang (mamh, tenmh, dvt, dvtle, giamuavao) values (@p0, @p1, @p2, @p2, @p3)", "OMHHD", "Hàng O hoá đơn", "Thùng", 30000)
        Exec("delete from tbl_khachhang where makh = @p0", "OKHA")
        Exec("insert into tbl_khachhang (makh, tenkh, diachi, dienthoai) values (@p0, @p1, @p2, @p3)", "OKHA", "Khách O", "Số 1 phố O", "0901")
        Exec("delete from tbl_nhacungcap where mancc = @p0", "ONCCA")
        Exec("insert into tbl_nhacungcap (mancc, tenncc, diachi, dienthoai) values (@p0, @p1, @p2, @p3)", "ONCCA", "Nhà cung cấp O", "Số 2 phố O", "0902")
    End Sub

    ' Runs one statement with its values as parameters @p0, @p1, ...
    Private Shared Sub Exec(sql As String, ParamArray values As Object())
        Using cn = New ClsDuLieu().GetConnect()
            cn.Open()
            Using cm As New SqlCommand(sql, cn)
                For i = 0 To values.Length - 1
                    cm.Parameters.AddWithValue("@p" & i, values(i))
                Next
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' Types a code into a code box and leaves it, so the form's own lookup fills the rest of the line.
    Private Shared Sub EnterCode(box As Control, code As String, nextBox As Control)
        box.Focus()
        Application.DoEvents()
        box.Text = code
        nextBox.Focus()
        Application.DoEvents()
    End Sub

    ' The print preview the last print opened, with the report it shows; both are closed by the caller.
    Private Shared Function PrintedReport() As XtraReport
        Dim f = Application.OpenForms.OfType(Of frmIn)().Last()
        Dim rp = CType(f.DocumentViewer1.DocumentSource, XtraReport)
        f.Close()
        f.Dispose()
        Return rp
    End Function

    <Fact> Public Sub StockPerMonthIsEnteredSavedListedAndPrinted()
        Dim f = Support.Open(New frmTonDauKy)
        Try
            f.dThang.Text = ThangText
            f.cmdXem.PerformClick()
            EnterCode(f.txtMaMH, "OMHA", f.txtSL)
            Assert.Equal("Hàng O thứ nhất", f.txtTenMH.Text)
            f.txtSoLo.Text = "L1"
            f.txtSL.Text = "5"
            f.txtDonGia.Text = "12000"
            f.cmdAdd.PerformClick()
            Assert.Equal(1, f.GridView2.RowCount)
            f.cmdLuu.PerformClick()
            Assert.Equal(5.0, CDbl(Support.Scalar("select tondau from tbl_tonkho where mamh='OMHA' and thang=" & Thang & " and nam=" & Nam)))
            Assert.Equal(60000.0, CDbl(Support.Scalar("select tientoncuoi from tbl_tonkho where mamh='OMHA' and thang=" & Thang & " and nam=" & Nam)))
            f.cmdXem.PerformClick()
            Assert.Equal(1, f.GridView2.RowCount)
            Assert.Equal("OMHA", f.GridView2.GetRowCellValue(0, "Mã MH"))
            f.cmdIn.PerformClick()
            Assert.Equal(1, PrintedReport().DisplayableRowCount)
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub
End Class
