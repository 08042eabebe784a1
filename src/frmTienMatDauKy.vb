' Lets the user view, add, change, delete and print the opening balance of a month, stored in
' tbl_soquytienmat as one row per month, year and money type, where tiengui is 1 for deposit money
' and 0 for cash. LoadTonDauKy reads the month picked in dThang, binds the grid, and copies the
' focused row into the edit box, the checkbox and tienguis; row clicks and cancel copy a row the
' same way. cmdThem and cmdSua set the moi and sua flags, and cmdLuu uses them to choose between
' inserting and rewriting. Each save or delete also writes a before and after text to tbl_nhatky,
' built with LayTienMat and ngaythaotac. MoButton switches between browse state and edit state,
' where only save and cancel are on.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI

Public Class frmTienMatDauKy

    ''' <summary>
    ''' Grid data objects; LoadTonDauKy replaces all three with new instances on every load.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlClient.SqlDataAdapter

    ''' <summary>
    ''' moi is True while adding and sua while editing; cmdLuu reads them to decide what to write,
    ''' and both are cleared after a save or by cmdXem.
    ''' </summary>
    Dim moi, sua, moict, suact As Boolean
    ''' <summary>
    ''' indext holds the grid row handle whose values are shown in the edit controls; it starts at 0
    ''' and LoadTonDauKy resets it to 0 when it falls outside the loaded rows.
    ''' </summary>
    Dim indext, idsua, indextct As Integer
    Dim mamhs As String
    Dim sls As Integer
    ''' <summary>
    ''' Money type of the row last copied into the controls (1 deposit, 0 cash); save and delete use
    ''' it to find the row to clear, while the checkbox may already show the new type.
    ''' </summary>
    Dim tienguis As Integer
    Public no As Integer
    Public tienno As Double
    Public t As Integer
    Public n As Integer
    ''' <summary>
    ''' Log texts for tbl_nhatky: the old values and the new values of the latest change.
    ''' </summary>
    Public strcapnhatcu As String
    Public strcapnhatmoi As String
    Private Sub frmTienMatDauKy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Gọi hàm SetFont
        SetFont()
        ' Gán ngày, tháng, năm mặc định
        dThang.EditValue = Now.Date

        Call MoText(False)
        Call LoadTonDauKy(dThang.DateTime.Month, dThang.DateTime.Year)
    End Sub
    ''' <summary>
    ''' Arguments follow the button order add, save, cancel, delete, edit, print; callers pass
    ''' (True,False,False,True,True,True) for browsing a row and (False,True,True,False,False,False)
    ''' while editing.
    ''' </summary>
    Private Sub MoButton(ByVal m As Boolean, ByVal l As Boolean, ByVal bq As Boolean, ByVal x As Boolean, ByVal s As Boolean, ByVal i As Boolean)
        cmdThem.Enabled = m
        cmdLuu.Enabled = l
        cmdBoQua.Enabled = bq
        cmdXoa.Enabled = x
        cmdSua.Enabled = s
        cmdIn.Enabled = i
    End Sub
    ''' <summary>
    ''' Editing is allowed only in add or edit mode; every other path calls this with False.
    ''' </summary>
    Private Sub MoText(ByVal gt As Boolean)
        txtTienMat.Enabled = gt
        chkTienGui.Enabled = gt
    End Sub
    Private Sub XoaText()
        txtTienMat.Text = ""
        chkTienGui.Checked = False
    End Sub
    ''' <summary>
    ''' Val reads only a period as decimal separator, so commas are changed to periods first, and
    ''' the invariant culture keeps a comma out of the SQL literal: "12,5" becomes 12.5 and is
    ''' written as "12.5"; an empty box gives "0".
    ''' </summary>
    Private Function SoTienSql() As String
        Return Val(Replace(txtTienMat.EditValue, ",", ".")).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
    ''' <summary>
    ''' Loads the rows of one month into the grid and restores the selection to indext, or to row 0
    ''' if indext no longer exists; with no rows only the add button stays on.
    ''' </summary>
    Private Sub LoadTonDauKy(ByVal thang As Integer, ByVal nam As Integer)
        Dim sql As String = ""
        Dim i As Integer
        Dim dl As New ClsDuLieu
        ' The grid addresses its columns by index, so the amount must stay first and the type
        ' label second; the label text must also match the "Tiền gửi" checks made throughout this
        ' form.
        sql = "SELECT dauky AS [Tiền đầu kỳ], CASE WHEN tiengui = 1 THEN N'Tiền gửi' ELSE N'Tiền mặt' END AS [Loại tiền] FROM dbo.tbl_soquytienmat WHERE thang = " & thang & " And nam = " & nam
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        ' DoEvents lets the splash form paint before the blocking Fill call.
        Application.DoEvents()

        dt_adapter = New SqlDataAdapter(sql, ModuleBien.connectstring)
        dt_table = New DataTable("tbl_soquy")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        For j As Integer = 0 To 1
            GridView1.Columns.Item(j).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        GridView1.Columns.Item(0).DisplayFormat.FormatString = "n0"
        GridView1.Columns.Item(0).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        ' The footer sums cash and deposit together; cmdIn reads this total for the amount in
        ' words.
        GridView1.Columns(0).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(0).SummaryItem.DisplayFormat = "{0:n0}"
        If GridView1.RowCount > 0 Then
            ' Example: indext 3 with only 2 rows loaded fails the check, so row 0 is focused and
            ' indext becomes 0.
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            txtTienMat.Text = GridView1.GetRowCellValue(indext, "Tiền đầu kỳ")
            If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                tienguis = 1
                chkTienGui.Checked = True
            Else
                tienguis = 0
                chkTienGui.Checked = False
            End If
            Call MoButton(True, False, False, True, True, True)
        Else
            Call MoButton(True, False, False, False, False, False)
        End If
        GridView1.BestFitColumns()
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Ignored unless the add button is enabled, which happens only in browse state, so clicking a
    ''' row while adding or editing does not overwrite typed values.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 And cmdThem.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtTienMat.Text = GridView1.GetRowCellValue(indext, "Tiền đầu kỳ")
            If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                tienguis = 1
                chkTienGui.Checked = True
            Else
                tienguis = 0
                chkTienGui.Checked = False
            End If
            Call MoButton(True, False, False, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Shows 1-based row numbers in the indicator column; negative handles, used for non-data rows,
    ''' keep their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim i As Integer = e.RowHandle
        If i >= 0 Then
            i += 1
            e.Info.DisplayText = i.ToString
        End If
    End Sub
    Private Sub frmTienMatDauKy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    ''' <summary>
    ''' Enter moves from amount to checkbox, then to the save button if it is enabled.
    ''' </summary>
    Private Sub txtTienMat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTienMat.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkTienGui.Focus()
        End If
    End Sub
    Private Sub chkTienGui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkTienGui.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmdLuu.Enabled = True Then cmdLuu.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter reloads the grid for the month now in the picker, the same load cmdXem performs
    ''' without its empty check.
    ''' </summary>
    Private Sub dThang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dThang.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call LoadTonDauKy(dThang.DateTime.Month, dThang.DateTime.Year)
            txtTienMat.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The configured font is applied only when a font name is set, but the focus colour and button
    ''' layout are always applied.
    ''' </summary>
    Private Sub SetFont()
        If Not ts_fontName = "" Then
            ' Thiết lập font cho các Control trên Form.
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont
            Me.Font = ts_myFont
            lblThang.Font = ts_myFont
            lblTienMat.Font = ts_myFont
            txtTienMat.Font = ts_myFont
            chkTienGui.Font = ts_myFont
            cmdXem.Font = ts_myFont
            cmdThem.Font = ts_myFont
            cmdBoQua.Font = ts_myFont
            cmdLuu.Font = ts_myFont
            cmdXoa.Font = ts_myFont
            cmdSua.Font = ts_myFont
            cmdIn.Font = ts_myFont
            cmdDong.Font = ts_myFont
        End If

        dThang.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTienMat.Properties.AppearanceFocused.BackColor = ts_colorText

        'Sắp xếp dãy nút theo font
        cmdLuu.Left = cmdThem.Left + cmdThem.Width
        cmdBoQua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoQua.Left + cmdBoQua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width
        cmdIn.Left = cmdSua.Left + cmdSua.Width
        cmdDong.Left = cmdIn.Left + cmdIn.Width
    End Sub
    ''' <summary>
    ''' Dropping both flags abandons any unsaved add or edit; LoadTonDauKy then resets the buttons
    ''' to browse state.
    ''' </summary>
    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        If dThang.Text = "" Then
            MsgBox("Chưa chọn tháng", MsgBoxStyle.OkOnly)
            dThang.Focus()
            Exit Sub
        End If
        moi = False
        sua = False
        Call MoText(False)
        Call LoadTonDauKy(dThang.DateTime.Month, dThang.DateTime.Year)
    End Sub
    ''' <summary>
    ''' Builds the log text for the row of one month and type, reading only the first row found;
    ''' with no row the result is the "Tháng: m/y [" prefix followed directly by "]".
    ''' </summary>
    Public Function LayTienMat(ByVal thang As Integer, ByVal nam As Integer, ByVal tg As Integer) As String
        Dim KetQuaTraVeCuoi, Sql As String
        Dim Dl As New ClsDuLieu
        Dim Rs As SqlDataReader
        KetQuaTraVeCuoi = "Tháng: " & thang & "/" & nam & " ["
        Sql = "select thang, nam, dauky, tiengui from tbl_soquytienmat where  tiengui=" & tg & " and thang=" & thang & " and nam=" & nam
        Rs = Dl.ExeCuteReader(Sql)
        If Rs.Read Then
            ' Column 3 is tiengui, so the label follows the stored flag rather than the tg
            ' argument, though the WHERE clause makes them equal.
            If Rs.GetValue(3) = 1 Then
                KetQuaTraVeCuoi = KetQuaTraVeCuoi & "Tháng: " & Rs.GetValue(0) & "/" & Rs.GetValue(1) & "; Đầu kỳ: " & Rs.GetValue(2) & "; Loại tiền: tiền gửi"
            Else
                KetQuaTraVeCuoi = KetQuaTraVeCuoi & "Tháng: " & Rs.GetValue(0) & "/" & Rs.GetValue(1) & "; Đầu kỳ: " & Rs.GetValue(2) & "; Loại tiền: tiền mặt"
            End If
        End If
        KetQuaTraVeCuoi = KetQuaTraVeCuoi & "]"
        Rs.Close()
        Return KetQuaTraVeCuoi
    End Function
    ''' <summary>
    ''' Returns the current time as month/day/year hour:minute:second, padding each part below 10
    ''' with a zero, so month 3, day 5 and hour 9 appear as "03/05" and "09"; Hour is 0 to 23.
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim hientai As Date = Now
        Dim nhat, thangtt As String
        If hientai.Day < 10 Then
            nhat = "0" & hientai.Day
        Else
            nhat = hientai.Day
        End If
        If hientai.Month < 10 Then
            thangtt = "0" & hientai.Month
        Else
            thangtt = hientai.Month
        End If
        ngaythaotac = thangtt & "/" & nhat & "/" & hientai.Year
        If hientai.Hour < 10 Then
            ngaythaotac = ngaythaotac & " 0" & hientai.Hour
        Else
            ngaythaotac = ngaythaotac & " " & hientai.Hour
        End If
        If hientai.Minute < 10 Then
            ngaythaotac = ngaythaotac & ":0" & hientai.Minute
        Else
            ngaythaotac = ngaythaotac & ":" & hientai.Minute
        End If
        If hientai.Second < 10 Then
            ngaythaotac = ngaythaotac & ":0" & hientai.Second
        Else
            ngaythaotac = ngaythaotac & ":" & hientai.Second
        End If
    End Function
    ''' <summary>
    ''' Writes the amount for the month in dThang: add mode inserts a new row, edit mode moves the
    ''' opening balance to the checked type; then the grid is reloaded.
    ''' </summary>
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        Dim Dl As New ClsDuLieu
        Dim Rs, Rs1, Rs3 As SqlDataReader
        Dim sql1 As String
        Dim tiengui As Integer
        Dim sttql As Integer
        Dim loaitien As String
        If chkTienGui.Checked = True Then
            tiengui = 1
            loaitien = "Tiền gửi"
        Else
            tiengui = 0
            loaitien = "Tiền mặt"
        End If
        nhanflash = "Đang thực hiện..."
        frmFlash.Show()
        Application.DoEvents()
        ' A type may exist only once per month; on a duplicate the save stops with moi still True,
        ' so the user can change the checkbox and save again.
        If moi = True Then
            sql1 = "SELECT stt, dauky FROM dbo.tbl_soquytienmat WHERE tiengui=" & tiengui & " and thang = " & dThang.DateTime.Month & " And nam = " & dThang.DateTime.Year
            Rs = Dl.ExeCuteReader(sql1)
            If Rs.Read Then
                Rs.Close()
                frmFlash.Close()
                Application.DoEvents()
                MsgBox(loaitien & " đầu kỳ tháng này đã tồn tại")
                chkTienGui.Focus()
                Exit Sub
            End If
            Rs.Close()
            ' The new row gets the key value from MaxStt; it starts with no receipts or payments
            ' and a closing balance equal to the opening amount.
            sttql = Dl.MaxStt("tbl_soquytienmat")
            ' Values are inserted by position without column names, so their order must match the
            ' table's column order.
            sql1 = "insert into tbl_soquytienmat values('" & dThang.DateTime.Month & "','" & dThang.DateTime.Year & "'," & SoTienSql() & ",0,0," & SoTienSql() & "," & tiengui & "," & sttql & ")"
            Dl.ExeCuteNonquery(sql1)
            ' Nhật ký
            strcapnhatmoi = "Tháng: " & dThang.Text & "; Đầu kỳ:" & txtTienMat.EditValue & "; Loại tiền:" & loaitien
            strcapnhatcu = ""
            sql1 = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(ModuleBien.taikhoan, "'", "''") & "',N'Thêm mới tiền đầu kỳ',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            Dl.ExeCuteNonquery(sql1)
            moi = False
        End If
        If sua = True Then
            ' The duplicate check is needed only when the type changes, because the row of the
            ' unchanged type is the one being rewritten.
            If tiengui <> tienguis Then
                sql1 = "SELECT stt, dauky FROM dbo.tbl_soquytienmat WHERE tiengui=" & tiengui & " and thang = " & dThang.DateTime.Month & " And nam = " & dThang.DateTime.Year
                Rs3 = Dl.ExeCuteReader(sql1)
                If Rs3.Read Then
                    Rs3.Close()
                    frmFlash.Close()
                    Application.DoEvents()
                    MsgBox(loaitien & " đầu kỳ tháng này đã tồn tại")
                    chkTienGui.Focus()
                    Exit Sub
                End If
                Rs3.Close()
            End If
            ' The old log text is read before any change, using the type of the selected row.
            strcapnhatcu = LayTienMat(dThang.DateTime.Month, dThang.DateTime.Year, tienguis)
            strcapnhatmoi = "Tháng: " & dThang.Text & "; Đầu kỳ:" & txtTienMat.EditValue & "; Tiền gửi:" & tiengui
            ' Removes the old opening amount from the old row: dauky 100, thu 50, chi 30, cuoiky
            ' 120 becomes dauky 0, cuoiky 20.
            sql1 = "update tbl_soquytienmat set cuoiky=cuoiky-dauky,dauky=0 where tiengui=" & tienguis & " and thang=" & dThang.DateTime.Month & " and nam=" & dThang.DateTime.Year & ""
            Dl.ExeCuteNonquery(sql1)
            ' Deletes every row in the table whose four amounts are all zero, so a row that held
            ' only an opening balance disappears here.
            sql1 = "delete tbl_soquytienmat where dauky=0 and thu=0 and chi=0 and cuoiky=0"
            Dl.ExeCuteNonquery(sql1)
            sql1 = "SELECT stt, dauky FROM dbo.tbl_soquytienmat WHERE tiengui=" & tiengui & " and thang = " & dThang.DateTime.Month & " And nam = " & dThang.DateTime.Year
            Rs1 = Dl.ExeCuteReader(sql1)
            ' If a row of the checked type remains, the new amount is added to its opening and
            ' closing balances: continuing the example with 150 gives dauky 150, cuoiky 170;
            ' otherwise a fresh row is inserted as in add mode.
            If Rs1.Read Then
                ' The statement is built before the reader is closed because it reads stt from the
                ' current record.
                sql1 = "update tbl_soquytienmat set dauky=" & SoTienSql() & ",cuoiky=cuoiky+" & SoTienSql() & " where stt=" & Rs1.GetValue(0)
                Rs1.Close()
                Dl.ExeCuteNonquery(sql1)
            Else
                Rs1.Close()
                sttql = Dl.MaxStt("tbl_soquytienmat")
                sql1 = "insert into tbl_soquytienmat values('" & dThang.DateTime.Month & "','" & dThang.DateTime.Year & "'," & SoTienSql() & ",0,0," & SoTienSql() & "," & tiengui & "," & sttql & ")"
                Dl.ExeCuteNonquery(sql1)
            End If
            sql1 = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(ModuleBien.taikhoan, "'", "''") & "',N'Cập nhật tiền mặt đầu kỳ',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            Dl.ExeCuteNonquery(sql1)
            ' Keeps the new text as the previous state and leaves edit mode.
            strcapnhatcu = strcapnhatmoi
            sua = False
        End If
        frmFlash.Close()
        Application.DoEvents()
        Call MoText(False)
        Call LoadTonDauKy(dThang.DateTime.Month, dThang.DateTime.Year)
        MsgBox("Lưu thành công")
    End Sub
    ''' <summary>
    ''' Deletes the opening balance of the selected row's type for the shown month by zeroing it and
    ''' removing it from the closing balance; a row that still has receipts, payments or a closing
    ''' balance stays with dauky 0.
    ''' </summary>
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        Dim sql As String
        If MsgBoxResult.Yes = MsgBox("Bạn có muốn xóa tiền mặt đầu tháng " & dThang.Text & " không?", MsgBoxStyle.YesNo) Then
            Dim Dl As New ClsDuLieu
            ' The old values are captured before the update so the log records what was removed.
            strcapnhatcu = LayTienMat(dThang.DateTime.Month, dThang.DateTime.Year, tienguis)
            strcapnhatmoi = ""
            sql = "update tbl_soquytienmat set cuoiky=cuoiky-dauky,dauky=0 where tiengui=" & tienguis & " and thang=" & dThang.DateTime.Month & " and nam=" & dThang.DateTime.Year & ""
            Dl.ExeCuteNonquery(sql)
            sql = "delete tbl_soquytienmat where dauky=0 and thu=0 and chi=0 and cuoiky=0"
            Dl.ExeCuteNonquery(sql)
            ' The grid is reloaded before the log insert; the log strings were already built, so
            ' this order does not change their content.
            Call LoadTonDauKy(dThang.DateTime.Month, dThang.DateTime.Year)
            sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(ModuleBien.taikhoan, "'", "''") & "',N'Xoá tiền mặt đầu kỳ',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            Dl.ExeCuteNonquery(sql)
            MsgBox("Xóa thành công")
        End If
    End Sub
    Private Sub cmdDong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDong.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills the report with the cash and deposit opening amounts of the shown month and opens it
    ''' in a modal viewer; the splash form closes after the viewer is closed.
    ''' </summary>
    Public Sub cmdIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIn.Click
        ' Kiểm tra có số liệu để in hay không
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có số liệu để in")
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()

        Application.DoEvents()
        Dim report As New rpTienMatDauKy()
        report.lblTuaDe.Text = "TIỀN MẶT ĐẦU KỲ"
        Dim i As Integer
        ' Each row fills the label for its own type; a type with no row leaves that label as the
        ' report defines it.
        For i = 0 To GridView1.RowCount - 1 Step 1
            If GridView1.GetRowCellValue(i, "Loại tiền") = "Tiền gửi" Then
                report.lblTiengui.Text = "Tiền gửi đầu kỳ: " & GridView1.GetRowCellDisplayText(i, "Tiền đầu kỳ")
            Else
                report.lblTienDauky.Text = "Tiền mặt đầu kỳ: " & GridView1.GetRowCellDisplayText(i, "Tiền đầu kỳ")
            End If
        Next
        Dim sotienbangso As String
        ' The footer total of both types is rounded to whole units and passed as text to the
        ' converter for the amount in words.
        sotienbangso = Math.Round(GridView1.Columns.Item(0).SummaryItem.SummaryValue, 0)
        report.lblTienBangchu.Text = "Số tiền bằng chữ: " & ModuleBien.DoiDonVi.vndABC(sotienbangso)

        ' Set thông số lên báo biểu
        report.lblGiaiDoan.Text = "Tháng " & dThang.Text
        Dim ngayIn As Date = Now
        report.lblNgayin.Text = "Ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year

        report.lblDonVi.Text = ts_tendonvi
        report.lblDiaChi.Text = ts_diachidonvi
        report.lblDienThoai.Text = ts_dienthoaidv
        report.CreateDocument()
        Dim f As New frmIn
        f.Text = "In tiền mặt đầu kỳ"
        f.DocumentViewer1.DocumentSource = report
        f.cmdCauHinh.Enabled = False
        f.ShowDialog()
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Enters add mode with empty inputs; the selected row stays in indext so cancel can restore
    ''' it.
    ''' </summary>
    Private Sub cmdThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThem.Click
        moi = True
        sua = False
        Call MoText(True)
        Call XoaText()
        Call MoButton(False, True, True, False, False, False)
        txtTienMat.Focus()
    End Sub
    ''' <summary>
    ''' Cancel restores the controls from the row in indext and returns to browse state; if adding
    ''' with no rows loaded, only the add button is turned back on.
    ''' </summary>
    Private Sub cmdBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoQua.Click
        If moi = True Then
            moi = False
            If GridView1.RowCount > 0 Then
                ' A negative indext falls back to the first row so the controls always show a real
                ' row.
                If indext >= 0 Then
                    txtTienMat.Text = GridView1.GetRowCellValue(indext, "Tiền đầu kỳ")
                    If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                        tienguis = 1
                        chkTienGui.Checked = True
                    Else
                        tienguis = 0
                        chkTienGui.Checked = False
                    End If
                    Call MoButton(True, False, False, True, True, True)
                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtTienMat.Text = GridView1.GetRowCellValue(indext, "Tiền đầu kỳ")
                    If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                        tienguis = 1
                        chkTienGui.Checked = True
                    Else
                        tienguis = 0
                        chkTienGui.Checked = False
                    End If
                    Call MoButton(True, False, False, True, True, True)
                End If
            Else
                Call MoButton(True, False, False, False, False, False)
            End If
        Else
            ' Edit mode is entered only from browse state with indext set, so the row is restored
            ' without a range check.
            sua = False
            txtTienMat.Text = GridView1.GetRowCellValue(indext, "Tiền đầu kỳ")
            If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                tienguis = 1
                chkTienGui.Checked = True
            Else
                tienguis = 0
                chkTienGui.Checked = False
            End If
            Call MoButton(True, False, False, True, True, True)
        End If
        Call MoText(False)
    End Sub
    ''' <summary>
    ''' Enters edit mode for the row in indext; tienguis still holds that row's type, which cmdLuu
    ''' needs to find the old row even if the checkbox is changed.
    ''' </summary>
    Private Sub cmdSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSua.Click
        ' When no row is selected, the first row is selected instead of entering edit mode, and
        ' the user must press edit again.
        If indext < 0 Then
            MsgBox("Chưa chọn tiền đầu kỳ cần sửa")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtTienMat.Text = GridView1.GetRowCellValue(indext, "Tiền đầu kỳ")
                If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                    tienguis = 1
                    chkTienGui.Checked = True
                Else
                    tienguis = 0
                    chkTienGui.Checked = False
                End If
                Call MoButton(True, False, False, True, True, True)
            End If
        Else
            Call MoText(True)
            Call MoButton(False, True, True, False, False, False)
            moi = False
            sua = True
            txtTienMat.Focus()
        End If
    End Sub

End Class
