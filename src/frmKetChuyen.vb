' Carries the closing balances of one month into the opening balances of the next month. It does
' this for two stock tables, a purchase debt table, a sales debt table and a cash book table, then
' writes one log row. Loading the form sets fonts and fills both month pickers; the button, or
' Enter in the second picker, calls Ketchuyen1. For each table, Ketchuyen1 first strips any
' opening balance already carried into the target month, then reads the source month rows and
' either adds each one to a matching target row or inserts a new row. frmFlash shows progress
' using the text placed in nhanflash, and ngaythaotac supplies the log timestamp.
Imports System.Drawing.Font
Imports System.Data
Imports System.Data.SqlClient

Public Class frmKetChuyen
    ''' <summary>
    ''' Applies ts_myFont to the form and its controls only when a font name is set; the focused
    ''' back color of both month pickers is set in every case.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont ' thiet lap font man hinh
            lblThang1.Font = ts_myFont ' thiet lap font cho lable 
            dThang1.Font = ts_myFont
            dThang1.Properties.AppearanceDisabled.Font = ts_myFont
            dThang1.Properties.AppearanceDropDown.Font = ts_myFont
            dThang1.Properties.AppearanceFocused.Font = ts_myFont

            lblThang2.Font = ts_myFont ' thiet lap font cho lable 
            dThang2.Font = ts_myFont
            dThang2.Properties.AppearanceDisabled.Font = ts_myFont
            dThang2.Properties.AppearanceDropDown.Font = ts_myFont
            dThang2.Properties.AppearanceFocused.Font = ts_myFont

            cmdKC.Font = ts_myFont
            cmdThoat.Font = ts_myFont
            rdo1.Font = ts_myFont

            rdo2.Font = ts_myFont
        End If
        dThang1.Properties.AppearanceFocused.BackColor = ts_colorText
        dThang2.Properties.AppearanceFocused.BackColor = ts_colorText
    End Sub
    Private Sub frmKetChuyen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()

    End Sub
    ''' <summary>
    ''' Fills both pickers with the same 36 MM/yyyy entries, covering every month from the year
    ''' before the current one through the year after. It preselects the current month as the source
    ''' and the next month as the target. Clearing first stops repeated calls from duplicating
    ''' items.
    ''' </summary>
    Private Sub LoadThang()
        dThang1.Properties.Items.Clear()
        dThang2.Properties.Items.Clear()
        Dim ngaySau As Date
        Dim homNay As Date = Now
        'Tạm lấy ngày sau bằng cách lấy ngày hiện tại cộng thêm 1 tháng
        ngaySau = DateAdd(DateInterval.Month, 1, homNay.Date)

        Dim tuthang, denthang As String
        ' Months below 10 get a leading zero so the default text matches the list entries. Later
        ' code also relies on this layout, reading the month from the first two characters and the
        ' year from the last four.
        If homNay.Month < 10 Then
            tuthang = "0" & homNay.Month & "/" & homNay.Year
        Else
            tuthang = homNay.Month & "/" & homNay.Year
        End If

        Dim namHT As Integer
        namHT = homNay.Year

        If ngaySau.Date.Month < 10 Then
            denthang = "0" & ngaySau.Date.Month & "/" & ngaySau.Date.Year
        Else
            denthang = ngaySau.Date.Month & "/" & ngaySau.Date.Year
        End If

        Dim nam As Integer
        ' Three years times 12 months gives 36 entries per picker.
        For nam = namHT - 1 To namHT + 1
            Dim thang As Integer
            For thang = 1 To 12
                If thang < 10 Then
                    dThang1.Properties.Items.Add("0" & thang & "/" & nam)
                    dThang2.Properties.Items.Add("0" & thang & "/" & nam)
                Else
                    dThang1.Properties.Items.Add(thang & "/" & nam)
                    dThang2.Properties.Items.Add(thang & "/" & nam)
                End If
            Next
        Next
        dThang1.Text = tuthang
        dThang2.Text = denthang
    End Sub
    ''' <summary>
    ''' Both branches load the month lists; only the enabled state of the pickers and the initial
    ''' focus depend on loibanquyen.
    ''' </summary>
    Private Sub frmKetChuyen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SetFont()
        If loibanquyen = False Then
            dThang1.Enabled = True
            dThang2.Enabled = True
            LoadThang()
            dThang1.Select()
        Else
            dThang1.Enabled = False
            dThang2.Enabled = False
            LoadThang()
        End If
    End Sub
    ''' <summary>
    ''' Builds the current time as MM/dd/yyyy HH:mm:ss, zero padding each part and using a 24-hour
    ''' clock. For example, 9:07 in the morning gives an hour part " 09" and a minute part ":07". It
    ''' is used only as the timestamp text of the log row.
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim hientai As Date = Now
        Dim ngay As String
        Dim thang As String
        Dim ngaygio As String
        If hientai.Day < 10 Then
            ngay = "0" & hientai.Day
        Else
            ngay = hientai.Day
        End If
        If hientai.Month < 10 Then
            thang = "0" & hientai.Month
        Else
            thang = hientai.Month
        End If
        ngaygio = thang & "/" & ngay & "/" & hientai.Year
        If hientai.Hour < 10 Then
            ngaygio = ngaygio + " 0" & hientai.Hour
        Else
            ngaygio = ngaygio + " " & hientai.Hour
        End If
        If hientai.Minute < 10 Then
            ngaygio = ngaygio + ":0" & hientai.Minute
        Else
            ngaygio = ngaygio + ":" & hientai.Minute
        End If
        If hientai.Second < 10 Then
            ngaygio = ngaygio + ":0" & hientai.Second
        Else
            ngaygio = ngaygio + ":" & hientai.Second
        End If
        Return ngaygio
    End Function
    Private Sub cmdKC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKC.Click
        Ketchuyen1()
    End Sub
    ''' <summary>
    ''' Runs the whole carry-over. Each section begins by removing what an earlier run carried into
    ''' the target month, so rerunning the same pair of months replaces the carried balances instead
    ''' of doubling them.
    ''' </summary>
    Private Sub Ketchuyen1()
        ' The target must be exactly one month after the source. Month 12 followed by month 1 of
        ' the next year passes; equal months or a gap of two are rejected.
        If DateDiff(DateInterval.Month, dThang1.EditValue, dThang2.EditValue) <> 1 Then
            MsgBox("Tháng kết chuyển không hợp lệ." & Chr(13) & "Hai tháng phải liền kề nhau")
            dThang1.Focus()
        ElseIf ts_thangdausd = "" Then
            MsgBox("Chưa nhập tham số tháng đầu sử dụng phần mềm")
        ElseIf Val(Microsoft.VisualBasic.Right(dThang1.Text, 4)) < Val(Microsoft.VisualBasic.Right(ts_thangdausd, 4)) Then
            MsgBox("Tháng bắt đầu kết chuyển không được < tháng đầu sử dụng phần mềm")
            dThang1.Focus()
        ElseIf Val(Microsoft.VisualBasic.Right(dThang1.Text, 4)) = Val(Microsoft.VisualBasic.Right(ts_thangdausd, 4)) And Val(Microsoft.VisualBasic.Left(dThang1.Text, 2)) < Val(Microsoft.VisualBasic.Left(ts_thangdausd, 2)) Then
            MsgBox("Tháng bắt đầu kết chuyển không được < tháng đầu sử dụng phần mềm")
            dThang1.Focus()
        Else
            nhanflash = "Đang thực hiện..."
            frmFlash.Show()
            ' DoEvents lets the progress form paint before the long database work blocks the UI
            ' thread.
            Application.DoEvents()

            Dim cn As New ClsDuLieu
            Dim dtKe As New DataTable
            Dim dtKe_HD As New DataTable
            Dim view_dtke As New DataView
            Dim view_dtkehd As New DataView
            Dim sqlKe As String
            Dim sqlKeHD As String
            Dim data_kehd As New SqlDataAdapter
            Dim data_ke As New SqlDataAdapter
            Dim SQl As String

            ' Undoes any opening stock already in the target month by removing opening quantity
            ' and value from the closing figures, then zeroing them. SQL evaluates every SET
            ' expression with the old values, so toncuoi-tondau uses tondau before it is zeroed.
            ' Example: tondau 5 and toncuoi 15 become tondau 0 and toncuoi 10; the value side
            ' subtracts giatondau times tondau.
            SQl = "update tbl_tonkho set toncuoi=toncuoi-tondau, tientoncuoi=tientoncuoi-(giatondau*tondau),tondau=0, tientondau=0 where thang=" & Val(Microsoft.VisualBasic.Left(dThang2.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang2.Text, 4)) & ""
            cn.ExeCuteNonquery(SQl)

            SQl = "update tbl_tonkhohd set toncuoi=toncuoi-tondau, tientoncuoi=tientoncuoi-(giatondau*tondau),tondau=0, tientondau=0 where thang=" & Val(Microsoft.VisualBasic.Left(dThang2.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang2.Text, 4)) & ""
            cn.ExeCuteNonquery(SQl)

            ' These deletes have no month filter, so they remove all-zero rows of every month,
            ' including rows just zeroed above.
            SQl = "delete tbl_tonkho where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0"
            cn.ExeCuteNonquery(SQl)

            SQl = "delete tbl_tonkhohd where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0"
            cn.ExeCuteNonquery(SQl)

            frmFlash.Close()


            nhanflash = "Kết chuyển kho..."
            frmFlash.Show()
            Application.DoEvents()
            ' The radio choice changes only which quantity is carried: tonthucte with rdo1,
            ' otherwise toncuoi. Either way it lands at index 7 in tbl_tonkho rows and index 5 in
            ' tbl_tonkhohd rows, which the loops below read by position. Only source rows with
            ' toncuoi > 0 are carried.
            If rdo1.Checked = True Then
                sqlKe = "select id, thang, nam, mamh, dongia, solo, handung, tonthucte, tientoncuoi from tbl_tonkho where toncuoi>0 and thang=" & Val(Microsoft.VisualBasic.Left(dThang1.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang1.Text, 4)) & ""
                sqlKeHD = "select id, thang, nam, mamh, dongia, tonthucte, tientoncuoi from tbl_tonkhohd where toncuoi>0 and thang=" & Val(Microsoft.VisualBasic.Left(dThang1.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang1.Text, 4)) & ""
            Else
                sqlKe = "select id, thang, nam, mamh, dongia, solo, handung, toncuoi, tientoncuoi from tbl_tonkho where toncuoi>0 and thang=" & Val(Microsoft.VisualBasic.Left(dThang1.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang1.Text, 4)) & ""
                sqlKeHD = "select id, thang, nam, mamh, dongia, toncuoi, tientoncuoi from tbl_tonkhohd where toncuoi>0 and thang=" & Val(Microsoft.VisualBasic.Left(dThang1.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang1.Text, 4)) & ""
            End If
            data_ke = New SqlClient.SqlDataAdapter(sqlKe, connectstring)
            dtKe = New DataTable("tbl_tonkho")
            data_ke.Fill(dtKe)
            view_dtke = New DataView(dtKe)

            data_kehd = New SqlClient.SqlDataAdapter(sqlKeHD, connectstring)
            dtKe_HD = New DataTable("tbl_tonkhohd")
            data_kehd.Fill(dtKe_HD)
            view_dtkehd = New DataView(dtKe_HD)

            Dim i As Integer

            ' Index map for dtKe here: 3 mamh, 4 dongia, 5 solo, 6 handung, 7 carried quantity. A
            ' target row counts as the same item only when mamh, dongia, solo and handung all
            ' match.
            For i = 0 To dtKe.Rows.Count - 1
                ' Replacing commas with dots turns a culture-formatted decimal such as 12,5 into
                ' the 12.5 that SQL reads. Quotes in text fields are doubled so they stay inside
                ' the N'...' literal.
                SQl = "select id from tbl_tonkho where mamh=N'" & Replace(dtKe.Rows(i).Item(3).ToString(), "'", "''") & "' and dongia=" & Replace(dtKe.Rows(i).Item(4), ",", ".") & " and solo=N'" & Replace(dtKe.Rows(i).Item(5).ToString(), "'", "''") & "' and handung=N'" & Replace(dtKe.Rows(i).Item(6).ToString(), "'", "''") & "' and thang=" & Val(Microsoft.VisualBasic.Left(dThang2.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang2.Text, 4)) & ""

                Dim da1 As SqlClient.SqlDataReader
                da1 = cn.ExeCuteReader(SQl)
                If da1.Read = True Then
                    ' The carried value is dongia times quantity, added to both opening and
                    ' closing figures. For example, quantity 4 at price 2.5 adds 4 to tondau and
                    ' toncuoi and 10 to tientondau and tientoncuoi. The matched id is read before
                    ' the reader is closed, since GetValue needs it open.
                    SQl = "update tbl_tonkho set tondau=tondau+" & Replace(dtKe.Rows(i).Item(7), ",", ".") & ", tientondau=tientondau+" & Replace(dtKe.Rows(i).Item(4) * dtKe.Rows(i).Item(7), ",", ".") & ",toncuoi=toncuoi+" & Replace(dtKe.Rows(i).Item(7), ",", ".") & ", tientoncuoi=tientoncuoi+" & Replace(dtKe.Rows(i).Item(4) * dtKe.Rows(i).Item(7), ",", ".") & " where id=" & da1.GetValue(0) & ""
                    da1.Close()
                    cn.ExeCuteNonquery(SQl)
                Else
                    ' The values are positional and must follow the table's column order. That
                    ' order is month, year, mamh, dongia, solo, handung, then quantity, price and
                    ' value, four zeros, the same three again, and three final zeros.
                    SQl = "insert into tbl_tonkho values(" & Val(Microsoft.VisualBasic.Left(dThang2.Text, 2)) & "," & Val(Microsoft.VisualBasic.Right(dThang2.Text, 4)) & ",N'" & Replace(dtKe.Rows(i).Item(3).ToString(), "'", "''") & "'," & Replace(dtKe.Rows(i).Item(4), ",", ".") & ",N'" & Replace(dtKe.Rows(i).Item(5).ToString(), "'", "''") & "',N'" & Replace(dtKe.Rows(i).Item(6).ToString(), "'", "''") & "'," & Replace(dtKe.Rows(i).Item(7), ",", ".") & "," & Replace(dtKe.Rows(i).Item(4), ",", ".") & "," & Replace(dtKe.Rows(i).Item(4) * dtKe.Rows(i).Item(7), ",", ".") & ",0,0,0,0," & Replace(dtKe.Rows(i).Item(7), ",", ".") & "," & Replace(dtKe.Rows(i).Item(4), ",", ".") & "," & Replace(dtKe.Rows(i).Item(4) * dtKe.Rows(i).Item(7), ",", ".") & ",0,0,0)"
                    da1.Close()
                    cn.ExeCuteNonquery(SQl)
                End If
            Next

            For i = 0 To dtKe_hd.Rows.Count - 1
                ' When ts_tinhgiabinhquan is 1, the target row is matched by mamh alone, otherwise
                ' by mamh and dongia. Each iteration searches again after any earlier insert, so
                ' in the first mode every price line of an item ends up in one target row. Here
                ' index 5 is the carried quantity.
                If ts_tinhgiabinhquan = 1 Then
                    SQl = "select id, toncuoi from tbl_tonkhohd where mamh=N'" & Replace(dtKe_hd.Rows(i).Item(3).ToString(), "'", "''") & "' and thang=" & Val(Microsoft.VisualBasic.Left(dThang2.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang2.Text, 4)) & ""
                Else
                    SQl = "select id from tbl_tonkhohd where mamh=N'" & Replace(dtKe_hd.Rows(i).Item(3).ToString(), "'", "''") & "' and dongia=" & Replace(dtKe_hd.Rows(i).Item(4), ",", ".") & " and thang=" & Val(Microsoft.VisualBasic.Left(dThang2.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang2.Text, 4)) & ""
                End If
                Dim da1 As SqlClient.SqlDataReader
                da1 = cn.ExeCuteReader(SQl)
                ' In the mamh-only mode the select also returns toncuoi, but only the id at
                ' position 0 is used.
                If da1.Read = True Then
                    SQl = "update tbl_tonkhohd set tondau=tondau+" & Replace(dtKe_hd.Rows(i).Item(5), ",", ".") & ", tientondau=tientondau+" & Replace(dtKe_hd.Rows(i).Item(4) * dtKe_hd.Rows(i).Item(5), ",", ".") & ",toncuoi=toncuoi+" & Replace(dtKe_hd.Rows(i).Item(5), ",", ".") & ", tientoncuoi=tientoncuoi+" & Replace(dtKe_hd.Rows(i).Item(4) * dtKe_hd.Rows(i).Item(5), ",", ".") & " where id=" & da1.GetValue(0) & ""
                    da1.Close()
                    cn.ExeCuteNonquery(SQl)
                Else
                    ' Uses the same positional layout as the tbl_tonkho insert, without the solo
                    ' and handung columns.
                    SQl = "insert into tbl_tonkhohd values(" & Val(Microsoft.VisualBasic.Left(dThang2.Text, 2)) & "," & Val(Microsoft.VisualBasic.Right(dThang2.Text, 4)) & ",N'" & Replace(dtKe_hd.Rows(i).Item(3).ToString(), "'", "''") & "'," & Replace(dtKe_hd.Rows(i).Item(4), ",", ".") & "," & Replace(dtKe_hd.Rows(i).Item(5), ",", ".") & "," & Replace(dtKe_hd.Rows(i).Item(4), ",", ".") & "," & Replace(dtKe_hd.Rows(i).Item(4) * dtKe_hd.Rows(i).Item(5), ",", ".") & ",0,0,0,0," & Replace(dtKe_hd.Rows(i).Item(5), ",", ".") & "," & Replace(dtKe_hd.Rows(i).Item(4), ",", ".") & "," & Replace(dtKe_hd.Rows(i).Item(4) * dtKe_hd.Rows(i).Item(5), ",", ".") & ",0,0,0)"
                    da1.Close()
                    cn.ExeCuteNonquery(SQl)
                End If
            Next

            frmFlash.Close()

            nhanflash = "Kết chuyển công nợ..."
            frmFlash.Show()
            Application.DoEvents()

            ' Applies the same reset to the purchase debt table: cuoiky loses the previously
            ' carried dauky, which is then zeroed. An unfiltered delete of all-zero rows follows.
            SQl = "update tbl_congnomua set cuoiky=cuoiky-dauky,dauky=0 where thang=" & Val(Microsoft.VisualBasic.Left(dThang2.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang2.Text, 4)) & ""
            cn.ExeCuteNonquery(SQl)
            SQl = "delete tbl_congnomua where dauky=0 and psno=0 and psco=0 and cuoiky=0"
            cn.ExeCuteNonquery(SQl)
            ' Index map: 2 mancc, 6 cuoiky. Unlike the stock section there is no balance filter,
            ' so zero or negative closing balances are carried too.
            SQl = "select thang, nam, mancc, dauky, psno, psco, cuoiky, stt from tbl_congnomua where thang=" & Val(Microsoft.VisualBasic.Left(dThang1.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang1.Text, 4)) & ""
            dtKe.Clear()
            dtKe_HD.Clear()
            data_ke = New SqlClient.SqlDataAdapter(SQl, connectstring)
            dtKe = New DataTable("tbl_congnomua")
            data_ke.Fill(dtKe)
            view_dtke = New DataView(dtKe)

            Dim max_stt As Integer
            For i = 0 To dtKe.Rows.Count - 1
                SQl = "select stt from tbl_congnomua where mancc=N'" & Replace(dtKe.Rows(i).Item(2).ToString(), "'", "''") & "' and thang=" & Val(Microsoft.VisualBasic.Left(dThang2.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang2.Text, 4)) & ""
                Dim da1 As SqlClient.SqlDataReader
                da1 = cn.ExeCuteReader(SQl)
                If da1.Read = True Then
                    ' The source cuoiky is added to both dauky and cuoiky of the target row
                    ' matched by mancc and month.
                    SQl = "update tbl_congnomua set dauky=dauky+" & Replace(dtKe.Rows(i).Item(6), ",", ".") & ", cuoiky=cuoiky+" & Replace(dtKe.Rows(i).Item(6), ",", ".") & " where stt=" & da1.GetValue(0) & ""
                    da1.Close()
                    cn.ExeCuteNonquery(SQl)
                Else
                    ' When no target row exists, the number cn.MaxStt returns for the table
                    ' becomes the new row's stt, which is the key the update branch matches on.
                    max_stt = cn.MaxStt("tbl_congnomua")
                    SQl = "insert into tbl_congnomua values(" & Val(Microsoft.VisualBasic.Left(dThang2.Text, 2)) & "," & Val(Microsoft.VisualBasic.Right(dThang2.Text, 4)) & ",N'" & Replace(dtKe.Rows(i).Item(2).ToString(), "'", "''") & "'," & Replace(dtKe.Rows(i).Item(6), ",", ".") & ",0,0," & Replace(dtKe.Rows(i).Item(6), ",", ".") & "," & max_stt & ")"
                    da1.Close()
                    cn.ExeCuteNonquery(SQl)
                End If
            Next

            ' Repeats the reset, carry and insert steps used for tbl_congnomua, keyed by makh
            ' instead of mancc; index 2 is makh and 6 is cuoiky.
            SQl = "update tbl_congnoban set cuoiky=cuoiky-dauky,dauky=0 where thang=" & Val(Microsoft.VisualBasic.Left(dThang2.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang2.Text, 4)) & ""
            cn.ExeCuteNonquery(SQl)

            SQl = "delete tbl_congnoban where dauky=0 and psno=0 and psco=0 and cuoiky=0"
            cn.ExeCuteNonquery(SQl)
            SQl = "select thang, nam, makh, dauky, psno, psco, cuoiky, stt from tbl_congnoban where thang=" & Val(Microsoft.VisualBasic.Left(dThang1.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang1.Text, 4)) & ""
            dtKe.Clear()
            data_ke = New SqlClient.SqlDataAdapter(SQl, connectstring)
            dtKe = New DataTable("tbl_congnoban")
            data_ke.Fill(dtKe)
            view_dtke = New DataView(dtKe)

            For i = 0 To dtKe.Rows.Count - 1
                SQl = "select stt from tbl_congnoban where makh=N'" & Replace(dtKe.Rows(i).Item(2).ToString(), "'", "''") & "' and thang=" & Val(Microsoft.VisualBasic.Left(dThang2.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang2.Text, 4)) & ""
                Dim da1 As SqlClient.SqlDataReader
                da1 = cn.ExeCuteReader(SQl)
                If da1.Read = True Then
                    SQl = "update tbl_congnoban set dauky=dauky+" & Replace(dtKe.Rows(i).Item(6), ",", ".") & ", cuoiky=cuoiky+" & Replace(dtKe.Rows(i).Item(6), ",", ".") & " where stt=" & da1.GetValue(0) & ""
                    da1.Close()
                    cn.ExeCuteNonquery(SQl)
                Else
                    max_stt = cn.MaxStt("tbl_congnoban")
                    SQl = "insert into tbl_congnoban values(" & Val(Microsoft.VisualBasic.Left(dThang2.Text, 2)) & "," & Val(Microsoft.VisualBasic.Right(dThang2.Text, 4)) & ",N'" & Replace(dtKe.Rows(i).Item(2).ToString(), "'", "''") & "'," & Replace(dtKe.Rows(i).Item(6), ",", ".") & ",0,0," & Replace(dtKe.Rows(i).Item(6), ",", ".") & "," & max_stt & ")"
                    da1.Close()
                    cn.ExeCuteNonquery(SQl)
                End If
            Next
            frmFlash.Close()

            nhanflash = "Kết chuyển sổ quỹ..."
            frmFlash.Show()
            Application.DoEvents()
            ' The cash book follows the same pattern, but target rows are matched on the tiengui
            ' column (index 6) rather than a code, and index 5 is cuoiky.
            SQl = "update tbl_soquytienmat set cuoiky=cuoiky-dauky,dauky=0 where thang=" & Val(Microsoft.VisualBasic.Left(dThang2.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang2.Text, 4)) & ""
            cn.ExeCuteNonquery(SQl)

            SQl = "delete tbl_soquytienmat where dauky=0 and thu=0 and chi=0 and cuoiky=0"
            cn.ExeCuteNonquery(SQl)
            SQl = "select thang, nam, dauky, thu, chi, cuoiky, tiengui, stt from tbl_soquytienmat where thang=" & Val(Microsoft.VisualBasic.Left(dThang1.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang1.Text, 4)) & ""
            dtKe.Clear()
            data_ke = New SqlClient.SqlDataAdapter(SQl, connectstring)
            dtKe = New DataTable("tbl_soquytienmat")
            data_ke.Fill(dtKe)
            view_dtke = New DataView(dtKe)
            For i = 0 To dtKe.Rows.Count - 1
                SQl = "select stt from tbl_soquytienmat where thang=" & Val(Microsoft.VisualBasic.Left(dThang2.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang2.Text, 4)) & " and tiengui=" & dtKe.Rows(i).Item(6) & ""
                Dim da1 As SqlClient.SqlDataReader
                da1 = cn.ExeCuteReader(SQl)
                If da1.Read = True Then
                    SQl = "update tbl_soquytienmat set dauky=dauky+" & Replace(dtKe.Rows(i).Item(5), ",", ".") & ", cuoiky=cuoiky+" & Replace(dtKe.Rows(i).Item(5), ",", ".") & " where stt=" & da1.GetValue(0) & ""
                    da1.Close()
                    cn.ExeCuteNonquery(SQl)
                Else
                    max_stt = cn.MaxStt("tbl_soquytienmat")
                    SQl = "insert into tbl_soquytienmat values(" & Val(Microsoft.VisualBasic.Left(dThang2.Text, 2)) & "," & Val(Microsoft.VisualBasic.Right(dThang2.Text, 4)) & "," & Replace(dtKe.Rows(i).Item(5), ",", ".") & ",0,0," & Replace(dtKe.Rows(i).Item(5), ",", ".") & "," & dtKe.Rows(i).Item(6) & "," & max_stt & ")"
                    da1.Close()
                    cn.ExeCuteNonquery(SQl)
                End If
            Next
            ' Writes one log row with the ngaythaotac timestamp, the account in taikhoan, both
            ' month texts, and wording that depends on which quantity column was carried.
            If rdo1.Checked = True Then
                SQl = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Kết chuyển Tồn kho',N'Từ tháng: " & dThang1.Text & ";Sang tháng: " & dThang2.Text & "; Chuyển tồn thực tế',N'')"
            Else
                SQl = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Kết chuyển Tồn kho',N'Từ tháng: " & dThang1.Text & ";Sang tháng: " & dThang2.Text & "; CHuyển tồn lý thuyết',N'')"
            End If
            cn.ExeCuteNonquery(SQl)

            frmFlash.Close()
            Application.DoEvents()
            ' The success message appears only after every section has run.
            MsgBox("Kết chuyển thành công")
        End If
    End Sub
    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Enter moves from the source picker to the target picker, and Enter there starts the
    ''' carry-over, so the whole run can be driven from the keyboard.
    ''' </summary>
    Private Sub dThang1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dThang1.KeyDown
        If e.KeyCode = Keys.Enter Then dThang2.Focus()
    End Sub
    ''' <summary>
    ''' Reuses the button handler, so keyboard and mouse go through the same validation in
    ''' Ketchuyen1.
    ''' </summary>
    Private Sub dThang2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dThang2.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdKC_Click(sender, e)
        End If
    End Sub
End Class
