' Moves stock issue lines that point at one inventory-balance row onto another balance row of the
' same item and period, then rebalances both rows and writes a log entry. On load the upper grid
' lists the detail lines tied to the source balance id, and the lower grid lists balance rows with
' positive closing stock for the item, month and year. The update button reads the focused row of
' each grid, runs the SQL statements one after another, adds the moved quantity to the amount box
' and reloads both grids. Global settings choose receipts (loaichinham = 1) or invoices, and for
' invoices ts_sdhddt picks which detail table is used. Closing the form after an update refreshes
' frmNhapXuatTon.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Public Class frmChinhAmKho
    ''' <summary>
    ''' Both loaders share these three fields, and each load replaces them. After Load they hold the
    ''' lower grid's data, while each grid keeps its own view through DataSource.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Texts describing the source and target of the last move, built in cmdCapnhat_Click and
    ''' written as the old and new values of the log row.
    ''' </summary>
    Dim strcapnhatcu As String
    Dim strcapnhatmoi As String
    ''' <summary>
    ''' Set True after a successful move so that cmdThoat_Click knows to refresh frmNhapXuatTon.
    ''' Reset to False at the end of Load.
    ''' </summary>
    Dim co_capnhat As Boolean
    '-------------set font chữ---------------------
    Private Sub SetFont()
        ' The custom font is applied only when a font name is configured. The amount box gets a
        ' bold variant of the same family and size.
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            '-------
            gv1.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont

            gv2.Font = ts_myFont
            GridView2.Appearance.Row.Font = ts_myFont
            GridView2.Appearance.FocusedRow.Font = ts_myFont
            GridView2.Appearance.FocusedCell.Font = ts_myFont
            GridView2.Appearance.HeaderPanel.Font = ts_myFont
            GridView2.Appearance.HideSelectionRow.Font = ts_myFont
            GridView2.Appearance.OddRow.Font = ts_myFont
            GridView2.Appearance.SelectedRow.Font = ts_myFont

            lblSLam.Font = ts_myFont
            txtSLam.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)

            cmdCapnhat.Font = ts_myFont
            cmdThoat.Font = ts_myFont
        End If
        ' The focused-row colour and the control positions are set even when no custom font is
        ' configured.
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid
        ' Positions are computed from the current widths, so the exit button sits flush right of
        ' the update button and the amount box sits 10 pixels right of its label.
        cmdThoat.Left = cmdCapnhat.Left + cmdCapnhat.Width
        txtSLam.Left = lblSLam.Left + lblSLam.Width + 10
    End Sub
    '---------------------------------------------------------------------
    Private Sub frmChinhAmKho_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    '---------------------------------------------------------------------
    Private Sub frmChinhAmKho_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The amount box starts from the global negative quantity for the chosen mode.
        ' cmdCapnhat_Click refuses to run once this value reaches zero or above.
        If loaichinham = 1 Then
            txtSLam.Text = slchinham
        Else
            txtSLam.Text = slchinhamhd
        End If
        Call SetFont()
        Call LoadHangDaXuat()
        Call LoadHangChuaXuat()
        ' Reset after both grids are filled, so loading alone never triggers the refresh on exit.
        co_capnhat = False
    End Sub
    '---------------------------------------------------------------------
    Private Sub LoadHangDaXuat()
        nhanflash = "Đang nạp dữ liệu..."
        ' DoEvents lets the splash form paint before the blocking Fill call.
        frmFlash.Show()
        Application.DoEvents()
        Dim strsql As String
        ' Picks the detail source. Mode 1 uses receipt lines keyed by idchinham, and other modes
        ' use electronic or ordinary invoice lines keyed by idchinhamhd. Each query returns nine
        ' columns in the same order, with the id and line number aliased ID and STT, which
        ' cmdCapnhat_Click reads by name.
        If loaichinham = 1 Then
            strsql = "SELECT p.ngaylap AS [Ngày lập], mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS ĐVT, ct.dg AS ĐG, ct.sl AS SL, ct.tt AS [Thành tiền], ct.idtk AS ID, ct.sttid AS STT " & _
                    "FROM dbo.tbl_ctpxuat AS ct INNER JOIN dbo.tbl_phieuxuat AS p ON ct.id = p.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh where ct.idtk=" & idchinham & _
                    " order by p.ngaylap"
        Else
            If ts_sdhddt = 1 Then
                strsql = "SELECT hd.ngayhd AS [Ngày hoá đơn], mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS ĐVT, ct.dg AS ĐG, ct.sl AS SL, ct.tt AS [Thành tiền], ct.idtk AS ID, ct.sttid AS STT " & _
                        "FROM dbo.tbl_cthddientu AS ct INNER JOIN dbo.tbl_hoadondientu AS hd ON ct.id = hd.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh where ct.idtk=" & idchinhamhd & _
                        " order by hd.ngayhd"
            Else
                strsql = "SELECT hd.ngayhd AS [Ngày hoá đơn], mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS ĐVT, ct.dg AS ĐG, ct.sl AS SL, ct.tt AS [Thành tiền], ct.idtk AS ID, ct.sttid AS STT " & _
                        "FROM dbo.tbl_cthdxuat AS ct INNER JOIN dbo.tbl_hoadonxuat AS hd ON ct.id = hd.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh where ct.idtk=" & idchinhamhd & _
                        " order by hd.ngayhd"
            End If
        End If
        dt_adapter = New SqlClient.SqlDataAdapter(strsql, connectstring)
        dt_table = New DataTable("tbl_ctphieu")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        '----------------
        For j As Integer = 0 To 8
            GridView1.Columns(j).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next
        ' Column indexes follow the SELECT order: 0 is the date, 4 the price, 5 the quantity and 6
        ' the amount. Reordering the query columns shifts these formats, and dropping below nine
        ' columns breaks the filter loop.
        GridView1.Columns(0).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(0).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        '--
        GridView1.Columns(4).DisplayFormat.FormatString = "n0"
        GridView1.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(5).DisplayFormat.FormatString = "n0"
        GridView1.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(6).DisplayFormat.FormatString = "n0"
        GridView1.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        '---------------------
        GridView1.Columns(6).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        ' Sums column 6 so the grid can show the total amount of the listed lines.
        GridView1.Columns(6).SummaryItem.DisplayFormat = "{0:n0}"
        '------------------------

        GridView1.Columns(0).Width = 100
        GridView1.Columns(1).Width = 80
        GridView1.Columns(2).Width = 200
        GridView1.Columns(3).Width = 70
        GridView1.Columns(4).Width = 100
        GridView1.Columns(5).Width = 50
        GridView1.Columns(6).Width = 120
        GridView1.Columns(7).Width = 50
        GridView1.Columns(8).Width = 50

        ' The item name column uses a multi-line editor so long names can wrap.
        GridView1.Columns(2).ColumnEdit = RepositoryItemMemoEdit1

        frmFlash.Close()
        Application.DoEvents()
    End Sub
    Private Sub LoadHangChuaXuat()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim strsql As String
        ' Lists only balance rows with toncuoi > 0 for the item and period held in globals. The
        ' month and year are concatenated into the text, while the item code goes through @mamh.
        ' Seven columns come back, with the id aliased ID and the closing stock as Tồn cuối.
        If loaichinham = 1 Then
            strsql = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS ĐVT, tk.dongia AS [Đơn giá], tk.toncuoi AS [Tồn cuối], tk.tientoncuoi AS [Thành tiền], tk.id AS ID " & _
                    "FROM dbo.tbl_tonkho AS tk INNER JOIN dbo.tbl_mathang AS mh ON tk.mamh = mh.mamh where tk.toncuoi>0 and tk.mamh=@mamh" & _
                    " and tk.thang=" & thangchinham & " and tk.nam=" & namchinham
        Else
            strsql = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS ĐVT, tk.dongia AS [Đơn giá], tk.toncuoi AS [Tồn cuối], tk.tientoncuoi AS [Thành tiền], tk.id AS ID " & _
                     "FROM dbo.tbl_tonkhohd AS tk INNER JOIN dbo.tbl_mathang AS mh ON tk.mamh = mh.mamh where tk.toncuoi>0 and tk.mamh=@mamh" & _
                    " and tk.thang=" & thangchinhamhd & " and tk.nam=" & namchinhamhd
        End If
        dt_adapter = New SqlClient.SqlDataAdapter(strsql, connectstring)
        ' If(..., "") turns a Nothing item code into an empty string, so the parameter always
        ' carries a value.
        If loaichinham = 1 Then
            dt_adapter.SelectCommand.Parameters.AddWithValue("@mamh", If(mamhchinham, ""))
        Else
            dt_adapter.SelectCommand.Parameters.AddWithValue("@mamh", If(mamhchinhamhd, ""))
        End If
        dt_table = New DataTable("tbl_tonkho")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view
        '----------------
        For j As Integer = 0 To 6
            GridView2.Columns(j).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next
        ' Indexes 3 to 5 are the price, the closing quantity and the closing amount, and index 5
        ' is also summed. They depend on the SELECT order above.
        GridView2.Columns(3).DisplayFormat.FormatString = "n0"
        GridView2.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(4).DisplayFormat.FormatString = "n0"
        GridView2.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(5).DisplayFormat.FormatString = "n0"
        GridView2.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        '---------------------
        GridView2.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
        '------------------------

        GridView2.Columns(0).Width = 80
        GridView2.Columns(1).Width = 300
        GridView2.Columns(2).Width = 70
        GridView2.Columns(3).Width = 100
        GridView2.Columns(4).Width = 100
        GridView2.Columns(5).Width = 120
        GridView2.Columns(6).Width = 50

        GridView2.Columns(1).ColumnEdit = RepositoryItemMemoEdit2

        frmFlash.Close()
        Application.DoEvents()
    End Sub
    '---------------------------------------------------------------------
    Function ngaythaotac() As String
        ' Builds the current local time as month/day/year hour:minute:second, padding each part
        ' below 10 with a zero. For example, month 3, day 5, 9:07:03 gives "03/05/<year>
        ' 09:07:03". The result is inserted as the first value of the log row.
        Dim strngayhh As String
        Dim strngay, strthang As String
        Dim bayGio As Date = Date.Now
        If bayGio.Day < 10 Then
            strngay = "0" & bayGio.Day
        Else
            strngay = bayGio.Day
        End If
        If bayGio.Month < 10 Then
            strthang = "0" & bayGio.Month
        Else
            strthang = bayGio.Month
        End If
        strngayhh = strthang & "/" & strngay & "/" & bayGio.Year
        If bayGio.Hour < 10 Then
            strngayhh = strngayhh & " 0" & bayGio.Hour
        Else
            strngayhh = strngayhh & " " & bayGio.Hour
        End If
        If bayGio.Minute < 10 Then
            strngayhh = strngayhh & ":0" & bayGio.Minute
        Else
            strngayhh = strngayhh & ":" & bayGio.Minute
        End If
        If bayGio.Second < 10 Then
            strngayhh = strngayhh & ":0" & bayGio.Second
        Else
            strngayhh = strngayhh & ":" & bayGio.Second
        End If
        Return strngayhh
    End Function
    '---------------------------------------------------------------------
    Private Sub cmdCapnhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCapnhat.Click
        ' Both grids need a selection before anything runs, but the values used below come from
        ' each grid's focused row.
        If GridView1.SelectedRowsCount <= 0 Then
            MsgBox("Chưa chọn mặt hàng cần chỉnh trong lưới bên trên")
            GridView1.Focus()
            Exit Sub
        End If
        If GridView2.SelectedRowsCount <= 0 Then
            MsgBox("Chưa chọn mặt hàng cần thay thế trong lưới bên dưới")
            GridView2.Focus()
            Exit Sub
        End If
        Dim cls As New ClsDuLieu
        Dim sodong1 As Integer = GridView1.FocusedRowHandle
        Dim sodong2 As Integer = GridView2.FocusedRowHandle
        ' The moved quantity must fit the target's closing stock. For example, SL 5 against Tồn
        ' cuối 3 is rejected. The values are compared as the grid's objects under late binding.
        If GridView1.GetRowCellValue(sodong1, "SL") > GridView2.GetRowCellValue(sodong2, "Tồn cuối") Then
            MsgBox("Số lượng tồn không đủ để chỉnh âm mặt hàng đã chọn")
            GridView1.Focus()
            Exit Sub
        End If
        ' A value of zero or more means nothing is left to correct. For example, -5 passes, while
        ' 0 stops here.
        If txtSLam.EditValue >= 0 Then
            MsgBox("Số lượng âm đã chỉnh hết rồi, vui lòng xem lại")
            GridView1.Focus()
            Exit Sub
        End If
        nhanflash = "Đang thực hiện..."
        frmFlash.Show()
        Application.DoEvents()
        Dim strsql As String
        If loaichinham = 1 Then
            ' Only the two balance ids and the quantity go into the log text, so the log row
            ' records which rows were swapped and how much moved.
            strcapnhatcu = "Chỉnh âm tồn kho hàng từ mặt có id tồn kho là: " & GridView1.GetRowCellValue(sodong1, "ID") & _
                ", Với số lượng là: " & GridView1.GetRowCellValue(sodong1, "SL")
            strcapnhatmoi = "Sang mặt hàng có id tồn kho là: " & GridView2.GetRowCellValue(sodong2, "ID") & _
                ", Với số lượng là: " & GridView1.GetRowCellValue(sodong1, "SL")
            'update cthd
            strsql = "update tbl_ctpxuat set idtk=" & GridView2.GetRowCellValue(sodong2, "ID") & _
                " where sttid=" & GridView1.GetRowCellValue(sodong1, "STT")
            ' Re-points the focused detail line (matched by sttid) from the source balance row to
            ' the chosen target row.
            cls.ExeCuteNonquery(strsql)
            ' Takes the line back out of the source row: issued quantity and money go down, and
            ' closing quantity goes up. Closing money goes up by SL times that row's own dongia.
            ' Replace turns a comma decimal separator from the string conversion into a dot for
            ' SQL, so 2,5 becomes 2.5.
            strsql = "update tbl_tonkho set xuat=xuat-" & Replace(GridView1.GetRowCellValue(sodong1, "SL"), ",", ".") & _
                ", tienxuat=tienxuat-" & Replace(GridView1.GetRowCellValue(sodong1, "Thành tiền"), ",", ".") & _
                ", toncuoi=toncuoi+" & Replace(GridView1.GetRowCellValue(sodong1, "SL"), ",", ".") & _
                ", tientoncuoi=tientoncuoi+(" & Replace(GridView1.GetRowCellValue(sodong1, "SL"), ",", ".") & "* dongia)" & _
                " where id=" & GridView1.GetRowCellValue(sodong1, "ID")
            cls.ExeCuteNonquery(strsql)
            ' Mirrors the previous statement on the target row, adding the same SL and line amount
            ' to the issued columns and taking SL * dongia, with the target's own price, off the
            ' closing money.
            strsql = "update tbl_tonkho set xuat=xuat+" & Replace(GridView1.GetRowCellValue(sodong1, "SL"), ",", ".") & _
               ", tienxuat=tienxuat+" & Replace(GridView1.GetRowCellValue(sodong1, "Thành tiền"), ",", ".") & _
               ", toncuoi=toncuoi-" & Replace(GridView1.GetRowCellValue(sodong1, "SL"), ",", ".") & _
               ", tientoncuoi=tientoncuoi-(" & Replace(GridView1.GetRowCellValue(sodong1, "SL"), ",", ".") & "* dongia)" & _
               " where id=" & GridView2.GetRowCellValue(sodong2, "ID")
            cls.ExeCuteNonquery(strsql)
            '-------------------------
            strsql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'" & _
              "Cập nhật âm kho hàng hoá',N'" & strcapnhatcu & _
              "',N'" & strcapnhatmoi & "')"
            ' The log row is positional: timestamp, account with quotes doubled, action label, old
            ' text and new text. The N prefix keeps the Vietnamese text as Unicode.
            cls.ExeCuteNonquery(strsql)
        Else
            ' The invoice branch follows the same four steps, but against the invoice detail table
            ' and tbl_tonkhohd.
            strcapnhatcu = "Chỉnh âm tồn kho hoá đơn từ mặt có id tồn kho là: " & GridView1.GetRowCellValue(sodong1, "ID") & _
                   ", Với số lượng là: " & GridView1.GetRowCellValue(sodong1, "SL")
            strcapnhatmoi = "Sang mặt hàng có id tồn kho là: " & GridView2.GetRowCellValue(sodong2, "ID") & _
                ", Với số lượng là: " & GridView1.GetRowCellValue(sodong1, "SL")
            ' ts_sdhddt must match the table LoadHangDaXuat read, or the sttid update targets the
            ' wrong detail table.
            If ts_sdhddt = 1 Then
                strsql = "update tbl_cthddientu set idtk=" & GridView2.GetRowCellValue(sodong2, "ID") & _
                    " where sttid=" & GridView1.GetRowCellValue(sodong1, "STT")
                cls.ExeCuteNonquery(strsql)
            Else
                strsql = "update tbl_cthdxuat set idtk=" & GridView2.GetRowCellValue(sodong2, "ID") & _
                    " where sttid=" & GridView1.GetRowCellValue(sodong1, "STT")
                cls.ExeCuteNonquery(strsql)
            End If
            ' Same reversal on the source invoice-balance row as in the receipt branch.
            strsql = "update tbl_tonkhohd set xuat=xuat-" & Replace(GridView1.GetRowCellValue(sodong1, "SL"), ",", ".") & _
                ", tienxuat=tienxuat-" & Replace(GridView1.GetRowCellValue(sodong1, "Thành tiền"), ",", ".") & _
                ", toncuoi=toncuoi+" & Replace(GridView1.GetRowCellValue(sodong1, "SL"), ",", ".") & _
                ", tientoncuoi=tientoncuoi+(" & Replace(GridView1.GetRowCellValue(sodong1, "SL"), ",", ".") & "*dongia)" & _
                " where id=" & GridView1.GetRowCellValue(sodong1, "ID")
            cls.ExeCuteNonquery(strsql)
            strsql = "update tbl_tonkhohd set xuat=xuat+" & Replace(GridView1.GetRowCellValue(sodong1, "SL"), ",", ".") & _
               ", tienxuat=tienxuat+" & Replace(GridView1.GetRowCellValue(sodong1, "Thành tiền"), ",", ".") & _
               ", toncuoi=toncuoi-" & Replace(GridView1.GetRowCellValue(sodong1, "SL"), ",", ".") & _
               ", tientoncuoi=tientoncuoi-(" & Replace(GridView1.GetRowCellValue(sodong1, "SL"), ",", ".") & "* dongia)" & _
               " where id=" & GridView2.GetRowCellValue(sodong2, "ID")
            cls.ExeCuteNonquery(strsql)
            '-------------------------
            strsql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'" & _
              "Cập nhật âm kho hoá đơn',N'" & strcapnhatcu & _
              "',N'" & strcapnhatmoi & "')"
            cls.ExeCuteNonquery(strsql)
        End If
        '-------

        frmFlash.Close()
        Application.DoEvents()
        ' Adds the moved quantity to the remaining negative amount. For example, -5 + 3 = -2, so
        ' the next move is checked against -2 and the form blocks further moves once it reaches 0.
        txtSLam.Text = txtSLam.EditValue + GridView1.GetRowCellValue(sodong1, "SL")
        ' Reloading shows the moved line gone from the upper grid and the target's reduced stock,
        ' or its removal once toncuoi reaches 0, in the lower grid.
        Call LoadHangDaXuat()
        Call LoadHangChuaXuat()
        co_capnhat = True
    End Sub
    '---------------------------------------------------------------------
    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        ' Runs the other form's view handler only if a move happened, so its figures reflect the
        ' new balances.
        If co_capnhat Then
            frmNhapXuatTon.cmdXem_Click(sender, e)
        End If
        Me.Close()
    End Sub
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        ' Shows a 1-based row number in the indicator column. Negative handles, used by the grid
        ' for non-data rows, keep their default text.
        Dim hangthu As Integer = e.RowHandle
        If hangthu >= 0 Then
            hangthu += 1
            e.Info.DisplayText = hangthu.ToString
        End If
    End Sub

    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        ' Same numbering for the lower grid.
        Dim hangthu As Integer = e.RowHandle
        If hangthu >= 0 Then
            hangthu += 1
            e.Info.DisplayText = hangthu.ToString
        End If
    End Sub
End Class
