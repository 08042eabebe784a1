' Builds and previews a printed voucher report in an A4 or an A5 layout, and sets the form's
' splitter position whenever the window is resized. Each print handler fills the report's header
' labels from the form's fields, a customer lookup, the current user's name and shared unit
' settings. It then binds the report to a new SQL data source over the whole view and narrows the
' rows with a filter on the current record ID. The finished document opens in a new child viewer
' window under the main form, and a splash form stays up while the data loads.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SqlClient
Imports System.Text
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.DataAccess.Sql
Imports DevExpress.DataAccess.ConnectionParameters

Partial Public Class frmPhieuNhapTra
    Inherits System.Windows.Forms.Form

    Private Sub cmdInA4_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdInA4.ItemClick
        ' An empty voucher number means no record is loaded, so the handler stops before it
        ' creates the splash or the report.
        If txtSoPhieu.Text = "" Then
            MsgBox("Vui lòng chọn dữ liệu cần in")
            Exit Sub
        End If
        Dim rpdh As rpPhieuNhapTra
        Dim lcls As ClsDuLieu
        Dim strsql As String
        Dim thanhtien As String
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        ' DoEvents lets the splash form paint before the blocking database work begins.
        Application.DoEvents()
        rpdh = New rpPhieuNhapTra
        lcls = New ClsDuLieu
        ' The date text is cut by position, so it assumes the day is in characters 1–2, the month
        ' in 4–5 and the year in the last four; any other display format gives wrong parts.
        rpdh.lblNgaylap.Text = "Ngày " & Microsoft.VisualBasic.Left(dNgayLap.Text, 2) & " tháng " & Microsoft.VisualBasic.Mid(dNgayLap.Text, 4, 2) & " năm " & Microsoft.VisualBasic.Right(dNgayLap.Text, 4)
        rpdh.lblSoHD.Text = "Số phiếu: " & txtSoPhieu.Text
        rpdh.lblTuaDe.Text = "PHIẾU NHẬP TRẢ"
        ' Single quotes in the customer code are doubled so the SQL literal stays closed. If no
        ' row matches, the Else branch leaves only the label prefixes.
        strsql = "select tenkh, diachi, dienthoai from tbl_khachhang where makh=N'" & Replace(txtMaKH.Text, "'", "''") & "'"
        Dim rd As SqlDataReader = lcls.ExeCuteReader(strsql)
        If rd.Read Then
            rpdh.lblDonViTra.Text = "Đơn vị trả: " & rd.GetString(0)
            rpdh.lblDiaChiTra.Text = "Địa chỉ: " & If(rd.IsDBNull(1), "", rd.GetString(1))
            rpdh.lblDienThoaiTra.Text = "Điện thoại: " & If(rd.IsDBNull(2), "", rd.GetString(2))
        Else
            rpdh.lblDonViTra.Text = "Đơn vị trả: "
            rpdh.lblDiaChiTra.Text = "Địa chỉ: "
            rpdh.lblDienThoaiTra.Text = ""
        End If
        rd.Close()
        rpdh.lblTaikhoan.Text = "Người lập: " & lcls.Laytendangnhap(manvdn)
        rpdh.lblDonVi.Text = ts_tendonvi
        rpdh.lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        rpdh.lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        ' The price binding is added at run time so its format uses the configured number of
        ' decimals, for example ts_sole = 2 gives "{0:n2}". Every click builds a new report, so
        ' the binding is never added twice to one report.
        rpdh.txtDongia.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Đơn giá", "{0:n" & ts_sole & "}")})
        ' Val reads the leading number in the text, so an empty or non-numeric ID gives the filter
        ' "[ID]=0".
        rpdh.FilterString = "[ID]=" & Val(txtID.Text)
        ' The summary of the grid column at index 8 is rounded to whole units and stored as text
        ' for the amount-in-words conversion; 1500.6 becomes "1501".
        thanhtien = Math.Round(GridView2.Columns(8).SummaryItem.SummaryValue, 0)
        rpdh.lblBangChu.Text = "Số tiền bằng chữ: " & DoiDonVi.TienBangChu(thanhtien)
        Dim ngayIn As Date = Now
        rpdh.lblNgay.Text = "Ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year
        ' The query returns the whole view, and the FilterString set above limits the printed rows
        ' to this voucher. The query name must match both the DataMember and the "CustomSqlQuery."
        ' prefix in the price binding.
        Dim ms = New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
        Dim ds = New DevExpress.DataAccess.Sql.SqlDataSource(ms)
        Dim query = New DevExpress.DataAccess.Sql.CustomSqlQuery()
        query.Name = "CustomSqlQuery"
        query.Sql = "SELECT * FROM vPhieuNhapTra order by id"
        ds.Queries.Add(query)
        rpdh.DataSource = ds
        rpdh.DataMember = "CustomSqlQuery"

        ' The document is rendered here, before the viewer receives it.
        rpdh.CreateDocument()

        Dim frm As New frmIn
        frm.Text = "In phiếu nhập trả"

        frm.DocumentViewer1.DocumentSource = rpdh

        frm.MdiParent = frmMain
        frm.Show()
        frm.Focus()
        ' The splash closes only after the viewer window is shown.
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' This works like the A4 handler, except the customer lookup skips the phone column and no
    ''' customer phone label is set.
    ''' </summary>
    Private Sub cmdInA5_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdInA5.ItemClick
        If txtSoPhieu.Text = "" Then
            MsgBox("Vui lòng chọn dữ liệu cần in")
            Exit Sub
        End If
        Dim rpdh As rpPhieuNhapTraA5
        Dim lcls As ClsDuLieu
        Dim strsql As String
        Dim thanhtien As String
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        rpdh = New rpPhieuNhapTraA5
        lcls = New ClsDuLieu
        rpdh.lblNgaylap.Text = "Ngày " & Microsoft.VisualBasic.Left(dNgayLap.Text, 2) & " tháng " & Microsoft.VisualBasic.Mid(dNgayLap.Text, 4, 2) & " năm " & Microsoft.VisualBasic.Right(dNgayLap.Text, 4)
        rpdh.lblSoHD.Text = "Số phiếu: " & txtSoPhieu.Text
        rpdh.lblTuaDe.Text = "PHIẾU NHẬP TRẢ"
        strsql = "select tenkh, diachi from tbl_khachhang where makh=N'" & Replace(txtMaKH.Text, "'", "''") & "'"
        Dim rd As SqlDataReader = lcls.ExeCuteReader(strsql)
        If rd.Read Then
            rpdh.lblDonViTra.Text = "Đơn vị trả: " & rd.GetString(0)
            rpdh.lblDiaChiTra.Text = "Địa chỉ: " & If(rd.IsDBNull(1), "", rd.GetString(1))
        Else
            rpdh.lblDonViTra.Text = "Đơn vị trả: "
            rpdh.lblDiaChiTra.Text = "Địa chỉ: "
        End If
        rd.Close()
        rpdh.lblTaikhoan.Text = "Người lập: " & lcls.Laytendangnhap(manvdn)
        rpdh.lblDonVi.Text = ts_tendonvi
        rpdh.lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        rpdh.lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
        rpdh.txtDongia.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Đơn giá", "{0:n" & ts_sole & "}")})
        rpdh.FilterString = "[ID]=" & Val(txtID.Text)
        thanhtien = Math.Round(GridView2.Columns(8).SummaryItem.SummaryValue, 0)
        rpdh.lblBangChu.Text = "Số tiền bằng chữ: " & DoiDonVi.TienBangChu(thanhtien)
        Dim ngayIn As Date = Now
        rpdh.lblNgay.Text = "Ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year
        Dim ms = New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
        Dim ds = New DevExpress.DataAccess.Sql.SqlDataSource(ms)
        Dim query = New DevExpress.DataAccess.Sql.CustomSqlQuery()
        query.Name = "CustomSqlQuery"
        query.Sql = "SELECT * FROM vPhieuNhapTra order by id"
        ds.Queries.Add(query)
        rpdh.DataSource = ds
        rpdh.DataMember = "CustomSqlQuery"

        rpdh.CreateDocument()

        Dim frm As New frmIn
        frm.Text = "In phiếu nhập trả"

        frm.DocumentViewer1.DocumentSource = rpdh

        frm.MdiParent = frmMain
        frm.Show()
        frm.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub frmPhieuNhapTra_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The splitter stays at 670 px when there is room; otherwise it shrinks to the width right
        ' of cmdUpdate, less a 30 px margin. With a width of 1000, Left 200 and Width 80, the
        ' result is 690, so it is capped at 670; with a width of 800, the splitter gets 490.
        If Me.Width - cmdUpdate.Left - cmdUpdate.Width - 30 >= 670 Then
            SplitContainerControl1.SplitterPosition = 670
        Else
            SplitContainerControl1.SplitterPosition = Me.Width - cmdUpdate.Left - cmdUpdate.Width - 30
        End If
    End Sub
End Class
