' Approvals: a cash payment's delete request (frmPhieuChi → frmInButBox) approved on frmDuyetPhieuChi and
' then carried out, and the printed approval lists (rpDanhSachPhieuDuyet) of frmDuyetPhieuChi,
' frmDuyetPhieuXuat and frmDuyetPhieuThu, on suppliers and documents with codes starting with V.
Imports System.Reflection

Public Class ApprovalTests
    Implements IDisposable

    Private ReadOnly dangnhap As Integer
    Private ReadOnly duyetphieu As Integer
    Private ReadOnly rangbuot As Integer
    Private ReadOnly pathlogo As String
    Private ReadOnly nvdn As String

    Public Sub New()
        Support.Init()
        dangnhap = ts_dangnhap : duyetphieu = ts_duyetphieu : rangbuot = ts_rangbuottienmat : pathlogo = ts_pathlogo : nvdn = manvdn ' the program's settings as loaded, to be put back after each test
        taikhoan = "admin"
        My.Forms.frmMain.IsMdiContainer = True ' as frmMain does at start-up, after the licence check
        For Each v In Viewers() ' previews other tests left open
            v.Close() : v.Dispose()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Assembly Is GetType(frmPhieuChi).Assembly AndAlso f.GetType().Name <> "frmMain" Then f.Close() : f.Dispose()
        Next
        Application.DoEvents()
        ts_dangnhap = dangnhap : ts_duyetphieu = duyetphieu : ts_rangbuottienmat = rangbuot : ts_pathlogo = pathlogo
        taikhoan = "admin" : manvdn = nvdn
        Support.Answers.Clear()
    End Sub

    ' ---------- small helpers ----------

    Private Shared Function RowOf(v As DevExpress.XtraGrid.Views.Grid.GridView, col As String, value As Object) As Integer
        For i = 0 To v.RowCount - 1
            If CStr(v.GetRowCellValue(i, col)) = CStr(value) Then Return i
        Next
        Return -1
    End Function

    ' Writes the reason into the request box (frmInButBox, shown modally) once it shows, and sends it.
    Private Shared Sub AnswerRequest(reason As String)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim b = Application.OpenForms.OfType(Of frmInButBox)().FirstOrDefault(Function(x) x.Visible)
                               If b Is Nothing Then Return
                               t.Stop() : t.Dispose()
                               b.txtNoiDung.Text = reason
                               b.cmdDongy.PerformClick()
                           End Sub
        t.Start()
    End Sub

    Private Shared Function Viewers() As List(Of frmIn)
        Return Application.OpenForms.OfType(Of frmIn)().Concat(My.Forms.frmMain.MdiChildren.OfType(Of frmIn)()).Distinct().ToList()
    End Function

    ' The title and the texts of the list the last print showed in a viewer (frmIn); the viewers are closed.
    Private Shared Function Printed() As String
        Application.DoEvents()
        Dim v = Viewers().LastOrDefault()
        Assert.NotNull(v)
        Dim rp = CType(v.DocumentViewer1.DocumentSource, rpDanhSachPhieuDuyet)
        Dim text = rp.lblTuaDe1.Text & "|" & ReportText(rp)
        For Each x In Viewers()
            x.Close() : x.Dispose()
        Next
        Return text
    End Function

    ' ---------- cash payment: delete request and its approval ----------

    ' With approval on, a staff user may delete a cash payment only after a request that frmDuyetPhieuChi
    ' approves; the approved list prints; once deleted, the approval can no longer be withdrawn.
    <Fact> Public Sub PaymentDeleteWaitsForAnApprovedRequest()
        ts_rangbuottienmat = 0
        Exec("insert into tbl_nhacungcap(mancc,tenncc) values(N'VNCC1',N'Nhà cung cấp V1')")
        Exec("insert into tbl_nhanvien(manv,hoten,taikhoan) values(N'VNV1',N'Nhân viên V1',N'vuser')")
        Dim chi = "select coalesce(sum(chi),0) from tbl_soquytienmat where tiengui=0 and thang=" & Now.Month & " and nam=" & Now.Year
        Dim chi0 = Num(chi)
        manvdn = "VNV1"
        Dim f = Support.Open(My.Forms.frmPhieuChi)
        f.cmdMoi.PerformClick()
        f.txtSoPhieu.Text = "VPC01"
        f.txtMaNCC.Text = "VNCC1"
        f.chkChiKhac.Checked = True
        f.txtNoiDung.Text = "Chi sửa kho V"
        f.txtSoTien.EditValue = 45000
        f.cmdLuu.PerformClick()
        Assert.Equal(chi0 + 45000, Num(chi))

        ts_dangnhap = 1 : ts_duyetphieu = 1 : taikhoan = "vuser"
        ClickRow(f.GridView1, RowOf(f.GridView1, "Số phiếu", "VPC01"))
        f.cmdXoa.PerformClick()
        Assert.Equal("Phiếu chi chưa gửi yêu cầu xóa", Support.Messages.Last())
        AnswerRequest("Chi trùng V")
        f.cmdGuiXoa.PerformClick()
        Assert.Equal(2.0, Num("select duyetxoa from tbl_phieuchi where sophieu='VPC01'"))
        Assert.Equal(45000.0, Num("select sotien from tbl_duyetphieuchi where sophieu='VPC01' and yeucau=0 and duyet=0"))
        f.cmdXoa.PerformClick()
        Assert.Equal("Phiếu chi đang chờ duyệt xóa", Support.Messages.Last())

        taikhoan = "admin"
        Dim d = Support.Open(My.Forms.frmDuyetPhieuChi)
        Dim r = RowOf(d.GridView1, "Số phiếu", "VPC01")
        Assert.Equal("Chi trùng V", CStr(d.GridView1.GetRowCellValue(r, "Nội dung yêu cầu")))
        d.GridView1.SelectRow(r)
        d.cmdDuyet.PerformClick()
        Assert.Equal(1.0, Num("select duyetxoa from tbl_phieuchi where sophieu='VPC01'"))
        Assert.Equal(-1, RowOf(d.GridView1, "Số phiếu", "VPC01"))
        d.chkDaDuyet.Checked = True
        d.cmdInDS.PerformClick()
        Dim text = Printed()
        Assert.StartsWith("PHIẾU CHI GỬI YÊU CẦU XÓA ĐÃ ĐƯỢC DUYỆT|", text)
        Assert.Contains("|VPC01|", text)
        Assert.Contains("|Chi trùng V|", text)

        taikhoan = "vuser"
        Support.AnswerBoxes(DialogResult.Yes)
        f.cmdXoa.PerformClick()
        Assert.Equal(0.0, Num("select count(*) from tbl_phieuchi where sophieu='VPC01'"))
        Assert.Equal(chi0, Num(chi))
        taikhoan = "admin"
        d.GridView1.SelectRow(RowOf(d.GridView1, "Số phiếu", "VPC01"))
        d.cmdBoDuyet.PerformClick()
        Assert.Equal("Phiếu chi đã xóa sau khi được duyệt, không thể bỏ duyệt phiếu chi này", Support.Messages.Last())
        Assert.Equal(1.0, Num("select duyet from tbl_duyetphieuchi where sophieu='VPC01'"))
    End Sub

    ' ---------- printed approval lists of sales slips and receipts ----------

    ' Both lists print their requests, but only while the logo path names an existing folder.
    <Fact> Public Sub SlipAndReceiptApprovalListsPrintOnlyWithTheLogoFolder()
        Exec("insert into tbl_duyetphieuxuat values(0,N'VPX01',@p0,70000,@p0,N'Khách đổi hàng V',0,0)", Now)
        Exec("insert into tbl_duyetphieuthu values(N'VPT01',@p0,30000,@p0,N'Sai người nộp V',1,0)", Now)
        Dim x = Support.Open(My.Forms.frmDuyetPhieuXuat)
        Dim t = Support.Open(My.Forms.frmDuyetPhieuThu)
        t.rdoYCSua.PerformClick()
        ts_pathlogo = IO.Path.Combine(IO.Path.GetTempPath(), "V-khong-co")
        Support.Messages.Clear()
        x.cmdInDS.PerformClick()
        Assert.Equal("Không tìm thấy đường dẫn logo", Support.Messages.Last())
        Support.Messages.Clear()
        t.cmdInDS.PerformClick()
        Assert.Equal("Không tìm thấy đường dẫn logo", Support.Messages.Last())
        Assert.Empty(Viewers())
        ts_pathlogo = IO.Path.GetTempPath()
        x.cmdInDS.PerformClick()
        Dim text = Printed()
        Assert.Contains("GỬI YÊU CẦU XÓA CHƯA ĐƯỢC DUYỆT|", text)
        Assert.Contains("|VPX01|", text)
        Assert.Contains("|Khách đổi hàng V|", text)
        t.cmdInDS.PerformClick()
        text = Printed()
        Assert.StartsWith("PHIẾU THU GỬI YÊU CẦU SỬA CHƯA ĐƯỢC DUYỆT|", text)
        Assert.Contains("|VPT01|", text)
        Assert.Contains("|Sai người nộp V|", text)
    End Sub
End Class
