' Prints the customer-debt list shown in GridView1 and manages the form's period-selection
' controls. The print routine first checks the chosen period. It then empties tbl_incongno, copies
' every grid row into it, and binds a report to a SqlDataSource that reads the table back for a
' viewer form. The text of cobLoai decides which period controls are enabled and where Enter moves
' focus, and Enter in dTungay or cobNam reloads the list through cmdXem_Click. Clicking a
' GridView2 row fills indext, makhcongno, ngaycongno, tienpsno and tienpsco before opening
' frmChitietCongNoBan as a dialog.
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraEditors
Imports DevExpress.DataAccess.Sql
Imports DevExpress.DataAccess.ConnectionParameters

Partial Public Class frmNoKhachHang
    Inherits System.Windows.Forms.Form

    Private Sub cmdInDS_Click(sender As Object, e As EventArgs) Handles cmdInDS.Click
        ' Stops before tbl_incongno is touched, so an empty grid leaves the last printed data in
        ' place.
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
            Exit Sub
        End If
        Dim mdlDuLieu As New ClsDuLieu
        Dim sql As String
        Dim i As Integer
        Dim giaidoan As String = ""
        ' Each mode checks its inputs and builds the period label shown on the report.
        Select Case cobLoai.Text
            Case "Ngày"
                If dTungay.Text = "" Then
                    MsgBox("Chưa chọn ngày bắt đầu")
                    dTungay.Focus()
                    Exit Sub
                End If
                If dDenngay.Text = "" Then
                    MsgBox("Chưa chọn ngày kết thúc")
                    dDenngay.Focus()
                    Exit Sub
                End If
                giaidoan = "Từ ngày " & dTungay.Text & " đến ngày " & dDenngay.Text
            Case "Tháng"
                If cobThang.Text = "" Then
                    MsgBox("Chưa chọn tháng thống kê")
                    cobThang.Focus()
                    Exit Sub
                End If
                ' Only cobThang is checked in this mode. Val turns its first two characters, such
                ' as "03", into 3, and the year is the last four characters of cobNam, so an empty
                ' cobNam gives "năm 0".
                giaidoan = "Tháng " & Val(Strings.Left(cobThang.Text, 2)) & " năm " & Val(Strings.Right(cobNam.Text, 4))
            Case "Quý"
                If Trim(cobQuy.Text) = "" Then
                    MsgBox("Chưa chọn quý thống kê")
                    cobQuy.Focus()
                    Exit Sub
                End If
                If cobNam.Text = "" Then
                    MsgBox("Chưa chọn năm thống kê")
                    cobNam.Focus()
                    Exit Sub
                End If
                ' Val reads the leading digits of the quarter box, so "2" gives "Quý 2".
                giaidoan = "Quý " & Val(cobQuy.Text) & " năm " & cobNam.Text
            Case "Năm"
                If cobNam.Text = "" Then
                    MsgBox("Chưa chọn năm thống kê")
                    cobNam.Focus()
                    Exit Sub
                End If
                giaidoan = "Năm " & cobNam.Text
        End Select
        'Tạo bảng gồm những chứng từ rút gọn để in
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        ' The table is refilled from scratch on every print, so the report holds only the rows
        ' currently in GridView1.
        sql = "delete from tbl_incongno"
        mdlDuLieu.ExeCuteNonquery(sql)
        For i = 0 To GridView1.RowCount - 1
            ' The INSERT has no column list, so the values must follow the table's column order.
            ' Single quotes in text are doubled, the name and address use N'' literals to keep
            ' Vietnamese characters, and the four amounts are formatted by SoSQL.
            sql = "insert into tbl_incongno values('" & Replace(Convert.ToString(GridView1.GetRowCellValue(i, "Mã KH")), "'", "''") & "',N'" & Replace(Convert.ToString(GridView1.GetRowCellValue(i, "Tên khách hàng")), "'", "''") & "',N'" & Replace(Convert.ToString(GridView1.GetRowCellValue(i, "Địa chỉ")), "'", "''") & "','" & Replace(Convert.ToString(GridView1.GetRowCellValue(i, "Điện thoại")), "'", "''") & "'," & SoSQL(GridView1.GetRowCellValue(i, "Đầu kỳ")) & "," & SoSQL(GridView1.GetRowCellValue(i, "Phát sinh nợ")) & "," & SoSQL(GridView1.GetRowCellValue(i, "Phát sinh có")) & "," & SoSQL(GridView1.GetRowCellValue(i, "Cuối kỳ")) & ")"
            mdlDuLieu.ExeCuteNonquery(sql)
        Next
        Dim rpt As New rpDSNoKhachHang
        rpt.lblTuaDe.Text = "DANH SÁCH NỢ KHÁCH HÀNG"
        rpt.lblGiaiDoan.Text = giaidoan
        ' The sign of column 7's summary picks the wording. A total of -1500000 passes 1500000 to
        ' vndABC and gets the "Âm" prefix, so vndABC only ever receives a non-negative amount.
        If GridView1.Columns(7).SummaryItem.SummaryValue < 0 Then
            rpt.lblTienBangchu.Text = "Tổng nợ cuối kỳ bằng chữ: (Âm " & DoiDonVi.vndABC(-1 * GridView1.Columns(7).SummaryItem.SummaryValue) & ")"
        Else
            rpt.lblTienBangchu.Text = "Tổng nợ cuối kỳ bằng chữ: (" & DoiDonVi.vndABC(GridView1.Columns(7).SummaryItem.SummaryValue) & ")"
        End If
        ' The report opens its own connection from the ModuleBien settings with SQL Server
        ' authentication, separate from ClsDuLieu.
        Dim cnParams = New MsSqlConnectionParameters(ModuleBien.servername, ModuleBien.databasename, ModuleBien.taikhoankn, ModuleBien.matkhaukn, MsSqlAuthorizationType.SqlServer)
        Dim sqlDataSource = New SqlDataSource(cnParams)
        Dim custSelect As New CustomSqlQuery
        ' This query name must match the DataMember set below, or the report finds no rows.
        custSelect.Name = "tbl_incongno"
        custSelect.Sql = "SELECT * FROM tbl_incongno"
        sqlDataSource.Queries.Add(custSelect)
        rpt.DataSource = sqlDataSource
        rpt.DataMember = "tbl_incongno"
        ' The pages are built here, before the viewer receives the report.
        rpt.CreateDocument()
        Dim frm As New frmIn
        frm.Text = "In công nợ khách hàng"
        frm.DocumentViewer1.DocumentSource = rpt
        ' The configuration button of the viewer is turned off for this report.
        frm.cmdCauHinh.Enabled = False
        frm.MdiParent = frmMain
        frm.Show()
        frm.Focus()
        ' The loading splash stays up until the viewer form has been shown.
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub LoadLoaiTK()
        cobLoai.Properties.Items.Clear()
        cobLoai.Properties.Items.Add("Ngày")
        cobLoai.Properties.Items.Add("Tháng")
        cobLoai.Properties.Items.Add("Quý")
        cobLoai.Properties.Items.Add("Năm")
        ' Setting Text to "Ngày" raises cobLoai_TextChanged, which enables the date pickers and
        ' disables the other period controls.
        cobLoai.Text = cobLoai.Properties.Items(0)
    End Sub

    Private Sub LoadQuy()
        cobQuy.Properties.Items.Clear()
        ' Quarters are added as integers 1 to 4, which Val later reads back from the text.
        cobQuy.Properties.Items.Add(1)
        cobQuy.Properties.Items.Add(2)
        cobQuy.Properties.Items.Add(3)
        cobQuy.Properties.Items.Add(4)
    End Sub

    Private Sub cobLoai_KeyDown(sender As Object, e As KeyEventArgs) Handles cobLoai.KeyDown
        ' Enter jumps to the first input of the selected mode; any other text in cobLoai leaves
        ' focus where it is.
        If e.KeyCode = Keys.Enter Then
            Select Case cobLoai.Text
                Case "Ngày"
                    dTungay.Focus()
                Case "Tháng"
                    cobThang.Focus()
                Case "Quý"
                    cobQuy.Focus()
                Case "Năm"
                    cobNam.Focus()
            End Select
        End If
    End Sub

    Private Sub cobQuy_KeyDown(sender As Object, e As KeyEventArgs) Handles cobQuy.KeyDown
        If e.KeyCode = Keys.Enter Then
            cobNam.Focus()
        End If
    End Sub

    Private Sub cobLoai_TextChanged(sender As Object, e As EventArgs) Handles cobLoai.TextChanged
        ' Only the controls needed by the selected mode are enabled. Quý and Năm also preset the
        ' current period, overwriting whatever the user had typed.
        Select Case cobLoai.Text
            Case "Ngày"
                dTungay.Enabled = True
                dDenngay.Enabled = True
                cobThang.Enabled = False
                cobQuy.Enabled = False
                cobNam.Enabled = False
            Case "Tháng"
                dTungay.Enabled = False
                dDenngay.Enabled = False
                cobThang.Enabled = True
                cobQuy.Enabled = False
                cobNam.Enabled = True
            Case "Quý"
                dTungay.Enabled = False
                dDenngay.Enabled = False
                cobThang.Enabled = False
                cobQuy.Enabled = True
                cobNam.Enabled = True
                Dim homNay As Date = Now
                ' The current month is mapped to its quarter, so month 5 falls in the 4 to 6 range
                ' and selects quarter 2.
                If homNay.Month >= 1 And homNay.Month <= 3 Then
                    cobQuy.Text = 1
                ElseIf homNay.Month >= 4 And homNay.Month <= 6 Then
                    cobQuy.Text = 2
                ElseIf homNay.Month >= 7 And homNay.Month <= 9 Then
                    cobQuy.Text = 3
                Else
                    cobQuy.Text = 4
                End If
                cobNam.Text = homNay.Year
            Case "Năm"
                dTungay.Enabled = False
                dDenngay.Enabled = False
                cobThang.Enabled = False
                cobQuy.Enabled = False
                cobNam.Enabled = True
                cobNam.Text = Now.Date.Year
        End Select

    End Sub

    Private Sub cmdXem_Click(sender As Object, e As EventArgs) Handles cmdXem.Click
        LoadDanhSach()
    End Sub

    Private Sub dTungay_KeyDown(sender As Object, e As KeyEventArgs) Handles dTungay.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the start date runs the same reload as the Xem button.
            cmdXem_Click(sender, e)
        End If
    End Sub

    Private Sub cobNam_KeyDown(sender As Object, e As KeyEventArgs) Handles cobNam.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem_Click(sender, e)
        End If
    End Sub

    Public Sub Set_Range_Value(tSheet As Object, ByVal Column_Label As String, ByVal Row_Num As Integer, ByVal tValue As Object)
        Dim m_Range As String
        ' Builds an address such as "B" and 5 into "B5". The Range call is late-bound on whatever
        ' sheet object is passed.
        m_Range = Column_Label & CStr(Row_Num)
        tSheet.Range(m_Range).Value = tValue
    End Sub

    Private Sub GridView2_RowClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView2.RowClick
        ' A negative handle means no ordinary data row has focus, so no dialog opens.
        If GridView2.FocusedRowHandle < 0 Then Exit Sub
        indext = GridView2.FocusedRowHandle
        makhcongno = txtMaKH.Text
        ' The displayed date is read as dd/MM/yyyy and rearranged to MM/dd/yyyy by taking
        ' characters 4 to 5, then the first two, then the last four.
        ngaycongno = Mid(GridView2.GetRowCellDisplayText(indext, "Ngày phát sinh"), 4, 2) & "/" & Strings.Left(GridView2.GetRowCellDisplayText(indext, "Ngày phát sinh"), 2) & "/" & Strings.Right(GridView2.GetRowCellDisplayText(indext, "Ngày phát sinh"), 4)
        ' Val gives 0 for an empty cell, so the dialog receives zero rather than an error.
        tienpsno = Val(GridView2.GetRowCellValue(indext, "Phát sinh nợ"))
        tienpsco = Val(GridView2.GetRowCellValue(indext, "Phát sinh có"))
        frmChitietCongNoBan.ShowDialog()
    End Sub


End Class
