' Handles the new-record and cancel buttons of the form and posts an amount into two period
' ledgers. cmdMoi_Click clears the fields, proposes the next sophieu value and sets the moi flag.
' cmdBoQua_Click reads moi to decide how to leave that mode, then refills the fields from the grid
' row at indext and copies the values into form-level variables such as spsua, makhs and tiennos.
' CapNhatCongNo and CapNhatSoquy each find or create the header row for a month and year and add
' SoTienSql() to it. They then add the same amount to a per-day detail row, building the date text
' as mm/dd/yyyy so it matches SQL Server's CONVERT style 101.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmPhieuThu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True from cmdMoi_Click until the next cancel; cmdBoQua_Click branches on it to choose how
    ''' the fields are restored.
    ''' </summary>
    Dim moi As Boolean
    ''' <summary>
    ''' Both handlers here set it to False.
    ''' </summary>
    Dim sua As Boolean

    ''' <summary>
    ''' Puts the form into new-record mode. moi is set first so cmdBoQua_Click can later tell it
    ''' must restore a grid row instead of reloading an edited one.
    ''' </summary>
    Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
        moi = True
        sua = False

        XoaTextP()

        ' Now.Date drops the time part, so the proposed date has no time of day.
        dNgayLap.EditValue = Now.Date
        MoButtonP(0, 1, 1, 0, 0, 0)
        cmdXem.Enabled = False
        cmdDanhSach.Enabled = False
        ' Sinh mã tự động

        Dim clsDuLieu As New ClsDuLieu
        ' The number comes from ClsDuLieu.NextId over the sophieu column of tbl_phieuthu, not from
        ' the grid, so it does not depend on which row is focused.
        txtSoPhieu.Text = clsDuLieu.NextId("tbl_phieuthu", "sophieu", 5)
        ' Emptied so values loaded for a previously shown row are not carried into the new record;
        ' cmdBoQua_Click refills both from the grid columns "Số phiếu trừ nợ" and "Tiền từng
        ' phiếu".
        strphieutruno = ""
        strtientruno = ""

        Call LoadPhieuXuat()
        MoTextP(True)


        ' When ts_chopepnhapngay is 1, focus goes to the date editor so today's date can be
        ' changed; any other value starts at the customer code.
        If (ts_chopepnhapngay = 1) Then
            dNgayLap.Focus()
        Else
            txtMaKH.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Leaves new or edit mode. After a new record it shows the grid row at indext again, row 0
    ''' when indext is negative, or blank fields when the grid is empty. After an edit it reloads
    ''' the row at indext, discarding typed changes. Every path ends with the editors locked.
    ''' </summary>
    Private Sub cmdBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoQua.Click
        If (moi = True) Then
            moi = False
            ' With no rows there is nothing to restore, so the else branch clears the form and
            ' passes 1 only as the first MoButtonP flag.
            If (GridView1.RowCount > 0) Then
                If (indext >= 0) Then
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    spsua = GridView1.GetRowCellValue(indext, "Số phiếu")
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    ngays = GridView1.GetRowCellValue(indext, "Ngày lập")
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "makh")
                    makhs = GridView1.GetRowCellValue(indext, "makh")
                    txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                    txtNoiDung.Text = GridView1.GetRowCellValue(indext, "Nội dung")
                    ' Val reads digits up to the first character it cannot parse, so "12A" becomes
                    ' 12 and empty text becomes 0.
                    txtSoTien.EditValue = Val(GridView1.GetRowCellValue(indext, "Tổng tiền"))
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    txtSoCTGoc.Text = Val(GridView1.GetRowCellValue(indext, "Số CT Gốc"))
                    txtSoPhieuTN.Text = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
                    strphieutruno = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
                    txtTienTungPhieu.Text = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
                    strtientruno = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
                    ' Each check box is set only when the cell text equals its exact label; any
                    ' other text leaves it cleared.
                    If (GridView1.GetRowCellValue(indext, "Thu khác") = "Thu khác") Then
                        chkThukhac.Checked = True
                    Else
                        chkThukhac.Checked = False
                    End If
                    ' nos and tienguis keep 1/0 copies of chkTruNo and chkTienGui, the same 1/0
                    ' form that CapNhatSoquy compares with the tiengui column.
                    If (GridView1.GetRowCellValue(indext, "Trừ nợ") = "Trừ nợ") Then
                        chkTruNo.Checked = True
                        nos = 1
                    Else
                        chkTruNo.Checked = False
                        nos = 0
                    End If
                    If (GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi") Then
                        chkTienGui.Checked = True
                        tienguis = 1
                    Else
                        chkTienGui.Checked = False
                        tienguis = 0
                    End If
                    ' Month, year and employee code are kept only in variables, not shown in any
                    ' editor.
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    MoButtonP(1, 0, 0, 1, 1, 1)
                Else
                    ' A negative indext means no row is selected, so row 0 is focused and indext
                    ' is reset to 0 before the same reload as in the branch above.
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0

                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    spsua = GridView1.GetRowCellValue(indext, "Số phiếu")
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    ngays = GridView1.GetRowCellValue(indext, "Ngày lập")
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "makh")
                    makhs = GridView1.GetRowCellValue(indext, "makh")
                    txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                    txtNoiDung.Text = GridView1.GetRowCellValue(indext, "Nội dung")
                    txtSoTien.EditValue = Val(GridView1.GetRowCellValue(indext, "Tổng tiền"))
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    txtSoCTGoc.Text = Val(GridView1.GetRowCellValue(indext, "Số CT Gốc"))

                    txtSoPhieuTN.Text = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
                    strphieutruno = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
                    txtTienTungPhieu.Text = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
                    strtientruno = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
                    If (GridView1.GetRowCellValue(indext, "Thu khác") = "Thu khác") Then
                        chkThukhac.Checked = True
                    Else
                        chkThukhac.Checked = False
                    End If
                    If (GridView1.GetRowCellValue(indext, "Trừ nợ") = "Trừ nợ") Then
                        chkTruNo.Checked = True
                        nos = 1
                    Else
                        chkTruNo.Checked = False
                        nos = 0
                    End If
                    If (GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi") Then
                        chkTienGui.Checked = True
                        tienguis = 1
                    Else
                        chkTienGui.Checked = False
                        tienguis = 0
                    End If
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    MoButtonP(1, 0, 0, 1, 1, 1)

                End If
                Call LoadPhieuXuat()
            Else
                XoaTextP()
                MoButtonP(1, 0, 0, 0, 0, 0)
            End If
        Else
            ' This branch does not check RowCount, so it relies on indext pointing at an existing
            ' row.
            sua = False

            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            spsua = GridView1.GetRowCellValue(indext, "Số phiếu")
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            ngays = GridView1.GetRowCellValue(indext, "Ngày lập")
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "makh")
            makhs = GridView1.GetRowCellValue(indext, "makh")
            txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtNoiDung.Text = GridView1.GetRowCellValue(indext, "Nội dung")
            txtSoTien.EditValue = Val(GridView1.GetRowCellValue(indext, "Tổng tiền"))
            tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
            txtSoCTGoc.Text = Val(GridView1.GetRowCellValue(indext, "Số CT Gốc"))

            txtSoPhieuTN.Text = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
            strphieutruno = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
            txtTienTungPhieu.Text = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
            strtientruno = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
            If (GridView1.GetRowCellValue(indext, "Thu khác") = "Thu khác") Then
                chkThukhac.Checked = True
            Else
                chkThukhac.Checked = False
            End If
            If (GridView1.GetRowCellValue(indext, "Trừ nợ") = "Trừ nợ") Then
                chkTruNo.Checked = True
                nos = 1
            Else
                chkTruNo.Checked = False
                nos = 0
            End If
            If (GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi") Then
                chkTienGui.Checked = True
                tienguis = 1
            Else
                chkTienGui.Checked = False
                tienguis = 0
            End If
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            Call LoadPhieuXuat()
            MoButtonP(1, 0, 0, 1, 1, 1)
        End If
        ' Common exit for every path: the editors are locked, gv2 is disabled, and the view and
        ' list buttons that cmdMoi_Click disabled are enabled again.
        MoTextP(False)
        gv2.Enabled = False
        cmdXem.Enabled = True
        cmdDanhSach.Enabled = True
    End Sub
    ''' <summary>
    ''' Adds SoTienSql() for customer makh in month thang and year nam. The period row in
    ''' tbl_congnoban gets it added to psco and subtracted from cuoiky, and that day's row in
    ''' tbl_ctcnban gets it added to psco. A missing period row is created with a new stt, which the
    ''' detail row reuses.
    ''' </summary>
    Private Sub CapNhatCongNo(ByVal makh As String, ByVal thang As Integer, ByVal nam As Integer)
        Dim ngayhachtoan, ngayChungTu, sql As String, rd As SqlDataReader
        Dim clsdl = New ClsDuLieu
        Dim sttcongno_ct_cn As Integer, strngayhachtoan As String
        Dim soTien As String = SoTienSql()
        ' Single quotes are doubled so the code can sit inside the N'...' literals below.
        makh = Replace(makh, "'", "''")
        ' ngayhachtoan holds the zero-padded day and ngayChungTu the zero-padded month. For day 5
        ' and month 3, the text starts "03/05/" and ends with the four-digit year, matching
        ' CONVERT(VARCHAR(10), ngayps, 101).
        If dNgayLap.DateTime.Day < 10 Then
            ngayhachtoan = "0" & dNgayLap.DateTime.Day
        Else
            ngayhachtoan = dNgayLap.DateTime.Day
        End If
        If dNgayLap.DateTime.Month < 10 Then
            ngayChungTu = "0" & dNgayLap.DateTime.Month
        Else
            ngayChungTu = dNgayLap.DateTime.Month
        End If
        strngayhachtoan = ngayChungTu & "/" + ngayhachtoan & "/" & dNgayLap.DateTime.Year
        ' The header row is found by month, year and customer, and only its stt is read.
        sql = "select stt from tbl_congnoban where thang=" & thang & " and nam=" & nam & " and makh=N'" & makh & "'"
        rd = clsdl.ExeCuteReader(sql)
        If rd.Read Then
            sttcongno_ct_cn = rd.GetValue(0)
            rd.Close()
            'cap nhat cong no
            sql = "update tbl_congnoban set psco=psco+" & soTien & ", cuoiky=cuoiky-(" & soTien & ") where makh=N'" & makh & "' and thang=" & thang & " and nam=" & nam
            ' cuoiky is reduced by the amount in parentheses, so a negative amount text still
            ' subtracts as one term.
            clsdl.ExeCuteNonquery(sql)
            'cap nhat chi tiet cong no
            sql = "select psno from tbl_ctcnban where CONVERT (VARCHAR(10), ngayps, 101)='" & strngayhachtoan & "' and makh=N'" & makh & "'"
            ' The daily row is matched by date text and customer, not by stt. If it exists the
            ' amount is added; otherwise a row is inserted with 0 before the amount and the
            ' header's stt last.
            rd = clsdl.ExeCuteReader(sql)
            If (rd.Read) Then
                sql = "update tbl_ctcnban set psco=psco+" & soTien & " where CONVERT (VARCHAR(10), ngayps, 101)='" & strngayhachtoan & "'  and makh=N'" & makh & "'"
                rd.Close()
                clsdl.ExeCuteNonquery(sql)
            Else
                rd.Close()
                sql = "insert into tbl_ctcnban values(" & thang & "," & nam & ", '" & strngayhachtoan & "',0," & soTien & ",N'" & makh & "'," & sttcongno_ct_cn & ")"
                clsdl.ExeCuteNonquery(sql)
            End If
            ' These deletes have no customer or period filter. They remove every detail row whose
            ' psno and psco are both zero, then every header row whose psno, psco, dauky and
            ' cuoiky are all zero.
            sql = "delete tbl_ctcnban where psno=0 and psco=0"
            clsdl.ExeCuteNonquery(sql)
            sql = "delete tbl_congnoban where psno=0 and psco=0 and dauky=0 and cuoiky=0"
            clsdl.ExeCuteNonquery(sql)
        Else
            rd.Close()
            ' MaxStt supplies the stt for the new header, and the detail insert below reuses it so
            ' both rows share the key.
            sttcongno_ct_cn = clsdl.MaxStt("tbl_congnoban")
            ' The values are positional, so their order must follow the table's column order.
            sql = "insert into tbl_congnoban values(" & thang & "," & nam & ",N'" & makh & "',0,0," & soTien & ",-(" & soTien & ")," & sttcongno_ct_cn & ")"
            clsdl.ExeCuteNonquery(sql)
            sql = "insert into tbl_ctcnban values(" & thang & "," & nam & ", '" & strngayhachtoan & "',0," & soTien & ",N'" & makh & "'," & sttcongno_ct_cn & ")"
            clsdl.ExeCuteNonquery(sql)
        End If
    End Sub
    ''' <summary>
    ''' Follows the same pattern as CapNhatCongNo for tbl_soquytienmat and tbl_ctsoquy. Here the
    ''' period row is chosen by tiengui = tgui instead of a customer, and the amount is added to
    ''' both thu and cuoiky.
    ''' </summary>
    Private Sub CapNhatSoquy(ByVal thang As Integer, ByVal nam As Integer, ByVal tgui As Integer)
        Dim ngayhachtoan, ngayChungTu, sql As String, rd As SqlDataReader
        Dim clsdl = New ClsDuLieu
        Dim sttsoquy_ct_sq As Integer, strngayhachtoan As String
        Dim soTien As String = SoTienSql()
        If dNgayLap.DateTime.Day < 10 Then
            ngayhachtoan = "0" & dNgayLap.DateTime.Day
        Else
            ngayhachtoan = dNgayLap.DateTime.Day
        End If
        If dNgayLap.DateTime.Month < 10 Then
            ngayChungTu = "0" & dNgayLap.DateTime.Month
        Else
            ngayChungTu = dNgayLap.DateTime.Month
        End If
        strngayhachtoan = ngayChungTu & "/" + ngayhachtoan & "/" & dNgayLap.DateTime.Year
        ' tgui splits each month into separate rows, one per tiengui value; the else branch
        ' creates a missing one.
        sql = "select stt from tbl_soquytienmat where tiengui=" & tgui & " and thang=" & thang & " and nam=" & nam
        rd = clsdl.ExeCuteReader(sql)
        If rd.Read Then
            sttsoquy_ct_sq = rd.GetValue(0)
            rd.Close()
            'cap nhat soquy
            sql = "update tbl_soquytienmat set thu=thu+" & soTien & ", cuoiky=cuoiky+" & soTien & " where stt=" & sttsoquy_ct_sq
            clsdl.ExeCuteNonquery(sql)
            'cap nhat chi tiet soquy
            sql = "select thu from tbl_ctsoquy where CONVERT (VARCHAR(10), ngayps, 101)='" & strngayhachtoan & "' and stt=" & sttsoquy_ct_sq
            ' Unlike the customer ledger, the daily row is matched by stt, so each tiengui value
            ' keeps its own daily rows.
            rd = clsdl.ExeCuteReader(sql)
            If (rd.Read) Then
                sql = "update tbl_ctsoquy set thu=thu+" & soTien & " where CONVERT (VARCHAR(10), ngayps, 101)='" & strngayhachtoan & "' and stt=" & sttsoquy_ct_sq
                rd.Close()
                clsdl.ExeCuteNonquery(sql)
            Else
                rd.Close()
                ' The new daily row gets the amount, then 0, with the period's stt last.
                sql = "insert into tbl_ctsoquy values(" & thang & "," & nam & ", '" & strngayhachtoan & "'," & soTien & ",0," & sttsoquy_ct_sq & ")"
                clsdl.ExeCuteNonquery(sql)
            End If
            ' As in CapNhatCongNo, these deletes clear zero rows across the whole tables, not just
            ' this period.
            sql = "delete tbl_ctsoquy where thu=0 and chi=0"
            clsdl.ExeCuteNonquery(sql)
            sql = "delete tbl_soquytienmat where thu=0 and chi=0 and dauky=0 and cuoiky=0"
            clsdl.ExeCuteNonquery(sql)
        Else
            rd.Close()
            sttsoquy_ct_sq = clsdl.MaxStt("tbl_soquytienmat")
            ' The new period row holds the amount twice, followed by tgui and the new stt; the
            ' detail insert below reuses that stt.
            sql = "insert into tbl_soquytienmat values(" & thang & "," & nam & ",0," & soTien & ",0," & soTien & "," & tgui & "," & sttsoquy_ct_sq & ")"
            clsdl.ExeCuteNonquery(sql)
            sql = "insert into tbl_ctsoquy values(" & thang & "," & nam & ", '" & strngayhachtoan & "'," & soTien & ",0," & sttsoquy_ct_sq & ")"
            clsdl.ExeCuteNonquery(sql)
        End If
    End Sub

End Class
