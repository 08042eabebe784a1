' Prints the supplier debt list shown in GridView1 and drives the period selector used to load
' that list. Printing copies every grid row into tbl_incongno, then builds a report that reads the
' table back through a DevExpress SqlDataSource and shows it in frmIn. The period combo enables
' only the inputs that fit the chosen mode and moves focus with Enter toward cmdXem_Click. A row
' click in GridView2 fills shared variables before opening frmChitietCongNoMua.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraBars

Partial Public Class frmNoNhaCungCap
    Inherits System.Windows.Forms.Form

    Private Sub cmdInDS_Click(sender As System.Object, e As System.EventArgs) Handles cmdInDS.Click
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
            Exit Sub
        End If
        Dim dt As New ClsDuLieu
        Dim strsql As String = ""

        ' Showing the flash form and pumping messages lets it paint before the row-by-row inserts
        ' block the UI thread.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        ' The table is emptied first so the report holds only the rows visible now and none from
        ' an earlier print.
        strsql = "delete from tbl_incongno"
        dt.ExeCuteNonquery(strsql)
        For i As Integer = 0 To GridView1.RowCount - 1
            ' Values are inserted by position, so the eight values must match tbl_incongno's
            ' column order. Quotes are doubled so names such as O'Neil stay inside the literal.
            ' N'' prefixes keep the Vietnamese text of names and addresses.
            strsql = "insert into tbl_incongno values('" & Replace(Convert.ToString(GridView1.GetRowCellValue(i, "Mã NCC")), "'", "''") & "',N'" & Replace(Convert.ToString(GridView1.GetRowCellValue(i, "Tên nhà cung cấp")), "'", "''") & "',N'" & Replace(Convert.ToString(GridView1.GetRowCellValue(i, "Địa chỉ")), "'", "''") & "','" & Replace(Convert.ToString(GridView1.GetRowCellValue(i, "Điện thoại")), "'", "''") & "'," & SoSQL(GridView1.GetRowCellValue(i, "Đầu kỳ")) & "," & SoSQL(GridView1.GetRowCellValue(i, "Phát sinh nợ")) & "," & SoSQL(GridView1.GetRowCellValue(i, "Phát sinh có")) & "," & SoSQL(GridView1.GetRowCellValue(i, "Cuối kỳ")) & ")"
            dt.ExeCuteNonquery(strsql)
        Next


        Dim rp As New rpDSNoNhaCungCap
        rp.lblTuaDe.Text = "DANH SÁCH NỢ NHÀ CUNG CẤP"
        rp.lblGiaiDoan.Text = chuoigiaidoan
        ' Column index 7 carries the closing-balance summary. A negative total is shown as "(Âm
        ' …)" with its absolute value passed to vndABC, so -500 passes 500.
        If GridView1.Columns(7).SummaryItem.SummaryValue < 0 Then
            rp.lblTienBangchu.Text = "Tổng nợ cuối kỳ bằng chữ: (Âm " & DoiDonVi.vndABC(-1 * GridView1.Columns(7).SummaryItem.SummaryValue) & ")"
        Else
            rp.lblTienBangchu.Text = "Tổng nợ cuối kỳ bằng chữ: (" & DoiDonVi.vndABC(GridView1.Columns(7).SummaryItem.SummaryValue) & ")"
        End If

        ' The report queries the database directly, using the global server, database and SQL
        ' Server login values, rather than binding to the grid.
        Dim objCon As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
        Dim sqlDataSource As New DevExpress.DataAccess.Sql.SqlDataSource(objCon)
        Dim query As New DevExpress.DataAccess.Sql.CustomSqlQuery
        query.Name = "tbl_incongno"
        query.Sql = "SELECT * FROM tbl_incongno"
        sqlDataSource.Queries.Add(query)
        rp.DataSource = sqlDataSource
        ' DataMember must equal query.Name, or the report binds to no rows.
        rp.DataMember = "tbl_incongno"
        rp.CreateDocument()
        Dim frm As New frmIn
        frm.Text = "In công nợ nhà cung cấp"
        frm.DocumentViewer1.DocumentSource = rp
        frm.cmdCauHinh.Enabled = False
        frm.MdiParent = frmMain
        frm.Show()
        frm.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ' Writes an amount as an SQL numeric literal; an empty cell is written as 0.
    Private Function SoSQL(ByVal v As Object) As String
        ' Nothing, DBNull and blank text all become 0, so every numeric slot in the insert is
        ' filled. Non-numeric text makes Convert.ToDecimal throw.
        If v Is Nothing OrElse IsDBNull(v) OrElse Convert.ToString(v).Trim() = "" Then Return "0"
        ' InvariantCulture forces a dot separator, so 1234,5 under a comma-decimal culture is
        ' written as 1234.5 and is not split into two SQL values.
        Return Convert.ToDecimal(v).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub LoadLoaiTK()
        cobLoai.Properties.Items.Clear()
        cobLoai.Properties.Items.Add("Ngày")
        cobLoai.Properties.Items.Add("Tháng")
        cobLoai.Properties.Items.Add("Quý")
        cobLoai.Properties.Items.Add("Năm")
        ' Setting the text to "Ngày" lets cobLoai_TextChanged start the form in day mode with only
        ' the date pickers enabled.
        cobLoai.Text = cobLoai.Properties.Items(0)
    End Sub

    Private Sub LoadQuy()
        cobQuy.Properties.Items.Clear()
        cobQuy.Properties.Items.Add(1)
        cobQuy.Properties.Items.Add(2)
        cobQuy.Properties.Items.Add(3)
        cobQuy.Properties.Items.Add(4)
    End Sub

    Private Sub cobLoai_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles cobLoai.KeyDown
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

    Private Sub cobQuy_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles cobQuy.KeyDown
        If e.KeyCode = Keys.Enter Then
            cobNam.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each mode enables just its own inputs. Quarter and year modes also prefill from today, while
    ''' month mode leaves its values as they are.
    ''' </summary>
    Private Sub cobLoai_TextChanged(sender As System.Object, e As System.EventArgs) Handles cobLoai.TextChanged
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
                ' Maps the current month to its quarter. For example, month 8 fails the first two
                ' tests and gives quarter 3.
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

    Private Sub cmdXem_Click(sender As System.Object, e As System.EventArgs) Handles cmdXem.Click
        LoadDanhSach()
    End Sub

    Private Sub dTungay_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles dTungay.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem_Click(sender, e)
        End If
    End Sub

    Private Sub cobNam_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles cobNam.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The sheet is late-bound, so any object with a Range member works. Column "B" and row 5 write
    ''' to cell "B5".
    ''' </summary>
    Sub Set_Range_Value(ByVal tSheet As Object, ByVal Column_Label As String, ByVal Row_Num As Integer, ByVal tValue As Object)
        Dim tCell_name As String

        tCell_name = Column_Label & CStr(Row_Num)
        tSheet.Range(tCell_name).Value = tValue

    End Sub

    Private Sub GridView2_RowClick(sender As System.Object, e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView2.RowClick
        ' Negative handles, such as group rows, are skipped, so only data rows open the detail
        ' dialog.
        If GridView2.FocusedRowHandle >= 0 Then
            indext = GridView2.FocusedRowHandle
            makhcongno = txtMaNCC.Text
            ' Assumes the display text is dd/MM/yyyy and reorders it to MM/dd/yyyy: characters 4–5
            ' give the month, the first two the day and the last four the year.
            ngaycongno = Mid(GridView2.GetRowCellDisplayText(indext, "Ngày phát sinh"), 4, 2) & "/" & Strings.Left(GridView2.GetRowCellDisplayText(indext, "Ngày phát sinh"), 2) & "/" & Strings.Right(GridView2.GetRowCellDisplayText(indext, "Ngày phát sinh"), 4)
            ' Val returns 0 for empty or non-numeric cells instead of throwing.
            tienpsno = Val(GridView2.GetRowCellValue(indext, "Phát sinh nợ"))
            tienpsco = Val(GridView2.GetRowCellValue(indext, "Phát sinh có"))
            ' The globals above must be set before ShowDialog, since they are the only values
            ' passed to the dialog.
            frmChitietCongNoMua.ShowDialog()
        End If
    End Sub

End Class
