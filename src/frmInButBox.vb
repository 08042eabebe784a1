''' <summary>
''' Collects a free-text reason in txtNoiDung and files it as a request against a record shown on
''' another open form (frmPhieuNhap, frmPhieuXuat, frmPhieuThu or frmPhieuChi). The shared string
''' ts_guiyeucau selects one of eight cases: a "guixoa" and a "guisua" variant for each of those
''' forms. The chosen case reads the record's number, date and total straight from that form's
''' controls. It inserts a row into the matching tbl_duyet table, then sets that record's duyetxoa
''' or duyetsua flag to 2. The caller must set ts_guiyeucau and leave the source form populated
''' before confirm is clicked.
''' </summary>
Public Class frmInButBox

    ''' <summary>
    ''' Each case runs an insert and then an update as two separate ExeCuteNonquery calls, and the
    ''' dialog closes afterwards. An empty reason stops before any write and keeps the dialog open.
    ''' A ts_guiyeucau value that matches no case writes nothing and simply closes.
    ''' </summary>
    Private Sub cmdDongy_Click(sender As Object, e As EventArgs) Handles cmdDongy.Click
        Dim dl As New ClsDuLieu
        Dim ngaygiohientai, ngaylap, ngayhientai, truyvan, thanghientai As String
        ' Now is read once here, so the request date is the click time, not the moment the dialog
        ' opened.
        Dim homNay As Date = Now
        ' Zero-pads the day through implicit Integer-to-String conversion: day 7 gives "07", while
        ' day 23 stays "23".
        If (homNay.Day < 10) Then
            ngayhientai = "0" & homNay.Day
        Else
            ngayhientai = homNay.Day
        End If
        If (homNay.Month < 10) Then
            thanghientai = "0" & homNay.Month
        Else
            thanghientai = homNay.Month
        End If
        ' Builds a month-first string: month 3 and day 7 give "03/07/" followed by the four-digit
        ' year. The time of day is dropped. This value is built before the Select, so later reuse
        ' of ngayhientai and thanghientai cannot change it.
        ngaygiohientai = thanghientai & "/" & ngayhientai & "/" & homNay.Year
        ' Only these eight exact lowercase strings act; the comparison is case-sensitive under the
        ' default Option Compare Binary.
        Select Case ts_guiyeucau
            Case "guixoaphieunhap"
                ' The test is an exact match against "", so a reason made only of spaces passes.
                If Me.txtNoiDung.Text = "" Then
                    MsgBox("Vui lòng nhập nội dung yêu cầu")
                    Me.txtNoiDung.Focus()
                    Exit Sub
                End If
                ' The same padding is applied to the record's own date from dNgayLap, reusing the
                ' day and month variables.
                If (frmPhieuNhap.dNgayLap.DateTime.Day < 10) Then
                    ngayhientai = "0" & frmPhieuNhap.dNgayLap.DateTime.Day
                Else
                    ngayhientai = frmPhieuNhap.dNgayLap.DateTime.Day
                End If
                If (frmPhieuNhap.dNgayLap.DateTime.Month < 10) Then
                    thanghientai = "0" & frmPhieuNhap.dNgayLap.DateTime.Month
                Else
                    thanghientai = frmPhieuNhap.dNgayLap.DateTime.Month
                End If
                ' ngaylap uses the same month/day/year layout as the request date, so both date
                ' literals in the insert share one format.
                ngaylap = thanghientai & "/" & ngayhientai & "/" & frmPhieuNhap.dNgayLap.DateTime.Year
                ' The insert has no column list, so the value order must match the table's
                ' columns: ID, record number, record date, total, request date, reason, then 0 and
                ' 0. The total is the footer summary of GridView2's column at index 7. Single
                ' quotes are doubled so user text stays inside its N'...' literal.
                truyvan = "insert into tbl_duyetphieunhap values(" & GiaTriSo(frmPhieuNhap.txtID.Text) & ",N'" & frmPhieuNhap.txtSoPhieu.Text.Replace("'", "''") & "','" & ngaylap & "'," & GiaTriSo(frmPhieuNhap.GridView2.Columns(7).SummaryItem.SummaryValue) & ",'" & ngaygiohientai & "',N'" & Me.txtNoiDung.Text.Replace("'", "''") & "',0,0)"
                dl.ExeCuteNonquery(truyvan)
                ' Runs only after the insert call returns. It flags the row whose id equals txtID.
                truyvan = "update tbl_phieunhap set duyetxoa=2 where id=" & GiaTriSo(frmPhieuNhap.txtID.Text)
                dl.ExeCuteNonquery(truyvan)
            Case "guisuaphieunhap"
                If Me.txtNoiDung.Text = "" Then
                    MsgBox("Vui lòng nhập nội dung yêu cầu")
                    Me.txtNoiDung.Focus()
                    Exit Sub
                End If
                If (frmPhieuNhap.dNgayLap.DateTime.Day < 10) Then
                    ngayhientai = "0" & frmPhieuNhap.dNgayLap.DateTime.Day
                Else
                    ngayhientai = frmPhieuNhap.dNgayLap.DateTime.Day
                End If
                If (frmPhieuNhap.dNgayLap.DateTime.Month < 10) Then
                    thanghientai = "0" & frmPhieuNhap.dNgayLap.DateTime.Month
                Else
                    thanghientai = frmPhieuNhap.dNgayLap.DateTime.Month
                End If
                ngaylap = thanghientai & "/" & ngayhientai & "/" & frmPhieuNhap.dNgayLap.DateTime.Year
                ' Identical to the guixoaphieunhap insert except that the seventh value is 1
                ' instead of 0. That value alone separates the two request kinds stored in
                ' tbl_duyetphieunhap.
                truyvan = "insert into tbl_duyetphieunhap values(" & GiaTriSo(frmPhieuNhap.txtID.Text) & ",N'" & frmPhieuNhap.txtSoPhieu.Text.Replace("'", "''") & "','" & ngaylap & "'," & GiaTriSo(frmPhieuNhap.GridView2.Columns(7).SummaryItem.SummaryValue) & ",'" & ngaygiohientai & "',N'" & Me.txtNoiDung.Text.Replace("'", "''") & "',1,0)"
                dl.ExeCuteNonquery(truyvan)
                ' Sets duyetsua, not duyetxoa, so the two request kinds are tracked separately on
                ' the record.
                truyvan = "update tbl_phieunhap set duyetsua=2 where id=" & GiaTriSo(frmPhieuNhap.txtID.Text)
                dl.ExeCuteNonquery(truyvan)
            Case "guixoaphieuxuat"
                If Me.txtNoiDung.Text = "" Then
                    MsgBox("Vui lòng nhập nội dung yêu cầu")
                    Me.txtNoiDung.Focus()
                    Exit Sub
                End If
                If (frmPhieuXuat.dNgayLap.DateTime.Day < 10) Then
                    ngayhientai = "0" & frmPhieuXuat.dNgayLap.DateTime.Day
                Else
                    ngayhientai = frmPhieuXuat.dNgayLap.DateTime.Day
                End If
                If (frmPhieuXuat.dNgayLap.DateTime.Month < 10) Then
                    thanghientai = "0" & frmPhieuXuat.dNgayLap.DateTime.Month
                Else
                    thanghientai = frmPhieuXuat.dNgayLap.DateTime.Month
                End If
                ngaylap = thanghientai & "/" & ngayhientai & "/" & frmPhieuXuat.dNgayLap.DateTime.Year
                ' Same column layout as the frmPhieuNhap insert, but it targets tbl_duyetphieuxuat
                ' and reads from frmPhieuXuat.
                truyvan = "insert into tbl_duyetphieuxuat values(" & GiaTriSo(frmPhieuXuat.txtID.Text) & ",N'" & frmPhieuXuat.txtSoPhieu.Text.Replace("'", "''") & "','" & ngaylap & "'," & GiaTriSo(frmPhieuXuat.GridView2.Columns(7).SummaryItem.SummaryValue) & ",'" & ngaygiohientai & "',N'" & Me.txtNoiDung.Text.Replace("'", "''") & "',0,0)"
                dl.ExeCuteNonquery(truyvan)
                truyvan = "update tbl_phieuxuat set duyetxoa=2 where id=" & GiaTriSo(frmPhieuXuat.txtID.Text)
                dl.ExeCuteNonquery(truyvan)
            Case "guisuaphieuxuat"
                If Me.txtNoiDung.Text = "" Then
                    MsgBox("Vui lòng nhập nội dung yêu cầu")
                    Me.txtNoiDung.Focus()
                    Exit Sub
                End If
                If (frmPhieuXuat.dNgayLap.DateTime.Day < 10) Then
                    ngayhientai = "0" & frmPhieuXuat.dNgayLap.DateTime.Day
                Else
                    ngayhientai = frmPhieuXuat.dNgayLap.DateTime.Day
                End If
                If (frmPhieuXuat.dNgayLap.DateTime.Month < 10) Then
                    thanghientai = "0" & frmPhieuXuat.dNgayLap.DateTime.Month
                Else
                    thanghientai = frmPhieuXuat.dNgayLap.DateTime.Month
                End If
                ngaylap = thanghientai & "/" & ngayhientai & "/" & frmPhieuXuat.dNgayLap.DateTime.Year
                ' The seventh value is 1 here, marking the guisua variant.
                truyvan = "insert into tbl_duyetphieuxuat values(" & GiaTriSo(frmPhieuXuat.txtID.Text) & ",N'" & frmPhieuXuat.txtSoPhieu.Text.Replace("'", "''") & "','" & ngaylap & "'," & GiaTriSo(frmPhieuXuat.GridView2.Columns(7).SummaryItem.SummaryValue) & ",'" & ngaygiohientai & "',N'" & Me.txtNoiDung.Text.Replace("'", "''") & "',1,0)"
                dl.ExeCuteNonquery(truyvan)
                truyvan = "update tbl_phieuxuat set duyetsua=2 where id=" & GiaTriSo(frmPhieuXuat.txtID.Text)
                dl.ExeCuteNonquery(truyvan)
            Case "guixoaphieuthu"
                If Me.txtNoiDung.Text = "" Then
                    MsgBox("Vui lòng nhập nội dung yêu cầu")
                    Me.txtNoiDung.Focus()
                    Exit Sub
                End If
                If (frmPhieuThu.dNgayLap.DateTime.Day < 10) Then
                    ngayhientai = "0" & frmPhieuThu.dNgayLap.DateTime.Day
                Else
                    ngayhientai = frmPhieuThu.dNgayLap.DateTime.Day
                End If
                If (frmPhieuThu.dNgayLap.DateTime.Month < 10) Then
                    thanghientai = "0" & frmPhieuThu.dNgayLap.DateTime.Month
                Else
                    thanghientai = frmPhieuThu.dNgayLap.DateTime.Month
                End If
                ngaylap = thanghientai & "/" & ngayhientai & "/" & frmPhieuThu.dNgayLap.DateTime.Year
                ' The thu and chi tables take no ID column. Their values are record number, record
                ' date, txtSoTien.EditValue as the amount, request date, reason, the 0/1 marker
                ' and 0, so the marker is the sixth value.
                truyvan = "insert into tbl_duyetphieuthu values(N'" & frmPhieuThu.txtSoPhieu.Text.Replace("'", "''") & "','" & ngaylap & "'," & GiaTriSo(frmPhieuThu.txtSoTien.EditValue) & ",'" & ngaygiohientai & "',N'" & Me.txtNoiDung.Text.Replace("'", "''") & "',0,0)"
                dl.ExeCuteNonquery(truyvan)
                ' Rows are matched by the sophieu text rather than by id, so every tbl_phieuthu
                ' row carrying that number gets flagged.
                truyvan = "update tbl_phieuthu set duyetxoa=2 where sophieu=N'" & frmPhieuThu.txtSoPhieu.Text.Replace("'", "''") & "'"
                dl.ExeCuteNonquery(truyvan)
            Case "guisuaphieuthu"
                If Me.txtNoiDung.Text = "" Then
                    MsgBox("Vui lòng nhập nội dung yêu cầu")
                    Me.txtNoiDung.Focus()
                    Exit Sub
                End If
                If (frmPhieuThu.dNgayLap.DateTime.Day < 10) Then
                    ngayhientai = "0" & frmPhieuThu.dNgayLap.DateTime.Day
                Else
                    ngayhientai = frmPhieuThu.dNgayLap.DateTime.Day
                End If
                If (frmPhieuThu.dNgayLap.DateTime.Month < 10) Then
                    thanghientai = "0" & frmPhieuThu.dNgayLap.DateTime.Month
                Else
                    thanghientai = frmPhieuThu.dNgayLap.DateTime.Month
                End If
                ngaylap = thanghientai & "/" & ngayhientai & "/" & frmPhieuThu.dNgayLap.DateTime.Year
                ' The marker 1 in sixth position records a guisua request for tbl_duyetphieuthu.
                truyvan = "insert into tbl_duyetphieuthu values(N'" & frmPhieuThu.txtSoPhieu.Text.Replace("'", "''") & "','" & ngaylap & "'," & GiaTriSo(frmPhieuThu.txtSoTien.EditValue) & ",'" & ngaygiohientai & "',N'" & Me.txtNoiDung.Text.Replace("'", "''") & "',1,0)"
                dl.ExeCuteNonquery(truyvan)
                truyvan = "update tbl_phieuthu set duyetsua=2 where sophieu=N'" & frmPhieuThu.txtSoPhieu.Text.Replace("'", "''") & "'"
                dl.ExeCuteNonquery(truyvan)
            Case "guixoaphieuchi"
                If Me.txtNoiDung.Text = "" Then
                    MsgBox("Vui lòng nhập nội dung yêu cầu")
                    Me.txtNoiDung.Focus()
                    Exit Sub
                End If
                If (frmPhieuChi.dNgayLap.DateTime.Day < 10) Then
                    ngayhientai = "0" & frmPhieuChi.dNgayLap.DateTime.Day
                Else
                    ngayhientai = frmPhieuChi.dNgayLap.DateTime.Day
                End If
                If (frmPhieuChi.dNgayLap.DateTime.Month < 10) Then
                    thanghientai = "0" & frmPhieuChi.dNgayLap.DateTime.Month
                Else
                    thanghientai = frmPhieuChi.dNgayLap.DateTime.Month
                End If
                ngaylap = thanghientai & "/" & ngayhientai & "/" & frmPhieuChi.dNgayLap.DateTime.Year
                ' The frmPhieuChi cases mirror the frmPhieuThu pair, writing to tbl_duyetphieuchi
                ' with the same six-value layout.
                truyvan = "insert into tbl_duyetphieuchi values(N'" & frmPhieuChi.txtSoPhieu.Text.Replace("'", "''") & "','" & ngaylap & "'," & GiaTriSo(frmPhieuChi.txtSoTien.EditValue) & ",'" & ngaygiohientai & "',N'" & Me.txtNoiDung.Text.Replace("'", "''") & "',0,0)"
                dl.ExeCuteNonquery(truyvan)
                ' Also matched by sophieu, so the update reaches every tbl_phieuchi row with that
                ' number.
                truyvan = "update tbl_phieuchi set duyetxoa=2 where sophieu=N'" & frmPhieuChi.txtSoPhieu.Text.Replace("'", "''") & "'"
                dl.ExeCuteNonquery(truyvan)
            Case "guisuaphieuchi"
                If Me.txtNoiDung.Text = "" Then
                    MsgBox("Vui lòng nhập nội dung yêu cầu")
                    Me.txtNoiDung.Focus()
                    Exit Sub
                End If
                If (frmPhieuChi.dNgayLap.DateTime.Day < 10) Then
                    ngayhientai = "0" & frmPhieuChi.dNgayLap.DateTime.Day
                Else
                    ngayhientai = frmPhieuChi.dNgayLap.DateTime.Day
                End If
                If (frmPhieuChi.dNgayLap.DateTime.Month < 10) Then
                    thanghientai = "0" & frmPhieuChi.dNgayLap.DateTime.Month
                Else
                    thanghientai = frmPhieuChi.dNgayLap.DateTime.Month
                End If
                ngaylap = thanghientai & "/" & ngayhientai & "/" & frmPhieuChi.dNgayLap.DateTime.Year
                ' The marker 1 in sixth position records a guisua request for tbl_duyetphieuchi.
                truyvan = "insert into tbl_duyetphieuchi values(N'" & frmPhieuChi.txtSoPhieu.Text.Replace("'", "''") & "','" & ngaylap & "'," & GiaTriSo(frmPhieuChi.txtSoTien.EditValue) & ",'" & ngaygiohientai & "',N'" & Me.txtNoiDung.Text.Replace("'", "''") & "',1,0)"
                dl.ExeCuteNonquery(truyvan)
                truyvan = "update tbl_phieuchi set duyetsua=2 where sophieu=N'" & frmPhieuChi.txtSoPhieu.Text.Replace("'", "''") & "'"
                dl.ExeCuteNonquery(truyvan)


        End Select

        ' Reached after any case that got past the empty-reason check, and also when no case
        ' matched.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Turns a control value into a numeric SQL literal. Convert.ToDecimal parses strings with the
    ''' current culture, while the invariant output always uses "." as the decimal separator. For
    ''' example, 1234.5 becomes "1234.5" even under a culture that writes "1234,5". Nothing yields
    ''' "0", and an empty string throws a FormatException before any SQL runs.
    ''' </summary>
    Private Shared Function GiaTriSo(ByVal giaTri As Object) As String
        Return Convert.ToDecimal(giaTri).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Closes without writing anything, so the source record's flags stay as they were.
    ''' </summary>
    Private Sub cmdBoqua_Click(sender As Object, e As EventArgs) Handles cmdBoqua.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' An empty ts_fontName skips the whole method and keeps the designer fonts. Otherwise the form
    ''' and all three controls get the shared ts_myFont.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName = "" Then Exit Sub
        Me.Font = ts_myFont
        Me.txtNoiDung.Font = ts_myFont
        Me.cmdDongy.Font = ts_myFont
        Me.cmdBoqua.Font = ts_myFont
    End Sub
    ''' <summary>
    ''' Fonts are applied on Load, before the dialog is first shown.
    ''' </summary>
    Private Sub frmInButBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetFont()
    End Sub
End Class
