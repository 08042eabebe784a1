' Handles line editing, VAT recalculation, printing and layout for an outgoing invoice form. A
' grid row click copies that line into the edit boxes and into shared fields (indextct, mamhs,
' sls, idsuact, idchon). cmdUpdate then toggles an edit mode: it sets suact and relabels cmdDelete
' from "Xóa" to "Lưu". Leaving the VAT box rescales unit prices when needed and recomputes VAT and
' total from the column-5 summary. Printing builds an rpHoaDonXuat report over a SQL view,
' filtered to the current invoice ID, and opens it in a child print window.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI
Imports System.Data.SqlClient
Imports DevExpress.DataAccess
Imports DevExpress.DataAccess.Sql
Imports DevExpress.DataAccess.ConnectionParameters

Partial Public Class frmHoaDonXuat
    Inherits System.Windows.Forms.Form

#Region "Khai bao bien dung chung"
#End Region

    Private Sub GridView2_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView2.RowClick
        Dim vat As Double, dongia As Double
        ' The row is loaded only when a real row is focused, saving is enabled and cmdDelete still
        ' reads "Xóa". cmdUpdate_Click changes that caption to "Lưu" in edit mode, so clicking
        ' other rows cannot overwrite the boxes being edited.
        If GridView2.FocusedRowHandle >= 0 And cmdDelete.Text = "Xóa" And cmdLuu.Enabled = True Then
            indextct = GridView2.FocusedRowHandle
            txtMaMH.Text = GridView2.GetRowCellValue(indextct, "Mã MH")
            mamhs = GridView2.GetRowCellValue(indextct, "Mã MH")
            txtTenMH.Text = GridView2.GetRowCellValue(indextct, "Tên mặt hàng")
            txtDVT.Text = GridView2.GetRowCellValue(indextct, "ĐVT")
            txtSL.EditValue = GridView2.GetRowCellValue(indextct, "SL")
            sls = GridView2.GetRowCellValue(indextct, "SL")
            vat = Val(txtVat.EditValue) / 100
            dongia = GridView2.GetRowCellValue(indextct, "Đơn giá")
            ' When ts_tinhgiaxuat is 1 the box shows the price with VAT included. A stored price
            ' of 100 with txtVat 10 becomes 100 + 100*0.1 = 110, then rounded to ts_sole decimals
            ' with halves away from zero.
            If ts_tinhgiaxuat = 1 Then
                dongia = dongia + (dongia * vat)
            End If
            txtDonGia.EditValue = Math.Round(dongia, ts_sole, MidpointRounding.AwayFromZero)
            ' Commas are replaced because Val only reads a dot as the decimal mark, so "12,5"
            ' would otherwise give 12. For example, SL 3 at 110 gives 330.
            txtTT.Text = txtSL.EditValue * Val(Replace(txtDonGia.EditValue, ",", "."))
            txtTT.EditValue = txtSL.EditValue * Val(Replace(txtDonGia.EditValue, ",", "."))
            loaidvsua = GridView2.GetRowCellValue(indextct, "DV")
            chkKM.Checked = GridView2.GetRowCellValue(indextct, "KM")
            idsuact = GridView2.GetRowCellValue(indextct, "ID")
            idchon = GridView2.GetRowCellValue(indextct, "ID")
            ' The edit and delete buttons are enabled only outside edit mode.
            If suact = False Then
                cmdUpdate.Enabled = True
                cmdDelete.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' A "Sửa" caption enters edit mode. Any other caption ("Hủy") cancels it. In edit mode, add is
    ''' disabled and the item code is locked so the line's item cannot change. Cancel clears the
    ''' code and disables both buttons until another row is clicked.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        If txtMaMH.Text = "" Then
            MsgBox("Chưa chọn mặt hàng cần sửa")
            gv1.Select()
            Exit Sub
        End If
        If cmdUpdate.Text = "Sửa" Then
            cmdDelete.Text = "Lưu"
            cmdUpdate.Text = "Hủy"
            cmdAdd.Enabled = False
            txtMaMH.Enabled = False
            txtSL.Focus()
            suact = True
        Else
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
            cmdAdd.Enabled = True
            cmdDelete.Enabled = False
            cmdUpdate.Enabled = False
            txtMaMH.Enabled = True
            suact = False
            txtMaMH.Text = ""
            txtMaMH.Focus()
        End If
    End Sub

    Private Sub cmdDong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDong.Click
        Close()
    End Sub

    Private Sub txtNguoiMua_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNguoiMua.KeyUp
        Dim k As Integer
        ' The caret position is saved and restored because assigning Text moves the caret. Other
        ' keys and any unmatched ts_dinhdangvb value leave the text unchanged.
        k = txtNguoiMua.SelectionStart
        ' And binds tighter than Or, so space and backspace always qualify.
        Select Case ts_dinhdangvb
            Case "Hoa đầu từ"
                If e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.Back Then txtNguoiMua.Text = StrConv(txtNguoiMua.Text, VbStrConv.ProperCase)
            Case "Chữ thường"
                If e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.Back Then txtNguoiMua.Text = StrConv(txtNguoiMua.Text, VbStrConv.Lowercase)
            Case "Chữ hoa"
                If e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.Back Then txtNguoiMua.Text = StrConv(txtNguoiMua.Text, VbStrConv.Uppercase)
        End Select
        txtNguoiMua.SelectionStart = k
    End Sub

    Private Sub dTuthang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dTuthang.KeyDown
        ' Enter moves from the start month to the end month.
        If e.KeyCode = Keys.Enter Then
            dDenthang.Focus()
        End If
    End Sub

    Private Sub dDenthang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dDenthang.KeyDown
        ' Enter in the end month runs the same code as the view button.
        If e.KeyCode = Keys.Enter Then
            cmdXem_Click(sender, e)
        End If
    End Sub

    Private Sub cmdIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIn.Click
        ' The splash is shown and DoEvents lets it paint before the slow report build.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim rpHD As New rpHoaDonXuat
        Dim dulieu As New ClsDuLieu
        ' The day, month and year are cut from dNgayHD.Text by position: the first two characters,
        ' characters 4–5 and the last two characters.
        rpHD.lblNgay.Text = Microsoft.VisualBasic.Left(dNgayHD.Text, 2)
        rpHD.lblThang.Text = Mid(dNgayHD.Text, 4, 2)
        rpHD.lblNam.Text = Microsoft.VisualBasic.Right(dNgayHD.Text, 2)
        rpHD.lblTaikhoanTao.Text = "Tài khoản tạo: " & dulieu.Laytendangnhap(manv)
        ' A zero or non-numeric rate prints "X" and the no-VAT wording instead of amounts.
        If (Val(txtVat.Text)) > 0 Then
            rpHD.lblVat.Text = txtVat.Text
            rpHD.lblTienVat.Text = txtTienVat.Text
        Else
            rpHD.lblVat.Text = "X"
            rpHD.lblTienVat.Text = "Không chịu VAT"
        End If
        ' The unit price format follows ts_sole: with ts_sole 2 the format becomes "{0:n2}". The
        ' "CustomSqlQuery" prefix must match the query name set below.
        rpHD.lbldg.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Đơn giá", "{0:n" & ts_sole & "}")})
        rpHD.lblTongtien.Text = txtTongTien.Text
        ' The view returns all invoices ordered by stt, and this filter keeps only the current
        ' invoice's rows. An empty ID gives 0.
        rpHD.FilterString = "[ID]=" & Val(txtID.Text)
        ' The total is rounded to whole units before DoiDonVi.vndABC turns it into words.
        Dim tt As String = Math.Round(txtTongTien.EditValue, 0)
        rpHD.lblBangChu.Text = DoiDonVi.vndABC(tt)
        If ts_hienstk = 1 Then rpHD.lblSoTKDV.Text = ts_stkdv Else rpHD.lblSoTKDV.Text = ""
        If ts_hientenbanhang = 1 Then rpHD.lblTenBanHang.Text = ts_tenbanhang Else rpHD.lblTenBanHang.Text = ""
        If ts_hiententhutruong = 1 Then rpHD.lblTenThuTruong.Text = ts_tenthutruong Else rpHD.lblTenThuTruong.Text = ""

        ' The connection uses the shared server, database and SQL login. The query name must equal
        ' DataMember and the binding prefix, or no rows bind.
        Dim param As New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
        Dim data As New SqlDataSource(param)
        Dim query As New CustomSqlQuery()
        query.Name = "CustomSqlQuery"
        query.Sql = "SELECT * FROM vHoaDonxuat order by stt"
        data.Queries.Add(query)
        rpHD.DataSource = data
        rpHD.DataMember = "CustomSqlQuery"
        ' The document is generated before the viewer receives it. The splash closes only
        ' afterwards.
        rpHD.CreateDocument()
        Dim frmxem As New frmIn
        frmxem.Text = "In hóa đơn bán hàng"
        frmxem.DocumentViewer1.DocumentSource = rpHD
        frmxem.cmdCauHinh.Enabled = True
        frmxem.MdiParent = frmMain
        frmxem.Show()
        frmxem.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub txtVat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVat.Leave
        Dim dongiaf As Double
        Dim thanhtien As Double
        Dim slf As Integer
        ' vats holds the rate the current amounts were computed with. An unchanged rate keeps the
        ' old results.
        If vats = Val(txtVat.EditValue) Then  'neu vat ko doi thi return voi ket qua cu tinh duoc
            Exit Sub
        End If
        If ts_tinhgiaxuat = 0 Then
            ' With net prices, VAT is the rate's percentage of the column-5 summary, rounded to
            ' whole units. A summary of 1000 at 10 gives 100 VAT and 1100 total.
            txtTienVat.Text = Math.Round(Val(txtVat.EditValue) / 100 * GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            txtTienVat.EditValue = Math.Round(Val(txtVat.EditValue) / 100 * GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            txtTongTien.Text = Val(Replace(txtTienVat.EditValue, ",", ".")) + GridView2.Columns(5).SummaryItem.SummaryValue
            txtTongTien.EditValue = Val(Replace(txtTienVat.EditValue, ",", ".")) + GridView2.Columns(5).SummaryItem.SummaryValue
        Else
            If GridView2.RowCount > 0 Then
                For i As Integer = 0 To GridView2.RowCount - 1
                    slf = GridView2.GetRowCellValue(i, "SL")
                    ' Each price is first grossed up by the old rate vats and then divided by (1 +
                    ' new rate). This keeps the VAT-inclusive price fixed while changing its net
                    ' part. Price 100, old 10, new 5: 110 / 1.05 ≈ 104.76.
                    dongiaf = GridView2.GetRowCellValue(i, "Đơn giá") + (GridView2.GetRowCellValue(i, "Đơn giá") * (vats / 100))
                    ' With ts_tinhsolamtron nonzero the net price is also rounded to ts_sole
                    ' decimals, so line amounts use the rounded price.
                    If ts_tinhsolamtron = 0 Then
                        dongiaf = dongiaf / (1 + (Val(txtVat.EditValue) / 100))
                    Else
                        dongiaf = dongiaf / (1 + (Val(txtVat.EditValue) / 100))
                        dongiaf = Math.Round(dongiaf, ts_sole) '20/04/2013
                    End If

                    thanhtien = slf * dongiaf
                    ' Columns 4 (Đơn giá) and 5 are found by their position in the column collection, so
                    ' reordering that collection changes what is written.
                    GridView2.SetRowCellValue(i, GridView2.Columns(4), dongiaf)
                    GridView2.SetRowCellValue(i, GridView2.Columns(5), thanhtien)
                Next i
            End If
            ' The summary must be refreshed so that SummaryValue reflects the rewritten line
            ' amounts before VAT and total are computed from it.
            GridView2.UpdateCurrentRow()
            GridView2.UpdateSummary()

            txtTienVat.Text = Math.Round(Val(txtVat.EditValue) / 100 * GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            txtTienVat.EditValue = Math.Round(Val(txtVat.EditValue) / 100 * GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            txtTongTien.Text = Val(Replace(txtTienVat.EditValue, ",", ".")) + GridView2.Columns(5).SummaryItem.SummaryValue
            txtTongTien.EditValue = Val(Replace(txtTienVat.EditValue, ",", ".")) + GridView2.Columns(5).SummaryItem.SummaryValue
        End If
    End Sub

    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        ' The promotion box is cleared before the import dialog opens modally.
        chkKM.Checked = False
        frmImportPhieuXuat.ShowDialog()
    End Sub

    Private Sub frmHoaDonXuat_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The splitter sits at 670 unless the width right of cmdUpdate, less a 30 margin, is
        ' smaller. Width 1000, Left 200, button width 80 gives 690, so 670. Width 900 gives 590.
        If Me.Width - cmdUpdate.Left - cmdUpdate.Width - 30 >= 670 Then
            SplitContainerControl1.SplitterPosition = 670
        Else
            SplitContainerControl1.SplitterPosition = Me.Width - cmdUpdate.Left - cmdUpdate.Width - 30
        End If
    End Sub
End Class
