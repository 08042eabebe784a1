' Shows a purchase-debt detail form whose grids drive printing through shared form-level
' variables. On load it runs several loaders and picks starting tabs. Clicking a row, or releasing
' a key, in the receipt grid (GridView1) or the invoice grid (GridView3) copies that row's fields
' into variables such as indext, idphieu, sophieu, mancc and manvsell, then loads the row's line
' items. The A4 and A5 print handlers read only those variables, so a row must be selected before
' either print button is used.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraReports.UI
Imports DevExpress.DataAccess
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.DataAccess.Sql
Imports DevExpress.DataAccess.ConnectionParameters
Imports DevExpress.XtraTab.ViewInfo

Partial Public Class frmChitietCongNoMua
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the line items of one invoice by joining tbl_cthdnhap to tbl_mathang, ordered by
    ''' ct.stt, and binds them to gv4. It then sets up GridView4 by column position, so positions
    ''' 0–6 must stay in the same order as the seven SELECT aliases. Adding or reordering a selected
    ''' column shifts every format, width and editor below. It is called from the GridView3 handlers
    ''' with the row's ID.
    ''' </summary>
    Private Sub LoadCTHD(ByVal id As Integer)
        Dim scauhoi As String
        scauhoi = "select mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS [ĐVT], ct.sl AS [SL], ct.dg AS [Đơn giá], ct.tt AS [Thành tiền], km as [KM] FROM dbo.tbl_cthdnhap AS ct INNER JOIN dbo.tbl_mathang AS mh ON " & _
"ct.mamh = mh.mamh WHERE ct.id = " & id & " ORDER BY ct.stt"
        ' dt_adapter, dt_table and dt_view are form-level fields that are replaced on every call.
        ' The grid always shows only the latest invoice's rows.
        dt_adapter = New SqlClient.SqlDataAdapter(scauhoi, connectstring)
        dt_table = New DataTable("tbl_ctpXuat")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)

        gv4.DataSource = dt_view
        Dim i As Integer

        ' The bound 7 fixes the column count. The loop switches each column's auto-filter row from
        ' the default matching to substring matching, so typing "ab" finds "xaby".
        For i = 0 To 6
            GridView4.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains

        Next


        ' SL is shown with group separators and no decimals, for example 1500 as 1,500 in a
        ' culture that uses commas.
        GridView4.Columns(3).DisplayFormat.FormatString = "n0"
        GridView4.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        ' Đơn giá and Thành tiền take their decimal count from ts_sole. If ts_sole is 2, the
        ' format becomes "n2" and 12.5 shows as 12.50.
        GridView4.Columns(4).DisplayFormat.FormatString = "n" & ts_sole
        GridView4.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView4.Columns(5).DisplayFormat.FormatString = "n" & ts_sole
        GridView4.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        ' The footer total of Thành tiền is always formatted with n0, whatever ts_sole is, so line
        ' values 10.25 and 0.5 show a sum of 11.
        GridView4.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView4.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"

        GridView4.Columns(0).Width = 80
        GridView4.Columns(1).Width = 150
        GridView4.Columns(2).Width = 50
        GridView4.Columns(3).Width = 50
        GridView4.Columns(4).Width = 80
        GridView4.Columns(5).Width = 80
        GridView4.Columns(6).Width = 30



        ' Tên mặt hàng is shown through the memo repository item instead of the default text
        ' editor.
        GridView4.Columns(1).ColumnEdit = RepositoryItemMemoEdit3
    End Sub


    Private Sub frmChitietCongNoMua_KeyDown(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' The loaders run before either tab choice, so GridView1.RowCount is read after they have
    ''' bound their data. Moving the tab logic above them would test an empty grid.
    ''' </summary>
    Private Sub frmChitietCongNoMua_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        LoadTTKH()

        LoadPhieu()
        LoadHD()
        LoadPhieuChi()

        ' A tienpsno of zero or below opens page 1 of XtraTabControl2. Only a positive value keeps
        ' page 0.
        If tienpsno > 0 Then
            XtraTabControl2.SelectedTabPageIndex = 0
        Else
            XtraTabControl2.SelectedTabPageIndex = 1
        End If

        If GridView1.RowCount > 0 Then
            XtraTabControl1.SelectedTabPageIndex = 0
        Else
            XtraTabControl1.SelectedTabPageIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Numbers data rows from 1: row handle 0 shows "1" and handle 4 shows "5". Negative handles,
    ''' such as group rows, keep their default indicator. GridView5 shares this handler, and the
    ''' three handlers below repeat the same logic for the other views.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator, GridView5.CustomDrawRowIndicator
        Dim lRow As Integer
        lRow = e.RowHandle
        If lRow >= 0 Then
            lRow = lRow + 1
            e.Info.DisplayText = lRow.ToString
        End If
    End Sub

    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator, GridView6.CustomDrawRowIndicator
        Dim lRow As Integer
        lRow = e.RowHandle
        If lRow >= 0 Then
            lRow = lRow + 1
            e.Info.DisplayText = lRow.ToString
        End If
    End Sub

    Private Sub GridView3_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView3.CustomDrawRowIndicator
        Dim lRow As Integer
        lRow = e.RowHandle
        If lRow >= 0 Then
            lRow = lRow + 1
            e.Info.DisplayText = lRow.ToString
        End If
    End Sub

    Private Sub GridView4_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView4.CustomDrawRowIndicator
        Dim lRow As Integer
        lRow = e.RowHandle
        If lRow >= 0 Then
            lRow = lRow + 1
            e.Info.DisplayText = lRow.ToString
        End If
    End Sub

    ''' <summary>
    ''' Fires on every key release, including arrow keys, so moving focus by keyboard reloads the
    ''' receipt details just as a click does. The cells are read by their query alias names, so
    ''' renaming an alias in the loading query breaks these reads.
    ''' </summary>
    Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        ' A negative focused handle means no data row is focused. In that case every shared
        ' variable keeps its previous value, and so does what the print buttons would use.
        If GridView1.FocusedRowHandle >= 0 Then
            indext = GridView1.FocusedRowHandle
            idphieu = GridView1.GetRowCellValue(indext, "ID")
            sophieu = GridView1.GetRowCellValue(indext, "Số phiếu")
            ngaylap = GridView1.GetRowCellValue(indext, "Ngày lập")
            httt = GridView1.GetRowCellValue(indext, "Hình thức TT")
            nguoiban = GridView1.GetRowCellValue(indext, "Người bán")
            mancc = GridView1.GetRowCellValue(indext, "Mã NCC")
            tennv = GridView1.GetRowCellValue(indext, "Tên nhân viên")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            manvsell = GridView1.GetRowCellValue(indext, "Mã NV Sell")
            LoadCTP(Val(GridView1.GetRowCellValue(indext, "ID")))
        End If
    End Sub

    ''' <summary>
    ''' Repeats the KeyUp assignments exactly. Both handlers must be changed together, or mouse and
    ''' keyboard selection would leave different values for printing.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 Then
            indext = GridView1.FocusedRowHandle
            idphieu = GridView1.GetRowCellValue(indext, "ID")
            sophieu = GridView1.GetRowCellValue(indext, "Số phiếu")
            ngaylap = GridView1.GetRowCellValue(indext, "Ngày lập")
            httt = GridView1.GetRowCellValue(indext, "Hình thức TT")
            nguoiban = GridView1.GetRowCellValue(indext, "Người bán")
            mancc = GridView1.GetRowCellValue(indext, "Mã NCC")
            tennv = GridView1.GetRowCellValue(indext, "Tên nhân viên")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            manvsell = GridView1.GetRowCellValue(indext, "Mã NV Sell")

            LoadCTP(Val(GridView1.GetRowCellValue(indext, "ID")))

        End If
    End Sub

    ''' <summary>
    ''' For invoices, sophieu comes from Số HĐ and ngaylap from Ngày HĐ. The handler also fills
    ''' khhd, ngaynhap, vat, tienvat and tiencov, then loads the line items through LoadCTHD.
    ''' </summary>
    Private Sub GridView3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView3.KeyUp
        If GridView3.FocusedRowHandle >= 0 Then
            indext = GridView3.FocusedRowHandle
            idphieu = GridView3.GetRowCellValue(indext, "ID")
            sophieu = GridView3.GetRowCellValue(indext, "Số HĐ")
            khhd = GridView3.GetRowCellValue(indext, "Ký hiệu")
            ngaylap = GridView3.GetRowCellValue(indext, "Ngày HĐ")
            ngaynhap = GridView3.GetRowCellValue(indext, "Ngày nhập")
            httt = GridView3.GetRowCellValue(indext, "Hình thức TT")
            nguoiban = GridView3.GetRowCellValue(indext, "Người bán")
            mancc = GridView3.GetRowCellValue(indext, "Mã NCC")
            tennv = GridView3.GetRowCellValue(indext, "Tên nhân viên")
            manv = GridView3.GetRowCellValue(indext, "Mã NV")
            vat = GridView3.GetRowCellValue(indext, "VAT")
            tienvat = GridView3.GetRowCellValue(indext, "Tiền VAT")
            tiencov = GridView3.GetRowCellValue(indext, "Tổng tiền")
            LoadCTHD(Val(GridView3.GetRowCellValue(indext, "ID")))
        End If
    End Sub

    ''' <summary>
    ''' Mirror of GridView3_KeyUp for mouse clicks; keep the two assignment lists identical.
    ''' </summary>
    Private Sub GridView3_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView3.RowClick
        If GridView3.FocusedRowHandle >= 0 Then
            indext = GridView3.FocusedRowHandle
            idphieu = GridView3.GetRowCellValue(indext, "ID")
            sophieu = GridView3.GetRowCellValue(indext, "Số HĐ")
            khhd = GridView3.GetRowCellValue(indext, "Ký hiệu")
            ngaylap = GridView3.GetRowCellValue(indext, "Ngày HĐ")
            ngaynhap = GridView3.GetRowCellValue(indext, "Ngày nhập")
            httt = GridView3.GetRowCellValue(indext, "Hình thức TT")
            nguoiban = GridView3.GetRowCellValue(indext, "Người bán")
            mancc = GridView3.GetRowCellValue(indext, "Mã NCC")
            tennv = GridView3.GetRowCellValue(indext, "Tên nhân viên")
            manv = GridView3.GetRowCellValue(indext, "Mã NV")
            vat = GridView3.GetRowCellValue(indext, "VAT")
            tienvat = GridView3.GetRowCellValue(indext, "Tiền VAT")
            tiencov = GridView3.GetRowCellValue(indext, "Tổng tiền")
            LoadCTHD(Val(GridView3.GetRowCellValue(indext, "ID")))
        End If
    End Sub

    Private Sub cmdDong_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click, cmdThoat.Click, cmdDong.Click
        Me.Close()
    End Sub



    ''' <summary>
    ''' Builds the A4 goods-receipt report. It fills header labels from the ts_ settings and the
    ''' selected row, looks up the supplier by mancc, formats the unit price and the amount in
    ''' words, and binds a vPhieuNhap query keyed by idphieu. It then renders the report and shows
    ''' it modally in frmIn.
    ''' </summary>
    Private Sub cmdInA4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdInA4.ItemClick
        If sophieu = "" Then
            MsgBox("Vui lòng chọn dữ liệu cần in")
        Else
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            ' Lets the flash form paint before the synchronous queries and the report rendering
            ' block the UI thread.
            Application.DoEvents()
            Dim Reportpn As New rpPhieuNhap
            Dim clsdulieu As New ClsDuLieu
            Dim scauhoi, strtien As String
            Dim reader As SqlClient.SqlDataReader
            Reportpn.lblDonvi.Text = ts_tendonvi
            Reportpn.lblDiachi.Text = "Địa chỉ: " & ts_diachidonvi
            Reportpn.lblDienthoai.Text = "Điện thoại: " & ts_dienthoaidv
            Reportpn.lblNgaylap.Text = "Ngày lập: " & ngaylap
            Reportpn.lblSoHD.Text = "Số phiếu: " & sophieu
            Reportpn.lblTuade.Text = "PHIẾU NHẬP KHO"
            Reportpn.lblTaikhoanTao.Text = "Nhân viên lập: " & tennv
            ' Doubling apostrophes keeps a code like O'Ha inside the N'...' literal as O''Ha.
            scauhoi = "select tenncc, diachi, dienthoai from tbl_nhacungcap where mancc=N'" & Replace(mancc, "'", "''") & "'"
            reader = clsdulieu.ExeCuteReader(scauhoi)
            ' GetString(0) needs a non-null tenncc, while the address and phone go through
            ' ToString, which turns DBNull into an empty string. With no matching supplier, only
            ' the caption text is printed.
            If reader.Read Then
                Reportpn.lblDonViBan.Text = "Đơn vị bán hàng: " & reader.GetString(0)
                Reportpn.lblDiaChiBan.Text = "Địa chỉ: " & reader(1).ToString()
                Reportpn.lblDT.Text = "Điện thoại: " & reader(2).ToString()
            Else
                Reportpn.lblDonViBan.Text = "Đơn vị bán hàng:"
                Reportpn.lblDiaChiBan.Text = "Địa chỉ:"
                Reportpn.lblDT.Text = "Điện thoại::"
            End If
            reader.Close()
            Reportpn.lblTaikhoan.Text = "Nhân viên sell: " & clsdulieu.Laytendangnhap(manvsell)
            Reportpn.lblHTTT.Text = "Hình thức thanh toán: " & httt
            ' Formats each bound unit price with ts_sole decimals; with ts_sole 3, 1234.5 prints
            ' as 1,234.500. The path prefix must match the query name set below.
            Reportpn.txtDongia.DataBindings.AddRange(New XRBinding() {New XRBinding("Text", Nothing, "CustomSqlQuery.Đơn giá", "{0:n" & ts_sole & "}")})
            ' The amount in words comes from the printed receipt's own Tổng tiền (row indext),
            ' rounded to whole units before conversion (1234567.6 becomes 1234568). Math.Round
            ' defaults to banker's rounding, so an exact .5 goes to the even neighbour (2.5 becomes 2).
            strtien = Math.Round(GridView1.GetRowCellValue(indext, "Tổng tiền"), 0)
            Reportpn.lblBangchu.Text = "Số tiền bằng chữ: " & DoiDonVi.vndABC(strtien)
            Dim ngayIn As Date = Now
            ' Day and month are printed without leading zeros, so the fifth day prints as "ngày
            ' 5".
            Reportpn.lblNgay.Text = ts_diadanh & ", ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year

            ' The report opens its own connection with SQL Server authentication from servername,
            ' databasename and the stored account. It does not use connectstring.
            Dim NASCOcalrorexConnection As New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
            Dim NASCOcalrorexSqlDataSource As New Sql.SqlDataSource(NASCOcalrorexConnection)
            Dim NASCOcalrorexCustomSqlQuery As New Sql.CustomSqlQuery
            ' This name is the key shared by DataMember and the "CustomSqlQuery.Đơn giá" binding
            ' path; renaming it in one place only leaves the report without data.
            NASCOcalrorexCustomSqlQuery.Name = "CustomSqlQuery"
            NASCOcalrorexCustomSqlQuery.Sql = "SELECT * FROM vPhieuNhap where id=" & idphieu & " order by stt"
            NASCOcalrorexSqlDataSource.Queries.Add(NASCOcalrorexCustomSqlQuery)
            Reportpn.DataSource = NASCOcalrorexSqlDataSource
            Reportpn.DataMember = "CustomSqlQuery"
            ' Runs the query and lays out the pages before the viewer opens, so the flash form
            ' stays visible during the slow part. It is closed only afterwards.
            Reportpn.CreateDocument()
            Dim frm As New frmIn
            frm.Text = "In phiếu mua hàng"
            frm.DocumentViewer1.DocumentSource = Reportpn
            frm.cmdCauhinh.Enabled = False
            frmFlash.Close()
            Application.DoEvents()
            frm.ShowDialog()
        End If
    End Sub



    ''' <summary>
    ''' Same flow as the A4 handler but with the A5 layout, whose label names differ in casing. When
    ''' no supplier is found, the phone line is left empty, and the viewer title differs. Logic
    ''' changes made to one handler need to be repeated in the other.
    ''' </summary>
    Private Sub cmdInA5_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdInA5.ItemClick
        If sophieu = "" Then
            MsgBox("Vui lòng chọn dữ liệu cần in")
        Else
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()
            Dim Reportpn As New rpPhieuNhapA5
            Dim clsdulieu As New ClsDuLieu
            Dim scauhoi, strtien As String
            Dim reader As SqlClient.SqlDataReader
            Reportpn.lblDonVi.Text = ts_tendonvi
            Reportpn.lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
            Reportpn.lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
            Reportpn.lblNgaylap.Text = "Ngày lập: " & ngaylap
            Reportpn.lblSoHD.Text = "Số phiếu: " & sophieu
            Reportpn.lblTuaDe.Text = "PHIẾU NHẬP KHO"
            Reportpn.lblTaikhoanTao.Text = "Nhân viên lập: " & tennv
            scauhoi = "select tenncc, diachi, dienthoai from tbl_nhacungcap where mancc=N'" & Replace(mancc, "'", "''") & "'"
            reader = clsdulieu.ExeCuteReader(scauhoi)
            If reader.Read Then
                Reportpn.lblDonViBan.Text = "Đơn vị bán hàng: " & reader.GetString(0)
                Reportpn.lblDiaChiBan.Text = "Địa chỉ: " & reader(1).ToString()
                Reportpn.lblDT.Text = "Điện thoại: " & reader(2).ToString()
            Else
                Reportpn.lblDonViBan.Text = "Đơn vị bán hàng:"
                Reportpn.lblDiaChiBan.Text = "Địa chỉ:"
                Reportpn.lblDT.Text = ""
            End If
            reader.Close()
            Reportpn.lblHTTT.Text = "Hình thức thanh toán: " & httt
            Reportpn.lblTaikhoan.Text = "Nhân viên sell: " & clsdulieu.Laytendangnhap(manvsell)
            Reportpn.txtDongia.DataBindings.AddRange(New XRBinding() {New XRBinding("Text", Nothing, "CustomSqlQuery.Đơn giá", "{0:n" & ts_sole & "}")})
            ' Like the A4 handler, this reads Tổng tiền from GridView1 at indext, whichever grid
            ' last set indext. It rounds to whole units before converting the amount to words.
            strtien = Math.Round(GridView1.GetRowCellValue(indext, "Tổng tiền"), 0)
            Reportpn.lblBangChu.Text = "Số tiền bằng chữ: " & DoiDonVi.vndABC(strtien)
            Dim ngayIn As Date = Now
            Reportpn.lblNgayin.Text = ts_diadanh & ", ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year

            Dim NASCOcalrorexConnection As New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
            Dim NASCOcalrorexSqlDataSource As New Sql.SqlDataSource(NASCOcalrorexConnection)
            Dim NASCOcalrorexCustomSqlQuery As New Sql.CustomSqlQuery
            NASCOcalrorexCustomSqlQuery.Name = "CustomSqlQuery"
            ' idphieu is placed in the query text as it stands, so the report shows the vPhieuNhap
            ' rows of the last selected row, in stt order.
            NASCOcalrorexCustomSqlQuery.Sql = "SELECT * FROM vPhieuNhap where id=" & idphieu & " order by stt"
            NASCOcalrorexSqlDataSource.Queries.Add(NASCOcalrorexCustomSqlQuery)
            Reportpn.DataSource = NASCOcalrorexSqlDataSource
            Reportpn.DataMember = "CustomSqlQuery"
            Reportpn.CreateDocument()
            Dim frm As New frmIn
            frm.Text = "In phiếu nhập kho"
            frm.DocumentViewer1.DocumentSource = Reportpn
            frm.cmdCauhinh.Enabled = False
            frmFlash.Close()
            Application.DoEvents()
            frm.ShowDialog()
        End If
    End Sub

End Class
